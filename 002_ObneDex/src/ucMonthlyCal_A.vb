' Shows one month as a 7-by-6 grid of ucOneDay cells, laid out left-to-right or right-to-left, in
' either civil or Hebrew month mode. The host sets conCivilDate; the grid is then rebuilt from the
' month's first day, the matching cell is framed, and the header labels and year/month combo boxes
' are synced to that date. Clicks on cells, arrow keys and combo choices never change the date
' directly: they only raise CivilDate_Changed with the proposed date. AfterNew (set at the end of
' New) and AfterLoad (never set inside this class) gate layout and refresh, so nothing is drawn
' until AfterLoad is True.
Imports Zmanim_Info_2013

Public Class ucMonthlyCal_A

#Region "Variables"


    ''' <summary>
    ''' Indexed (column, row): 7 weekday columns by 6 week rows, 42 cells in all, created once in
    ''' New and reused for every month.
    ''' </summary>
    Public DaysArr(6, 5) As ucOneDay
    Public Point As System.Drawing.Point
    ''' <summary>
    ''' When True, SetFrame moves focus to txtBrowseKeys so that the arrow keys reach
    ''' txtBrowseKeys_KeyDown.
    ''' </summary>
    Public IsFocused As Boolean = True
    ''' <summary>
    ''' Set only at the end of New, so SizeChanged and VisibleChanged events raised while the
    ''' constructor runs do not start a layout.
    ''' </summary>
    Private AfterNew As Boolean = False
    ''' <summary>
    ''' Refresh_Monthly_Sch, SetMonthNameFontAndVisible and uc_SizeChanged all return immediately
    ''' while this is False.
    ''' </summary>
    Public AfterLoad As Boolean = False
    Private MyCivilDate As CSS.Civil_Date
    Private myHebDate As CSS.Hebrew_Date
    Private MySelDayColRow As Point
    Private myBackColor As Color
    Private myShabat_Chag_BackColor As Color
    Private myShabat_Chag_ForeColor As Color
    Private myFont As Font = New Font("Tahoma", 12)
    Private myMonthNameFont As Font
    ''' <summary>
    ''' "Civil" or "Hebrew"; it decides which month the grid spans and which weekday captions are
    ''' used.
    ''' </summary>
    Private myCalendarType As String = "Hebrew"
    ''' <summary>
    ''' Only "LeftToRight" is tested for; any other value lays the columns out right-to-left and
    ''' reverses the arrow-key direction.
    ''' </summary>
    Private myRightToLeft As String = "RightToLeft"
    Private myChool As Boolean = False ' default
    Private myPlace As CSS.PlaceProperties = New CSS.PlaceProperties ' default
    Private myHebAndCivil As Boolean
    Private Const Browse_Cmb As String = "Browse_Cmb"
    Private Const Browse_Key As String = "Browse_Key"
    ''' <summary>
    ''' Browse_Cmb when a combo box has focus (arrow keys are then ignored), Browse_Key after a day
    ''' cell is clicked.
    ''' </summary>
    Private BrowseState As String = Browse_Key

#End Region

#Region "Events"
    ''' <summary>
    ''' Raised with the proposed date; the grid itself changes only when the host assigns
    ''' conCivilDate.
    ''' </summary>
    Public Event CivilDate_Changed(ByVal selCivilDate As CSS.Civil_Date, ByVal UcName As String)
#End Region

#Region "Public Functions"

