Imports System.Reflection
Imports System.Windows.Forms
Imports Zmanim_Info_2013.modDllPublics
Imports Settings = ObneDex.My.MySettings

' The Options window of the started main window, as btnSettings opens it.
Public Class JobsOptionsTests
    Implements IDisposable

    ' After each test Options is closed and remembers its first page again, for other tests.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Hiding leaves the same default instance of Options for the next test's Opened to show
        ' again.
        ObneDex.My.MyProject.Forms.frmOptions.Hide()
        ' ucRbnName holds the page Options opens on, so putting back the setting's declared
        ' default makes the next test start on the first page.
        Settings.Default.ucRbnName = Settings.Default.Properties("ucRbnName").DefaultValue
    End Sub

    ' The started main window (free stage) and its Options, shown modeless so the test goes on.
    Private Shared Function Opened() As frmOptions
        ' Started resets the main window first: free stage, start place, folder and clock, and no
        ' other form left open.
        Started()
        Dim f As frmOptions = ObneDex.My.MyProject.Forms.frmOptions
        ' Show returns at once, unlike ShowDialog, so the test keeps running while Options stays
        ' up.
        f.Show()
        ' Pumping messages lets Load and layout finish before the test reads or sets any control.
        Application.DoEvents()
        Return f
    End Function

    ' A user's click: the control's pages are shown, it has focus, and it takes Value.
    Private Shared Sub UserSet(ByVal c As Object, ByVal Value As Boolean)
        ' c is an Object so that late binding reaches Parent, Focus and Checked on both
        ' RadioButton and CheckBox.
        Dim p As Control = c.Parent
        Do Until p Is Nothing
            ' Each enclosing TabPage is selected in its own TabControl while walking outward, so
            ' nested tabs (a view tab inside Tc1) are all shown.
            If TypeOf p Is TabPage Then DirectCast(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
        ' The tab changes must take effect before Focus, which cannot move to a control on a
        ' hidden page.
        Application.DoEvents()
        c.Focus()
        ' Checked is set only after the control has focus, because the handlers ignore changes
        ' made without it (see the Calendar radio in TheTabSetsThePeriod).
        c.Checked = Value
    End Sub

    ' Runs Act, closing each dialog it opens (an input box gives ""), and names them in order.
    Private Shared Function Answered(ByVal Act As Action) As List(Of String)
        Dim Seen As New List(Of String)
        ' A Forms timer ticks on the UI thread, and it keeps ticking while Act waits inside a
        ' modal dialog's message loop.
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               ' The list is copied first because Close removes forms from
                               ' OpenForms during the loop.
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList
                                   ' Main and Options are skipped, so only the dialogs Act opened
                                   ' are named and closed, in the order the ticks find them.
                                   If o.Visible AndAlso o IsNot Main AndAlso o IsNot ObneDex.My.MyProject.Forms.frmOptions Then Seen.Add(o.Name) : o.Close()
                               Next
                           End Sub
        T.Start()
        Act()
        ' The timer is stopped so it cannot close windows that later steps open.
        T.Stop()
        Return Seen
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal Name As String, ByVal e As EventArgs)
        ' Protected On* methods are reached by reflection, so an exception from a handler arrives
        ' wrapped in TargetInvocationException.
        c.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub EverySideButtonShowsItsPageAndCloseHides()
        Dim f = Opened()
        Dim Pages As New HashSet(Of TabPage)
        For Each b As ucBtn In f.pnlRbnOptions.Controls.OfType(Of ucBtn)
            f.All_Buttons_Click(b.Name)
            ' A set counts each page once, so 11 means eleven different pages were reached across
            ' all the side buttons.
            Pages.Add(f.Tc1.SelectedTab)
        Next
        Assert.Equal(11, Pages.Count)
        ' OK hides Options rather than leaving it visible.
        f.BtnOK.PerformClick()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub TableDirectionReachesTheViews()
        Dim f = Opened()
        ' The table direction goes both to the monthly view and to the saved setting.
        UserSet(f.rbnLTR, True)
        Assert.Equal("LeftToRight", Main.ucMonthlyCal1.conRightToLeft)
        Assert.Equal("LeftToRight", Settings.Default.Sel_RightToLeft)
        UserSet(f.rbnRTL, True)
        Assert.Equal("RightToLeft", Main.ucDailyCal1.conRightToLeft)
    End Sub

    <Fact>
    Public Sub TheTabSetsThePeriodAndAUserChoiceTheView()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnViewOptions")
        ' Going through index 2 first guarantees a change, and so a SelectedIndexChanged, even if
        ' the tab was already at 3.
        f.tcViewOptions.SelectedIndex = 2
        f.tcViewOptions.SelectedIndex = 3
        ' The index of the view tab becomes the period, so 3 is the yearly period.
        Assert.Equal(CByte(3), Main.conPeriod)
        UserSet(f.rb_vo_Yearly_Moladot, True)
        Assert.Equal("Moladot", Settings.Default.ucYearlyCal1_ViewOption)
        ' The inner table keeps the option as a Byte, while the yearly control keeps it as a name.
        Assert.Equal(CByte(10), Main.ucYearlyCal1.ucTables1.ConViewOption)
        ' A radio checked by code, without the user's focus, changes nothing.
        f.rb_vo_Yearly_Calendar.Checked = True
        Assert.Equal("Moladot", Main.ucYearlyCal1.ConViewOption)
    End Sub

    <Fact>
    Public Sub Label15OpensTheLanguagePanelForEnglishAndHebrew()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnLanguage")
        ' The double-click target stays reachable while the panel is locked.
        Assert.False(f.pnlLanguage.Enabled)
        Assert.True(f.Label15.Enabled)
        ' A double-click on the label needs no focus, so its handler is raised directly.
        Raise(f.Label15, "OnDoubleClick", EventArgs.Empty)
        Assert.True(f.pnlLanguage.Enabled)
        ' Hebrew is chosen first so that English is a real change, whatever language was set
        ' before.
        UserSet(f.rbnHebrew, True)
        UserSet(f.rbnEnglish, True)
        Assert.Equal("Options", Main.btnSettings.Text)
        Assert.Equal("Close", f.BtnOK.Text)
        UserSet(f.rbnHebrew, True)
        Assert.Equal("אפשרויות", Main.btnSettings.Text)
    End Sub

    <Fact>
    Public Sub MiscChecksKeepTheUsersChoice()
        Dim f = Opened()
        ' Checks(i) is saved under the setting named Names(i); the two arrays must stay in the
        ' same order.
        Dim Checks As CheckBox() = {f.chkMainTitle, f.chkCopyColumnsNames, f.ChkShowZmanimInCalendars, f.chkShowAstronomyData, f.chkShowPrivateEvents, f.chk_Return_Midnight_If_No_Setting}
        Dim Names = {"CopyMainTitle", "CopyColumnsNames", "ShowZmanimInCalendars", "ShowAstronomyData", "ShowPrivateEvents", "Return_Midnight_If_No_Setting"}
        For i = 0 To 5
            ' Each box is flipped from its current state, so the change always happens and always
            ' fires the handler.
            UserSet(Checks(i), Not Checks(i).Checked)
            Assert.Equal(Checks(i).Checked, Settings.Default(Names(i)))
        Next
        ' Two of the boxes also reach live state: Main's flag and the shared calculation global.
        Assert.Equal(f.chkShowPrivateEvents.Checked, Main.ConShowPrivateEvents)
        Assert.Equal(f.chk_Return_Midnight_If_No_Setting.Checked, Return_Midnight_If_No_Setting)
        ' The global is put back to off, because later sunset calculations in the same run read
        ' it.
        UserSet(f.chk_Return_Midnight_If_No_Setting, False)
    End Sub

    <Fact>
    Public Sub NoSunsetGivesSolarMidnightOnlyWhenAsked()
        ' Svalbard at midsummer: the sun does not set.
        Dim Polar As New PlaceProperties With {.nLatitude = 78.2, .nLongitude = -15.6, .nTimeZone = 1}
        Dim JD As Double = CivilDateToJD(CivilDate(2014, 6, 21, 12), 0)
        Return_Midnight_If_No_Setting = False
        ' With the flag off, a sunset that never comes is returned as a value above 10^9, far
        ' beyond any real Julian day.
        Assert.True(Set_Rise_JD(JD, Polar, "Sun", -0.833, "Setting") > 10 ^ 9)
        Return_Midnight_If_No_Setting = True
        ' With the flag on, the result is transit plus 0.5 day, twelve hours after solar noon,
        ' compared to 6 decimals.
        Assert.Equal(Transit_JD(JD, Polar, "Sun", False) + 0.5, Set_Rise_JD(JD, Polar, "Sun", -0.833, "Setting"), 6)
        Return_Midnight_If_No_Setting = False
    End Sub

    <Fact>
    Public Sub ClockRadiosMoveTheShownTimes()
        Dim f = Opened()
        Main.ConCivilDate = CivilDate(2014, 7, 16, 12)
        Main.conPeriod = 0
        Main.ucDailyCal1.ConViewOption = "Zmanim"
        ' The sunrise time is read from column 1 of the row whose זמן column is זריחה in the daily
        ' view's table.
        Dim Sunrise = Function() DirectCast(Main.ucDailyCal1.ucTables1.dgTable.DataSource, DataTable).Select("זמן = 'זריחה'")(0)(1)
        UserSet(f.rbnWinterAlways, True)
        Assert.Equal("4:45", Sunrise())
        UserSet(f.rbnSummerAuto, True)
        ' On 16 July the automatic summer clock puts the time one hour later than the
        ' always-winter clock: 4:45 becomes 5:45.
        Assert.Equal("5:45", Sunrise())
        ' The weekly table follows the clock too, without a change of date (its sunrise column).
        Main.conPeriod = 1
        Main.ucWeeklyCal1.ConViewOption = "Zmanim"
        Sunrise = Function() DirectCast(Main.ucWeeklyCal1.ucTables1.dgTable.DataSource, DataTable).Rows(3)(6)
        UserSet(f.rbnWinterAlways, True)
        Assert.Equal("4:45", Sunrise())
        UserSet(f.rbnSummerAuto, True)
    End Sub

    <Fact>
    Public Sub AWrongCodeStaysFreeAndTheFormCarriesTheUser()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnLicense")
        f.txtUserName.Text = "Moshe Tester" : f.txtEmail.Text = "moshe@example.org" : f.txtManagerCode.Text = "ABCDEFGHIJKLMNOPQRST"
        f.btnActivate.PerformClick()
        ' A code that does not match leaves the stage at 0 and the Free radio checked.
        Assert.Equal(CByte(0), Main.conLicense_Stage)
        Assert.True(f.rbnFree.Checked)
        ' The expected start is built from the form's own label texts, so it holds in either
        ' interface language.
        Assert.StartsWith(f.lblUserName.Text & vbTab & "Moshe Tester" & vbNewLine & f.lblEmail.Text & vbTab & "moshe@example.org" & vbNewLine, f.CopyForm)
        ' btnSendMail and btnCopyForm first check the e-mail.
        Assert.False(StringsFunctions.IsValidEmail("not-an-email"))
        Assert.True(StringsFunctions.IsValidEmail("moshe@example.org"))
    End Sub

    <Fact>
    Public Sub Label8ShowsTheOrderFormAndBackToFreeLocksAgain()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnLicense")
        ' Exactly one dialog appears, and it is frmOrder.
        Assert.Equal({"frmOrder"}, Answered(Sub() Raise(f.Label8, "OnClick", EventArgs.Empty)))
        Main.conLicense_Stage = 1
        ' The license page takes its stage as an argument; stage 1 unlocks pnlExport.
        f.tpLicenseUpdates_Selected(1)
        Assert.True(f.pnlExport.Enabled)
        ' What Label8's double-click does on "Yes".
        Main.conLicense_Stage = 0
        f.tpLicenseUpdates_Selected(0)
        Assert.True(f.btnActivate.Enabled)
        Assert.False(f.pnlExport.Enabled)
        Assert.True(f.rbnFree.Checked)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndAdvancedExportStaysLocked()
        Dim f = Opened()
        ' The setting is turned on first, so the test shows that a refused password turns it off.
        Settings.Default.zalvaria = True
        f.tpLicenseUpdates_Selected(0)
        ' The password box is cancelled, which gives an empty password, and its message closed.
        Assert.Equal(2, Answered(Sub() Raise(f.lblObnoLia, "OnDoubleClick", EventArgs.Empty)).Count)
        Assert.False(Settings.Default.zalvaria)
        Assert.False(f.pnlAdvanceExport.Visible)
    End Sub

    <Fact>
    Public Sub LinksHandTheirAddressToTheSystem()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnAbout")
        ' No browser or mail program here: Mono's shell start fails, and the handler has no catch.
        Dim Ex = Assert.Throws(Of TargetInvocationException)(Sub() Raise(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0))))
        ' The failure from starting the link's address comes back as the inner exception of the
        ' reflective call.
        Assert.IsType(Of System.ComponentModel.Win32Exception)(Ex.InnerException)
    End Sub
End Class
