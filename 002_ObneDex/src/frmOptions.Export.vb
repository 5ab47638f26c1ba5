' Export options and settings handlers for the options form, mostly pushing choices into
' My.Settings or into frmMain and then asking frmMain to redraw. Export picks the table of
' whichever calendar period frmMain.conPeriod names, which the view-options tab sets, and writes
' it as Unicode text or through an Excel export routine. The format radio buttons rewrite the
' extension in lblFileName, and that label seeds the save dialog. Several handlers act only when
' their control has focus, so values set in code while the form loads are not pushed back to
' frmMain.
Imports Zmanim_Info_2013.ModHebDate
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.ModFiles
Imports Zmanim_Info_2013.modDllPublics
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the current calendar table, or hands the whole job to AdvanceExport when the licence
    ''' stage is 2 or the zalvaria setting is on.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim blResult As Boolean = True
        ' Or evaluates both sides; either one alone is enough to take the advanced path.
        If frmMain.conLicense_Stage = 2 Or My.Settings.zalvaria = True Then

            AdvanceExport()
        Else


            Dim sfN As SaveFileDialog = SaveFileDialog1
            sfN.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            Dim exportExt As String = ""
            If rbnTxtFile.Checked = True Then
                sfN.Filter = "Text Files (*.txt)|*.txt"
                exportExt = "txt"
            ElseIf rbnExcelFile2003.Checked = True Then
                sfN.Filter = "Excel Files (*.xls)|*.xls"
                exportExt = "xls"
            Else

                sfN.Filter = "Excel Files (*.xlsx)|*.xlsx"
                exportExt = "xlsx"
            End If
            sfN.FileName = lblFileName.Text
            Dim strResult As DialogResult = sfN.ShowDialog
            If strResult = DialogResult.OK Then
                lblFileName.Text = sfN.FileName

                ' dt ends up as the same DataTable the grid shows, not a copy. If conPeriod is
                ' outside 0 to 3, the empty table created here is what gets exported.
                Dim dt As New DataTable
                Select Case frmMain.conPeriod

                    Case 0
                        dt = CType(frmMain.ucDailyCal1.ucTables1.dgTable.DataSource, DataTable)
                    Case 1
                        dt = CType(frmMain.ucWeeklyCal1.ucTables1.dgTable.DataSource, DataTable)
                    Case 2
                        dt = CType(frmMain.ucMonthlyCal1.ucTables1.dgTable.DataSource, DataTable)
                    Case 3
                        dt = CType(frmMain.ucYearlyCal1.ucTables1.dgTable.DataSource, DataTable)

                End Select
                Try

                    Dim strTxt As String


                    ' The branch follows the extension of the name actually saved in the dialog,
                    ' lower-cased, not the selected radio button, so a typed ".txt" name writes
                    ' text even with an Excel option checked.
                    Select Case Ext(sfN.FileName).ToLower


                        Case "txt"
                            strTxt = ConvertDataTableToSimpleString(dt)


                            ' Every "^^" sequence is removed from the converted text before it is
                            ' saved.
                            strTxt = strTxt.Replace("^^", "")
                            SaveUnicodeTextFile(lblFileName.Text, strTxt)
                        Case ("xls"), ("xlsx")
                            Dim tn As String = dt.TableName
                            ' Because dt is the grid's own table, these renames also change the
                            ' column headers the grid shows.
                            For i As Short = 0 To dt.Columns.Count - 1
                                dt.Columns(i).ColumnName = dt.Columns(i).ColumnName.Replace(vbNewLine, " ")

                            Next

                            ' Quotes are removed and the name is cut to its first 30 characters,
                            ' so a 40-character table name reaches the Excel routine as 30.
                            tn = tn.Replace("""", "")
                            tn = tn.Replace("'", "")
                            If tn.Length > 30 Then
                                tn = tn.Substring(0, 30)

                            End If
                            dt.TableName = tn

                            ExportDatatableToExcelNew(sfN.FileName, dt)
                        Case Else
                            MsgBox("סוג הקובץ אינו נתמך")
                            Exit Sub

                    End Select


                    MsgBox("הקובץ יוצא בהצלחה")
                Catch ex As Exception
                    ' A missing interop library is recognised only by the exception message text.
                    ' Answering Yes opens the download page, asks the user to place the file in
                    ' the program folder, and End then shuts the application down.
                    If ex.Message.Contains("Office.Interop.Excel") Then

                        If MsgBox("חסר קובץ מערכת כדי לבצע פעולה זו, האם להורידו עכשיו", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Process.Start("http://www.calendar-vendor.example/downloads/Microsoft.Office.Interop.Excel.dll")
                            MsgBox("וודא שהקובץ נמצא בספריה של התוכנה והפעל התוכנה מחדש")
                            End
                        End If
                    Else
                        MsgBox("btnExport_Click" & vbNewLine & ex.Message)
                    End If

                End Try

            Else
                ' Cancelling the dialog leaves lblFileName and the table untouched.
                Exit Sub

            End If
        End If
    End Sub

    Private Sub dtpStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStart.ValueChanged
        Dim dS As Date = dtpStart.Value

        ' Moves the picked value to noon of the same day before converting to a Hebrew date: 08:30
        ' gives TotalHours 8.5, so 3.5 hours are added; 18:00 gets −6.
        Dim ToAdd As Double = 12 - dtpStart.Value.TimeOfDay.TotalHours
        dS = dS.AddHours(ToAdd)
        lblHebStart.Text = DateToHebDateStr(dS, 1)
    End Sub

    ''' <summary>
    ''' Rejects an end date that is not after the start date. Outside licence stage 2, it also
    ''' rejects spans longer than 10950 days, measured as the difference of the two Julian days in
    ''' the current location's time zone.
    ''' </summary>
    Function CheckStartEndDate(ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Boolean


        Dim ntimezone As Single = frmMain.conLocation.nTimeZone
        If EndDate <= StartDate Then
            MsgBox("תאריך הסיום חייב להיות גדול מתאריך ההתחלה")
            Return False

        Else
            ' CInt rounds the fractional Julian-day difference; a span of 10951 days fails the
            ' check below, while 10950 passes.
            Dim diff As Integer = CInt(DateToJD(EndDate, ntimezone) - DateToJD(StartDate, ntimezone))
            '10950 =30 years

            If frmMain.conLicense_Stage <> 2 Then


                If diff > 10950 Then
                    MsgBox("אין לייצא יותר מ-30 שנה ")
                    Return False


                End If


            End If

            Return True
        End If

    End Function

    Private Sub dtpEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEnd.ValueChanged
        Dim dE As Date = dtpEnd.Value

        ' Same noon adjustment as the start picker, so both labels convert the date at midday.
        Dim ToAdd As Double = 12 - dtpEnd.Value.TimeOfDay.TotalHours
        dE = dE.AddHours(ToAdd)
        lblHebEnd.Text = DateToHebDateStr(dE, 1)

    End Sub

    Private Sub btnOpenProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenProcess.Click
        Try
            ' Opens the last exported or chosen file with its associated program; any failure is
            ' only shown as a message.
            Process.Start(lblFileName.Text)
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub tcViewOptions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcViewOptions.SelectedIndexChanged
        ' The tab index becomes the period that the export reads: 0 daily, 1 weekly, 2 monthly, 3
        ' yearly.
        frmMain.conPeriod = CByte(tcViewOptions.SelectedIndex)

    End Sub

    Private Sub rbnTxtFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnTxtFile.CheckedChanged
        If sender.checked Then

            ' The whole path is lower-cased first so the Replace calls match. ".xlsx" must be
            ' replaced before ".xls", otherwise "a.xlsx" would become "a.txtx".
            lblFileName.Text = lblFileName.Text.ToLower
            lblFileName.Text = lblFileName.Text.Replace(".xlsx", ".txt")
            lblFileName.Text = lblFileName.Text.Replace(".xls", ".txt")
        End If
    End Sub

    Private Sub rbnExcelFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnExcelFile2003.CheckedChanged
        If sender.checked Then

            lblFileName.Text = lblFileName.Text.ToLower
            ' ".xlsx" is handled first for the same reason; the reverse order would turn "a.xlsx"
            ' into "a.xlsx" unchanged after the ".xls" step.
            lblFileName.Text = lblFileName.Text.Replace(".xlsx", ".xls")
            lblFileName.Text = lblFileName.Text.Replace(".txt", ".xls")

        End If
    End Sub

    Private Sub lblCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCopyright.Click

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.calendar-vendor.example/")
    End Sub

    Private Sub chkShowIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowIcon.CheckedChanged
        ' Toggles whether the main form has a taskbar button.
        frmMain.ShowInTaskbar() = chkShowIcon.Checked
    End Sub

    Private Sub lblObnoLia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblObnoLia.Click

    End Sub

    ''' <summary>
    ''' הזנת סיסמה וידוא שהמשתמש הינו ברשימה
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblt2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblObnoLia.DoubleClick
        ' A matching password turns on zalvaria, which shows the advanced export panel and routes
        ' btnExport to AdvanceExport. Any other input turns it off. The value is saved, so it
        ' persists across runs.
        Dim qinput As String = InputBox("Password")

        If qinput = "<PASSWORD_1>" Then
            MsgBox("זוהית כר' ראובן כהן")
            My.Settings.zalvaria = True
        ElseIf qinput = "<PASSWORD_2>" Then
            MsgBox("זוהית כר' שמעון לוי")
            My.Settings.zalvaria = True
        ElseIf qinput = "<PASSWORD_3>" Then
            MsgBox("זוהית כיהודה ישראלי")
            My.Settings.zalvaria = True

        Else
            MsgBox("הזיהוי בוטל")
            My.Settings.zalvaria = False

        End If
        pnlExport.Enabled = True
        pnlAdvanceExport.Visible() = My.Settings.zalvaria
        My.Settings.Save()
    End Sub

    Private Sub chkShowPrivateEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPrivateEvents.CheckedChanged
        ' Only a user click propagates; setting the box in code does not change frmMain.
        If chkShowPrivateEvents.Focused Then
            frmMain.ConShowPrivateEvents = chkShowPrivateEvents.Checked
        End If
    End Sub

    Private Sub lblLastMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLastMessage.Click

    End Sub

    Private Sub rb_vo_Moladot_Classic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Moladot_Classic.CheckedChanged
        ' The Checked and Focused test makes only the newly chosen, user-clicked button store its
        ' view option; the button being unchecked and any change made in code are ignored.
        If sender.Checked And sender.Focused Then

            My.Settings.ucYearlyCal1_ViewOption = "Moladot Classic"

            frmMain.ucYearlyCal1.ConViewOption() = My.Settings.ucYearlyCal1_ViewOption
        End If

    End Sub
    Private Sub rb_vo_Tkufat_Shemuel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Tkufat_Shemuel.CheckedChanged
        If sender.Checked And sender.Focused Then

            My.Settings.ucYearlyCal1_ViewOption = "Tkufat Shemuel"

            frmMain.ucYearlyCal1.ConViewOption() = My.Settings.ucYearlyCal1_ViewOption
        End If

    End Sub

    Private Sub rb_vo_Tkufat_RavAda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Tkufat_RavAda.CheckedChanged

        If sender.Checked And sender.Focused Then

            My.Settings.ucYearlyCal1_ViewOption = "Tkufat Rav Ada"
            frmMain.ucYearlyCal1.ConViewOption() = My.Settings.ucYearlyCal1_ViewOption
        End If


    End Sub
    Private Sub rb_vo_Tkufat_Real_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Tkufat_Real.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Tkufat Real"
            frmMain.ucYearlyCal1.ConViewOption() = My.Settings.ucYearlyCal1_ViewOption
        End If

    End Sub
    Private Sub rb_vo_Hamodia_French_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_vo_Hamodia_French.CheckedChanged
        If sender.Checked And sender.Focused Then

            My.Settings.ucYearlyCal1_ViewOption = "Hamodia French Yearly"

            frmMain.ucYearlyCal1.ConViewOption() = My.Settings.ucYearlyCal1_ViewOption
        End If

    End Sub

    ''' <summary>
    ''' One handler serves six buttons and picks a zmanim table file by the clicked button's name.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal btn As Button, ByVal e As System.EventArgs) Handles btnOpenOtherMetod.Click, _
         btnOpenLevana.Click, btnOpenTokachinski.Click, btnOpenAshkenzi.Click, _
         btnOpenSefardi.Click, btnOpenEurope.Click
        frmMain.ZmanimTableAlramAboutChange()
        Dim oKey As String
        With My.Settings
            Select Case btn.Name
                Case btnOpenAshkenzi.Name
                    .ZmanimFileName = "Ashkenazi.UniZman"
                Case btnOpenEurope.Name
                    .ZmanimFileName = "Europe.Unizman"
                Case btnOpenLevana.Name
                    .ZmanimFileName = "Levana.Unizman"
                Case btnOpenSefardi.Name
                    .ZmanimFileName = "Sefaradi.Unizman"
                Case btnOpenTokachinski.Name
                    .ZmanimFileName = "Tokatzinski.Unizman"
                Case btnOpenOtherMetod.Name
                    ' The other-method button lets the user choose a .UniZman file from the
                    ' ZmanimTables folder; if nothing comes back, the current file name stays.
                    oKey = SelectZmanimFilenameShort(.ZmanimFileName, "UniZman", MainPath & "ZmanimTables\")
                    If oKey <> "" Then
                        .ZmanimFileName = oKey
                    End If

            End Select
            lblZmanimFileName.Text = .ZmanimFileName()
            frmMain.SetLblStateText()
            ' The table has to be loaded into conDtZmanim before the two refresh calls, which
            ' redraw from it.
            frmMain.conDtZmanim = GetDtZmanim(.ZmanimFileName)
            frmMain.RefreshZmanim()
            frmMain.aaRefresh()
        End With

    End Sub

    Private Sub Label8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        frmOrder.ShowDialog()
        ' After the order dialog closes, the licence page is rebuilt from the current stage, which
        ' the dialog may have changed.
        tpLicenseUpdates_Selected(frmMain.conLicense_Stage)
    End Sub

    Private Sub btnEditRefTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRefTable.Click
        frmEditDailyRefraction.ShowDialog()

    End Sub

    Private Sub chkSpecialAltitudeForAnyDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecialAltitudeForAnyDay.CheckedChanged
        If chkSpecialAltitudeForAnyDay.Focused Then

        End If


    End Sub

    Private Sub chkSpecialAltitudeForAnyDay_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSpecialAltitudeForAnyDay.MouseUp
        ' Refreshes on mouse release instead of in CheckedChanged, so only a mouse click triggers
        ' the redraw.
        frmMain.aaRefresh()

    End Sub

    Private Sub chk_Return_Midnight_If_No_Setting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Return_Midnight_If_No_Setting.CheckedChanged
        If chk_Return_Midnight_If_No_Setting.Focused Then
            ' Updates the shared flag first, so the following refresh already uses the new
            ' setting.
            Return_Midnight_If_No_Setting = chk_Return_Midnight_If_No_Setting.Checked
            frmMain.aaRefresh()


        End If

    End Sub
End Class