#Region "Refresh"

    ''' <summary>
    ''' Finds the first and last day of the displayed month in both calendars, fills all 42 cells,
    ''' then rebuilds the two month header labels and re-lays out the control.
    ''' </summary>
    Public Sub Refresh_Monthly_Sch()

        If AfterLoad = False Then Exit Sub

        Dim SelJulianDate As Double
        Dim FirstDayNum As Int16
        Dim DayId, ColId As Int16
        Dim Hyear1 As CSS.Hebrew_Date
        Dim Lyear1 As CSS.Civil_Date
        Dim HyearStr1, HyearStr2, HyearStr3, LyearStr1, LyearStr2, LyearStr3 As String
        Dim DaysCount As Short
        Dim Hyear2 As CSS.Hebrew_Date
        Dim Lyear2 As CSS.Civil_Date
        Dim nOffset As Single = 0

        ' Keeps Hours from being exactly zero before the date is converted.
        If MyCivilDate.Hours = 0 Then MyCivilDate.Hours = 0.0001
        ' An all-zero date means no date has been set yet, so nothing is drawn.
        If MyCivilDate.Year = 0 And MyCivilDate.Month = 0 And MyCivilDate.Day = 0 Then Exit Sub
        Dim CurrentHeb As CSS.Hebrew_Date = ModHebDate.CivilDateToHebrew_Date(MyCivilDate, nOffset)

        ' In "Civil" mode the month runs from civil day 1 to MonthDays. In every other mode it
        ' runs from Hebrew day 1 of the current Hebrew month to HebMonthDaysCount.
        Select Case myCalendarType
            Case "Civil"
                Lyear1 = ModCivilDate.CivilDate(MyCivilDate.Year, MyCivilDate.Month, 1, MyCivilDate.Hours)
                Hyear1 = ModHebDate.CivilDateToHebrew_Date(Lyear1, nOffset)
                DaysCount = ModCivilDate.MonthDays(MyCivilDate.Year, MyCivilDate.Month)
                Lyear2 = ModCivilDate.CivilDate(MyCivilDate.Year, MyCivilDate.Month, DaysCount, MyCivilDate.Hours)
                Hyear2 = ModHebDate.CivilDateToHebrew_Date(Lyear2, nOffset)

            Case Else
                Hyear1 = ModHebDate.HebrewDate(CurrentHeb.Year, CurrentHeb.Month, 1, CurrentHeb.Hours)
                Lyear1 = ModHebDate.HebDateToCivilDate(Hyear1, nOffset)
                DaysCount = ModHebDate.HebMonthDaysCount(CurrentHeb.Year, CurrentHeb.Month)
                Hyear2 = ModHebDate.HebrewDate(CurrentHeb.Year, CurrentHeb.Month, DaysCount, CurrentHeb.Hours)
                Lyear2 = ModHebDate.HebDateToCivilDate(Hyear2, nOffset)

        End Select

        ' The weekday of the month's first day sets how many leading cells belong to the previous
        ' month.
        SelJulianDate = ModCivilDate.CivilDateToJD(Lyear1, nOffset)
        ' Example: if JdToDay returns 4 for the first day, FirstDayNum is 3. Cell (3,0) then gets
        ' offset 0 and shows day 1, and cells (0..2,0) show the last three days of the previous
        ' month.
        FirstDayNum = CShort(ModCivilDate.JdToDay(SelJulianDate, nOffset) - 1)

        For DayId = 0 To 5
            For ColId = 0 To 6
                With DaysArr(ColId, DayId)
                    ' Offset = column + row*7 − FirstDayNum, so the cells run as consecutive days,
                    ' row by row.
                    .conCivilDate = ModCivilDate.AddDaysToCivilDate(Lyear1, CSng(ColId + DayId * 7 - FirstDayNum))

                    ' Out-of-month is set only for "Civil" or "Hebrew"; any other type leaves each
                    ' cell's previous value.
                    Select Case myCalendarType
                        Case "Civil"
                            .conOutOfMonth = (.conCivilDate.Month <> MyCivilDate.Month)
                        Case "Hebrew"
                            Dim HebMonth As CSS.Hebrew_Date = ModHebDate.CivilDateToHebrew_Date(.conCivilDate, nOffset)
                            .conOutOfMonth = (HebMonth.Month <> CurrentHeb.Month)
                    End Select

                    .Refresh()

                End With
            Next
        Next

        ' set initial values
        HyearStr1 = ModHebDate.HebMonthNameHeb(Hyear1.Year, Hyear1.Month, False)
        HyearStr1 = HyearStr1.Replace("מנחם ", "")
        HyearStr2 = StringsFunctions.Gim(Hyear1.Year, True)
        HyearStr2 = HyearStr2.Replace("ה׳", "")
        lblHebMonth.Text = HyearStr1

        ' The same steps are repeated for the last day. When the first and last day fall in
        ' different months, the label reads "first - last".
        HyearStr1 = ModHebDate.HebMonthNameHeb(Hyear2.Year, Hyear2.Month, False)
        HyearStr1 = HyearStr1.Replace("מנחם ", "")
        HyearStr3 = StringsFunctions.Gim(Hyear2.Year, True)
        HyearStr3 = HyearStr3.Replace("ה׳", "")

        ' The year suffix is added only when the month crosses a year boundary; it is the last
        ' three characters of the second year's string.
        If HyearStr3 = HyearStr2 Then
            HyearStr3 = ""
        Else
            HyearStr3 = "-" & Strings.Right(HyearStr3, 3)
        End If

        If lblHebMonth.Text <> HyearStr1 Then lblHebMonth.Text += " - " & HyearStr1

        lblHebMonth.Text += " " & HyearStr2 & HyearStr3
        lblHebMonth.Text = " " & lblHebMonth.Text

        LyearStr1 = ModCivilDate.LmonthNameEng(Lyear1.Month)
        LyearStr2 = Lyear1.Year.ToString
        lblCivilMonth.Text = LyearStr1

        LyearStr1 = ModCivilDate.LmonthNameEng(Lyear2.Month)
        LyearStr3 = Lyear2.Year.ToString

        ' Example: a Hebrew-mode month from December 2023 into January 2024 gives " December -
        ' January 2023 - 24". Within a single year it gives " September - October 2023".
        If LyearStr3 = LyearStr2 Then
            LyearStr3 = ""
        Else
            LyearStr3 = " - " & Strings.Right(LyearStr3, 2)
        End If

        If lblCivilMonth.Text <> LyearStr1 Then lblCivilMonth.Text += " - " & LyearStr1
        lblCivilMonth.Text += " " & LyearStr2 & LyearStr3
        lblCivilMonth.Text = " " & lblCivilMonth.Text

        ' Header text length changes from month to month, so the fonts and layout are refreshed
        ' after every rebuild.
        SetMonthNameFontAndVisible()
        uc_SizeChanged()


    End Sub

