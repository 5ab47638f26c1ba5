' Shows one month as a grid of ucOneDay cells, seven columns by six rows, in either the civil or
' the Hebrew calendar. A caption names both calendars' month ranges, and a ucTables view can be
' laid over the grid. Setting conCivilDate is the entry point: it keeps a Hebrew copy of the date,
' rebuilds the grid through Refresh_Monthly_Caption only when the shown month changes, then marks
' the chosen cell through GetPoint and SetFrame and lays out with uc_SizeChanged. Cell clicks,
' arrow keys, the month buttons and the Today button do not move the grid themselves; they raise
' CivilDate_Changed with the wanted date. Appearance setters push each value into all 42 cells, so
' they can run only after the constructor has built DaysArr.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.CSS
Public Class ucMonthlyCal_New

#Region "Fields"
    Private clcHmonth As Collection
    ''' <summary>
    ''' Placeholder captions for the seven weekday columns, replaced by SetWeeklyDaysCaptions and
    ''' drawn by pctWeekDays_Paint in column order.
    ''' </summary>
    Private arrWeekdays() As String = New String() {
                               "lbl0",
                               "lbl1",
                               "lbl2",
                               "lbl3",
                               "lbl4",
                               "lbl5",
                               "lbl6"}
    ''' <summary>
    ''' First year in cmbYears for each calendar, so a year's list index is year minus this start.
    ''' Civil 2024 gives index 2024 + 3759 = 5783, and Hebrew 5784 gives 5784 - 1 = 5783.
    ''' </summary>
    Private HebrwYearStart As Short = 1
    Private CivilYearStart As Short = -3759
    Private ucBtnRight As ucBtn
    Private ucBtnLeft As ucBtn
    Public ucTables1 As ucTables
    ''' <summary>
    ''' Indexed (column, row): the first index 0..6 is the weekday column and the second 0..5 is the
    ''' week row, 42 cells in all.
    ''' </summary>
    Public DaysArr(6, 5) As ucOneDay
    Public Point As Point
    ''' <summary>
    ''' While True, SetFrame moves focus to TextBox1 so that arrow keys reach TextBox1_KeyDown.
    ''' </summary>
    Public IsFocused As Boolean = True
    Private myHebAndCivil As Boolean
    ''' <summary>
    ''' Set at the end of the constructor; the size and visibility handlers skip layout until then,
    ''' because DaysArr and the month buttons do not exist before that point.
    ''' </summary>
    Private AfterNew As Boolean = False
    ''' <summary>
    ''' Set by the Load event; SetMonthNameFontAndVisible and the Hebrew year selection in
    ''' conCalendarType wait for it.
    ''' </summary>
    Private AfterLoad As Boolean = False
    Private myCivilDate As Civil_Date
    Private myHebDate As Hebrew_Date

    Private MySelDayColRow As Point
    Public Property conSelDayRowCol As Point
        Get
            Return MySelDayColRow
        End Get
        Set(ByVal value As Point)
            MySelDayColRow = value
        End Set
    End Property

    ''' <summary>
    ''' Packs a year and month into one comparable key. Year 2024 and month 3 give 20240003. The
    ''' Short multiplied by an Integer literal is computed as Integer, so a year of -3759 gives
    ''' -37590000 + M without overflow.
    ''' </summary>
    Private Function Y10000_M(Y As Short, M As Short) As Integer
        Return Y * 10000 + M

    End Function
    ''' <summary>
    ''' Key of the last Hebrew month shown (ar) and the last civil month shown (at), compared in the
    ''' conCivilDate setter. Both start at 0.
    ''' </summary>
    Private ar As Integer
    Private at As Integer
    Public Property conCivilDate As Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal value As Civil_Date)
            ' Same instant as the stored date: nothing to do. Below this, the month key is
            ' compared with the last one shown, so only a change of month goes on to rebuild the
            ' grid. A date change inside the same month is stored, framed and returns there.
            If CivilDateToJD(myCivilDate, myPlace.nTimeZone) = CivilDateToJD(value, myPlace.nTimeZone) Then Return
            myCivilDate = value
            ' The Hebrew copy is recomputed on every new date. This keeps the Hebrew month key and
            ' the Hebrew arrows in All_buttons_Click in step with the civil date.
            myHebDate = CivilDateToHebrew_Date(myCivilDate, myPlace.nTimeZone)
            Select Case conCalendarType
                Case "Civil"
                    If Y10000_M(myCivilDate.Year, myCivilDate.Month) = at Then SetFrame(GetPoint(myCivilDate)) : Return
                    at = Y10000_M(myCivilDate.Year, myCivilDate.Month)
                Case "Hebrew"
                    If Y10000_M(myHebDate.Year, myHebDate.Month) = ar Then SetFrame(GetPoint(myCivilDate)) : Return
                    ar = Y10000_M(myHebDate.Year, myHebDate.Month)
            End Select

            ' Reached on a month change, or whenever conCalendarType is neither "Civil" nor
            ' "Hebrew", because neither key check applies then. Refresh_Monthly_Caption must fill
            ' the cells with the new month's dates before GetPoint searches them; otherwise the
            ' frame would be sought among the old month's cells.
            ucTables1.conCivilDate = myCivilDate
            Refresh_Monthly_Caption()
            ' The year list holds about 6000 entries once conCalendarType has filled it, so this
            ' check skips selection while the list is still empty or short.
            If cmbYears.Items.Count > 500 Then
                Select Case conCalendarType
                    Case "Civil"
                        cmbYears.SelectedIndex = myCivilDate.Year - CivilYearStart
                    Case "Hebrew"
                        cmbYears.SelectedIndex = myHebDate.Year - HebrwYearStart
                End Select
            End If
            SetFrame(GetPoint(myCivilDate))
            uc_SizeChanged()
        End Set
    End Property
