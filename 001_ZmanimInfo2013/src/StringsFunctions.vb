Public Module StringsFunctions

    Private Const Units As String = "אבגדהוזחט"
    Private Const Tens As String = "יכלמנסעפצ"
    Private Const Hundreds As String = "קרש"
    ' Letter values, final forms included.
    Private Const Letters As String = "אבגדהוזחטיכךלמםנןסעפףצץקרשת"
    Private ReadOnly LetterValues() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 20, 20, 30, 40, 40, 50, 50, 60, 70, 80, 80, 90, 90, 100, 200, 300, 400}

    ' A number in Hebrew letters. Thousands come first with a geresh (5785 gives ה׳תשפ״ה);
    ' with marks a single letter takes a geresh and a longer number gershayim before its last letter.
    Public Function Gim(ByVal Num As Integer, ByVal WithMarks As Boolean) As String
        Dim Thousands As String = ""
        If Num >= 1000 Then
            Thousands = Gim(Num \ 1000, False) & If(WithMarks, "׳", "")
            Num = Num Mod 1000
        End If
        Dim R As String = ""
        Do While Num >= 400
            R &= "ת" : Num -= 400
        Loop
        If Num >= 100 Then R &= Hundreds(Num \ 100 - 1) : Num = Num Mod 100
        ' 15 and 16 are written 9+6 and 9+7, so as not to spell a divine name.
        If Num = 15 Or Num = 16 Then
            R &= "ט" & Units(Num - 10)
        Else
            If Num >= 10 Then R &= Tens(Num \ 10 - 1)
            If Num Mod 10 > 0 Then R &= Units(Num Mod 10 - 1)
        End If
        If WithMarks Then
            If R.Length = 1 Then
                R &= "׳"
            ElseIf R.Length > 1 Then
                R = R.Insert(R.Length - 1, "״")
            End If
        End If
        Return Thousands & R
    End Function

    ' Hebrew letters back to a number, without thousands: "תשעא" gives 771. Marks are ignored.
    Public Function ArcGimNoElef(ByVal Str As String) As Short
        Dim Sum As Integer = 0
        For Each C As Char In Str
            Dim i As Integer = Letters.IndexOf(C)
            If i >= 0 Then Sum += LetterValues(i)
        Next
        Return Sum
    End Function

    Public Function IsValidEmail(ByVal Email As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(Email.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ' "H:mm" or "H:mm:ss" to decimal hours.
    Public Function TimeString_To_Hour(ByVal Str As String) As Double
        Dim Parts() As String = Str.Trim.Split(":"c)
        Dim Hours As Double = 0
        For i As Integer = 0 To Parts.Length - 1
            Hours += Val(Parts(i)) / 60 ^ i
        Next
        Return Hours
    End Function

End Module
