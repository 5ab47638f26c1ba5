''' <summary>
''' Keeps one display format as a string, synchronised both ways with four radio buttons: a caller
''' sets prOmerString to preselect a button, each user choice writes its matching string back, and
''' OK closes the form so the caller can read the result.
''' </summary>
Public Class frmOmer

    Private myOmerString As String
    Public Property prOmerString()
        Get
            Return myOmerString
        End Get
        Set(ByVal value)
            myOmerString = value

            ' A value matching none of the four cases is still stored but leaves every button
            ' unchanged, so the property returns that unrecognised string until the user picks a
            ' button.
            Select Case myOmerString
                Case "DaysAndWeeksAsWord"
                    rbnDaysAndWeeks.Checked = True
                Case "NumOnly"
                    rbnNumOnly.Checked = True
                Case "DaysLaomerAsGim"
                    rbnYomLaomer.Checked = True
                Case "Sefardi"
                    rbnSefardi.Checked = True

            End Select
        End Set
    End Property
    Private Sub frmOmer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub rbnNumOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnNumOnly.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked, so this test lets only the newly
        ' selected button write its string.
        If rbnNumOnly.Checked = True Then
            myOmerString = "NumOnly"
        End If
    End Sub

    Private Sub rbnDaysAndWeeks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnDaysAndWeeks.CheckedChanged
        If rbnDaysAndWeeks.Checked = True Then
            myOmerString = "DaysAndWeeksAsWord"
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub rbnYomLaomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnYomLaomer.CheckedChanged
        If rbnYomLaomer.Checked Then
            myOmerString = "DaysLaomerAsGim"
        End If
    End Sub

    Private Sub rbnSefardi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSefardi.CheckedChanged
        If rbnSefardi.Checked Then
            myOmerString = "Sefardi"
        End If
    End Sub

End Class
