' Event handlers and helpers of the main window: they build the status line, switch the interface
' between Hebrew and English layouts, restore or save data files, copy the calendar to the
' clipboard and drive the clock timer. Most handlers branch on the shared conPeriod value (0
' daily, 1 weekly, 2 monthly, 3 yearly, 4 alarms) to pick which calendar control acts. A language
' change flows from the ConInterfaceLanguage property into My.Settings, SetInterfaceLanguage and
' the four calendar controls. The radio-button and date-picker handlers act only when their
' control has focus, so changes made from code do not feed back into shared state.
Imports System.Threading
Imports System.IO
Imports System.Text
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.ModZmanim
Imports Zmanim_Info_2013.ModHebDate
Imports Zmanim_Info_2013.ModConvert
Imports Zmanim_Info_2013.ModString
Imports ObneDex.modZmanim
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.ModFiles
Imports ObneDex.ModPublics
Imports Zmanim_Info_2013

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the Dtp1 value as of the last user edit; Dtp1_ValueChanged passes it to ChangeTime
    ''' before overwriting it, so until the first edit it is the default Date.
    ''' </summary>
    Private k As Date

    ''' <summary>
    ''' Builds the status line as segments joined by " / ": zmanim file name, location name in the
    ''' interface language, candle-lighting minutes (weekly and monthly periods only), licence stage
    ''' and clock mode. A language value other than 0 or 1 adds no location name or candle text, and
    ''' an unmatched licence or clock value adds nothing.
    ''' </summary>
    Public Sub SetLblStateText()
        Dim sb As New StringBuilder
        sb.Append(My.Settings.ZmanimFileName)

        sb.Append(" / ")
        Select Case ConInterfaceLanguage
            Case 1
                sb.Append(conLocation.HebName)
            Case 0
                sb.Append(conLocation.EngName)

        End Select
        sb.Append(" / ")
        ' Example: period 1 in English, with Candle_Light_Time 20 and ConsiderHeightOnSunset
        ' False, appends "Candle Light Time: 20 minutes before sunset on sea level".
        Select Case conPeriod
            Case 1, 2

                Select Case ConInterfaceLanguage
                    Case 1
                        sb.Append("הדלקת נרות: ")
                        sb.Append(conLocation.Candle_Light_Time.ToString & " ")
                        sb.Append("דקות לפני השקיעה ")
                        If conLocation.ConsiderHeightOnSunset Then
                            sb.Append("בגובה")

                        Else
                            sb.Append("במישור")

                        End If
                    Case 0
                        sb.Append("Candle Light Time: ")
                        sb.Append(conLocation.Candle_Light_Time.ToString & " ")
                        sb.Append("minutes before sunset ")
                        If conLocation.ConsiderHeightOnSunset Then
                            sb.Append("on mountains")

                        Else
                            sb.Append("on sea level")

                        End If

                End Select
        End Select
        Select Case conLicense_Stage
            Case 0
                sb.Append(" / Free State")
            Case 1
                sb.Append(" / Premium State")
            Case 2
                sb.Append(" / Advance State")
        End Select
        Select Case conClock
            Case 2
                sb.Append(" /Auto Summer Clock")
            Case 1
                sb.Append(" /Fixed Summer Clock")
            Case 0
                sb.Append(" /Fixed Winter Clock")

        End Select

        ' The label's direction follows the language, so Hebrew text reads right to left.
        Select Case ConInterfaceLanguage
            Case 1
                lblState.RightToLeft = Windows.Forms.RightToLeft.Yes
            Case 0
                lblState.RightToLeft = Windows.Forms.RightToLeft.No
        End Select
        lblState.Text = sb.ToString
    End Sub

    ''' <summary>
    ''' Replaces the working file in ZmanimTables with the backup of the same name from
    ''' ZmanimTables\Safe, then reloads conDtZmanim and refreshes the views. The reload and
    ''' refreshes run only after the copy succeeds. Any exception is caught and dropped, so a failed
    ''' copy shows no message.
    ''' </summary>
    Public Sub RestoreZmanimSettings(ByVal FileName As String)
        Try

            If FileExist(MainPath & "ZmanimTables\Safe\" & FileName) Then
                FileCopy(MainPath & "ZmanimTables\Safe\" & FileName, MainPath & "ZmanimTables\" & FileName)
                conDtZmanim = GetDtZmanim(FileName)
                RefreshZmanim()
                aaRefresh()
                MsgBox("הקובץ שוחזר בהצלחה")
            Else
                MsgBox("הקובץ אינו קיים בספריית השחזור")
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The getter reads straight from My.Settings. The setter saves the value, updates the shared
    ''' InterfaceLanguage, relabels this form and pushes the value to all four calendar controls. A
    ''' stored value above 1 is resolved only inside SetInterfaceLanguage; the controls receive it
    ''' unchanged.
    ''' </summary>
    Public Property ConInterfaceLanguage() As Byte
        Get
            Return My.Settings.InterfaceLanguage
        End Get
        Set(ByVal Value As Byte)

            My.Settings.InterfaceLanguage = Value
            InterfaceLanguage = Value
            SetInterfaceLanguage(Value)
            ucDailyCal1.ConInterfaceLanguage = Value
            ucWeeklyCal1.ConInterfaceLanguage = Value
            ucMonthlyCal1.ConInterfaceLanguage = Value
            ucYearlyCal1.ConInterfaceLanguage = Value
        End Set
    End Property

    ''' <summary>
    ''' Relabels this form's controls and menu items, and the options dialog, for Hebrew (1) or
    ''' English (0), after first resolving any higher value.
    ''' </summary>
    Public Sub SetInterfaceLanguage(ByVal selInterfaceLanguage As Byte)
        Dim sName As String
        ' Values above 1 mean automatic, and the installed UI culture decides. An EnglishName
        ' containing "Hebrew" gives 1 and anything else gives 0, and TextLanguage is set to match.
        ' Values 0 and 1 leave TextLanguage untouched.
        If selInterfaceLanguage > 1 Then
            sName = My.Computer.Info.InstalledUICulture.EnglishName
            If sName.Contains("Hebrew") Then
                selInterfaceLanguage = 1
                TextLanguage = 1
            Else
                selInterfaceLanguage = 0
                TextLanguage = 0
            End If

        End If
        ' The locations combo shows the column named after the language, and dvLocations is sorted
        ' by that same column, so the list is ordered by the names actually shown.
        With frmOptions.cmbLocations

            Select Case selInterfaceLanguage
                Case 1
                    .DisplayMember = "Hebrew"
                    .RightToLeft = Windows.Forms.RightToLeft.Yes
                    frmOptions.CmbSortRegion.RightToLeft = Windows.Forms.RightToLeft.Yes
                Case 0
                    .DisplayMember = "English"
                    .RightToLeft = Windows.Forms.RightToLeft.No
                    frmOptions.CmbSortRegion.RightToLeft = Windows.Forms.RightToLeft.No
            End Select
            dvLocations.Sort = .DisplayMember

        End With
        ' RightToLeftLayout mirrors the whole form for Hebrew.
        If selInterfaceLanguage = 1 Then
            Me.RightToLeftLayout = True
        Else
            Me.RightToLeftLayout = False


        End If

        Select Case selInterfaceLanguage
            Case 1
                rbnCivil.Text = "לועזי"

                rbnHebrw.Text = "עברי"

                rbnDay.Text = "יומי"

                rbnWeek.Text = "שבועי"

                rbnMonth.Text = "חודשי"

                rbnYear.Text = "שנתי"

                btnSettings.Text = "אפשרויות"


            Case 0
                rbnCivil.Text = "Civil"

                rbnHebrw.Text = "Hebrew"

                rbnDay.Text = "Daily"

                rbnWeek.Text = "Weekly"

                rbnMonth.Text = "Monthly"

                rbnYear.Text = "Yearly"

                btnSettings.Text = "Options"

        End Select
        ' Keeps the language radio buttons in the options dialog in step with the language just
        ' applied.
        Select Case selInterfaceLanguage
            Case 1
                frmOptions.rbnHebrew.Checked = True


            Case Else
                frmOptions.rbnEnglish.Checked = True


        End Select
        If selInterfaceLanguage = 1 Or selInterfaceLanguage = 5 Then

            tsmOpenZmanimFile.Text = "פתח קובץ זמנים"
            tsmDefaultZmanimFile.Text = "פתח קובץ סתמי"
            tsmOpenLanneniaNet1File.Text = "פתח קובץ חזון נט 1"


            tsmSomeDays.Text = "רשימת ימים"


            tsmiPrintPreview.Text = "תצוגה לפני הדפסה"


            tsmiPageSetup.Text = "הגדרת עמוד"


        Else

            tsmOpenZmanimFile.Text = "Open Zmanim File"


            tsmDefaultZmanimFile.Text = "Default Zmanim File"


            tsmOpenLanneniaNet1File.Text = "Open Lannenia Net 1 File"


            tsmSomeDays.Text = "Days List"

            tsmiPrintPreview.Text = "Print Pre&view"

            tsmiPageSetup.Text = "Page Setup"

        End If

    End Sub

    ''' <summary>
    ''' Writes DtLocations to the GeneralData folder under the file name kept in settings, then
    ''' clears LocationTableChanged so the table counts as saved. If SaveSimpleDataTable throws, the
    ''' flag stays set.
    ''' </summary>
    Public Sub SaveLocationsDt()
        With My.Settings()

            SaveSimpleDataTable(MainPath & "GeneralData\" & .LocationFileName, DtLocations)

            LocationTableChanged = False
        End With
        LocationTableChanged = False
    End Sub

    Private Sub ShowCalendar()

    End Sub

    Private Sub btnDate_Click(ByVal sender As Object, ByVal e As EventArgs)

        ShowCalendar()
    End Sub

    Private Sub ptOptions_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Acts only when the button is both checked and focused. A Checked change made from code while
    ''' focus is elsewhere leaves conCalendarType alone, and so does the event raised for the
    ''' partner button being unchecked.
    ''' </summary>
    Private Sub rbnHebrw_CheckedChanged(sender As RadioButton, ByVal e As System.EventArgs) Handles rbnHebrw.CheckedChanged
        If sender.Checked Then
            If sender.Focused Then
                conCalendarType = "Hebrew"
            End If

        End If
    End Sub
    Private Sub rbnCivil_CheckedChanged(sender As RadioButton, ByVal e As System.EventArgs) Handles rbnCivil.CheckedChanged
        If sender.Checked Then
            If sender.Focused Then
                conCalendarType = "Civil"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Opens the options dialog modally through the VB default form instance.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click
        frmOptions.ShowDialog()

    End Sub
    ''' <summary>
    ''' Keeps pnlRightUpper flush against the right edge of pnlUpper; for example, widths 800 and
    ''' 300 give Left 500. If pnlUpper is no wider than that panel, the panel is pinned at 0.
    ''' Nothing is moved while the form is minimized.
    ''' </summary>
    Private Sub pnlUpper_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pnlUpper.SizeChanged
        If Not (Me.WindowState = FormWindowState.Minimized) Then
            If pnlUpper.Width > pnlRightUpper.Width Then
                pnlRightUpper.Left = pnlUpper.Width - pnlRightUpper.Width

            Else
                pnlRightUpper.Left = 0

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clamps the form to at least 493 by 400 and snaps the width to 7n+3, using the width read
    ''' before clamping. Example: 600 gives w1 85, and since 600 Mod 7 is 5, the width becomes 598.
    ''' A width of 450 is raised to 493, which already leaves remainder 3, so no snap follows.
    ''' </summary>
    Private Sub frmMain_New_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeBegin
        Dim w As Int16 = Size.Width
        If Size.Width < 493 Then
            Me.Width = 493

        End If
        If Size.Height < 400 Then
            Me.Height = 400

        End If
        Dim w1 As Int16 = w \ 7
        If Not (Me.Width Mod 7 = 3) Then
            Me.Size = New Size((7 * w1) + 3, Me.Height)


        End If
    End Sub

    Private Sub pctLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pctLogo.Click
    End Sub
    ''' <summary>
    ''' Lets the visible calendar draw its frame first (the daily view has none), then grabs the
    ''' pnlCalendar area from the screen into a bitmap 8 pixels wider than the panel and puts it on
    ''' the clipboard. The source point is the form's location plus the panel's location plus a
    ''' fixed (5, 31) offset, so the grab holds whatever is on screen there, including any window
    ''' overlapping it.
    ''' </summary>
    Public Sub CopyCalendar()
        Select Case conPeriod
            Case 0
            Case 1
                ucWeeklyCal1.SetFrame(8)
            Case 2
                ucMonthlyCal1.SetFrame(New Point(40, 40))

            Case 3
                ucYearlyCal1.SetFrame(New Point(400, 400))

        End Select
        Dim g As Graphics
        g = Me.CreateGraphics
        Dim s As Size = pnlCalendar.Size
        s.Width += 2 * 4
        ' g only supplies the resolution for the bitmap.
        Dim bmp As New Bitmap(s.Width, s.Height, g)

        Dim c1 As Graphics = Graphics.FromImage(bmp)
        c1.CopyFromScreen(Me.Location + pnlCalendar.Location + New Point(5, 31), New Point(0, 0), s)
        Windows.Forms.Clipboard.SetImage(bmp)
        ' Mono's clipboard reads bmp only when asked, so only the two Graphics are disposed.
        c1.Dispose()
        g.Dispose()

    End Sub

    ''' <summary>
    ''' A right click copies the calendar image and beeps to confirm; a left click does nothing.
    ''' </summary>
    Private Sub pctLogo_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pctLogo.MouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                CopyCalendar()
                Beep()
            Case Windows.Forms.MouseButtons.Left

        End Select
    End Sub

    Private Sub pnlUpper_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlUpper.Paint
    End Sub

    Private Sub frmMain_New_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeEnd


    End Sub


    Private Sub btnSpecial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpecial.Click
        Dim c As New cContent
        If True Then c.למברג(8 ^ 11, conLocation, DtZmanim, DtLocations)

    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
    End Sub

    ''' <summary>
    ''' Each tick moves ConCivilDate according to ucAlarms1.conState. State 2 follows the system
    ''' clock, state 1 advances the current date by 10/36000 hours (one second, e.g. 12.5 becomes
    ''' about 12.50028), and state 0 leaves the date alone, which is why c is written back only for
    ''' states 1 and 2.
    ''' </summary>
    Private Sub tmrCalendar_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCalendar.Tick
        Dim d As Date = Now
        Dim c As Civil_Date
        Select Case ucAlarms1.conState
            Case 2
                c = CivilDate(d.Year, d.Month, d.Day, d.TimeOfDay.TotalHours)
            Case 1
                ' Rollover: once the advanced hour would reach 23.99999999, the date moves to the
                ' next day at hour 0 instead. For example, 23.9999 plus one second exceeds that
                ' limit, so it becomes the next day at 0.
                If (myCivilDate.Hours + (10 / 36000)) < 23.99999999 Then
                    c = CivilDate(myCivilDate.Year, myCivilDate.Month, myCivilDate.Day, myCivilDate.Hours + (10 / 36000))
                Else
                    c = AddDaysToCivilDate(myCivilDate, 1)
                    c.Hours = 0

                End If
            Case 0
        End Select
        If ucAlarms1.conState = 1 OrElse ucAlarms1.conState = 2 Then ConCivilDate = c

        ' In licence stage 0, two random weekdays are drawn on every tick. The conversion of Rnd()
        ' * 7 to Integer rounds, so they range from 0 to 7 while DayOfWeek ranges from 0 to 6.
        ' When today matches either one and the seconds of the day divide by 1800 (e.g. 10:30:00),
        ' a Hebrew message is shown. The timer is stopped while the modal MsgBox is open, so the
        ' handler does not run again behind it.
        If conLicense_Stage = 0 Then


            Dim d1, d2 As Integer
            d1 = Rnd() * 7
            d2 = Rnd() * 7

            If d.DayOfWeek = d1 Or d.DayOfWeek = d2 Then
                If Int(d.TimeOfDay.TotalSeconds) Mod 1800 = 0 Then
                    tmrCalendar.Enabled = False
                    MsgBox("עבור לגירסת הפרמיום")
                    tmrCalendar.Enabled = True

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies a user edit of the time picker. ChangeTime receives the previous value from k
    ''' together with the picker. The picker's time of day in hours then replaces the hour of
    ''' ConCivilDate (14:30 gives 14.5), and k records the new value for the next edit.
    ''' </summary>
    Private Sub Dtp1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Dtp1.ValueChanged
        If sender.Focused Then
            Dim civDate As Civil_Date = ConCivilDate
            Dim j As Double = CivilDateToJD(civDate, myLocation.nTimeZone)
            ChangeTime(k, Dtp1)
            civDate.Hours = Dtp1.Value.TimeOfDay.TotalHours

            ConCivilDate = civDate
            k = Dtp1.Value
        End If
    End Sub
    Private Sub tsmSaveConfiguration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSaveConfiguration.Click

        SaveOrOpenConfiguration(OpenMode.Output)


    End Sub
    ''' <summary>
    ''' Prints the table of the daily, weekly or monthly control. The yearly view shows a Hebrew
    ''' message instead, and the alarms period does nothing.
    ''' </summary>
    Private Sub tsmiPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPrintPreview.Click
        Select Case conPeriod
            Case 0
                ucDailyCal1.ucTables1.PrintingSub()
            Case 1
                ucWeeklyCal1.ucTables1.PrintingSub()

            Case 2
                ucMonthlyCal1.ucTables1.PrintingSub()
            Case 3
                MsgBox("אין אפשרות הדפסה")
        End Select

    End Sub

    ''' <summary>
    ''' Mono passes no shortcut key to the items of the hidden menu, so they are passed on here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Only the second level of the menu is searched. The first item whose ShortcutKeys equals
        ' keyData, modifiers included, is clicked, and the key is reported as handled so it goes
        ' no further. Every other key goes to the base class.
        For Each Top As ToolStripMenuItem In MenuStrip1.Items
            For Each Item As ToolStripMenuItem In Top.DropDownItems
                If Item.ShortcutKeys = keyData Then Item.PerformClick() : Return True
            Next
        Next
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub tsmQuit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmQuit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' The daily view always copies its table. The other views copy their table when it is visible
    ''' and otherwise copy a screen image of the calendar.
    ''' </summary>
    Private Sub tsmCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCopy.Click
        Select Case conPeriod
            Case 0
                ucDailyCal1.ucTables1.CopyTable()
            Case 1
                If ucWeeklyCal1.ucTables1.Visible Then
                    ucWeeklyCal1.ucTables1.CopyTable()
                Else
                    CopyCalendar()

                End If
            Case 2
                If ucMonthlyCal1.ucTables1.Visible Then
                    ucMonthlyCal1.ucTables1.CopyTable()
                Else
                    CopyCalendar()

                End If
            Case 3

                If ucYearlyCal1.ucTables1.Visible Then
                    ucYearlyCal1.ucTables1.CopyTable()
                Else
                    CopyCalendar()

                End If

        End Select
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the editor closes, so RefreshZmanim runs only after the editing is
    ''' done.
    ''' </summary>
    Private Sub tsmZmanim_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmZmanim.Click
        FrmEditZmanimTable.ShowDialog()
        RefreshZmanim()

    End Sub
    Private Sub tsmiOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOptions.Click
        frmOptions.ShowDialog()

    End Sub
    Private Sub tsmLocation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmLocation.Click
    End Sub
    ''' <summary>
    ''' Double-clicking either label opens the same editor as the Zmanim menu item, with the same
    ''' refresh afterwards.
    ''' </summary>
    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.DoubleClick, Label3.DoubleClick
        FrmEditZmanimTable.ShowDialog()
        RefreshZmanim()
    End Sub

    ''' <summary>
    ''' A user selection of the alarms button sets period 4. sender is late-bound, so Focused and
    ''' Checked are resolved at run time.
    ''' </summary>
    Private Sub rbnAlarms_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbnAlarms.CheckedChanged
        If sender.Focused And sender.checked Then
            conPeriod = 4
        End If
    End Sub

End Class
