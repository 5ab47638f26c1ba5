' Shows one week as seven stacked ucOneDay rows under a strip of column titles, with a Hebrew-year
' combo box, week-step and today buttons, a caption label, and a ucTables view that can be docked
' over the grid. Input never moves the date directly: arrow keys, buttons, the year combo and day
' clicks all raise CivilDate_Changed with a proposed date and Me.Name, and the shown date changes
' only when conCivilDate is set. That setter marks the selected row and syncs the year combo. When
' the calendar day differs, it also passes the date to ucTables1 and rebuilds the caption, which
' fills all seven rows from the week's first day. Appearance, place, clock and language properties
' store their value and push it to the seven rows and to ucTables1.
Imports Zmanim_Info_2013

Public Class ucWeeklyCal
    Inherits UserControl

#Region "Declarations"
    Private ucBtnRight, ucBtnLeft As ucBtn

    ''' <summary>
    ''' Created in the constructor before the day rows and docked to fill the control; it stays
    ''' hidden unless ConViewOption is something other than "Calendar".
    ''' </summary>
    Public ucTables1 As ucTables

    ''' <summary>
    ''' Selected date; its weekday picks the highlighted row and anchors the week that
    ''' Refresh_Weekly_Caption lays out.
    ''' </summary>
    Private myCivilDate As CSS.Civil_Date
    ''' <summary>
    ''' Hebrew form of myCivilDate, recomputed by the conCivilDate setter; the year combo handler
    ''' edits it in place before raising the change.
    ''' </summary>
    Private myHebDate As CSS.Hebrew_Date
    ''' <summary>
    ''' Set at the end of New so that Resize events fired during InitializeComponent skip the
    ''' layout, since the buttons it positions do not exist yet.
    ''' </summary>
    Private AfterNew As Boolean = False
    Private AfterLoad As Boolean = False
#End Region
#Region "Events"
    ''' <summary>
    ''' Always raised with this control's own Name, including when the source was a child day row.
    ''' </summary>
    Event CivilDate_Changed(ByVal selCivilDate As CSS.Civil_Date, ByVal ucName As String)
    Event uc_DoubleClick(ByVal selCivilDate As CSS.Civil_Date)
#End Region

#Region "Public"
    Public IsFocused As Boolean
#Region "Appearance"
    Private myBackColor, myForeColor As Color
    ''' <summary>
    ''' Seven rows, where index i shows the week's (i+1)-th day; SetFrame and Refresh_Weekly_Caption
    ''' both rely on this offset of one.
    ''' </summary>
    Private DaysArr(6) As ucOneDay


    Private myShabat_Chag_BackColor, myShabat_Chag_ForeColor As Color
    Private myFont As Font = New Font("Tahoma", 12)
    Private myPlace As CSS.PlaceProperties
    Private selForeColor As Color = Color.FromArgb(71, 89, 106)
#End Region

    Private myViewOption As String
    Private myDtZmanim As DataTable
    Private myClock As Byte
    Private myCalendarType As String
    Private myInterfaceLanguage As Byte
    Dim myShowPrivateEvents As Boolean
    Dim myDayNameProStr As String
#End Region

#Region "Constractors"
    ''' <summary>
    ''' Builds the seven rows first, then the year list and the two step buttons, and only then sets
    ''' AfterNew so layout can run.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CreateUcTables()
        Dim xPoint As New Point(999, 999)
        For i As Short = 0 To 6
            DaysArr(i) = New ucOneDay(2345604793847321)
            With DaysArr(i)
                ' Point(Integer) packs X into the low 16 bits and Y into the high 16 bits, so this
                ' gives column i and row 0.
                .conColRow = New Point(i)
                .conMonthlyRowCol = xPoint
                .conPeriod = 1
                .conIsDrawDividerLines = True
                ' Clicks on a row reach the host only through this control's event;
                ' CivilDate_Changed_Sub replaces the row's name with Me.Name.
                AddHandler .ucOneDay_Click, AddressOf CivilDate_Changed_Sub
                AddHandler .uc_DoubleClick, AddressOf DoubleClick_Sub
                Me.Controls.Add(DaysArr(i))
            End With
        Next

        ''Years
        Dim StrYear As String
        ' Item index yy-1 holds year yy; conCivilDate and the year combo handler both convert with
        ' that offset, so the range 1 to 6000 bounds the usable Hebrew years.
        For yy As Short = 1 To 6000
            StrYear = StringsFunctions.Gim(yy, True)
            StrYear = StrYear.Replace("״", "")
            StrYear = StrYear.Replace("׳", "")
            Me.cmbHyear.Items.Add(StrYear)
        Next
        ucBtnRight = New ucBtn(My.Resources.btn_Right, My.Resources.btn_Right_Hover, My.Resources.btn_Right, ptRight)
        ucBtnLeft = New ucBtn(My.Resources.btn_Left, My.Resources.btn_Left_Hover, My.Resources.btn_Left, ptLeft)
        With ucBtnRight
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = selForeColor
            .prText = ""
            .Name = "ucBtnRight"
            .prIsDuplicate = True
            Me.Controls.Add(ucBtnRight)
            .BringToFront()
            ' Both buttons share one handler, which tells them apart by their Name values set just
            ' above.
            AddHandler ucBtnRight.btn_Click, AddressOf All_buttons_Click
        End With
        With ucBtnLeft
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = selForeColor
            .prText = ""
            .Name = "ucBtnLeft"
            .prIsDuplicate = True
            Me.Controls.Add(ucBtnLeft)
            .BringToFront()
            AddHandler ucBtnLeft.btn_Click, AddressOf All_buttons_Click
        End With
        AfterNew = True
    End Sub

