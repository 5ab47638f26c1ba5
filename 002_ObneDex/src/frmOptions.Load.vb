' Runs the options dialog. At load it copies saved settings and the main form's current state into
' radio buttons, check boxes and combo boxes. As the user makes changes, it writes them back to
' My.Settings or to fields on frmMain. Two guards keep change handlers from reacting to values set
' in code: the AfterNew flag, which becomes True at the end of the constructor, and a check that
' the sender control has focus. Licence-dependent controls are set through
' tpLicenseUpdates_Selected, which Load, activation and the double-click reset all call. A
' ucSelect_Zmanim created with the form is docked into a panel at load, and it closes the form
' when it raises OK_Press.
Imports System.IO
Imports System.Text
Imports System.Net.Mail
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.StringsFunctions
Imports DirectShowLib


Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "העבר עיצוב כפתורי אופציה"
    ''' <summary>
    ''' Only direct children of pnlRbnOptions are visited. Controls are matched by Name, so the one
    ''' ucBtn whose Name equals the selected one gets the active look and every other ucBtn is
    ''' reset. The test uses GetType Is, an exact type match, so a subclass of ucBtn would be
    ''' skipped.
    ''' </summary>
    Private Sub SetUcBtnState(ByVal SelUcBtn As ucBtn)
        For Each ct As Control In pnlRbnOptions.Controls
            If ct.GetType Is GetType(ucBtn) Then
                Dim RbnBtn As ucBtn = CType(ct, ucBtn)

                If RbnBtn.Name = SelUcBtn.Name Then
                    RbnBtn.SetActiveState()
                Else
                    RbnBtn.SetNormalState()
                End If
            End If
        Next

    End Sub
#End Region


