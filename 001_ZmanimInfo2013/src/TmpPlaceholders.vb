Imports Zmanim_Info_2013.CSS

' TEMPORARY: stand-ins for names owned by other helpers, deleted before finishing.
Public Module ModHebDate
    Private Function Elapsed(ByVal y As Integer) As Long
        Dim m As Long = Math.Floor((235L * y - 234) / 19)
        Dim p As Long = 12084 + 13753 * m
        Dim d As Long = 29 * m + Math.Floor(p / 25920)
        If (3 * (d + 1)) Mod 7 < 3 Then d += 1
        Return d
    End Function
    Private Function NewYear(ByVal y As Integer) As Long
        Dim c As Integer = 0
        If Elapsed(y + 1) - Elapsed(y) = 356 Then
            c = 2
        ElseIf Elapsed(y) - Elapsed(y - 1) = 382 Then
            c = 1
        End If
        Return 347998 + Elapsed(y) + c
    End Function
    Public Function IsLeap(ByVal y As Short) As Boolean
        Return ((7L * y + 1) Mod 19) < 7
    End Function
    Public Function HebMonthsCount(ByVal y As Short) As Short
        Return If(IsLeap(y), 13, 12)
    End Function
    Public Function YearDaysCount(ByVal y As Short) As Short
        Return NewYear(y + 1) - NewYear(y)
    End Function
    Public Function HebMonthDaysCount(ByVal y As Short, ByVal m As Short) As Short
        Dim L As Integer = YearDaysCount(y)
        If m = 2 Then Return If(L Mod 10 = 5, 30, 29)
        If m = 3 Then Return If(L Mod 10 = 3, 29, 30)
        If IsLeap(y) Then
            If m = 6 Then Return 30
            If m = 7 Then Return 29
            Return If(m Mod 2 = 0, 30, 29)
        End If
        Return If(m Mod 2 = 1, 30, 29)
    End Function
    Public Function HebrewDate(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hours As Double) As Hebrew_Date
        Dim H As Hebrew_Date
        H.Year = Year : H.Month = Month : H.Day = Day : H.Hours = Hours
        Return H
    End Function
    Public Function HebDateToJd(ByVal H As Hebrew_Date, ByVal TimeZone As Single) As Double
        Dim n As Long = NewYear(H.Year) + H.Day - 1
        For m As Short = 1 To H.Month - 1
            n += HebMonthDaysCount(H.Year, m)
        Next
        Return n + (H.Hours - 12 - TimeZone) / 24
    End Function
    Public Function JdToHebDate(ByVal JD As Double, ByVal TimeZone As Single) As Hebrew_Date
        Dim n As Long = Math.Floor(JD + TimeZone / 24 + 0.5)
        Dim y As Integer = Math.Floor((n - 347997) / 365.2468) + 1
        Do While NewYear(y + 1) <= n : y += 1 : Loop
        Do While NewYear(y) > n : y -= 1 : Loop
        Dim d As Long = n - NewYear(y)
        Dim m As Short = 1
        Do While d >= HebMonthDaysCount(y, m)
            d -= HebMonthDaysCount(y, m) : m += 1
        Loop
        Return HebrewDate(y, m, d + 1, 12)
    End Function
    Public Function HebMonthNameHeb(ByVal y As Short, ByVal m As Short, ByVal f As Boolean) As String
        Dim c() As String = {"תשרי", "חשון", "כסלו", "טבת", "שבט", "אדר", "ניסן", "אייר", "סיון", "תמוז", "אב", "אלול"}
        Dim l() As String = {"תשרי", "חשון", "כסלו", "טבת", "שבט", "אדר א׳", "אדר ב׳", "ניסן", "אייר", "סיון", "תמוז", "אב", "אלול"}
        Return If(IsLeap(y), l(m - 1), c(m - 1))
    End Function
    Public Function Parasha(ByVal H As Hebrew_Date, ByVal Chool As Boolean, Optional ByVal Flag As Boolean = False) As String
        Return "בראשית"
    End Function
    Public Function HebDayName(ByVal H As Hebrew_Date, ByVal DayOfWeek As Short, ByVal Chool As Boolean, ByVal Nusach As String, ByVal DayNameProperties As String) As String
        Return ""
    End Function
    Public Function Chag(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Chool As Boolean) As String
        Dim n As Short = If(IsLeap(Year) Or Month < 6, Month, Month + 1)
        If n = 1 And (Day = 1 Or Day = 2 Or Day = 10 Or Day = 15 Or Day = 22) Then Return "חג"
        If n = 8 And (Day = 15 Or Day = 21) Then Return "חג"
        If n = 10 And Day = 6 Then Return "חג"
        Return ""
    End Function
    Public Function Chag_Shabat(ByVal H As Hebrew_Date, ByVal TP As PlaceProperties) As String
        Return "חול"
    End Function
    ' A moment (JD in UT) as the text a zman row shows: ViewOption is "<tab>/<option>", the tags
    ' of FrmViewOption ("&&" kept). -10^-18 marks a row left out that day, and 10^50 or 10^89 an
    ' event that does not happen.
    Public Function JdToZman(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal ViewOption As String, ByVal Language As Byte, ByVal Nusach As String, ByVal Details As String) As String
        If JD < 0 Then Return ""
        If JD > 10 ^ 19 Then Return "--"
        If ViewOption = "" Then ViewOption = "Time/12h Closest minute"
        Dim Slash As Integer = ViewOption.IndexOf("/")
        Dim Opt As String = ViewOption.Substring(Slash + 1)
        Select Case ViewOption.Substring(0, Math.Max(Slash, 0))
            Case "Time" : Return ZmanTime(JD, TP, Opt, Language)
            Case "Hebrew" : Return ZmanHebrew(JD, TP, Opt, Language, Nusach, Details)
            Case "Civil" : Return ZmanCivil(JD, TP, Opt, Language, Details)
            Case "Limudim" : Return ZmanLimud(JD, TP, Opt, Language)
            Case "Tokachinsky" : Return ZmanTokachinsky(JD, TP, Opt)
            Case "Astronomy" : Return ZmanAstronomy(JD, TP, Opt, Language)
        End Select
        Return ""
    End Function
