''' <summary>
''' A read-only view of the zmanim table being edited (frmMain.DtZmanim), every column shown.
''' </summary>
Public Class FrmViewZmanimFile

    Private Sub FrmViewZmanimFile_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Rebound on every showing, as the editor may have opened another table. A view of its
        ' own keeps grid sorting away from the table's DefaultView.
        If Visible Then
            dgZmanim.DataSource = New DataView(frmMain.DtZmanim)
            Me.Text = My.Settings.ZmanimFileName
        End If
    End Sub

End Class
