' A user control for editing the private-events table kept in modDllPublics.DtPrivateEvents. One
' shared DataView binds each column of the current row to an edit control, and the list box on the
' same view picks which row is shown. Assigning prFileName saves the previous file, loads the
' named one, rebinds and updates the title. Table row events raise the changed flag, which
' UpdateTitle shows with the player volume. Several handlers act only while their control has
' focus, so that values pushed in by the bindings do not loop back into the row.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.modDllPublics
Imports Zmanim_Info_2013.MediaControls


''' <summary>
''' Tables are files under MainPath &amp; "EventsTables\", and audio and picture names are stored
''' relative to MainPath &amp; "Media\".
''' </summary>
Public Class ucPrivateEvents

    ''' <summary>
    ''' Full path of the open events file. It is read by the setter, UpdateTitle, tsbSave and
    ''' tsbOKClick.
    ''' </summary>
    Dim myFilename As String = ""
    ''' <summary>
    ''' Unsaved-edit flag. Row events, adding and deleting set it; the save paths clear it.
    ''' </summary>
    Dim myFileChanged As Boolean
    ' Properties:
    Public Property prFileName() As String
        Get
            Return myFilename
        End Get
        Set(ByVal value As String)
            ' Runs when the name differs or when no file is set yet. If the outgoing file exists,
            ' its edits are accepted and written back to it before the switch, so changing files
            ' saves without asking.
            If myFilename <> value Or myFilename = "" Then
                If ModFiles.FileExist(myFilename) Then
                    RefreshBinding()
                    modDllPublics.DtPrivateEvents.AcceptChanges()
                    ModFiles.SaveSimpleDataTable(myFilename, modDllPublics.DtPrivateEvents)
                End If
                myFilename = value
                ' The global table is replaced by a new object, so the RefreshBinding call below
                ' builds a fresh DataView for it.
                modDllPublics.DtPrivateEvents = modPrivateEvents.OpenPrivateEventsTable(myFilename)
                ' Remembered in the application settings under EventsFileName.
                My.Settings.EventsFileName = myFilename

                RefreshBinding()
                UpdateTitle()

            End If
        End Set
    End Property
    Public Property prFileChanged() As Boolean
        Get
            Return myFileChanged
        End Get
        Set(ByVal value As Boolean)
            myFileChanged = value
            ' While the control is disabled the title is not updated; the next UpdateTitle call
            ' shows the flag.
            If Me.Enabled = True Then UpdateTitle()
        End Set
    End Property
    ' One click Data Binding
    Public dvEvents As DataView

    ''' <summary>
    ''' Stays False until the constructor has filled the combos, so lblDayOfWeek_TextChanged ignores
    ''' text set during InitializeComponent.
    ''' </summary>
    Dim AfterLoad As Boolean = False
    Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Filled here, before the program binds a table: under Mono a binding that finds its combo
        ' empty when the control is first shown throws, and the program closes.
        ResetComboboxes()
        AfterLoad = True
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' True means nothing is playing, so the next click on btnPlay starts playback; False means it
    ''' stops.
    ''' </summary>
    Dim PlayPause As Boolean = True
#Region "Functions"

    ''' <summary>
    ''' Several of these combos are bound by SelectedIndex, so a row stores the item's position.
    ''' Reordering or inserting items changes the meaning of rows already saved.
    ''' </summary>
    Private Sub ResetComboboxes()
        cmbHebrwYear.Items.Clear()
        cmbCivilYear.Items.Clear()
        With cmbChangeDate.Items
            .Clear()
            .Add("אל תשנה")
            .Add("הקדם לע״ש")
            .Add("הקדם ליום ה׳")
            .Add("אחר ליום א׳")
        End With
        With cmbDateSort.Items
            .Clear()
            .Add("בכל תאריך")
            .Add("פעם בחודש")
            .Add("פעם בשנה")
            .Add("חד פעמי")
        End With

        With cmbStartTimeKind.Items
            .Clear()
            .Add("כל היום")
            .Add("שעה קבועה")
            .Add("לפני זריחת החמה")
            .Add("אחרי זריחת החמה")
            .Add("לפני חצות היום")
            .Add("אחרי חצות היום")
            .Add("לפני שקיעת החמה")
            .Add("אחרי שקיעת החמה")
        End With
        With cmbEndTimeKind.Items
            .Clear()
            .Add("כל היום")
            .Add("שעה קבועה")
            .Add("לפני זריחת החמה")
            .Add("אחרי זריחת החמה")
            .Add("לפני חצות היום")
            .Add("אחרי חצות היום")
            .Add("לפני שקיעת החמה")
            .Add("אחרי שקיעת החמה")
        End With
        With cmbDurationKind.Items
            .Clear()
            .Add("מתחיל בתחילת האירוע")
            .Add("מסתיים בסוף האירוע")
            .Add("כל זמן האירוע")
        End With


        Dim i, j, k, l As Short

        ' Both year lists have 251 items in the same order, civil year = Hebrew year - 3760 (5785
        ' gives 2025). cmbHebrwYear_SelectedIndexChanged turns an index back into a year as index
        ' + 5750.
        For i = 5750 To 6000
            cmbHebrwYear.Items.Add(StringsFunctions.Gim(i, True))
            cmbCivilYear.Items.Add((i - 3760).ToString)
        Next

        cmbCivilMonth.Items.Clear()
        For j = 1 To 12
            ' Month names are cut to their first three letters, and the binding stores that text
            ' in CivilMonth.
            cmbCivilMonth.Items.Add(LmonthNameEng(j).Substring(0, 3))
        Next

        cmbCivilDay.Items.Clear()
        For k = 1 To 31
            cmbCivilDay.Items.Add(k.ToString)
        Next

        cmbHebDay.Items.Clear()
        For l = 1 To 30
            cmbHebDay.Items.Add(StringsFunctions.Gim(l, True))
        Next
        ' Gives a starting month list; cmbHebrwYear_SelectedIndexChanged rebuilds it for the
        ' chosen year.
        setHmonthNames(5770)


    End Sub

    ''' <summary>
    ''' Rebuilds the month combo for one Hebrew year. It has HebMonthsCount(Hyear) items, so a leap
    ''' year gets more entries than a common one.
    ''' </summary>
    Public Sub setHmonthNames(ByVal Hyear As Short)

        cmbHebrwMonth.Items.Clear()

        For j As Short = 1 To HebMonthsCount(Hyear)
            cmbHebrwMonth.Items.Add(HebMonthNameHeb(Hyear, j, False))
        Next

    End Sub

    ''' <summary>
    ''' Rebinds every edit control to the current table. An exception is caught and only kept in a
    ''' local, so a binding that fails leaves the ones after it unbound, and the call still ends
    ''' normally with a repaint.
    ''' </summary>
    Private Sub RefreshBinding()
        If modDllPublics.DtPrivateEvents Is Nothing Then Exit Sub
        Try
            ' Create One-Click Data-View
            ' Mono never unhooks a cleared binding from its control, so the view is kept while the
            ' table is the same: the old bindings then write to the same current row.
            If dvEvents Is Nothing OrElse dvEvents.Table IsNot modDllPublics.DtPrivateEvents Then dvEvents = New DataView(modDllPublics.DtPrivateEvents)
            ' The list shows rows sorted by DateSort, then Time_Start, so a list index is a view
            ' index and not a table row index.
            dvEvents.Sort = "DateSort, Time_Start ASC"
            ' Define Disply Members
            Dim updatemode As DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
            ' The list and every control below share BindingContext(dvEvents), so selecting a list
            ' item moves the position that all the bound controls display.
            lstEvents.DataSource = dvEvents
            lstEvents.DisplayMember = "EventText"
            lstEvents.Sorted = False

            txtEventText.DataBindings.Clear()
            ' OnPropertyChanged writes each edit into the row as it happens, not when the control
            ' loses focus.
            txtEventText.DataBindings.Add(New Binding("Text", dvEvents, "EventText", True, updatemode))

            chkTextEnable.DataBindings.Clear()
            chkTextEnable.DataBindings.Add(New Binding("Checked", dvEvents, "Text_Enable", True, updatemode))

            cmbDateSort.DataBindings.Clear()
            cmbDateSort.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "DateSort", True, updatemode))

            lblDayOfWeek.DataBindings.Clear()
            ' Day_of_Week is a string with one character per weekday, '*' meaning the day is on.
            ' The handlers for lblDayOfWeek and the chkDay boxes convert between it and the check
            ' boxes.
            lblDayOfWeek.DataBindings.Add(New Binding("Text", dvEvents, "Day_of_Week", True, updatemode))

            cmbCalendarType.DataBindings.Clear()
            cmbCalendarType.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "CalendarType", True, updatemode))

            cmbChangeDate.DataBindings.Clear()
            cmbChangeDate.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "Change_Date", True, updatemode))
            cmbHebrwYear.DataBindings.Clear()
            ' The Hebrew date fields are bound by Text, so each row holds the displayed string,
            ' not an index.
            cmbHebrwYear.DataBindings.Add(New Binding("Text", dvEvents, "HebYear", True, updatemode))

            cmbHebDay.DataBindings.Clear()
            cmbHebDay.DataBindings.Add(New Binding("Text", dvEvents, "HebDay", True, updatemode))
            cmbHebrwMonth.DataBindings.Clear()
            cmbHebrwMonth.DataBindings.Add(New Binding("Text", dvEvents, "HebMonth", True, updatemode))

            cmbCivilDay.DataBindings.Clear()
            cmbCivilDay.DataBindings.Add(New Binding("Text", dvEvents, "CivilDay", True, updatemode))
            cmbCivilMonth.DataBindings.Clear()
            cmbCivilMonth.DataBindings.Add(New Binding("Text", dvEvents, "CivilMonth", True, updatemode))
            cmbCivilYear.DataBindings.Clear()
            cmbCivilYear.DataBindings.Add(New Binding("Text", dvEvents, "CivilYear", True, updatemode))

            cmbStartTimeKind.DataBindings.Clear()
            cmbStartTimeKind.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "Start_Time_Kind", True, updatemode))
            cmbEndTimeKind.DataBindings.Clear()
            cmbEndTimeKind.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "End_Time_Kind", True, updatemode))

            lblTimeStart.DataBindings.Clear()
            ' Time_Start and Time_End hold seconds since midnight as text. The label's TextChanged
            ' handler moves that value into the time picker.
            lblTimeStart.DataBindings.Add(New Binding("Text", dvEvents, "Time_Start", True, updatemode))
            lblTimeEnd.DataBindings.Clear()
            lblTimeEnd.DataBindings.Add(New Binding("Text", dvEvents, "Time_End", True, updatemode))

            cmbDurationKind.DataBindings.Clear()
            cmbDurationKind.DataBindings.Add(New Binding("SelectedIndex", dvEvents, "Duration_Kind", True, updatemode))

            txtAlarmAllFileNames.DataBindings.Clear()
            ' AudioFileName holds every alarm file name joined with "~".
            ' txtAlarmFileName_TextChanged splits it back into lstFileNames.
            txtAlarmAllFileNames.DataBindings.Add(New Binding("Text", dvEvents, "AudioFileName", True, updatemode))

            chkAlarmEnable.DataBindings.Clear()
            chkAlarmEnable.DataBindings.Add(New Binding("Checked", dvEvents, "Alarm_Enable", True, updatemode))
            lblAlarmDuration.DataBindings.Clear()
            lblAlarmDuration.DataBindings.Add(New Binding("Text", dvEvents, "Alarm_Duration", True, updatemode))

            nudVolume.DataBindings.Clear()
            nudVolume.DataBindings.Add(New Binding("Value", dvEvents, "Alarm_Volume", True, updatemode))

            txtPictureFilename.DataBindings.Clear()
            txtPictureFilename.DataBindings.Add(New Binding("Text", dvEvents, "PictureFileName", True, updatemode))

            chkPictureEnable.DataBindings.Clear()
            chkPictureEnable.DataBindings.Add(New Binding("Checked", dvEvents, "DisPlayPicture", True, updatemode))

            ' The handlers are removed first, so each call leaves one subscription to the table.
            RemoveHandler modDllPublics.DtPrivateEvents.RowChanged, AddressOf OnRowChanged
            ' Without the removal, each rebind would add another subscription, and one row change
            ' would raise the flag several times.
            RemoveHandler modDllPublics.DtPrivateEvents.RowDeleted, AddressOf OnRowDeleted
            AddHandler modDllPublics.DtPrivateEvents.RowChanged, AddressOf OnRowChanged
            AddHandler modDllPublics.DtPrivateEvents.RowDeleted, AddressOf OnRowDeleted
        Catch ex As Exception
            Dim lastError = ex
        End Try
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Shared, so it reaches the control through frmMain.ucAlarms1.ucEvents1 rather than through
    ''' Me, and marks that instance as changed.
    ''' </summary>
    Private Shared Sub OnRowChanged(ByVal sender As Object, _
        ByVal args As DataRowChangeEventArgs)
        frmMain.ucAlarms1.ucEvents1.prFileChanged = True
    End Sub

    Private Shared Sub OnRowDeleted(ByVal sender As Object, _
        ByVal args As DataRowChangeEventArgs)
        frmMain.ucAlarms1.ucEvents1.prFileChanged = True
    End Sub
    ''' <summary>
    ''' The title is the file name without the folder and extension: MainPath &amp;
    ''' "EventsTables\Home.Events" gives "Home". Adding and saving are enabled only when the table
    ''' has more than one column. Deleting needs a row and a selection, and the edit panel needs a
    ''' selection.
    ''' </summary>
    Public Sub UpdateTitle()
        Dim tmpStr As String = myFilename.Replace(MainPath & "EventsTables\", "").Replace(".Events", "")
        lblTitle.Text = tmpStr
        lblState.Text = "Changed: " & myFileChanged.ToString & "   Volume: " & ModPublics.Amp1.prVolume.ToString
        Dim tmpBool As Boolean = (modDllPublics.DtPrivateEvents.Columns.Count > 1)
        tsbAddEvent.Enabled = tmpBool
        tsbSaveAs.Enabled = tmpBool
        tsbSave.Enabled = tmpBool
        tsbOK.Enabled = tmpBool
        tsbDeleteEvent.Enabled = (modDllPublics.DtPrivateEvents.Rows.Count > 0 And lstEvents.SelectedIndex >= 0)
        pnlLeft.Enabled = lstEvents.SelectedIndex >= 0
        Me.Text = ""
    End Sub
    Private Sub dtpStartHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartHour.ValueChanged
        Static prevStartValue As DateTime
        ' Reacts only to the user's own changes. Binding updates arrive while the picker has no
        ' focus.
        If sender.Focused Then
            Dim tmp As DateTimePicker = dtpStartHour
            ModPrivateEvents.ChangeTime(prevStartValue, dtpStartHour)
            ' Whole seconds since midnight, padded to five digits: 07:30:00 gives "27000" and
            ' 00:10:00 gives "00600". Writing the label stores the value through its Time_Start
            ' binding.
            lblTimeStart.Text = Format(tmp.Value.TimeOfDay.TotalSeconds, "00000")
            ' The Static value carries the previous time to the next ChangeTime call.
            prevStartValue = tmp.Value
            tmp = Nothing
        End If
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        ' Hands the current file's changed flag, name and table to EventTableAlramAboutChange
        ' before anything is replaced.
        EventTableAlramAboutChange(prFileChanged, prFileName, modDllPublics.DtPrivateEvents)

        Dim strName As String = InputBox("הקלד שם לטבלה החדשה", , "New_Table")
        ' An empty name ends the command, leaving the current table in place.
        If strName = "" Then Exit Sub
        Dim newFileName As String = MainPath & "EventsTables\" & strName & ".Events"
        modDllPublics.DtPrivateEvents = CreateNewTable(strName)
        ' The new table is written to disk at once, so the file exists before anything else refers
        ' to it.
        ModFiles.SaveSimpleDataTable(newFileName, modDllPublics.DtPrivateEvents)
        prFileChanged = False
        RefreshBinding()
        ' Set on the field and not on prFileName, so the setter neither saves over the old file
        ' nor reloads the new one.
        myFilename = newFileName

        UpdateTitle()
    End Sub

    ''' <summary>
    ''' Stops playback, passes the unsaved state on, then has the daily calendar reload its private
    ''' events.
    ''' </summary>
    Private Sub frmPrivateEvents_FormClosed()
        StopPlay()
        EventTableAlramAboutChange(prFileChanged, prFileName, modDllPublics.DtPrivateEvents)
        frmMain.ucDailyCal1.Refresh_PrivateEvents()
    End Sub

    Private Sub frmPrivateEvents_FormClosing()

        ' With two or more events, the selection moves to another row: index 3 goes to 0, index 0
        ' or none goes to 1. The move makes the binding end the edit of the row being left. With
        ' exactly one event, its changes are accepted instead.
        Select Case lstEvents.Items.Count
            Case 0
            Case 1
                modDllPublics.DtPrivateEvents.AcceptChanges()
            Case Else
                If lstEvents.SelectedIndex > 0 Then
                    lstEvents.SelectedIndex = 0
                Else
                    lstEvents.SelectedIndex = 1
                End If
        End Select

    End Sub

    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        EventTableAlramAboutChange(prFileChanged, prFileName, modDllPublics.DtPrivateEvents)
        ' SelectEventsFile returns a name relative to the EventsTables folder. An empty result
        ' leaves the current file open.
        Dim NewFile As String = SelectEventsFile("")
        If NewFile <> "" Then
            ' Going through the property saves the old file and loads the new one.
            prFileName = MainPath & "EventsTables\" & NewFile

        End If
        RefreshBinding()
    End Sub

    Private Sub tsbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveAs.Click
        Dim sfd As New SaveFileDialog
        With sfd
            .InitialDirectory = ModPublics.MainPath & "EventsTables\"
            ' The dialog opens on the current file's name, without the folder part.
            .FileName = prFileName.Replace(.InitialDirectory, "")
            .Filter = "Events Files (*.Events)|*.Events"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path must contain the EventsTables folder path, so any other folder
                ' is refused with a message. A subfolder of it passes the test.
                If Not .FileName.Contains(.InitialDirectory) Then
                    Beep()
                    MsgBox("אתה מחוייב לשמור בספריה" & vbNewLine & "Main Path \ + EventsTables \", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' The current table is written to the new path before the open file name changes.
                ModFiles.SaveSimpleDataTable(.FileName, modDllPublics.DtPrivateEvents)
                ' Cleared first, so the setter does not also save the edits over the file that
                ' is being saved away from.
                myFilename = ""
                ' The setter then reloads the table from the file that was just written.
                prFileName = .FileName
                prFileChanged = False
                UpdateTitle()
            End If
        End With
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        ' Writes the table as it is, without AcceptChanges, unlike tsbOKClick.
        ModFiles.SaveSimpleDataTable(prFileName, modDllPublics.DtPrivateEvents)

        prFileChanged = False

    End Sub


    Private Sub tsbAddEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddEvent.Click
        ' The index passed is one past the selection, so 0 when nothing is selected (-1).
        Dim newRow As DataRow = modPrivateEvents.NewDataRowEvent(lstEvents.SelectedIndex + 1, modDllPublics.DtPrivateEvents)
        With frmAddEvent
            If cmbDateSort.SelectedIndex = -1 Then
                ' With no DateSort selected, the dialog starts at index 2.
                .DateSort = 2
            Else
                .DateSort = cmbDateSort.SelectedIndex
            End If

            .txtEventName.Text = newRow.Item("EventText")
            ' Modal. The row is filled from the dialog's fields once it closes.
            .ShowDialog()
            newRow.Item("EventText") = .txtEventName.Text
            newRow.Item("Time_Start") = .lblTimeStart.Text
            newRow.Item("Time_End") = .lblTimeEnd.Text
            ' Volume and weekdays are copied from the event currently shown, so a new event starts
            ' with them.
            newRow.Item("Alarm_Volume") = nudVolume.Value
            newRow.Item("AudioFileName") = ""
            newRow.Item("DateSort") = .DateSort
            newRow.Item("Day_of_Week") = lblDayOfWeek.Text

        End With
        ' Mono's bindings write a pushed value straight back, which breaks the views while the row
        ' is being added.
        BindingContext(dvEvents).SuspendBinding()
        ' Adding the row raises RowChanged, which already sets the changed flag.
        modDllPublics.DtPrivateEvents.Rows.Add(newRow)
        BindingContext(dvEvents).ResumeBinding()
        modDllPublics.DtPrivateEvents.AcceptChanges()
        RefreshBinding()
        ' Selects the first list item whose text matches the new event's text.
        lstEvents.Text = newRow.Item("EventText")
        prFileChanged = True
    End Sub

    Private Sub txtEventName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEventText.KeyUp
        ' Every key release inside the event text box accepts all pending table changes.
        modDllPublics.DtPrivateEvents.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Returns a file name relative to the Media folder. Cancelling returns fileName unchanged. For
    ''' a file outside Media the user is asked: Yes copies it in, and No or Cancel returns "". A
    ''' kind other than "Picture" or "Audio" leaves the dialog with no filter.
    ''' </summary>
    Private Function SelectFile(ByVal kind As String, ByVal fileName As String) As String
        Dim tmpStr As String = fileName
        Dim fd As New OpenFileDialog
        With fd
            .InitialDirectory = ModPublics.MainPath & "Media\"
            Select Case kind
                Case "Picture"
                    .Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.PNG;*.TIF)|*.BMP;*.JPG;*.GIF;*.PNG;*.TIF;*.bmp;*.jpg;*.gif;*.png;*.tif"
                Case "Audio"
                    .Filter = "Audio Files(*.MP3;*.SND;*.WAV;*.WMA;*.WMV)|*.MP3;*.SND;*.WAV;*.WMA;*.WMV;*.mp3;*.snd;*.wav;*.wma;*.wmv"

            End Select
            .FileName = fileName
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                tmpStr = .FileName
                Select Case kind
                    Case "Picture"
                    Case "Audio"
                End Select
                If Not .FileName.Contains(.InitialDirectory) Then

                    If MsgBox("הקובץ הנבחר הוא מספריה אחרת. העתק לספריית המדיה?", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                    Else
                        Return ""
                    End If
                End If
                ModFiles.CopyFileToSelectDir(.FileName, .InitialDirectory)
                Dim fi As New FileInfo(.FileName)
                ' Only the bare name is returned, since the file is then expected to be in Media.
                Return fi.Name
            Else
                Return tmpStr
            End If
        End With

    End Function
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With lstFileNames
            If .SelectedIndex = -1 Then Exit Sub
            Dim tmpStr As String = .Items(.SelectedIndex)
            Dim item As Int16 = .SelectedIndex
            tmpStr = tmpStr & ModPublics.MainPath & "Media\"
            ' The selected entry is replaced, then the joined string is rebuilt. Rewriting that
            ' text rebuilds the list and loses the selection, so the saved index is put back
            ' afterwards.
            .Items(.SelectedIndex) = SelectFile("Audio", tmpStr)
            RefreshTxtFileName()
            .SelectedIndex = item
        End With
    End Sub

    Private Sub cmbHebrwYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHebrwYear.SelectedIndexChanged

        ' Undoes the year list's fill order: index 35 gives 5785.
        Dim HY As Short = cmbHebrwYear.SelectedIndex + 5750
        setHmonthNames(HY)


        ' Reads the current row's month through the shared binding position.
        Dim HM As String = dvEvents(BindingContext(dvEvents).Position).Item("HebMonth")
        ' Adds or removes the leap-year month split. In a leap year the three-letter month name
        ' becomes the name of month 6 for that year. In a common year any longer name containing
        ' it falls back to the three-letter form.
        If (IsLeap(HY) And HM = "אדר") Then
            HM = HebMonthNameHeb(HY, 6, False)
        End If
        If (IsLeap(HY) = False And HM.Contains("אדר") And HM.Length > 3) Then
            HM = "אדר"
        End If

        ' Writing Text stores the adjusted month in HebMonth through the binding.
        cmbHebrwMonth.Text = HM
    End Sub

    Private Sub txtAlarmFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlarmAllFileNames.TextChanged

        ' The list is rebuilt from the "~" string and empty parts are skipped, so "a.mp3~~b.wav"
        ' gives two items. This also runs when the binding shows another row.
        Dim a() As String = Split(txtAlarmAllFileNames.Text, "~")
        Dim i As Int16
        With lstFileNames.Items
            .Clear()
            For i = 0 To a.Length - 1
                If a(i) <> "" Then
                    .Add(a(i))
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Moves the selected event up one place by swapping the contents of two table rows, and the
    ''' selection follows. The first row only beeps.
    ''' </summary>
    Private Sub SwapMinus()
        Dim tmp As Int16 = lstEvents.SelectedIndex
        With modDllPublics.DtPrivateEvents
            If tmp > 0 Then
                Dim r1 As DataRow = .Rows(tmp)
                Dim r0 As DataRow = .Rows(tmp - 1)
                ModFiles.SwapDataTableRows(r1, r0, .Columns.Count)
                lstEvents.SelectedIndex = tmp - 1
            Else
                Beep()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The reverse of SwapMinus: the last row only beeps.
    ''' </summary>
    Private Sub SwapPlus()
        Dim tmp As Int16 = lstEvents.SelectedIndex
        With modDllPublics.DtPrivateEvents
            If tmp < DtPrivateEvents.Rows.Count - 1 Then
                Dim r1 As DataRow = .Rows(tmp + 1)
                Dim r0 As DataRow = .Rows(tmp)
                ModFiles.SwapDataTableRows(r1, r0, .Columns.Count)
                lstEvents.SelectedIndex = tmp + 1
            Else
                Beep()
            End If
        End With

    End Sub

    Private Sub tsbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOK.Click
        tsbOKClick()
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside the control. It rebinds, accepts, saves and clears
    ''' the flag. Then it refreshes the caption of whichever calendar frmMain.conPeriod selects (0
    ''' daily to 3 yearly); any other value refreshes none.
    ''' </summary>
    Public Sub tsbOKClick()
        RefreshBinding()
        modDllPublics.DtPrivateEvents.AcceptChanges()
        ModFiles.SaveSimpleDataTable(prFileName, modDllPublics.DtPrivateEvents)
        prFileChanged = False

        With frmMain
            Select Case .conPeriod
                Case 0
                    .ucDailyCal1.Refresh_Daily_Caption()
                Case 1
                    .ucWeeklyCal1.Refresh_Weekly_Caption()
                Case 2
                    .ucMonthlyCal1.Refresh_Monthly_Caption()
                Case 3
                    .ucYearlyCal1.Refresh_Yearly_Caption()
            End Select
        End With
    End Sub

    Private Sub lstEvents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEvents.SelectedIndexChanged
        Dim tmp = lstEvents.SelectedIndex
        ' Through UpdateTitle, the selection decides whether Delete and the edit panel are
        ' enabled.
        UpdateTitle()
    End Sub

    Private Sub txtPictureFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPictureFilename.TextChanged
        ' Picture names are relative to the Media folder. Image.FromFile keeps the file open while
        ' the image is in use. GDI+ takes the path in this system's separators.
        Dim Picture As String = MainPath & "Media\" & txtPictureFilename.Text
        If ModFiles.FileExist(Picture) Then
            pct1.BackgroundImage = Image.FromFile(Picture.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Else
            ' A missing file clears the picture.
            pct1.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub tsbDeleteEvent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDeleteEvent.Click
        Dim eee As Int32
        ' English text unless InterfaceLanguage is 1, which gets the right-to-left Hebrew message.
        If InterfaceLanguage <> 1 Then
            eee = MsgBox("The select Event will delete!", MsgBoxStyle.YesNo, lstEvents.Text)
        Else
            eee = MsgBox("האירוע הנבחר ימחק!", MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading, lstEvents.Text)
        End If
        If eee <> MsgBoxResult.Yes Then Exit Sub
        ' Deleted through the view so the index matches the sorted list. The binding's position
        ' is the event shown, which Mono keeps when accepting changes clears the list's selection.
        Dim Sel As Integer = BindingContext(dvEvents).Position
        dvEvents(Sel).Delete()
        ' Removes the deleted row from the table at once.
        modDllPublics.DtPrivateEvents.AcceptChanges()
        ' Selects the event before the deleted one: deleting position 3 selects 2, and deleting
        ' position 0 sets -1, which clears the selection.
        If lstEvents.Items.Count > 1 Then
            lstEvents.SelectedIndex = Sel - 1
        End If
        prFileChanged = True

    End Sub

    ''' <summary>
    ''' 0 shows the Hebrew date panel and 1 shows the civil panel in the same place. Any other
    ''' value, such as -1, hides both.
    ''' </summary>
    Private Sub setCalendarType(ByVal CalendarType As Byte)
        pnlHebDate.Visible = (CalendarType = 0)
        pnlCivilDate.Visible = (CalendarType = 1)
        pnlCivilDate.Location = pnlHebDate.Location
    End Sub

    Private Sub lblTimeStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeStart.Click

    End Sub

    Private Sub lblTimeStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeStart.TextChanged
        ' Val reads the seconds and adds them to a fixed date: "27000" gives 07:30:00. Text that
        ' is not a number reads as 0, which is midnight.
        dtpStartHour.Value = New DateTime(2001, 1, 1).AddSeconds(Val(lblTimeStart.Text))
    End Sub

    Private Sub lblTimeEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeEnd.Click

    End Sub

    Private Sub lblTimeEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeEnd.TextChanged
        dtpEndHour.Value = New DateTime(2001, 1, 1).AddSeconds(Val(lblTimeEnd.Text))
    End Sub

    Private Sub btnMute_Click()
        ' Sends the mute app command to this control's own window as a WM_APPCOMMAND message.
        SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, APPCOMMAND_VOLUME_MUTE)

    End Sub

    Private Sub cmbDateSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDateSort.SelectedIndexChanged
        ' 0 disables the date panel. 1 enables days only, 2 adds months, and 3 adds years. Any
        ' other index leaves the controls as they are.
        Select Case cmbDateSort.SelectedIndex
            Case 0
                pnlDates.Enabled = False

            Case 1
                pnlDates.Enabled = True
                cmbCivilMonth.Enabled = False
                cmbHebrwMonth.Enabled = False
                cmbCivilYear.Enabled = False
                cmbHebrwYear.Enabled = False
            Case 2
                pnlDates.Enabled = True
                cmbCivilMonth.Enabled = True
                cmbHebrwMonth.Enabled = True
                cmbCivilYear.Enabled = False
                cmbHebrwYear.Enabled = False
            Case 3
                pnlDates.Enabled = True
                cmbCivilMonth.Enabled = True
                cmbHebrwMonth.Enabled = True
                cmbCivilYear.Enabled = True
                cmbHebrwYear.Enabled = True
        End Select
        ' The date-change rule is available only when a date can be set.
        cmbChangeDate.Enabled = pnlDates.Enabled
    End Sub

    Private Sub cmbStartTimeKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStartTimeKind.SelectedIndexChanged
        ' Only on the user's choice. Index 0 also turns off the end kind and the start time
        ' picker.
        If cmbStartTimeKind.Focused Then
            cmbEndTimeKind.Enabled = (cmbStartTimeKind.SelectedIndex <> 0)
            dtpStartHour.Enabled = cmbEndTimeKind.Enabled
        End If
    End Sub

    Private Sub cmbEndTimeKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEndTimeKind.SelectedIndexChanged
        If cmbEndTimeKind.Focused Then
            dtpEndHour.Enabled = (cmbEndTimeKind.SelectedIndex <> 0)
        End If
    End Sub

    Private Sub dtpEndHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndHour.ValueChanged
        Static prevEndValue As DateTime
        ' The same as the start picker: seconds since midnight go into Time_End, and the Static
        ' keeps the previous value for ChangeTime.
        If sender.Focused Then
            ModPrivateEvents.ChangeTime(prevEndValue, dtpEndHour)
            lblTimeEnd.Text = Format(dtpEndHour.Value.TimeOfDay.TotalSeconds, "00000")
            prevEndValue = dtpEndHour.Value
        End If
    End Sub

    Private Sub pnlDates_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlDates.EnabledChanged
        If pnlDates.Enabled Then
            ' Re-applies which date panel is visible whenever the panel is switched on.
            setCalendarType(cmbCalendarType.SelectedIndex)
        End If
    End Sub

    Private Sub btnPlay_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click

        If PlayPause Then ' Currently STOPING
            Try
                ' Plays the selected file from the Media folder alone, looping. A missing file
                ' does nothing, and an error is shown in a message box.
                If lstFileNames.SelectedIndex >= 0 Then
                    Dim audioFileName As String = ModPublics.MainPath & "Media\" & lstFileNames.Text
                    If FileExist(audioFileName) Then
                        Dim playList(0) As String
                        playList(0) = audioFileName
                        ModPublics.Amp1.prIsLoop = True
                        ModPublics.Amp1.prPlayListFiles = playList
                        ModPublics.Amp1.Play()
                        btnPlay.BackgroundImage = My.Resources.Pause

                        PlayPause = False
                    End If

                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            StopPlay()
        End If

    End Sub

    ''' <summary>
    ''' Stops the player and puts the button back to its play image and state.
    ''' </summary>
    Private Sub StopPlay()
        ModPublics.Amp1.MediaStop()

        btnPlay.BackgroundImage = My.Resources.נגן
        PlayPause = True
    End Sub

    Private Sub btnBrowsePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowsePicture.Click
        ' The picture box updates through txtPictureFilename_TextChanged.
        txtPictureFilename.Text = SelectFile("Picture", txtPictureFilename.Text)
    End Sub

    Private Sub cmbCalendarType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCalendarType.SelectedIndexChanged

        setCalendarType(cmbCalendarType.SelectedIndex)
    End Sub

    Private Sub txtEventText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEventText.LostFocus
        ' An empty name becomes "N" followed by the binding position (position 4 gives "N4"), is
        ' accepted at once, and the user is told why.
        If txtEventText.Text.Trim = "" Then
            dvEvents(BindingContext(dvEvents).Position).Item("EventText") = "N" & BindingContext(dvEvents).Position.ToString
            DtPrivateEvents.AcceptChanges()
            MsgBox("אין להשאיר את האירוע ללא שם", , "שם האירוע")

        End If
    End Sub

    Private Sub txtEventText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEventText.TextChanged

    End Sub

    Private Sub lstFileNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFileNames.SelectedIndexChanged
        ' Deleting an audio file needs a selected entry.
        btnDeleteAudio.Enabled = (lstFileNames.SelectedIndex >= 0)
    End Sub

    ''' <summary>
    ''' Joins the list with "~" and no trailing separator: a.mp3 and b.wav give "a.mp3~b.wav".
    ''' Writing the text stores it through the AudioFileName binding and rebuilds the list in
    ''' txtAlarmFileName_TextChanged.
    ''' </summary>
    Sub RefreshTxtFileName()
        Dim strNew As String = ""
        For i As Int16 = 0 To lstFileNames.Items.Count - 1
            strNew = strNew & lstFileNames.Items(i).ToString
            If i < lstFileNames.Items.Count - 1 Then strNew = strNew & "~"
        Next
        txtAlarmAllFileNames.Text = strNew
    End Sub

    Private Sub btnAddAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAudio.Click
        Dim fd As New OpenFileDialog
        With fd
            .InitialDirectory = ModPublics.MainPath & "Media\"
            .Multiselect = True
            .Filter = "Audio Files(*.MP3;*.SND;*.WAV;*.WMA;*.WMV)|*.MP3;*.SND;*.WAV;*.WMA;*.WMV;*.mp3;*.snd;*.wav;*.wma;*.wmv"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim File As String = .FileName
                Dim ToCopy As Boolean = False
                ' Only the first chosen file's folder is checked, and the answer applies to every
                ' selected file.
                If Not File.Contains(.InitialDirectory) Then

                    If MsgBox("הקובץ הנבחר הוא מספריה אחרת. העתק לספריית המדיה?", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                        ToCopy = True
                    Else
                        Exit Sub
                    End If
                End If
                Dim Files() As String = .FileNames
                For i As Int32 = 0 To Files.Length - 1
                    If ToCopy Then ModFiles.CopyFileToSelectDir(Files(i), .InitialDirectory)

                    Dim fi As New FileInfo(Files(i))
                    Dim str As String = fi.Name
                    lstFileNames.Items.Add(str)
                Next
                RefreshTxtFileName()
            End If
        End With
        ' Totals the duration of every listed file, not only the new ones: 12.6 s and 3.7 s make
        ' 16.3, stored as 16.
        Dim dd As Single = 0
        With lstFileNames.Items
            For i As Int16 = 0 To .Count - 1
                dd = dd + ModPublics.Amp1.GetAudioDuration(ModPublics.MainPath & "Media\" + lstFileNames.Items(i))
            Next
        End With
        ' The bound column holds whole seconds, and Mono throws on a fraction.
        lblAlarmDuration.Text = CInt(dd).ToString


    End Sub

    Private Sub btnDeleteAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAudio.Click
        Dim d As Int16 = lstFileNames.SelectedIndex
        If d >= 0 Then
            Dim tmpStr As String = lstFileNames.Items.Item(d)
            ' Subtracts the removed file's duration and rounds: 16 - 3.7 gives 12.3, stored as 12.
            lblAlarmDuration.Text = CInt(Val(lblAlarmDuration.Text) - ModPublics.Amp1.GetAudioDuration(ModPublics.MainPath & "Media\" & tmpStr)).ToString
            lstFileNames.Items.RemoveAt(d)
            RefreshTxtFileName()
        End If
    End Sub

    Private Sub nudVolume_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVolume.ValueChanged
        ' Only the user's changes reach the player. The title then shows the new volume.
        If nudVolume.Focused Then
            ModPublics.Amp1.prVolume = Convert.ToInt32(nudVolume.Value)
            UpdateTitle()
        End If
    End Sub

    Private Sub ucPrivateEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates the Media folder when it is missing, before any file is looked up in it.
        If Not Directory.Exists(ModPublics.MainPath & "Media\") Then _
            Directory.CreateDirectory(ModPublics.MainPath & "Media\")
        RefreshBinding()
        UpdateTitle()
        ModPublics.Amp1.MediaStop()
    End Sub

    Private Sub lblDayOfWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDayOfWeek.Click

    End Sub

    Private Sub lblDayOfWeek_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDayOfWeek.TextChanged
        ' Needs at least seven characters. Character i checks chkDay(i+1), so "0*00000" checks
        ' only chkDay2.
        If AfterLoad = False Then Exit Sub
        Dim t As String = lblDayOfWeek.Text
        Dim chk As New CheckBox
        For i As Int16 = 0 To 6
            chk = pnlDayOfWeek.Controls("chkDay" & (i + 1).ToString)
            chk.Checked = (t(i) = "*")
        Next
    End Sub


    Private Sub chkDay_CheckedChanged(ByVal chk As CheckBox, ByVal e As System.EventArgs) Handles chkDay1.CheckedChanged, chkDay2.CheckedChanged, chkDay3.CheckedChanged, chkDay4.CheckedChanged, chkDay5.CheckedChanged, chkDay6.CheckedChanged, chkDay7.CheckedChanged
        ' Only the clicked box rebuilds the string. Boxes set by lblDayOfWeek_TextChanged have no
        ' focus and stop here.
        If chk.Focused = False Then Exit Sub
        Dim txt As String = ""
        Dim tmpChk As CheckBox
        ' Reads all seven boxes in order: days 1 and 7 on gives "*00000*". Writing the label
        ' stores it in Day_of_Week through the binding.
        For i As Int16 = 1 To 7
            tmpChk = pnlDayOfWeek.Controls("chkDay" & i.ToString)
            If tmpChk.Checked = False Then
                txt = txt & "0"
            ElseIf tmpChk.Checked = True Then
                txt = txt & "*"
            End If
        Next
        lblDayOfWeek.Text = txt
    End Sub

#End Region
End Class
