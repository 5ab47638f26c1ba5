' A day view user control that shows the selected civil date's Hebrew/civil caption, day name or
' weekly Parasha, private events with an optional picture, a times table (ucTables) and a month
' calendar (ucMonthlyCal_A). The control never moves its own date on navigation: the Today button,
' the two arrow buttons and clicks in the month calendar only raise CivilDate_Changed, and the
' owner is expected to push the new date back through conCivilDate. That setter fans the date out
' to both child controls and rebuilds the caption. Caption work is skipped until frmMain has
' loaded and this control is visible, so VisibleChanged repeats it on show.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.CSS

Public Class ucDailyCal

    Inherits UserControl

    Private LastFileNameList As String = ""

    Private MyCivilDate As CSS.Civil_Date
    Private myHebDate As CSS.Hebrew_Date

    Private myPlace As CSS.PlaceProperties
    Private myCalendarType As String
    Private myRightToLeft As String

    Private ucBtnRight As ucBtn
    Private ucBtnLeft As ucBtn

    ''' <summary>
    ''' Stays False until the constructor has created both arrow buttons, so Resize events raised
    ''' earlier (for example during InitializeComponent) do not run uc_SizeChanged against buttons
    ''' that are still Nothing.
    ''' </summary>
    Private AfterNew As Boolean = False

    Public Event CivilDate_Changed(ByVal selCivilDate As CSS.Civil_Date, ByVal UcName As String)

    Public ucMonthlyCal1 As ucMonthlyCal_A
    Public ucTables1 As ucTables

    ''' <summary>
    ''' Empty table bound to the grid in the constructor as its initial data source.
    ''' </summary>
    Private DT As New DataTable

    Private myViewOption As String
    Private myDtZmanim As DataTable

    Private myClock As Byte
    Private myInterfaceLanguage As Byte

    Private myDayNamePro As CSS.DayNamePro
    Private myDayNameProStr As String
    Private myLicense_Stage As Byte

    Sub New()
        InitializeComponent()
        ' Starts hidden, so Refresh_Daily_Caption does nothing until the control is shown and
        ' VisibleChanged rebuilds the caption.
        Me.Visible = False

        CreateUcTables()

        With ucTables1.dgTable
            .RightToLeft = Windows.Forms.RightToLeft.Yes
            .DataSource = DT
            .RowHeadersVisible = False
        End With

        ' Both arrow buttons route their clicks to All_buttons_Click, which tells them apart by
        ' the Name set below, so those names must stay unique.
        ucBtnRight = New ucBtn( _
          My.Resources.btn_Right, My.Resources.btn_Right_Hover, My.Resources.btn_Right, _
          ptRight)

        ucBtnLeft = New ucBtn( _
          My.Resources.btn_Left, My.Resources.btn_Left_Hover, My.Resources.btn_Left, _
          ptLeft)

        With ucBtnRight
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = sel_Fore_Color
            .prText = ""
            .Name = "ucBtnRight"
            .prIsDuplicate = True
            Me.Controls.Add(ucBtnRight)
            .BringToFront()
            AddHandler .btn_Click, AddressOf All_buttons_Click
        End With

        With ucBtnLeft
            .Font = New Font("Arial", 11, FontStyle.Regular)
            .ForeColor = sel_Fore_Color
            .prText = ""
            .Name = "ucBtnLeft"

            .prIsDuplicate = True
            Me.Controls.Add(ucBtnLeft)
            .BringToFront()
            AddHandler .btn_Click, AddressOf All_buttons_Click
        End With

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
            ' Month calendar selections are re-raised as this control's own CivilDate_Changed with
            ' this control's name rather than applied here.
            AddHandler .CivilDate_Changed, AddressOf CivilDate_Changed_Sub
        End With
        pnlFill.Controls.Add(ucMonthlyCal1)
        AfterNew = True
    End Sub

    Sub Refresh_PrivateEvents()
        Dim bReadFromFile As Boolean = True
        ' The status of the private events for the current date and place is updated first,
        ' because both filters below test the Status column.
        modPrivateEvents.SetStatus(conCivilDate, conPlace, bReadFromFile)

        Dim s As String = ""
        Dim dv2 As DataView = DtPrivateEvents.DefaultView
        ' Each event that is enabled for alarm and text and is currently active adds one line. For
        ' example, two matching rows "A" and "B" give "A" & vbCrLf & "B" & vbCrLf. The label is
        ' only reassigned when the text differs.
        dv2.RowFilter = "Alarm_Enable = 'True' AND Text_Enable = 'True' AND Status = 'True'"
        For i As Int16 = 0 To dv2.Count - 1
            s += dv2.Item(i)("EventText") + vbCrLf
        Next
        If lblPrivate.Text <> s Then lblPrivate.Text = s

        '================= Picture

        dv2.RowFilter = "DisPlayPicture = 'True' AND Status = 'True'"

        ' Static keeps the last picture name between calls on this instance, so the file is only
        ' reloaded when the first matching row names a different picture. The name is recorded
        ' even when the file is missing.
        Static DisplayFileName As String = ""
        If dv2.Count > 0 Then
            If DisplayFileName.ToString <> dv2(0)("PictureFileName").ToString Then
                DisplayFileName = CStr(dv2(0)("PictureFileName"))
                Dim FileName As String = ModPublics.MainPath & "Media\" & DisplayFileName
                If FileExist(FileName) Then
                    ' GDI+ takes the path in this system's separators.
                    pnlPicture.BackgroundImage = Image.FromFile(FileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
                End If

            End If
        Else
            ' With no event asking for a picture, the panel falls back to the decoration resource.
            If pnlPicture.BackgroundImage IsNot My.Resources.decoration Then
                pnlPicture.BackgroundImage = My.Resources.decoration
            End If
        End If
    End Sub

    Sub Refresh_Daily_Caption()
        ' Nothing is built before the main form finishes loading or while this control is hidden.
        If frmMain.AfterLoad = False Then
        ElseIf Me.Visible = False Then

        Else

            Dim DayNameAndParasha As String
            Dim CurDayName As String
            Dim JD As Double = ModCivilDate.CivilDateToJD(conCivilDate, conPlace.nTimeZone)
            Dim HebDay As Int16
            With conCivilDate
                Dim CivilMonthNam As String = ModCivilDate.LangLoaziMonthName(.Month, 1)
                Dim CivilYear = .Year.ToString
                Dim CivilDay As String = .Day.ToString
                lblHebCivil.Tag = ""
                ' The label text is assembled in Tag from the Hebrew date for the Julian day, a "
                ' \ " separator, the civil day, month name and year, and the place suffix, and is
                ' then copied to Text.
                lblHebCivil.Tag += ModHebDate.HebDate(JD, conPlace, 0)
                lblHebCivil.Tag += " \ " + CivilDay + " " + CivilMonthNam + " " + CivilYear

            End With
            Dim PlaceSuffix As String = ModPublics.PlaceNameAddition(ConInterfaceLanguage, conPlace)


            lblHebCivil.Tag += PlaceSuffix
            lblHebCivil.Text = CStr(lblHebCivil.Tag)
            Const splitter = "- - - - - - "

            ' Uses myHebDate, which the conCivilDate setter computes before it calls this method.
            HebDay = ModHebDate.HebDateToDay(myHebDate, conPlace.nTimeZone)
            Dim strHebDateProOut As String
            strHebDateProOut = ModHebDate.HebDayName(myHebDate, HebDay, ModCivilDate.IsChool(conPlace), "אשכנז", conDayNameProperties)
            ' Day 7 shows the weekly Parasha on its own line, followed by any special day name.
            ' Other days show only the day name, and an empty result is replaced by a Hebrew
            ' placeholder.
            If HebDay = 7 Then
                CurDayName = "פרשת " + ModHebDate.Parasha(myHebDate, ModCivilDate.IsChool(conPlace))
                If strHebDateProOut.Trim <> "" Then CurDayName += vbCrLf + strHebDateProOut
            Else
                CurDayName = strHebDateProOut
            End If

            If CurDayName.Trim = "" Then CurDayName = "אין"
            lblDayName.Text = splitter + CStr(vbCrLf) + CStr(CurDayName) + CStr(vbCrLf) + splitter

            ' Clock mode 2 derives the summer-time offset from the date and place. Any other mode
            ' is used as the offset directly, so mode 0 sets nSummer to 0 and mode 1 sets it to 1.
            ' The table is then refreshed with sorting disabled.
            If conClock = 2 Then
                myPlace.nSummer = ModCivilDate.AutoSummerTime(JD, conPlace)
            Else
                myPlace.nSummer = CByte(conClock)
            End If
            ucTables1.aaRefresh()
            PreventSorting(ucTables1.dgTable)

        End If
    End Sub

    Private Sub All_buttons_Click(ByVal str As String)

        Dim ToAdd As Int16
        Dim NewDate As Civil_Date
        Select Case str
            Case ucBtnRight.Name, ucBtnLeft.Name
                Select Case str
                    ' The layout runs right to left, so the right arrow steps back one day and the
                    ' left arrow steps forward. For example, from the 10th the right arrow raises
                    ' the 9th. Only CivilDate_Changed is raised and MyCivilDate is left unchanged
                    ' here.
                    Case ucBtnRight.Name : ToAdd = -1
                    Case ucBtnLeft.Name : ToAdd = 1
                End Select
                NewDate = ModCivilDate.AddDaysToCivilDate(MyCivilDate, CShort(ToAdd))
                RaiseEvent CivilDate_Changed(NewDate, Me.Name)
        End Select
    End Sub

#Region " Properties "

#Region " DayNameProperties "

    Public Property conDayNameProperties() As String
        Get
            Return myDayNameProStr
        End Get
        Set(ByVal value As String)
            myDayNameProStr = value
            Refresh_Daily_Caption()
        End Set
    End Property


#End Region

#Region " conInterfaceLanguage "

    Public Property ConInterfaceLanguage() As Byte
        Get
            Return myInterfaceLanguage
        End Get
        Set(ByVal Value As Byte)
            ' The value is passed on to the table. Only 1 (Hebrew text) and 0 (English "Today")
            ' change the Today button; other values leave its text as it was.
            myInterfaceLanguage = Value
            ucTables1.ConInterfaceLanguage = Value
            Select Case myInterfaceLanguage
                Case 1 : btnToday.Text = "היום"
                Case 0 : btnToday.Text = "Today"
            End Select
        End Set
    End Property


#End Region

#Region " conClock "

    Public Property conClock() As Byte
        Get
            Return myClock
        End Get
        Set(ByVal value As Byte)
            myClock = value
            ' The astronomy table takes its summer time from this clock mode too.
            ucTables1.conClock = value
            Refresh_Daily_Caption()
        End Set
    End Property

#End Region

#Region " conDtZmanim "

    Public Property conDtZmanim() As DataTable
        Get
            Return myDtZmanim
        End Get
        Set(ByVal value As DataTable)
            myDtZmanim = value

            ucTables1.conDtZmanim = myDtZmanim


        End Set
    End Property

#End Region

#Region " ViewOption "

    Public Property ConViewOption() As String
        Get
            Return myViewOption
        End Get
        Set(ByVal value As String)
            myViewOption = value

            ' The stored view name is converted by ucTables1.TableViewOption before being handed
            ' to the table. The conCivilDate setter compares the raw stored name with
            ' "AstronomyData".
            ucTables1.ConViewOption = ucTables1.TableViewOption(myViewOption, CByte(1), 0)
        End Set
    End Property

    Private Sub CreateUcTables()
        ucTables1 = New ucTables
        With ucTables1
            .Dock = DockStyle.Fill
            AddHandler .UserChangeFont, AddressOf UserChangeFont_Sub
            splcTabCal.Panel1.Controls.Add(ucTables1)
            .BringToFront()
            .Visible = True
        End With

    End Sub

    Private Sub UserChangeFont_Sub()

    End Sub
#End Region

#Region " CalendarType"

    Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)

            myCalendarType = value
            ucMonthlyCal1.conCalendarType = myCalendarType
            ' Changing the calendar type also rebuilds the caption, though the month calendar
            ' receives the type first.
            Refresh_Daily_Caption()
        End Set
    End Property