#Region "אפשרויות נוספות"

    ''' <summary>
    ''' Created together with the form. Its OK_Press event is subscribed in New, and it is docked
    ''' into pnlSelectZmanim in Load.
    ''' </summary>
    Dim ucSelect_Zmanim1 As New ucSelect_Zmanim
    ''' <summary>
    ''' Stays False while InitializeComponent runs, so the language and direction handlers ignore
    ''' changes the designer makes. After New finishes they react, including to the assignments Load
    ''' makes.
    ''' </summary>
    Public AfterNew As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        CreateSelViewButtons()
        ' The region list is filled here so that it already exists when Load sets
        ' CmbSortRegion.Text.
        SetCmbs()

        AddHandler ucSelect_Zmanim1.OK_Press, New ucSelect_Zmanim.OK_PressEventHandler(AddressOf OK_Press_Sub)

        ' From this point, checking a language or direction radio in code writes through to
        ' frmMain.
        AfterNew = True
    End Sub

    Private Sub OK_Press_Sub()
        Me.Close()
    End Sub

    Private Sub rbnEnglish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnEnglish.CheckedChanged
        If AfterNew = False Then Exit Sub
        If rbnEnglish.Checked = True Then

            ' The byte is stored on frmMain so the choice outlives this dialog. SetLanguage then
            ' relabels this form with it.
            frmMain.ConInterfaceLanguage = CByte(0) '"English"
            SetLanguage(frmMain.ConInterfaceLanguage)
        End If
    End Sub

    Private Sub rbnHebrew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnHebrew.CheckedChanged
        If AfterNew = False Then Exit Sub
        If rbnHebrew.Checked = True Then

            frmMain.ConInterfaceLanguage = CByte(1) '"Hebrew"
            SetLanguage(frmMain.ConInterfaceLanguage)

        End If
    End Sub
    ''' <summary>
    ''' Puts the place's region into CmbSortRegion. The place name comes from HebName when the
    ''' global InterfaceLanguage is 1 and from EngName for any other value.
    ''' </summary>
    Public Sub SignSelectPlace(ByVal TP As CSS.PlaceProperties)
        CmbSortRegion.Text = TP.sRegion
        If InterfaceLanguage = 1 Then
            cmbLocations.Text = TP.HebName

        Else
            cmbLocations.Text = TP.EngName

        End If

    End Sub

    ''' <summary>
    ''' Items are cleared first, so calling this again does not duplicate the seven fixed region
    ''' entries.
    ''' </summary>
    Private Sub SetCmbs()
        With CmbSortRegion
            .ForeColor = sel_Fore_Color

            With .Items
                .Clear()
                .Add("Israel")
                .Add("US")
                .Add("Canada")
                .Add("Europe")
                .Add("Australasia")
                .Add("Cairo")
                .Add("Else")
            End With
        End With
    End Sub

    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

#End Region

    ''' <summary>
    ''' Load restores state in this order: the saved option button, language, clock, Hebrew date
    ''' labels, period tab, view options, check boxes, direction, location, application title and
    ''' licence stage. The zalvaria override comes last so that it wins over the licence settings.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        lblVersion.Text = "גירסא " & VersionNum.ToString

        All_Buttons_Click(My.Settings.ucRbnName)
        SetLanguage(frmMain.ConInterfaceLanguage)


        ' Clock value 2 means automatic, 1 always summer and 0 always winter. Any other value
        ' leaves the designer's choice. These assignments are not saved back, because
        ' rbnSummer_CheckedChanged only acts on a focused sender.
        Select Case My.Settings.Clock
            Case 2
                rbnSummerAuto.Checked = True
            Case 1
                rbnSummerAlways.Checked = True
            Case 0
                rbnWinterAlways.Checked = True
        End Select

        ' The labels show Hebrew renderings of the pickers' values as they are at load time.
        lblHebStart.Text = DateToHebDateStr(dtpStart.Value, 1)
        lblHebEnd.Text = DateToHebDateStr(dtpEnd.Value, 1)

        ' conPeriod values 0 to 3 select the daily, weekly, monthly or yearly tab. Any other value
        ' keeps the designer's tab.
        Select Case frmMain.conPeriod
            Case 0 '"Daily"
                tcViewOptions.SelectedTab = tpViewOptions_Daily
            Case 1 '"Weekly"
                tcViewOptions.SelectedTab = tpViewOptions_Weekly
            Case 2 '"Monthly"
                tcViewOptions.SelectedTab = tpViewOptions_Monthly
            Case 3 '"Yearly"
                tcViewOptions.SelectedTab = tpViewOptions_Yearly

        End Select

        ' Each saved string is compared exactly. An unknown or empty value leaves that group's
        ' radios as designed. Setting Checked here does not save anything, because the view
        ' handler shown below also requires focus.
        With My.Settings
            Dim conDailyView = .ucDailyCal1_ViewOption
            If conDailyView = "Zmanim" Then
                rb_vo_Daily_Zmanim.Checked = True
            ElseIf conDailyView = "AstronomyData" Then
                rb_vo_Daily_Astro.Checked = True
            ElseIf conDailyView = "Daily Hamodia" Then
                rb_vo_Daily_Hamodia.Checked = True
            ElseIf conDailyView = "Hamodia French Daily" Then
                rb_vo_Daily_Hamodia_French.Checked = True
            End If

            Dim conWeeklyView = .ucWeeklyCal1_ViewOption
            If conWeeklyView = "Zmanim" Then
                rb_vo_Weekly_Zmanim.Checked = True
            ElseIf conWeeklyView = "Calendar" Then
                rb_vo_Weekly_Calendar.Checked = True
            ElseIf conWeeklyView = "Hamodia French Weekly" Then
                rb_vo_Hamodia_Weekly_Calendar.Checked = True
            End If

            Dim conMonthlyView = .ucMonthlyCal1_ViewOption
            If conMonthlyView = "Zmanim" Then
                rb_vo_Monthly_Zmanim.Checked = True
            ElseIf conMonthlyView = "Calendar" Then
                rb_vo_Monthly_Calendar.Checked = True
            End If

            Dim conYearlyView = .ucYearlyCal1_ViewOption
            If conYearlyView = "Zmanim" Then
                rb_vo_Yearly_Zmanim.Checked = True
            ElseIf conYearlyView = "Calendar" Then
                rb_vo_Yearly_Calendar.Checked = True
            ElseIf conYearlyView = "Moladot" Then
                rb_vo_Yearly_Moladot.Checked = True
            ElseIf conYearlyView = "Shabatot_4_Cities" Then
                rb_vo_Yearly_Shabat_4_Cities.Checked = True
            ElseIf conYearlyView = "Shabatot_A_Chagim" Then
                rb_vo_Yearly_Shabatot_a_Chagim_Zmanim.Checked = True
            ElseIf conYearlyView = "YearData" Then
                rb_vo_Year_Properties.Checked = True
            ElseIf conYearlyView = "NewViews" Then
                rb_vo_NewViews.Checked = True
            ElseIf conYearlyView = "BetterViewData" Then
                rb_vo_BetterViewData.Checked = True
            ElseIf conYearlyView = "Hamodia French Yearly" Then
                rb_vo_Hamodia_French.Checked = True
            End If

        End With

        ' The check box handlers save only when the box has focus, so these assignments do not
        ' write the same values back.
        chkDisplayYomTov.Checked = My.Settings.DisplayYomTov
        chkMainTitle.Checked = My.Settings.CopyMainTitle
        chkCopyColumnsNames.Checked = My.Settings.CopyColumnsNames

        ChkShowZmanimInCalendars.Checked = My.Settings.ShowZmanimInCalendars

        chkShowAstronomyData.Checked = My.Settings.ShowAstronomyData

        ' AfterNew is already True at this point. If the radio's Checked value actually changes,
        ' its handler runs and writes the same direction string back to frmMain.conRightToLeft.
        Select Case frmMain.conRightToLeft
            Case "RightToLeft"
                rbnRTL.Checked = True
            Case "LeftToRight"
                rbnLTR.Checked = True

        End Select

        ' This uses the global InterfaceLanguage, not frmMain.ConInterfaceLanguage. For example,
        ' if InterfaceLanguage is 1 and rbnHebrew was unchecked, checking it fires
        ' rbnHebrew_CheckedChanged. That sets frmMain.ConInterfaceLanguage to 1 and calls
        ' SetLanguage a second time.
        Select Case InterfaceLanguage
            Case 1
                rbnHebrew.Checked = True
            Case 0
                rbnEnglish.Checked = True
        End Select

        With CmbSortRegion
            .Text = frmMain.conLocation.sRegion

        End With

        ' Locations are sorted by the combo's display column and filtered to the current region.
        ' Single quotes are doubled to fit RowFilter's literal syntax, so a region O'Hare becomes
        ' 'O''Hare'.
        dvLocations.Sort = cmbLocations.DisplayMember
        dvLocations.RowFilter = "Region = '" & Replace(frmMain.conLocation.sRegion, "'", "''") & "'"


        ' Shows the current place, choosing the Hebrew or English name through SignSelectPlace's
        ' language rule.
        SignSelectPlace(frmMain.conLocation)

        ' When the assembly title is empty, the assembly name without its extension is used
        ' instead.
        If My.Application.Info.Title <> "" Then
            lblApplicationTitle.Text = My.Application.Info.Title
        Else
            lblApplicationTitle.Text = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Stage 0 is free, 1 is premium and 2 is master. rbnAdvance is visible only at stage 2.
        ' These Checked assignments do not change conLicense_Stage, because
        ' rbnLicence_CheckedChanged needs focus. A stage above 2 leaves the radios as designed.
        Select Case frmMain.conLicense_Stage
            Case 0 'חינמי
                rbnFree.Checked = True
                rbnAdvance.Visible = False

                lbl_לא_ניתן_לשינוי_במצב_חינמי.Visible = False

            Case 1 ' הרחבה
                rbnPremium.Checked = True
                rbnAdvance.Visible = False

                lbl_לא_ניתן_לשינוי_במצב_חינמי.Visible = False
            Case 2 'מאסטר

                rbnAdvance.Checked = True
                rbnAdvance.Visible = True

                lbl_לא_ניתן_לשינוי_במצב_חינמי.Visible = False
        End Select
        txtUserName.Text = Licenese_User_Name
        txtEmail.Text = Licenese_Email
        txtManagerCode.Text = Licenese_ManagerCode

        txtSerialCode.Text = frmMain.Serial_Code


        ' Dock is set before the control is added so that it fills pnlSelectZmanim.
        ucSelect_Zmanim1.Dock = DockStyle.Fill
        pnlSelectZmanim.Controls.Add(ucSelect_Zmanim1)

        lblZmanimFileName.Text = My.Settings.ZmanimFileName

        ' Runs after the licence radios above are set. The zalvaria block that follows also
        ' enables chkSpecialAltitudeForAnyDay and btnEditRefTable, which tpLicenseUpdates_Selected
        ' never touches.
        tpLicenseUpdates_Selected(frmMain.conLicense_Stage)

        ' zalvaria turns on the advanced export controls whatever the licence stage.
        If My.Settings.zalvaria Then
            pnlAdvanceExport.Visible = True
            pnlExport.Enabled = True
            chkSpecialAltitudeForAnyDay.Enabled = True
            btnEditRefTable.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' The modal editor closes first, and then the main form recalculates so the edits show at
    ''' once.
    ''' </summary>
    Private Sub btnEditZmanimFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditZmanimFile.Click
        FrmEditZmanimTable.ShowDialog()
        frmMain.RefreshZmanim()
    End Sub

    ''' <summary>
    ''' The sender is typed as RadioButton. Val turns its Tag into the stage number; a non-numeric
    ''' Tag gives 0. The focus test means only a user's click changes the stage. Only the stage
    ''' field changes here; the controls are not re-applied.
    ''' </summary>
    Private Sub rbnLicence_CheckedChanged(ByVal sender As System.Windows.Forms.RadioButton, ByVal e As System.EventArgs) Handles rbnFree.CheckedChanged, rbnPremium.CheckedChanged, rbnAdvance.CheckedChanged
        If sender.Focused = True And sender.Checked = True Then
            Dim rbnNum = Val(sender.Tag)
            frmMain.conLicense_Stage = CByte(rbnNum)

        End If
    End Sub

    ''' <summary>
    ''' Works like the licence handler. The radio's Tag becomes conClock, which uses the same 0, 1
    ''' and 2 meanings that Load reads.
    ''' </summary>
    Private Sub rbnSummer_CheckedChanged(ByVal sender As System.Windows.Forms.RadioButton, ByVal e As System.EventArgs) Handles rbnSummerAlways.CheckedChanged, rbnSummerAuto.CheckedChanged, rbnWinterAlways.CheckedChanged
        If sender.Focused = True And sender.Checked = True Then
            Dim rbnNum = Val(sender.Tag)
            frmMain.conClock = CByte(rbnNum)

        End If
    End Sub


    ''' <summary>
    ''' The default instance of FrmLocationsList is used. SenderFrmName is set before ShowDialog, so
    ''' the value is in place for the whole modal session.
    ''' </summary>
    Private Sub btnGlob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGlob.Click
        FrmLocationsList.SenderFrmName = Me.Name
        FrmLocationsList.ShowDialog()

    End Sub


    ''' <summary>
    ''' The Static counter lives as long as this form instance. Only wrong codes at stage 0 increase
    ''' it. After the sixteenth failure r is 16, so every later click only shows the limit message.
    ''' On any allowed click, the user data is saved to the registry before the stage-specific step
    ''' runs.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Static r As Byte = 0

        If r > 15 Then
            MsgBox("עברת את מספר הניסיונות האפשרי, פנה למחבר")

        Else
            Licenese_User_Name = txtUserName.Text
            Licenese_Email = txtEmail.Text
            Licenese_ManagerCode = txtManagerCode.Text
            SaveClientDataOnRegistry_A_Settings(frmMain.conMode)

            Dim ClientCode As String

            Select Case frmMain.conLicense_Stage
                Case 2
                    ' At stage 2, the serial typed into the input box is turned into a client
                    ' code, which is copied to the clipboard. If the box is cancelled, InputBox
                    ' returns an empty string.
                    ClientCode = Create_Client_Code_20_Letters(InputBox("Serial Code"))
                    Clipboard.SetText(ClientCode)
                    MsgBox("קוד המנהל נשמר בלוח המחשב", MsgBoxStyle.OkCancel)

                Case 1
                Case 0
                    ' At stage 0, the trimmed manager code must equal the code derived from the
                    ' serial shown. If it matches, the stage becomes 1 and the licence controls
                    ' are applied again.
                    If txtManagerCode.Text.Trim = Create_Client_Code_20_Letters(txtSerialCode.Text) Then

                        frmMain.conLicense_Stage = 1
                        tpLicenseUpdates_Selected(frmMain.conLicense_Stage)
                        MsgBox("עברת בהצלחה לגירסת הפרמיום", MsgBoxStyle.OkCancel)

                    Else
                        r += 1

                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Applies the controls for a licence stage; the zalvaria check runs after the Select so it
    ''' overrides the per-stage export settings.
    ''' </summary>
    Public Sub tpLicenseUpdates_Selected(ByVal License_Stage As Byte)
        ' Each case sets only some properties, and the rest keep whatever an earlier call left.
        ' For example, txtManagerCode.ReadOnly and the disabled btnSendMail set at stage 1 are not
        ' changed by a later call for stage 0 or 2.
        Select Case License_Stage
            Case 2
                'חריגים
                btnActivate.Enabled = True
                btnActivate.Text = "יצר סיסמא"
                txtManagerCode.Enabled = True
                rbnAdvance.Checked = True
                pnlExport.Enabled = True
                pnlAdvanceExport.Visible = True

            Case 1
                'רק פרמיום
                btnActivate.Enabled = False
                btnSendMail.Enabled = False
                txtManagerCode.ReadOnly = True

                rbnPremium.Checked = True


                pnlExport.Enabled = True
                pnlAdvanceExport.Visible = False

            Case 0
                'גירסה חינמית

                txtManagerCode.Enabled = True
                btnActivate.Enabled = True
                btnActivate.Text = "עבור למצב פרמיום"
                rbnFree.Checked = True
                pnlExport.Enabled = False
                pnlAdvanceExport.Visible = False

        End Select

        If My.Settings.zalvaria Then
            pnlAdvanceExport.Visible = True
            pnlExport.Enabled = True

        End If

        ' The enabling of view options follows the licence controls.
        ViewOptionByLicence(License_Stage)

    End Sub

    ''' <summary>
    ''' Every listed view radio is enabled, whatever License_Stage is.
    ''' </summary>
    Private Sub ViewOptionByLicence(ByVal License_Stage As Byte)

        Dim ViewOptions = (License_Stage <> 0)

        rb_vo_Daily_Zmanim.Enabled = True
        rb_vo_Daily_Astro.Enabled = True

        rb_vo_Weekly_Zmanim.Enabled = True
        rb_vo_Weekly_Calendar.Enabled = True


        rb_vo_Monthly_Zmanim.Enabled = True
        rb_vo_Monthly_Calendar.Enabled = True
        rb_vo_BetterViewData.Enabled = True

        rb_vo_Yearly_Zmanim.Enabled = True
        rb_vo_Yearly_Calendar.Enabled = True

        rb_vo_Yearly_Moladot.Enabled = True
        rb_vo_Yearly_Shabat_4_Cities.Enabled = True
        rb_vo_Year_Properties.Enabled = True

        rb_vo_Yearly_Shabatot_a_Chagim_Zmanim.Enabled = True


        rb_vo_NewViews.Enabled = True

    End Sub


    Private Sub SetLanguage(ByVal SelInterfaceLanguage As Byte)

        ' Hebrew captions are used when the chosen language is 1 or the global InterfaceLanguage
        ' is 5; Or evaluates both sides. The window title is emptied in both branches.
        If SelInterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            Me.Text = ""
            lblAdvanceOptions.Text = "אפשרויות מתקדמות"
            BtnOK.Text = "סגור"
        Else
            Me.Text = ""
            lblAdvanceOptions.Text = "Advance Options"
            BtnOK.Text = "Close"

        End If

    End Sub

    ''' <summary>
    ''' Shows a message and returns False at the first failing check. The email is checked first
    ''' with IsValidEmail. Then the trimmed user name in txtUserName must have at least 8
    ''' characters: a 7-character name fails and an 8-character one passes.
    ''' </summary>
    Private Function CheckLegalUserName_A_Email(ByVal UserName As String, ByVal Email As String) As Boolean
        If IsValidEmail(txtEmail.Text) = False Then
            MsgBox("כתובת דוא^ל לא חוקית")
            Return False
        End If
        If txtUserName.Text.Trim.Length < 8 Then
            MsgBox("שם משתמש לפחות 9 תווים")

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sending goes through the mailto branch. Any exception from either branch is caught and shown
    ''' with its message, along with a suggestion to copy the form instead.
    ''' </summary>
    Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        If CheckLegalUserName_A_Email(txtUserName.Text, txtEmail.Text) = False Then
            Exit Sub
        End If
        Try

            Dim RunMode = True
            Select Case RunMode
                Case True
                    Dim strBody = CopyForm

                    ' Spaces are escaped before line breaks and tabs. vbNewLine is CR+LF, so each
                    ' line break becomes the single escape %0d.
                    strBody = strBody.Replace(" ", "%20")
                    strBody = strBody.Replace(vbNewLine, "%0d")
                    strBody = strBody.Replace(vbTab, "%09")

                    SendMailByDefaultProgram("main@vendor.example", "טופס הרשמה של " + txtUserName.Text, strBody)


                Case False
                    Dim smtp As New SmtpClient
                    smtp.Host = "mail.netvision.net.il"
                    smtp.EnableSsl = True
                    smtp.Send(txtEmail.Text, "main@vendor.example", "טופס הרשמה של " + txtUserName.Text, CopyForm)

                    MsgBox("הטופס נשלח בהצלחה")

            End Select

        Catch ex As Exception
            MsgBox("הטופס לא נשלח" + vbNewLine + ex.Message + vbNewLine + "לחץ על 'העתק טופס' ושלח באמצעות תוכנת המייל שלך!", MsgBoxStyle.MsgBoxRtlReading)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same checks as sending. The clipboard is cleared and then filled with the text from
    ''' CopyForm.
    ''' </summary>
    Private Sub btnCopyForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyForm.Click
        If CheckLegalUserName_A_Email(txtUserName.Text, txtEmail.Text) = False Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(CopyForm())

        MsgBox("הטופס הועתק בהצלחה ללוח המחשב." + vbNewLine + "אתה יכול להדביק את הטופס בכל תוכנה אחרת")
    End Sub

    ''' <summary>
    ''' Builds one tab-separated label and value line each for user name, email and serial, then a
    ''' line with today's date as dd/MMM/yyyy. The month abbreviation follows the current culture.
    ''' Every line ends with vbNewLine, the last one included.
    ''' </summary>
    Public Function CopyForm() As String
        Dim ScrStr As String = ""

        ScrStr += lblUserName.Text & vbTab & txtUserName.Text & vbNewLine
        ScrStr += lblEmail.Text & vbTab & txtEmail.Text & vbNewLine
        ScrStr += lblSerialCode.Text & vbTab & txtSerialCode.Text & vbNewLine
        ScrStr += "תאריך" & vbTab & Format(Now, "dd/MMM/yyyy") & vbNewLine


        Return ScrStr
    End Function

    ''' <summary>
    ''' Builds a mailto URI and starts it through the shell so the default mail handler opens.
    ''' Subject is appended as it is, and Body must already be escaped by the caller.
    ''' </summary>
    Private Sub SendMailByDefaultProgram(ByVal Address As String, ByVal Subject As String, ByVal Body As String)
        Dim processStr As New StringBuilder

        With processStr
            .Append("mailto:" & Address)
            .Append("?subject=" & Subject)
            .Append("&body=" & Body)
            System.Diagnostics.Process.Start(.ToString)
        End With

    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Restores the zmanim settings from the file named in My.Settings.ZmanimFileName.
        frmMain.RestoreZmanimSettings(My.Settings.ZmanimFileName)

    End Sub

    ''' <summary>
    ''' Only the radio that becomes checked writes a value. The CheckedChanged event of the partner
    ''' radio being unchecked does nothing.
    ''' </summary>
    Private Sub rbnLTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnLTR.CheckedChanged
        If AfterNew = False Then
            Exit Sub
        End If
        If rbnLTR.Checked = True Then
            frmMain.conRightToLeft = "LeftToRight"

        End If
    End Sub

    Private Sub rbnRTL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnRTL.CheckedChanged
        If AfterNew = False Then
            Exit Sub
        End If
        If rbnRTL.Checked = True Then
            frmMain.conRightToLeft = "RightToLeft"
        End If

    End Sub

    ''' <summary>
    ''' The value is copied into the dialog's default instance and read back after ShowDialog
    ''' returns, however the dialog was closed.
    ''' </summary>
    Private Sub btnDayNamePro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDayNamePro.Click
        With FrmEditDayNameProperties
            .conDayNameProperties = frmMain.conDayNameProperties
            .ShowDialog()

            frmMain.conDayNameProperties = .conDayNameProperties
        End With
    End Sub


    ''' <summary>
    ''' The sender is typed as CheckBox. The focus guard keeps Load's assignment from saving the
    ''' setting again.
    ''' </summary>
    Private Sub chkDisplayYomTov_CheckedChanged(ByVal sender As System.Windows.Forms.CheckBox, ByVal e As System.EventArgs) Handles chkDisplayYomTov.CheckedChanged
        If sender.Focused Then
            My.Settings.DisplayYomTov = chkDisplayYomTov.Checked
        End If
    End Sub

    Private Sub chkMainTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMainTitle.CheckedChanged
        If sender.Focused Then
            My.Settings.CopyMainTitle = chkMainTitle.Checked
        End If
    End Sub

    Private Sub chkCopyColumnsNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCopyColumnsNames.CheckedChanged
        If sender.Focused Then
            My.Settings.CopyColumnsNames = chkCopyColumnsNames.Checked
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.DoubleClick
        ' A double-click on Label15 enables the language panel.
        pnlLanguage.Enabled = True


    End Sub

    ''' <summary>
    ''' After saving, the main form is refreshed so that calendars show or hide the zmanim at once.
    ''' </summary>
    Private Sub ChkShowZmanimInCalendars_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowZmanimInCalendars.CheckedChanged
        If sender.Focused Then
            My.Settings.ShowZmanimInCalendars = ChkShowZmanimInCalendars.Checked
            frmMain.Refresh()

        End If
    End Sub

    Private Sub lblClientCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub lnkUpdate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdate.LinkClicked
        ' Only mode 0 opens the download page. Any other mode does nothing.
        Select Case frmMain.conMode
            Case 0
                System.Diagnostics.Process.Start("http://downloads.example/STORAGE/ObneDex_Zmanim.exe")

        End Select
    End Sub

    Private Sub chkShowAstronomyData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAstronomyData.CheckedChanged
        ' After saving, frmMain.Refresh is called so the astronomy-data setting shows on the main
        ' form at once.
        If sender.Focused Then
            My.Settings.ShowAstronomyData = chkShowAstronomyData.Checked
            frmMain.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' This handler is also wired to DoubleClick, so one double-click on Label8 both opens frmOrder
    ''' and raises the reset prompt below.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.DoubleClick
        frmOrder.ShowDialog()
    End Sub

    Private Sub Label8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.DoubleClick
        ' Only Yes acts: the stage is set to 0, the licence controls are applied again and the
        ' user-name box is cleared. The stored Licenese_ values are not changed here.
        Select Case MsgBox("עבור למצב חינמי" + vbNewLine + "כל הרישום ימחק", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                frmMain.conLicense_Stage = 0
                tpLicenseUpdates_Selected(frmMain.conLicense_Stage)
                txtUserName.Text = ""
        End Select
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Starts a mailto URI so that the system's default mail handler opens.
        System.Diagnostics.Process.Start("mailto:support@vendor.example")
    End Sub

#Region "אפשרויות הצגת לוח זמנים"
    Private Sub rb_vo_Daily_Zmanim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Daily_Zmanim.CheckedChanged

        ' The late-bound Checked and Focused calls on an Object only compile with Option Strict
        ' Off.
        If sender.Checked And sender.Focused Then

            ' The string saved here is the same one Load compares for the daily view. Copying it
            ' to the main form's daily control switches that view at once.
            My.Settings.ucDailyCal1_ViewOption = "Zmanim"
            frmMain.ucDailyCal1.ConViewOption = My.Settings.ucDailyCal1_ViewOption

        End If

    End Sub
#End Region


End Class