#End Region

    ''' <summary>
    ''' Runs the full layout once the control loads, whatever AfterNew says.
    ''' </summary>
    Private Sub ucWeeklyCal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        uc_SizeChanged()
    End Sub
    Private Sub ucWeeklyCal_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        If AfterNew Then uc_SizeChanged()
    End Sub

    ''' <summary>
    ''' The hidden TextBox1 receives focus from SetFrame, so arrow keys land here. Left/Right step a
    ''' week, Up/Down step a day, and any other key re-raises the current date unchanged.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        TextBox1.Text = e.KeyCode.ToString
        Dim xCivilDate As CSS.Civil_Date = conCivilDate
        Select Case e.KeyCode
            Case Keys.Left
                xCivilDate = AddDaysToCivilDate(myCivilDate, -7)
            Case Keys.Right
                xCivilDate = AddDaysToCivilDate(myCivilDate, 7)
            Case Keys.Up
                xCivilDate = AddDaysToCivilDate(myCivilDate, -1)
            Case Keys.Down
                xCivilDate = AddDaysToCivilDate(myCivilDate, 1)
        End Select
        RaiseEvent CivilDate_Changed(xCivilDate, Me.Name)
    End Sub

    ''' <summary>
    ''' Draws four column titles bottom-aligned in the strip. The font grows with the strip's
    ''' diagonal; for example, 800×30 gives a diagonal of about 800.6 and a size of about 9.6.
    ''' </summary>
    Private Sub pctTitels_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pctTitels.Paint
        With pctTitels
            Dim myFontSize As Single = CSng(Math.Sqrt(Math.Pow(.Width, 2) + Math.Pow(.Height, 2)) * 0.012)
            Dim xfont As Font = New Font("Tahoma", myFontSize)
            Dim xSize As SizeF = e.Graphics.MeasureString("א", xfont)
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            Dim CounterW As Single = 0
            Dim myW As Single = 0.0F
            Dim myH As Single = 0.0F
            Dim ColorBoundLine As Color = Color.FromArgb(100, 126, 154)
            Dim WhiteBrush As New SolidBrush(Color.White)
            Dim BoundPen As New Pen(ColorBoundLine)
            ' The first two columns are each 7% of the width, with divider lines at 7% and 14%.
            myW = 0.07 * .Width
            e.Graphics.DrawString("לועזי", xfont, WhiteBrush, CounterW + myW / 2, .Height - xSize.Height, sf)
            e.Graphics.DrawLine(BoundPen, New Point(CounterW + myW, 0), New Point(CounterW + myW, .Height))
            myW = 0.07 * .Width
            CounterW = 0.07 * .Width
            e.Graphics.DrawString("עברי", xfont, WhiteBrush, CounterW + myW / 2, .Height - xSize.Height, sf)
            e.Graphics.DrawLine(BoundPen, New Point(CounterW + myW, 0), New Point(CounterW + myW, .Height))
            myW = 0.14 * .Width
            CounterW = 0.14 * .Width
            ' CounterW and myW are both 14% here, so this title is centered at 21% of the width.
            e.Graphics.DrawString("זמנים", xfont, WhiteBrush, CounterW + myW / 2, .Height - xSize.Height, sf)
            ' The last column runs from 90% to the right edge, and its title is centered at 95%.
            CounterW = 0.9 * .Width
            e.Graphics.DrawLine(BoundPen, New Point(CounterW, 0), New Point(CounterW, .Height))
            myW = 0.1 * .Width
            e.Graphics.DrawString("יום", xfont, WhiteBrush, CounterW + myW / 2, .Height - xSize.Height, sf)
            WhiteBrush.Dispose()
            BoundPen.Dispose()
            xfont.Dispose()
            sf.Dispose()
        End With

    End Sub

