' Builds the main calendar window and restores the user's saved state. The constructor creates
' five calendar and alarm controls inside pnlCalendar. The Load handler then reads settings, opens
' the location, reference, zmanim and private-events tables, checks the license, and sets the
' current date and period. Every date picked in a child control comes back through
' CivilDate_Changed_Sub, and the conLocation setter pushes a new place to all five controls. The
' closing handler writes settings and tables back, asks whether to save an edited zmanim table,
' and ends the process.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.ModFiles
Imports Zmanim_Info_2013.modDllPublics
Imports Zmanim_Info_2013.ModCivilDate
Imports Microsoft.VisualBasic
Imports System.Drawing.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the load routine shows the matching label and checks the clock before it goes on.
    ''' At False it only hides that label.
    ''' </summary>
    Private כבדהו_וחשדהו As Boolean = False
    Friend GateToZmanim As New Gate("Sky_View_Website")
    Friend myLicense_Stage As Byte = 0
    Friend myMode As Byte = 0
    ''' <summary>
    ''' Set True while the form is closing, and reset to False only if the close is cancelled.
    ''' </summary>
    Public ForceClosing As Boolean = False
#Region " תהליכים להקשרת היומן השבועי, היומן החדשי ולוח השנה שנתי וסיכום יום "
    ''' <summary>
    ''' Julian day values for noon on the first day of fixed years, taken in the location's time
    ''' zone. Field initializers run before the constructor body, so they use whatever conLocation
    ''' returns at that moment.
    ''' </summary>
    Private Jd2005 As Double = CivilDateToJD(CivilDate(2005, 1, 1, 12), conLocation.nTimeZone)
    Private Jd2010 As Double = CivilDateToJD(CivilDate(2010, 1, 1, 12), conLocation.nTimeZone)
    Private Jd2013 As Double = CivilDateToJD(CivilDate(2013, 1, 1, 12), conLocation.nTimeZone)
    Private Jd2014 As Double = CivilDateToJD(CivilDate(2014, 1, 1, 12), conLocation.nTimeZone)
    Private Jd2020 As Double = CivilDateToJD(CivilDate(2020, 1, 1, 12), conLocation.nTimeZone)
    ''' <summary>
    ''' Builds the yearly view and wires its date-change and double-click events. Unlike the other
    ''' four controls it is not hidden when created, so it is the one shown until a period is
    ''' chosen.
    ''' </summary>
    Private Sub CreateYearCalendar()
        ucYearlyCal1 = New ucYearlyCal
        With ucYearlyCal1
            .Point = New Point(999, 999)
            .Dock = System.Windows.Forms.DockStyle.Fill
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
            AddHandler .uc_DoubleClick, AddressOf DoubleClick_sub
            pnlCalendar.Controls.Add(ucYearlyCal1)
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
            .conFont = New Font("Tahoma", 12)
        End With
    End Sub
    ''' <summary>
    ''' Builds the monthly view hidden. All five controls fill pnlCalendar, so only the visible one
    ''' is seen.
    ''' </summary>
    Private Sub CreateMonthlyCalendar()
        ucMonthlyCal1 = New ucMonthlyCal_New
        With ucMonthlyCal1
            .Point = New Point(999, 999)
            .Dock = System.Windows.Forms.DockStyle.Fill
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
            AddHandler .uc_DoubleClick, AddressOf DoubleClick_sub
            pnlCalendar.Controls.Add(ucMonthlyCal1)
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
            .conFont = New Font("Arial", 12)
            .Visible = False
        End With
    End Sub
    Private Sub CreateWeeklyCalendar()
        ucWeeklyCal1 = New ucWeeklyCal
        With ucWeeklyCal1
            .Dock = System.Windows.Forms.DockStyle.Fill
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
            AddHandler .uc_DoubleClick, AddressOf DoubleClick_sub
            pnlCalendar.Controls.Add(ucWeeklyCal1)
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
            .conFont = New Font("Arial", 12)
            .Visible = False
        End With
    End Sub
    ''' <summary>
    ''' The alarms control raises only date changes, not double-clicks. Its conState also decides
    ''' how CivilDate_Changed_Sub treats every date change.
    ''' </summary>
    Private Sub CreateEventsControl()
        ucAlarms1 = New ucAlarms
        With ucAlarms1
            .Dock = System.Windows.Forms.DockStyle.Fill
            .Visible = False
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
            pnlCalendar.Controls.Add(ucAlarms1)
        End With
    End Sub
    ''' <summary>
    ''' The daily view reports only date changes back to the form.
    ''' </summary>
    Private Sub CreateDailyCalendar()
        ucDailyCal1 = New ucDailyCal
        With ucDailyCal1
            .Dock = System.Windows.Forms.DockStyle.Fill
            .Visible = False
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
            pnlCalendar.Controls.Add(ucDailyCal1)
        End With
    End Sub
    ''' <summary>
    ''' A double-click on a day makes that day current and sets conPeriod to 0.
    ''' </summary>
    Public Sub DoubleClick_sub(ByVal selCivilDate As Civil_Date)
        Me.ConCivilDate = selCivilDate
        conPeriod = 0
    End Sub
    ''' <summary>
    ''' The single handler for date changes from all five controls. The alarm state decides whether
    ''' and how the new date is applied.
    ''' </summary>
    Public Sub CivilDate_Changed_Sub(ByVal selCivilDate As Civil_Date, ByVal UcName As String)
        Select Case ucAlarms1.conState
            Case 0
                ' In state 0 the picked day takes the hour of the current date, so only the day
                ' changes.
                selCivilDate.Hours = ConCivilDate.Hours
                ConCivilDate = selCivilDate
            Case 2
                ' State 2 refuses the change unless the user agrees to switch to state 1.
                ' Declining leaves the current date as it is. The right-aligned, RTL flags lay out
                ' the Hebrew text.
                If MsgBox("אי אפשר לשנות תאריך במצב זמן אמת" & vbNewLine & "האם ברצונך לעבור למצב סימולציה?", vbYesNo Or vbMsgBoxRight Or vbMsgBoxRtlReading) = MsgBoxResult.Yes Then
                    ucAlarms1.conState = 1
                    ConCivilDate = selCivilDate
                End If
            ' In state 1 the picked date is used as given, including its hour.
            Case 1
                ConCivilDate = selCivilDate
        End Select


    End Sub

#End Region
    ''' <summary>
    ''' The setter needs all five child controls to exist, because it passes the place to each of
    ''' them. The constructor creates them before Load assigns a location.
    ''' </summary>
    Public Property conLocation() As PlaceProperties
        Get
            Return myLocation
        End Get
        Set(ByVal Value As PlaceProperties)
            myLocation = Value
            ucDailyCal1.conPlace = myLocation
            ucWeeklyCal1.conPlace = myLocation
            ucMonthlyCal1.conPlace = myLocation
            ucYearlyCal1.conPlace = myLocation
            ucAlarms1.conPlace = myLocation
            ' After the children are updated, the status label is refreshed and the options form
            ' is told which place is selected.
            SetLblStateText()
            frmOptions.SignSelectPlace(myLocation)
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent must run first, because every Create routine adds its control to
    ''' pnlCalendar.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CreateDailyCalendar()
        CreateWeeklyCalendar()
        CreateMonthlyCalendar()
        CreateYearCalendar()
        CreateEventsControl()
    End Sub

    ''' <summary>
    ''' Returns Ok when the zmanim table has no unsaved edits, Yes when the user saved it, and No
    ''' when the user declined.
    ''' </summary>
    Public Function ZmanimTableAlramAboutChange() As MsgBoxResult
        Dim Result As MsgBoxResult = MsgBoxResult.Ok
        If ZmanimTableChangedDll Then    'This is a boolean variable that is true if the current zmanim table was changed.
            Dim Res As MsgBoxResult
            ' InterfaceLanguage 1 gets the Hebrew prompt, and every other value gets English.
            If InterfaceLanguage <> 1 Then
                Res = MsgBox(My.Settings.ZmanimFileName & vbNewLine & "Zmanim file was changed. to you want to save it?", MsgBoxStyle.YesNo, My.Settings.ZmanimFileName)
            Else
                Res = MsgBox(My.Settings.ZmanimFileName & vbNewLine & "קובץ הלוח שונה. האם ברצונך לאחסנו בכונן?", MsgBoxStyle.YesNo, My.Settings.ZmanimFileName)
            End If
            Select Case Res
                Case MsgBoxResult.Yes
                    ' Writes DtZmanim to the current zmanim file under MainPath\ZmanimTables.
                    ZmanimTable_Save_Or_Open(MainPath & "ZmanimTables\" & My.Settings.ZmanimFileName, OpenMode.Output, DtZmanim, True)
                    Result = MsgBoxResult.Yes
                Case Else   ' returns to the original situation without saving the changes.
                    ' Any answer but Yes reloads the file into DtZmanim, which throws away the
                    ' in-memory edits.
                    ZmanimTable_Save_Or_Open(MainPath & "ZmanimTables\" & My.Settings.ZmanimFileName, OpenMode.Input, DtZmanim, True)
                    Result = MsgBoxResult.No
            End Select
        Else    ' If ZmanimTableChanged is not True it means that there no changes, therefore the program can be closed.
        End If
        Return Result
    End Function

#Region " פונקציות אתחול לתחילת הפעלת התכנית "

    ''' <summary>
    ''' The order matters. Configuration and font sizes go into My.Settings before the single Save
    ''' call below.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveOrOpenConfiguration(OpenMode.Output)
        ' Next is for set private events window to turn off the strret light and the sign for the next event.
        ucAlarms1.ucEvents1.tsbOKClick()
        ' Each view's table font size is stored so the load routine can rebuild the same fonts
        ' next time.
        My.Settings.ucDaily_FontSize = ucDailyCal1.ucTables1.dgTable.DefaultCellStyle.Font.Size
        My.Settings.ucWeekly_FontSize = ucWeeklyCal1.ucTables1.dgTable.DefaultCellStyle.Font.Size
        My.Settings.ucMnthly_FontSize = ucMonthlyCal1.ucTables1.dgTable.DefaultCellStyle.Font.Size
        My.Settings.ucYearly_FontSize = ucYearlyCal1.ucTables1.dgTable.DefaultCellStyle.Font.Size
        ForceClosing = True

        Dim Response As MsgBoxResult = ZmanimTableAlramAboutChange()
        ' Only an Ignore response cancels the close and clears ForceClosing again.
        If Response = MsgBoxResult.Ignore Then
            e.Cancel = True
            ForceClosing = False
        End If

        ' Settings and the private events table are written whatever the zmanim answer was. Audio
        ' is stopped before End ends the process.
        My.Settings.Save()
        SaveSimpleDataTable(ucAlarms1.ucEvents1.prFileName, DtPrivateEvents)
        Amp1.MediaStop()
        End
    End Sub

    Private Sub frmMain_New_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me_Load_Sub()
    End Sub


#End Region

#Region " תהליכים לשליטה בגדלי וביסות אובייקטים "

    ' Cnt הוא האובייקט שהוזז או שהייסט שלו השתנה.
    Private Sub OrderObjects(ByVal Xshift As Short)
        Dim X As Short = Me.Width - 10 + Xshift
    End Sub
    ''' <summary>
    ''' Moves Cnt so its right edge lands at X and returns the new Left. That value is the X for the
    ''' next control placed to its left.
    ''' </summary>
    Private Function LocateObject(ByVal X As Short, ByRef Cnt As Control) As Short
        Cnt.Left = X - Cnt.Width
        Return Cnt.Left
    End Function

#End Region

    ''' <summary>
    ''' Skips the event while the form is hidden or minimized, so the minimized position is never
    ''' stored. AfterLoad also keeps the position from being saved during the load.
    ''' </summary>
    Private Sub frmMain_New_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If Not Me.Visible Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If AfterLoad Then
            ucMonthlyCal1.uc_SizeChanged()
            My.Settings.Location = Me.Location
        End If
    End Sub

    Private Sub frmMain_MinimumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MinimumSizeChanged
    End Sub

    ''' <summary>
    ''' Same guards as the location handler. Because AfterLoad is still False when the load sets
    ''' Size, that assignment does not write itself back into settings.
    ''' </summary>
    Private Sub frmMain_New_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not Me.Visible Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If AfterLoad Then
            ucMonthlyCal1.uc_SizeChanged()
            My.Settings.MeSize = Me.Size
        End If
    End Sub

    Private Sub pnlUpper_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        OrderObjects(pnlUpper.HorizontalScroll.Value)
    End Sub

    ''' <summary>
    ''' A missing file shows a message and returns, leaving DtLocations as it was.
    ''' </summary>
    Public Sub OpenLocationsTable(ByVal FileName As String)
        If Not FileExist(FileName) Then MsgBox("הקובץ לא נמצא" & vbNewLine & FileName) : Exit Sub

        OpenSimpleDataTable(FileName, DtLocations)
        ' The location table gets these four columns with the given types and defaults.
        AddColumnToTable(DtLocations, "Seconds_addition_to_Sunrise", GetType(String), "")
        AddColumnToTable(DtLocations, "Seconds_addition_to_Sunset", GetType(String), "")
        AddColumnToTable(DtLocations, "Consider_Height_On_Sunset", GetType(Boolean), False)
        AddColumnToTable(DtLocations, "Candle_Light_Time", GetType(String), False)
    End Sub

    ''' <summary>
    ''' Input copies settings into the globals and child controls. Output copies them back and saves
    ''' the daily splitter position. The place itself is restored by the load routine, not here.
    ''' </summary>
    Private Sub SaveOrOpenConfiguration(ByVal OpenMode As OpenMode)
        With My.Settings
            Select Case OpenMode
                Case OpenMode.Input
                    My.Settings.ZmanimFileName = .ZmanimFileName
                    InterfaceLanguage = .InterfaceLanguage
                    Location = .Location
                    conClock = .Clock
                    TextLanguage = .TextLanguage
                    ' Any mode other than 0 forces the weekly and monthly views to "Calendar" in
                    ' settings before they are applied.
                    If conMode <> 0 Then
                        .ucWeeklyCal1_ViewOption = "Calendar"
                        .ucMonthlyCal1_ViewOption = "Calendar"
                    End If
                    ucDailyCal1.ConViewOption = .ucDailyCal1_ViewOption
                    ucWeeklyCal1.ConViewOption = .ucWeeklyCal1_ViewOption
                    ucMonthlyCal1.ConViewOption = .ucMonthlyCal1_ViewOption
                    ucYearlyCal1.ConViewOption = .ucYearlyCal1_ViewOption
                    conCalendarType = .sel_Calendar_Type
                    conRightToLeft = .Sel_RightToLeft
                Case OpenMode.Output
                    .PlaceName = myLocation.HebName
                    .Region = conLocation.sRegion
                    .ZmanimFileName = My.Settings.ZmanimFileName
                    .InterfaceLanguage = InterfaceLanguage
                    .TextLanguage = TextLanguage
                    .ucDailyCal1_ViewOption = ucDailyCal1.ConViewOption
                    .ucWeeklyCal1_ViewOption = ucWeeklyCal1.ConViewOption
                    .ucMonthlyCal1_ViewOption = ucMonthlyCal1.ConViewOption
                    .ucYearlyCal1_ViewOption = ucYearlyCal1.ConViewOption
                    ucDailyCal1.SaveSplitterDistance()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Gives the clock name for i = 0 or 1 in the text language. For example, i = 1 with
    ''' TextLanguage 0 gives "Summer Time". Any other i gives an empty string.
    ''' </summary>
    Public Function sSummerClockName(ByVal i As Byte) As String
        Dim sReturn As String = ""
        Select Case TextLanguage
            Case 1
                Select Case i
                    Case 0 : sReturn = "שעון חורף"
                    Case 1 : sReturn = "שעון קיץ"
                End Select
            Case Else
                Select Case i
                    Case 0 : sReturn = "Winter Time"
                    Case 1 : sReturn = "Summer Time"
                End Select
        End Select
        Return sReturn
    End Function

    Private Sub Me_Load_Sub()
        If כבדהו_וחשדהו Then
            lblכבדהו_וחשדהו.Visible = True
            If Now > #6/1/2011# Then
                For n As Short = 0 To 4
                    MsgBox("")
                Next
                End
            End If
        Else
            lblכבדהו_וחשדהו.Visible = False
        End If
        ' myCivilDate holds a fixed year-999 value until the current date is assigned near the end
        ' of the load.
        myCivilDate = CivilDate(999, 9, 9, 9.999)
        Visible = True
        ' Every file path below is built from MainPath, so it must be set first.
        MainPath = My.Application.Info.DirectoryPath & "\"
        Events_Tables_FileName = MainPath & "Events_Tables.txt"
        My.Application.SaveMySettingsOnExit = True
        Size = My.Settings.MeSize
        ' Reads language, clock and view settings before the tables are opened and the location is
        ' set.
        SaveOrOpenConfiguration(OpenMode.Input)
        Return_Midnight_If_No_Setting = My.Settings.Return_Midnight_If_No_Setting
        ' In mode 0 the events file path is fixed. If the file is missing, an empty table is
        ' created and saved at once, so the file exists for the next start.
        Select Case conMode
            Case 0
                My.Settings.EventsFileName = MainPath & "EventsTables\AllYear.Events"
                If FileExist(My.Settings.EventsFileName) Then
                    DtPrivateEvents = OpenPrivateEventsTable(My.Settings.EventsFileName)
                Else
                    My.Settings.EventsFileName = MainPath & "EventsTables\AllYear.Events"
                    DtPrivateEvents = CreateNewTable("New_Table")
                    SaveSimpleDataTable(My.Settings.EventsFileName, DtPrivateEvents)
                End If
                ucAlarms1.ucEvents1.prFileName = My.Settings.EventsFileName
        End Select

        Dim sSelCulture As String

        ' With automatic selection, a default input language of "Hebrew (Israel)" picks 1 for both
        ' languages, and anything else picks 0.
        If My.Settings.AutoLanguageSelection Then
            sSelCulture = InputLanguage.DefaultInputLanguage.Culture.EnglishName
            Select Case sSelCulture
                Case "Hebrew (Israel)"
                    InterfaceLanguage = 1
                    TextLanguage = 1
                Case Else
                    InterfaceLanguage = 0
                    TextLanguage = 0
            End Select
        End If
        ' This forces TextLanguage to 1, overriding both the saved value and the automatic choice
        ' above.
        TextLanguage = 1

        ' Open Location tables and create DtLocation.
        If Not FileExist(MainPath & "GeneralData\" & My.Settings.LocationFileName) Then
            ' A missing location file falls back to World.plc. OpenLocationsTable still reports
            ' the error if that file is also absent.
            My.Settings.LocationFileName = "World.plc"
        End If
        OpenLocationsTable(MainPath & "GeneralData\" & My.Settings.LocationFileName)
        ' The reference table is read from disk when present, otherwise built fresh.
        If FileExist(MainPath & "GeneralData\DtRefTable.txt") Then
            OpenSimpleDataTable(MainPath & "GeneralData\DtRefTable.txt", modRef.dtRef)
        Else
            Create_New_Ref_Table()
        End If
        ' The options form's location list is bound to the default view of DtLocations, so it
        ' shows whatever that table holds.
        dvLocations = DtLocations.DefaultView
        frmOptions.cmbLocations.DataSource = dvLocations

        ' A missing zmanim file falls back to Ashkenazi.UniZman before the table is loaded.
        If Not FileExist(MainPath & "ZmanimTables\" & My.Settings.ZmanimFileName.ToString.Trim) Then
            My.Settings.ZmanimFileName = "Ashkenazi.UniZman"
        End If
        conDtZmanim = GetDtZmanim(My.Settings.ZmanimFileName)

        conShowPrivateEvents = My.Settings.ShowPrivateEvents


        SetLblStateText()

        ' Assigning through the property updates all five child controls, the status label and the
        ' options form.
        Me.conLocation = NameToLocationProperties(My.Settings.PlaceName, My.Settings.Region, False, DtLocations, False)
        Me.ConInterfaceLanguage = My.Settings.InterfaceLanguage

        If Now > #9/29/2008# And conLicense_Stage = 0 Then
        End If

        ' Rebuilds cell and header fonts from the sizes stored when the form last closed.
        ucDailyCal1.ucTables1.dgTable.DefaultCellStyle.Font = New Font("S", My.Settings.ucDaily_FontSize)
        ucWeeklyCal1.ucTables1.dgTable.DefaultCellStyle.Font = New Font("Tahoma", My.Settings.ucWeekly_FontSize)
        ucMonthlyCal1.ucTables1.dgTable.DefaultCellStyle.Font = New Font("Tahoma", My.Settings.ucMnthly_FontSize)
        ucYearlyCal1.ucTables1.dgTable.DefaultCellStyle.Font = New Font("Tahoma", My.Settings.ucYearly_FontSize)
        ucDailyCal1.ucTables1.dgTable.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", My.Settings.ucDaily_FontSize)
        ucWeeklyCal1.ucTables1.dgTable.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", My.Settings.ucWeekly_FontSize)
        ucMonthlyCal1.ucTables1.dgTable.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", My.Settings.ucMnthly_FontSize)
        ucYearlyCal1.ucTables1.dgTable.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", My.Settings.ucYearly_FontSize)
        ' Mono does not resize the headers for the restored font, and draws no text in a header
        ' lower than it (ucTables sizes the rows the same way).
        For Each dg As DataGridView In {ucDailyCal1.ucTables1.dgTable, ucWeeklyCal1.ucTables1.dgTable, ucMonthlyCal1.ucTables1.dgTable, ucYearlyCal1.ucTables1.dgTable}
            dg.ColumnHeadersHeight = dg.ColumnHeadersDefaultCellStyle.Font.Height + 8
        Next

        ' ModLicence
        Read_UserName_Email_ManagerCode_From_Registry(conMode)
        ' The serial comes from the disk serial number. In mode 0 a fixed suffix is added and the
        ' window title is set.
        Serial_Code = Get_Serial_Number_Of_Disk_Num_0()
        Select Case conMode
            Case 0
                Serial_Code &= "Zman" & CShort(74).ToString
                Text = "תוכנת חזון שמים - נט 4 - זמנים גירסא " & VersionNum.ToString
        End Select
        ' Stage 2 is kept as it is. Otherwise the stage becomes 1 only when the client code made
        ' from the serial matches the stored manager code, and 0 in every other case.
        If conLicense_Stage <> 2 Then
            If Create_Client_Code_20_Letters(Serial_Code) = Licenese_ManagerCode Then
                conLicense_Stage = 1
            Else
                conLicense_Stage = 0
            End If
        End If

        My.Settings.Save()
        Amp1.prDeviceIndex = My.Settings.AudioDeviceIndex
        ' The saved alarm state is restored here, and it later governs how CivilDate_Changed_Sub
        ' handles date changes.
        ucAlarms1.conState = My.Settings.AlarmsFormState
        With ucAlarms1
            .setLblTimerTexts()

            ' This ensures that the ucAlarms control is inited.
            Dim asAudioDeviceNames() As String = Amp1.prGetDeviceNames
            Dim index As Short
            .cmbAudioDevices.Items.Clear()

            For index = 0 To asAudioDeviceNames.Length - 1
                .cmbAudioDevices.Items.Add(asAudioDeviceNames(index))
            Next index
            ' A saved device index past the end of the list resets to 0, including when the list
            ' is empty. A selection is made only when at least one device exists.
            If My.Settings.AudioDeviceIndex > .cmbAudioDevices.Items.Count - 1 Then My.Settings.AudioDeviceIndex = 0
            If .cmbAudioDevices.Items.Count > 0 Then .cmbAudioDevices.SelectedIndex = My.Settings.AudioDeviceIndex

        End With
        ' The monthly and weekly views get the same fore, back and holiday colours. Only the
        ' monthly view is also set to right-to-left.
        With ucMonthlyCal1
            .conForeColor = sel_Fore_Color
            .conBackColor = Color.FromArgb(254, 254, 254)
            .conRightToLeft = "RightToLeft"
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
        End With

        With ucWeeklyCal1
            .conForeColor = sel_Fore_Color
            .conBackColor = Color.FromArgb(254, 254, 254)
            .conShabat_Chag_BackColor = Shabat_Chag_BackColor
            .conShabat_Chag_ForeColor = Shabat_Chag_ForeColor
        End With
        conDayNameProperties = My.Settings.DayNameProperties


        ' AfterLoad is set before the date is assigned, so the resize and move handlers start
        ' saving size and location from here on.
        AfterLoad = True
        Dim nowDate = Now
        ' The current date carries the time of day as fractional hours. For example, 14:30 becomes
        ' 14.5.
        Me.ConCivilDate = CivilDate(nowDate.Year, nowDate.Month, nowDate.Day, nowDate.TimeOfDay.TotalHours)
        ' The year events table is built for the new current date, place and calendar type.
        CreateYearEventsTable(myCivilDate, conLocation, conCalendarType)

        ' Shows the saved period only after the date and every control are ready.
        SetPeriod(My.Settings.Period)

        pnlCalendar.Visible = True
        ' Next line is the solution to the table circle bug. 
        ucDailyCal1.ucMonthlyCal1.AfterLoad = True
        ' The daily view's splitters are positioned once its inner monthly control is marked as
        ' loaded.
        ucDailyCal1.setSplitterDistances()
    End Sub

End Class
