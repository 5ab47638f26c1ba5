Imports Zmanim_Info_2013.CSS

' The arithmetic Hebrew calendar. Month 1 is Tishrei; a leap year has 13 months, with Adar I
' as month 6 and Adar II as month 7. Days are counted as Julian day numbers (JDN, the Julian
' day that begins at noon of the date).
Public Module ModHebDate

    ' JDN of 1 Tishrei of year 1, a Monday.
    Private Const HebEpoch As Integer = 347998

    ' Month names by a key that does not depend on the year: 6 is Adar I, 7 is Adar (Adar II
    ' in a leap year), 8 Nisan ... 13 Elul.
    Private ReadOnly MonthNames() As String = {"", "תשרי", "חשון", "כסלו", "טבת", "שבט", "אדר א׳", "אדר", "ניסן", "אייר", "סיון", "תמוז", "אב", "אלול"}

    Private Function FloorDiv(ByVal A As Long, ByVal B As Long) As Long
        Return CLng(Math.Floor(A / B))
    End Function

    ' Days from the epoch to the molad-based new year, with the rule that the new year falls
    ' on no Sunday, Wednesday or Friday and the postponement when the molad is at noon or later.
    Private Function ElapsedDays(ByVal Year As Integer) As Long
        Dim Months As Long = FloorDiv(235L * Year - 234, 19)
        Dim Parts As Long = 12084 + 13753L * Months
        Dim Days As Long = 29 * Months + FloorDiv(Parts, 25920)
        If ((3 * (Days + 1)) Mod 7 + 7) Mod 7 < 3 Then Days += 1
        Return Days
    End Function

    ' JDN of 1 Tishrei of the year, after the postponements that keep year lengths valid.
    Private Function NewYearJdn(ByVal Year As Integer) As Integer
        Dim Ny0 As Long = ElapsedDays(Year - 1)
        Dim Ny1 As Long = ElapsedDays(Year)
        Dim Ny2 As Long = ElapsedDays(Year + 1)
        Dim Delay As Integer = 0
        If Ny2 - Ny1 = 356 Then
            Delay = 2
        ElseIf Ny1 - Ny0 = 382 Then
            Delay = 1
        End If
        Return HebEpoch + Ny1 + Delay
    End Function

    Private Function MonthKey(ByVal Year As Integer, ByVal Month As Integer) As Integer
        If Month >= 6 And Not IsLeap(Year) Then Return Month + 1
        Return Month
    End Function

    Private Function MonthOfKey(ByVal Year As Integer, ByVal Key As Integer) As Short
        If Key >= 7 And Not IsLeap(Year) Then Return Key - 1
        Return Key
    End Function

    Private Function HebToJdn(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer) As Integer
        Dim J As Integer = NewYearJdn(Year)
        For M As Integer = 1 To Month - 1
            J += HebMonthDaysCount(Year, M)
        Next
        Return J + Day - 1
    End Function

    Private Function JdnToHeb(ByVal J As Integer, ByVal Hours As Double) As Hebrew_Date
        Dim Y As Integer = CInt(Math.Floor((J - HebEpoch) / 365.2468)) + 1
        Do While NewYearJdn(Y + 1) <= J : Y += 1 : Loop
        Do While NewYearJdn(Y) > J : Y -= 1 : Loop
        Dim M As Integer = 1
        Dim D As Integer = J - NewYearJdn(Y)
        Do While D >= HebMonthDaysCount(Y, M)
            D -= HebMonthDaysCount(Y, M) : M += 1
        Loop
        Return HebrewDate(Y, M, D + 1, Hours)
    End Function

    ' 1 = Sunday ... 7 = Shabbat.
    Private Function WeekDayOfJdn(ByVal J As Integer) As Short
        Return (J + 1) Mod 7 + 1
    End Function

    Public Function HebrewDate(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hours As Double) As Hebrew_Date
        Dim H As Hebrew_Date
        H.Year = Year : H.Month = Month : H.Day = Day : H.Hours = Hours
        Return H
    End Function

    Public Function IsLeap(ByVal HebYear As Short) As Boolean
        Return (7 * CInt(HebYear) + 1) Mod 19 < 7
    End Function

    Public Function YearDaysCount(ByVal HebYear As Short) As Short
        Return NewYearJdn(HebYear + 1) - NewYearJdn(HebYear)
    End Function

    Public Function HebMonthsCount(ByVal HebYear As Short) As Short
        Return If(IsLeap(HebYear), 13, 12)
    End Function

    Public Function GetMonthsInYear(ByVal HebYear As Short) As Short
        Return HebMonthsCount(HebYear)
    End Function

    Public Function HebMonthDaysCount(ByVal HebYear As Short, ByVal Month As Short) As Short
        Select Case MonthKey(HebYear, Month)
            Case 2 ' Cheshvan has 30 days in a complete year (355 or 385).
                Return If(YearDaysCount(HebYear) Mod 10 = 5, 30, 29)
            Case 3 ' Kislev has 29 days in a deficient year (353 or 383).
                Return If(YearDaysCount(HebYear) Mod 10 = 3, 29, 30)
            Case 1, 5, 6, 8, 10, 12
                Return 30
            Case Else
                Return 29
        End Select
    End Function

    ' Flag is unused.
    Public Function HebMonthNameHeb(ByVal HebYear As Short, ByVal Month As Short, ByVal Flag As Boolean) As String
        Dim Key As Integer = MonthKey(HebYear, Month)
        If Key = 7 And IsLeap(HebYear) Then Return "אדר ב׳"
        Return MonthNames(Key)
    End Function

    ' The month number of a name in the given year. A plain Adar in a leap year is Adar I, and
    ' Adar I or II in a common year is Adar. Returns 0 for an unknown name.
    Public Function HebMonthNumber(ByVal HebYear As Short, ByVal MonthName As String) As Short
        Dim Name As String = MonthName.Replace("מנחם ", "").Replace("'", "׳").Trim
        If Name.StartsWith("אדר") Then
            If Not IsLeap(HebYear) Or Name = "אדר" Or Name = "אדר א׳" Then Return 6
            Return 7
        End If
        For M As Short = 1 To HebMonthsCount(HebYear)
            If HebMonthNameHeb(HebYear, M, False) = Name Then Return M
        Next
        Return 0
    End Function

    ' The number of the same-named month in another year: Adar I becomes Adar in a common year,
    ' and Adar of a common year becomes Adar II.
    Public Function KeepSameHebMonth(ByVal OldYear As Short, ByVal NewYear As Short, ByVal Month As Short) As Short
        Dim Key As Integer = MonthKey(OldYear, Month)
        If Key = 6 And Not IsLeap(NewYear) Then Key = 7
        Return MonthOfKey(NewYear, Key)
    End Function

    ' "Month" or "Month1 - Month2" for the span, with the year(s) when WithYear.
    Public Function HebrewMonthTitle(ByVal FirstDate As Hebrew_Date, ByVal LastDate As Hebrew_Date, ByVal WithYear As Boolean) As String
        Dim N1 As String = HebMonthNameHeb(FirstDate.Year, FirstDate.Month, False)
        Dim N2 As String = HebMonthNameHeb(LastDate.Year, LastDate.Month, False)
        Dim Y1 As String = If(WithYear, " " & Gim(FirstDate.Year, True), "")
        Dim Y2 As String = If(WithYear, " " & Gim(LastDate.Year, True), "")
        If FirstDate.Year <> LastDate.Year Then Return N1 & Y1 & " - " & N2 & Y2
        If FirstDate.Month = LastDate.Month Then Return N1 & Y1
        Return N1 & " - " & N2 & Y1
    End Function

    ' JD in UT of the Hebrew date at its Hours of local clock time.
    Public Function HebDateToJd(ByVal H As Hebrew_Date, ByVal TimeZone As Single) As Double
        Return HebToJdn(H.Year, H.Month, H.Day) - 0.5 + (H.Hours - TimeZone) / 24
    End Function

    ' The Hebrew date of the local civil date of JD (no change at sunset); Hours is local.
    Public Function JdToHebDate(ByVal JD As Double, ByVal TimeZone As Single) As Hebrew_Date
        Dim Local As Double = JD + TimeZone / 24 + 0.5
        Dim J As Integer = CInt(Math.Floor(Local))
        Return JdnToHeb(J, (Local - J) * 24)
    End Function

    ' Day-based: the civil day maps to the Hebrew day; Hours is kept.
    Public Function CivilDateToHebrew_Date(ByVal D As Civil_Date, ByVal TimeZone As Single) As Hebrew_Date
        Dim J As Integer = CInt(Math.Round(CivilDateToJD(CivilDate(D.Year, D.Month, D.Day, 12), 0)))
        Return JdnToHeb(J, D.Hours)
    End Function

    Public Function HebDateToCivilDate(ByVal H As Hebrew_Date, ByVal TimeZone As Single) As Civil_Date
        Dim C As Civil_Date = JdToCivilDate(HebToJdn(H.Year, H.Month, H.Day), 0)
        C.Hours = H.Hours
        Return C
    End Function

    ' The Hebrew counterpart of LDTNJD.
    Public Sub HDTNJD(ByRef JD As Double, ByVal TimeZone As Single, ByVal Summer As Single, ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hour As Single)
        JD = HebDateToJd(HebrewDate(Year, Month, Day, Hour), TimeZone + Summer)
    End Sub

    Public Function HebDateToDay(ByVal H As Hebrew_Date, ByVal TimeZone As Single) As Short
        Return WeekDayOfJdn(HebToJdn(H.Year, H.Month, H.Day))
    End Function

    Public Function AddDaysToHebrewDate(ByVal H As Hebrew_Date, ByVal Days As Integer) As Hebrew_Date
        Return JdnToHeb(HebToJdn(H.Year, H.Month, H.Day) + Days, H.Hours)
    End Function

    Private Function HebDateText(ByVal H As Hebrew_Date) As String
        Return Gim(H.Day, True) & " " & HebMonthNameHeb(H.Year, H.Month, False) & " " & Gim(H.Year, True)
    End Function

    ' Caption text such as "כ״ה תשרי ה׳תשפ״ה" for the local date of JD. Mode is unused.
    Public Function HebDate(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Mode As Byte) As String
        Return HebDateText(JdToHebDate(JD, TP.nTimeZone))
    End Function

    ' Language is unused: the text is Hebrew.
    Public Function DateToHebDateStr(ByVal D As Date, ByVal Language As Byte) As String
        Return HebDateText(CivilDateToHebrew_Date(CivilDate(D.Year, D.Month, D.Day, 12), 0))
    End Function