End Module

Public Module StringsFunctions
    Public Function Gim(ByVal Num As Integer, ByVal WithMarks As Boolean) As String
        Dim s As String = ""
        If Num >= 1000 Then s = Gim(Num \ 1000, False) & "׳" : Num = Num Mod 1000
        Dim L() As String = {"ת", "ש", "ר", "ק", "צ", "פ", "ע", "ס", "נ", "מ", "ל", "כ", "י", "ט", "ח", "ז", "ו", "ה", "ד", "ג", "ב", "א"}
        Dim V() As Integer = {400, 300, 200, 100, 90, 80, 70, 60, 50, 40, 30, 20, 10, 9, 8, 7, 6, 5, 4, 3, 2, 1}
        Dim r As String = ""
        For i As Integer = 0 To 21
            Do While Num >= V(i)
                If Num = 15 Then r &= "טו" : Num = 0 : Exit Do
                If Num = 16 Then r &= "טז" : Num = 0 : Exit Do
                r &= L(i) : Num -= V(i)
            Loop
        Next
        If WithMarks Then r = If(r.Length = 1, r & "׳", r.Substring(0, r.Length - 1) & "״" & r.Substring(r.Length - 1))
        Return s & r
    End Function
End Module

Public Module ModAstroFunction
    Public Function DeltaT(ByVal JD As Double) As Double
        Return 69
    End Function
    Public Function Set_Rise_JD(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Body As String, ByVal Altitude As Single, ByVal Mode As String) As Double
        Return Math.Floor(JD + 0.5) + If(Mode = "Rising", -0.3, 0.2)
    End Function
    Public Function Tokatzinski(ByVal Month As Short, ByVal Day As Short, ByVal Flag As Boolean, ByVal Column As String) As String
        Return "4:45"
    End Function
End Module
