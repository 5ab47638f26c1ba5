''' <summary>
''' Asks the name, date kind and times of a new private event (ucPrivateEvents.tsbAddEvent). The
''' caller reads the fields back after the dialog closes.
''' </summary>
Public Class frmAddEvent

    ''' <summary>
    ''' The date kind, the index of cmbDateSort (DateSort_Every_Date ... DateSort_Unique).
    ''' </summary>
    Public Property DateSort() As Byte
        Get
            Return CByte(cmbDateSort.SelectedIndex)
        End Get
        Set(ByVal value As Byte)
            cmbDateSort.SelectedIndex = value
        End Set
    End Property

    Private Sub frmAddEvent_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' The default instance is reused, so the times start again at midnight on every showing.
        If Visible Then
            dtpStartHour.Value = New DateTime(2001, 1, 1)
            dtpEndHour.Value = New DateTime(2001, 1, 1)
            lblTimeStart.Text = "00000"
            lblTimeEnd.Text = "00000"
        End If
    End Sub

    Private Sub dtpHour_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpStartHour.ValueChanged, dtpEndHour.ValueChanged
        ' Seconds since midnight in five digits, as ucPrivateEvents stores Time_Start and Time_End.
        Dim Seconds As String = Format(sender.Value.TimeOfDay.TotalSeconds, "00000")
        If sender Is dtpStartHour Then lblTimeStart.Text = Seconds Else lblTimeEnd.Text = Seconds
    End Sub

End Class
