' A form that shows the shared locations table in a grid, filtered to one region, and lets the
' user pick, add, edit and delete places and open or save the list file. The caller sets
' SenderFrmName before showing it. That value decides how the current place is preselected on
' Load. It also decides where SetSP sends the chosen place: the main form's current location, or
' the selected row of the zmanim table. SelRowIndex is kept by the grid click handlers and
' SignSelectPlace and indexes the filtered view dvLocations, not the whole table. The shared
' LocationTableChanged flag records unsaved edits; UpdateTitle shows it, and AlramAboutChange
' offers to save before the list is replaced or the form closes.
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModAstroFunction
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports ObneDex.ModPublics
Imports Zmanim_Info_2013.ModFiles

Public Class FrmLocationsList
    ''' <summary>
    ''' Row index into the filtered view, not into DtLocations. A value of -1 means no row is
    ''' selected, and GetTP then falls back to the main form's current location.
    ''' </summary>
    Public SelRowIndex As Short
    Private DatabaseSaved As Boolean = True
    ''' <summary>
    ''' Must be set before the form loads. It is compared with frmOptions.Name and
    ''' FrmEditZmanimTable.Name; any other value means Load preselects nothing and SetSP passes the
    ''' place nowhere.
    ''' </summary>
    Public SenderFrmName As String
    Private PlaceIndex As Short

    ''' <summary>
    ''' Has the signature of a DataTable row-deleted handler. It marks the list as changed and
    ''' refreshes the title through the form's default instance, since a Shared method has no Me.
    ''' </summary>
    Private Shared Sub OnRowDeleted(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)
        LocationTableChanged = True
        FrmLocationsList.UpdateTitle()
    End Sub

    Private Sub DG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellClick
        SelRowIndex = e.RowIndex
    End Sub

    ''' <summary>
    ''' A double-click commits the clicked row exactly as OK does, then closes the form, which
    ''' raises the save prompt on FormClosed.
    ''' </summary>
    Private Sub DG1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellDoubleClick
        SelRowIndex = e.RowIndex
        SetSP()
        Me.Close()
    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick
        SelRowIndex = e.RowIndex
    End Sub

    ''' <summary>
    ''' Selects a place in the grid by name. The region is set first so the filter can show that
    ''' place's rows. The name is then compared in the interface language's column, and any language
    ''' other than Hebrew falls back to English. For example, with a Hebrew interface the Hebrew
    ''' column is matched against TP.HebName. If no visible row matches, SelRowIndex keeps its
    ''' previous value.
    ''' </summary>
    Public Sub SignSelectPlace(ByVal TP As PlaceProperties)
        tsCmbSortRegion.Text = TP.sRegion
        Dim LangStr As String = ""
        Dim PlaceName As String = ""
        Select Case InterfaceLanguage
            Case eLanguage.English
                LangStr = "English"
                PlaceName = TP.EngName
            Case eLanguage.Hebrew
                LangStr = "Hebrew"
                PlaceName = TP.HebName
            Case Else
                LangStr = "English"
                PlaceName = TP.EngName
        End Select
        ' Only rows visible under the current region filter are scanned, and the first match wins,
        ' so a duplicate name in one region always selects the upper row.
        For x As Short = 0 To DG1.Rows.Count - 1
            If DG1.Item(LangStr, x).Value = PlaceName Then
                DG1.CurrentCell = DG1.Item(LangStr, x)
                SelRowIndex = x
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every close path passes through here, so unsaved list changes are always offered for saving.
    ''' </summary>
    Private Sub FrmPlaceProperties_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AlramAboutChange()
    End Sub

    ''' <summary>
    ''' RefreshBinding must run before SetLanguage, because SetLanguage looks up grid columns by
    ''' name and they exist only once the grid is bound.
    ''' </summary>
    Private Sub FrmPlaceProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshBinding()
        DG1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        SetLanguage()
        Select Case SenderFrmName
            Case frmOptions.Name
                SignSelectPlace(frmMain.conLocation)
                UpdateTitle()
            Case FrmEditZmanimTable.Name
                ' The zman row's stored Hebrew name and region are turned back into full place
                ' properties so the matching place can be preselected. The title is then replaced
                ' with the zman's name instead of the file status; a language other than English
                ' or Hebrew leaves the title unchanged.
                Dim ToladotRow As DataRow = frmMain.DtZmanim.Rows(FrmEditZmanimTable.lstZmanim.SelectedIndex)
                With ToladotRow
                    Dim tp As PlaceProperties = NameToLocationProperties(.Item("Hebrew").ToString, .Item("Region").ToString, False, DtLocations, False)
                    SignSelectPlace(tp)
                    Select Case InterfaceLanguage
                        Case eLanguage.English : Me.Text = .Item("ZmanName") + " - Select Zman Location!"
                        Case eLanguage.Hebrew : Me.Text = .Item("ZmanName") + " - בחר מיקום מיוחד"
                    End Select
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Writes only the place's Hebrew name and region into the zman row, which is the same pair
    ''' Load reads back. It relies on lstZmanim's selected index pointing at the same row of
    ''' DtZmanim. AcceptChanges commits the edit in place, and the other form's Apply button is
    ''' enabled so it can act on the new value.
    ''' </summary>
    Private Sub SetToladotData(ByVal TP As PlaceProperties)
        Dim dr As DataRow = frmMain.DtZmanim.Rows(FrmEditZmanimTable.lstZmanim.SelectedIndex)
        With dr
            .Item("Hebrew") = TP.HebName
            .Item("Region") = TP.sRegion
        End With
        frmMain.DtZmanim.AcceptChanges()
        FrmEditZmanimTable.tsbApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds place properties from the selected row of the filtered view. Numeric columns go
    ''' through Val, which reads leading numeric text; for example "31.77" gives 31.77 and
    ''' non-numeric text gives 0. The two seconds-addition fields are kept as text through ToString.
    ''' </summary>
    Private Function GetTP() As PlaceProperties
        Dim rTP As New PlaceProperties

        If SelRowIndex = -1 Then
            Return frmMain.conLocation
        End If
        With dvLocations.Item(SelRowIndex)
            rTP.HebName = .Item("Hebrew")
            rTP.EngName = .Item("English")
            rTP.iHeight = Val(.Item("PlaceHeight"))
            rTP.Seconds_addition_to_Sunrise = .Item("Seconds_addition_to_Sunrise").ToString
            rTP.Seconds_addition_to_Sunset = .Item("Seconds_addition_to_Sunset").ToString
            rTP.nLatitude = Val(.Item("Latitude"))
            rTP.nLongitude = Val(.Item("Longitude"))
            rTP.nTimeZone = Val(.Item("TimeZone"))
            rTP.sRegion = .Item("Region")
            rTP.ConsiderHeightOnSunset = .Item("Consider_Height_On_Sunset")
            rTP.Candle_Light_Time = .Item("Candle_Light_Time")
        End With
        Return rTP
    End Function

    ''' <summary>
    ''' Sends the place to the target chosen by SenderFrmName. With no selection, frmOptions gets
    ''' the current location back unchanged.
    ''' </summary>
    Private Sub SetSP()
        Dim TP As New PlaceProperties

        TP = GetTP()
        Select Case SenderFrmName
            Case frmOptions.Name
                frmMain.conLocation = TP
            Case FrmEditZmanimTable.Name
                SetToladotData(TP)
        End Select
    End Sub

    ''' <summary>
    ''' Copies every place field into a row of DtLocations by its index in the whole table. That
    ''' index is not the filtered index held in SelRowIndex.
    ''' </summary>
    Private Sub Update_dsPlaces(ByVal Index As Short, ByVal TP As PlaceProperties)
        With ModPublics.DtLocations.Rows(Index)
            .Item("Hebrew") = TP.HebName
            .Item("English") = TP.EngName
            .Item("PlaceHeight") = TP.iHeight
            .Item("Seconds_addition_to_Sunrise") = TP.Seconds_addition_to_Sunrise
            .Item("Seconds_addition_to_Sunset") = TP.Seconds_addition_to_Sunset
            .Item("Consider_Height_On_Sunset") = TP.ConsiderHeightOnSunset
            .Item("Candle_Light_Time") = TP.Candle_Light_Time
            .Item("Latitude") = TP.nLatitude
            .Item("Longitude") = TP.nLongitude
            .Item("TimeZone") = TP.nTimeZone
            .Item("Region") = TP.sRegion
        End With
    End Sub

    ''' <summary>
    ''' Searches the whole table in the column whose ordinal equals the InterfaceLanguage enum
    ''' value, so the enum order must match the table's column order. On no match it shows a message
    ''' and returns the Short default 0.
    ''' </summary>
    Private Function FindSelectRow(ByVal PlaceName As String) As Short
        With ModPublics.DtLocations
            For x As Short = 0 To .Rows.Count - 1
                If .Rows(x).Item(CInt(InterfaceLanguage)) = PlaceName Then
                    FindSelectRow = x
                    Exit Function
                End If
            Next
        End With
        MsgBox("FindSelectRow - can not found")
    End Function

    ''' <summary>
    ''' Creates a detached row with the same field mapping as Update_dsPlaces. Columns it does not
    ''' set, such as ID and the other language names, keep their defaults, and the caller must add
    ''' the row to the table.
    ''' </summary>
    Private Function Place_Pro_To_DataRow(ByVal TP As PlaceProperties) As DataRow
        Place_Pro_To_DataRow = ModPublics.DtLocations.NewRow
        With Place_Pro_To_DataRow
            .Item("Hebrew") = TP.HebName
            .Item("English") = TP.EngName
            .Item("PlaceHeight") = TP.iHeight
            .Item("Seconds_addition_to_Sunrise") = TP.Seconds_addition_to_Sunrise
            .Item("Seconds_addition_to_Sunset") = TP.Seconds_addition_to_Sunset
            .Item("Consider_Height_On_Sunset") = TP.ConsiderHeightOnSunset
            .Item("Candle_Light_Time") = TP.Candle_Light_Time
            .Item("Latitude") = TP.nLatitude
            .Item("Longitude") = TP.nLongitude
            .Item("TimeZone") = TP.nTimeZone
            .Item("Region") = TP.sRegion
        End With
    End Function

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SetLanguage()
        ' Hebrew and Spanish interfaces both get the Hebrew captions and headers; every other
        ' language gets the English ones.
        If InterfaceLanguage = eLanguage.Hebrew Or InterfaceLanguage = eLanguage.Spanish Then
            tsbEdit.Text = "ערוך רשומה"
            tsbOK.Text = "אשר"
            tsbApply.Text = "יישם"
            tsbNew.Text = "חדש"
            tsbImport.Text = "פתח"
            tsbSave.Text = "שמור"
            tsbSaveAs.Text = "שמור בשם"
            tsbDeleteLocation.Text = "מחק מקום"
            tsbAddLocation.Text = "הוסף מקום"
            tslSortRegion.Text = "סינון איזור"

            tsbOK.ToolTipText = "שמור את רשימת המקומות וסגור את הטופס"
            tsbApply.ToolTipText = "יישם את השינויים בטבלה הראשית"
            tsbNew.ToolTipText = "פתח רשימת מקומות חדשה"
            tsbImport.ToolTipText = "פתח רשימת מקומות קיימת"
            tsbSave.ToolTipText = "שמור את רשימת המקומות הנוכחית"
            tsbSaveAs.ToolTipText = "שמור את רשימת המקומות הנוכחית בשם חדש"
            tsbDeleteLocation.ToolTipText = "מחק את המקום הנבחר"
            tsbAddLocation.ToolTipText = "הוסף מקום חדש"

            DG1.Columns("Hebrew").HeaderText = "עברית"
            DG1.Columns("English").HeaderText = "אנגלית"
            DG1.Columns("Region").HeaderText = "איזור"
            DG1.Columns("Longitude").HeaderText = "מעלת אורך"
            DG1.Columns("Latitude").HeaderText = "מעלת רוחב"
            DG1.Columns("TimeZone").HeaderText = "הפרש שעות"
            DG1.Columns("PlaceHeight").HeaderText = "גובה"
            DG1.Columns("Seconds_addition_to_Sunrise").HeaderText = "תוספת שניות לזריחה"
            DG1.Columns("Seconds_addition_to_Sunset").HeaderText = "תוספת שניות לשקיעה"
            DG1.Columns("Consider_Height_On_Sunset").HeaderText = "התחשב בגובה בשקיעה"
            DG1.Columns("Candle_Light_Time").HeaderText = "זמן הדלקת נרות"
        Else
            tsbEdit.Text = "Edit Record"
            tsbOK.Text = "OK"
            tsbApply.Text = "Apply"
            tsbNew.Text = "New"
            tsbImport.Text = "Open"
            tsbSave.Text = "Save"
            tsbSaveAs.Text = "Save As"
            tsbDeleteLocation.Text = "Delete item"
            tsbAddLocation.Text = "Add item"

            tsbOK.ToolTipText = "Save locations list and close form"
            tsbApply.ToolTipText = "Apply changes on main form"
            tsbNew.ToolTipText = "Open new locations list"
            tsbImport.ToolTipText = "Open existing locations list"
            tsbSave.ToolTipText = "Save Current locations list"
            tsbSaveAs.ToolTipText = "Save Current locations list with new filename"
            tsbDeleteLocation.ToolTipText = "Delete selected item"
            tsbAddLocation.ToolTipText = "Add new item"

            tslSortRegion.Text = "Sort Region"

            DG1.Columns("Hebrew").HeaderText = "Hebrew"
            DG1.Columns("English").HeaderText = "English"
            DG1.Columns("Region").HeaderText = "Region"
            DG1.Columns("Longitude").HeaderText = "Longitude"
            DG1.Columns("Latitude").HeaderText = "Latitude"
            DG1.Columns("TimeZone").HeaderText = "Time Zone"
            DG1.Columns("PlaceHeight").HeaderText = "Height"
            DG1.Columns("Seconds_addition_to_Sunrise").HeaderText = "Seconds addition to Sunrise"
            DG1.Columns("Seconds_addition_to_Sunset").HeaderText = "Seconds addition to Sunset"
            DG1.Columns("Consider_Height_On_Sunset").HeaderText = "Consider_Height_On_Sunset"
            DG1.Columns("Candle_Light_Time").HeaderText = "Candle_Light_Time"
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the table's default view and reapplies the region filter from the combo
    ''' box. It hides the ID column and the language columns that are not shown, right-aligns the
    ''' Hebrew names, and sizes five columns. It is called after any change that replaces or
    ''' restructures the table. Any exception is swallowed, so a missing column silently skips the
    ''' formatting after it.
    ''' </summary>
    Public Sub RefreshBinding()
        Try
            dvLocations = DtLocations.DefaultView
            Dim OneLine As System.Drawing.SizeF

            DG1.DataSource = dvLocations
            ' Doubling single quotes keeps the filter expression valid; for example the region
            ' text a'b becomes Region = 'a''b'.
            dvLocations.RowFilter = "Region = '" + tsCmbSortRegion.Text.Replace("'", "''") + "'"

            DG1.Columns.Item("Russian").Visible = False
            DG1.Columns.Item("French").Visible = False
            DG1.Columns.Item("Spanish").Visible = False
            DG1.Columns.Item("Yiddish").Visible = False
            DG1.Columns.Item("ID").Visible = False

            DG1.Columns.Item("Hebrew").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Using g As System.Drawing.Graphics = CreateGraphics()
                OneLine = g.MeasureString("A", DG1.Font)
            End Using

            Dim ColName As String
            For x As Short = 0 To 4
                ColName = ""
                Select Case x
                    Case 0 : ColName = "Longitude"
                    Case 1 : ColName = "Latitude"
                    Case 2 : ColName = "TimeZone"
                    Case 3 : ColName = "PlaceHeight"
                    Case 4 : ColName = "Region"
                End Select
                DG1.Columns(ColName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DG1.Columns(ColName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Each sized column is six widths of the letter A in the grid font; for example,
                ' an 8-pixel "A" gives a 48-pixel column.
                DG1.Columns(ColName).Width = OneLine.Width * 6
            Next

        Catch ex As Exception
            ex = ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills the fixed region list and sets the combo to the main location's region before the
    ''' first bind, so the grid opens on that region. Load binds once more after this.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        With tsCmbSortRegion.Items
            .Add("Israel")
            .Add("US")
            .Add("Canada")
            .Add("Europe")
            .Add("Australasia")
            .Add("Cairo")
            .Add("Else")
        End With
        tsCmbSortRegion.Text = frmMain.conLocation.sRegion
        RefreshBinding()
    End Sub

    ''' <summary>
    ''' The table's pending changes are committed before the main form writes it. The title then
    ''' shows whatever state the change flag has after the save.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        ModPublics.DtLocations.AcceptChanges()
        frmMain.SaveLocationsDt()
        UpdateTitle()
    End Sub


    ''' <summary>
    ''' Adds a template place from PlaceDataByNumber(-1) in the region now shown, so the new row
    ''' passes the filter. The row is committed, the grid rebound, and the row selected by name
    ''' before the editor opens. If another row in the region has the same name, the upper one is
    ''' selected instead.
    ''' </summary>
    Private Sub tsbNewPlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddLocation.Click
        Dim NewTP As PlaceProperties = PlaceDataByNumber(-1)
        NewTP.sRegion = tsCmbSortRegion.Text
        Dim NewRow As DataRow = Place_Pro_To_DataRow(NewTP)
        ModPublics.DtLocations.Rows.Add(NewRow)
        ModPublics.DtLocations.AcceptChanges()
        RefreshBinding()
        SignSelectPlace(NewTP)
        LocationTableChanged = True
        UpdateTitle()
        frmEditLocationRec.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, titled with the selected place's name in the interface language.
    ''' Deleting through the view and then calling AcceptChanges removes the row from DtLocations
    ''' for good.
    ''' </summary>
    Private Sub tsbDeletePlace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDeleteLocation.Click
        Dim rAns As Integer
        If SelRowIndex < 0 Then Exit Sub
        If Not InterfaceLanguage = eLanguage.Hebrew Then
            rAns = MsgBox("The select location will delete!", MsgBoxStyle.YesNo, dvLocations.Item(SelRowIndex).Item("English"))
        Else
            rAns = MsgBox("המיקום הנבחר ימחק!", MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, dvLocations.Item(SelRowIndex).Item("Hebrew"))
        End If

        If rAns <> MsgBoxResult.Yes Then Exit Sub
        dvLocations.Item(SelRowIndex).Delete()
        ModPublics.DtLocations.AcceptChanges()
        ' Moves the selection to the row above; for example, deleting view row 3 selects row 2.
        ' Deleting row 0 leaves -1, meaning no selection.
        SelRowIndex -= 1
        If SelRowIndex >= 0 Then
            DG1.CurrentCell = DG1.Item(0, SelRowIndex)
        End If

        RefreshBinding()
        LocationTableChanged = True
    End Sub

    ''' <summary>
    ''' Apply passes the place on but keeps the form open; OK below does the same and then closes.
    ''' </summary>
    Private Sub tsbApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbApply.Click
        SetSP()
    End Sub

    Private Sub tsbOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbOK.Click
        SetSP()
        Me.Close()
    End Sub

    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbNew.Click
        ' Offers to save before every row is cleared. The title is refreshed after the flag is
        ' set, so it shows the new state.
        AlramAboutChange()
        ModPublics.DtLocations.Rows.Clear()

        LocationTableChanged = True
        RefreshBinding()
        UpdateTitle()
    End Sub

    ''' <summary>
    ''' Prompts only when the change flag is set, in the interface language. It does not clear the
    ''' flag itself.
    ''' </summary>
    Public Sub AlramAboutChange()
        If LocationTableChanged Then
            If Not InterfaceLanguage = eLanguage.Hebrew Then
                If MsgBox("Locations file was changed. to you want to save it?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    frmMain.SaveLocationsDt()
                End If
            Else
                If MsgBox("קובץ רשימת המקומות שונה. האם ברצונך לאחסנו בכונן?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    frmMain.SaveLocationsDt()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Offers to save first, then lets the user choose a list file. The returned name is relative
    ''' to the GeneralData folder, and an empty name means nothing was chosen, so the current table
    ''' stays. The name is stored in settings, and the main form reloads the table before the grid
    ''' is rebound.
    ''' </summary>
    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        AlramAboutChange()
        Dim lfn As String = SelectFileName(My.Settings.LocationFileName, "Plc", ModPublics.MainPath + "GeneralData\", OpenFileDialog1, "הקובץ הנבחר הוא מספריה אחרת. העתק לספריית טבלאות המקומות?")
        If lfn <> "" Then
            My.Settings.LocationFileName = lfn
            lfn = MainPath + "GeneralData\" + lfn
            frmMain.OpenLocationsTable(lfn)
        Else : Exit Sub
        End If
        Me.RefreshBinding()
        UpdateTitle()
        tsbApply.Enabled = True
    End Sub
    ''' <summary>
    ''' The Hebrew title shows yes or no words for the change flag; other languages show True or
    ''' False. Save is enabled only while there are unsaved changes, and Apply is always enabled.
    ''' </summary>
    Public Sub UpdateTitle()
        If InterfaceLanguage = eLanguage.Hebrew Then
            Dim Ans As String = "לא"
            If LocationTableChanged Then Ans = "כן"
            Me.Text = "קובץ רשימת המקומות:     עבר שינויים: " + Ans + "  " + My.Settings.LocationFileName
        Else
            Me.Text = "Locations filename:     file changed: " + LocationTableChanged.ToString + "  " + My.Settings.LocationFileName
        End If
        tsbApply.Enabled = True
        tsbSave.Enabled = LocationTableChanged
    End Sub

    ''' <summary>
    ''' Saves a copy of the table only inside the GeneralData folder. The settings keep the name
    ''' relative to that folder; for example, a path ending in GeneralData\my.Plc is stored as
    ''' my.Plc. The flag is cleared because the table now matches a file on disk.
    ''' </summary>
    Private Sub tsbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveAs.Click
        With SaveFileDialog1
            .Filter = "Locations Files (*.Plc)|*.Plc"
            .InitialDirectory = MainPath + "GeneralData"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The check is a case-sensitive prefix match on the chosen path.
                If Not .FileName.StartsWith(.InitialDirectory + IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                    MsgBox("שמור רק בספריה שנבחרה")
                    Exit Sub
                End If
                My.Settings.LocationFileName = .FileName.Replace(.InitialDirectory, "").TrimStart(IO.Path.DirectorySeparatorChar)
                SaveSimpleDataTable(.FileName, ModPublics.DtLocations)
                LocationTableChanged = False
                UpdateTitle()
            Else
                Exit Sub
            End If
        End With
    End Sub

    Private Sub txtHebrewName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same commit-and-close as a grid double-click.
    ''' </summary>
    Private Sub lstLocations_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetSP()
        Me.Close()
    End Sub

    Private Sub txtEnglishName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens a web page with the system's default handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://earth.google.com/")
    End Sub

    ''' <summary>
    ''' Editing needs a selected row. The editor dialog is modal, so this form waits until it
    ''' closes.
    ''' </summary>
    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEdit.Click
        If SelRowIndex < 0 Then Exit Sub
        frmEditLocationRec.ShowDialog()
    End Sub

    Private Sub tsCmbSortRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCmbSortRegion.Click
    End Sub

    ''' <summary>
    ''' A new filter changes which rows the view indexes point to, so the current cell and
    ''' SelRowIndex are cleared rather than left pointing at a different place.
    ''' </summary>
    Private Sub tsCmbSortRegion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCmbSortRegion.SelectedIndexChanged
        dvLocations.RowFilter = "Region = '" + tsCmbSortRegion.Text.Replace("'", "''") + "'"
        DG1.CurrentCell = Nothing
        SelRowIndex = -1
    End Sub

    Private Sub DG1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG1.CellMouseClick

        ' Set before the -1 check, so a click on the column header row clears the selection.
        SelRowIndex = e.RowIndex
        If e.RowIndex = -1 Then Exit Sub
        ' A click on the row's header makes the row current, as on Windows.
        DG1.CurrentCell = DG1.Item(Math.Max(e.ColumnIndex, 0), e.RowIndex)

        ' A right-click on a row opens the record editor for it.
        If e.Button = Windows.Forms.MouseButtons.Right Then frmEditLocationRec.ShowDialog()
    End Sub

    ' Mono's grid raises no cell event for a click on a row's header; it is handed on here.
    Private Sub DG1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG1.MouseClick
        Dim Hit As DataGridView.HitTestInfo = DG1.HitTest(e.X, e.Y)
        ' The forwarded event carries column -1, which the handler above clamps to column 0 when
        ' it sets the current cell.
        If Hit.Type = DataGridViewHitTestType.RowHeader Then DG1_CellMouseClick(sender, New DataGridViewCellMouseEventArgs(-1, Hit.RowIndex, e.X, e.Y, e))
    End Sub

End Class 'End of class FrmLocationsList 
