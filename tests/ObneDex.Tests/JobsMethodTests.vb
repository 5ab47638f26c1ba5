Imports System.Reflection
Imports System.Windows.Forms
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.basicFunctions

' The zmanim method's editor and its dialogs, driven as the program drives them.
Public Class JobsMethodTests
    Implements IDisposable

    Private Shared ReadOnly Forms As ObneDex.My.MyProject.MyForms = ObneDex.My.MyProject.Forms
    Private ReadOnly OldFile As String
    Private ReadOnly OldTable As DataTable

    ' Each test begins on the started main window.
    Public Sub New()
        Started()
        OldFile = ObneDex.My.Settings.ZmanimFileName
        OldTable = Forms.frmMain.DtZmanim
    End Sub

    ' Other tests find the method file and table as they were.
    Public Sub Dispose() Implements IDisposable.Dispose
        ObneDex.My.Settings.ZmanimFileName = OldFile
        If OldTable Is Nothing Then Forms.frmMain.DtZmanim = Nothing Else Forms.frmMain.conDtZmanim = OldTable
        ZmanimTableChangedDll = False
    End Sub

    Private Shared Sub LoadTable(ByVal FileName As String)
        MainPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "/"
        ObneDex.My.Settings.ZmanimFileName = FileName
        Forms.frmMain.DtZmanim = GetDtZmanim(FileName)
        ZmanimTableChangedDll = False
    End Sub

    ' The editor as Ctrl+Z shows it, on the Ashkenazi method.
    Private Shared Function Editor() As FrmEditZmanimTable
        LoadTable("Ashkenazi.UniZman")
        Forms.FrmEditZmanimTable.Show()
        Application.DoEvents()
        Return Forms.FrmEditZmanimTable
    End Function

    ' Closing asks to save only when the table changed; these tests leave it unchanged.
    Private Shared Sub CloseEditor()
        ZmanimTableChangedDll = False
        Forms.FrmEditZmanimTable.Close()
    End Sub

    ' Answers the next message box by closing it, as a user would.
    Private Shared Sub DismissNextBox()
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms
                                   If F.GetType.Name = "MessageBoxForm" AndAlso F.Visible Then T.Stop() : F.Close() : Exit For
                               Next
                           End Sub
        T.Start()
    End Sub

    ' A user's click on an Options button: its page is shown first.
    Private Shared Sub Click(ByVal f As frmOptions, ByVal b As Button)
        ShowPageOf(f, b)
        b.PerformClick()
    End Sub

    Private Shared Function Names() As String()
        Return Forms.frmMain.DtZmanim.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("ZmanName"))).ToArray
    End Function

    <Fact>
    Public Sub EditorAddsMovesCopiesAndDeletesRows()
        Dim f = Editor()
        Assert.False(f.tsbSave.Enabled)
        Dim Count As Integer = Names.Length
        f.lstZmanim.SelectedIndex = 9
        f.tsbAddZman.PerformClick()
        Assert.Equal(10, f.lstZmanim.SelectedIndex)
        Assert.Equal("New Zman", Names(10))
        f.btnMoveUp.PerformClick()
        Assert.Equal({9, "New Zman"}, {f.lstZmanim.SelectedIndex, Names(9)})
        f.btnMoveDown.PerformClick()
        Assert.Equal("New Zman", Names(10))
        f.tsbDeleteZman.PerformClick()
        ' The row now in that place is selected, so a second delete removes it.
        Dim Next10 As String = Names(10)
        f.tsbDeleteZman.PerformClick()
        Assert.Equal(Count - 1, Names.Length)
        Assert.DoesNotContain(Next10, Names)
        ' A copied row pastes back whole, its Hebrew name too.
        f.lstZmanim.SelectedIndex = 1
        f.tsbCopy.PerformClick()
        f.tsbPaste.PerformClick()
        Assert.Equal(Names(2), Names(1))
        ' Minutes typed from "-" on: the row keeps its value until the text parses.
        f.txtFixedMinutesAddition.Text = "-"
        f.txtFixedMinutesAddition.Text = "-40"
        Assert.Equal(-40.0, CDbl(Forms.frmMain.DtZmanim.Rows(f.lstZmanim.SelectedIndex)("FixedMinutesAddition")))
        ' Closing a changed table asks to save; any answer but Yes reloads it from its file.
        Assert.True(ZmanimTableChangedDll)
        DismissNextBox()
        f.Close()
        Assert.Equal(Count, Names.Length)
    End Sub

    <Fact>
    Public Sub NewSaveAndOpenKeepARowSelected()
        Dim f = Editor()
        f.tsbNew.PerformClick()
        Assert.Equal("New Zmanim Table.UniZman", ObneDex.My.Settings.ZmanimFileName)
        Assert.Equal({"New Zman"}, Names)
        ' Apply shows the new table alone in the views.
        f.tsbApply.PerformClick()
        Assert.Same(Forms.frmMain.DtZmanim, Forms.frmMain.ucDailyCal1.conDtZmanim)
        f.tsbSave.PerformClick()
        Assert.Single(GetDtZmanim("New Zmanim Table.UniZman").Rows)
        ' The row stays selected, so the name can be typed on.
        Assert.Equal(0, f.lstZmanim.SelectedIndex)
        ' Open refills the same table from its file, then rebinds.
        ZmanimTable_Save_Or_Open(MainPath & "ZmanimTables\Ashkenazi.UniZman", OpenMode.Input, Forms.frmMain.DtZmanim, True)
        GetType(FrmEditZmanimTable).GetMethod("RefreshBinding", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        Assert.Equal(0, f.lstZmanim.SelectedIndex)
        Assert.Equal(Names(0), f.txtZmanName.Text)
        CloseEditor()
    End Sub

    <Fact>
    Public Sub BaseTimeTypeNumberAndRefractionAltitude()
        SelBaseTime = Convert_String_To_BaseTime("Sunrise//-0.833/False")
        With Forms.FrmEditBaseZman
            .Show()
            Dim Dawn = .pnlTypesList.Controls.OfType(Of RadioButton).Single(Function(R) CStr(R.Tag) = "Dawn")
            Dawn.Checked = True
            .txtNum.Text = "-16.1"
            ' The refraction form fills the altitude box from pressure and temperature.
            Forms.FrmRefraction.Show()
            Forms.FrmRefraction.TxtPres.Text = "1020"
            Forms.FrmRefraction.TxtTemp.Text = "25"
            Forms.FrmRefraction.OK_Button.PerformClick()
            Assert.Equal("-.809", .TxtSetRiseAlt.Text)
            .btnOk.PerformClick()
        End With
        Assert.Equal("Dawn/-16.1//False", Convert_BaseTime_To_String(SelBaseTime))
        Assert.Equal(-0.809, SelBaseTime.SetOrRiseAltitude, 3)
    End Sub

    <Fact>
    Public Sub ViewOptionClickWritesClassAndProperty()
        Dim f = Editor()
        With Forms.FrmViewOption
            .Show()
            .tcViewOption.SelectedTab = .tpHebrew
            ' A press captures the mouse, so the release clicks (and checks) the button.
            .RadioButton04.Capture = True
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(.RadioButton04, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            .btnOK.PerformClick()
        End With
        Assert.Equal("Hebrew/Month", f.txtViewOption.Text)
        Assert.True(f.btnDetails.Enabled)
        CloseEditor()
    End Sub

    <Fact>
    Public Sub DetailsFormsGiveTheirStrings()
        With Forms.FrmEditDayNameProperties
            .conDayNameProperties = ""
            .Show()
            Application.DoEvents()
            .ChkZioni.Focus()
            .ChkZioni.Checked = True
            .Close()
            Assert.Contains("Zioni|True", .conDayNameProperties)
        End With
        With Forms.frmOmer
            .prOmerString = "NumOnly"
            Assert.True(.rbnNumOnly.Checked)
            .rbnSefardi.Checked = True
            Assert.Equal("Sefardi", .prOmerString)
        End With
    End Sub

    <Fact>
    Public Sub ViewShowsTheWholeTable()
        Editor()
        Forms.FrmViewZmanimFile.Show()
        Assert.Equal(Names.Length, Forms.FrmViewZmanimFile.dgZmanim.Rows.Count)
        Assert.Equal("Ashkenazi.UniZman", Forms.FrmViewZmanimFile.Text)
        Forms.FrmViewZmanimFile.Close()
        CloseEditor()
    End Sub

    <Fact>
    Public Sub OptionsChooseRestoreAndShowZmanim()
        LoadTable("Ashkenazi.UniZman")
        ' Options' Load stops early here (the disk-serial stub is not beside the tests), so the page
        ' gets its control as Load would give it.
        AddHandler Application.ThreadException, Sub(o, e) Return
        Dim f = Forms.frmOptions
        Click(f, f.btnOpenEurope)
        Assert.Equal("Europe.Unizman", ObneDex.My.Settings.ZmanimFileName)
        Assert.Equal("Europe", Forms.frmMain.DtZmanim.TableName)
        ' Restore copies the Safe file back over a damaged one and reloads it.
        Dim Path As String = MainPath & "ZmanimTables/Europe.Unizman"
        Dim Whole As Integer = Forms.frmMain.DtZmanim.Rows.Count
        Forms.frmMain.DtZmanim.Rows.RemoveAt(0)
        SaveSimpleDataTable(Path, Forms.frmMain.DtZmanim)
        DismissNextBox()
        Click(f, f.btnRestore)
        Assert.Equal(Whole, Forms.frmMain.DtZmanim.Rows.Count)
        ' The Select Zmanim page writes each check into ZmanDisplay.
        Dim u As ucSelect_Zmanim = GetType(frmOptions).GetField("ucSelect_Zmanim1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        f.pnlSelectZmanim.Controls.Add(u)
        Click(f, u.btnClearAll)
        u.chkListZmanim.SetItemChecked(1, True)
        u.btnOK.PerformClick()
        Assert.Equal({False, True, False}, Forms.frmMain.DtZmanim.Rows.Cast(Of DataRow).Take(3).Select(Function(R) CBool(R("ZmanDisplay"))).ToArray)
    End Sub
End Class
