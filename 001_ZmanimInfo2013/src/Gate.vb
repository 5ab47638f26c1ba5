' The release gate between the program and its library: until the program opens it, the
' library computes no zmanim.
Public Class Gate

    Public Sub New(ByVal Key As String)
        If Key = "Sky_View_Website" Then Password_Is_True = True
    End Sub

End Class