#End Region

#Region " conRightToLeft"
    Property conRightToLeft() As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            myRightToLeft = value
            ucMonthlyCal1.conRightToLeft = myRightToLeft
        End Set
    End Property

#End Region

#Region " Civil Date "

    Property conCivilDate() As CSS.Civil_Date
        Get
            Return MyCivilDate
        End Get
        Set(ByVal value As CSS.Civil_Date)

            ' Only day, month and year are compared, so a new value that differs only in time of
            ' day counts as the same date.
            Dim bEquuals As Boolean = True
            bEquuals = bEquuals And (MyCivilDate.Day = value.Day)
            bEquuals = bEquuals And (MyCivilDate.Month = value.Month)
            bEquuals = bEquuals And (MyCivilDate.Year = value.Year)
            MyCivilDate = value

            ' In mode 0, private events are refreshed on every assignment, even for the same day,
            ' so event status can follow changes that fall within one day.
            If frmMain.conMode = 0 Then Refresh_PrivateEvents()

            If Not bEquuals Then
                ucTables1.conCivilDate = MyCivilDate
                ' The Hebrew date must be computed before Refresh_Daily_Caption, which reads
                ' myHebDate, and it uses the time zone of the current place.
                myHebDate = ModHebDate.CivilDateToHebrew_Date(MyCivilDate, myPlace.nTimeZone)
                Refresh_Daily_Caption()

                ucMonthlyCal1.conCivilDate = MyCivilDate
            End If

            ' In the astronomy view the table receives every assignment, including same-day ones,
            ' so time-of-day changes reach it.
            If ConViewOption = "AstronomyData" Then _
                     ucTables1.conCivilDate = MyCivilDate

        End Set

    End Property


