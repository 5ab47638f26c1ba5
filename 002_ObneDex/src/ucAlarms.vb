' Hosts an alarm screen that combines a private-events list and a Hebrew monthly calendar, and
' plays audio for whichever enabled alarm is currently active. Setting conCivilDate or conPlace
' pushes the value into the embedded calendar. In mode 0, a date change also triggers
' Refresh_PrivateEvents, which filters DtPrivateEvents, selects the matching list row and passes
' the row's file list to RefreshAudio. conState holds the mode (0, 1 or 2), persists it in
' My.Settings, enables or disables the timer and the child controls, and keeps the radio buttons
' in step with the mode.
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModHebDate
Imports Zmanim_Info_2013.ModFiles
Imports Zmanim_Info_2013.modDllPublics

Public Class ucAlarms
    Public ucEvents1 As New ucPrivateEvents
    Public ucMonthlyCal1 As ucMonthlyCal_A

    ''' <summary>
    ''' Raised with this control's own Name, so listeners see this control as the sender rather than
    ''' the inner calendar.
    ''' </summary>
    Public Event CivilDate_Changed(ByVal selCivilDate As Civil_Date, ByVal UcName As String)
    ''' <summary>
    ''' Remembers the last playlist started, so RefreshAudio does not restart audio that is already
    ''' playing the same files.
    ''' </summary>
    Dim LastFileNameList As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ucEvents1.Dock = DockStyle.Fill
        pnlOneTable.Controls.Add(ucEvents1)

        pnlToolsLower.BackColor = Sel_Back_Color

        ucMonthlyCal1 = New ucMonthlyCal_A
        With ucMonthlyCal1
            .conForeColor = sel_Fore_Color
            .conBackColor = Sel_Back_Color
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
            .Dock = DockStyle.Fill
            .BringToFront()
            .conHebAndCivil = False
            .conCalendarType = "Hebrew"
            ' The calendar's date changes reach outside listeners only through this handler, which
            ' re-raises them.
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
        End With
        pnlCalendar.Controls.Add(ucMonthlyCal1)
    End Sub

    Public Property conState() As Byte
        Get
            Return My.Settings.AlarmsFormState
        End Get
        Set(ByVal value As Byte)
            My.Settings.AlarmsFormState = value
            setLblTimerTexts()
            ' Mode 0 stops audio and the timer and unlocks editing. Mode 1 runs the timer but
            ' still lets the calendar be changed. Mode 2 runs the timer and locks both child
            ' controls.
            Select Case My.Settings.AlarmsFormState
                Case 0
                    Amp1.MediaStop()
                    frmMain.tmrCalendar.Enabled = False
                    ucMonthlyCal1.Enabled = True
                    ucEvents1.Enabled = True
                    ucEvents1.lblState.Visible = True
                    ucEvents1.UpdateTitle()

                Case 2
                    frmMain.tmrCalendar.Enabled = True
                    ucMonthlyCal1.Enabled = False
                    ucEvents1.Enabled = False
                    ucEvents1.lblState.Visible = False

                Case 1
                    frmMain.tmrCalendar.Enabled = True
                    ucMonthlyCal1.Enabled = True
                    ucEvents1.Enabled = False
                    ucEvents1.lblState.Visible = False

            End Select

            ' Setting Checked here from code fires rbn_CheckedChanged, but that handler acts only
            ' on a focused button, so this does not recurse.
            Select Case value
                Case 0
                    rbnEdit.Checked = True
                Case 1
                    rbnSimulate.Checked = True
                Case 2
                    rbnRealTime.Checked = True
            End Select
        End Set
    End Property

    Private Sub Table_Changed_Sub(ByVal SelFileName As String)
        ucEvents1.prFileName = SelFileName
    End Sub

    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As Civil_Date, ByVal UcName As String)
        RaiseEvent CivilDate_Changed(selCivildate, Me.Name)
    End Sub
    Private Sub pnlOneTable_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private myCivilDate As Zmanim_Info_2013.CSS.Civil_Date
    Public Property conCivilDate() As Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal value As Civil_Date)

            ' Only the calendar day is compared. For example, changing 10:00 to 11:00 on the same
            ' date takes the Else branch, which updates the hour only and skips the Hebrew-date
            ' conversion.
            Dim myblnIsSameDay As Boolean = True
            myblnIsSameDay = myblnIsSameDay And myCivilDate.Day = value.Day
            myblnIsSameDay = myblnIsSameDay And myCivilDate.Month = value.Month
            myblnIsSameDay = myblnIsSameDay And myCivilDate.Year = value.Year

            myCivilDate = value
            ' Events are re-evaluated only when the main form is in mode 0. In other modes, only
            ' the calendar and the Hebrew date follow the new value.
            If frmMain.conMode = 0 Then
                Refresh_PrivateEvents()
            End If
            If Not myblnIsSameDay Then
                myHebDate = CivilDateToHebrew_Date(myCivilDate, myPlace.nTimeZone)
                ucMonthlyCal1.conCivilDate = myCivilDate
            Else
                ucMonthlyCal1.SetTime(myCivilDate.Hours)
                myHebDate.Hours = myCivilDate.Hours
            End If

        End Set
    End Property
    Dim myHebDate As Hebrew_Date
    Public Sub Refresh_PrivateEvents()
        '=========== Private Events Refresh=======>
        Dim blnShowMsg As Boolean = True
        ' Runs before the filter below and takes blnShowMsg by reference. It presumably marks
        ' which rows have Status True at this date and place.
        SetStatus(conCivilDate, conPlace, blnShowMsg)
        With DtPrivateEvents.DefaultView
            .RowFilter = "Alarm_Enable = 'True' AND Status = 'True'"
            Dim FileNameList As String
            ' When several alarms are active, only the first row in the filtered view decides the
            ' volume, the audio and the selected list row.
            If .Count > 0 Then
                Dim sVolume As Object = .Item(0).Item("Alarm_Volume")
                ' Val turns a non-numeric value into 0. A value above 255 makes CByte throw.
                Amp1.prVolume = CByte(Val(sVolume))
                FileNameList = .Item(0).Item("AudioFileName").ToString
                If FileNameList.Trim = "" Then FileNameList = "NoAudio"

                Dim Values(1) As String
                Values(0) = .Item(0).Item("DateSort").ToString
                Values(1) = .Item(0).Item("Time_Start").ToString

                ' dvEvents.Find needs that view to be sorted on the date and start-time columns in
                ' this order. If no row matches, it returns -1, and setting SelectedIndex to -1
                ' leaves the list with nothing selected.
                Dim sort() As String = Values
                Dim index As Int16 = ucEvents1.dvEvents.Find(sort)

                ucEvents1.lstEvents.SelectedIndex = index
            Else
                FileNameList = "NoAudio"
                ucEvents1.lstEvents.ClearSelected()
            End If
            RefreshAudio(FileNameList)
        End With
        '<======= Private Events Refresh=========
    End Sub

    ''' <summary>
    ''' "NoAudio" is the sentinel for silence. Any other value is a "~"-separated list of file names
    ''' under MainPath's Media folder. For example, "a.mp3~b.wav" becomes two full paths.
    ''' </summary>
    Private Sub RefreshAudio(ByVal FileNameList As String)
        ' Nothing happens until the player reports ready, so a refresh that arrives earlier is
        ' simply dropped.
        If Not Amp1.IsReady Then Exit Sub
        If FileNameList <> "NoAudio" Then
            ' Playback restarts only when the playlist differs from the last one or the player is
            ' no longer running, so repeated refreshes with the same alarm leave the sound
            ' uninterrupted.
            If LastFileNameList <> FileNameList Or Amp1.currentState <> cAdvanceMediaPlayer.PlayState.Running Then
                LastFileNameList = FileNameList
                Dim FileArr As String() = Split(FileNameList, "~")
                For i As Int16 = 0 To FileArr.Length - 1
                    FileArr(i) = MainPath & "Media\" & FileArr(i)
                Next
                Amp1.prPlayListFiles = FileArr
                Dim st As Object = Amp1.currentState
                Amp1.Play()
                st = Amp1.currentState
                st = st
            End If
        Else
            Amp1.MediaStop()
            ' Clearing the remembered list lets the next alarm start even if it uses the same
            ' files as before.
            LastFileNameList = ""
        End If
    End Sub
    Public Sub setLblTimerTexts()

        ' Shows a Hebrew explanation of how time and date are driven in the current mode.
        Select Case conState
            Case 2
                lblState.Text = "השעה והתאריך נקבעים על פי השעון הפנימי של המחשב, ואין אפשרות לשנות אותם ."
            Case 1
                lblState.Text = "השעה נקבעת על פי השעון המוצג בצד שמאל אשר ניתן לשינוי ידני." _
                       & vbCrLf & "התאריך יקבע על הפקדים."
            Case 0
                lblState.Text = "השעה והתאריך מוקפאים, רק עריכת האירועים אפשרית"
        End Select
    End Sub

    Private myPlace As Zmanim_Info_2013.CSS.PlaceProperties
    Public Property conPlace() As PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As PlaceProperties)
            myPlace = value

            ucMonthlyCal1.conPlace = myPlace
        End Set
    End Property

    Private myCalendarType As String
    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            myCalendarType = value
            ucMonthlyCal1.conCalendarType = myCalendarType
        End Set
    End Property

    Private myRightToLeft As String
    Public Property conRightToLeft() As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            myRightToLeft = value
            ucMonthlyCal1.conRightToLeft = myRightToLeft
        End Set
    End Property

    Private Sub ucAlarms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Looping with AutoStart keeps the alarm sound repeating until a refresh or a switch to
        ' mode 0 stops it.
        With Amp1
            .AutoStart = True
            .prIsLoop = True
            .prDeviceIndex = My.Settings.AudioDeviceIndex
        End With

        ' The calendar's deferred sizing runs only after this flag is set, once the control has
        ' loaded.
        ucMonthlyCal1.AfterLoad = True
        ucMonthlyCal1.uc_SizeChanged()
        Me.Refresh()
    End Sub

    Private Sub cmbAudioDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAudioDevices.SelectedIndexChanged
        ' The Focused check means only a user's choice is saved. Filling or setting the combo from
        ' code does not overwrite the stored device.
        If cmbAudioDevices.Focused Then
            My.Settings.AudioDeviceIndex = CByte(cmbAudioDevices.SelectedIndex)
            Amp1.prDeviceIndex = My.Settings.AudioDeviceIndex
        End If
    End Sub
    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
    End Sub
    Private Sub rbn_CheckedChanged(ByVal rbn As RadioButton, ByVal e As System.EventArgs) Handles rbnEdit.CheckedChanged, rbnSimulate.CheckedChanged, rbnRealTime.CheckedChanged
        ' Acting only on the focused, newly checked button ignores the unchecking of the previous
        ' button and any change made from code in conState.
        If rbn.Focused And rbn.Checked Then
            Select Case rbn.Name
                Case rbnEdit.Name
                    conState = 0
                Case rbnSimulate.Name
                    conState = 1
                    ' The events table is saved to its file whenever the mode leaves editing, so
                    ' edits are stored before the timer starts driving alarms.
                    SaveSimpleDataTable(ucEvents1.prFileName, DtPrivateEvents)
                Case rbnRealTime.Name
                    conState = 2
                    SaveSimpleDataTable(ucEvents1.prFileName, DtPrivateEvents)

            End Select
        End If
    End Sub
End Class