#Region "#Subs"
    ''' <summary>
    ''' Lays out the header right to left from the control's edge: today button, right step, left
    ''' step, caption, then the year combo. After that it stacks the seven rows.
    ''' </summary>
    Private Sub uc_SizeChanged()
        'BEGIN 2011-11-28 Registry
        Dim Hbuttons_End As Single = 0
        btnToday.Left = Me.Width - 10 - Hbuttons_End - btnToday.Width
        ucBtnRight.Left = btnToday.Left - 10 - Hbuttons_End - ucBtnRight.Width
        ucBtnLeft.Left = ucBtnRight.Left - Hbuttons_End - ucBtnLeft.Width
        lblParasha.Left = ucBtnLeft.Left - 10 - Hbuttons_End - lblParasha.Width
        ' The combo's left edge sits 0.8/12 of the caption width left of the caption's left edge.
        cmbHyear.Left = lblParasha.Left - Hbuttons_End - 0.8 * lblParasha.Width / 12
        ''END 2011-11-28 Registry
        Dim UCWidth As Integer = Me.Width
        ' The rows share the height left under the date panel and title strip. For example, 500 −
        ' 40 − 30 = 430, and 430 / 7 ≈ 61.4, which CInt rounds to 61.
        Dim ucHeight As Integer = CInt((Me.Height - pnlDates.Height - pctTitels.Height) / 7)
        For Day As Short = 0 To 6
            DaysArr(Day).Size = New Size(UCWidth, ucHeight)
            ' Each row starts ucHeight−1 below the previous one, so neighboring FixedSingle
            ' borders overlap into a single line.
            DaysArr(Day).Location = New Point(0, pnlDates.Height + pctTitels.Height + Day * (ucHeight - 1))
            DaysArr(Day).BorderStyle = BorderStyle.FixedSingle
        Next
        SetMonthNameFont()
        Me.Refresh()
    End Sub

    Private Sub SetMonthNameFont()
        ''Month Names
        If Not AfterLoad Then Exit Sub
        If Me.Width = 0 Then Exit Sub
        If Me.Height <= 0 Then Exit Sub
        ' Size is 3.5% of the width, capped at 3% of the height and then at 20. For example, width
        ' 600 and height 500 give 21, capped to 15.
        Dim FontSize As Single = CSng(Me.Width * 3.5 / 100)
        Dim FontName As String = myFont.Name.ToString
        If FontName = "" Then FontName = "Tahoma"

        Dim MaxH As Single = 0.03F
        If FontSize > Me.Height * MaxH Then FontSize = Me.Height * MaxH
        Dim NewFont As New Font(FontName, FontSize, FontStyle.Regular)

        If NewFont.Size > 20 Then
            NewFont = New Font(myFont.Name, 20)
        End If

    End Sub
    ''' <summary>
    ''' The right-hand button goes back a week and the left-hand button goes forward. Any other name
    ''' is ignored.
    ''' </summary>
    Private Sub All_buttons_Click(ByVal str As String)
        Dim i As Short
        Select Case str
            Case ucBtnRight.Name
                i = -7
            Case ucBtnLeft.Name
                i = 7
            Case Else
                Exit Sub
        End Select

        ' Steps from the current conCivilDate; the new date is only proposed through the event.
        Dim xCivilDate As CSS.Civil_Date = AddDaysToCivilDate(conCivilDate, i)
        RaiseEvent CivilDate_Changed(xCivilDate, Me.Name)

    End Sub
    ''' <summary>
    ''' Must run before any property setter, since conPlace, conDtZmanim, ConInterfaceLanguage and
    ''' others write to ucTables1 directly.
    ''' </summary>
    Private Sub CreateUcTables()

        ucTables1 = New ucTables()
        With ucTables1
            .Dock = DockStyle.Fill
            .Visible = False
        End With

        Controls.Add(ucTables1)

    End Sub

