Imports System.Reflection
Imports System.Windows.Forms
Imports Zmanim_Info_2013.modDllPublics
Imports Settings = ObneDex.My.MySettings

' Jobs J31-J40: the Options window of the started main window, as btnSettings opens it.
Public Class JobsOptionsTests

    Private Shared ReadOnly Property Main As frmMain
        Get
            Return ObneDex.My.MyProject.Forms.frmMain
        End Get
    End Property

    ' The main window as a user starts it (free stage), then Options shown modeless instead of
    ' ShowDialog, so that the test goes on.
    Private Shared Function Opened() As frmOptions
        If Not Main.AfterLoad Then
            AddHandler Application.ThreadException, Sub(o, e) Return
            ' Stage 2 for the start only, so that the start's date clamp shows no message box.
            Main.conLicense_Stage = 2
            Main.Show()
            Application.DoEvents()
            Main.conLicense_Stage = 0
        End If
        Dim f As frmOptions = ObneDex.My.MyProject.Forms.frmOptions
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' What a user's click does: the control's pages are shown, it has focus, and it takes Value.
    Private Shared Sub UserSet(ByVal c As Object, ByVal Value As Boolean)
        Dim p As Control = c.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then DirectCast(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
        Application.DoEvents()
        c.Focus()
        c.Checked = Value
    End Sub

    Private Shared Sub Raise(ByVal c As Control, ByVal Name As String, ByVal e As EventArgs)
        c.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub J31_EverySideButtonShowsItsPageAndCloseHides()
        Dim f = Opened()
        Dim Pages As New HashSet(Of TabPage)
        For Each b As ucBtn In f.pnlRbnOptions.Controls.OfType(Of ucBtn)
            f.All_Buttons_Click(b.Name)
            Pages.Add(f.Tc1.SelectedTab)
            Assert.Equal(b.Name, Settings.Default.ucRbnName)
        Next
        Assert.Equal(11, Pages.Count)
        f.All_Buttons_Click("ucrbnLicense")
        Assert.Same(f.tpLicense, f.Tc1.SelectedTab)
        f.BtnOK.PerformClick()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub J32_TableDirectionReachesTheViews()
        Dim f = Opened()
        UserSet(f.rbnLTR, True)
        Assert.Equal("LeftToRight", Main.ucMonthlyCal1.conRightToLeft)
        Assert.Equal("LeftToRight", Settings.Default.Sel_RightToLeft)
        UserSet(f.rbnRTL, True)
        Assert.Equal("RightToLeft", Main.ucDailyCal1.conRightToLeft)
    End Sub

    <Fact>
    Public Sub J33_TheTabSetsThePeriodAndAUserChoiceTheView()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnViewOptions")
        f.tcViewOptions.SelectedIndex = 2
        f.tcViewOptions.SelectedIndex = 3
        Assert.Equal(CByte(3), Main.conPeriod)
        UserSet(f.rb_vo_Yearly_Moladot, True)
        Assert.Equal("Moladot", Settings.Default.ucYearlyCal1_ViewOption)
        Assert.Equal(CByte(10), Main.ucYearlyCal1.ucTables1.ConViewOption)
        ' A radio checked by code, without the user's focus, changes nothing.
        f.rb_vo_Yearly_Calendar.Checked = True
        Assert.Equal("Moladot", Main.ucYearlyCal1.ConViewOption)
        UserSet(f.rb_vo_Daily_Astro, True)
        Assert.Equal(CByte(0), Main.conPeriod)
        Assert.StartsWith("נתונים אסטרונומיים", Main.ucDailyCal1.ucTables1.LblTitle.Text)
    End Sub

    <Fact>
    Public Sub J34_Label15OpensTheLanguagePanelForEnglishAndHebrew()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnLanguage")
        ' The double-click target stays reachable while the panel is locked.
        Assert.False(f.pnlLanguage.Enabled)
        Assert.True(f.Label15.Enabled)
        Raise(f.Label15, "OnDoubleClick", EventArgs.Empty)
        Assert.True(f.pnlLanguage.Enabled)
        UserSet(f.rbnHebrew, True)
        UserSet(f.rbnEnglish, True)
        Assert.Equal("Options", Main.btnSettings.Text)
        Assert.Equal("Close", f.BtnOK.Text)
        UserSet(f.rbnHebrew, True)
        Assert.Equal("אפשרויות", Main.btnSettings.Text)
    End Sub

    <Fact>
    Public Sub J35_MiscChecksKeepTheUsersChoice()
        Dim f = Opened()
        For Each c In {(f.chkMainTitle, "CopyMainTitle"), (f.chkCopyColumnsNames, "CopyColumnsNames"),
                       (f.ChkShowZmanimInCalendars, "ShowZmanimInCalendars"), (f.chkShowAstronomyData, "ShowAstronomyData"),
                       (f.chkShowPrivateEvents, "ShowPrivateEvents"), (f.chk_Return_Midnight_If_No_Setting, "Return_Midnight_If_No_Setting")}
            UserSet(c.Item1, Not c.Item1.Checked)
            Assert.Equal(c.Item1.Checked, Settings.Default(c.Item2))
        Next
        Assert.Equal(f.chkShowPrivateEvents.Checked, Main.ConShowPrivateEvents)
        Assert.Equal(f.chk_Return_Midnight_If_No_Setting.Checked, Return_Midnight_If_No_Setting)
        UserSet(f.chk_Return_Midnight_If_No_Setting, False)
    End Sub

    <Fact>
    Public Sub NoSunsetGivesSolarMidnightOnlyWhenAsked()
        ' Longyearbyen at midsummer: the sun does not set.
        Dim Polar As New PlaceProperties With {.nLatitude = 78.2, .nLongitude = -15.6, .nTimeZone = 1}
        Dim JD As Double = CivilDateToJD(CivilDate(2014, 6, 21, 12), 0)
        Return_Midnight_If_No_Setting = False
        Assert.True(Set_Rise_JD(JD, Polar, "Sun", -0.833, "Setting") > 10 ^ 9)
        Return_Midnight_If_No_Setting = True
        Assert.Equal(Transit_JD(JD, Polar, "Sun", False) + 0.5, Set_Rise_JD(JD, Polar, "Sun", -0.833, "Setting"), 6)
        Return_Midnight_If_No_Setting = False
    End Sub

    <Fact>
    Public Sub J36_ClockRadiosMoveTheShownTimes()
        Dim f = Opened()
        Main.ConCivilDate = CivilDate(2014, 7, 16, 12)
        Main.conPeriod = 0
        Main.ucDailyCal1.ConViewOption = "Zmanim"
        Dim Sunrise = Function() DirectCast(Main.ucDailyCal1.ucTables1.dgTable.DataSource, DataTable).Select("זמן = 'זריחה'")(0)(1)
        UserSet(f.rbnWinterAlways, True)
        Assert.Equal("4:45", Sunrise())
        UserSet(f.rbnSummerAuto, True)
        Assert.Equal("5:45", Sunrise())
        ' The weekly table follows the clock too, without a change of date.
        Main.conPeriod = 1
        Main.ucWeeklyCal1.ConViewOption = "Zmanim"
        Dim Before As String = DirectCast(Main.ucWeeklyCal1.ucTables1.dgTable.DataSource, DataTable).Rows(0)(6)
        UserSet(f.rbnWinterAlways, True)
        Assert.NotEqual(Before, DirectCast(Main.ucWeeklyCal1.ucTables1.dgTable.DataSource, DataTable).Rows(0)(6))
        UserSet(f.rbnSummerAuto, True)
    End Sub

    <Fact>
    Public Sub J37_AWrongCodeStaysFreeAndTheFormCarriesTheUser()
        Dim f = Opened()
        f.All_Buttons_Click("ucrbnLicense")
        f.txtUserName.Text = "Moshe Tester"
        f.txtEmail.Text = "moshe@example.org"
        f.txtManagerCode.Text = "ABCDEFGHIJKLMNOPQRST"
        f.btnActivate.PerformClick()
        Assert.Equal(CByte(0), Main.conLicense_Stage)
        Assert.True(f.rbnFree.Checked)
        Assert.StartsWith(f.lblUserName.Text & vbTab & "Moshe Tester" & vbNewLine & f.lblEmail.Text & vbTab & "moshe@example.org" & vbNewLine, f.CopyForm)
        ' The e-mail check that btnSendMail and btnCopyForm make first.
        Assert.False(StringsFunctions.IsValidEmail("not-an-email"))
        Assert.True(StringsFunctions.IsValidEmail("moshe@example.org"))
    End Sub

    <Fact>
    Public Sub J38_BackToFreeLocksWhatPremiumOpened()
        Dim f = Opened()
        Main.conLicense_Stage = 1
        f.tpLicenseUpdates_Selected(1)
        Assert.False(f.btnActivate.Enabled)
        Assert.True(f.pnlExport.Enabled)
        ' What Label8's double-click does on "Yes" (its message box is not run here).
        Main.conLicense_Stage = 0
        f.tpLicenseUpdates_Selected(0)
        Assert.True(f.btnActivate.Enabled)
        Assert.False(f.pnlExport.Enabled)
        Assert.True(f.rbnFree.Checked)
    End Sub
End Class
