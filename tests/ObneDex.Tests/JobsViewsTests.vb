Imports System.Reflection
Imports System.Windows.Forms
Imports Settings = ObneDex.My.MySettings

' The main window's views, run through the program's own forms and handlers.
Public Class JobsViewsTests

    ' A user's pick: the control has focus as it changes.
    Private Shared Sub Pick(ByVal c As Control)
        Application.DoEvents()
        ' Under Mono the first try can fail when the focused control was hidden (another view).
        If Not c.Focus() Then c.Focus()
        If TypeOf c Is RadioButton Then CType(c, RadioButton).Checked = True
    End Sub

    ' A private handler, as its button or key runs it.
    Private Shared Sub Press(ByVal uc As Control, ByVal Handler As String, ParamArray Args() As Object)
        uc.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(uc, Args)
    End Sub

    ' Every view option on a period's tab in Options gives its table, or the drawn calendar.
    Private Shared Sub EachViewOption(ByVal Period As Byte, ByVal Tables As ucTables)
        Using f As New frmOptions
            f.Show()
            f.Tc1.SelectedTab = f.tpViewOptions
            f.tcViewOptions.SelectedIndex = Period
            Assert.Equal(Period, Main.conPeriod)
            For Each r As RadioButton In f.tcViewOptions.SelectedTab.Controls.OfType(Of RadioButton)
                Pick(r)
                If r.Text.Contains("מעוצב") Then
                    Assert.False(Tables.Visible, r.Text)
                Else
                    Dim Dt As DataTable = Tables.dgTable.DataSource
                    Assert.True(Tables.Visible, r.Text)
                    Assert.True(Dt.Rows.Count > 0, r.Text)
                    Assert.Equal(Dt.TableName, Tables.LblTitle.Text)
                    ' Mono draws no text in a row shorter than its font.
                    Assert.True(Tables.dgTable.Rows(0).Height > Tables.dgTable.DefaultCellStyle.Font.Height + 4, r.Text)
                End If
            Next
        End Using
        Assert.Empty(Thrown)
    End Sub

    <Fact>
    Public Sub StartRestoresTheSavedView()
        Started()
        Assert.Equal("True True True 4", Restored)
    End Sub

    <Fact>
    Public Sub DailyViewFromADoubleClickWithEachViewOption()
        Started()
        Main.ConCivilDate = CivilDate(2013, 12, 3, 10)
        Main.DoubleClick_sub(CivilDate(2013, 12, 5, 10))
        Assert.True(Main.ucDailyCal1.Visible)
        Assert.StartsWith("ב׳ טבת", Main.ucDailyCal1.lblHebCivil.Text)
        EachViewOption(0, Main.ucDailyCal1.ucTables1)
    End Sub

    <Fact>
    Public Sub WeeklyViewWithEachViewOption()
        Started()
        Main.ConCivilDate = CivilDate(2013, 12, 31, 10)
        EachViewOption(1, Main.ucWeeklyCal1.ucTables1)
        ' The week of 29 Dec 2013 runs into 2014.
        ' The free stage starts in the week of 1 Jan 2020 (reached here without its message).
        Main.conLicense_Stage = 2
        Main.ConCivilDate = CivilDate(2020, 1, 1, 10)
        Main.conLicense_Stage = 0
        Assert.EndsWith("דצמבר - ינואר 2019 - 20) (ירושלים)", Main.ucWeeklyCal1.lblParasha.Text)
    End Sub

    <Fact>
    Public Sub MonthlyViewWithEachViewOptionInBothCalendars()
        Started()
        Main.ConCivilDate = CivilDate(2013, 3, 1, 10)
        For Each T In {"Hebrew", "Civil"}
            Main.conCalendarType = T
            EachViewOption(2, Main.ucMonthlyCal1.ucTables1)
        Next
    End Sub

    <Fact>
    Public Sub YearlyViewWithEachViewOptionInBothCalendars()
        Started()
        ' 5773 is a common year: the 13th month row stays empty in both calendars.
        Main.ConCivilDate = CivilDate(2013, 3, 1, 10)
        For Each T In {"Hebrew", "Civil"}
            Main.conCalendarType = T
            EachViewOption(3, Main.ucYearlyCal1.ucTables1)
        Next
        Assert.StartsWith("2013 / תשע״ג-תשע״ד", Main.ucYearlyCal1.lblYear.Text)
        ' Each day's cell shows its day: more than its background and frame.
        Dim Cell As ucOneDay = Main.ucYearlyCal1.DaysArr.Cast(Of ucOneDay).First(Function(d) Not d.conOutOfMonth)
        Using B As New Drawing.Bitmap(Cell.Width, Cell.Height)
            Cell.DrawToBitmap(B, New Drawing.Rectangle(0, 0, B.Width, B.Height))
            Dim Colors As New HashSet(Of Integer)
            For x As Integer = 0 To B.Width - 1
                For y As Integer = 0 To B.Height - 1
                    Colors.Add(B.GetPixel(x, y).ToArgb)
                Next
            Next
            Assert.True(Colors.Count > 3, Colors.Count.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub HebrewOrCivilRedrawsTheMonth()
        Started()
        Main.ConCivilDate = CivilDate(2013, 3, 1, 10)
        Main.conPeriod = 2
        Main.conCalendarType = "Civil"
        Pick(Main.rbnHebrw)
        Assert.Equal("Hebrew", Main.conCalendarType)
        Assert.StartsWith(" אדר", Main.ucMonthlyCal1.lblMonth.Text)
        Pick(Main.rbnCivil)
        Assert.Equal("Civil", Settings.Default.sel_Calendar_Type)
        Assert.StartsWith(" מרץ 2013", Main.ucMonthlyCal1.lblMonth.Text)
    End Sub

    <Fact>
    Public Sub ArrowsKeysAndDayCellsMoveTheDate()
        Started()
        Main.ConCivilDate = CivilDate(2013, 3, 13, 10)
        Main.conCalendarType = "Civil"
        Dim Moves As (Integer, Control, String, Object, String)() = {
            (0, Main.ucDailyCal1, "All_buttons_Click", "ucBtnLeft", "2013-03-14"),
            (1, Main.ucWeeklyCal1, "All_buttons_Click", "ucBtnRight", "2013-03-07"),
            (1, Main.ucWeeklyCal1, "TextBox1_KeyDown", Keys.Up, "2013-03-06"),
            (2, Main.ucMonthlyCal1, "All_buttons_Click", "ucBtnLeft", "2013-04-06"),
            (2, Main.ucMonthlyCal1, "TextBox1_KeyDown", Keys.Left, "2013-04-07"),
            (3, Main.ucYearlyCal1, "All_buttons_Click", "ucBtnRight", "2012-04-07")}
        For Each M In Moves
            Main.conPeriod = CByte(M.Item1)
            If TypeOf M.Item4 Is Keys Then
                Press(M.Item2, M.Item3, Nothing, New KeyEventArgs(M.Item4))
            Else
                Press(M.Item2, M.Item3, M.Item4)
            End If
            With Main.ConCivilDate
                Assert.Equal(M.Item5, $"{ .Year}-{ .Month:00}-{ .Day:00}")
            End With
        Next
        ' The monthly frame follows a date inside the month; a day cell's click moves the date.
        Assert.True(Main.ucMonthlyCal1.DaysArr.Cast(Of ucOneDay).Single(Function(d) d.conIsSelected).conCivilDate.Day = 7)
        Main.ucMonthlyCal1.CivilDate_Changed_Sub(CivilDate(2013, 4, 20, 0), "")
        Assert.Equal(20, Main.ConCivilDate.Day)
        Assert.Equal(10.0, Main.ConCivilDate.Hours, 3)
        ' The next month keeps the day inside it: 31 March gives 30 April, and 30 Tishrei 5773
        ' gives 29 Cheshvan (14 Nov 2012), not the 1st of the month after.
        Main.conPeriod = 2
        For Each M In {("Civil", CivilDate(2013, 3, 31, 10), "2013-04-30"), ("Hebrew", CivilDate(2012, 10, 16, 10), "2012-11-14")}
            Main.conCalendarType = M.Item1
            Main.ConCivilDate = M.Item2
            Press(Main.ucMonthlyCal1, "All_buttons_Click", "ucBtnLeft")
            With Main.ConCivilDate
                Assert.Equal(M.Item3, $"{ .Year}-{ .Month:00}-{ .Day:00}")
            End With
        Next
    End Sub

    <Fact>
    Public Sub TimeOfDayRefreshesTheAstronomyTable()
        Started()
        Main.ConCivilDate = CivilDate(2013, 6, 2, 10)
        Main.conPeriod = 0
        Main.ucDailyCal1.ConViewOption = "AstronomyData"
        Pick(Main.Dtp1)
        Main.Dtp1.Value = New Date(2000, 1, 1, 14, 30, 0)
        Assert.Equal(14.5, Main.ConCivilDate.Hours, 3)
        Assert.Contains("02/06/2013 14:30", Main.ucDailyCal1.ucTables1.LblTitle.Text)
        ' In summer time one hour on is a new moment too.
        Pick(Main.Dtp1)
        Main.Dtp1.Value = New Date(2000, 1, 1, 15, 30, 0)
        Assert.Contains("02/06/2013 15:30", Main.ucDailyCal1.ucTables1.LblTitle.Text)
    End Sub

    ' The year picker, which no view hosts yet, with a civil year before the count.
    <Fact>
    Public Sub SelectYearKeepsAYearBeforeTheCount()
        Using Host As New Form, Y As New ucSelectYear
            Host.Controls.Add(Y)
            Host.Show()
            Y.Visible = False
            Y.conCivilDate = CivilDate(-500, 1, 1, 0)
            Y.Visible = True
            ' Each row's white cell is its digit plus one.
            Dim Digits = Enumerable.Range(0, 4).Select(Function(r) Enumerable.Range(0, 12).First(Function(c) Y.DataGridView1.Item(c, r).Style.BackColor = Drawing.Color.White) - 1)
            Assert.Equal("0500", String.Concat(Digits))
            ' The space key unticks the box: the year is in the count again, with its Hebrew date.
            Press(Y.chkBeforeCount, "OnKeyUp", New KeyEventArgs(Keys.Space))
            Assert.Equal(500, Y.conCivilDate.Year)
            Dim Heb As Hebrew_Date = GetType(ucSelectYear).GetField("myHebDate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Y)
            Assert.Equal(CivilDateToHebrew_Date(Y.conCivilDate, 0).Year, Heb.Year)
        End Using
    End Sub

End Class
