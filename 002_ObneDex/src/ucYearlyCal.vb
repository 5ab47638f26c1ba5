' Shows a whole year as a grid of 13 month rows by 37 day cells, in civil or Hebrew mode, with a
' caption box per month, a weekday header, a year caption, year arrows, a Today button and a table
' view that can replace the grid. Cell clicks, arrow keys and the buttons do not change the date
' themselves; they raise CivilDate_Changed. The control's own state moves only when conCivilDate
' is set: a change of year rebuilds every row through Refresh_Yearly_Caption, and any change moves
' the selection frame through GetPoint and SetFrame. Most property setters store a value and push
' it into each of the 481 cells or into ucTables1. The constructor creates the table and the cells
' before any setter can run. AfterLoad, AfterNew and frmMain.AfterLoad hold back layout and
' captions until the parts they need exist.
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModHebDate
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.StringsFunctions


Public Class ucYearlyCal
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' AfterLoad is set only here; until then resizes skip layout and SetMonthNameFontAndVisible
    ''' returns at once.
    ''' </summary>
    Private Sub UcMonth_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        AfterLoad = True
    End Sub

    Private Sub UcMonth_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub UcYear_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged

        ' A resize that comes before Load or while the control is hidden is skipped;
        ' YearlyCal_VisibleChanged runs the layout again once the control is shown.
        If AfterLoad Then
            If Me.Visible Then
                uc_SizeChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The single outgoing notification for date changes from cells, keys, arrows and Today; UcName
    ''' carries this control's Name so a host can tell the sender.
    ''' </summary>
    Public Event CivilDate_Changed(ByVal selCivilDate As Civil_Date, ByVal UcName As String)

    ''' <summary>
    ''' Lays out the header controls from the right edge leftwards, each placed relative to the one
    ''' before it, so the order of these lines matters.
    ''' </summary>
    Public Sub uc_SizeChanged()


        Dim spLeftPadding As Short = 0
        ' Example: with Width 800 and btnToday 60 wide, btnToday.Left is 730 and the right arrow
        ' ends 10 pixels left of it; the left arrow and lblYear follow with no gap, since
        ' spLeftPadding is 0.
        btnToday.Left = Me.Width - 10 - spLeftPadding - btnToday.Width
        ucBtnRight.Left = btnToday.Left - 10 - spLeftPadding - ucBtnRight.Width
        ucBtnLeft.Left = ucBtnRight.Left - spLeftPadding - ucBtnLeft.Width
        lblYear.Left = ucBtnLeft.Left - spLeftPadding - lblYear.Width

    End Sub

    ''' <summary>
    ''' Sizes and places the 13 month boxes and the 481 day cells inside pnlDaysRectangles. Month
    ''' boxes follow the sRightToLeft argument and day cells follow conRightToLeft; the
    ''' conRightToLeft setter passes the same value to both.
    ''' </summary>
    Private Sub SetRectangles(ByVal sRightToLeft As String)

        Dim ppWidth As Single
        Dim ppHeight As Integer
        Dim recWidth As Integer
        Dim recHeight As Integer

        ppWidth = pnlDaysRectangles.Width
        ppHeight = pnlDaysRectangles.Height


        ' Two extra cell widths are kept for the month caption. Example: a 1121-pixel panel gives
        ' 1121 / 39 = 28.7, stored as 28.
        recWidth = Math.Floor(ppWidth / (ColsCount + 2))

        Dim wdRowsCount As Int16 = 13

        ' Integer assignment rounds the quotient before 1 is taken off: a 520-pixel panel gives
        ' 520 / 13 - 1 = 39 pixels per row.
        recHeight = ppHeight / wdRowsCount - 1
        Dim pctMonthWidth As Integer = recWidth * 2

        ' The panel stays hidden while 481 cells are moved, so it is not redrawn after each move;
        ' it is shown again at the end.
        pnlDaysRectangles.Visible = False

        Dim row, col As Int32

        ' Pass one sets every height and top: row r starts at r * recHeight, for the month box and
        ' for each of its day cells.
        For row = 0 To RowsCount - 1

            PctMonths(row).Height = recHeight
            PctMonths(row).Top = row * recHeight
            PctMonths(row).Width = pctMonthWidth

            Select Case sRightToLeft
                Case "LeftToRight"
                    PctMonths(row).Left = 0
                Case "RightToLeft"
                    ' In right-to-left layout the month box sits at the right edge and the day
                    ' cells run leftwards from it.
                    PctMonths(row).Left = ppWidth - pctMonthWidth
            End Select

            For col = 0 To ColsCount - 1
                ' DoEvents runs once per cell, which lets queued window messages be handled during
                ' the layout.
                Application.DoEvents()

                DaysArr(col, row).Height = recHeight
                DaysArr(col, row).Top = row * recHeight

                ' Both values are 13, so the comparison is True and the last row, with its month
                ' box, stays visible.
                If row = RowsCount - 1 Then
                    DaysArr(col, row).Visible = wdRowsCount = RowsCount
                    PctMonths(row).Visible = wdRowsCount = RowsCount
                End If
            Next
        Next
        ' Pass two sets width and left. Month boxes are two cells wide, so cells start after that
        ' offset.
        For col = 0 To ColsCount - 1
            For row = 0 To RowsCount - 1
                DaysArr(col, row).Width = recWidth

                Select Case conRightToLeft
                    Case "LeftToRight"
                        ' Example with recWidth 28 and a 56-pixel month box: column 0 starts at 56
                        ' and column 36 at 56 + 36 * 28 = 1064.
                        DaysArr(col, row).Left = pctMonthWidth + col * recWidth
                    Case "RightToLeft"
                        ' Example with a 1121-pixel panel, recWidth 28 and a 56-pixel month box:
                        ' column 0 starts at 1121 - 56 - 28 = 1037 and ends at 1065, where the
                        ' month box begins; each further column is 28 pixels further left.
                        DaysArr(col, row).Left = ppWidth - pctMonthWidth - col * recWidth - recWidth
                End Select
                DaysArr(col, row).BorderStyle = BorderStyle.FixedSingle

            Next
        Next


        pnlDaysRectangles.Visible = True

    End Sub

    ''' <summary>
    ''' Weekday header labels read by pctWeekDays_Paint. The placeholders are overwritten by
    ''' SetWeeklyDaysCaptions.
    ''' </summary>
    Private arrWeekdays As String() = {"lbl0", "lbl1", "lbl2", "lbl3", "lbl4", "lbl5", "lbl6"}

    Private clcHmonth As New Collection


    ''' <summary>
    ''' Refills clcHmonth with one Hebrew month name per month of the given year, in month order;
    ''' Collection indexes start at 1, so item n is month n.
    ''' </summary>
    Public Sub setHmonthNames(ByVal Hyear As Int16)
        clcHmonth.Clear()
        Dim iCount As Int16
        For iCount = 1 To HebMonthsCount(Hyear)
            clcHmonth.Add(HebMonthNameHeb(Hyear, iCount, False))
        Next
    End Sub


    Private HebrwYearStart As Int16 = 1
    Private CivilYearStart As Int16 = -3759
    Private ucBtnRight As ucBtn
    Private ucBtnLeft As ucBtn
    Public ucTables1 As ucTables
    ''' <summary>
    ''' Bounds are inclusive: 37 columns (index 0) by 13 rows (index 1). Each row is one month and
    ''' each column one day slot; 37 slots hold a 31-day month whose first day is moved up to six
    ''' slots along.
    ''' </summary>
    Public DaysArr(36, 12) As ucOneDay

    ''' <summary>
    ''' Field initializers run in declaration order, so DaysArr already has its bounds here:
    ''' RowsCount is 13 and ColsCount is 37.
    ''' </summary>
    Private RowsCount As Int32 = DaysArr.GetLength(1)
    Private ColsCount As Int32 = DaysArr.GetLength(0)

    ''' <summary>
    ''' One caption box per row, 13 in all, named PctMonth1 to PctMonth13 in the constructor.
    ''' </summary>
    Private PctMonths(12) As PictureBox
    Public Point As Point

    ''' <summary>
    ''' When True, SetFrame moves keyboard focus to TextBox1 so arrow keys reach TextBox1_KeyDown.
    ''' </summary>
    Public IsFocused As Boolean = True
    Private myHebAndCivil As Boolean
    Private AfterNew As Boolean = False
    Private AfterLoad As Boolean = False
    ''' <summary>
    ''' myCivilDate and myHebDate hold the same day; only the conCivilDate setter assigns both
    ''' together.
    ''' </summary>
    Private myCivilDate As Civil_Date
    Private myHebDate As Hebrew_Date
    Private MySelDayColRow As Point
    Private myBackColor As Color
    Private myShabat_Chag_BackColor As Color
    Private myShabat_Chag_ForeColor As Color
    Private myFont As Font = New Font("Tahoma", 12)
    Private myCalendarType As String = "Hebrew"
    Private myRightToLeft As String = "RightToLeft"
    Private myChool As Boolean = False
    Private myPlace As PlaceProperties = New PlaceProperties

    ''' <summary>
    ''' Paint handler shared by the 13 month boxes. It draws the lines of the box's Tag, one under
    ''' the other, centred and right-to-left.
    ''' </summary>
    Private Sub PaintPctMonths(ByVal sender As Object, ByVal e As PaintEventArgs)

        Using sf As StringFormat = New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.FormatFlags = StringFormatFlags.DirectionRightToLeft

        ' Row 13 exists only in a Hebrew leap year, so in civil mode, or in a Hebrew common year,
        ' the box is cleared to the back colour and left blank.
        If sender.name = "PctMonth13" Then
            Select Case conCalendarType
                Case "Civil"
                    e.Graphics.Clear(Sel_Back_Color)
                    Exit Sub
                Case "Hebrew"
                    If Not IsLeap(myHebDate.Year) Then
                        e.Graphics.Clear(Sel_Back_Color)
                        Exit Sub
                    End If
            End Select
        End If

        Dim txt() As String
        ' Refresh_Yearly_Caption sets Tag as two lines joined by CR LF: the main-calendar month
        ' title first, the other calendar's title second.
        txt = Split(sender.tag, Chr(13) & Chr(10))

        Dim ctr As Int16
        For ctr = 0 To txt.Length - 1
            ' A range written as "A - B" is broken onto two lines, and the longer form of one
            ' Hebrew month name is replaced by its shorter form so it fits the box.
            txt(ctr) = txt(ctr).Replace(" - ", Chr(13) & Chr(10))
            txt(ctr) = txt(ctr).Replace("מרחשוון", "חשוון")

            Dim top As Int16 = 0
            Dim fntstl As FontStyle = Nothing
            Select Case ctr
                Case 0
                    top = sender.Height * 0.0
                    fntstl = FontStyle.Bold
                Case 1
                    top = sender.Height * 0.4
                    fntstl = FontStyle.Regular
            End Select
            ' Size is 12 - 4 * ctr points: 12 for the first line, 8 for the second.
            Using fnt As New Font("Tahoma", 12 - ctr * 4, fntstl), brs As New SolidBrush(sel_Fore_Color)
                e.Graphics.DrawString(txt(ctr), fnt, brs, sender.Width / 2, top, sf)
            End Using
        Next
        End Using

        Exit Sub

    End Sub

    ''' <summary>
    ''' ucTables1 fills the whole control and starts hidden. ConViewOption shows it in place of the
    ''' grid, and several setters use it, so it must exist before they run.
    ''' </summary>
    Private Sub CreateUcTables()

        ucTables1 = New ucTables

        With ucTables1
            .Dock = DockStyle.Fill
            .Visible = False
        End With

        Me.Controls.Add(ucTables1)

    End Sub

    ''' <summary>
    ''' The right arrow goes back one year and the left arrow forward one, matching a right-to-left
    ''' layout. Other button names are ignored.
    ''' </summary>
    Private Sub All_buttons_Click(ByVal str As String)

        Dim yAdd As Int16

        Select Case str
            Case ucBtnRight.Name : yAdd = -1
            Case ucBtnLeft.Name : yAdd = 1
            Case Else
                Exit Sub
        End Select
        Select Case conCalendarType
            Case "Civil"
                ' The locals of the same name hide the fields; the shifted date is only reported
                ' through the event, and the control waits for conCivilDate to be set before it
                ' changes.
                Dim myCivilDate As Civil_Date = Me.myCivilDate
                myCivilDate.Year = myCivilDate.Year + yAdd
                RaiseEvent CivilDate_Changed(myCivilDate, Me.Name)
            Case "Hebrew"
                Dim myHebDate As Hebrew_Date = Me.myHebDate
                myHebDate.Year = myHebDate.Year + yAdd
                ' In Hebrew mode the year is shifted on the Hebrew date and changed back to a
                ' civil date at the place's time zone, because the event carries only civil dates.
                RaiseEvent CivilDate_Changed(HebDateToCivilDate(myHebDate, conPlace.nTimeZone), Me.Name)
        End Select

    End Sub

    ''' <summary>
    ''' Runs on each cell's click: stores the date, moves the frame to it and re-raises the event
    ''' under this control's name. Only myCivilDate changes here; myHebDate does not.
    ''' </summary>
    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As Civil_Date, ByVal UcName As String)

        myCivilDate = selCivildate
        SetFrame(GetPoint(selCivildate))
        RaiseEvent CivilDate_Changed(myCivilDate, Me.Name)

    End Sub

    ''' <summary>
    ''' Finds the grid cell showing myCivilDate. The stored field is compared, not the argument, so
    ''' callers get the cell of the stored date.
    ''' </summary>
    Private Function GetPoint(ByVal selCivildate As Civil_Date) As Point

        Dim cCol As Int16
        Dim cRow As Int16

        For cRow = 0 To RowsCount - 1
            For cCol = 0 To ColsCount - 1
                With DaysArr(cCol, cRow)
                    Dim bolselect As Boolean = True
                    bolselect = bolselect And myCivilDate.Day = .conCivilDate.Day
                    bolselect = bolselect And myCivilDate.Month = .conCivilDate.Month
                    bolselect = bolselect And myCivilDate.Year = .conCivilDate.Year
                    ' Padding cells before and after a month show neighbouring dates; skipping
                    ' them makes the match the cell inside its own month row.
                    bolselect = bolselect And Not .conOutOfMonth
                    If bolselect Then
                        Return New Point(cCol, cRow)
                    End If
                End With
            Next
        Next

        ' When no cell matches, both loops have run past the end, so the point is (37, 13),
        ' outside the grid, and SetFrame then selects no cell.
        Dim pt As Point = New Point(cCol, cRow)

        Return pt

    End Function

    ''' <summary>
    ''' Marks exactly the cell at SelPoint as selected and clears all others; a point outside the
    ''' grid clears them all.
    ''' </summary>
    Public Sub SetFrame(ByVal SelPoint As Point)

        If IsFocused Then
            TextBox1.Focus()
        End If

        Dim cCol As Int16
        Dim cRow As Int16

        For cRow = 0 To RowsCount - 1
            For cCol = 0 To ColsCount - 1
                With DaysArr(cCol, cRow)
                    .conIsSelected = (SelPoint.X = cCol And SelPoint.Y = cRow)
                End With
            Next
        Next

    End Sub
    Private Sub pctWeekDays_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim Bolshabat As Boolean = False

    End Sub
    ''' <summary>
    ''' Turns arrow keys into date changes that are reported through CivilDate_Changed; the
    ''' control's own date moves only when conCivilDate is set.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        TextBox1.Text = e.KeyCode.ToString
        Dim conc As Int16

        ' conc flips horizontal movement for right-to-left: there the Left key adds one day and
        ' the Right key takes one away.
        If conRightToLeft = "LeftToRight" Then
            conc = 1
        Else
            conc = -1
        End If

        Dim Point As Point = GetPoint(conCivilDate)
        Dim CivilDate As Civil_Date
        CivilDate = Me.myCivilDate
        Select Case e.KeyCode
            Case Keys.Left
                CivilDate = AddDaysToCivilDate(CivilDate, -1 * conc)
            Case Keys.Right
                CivilDate = AddDaysToCivilDate(CivilDate, 1 * conc)
            Case Keys.Up
                ' Up and Down keep the column and take the date of the cell in the month row above
                ' or below, even a padding cell. In the first or last row the date is unchanged
                ' but the event is still raised.
                If Point.Y > 0 Then
                    Point.Y = Point.Y - 1
                    CivilDate = DaysArr(Point.X, Point.Y).conCivilDate
                End If
            Case Keys.Down
                If Point.Y < RowsCount - 1 Then
                    Point.Y = Point.Y + 1
                    CivilDate = DaysArr(Point.X, Point.Y).conCivilDate
                End If

            Case Else
                Exit Sub
        End Select

        RaiseEvent CivilDate_Changed(CivilDate, Me.Name)

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub ucYearlyCal_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TabIndexChanged

    End Sub

    ''' <summary>
    ''' Each time the control becomes visible after construction, the grid is rebuilt and the header
    ''' laid out, catching up on changes made while it was hidden.
    ''' </summary>
    Private Sub YearlyCal_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then
            If AfterNew Then

                Refresh_Yearly_Caption()

                uc_SizeChanged()

            End If
        End If

    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click

        Dim theDateNow As Date = Now

        ' The current hour of the day goes in as a fraction of hours, for example 14.5 at half
        ' past two.
        RaiseEvent CivilDate_Changed(CivilDate(theDateNow.Year, theDateNow.Month, theDateNow.Day, theDateNow.TimeOfDay.TotalHours), Me.Name)


    End Sub

    Private myViewOption As String
    Private Sub SetZmanimKind(ByVal SelViewOption As String)

    End Sub

    ''' <summary>
    ''' Rebuilds the year caption, every month box Tag and every cell's date for the year of the
    ''' current date, then sets the cursor back.
    ''' </summary>
    Public Sub Refresh_Yearly_Caption()
        Dim TitleCivil As String
        Dim TitleHeb As String

        ' Exits until the main form has loaded and while this control is hidden; the
        ' VisibleChanged handler calls it again when the control is shown.
        If Not frmMain.AfterLoad Then Exit Sub

        If Not Me.Visible Then Exit Sub

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ucTables1.aaRefresh()


        ' The caption's span is based on the Hebrew year of myCivilDate at the place's time zone.
        Dim MyHdYear As Hebrew_Date = CivilDateToHebrew_Date(myCivilDate, conPlace.nTimeZone)
        Dim theDateSt, theDateEn As Civil_Date, hDateEn As Hebrew_Date, hDateSt As Hebrew_Date
        Select Case myCalendarType
            Case "Civil"
                ' In civil mode the span is 1 January to 31 December of the civil year, both taken
                ' at hour 12 and converted to Hebrew dates.
                theDateSt = CivilDate(myCivilDate.Year, 1, 1, 12)
                hDateSt = CivilDateToHebrew_Date(theDateSt, conPlace.nTimeZone)
                theDateEn = CivilDate(myCivilDate.Year, 12, 31, 12)
                hDateEn = CivilDateToHebrew_Date(theDateEn, conPlace.nTimeZone)
            Case Else
                ' In Hebrew mode the span runs from month 1 day 1 to day 29 of the last month,
                ' which is month 13 in a leap year and month 12 otherwise.
                hDateSt = HebrewDate(MyHdYear.Year, 1, 1, 12)
                theDateSt = HebDateToCivilDate(hDateSt, conPlace.nTimeZone)
                Dim hBeryshitMonth As Int16 = 12
                If IsLeap(MyHdYear.Year) Then
                    hBeryshitMonth = 13
                End If
                hDateEn = HebrewDate(MyHdYear.Year, hBeryshitMonth, 29, 12)
                theDateEn = HebDateToCivilDate(hDateEn, conPlace.nTimeZone)
        End Select

        Dim sHebrewyearStart As String
        Dim sHebrewyearEnd As String

        sHebrewyearStart = Gim(hDateSt.Year, True)
        sHebrewyearStart = sHebrewyearStart.Replace("ה׳", "")
        sHebrewyearEnd = Gim(hDateEn.Year, True)
        sHebrewyearEnd = sHebrewyearEnd.Replace("ה׳", "")

        ' A span inside one Hebrew year shows the year once; a span across two shows "start-end".
        If sHebrewyearEnd = sHebrewyearStart Then
            sHebrewyearEnd = ""
        Else
            sHebrewyearEnd = "-" & sHebrewyearEnd
        End If


        Dim sCivilyearStart As String
        Dim sCivilyearEnd As String

        sCivilyearStart = theDateSt.Year.ToString
        sCivilyearEnd = theDateEn.Year.ToString
        ' Likewise, a Hebrew year that starts in civil year N and ends in N + 1 shows "N - N+1".
        If sCivilyearEnd = sCivilyearStart Then
            sCivilyearEnd = ""
        Else
            sCivilyearEnd = " - " & sCivilyearEnd
        End If


        Dim PlaceText As String = PlaceNameAddition(ConInterfaceLanguage, conPlace)
        Select Case conCalendarType
            Case "Civil"
                lblYear.Text = sCivilyearStart & " / " & sHebrewyearStart & sHebrewyearEnd & PlaceText
            Case "Hebrew"
                lblYear.Text = sHebrewyearStart & " / " & sCivilyearStart & sCivilyearEnd & PlaceText
        End Select

        ' A fixed Hebrew text is added after the place name on every caption.
        lblYear.Text = lblYear.Text & " / " & "תכנת חזון שמים"

        Select Case myCalendarType
            Case "Civil"


                Dim CivilMonth As Int16

                For rw As Int16 = 0 To RowsCount - 1

                    ' Civil mode: row rw shows civil month rw + 1, from its first day to MonthDays
                    ' days later, with Hebrew titles covering the same days.
                    CivilMonth = rw + 1
                    theDateSt = CivilDate(myCivilDate.Year, CivilMonth, 1, 12)
                    hDateSt = CivilDateToHebrew_Date(theDateSt, conPlace.nTimeZone)
                    theDateEn = CivilDate(myCivilDate.Year, CivilMonth, MonthDays(myCivilDate.Year, CivilMonth), 12)
                    hDateEn = CivilDateToHebrew_Date(theDateEn, conPlace.nTimeZone)

                    Dim HMonthStr As String = " " & HebrewMonthTitle(hDateSt, hDateEn, False)
                    Dim CivilMonthStr As String = CivilMonthTitle(theDateSt, theDateEn)

                    ' The civil title goes first so PaintPctMonths draws it bold; Hebrew mode
                    ' below does the reverse.
                    PctMonths(rw).Tag = CivilMonthStr & vbCrLf & HMonthStr
                    PctMonths(rw).Refresh()

                    Dim myCivilDay As Int16 = CivilDateToDay(theDateSt, conPlace.nTimeZone)
                    Dim clm As Int16
                    For clm = 0 To ColsCount - 1

                        With DaysArr(clm, rw)
                            ' Column clm shows the month's first day plus (clm - myCivilDay + 1)
                            ' days, so the first falls in column myCivilDay - 1. If myCivilDay is
                            ' 3, columns 0 and 1 show the last two days of the month before.
                            .conCivilDate = AddDaysToCivilDate(theDateSt, clm - myCivilDay + 1)
                            ' Cells outside the row's month are flagged, and GetPoint skips them.
                            .conOutOfMonth = .conCivilDate.Month <> CivilMonth
                            .Refresh()

                        End With
                    Next

                Next
            Case Else
                For rw As Int16 = 0 To RowsCount - 1
                    Dim HMonth As Int16 = rw + 1
                    ' Hebrew mode: row rw shows Hebrew month rw + 1 of myHebDate's year, using
                    ' myHebDate, which the conCivilDate setter updates before calling here.
                    hDateSt = HebrewDate(myHebDate.Year, HMonth, 1, 12)
                    theDateSt = HebDateToCivilDate(hDateSt, conPlace.nTimeZone)
                    hDateEn = HebrewDate(myHebDate.Year, HMonth, HebMonthDaysCount(myHebDate.Year, HMonth), 12)
                    theDateEn = HebDateToCivilDate(hDateEn, conPlace.nTimeZone)

                    Dim HMonthStr As String = " " & HebrewMonthTitle(hDateSt, hDateEn, False)
                    Dim CivilMonthStr As String = CivilMonthTitle(theDateSt, theDateEn)

                    PctMonths(rw).Tag = HMonthStr & vbCrLf & CivilMonthStr
                    PctMonths(rw).Refresh()

                    Dim myHebDay As Int16 = HebDateToDay(hDateSt, conPlace.nTimeZone)
                    Dim clm As Int16
                    For clm = 0 To ColsCount - 1

                        With DaysArr(clm, rw)

                            ' The same column formula as in civil mode, with HebDateToDay of the
                            ' Hebrew month's first day.
                            .conCivilDate = AddDaysToCivilDate(theDateSt, clm - myHebDay + 1)
                            ' A cell is out of month when its date, turned back into a Hebrew
                            ' date, falls in a different Hebrew month.
                            .conOutOfMonth = CivilDateToHebrew_Date(.conCivilDate, conPlace.nTimeZone).Month <> HMonth
                            .Refresh()


                        End With
                    Next

                Next

        End Select
        SetMonthNameFontAndVisible()
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills arrWeekdays. Long names: civil takes the first three characters of the language-0
    ''' name, Hebrew the full language-1 name. Short names: Hebrew uses the first character of Gim
    ''' for 1 to 7, with ז replaced by ש; other modes use the digits 1 to 7.
    ''' </summary>
    Private Sub SetWeeklyDaysCaptions(ByVal ShortName As Boolean)

        Select Case ShortName


            Case False

                Select Case conCalendarType
                    Case "Civil"

                        For i As Int16 = 0 To 6

                            arrWeekdays(i) = WeekDayNameLang(i + 1, 0).Substring(0, 3)
                        Next
                    Case "Hebrew"
                        For i As Int16 = 0 To 6

                            arrWeekdays(i) = WeekDayNameLang(i + 1, 1)

                        Next
                End Select

            Case True

                Select Case conCalendarType
                    Case "Hebrew"
                        For i As Int16 = 0 To 6
                            arrWeekdays(i) = Gim(i + 1, True)(0)
                            If arrWeekdays(i) = "ז" Then
                                arrWeekdays(i) = "ש"
                            End If
                        Next
                    Case Else
                        For i As Int16 = 0 To 6
                            arrWeekdays(i) = (i + 1).ToString
                        Next
                End Select

        End Select


    End Sub
    Private Sub SetMonthNameFontAndVisible()
        If Not AfterLoad Then Exit Sub

        If Me.Width = 0 Then Exit Sub

        If Me.Height <= 0 Then Exit Sub

        ' Font height is 2.2% of the width, limited to 4% of the height and then to 20 points.
        ' Example: width 1000 and height 600 give 22, under the limit of 24, and then 20.
        Dim fntHeight As Single = Me.Width * 2.2 / 100
        Dim fntName As String = myFont.Name.ToString
        If fntName = "" Then fntName = "Tahoma"
        Dim percentSize As Single = 0.04
        If fntHeight > Me.Height * percentSize Then
            fntHeight = Me.Height * percentSize
        End If

        Dim fnt As Font = New Font(fntName, fntHeight, FontStyle.Regular)

        If fnt.Size > 20 Then
            fnt = New Font(myFont.Name, 20)
        End If
    End Sub

    Public Property conRightToLeft() As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            myRightToLeft = value
            ' A new direction moves every cell and month box, and the header is laid out again.
            SetRectangles(myRightToLeft)
            uc_SizeChanged()
        End Set
    End Property

    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            myCalendarType = value
            ' The table's view option is worked out again for the new calendar type before the
            ' grid is rebuilt.
            ucTables1.ConViewOption = ucTables1.TableViewOption(ConViewOption, myCalendarType, 3)
            Refresh_Yearly_Caption()
            uc_SizeChanged()
            ' All 481 cells get the type, the weekday header switches to short captions, and the
            ' frame is placed on the current date.
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    DaysArr(clmn, rw).conCalendarType = myCalendarType
                Next
            Next
            Dim bolChange As Boolean = True
            SetWeeklyDaysCaptions(bolChange)
            SetFrame(GetPoint(myCivilDate))

        End Set
    End Property

    Public Property conShabat_Chag_BackColor() As Color
        Get
            Return myShabat_Chag_BackColor
        End Get
        Set(ByVal value As Color)
            myShabat_Chag_BackColor = value
            ' Sets the colour on the control and on each of the 481 cells; the colour setters
            ' below follow the same pattern.
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conShabat_Chag_BackColor = value
                    End With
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
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conShabat_Chag_ForeColor = value
                    End With
                Next
            Next
        End Set
    End Property

    Public Property conBackColor() As Color
        Get
            Return myBackColor
        End Get
        Set(ByVal value As Color)
            myBackColor = value
            Me.BackColor = value
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .BackColor = value
                    End With
                Next
            Next
        End Set
    End Property

    Public Property conFont() As Font
        Get
            Return myFont
        End Get
        Set(ByVal value As Font)
            myFont = value
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conFont = myFont
                    End With
                Next
            Next

        End Set
    End Property


    Public Property conForeColor() As Color
        Get
            Return Me.ForeColor
        End Get
        Set(ByVal value As Color)
            Me.ForeColor = value
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conForeColor = value
                    End With
                Next
            Next
        End Set
    End Property


    Public Property conPlace() As PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As PlaceProperties)
            ' The place goes to the table and to every cell, then the grid is rebuilt, because
            ' every date conversion here uses its time zone.
            myPlace = value
            ucTables1.conPlace = myPlace
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conPlace = myPlace
                    End With
                Next
            Next
            Refresh_Yearly_Caption()
        End Set
    End Property

    Public Property conHebAndCivil() As Boolean
        Get
            Return myHebAndCivil
        End Get
        Set(ByVal value As Boolean)
            myHebAndCivil = value
            For clmn As Int16 = 0 To ColsCount - 1
                For rw As Int16 = 0 To RowsCount - 1
                    With DaysArr(clmn, rw)
                        .conHebAndCivil = myHebAndCivil
                    End With
                Next
            Next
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

    Public Property conCivilDate() As Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal value As Civil_Date)
            ' Nothing happens when the new date falls on the same Julian day as the stored one at
            ' the place's time zone.
            If CivilDateToJD(myCivilDate, myPlace.nTimeZone) = CivilDateToJD(value, myPlace.nTimeZone) Then Exit Property

            Dim hBySelDate As Hebrew_Date = CivilDateToHebrew_Date(value, myPlace.nTimeZone)
            Dim ChangeType As Boolean = False
            ' Rebuilding is needed only when the year of the shown calendar changes. Example in
            ' civil mode: moving from the last day of one year to the first of the next rebuilds;
            ' moving within a year only moves the frame.
            Select Case conCalendarType
                Case "Civil"
                    ChangeType = myCivilDate.Year <> value.Year
                Case "Hebrew"
                    ChangeType = myHebDate.Year <> hBySelDate.Year
            End Select
            ' Both dates are stored before Refresh_Yearly_Caption runs, because it reads
            ' myCivilDate and, in Hebrew mode, myHebDate.
            myCivilDate = value
            myHebDate = hBySelDate
            If ChangeType Then
                Refresh_Yearly_Caption()
                ucTables1.conCivilDate = myCivilDate
            End If

            If ucTables1.dgTable.Rows.Count >= 11 Then

            End If

            SetFrame(GetPoint(myCivilDate))

        End Set
    End Property


    Private Sub pctWeekDays_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pctWeekDays.Paint

        ' Sqrt(Pow(w, 2)) equals the width, so the font height is 0.8% of it: 1200 pixels give
        ' 9.6.
        Dim fntHeight As Single = Math.Sqrt(Math.Pow(pctWeekDays.Width, 2)) * 0.008
        Dim fnt As Font = New Font("Tahoma", fntHeight)
        Dim txtSize As SizeF = e.Graphics.MeasureString("א", fnt)

        Dim sf As StringFormat = New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.FormatFlags = StringFormatFlags.DirectionRightToLeft

        Dim WhiteBrush As New SolidBrush(Color.White)
        Dim ctr As Short
        For ctr = 0 To ColsCount - 1
            Dim cellWidth As Single = DaysArr(ctr, 0).Width
            Dim cellloc As Point = DaysArr(ctr, 0).Location
            Dim txtX As Single = cellloc.X
            ' Labels repeat every seven columns, so column 7 shows the same label as column 0.
            Dim WeekDayIndex As Int16 = ctr Mod 7

            e.Graphics.DrawString(" " & arrWeekdays(WeekDayIndex), fnt, WhiteBrush, New PointF(txtX + cellWidth / 2, 2 + pctWeekDays.Height - txtSize.Height), sf)

            Dim cellStrokeColor As Color
            cellStrokeColor = Color.FromArgb(100, 126, 154)
            ' The separator is drawn on the cell's left edge in left-to-right layout and on its
            ' right edge in right-to-left layout.
            If conRightToLeft = "RightToLeft" Then
                txtX = txtX + cellWidth
            End If
            Using pn As New Pen(cellStrokeColor)
                e.Graphics.DrawLine(pn, New Point(txtX, 0), New Point(txtX, pctWeekDays.Height))
            End Using
        Next
        WhiteBrush.Dispose()
        fnt.Dispose()
        sf.Dispose()
        Exit Sub
    End Sub


    Private Sub pctWeekDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctWeekDays.Click


    End Sub
    Private Sub RbnShabatot_Chagim_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Changes take effect only after construction, and only when the option is being checked,
        ' not unchecked.
        If sender.Checked And AfterNew Then
            ConViewOption = "Shabatot_A_Chagim"
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        frmMain.CopyCalendar()

    End Sub

    Private myDtZmanim As DataTable
    Private myClock As Byte
    Public Property conClock() As Byte
        Get
            Return myClock
        End Get
        Set(ByVal value As Byte)
            myClock = value
            ' The clock value is only stored, and the grid is rebuilt.
            Refresh_Yearly_Caption()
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

    Public Property ConViewOption() As String
        Get
            Return myViewOption

        End Get
        Set(ByVal value As String)
            myViewOption = value
            With ucTables1
                ' "Calendar" shows the weekday header, calendar panel and day grid; any other
                ' value hides them, shows ucTables1 on top, works out the table's view option with
                ' the calendar type, and refreshes the table.
                .Visible = myViewOption <> "Calendar"
                .BringToFront()


                pctWeekDays.Visible = myViewOption = "Calendar"
                pnlCalendar.Visible = myViewOption = "Calendar"
                pnlDaysRectangles.Visible = myViewOption = "Calendar"
                If myViewOption <> "Calendar" Then
                    ucTables1.ConViewOption = ucTables1.TableViewOption(myViewOption, myCalendarType, 3)
                    ucTables1.aaRefresh()
                End If
            End With

        End Set
    End Property

    Private myInterfaceLanguage As Byte
    Public Property ConInterfaceLanguage() As Byte
        Get
            Return myInterfaceLanguage
        End Get
        Set(ByVal value As Byte)
            myInterfaceLanguage = value
            ucTables1.ConInterfaceLanguage = value
            ' Language 1 gives Hebrew text on Today and 0 gives English; other values leave the
            ' text unchanged.
            Select Case myInterfaceLanguage
                Case 1
                    btnToday.Text = "היום"
                Case 0
                    btnToday.Text = "Today"
            End Select


        End Set
    End Property


    Public Event uc_DoubleClick(ByVal selCivilDate As Civil_Date)

    ''' <summary>
    ''' Relays each cell's double-click out of the control unchanged.
    ''' </summary>
    Public Sub DoubleClick_Sub(ByVal selCivildate As Civil_Date)

        RaiseEvent uc_DoubleClick(selCivildate)

    End Sub

    Private myDayNameProStr As String
    Public Property conDayNameProperties() As String
        Get
            Return myDayNameProStr
        End Get
        Set(ByVal value As String)
            myDayNameProStr = value
            Dim col As Int16
            Dim row As Int16
            For col = 0 To ColsCount - 1
                For row = 0 To RowsCount - 1

                    DaysArr(col, row).conDayNameProperties = myDayNameProStr

                Next
            Next


        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CreateUcTables()


        ' (999, 999) lies outside any grid, so no cell starts with a monthly selection.
        Dim MyPickDay As New Point(999, 999)
        Dim s16c, s16r As Int16
        For s16c = 0 To ColsCount - 1
            For s16r = 0 To RowsCount - 1
                DaysArr(s16c, s16r) = New ucOneDay(2345604793847321)

                With DaysArr(s16c, s16r)
                    .conColRow = New Point(s16c, s16r)
                    .conMonthlyRowCol = MyPickDay
                    .conPeriod = ucOneDay.Period.Yearly
                    .conForeColor = Sel_Fore_Color
                    .BackColor = Sel_Back_Color
                    ' Each cell shows its day alone: the Hebrew letter or the civil number.
                    .conIsMaxLetterSize = True
                    .conHebAndCivil = False
                    .ShowPrivateEvents = False
                End With
            Next
        Next

        Dim df, dc As Int16

        For df = 0 To ColsCount - 1
            For dc = 0 To RowsCount - 1
                ' Each cell's click goes through CivilDate_Changed_Sub, so the whole grid has one
                ' selection and one outgoing event.
                AddHandler DaysArr(df, dc).ucOneDay_Click, AddressOf Me.CivilDate_Changed_Sub
                AddHandler DaysArr(df, dc).uc_DoubleClick, AddressOf Me.DoubleClick_Sub
                Me.pnlDaysRectangles.Controls.Add(DaysArr(df, dc))
            Next
        Next

        For dc = 0 To RowsCount - 1

            PctMonths(dc) = New PictureBox
            ' PaintPctMonths recognises the thirteenth row by this name, PctMonth13.
            PctMonths(dc).Name = "PctMonth" & (dc + 1).ToString
            AddHandler PctMonths(dc).Paint, AddressOf Me.PaintPctMonths
            Me.pnlDaysRectangles.Controls.Add(PctMonths(dc))

            With PctMonths(dc)
                .ForeColor = sel_Fore_Color
                .BackColor = Sel_Back_Color
                .BorderStyle = BorderStyle.FixedSingle
            End With
        Next

        ucBtnRight = New ucBtn(My.Resources.btn_Right, My.Resources.btn_Right_Hover, My.Resources.btn_Right, ptRight)
        ucBtnLeft = New ucBtn(My.Resources.btn_Left, My.Resources.btn_Left_Hover, My.Resources.btn_Left, ptLeft)

        With ucBtnRight
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = Sel_Fore_Color
            .prText = ""
            .Name = "ucBtnRight"
            .prIsDuplicate = False
            Me.Controls.Add(ucBtnRight)
            .BringToFront()
            ' Both arrows share one handler, which tells them apart by the Name set just above.
            AddHandler .btn_Click, AddressOf All_buttons_Click
        End With

        With ucBtnLeft
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = Sel_Fore_Color
            .prText = ""
            .Name = "ucBtnLeft"
            .prIsDuplicate = False
            Me.Controls.Add(ucBtnLeft)
            .BringToFront()
            AddHandler .btn_Click, AddressOf All_buttons_Click
        End With
        ' Set last, after the table, cells, month boxes and buttons all exist; VisibleChanged and
        ' the radio handler check it.
        AfterNew = True

    End Sub

End Class