#Region "Days"

    Friend Function IsYomTovDay(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Chool As Boolean) As Boolean
        Select Case MonthKey(Year, Month)
            Case 1
                Return Day = 1 Or Day = 2 Or Day = 10 Or Day = 15 Or Day = 22 Or (Chool And (Day = 16 Or Day = 23))
            Case 8
                Return Day = 15 Or Day = 21 Or (Chool And (Day = 16 Or Day = 22))
            Case 10
                Return Day = 6 Or (Chool And Day = 7)
        End Select
        Return False
    End Function

    Friend Function IsCholHamoedDay(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Chool As Boolean) As Boolean
        Dim First As Integer = If(Chool, 17, 16)
        Select Case MonthKey(Year, Month)
            Case 1 : Return Day >= First And Day <= 21
            Case 8 : Return Day >= First And Day <= 20
        End Select
        Return False
    End Function

    ' The rabbinic fasts, moved off Shabbat. Yom Kippur is a Yom Tov, not one of these.
    Friend Function FastName(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short) As String
        Dim W As Short = WeekDayOfJdn(HebToJdn(Year, Month, Day))
        Select Case MonthKey(Year, Month)
            Case 1
                If (Day = 3 And W <> 7) Or (Day = 4 And W = 1) Then Return "צום גדליה"
            Case 4
                If Day = 10 Then Return "עשרה בטבת"
            Case 7
                If (Day = 13 And W <> 7) Or (Day = 11 And W = 5) Then Return "תענית אסתר"
            Case 11
                If (Day = 17 And W <> 7) Or (Day = 18 And W = 1) Then Return "שבעה עשר בתמוז"
            Case 12
                If (Day = 9 And W <> 7) Or (Day = 10 And W = 1) Then Return "תשעה באב"
        End Select
        Return ""
    End Function

    ' Exactly "חג" on Yom Tov (Yom Kippur included), "" on any other day.
    Public Function Chag(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Chool As Boolean) As String
        If IsYomTovDay(Year, Month, Day, Chool) Then Return "חג"
        Return ""
    End Function

    Public Function Hag(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Chool As Boolean) As String
        Return Chag(Year, Month, Day, Chool)
    End Function

    ' "שבת", "חג", or exactly "חול" on any other day.
    Public Function Chag_Shabat(ByVal H As Hebrew_Date, ByVal TP As PlaceProperties) As String
        If HebDateToDay(H, TP.nTimeZone) = 7 Then Return "שבת"
        If IsYomTovDay(H.Year, H.Month, H.Day, IsChool(TP)) Then Return "חג"
        Return "חול"
    End Function

    Public Function Chag_Shabat_By_CivilDate(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        Return Chag_Shabat(JdToHebDate(JD, TP.nTimeZone), TP)
    End Function

#End Region

End Module