#End Region
#Region "Events Handles"
    Private myViewOption As String
    Public Property ConViewOption As String
        Get
            Return myViewOption
        End Get
        Set(ByVal value As String)
            ' Any value other than "Calendar" counts as a table view. That value shows ucTables1
            ' over the grid and hides the weekday header bar.
            myViewOption = value
            Dim IsTableView As Boolean
            With ucTables1
                IsTableView = (myViewOption <> "Calendar")
                .Visible = IsTableView
                .BringToFront()
                pctWeekDays.Visible = Not IsTableView
            End With
            If myViewOption <> "Calendar" Then
                ' ucTables1 converts the option name, together with the calendar type, into its
                ' own option value before the tables are refreshed.
                ucTables1.ConViewOption = ucTables1.TableViewOption(myViewOption, myCalendarType, 2)
                ucTables1.aaRefresh()
            End If
        End Set
    End Property
    Private myDtZmanim As DataTable
    Public Property conDtZmanim As DataTable
        Get
            Return myDtZmanim
        End Get
        Set(ByVal value As DataTable)
            myDtZmanim = value
            ucTables1.conDtZmanim = myDtZmanim
        End Set
    End Property

    ''' <summary>
    ''' Only "Calendar" and "Zmanim" change visibility; any other value leaves ucTables1 as it is.
    ''' </summary>
    Private Sub SetViewType(ByVal selViewType As String)
        Select Case selViewType
            Case "Calendar"
                ucTables1.Visible = False
            Case "Zmanim"
                ucTables1.Visible = True
        End Select
    End Sub
    Private myClock As Byte
    Public Property conClock As Byte
        Get
            Return myClock
        End Get
        Set(ByVal value As Byte)
            ' The clock setting goes to the tables and to all 42 cells. The caption is then
            ' rebuilt so the cells redraw with it.
            myClock = value
            ucTables1.conClock = myClock
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conClock = myClock
                Next
            Next

            Refresh_Monthly_Caption()
        End Set
    End Property
    Private myInterfaceLanguage As Byte
    Public Property ConInterfaceLanguage As Byte
        Get
            Return myInterfaceLanguage
        End Get
        Set(ByVal value As Byte)
            myInterfaceLanguage = value
            ucTables1.ConInterfaceLanguage = value
            ' 1 gives the Hebrew caption for the Today button and 0 the English one; other values
            ' leave the caption unchanged.
            Select Case myInterfaceLanguage
                Case 1
                    btnToday.Text = "היום"
                Case 0
                    btnToday.Text = "Today"
            End Select
        End Set
    End Property
#End Region
#Region "Properties 3"
    Private myShowPrivateEvents As Boolean
    Public Property ConShowPrivateEvents As Boolean
        Get
            Return myShowPrivateEvents
        End Get
        Set(ByVal value As Boolean)
            myShowPrivateEvents = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).ShowPrivateEvents = myShowPrivateEvents
                Next
            Next
        End Set
    End Property
    Private myDayNameProStr As String
    Public Property conDayNameProperties As String
        Get
            Return myDayNameProStr
        End Get
        Set(ByVal value As String)
            myDayNameProStr = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conDayNameProperties = myDayNameProStr
                Next
            Next
        End Set
    End Property
#End Region
#Region "Events Declare"
    Public Event CivilDate_Changed(ByVal selCivilDate As Civil_Date, ByVal UcName As String)
    Public Event uc_DoubleClick(ByVal selCivilDate As Civil_Date)
    Public Sub DoubleClick_Sub(selCivildate As CSS.Civil_Date)
        RaiseEvent uc_DoubleClick(selCivildate)
    End Sub
#End Region

#Region "Procedures"

    Public Sub Refresh_Monthly_Caption()
        ' Nothing is computed until the main form has loaded and this control is visible. The
        ' VisibleChanged handler calls this method again once the control is shown.
        If frmMain.AfterLoad = False Then Exit Sub
        If Me.Visible = False Then Exit Sub
        Me.ucTables1.aaRefresh()
        Dim FirstHebDayOfMonth As Civil_Date
        ' Hebrew date of the stored civil date; in the Hebrew branch its year and month define the
        ' month being shown.
        Dim FirstHebrwDateOfMonth As Hebrew_Date = ModHebDate.CivilDateToHebrew_Date(myCivilDate, myPlace.nTimeZone)
        Dim LastHebDayOfMonth As Civil_Date
        Dim FirstDate As Hebrew_Date
        Dim LastDate As Hebrew_Date

        ' Both branches produce the civil first and last day of the displayed month and their
        ' Hebrew equivalents, for the grid and the two-calendar caption. The fourth argument is an
        ' hour, as btnToday passes TotalHours there, so these dates are built at hour 12.
        Select Case myCalendarType
            Case "Civil"
                FirstHebDayOfMonth = ModCivilDate.CivilDate(myCivilDate.Year, myCivilDate.Month, 1, 12)
                FirstDate = CivilDateToHebrew_Date(FirstHebDayOfMonth, myPlace.nTimeZone)
                Dim mtmpMonthDays As Short = MonthDays(myCivilDate.Year, myCivilDate.Month)
                LastHebDayOfMonth = ModCivilDate.CivilDate(myCivilDate.Year, myCivilDate.Month, mtmpMonthDays, 12)
                LastDate = CivilDateToHebrew_Date(LastHebDayOfMonth, myPlace.nTimeZone)
            Case Else
                FirstDate = ModHebDate.HebrewDate(FirstHebrwDateOfMonth.Year, FirstHebrwDateOfMonth.Month, 1, 12)
                FirstHebDayOfMonth = HebDateToCivilDate(FirstDate, myPlace.nTimeZone)
                Dim mtmpMonthDays As Short = ModHebDate.HebMonthDaysCount(FirstHebrwDateOfMonth.Year, FirstHebrwDateOfMonth.Month)
                LastDate = ModHebDate.HebrewDate(FirstHebrwDateOfMonth.Year, FirstHebrwDateOfMonth.Month, mtmpMonthDays, 12)
                LastHebDayOfMonth = HebDateToCivilDate(LastDate, myPlace.nTimeZone)
        End Select

        ' firstMonthDay is the grid column of the month's first day, found by converting its
        ' Julian day to a weekday number and subtracting 1.
        Dim Weekday As Double = CivilDateToJD(FirstHebDayOfMonth, myPlace.nTimeZone)
        Dim firstMonthDay As Short = JdToDay(Weekday, myPlace.nTimeZone) - 1

        Dim i, j As Short
        For i = 0 To 6
            For j = 0 To 5
                With DaysArr(i, j)
                    ' Cell (i, j) gets first day + i + 7j - firstMonthDay. If the first day falls
                    ' in column 3, cell (0,0) is 3 days before it, cell (3,0) is the first day
                    ' itself, and cell (6,5) is 38 days after it.
                    .conCivilDate = ModCivilDate.AddDaysToCivilDate(FirstHebDayOfMonth, CSng(i + j * 7 - firstMonthDay))

                    Select Case myCalendarType
                        Case "Civil"
                            ' The civil test compares only the month number. The Hebrew test
                            ' compares the cell's Hebrew month with the Hebrew month of the stored
                            ' date.
                            .conOutOfMonth = (.conCivilDate.Month <> myCivilDate.Month)
                        Case "Hebrew"
                            Dim hDate As Hebrew_Date = ModHebDate.CivilDateToHebrew_Date(.conCivilDate, myPlace.nTimeZone)
                            .conOutOfMonth = (hDate.Month <> FirstHebrwDateOfMonth.Month)
                    End Select

                    .Refresh()
                End With

            Next j
        Next i

        Dim HebrwMonthName1, CivilMonthName As String

        HebrwMonthName1 = " " & HebrewMonthTitle(
                FirstDate,
                  LastDate, True)

        CivilMonthName = ModCivilDate.CivilMonthTitle(
            FirstHebDayOfMonth,
            LastHebDayOfMonth)


        Dim Year1 As String = FirstHebDayOfMonth.Year.ToString
        Dim Year2 As String = LastHebDayOfMonth.Year.ToString

        ' When the month spans two civil years, the second year is cut to its last two digits, so
        ' December 2024 to January 2025 reads "2024 - 25".
        If Year2 = Year1 Then
            Year2 = ""
        Else
            Year2 = " - " & Year2.Substring(2)
        End If

        CivilMonthName = CivilMonthName & " " & Year1 & Year2
        CivilMonthName = " " & CivilMonthName
        Dim Str_CityName As String = ModPublics.PlaceNameAddition(ConInterfaceLanguage, conPlace)
        ' The chosen calendar's month name leads, the other calendar's name follows in
        ' parentheses, and the place name is appended.
        Select Case myCalendarType
            Case "Civil"
                lblMonth.Text = CivilMonthName & " (" & HebrwMonthName1 & ") " & Str_CityName
            Case "Hebrew"
                lblMonth.Text = HebrwMonthName1 & " (" & CivilMonthName & ") " & Str_CityName
        End Select

        SetMonthNameFontAndVisible()
        uc_SizeChanged()
    End Sub

    ''' <summary>
    ''' False matches Case Nothing, the default of Boolean, and writes weekday names: the first
    ''' three letters of the language-0 name for civil, and the full language-1 name for Hebrew.
    ''' True gives a single Hebrew letter from Gim or a digit 1 to 7.
    ''' </summary>
    Private Sub SetWeeklyDaysCaptions(ByVal ShortName As Boolean)
        Dim x As Boolean = True
        For i As Short = 0 To 6
            Select Case ShortName
                Case Nothing
                    Select Case myCalendarType
                        Case "Civil"
                            arrWeekdays(i) = ModCivilDate.WeekDayNameLang(i + 1, 0).Substring(0, 3)
                        Case "Hebrew"
                            arrWeekdays(i) = ModCivilDate.WeekDayNameLang(i + 1, 1)
                    End Select
                Case x
                    If myCalendarType = "Hebrew" Then
                        arrWeekdays(i) = StringsFunctions.Gim(i + 1, True)(0)
                    Else
                        arrWeekdays(i) = (i + 1).ToString
                    End If
            End Select
        Next
        Me.pctWeekDays.Refresh()
    End Sub
    Private Sub SetMonthNameFontAndVisible()
        ' Stops before Load and on a zero-sized control. The size is 2.2% of the width, capped at
        ' 4% of the height and at 20 points; a width of 800 gives 17.6, which a height of 300 caps
        ' at 12.
        If AfterLoad = False Then Exit Sub
        If Me.Width = 0 Then Exit Sub
        If Me.Height <= 0 Then Exit Sub
        Dim FontSize As Single = (Me.Width * 2.2) / 100
        Dim FontName As String = myFont.Name.ToString
        If FontName = "" Then FontName = "Tahoma"
        Dim tmpValue As Single = 0.04
        If FontSize > Me.Height * tmpValue Then
            FontSize = Me.Height * tmpValue
        End If
        Dim tmpFont As New Font(FontName, FontSize, FontStyle.Regular)
        If tmpFont.Size > 20 Then
            tmpFont = New Font(myFont.Name, 20)
        End If
    End Sub
    ''' <summary>
    ''' Searches the grid column by column for the cell whose day, month and year equal myCivilDate.
    ''' If no cell matches, both loops run to completion and leave (7, 6), which lies outside the
    ''' grid, so SetFrame then selects no cell.
    ''' </summary>
    Private Function GetPoint(ByVal selCivildate As Civil_Date) As Point
        Dim TmpPoint As Point
        Dim i, j As Short
        For i = 0 To 6
            For j = 0 To 5
                Dim tmpDay As ucOneDay = DaysArr(i, j)
                Dim tmpBol As Boolean = True
                tmpBol = tmpBol And myCivilDate.Day = tmpDay.conCivilDate.Day
                tmpBol = tmpBol And myCivilDate.Month = tmpDay.conCivilDate.Month
                tmpBol = tmpBol And myCivilDate.Year = tmpDay.conCivilDate.Year
                If tmpBol = True Then
                    GoTo jump
                End If
                tmpDay = Nothing
            Next
        Next
jump:
        TmpPoint = New Point(i, j)
        Return TmpPoint
    End Function
    ''' <summary>
    ''' Marks only the cell at SelPoint as selected and clears every other cell, so exactly one
    ''' cell, or none, is framed.
    ''' </summary>
    Public Sub SetFrame(ByVal SelPoint As Point)
        If IsFocused = True Then
            Me.TextBox1.Focus()
        End If
        For i As Short = 0 To 6
            For j As Short = 0 To 5
                Dim tmpDay As ucOneDay = DaysArr(i, j)
                tmpDay.conIsSelected = (SelPoint.X = i) And (SelPoint.Y = j)
                tmpDay = Nothing
            Next
        Next
    End Sub
    Private Sub CreateUcTables()
        ' The tables view fills the whole control and starts hidden; ConViewOption later decides
        ' its visibility.
        ucTables1 = New ucTables
        With ucTables1
            .Dock = DockStyle.Fill
            .Visible = False
        End With
        Me.Controls.Add(ucTables1)
    End Sub
    Private Sub pctWeekDays_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctWeekDays.MouseDoubleClick
        Dim tmpMsg As Boolean
        Select Case conRightToLeft
            ' The Hebrew prompt asks to confirm reversing the direction of the day order. Only a
            ' Yes answer flips the direction; No and Cancel leave it unchanged.
            Case "LeftToRight" : tmpMsg = MsgBox("הפוך סדר הימים מימין לשמאל", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes
            Case "RightToLeft" : tmpMsg = MsgBox("הפוך סדר הימים משמאל לימין", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes
        End Select
        If tmpMsg = True Then
            Select Case myRightToLeft
                Case "LeftToRight" : conRightToLeft = "RightToLeft"
                ' Any value other than "LeftToRight" switches to "LeftToRight", so an unexpected
                ' value resets the direction.
                Case Else : conRightToLeft = "LeftToRight"
            End Select
        End If
    End Sub
    Private Sub lblCivilMonth_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Select Case myCalendarType
            ' Toggles between the two calendars; any value other than "Civil" switches to "Civil".
            Case "Civil" : conCalendarType = "Hebrew"
            Case Else : conCalendarType = "Civil"
        End Select
    End Sub
    Private myCalendarType As String = ""
    Public Property conCalendarType As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            myCalendarType = value
            ' In the tables view the calendar type maps to a numeric table option: 4 for civil and
            ' 2 for Hebrew.
            If Me.ConViewOption = "Zmanim" Then
                Select Case myCalendarType
                    Case "Civil" : ucTables1.ConViewOption = 4
                    Case "Hebrew" : ucTables1.ConViewOption = 2
                End Select
            End If
            ' The grid is rebuilt before the cells receive the new type, so conOutOfMonth is
            ' worked out under the new calendar's month rules.
            Refresh_Monthly_Caption()
            For i As Short = 0 To 6
                For j As Short = 0 To 5
                    DaysArr(i, j).conCalendarType = myCalendarType
                Next j
            Next i
            ' The year list is rebuilt for the new calendar: -3759 to 2200 as numbers, or 1 to
            ' 6000 as Hebrew year strings. Only the Hebrew branch selects the current year here,
            ' and only after Load.
            With Me.cmbYears.Items
                .Clear()
                Select Case myCalendarType
                    Case "Civil"
                        For i As Short = CivilYearStart To 2200
                            .Add(i.ToString)
                        Next
                    Case "Hebrew"
                        For i As Short = HebrwYearStart To 6000
                            .Add(Gim(i, True))
                        Next
                        If AfterLoad = True Then
                            cmbYears.SelectedIndex = myHebDate.Year - HebrwYearStart
                        End If
                End Select
            End With
            Dim LangFalse As Boolean = False
            SetWeeklyDaysCaptions(LangFalse)
            SetFrame(GetPoint(myCivilDate))
        End Set
    End Property
    Private myRightToLeft As String = "RightToLeft"
    Public Property conRightToLeft As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            myRightToLeft = value
            ' Relayout is enough, because uc_SizeChanged places columns from this setting and the
            ' weekday header follows the cell positions.
            uc_SizeChanged()
        End Set
    End Property
    Private Sub ucSelectDayOfMonth_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        Dim tmpDgTable As DataGridView = ucTables1.dgTable
        If Me.Visible = True Then
            If AfterNew = True Then
                Refresh_Monthly_Caption()
                uc_SizeChanged()
            End If
        End If
    End Sub

    Private Sub UcMonth_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AfterLoad = True
    End Sub

    Private Sub UcMonth_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub
    Private Sub UcMonth_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        If AfterNew = True Then uc_SizeChanged()
    End Sub
    Public Sub uc_SizeChanged()
        ' The header row is laid out from the right edge leftward: Today, then the right and left
        ' month buttons, then the month label and the year list. Each sits left of the previous
        ' one, with 10-pixel gaps after Today and after the right button.
        Dim Dup As Short = 0
        Me.btnToday.Left = Me.Width - 10 - Dup - Me.btnToday.Width
        Me.ucBtnRight.Left = Me.btnToday.Left - 10 - Dup - Me.ucBtnRight.Width
        Me.ucBtnLeft.Left = Me.ucBtnRight.Left - Dup - Me.ucBtnLeft.Width
        Me.lblMonth.Left = Me.ucBtnLeft.Left - Dup - Me.lblMonth.Width
        Me.cmbYears.Left = Me.lblMonth.Left - Dup - cmbYears.Width
        ' Each cell is one pixel wider than a seventh of the width, and columns step by cellWidth
        ' - 1, so neighbouring borders overlap. A width of 701 gives 101-pixel cells at x = 1,
        ' 101, 201 and so on.
        Dim cellWidth As Single = CSng(((Me.Width - 1) / 7) + 1)
        Dim cellHeight As Integer = CInt(Me.Height * 0.06)
        Me.pctWeekDays.Height = 28
        Dim RowNum As Short = 5

        ' Cell (0,5) holds the earliest date of the sixth row. If it is already past the month,
        ' the whole row is, and the height is shared among five rows. A 30-day month starting in
        ' column 5 puts day 31 there and gets 5 rows; a 31-day month starting in column 5 gets 6.
        If DaysArr(0, 5).conOutOfMonth = False Then
            RowNum = 6
        Else
            RowNum = 5
        End If
        Dim CellHeight2 As Short = CShort((Me.Height - Me.pctWeekDays.Top - Me.pctWeekDays.Height - 1) / RowNum)
        Dim XLeftPoint As Short
        Dim YTopPoint As Short
        For i As Short = 0 To 6
            XLeftPoint = 0
            Select Case myRightToLeft
                Case "LeftToRight" : XLeftPoint = (cellWidth - 1) * i + 1
                ' For right-to-left, column i is drawn in slot 6 - i, so column 0 sits at the
                ' right edge.
                Case Else : XLeftPoint = (cellWidth - 1) * (6 - i) + 1
            End Select

            For j As Short = 0 To 5
                With DaysArr(i, j)
                    .Size = New System.Drawing.Size(CInt(cellWidth), CellHeight2)
                    ' Rows also step by one pixel less than their height, so horizontal borders
                    ' overlap. With five rows, the sixth row is still placed, just below the
                    ' fifth.
                    .Location = New Point(XLeftPoint, Me.pctWeekDays.Top + Me.pctWeekDays.Height + j * (CellHeight2 - 1) - 1)
                    DaysArr(i, j).BorderStyle = BorderStyle.FixedSingle
                End With

            Next j
        Next i
        SetFrame(GetPoint(myCivilDate))
        SetMonthNameFontAndVisible()
        Me.Refresh()
    End Sub

    Public Sub setHmonthNames(ByVal Hyear As Short)
        clcHmonth.Clear()
        ' Holds one name per month of the given Hebrew year, 12 or 13 names by the count from
        ' HebMonthsCount.
        For i As Short = 1 To HebMonthsCount(Hyear)
            clcHmonth.Add(HebMonthNameHeb(Hyear, i, False), , , )
        Next
    End Sub
#End Region

    Private Sub All_buttons_Click(ByVal str As String)
        ' The right button steps one month back and the left button one month forward. The date is
        ' only raised through CivilDate_Changed; this control redraws when conCivilDate is set.
        If str = ucBtnRight.Name OrElse str = ucBtnLeft.Name Then
            Dim NewMonthDate As Short
            Select Case str
                Case ucBtnRight.Name : NewMonthDate = -1
                Case ucBtnLeft.Name : NewMonthDate = 1
            End Select
            Select Case conCalendarType
                Case "Civil"
                    Dim tmpDate As Civil_Date = myCivilDate
                    tmpDate.Month = tmpDate.Month + NewMonthDate
                    ' The month rolls over into the adjacent year, from 13 to January of the next
                    ' year and from 0 to December of the previous year.
                    If tmpDate.Month > 12 Then
                        tmpDate.Year = tmpDate.Year + 1
                        tmpDate.Month = 1
                    End If
                    If tmpDate.Month = 0 Then
                        tmpDate.Year = tmpDate.Year - 1
                        tmpDate.Month = 12
                    End If
                    ' The day is kept inside the new month, e.g. 31 March steps to 30 April.
                    If tmpDate.Day > MonthDays(tmpDate.Year, tmpDate.Month) Then tmpDate.Day = MonthDays(tmpDate.Year, tmpDate.Month)
                    RaiseEvent CivilDate_Changed(tmpDate, Me.Name)
                Case "Hebrew"
                    ' This branch changes myHebDate itself. Stepping back from month 1 gives month
                    ' 0, which becomes the last month of the previous year, for example 13 in a
                    ' leap year. The day is clamped to the new month's length before conversion to
                    ' civil.
                    myHebDate.Month = (myHebDate.Month + NewMonthDate)
                    If myHebDate.Month > HebMonthsCount(myHebDate.Year) Then
                        myHebDate.Year = myHebDate.Year + 1
                        myHebDate.Month = 1
                    End If
                    If myHebDate.Month = 0 Then
                        myHebDate.Year = myHebDate.Year - 1
                        myHebDate.Month = HebMonthsCount(myHebDate.Year)
                    End If
                    If myHebDate.Day > HebMonthDaysCount(myHebDate.Year, myHebDate.Month) Then myHebDate.Day = HebMonthDaysCount(myHebDate.Year, myHebDate.Month)
                    RaiseEvent CivilDate_Changed(HebDateToCivilDate(myHebDate, myPlace.nTimeZone), Me.Name)
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Handles a click on a cell. The date is stored straight into myCivilDate, bypassing the
    ''' conCivilDate setter, so the grid and the ar/at keys stay unchanged. The store must come
    ''' before SetFrame, because GetPoint matches against myCivilDate. The event is raised again
    ''' under this control's name rather than the incoming one.
    ''' </summary>
    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As Civil_Date, ByVal UcName As String)
        myCivilDate = selCivildate
        SetFrame(GetPoint(selCivildate))
        RaiseEvent CivilDate_Changed(myCivilDate, Me.Name)
    End Sub
    Sub New()
        MyBase.New
        Dim PTNULL As New Point(999, 999)
        InitializeComponent()
        CreateUcTables()
        lblMonth.ForeColor = sel_Fore_Color
        For i As Short = 0 To 6
            For j As Short = 0 To 5

                DaysArr(i, j) = New ucOneDay(2345604793847321)
                With DaysArr(i, j)
                    .conColRow = New Point(i, j)
                    .conMonthlyRowCol = PTNULL
                    .conPeriod = CByte(2)
                    ' Every cell reports clicks to CivilDate_Changed_Sub and double-clicks to
                    ' DoubleClick_Sub, which raises uc_DoubleClick.
                    AddHandler .ucOneDay_Click, AddressOf CivilDate_Changed_Sub
                    AddHandler .uc_DoubleClick, AddressOf DoubleClick_Sub
                    Me.Controls.Add(DaysArr(i, j))
                    .conForeColor = Color.FromArgb(101, 126, 164)
                End With
            Next j
        Next i
        ' Each ucBtn gets its normal, hover and pressed images, and a designer picture box. The
        ' Name set below is what All_buttons_Click compares to tell the two buttons apart.
        ucBtnRight = New ucBtn(My.Resources.btn_Right, My.Resources.btn_Right_Hover, My.Resources.btn_Right, Me.ptRight)
        ucBtnLeft = New ucBtn(My.Resources.btn_Left, My.Resources.btn_Left_Hover, My.Resources.btn_Left, Me.ptLeft)
        With ucBtnRight
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = sel_Fore_Color
            .prText = ""
            .Name = "ucBtnRight"
            .prIsDuplicate = False
            Me.Controls.Add(ucBtnRight)
            .BringToFront()

            AddHandler ucBtnRight.btn_Click, AddressOf All_buttons_Click
        End With
        With ucBtnLeft
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = sel_Fore_Color
            .prText = ""
            .Name = "ucBtnLeft"
            .prIsDuplicate = False
            Me.Controls.Add(ucBtnLeft)
            .BringToFront()
            AddHandler ucBtnLeft.btn_Click, AddressOf All_buttons_Click
        End With
        ' From here on, the SizeChanged and VisibleChanged handlers may lay out the grid.
        AfterNew = True
    End Sub
    ''' <summary>
    ''' Default font; SetMonthNameFontAndVisible uses its name, and conFont replaces it and passes
    ''' it to every cell.
    ''' </summary>
    Private myFont As New Font("Tahoma", 12)
    Private myBackColor As Color

    Private myShabat_Chag_BackColor As Color
    Private myShabat_Chag_ForeColor As Color
    Private myChool As Boolean = False

    Public Property conShabat_Chag_BackColor As Color
        Get
            Return myShabat_Chag_BackColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_BackColor = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conShabat_Chag_BackColor = value
                Next
            Next
        End Set
    End Property
    Public Property conShabat_Chag_ForeColor As Color
        Get
            Return myShabat_Chag_ForeColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_ForeColor = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conShabat_Chag_ForeColor = value
                Next
            Next
        End Set
    End Property
    Public Property conBackColor As Color
        Get
            Return myBackColor
        End Get
        Set(ByVal value As Color)
            myBackColor = value
            Me.BackColor = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).BackColor = value
                Next
            Next
        End Set
    End Property

    Public Property conFont As Font
        Get
            Return myFont
        End Get
        Set(ByVal value As Font)
            myFont = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conFont = myFont
                Next
            Next
        End Set
    End Property
    ''' <summary>
    ''' No separate field: the value lives in the base ForeColor and is copied to every cell.
    ''' </summary>
    Public Property conForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            MyBase.ForeColor = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conForeColor = value
                Next
            Next
        End Set
    End Property
    Private myPlace As PlaceProperties
    Public Property conPlace As PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As PlaceProperties)
            ' Every date conversion in this control uses this place's nTimeZone, so the grid is
            ' rebuilt after the place changes.
            myPlace = value
            ucTables1.conPlace = myPlace
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conPlace = myPlace
                Next
            Next
            Refresh_Monthly_Caption()
        End Set
    End Property

    Public Property conHebAndCivil As Boolean
        Get
            Return myHebAndCivil
        End Get
        Set(ByVal value As Boolean)
            myHebAndCivil = value
            Dim j, i As Short
            For i = 0 To 6
                For j = 0 To 5
                    DaysArr(i, j).conHebAndCivil = myHebAndCivil
                Next
            Next
        End Set
    End Property

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Keeps focus in TextBox1 while its text is overwritten with the key name.
        TextBox1.Text = e.KeyCode.ToString
        Dim tmpDate As Civil_Date
        Dim Direction As Short
        ' For right-to-left, the arrows are mirrored so Left moves to the cell visually on the
        ' left, which is the next day. Up and Down move one row, 7 days. Any other key raises the
        ' event with the unchanged date.
        If conRightToLeft = "LeftToRight" Then
            Direction = 1
        Else
            Direction = -1
        End If
        tmpDate = conCivilDate
        Select Case e.KeyCode
            Case Keys.Left
                tmpDate = ModCivilDate.AddDaysToCivilDate(tmpDate, CSng(-1 * Direction))
            Case Keys.Right
                tmpDate = ModCivilDate.AddDaysToCivilDate(tmpDate, CSng(1 * Direction))
            Case Keys.Up
                tmpDate = ModCivilDate.AddDaysToCivilDate(tmpDate, -7)
            Case Keys.Down
                tmpDate = ModCivilDate.AddDaysToCivilDate(tmpDate, 7)
        End Select
        RaiseEvent CivilDate_Changed(tmpDate, Me.Name)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub pctWeekDays_Paint(sender As Object, e As PaintEventArgs) Handles pctWeekDays.Paint
        ' Each name is centred at the left edge of its column's row-0 cell plus a seventh of the
        ' bar width. Because the position comes from the cell, the header follows the
        ' right-to-left mirroring. The height of a measured Hebrew letter lifts the text off the
        ' bottom of the bar, and a separator line is drawn at each column's left edge.
        Dim DayWidth As Single = CSng(pctWeekDays.Width / 7)
        Dim FontSize As Single = 12
        Dim tmpFont As New Font("Arial", FontSize)
        Dim LetterSize As SizeF = e.Graphics.MeasureString("א", tmpFont)
        Dim tmpFormat As New StringFormat
        tmpFormat.Alignment = StringAlignment.Center
        Dim LineColor As Color
        Dim XLeft As Single
        Dim WhiteBrush As New SolidBrush(Color.White)
        For i As Short = 0 To 6
            XLeft = DaysArr(i, 0).Location.X
            e.Graphics.DrawString(" " & arrWeekdays(i), tmpFont, WhiteBrush, New PointF(XLeft + DayWidth / 2, pctWeekDays.Height - LetterSize.Height), tmpFormat)
            LineColor = Color.FromArgb(100, 126, 154)
            Using LinePen As New Pen(LineColor)
                e.Graphics.DrawLine(LinePen, New Point(CInt(XLeft), 0), New Point(CInt(XLeft), pctWeekDays.Height))
            End Using
        Next
        WhiteBrush.Dispose()
        tmpFont.Dispose()
        tmpFormat.Dispose()
    End Sub

    Private Sub btnToday_Click(sender As Object, e As EventArgs) Handles btnToday.Click
        Dim tmpNow As Date = Now
        ' The current local time becomes a civil date whose hour carries the fraction of the day
        ' already past.
        RaiseEvent CivilDate_Changed(ModCivilDate.CivilDate(tmpNow.Year, tmpNow.Month, tmpNow.Day, tmpNow.TimeOfDay.TotalHours), Me.Name)
    End Sub

    Private Sub rbnZmanim_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub rbnCalendar_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub pctWeekDays_Click(sender As Object, e As EventArgs) Handles pctWeekDays.Click

    End Sub

    Private Sub ptLeft_Click(sender As Object, e As EventArgs) Handles ptLeft.Click

    End Sub
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' Copying is handled entirely by the main form.
        frmMain.CopyCalendar()
    End Sub
End Class
