' Shows every row of frmMain.DtZmanim as a checkbox that mirrors its ZmanDisplay column, and
' writes the checks back to the table on OK before asking frmMain to refresh. Load copies each
' row's flag into the check at the same index, and UpdateDtZmanim copies the checks back the same
' way, so list items and table rows must stay in the same order. A shared RowChanged handler sets
' ModCalculateZmanim.ZmanimTableChangedDll whenever the table changes.
Imports Zmanim_Info_2013

Public Class frmSelectZmanim

    Private Sub SetLanguage()
        ' Languages 1 and 5 get Hebrew labels, while Load uses only language 1 for the Hebrew
        ' title and right-to-left layout.
        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            Me.tsbApply.Text = "יישם"
            Me.tsbClearAll.Text = "נקה הכל"
            Me.tsbSignAll.Text = "בחר הכל"
            Me.tsbOK.Text = "אשר"
        Else
            Me.tsbApply.Text = "Apply"
            Me.tsbClearAll.Text = "Clear All"
            Me.tsbSignAll.Text = "Sign All"
            Me.tsbOK.Text = "OK"
        End If
    End Sub

    Private Sub frmSelectZman_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Short

        Select Case InterfaceLanguage
            Case 1 : Me.Text = My.Settings.ZmanimFileName & " בחר זמנים "
            Case Else : Me.Text = My.Settings.ZmanimFileName & " Select Zmanim"
        End Select

        chkListZmanim.DataSource = frmMain.DtZmanim
        chkListZmanim.DisplayMember = "ZmanName"
        'add handler to this dataset (frmMain.DtZmanim which has changed (if done)
        RemoveHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged
        AddHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged

        If InterfaceLanguage = 1 Then
            chkListZmanim.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Else
            chkListZmanim.RightToLeft = System.Windows.Forms.RightToLeft.No
        End If


        ' This runs after the DataSource is bound, so item i exists and matches row i.
        For i = 0 To frmMain.DtZmanim.Rows.Count - 1
            chkListZmanim.SetItemChecked(i, frmMain.DtZmanim.Rows(i).Item("ZmanDisplay"))
        Next

        SetLanguage()

    End Sub

    Private Sub UpdateDtZmanim()
        Dim i As Short

        For i = 0 To frmMain.DtZmanim.Rows.Count - 1
            ' Writing a value back can raise RowChanged, which sets the table-changed flag through
            ' OnRowChanged.
            frmMain.DtZmanim.Rows(i).Item("ZmanDisplay") = chkListZmanim.GetItemChecked(i)
        Next

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOK.Click

        UpdateDtZmanim()

        ' This refresh comes after the write-back so that it sees the updated ZmanDisplay flags.
        frmMain.aaRefresh()

    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub tsbClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearAll.Click
        Dim i As Short

        For i = 0 To chkListZmanim.Items.Count - 1
            chkListZmanim.SetItemChecked(i, False)
        Next i

    End Sub

    Private Sub tsbSignAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSignAll.Click
        Dim i As Short

        For i = 0 To chkListZmanim.Items.Count - 1
            chkListZmanim.SetItemChecked(i, True)
        Next i

    End Sub

    Private Shared Sub OnRowChanged(ByVal sender As Object, ByVal args As  _
                 System.Data.DataRowChangeEventArgs)
        ' The flag records only that the table changed, not which row or column changed.
        ModCalculateZmanim.ZmanimTableChangedDll = True
    End Sub

End Class