#End Region

    ''' <summary>
    ''' Sends the hour to every cell without rebuilding the grid; the date itself is kept.
    ''' </summary>
    Public Sub SetTime(ByVal SelHours As Double)

        MyCivilDate.Hours = SelHours
        Dim i, y As Int16
        For i = 0 To 6
            For y = 0 To 5
                DaysArr(i, y).SetTime(SelHours)
            Next
        Next


    End Sub

#End Region

#Region "Private Functions"

#Region "Set"

    ''' <summary>
    ''' Looks up the seven heading labels by the names lbl1..lbl7. Long captions are a three-letter
    ''' civil name or the full Hebrew name. Short captions are one Hebrew character or the day
    ''' number. Every call shown passes False.
    ''' </summary>
    Private Sub SetWeeklyDaysCaptions(ByVal ShortName As Boolean)

        Dim i As Int16

        For i = 0 To 6
            Dim CurrentDayLabel As New Label
            CurrentDayLabel = Me.Controls("lbl" & (i + 1).ToString)
            With CurrentDayLabel
                Select Case ShortName
                    Case False

                        Select Case myCalendarType
                            Case "Civil"
                                .Text = ModCivilDate.WeekDayNameLang((i + 1), 0).Substring(0, 3)
                            Case "Hebrew"
                                .Text = ModCivilDate.WeekDayNameLang(i + 1, 1)
                        End Select

                    Case True
                        Select Case myCalendarType
                            Case "Hebrew"
                                .Text = StringsFunctions.Gim(i + 1, True)(0)
                                .Text = .Text.Replace("ז", "ש")
                            Case Else
                                .Text = (i + 1).ToString

                        End Select

                End Select
            End With

        Next
    End Sub

    ''' <summary>
    ''' Sizes one shared font for the month labels and headings: 2.2% of the width, capped at 4% of
    ''' the height, at least 3 and at most 20 points. For example, width 700 and height 400 gives
    ''' min(15.4, 16) = 15.4.
    ''' </summary>
    Private Sub SetMonthNameFontAndVisible()


        If AfterLoad = False Then Exit Sub
        If Me.Width = 0 Then Exit Sub
        If Me.Height <= 0 Then Exit Sub

        Dim fontSize As Single = Me.Width * 2.2 / 100
        Dim fontName As String = myFont.Name.ToString
        If fontName = "" Then fontName = "Tahoma"
        Dim MaxPercentOfHight As Single = 0.04
        If fontSize > (Me.Height * MaxPercentOfHight) Then fontSize = Me.Height * MaxPercentOfHight
        If fontSize < 3 Then fontSize = 3

        ' Fonts above 20 are replaced by a plain 20-point font in myFont's face.
        Dim newFont As Font = New Font(fontName, fontSize, FontStyle.Regular)
        If newFont.Size > 20 Then
            newFont.Dispose()
            newFont = New Font(myFont.Name, 20)
        End If
        lblCivilMonth.Font = newFont
        lblHebMonth.Font = newFont

        For i As Int16 = 0 To 6
            Me.Controls("lbl" & (i + 1).ToString).Font = newFont
        Next
        ' The old font is disposed only after every label has been given the new one, so no label
        ' keeps a disposed font.
        If myMonthNameFont IsNot Nothing Then myMonthNameFont.Dispose()
        myMonthNameFont = newFont


    End Sub
#End Region

#Region "Get PlaceProperties"

    ''' <summary>
    ''' Searches for the cell whose day, month and year equal MyCivilDate; the parameter is not
    ''' read. If no cell matches, both loops run out, (7,6) is returned and SetFrame then selects no
    ''' cell.
    ''' </summary>
    Private Function GetPoint(ByVal selCivildate As CSS.Civil_Date) As System.Drawing.Point
        Dim i, y As Int16
        Dim SelCF As Boolean
        Dim CurrentOneday As ucOneDay
        For i = 0 To 6
            For y = 0 To 5
                CurrentOneday = DaysArr(i, y)
                SelCF = True
                SelCF = SelCF And MyCivilDate.Day = CurrentOneday.conCivilDate.Day
                SelCF = SelCF And MyCivilDate.Month = CurrentOneday.conCivilDate.Month
                SelCF = SelCF And MyCivilDate.Year = CurrentOneday.conCivilDate.Year
                ' Leaves the inner loop with y still on the match; the outer check below keeps i
                ' as well.
                If SelCF Then Exit For
                CurrentOneday = Nothing
            Next
            If SelCF Then Exit For
        Next

        Return New Point(i, y)


    End Function

    ''' <summary>
    ''' Marks only the cell at SelPoint as selected and clears all the others.
    ''' </summary>
    Public Sub SetFrame(ByVal SelPoint As Point)

        If IsFocused = True Then
            If BrowseState = Browse_Key Then
                txtBrowseKeys.Focus()
            Else


            End If
        End If

        Dim i, y As Int16
        Dim CurrentOneday As ucOneDay
        For i = 0 To 6
            For y = 0 To 5
                CurrentOneday = DaysArr(i, y)
                CurrentOneday.conIsSelected = (SelPoint.X = i And SelPoint.Y = y)
                CurrentOneday = Nothing
            Next
        Next

    End Sub
#End Region

#End Region

#Region "Properties"

    Public Property conRightToLeft() As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            ' Column order depends on this value, so the layout is redone at once.
            myRightToLeft = value

            uc_SizeChanged()
        End Set
    End Property

    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            ' The grid is rebuilt before the cells receive the new type below.
            myCalendarType = value
            Refresh_Monthly_Sch()
            Dim i, y As Int16


            Select Case myCalendarType
                Case "Civil"

                    lblCivilMonth.BringToFront()
                Case "Hebrew"
                    lblHebMonth.BringToFront()
            End Select
            lblHebMonth.Visible = False
            lblCivilMonth.Visible = False
            ' PnlLeft is shown for every type except "Hebrew", and pnlRight is always its
            ' opposite.
            PnlLeft.Visible = Not (myCalendarType = "Hebrew")
            pnlRight.Visible = Not PnlLeft.Visible

            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conCalendarType = myCalendarType
                Next
            Next

            Dim BrowseCMB As Boolean = False
            SetWeeklyDaysCaptions(BrowseCMB)
            SetFrame(GetPoint(MyCivilDate))

        End Set

    End Property

    ''' <summary>
    ''' Every cell's holiday background is set to the same value.
    ''' </summary>
    Public Property conShabat_Chag_BackColor() As Color
        Get
            Return myShabat_Chag_BackColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_BackColor = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conShabat_Chag_BackColor = value
                Next
            Next

        End Set
    End Property

    Public Property conShabat_Chag_ForeColor() As Color
        Get
            Return myShabat_Chag_ForeColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_ForeColor = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conShabat_Chag_ForeColor = value
                Next
            Next

        End Set
    End Property

    ''' <summary>
    ''' The value colours the month labels and the cells. The control's own background, the combos
    ''' and the headings get fixed colours whatever value is given.
    ''' </summary>
    Public Property conBackColor() As Color
        Get
            Return myBackColor
        End Get
        Set(ByVal value As Color)
            myBackColor = value
            lblHebMonth.BackColor = value
            lblCivilMonth.BackColor = value


            Dim LanneniaBackColor As Color = Color.FromArgb(233, 239, 246)
            cmbHmonth.BackColor = Color.White
            cmbHyear.BackColor = Color.White
            cmbLmonth.BackColor = Color.White
            cmbLyear.BackColor = Color.White
            Me.BackColor = LanneniaBackColor

            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).BackColor = value
                Next

            Next

            For i = 0 To 6
                Me.Controls("lbl" & (i + 1).ToString).BackColor = Color.FromArgb(124, 152, 180)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Goes to the cells only; the header font is rebuilt from myFont's name on the next
    ''' SetMonthNameFontAndVisible.
    ''' </summary>
    Public Property conFont() As Font
        Get
            Return myFont
        End Get
        Set(ByVal value As Font)
            myFont = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conFont = myFont
                Next
            Next

        End Set
    End Property

    Public Property conForeColor() As System.Drawing.Color
        Get
            Return Me.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.ForeColor = value
            lblHebMonth.ForeColor = value
            lblCivilMonth.ForeColor = value

            cmbHmonth.ForeColor = value
            cmbHyear.ForeColor = value
            cmbLmonth.ForeColor = value
            cmbLyear.ForeColor = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conForeColor = value
                Next

            Next

            ' Headings stay white whatever foreground is chosen, to stand out against their fixed
            ' background.
            For i = 0 To 6
                Me.Controls("lbl" & (i + 1).ToString).ForeColor = Color.White
            Next

        End Set
    End Property

    ''' <summary>
    ''' Cells get the new place before the rebuild, so the refreshed grid uses it.
    ''' </summary>
    Public Property conPlace() As CSS.PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As CSS.PlaceProperties)
            myPlace = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    DaysArr(i, y).conPlace = myPlace
                Next

            Next
            Refresh_Monthly_Sch()

        End Set
    End Property

    Public Property conSelDayRowCol() As Point
        Get
            Return MySelDayColRow
        End Get
        Set(ByVal value As Point)
            MySelDayColRow = value

        End Set
    End Property

    ''' <summary>
    ''' Only day, month and year decide whether the date changed. The hours always go to every cell,
    ''' but the grid and combos are rebuilt only for a new calendar day.
    ''' </summary>
    Public Property conCivilDate() As CSS.Civil_Date
        Get
            Return MyCivilDate
        End Get
        Set(ByVal value As CSS.Civil_Date)


            Dim ValueIsSame As Boolean = True
            ValueIsSame = ValueIsSame And (MyCivilDate.Day = value.Day)
            ValueIsSame = ValueIsSame And (MyCivilDate.Month = value.Month)
            ValueIsSame = ValueIsSame And (MyCivilDate.Year = value.Year)

            MyCivilDate = value

            For i As Int16 = 0 To 6

                For y As Int16 = 0 To 5
                    With DaysArr(i, y)
                        .SetHours(value.Hours)
                    End With
                Next

            Next


            ' Programmatic index changes below do not raise CivilDate_Changed again, because the
            ' combo handlers act only while the combo has focus.
            If ValueIsSame = False Then

                Refresh_Monthly_Sch()
                myHebDate = ModHebDate.CivilDateToHebrew_Date(MyCivilDate, myPlace.nTimeZone)
                ' cmbHyear item k holds year k+1, so the index is Year − 1.
                cmbHyear.SelectedIndex = myHebDate.Year - 1
                ' The month list depends on the year's month count, so it is refilled before
                ' cmbHmonth's index is set.
                setHmonthNames(myHebDate.Year)
                ' New fills cmbLyear so that index k shows year k − 3760; for example, year 2024
                ' is at index 5784.
                cmbLyear.SelectedIndex = MyCivilDate.Year + 3760
                cmbLmonth.SelectedIndex = MyCivilDate.Month - 1
                cmbHmonth.SelectedIndex = myHebDate.Month - 1

            End If

            ' Reframes on every assignment, including hour-only changes.
            SetFrame(GetPoint(MyCivilDate))

        End Set

    End Property

#End Region

#Region "Events"


    Private Sub ucMonthlyCal_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

    End Sub

    Private Sub UcMonth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub UcMonth_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    Private Sub UcMonth_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        If AfterNew Then uc_SizeChanged()


    End Sub

    ''' <summary>
    ''' Divides the width into seven equal columns and the height into a header panel, a heading row
    ''' (0.66 of a day row) and 5 or 6 day rows. It then places the headings and cells, reframes,
    ''' and resets the fonts and captions.
    ''' </summary>
    Public Sub uc_SizeChanged()



        If AfterLoad = False Then Exit Sub

        pnlMonth.Height = cmbHmonth.Height

        Dim lblWidth_I As Integer = Int(Me.Width / 7)
        lblCivilMonth.Width = Me.Width / 2
        lblHebMonth.Width = Int(lblWidth_I * 7 / 2)
        pnlMonth.Dock = DockStyle.None
        pnlMonth.Width = (lblWidth_I * 7) - 6

        Const Lbl_H_Ratio As Single = 0.66

        Dim row_Num As Int16 = 5
        ' Six rows are used only when the first cell of row 6 is still inside the month; otherwise
        ' 5 rows share the height and row 6 falls below the visible area.
        If DaysArr(0, 5).conOutOfMonth = False Then
            row_Num = 6
        Else
            row_Num = 5
        End If

        ' Example: height 400, panel 21, 6 rows gives Int(379 / 6.66) = 56 per row and a heading
        ' height of CInt(56*0.66) = 37.
        Dim lblRowHeight_I As Int16 = Int((Me.Height - pnlMonth.Height) / (row_Num + Lbl_H_Ratio))
        ' Centres the grid: the remainder of width / 7 is split equally between both sides.
        Dim lflSpace As Int16 = (Me.Width - (lblWidth_I * 7)) / 2
        Dim lblLeft As Int16

        For j As Int16 = 0 To 6
            With Me.Controls("lbl" & (j + 1).ToString)
                .Top = pnlMonth.Height
                .Width = lblWidth_I
                .Height = CInt(lblRowHeight_I * Lbl_H_Ratio)

                lblLeft = 0
                Select Case myRightToLeft
                    Case "LeftToRight"
                        ' Columns step by width − 1, so neighbouring borders overlap by one pixel.
                        ' Right-to-left puts j = 0 at the far right: width 100 gives Left 595.
                        lblLeft = (lblWidth_I - 1) * j + 1
                    Case Else
                        lblLeft = (lblWidth_I - 1) * (6 - j) + 1
                End Select

                .Left = CInt(lflSpace + lblLeft)
            End With
        Next
        ' In right-to-left order lbl7 is the leftmost heading and lbl1 the rightmost. The header
        ' runs from the leftmost to the rightmost of the two, so it spans the whole week.
        pnlMonth.Left = Math.Min(lbl1.Left, lbl7.Left)
        pnlMonth.Width = Math.Max(lbl1.Right, lbl7.Right) - pnlMonth.Left

        For i As Int16 = 0 To 6
            With Me.Controls("lbl" & (i + 1).ToString)


                For y As Int16 = 0 To 5
                    DaysArr(i, y).Size = New Size(lblWidth_I, CInt(lblRowHeight_I))
                    ' Each column takes its heading's Left, so the cells follow the same
                    ' direction. Rows start under the headings and also overlap by one pixel.
                    DaysArr(i, y).Location = New Point(.Left, lbl1.Top + lbl1.Height + y * (lblRowHeight_I - 1) - 1)

                    DaysArr(i, y).BorderStyle = BorderStyle.FixedSingle
                Next

            End With
        Next


        SetFrame(GetPoint(MyCivilDate))
        SetMonthNameFontAndVisible()
        Dim BrowseCMB As Boolean = False ' for set caption
        SetWeeklyDaysCaptions(BrowseCMB)
        Me.Refresh()

    End Sub


