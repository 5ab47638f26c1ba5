' Edits the main form's table of zmanim definitions. A list bound to frmMain.DtZmanim picks the
' current row, and every detail control is bound to the same table, so the controls show and write
' that row. Changes set the shared ZmanimTableChangedDll flag, either through the table's
' RowChanged/RowDeleted handlers or directly in the add, delete and table-name code, and
' UpdateTitle turns that flag into the title text and the Save button state. Files are opened and
' saved as .UniZman files under MainPath's ZmanimTables folder, with the current name kept in
' My.Settings.ZmanimFileName. Single rows travel through the clipboard as tab-separated name/value
' text.
Imports Zmanim_Info_2013

Public Class FrmEditZmanimTable

    ''' <summary>
    ''' Captions and combo items are set right after the designer builds the controls, so the combo
    ''' boxes already hold their items when Load binds their SelectedIndex to table columns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetLanguage()
    End Sub

    ''' <summary>
    ''' Picks every caption, tooltip and combo list from InterfaceLanguage, then overrides the
    ''' warning text for the free version. Load calls it again after binding, so it must stay safe
    ''' to run more than once, which is why each combo is cleared before it is filled.
    ''' </summary>
    Private Sub SetLanguage()
        With Me
            ' Arabish uses the Hebrew texts and the right-to-left layout; every other language
            ' gets the English texts.
            If InterfaceLanguage = enuLanguage.Hebrew Or InterfaceLanguage = enuLanguage.Arabish Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes

                lblMinutesAddition.Text = "תוספת דקות קבועות"
                lblBaseTime.Text = "זמן יסודי"
                lblDisplayOption.Text = "אופן התצוגה"
                lblEndTime.Text = "זמן אחרון"
                lblLocationName.Text = "שם המקום"
                lblRelativeHours.Text = "תוספת שעות זמניות"
                lblRelHoursForDay.Text = "מספר השעות הזמניות ביום"
                lblSpecialLoction.Text = "המיקום המיוחד לזמן זה"
                lblStartTime.Text = "זמן ראשון"
                lblTableName.Text = "שם הטבלה"
                lblTimeName.Text = "שם הזמן"
                lblWarning.Text = "שים לב! שינוי לא מוסמך של ההגדרות האלו יכול לגרום טעות חמורה בזמנים"
                lblZmanimList.Text = "רשימת הזמנים"
                lblToday.Text = "היום"
                lblTommorow.Text = "מחר"
                lblDisplay.Text = "תצוגה"
                lblDetails.Text = "פרטים"
                LblRegion.Text = "איזור זמן"
                lblSpecialDay.Text = "יום מיוחד"
                lblEarliest.Text = "המוקדם ביותר"

                tsbOK.Text = "אשר"
                tsbApply.Text = "יישם"
                tsbNew.Text = "חדש"
                tsbOpen.Text = "פתח"
                tsbSave.Text = "שמור"
                tsbSaveAs.Text = "שמור בשם"
                tsbCopy.Text = "העתק"
                tsbPaste.Text = "הדבק"
                tsbDeleteZman.Text = "מחק"
                tsbAddZman.Text = "הוסף"
                tsbView.Text = "הצג"

                tsbOK.ToolTipText = "שמור את רשימת הזמנים וסגור את הטופס"
                tsbApply.ToolTipText = "יישם את השינויים בטבלת הזמנים"
                tsbNew.ToolTipText = "פתח רשימת זמנים חדשה"
                tsbOpen.ToolTipText = "פתח רשימת זמנים קיימת"
                tsbSave.ToolTipText = "שמור את רשימת הזמנים הנוכחית"
                tsbSaveAs.ToolTipText = "שמור את רשימת הזמנים הנוכחית בשם חדש"
                tsbDeleteZman.ToolTipText = "מחק את הזמן הנבחר"
                tsbAddZman.ToolTipText = "הוסף זמן חדש"
                tsbCopy.ToolTipText = "העתק זמן"
                tsbPaste.ToolTipText = "הדבק זמן"
                tsbView.ToolTipText = "הצג טבלה"

                btnEditBaseTime.Text = "ערוך"
                btnEditStartTime.Text = "ערוך"
                btnEditEndTime.Text = "ערוך"
                btnViewOption.Text = "ערוך"
                btnDetails.Text = "ערוך"
                btnSelectLocation.Text = "בחר"

                grpTodayTommorow.Text = "תנאי התצוגה"
                grpLocation.Text = "מיקום גיאוגרפי"
                grpProperties.Text = "מאפייני הזמן"
                grpRelativeHour.Text = "מאפייני השעה הזמנית"
                grpSpecialDay.Text = "קישור ליום  מסויים בשבוע"

                ' The position of each item is the number stored in the row's Today_Is column
                ' through the SelectedIndex binding, so the order here must not change. Inserting
                ' an item would shift the meaning of saved tables.
                CmbSpDayToday.Items.Clear()
                CmbSpDayToday.Items.Add("יום חול")
                CmbSpDayToday.Items.Add("חוה״מ")
                CmbSpDayToday.Items.Add("חול\חוה״מ\לא צום")
                CmbSpDayToday.Items.Add("יום שבת")
                CmbSpDayToday.Items.Add("יום טוב")
                CmbSpDayToday.Items.Add("יום טוב\שבת")
                CmbSpDayToday.Items.Add("כל יום")
                CmbSpDayToday.Items.Add("צום דרבנן")
                CmbSpDayToday.Items.Add("צום\יום חול\חוה״מ")
                CmbSpDayToday.Items.Add("יום הדלקת נרות")
                CmbSpDayToday.Items.Add("ערב פסח")

                ' The tomorrow list has nine items against the today list's eleven, and
                ' Tommorow_Is stores its index in the same way.
                CmbSpDayTomorrow.Items.Clear()
                CmbSpDayTomorrow.Items.Add("יום חול")
                CmbSpDayTomorrow.Items.Add("חוה״מ")
                CmbSpDayTomorrow.Items.Add("יום חול\חוה״מ")
                CmbSpDayTomorrow.Items.Add("יום שבת")
                CmbSpDayTomorrow.Items.Add("יום טוב")
                CmbSpDayTomorrow.Items.Add("יום טוב\שבת")
                CmbSpDayTomorrow.Items.Add("כל יום")
                CmbSpDayTomorrow.Items.Add("צום דרבנן")
                CmbSpDayTomorrow.Items.Add("צום\יום חול\חוה״מ")

                ' Special_Day stores the index of the item. Position 0 means no binding, and 7 is
                ' the Shabbat entry.
                With cmbSpecialDay.Items
                    .Clear()
                    .Add("אין")
                    .Add("ראשון")
                    .Add("שני")
                    .Add("שלישי")
                    .Add("רביעי")
                    .Add("חמישי")
                    .Add("ערב שבת")
                    .Add("שבת")
                    .Add("ערב חג")
                    .Add("חג")
                End With

            Else

                .RightToLeft = Windows.Forms.RightToLeft.No

                lblMinutesAddition.Text = "Minutes Addition"
                lblBaseTime.Text = "Base Zman"
                lblDisplayOption.Text = "Display Option"
                lblEndTime.Text = "Last Zman"
                lblLocationName.Text = "Location Name"
                lblRelativeHours.Text = "Relative Hours Addition"
                lblRelHoursForDay.Text = "Relative Hours for Day"
                lblSpecialLoction.Text = "Special Location"
                lblStartTime.Text = "First Zman"
                lblTableName.Text = "Table Name"
                lblTimeName.Text = "Zman Name"
                lblWarning.Text = "Warning! If you don't know all the properties , don't change nothing!"
                lblZmanimList.Text = "Zamnim List"
                lblToday.Text = "Today"
                lblTommorow.Text = "Tommorow"
                lblDisplay.Text = "Display"
                lblDetails.Text = "Details"
                LblRegion.Text = "Time Region"
                lblSpecialDay.Text = "Special day binding"
                lblEarliest.Text = "Earliest"

                tsbOK.Text = "OK"
                tsbApply.Text = "Apply"
                tsbNew.Text = "New"
                tsbOpen.Text = "Open"
                tsbSave.Text = "Save"
                tsbSaveAs.Text = "Save As"
                tsbCopy.Text = "Copy"
                tsbPaste.Text = "Paste"
                tsbDeleteZman.Text = "Del."
                tsbAddZman.Text = "Add"
                tsbView.Text = "View Tab."

                tsbOK.ToolTipText = "Save Zmanim list and close form"
                tsbApply.ToolTipText = "Apply changes on main form"
                tsbNew.ToolTipText = "Open new Zmanim list"
                tsbOpen.ToolTipText = "Open existing Zmanim list"
                tsbSave.ToolTipText = "Save Current Zmanim list"
                tsbSaveAs.ToolTipText = "Save Current Zmanim list with new filename"
                tsbDeleteZman.ToolTipText = "Delete selected Zman"
                tsbAddZman.ToolTipText = "Add new Zman"
                tsbCopy.ToolTipText = "Copy Zman"
                tsbPaste.ToolTipText = "Paste Zman"
                tsbView.ToolTipText = "View table"

                btnEditBaseTime.Text = "Edit"
                btnEditStartTime.Text = "Edit"
                btnEditEndTime.Text = "Edit"
                btnViewOption.Text = "Edit"
                btnDetails.Text = "Edit"
                btnSelectLocation.Text = "Select"

                grpTodayTommorow.Text = "View Conditions"
                grpLocation.Text = "Special Location"
                grpProperties.Text = "Zman properties"
                grpRelativeHour.Text = "Relative Hour properties"
                grpSpecialDay.Text = "Special Day"

                With cmbSpecialDay.Items
                    .Clear()
                    .Add("None")
                    .Add("Sunday")
                    .Add("Monday")
                    .Add("Tuesday")
                    .Add("Wednesday")
                    .Add("Thursday")
                    .Add("Friday")
                    .Add("Shabat")
                    .Add("Erev Chag")
                    .Add("Chag")
                End With

                ' Both combos get the same items in both languages, so a stored index refers to
                ' the same entry whatever the interface language.
                CmbSpDayToday.Items.Clear()
                CmbSpDayToday.Items.Add("יום חול")
                CmbSpDayToday.Items.Add("חוה״מ")
                CmbSpDayToday.Items.Add("חול\חוה״מ\לא צום")
                CmbSpDayToday.Items.Add("יום שבת")
                CmbSpDayToday.Items.Add("יום טוב")
                CmbSpDayToday.Items.Add("יום טוב\שבת")
                CmbSpDayToday.Items.Add("כל יום")
                CmbSpDayToday.Items.Add("צום דרבנן")
                CmbSpDayToday.Items.Add("צום\יום חול\חוה״מ")
                CmbSpDayToday.Items.Add("יום הדלקת נרות")
                CmbSpDayToday.Items.Add("ערב פסח")

                CmbSpDayTomorrow.Items.Clear()
                CmbSpDayTomorrow.Items.Add("יום חול")
                CmbSpDayTomorrow.Items.Add("חוה״מ")
                CmbSpDayTomorrow.Items.Add("יום חול\חוה״מ")
                CmbSpDayTomorrow.Items.Add("יום שבת")
                CmbSpDayTomorrow.Items.Add("יום טוב")
                CmbSpDayTomorrow.Items.Add("יום טוב\שבת")
                CmbSpDayTomorrow.Items.Add("כל יום")
                CmbSpDayTomorrow.Items.Add("צום דרבנן")
                CmbSpDayTomorrow.Items.Add("צום\יום חול\חוה״מ")

            End If

            ' The file name label stays left-to-right in every language because it shows a file
            ' name.
            lblFileName.RightToLeft = Windows.Forms.RightToLeft.No

            ' A disabled toolstrip marks the free version. Its warning replaces the one set above,
            ' and only for Hebrew and English; Arabish keeps the earlier Hebrew warning.
            If .ToolStrip1.Enabled = False Then

                Select Case InterfaceLanguage
                    Case enuLanguage.Hebrew
                        lblWarning.Text = "בגירסא החינמית אין אפשרות לעריכת הזמנים. רכוש את גירסת הפרימיום!"
                    Case enuLanguage.English
                        lblWarning.Text = "On free version you disable to edit Zmanim. Please purchase Premium version!"
                End Select

            End If

        End With

    End Sub

    ''' <summary>
    ''' Closing, whether by tsbOK or by the window, hands control back through
    ''' ZmanimTableAlramAboutChange, the same call OpenZmanimFileFun makes before loading a file.
    ''' </summary>
    Private Sub FrmEditZmanimTable_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.ZmanimTableAlramAboutChange()
    End Sub

    Private Sub FrmEditZmanimTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Binding and setting captions can raise RowChanged, and OnRowChanged would then set the
        ' flag. The flag is saved here and restored at the end, so merely opening the form never
        ' marks the table as changed.
        Dim SelChanged = ZmanimTableChangedDll

        Panel1.Enabled = True
        ToolStrip1.Enabled = Panel1.Enabled
        ' Setting the text in code does not mark a change, because txtTableName_TextChanged only
        ' reacts while the box has focus.
        txtTableName.Text = frmMain.DtZmanim.TableName
        RefreshBinding()
        SetLanguage()

        ' These controls follow chkSpecialLoaction here as well as in its CheckedChanged handler,
        ' so the first row's state applies as soon as the form opens.
        btnSelectLocation.Enabled = chkSpecialLoaction.Checked
        TxtPlaceName.Enabled = chkSpecialLoaction.Checked

        UpdateTitle()
        ZmanimTableChangedDll = SelChanged
    End Sub

    Private Sub txtTableName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTableName.TextChanged
        ' Only a change typed by the user renames the table. Assignments made by Load and
        ' RefreshBinding happen without focus and are ignored.
        If txtTableName.Focused = True Then
            frmMain.DtZmanim.TableName = txtTableName.Text
            ZmanimTableChangedDll = True
            UpdateTitle()
        End If
    End Sub

    ''' <summary>
    ''' The base-time dialog works on the shared SelBaseTime. The text is parsed into it before
    ''' ShowDialog and written back after it, so cancelling the dialog rewrites the same value.
    ''' </summary>
    Private Sub btnEditBaseTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBaseTime.Click
        SelBaseTime = Convert_String_To_BaseTime(txtBaseTime.Text)
        FrmEditBaseZman.ShowDialog()
        txtBaseTime.Text = Convert_BaseTime_To_String(SelBaseTime)
        ' AcceptChanges ends the pending edit that the binding opened on the row and commits it.
        ' This raises RowChanged, so OnRowChanged marks the table changed and refreshes the title.
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub btnEditStartTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditStartTime.Click
        SelBaseTime = Convert_String_To_BaseTime(txtStartTime.Text)
        FrmEditBaseZman.ShowDialog()
        txtStartTime.Text = Convert_BaseTime_To_String(SelBaseTime)
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub btnEditEndTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditEndTime.Click
        SelBaseTime = Convert_String_To_BaseTime(txtEndTime.Text)
        FrmEditBaseZman.ShowDialog()
        txtEndTime.Text = Convert_BaseTime_To_String(SelBaseTime)
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub BtnNewZman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddZman.Click
        ' Inserts after the current row. With an empty list SelectedIndex is -1, so the new row
        ' goes in at position 0.
        ' The new row's place is taken first: Mono's list loses its selection on the insert.
        Dim NewIndex As Integer = lstZmanim.SelectedIndex + 1
        ' The default row is built from the current location through IsChool. InsertAt raises
        ' RowChanged, and the flag is also set explicitly below.
        frmMain.DtZmanim.Rows.InsertAt(GetDefaultZmanimRow(frmMain.DtZmanim, IsChool(frmMain.conLocation)), NewIndex)
        lstZmanim.SelectedIndex = NewIndex
        ZmanimTableChangedDll = True
    End Sub

    Private Sub BtnDeleteZman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDeleteZman.Click
        Dim I As Integer = lstZmanim.SelectedIndex
        frmMain.DtZmanim.Rows.RemoveAt(I)
        ' Mono's list loses its selection on the removal; the row now in that place is selected.
        lstZmanim.SelectedIndex = Math.Min(I, lstZmanim.Items.Count - 1)
        ZmanimTableChangedDll = True
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Dim RetOperation As MsgBoxResult

        ' Unsaved changes are offered for saving under the current file name before the table is
        ' replaced.
        If ZmanimTableChangedDll = True Then
            RetOperation = MsgBox("Save Zmanim Table!", MsgBoxStyle.YesNo, frmMain.DtZmanim.TableName)
            If RetOperation = MsgBoxResult.Yes Then
                ZmanimTable_Save_Or_Open(MainPath + "ZmanimTables\" + My.Settings.ZmanimFileName, OpenMode.Output, frmMain.DtZmanim, True)
            End If
        End If

        ' The new table gets a fixed default name, and the options form and the main status label
        ' are updated to show it.
        My.Settings.ZmanimFileName = "New Zmanim Table.UniZman"
        frmOptions.lblZmanimFileName.Text = My.Settings.ZmanimFileName
        frmMain.SetLblStateText()
        UpdateTitle()
        ' The new table goes into frmMain.conDtZmanim, and RefreshBinding then rebinds every
        ' control to frmMain.DtZmanim.
        frmMain.conDtZmanim = CreateNewDtZmanim(IsChool(frmMain.conLocation))
        RefreshBinding()

    End Sub

    ''' <summary>
    ''' Rebinds the list and every detail control to frmMain.DtZmanim. It runs after each open and
    ''' new table, and on Load. All controls bind to the same table, so selecting a list item moves
    ''' all of them to that row. Any exception is swallowed, which leaves the later bindings and the
    ''' handler registration undone without notice.
    ''' </summary>
    Private Sub RefreshBinding()
        Try

            ' OnPropertyChanged writes each keystroke or toggle into the current row at once, not
            ' only when the control loses focus.
            Dim dum As DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
            lstZmanim.DataSource = frmMain.DtZmanim
            lstZmanim.DisplayMember = "ZmanName"
            ' Mono's list loses its selection when Open refills the table; the first row is taken.
            If lstZmanim.Items.Count > 0 Then lstZmanim.SelectedIndex = 0

            ' Each Clear comes before Add because binding the same property of a control twice
            ' throws, and this method runs many times.
            chkDisplay.DataBindings.Clear()
            chkDisplay.DataBindings.Add(New Binding("Checked", frmMain.DtZmanim, "ZmanDisplay", True, dum))

            chkSpecialLoaction.DataBindings.Clear()
            chkSpecialLoaction.DataBindings.Add(New Binding("Checked", frmMain.DtZmanim, "SpecialLoaction", True, dum))

            chkEarliest.DataBindings.Clear()
            chkEarliest.DataBindings.Add(New Binding("Checked", frmMain.DtZmanim, "Earliest", True, dum))

            chkFrom_1_to_7.DataBindings.Clear()
            chkFrom_1_to_7.DataBindings.Add(New Binding("Checked", frmMain.DtZmanim, "From_1_to_7", True, dum))

            chkSubtractMinutesByPlaceDT.DataBindings.Clear()
            chkSubtractMinutesByPlaceDT.DataBindings.Add(New Binding("Checked", frmMain.DtZmanim, "SubtractMinutesByPlaceDT", True, dum))

            txtZmanName.DataBindings.Clear()
            txtZmanName.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "ZmanName", True, dum))
            txtText.DataBindings.Clear()

            txtText.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "Text", True, dum))
            txtDetails.DataBindings.Clear()
            txtDetails.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "Details", True, dum))

            txtBaseTime.DataBindings.Clear()
            txtBaseTime.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "BaseTime_Properties", True, dum))
            txtRelativeHoursAddition.DataBindings.Clear()
            txtRelativeHoursAddition.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "RelativeHoursAddition", True, dum))
            ' Mono's constructor drops formattingEnabled, and without it a text that does not parse
            ' yet ("-") throws instead of leaving the row as it was.
            txtRelativeHoursAddition.DataBindings(0).FormattingEnabled = True
            txtStartTime.DataBindings.Clear()
            txtStartTime.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "StartTime_Properties", True, dum))
            txtEndTime.DataBindings.Clear()
            txtEndTime.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "EndTime_Properties", True, dum))
            nudRelHoursForDay.DataBindings.Clear()
            ' The numeric box is bound through its Text, so RelHoursForDay is written as it is
            ' typed, not only through Value.
            nudRelHoursForDay.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "RelHoursForDay", True, dum))
            txtFixedMinutesAddition.DataBindings.Clear()
            txtFixedMinutesAddition.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "FixedMinutesAddition", True, dum))
            ' FormattingEnabled is switched on here for the same reason as for the relative hours
            ' box above.
            txtFixedMinutesAddition.DataBindings(0).FormattingEnabled = True

            txtViewOption.DataBindings.Clear()
            txtViewOption.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "ViewOption", True, dum))
            TxtPlaceName.DataBindings.Clear()
            ' The place name box shows and edits the row's "Hebrew" column.
            TxtPlaceName.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "Hebrew", True, dum))
            ' The place name box is editable only at licence stage 2. The special-location
            ' checkbox can later change this in its CheckedChanged handler.
            TxtPlaceName.Enabled = frmMain.conLicense_Stage = 2
            txtRegion.DataBindings.Clear()
            txtRegion.DataBindings.Add(New Binding("Text", frmMain.DtZmanim, "Region", True, dum))
            CmbSpDayToday.DataBindings.Clear()
            ' SelectedIndex is bound to an integer column. Example: a row with Today_Is = 3
            ' selects the fourth item that SetLanguage added.
            CmbSpDayToday.DataBindings.Add(New Binding("SelectedIndex", frmMain.DtZmanim, "Today_Is", True, dum))
            CmbSpDayTomorrow.DataBindings.Clear()
            CmbSpDayTomorrow.DataBindings.Add(New Binding("SelectedIndex", frmMain.DtZmanim, "Tommorow_Is", True, dum))

            cmbSpecialDay.DataBindings.Clear()
            cmbSpecialDay.DataBindings.Add(New Binding("SelectedIndex", frmMain.DtZmanim, "Special_Day", True, dum))

            ' The handlers are Shared and reach the form through its default instance. They are
            ' removed first, so each call leaves one subscription.
            RemoveHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged
            RemoveHandler frmMain.DtZmanim.RowDeleted, AddressOf OnRowDeleted
            AddHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged
            AddHandler frmMain.DtZmanim.RowDeleted, AddressOf OnRowDeleted
            ' After a table is opened or created, the name box shows that table's name.
            txtTableName.Text = frmMain.DtZmanim.TableName

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs for every RowChanged, including the commits made by the AcceptChanges calls across this
    ''' form, so each commit marks the table changed and refreshes the title of the default form
    ''' instance.
    ''' </summary>
    Private Shared Sub OnRowChanged(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)
        ZmanimTableChangedDll = True
        FrmEditZmanimTable.UpdateTitle()
    End Sub
    Private Shared Sub OnRowDeleted(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)
        ZmanimTableChangedDll = True
        FrmEditZmanimTable.UpdateTitle()
    End Sub

    ''' <summary>
    ''' The returned name is stored even when the dialog was cancelled, because OpenZmanimFileFun
    ''' then returns the previous name.
    ''' </summary>
    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click

        My.Settings.ZmanimFileName = OpenZmanimFileFun(My.Settings.ZmanimFileName)
        UpdateTitle()

        With My.Settings
            frmMain.SetLblStateText()
        End With

    End Sub

    ''' <summary>
    '''  Save Zmanim file as another file name
    ''' </summary>
    Public Function GetFilenameForSaveAs(ByVal FileName As String, ByVal Filter As String, ByVal InitialDirectory As String) As String

        With SaveFileDialog1
            ' Backslashes become the platform's separator, so the folder built with "\" also works
            ' where the separator is "/".
            .InitialDirectory = InitialDirectory.Replace("\"c, IO.Path.DirectorySeparatorChar)
            ' With "UniZman" this gives the filter "UniZman Files (*.UniZman)|*.UniZman".
            .Filter = Filter + " Files (*." + Filter + ")|*." + Filter

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Every caller prepends MainPath + "ZmanimTables\", so a file outside that folder
                ' is refused. The check is a plain substring test on the full path.
                If Not .FileName.Contains(.InitialDirectory) Then
                    Beep()
                    MsgBox("אתה מחוייב לשמור בספריה" & vbCrLf & "Main Path \ + ZmanimTables \", MsgBoxStyle.Critical)
                    Return ""
                Else
                    Dim SelectedFileName As New IO.FileInfo(.FileName)
                    ' Only the bare file name is returned. An empty string means the dialog was
                    ' cancelled or the path was refused, and BtnSaveAs_Click checks for that.
                    Return SelectedFileName.Name
                End If

            Else
                Return ""
            End If
        End With

    End Function

    ''' <summary>
    ''' Picks a .UniZman file and loads it into frmMain.DtZmanim, then rebinds and returns the name
    ''' in use. If the selection comes back empty, the previous name is kept and that file is read
    ''' again from disk, which drops unsaved edits.
    ''' </summary>
    Public Function OpenZmanimFileFun(ByVal ZmanimFileName As String) As String

        frmMain.ZmanimTableAlramAboutChange()

        Dim FileName = SelectZmanimFilenameShort(ZmanimFileName, "UniZman", MainPath + "ZmanimTables\")
        If FileName <> "" Then
            ZmanimFileName = FileName
        End If

        frmOptions.lblZmanimFileName.Text = ZmanimFileName

        frmMain.SetLblStateText()
        ' The load runs in Input mode on the table itself. The bindings and row handlers are then
        ' redone, because the table has been refilled.
        ZmanimTable_Save_Or_Open(MainPath + "ZmanimTables\" + ZmanimFileName, OpenMode.Input, frmMain.DtZmanim, True)
        RefreshBinding()
        UpdateTitle()
        tsbApply.Enabled = True

        Return ZmanimFileName
    End Function


    ''' <summary>
    ''' Shows the changed flag in the title and the file name in the label. Save is enabled only
    ''' while the flag is set, and Apply always is.
    ''' </summary>
    Private Sub UpdateTitle()

        Select Case InterfaceLanguage

            Case enuLanguage.Hebrew
                Dim s = "לא"
                If ZmanimTableChangedDll = True Then
                    s = "כן"
                End If
                Me.Text = "עריכת הזמנים  \ הקובץ עבר שינויים - " & s
            Case Else
                Me.Text = "Edit zmanim / file changed: " & ZmanimTableChangedDll.ToString
        End Select

        lblFileName.Text = "Filename: " + My.Settings.ZmanimFileName
        tsbApply.Enabled = True
        tsbSave.Enabled = ZmanimTableChangedDll
        Dim splited = Clipboard.GetText.Split(vbTab)
        ' Paste is enabled only when the clipboard matches RowToString's layout of one name and
        ' one value per column. Example: a table with 20 columns needs exactly 40 tab-separated
        ' pieces, so a value containing a tab disables Paste.
        tsbPaste.Enabled = splited.Length = frmMain.DtZmanim.Columns.Count * 2

    End Sub

    ''' <summary>
    ''' Asks for a name inside the ZmanimTables folder. Only when one is returned are the settings
    ''' and labels updated and the table written under the new name.
    ''' </summary>
    Private Sub BtnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveAs.Click
        Dim newFileName = GetFilenameForSaveAs("", "UniZman", MainPath + "ZmanimTables\")

        If newFileName <> "" Then
            My.Settings.ZmanimFileName = newFileName
            frmOptions.lblZmanimFileName.Text = My.Settings.ZmanimFileName

            frmMain.SetLblStateText()
            ZmanimTable_Save_Or_Open(MainPath + "ZmanimTables\" + My.Settings.ZmanimFileName, OpenMode.Output, frmMain.DtZmanim, True)
            UpdateTitle()
        End If

    End Sub

    ''' <summary>
    ''' Writes the whole table in Output mode to the current file in the ZmanimTables folder.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim I As Integer = lstZmanim.SelectedIndex
        ZmanimTable_Save_Or_Open(MainPath + "ZmanimTables\" + My.Settings.ZmanimFileName, OpenMode.Output, frmMain.DtZmanim, True)
        ' Mono's list loses its selection when the table is saved.
        lstZmanim.SelectedIndex = I
        UpdateTitle()
    End Sub

    ''' <summary>
    ''' Refreshes the main form through aaRefresh without writing the file.
    ''' </summary>
    Private Sub tsbApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbApply.Click
        frmMain.aaRefresh()
    End Sub

    Private Sub btnViewOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewOption.Click
        ' The view option dialog edits the current row itself, and the row is then committed so
        ' the change is flagged.
        FrmViewOption.ShowDialog()
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub


    ''' <summary>
    ''' The main form is refreshed first, then the table is written to the current file when the
    ''' Save button is visible, whatever the changed flag says, and then the form closes.
    ''' </summary>
    Private Sub tsbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOK.Click
        frmMain.aaRefresh()
        If tsbSave.Visible = True Then
            ZmanimTable_Save_Or_Open(MainPath + "ZmanimTables\" + My.Settings.ZmanimFileName, OpenMode.Output, frmMain.DtZmanim, True)
        End If
        Me.Close()
    End Sub

    Private Sub FrmMainRefresh()

    End Sub

    ''' <summary>
    ''' Turning the special location on unlocks its place, region and selection controls, and fills
    ''' in defaults only for empty fields.
    ''' </summary>
    Private Sub chkSpecialLoaction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecialLoaction.CheckedChanged
        Dim ShowExtraLuz As Boolean = chkSpecialLoaction.Checked
        btnSelectLocation.Enabled = ShowExtraLuz
        TxtPlaceName.Enabled = ShowExtraLuz
        txtRegion.Enabled = ShowExtraLuz

        If ShowExtraLuz = True Then
            ' These assignments go through the OnPropertyChanged bindings, so the defaults are
            ' written into the current row's "Hebrew" and "Region" columns.
            If TxtPlaceName.Text = "" Then TxtPlaceName.Text = "ירושלים"
            If txtRegion.Text = "" Then txtRegion.Text = "Israel"
        End If

    End Sub


    Private Sub btnSelectLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectLocation.Click
        Dim I As Integer = lstZmanim.SelectedIndex
        ' The locations dialog is told which form called it, so it knows where the chosen place
        ' goes.
        FrmLocationsList.SenderFrmName = Me.Name
        FrmLocationsList.ShowDialog()
        ' Mono's list loses its selection when the chosen place is accepted into the row.
        lstZmanim.SelectedIndex = I
        frmMain.DtZmanim.Rows(I).AcceptChanges()

    End Sub


    ''' <summary>
    ''' Holds the control name of whichever of the base, start or end time boxes last got focus.
    ''' Each GotFocus handler below sets it and highlights only its own box in yellow.
    ''' </summary>
    Private BaseZmanSelected As String

    Private Sub txtBaseTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseTime.GotFocus
        BaseZmanSelected = sender.name
        txtBaseTime.BackColor = Color.Yellow
        txtEndTime.BackColor = Me.BackColor
        txtStartTime.BackColor = Me.BackColor
    End Sub
    Private Sub txtEndTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndTime.GotFocus
        BaseZmanSelected = sender.name
        txtEndTime.BackColor = Color.Yellow
        txtBaseTime.BackColor = Me.BackColor
        txtStartTime.BackColor = Me.BackColor
    End Sub
    Private Sub txtStartTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartTime.GotFocus
        BaseZmanSelected = sender.name
        txtStartTime.BackColor = Color.Yellow
        txtBaseTime.BackColor = Me.BackColor
        txtEndTime.BackColor = Me.BackColor
    End Sub

    ''' <summary>
    ''' Builds the clipboard form of a row: name and value for each column, all separated by tabs.
    ''' Example: columns ZmanName = "A" and Earliest = False give
    ''' "ZmanName&lt;tab&gt;A&lt;tab&gt;Earliest&lt;tab&gt;False". StringToRow and UpdateTitle rely
    ''' on this layout.
    ''' </summary>
    Private Function RowToString(ByVal row As DataRow) As String
        Dim s As String = ""
        Dim i As Int16
        For i = 0 To row.Table.Columns.Count - 1
            If i > 0 Then s = s + vbTab
            s = s + row.Table.Columns(i).ColumnName + vbTab + row.Item(i).ToString
        Next
        Return s
    End Function

    ''' <summary>
    ''' Reads the clipboard layout back into a new, unattached row of frmMain.DtZmanim, taking
    ''' pieces in pairs as column name and value. Columns that are not named keep the defaults of
    ''' NewRow. The row joins the table only when the caller inserts it.
    ''' </summary>
    Private Function StringToRow(ByVal str As String) As DataRow
        Dim firstrow = frmMain.DtZmanim.NewRow
        Dim splited = str.Split(vbTab)
        Dim i As Int16 = 0
        While i <= splited.Length - 1
            Try
                ' An unknown column name, a value that does not convert, or a last name without a
                ' value (an odd count makes i + 1 run past the end) throws. That pair is then
                ' skipped and the rest is still read.
                firstrow(splited(i)) = splited(i + 1)
            Catch ex As Exception

            End Try
            i += 2
        End While
        Return firstrow
    End Function

    ''' <summary>
    ''' The current row goes to the clipboard as text, and UpdateTitle then re-evaluates Paste
    ''' against the new clipboard content.
    ''' </summary>
    Private Sub tsbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopy.Click
        Dim row = RowToString(frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex))
        My.Computer.Clipboard.SetData(DataFormats.Text, row)
        UpdateTitle()

    End Sub

    Private Sub tsbPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPaste.Click
        ' Read as Unicode text: Mono gives the plain Text format with Hebrew as "?".
        Dim str As String = Clipboard.GetText
        Dim firstrow = StringToRow(str)
        ' The pasted row goes in at the selected position, before the current row, unlike Add,
        ' which inserts after it. InsertAt raises RowChanged, so the table is marked changed.
        frmMain.DtZmanim.Rows.InsertAt(firstrow, lstZmanim.SelectedIndex)
    End Sub


    Private Sub txtRelativeHoursAddition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelativeHoursAddition.TextChanged
        ' Val reads the leading number, so "1.5" enables the group, while "", "-" or "abc" give 0
        ' and disable it.
        grpRelativeHour.Enabled = Val(txtRelativeHoursAddition.Text) <> 0.0
    End Sub

    Private Sub txtBaseTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseTime.TextChanged
        ' The read-only view shows the stored base-time text converted for the interface language.
        ' The start and end handlers below do the same.
        txtBaseTimeView.Text = Convert_Eng_BaseTime_String_To_Hebrew(txtBaseTime.Text, InterfaceLanguage)
    End Sub

    Private Sub txtStartTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartTime.TextChanged
        txtStartTimeView.Text = Convert_Eng_BaseTime_String_To_Hebrew(txtStartTime.Text, InterfaceLanguage)
    End Sub

    Private Sub txtEndTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndTime.TextChanged
        txtEndTimeView.Text = Convert_Eng_BaseTime_String_To_Hebrew(txtEndTime.Text, InterfaceLanguage)
    End Sub

    Private Sub grpRelativeHour_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpRelativeHour.Enter

    End Sub

    ''' <summary>
    ''' Moves the selected zman one place down by exchanging its values with the next row's and
    ''' following it with the selection. On the last row it only beeps.
    ''' </summary>
    Public Sub SwapPlus()
        Dim I As Int16
        I = lstZmanim.SelectedIndex

        If I < frmMain.DtZmanim.Rows.Count - 1 Then
            SwapRows(I + 1, I)
            lstZmanim.SelectedIndex = I + 1
        Else
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' Exchanges the contents column by column; the DataRow objects stay where they are. Each cell
    ''' assignment raises RowChanged, so the table is marked changed.
    ''' </summary>
    Private Sub SwapRows(ByVal Index1 As Int16, ByVal Index2 As Int16)
        With frmMain.DtZmanim
            Dim I As Int16

            For I = 0 To .Columns.Count - 1
                Dim vWork1 = .Rows(Index1).Item(I)
                Dim vWork2 = .Rows(Index2).Item(I)
                Swap(vWork1, vWork2)
                .Rows(Index1).Item(I) = vWork1
                .Rows(Index2).Item(I) = vWork2
            Next I
        End With
    End Sub

    ''' <summary>
    ''' Both arguments are ByRef, so SwapRows gets the exchanged values back in its two locals
    ''' before writing them into the rows.
    ''' </summary>
    Friend Sub Swap(ByRef a As Object, ByRef b As Object)
        Dim stWork As Object = a
        a = b
        b = stWork
    End Sub

    ''' <summary>
    ''' Moves the selected zman one place up in the same way as SwapPlus. At the top, or with
    ''' nothing selected, it only beeps.
    ''' </summary>
    Public Sub SwapMinus()
        Dim I As Int16
        I = lstZmanim.SelectedIndex
        If I > 0 Then
            SwapRows(I, I - 1)
            lstZmanim.SelectedIndex = I - 1
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' The details box is enabled for every view option. Only "Civil/Fixed Text" also takes the
    ''' form's direction and left alignment.
    ''' </summary>
    Private Sub txtViewOption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtViewOption.TextChanged
        With txtDetails
            Select Case txtViewOption.Text
                Case "Civil/Fixed Text"
                    .RightToLeft = Me.RightToLeft
                    .TextAlign = HorizontalAlignment.Left
                    .Enabled = True

                Case Else
                    .Enabled = True
            End Select


            ' The option names must match exactly, including the doubled ampersand. Any other
            ' value disables the Edit button for the details.
            Select Case txtViewOption.Text
                Case "Hebrew/Description && Parasha", "Hebrew/Description", "Hebrew/Month"
                    btnDetails.Enabled = True

                ' Sefirat Haomer
                Case "Hebrew/Sefirat Haomer"
                    btnDetails.Enabled = True

                Case "Civil/Fixed Text"
                    btnDetails.Enabled = True


                Case Else
                    btnDetails.Enabled = False
            End Select
        End With

    End Sub

    ''' <summary>
    ''' A mouse change to the numeric box or to these checkboxes commits the current row, so
    ''' RowChanged marks the table changed.
    ''' </summary>
    Private Sub nudRelHoursForDay_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudRelHoursForDay.MouseUp
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub chkEarliest_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkEarliest.MouseUp
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub chkSpecialLoaction_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSpecialLoaction.MouseUp
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub tsbView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbView.Click
        FrmViewZmanimFile.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each released key in the name box commits the current row, while the box has focus, so the
    ''' change is flagged and the title updated as the name is typed.
    ''' </summary>
    Private Sub txtZmanName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZmanName.KeyUp
        If txtZmanName.Focused = True Then
            frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog that matches the view option. Each dialog gets the current details text
    ''' through one of its members before ShowDialog, and the result is read back from it
    ''' afterwards.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Select Case txtViewOption.Text
            Case "Hebrew/Description && Parasha", "Hebrew/Description"
                With FrmEditDayNameProperties
                    .conDayNameProperties = txtDetails.Text
                    .ShowDialog()
                    txtDetails.Text = .conDayNameProperties
                End With

            ' Sefirat Haomer
            Case "Hebrew/Sefirat Haomer"

                With frmOmer
                    .prOmerString = txtDetails.Text
                    .ShowDialog()
                    txtDetails.Text = CStr(.prOmerString)
                End With

            Case "Hebrew/Month"

                With frmHebMonthsDetails
                    ' The long option is checked unless the text is exactly "chaser", so empty or
                    ' other text counts as long and is written back as "full".
                    .rbnLong.Checked = txtDetails.Text <> "chaser"
                    .ShowDialog()
                    If .rbnLong.Checked = True Then
                        txtDetails.Text = "full"
                    Else
                        txtDetails.Text = "chaser"
                    End If

                End With

        End Select
    End Sub

    Private Sub chkFrom_1_to_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFrom_1_to_7.CheckedChanged

    End Sub

    Private Sub chkFrom_1_to_7_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFrom_1_to_7.MouseUp
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        SwapPlus()
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        SwapMinus()
    End Sub

    ''' <summary>
    ''' KeyPress fires before the typed character reaches the box, so this commits the row with the
    ''' text as it was before the key.
    ''' </summary>
    Private Sub txtFixedMinutesAddition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFixedMinutesAddition.KeyPress
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub txtRelativeHoursAddition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRelativeHoursAddition.KeyPress

    End Sub

    ''' <summary>
    ''' Leaving the box commits whatever was typed, which marks the table changed.
    ''' </summary>
    Private Sub txtRelativeHoursAddition_LostFocus(sender As Object, e As System.EventArgs) Handles txtRelativeHoursAddition.LostFocus
        frmMain.DtZmanim.Rows(lstZmanim.SelectedIndex).AcceptChanges()
    End Sub

    Private Sub txtFixedMinutesAddition_TextChanged(sender As Object, e As System.EventArgs) Handles txtFixedMinutesAddition.TextChanged

    End Sub

    ''' <summary>
    ''' Filters the two minute and hour boxes down to digits, "." and "-". Marking a key handled
    ''' drops it before it reaches the text.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFixedMinutesAddition.KeyPress, txtRelativeHoursAddition.KeyPress
        Dim AllowedChars As String = "0123456789.-"
        If e.KeyChar = "." Then
        Else
            If AllowedChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
        End If

    End Sub

    Private Sub txtDetails_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDetails.TextChanged

    End Sub

    Private Sub CmbSpDayToday_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbSpDayToday.SelectedIndexChanged

    End Sub

    Private Sub lstZmanim_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstZmanim.SelectedIndexChanged

    End Sub

    Private Sub chkSubtractMinutesByPlaceDT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSubtractMinutesByPlaceDT.CheckedChanged
        ' While minutes are subtracted by the place's setting, the fixed minutes box cannot be
        ' edited.
        txtFixedMinutesAddition.Enabled = Not chkSubtractMinutesByPlaceDT.Checked
    End Sub

    Private Sub chkEarliest_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkEarliest.CheckedChanged
        ' An earliest-time zman cannot be tied to a special day, so that combo is locked while
        ' Earliest is checked.
        cmbSpecialDay.Enabled = Not chkEarliest.Checked
    End Sub
End Class
