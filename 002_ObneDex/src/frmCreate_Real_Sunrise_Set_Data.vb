' Builds a yearly table of observed sunrise or sunset times for one Hebrew year, chosen by
' frmSunMode, by parsing a web page's table copied to the clipboard into DtSunRiseOrSetData, which
' dg1 displays. The table can be saved and reopened from a file whose extension follows the mode.
' Row events on the table set TableChanged, so Save, OK and the close prompt know about unsaved
' edits. Azimuth_To_Diff compares each pasted time with a computed one, groups the differences by
' the sun's rising azimuth in half-degree bins, and the result is stored as text on TempTp. A year
' must be chosen in tscbSelectYear before pasting, saving or building the azimuth table.
Imports ObneDex.ModPublics
Imports Zmanim_Info_2013.ModFiles
Imports Zmanim_Info_2013.StringsFunctions
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.ModAstroFunction
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.ModHebDate
Imports Zmanim_Info_2013.CSS

Public Class frmCreate_Real_Sunrise_Set_Data

    '*************    tsbMakeAzimuthDiff    ***********************

    Private Sub tsbMakeAzimuthDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMakeAzimuthDiff.Click

        ' "None" is the combo's no-year entry; pasting, saving and this step all refuse to run
        ' until a real year is chosen.
        If tscbSelectYear.Text = "None" Then MsgBox("Select Year!") : Exit Sub

        Dim Hyear As Int16 = Val(tscbSelectYear.Text)

        ' Two bins per degree, so each array index stands for half a degree. It must be set before
        ' Azimuth_To_Diff, which sizes its array and its index range from it.
        NumPerAzimuth = 2

        If DtSunRiseOrSetData.Rows.Count = 0 Then MsgBox("Make Table!") : Exit Sub

        Dim Zmanim_Array() As Integer 'Sunrise/Sunset per azimuth in seconds since 0

        ' Also sets MinIndex and MaxIndex to the lowest and highest bins any day fell in, which
        ' the loop below walks.
        Zmanim_Array = Azimuth_To_Diff(DtSunRiseOrSetData, Hyear)

        ' The result is a one-row table: column "Azimuth" holds the row label "Diff.", followed by
        ' one column per bin named by its azimuth in degrees.
        Dim Azimuth_Array As New DataTable

        Azimuth_Array.Columns.Add("Azimuth")
        Azimuth_Array.Rows.Add()
        Azimuth_Array.Rows(0).Item(0) = "Diff."

        Dim Str As String

        Dim I As Int16

        For I = MinIndex To MaxIndex
            ' Converts the index back to degrees, so I = 235 gives column "117.5". Bins inside the
            ' range that no day reached show 0.
            Dim Db_azimuth As Double = CDbl(I) / NumPerAzimuth
            Str = Db_azimuth.ToString
            Azimuth_Array.Columns.Add(Str)
            Azimuth_Array.Rows(0).Item(Str) = Zmanim_Array(I)
        Next

        DgAzimuthDiff.DataSource = Azimuth_Array

        ' The one-row table is turned into text and stored on TempTp under the field for the
        ' current mode; any other mode value stores nothing.
        Dim DtColon As Object = Convert_Dt_Azimuth_a_Diff_To_String(Azimuth_Array)

        Select Case frmSunMode

            Case Is = "Sunrise"

                TempTp.Seconds_addition_to_Sunrise = DtColon

            Case Is = "Sunset"

                TempTp.Seconds_addition_to_Sunset = DtColon

        End Select

        TabControl1.SelectedTab = TabPage2

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click

        ' Cells are blanked, not removed, so rows and month columns remain. Each write raises
        ' RowChanged and so marks the table as changed.
        With DtSunRiseOrSetData

            For i As Int16 = 0 To .Rows.Count - 1

                For j As Int16 = 0 To .Columns.Count - 1

                    .Rows(i)(j) = ""

                Next

            Next

        End With

        '*******

        With DgAzimuthDiff

            For i As Int16 = 0 To .Rows.Count - 1

                For j As Int16 = 0 To .Columns.Count - 1

                    DgAzimuthDiff.Item(j, i).Value = ""

                    .EndEdit()

                Next

            Next

        End With

        '*******

        Select Case frmSunMode

            ' Also drops the stored per-azimuth text for the current mode.
            Case Is = "Sunrise"

                TempTp.Seconds_addition_to_Sunrise = ""

            Case Is = "Sunset"

                TempTp.Seconds_addition_to_Sunset = ""

        End Select

        RefreshBinding()

        UpdateTitle()

        Me.tsbOK.Enabled = True

    End Sub

    Private Sub tsbPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPaste.Click

        ' Switches to the table tab so the pasted result is visible.
        TabControl1.SelectedTab = TabPage1

        If tscbSelectYear.Text = "None" Then MsgBox("Select Year") : Exit Sub

        Dim HYear As Int16 = Val(tscbSelectYear.Text)

        CollectDataFrom(HYear)

    End Sub

    ''' <summary>
    ''' Rebuilds DtSunRiseOrSetData from clipboard text: one column per month of Hyear, and one row
    ''' per day label found. The labels must appear in order 1, 2, 3 and so on, in the detected
    ''' language.
    ''' </summary>
    Private Sub CollectDataFrom(ByVal Hyear As Int16)
        Dim i As Int16
        ' 100 means no language has been detected yet; 1 selects Hebrew day labels and 0 decimal
        ' ones, as DayOfMonthString reads it.
        Dim Lang As Byte = 100

        ' We need to find line with ADAR and line nisan and line kislev to define Lang

        Dim MaxMonthCount As Byte

        ' A leap year gives 12 here and so 13 month columns (indices 0 to 12); a common year gives
        ' 12 columns.
        If IsLeap(Hyear) = True Then MaxMonthCount = 12 Else MaxMonthCount = 11

        Dim StartM, EndM As Byte

        StartM = 0
        EndM = 0

        Const foundhebrewname As Byte = 1
        Const foundlisvrew As Byte = 2


        If My.Computer.Clipboard.ContainsText = True Then

            Dim PastedText As String = My.Computer.Clipboard.GetText
            ' לפני שאנו מצפצפים את הטקסט מן הלוח
            ' נבדוק האם טקסט בלוח
            ' מותאם לשפת הממשק

            If PastedText.Contains("אלול") And PastedText.Contains("שבט") _
            And PastedText.Contains("טבת") And PastedText.Contains("ניסן") Then Lang = 1

            ' Tested after the Hebrew check, so text containing both sets of month names is read
            ' as English (Lang 0).
            If PastedText.Contains("Adar") And PastedText.Contains("Nisan") _
            And PastedText.Contains("Kislev") And PastedText.Contains("Elul") Then Lang = 0

            ' Neither set of month names was found, so the table is left untouched and the user is
            ' told to copy the page again.
            If Lang > 1 Then

                Select Case ModPublics.InterfaceLanguage
                    Case 1
                        MsgBox("הכנס שוב לאתר נסה להקיש ^A ואח^כ ^C ולהדביק מחדש")

                    Case 0
                        MsgBox("Explore Website. Press ^A ^C  and try to paste again.")

                End Select

                Exit Sub

            End If

            '***********************************************
            DtSunRiseOrSetData.Rows.Clear()
            ' Old columns are removed too, because the month count differs between leap and common
            ' years.
            DtSunRiseOrSetData.Columns.Clear()

            For i = 1 To MaxMonthCount + 1

                DtSunRiseOrSetData.Columns.Add(HebMonthNameHeb(Hyear, i, False), GetType(String))
                ' The grid is bound to DtSunRiseOrSetData, so adding a table column creates the
                ' grid column this index refers to.
                ' Mono's grid makes no column for one added to its bound table, so it is bound anew.
                dg1.DataSource = Nothing : dg1.DataSource = DtSunRiseOrSetData
                ' Sorting is turned off so that row i always stays day i+1, which Azimuth_To_Diff
                ' relies on when it reads row d-1.
                dg1.Columns(i - 1).SortMode = DataGridViewColumnSortMode.NotSortable

            Next

            StartM = EndM

            Dim Strs() As String

            Dim MsgHebTxt, RowTxt As String

            Strs = Split(PastedText, vbNewLine)

            Dim j As Int16 = 1
            ' Day 1's label is "1" for English. For Hebrew it is Gim's text with the geresh and
            ' gershayim marks stripped. It is compared with trimmed lines.
            MsgHebTxt = DayOfMonthString(Lang, j)

            ' Strs() יש שורות ריקות ב
            '
            Dim Values(0 To MaxMonthCount) As String

            For i = 0 To Strs.Length - 1

                RowTxt = Strs(i)
                ' The clipboard's first line names the table, and that name appears in the title.
                If i = 0 Then DtSunRiseOrSetData.TableName = RowTxt

                ' Only the label of the next expected day starts a row; labels out of order and
                ' all other lines are passed over.
                If RowTxt.Trim = MsgHebTxt Then

                    DtSunRiseOrSetData.Rows.Add()


                    StartM = foundlisvrew

                    Dim k As Int16 = 0

                    ' With the box unchecked, columns are filled from the last month backward:
                    ' with MaxMonthCount 11, the first value line goes to column 11 and the
                    ' twelfth to column 0. A checked box fills forward from column 0.
                    Select Case chkRightToLeft.Checked = False
                        Case True
                            k = MaxMonthCount
                        Case False
                            k = 0
                    End Select

                    ' A day's row is every line between this day label and the next line equal to
                    ' the same label, or the end of the text. Lines beyond MaxMonthCount+1 are
                    ' ignored. Values is not reset, so a short row keeps cells from the previous row.
                    Do
                        i = i + 1
                        If i > Strs.Length - 1 Then Exit Do
                        RowTxt = Strs(i)

                        If RowTxt.Trim = MsgHebTxt Then

                            Exit Do
                        Else

                            If k >= 0 AndAlso k <= MaxMonthCount Then Values(k) = RowTxt
                            Select Case chkRightToLeft.Checked = False
                                Case True
                                    k = k - 1
                                Case False
                                    k = k + 1
                            End Select

                        End If

                    Loop

                    For n As Int16 = 0 To MaxMonthCount

                        ' & "" turns a slot that was never filled (Nothing) into an empty string.
                        Dim MsgTTxt As String = Values(n) & ""

                        DtSunRiseOrSetData.Rows(j - 1).Item(n) = MsgTTxt

                    Next

                    ' Moves on to the next day's label. At this point i sits on the closing label,
                    ' and the For loop's Next steps past it.
                    j = j + 1
                    MsgHebTxt = DayOfMonthString(Lang, j)

                End If

            Next

        Else

            MsgBox("No text")

        End If

    End Sub

    ''' <summary>
    ''' Loads (Input) or saves (Output) DtSunRiseOrSetData through OpenSimpleDataTable or
    ''' SaveSimpleDataTable. Both paths clear TableChanged only when they succeed, which btnOK_Click
    ''' uses to decide whether to close.
    ''' </summary>
    Public Sub Sunrise_set_File_Save_Or_Open(ByVal Filename As String, ByVal OpenMode As Microsoft.VisualBasic.OpenMode)

        Select Case OpenMode

            Case Is = OpenMode.Input

                Try
                    If Not DtSunRiseOrSetData Is Nothing Then

                        DtSunRiseOrSetData.Clear()

                    Else

                        ' A new table here is not yet hooked to the row events or the grid;
                        ' callers run RefreshBinding afterwards, as BtnOpen_Click does.
                        DtSunRiseOrSetData = New DataTable ' Table of DataTable

                    End If

                    '* Check if File Exist

                    If Not FileExist(Filename) Then Exit Sub

                    ' Reached only when the file exists. A missing file has already left the sub,
                    ' with the table empty and TableChanged untouched.
                    If FileExist(Filename) Then

                        OpenSimpleDataTable(Filename, DtSunRiseOrSetData) ' Read from File to DataTable (SunriseOrSunsetData)

                    Else

                        DtSunRiseOrSetData.Clear()

                    End If

                    ' Loading raises row events that set TableChanged; resetting it after the read
                    ' keeps a fresh load from counting as an edit.
                    TableChanged = False

                Catch Ex As Exception
                    MsgBox("SunriseFile_Save_Or_Open" & vbNewLine & Ex.Message)
                End Try

            Case Is = OpenMode.Output

                ' With no year chosen, nothing is saved and TableChanged keeps its value, so OK
                ' will not close the form.
                If tscbSelectYear.Text = "None" Then

                    If InterfaceLanguage = 1 Then
                        MsgBox("בחר שנה!", MsgBoxStyle.MsgBoxRtlReading)
                    Else

                        MsgBox("Select Year!")

                    End If

                    Exit Sub

                End If

                Try

                    ' Commits the cell being edited so its value reaches the table before saving.
                    dg1.EndEdit()

                    DtSunRiseOrSetData.AcceptChanges()

                    SaveSimpleDataTable(Filename, DtSunRiseOrSetData)

                    TableChanged = False

                Catch Ex As Exception
                    MsgBox("SunriseFile_Save_Or_Open" & vbNewLine & Ex.Message)
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Returns the text that marks day DayOfMonth in pasted text. That is decimal digits unless
    ''' LangState is 1, in which case it is Gim's result with the geresh and gershayim removed. No
    ''' return type is declared, so it returns Object and callers compare it late-bound.
    ''' </summary>
    Private Function DayOfMonthString(ByVal LangState As Byte, ByVal DayOfMonth As Int16)

        Dim MsgHebTxt As Object

        Select Case LangState

            Case Is = 1

                MsgHebTxt = Gim(DayOfMonth, True)

                MsgHebTxt = MsgHebTxt.Replace("׳"c, "")

                MsgHebTxt = MsgHebTxt.Replace("״"c, "")

            Case Else

                MsgHebTxt = DayOfMonth.ToString

        End Select

        Return MsgHebTxt

    End Function

    ''' <summary>
    ''' Holds one row per day (row index = day - 1) and one string column per Hebrew month of the
    ''' selected year, containing the times as pasted. It is bound to dg1.
    ''' </summary>
    Dim DtSunRiseOrSetData As New DataTable

    ''' <summary>
    ''' UpdateTitle builds it as TempTp.EngName, a space, the year text, a dot and the mode; the
    ''' open and save-as dialogs also set it. While it is Nothing, OK and Save stay disabled.
    ''' </summary>
    Private SunriseSetFilename As String ' We will save data with this filename

    ''' <summary>
    ''' Set to True after any row change or delete on the table; cleared after a load or a
    ''' successful save.
    ''' </summary>
    Private TableChanged As Boolean ' תקפוץ אם יש שינוי פלוני

    Dim NoEvents As Boolean = True

    ''' <summary>
    ''' Either "Sunrise" or "Sunset". It picks the TempTp field, the file filter, the tab caption
    ''' and which computed time is compared.
    ''' </summary>
    Public frmSunMode As String

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        RefreshBinding()


    End Sub
    ''' <summary>
    ''' Removing each handler before adding it keeps every handler subscribed once, however often
    ''' this runs, and re-subscribes them when the table object has been replaced. It must run after
    ''' any change to the table's columns or identity so that dg1 shows them.
    ''' </summary>
    Private Sub RefreshBinding()

        RemoveHandler DtSunRiseOrSetData.RowChanged, AddressOf OnRowChanged
        RemoveHandler DtSunRiseOrSetData.RowDeleted, AddressOf OnRowDeleted
        AddHandler DtSunRiseOrSetData.RowChanged, AddressOf OnRowChanged
        AddHandler DtSunRiseOrSetData.RowDeleted, AddressOf OnRowDeleted

        'מחבר את הטבלה הראשית dg1 מטופס זה לטבלת הטופס הנוכחי הבא לכאן

        ' Unbound first, so that Mono's grid takes the table's present columns.
        dg1.DataSource = Nothing
        dg1.DataSource = DtSunRiseOrSetData

        dg1.DataBindings.DefaultDataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged

    End Sub
    ''' <summary>
    ''' Val("None") is 0, so before a year is chosen the title shows Hyear 0 and the filename keeps
    ''' its previous value.
    ''' </summary>
    Private Sub UpdateTitle()


        Me.Text = "Sun Mode: " & frmSunMode & _
        " , Hyear: " & Val(tscbSelectYear.Text).ToString & " " & DtSunRiseOrSetData.TableName


        If frmSunMode = "Sunset" Then TabPage1.Text = "Yearly Sunset" Else TabPage1.Text = "Yearly Sunrise"

        If tscbSelectYear.Text <> "None" Then SunriseSetFilename = _
        TempTp.EngName & " " & tscbSelectYear.Text & "." & frmSunMode

        Me.Text = Me.Text & ", Filename: " & SunriseSetFilename

        Dim ChangeEnabled As Boolean = Not SunriseSetFilename Is Nothing

        Me.tsbOK.Enabled = ChangeEnabled

        Me.tsbSave.Enabled = ChangeEnabled

    End Sub
    ''' <summary>
    ''' These Shared handlers reach the form through My.Forms' default instance rather than the
    ''' sender, so they mark and retitle that instance.
    ''' </summary>
    Private Shared Sub OnRowChanged(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)

        My.Forms.frmCreate_Real_Sunrise_Set_Data.TableChanged = True
        My.Forms.frmCreate_Real_Sunrise_Set_Data.UpdateTitle()

    End Sub

    Private Shared Sub OnRowDeleted(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)

        My.Forms.frmCreate_Real_Sunrise_Set_Data.TableChanged = True
        My.Forms.frmCreate_Real_Sunrise_Set_Data.UpdateTitle()

    End Sub

    Private Sub BtnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOpen.Click

        ' The first line shows the standard File Open dialog box:

        With OpenFileDialog1

            Select Case frmSunMode

                Case Is = "Sunrise"

                    .Filter = "Sunrise Files (*.Sunrise)|*.Sunrise"

                Case Is = "Sunset"

                    .Filter = "Sunset Files (*.Sunset)|*.Sunset"

            End Select

            .FileName = SunriseSetFilename

            If .ShowDialog = DialogResult.OK Then

                SunriseSetFilename = .FileName

            Else

                Exit Sub

            End If

        End With

        Sunrise_set_File_Save_Or_Open(SunriseSetFilename, OpenMode.Input)
        ' Rebinding after a load lets dg1 pick up the columns read from the file and keeps the row
        ' handlers on the table in use.
        RefreshBinding()

        UpdateTitle()

    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        ' Saves under the name UpdateTitle built, or the last one opened or saved. Save is
        ' disabled while that name is Nothing.
        Sunrise_set_File_Save_Or_Open(SunriseSetFilename, OpenMode.Output)

        UpdateTitle()

    End Sub

    Private Sub BtnSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveAs.Click

        With SaveFileDialog1

            Select Case frmSunMode

                Case Is = "Sunrise"
                    .Filter = "Sunrise Files (*.Sunrise)|*.Sunrise"

                Case Is = "Sunset"
                    .Filter = "Sunset Files (*.Sunset)|*.Sunset"

            End Select

            .FileName = TempTp.EngName & " " & tscbSelectYear.Text

            ' The dialog is shown again after a rejected folder; cancelling it ends the loop and
            ' reports that nothing was saved.
            While .ShowDialog() = Windows.Forms.DialogResult.OK

                ' A path outside the dialog's InitialDirectory is refused: OK lets the user pick
                ' again, and Cancel leaves without saving.
                If Not .FileName.Contains(.InitialDirectory) Then

                    If MsgBox("Save only at 'Main Path \ Sunrise-Sunset-Files \' Directory!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then Continue While Else Exit Sub

                End If

                ' Only FileNameOnly's result is kept and passed to the save, not the full dialog
                ' path.
                SunriseSetFilename = FileNameOnly(.FileName)

                Sunrise_set_File_Save_Or_Open(SunriseSetFilename, OpenMode.Output)
                UpdateTitle()

                Exit Sub

            End While

        End With

        MsgBox("Exit Without Saving")

    End Sub
    Private Sub SetLanguage()

        ' Hebrew captions are used for interface languages 1 and 5, and English for all others.
        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then

            tsbOK.Text = "אשר"
            tsbApply.Text = "יישם"
            tsbClear.Text = "נקה"
            tsbOpen.Text = "פתח"
            tsbSave.Text = "שמור"
            tsbSaveAs.Text = "שמור כ"
            tsbPaste.Text = "הדבק"
            tsbExplorer.Text = "סייר"
            tsbMakeAzimuthDiff.Text = "הכן טבלת אזימוטים"
            tslSelectYear.Text = "בחר שנה"

            tsbOK.ToolTipText = "שמור את טבלת זמני הזריחה וסגור את הטופס"
            tsbApply.ToolTipText = "יישם את השינויים בטבלה הראשית"
            tsbClear.ToolTipText = "נקה את הטבלה"
            tsbOpen.ToolTipText = "פתח טבלת זריחה קיימת"
            tsbSave.ToolTipText = "שמור את טבלת זריחה הנוכחית"
            tsbSaveAs.ToolTipText = "שמור את טבלת הזריחה הנוכחית בשם חדש"
            tsbPaste.ToolTipText = "הדבק טבלה מן האתר"
            tsbExplorer.ToolTipText = "בקר באתר בכורי יוסף"
            tsbMakeAzimuthDiff.ToolTipText = "הכן טבלת הפרשי השניות לכל אזימוט"
            tslSelectYear.ToolTipText = "בחר שנה"


        Else


            tsbOK.Text = "OK"
            tsbApply.Text = "Apply"
            tsbClear.Text = "Clear"
            tsbOpen.Text = "Open"
            tsbSave.Text = "Save"
            tsbSaveAs.Text = "Save As"
            tsbPaste.Text = "Paste"
            tsbExplorer.Text = "Explore"
            tsbMakeAzimuthDiff.Text = "Make Azimuth table"
            tslSelectYear.Text = "Select year"

            tsbOK.ToolTipText = "Save Sunrise table and close form"
            tsbApply.ToolTipText = "Apply changes on main form"
            tsbClear.ToolTipText = "Clear Sunrise table"
            tsbOpen.ToolTipText = "Open existing Sunrise list"
            tsbSave.ToolTipText = "Save Current Sunrise list"
            tsbSaveAs.ToolTipText = "Save Current Sunrise table with new filename"
            tsbPaste.ToolTipText = "Paste table from the Website"
            tsbExplorer.ToolTipText = "Explore Website"
            tsbMakeAzimuthDiff.ToolTipText = "Make seconds Diff table per azimuth."
            tslSelectYear.ToolTipText = "Select hebrew year"


        End If

    End Sub

    ''' <summary>
    ''' When the table has unsaved changes, asks whether to save (in Hebrew for interface language
    ''' 1) and saves on Yes. Answering No leaves TableChanged set.
    ''' </summary>
    Public Sub AlramAboutChange()
        If TableChanged Then

            Dim x As Integer
            If Not InterfaceLanguage = 1 Then
                x = MsgBox(SunriseSetFilename & vbNewLine & _
                "Sunrise file was changed. to you want to save it?" _
                , MsgBoxStyle.YesNo, SunriseSetFilename)

            Else
                x = MsgBox(SunriseSetFilename & vbNewLine & _
                "קובץ הזריחה שונה. האם ברצונך לאחסנו בכונן?", _
                MsgBoxStyle.YesNo, SunriseSetFilename)
            End If

            If x = MsgBoxResult.Yes Then _
            Sunrise_set_File_Save_Or_Open(SunriseSetFilename, OpenMode.Output)
        End If

    End Sub

    Private Sub tsbApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbApply.Click
        Me.dg1.EndEdit()
        ' Commits the pending grid edit and marks all rows unchanged before the main form
        ' refreshes from the data.
        DtSunRiseOrSetData.AcceptChanges()

        frmMain.aaRefresh()

    End Sub

    Private Sub frm_FormClosed(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed

        ' Disposing on close means the next use of My.Forms' default instance gets a fresh form.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' The window takes the main form's size and position. Grid direction follows TextLanguage and
    ''' captions follow InterfaceLanguage.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        NoEvents = True
        UpdateTitle()

        Me.Size = frmMain.Size
        Me.Location = frmMain.Location

        If TextLanguage = 1 Then dg1.RightToLeft = Windows.Forms.RightToLeft.Yes Else dg1.RightToLeft = Windows.Forms.RightToLeft.No

        SetLanguage()

        Dim DtColon As New DataTable

        Select Case frmSunMode

            Case Is = "Sunrise"

                ' Restores the azimuth grid from the text stored on TempTp for the current mode,
                ' the reverse of what tsbMakeAzimuthDiff_Click stores.
                DtColon = Convert_String_Azimuth_a_Diff_to_Dt(TempTp.Seconds_addition_to_Sunrise)

            Case Is = "Sunset"

                DtColon = Convert_String_Azimuth_a_Diff_to_Dt(TempTp.Seconds_addition_to_Sunset)

        End Select

        DgAzimuthDiff.DataSource = DtColon

        Select Case InterfaceLanguage

            Case Is = 1

                ' The browser's start page depends on the interface language; language 1 gets the
                ' Hebrew page.
                tstxtAddress.Text = "http://www.chaitables.com/chai_heb.php"

            Case Else

                tstxtAddress.Text = "http://www.chaitables.com/chai_eng.php"

        End Select

        WebBrowser1.Navigate(tstxtAddress.Text)

        NoEvents = False

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOK.Click

        ' If the save did not clear TableChanged, because no year was chosen or an exception
        ' occurred, the form stays open.
        Sunrise_set_File_Save_Or_Open(SunriseSetFilename, OpenMode.Output)

        If TableChanged Then Exit Sub

        Me.Close()


    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dg1.CellContentClick


    End Sub

    Private Sub dg1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellEnter

        ' Commits the previous cell's edit as soon as another cell is entered, so the table and
        ' its RowChanged handler see it at once.
        dg1.EndEdit()

    End Sub

    Private Sub dg1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg1.CellFormatting

        With dg1

            ' This labels the first 30 row headers with day numbers, or as many rows as dg1 has,
            ' and runs on every cell-formatting event.
            For i As Int16 = 0 To Math.Min(29, .Rows.Count - 1)

                ' Row header i shows day i+1, matching the row index that CollectDataFrom gives
                ' each day.
                .Rows(i).HeaderCell.ValueType = GetType(String)

                .Rows(i).HeaderCell.Value = (i + 1).ToString

            Next

            .RowHeadersWidth = 80

            .RowHeadersDefaultCellStyle.Padding = New Padding(0)

            .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        End With

    End Sub

    Private Sub dg1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellValueChanged




    End Sub

    Private Sub tscbSelectYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscbSelectYear.Click

    End Sub

    Private Sub tscbSelectYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscbSelectYear.SelectedIndexChanged

        ' A new year changes both the title and the file name that UpdateTitle derives.
        UpdateTitle()


    End Sub

    ''' <summary>
    ''' The number of bins per degree of azimuth; tsbMakeAzimuthDiff_Click sets it to 2 before
    ''' Azimuth_To_Diff runs.
    ''' </summary>
    Dim NumPerAzimuth As Int32
    ''' <summary>
    ''' The lowest and highest bin indices reached by the last run of Azimuth_To_Diff.
    ''' </summary>
    Dim MaxIndex, MinIndex As Integer


    ''' <summary>
    ''' For every day of Hyear, reads the pasted time from Dt (row day-1, column month-1) and
    ''' computes the same event for TempTp. It files the difference in seconds under the sun's
    ''' azimuth at the computed rising. Every day the year has needs a parseable time in its cell;
    ''' an empty cell or a missing row makes CDate or the row lookup throw out to the caller.
    ''' </summary>
    Private Function Azimuth_To_Diff(ByVal Dt As DataTable, ByVal Hyear As Int16) As Integer()

        ' The array runs from 0 to 180*N; with N = 2 that is 361 slots covering 0 to 180 degrees
        ' in half-degree steps.
        Dim Az_data(0 To 180 * NumPerAzimuth) As Integer

        Dim Name_Of_1st_Sunrise As String = ""

        ' Both bounds start at the 90-degree bin (180 when N = 2), so the reported range always
        ' includes it and widens as days fall on either side.
        MinIndex = 90 * NumPerAzimuth
        MaxIndex = 90 * NumPerAzimuth

        For j As Int16 = 0 To Az_data.Length - 1
            Az_data.SetValue(0, j)
        Next

        Dim d As Int16

        Dim m As Int16

        Dim SunRise_Hdate As Hebrew_Date

        SunRise_Hdate.Year = Hyear

        SunRise_Hdate.Hours = 12

        For m = 1 To HebMonthsCount(Hyear)

            SunRise_Hdate.Month = m

            For d = 1 To HebMonthDaysCount(Hyear, m)

                SunRise_Hdate.Day = d

                ' The search starts from noon of the Hebrew date, converted with the location's
                ' time zone plus its summer offset; both rise and set searches begin from it.
                Dim SunRise_JD As Double = HebDateToJd(SunRise_Hdate, _
                TempTp.nTimeZone + TempTp.nSummer)


                Dim SetV As Double

                HDTNJD(SetV, TempTp.nTimeZone, 0, Hyear, m, d, 12)


                Dim SunRiseV As Double

                ' SunRiseV holds the setting instant and SetSunRiseJd below holds the rising one;
                ' both use the same horizon altitude.
                SunRiseV = Set_Rise_JD(SunRise_JD, TempTp, "Sun", _
                                       -0.78311F, "Setting")

                Dim SetSunRiseJd As Double

                SetSunRiseJd = Set_Rise_JD(SunRise_JD, TempTp, "Sun", _
                                           -0.78311F, "Rising")


                ' DeltaT is in seconds; dividing by 86400 turns it into days before it is added to
                ' the Julian date.
                Dim SunRiseJD As Double = SetSunRiseJd + _
                                          DeltaT(SetSunRiseJd) / 86400

                Dim s As StarData

                SunData(SunRiseJD, TempTp, s)

                ' The Double product is rounded to an Integer: an azimuth of 117.3 gives 234.6 and
                ' lands in bin 235 (117.5 degrees). In both modes the bin comes from the rising
                ' azimuth.
                Dim I As Integer = NumPerAzimuth * s.Azimuth

                If I > MaxIndex Then MaxIndex = I

                If I < MinIndex Then MinIndex = I

                Dim StrSunRiseTm As String = Dt.Rows(d - 1).Item(m - 1)

                Dim StrSunSetTm As String = ""

                ' The computed time for the mode is formatted as a 12-hour string with seconds, so
                ' CDate reads it the same way as the pasted text.
                Select Case frmSunMode

                    Case Is = "Sunrise"
                        StrSunSetTm = JdToZman(SetSunRiseJd, TempTp, _
                                               "Time/12h with seconds", 0, "אשכנז", "")

                    Case Is = "Sunset"
                        StrSunSetTm = JdToZman(SunRiseV, TempTp, _
                                               "Time/12h with seconds", 0, "אשכנז", "")

                End Select

                Dim RiseTmDate As Date = CDate(StrSunRiseTm)

                Dim SetTmDate As Date = CDate(StrSunSetTm)

                ' Positive when the pasted time is later: a pasted 6:12:30 against a computed
                ' 6:12:10 gives 20.
                Dim Dif As Single = RiseTmDate.TimeOfDay.TotalSeconds - SetTmDate.TimeOfDay.TotalSeconds

                ' A bin holding 0 counts as empty, so a true difference of 0 is overwritten by the
                ' next day that falls in that bin. Later days are averaged pairwise with the
                ' stored value, so recent days weigh more: 10, 20 and 30 give 10, then 15, then
                ' 22.5, which rounds to 22.
                If Az_data(I) = 0 Then
                    Az_data(I) = Dif
                Else
                    On Error Resume Next

                    Az_data(I) = (Dif + Az_data(I)) / 2
                    On Error GoTo 0

                End If

            Next

        Next

        Return Az_data

    End Function

    Private Sub tsbExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExplorer.Click

        ' Reloads the typed address and switches to the browser tab.
        WebBrowser1.Navigate(tstxtAddress.Text)

        Me.TabControl1.SelectedTab = TabPage3

    End Sub

    Private Sub tstxtAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tstxtAddress.KeyDown

        ' Pressing Enter in the address box navigates to the typed address.
        If e.KeyCode = Keys.Enter Then WebBrowser1.Navigate(tstxtAddress.Text)

    End Sub

    ''' <summary>
    ''' Focuses the browser and sends Ctrl+A then Ctrl+C to the active window, so the page text
    ''' lands on the clipboard for tsbPaste_Click. The title shows the focus state until UpdateTitle
    ''' next runs.
    ''' </summary>
    Private Sub tsbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopy.Click

        TabControl1.Focus()
        WebBrowser1.Focus()

        Dim YY As Boolean = WebBrowser1.Focused
        Me.Text = "WebBrowser1.Focused " & YY.ToString

        SendKeys.Send("^(a)")

        SendKeys.Send("^(c)")

        Beep()

        MsgBox("הועתק")

    End Sub


End Class