#End Region

#Region "New"
    ''' <summary>
    ''' Builds the 42 cells, wires their click to CivilDate_Changed_Sub, and fills the year and
    ''' civil month combos. AfterNew is set last, so layout handlers stay idle until construction is
    ''' done.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        For i As Int16 = 0 To 6
            For y As Int16 = 0 To 5
                DaysArr(i, y) = New ucOneDay(2345604793847321)
                With DaysArr(i, y)
                    .conColRow = New Point(i, y)
                    .conMonthlyRowCol = New Point(999, 999)
                    .conPeriod = CByte(2)
                    .conIsMaxLetterSize = True
                    .ShowPrivateEvents = False
                    AddHandler .ucOneDay_Click, AddressOf CivilDate_Changed_Sub
                    Me.Controls.Add(DaysArr(i, y))
                End With
            Next
        Next

        ' The two year lists are filled in parallel, 6000 entries each, so the index formulas used
        ' in conCivilDate and the combo handlers line up.
        For i As Int16 = 1 To 6000
            Dim j As String = StringsFunctions.Gim(i, True)
            j = j.Replace("״", "")
            j = j.Replace("׳", "")
            Me.cmbHyear.Items.Add(j)
            ' Item i − 1 gets the value i − 3761. Index 0 is therefore −3760, and index k is k −
            ' 3760.
            Me.cmbLyear.Items.Add((i - 3760 - 1).ToString)
        Next
        For i As Int16 = 1 To 12
            Me.cmbLmonth.Items.Add(ModCivilDate.LmonthNameEng(i).Substring(0, 3))

        Next

        AfterNew = True

    End Sub