#End Region

#End Region

    ''' <summary>
    ''' Lays out the header from the right edge leftwards. For example, with Width 500, btnToday
    ''' width 60 and arrow widths 30, btnToday.Left is 430, ucBtnRight.Left is 390 and
    ''' ucBtnLeft.Left is 360, and the date label ends at 360. RightMargin is 0, so it adds nothing.
    ''' </summary>
    Private Sub uc_SizeChanged()
        Dim RightMargin As Short = 0
        btnToday.Left = Me.Width - 10 - RightMargin - btnToday.Width
        ucBtnRight.Left = btnToday.Left - 10 - RightMargin - ucBtnRight.Width
        ucBtnLeft.Left = ucBtnRight.Left - RightMargin - ucBtnLeft.Width
        lblHebCivil.Left = ucBtnLeft.Left - RightMargin - lblHebCivil.Width

    End Sub

#Region " License_Stage "
    Public Property ConLicense_Stage() As Byte
        Get
            Return myLicense_Stage
        End Get
        Set(ByVal value As Byte)
            ' Only stored; nothing in this control reads it.
            myLicense_Stage = value
        End Set
    End Property


#End Region

#Region " Place "
    Public Property conPlace() As CSS.PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As CSS.PlaceProperties)
            ' The same place is handed to the month calendar and the table before the caption is
            ' rebuilt.
            myPlace = value
            ucMonthlyCal1.conPlace = myPlace
            ucTables1.conPlace = myPlace
            Refresh_Daily_Caption()
        End Set
    End Property


#End Region

    Public Sub CivilDate_Changed_Sub(ByVal selCivildate As CSS.Civil_Date, ByVal UcName As String)
        RaiseEvent CivilDate_Changed(selCivildate, Me.Name)
    End Sub

    Private Sub ucDailyCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mode 0 shows private events above a picture panel, matching the mode in which
        ' conCivilDate calls Refresh_PrivateEvents. Other modes hide the picture and let the event
        ' label fill the space.
        If frmMain.conMode <> 0 Then
            lblPrivate.Dock = DockStyle.Fill
            pnlPicture.Visible = False
        Else
            lblPrivate.Dock = DockStyle.Top
            pnlPicture.Visible = True
        End If
    End Sub

    Private Sub ucDailyCal_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    Private Sub ucDailyCal_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If AfterNew Then uc_SizeChanged()
    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        Dim CurrSystemDate As System.DateTime = Now()
        ' The current local date and its hour fraction become the requested date. As with the
        ' arrow buttons, only the event is raised.
        RaiseEvent CivilDate_Changed(ModCivilDate.CivilDate(CShort(CurrSystemDate.Year), CShort(CurrSystemDate.Month), CShort(CurrSystemDate.Day), CurrSystemDate.TimeOfDay.TotalHours), Me.Name)
    End Sub

    Private Sub ucDailyCal_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
    End Sub

    Private Sub ucDailyCal_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Const VISIBLE As Boolean = True
        ' Caption and layout work that was skipped while the control was hidden is redone each
        ' time it becomes visible.
        Select Case Me.Visible
            Case VISIBLE
                With ucTables1.dgTable
                    Refresh_Daily_Caption()
                    uc_SizeChanged()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Stores the three splitter positions in My.Settings. setSplitterDistances reads the same
    ''' three settings back in the same pairing.
    ''' </summary>
    Sub SaveSplitterDistance()
        With My.Settings
            .Daily_Comments_Width = splcAll.SplitterDistance
            .Daily_Table_Width = splcTabCal.SplitterDistance
            .Daily_Calendar_Height = splcCalDayName.SplitterDistance
        End With
    End Sub
    Public Sub setSplitterDistances()
        With My.Settings
            splcAll.SplitterDistance = .Daily_Comments_Width
            splcTabCal.SplitterDistance = .Daily_Table_Width
            splcCalDayName.SplitterDistance = .Daily_Calendar_Height
        End With
    End Sub

    Private Sub splcTabCal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles splcTabCal.Resize
    End Sub

    Private Sub btnEditProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditProperties.Click
        ' The dialog edits frmMain's day-name properties. After ShowDialog returns, its value is
        ' written back to frmMain whatever result the dialog returns.
        With FrmEditDayNameProperties
            .conDayNameProperties = frmMain.conDayNameProperties
            .ShowDialog()
            frmMain.conDayNameProperties = .conDayNameProperties
        End With
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        frmMain.CopyCalendar()
    End Sub

    Private Sub splcCalMolad_Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles splcCalDayName.Panel2.Paint

    End Sub

    Private Sub splcTabCal_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splcTabCal.SplitterMoved

    End Sub
End Class
