' Shows a print preview of the table in DT as a ruled grid with Title above it and a footer below,
' and lets the user pick a printer, orientation, font size and zoom. Load fills the printer list,
' applies the saved paper size and orientation, then chooses the saved printer or the system
' default before invalidating the preview. Both the preview and a real print raise PrintPage,
' which draws everything through DrawPage on a single page. DT and Title must be assigned before
' the preview renders, and choices made here live in My.Settings, which is saved when the form
' closes.
Imports System.Drawing.Printing

Public Class frmPrint
    ''' <summary>
    ''' Source of the grid: each column becomes a grid column with its name as the header, and each
    ''' row becomes one text line.
    ''' </summary>
    Public DT As DataTable
    Public Title As String
 
    Private Sub frmPrint_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Persists the printer name, font size and orientation the user changed in this form.
        My.Settings.Save()
    End Sub

    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Short
        Dim s As String

        tscmbPrinters.Items.Clear()
        For i = 0 To PrinterSettings.InstalledPrinters.Count - 1
            s = PrinterSettings.InstalledPrinters(i)
            tscmbPrinters.Items.Add(s)
        Next

        ' Shows the saved name even before it is checked; SetDefaultPrinterName overwrites the
        ' text when the saved printer is not installed.
        tscmbPrinters.Text = My.Settings.SelPrinterName

        ' Paper size and orientation are applied before the printer is chosen, and the same object
        ' is then handed to the preview document.
        With PrintDocument1.PrinterSettings.DefaultPageSettings
            .PaperSize = My.Settings.MyPaperSize
            .Landscape = My.Settings.MyLandscape
        End With

        If IsPrinterName(My.Settings.SelPrinterName) Then
            PrintDocument1.PrinterSettings.PrinterName = My.Settings.SelPrinterName
        Else
            SetDefaultPrinterName()
        End If


        ppc1.Document.DefaultPageSettings = PrintDocument1.PrinterSettings.DefaultPageSettings

        RefreshPreview()


    End Sub

    ''' <summary>
    ''' Returns True only on an exact match with an installed printer name; with no printers
    ''' installed it returns False.
    ''' </summary>
    Private Function IsPrinterName(ByVal Str As String) As Boolean
        Dim i As Integer
        Dim s As String

        IsPrinterName = False
        For i = 0 To PrinterSettings.InstalledPrinters.Count - 1
            s = PrinterSettings.InstalledPrinters(i)
            If Str = s Then
                IsPrinterName = True
                Exit For
            End If
        Next
    End Function

    Private Sub frmPrint_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub RefreshPreview()
        With ppc1
            .InvalidatePreview()
        End With
    End Sub

    Private Function CheckBeforePrint() As Boolean
        ' When conLicense_Stage is 0, only tables with fewer than 10 rows may print; larger ones
        ' get a message box and False.
        If frmMain.conLicense_Stage = 0 Then
            Select Case DT.Rows.Count
                Case Is < 10
                    CheckBeforePrint = True
                Case Else
                    MsgBox("הדפסת עמוד זה חסומה בגירסת הדמו")
                    CheckBeforePrint = False
            End Select

        Else
            CheckBeforePrint = True
        End If
    End Function


    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint


    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint


    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The paper size comes from PrintDocument1's default settings, so it matches what the
        ' orientation buttons set; the whole table goes on one page.
        DrawPage(e.Graphics, "PrintDocument1", PrintDocument1.PrinterSettings.DefaultPageSettings.PaperSize)
        e.HasMorePages = False
    End Sub

    Private Sub PrintTable()
        Dim res As Windows.Forms.DialogResult


        With PrintDialog1
            ' Any exception from enabling these page options is ignored so the dialog still opens.
            Try
                .AllowCurrentPage = True
                .AllowSomePages = True
            Catch ex As Exception

            End Try
            res = .ShowDialog()
            If res = System.Windows.Forms.DialogResult.OK Then
                ' The printer chosen in the dialog is remembered before the license check, even if
                ' printing is then refused.
                My.Settings.SelPrinterName = .PrinterSettings.PrinterName
                If CheckBeforePrint Then PrintDocument1.Print()
            End If
        End With
    End Sub


    Public Sub DrawPage(ByVal Gr As Graphics, ByVal SenderName As String, ByVal PageSize As PaperSize)

        Dim ColSize() As Single
        Dim RowSize() As Single
        Dim i, j As Short
        Dim FT As Font
        Dim FM As Font
        Dim PageLen, PageWidth, x, y As Single
        Dim ColLen As Short
        Dim TotalWidth As Single
        Dim ColWidth() As Single

        ' RowSize gets one entry per horizontal line: top border, header bottom, then one per data
        ' row; ColSize gets one per vertical line.
        ReDim RowSize(0)
        ReDim RowSize(DT.Rows.Count + 1)
        ReDim ColSize(DT.Columns.Count)


        FT = New Font("Arial", My.Settings.PrintingFontSize)
        FM = New Font(FT.Name, CSng(FT.Size * 0.8), FontStyle.Bold)

        ColLen = DT.Columns.Count
        ReDim ColWidth(0 To ColLen - 1)

        ' Each column is as wide as its widest text, whether the bold header or any cell, so
        ' TotalWidth is the grid width before centering.
        TotalWidth = 0
        For i = 0 To ColLen - 1
            ColWidth(i) = Gr.MeasureString(DT.Columns(i).ColumnName, FM).Width
            For j = 0 To DT.Rows.Count - 1
                x = Gr.MeasureString(DT.Rows(j).Item(i).ToString, FT).Width

                If x > ColWidth(i) Then
                    ColWidth(i) = x
                End If
            Next j
            TotalWidth = TotalWidth + ColWidth(i)
        Next i


        ' ColSize holds cumulative x positions; with widths 30, 50, 20 the normal order gives 0,
        ' 30, 80, 100, and InterfaceLanguage 1 reverses it to 0, 20, 70, 100 so the first column
        ' sits on the right.
        ColSize(0) = 0
        If InterfaceLanguage = 1 Then
            For i = 1 To ColLen
                ColSize(i) = ColSize(i - 1) + ColWidth(ColLen - i)
            Next
        Else
            For i = 1 To ColLen
                ColSize(i) = ColSize(i - 1) + ColWidth(i - 1)
            Next
        End If


        RowSize(0) = 0

        'Row0 for header
        RowSize(1) = 0
        For i = 0 To ColLen - 1
            y = Gr.MeasureString(DT.Columns(i).ColumnName, FM).Height
            If y > RowSize(1) Then
                RowSize(1) = y
            End If
        Next i


        ' Every data row gets the same height, 1.25 times the height of "A" in the header font,
        ' whatever its cell text.
        For i = 2 To DT.Rows.Count + 1
            RowSize(i) = RowSize(i - 1) + Gr.MeasureString("A", FM).Height * 1.25 'String Height
        Next


        'Text Aligement
        If My.Settings.MyLandscape = False Then
            PageLen = (PageSize.Height - RowSize(RowSize.Length - 1)) / 2
            PageWidth = (PageSize.Width - ColSize(ColSize.Length - 1)) / 2
        Else
            PageLen = (PageSize.Width - RowSize(RowSize.Length - 1)) / 2
            PageWidth = (PageSize.Height - ColSize(ColSize.Length - 1)) / 2
        End If


        For i = 0 To ColSize.Length - 1
            ColSize(i) = ColSize(i) + PageWidth
        Next i

        For i = 0 To RowSize.Length - 1
            RowSize(i) = RowSize(i) + PageLen
        Next i


        'draw vertical lines
        Dim pen As New Pen(Color.Black)
        pen.Width = 1
        For i = 0 To ColLen
            Gr.DrawLine(pen, ColSize(i), RowSize(0), ColSize(i), RowSize(RowSize.Length - 1))
        Next

        'draw hrorizontal lines
        For i = 0 To DT.Rows.Count + 1
            Gr.DrawLine(pen, ColSize(0), RowSize(i), ColSize(ColSize.Length - 1), RowSize(i))
        Next


        'Draw Text
        Dim fmt As New System.Drawing.StringFormat

        ' TextLanguage 1 draws every string right to left; column order is governed separately by
        ' InterfaceLanguage.
        If TextLanguage = 1 Then
            fmt.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Else
            fmt.FormatFlags = 0
        End If

        ' Centered alignment means each string's x is the middle of its cell, hence ColSize(j) +
        ' dx below.
        fmt.Alignment = StringAlignment.Center

        Dim dx As Single, dy As Single, tx As Single, ty As Single
        dx = 0
        dy = 0
        ' dy is a small top padding, 10% of a header-font line, used under the grid for the footer
        ' and inside each cell.
        dy = Gr.MeasureString("A", FM).Height * 0.1

        If My.Settings.MyLandscape = False Then
            tx = PageSize.Width / 2
        Else
            tx = PageSize.Height / 2
        End If

        ' The title sits one regular-font line above the grid's top border, centered on the page
        ' middle rather than on the grid.
        ty = RowSize(0) - Gr.MeasureString("A", FT).Height
        Gr.DrawString(Title.Replace("&&", "&"), FT, Brushes.Black, tx, ty, fmt)

        ty = RowSize(RowSize.Length - 1) + dy
        Using FF As New Font(FT.Name, FT.Size * 0.7)
            Gr.DrawString("נדפס ע״י תוכנת חזון שמים" & vbCrLf & "www.vendor.example", FF, Brushes.Black, tx, ty, fmt)
        End Using


        ' Column j is drawn in position j; with InterfaceLanguage 1 it takes data column
        ' ColLen-1-j, matching the reversed widths computed above.
        For j = 0 To ColLen - 1
            Dim s As String = ""
            If InterfaceLanguage = 1 Then
                s = DT.Columns(ColLen - 1 - j).ColumnName
            Else
                s = DT.Columns(j).ColumnName
            End If
            dx = (ColSize(j + 1) - ColSize(j)) / 2
            Gr.DrawString(s, FM, Brushes.Black, ColSize(j) + dx, RowSize(0) + dy * 0.3, fmt)

            For i = 0 To DT.Rows.Count - 1
                Dim ss As String = ""
                If InterfaceLanguage = 1 Then
                    ss = DT.Rows(i).Item(ColLen - 1 - j).ToString
                Else
                    ss = DT.Rows(i).Item(j).ToString
                End If

                Gr.DrawString(ss, FT, Brushes.Black, ColSize(j) + dx, RowSize(i + 1) + dy, fmt)
            Next
        Next

        fmt.Dispose()
        pen.Dispose()
        FM.Dispose()
        FT.Dispose()

    End Sub


    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' Mono's preview leaves its own controller on the document, which would only preview again.
        PrintDocument1.PrintController = New StandardPrintController
        Try
            PrintDocument1.Print()
        Catch ex As InvalidPrinterException
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tsbPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPlus.Click
        ' Each click scales the size by 10%, so 10 becomes 11 and Minus brings it back;
        ' invalidating the preview reruns DrawPage with the new size.
        My.Settings.PrintingFontSize *= 1.1
        RefreshPreview()
    End Sub

    Private Sub tsbMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMinus.Click
        My.Settings.PrintingFontSize /= 1.1
        RefreshPreview()

    End Sub

    Private Sub tsbPortrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPortrait.Click
        ' The setting, the printer's default page settings and the preview document are all
        ' updated, because DrawPage reads the setting while the preview reads the page settings.
        My.Settings.MyLandscape = False
        PrintDocument1.PrinterSettings.DefaultPageSettings.Landscape = My.Settings.MyLandscape

        ppc1.Document.DefaultPageSettings = PrintDocument1.PrinterSettings.DefaultPageSettings

        RefreshPreview()
    End Sub

    Private Sub tsbLandscape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLandscape.Click
        My.Settings.MyLandscape = True
        PrintDocument1.PrinterSettings.DefaultPageSettings.Landscape = My.Settings.MyLandscape

        ppc1.Document.DefaultPageSettings = PrintDocument1.PrinterSettings.DefaultPageSettings
        RefreshPreview()

    End Sub

    Private Sub tsbZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomPlus.Click
        ' Zoom changes compound by 10% per click.
        ppc1.Zoom *= 1.1
    End Sub

    Private Sub tsbZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomMinus.Click
        ppc1.Zoom /= 1.1
    End Sub

    Private Sub tscmbPrinters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbPrinters.SelectedIndexChanged
        ' Only changes made by the user, while the combo has focus, are stored, so text set from
        ' code in Load or SetDefaultPrinterName does not rewrite the setting here.
        If tscmbPrinters.Focused = True Then
            My.Settings.SelPrinterName = tscmbPrinters.Text
            PrintDocument1.PrinterSettings.PrinterName = My.Settings.SelPrinterName

        End If

    End Sub

 
    Private Sub SetDefaultPrinterName()
        ' Assigns each installed printer in turn and stops at the one reporting IsDefaultPrinter;
        ' if none does, PrinterName is left at the last printer tried and the setting is
        ' unchanged.
        For i As Integer = 0 To PrinterSettings.InstalledPrinters.Count - 1
            Dim strPrinter As String = PrinterSettings.InstalledPrinters(i)
            PrintDocument1.PrinterSettings.PrinterName = strPrinter
            If PrintDocument1.PrinterSettings.IsDefaultPrinter Then
                My.Settings.SelPrinterName = strPrinter
                tscmbPrinters.Text = My.Settings.SelPrinterName

                Exit Sub
            End If
        Next i
    End Sub

End Class
