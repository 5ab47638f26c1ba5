Imports System.Windows.Forms
Imports Settings = ObneDex.My.MySettings

' The started main window that every job test uses, so that the tests pass in any order.
Friend Module MainWindow

    ' What the start showed, and what the handlers threw since the test began (Mono would close
    ' the program for it, or show a modal box that blocks the run).
    Friend Restored As String
    Friend ReadOnly Thrown As New List(Of String)
    Private StartPath As String
    Private StartPlace As PlaceProperties
    Private StartClock As Byte

    Friend ReadOnly Property Main As frmMain
        Get
            Return ObneDex.My.MyProject.Forms.frmMain
        End Get
    End Property

    ' The program's start, once: from the default settings whatever an earlier run saved
    ' (MyApplication saves every setting whole first), with a saved monthly civil table; at stage
    ' 2 only so that today's date brings up no message box. Each test then finds it at the free
    ' stage, with no other window left (disposed: closing could ask to save), in the started
    ' place, folder and clock.
    Friend Sub Started()
        If Not Main.AfterLoad Then
            With Settings.Default
                For Each p As System.Configuration.SettingsProperty In .Properties
                    .Item(p.Name) = New System.Configuration.SettingsPropertyValue(p).PropertyValue
                Next
                .Period = 2 : .sel_Calendar_Type = "Civil" : .ucMonthlyCal1_ViewOption = "Zmanim"
            End With
            AddHandler Application.ThreadException, Sub(o, e) Thrown.Add(e.Exception.ToString)
            Main.conLicense_Stage = 2
            Main.Show()
            Application.DoEvents()
            With Main.ucMonthlyCal1
                Restored = $"{Main.rbnMonth.Checked} {.Visible} {Main.rbnCivil.Checked} {.ucTables1.ConViewOption}"
            End With
            StartPath = MainPath : StartPlace = Main.conLocation : StartClock = Main.conClock
        End If
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f IsNot Main Then f.Dispose()
        Next
        Main.conLicense_Stage = 0
        MainPath = StartPath
        If Main.conClock <> StartClock Then Main.conClock = StartClock
        If Main.conLocation.EngName <> StartPlace.EngName Then Main.conLocation = StartPlace
        ' The focus outside the views: under Mono a view hidden with the focus inside lets no
        ' other control take it.
        Main.btnSettings.Focus()
        Application.DoEvents()
        Thrown.Clear()
    End Sub
    ' Options shows the page that holds the control, as a user's click needs.
    Friend Sub ShowPageOf(ByVal f As frmOptions, ByVal c As Control)
        Dim p As Control = c.Parent
        Do Until TypeOf p Is TabPage
            p = p.Parent
        Loop
        f.Tc1.SelectedTab = p
        f.Show()
        Application.DoEvents()
    End Sub
End Module
