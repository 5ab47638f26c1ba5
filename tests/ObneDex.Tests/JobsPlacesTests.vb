Imports System.Reflection
Imports System.Windows.Forms
Imports ObneDex.ModPublics
Imports Settings = ObneDex.My.MySettings

' The day-description topics and the places, through the program's own forms.
Public Class JobsPlacesTests

    ' Each test begins on the started main window.
    Public Sub New()
        Started()
    End Sub

    Private Shared ReadOnly Property Main As frmMain
        Get
            Return ObneDex.My.MyProject.Forms.frmMain
        End Get
    End Property

    Private Shared ReadOnly Property Rec As frmEditLocationRec
        Get
            Return ObneDex.My.MyProject.Forms.frmEditLocationRec
        End Get
    End Property

    ' The places table as the start loads it, from a copy of the shipped file (OK saves into it).
    Private Shared Sub LoadPlaces()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ObneDexPlaces") & "/"
        IO.Directory.CreateDirectory(Dir & "GeneralData")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GeneralData", "World.plc"), Dir & "GeneralData/World.plc", True)
        MainPath = Dir
        InterfaceLanguage = 1
        Settings.Default.LocationFileName = "World.plc"
        Main.OpenLocationsTable(MainPath & "GeneralData\World.plc")
        dvLocations = DtLocations.DefaultView
        LocationTableChanged = False
        AddHandler Application.ThreadException, Sub(o, e) Return
    End Sub

    ' The places table from Options (btnGlob), filtered to a region.
    Private Shared Function OpenList(ByVal Region As String) As FrmLocationsList
        LoadPlaces()
        Dim L As FrmLocationsList = ObneDex.My.MyProject.Forms.FrmLocationsList
        L.SenderFrmName = "frmOptions"
        L.Show()
        L.tsCmbSortRegion.SelectedItem = Region
        Return L
    End Function

    Private Shared Function PlacesFile() As String
        Return IO.File.ReadAllText(MainPath & "GeneralData/World.plc")
    End Function

    ' What the user's input does: the control has focus when it changes.
    Private Shared Sub Type(ByVal c As Control, ByVal Text As String)
        Application.DoEvents()
        c.Focus()
        c.Text = Text
    End Sub

    Private Shared Sub UserCheck(ByVal c As Object)
        Application.DoEvents()
        c.Focus()
        c.Checked = Not c.Checked
    End Sub

    ' A dialog the program shows modally: Act is the user's input once it is up.
    Private Shared Sub WhenShown(ByVal f As Form, ByVal Act As Action)
        Dim H As EventHandler = Nothing
        H = Sub(o, e)
                If Not f.Visible Then Exit Sub
                RemoveHandler Application.Idle, H
                Act()
            End Sub
        AddHandler Application.Idle, H
    End Sub

    Private Shared Function ViewRow(ByVal English As String) As Integer
        For i As Integer = 0 To dvLocations.Count - 1
            If dvLocations(i)("English") = English Then Return i
        Next
        Return -1
    End Function

    Private Shared Function Heb(ByVal Y As Short, ByVal M As Short, ByVal D As Short) As Hebrew_Date
        Return New Hebrew_Date With {.Year = Y, .Month = M, .Day = D, .Hours = 12}
    End Function

    <Fact>
    Public Sub DayDescriptionTopicsReachTheViews()
        Using f As New FrmEditDayNameProperties
            f.conDayNameProperties = ""
            f.Show()
            UserCheck(f.chkShabatMevarchin)
            UserCheck(f.chkHilulot)
            f.btnOK.PerformClick()
            Main.conDayNameProperties = f.conDayNameProperties
        End Using
        ' Av is month 12 of the leap year 5774: Shabbat 27 Av blesses Elul, 5 Av is a hilula.
        Dim Pro As String = Main.ucWeeklyCal1.conDayNameProperties
        Assert.Equal("שבת מברכין חודש אלול", HebDayName(Heb(5774, 12, 27), 7, False, "אשכנז", Pro))
        Assert.Equal("הילולת האר״י הקדוש", HebDayName(Heb(5774, 12, 5), 6, False, "אשכנז", Main.ucDailyCal1.conDayNameProperties))
    End Sub

    <Fact>
    Public Sub RegionAndCityMoveEveryView()
        LoadPlaces()
        Dim f As frmOptions = ObneDex.My.MyProject.Forms.frmOptions
        f.cmbLocations.DataSource = dvLocations
        f.Show()
        f.Tc1.SelectedTab = f.TpLocation
        f.CmbSortRegion.Focus()
        f.CmbSortRegion.SelectedIndex = f.CmbSortRegion.FindStringExact("US")
        Assert.Equal(2, f.cmbLocations.Items.Count)
        f.cmbLocations.Focus()
        f.cmbLocations.SelectedIndex = ViewRow("New York")
        Assert.Equal("New York", Main.conLocation.EngName)
        Assert.Equal(-5.0F, Main.ucWeeklyCal1.conPlace.nTimeZone)
        Assert.Equal(74.006F, Main.ucYearlyCal1.conPlace.nLongitude)
        ' A region chosen with no city after it keeps the place.
        f.CmbSortRegion.Focus()
        f.CmbSortRegion.SelectedIndex = f.CmbSortRegion.FindStringExact("Europe")
        Assert.Equal("", f.cmbLocations.Text)
        Assert.Equal("New York", Main.conLocation.EngName)
        f.Close()
    End Sub

    <Fact>
    Public Sub PlacesTableFiltersAddsAndPicks()
        Dim L As FrmLocationsList = OpenList("Europe")
        Assert.Equal(3, L.DG1.Rows.Count)
        ' Add opens the editor on the new row; the user names the place and presses OK.
        WhenShown(Rec, Sub()
                           Type(Rec.txtEnglishName, "Manchester")
                           Rec.btnOK.PerformClick()
                       End Sub)
        L.tsbAddLocation.PerformClick()
        Assert.Equal(4, L.DG1.Rows.Count)
        Assert.Contains("Manchester", PlacesFile())
        L.tsbSave.PerformClick()
        ' Save As a name typed into Mono's dialog, which opens in GeneralData: the name is kept
        ' without a folder, so the next Open starts in GeneralData again.
        Dim Part = Function(Name As String) CType(GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(L.SaveFileDialog1), Control)
        WhenShown(Part("fileNameComboBox").FindForm, Sub()
                                                         Part("fileNameComboBox").Text = "Mine.Plc"
                                                         CType(Part("openSaveButton"), Button).PerformClick()
                                                     End Sub)
        IO.File.Delete(MainPath & "GeneralData/Mine.Plc")
        L.tsbSaveAs.PerformClick()
        Assert.Equal("Mine.Plc", Settings.Default.LocationFileName)
        ' A click on a row's header picks the row that Edit opens.
        Dim Header As Drawing.Rectangle = L.DG1.GetRowDisplayRectangle(ViewRow("Paris"), False)
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(L.DG1, {New MouseEventArgs(MouseButtons.Left, 1, Header.X + 5, Header.Y + 5, 0)})
        Dim Opened As String = ""
        WhenShown(Rec, Sub()
                           Opened = Rec.txtEnglishName.Text
                           Rec.btnCancel.PerformClick()
                       End Sub)
        L.tsbEdit.PerformClick()
        Assert.Equal("Paris", Opened)
        ' Apply with no row chosen (the filter cleared the choice) keeps the place.
        Dim Before As String = Main.conLocation.EngName
        L.tsCmbSortRegion.SelectedItem = "Israel"
        L.tsbApply.PerformClick()
        Assert.Equal(Before, Main.conLocation.EngName)
        ' So does Delete: it asks nothing and deletes nothing.
        Dim Places As Integer = DtLocations.Rows.Count
        L.tsbDeleteLocation.PerformClick()
        Assert.Equal(Places, DtLocations.Rows.Count)
        ' A double-click picks the row into the main window and closes the list.
        L.GetType.GetMethod("DG1_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(L, {L.DG1, New DataGridViewCellEventArgs(0, ViewRow("Haifa"))})
        Assert.Equal("Haifa", Main.conLocation.EngName)
        Assert.False(L.Visible)
    End Sub

    <Fact>
    Public Sub ZmanRowTakesAPlaceFromTheList()
        MainPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
        Main.DtZmanim = GetDtZmanim("Ashkenazi.UniZman")
        LoadPlaces()
        Dim Z As FrmEditZmanimTable = ObneDex.My.MyProject.Forms.FrmEditZmanimTable
        Dim L As FrmLocationsList = ObneDex.My.MyProject.Forms.FrmLocationsList
        Z.Show()
        Z.lstZmanim.SelectedIndex = 3
        Z.chkSpecialLoaction.Checked = True
        WhenShown(L, Sub()
                         L.SelRowIndex = ViewRow("Tel Aviv")
                         L.tsbOK.PerformClick()
                     End Sub)
        Z.btnSelectLocation.PerformClick()
        Assert.Equal(3, Z.lstZmanim.SelectedIndex)
        Assert.Equal("תל אביב Israel", $"{Main.DtZmanim.Rows(3)("Hebrew")} {Main.DtZmanim.Rows(3)("Region")}")
        ZmanimTableChangedDll = False
        Z.Close()
    End Sub

    <Fact>
    Public Sub EditAPlaceInDegreesMinutesSeconds()
        Dim L As FrmLocationsList = OpenList("Europe")
        L.SelRowIndex = ViewRow("Paris")
        WhenShown(Rec, Sub()
                           Rec.RbnMinSec.Checked = True
                           Type(Rec.CmbLatDeg, "53")
                           Type(Rec.CmbLatMin, "28")
                           Type(Rec.CmbLatSec, "51")
                           UserCheck(Rec.RbnWest)
                           Type(Rec.TxtPlaceHeight, "38")
                           Type(Rec.txtTimeZone, "one")
                           Rec.btnOK.PerformClick()
                       End Sub)
        L.tsbEdit.PerformClick()
        ' Paris was 2°21'08" East; West makes it positive. OK saves even with a time zone that is
        ' no number.
        With dvLocations(ViewRow("Paris"))
            Assert.Equal("53.48083 2.352222 38", $"{ .Item("Latitude")} { .Item("Longitude")} { .Item("PlaceHeight")}")
        End With
        Assert.Contains("53.48083", PlacesFile())
        L.tsbSave.PerformClick()
        L.Close()
    End Sub

    ' A year of sunrises in the shape the paste reads: English month names, then for each day its
    ' label, the months' times from Tishrei on, and the label again. Each is Late seconds after
    ' the calculated sunrise.
    Private Shared Function SunriseTable(ByVal Y As Short, ByVal Late As Integer) As String
        Dim S As New System.Text.StringBuilder("Jerusalem " & Y & vbCrLf & "Tishrei Kislev Adar Nisan Elul" & vbCrLf)
        For d As Short = 1 To 30
            S.Append(d & vbCrLf)
            For m As Short = 1 To HebMonthsCount(Y)
                If d <= HebMonthDaysCount(Y, m) Then
                    Dim JD As Double = Set_Rise_JD(HebDateToJd(Heb(Y, m, d), 2), TempTp, "Sun", -0.78311F, "Rising")
                    S.Append(CDate(JdToZman(JD, TempTp, "Time/12h with seconds", 0, "אשכנז", "")).AddSeconds(Late).ToString("H:mm:ss"))
                End If
                S.Append(vbCrLf)
            Next
            S.Append(d & vbCrLf)
        Next
        Return S.ToString
    End Function

    <Fact>
    Public Sub PastedSunriseTableGivesTheSecondsPerAzimuth()
        TempTp = PlaceDataByNumber(0)
        Dim Saved As String = IO.Path.Combine(IO.Path.GetTempPath(), "ObneDexPlaces.Sunrise")
        Using f As New frmCreate_Real_Sunrise_Set_Data
            f.frmSunMode = "Sunrise"
            f.Show()
            f.tscbSelectYear.Text = "5774"
            ' A table cut off inside its first day fills the one row it has.
            Dim Whole As String = SunriseTable(5774, 45)
            Dim Label As String = vbCrLf & "1" & vbCrLf
            Clipboard.SetText(Whole.Remove(Whole.IndexOf(Label, Whole.IndexOf(Label) + 1)))
            f.tsbPaste.PerformClick()
            Assert.Equal(1, f.dg1.Rows.Count)
            Clipboard.SetText(Whole)
            f.tsbPaste.PerformClick()
            Assert.Equal("30 13", $"{f.dg1.Rows.Count} {f.dg1.Columns.Count}")
            f.tsbMakeAzimuthDiff.PerformClick()
            f.Sunrise_set_File_Save_Or_Open(Saved, OpenMode.Output)
        End Using
        ' Open on a fresh form, as its Open button runs after the file dialog.
        Using g As New frmCreate_Real_Sunrise_Set_Data
            g.frmSunMode = "Sunrise"
            g.Show()
            g.Sunrise_set_File_Save_Or_Open(Saved, OpenMode.Input)
            g.GetType.GetMethod("RefreshBinding", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, Nothing)
            Assert.Equal("30 13", $"{g.dg1.Rows.Count} {g.dg1.Columns.Count}")
        End Using
        ' "Azimuth=Diff. 61.5=45 62=45 ...": 45 seconds at every half degree the sun rose at.
        Dim Pairs() As String = TempTp.Seconds_addition_to_Sunrise.Split(" "c)
        Assert.Equal("Azimuth=Diff.", Pairs(0))
        Assert.True(Pairs.Length > 100)
        Assert.All(Pairs.Skip(1), Sub(p) Assert.EndsWith("=45", p))
    End Sub
End Class
