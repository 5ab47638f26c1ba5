' Exposes the main form's settings as properties whose setters store each value and pass it to
' some or all of the daily, weekly, monthly, yearly and alarm views, often also saving it in
' My.Settings. The period property runs SetPeriod, which shows at most one view and hands it the
' current date. The date property turns the chosen date into a Julian day, clamps it to licence
' and Hebrew-year bounds, rebuilds the year events table when the year changes and passes the date
' to the visible view. Until AfterLoad is set, SetPeriod does nothing and the date setter only
' stores its value. The radio buttons write back to the period property only when the user clicks
' them.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.modDllPublics
Imports Zmanim_Info_2013.CSS

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Property ConShowPrivateEvents() As Boolean
        Get
            Return myShowPrivateEvents
        End Get
        Set(ByVal Value As Boolean)
            ' Only the monthly and weekly views get this flag, and each redraws its caption at
            ' once so private events appear or vanish without waiting for a date change.
            myShowPrivateEvents = Value
            ucMonthlyCal1.ConShowPrivateEvents = myShowPrivateEvents
            ucMonthlyCal1.Refresh_Monthly_Caption()

            ucWeeklyCal1.ConShowPrivateEvents = myShowPrivateEvents
            ucWeeklyCal1.Refresh_Weekly_Caption()

        End Set
    End Property

    Public Property conDayNameProperties() As String
        Get
            Return My.Settings.DayNameProperties
        End Get
        Set(ByVal Value As String)
            ' Saved in My.Settings, so the getter reads the saved value back rather than a field
            ' on the form.
            My.Settings.DayNameProperties = Value
            ucDailyCal1.conDayNameProperties = Value
            ucWeeklyCal1.conDayNameProperties = Value
            ucMonthlyCal1.conDayNameProperties = Value
            ucYearlyCal1.conDayNameProperties = Value
        End Set
    End Property

    Public Property conMode() As Byte
        Get
            Return myMode
        End Get
        Set(ByVal Value As Byte)
            myMode = Value
        End Set
    End Property

    Public Property conClock() As Byte
        Get
            Return SelDllClock
        End Get
        Set(ByVal value As Byte)
            ' The value is saved and passed to all four calendar views. The date setter also reads
            ' it: when it is not 2, this same byte is used as the summer offset.
            SelDllClock = value
            My.Settings.Clock = SelDllClock
            ucDailyCal1.conClock = SelDllClock
            ucWeeklyCal1.conClock = SelDllClock
            ucMonthlyCal1.conClock = SelDllClock
            ucYearlyCal1.conClock = SelDllClock

            ' The state label is rebuilt from the clock and licence stage, so it must run after
            ' SelDllClock is updated.
            Call SetLblStateText()

        End Set
    End Property

    Public Property conLicense_Stage() As Byte
        Get
            Return myLicense_Stage
        End Get
        Set(ByVal value As Byte)
            myLicense_Stage = value

            Call SetLblStateText()
        End Set

    End Property

    Public Property conDtZmanim() As DataTable
        Get
            Return DtZmanim
        End Get
        Set(ByVal value As DataTable)
            ' The setter always calls RefreshZmanim, so assigning the same table again still
            ' pushes it to every view.
            DtZmanim = value

            RefreshZmanim()
        End Set
    End Property

    Public Sub RefreshZmanim()
        ' Each of the four calendar views receives the same DataTable object (a reference type). A
        ' change to its rows is therefore seen by all of them, but they only redraw if their own
        ' setters cause it.
        ucDailyCal1.conDtZmanim = DtZmanim
        ucWeeklyCal1.conDtZmanim = DtZmanim
        ucMonthlyCal1.conDtZmanim = DtZmanim
        ucYearlyCal1.conDtZmanim = DtZmanim
    End Sub



    Public Property conRightToLeft() As String
        Get
            Return My.Settings.Sel_RightToLeft
        End Get
        Set(ByVal value As String)
            ' The weekly view is not included here. Only the daily, monthly, yearly and alarm
            ' views get the right-to-left setting.
            My.Settings.Sel_RightToLeft = value
            ucDailyCal1.conRightToLeft = value
            ucMonthlyCal1.conRightToLeft = value
            ucYearlyCal1.conRightToLeft = value
            ucAlarms1.conRightToLeft = value
        End Set
    End Property

    Public Sub aaRefresh()

        ' Only the caption of the view matching the current period is refreshed. For the Alarms
        ' period no case matches, so nothing happens.
        Select Case conPeriod
            Case enmPeriod.Daily
                ucDailyCal1.Refresh_Daily_Caption()
            Case enmPeriod.Weekly
                ucWeeklyCal1.Refresh_Weekly_Caption()
            Case enmPeriod.Monthly
                ucMonthlyCal1.Refresh_Monthly_Caption()
            Case enmPeriod.Yearly
                ucYearlyCal1.Refresh_Yearly_Caption()
        End Select

    End Sub

    Public Property conPeriod() As Byte
        Get
            Return My.Settings.Period
        End Get
        Set(ByVal Value As Byte)
            ' The order is: save the setting, switch the visible view, rebuild the state label,
            ' rebuild events for weekly or monthly, and finally redraw the caption. The caption
            ' must come last so it sees the newly assigned date and events.
            My.Settings.Period = Value

            Call SetPeriod(My.Settings.Period)

            Call SetLblStateText()

            Select Case conPeriod
                Case enmPeriod.Weekly, enmPeriod.Monthly
                    ' The weekly and monthly views show year events, so their table is rebuilt for
                    ' the current date, location and calendar type whenever one of them is
                    ' selected.
                    Call CreateYearEventsTable(myCivilDate, conLocation, conCalendarType)
            End Select

            With Me
                Select Case .conPeriod
                    Case enmPeriod.Daily
                        .ucDailyCal1.Refresh_Daily_Caption()
                    Case enmPeriod.Weekly
                        .ucWeeklyCal1.Refresh_Weekly_Caption()
                    Case enmPeriod.Monthly
                        .ucMonthlyCal1.Refresh_Monthly_Caption()
                    Case enmPeriod.Yearly
                        .ucYearlyCal1.Refresh_Yearly_Caption()
                End Select
            End With

        End Set

    End Property

    Private Sub SetPeriod(ByVal selPeriod As Byte)

        ' Before the form has finished loading, the period is still saved by conPeriod, but no
        ' radio button, view or date is touched.
        If Not AfterLoad Then Exit Sub

        ' The calendar-type panel is disabled in weekly view. This matches conCalendarType, which
        ' never passes a type to the weekly view.
        pnlCalType.Enabled = (selPeriod <> enmPeriod.Weekly)

        Select Case selPeriod
            Case enmPeriod.Daily
                rbnDay.Checked = True
                ' Only the view being shown gets the current date. The other views receive it when
                ' they are next selected.
                ucDailyCal1.conCivilDate = ConCivilDate
            Case enmPeriod.Weekly
                rbnWeek.Checked = True
                ucWeeklyCal1.conCivilDate = ConCivilDate
            Case enmPeriod.Monthly
                rbnMonth.Checked = True
                ucMonthlyCal1.conCivilDate = ConCivilDate
            Case enmPeriod.Yearly
                rbnYear.Checked = True
                ucYearlyCal1.conCivilDate = ConCivilDate
            Case enmPeriod.Alarms
                rbnAlarms.Checked = True
                ucAlarms1.conCivilDate = ConCivilDate
        End Select

        ' Leaving the alarm view resets its state to 0. A value with no matching case hides all
        ' five views.
        If selPeriod <> enmPeriod.Alarms Then ucAlarms1.conState() = 0
        ucAlarms1.Visible = (selPeriod = enmPeriod.Alarms)
        ucDailyCal1.Visible = (selPeriod = enmPeriod.Daily)
        ucWeeklyCal1.Visible = (selPeriod = enmPeriod.Weekly)
        ucMonthlyCal1.Visible = (selPeriod = enmPeriod.Monthly)
        ucYearlyCal1.Visible = (selPeriod = enmPeriod.Yearly)
    End Sub

    Public Property conCalendarType() As String
        Get
            Return My.Settings.sel_Calendar_Type
        End Get
        Set(ByVal value As String)
            ' Saved and passed to every view except the weekly one. For strings other than "Civil"
            ' and "Hebrew", neither radio button changes.
            My.Settings.sel_Calendar_Type = value
            ucMonthlyCal1.conCalendarType = value
            ucYearlyCal1.conCalendarType = value
            ucDailyCal1.conCalendarType = value
            ucAlarms1.conCalendarType = value

            CalendarTypeDll = value
            Select Case value
                Case "Civil"
                    rbnCivil.Checked = True
                Case "Hebrew"
                    rbnHebrw.Checked = True
            End Select

            ' The events table is rebuilt only when private events are shown. Otherwise it keeps
            ' the events built for the previous type.
            If ConShowPrivateEvents Then Call CreateYearEventsTable(myCivilDate, conLocation, conCalendarType)

        End Set
    End Property

    Public Property ConCivilDate() As CSS.Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal Value As Civil_Date)

            ' During loading the date is just stored. No bounds check, summer-time adjustment or
            ' view update takes place.
            If Not AfterLoad Then
                myCivilDate = Value
                Exit Property
            End If

            Dim SelJd As Double
            ' The allowed range runs from the start of Hebrew year 1 to the day before Hebrew year
            ' 6000 starts, both at hour 12 in the local time zone.
            Dim HebMinJd As Double = HebDateToJd(HebrewDate(1, 1, 1, 12), conLocation.nTimeZone)
            Dim HebMaxJd As Double = HebDateToJd(HebrewDate(6000, 1, 1, 12), conLocation.nTimeZone) - 1
            SelJd = CivilDateToJD(Value, conLocation.nTimeZone + conLocation.nSummer)

            Dim tmpSummer As Single
            ' Clock mode 2 works out daylight saving for the chosen day. Any other clock value is
            ' used directly as the summer offset. conLocation is reassigned only when the offset
            ' changes.
            If conClock = 2 Then
                tmpSummer = AutoSummerTime(SelJd, myLocation)
            Else
                tmpSummer = SelDllClock
            End If

            If tmpSummer <> conLocation.nSummer Then
                myLocation.nSummer = tmpSummer
                conLocation = myLocation
            End If

            ' Only the time of day is shown in the picker. Because AddHours takes a Double,
            ' fractional hours become minutes, so 12.5 shows 12:30.
            Dtp1.Value = New Date(2000, 1, 1).AddHours(Value.Hours)

            ' If the day is unchanged, the setter stops here. The time picker and summer offset
            ' are already updated, but no bounds check runs and no view is refreshed.
            If CivilDateToJD(myCivilDate, conLocation.nTimeZone) = CivilDateToJD(Value, conLocation.nTimeZone) Then Exit Property

            Value = CheckMaxDate(SelJd, Value)

            ' These checks test the requested SelJd, not the value CheckMaxDate may have returned.
            ' When a Hebrew bound is crossed, it replaces any licence clamp.
            If SelJd < HebMinJd Then
                Value = JdToCivilDate(HebMinJd, conLocation.nTimeZone)
                MsgBox("התוכנה מוגבלת לתחילת שנת א")
            End If

            If SelJd > HebMaxJd Then
                Value = JdToCivilDate(HebMaxJd, conLocation.nTimeZone)
                MsgBox("התוכנה מוגבלת לסוף האלף השישי")
            End If

            myCivilDate = Value

            ' myCivilYear and myHebrewYear cache the year last built. Moving within the same year
            ' does not rebuild the events table.
            Select Case conCalendarType
                Case "Civil"
                    If myCivilDate.Year <> myCivilYear Then
                        CreateYearEventsTable(myCivilDate, conLocation, conCalendarType)
                        myCivilYear = myCivilDate.Year
                    End If
                Case "Hebrew"
                    Dim tmpHebrewDate As Hebrew_Date
                    tmpHebrewDate = CivilDateToHebrew_Date(myCivilDate, conLocation.nTimeZone)
                    Dim tmpHebrewYear As Short = tmpHebrewDate.Year
                    If tmpHebrewYear <> myHebrewYear Then
                        CreateYearEventsTable(myCivilDate, conLocation, conCalendarType)
                        myHebrewYear = tmpHebrewYear
                    End If
            End Select

            ' Only the view for the current period gets the new date. The others pick it up in
            ' SetPeriod.
            Select Case conPeriod
                Case enmPeriod.Alarms
                    ucAlarms1.conCivilDate = myCivilDate

                Case enmPeriod.Daily
                    ucDailyCal1.conCivilDate = myCivilDate
                Case enmPeriod.Monthly
                    ucMonthlyCal1.conCivilDate = myCivilDate
                Case enmPeriod.Weekly
                    ucWeeklyCal1.conCivilDate = myCivilDate
                Case enmPeriod.Yearly
                    ucYearlyCal1.conCivilDate = myCivilDate
            End Select

        End Set
    End Property

    Public Function CheckMaxDate(ByVal JdCurrentValue As Double, ByVal CurrentValue As Civil_Date) As Civil_Date

        ' Free licences are clamped below Jd2005 and above Jd2020, and Stage1 licences below
        ' Jd2010. Each clamp shows a message and returns a fixed civil date.
        Select Case conLicense_Stage
            Case License_Stage.Free
                If JdCurrentValue < Jd2005 Then
                    MsgBox("התוכנה החינמית מוגבלת לתחילת 2005")
                    Return CivilDate(2005, 1, 1, 12)
                End If

                If JdCurrentValue > Jd2020 Then
                    MsgBox("התוכנה החינמית מוגבלת לתחילת 2020")
                    ' Stopping the calendar timer keeps it from moving the date past the limit
                    ' again.
                    tmrCalendar.Enabled = False
                    Return CivilDate(2020, 1, 1, 12)
                End If
            Case License_Stage.Stage1
                If JdCurrentValue < Jd2010 Then
                    MsgBox("התוכנה מוגבלת לתחילת 2010")
                    Return CivilDate(2010, 1, 1, 12)
                End If
        End Select

        ' This bound is only reached by a Free value that is not above Jd2020. The result is
        ' converted with the time zone plus summer offset. Any other licence stage returns
        ' CurrentValue unchanged.
        Select Case conLicense_Stage
            Case License_Stage.Free, License_Stage.Stage1
                If JdCurrentValue > JdCivilMaxDate Then
                    MsgBox("התוכנה מוגבלת לערב ראש השנה תשעה")
                    tmrCalendar.Enabled = False
                    Return JdToCivilDate(JdCivilMaxDate, conLocation.nTimeZone + conLocation.nSummer)
                End If
        End Select

        Return CurrentValue

    End Function

    Private Sub SetUcBtnState(ByVal SelUcBtn As ucBtn)

        ' Buttons are matched by Name. The exact type comparison skips any control that only
        ' derives from ucBtn.
        For Each ctrl As Control In pnlSelectView.Controls
            If ctrl.GetType Is GetType(ucBtn) Then
                Dim CurrentUcBtn As ucBtn = ctrl
                If CurrentUcBtn.Name = SelUcBtn.Name Then
                    CurrentUcBtn.SetActiveState()
                Else
                    CurrentUcBtn.SetNormalState()
                End If
            End If
        Next
    End Sub

    Private Sub rbnDaily_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnDay.CheckedChanged

        ' The Focused test lets only user clicks change the period. When SetPeriod sets Checked on
        ' an unfocused button, it does not call conPeriod again. The literal is then matched
        ' against enmPeriod in SetPeriod.
        If sender.Focused And sender.checked Then
            conPeriod() = 0
        End If

    End Sub


    Private Sub rbnWeekly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnWeek.CheckedChanged

        ' Same guard as the daily button. The literal written to conPeriod is the weekly period
        ' number.
        If sender.Focused And sender.checked Then
            conPeriod() = 1
        End If

    End Sub

    Private Sub rbnMonth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnMonth.CheckedChanged

        ' Same guard. Writing conPeriod also rebuilds the year events table, because monthly is
        ' one of the periods that show them.
        If sender.Focused And sender.checked Then
            conPeriod() = 2
        End If

    End Sub

    Private Sub rbnYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnYear.CheckedChanged

        ' Same guard. The yearly view then gets the current date and its caption is redrawn.
        If sender.Focused And sender.checked Then
            conPeriod() = 3
        End If

    End Sub

End Class