#End Region

#Region "Form Moduleution"

    ''' <summary>
    ''' The number of entries comes from HebMonthsCount, so years with more months get a longer
    ''' list; entry index = month − 1.
    ''' </summary>
    Public Sub setHmonthNames(ByVal Hyear As Int16)

        cmbHmonth.Items.Clear()
        For i As Int16 = 1 To ModHebDate.HebMonthsCount(Hyear)

            cmbHmonth.Items.Add(ModHebDate.HebMonthNameHeb(Hyear, CShort(i), False))
        Next

    End Sub

    ''' <summary>
    ''' A cell click returns arrow-key browsing and forwards the date, with this control's name in
    ''' place of the cell's.
    ''' </summary>
    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As CSS.Civil_Date, ByVal UcName As String)

        BrowseState = Browse_Key

        RaiseEvent CivilDate_Changed(selCivildate, Me.Name)

    End Sub

    Private Sub lbl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl1.Click, lbl7.Click, lbl6.Click, lbl5.Click, lbl4.Click, lbl2.Click, lbl3.Click, lblHebMonth.Click, lblCivilMonth.Click, Me.Click

    End Sub

    Private Sub lbl1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl1.MouseDoubleClick, lbl7.MouseDoubleClick

    End Sub

    Private Sub lblCivilMonth_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCivilMonth.MouseDoubleClick, lblHebMonth.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Shows the key name in the text box. In combo mode it does nothing; otherwise it proposes a
    ''' new date.
    ''' </summary>
    Private Sub txtBrowseKeys_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBrowseKeys.KeyDown

        txtBrowseKeys.Text = e.KeyCode.ToString

        If BrowseState = Browse_Cmb Then

        Else
            Dim RightToLeft As Int16
            ' Left and Right are flipped for right-to-left layouts: there Left adds one day,
            ' matching the visual direction. Up and Down always move ±7 days.
            If Me.conRightToLeft = "LeftToRight" Then RightToLeft = 1 Else RightToLeft = -1
            Dim SelCivilDate As CSS.Civil_Date = Me.conCivilDate
            Select Case e.KeyCode
                Case Keys.Left
                    SelCivilDate = ModCivilDate.AddDaysToCivilDate(MyCivilDate, -1 * RightToLeft)
                Case Keys.Right
                    SelCivilDate = ModCivilDate.AddDaysToCivilDate(MyCivilDate, 1 * RightToLeft)
                Case Keys.Up
                    SelCivilDate = ModCivilDate.AddDaysToCivilDate(MyCivilDate, -7)
                Case Keys.Down
                    SelCivilDate = ModCivilDate.AddDaysToCivilDate(MyCivilDate, 7)
            End Select


            ' Other keys raise the event with the unchanged date.
            RaiseEvent CivilDate_Changed(SelCivilDate, Me.Name)

        End If

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBrowseKeys.KeyPress

    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrowseKeys.TextChanged
    End Sub

    ''' <summary>
    ''' A newly shown control has had no size-driven layout, so it is laid out and then rebuilt.
    ''' </summary>
    Private Sub ucSelectDayOfMonth_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If AfterNew And Me.Visible Then
            uc_SizeChanged()
            Me.Refresh_Monthly_Sch()
        End If
    End Sub

    Public Property conHebAndCivil() As Boolean
        Get
            Return myHebAndCivil
        End Get
        Set(ByVal value As Boolean)
            myHebAndCivil = value
            Dim i, y As Int16
            For i = 0 To 6
                For y = 0 To 5
                    With DaysArr(i, y)
                        .conHebAndCivil = myHebAndCivil
                    End With
                Next
            Next
        End Set
    End Property

    ''' <summary>
    ''' Acts only on a user's change. The Hebrew month is carried into the new year through
    ''' KeepSameHebMonth, and the local date hides the field of the same name.
    ''' </summary>
    Private Sub cmbHyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHyear.SelectedIndexChanged
        If sender.Focused Then
            Dim OldYear As Int16 = myHebDate.Year
            myHebDate.Year = cmbHyear.SelectedIndex + 1
            myHebDate.Month = ModHebDate.KeepSameHebMonth(OldYear, myHebDate.Year, myHebDate.Month)
            Dim MyCivilDate As CSS.Civil_Date = ModHebDate.HebDateToCivilDate(myHebDate, myPlace.nTimeZone)


            RaiseEvent CivilDate_Changed(MyCivilDate, Me.Name)
        End If
    End Sub

    Private Sub cmbLyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLyear.SelectedIndexChanged
        If sender.Focused Then
            Dim SelCivilDate As CSS.Civil_Date = MyCivilDate
            ' Index k maps back to year k − 3760, the inverse of the conCivilDate setter.
            SelCivilDate.Year = cmbLyear.SelectedIndex - 3760
            Dim MaxDay As Short = ModCivilDate.MonthDays(SelCivilDate.Year, SelCivilDate.Month)
            ' Clamps days that do not exist in the target month; for example, day 29 in February
            ' of a 28-day year becomes 28.
            If SelCivilDate.Day > MaxDay Then SelCivilDate.Day = MaxDay
            RaiseEvent CivilDate_Changed(SelCivilDate, Me.Name)

        End If

    End Sub

    Private Sub cmbLmonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLmonth.SelectedIndexChanged
        If sender.Focused Then
            Dim SelCivilDate As CSS.Civil_Date = MyCivilDate
            SelCivilDate.Month = cmbLmonth.SelectedIndex + 1
            Dim MaxDay As Short = ModCivilDate.MonthDays(SelCivilDate.Year, SelCivilDate.Month)
            ' Example: day 31 after choosing April becomes 30.
            If SelCivilDate.Day > MaxDay Then SelCivilDate.Day = MaxDay
            RaiseEvent CivilDate_Changed(SelCivilDate, Me.Name)
        End If

    End Sub

    ''' <summary>
    ''' Any combo taking focus switches arrow-key browsing off until a cell is clicked.
    ''' </summary>
    Private Sub cmb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbLmonth.GotFocus, cmbLyear.GotFocus, cmbHyear.GotFocus, cmbHmonth.GotFocus
        BrowseState = Browse_Cmb
    End Sub

    Private Sub cmb_KeyDown(ByVal sender As System.Windows.Forms.ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        cmbLyear.KeyDown, cmbLmonth.KeyDown, cmbHyear.KeyDown, cmbHmonth.KeyDown

        cmb_SetIndexByTextOnEnter(sender, e)

    End Sub

    ''' <summary>
    ''' On Enter, selects the first item whose text equals the typed text, ignoring case. If nothing
    ''' matches, the index is left alone.
    ''' </summary>
    Private Sub cmb_SetIndexByTextOnEnter(ByRef Cmb As System.Windows.Forms.ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs)

        With Cmb
            If e.KeyCode = Keys.Enter Then

                Dim i As Int16
                For i = 0 To .Items.Count - 1
                    If .Text.ToLower = .Items.Item(i).ToLower Then
                        .SelectedIndex = i
                        Exit Sub
                    End If
                Next

            End If
        End With


    End Sub
    Private Sub cmbHmonth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbHmonth.KeyPress
    End Sub

    Private Sub cmbHmonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHmonth.SelectedIndexChanged

        If sender.Focused Then
            ' The month index is applied to the stored Hebrew year and day, and the resulting
            ' civil date is proposed through the event.
            myHebDate.Month = cmbHmonth.SelectedIndex + 1
            Dim MyCivilDate As CSS.Civil_Date = ModHebDate.HebDateToCivilDate(myHebDate, myPlace.nTimeZone)
            RaiseEvent CivilDate_Changed(MyCivilDate, Me.Name)

        End If

    End Sub
#End Region

    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
