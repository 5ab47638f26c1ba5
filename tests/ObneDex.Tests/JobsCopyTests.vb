Imports System.Windows.Forms
Imports Zmanim_Info_2013.modDllPublics
Imports Settings = ObneDex.My.MySettings

' The copy, print and export jobs, run through the program's forms. They need a display
' (xvfb-run).
Public Class JobsCopyTests

    ' The started main window at the free stage on 5 May 2014.
    Private Shared Sub Started(ByVal Period As Byte)
        ' Period chooses the view the tests then use: 0 daily, 1 weekly, 2 monthly.
        MainWindow.Started()
        Main.conPeriod = Period
        Main.ConCivilDate = CivilDate(2014, 5, 5, 12)
        ' Lets the main window handle the new period and date before a test clicks anything.
        Application.DoEvents()
    End Sub

    ' Runs a job that opens modal boxes and answers each once shown, as a user would: a message
    ' box with its first button, a file dialog with its Save button, any other form through
    ' OnForm and then Close. Returns the texts of the message boxes.
    Private Shared Function Answering(ByVal Job As Action, Optional ByVal OnForm As Action(Of Form) = Nothing) As List(Of String)
        ' Said collects the message texts, and Seen makes sure each form is handled only once
        ' across ticks.
        Dim Said As New List(Of String)
        Dim Seen As New HashSet(Of Form)
        ' A Forms timer ticks on the UI thread's message loop, which keeps running inside a modal
        ' dialog. So the handler runs while Job waits in ShowDialog.
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick,
            Sub()
                Dim Boxes = Application.OpenForms.Cast(Of Form).Where(Function(F) F.Modal AndAlso F.Visible AndAlso Not Seen.Contains(F)).ToArray
                For Each F In Boxes
                    ' The program's own message box is recognised by a private msgbox_text field
                    ' read by reflection. A Save button marks a file dialog instead.
                    Dim Text = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Dim Save As Button = FindButton(F, "Save")
                    If Text IsNot Nothing Then
                        Seen.Add(F)
                        Said.Add(Text.GetValue(F))
                        ' The private buttons array holds the box's buttons, and the first one is
                        ' clicked.
                        CType(F.GetType.GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), Button())(0).PerformClick()
                    ElseIf Save IsNot Nothing Then
                        Seen.Add(F)
                        Save.PerformClick()
                    End If
                Next
                ' Another form once no box waits in front of it.
                If Boxes.Any(Function(F) Seen.Contains(F)) Then Exit Sub
                For Each F In Boxes
                    Seen.Add(F)
                    ' The timer stops while OnForm runs so that no tick re-enters it. OnForm may
                    ' call Answering itself, and that call's own timer then answers the nested
                    ' boxes.
                    T.Stop()
                    If OnForm IsNot Nothing Then OnForm(F)
                    ' Closing the form ends its modal loop, so Job can return.
                    F.Close()
                    T.Start()
                Next
            End Sub
        T.Start()
        Try
            Job()
        Finally
            ' Stopping in Finally keeps the timer from ticking into the next test when Job throws.
            T.Stop()
        End Try
        Return Said
    End Function

    ''' <summary>
    ''' Searches the nested controls depth-first. Ampersands are dropped so that a button text with
    ''' a mnemonic, such as "&amp;Save", still matches.
    ''' </summary>
    Private Shared Function FindButton(ByVal C As Control, ByVal Text As String) As Button
        For Each Child As Control In C.Controls
            If TypeOf Child Is Button AndAlso Child.Text.Replace("&", "") = Text Then Return Child
            Dim B = FindButton(Child, Text)
            If B IsNot Nothing Then Return B
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub CopyButtonPutsTheCalendarPictureOnTheClipboard()
        Started(2)
        ' This replaces any earlier clipboard content, so ContainsImage reflects this copy only.
        Clipboard.SetText("-")
        Main.ucMonthlyCal1.btnCopy.PerformClick()
        ' Mono's clipboard says it holds an image but hands out none, even to its own program.
        Assert.True(Clipboard.ContainsImage)
    End Sub

    <Fact>
    Public Sub CopyGivesTheTableTextAndScramblesOutsideTheDailyViewAtTheFreeStage()
        ' With both settings on, the copied text starts with a title line and a column-name line.
        Settings.Default.CopyMainTitle = True
        Settings.Default.CopyColumnsNames = True
        Started(0)
        Dim Tb = Main.ucDailyCal1.ucTables1
        Dim Said = Answering(AddressOf Tb.btnCopy.PerformClick)
        ' At the free stage the copy shows two message boxes, each answered with its first button.
        Assert.Equal(2, Said.Count)
        Dim Lines = Clipboard.GetText.Split({vbCrLf}, StringSplitOptions.None)
        Dim Dt As DataTable = Tb.dgTable.DataSource
        Assert.Equal(Tb.LblTitle.Text, Lines(0))
        Assert.Equal(Dt.Columns(0).ColumnName & vbTab & Dt.Columns(1).ColumnName, Lines(1))
        ' Cells are tab-separated and rows CRLF-separated, so the third line is the first data
        ' row.
        Assert.Equal(Dt.Rows(0)(0) & vbTab & Dt.Rows(0)(1), Lines(2))
        ' At stage 0 the daily view is copied as it is, so no "Please" text appears.
        Assert.DoesNotContain("Please", Clipboard.GetText)

        Started(1)
        Dim View0 = Main.ucWeeklyCal1.ConViewOption
        ' The weekly view with the Zmanim option lies outside the daily view. The old option is
        ' put back for later tests.
        Main.ucWeeklyCal1.ConViewOption = "Zmanim"
        Answering(AddressOf Main.ucWeeklyCal1.ucTables1.btnCopy.PerformClick)
        Main.ucWeeklyCal1.ConViewOption = View0
        ' There the copied cells carry "Please" text, found after a tab.
        Assert.Contains(vbTab & "Please", Clipboard.GetText)
    End Sub

    <Fact>
    Public Sub TransposedCopyIsHiddenAtTheFreeStageAndCopiesColumnAfterColumn()
        Started(0)
        Dim Tb = Main.ucDailyCal1.ucTables1
        ' Stage 0 hides the transposed copy and stage 2 shows it.
        Tb.ConLicense_Stage = 0
        Assert.False(Tb.btnCopyAdv.Visible)
        ' 2 is also the value the program leaves it at (it reads the stage from frmMain).
        Tb.ConLicense_Stage = 2
        Tb.btnCopyAdv.PerformClick()
        Dim Dt As DataTable = Tb.dgTable.DataSource
        ' The copy runs column after column: the title, then column 0's name and its values one
        ' per line. So column 1's name lands at index 2 + Rows.Count, which is 7 for 5 rows.
        Dim Lines = Clipboard.GetText.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(Tb.LblTitle.Text, Lines(0))
        Assert.Equal(Dt.Columns(0).ColumnName, Lines(1))
        Assert.Equal(Dt.Rows(0)(0), Lines(2))
        Assert.Equal(Dt.Columns(1).ColumnName, Lines(2 + Dt.Rows.Count))
    End Sub

    <Fact>
    Public Sub FontButtonsChangeTheTableFontAndItsRowsFollow()
        Started(0)
        Dim Dg = Main.ucDailyCal1.ucTables1.dgTable
        Dim Size0 = Dg.DefaultCellStyle.Font.Size
        ' Each click changes the size by one point, so two Plus and two Minus clicks return to the
        ' start.
        Main.ucDailyCal1.ucTables1.BtnPlus.PerformClick()
        Main.ucDailyCal1.ucTables1.BtnPlus.PerformClick()
        Assert.Equal(Size0 + 2, Dg.DefaultCellStyle.Font.Size)
        ' Mono draws no text in a cell lower than its font.
        Assert.True(Dg.Rows(0).Height > Dg.DefaultCellStyle.Font.Height + 2)
        Assert.True(Dg.ColumnHeadersHeight > Dg.ColumnHeadersDefaultCellStyle.Font.Height + 2)
        Main.ucDailyCal1.ucTables1.BtnMinus.PerformClick()
        Main.ucDailyCal1.ucTables1.BtnMinus.PerformClick()
        Assert.Equal(Size0, Dg.DefaultCellStyle.Font.Size)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheTableAndPrintGoesToThePrinterOrSaysThereIsNone()
        Started(0)
        Dim Tb = Main.ucDailyCal1.ucTables1
        ' Known starting values make the preview's font Plus (10 to 11) and Landscape clicks show
        ' in the settings checked after it closes.
        Settings.Default.PrintingFontSize = 10
        Settings.Default.MyLandscape = False
        Dim Page As Drawing.Bitmap = Nothing, PrintSaid As List(Of String) = Nothing, Zoom As Double
        Answering(AddressOf Tb.btnPreviewPrint.PerformClick,
            Sub(F)
                Dim P = CType(F, frmPrint)
                ' The preview receives the grid's own DataTable, not a copy.
                Assert.Same(Tb.dgTable.DataSource, P.DT)
                P.tsbPlus.PerformClick()
                P.tsbLandscape.PerformClick()
                Zoom = P.ppc1.Zoom
                ' Each zoom click multiplies the zoom by 1.1.
                P.tsbZoomPlus.PerformClick()
                Assert.Equal(Zoom * 1.1, P.ppc1.Zoom, 6)
                ' 1169 × 827 is the A4 size of 827 × 1169 turned on its side, which matches
                ' landscape.
                Page = New Drawing.Bitmap(1169, 827)
                P.DrawPage(Drawing.Graphics.FromImage(Page), "", New Drawing.Printing.PaperSize("A4", 827, 1169))
                ' Printing from inside the preview opens its own boxes. A nested Answering answers
                ' them and keeps their texts.
                PrintSaid = Answering(AddressOf P.tsbPrint.PerformClick)
            End Sub)
        Assert.Equal(11, Settings.Default.PrintingFontSize, 3)
        Assert.True(Settings.Default.MyLandscape)
        ' The table is drawn across the middle of the landscape page.
        Dim Xs = From X In Enumerable.Range(0, 1169 \ 3) From Y In Enumerable.Range(0, 827 \ 3)
                 Where Page.GetPixel(3 * X, 3 * Y).A > 0 Select 3 * X
        Assert.InRange((Xs.Min + Xs.Max) / 2, 584 - 30, 584 + 30)
        ' No printer here: the program says so.
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            Assert.Equal("No printers are installed.", PrintSaid.Last)
        End If
        ' Resets the two settings to fixed values for the tests that follow.
        Settings.Default.MyLandscape = False
        Settings.Default.PrintingFontSize = 12
        ' Without a printer Mono's preview leaves its status forms open.
        For Each F In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "PrintingDialog").ToArray
            F.Close()
        Next
    End Sub

    ' Options as the program opens it, on its export page.
    Private Shared Function Options() As frmOptions
        ' The export tab is selected before Show, so the form opens on it.
        Dim O As New frmOptions
        O.Tc1.SelectedTab = O.tpExport
        O.Show()
        Application.DoEvents()
        Return O
    End Function

    Private Shared Function Exported(ByVal O As frmOptions, ByVal Ext As String) As String
        O.lblFileName.Text = IO.Path.Combine(IO.Path.GetTempPath, "copy-export." & Ext)
        ' Deleting first means the file checks see only what this export wrote.
        IO.File.Delete(O.lblFileName.Text)
        ' For xlsx, both radio buttons are cleared.
        O.rbnTxtFile.Checked = Ext = "txt"
        O.rbnExcelFile2003.Checked = Ext = "xls"
        Answering(AddressOf O.btnExport.PerformClick)
        Return O.lblFileName.Text
    End Function

    Private Shared Function FirstCell(ByVal FileName As String) As String
        Using Fs = IO.File.OpenRead(FileName)
            ' WorkbookFactory opens both xls and xlsx. Row 0 is the header, so row 1, cell 0 is
            ' the first table value.
            Return NPOI.SS.UserModel.WorkbookFactory.Create(Fs).GetSheetAt(0).GetRow(1).GetCell(0).StringCellValue
        End Using
    End Function

    <Fact>
    Public Sub ExportOfTheShownTableIsLockedAndWritesTxtXlsXlsx()
        Started(0)
        ' With zalvaria False at stage 0, the export panel and the refraction-table button are
        ' disabled.
        Settings.Default.zalvaria = False
        Using O = Options()
            Assert.False(O.pnlExport.Enabled)
            Assert.False(O.btnEditRefTable.Enabled)
        End Using
        Dim Dt As DataTable = Main.ucDailyCal1.ucTables1.dgTable.DataSource
        ' Stage 1 unlocks exporting the shown table in all three formats; the stage is set back to
        ' 0 afterwards.
        Main.conLicense_Stage = 1
        Using O = Options()
            Assert.Contains(Dt.Rows(0)(0).ToString, IO.File.ReadAllText(Exported(O, "txt")))
            Assert.Equal(Dt.Rows(0)(0).ToString, FirstCell(Exported(O, "xls")))
            Assert.Equal(Dt.Rows(0)(0).ToString, FirstCell(Exported(O, "xlsx")))
        End Using
        Main.conLicense_Stage = 0
    End Sub

    <Fact>
    Public Sub DateRangeExportWritesEachDayAndRefusesAnEndBeforeTheStart()
        Started(0)
        Settings.Default.zalvaria = True
        Try
            Using O = Options()
                ' With zalvaria True, the date-range panel shows.
                Assert.True(O.pnlAdvanceExport.Visible)
                O.dtpStart.Value = New Date(2014, 5, 1)
                O.dtpEnd.Value = New Date(2014, 5, 10)
                ' 1 to 10 May counts both ends: 10 days, plus 3 header lines.
                Dim Txt = IO.File.ReadAllLines(Exported(O, "txt"))
                ' The table name, column names and types, then one line a day.
                Assert.Equal(3 + 10, Txt.Length)
                Assert.True(IO.File.Exists(Exported(O, "xls")))
                Assert.True(IO.File.Exists(Exported(O, "xlsx")))
                O.dtpEnd.Value = New Date(2014, 4, 1)
                ' An end before the start writes nothing, so the file deleted beforehand stays
                ' absent.
                Assert.False(IO.File.Exists(Exported(O, "txt")))
            End Using
        Finally
            Settings.Default.zalvaria = False
        End Try
    End Sub

    <Fact>
    Public Sub DailyRefractionEditsOneDayAndSavesTheTable()
        ' MainPath points at a temporary folder with GeneralData inside, so the new reference
        ' table and its save land there and not in the program's data. The old path is restored in
        ' Finally.
        Dim Path0 = MainPath
        MainPath = IO.Path.GetTempPath & "copy-ref" & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(MainPath & "GeneralData")
        Create_New_Ref_Table()
        Try
            Using F As New frmEditDailyRefraction
                F.Show()
                ' Daily edit makes the grid editable and disables the four-point panel.
                F.rbnEditDaily.Checked = True
                Assert.False(F.dg1.ReadOnly)
                Assert.False(F.pnl4Points.Enabled)
                F.dg1.Rows(40).Cells(1).Value = "0.5"
                F.btnSave.PerformClick()
            End Using
            Dim Saved = ImportSimpleDataTable(MainPath & "GeneralData\DtRefTable.txt")
            ' Only row 40 changed; row 41 keeps a new table's default of 0.833.
            Assert.Equal("0.5", Saved.Rows(40)(1))
            Assert.Equal("0.833", Saved.Rows(41)(1))
        Finally
            MainPath = Path0
            ' The table a start without a saved one has.
            Create_New_Ref_Table()
        End Try
    End Sub
End Class
