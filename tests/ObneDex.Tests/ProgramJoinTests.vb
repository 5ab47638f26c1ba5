Imports System.Windows.Forms
Imports Zmanim_Info_2013.modDllPublics
Imports Settings = ObneDex.My.MySettings

' The program's mended joins. These create forms, so they run under xvfb-run.
Public Class ProgramJoinTests

    ' Each test begins on the started main window.
    Public Sub New()
        Started()
    End Sub

    ' What a user's click does: the control's page is shown, the control has focus, and it checks.
    Private Shared Sub UserCheck(ByVal f As frmOptions, ByVal c As Object)
        ShowPageOf(f, c)
        c.Focus()
        c.Checked = Not c.Checked
    End Sub

    <Fact>
    Public Sub OptionsRadiosAndCheckReachTheirHandlers()
        ' Options' Load wants the tables frmMain's start loads; without them it stops early, and
        ' Mono would close the form for it.
        AddHandler Application.ThreadException, Sub(o, e) Return
        Using f As New frmOptions
            ' Tags 0 winter, 1 summer, 2 automatic become frmMain.conClock.
            For Each r As RadioButton In {f.rbnSummerAlways, f.rbnWinterAlways, f.rbnSummerAuto}
                UserCheck(f, r)
                Assert.Equal(CByte(r.Tag), ObneDex.My.MyProject.Forms.frmMain.conClock)
            Next
            UserCheck(f, f.chkDisplayYomTov)
            Assert.Equal(f.chkDisplayYomTov.Checked, Settings.Default.DisplayYomTov)
            UserCheck(f, f.chkDisplayYomTov)
            Assert.Equal(f.chkDisplayYomTov.Checked, Settings.Default.DisplayYomTov)
            ' The licence radios are joined but disabled, so checking one never raises the stage.
            f.rbnAdvance.Checked = True
            Assert.Equal(CByte(0), ObneDex.My.MyProject.Forms.frmMain.conLicense_Stage)
        End Using
    End Sub

    <Fact>
    Public Sub DailyRefractionLoadSetsTheSeasonPoints()
        Create_New_Ref_Table()
        ' The four boxes show these settings (21/3, 21/6, 23/9, 21/12).
        With Settings.Default
            .Refration1 = "1" : .Refration2 = "2" : .Refration3 = "3" : .Refration4 = "4"
        End With
        Using f As New frmEditDailyRefraction
            f.Show()
            f.btnSetDailyRef.PerformClick()
            Assert.Equal(365, f.dg1.Rows.Count)
            ' Rows count days from 1 Jan 2000: 21/3 is row 80, 21/6 row 172, 1/1 between 21/12 and 21/3.
            Assert.Equal("1.0000", dtRef.Rows(80).Item(1))
            Assert.Equal("2.0000", dtRef.Rows(172).Item(1))
            Assert.Equal("3.6374", dtRef.Rows(0).Item(1))
        End Using
    End Sub

    <Fact>
    Public Sub AddEventGivesDateSortAndSeconds()
        Using f As New frmAddEvent
            f.DateSort = 3
            f.dtpStartHour.Value = New Date(2001, 1, 1, 6, 30, 0)
            f.dtpEndHour.Value = New Date(2001, 1, 1, 0, 1, 0)
            Assert.Equal(CByte(3), f.DateSort)
            Assert.Equal("23400", f.lblTimeStart.Text)
            Assert.Equal("00060", f.lblTimeEnd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrivateMessagesAreTheDaysEvents()
        Dim Dt As New DataTable
        For Each c In {"EventText", "HebMonth", "HebDay", "CivilMonth", "CivilDay"}
            Dt.Columns.Add(c)
        Next
        Dt.Rows.Add("a", "4", "5", "1", "1")
        Dt.Rows.Add("b", "4", "5", "1", "1")
        Dt.Rows.Add("c", "4", "6", "1", "2")
        DvYearlyEvents = New DataView(Dt, "", "CivilMonth , CivilDay", DataViewRowState.CurrentRows)
        Dim Place As New PlaceProperties With {.nTimeZone = 2}
        Assert.Equal("a" & vbCrLf & "b", GetPrivateMessages(CivilDate(2020, 1, 1, 12), "Civil", Place))
        Assert.Equal("", GetPrivateMessages(CivilDate(2020, 1, 3, 12), "Civil", Place))
    End Sub
End Class
