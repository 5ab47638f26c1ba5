' A user control that builds one table of computed times or calendar data, chosen by a numeric
' view code, and shows it in a grid with a title, copy and print actions. Setting the civil date,
' the view code or the zmanim table calls aaRefresh. aaRefresh turns the date into a Julian date,
' asks cContent for the matching DataTable, and binds it with layout helpers from modDataGrid.
' Setting conPlace does not refresh, so the place must be set before any property that does. The
' license stage decides whether cells are editable, limits the dates shown at stage 0, and changes
' how copy and print behave.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.CSS
Imports System.Drawing.Printing
Imports System.Drawing
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.ModCalculateZmanim

Public Class ucTables


    ''' <summary>
    ''' Set for the whole of aaRefresh, so a nested call that arrives while a table is being built
    ''' or bound returns at once instead of rebuilding.
    ''' </summary>
    Private NoEvents As Boolean = False

    ''' <summary>
    ''' The only content builder here; New subscribes to its ProgressStage event, so replacing this
    ''' instance would stop progress updates reaching the bar.
    ''' </summary>
    Private clsContent1 As cContent = New cContent

    Private myCivilDate As Civil_Date
    Private myViewOption As Byte
    Private myPlace As PlaceProperties
    ''' <summary>
    ''' Day count passed only to view 11; it keeps this default until conSomeDay is assigned.
    ''' </summary>
    Private mySomeDays As Integer = 987
    ''' <summary>
    ''' Starts at the stage SetLicense_Stage treats as premium; aaRefresh treats only stage 0
    ''' specially.
    ''' </summary>
    Private myLicense_Stage As Byte = 2
    ''' <summary>
    ''' Raised after the plus or minus button has changed the grid font, so the host can react to
    ''' the new size.
    ''' </summary>
    Public Event UserChangeFont()

    ''' <summary>
    ''' Written at the end of each completed refresh; it starts at a value that TableViewOption
    ''' never returns.
    ''' </summary>
    Private LastViewOption As Byte = 254
    ''' <summary>
    ''' Holds the last built table; if ConViewOption matches no case in aaRefresh, this previous
    ''' table is bound again unchanged.
    ''' </summary>
    Private DT As DataTable = New DataTable

    ''' <summary>
    ''' Only stored; CopyTable reads it to show its notices in Hebrew when it is 1, and in English
    ''' otherwise.
    ''' </summary>
    Property ConInterfaceLanguage() As Byte
        Get
            Return myInterfaceLanguage
        End Get
        Set(ByVal Value As Byte)
            myInterfaceLanguage = Value
            Select Case myInterfaceLanguage
                Case 0
                Case 1
            End Select
        End Set
    End Property

    Private myClock As Byte
    ''' <summary>
    ''' Read only by the astronomy view: 2 means the summer offset is computed from the date, and
    ''' any other value is used as the summer offset itself.
    ''' </summary>
    Property conClock() As Byte
        Get
            Return myClock
        End Get
        Set(ByVal Value As Byte)
            myClock = Value
        End Set
    End Property
    Private myDtZmanim As DataTable
    ''' <summary>
    ''' Setting the table rebuilds the grid, then applies per-view column widths when there are more
    ''' than two columns; two-column tables are sized by SetTable2ColumnsWidth instead.
    ''' </summary>
    Property conDtZmanim() As DataTable
        Get
            Return myDtZmanim
        End Get
        Set(ByVal Value As DataTable)
            myDtZmanim = Value
            aaRefresh()
            If dgTable.ColumnCount > 2 Then
                modDataGrid.Set_Columns_Width(dgTable, ConViewOption)
            End If
        End Set
    End Property

    Property conSomeDay() As Integer
        Get
            Return mySomeDays
        End Get
        Set(ByVal Value As Integer)
            mySomeDays = Value
        End Set
    End Property

    
    ''' <summary>
    ''' The new date is stored and the table rebuilt on every assignment, even when day, month and
    ''' year are unchanged.
    ''' </summary>
    Property conCivilDate() As Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal Value As Civil_Date)
            Dim TempDate As Boolean = True
            TempDate = TempDate And (myCivilDate.Day = Value.Day)
            TempDate = TempDate And (myCivilDate.Month = Value.Month)
            TempDate = TempDate And (myCivilDate.Year = Value.Year)
            myCivilDate = Value
            aaRefresh()

        End Set
    End Property

    Property ConLicense_Stage() As Byte
        Get
            Return myLicense_Stage
        End Get
        Set(ByVal Value As Byte)
            myLicense_Stage = Value
            SetLicense_Stage(myLicense_Stage)
        End Set
    End Property

    ''' <summary>
    ''' Stage 2 allows editing single cells and shows the column-wise copy button; every other stage
    ''' makes the grid read-only with whole-row selection and hides that button.
    ''' </summary>
    Private Sub SetLicense_Stage(ByVal License_Stage As Byte)
        Select Case License_Stage
            Case 2 'Premium
                Me.dgTable.SelectionMode = DataGridViewSelectionMode.CellSelect
                Me.dgTable.ReadOnly = False
                Me.btnCopyAdv.Visible = True

            Case Else
                Me.dgTable.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Me.dgTable.ReadOnly = True
                Me.btnCopyAdv.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' The grid direction is set before the refresh, so the new table is bound with it: view 14 is
    ''' left-to-right and every other view right-to-left.
    ''' </summary>
    Property ConViewOption() As Byte
        Get
            Return myViewOption
        End Get
        Set(ByVal Value As Byte)
            myViewOption = Value
            If ConViewOption = 14 Then
                dgTable.RightToLeft = Windows.Forms.RightToLeft.No
            Else
                dgTable.RightToLeft = Windows.Forms.RightToLeft.Yes
            End If
            aaRefresh()
            If dgTable.ColumnCount > 2 Then
                modDataGrid.Set_Columns_Width(dgTable, ConViewOption)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the user's choices to the view code that ConViewOption and aaRefresh use. For example,
    ''' "Zmanim" with "Civil" and period 2 gives 4, a Gregorian month. An unknown view name gives 0,
    ''' and "Zmanim" with a period above 3 or an unknown calendar type assigns nothing, so the
    ''' function returns its default of 0.
    ''' </summary>
    Public Function TableViewOption(ByVal SelViewOption As String, ByVal SelCalendarType As String, ByVal SelPeriod As Byte) As Byte

        Select Case SelViewOption
            Case "Zmanim"
                Select Case SelPeriod
                    Case 0
                        TableViewOption = 0 'TDViewIndex_oneDay
                    Case 1
                        TableViewOption = 1 'TDViewIndex_Weekly
                    Case 2
                        Select Case SelCalendarType
                            Case "Civil"
                                TableViewOption = 4 'TDViewIndex_OneMonth_Gregorin
                            Case "Hebrew"
                                TableViewOption = 2 'TDViewIndex_OneMonth_NotHebraw()
                            Case Else
                        End Select
                    Case 3
                        Select Case SelCalendarType
                            Case "Civil"
                                TableViewOption = 5 'TDViewIndex_YearGregorin
                            Case "Hebrew"
                                TableViewOption = 3 'TDViewIndex_YearHebrew
                            Case Else
                        End Select
                End Select
            Case "AstronomyData"
                TableViewOption = 8 'TDViewIndex_Astronomy
            Case "Daily Hamodia"
                TableViewOption = 19 'TDViewIndex_Daily_Hamodia
            Case "Hamodia French Yearly"
                TableViewOption = 20 'TDViewIndex_French_Year
            Case "Hamodia French Daily"
                TableViewOption = 21 'TDViewIndex_French_Daily
            Case "Hamodia French Weekly"
                TableViewOption = 22 'TDViewIndex_French_Weekly
            Case "Moladot"
                TableViewOption = 10 'TDViewIndex_Moladot
            Case "Moladot Classic"
                TableViewOption = 15 'TDViewIndex_Moladot_Classic
            Case "Tkufat Rav Ada"
                TableViewOption = 17 'TDViewIndex_Rav_Ada_Tkufut
            Case "Tkufat Shemuel"
                TableViewOption = 16 'TDViewIndex_Shemuel_Tkufut
            Case "Tkufat Real"
                TableViewOption = 18 'TDViewIndex_Real_Tkufut
            Case "Shabatot_4_Cities"
                TableViewOption = 7 'TDViewIndex_4_Cities
            Case "YearData"
                TableViewOption = 9 'TDViewIndex_YearData
            Case "Shabatot_A_Chagim"
                TableViewOption = 6 'TDViewIndex_Shabatot_A_Chagim
            Case "NewViews"
                TableViewOption = 13 'TDViewIndex_NewViews
            Case "BetterViewData"
                TableViewOption = 14 'TDViewIndex_BetterView
            Case Else
                TableViewOption = 0
        End Select

    End Function

    ''' <summary>
    ''' Does nothing while the control is hidden, before the main form has finished loading, or
    ''' while another refresh is running. VisibleChanged calls it again when the control is shown,
    ''' so no update is lost while it is hidden.
    ''' </summary>
    Public Sub aaRefresh()
        Dim mJulianDate As Double

        If Me.Visible = False Then Exit Sub
        If frmMain.AfterLoad = False Then Exit Sub
        If NoEvents = True Then Exit Sub
        NoEvents = True

        ' The date is converted with the zone and summer offsets added together; for example,
        ' nTimeZone 2 and nSummer 1 give an offset of 3.
        mJulianDate = CivilDateToJD(conCivilDate, conPlace.nTimeZone + conPlace.nSummer)
        With clsContent1
            Select Case ConViewOption
                Case 19 ' TDViewIndex_Daily_Hamodia
                    DT = .Content_Daily_Hamodia(mJulianDate, conDtZmanim, DtLocations, 1125899906842624L, 0)
                Case 21 ' TDViewIndex_French_Daily
                    DT = .Content_Daily_Hamodia(mJulianDate, conDtZmanim, DtLocations, 1125899906842624L, 3)
                Case 20 ' TDViewIndex_French_Year
                    DT = .Content_HebrewYear_French(mJulianDate, conPlace, conDtZmanim, DtLocations, 18014398509481984L)
                Case 22 ' TDViewIndex_French_Weekly
                    DT = .Content_Weekly_Hamodia(mJulianDate, conPlace, 1, conDtZmanim, DtLocations, 9007199254740992L)
                ' View 12 reuses the daily table and merges its first two columns. A row "A","B"
                ' becomes "A - B", and then column 1 is removed, so the result has one column
                ' fewer than view 0.
                Case 0, 12 ' TDViewIndex_oneDay
                    DT = .Content_DailyTimes(mJulianDate, conPlace, conDtZmanim, TextLanguage, DtLocations, 1099511627776L)
                    If ConViewOption = 12 Then
                        For i As Int16 = 0 To DT.Rows.Count - 1
                            DT.Rows(i).Item(0) = DT.Rows(i).Item(0) + " - " + DT.Rows(i).Item(1)
                        Next i
                        DT.Columns.RemoveAt(1)
                    End If
                Case 2 ' TDViewIndex_OneMonth_NotHebraw
                    DT = .Content_HebrewMonth(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 1125899906842624L)
                Case 1 ' TDViewIndex_Weekly
                    DT = .Content_Weekly(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 9007199254740992L)
                Case 4 ' TDViewIndex_OneMonth_Gregorin
                    DT = .Content_GregorianMonth(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 4503599627370496L)
                Case 3 ' TDViewIndex_YearHebrew
                    DT = .Content_HebrewYear(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 18014398509481984L)
                Case 5 ' TDViewIndex_YearGregorin
                    DT = .Content_GregorianYear(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 9007199254740992L)
                Case 11
                    ' The only view that uses the day count from conSomeDay.
                    DT = .Content_SomeDays(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 562949953421312L, mySomeDays, False)
                Case 6 ' TDViewIndex_Shabatot_A_Chagim
                    DT = .Content_Shabatot_Chagim(mJulianDate, conPlace, TextLanguage, conDtZmanim, DtLocations, 4503599627370496L, My.Settings.DisplayYomTov)
                Case 13 ' TDViewIndex_NewViews
                    DT = .Content_NewViews(mJulianDate, conPlace, TextLanguage, "NewViews987763234567zxcdfgds")
                Case 14 ' TDViewIndex_BetterView
                    DT = .Content_BetterViewData(mJulianDate, conPlace, TextLanguage, "NewViews987763234567zxcdfgds")
                Case 7 ' TDViewIndex_4_Cities
                    DT = .Content_Shabatot_Chagim_CandlesLight_4_Cities(mJulianDate, 562949953421312L, TextLanguage)
                Case 8 ' TDViewIndex_Astronomy
                    ' nSummer on the local place is replaced before the astronomy table is built,
                    ' so this view follows conClock rather than the place's own summer setting.
                    Dim l_Place As PlaceProperties = New PlaceProperties
                    l_Place = conPlace
                    If myClock = 2 Then
                        l_Place.nSummer = ModCivilDate.AutoSummerTime(mJulianDate, l_Place)
                    Else
                        l_Place.nSummer = myClock
                    End If
                    DT = .Content_Astronomy(mJulianDate, l_Place)
                Case 9 ' TDViewIndex_YearData
                    DT = .Content_YearData(mJulianDate, conPlace)

                Case 10 ' TDViewIndex_Moladot
                    DT = .Content_Moladot(mJulianDate, conPlace, TextLanguage)
                Case 15 ' TDViewIndex_Moladot_Classic
                    DT = .Content_Moladot_Classic(mJulianDate, conPlace, TextLanguage)
                Case 18 ' TDViewIndex_Real_Tkufut
                    ' The tkufa views take only the Hebrew year of the date. That year is computed
                    ' with the time zone alone, without the summer offset used for mJulianDate.
                    Dim MHebrewTkufaDateDD As Hebrew_Date = JdToHebDate(mJulianDate, conPlace.nTimeZone)
                    DT = .Content_RealTkufut(MHebrewTkufaDateDD.Year, conPlace, TextLanguage)
                Case 17 ' TDViewIndex_Rav_Ada_Tkufut
                    Dim MHebrewTkufaDateDD As Hebrew_Date = JdToHebDate(mJulianDate, conPlace.nTimeZone)
                    DT = .Content_RavAda_Tkufut(MHebrewTkufaDateDD.Year, conPlace, TextLanguage)
                Case 16 ' TDViewIndex_Shemuel_Tkufut
                    Dim MHebrewTkufaDateDD As Hebrew_Date = JdToHebDate(mJulianDate, conPlace.nTimeZone)
                    DT = .Content_Shemuel_Tkufut(MHebrewTkufaDateDD.Year, conPlace, TextLanguage)
            End Select
        End With

        ' At stage 0, dates more than 400 days away from today in either direction are not shown.
        ' For example, a JD 500 days ahead gives 500 > 400, so the grid is unbound and the title
        ' shows a Hebrew notice instead of the table.
        If myLicense_Stage = 0 And Math.Abs(mJulianDate - DateToJD(Now, conPlace.nTimeZone)) > 400 Then
            dgTable.DataSource = Nothing
            LblTitle.Text = "רכוש את גירסת הפרימיום !"
        Else
            ' Mono sizes rows a little short of the font and then draws no text in them.
            dgTable.RowTemplate.Height = dgTable.DefaultCellStyle.Font.Height + 8
            dgTable.DataSource = DT
            ' Binding first lets these helpers work on the generated columns: they set column
            ' order, turn off sorting, center the cells, and then the title takes the table's own
            ' name.
            modDataGrid.SetDisplayIndex(dgTable)
            modDataGrid.PreventSorting(dgTable)
            modDataGrid.Centering(dgTable)
            LblTitle.Text = DT.TableName
        End If
        LastViewOption = ConViewOption
        NoEvents = False
    End Sub

    Property conPlace() As PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal Value As PlaceProperties)
            myPlace = Value
        End Set
    End Property

    ''' <summary>
    ''' The handler is added after InitializeComponent, so ProgressBar1 exists before cContent can
    ''' report progress.
    ''' </summary>
    Sub New()
        InitializeComponent()
        AddHandler clsContent1.ProgressStage, AddressOf ProgressStage

    End Sub
    ''' <summary>
    ''' Maximum is set before Value, because a ProgressBar rejects a Value above its current
    ''' Maximum. This way a value that fits the new maximum is accepted even when it exceeds the old
    ''' one.
    ''' </summary>
    Private Sub ProgressStage(ByVal value As Integer, ByVal Max As Integer, ByVal Visible As Boolean)
        With ProgressBar1
            .Visible = Visible
            .Maximum = Max
            .Value = value
        End With
    End Sub

    Private myInterfaceLanguage As Byte

    ''' <summary>
    ''' Applies colors and fixed grid behavior. The full-row selection set here is replaced by
    ''' SetLicense_Stage, which Load calls after this, so that order decides the final selection
    ''' mode.
    ''' </summary>
    Private Sub SetupDataGridView(ByRef dg As DataGridView)

        With dg.DefaultCellStyle

            .SelectionBackColor = Color.FromArgb(92, 115, 137)
            .SelectionForeColor = Color.White
            .BackColor = Sel_Back_Color
            .ForeColor = sel_Fore_Color

        End With
        With dg
            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(216, 231, 242)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.FromArgb(92, 115, 137)
            .Name = "dataGridView1"
            .AllowUserToOrderColumns = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = SystemColors.ActiveBorder

            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .BackgroundColor = Sel_Back_Color
        End With

    End Sub

    ''' <summary>
    ''' Copy and print buttons are shown only when the main form's mode is 0. The grid's license
    ''' setup uses the main form's stage and leaves myLicense_Stage, which aaRefresh checks,
    ''' unchanged.
    ''' </summary>
    Private Sub ucTables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetupDataGridView(dgTable)

        Select Case frmMain.conMode
            Case 0
                Me.btnCopy.Visible = True
                Me.btnPreviewPrint.Visible = True
            Case Else
                Me.btnCopy.Visible = False
                Me.btnPreviewPrint.Visible = False
        End Select
        SetLicense_Stage(frmMain.conLicense_Stage)
    End Sub

    Private Sub ucTables_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call SetTable2ColumnsWidth()
    End Sub

    ''' <summary>
    ''' Rebuilds when the control becomes visible, because aaRefresh skipped any changes made while
    ''' it was hidden; then it sizes the columns for either two or more than two columns.
    ''' </summary>
    Private Sub ucTables_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Call aaRefresh()
            Call SetTable2ColumnsWidth()
            If dgTable.ColumnCount > 2 Then
                modDataGrid.Set_Columns_Width(dgTable, ConViewOption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Font changes are delegated per view; DefaultCellStyleChanged then updates the title font and
    ''' the two-column widths.
    ''' </summary>
    Private Sub BtnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPlus.Click
        modDataGrid.DataGridFontSizePlus(dgTable, ConViewOption)
        RaiseEvent UserChangeFont()
    End Sub
    Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
        modDataGrid.DataGridFontSizeMinus(dgTable, ConViewOption)
        RaiseEvent UserChangeFont()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Call CopyTable()
    End Sub

    ''' <summary>
    ''' At stage 0 a notice is shown first. With period 0 it is only a warning; with any other
    ''' period Less10 is set, and SelectString then replaces random cells. The clipboard is cleared
    ''' before the new text is set. On success, non-premium stages get a Hebrew confirmation and
    ''' premium only beeps. Clipboard errors are caught and shown with their message.
    ''' </summary>
    Public Sub CopyTable()
        Dim TempData As String
        Dim Less10 As Boolean = False
        Dim ErrMessage As Exception

        If frmMain.conLicense_Stage = 0 Then
            Select Case frmMain.conPeriod
                Case 0
                    Select Case myInterfaceLanguage
                        Case 1 'Hebrew
                            MsgBox("זוהי גירסה חינמית ואין לעשות שימוש מסחרי בנתונים אלו")
                        Case Else 'English
                            MsgBox("This is Demo Version. No commercial use allowed.")
                    End Select
                Case Else
                    Select Case myInterfaceLanguage
                        Case 1 'Hebrew
                            MsgBox("זוהי גירסת חינמית, הנתונים לא יועתקו בצורה נכונה")
                        Case Else 'English
                            MsgBox("This is free Version. This data will not copy correctly !")
                    End Select
                    Less10 = True
            End Select
        End If

        Clipboard.Clear()
        If My.Settings.CopyMainTitle Then
            TempData = LblTitle.Text & vbCrLf
        Else
            TempData = ""
        End If
        Try
            Clipboard.SetText(TempData + SelectString(My.Settings.CopyColumnsNames, Less10))
            If frmMain.conLicense_Stage <> 2 Then
                MsgBox("הטבלה הועתקה ללוח המחשב." & vbCrLf & "אתה יכול להדביק הנתונים בכל תוכנה אחרת.", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading)
            Else
                Beep()
            End If
        Catch e As Exception
            ErrMessage = e
            MsgBox("נוצרה בעיה בהעתקה" & vbCrLf & ErrMessage.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds tab-separated rows ended by CRLF from the bound grid. The header row uses each
    ''' column's Name, with line breaks turned into spaces. Rows collect in TempLine and are moved
    ''' into TempTable in blocks of 100.
    ''' </summary>
    Private Function SelectString(ByVal CopyColumnsNames As Boolean, ByVal Less10 As Boolean) As String
        Dim i, j As Integer
        Dim Temp As String
        Dim TempTable As String = ""

        Dim SumRows As Integer = 0
        Dim Line, TempLine As String
        Dim RandomInt As Short
        With dgTable
            If CopyColumnsNames = True Then
                For i = 0 To .Columns.Count - 1
                    Temp = .Columns(i).Name
                    TempTable += Replace(Temp, vbCrLf, " ")
                    If i < .Columns.Count - 1 Then TempTable += vbTab
                Next
                TempTable += vbCrLf
            End If
            TempLine = ""
            SumRows = 0
            ' Seeded from the clock, so each copy replaces a different set of cells.
            Randomize(Now.Ticks)
            For i = 0 To .Rows.Count - 1
                Line = ""
                For j = 0 To .Columns.Count - 1
                    Temp = (.Rows(i).Cells(j).Value.ToString)
                    If Temp Is Nothing Then Temp = ""
                    Temp = Temp.Replace(vbCrLf, " ")
                    If Less10 = True Then
                        ' Rnd()*8 lies in [0,8) and is rounded to a Short. Each of 2 and 5 covers
                        ' about one eighth of that range, so about one cell in four becomes
                        ' "Please".
                        RandomInt = Rnd() * 8
                        If RandomInt = 5 Or RandomInt = 2 Then
                            Temp = "Please"
                        End If
                    End If
                    Line += Temp
                    If j < .Columns.Count - 1 Then Line += vbTab
                Next
                TempLine += Line + vbCrLf
                SumRows += 1
                ' For example, 250 rows are moved at rows 100 and 200, and the last 50 are
                ' appended after the loop.
                If SumRows = 100 Then
                    SumRows = 0
                    TempTable += TempLine
                    TempLine = ""
                End If
            Next
        End With
        TempTable += TempLine
        Return TempTable
    End Function


    ''' <summary>
    ''' The title follows the grid font only below 25 points, which keeps large grid fonts from
    ''' enlarging the title. The two-column widths are always recomputed after the change.
    ''' </summary>
    Private Sub dgTable_DefaultCellStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgTable.DefaultCellStyleChanged
        If dgTable.DefaultCellStyle.Font.Size < 25 Then
            LblTitle.Font = dgTable.DefaultCellStyle.Font
        End If
        SetTable2ColumnsWidth()
    End Sub

    Private Sub dgTable_CellContentClick(ByVal sender As System.Object,
                                           ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTable.CellContentClick
    End Sub

    ''' <summary>
    ''' Acts only when there are exactly two columns, giving each half of the grid width; for
    ''' example, 600 pixels gives 300 each. Wider tables are sized by Set_Columns_Width.
    ''' </summary>
    Private Sub SetTable2ColumnsWidth()

        With dgTable
            If .Columns.Count = 2 Then
                .Columns(0).Width = .Size.Width * 1 / 2
                .Columns(1).Width = .Size.Width * 1 / 2
            End If
        End With

    End Sub

    ''' <summary>
    ''' Views 0, 8, 10 and 12 print directly, and views 3, 5 and 11 are refused. At stage 0, views 1
    ''' and 14 offer OK/Cancel, and Cancel stops printing. View codes not listed, such as 15 to 22,
    ''' go straight to printing. The bound table and the title are passed to frmPrint, which opens
    ''' as a modal dialog.
    ''' </summary>
    Sub PrintingSub()

        Select Case ConViewOption
            Case 0, 8, 10, 12

            Case 2, 4, 6, 7, 9, 13
                If frmMain.conLicense_Stage = 0 Then
                    If MsgBox("הדפסת טבלה זו אפשרית רק בגירסת הפרמיום") = MsgBoxResult.Cancel Then Exit Sub
                End If
            Case 1, 14
                If frmMain.conLicense_Stage = 0 Then
                    If MsgBox("אין לעשות שימוש מסחרי בתדפיס", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                End If
            Case 3, 5, 11
                MsgBox("לא ניתן להדפסה")
                Exit Sub
        End Select

        frmPrint.DT = dgTable.DataSource
        frmPrint.Title = LblTitle.Text
        frmPrint.ShowDialog()

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click

        PrintingSub()

    End Sub

    ''' <summary>
    ''' Copies column by column rather than by row: the title, then each column's name followed by
    ''' its values, one per line. For example, 2 columns with 3 rows give 1 + 2 × (1 + 3) = 9 lines.
    ''' </summary>
    Private Sub btnCopyAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopyAdv.Click
        Dim TempData As String
        Dim Temp As String
        With dgTable
            TempData = LblTitle.Text & vbCrLf
            For X As Int16 = 0 To .Columns.Count - 1
                Temp = .Columns(X).Name
                TempData += Temp & vbCrLf
                For i As Int16 = 0 To .Rows.Count - 1
                    Temp = (.Rows(i).Cells(X).Value.ToString)
                    If Temp Is Nothing Then Temp = ""
                    TempData += Temp & vbCrLf
                Next i
            Next X
        End With
        Clipboard.SetText(TempData)
        Beep()
    End Sub

End Class
