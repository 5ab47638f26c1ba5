Imports Zmanim_Info_2013.CSS

Public Module ModCivilDate

    Private ReadOnly EngMonths() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
    Private ReadOnly HebMonths() As String = {"ינואר", "פברואר", "מרץ", "אפריל", "מאי", "יוני", "יולי", "אוגוסט", "ספטמבר", "אוקטובר", "נובמבר", "דצמבר"}
    Private ReadOnly EngDays() As String = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
    Private ReadOnly HebDays() As String = {"ראשון", "שני", "שלישי", "רביעי", "חמישי", "שישי", "שבת"}

    Public Function CivilDate(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hours As Double) As Civil_Date
        Dim D As Civil_Date
        D.Year = Year : D.Month = Month : D.Day = Day : D.Hours = Hours
        Return D
    End Function

    ' Julian day of a date at 0h, in the Gregorian calendar from 1582-10-15 and the Julian one
    ' before it. Year 0 is 1 BCE.
    Private Function JdAtMidnight(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer) As Double
        If Month <= 2 Then Year -= 1 : Month += 12
        Dim B As Integer = 0
        If Year * 10000L + Month * 100 + Day >= 15821015 Then
            Dim A As Integer = Math.Floor(Year / 100)
            B = 2 - A + Math.Floor(A / 4)
        End If
        Return Math.Floor(365.25 * (Year + 4716)) + Math.Floor(30.6001 * (Month + 1)) + Day + B - 1524.5
    End Function

    ' Local date and clock hours to the Julian day in UT. TimeZone is hours east of UT.
    Public Function CivilDateToJD(ByVal D As Civil_Date, ByVal TimeZone As Single) As Double
        Return JdAtMidnight(D.Year, D.Month, D.Day) + (D.Hours - TimeZone) / 24
    End Function

    Public Function JdToCivilDate(ByVal JD As Double, ByVal TimeZone As Single) As Civil_Date
        Dim J As Double = JD + TimeZone / 24 + 0.5
        Dim Z As Double = Math.Floor(J)
        Dim F As Double = J - Z
        Dim A As Double = Z
        If Z >= 2299161 Then
            Dim Alpha As Double = Math.Floor((Z - 1867216.25) / 36524.25)
            A = Z + 1 + Alpha - Math.Floor(Alpha / 4)
        End If
        Dim B As Double = A + 1524
        Dim C As Double = Math.Floor((B - 122.1) / 365.25)
        Dim Dd As Double = Math.Floor(365.25 * C)
        Dim E As Double = Math.Floor((B - Dd) / 30.6001)
        Dim Ret As Civil_Date
        Ret.Day = B - Dd - Math.Floor(30.6001 * E)
        Ret.Month = If(E < 14, E - 1, E - 13)
        Ret.Year = If(Ret.Month > 2, C - 4716, C - 4715)
        Ret.Hours = F * 24
        Return Ret
    End Function

    Public Function DateToJD(ByVal D As Date, ByVal TimeZone As Single) As Double
        Return CivilDateToJD(CivilDate(D.Year, D.Month, D.Day, D.TimeOfDay.TotalHours), TimeZone)
    End Function

    ' Weekday of the local date, 1 = Sunday ... 7 = Shabbat.
    Public Function JdToDay(ByVal JD As Double, ByVal TimeZone As Single) As Short
        Return CShort((Math.Floor(JD + TimeZone / 24 + 0.5) + 1) Mod 7) + 1
    End Function

    Public Function CivilDateToDay(ByVal D As Civil_Date, ByVal TimeZone As Single) As Short
        Return JdToDay(CivilDateToJD(D, TimeZone), TimeZone)
    End Function

    Public Function AddDaysToCivilDate(ByVal D As Civil_Date, ByVal Days As Double) As Civil_Date
        Dim Ret As Civil_Date = JdToCivilDate(JdAtMidnight(D.Year, D.Month, D.Day) + 0.5 + Math.Round(Days), 0)
        Ret.Hours = D.Hours
        Return Ret
    End Function

    Public Function IsLeapCivil(ByVal Year As Short) As Boolean
        If Year < 1583 Then Return Year Mod 4 = 0
        Return (Year Mod 4 = 0 And Year Mod 100 <> 0) Or Year Mod 400 = 0
    End Function

    Public Function MonthDays(ByVal Year As Short, ByVal Month As Short) As Short
        Select Case Month
            Case 2 : Return If(IsLeapCivil(Year), 29, 28)
            Case 4, 6, 9, 11 : Return 30
            Case Else : Return 31
        End Select
    End Function

    Public Function LmonthNameEng(ByVal Month As Short) As String
        Return EngMonths(Month - 1)
    End Function

    Public Function LmonthNameHeb(ByVal Month As Short) As String
        ' Month 13 is January of the next year (the yearly view's spare 13th row in civil years).
        Return HebMonths((Month - 1) Mod 12)
    End Function

    Public Function LangLoaziMonthName(ByVal Month As Short, ByVal Language As Byte) As String
        If Language = 1 Then Return LmonthNameHeb(Month)
        Return LmonthNameEng(Month)
    End Function

    ' Accepts the full English name or its first three letters.
    Public Function ConvertLmonthNameEng_To_Num(ByVal Name As String) As Short
        For i As Short = 0 To 11
            If Name.Trim.Length >= 3 AndAlso EngMonths(i).StartsWith(Name.Trim, StringComparison.OrdinalIgnoreCase) Then Return i + 1
        Next
        Return 0
    End Function

    Public Function WeekDayNameLang(ByVal DayOfWeek As Short, ByVal Language As Byte) As String
        If Language = 1 Then Return HebDays(DayOfWeek - 1)
        Return EngDays(DayOfWeek - 1)
    End Function

    ' The civil month names that a span of dates covers, without the year.
    Public Function CivilMonthTitle(ByVal FirstDate As Civil_Date, ByVal LastDate As Civil_Date) As String
        If FirstDate.Month = LastDate.Month Then Return LmonthNameHeb(FirstDate.Month)
        Return LmonthNameHeb(FirstDate.Month) & " - " & LmonthNameHeb(LastDate.Month)
    End Function

    ' True outside the Land of Israel.
    Public Function IsChool(ByVal TP As PlaceProperties) As Boolean
        Return TP.sRegion <> "Israel"
    End Function

    Public Sub NJDTLD(ByVal JD As Double, ByVal TimeZone As Single, ByVal Summer As Single, ByRef Year As Short, ByRef Month As Short, ByRef Day As Short, ByRef Hour As Single)
        Dim D As Civil_Date = JdToCivilDate(JD, TimeZone + Summer)
        Year = D.Year : Month = D.Month : Day = D.Day : Hour = D.Hours
    End Sub

    Public Sub LDTNJD(ByRef JD As Double, ByVal TimeZone As Single, ByVal Summer As Single, ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hour As Single)
        JD = CivilDateToJD(CivilDate(Year, Month, Day, Hour), TimeZone + Summer)
    End Sub

    ' Local clock time of a JD, in a .NET format such as "H:mm".
    Public Function JdToTime(ByVal JD As Double, ByVal TimeZone As Single, ByVal Format As String) As String
        Dim D As Civil_Date = JdToCivilDate(JD, TimeZone)
        Return Date.MinValue.AddSeconds(Math.Round(D.Hours * 3600)).ToString(Format)
    End Function

    ' The day of the month of the last Sunday of a month, or of its Nth Sunday.
    Private Function SundayOf(ByVal Year As Short, ByVal Month As Short, ByVal N As Integer) As Integer
        If N > 0 Then
            Dim First As Short = CivilDateToDay(CivilDate(Year, Month, 1, 12), 0)
            Return 1 + (8 - First) Mod 7 + (N - 1) * 7
        End If
        Dim LastDay As Short = MonthDays(Year, Month)
        Return LastDay - (CivilDateToDay(CivilDate(Year, Month, LastDay, 12), 0) - 1)
    End Function

    ' Daylight-saving hours (0 or 1) for the place's region on the local date of JD.
    Public Function AutoSummerTime(ByVal JD As Double, ByVal TP As PlaceProperties) As Single
        Dim D As Civil_Date = JdToCivilDate(JD, TP.nTimeZone)
        Dim Key As Integer = D.Month * 100 + D.Day
        Dim StartKey, EndKey As Integer
        Select Case TP.sRegion
            Case "Israel"
                ' From the Friday before the last Sunday of March to the last Sunday of October.
                StartKey = 300 + SundayOf(D.Year, 3, 0) - 2 : EndKey = 1000 + SundayOf(D.Year, 10, 0)
            Case "Europe"
                StartKey = 300 + SundayOf(D.Year, 3, 0) : EndKey = 1000 + SundayOf(D.Year, 10, 0)
            Case "US", "Canada"
                ' From the second Sunday of March to the first Sunday of November.
                StartKey = 300 + SundayOf(D.Year, 3, 2) : EndKey = 1100 + SundayOf(D.Year, 11, 1)
            Case "Australasia"
                ' Southern summer: from the first Sunday of October to the first Sunday of April.
                If Key >= 1000 + SundayOf(D.Year, 10, 1) Or Key < 400 + SundayOf(D.Year, 4, 1) Then Return 1
                Return 0
            Case Else
                Return 0
        End Select
        If Key >= StartKey And Key < EndKey Then Return 1
        Return 0
    End Function

End Module
