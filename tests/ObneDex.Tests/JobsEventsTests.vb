Imports System.Reflection
Imports System.Windows.Forms
Imports Zmanim_Info_2013.modDllPublics

' The events view of the started main window, its alarm states and its file.
Public Class JobsEventsTests
    Implements IDisposable

    Private Shared ReadOnly Property Ev As ucPrivateEvents = Main.ucAlarms1.ucEvents1

    ' Back to editing and to the weekly view, for other tests.
    Public Sub Dispose() Implements IDisposable.Dispose
        UserCheck(Main.ucAlarms1.rbnEdit)
        Main.conPeriod = 1
    End Sub

    ' The started main window on the events view with an empty events file of its own, on a day
    ' inside the free stage.
    Private Shared Sub Opened(ByVal Name As String)
        Started()
        Main.conPeriod = 4
        Main.ConCivilDate = CivilDate(2013, 5, 1, 10)
        SaveSimpleDataTable(File(Name), CreateNewTable(Name))
        Ev.prFileName = File(Name)
        Application.DoEvents()
    End Sub

    Private Shared Function File(ByVal Name As String) As String
        Return MainPath & "EventsTables\" & Name & ".Events"
    End Function

    ' A WAV of the given seconds in the Media folder (8000 bytes a second).
    Private Shared Sub Wav(ByVal Name As String, ByVal Seconds As Single)
        Dim Size As Integer = 8000 * Seconds
        Using w As New IO.BinaryWriter(IO.File.Create(MainPath & "Media\" & Name))
            w.Write("RIFF".ToCharArray) : w.Write(36 + Size) : w.Write("WAVEfmt ".ToCharArray) : w.Write(16)
            w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray) : w.Write(Size) : w.Write(New Byte(Size - 1) {})
        End Using
    End Sub

    ' A user's click on a check or radio button: it has focus as it changes.
    Private Shared Sub UserCheck(ByVal c As Object, Optional ByVal Value As Boolean = True)
        Application.DoEvents()
        c.Focus()
        c.Checked = Value
    End Sub

    ' A private handler or method, as its button or key runs it.
    Private Shared Function Press(ByVal o As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return o.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, If(Args.Length = 0, {Nothing, EventArgs.Empty}, Args))
    End Function

    ' Runs Act and answers each dialog it opens: Reply, else Yes. Returns their names.
    Private Shared Function Answered(ByVal Act As Action, Optional ByVal Reply As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList
                                   Seen.Add(o.Name)
                                   If Reply IsNot Nothing Then Reply(o) Else o.DialogResult = DialogResult.Yes
                               Next
                           End Sub
        T.Start()
        Act()
        T.Stop()
        Return Seen
    End Function

    ' tsbAddEvent, with the name and date kind typed into frmAddEvent.
    Private Shared Sub Add(ByVal Name As String, ByVal DateSort As Byte)
        Answered(Sub() Ev.tsbAddEvent.PerformClick(), Sub(f)
                                                          Dim a As frmAddEvent = f
                                                          a.txtEventName.Text = Name : a.DateSort = DateSort
                                                          a.Close()
                                                      End Sub)
    End Sub

    Private Shared Function Rows(ByVal ParamArray Cols() As String) As String
        Return String.Join("|", DtPrivateEvents.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", Cols.Select(Function(c) R(c).ToString))))
    End Function

    Private Shared Function Tick() As List(Of String)
        Return Answered(Sub() Press(Main, "tmrCalendar_Tick"))
    End Function

    <Fact>
    Public Sub SimulationFindsTheEventAndRealTimeStopsAt2020()
        Opened("J41")
        Add("Bell", 0)
        Wav("t.wav", 1)
        Ev.lstFileNames.Items.Add("t.wav") : Ev.RefreshTxtFileName()
        Assert.Equal("Default audio device", Main.ucAlarms1.cmbAudioDevices.Items(0))
        ' Simulation: one second a tick, the current event selected and its audio looped.
        UserCheck(Main.ucAlarms1.rbnSimulate)
        Assert.True(Main.tmrCalendar.Enabled)
        Ev.lstEvents.ClearSelected()
        Tick()
        Assert.InRange(Main.ConCivilDate.Hours - 10, 0.9 / 3600, 1.1 / 3600)
        Assert.Equal(0, Ev.lstEvents.SelectedIndex)
        Assert.Equal(cAdvanceMediaPlayer.PlayState.Running, Amp1.currentState)
        Assert.EndsWith("Media\t.wav", Amp1.prPlayListFiles(0))
        ' Real time at the free stage: today is past its limit, so a box, 2020-01-01 and no timer.
        UserCheck(Main.ucAlarms1.rbnRealTime)
        Assert.Single(Tick())
        Assert.Equal("2020 1 1", $"{Main.ConCivilDate.Year} {Main.ConCivilDate.Month} {Main.ConCivilDate.Day}")
        Assert.False(Main.tmrCalendar.Enabled)
        UserCheck(Main.ucAlarms1.rbnEdit)
        Assert.Equal(cAdvanceMediaPlayer.PlayState.Stopped, Amp1.currentState)
    End Sub

    <Fact>
    Public Sub EventsAreAddedEditedAndDeleted()
        Opened("J42")
        Add("Wake", 0)
        Add("Yahrzeit", 2)
        ' The second event edited: its name, no Shabbat, from 10 minutes after sunrise.
        Ev.lstEvents.SelectedIndex = 1
        Ev.txtEventText.Focus() : Ev.txtEventText.Text = "Yahrzeit 2"
        UserCheck(Ev.chkDay7, False)
        Ev.cmbStartTimeKind.Focus() : Ev.cmbStartTimeKind.SelectedIndex = 3
        Ev.dtpStartHour.Focus() : Ev.dtpStartHour.Value = New Date(2001, 1, 1, 0, 10, 0)
        ' Moving between the events writes nothing into the other one.
        Ev.lstEvents.SelectedIndex = 0
        Ev.lstEvents.SelectedIndex = 1
        Const Cols = "EventText DateSort Change_Date Day_of_Week Start_Time_Kind Time_Start"
        Assert.Equal("Wake 0 0 ******* 0 00000|Yahrzeit 2 2 0 ******0 3 00600", Rows(Cols.Split(" "c)))
        Ev.lstEvents.SelectedIndex = 0
        Assert.Single(Answered(Sub() Ev.tsbDeleteEvent.PerformClick()))
        Assert.Equal("Yahrzeit 2", Rows("EventText"))
        ' The list sorts by date kind, so it shows Daily, Monthly, Yahrzeit 2: the table's 1, 2, 0.
        Add("Daily", 0)
        Add("Monthly", 1)
        DtPrivateEvents.Rows(0)("HebMonth") = "שבט"
        ' A year picked for the shown event keeps that event's month.
        Ev.lstEvents.SelectedIndex = 2
        Ev.cmbHebrwYear.SelectedIndex = 25
        Assert.Equal("שבט", Ev.cmbHebrwMonth.Text)
        ' A name left empty is given to the shown event.
        Ev.lstEvents.SelectedIndex = 0
        Ev.txtEventText.Focus() : Ev.txtEventText.Text = ""
        Answered(Sub() Press(Ev, "txtEventText_LostFocus"))
        Assert.Equal("Yahrzeit 2|N0|Monthly", Rows("EventText"))
        ' Delete takes the event shown (under Mono accepting the name cleared the list's choice).
        ' From the first event it clears the choice, and Delete waits for the next one.
        Answered(Sub() Ev.tsbDeleteEvent.PerformClick())
        Assert.Equal("Yahrzeit 2|Monthly", Rows("EventText"))
        Assert.Equal(-1, Ev.lstEvents.SelectedIndex)
        Assert.False(Ev.tsbDeleteEvent.Enabled)
    End Sub

    <Fact>
    Public Sub AudioFilesPlayAndAPictureShows()
        Opened("J43")
        Add("Bell", 0)
        Wav("a.wav", 2.5) : Wav("b.wav", 1)
        ' The two files btnAddAudio took, joined into the event's list; then one deleted. The
        ' event keeps whole seconds (60 - 2.5 rounds to even).
        Ev.lstFileNames.Items.AddRange({"a.wav", "b.wav"}) : Ev.RefreshTxtFileName()
        Ev.lstFileNames.SelectedIndex = 0
        Ev.btnDeleteAudio.PerformClick()
        Assert.Equal("b.wav 58", Rows("AudioFileName", "Alarm_Duration"))
        ' Play loops the chosen file until pressed again.
        Ev.lstFileNames.SelectedIndex = 0
        Ev.btnPlay.PerformClick()
        Assert.Equal(cAdvanceMediaPlayer.PlayState.Running, Amp1.currentState)
        Assert.EndsWith("Media\b.wav", Amp1.prPlayListFiles(0))
        Ev.btnPlay.PerformClick()
        Assert.Equal(cAdvanceMediaPlayer.PlayState.Stopped, Amp1.currentState)
        Ev.nudVolume.Focus() : Ev.nudVolume.Value = 80
        Assert.Equal(CByte(80), Amp1.prVolume)
        ' A picture in the Media folder, as btnBrowsePicture names it, shows beside the event.
        Using b As New Drawing.Bitmap(4, 4)
            b.Save((MainPath & "Media/p.png").Replace("\"c, "/"c), Drawing.Imaging.ImageFormat.Png)
        End Using
        Ev.txtPictureFilename.Text = "p.png"
        Assert.NotNull(Ev.pct1.BackgroundImage)
        Assert.Equal("80 p.png", Rows("Alarm_Volume", "PictureFileName"))
    End Sub

    <Fact>
    Public Sub TheHiddenFileButtonsCodeSavesAndMakesANewFile()
        Opened("J44")
        Assert.False(Ev.tsbNew.Visible Or Ev.tsbOpen.Visible Or Ev.tsbSave.Visible Or Ev.tsbSaveAs.Visible Or Ev.tsbOK.Visible)
        Add("Bell", 0)
        ' tsbOKClick, which the program runs at exit, saves the file.
        Ev.tsbOKClick()
        Assert.False(Ev.prFileChanged)
        Assert.Equal("Bell", OpenPrivateEventsTable(File("J44")).Rows(0)("EventText"))
        ' New: asked to save the changed file (Yes), then the new table's name.
        Add("Gong", 0)
        Dim Seen = Answered(Sub() Press(Ev, "tsbNew_Click"),
                            Sub(f)
                                If f.Controls.OfType(Of TextBox).Any Then f.Controls.OfType(Of TextBox).First.Text = "J44b"
                                f.DialogResult = If(f.Controls.OfType(Of TextBox).Any, DialogResult.OK, DialogResult.Yes)
                            End Sub)
        Assert.Equal(2, Seen.Count)
        Assert.Equal(2, OpenPrivateEventsTable(File("J44")).Rows.Count)
        Assert.True(IO.File.Exists(File("J44b")))
        Assert.Equal(File("J44b"), Ev.prFileName)
        Assert.Equal(0, DtPrivateEvents.Rows.Count)
        ' Save As writes the edits to the new file and leaves the old one as it was saved.
        Add("Gong", 0)
        IO.File.Delete(File("J44c"))
        Answered(Sub() Press(Ev, "tsbSaveAs_Click"), Sub(f)
                                                        f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "J44b.Events").Text = "J44c.Events"
                                                        CType(f.AcceptButton, Button).PerformClick()
                                                    End Sub)
        Assert.Equal(0, OpenPrivateEventsTable(File("J44b")).Rows.Count)
        Assert.Equal("Gong", OpenPrivateEventsTable(File("J44c")).Rows(0)("EventText"))
    End Sub

    <Fact>
    Public Sub CtrlQReachesTheHiddenMenuAndANewStartShowsTheSavedEvents()
        Opened("J45")
        ' Mono gives the hidden menu's shortcut keys to no item; the window passes them on (Ctrl+L
        ' has an empty item, Ctrl+Q itself would end the test run).
        Assert.True(Press(Main, "ProcessCmdKey", New Message, Keys.Control Or Keys.L))
        Assert.False(Press(Main, "ProcessCmdKey", New Message, Keys.Control Or Keys.K))
        Add("Bell", 2)
        Ev.tsbOKClick()
        ' A new start binds the saved file before its events view is first shown (Me_Load_Sub).
        Dim Thrown As New List(Of Exception)
        Dim H As Threading.ThreadExceptionEventHandler = Sub(o, e) Thrown.Add(e.Exception)
        AddHandler Application.ThreadException, H
        DtPrivateEvents = OpenPrivateEventsTable(File("J45"))
        Using Host As New Form, Fresh As New ucPrivateEvents
            Fresh.prFileName = File("J45")
            Host.Controls.Add(Fresh)
            Host.Show()
            Application.DoEvents()
            Assert.Equal("Bell 2", Fresh.lstEvents.Text & " " & Fresh.cmbDateSort.SelectedIndex)
        End Using
        RemoveHandler Application.ThreadException, H
        Assert.Empty(Thrown)
    End Sub

    <Fact>
    Public Sub TheHiddenSpecialButtonsCallShowsTheDaysZmanim()
        Opened("J46")
        Assert.False(Main.btnSpecial.Visible)
        Assert.Single(Answered(Sub() Press(Main, "btnSpecial_Click")))
    End Sub
End Class