#End Region

#Region "Subs User Controls"
    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As CSS.Civil_Date, ByVal UcName As String)
        RaiseEvent CivilDate_Changed(selCivildate, Me.Name)
    End Sub

    Public Sub DoubleClick_Sub(ByVal selCivildate As CSS.Civil_Date)
        RaiseEvent uc_DoubleClick(selCivildate)
    End Sub

    ''' <summary>
    ''' Computes the Julian day of day 1 of month 1 in the displayed Hebrew year, at hour 12.
    ''' </summary>
    Private Sub cmbParashot_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim xHebDate As CSS.Hebrew_Date
        xHebDate.Hours = 12
        xHebDate.Day = 1
        xHebDate.Year = myHebDate.Year
        xHebDate.Month = 1
        Dim Jd As Double = ModHebDate.HebDateToJd(xHebDate, myPlace.nTimeZone)
    End Sub
#End Region

#Region "#Properties"

#Region "Events"
    Private Sub btnToday_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnToday.Click
        Dim xNow As Date = Now
        ' Passes the current time of day as fractional hours along with today's date.
        RaiseEvent CivilDate_Changed(CivilDate(xNow.Year, xNow.Month, xNow.Day, xNow.TimeOfDay.TotalHours), Me.Name)
    End Sub

    Private Sub cmbHyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHyear.SelectedIndexChanged
        ' Only user selection counts: the conCivilDate setter also changes SelectedIndex, and
        ' without this check that would raise the event again.
        If cmbHyear.Focused = False Then Exit Sub
        Dim xHyear As Short = myHebDate.Year
        myHebDate.Year = CInt(cmbHyear.SelectedIndex + 1)
        ' Keeps the old year so KeepSameHebMonth can map the current month into the newly chosen
        ' year.
        myHebDate.Month = ModHebDate.KeepSameHebMonth(xHyear, myHebDate.Year, myHebDate.Month)
        Dim xCivildate As CSS.Civil_Date = ModHebDate.HebDateToCivilDate(myHebDate, myPlace.nTimeZone)
        RaiseEvent CivilDate_Changed(xCivildate, Me.Name)
    End Sub
#End Region


    ''' <summary>
    ''' Refresh_Weekly_Caption does nothing while hidden, so changes made while invisible are
    ''' applied here when the control is shown.
    ''' </summary>
    Private Sub ucWeeklyCal_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            Refresh_Weekly_Caption()
        End If

    End Sub

#Region "Appearance"
    Public Property conDayNameProperties() As String
        Get
            Return myDayNameProStr
        End Get
        Set(ByVal value As String)
            myDayNameProStr = value
            For i As Short = 0 To 6
                DaysArr(i).conDayNameProperties = myDayNameProStr
            Next
        End Set
    End Property

    Public Property ConShowPrivateEvents() As Boolean
        Get
            Return myShowPrivateEvents
        End Get
        Set(ByVal value As Boolean)
            myShowPrivateEvents = value
            For i As Short = 0 To 6
                DaysArr(i).ShowPrivateEvents = myShowPrivateEvents
            Next
        End Set
    End Property

    ''' <summary>
    ''' Value 1 gives Hebrew button text and 0 gives English. Other values leave the text unchanged
    ''' but still reach ucTables1.
    ''' </summary>
    Public Property ConInterfaceLanguage() As Byte
        Get
            Return myInterfaceLanguage
        End Get
        Set(ByVal value As Byte)
            myInterfaceLanguage = value
            ucTables1.ConInterfaceLanguage = value
            Select Case myInterfaceLanguage
                Case 1
                    btnToday.Text = "היום"
                Case 0
                    btnToday.Text = "Today"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Pushes the clock setting to every row, then redraws the tables and the caption so times are
    ''' shown in the new form.
    ''' </summary>
    Public Property conClock() As Byte
        Get
            Return myClock
        End Get
        Set(ByVal value As Byte)
            myClock = value
            For i As Short = 0 To 6
                DaysArr(i).conClock = myClock
            Next
            ucTables1.aaRefresh()
            Refresh_Weekly_Caption()
        End Set
    End Property

    Public Property conDtZmanim() As DataTable
        Get
            Return myDtZmanim
        End Get
        Set(ByVal value As DataTable)
            myDtZmanim = value
            ucTables1.conDtZmanim = myDtZmanim
        End Set
    End Property

    ''' <summary>
    ''' "Calendar" shows the day grid with its titles. Any other value brings ucTables1 to the front
    ''' over the grid, using the current myCalendarType as read at this moment.
    ''' </summary>
    Public Property ConViewOption() As String
        Get
            Return myViewOption
        End Get
        Set(ByVal value As String)
            myViewOption = value
            Select Case myViewOption
                Case "Calendar"
                    ucTables1.Visible = False
                    pctTitels.Visible = True
                Case Else
                    With ucTables1
                        .Visible = True
                        .ConViewOption = ucTables1.TableViewOption(myViewOption, myCalendarType, 1)
                        .aaRefresh()
                        .BringToFront()
                        pctTitels.Visible = False
                    End With
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the whole week. It fills the seven rows from the week's first day and writes the
    ''' caption as tag, Hebrew span, civil span and place name.
    ''' </summary>
    Public Sub Refresh_Weekly_Caption()
        ' Exits until frmMain reports it has loaded, and while this control is hidden.
        If Not frmMain.AfterLoad Then Exit Sub
        If Not Me.Visible Then Exit Sub
        'Refresh tbls
        ucTables1.aaRefresh()
        Dim xHebDate As CSS.Hebrew_Date = CivilDateToHebrew_Date(myCivilDate, myPlace.nTimeZone)
        Dim xPlaceName As String = PlaceNameAddition(ConInterfaceLanguage, conPlace)

        ' For "Civil" the caption prefix is fixed placeholder text. Otherwise it is the weekly
        ' reading from ModHebDate.Parasha, which depends on the place through IsChool.
        If conCalendarType = "Civil" Then
            lblParasha.Tag = "שבוע  XXXXX"
        Else
            lblParasha.Tag = ModHebDate.Parasha(xHebDate, ModCivilDate.IsChool(conPlace), False)
        End If

        Dim xDay As Short = CivilDateToDay(myCivilDate, myPlace.nTimeZone)
        ' CivilDateToDay is 1-based here. With xDay = 3, the week runs from date−2 to date+4,
        ' giving seven consecutive days.
        Dim FirstCivilDate As CSS.Civil_Date = AddDaysToCivilDate(myCivilDate, xDay * -1 + 1)
        Dim FirstHebdate As CSS.Hebrew_Date = CivilDateToHebrew_Date(FirstCivilDate, myPlace.nTimeZone)
        Dim lastCivildate As CSS.Civil_Date = AddDaysToCivilDate(myCivilDate, xDay * -1 + 7)
        Dim LastHebdate As CSS.Hebrew_Date = CivilDateToHebrew_Date(lastCivildate, myPlace.nTimeZone)
        ' Each row gets FirstCivilDate plus its index, so row 0 always holds the week's first day.
        For Day As Short = 0 To 6
            With DaysArr(Day)
                .conCivilDate = AddDaysToCivilDate(FirstCivilDate, Day)
                .conOutOfMonth = False
                .Refresh()
            End With
        Next
        Dim HebMonthStr1, HebMonthStr2 As String
        Dim HYearStr1, HYearStr2 As String
        Dim HebWeekStr As String

        ' Drops the word "מנחם " so the month name is shorter in the caption.
        HebMonthStr1 = ModHebDate.HebMonthNameHeb(FirstHebdate.Year, FirstHebdate.Month, False).Replace("מנחם ", "")
        HYearStr1 = StringsFunctions.Gim(FirstHebdate.Year, True).Replace("ה׳", "")


        HebMonthStr2 = ModHebDate.HebMonthNameHeb(LastHebdate.Year, LastHebdate.Month, False).Replace("מנחם ", "")
        HYearStr2 = StringsFunctions.Gim(LastHebdate.Year, True).Replace("ה׳", "")

        ' A week in a single Hebrew year shows its year once. Otherwise the second year is
        ' appended as "-" plus its last three characters.
        If HYearStr2 = HYearStr1 Then
            HYearStr2 = ""
        Else
            HYearStr2 = "-" & Strings.Right(HYearStr2, 3)
        End If

        ' A week spanning two months shows them as "first - second".
        If HebMonthStr1 <> HebMonthStr2 Then
            HebMonthStr1 = HebMonthStr1 & " - " & HebMonthStr2
        End If

        HebWeekStr = HebMonthStr1 & " " & HYearStr1 & HYearStr2
        HebWeekStr = " " & HebWeekStr
        Dim LmonthStr1, LmonthStr2 As String
        Dim GimStr1, GimStr2 As String
        Dim WeekStr As String
        LmonthStr1 = LmonthNameHeb(FirstCivilDate.Month)
        GimStr1 = FirstCivilDate.Year.ToString
        LmonthStr2 = LmonthNameHeb(lastCivildate.Month)
        GimStr2 = lastCivildate.Year.ToString
        ' For civil years, a week crossing a year boundary gets " - " plus the second year without
        ' its first two characters; 1999 and 2000 give "1999 - 00".
        If GimStr1 = GimStr2 Then
            GimStr2 = ""
        Else
            GimStr2 = " - " & GimStr2.Substring(2)
        End If

        If LmonthStr1 <> LmonthStr2 Then
            LmonthStr1 = LmonthStr1 & " - " & LmonthStr2
        End If

        WeekStr = LmonthStr1 & " " & GimStr1 & GimStr2
        WeekStr = " " & WeekStr

        ' Tag holds the prefix chosen above; the + operators join it as a string.
        lblParasha.Text = lblParasha.Tag + " (" + HebWeekStr + " \ " + WeekStr + ")" + xPlaceName

    End Sub
    ''' <summary>
    ''' Setting a place refreshes the caption but does not recompute myHebDate or the selected row.
    ''' Those use the place's time zone only when conCivilDate is set.
    ''' </summary>
    Public Property conPlace() As CSS.PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As CSS.PlaceProperties)
            myPlace = value
            ucTables1.conPlace = myPlace
            For i As Short = 0 To 6
                DaysArr(i).conPlace = myPlace
            Next
            Refresh_Weekly_Caption()
        End Set
    End Property
    Public Property conShabat_Chag_BackColor() As Color
        Get
            Return myShabat_Chag_BackColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_BackColor = value
            For i As Short = 0 To 6
                DaysArr(i).conShabat_Chag_BackColor = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' WD is 1-based: row WD−1 is selected and all others cleared, so a WD outside 1..7 leaves no
    ''' row selected.
    ''' </summary>
    Public Sub SetFrame(ByVal WD As Short)
        ' As in the monthly and yearly views: the hidden TextBox1 takes the arrow keys.
        TextBox1.Focus()
        For i As Short = 0 To 6

            DaysArr(i).conIsSelected = (i = WD - 1)
        Next

    End Sub
    Public Property conShabat_Chag_ForeColor() As Color
        Get
            Return myShabat_Chag_ForeColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_ForeColor = value
            For i As Short = 0 To 6
                DaysArr(i).conShabat_Chag_ForeColor = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Applies the color to the control itself and to each row, keeping the gaps and rows the same.
    ''' </summary>
    Public Property conBackColor() As Color
        Get
            Return myBackColor
        End Get
        Set(ByVal value As Color)
            myBackColor = value
            Me.BackColor = value
            For i As Short = 0 To 6
                DaysArr(i).BackColor = value
            Next

        End Set
    End Property
    Public Property conFont() As Font
        Get
            Return myFont
        End Get
        Set(ByVal value As Font)
            myFont = value

            For i As Short = 0 To 6
                DaysArr(i).conFont = myFont
            Next
        End Set
    End Property
    ''' <summary>
    ''' Has no backing field; it reads and writes Me.ForeColor and also recolors the caption label.
    ''' </summary>
    Public Property conForeColor() As Color
        Get
            Return Me.ForeColor
        End Get
        Set(ByVal value As Color)
            Me.ForeColor = value
            lblParasha.ForeColor = value
            For i As Short = 0 To 6
                DaysArr(i).conForeColor = value
            Next

        End Set
    End Property
    ''' <summary>
    ''' Affects the caption prefix immediately. The tables pick up the new type only on the next
    ''' ConViewOption set.
    ''' </summary>
    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            myCalendarType = value
            Refresh_Weekly_Caption()
        End Set
    End Property

    ''' <summary>
    ''' Only this setter changes the shown date; the event handlers just propose dates to the host.
    ''' </summary>
    Public Property conCivilDate() As CSS.Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal value As CSS.Civil_Date)
            ''Same Day/Diff Day
            Dim IsSameDay As Boolean = True
            ' Time of day is ignored, so a new value on the same calendar day re-selects the frame
            ' without rebuilding the week.
            IsSameDay = IsSameDay And (myCivilDate.Day = value.Day)
            IsSameDay = IsSameDay And (myCivilDate.Month = value.Month)
            IsSameDay = IsSameDay And (myCivilDate.Year = value.Year)
            ''Same Day/Diff Day
            myCivilDate = value
            ' Uses the time zone of the place set at this moment for both the weekday and the
            ' Hebrew conversion.
            Dim Day As Short = CivilDateToDay(myCivilDate, myPlace.nTimeZone)
            SetFrame(Day)

            myHebDate = CivilDateToHebrew_Date(myCivilDate, myPlace.nTimeZone)
            ' A Hebrew year outside 1 to 6000 falls outside the combo's items, and ComboBox then
            ' throws ArgumentOutOfRangeException.
            cmbHyear.SelectedIndex = myHebDate.Year - 1
            Set_Parashot_Cmb(myHebDate.Year)
            If IsSameDay = False Then
                ucTables1.conCivilDate = myCivilDate
                Refresh_Weekly_Caption()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Hebrew year last handled by Set_Parashot_Cmb; it is 0 until the first call, so repeated
    ''' dates in one year skip the work.
    ''' </summary>
    Private bd As Short
    Private Sub Set_Parashot_Cmb(ByVal Hy As Short)
        If bd = Hy Then Exit Sub

        Dim Ndays As Short = CShort(YearDaysCount(Hy) / 7)
        Dim xHebDate As CSS.Hebrew_Date
        xHebDate.Hours = 12
        xHebDate.Day = 1
        xHebDate.Year = Hy
        xHebDate.Month = 1
        Dim Jd As Double = ModHebDate.HebDateToJd(xHebDate, myPlace.nTimeZone)

        ' Walks in steps of 7 from day 1 of month 1 (noon) through the year's length plus one more
        ' week.
        Dim fidn As Double = (Jd + YearDaysCount(Hy) + 7)
        For i As Double = Jd To fidn Step 7
            Dim str As String = JdToZman(i, conPlace, "Hebrew/Parasha", 1, "", "")

        Next
        bd = Hy
    End Sub
#End Region

#End Region

#Region "Split"

    Private Sub rbnZmanim_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub rbnCalendar_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub pctTitels_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pctTitels.Click

    End Sub

    ''' <summary>
    ''' Copying is handled entirely by the main form.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopy.Click
        frmMain.CopyCalendar()
    End Sub
#End Region

End Class
