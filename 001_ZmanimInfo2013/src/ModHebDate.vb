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
        ' Month 13 of a common year is Tishrei of the next (the yearly view's spare 13th row).
        Return MonthNames((Key - 1) Mod 13 + 1)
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

#Region "Parasha"

    Private ReadOnly ParashaNames() As String = {"בראשית", "נח", "לך לך", "וירא", "חיי שרה", "תולדות", "ויצא", "וישלח", "וישב", "מקץ", "ויגש", "ויחי",
        "שמות", "וארא", "בא", "בשלח", "יתרו", "משפטים", "תרומה", "תצוה", "כי תשא", "ויקהל", "פקודי",
        "ויקרא", "צו", "שמיני", "תזריע", "מצורע", "אחרי מות", "קדושים", "אמור", "בהר", "בחוקותי",
        "במדבר", "נשא", "בהעלותך", "שלח", "קרח", "חוקת", "בלק", "פנחס", "מטות", "מסעי",
        "דברים", "ואתחנן", "עקב", "ראה", "שופטים", "כי תצא", "כי תבוא", "נצבים", "וילך", "האזינו"}

    ' Portions that may be read together, by the index of the first of the pair.
    Private Const VayakhelPekudei As Integer = 21, TazriaMetzora As Integer = 26, AchareiKedoshim As Integer = 28
    Private Const BeharBechukotai As Integer = 31, ChukatBalak As Integer = 38, MatotMasei As Integer = 41, NitzavimVayelech As Integer = 50

    ' The Shabbatot from JDN From to To that are neither Yom Tov nor Chol HaMoed.
    Private Function FreeShabbatot(ByVal FromJdn As Integer, ByVal ToJdn As Integer, ByVal Chool As Boolean) As List(Of Integer)
        Dim Ret As New List(Of Integer)
        Dim J As Integer = FromJdn + (7 - WeekDayOfJdn(FromJdn)) Mod 7
        Do While J <= ToJdn
            Dim H As Hebrew_Date = JdnToHeb(J, 12)
            If Not (IsYomTovDay(H.Year, H.Month, H.Day, Chool) Or IsCholHamoedDay(H.Year, H.Month, H.Day, Chool)) Then Ret.Add(J)
            J += 7
        Loop
        Return Ret
    End Function

    ' Lays the portions First..Last on the Shabbatot, joining as many pairs as there are
    ' portions more than Shabbatot, in the order of Pairs. Returns the reading of Shabbat J, or
    ' "" when J is not one of them.
    Private Function FitPortions(ByVal Shabbatot As List(Of Integer), ByVal First As Integer, ByVal Last As Integer, ByVal Pairs() As Integer, ByVal J As Integer) As String
        Dim Joins As Integer = Last - First + 1 - Shabbatot.Count
        Dim P As Integer = First
        For Each S As Integer In Shabbatot
            Dim i As Integer = Array.IndexOf(Pairs, P)
            Dim Joined As Boolean = i >= 0 And i < Joins
            If S = J Then Return ParashaNames(P) & If(Joined, "-" & ParashaNames(P + 1), "")
            P += If(Joined, 2, 1)
        Next
        Return ""
    End Function

    ' The portion of Shabbat J (not a holiday) of Hebrew year Y. Anchors: Bereshit after Sukkot,
    ' in a common year Tzav before Pesach and Bamidbar before Shavuot, Devarim before Tisha
    ' B'Av and Nitzavim before Rosh Hashana. Nitzavim-Vayelech are joined when the next Rosh
    ' Hashana falls on Thursday or Shabbat, which leaves a single Shabbat for Haazinu.
    Private Function WeeklyPortion(ByVal J As Integer, ByVal Y As Short, ByVal Chool As Boolean) As String
        Dim NY As Integer = NewYearJdn(Y)
        If J < NY + 23 Then
            Dim Tishrei As List(Of Integer) = FreeShabbatot(NY + 2, NY + 13, Chool)
            If Tishrei.Count = 2 And Tishrei(0) = J Then Return ParashaNames(51)
            Return ParashaNames(52)
        End If
        Dim Pesach As Integer = HebToJdn(Y, MonthOfKey(Y, 8), 15)
        Dim Shavuot As Integer = HebToJdn(Y, MonthOfKey(Y, 10), 6)
        Dim TishaBeav As Integer = HebToJdn(Y, MonthOfKey(Y, 12), 9)
        Dim NextNY As Integer = NewYearJdn(Y + 1)
        Dim R As String
        If IsLeap(Y) Then
            R = FitPortions(FreeShabbatot(NY + 23, TishaBeav, Chool), 0, 43, {MatotMasei, ChukatBalak}, J)
        Else
            R = FitPortions(FreeShabbatot(NY + 23, Pesach - 1, Chool), 0, 24, {VayakhelPekudei}, J) &
                FitPortions(FreeShabbatot(Pesach, Shavuot - 1, Chool), 25, 33, {TazriaMetzora, AchareiKedoshim, BeharBechukotai}, J) &
                FitPortions(FreeShabbatot(Shavuot, TishaBeav, Chool), 34, 43, {MatotMasei, ChukatBalak}, J)
        End If
        Dim NV As Boolean = WeekDayOfJdn(NextNY) = 5 Or WeekDayOfJdn(NextNY) = 7
        Return R & FitPortions(FreeShabbatot(TishaBeav + 1, NextNY - 1, Chool), 44, If(NV, 51, 50), {NitzavimVayelech}, J)
    End Function

    ' The portion read on the Shabbat of H's week (H itself when it is a Shabbat). A Shabbat
    ' that is a Yom Tov or in Chol HaMoed gives the day's name, or with NextIfChag the portion
    ' of the next Shabbat that has one.
    Public Function Parasha(ByVal H As Hebrew_Date, ByVal Chool As Boolean, Optional ByVal NextIfChag As Boolean = False) As String
        Dim J As Integer = HebToJdn(H.Year, H.Month, H.Day)
        J += 7 - WeekDayOfJdn(J)
        Do
            Dim S As Hebrew_Date = JdnToHeb(J, 12)
            If Not (IsYomTovDay(S.Year, S.Month, S.Day, Chool) Or IsCholHamoedDay(S.Year, S.Month, S.Day, Chool)) Then
                Return WeeklyPortion(J, S.Year, Chool)
            End If
            If Not NextIfChag Then Return FeastName(S, Chool)
            J += 7
        Loop
    End Function

#End Region

#Region "HebDayName"

    ' The day's main designation: festivals, fasts, Rosh Chodesh and the like.
    Private Function FeastName(ByVal H As Hebrew_Date, ByVal Chool As Boolean) As String
        Dim D As Short = H.Day
        Dim Names As New List(Of String)
        Select Case MonthKey(H.Year, H.Month)
            Case 1
                Select Case D
                    Case 1, 2 : Names.Add("ראש השנה")
                    Case 9 : Names.Add("ערב יום כיפור")
                    Case 10 : Names.Add("יום כיפור")
                    Case 14 : Names.Add("ערב סוכות")
                    Case 15 : Names.Add("סוכות")
                    Case 21 : Names.Add("הושענא רבה")
                    Case 22 : Names.Add(If(Chool, "שמיני עצרת", "שמיני עצרת - שמחת תורה"))
                    Case 23 : If Chool Then Names.Add("שמחת תורה")
                End Select
                If D = 16 And Chool Then Names.Add("סוכות")
                If D <> 21 And IsCholHamoedDay(H.Year, H.Month, D, Chool) Then Names.Add("חול המועד סוכות")
            Case 5
                If D = 15 Then Names.Add("ט״ו בשבט")
            Case 6
                If D = 14 Then Names.Add("פורים קטן")
                If D = 15 Then Names.Add("שושן פורים קטן")
            Case 7
                If D = 14 Then Names.Add("פורים")
                If D = 15 Then Names.Add("שושן פורים")
            Case 8
                Select Case D
                    Case 14 : Names.Add("ערב פסח")
                    Case 15 : Names.Add("פסח")
                    Case 21 : Names.Add("שביעי של פסח")
                    Case 22 : If Chool Then Names.Add("אחרון של פסח")
                End Select
                If D = 16 And Chool Then Names.Add("פסח")
                If IsCholHamoedDay(H.Year, H.Month, D, Chool) Then Names.Add("חול המועד פסח")
            Case 9
                If D = 14 Then Names.Add("פסח שני")
                If D = 18 Then Names.Add("ל״ג בעומר")
            Case 10
                If D = 5 Then Names.Add("ערב שבועות")
                If D = 6 Or (D = 7 And Chool) Then Names.Add("שבועות")
            Case 12
                If D = 15 Then Names.Add("ט״ו באב")
            Case 13
                If D = 29 Then Names.Add("ערב ראש השנה")
        End Select
        ' Chanukah: eight days from 25 Kislev.
        Dim Chanuka As Integer = HebToJdn(H.Year, H.Month, D) - HebToJdn(H.Year, 3, 25)
        If Chanuka >= 0 And Chanuka < 8 Then Names.Add("חנוכה")
        Dim Fast As String = FastName(H.Year, H.Month, D)
        If Fast <> "" Then Names.Add(Fast)
        If D = 30 Then
            Names.Add("ראש חודש " & HebMonthNameHeb(H.Year, H.Month + 1, False))
        ElseIf D = 1 And H.Month <> 1 Then
            Names.Add("ראש חודש " & HebMonthNameHeb(H.Year, H.Month, False))
        End If
        Return String.Join(", ", Names)
    End Function

    ' Well-known hilulot: month key (as MonthNames), day, name.
    Private ReadOnly Hilulot() As String = {"2|11|רחל אמנו", "4|20|הרמב״ם", "5|4|הבבא סאלי", "7|7|משה רבנו",
        "9|14|רבי מאיר בעל הנס", "9|18|רבי שמעון בר יוחאי", "11|15|האור החיים", "12|1|אהרן הכהן", "12|5|האר״י הקדוש"}

    ' The princes of the tribes whose offerings are read on 1..12 Nisan, by tribe.
    Private ReadOnly Nesieem() As String = {"יהודה", "יששכר", "זבולון", "ראובן", "שמעון", "גד", "אפרים", "מנשה", "בנימין", "דן", "אשר", "נפתלי"}

    ' The Zionist days of the year, or "" (Yom HaShoah, Yom HaZikaron, Yom HaAtzmaut with their
    ' moves off Friday, Shabbat and the nights after Shabbat; Yom Yerushalayim).
    Private Function ZioniName(ByVal H As Hebrew_Date) As String
        Dim Key As Integer = MonthKey(H.Year, H.Month)
        Dim J As Integer = HebToJdn(H.Year, H.Month, H.Day)
        If Key = 8 And H.Year >= 5711 Then
            Dim Shoa As Integer = HebToJdn(H.Year, H.Month, 27)
            If WeekDayOfJdn(Shoa) = 6 Then Shoa -= 1
            If WeekDayOfJdn(Shoa) = 1 Then Shoa += 1
            If J = Shoa Then Return "יום השואה"
        End If
        If Key = 9 And H.Year >= 5708 Then
            Dim Atzmaut As Integer = HebToJdn(H.Year, H.Month, 5)
            Select Case WeekDayOfJdn(Atzmaut)
                Case 6 : Atzmaut -= 1
                Case 7 : Atzmaut -= 2
                Case 2 : If H.Year >= 5764 Then Atzmaut += 1
            End Select
            If J = Atzmaut - 1 Then Return "יום הזכרון"
            If J = Atzmaut Then Return "יום העצמאות"
            If H.Day = 28 And H.Year >= 5728 Then Return "יום ירושלים"
        End If
        Return ""
    End Function

    ' "EruvTavshilin|True|Hilulot|False|..." to a DayNamePro; "" leaves everything off.
    Public Function StringToDayNamePro(ByVal Str As String) As DayNamePro
        Dim P As DayNamePro
        Dim Parts() As String = Split(Str, "|")
        For i As Integer = 0 To Parts.Length - 2 Step 2
            Dim V As Boolean = Parts(i + 1).Trim.ToLower = "true"
            Select Case Parts(i).Trim
                Case "EruvTavshilin" : P.EruvTavshilin = V
                Case "Hilulot" : P.Hilulot = V
                Case "Nesieem" : P.Nesieem = V
                Case "ShabatMevarchin" : P.ShabatMevarchin = V
                Case "YmeRoshChodesh" : P.YmeRoshChodesh = V
                Case "Zioni" : P.Zioni = V
                Case "Shovavim" : P.Shovavim = V
            End Select
        Next
        Return P
    End Function

    ' The day's designations joined by ", ", or "" on an ordinary day: festivals, fasts, Rosh
    ' Chodesh, the Omer (counted "בעומר" in Nusach Ashkenaz, "לעומר" otherwise), and the groups
    ' that DayNameProperties switches on.
    Public Function HebDayName(ByVal H As Hebrew_Date, ByVal DayOfWeek As Short, ByVal Chool As Boolean, ByVal Nusach As String, ByVal DayNameProperties As String) As String
        Dim Pro As DayNamePro = StringToDayNamePro(DayNameProperties)
        Dim Names As New List(Of String)
        Dim Feast As String = FeastName(H, Chool)
        If Feast <> "" Then Names.Add(Feast)
        Dim J As Integer = HebToJdn(H.Year, H.Month, H.Day)
        Dim Key As Integer = MonthKey(H.Year, H.Month)

        Dim Omer As Integer = J - HebToJdn(H.Year, MonthOfKey(H.Year, 8), 15)
        ' Lag BaOmer already carries its count in its name.
        If Omer >= 1 And Omer <= 49 And Omer <> 33 Then Names.Add(Gim(Omer, True) & If(Nusach = "אשכנז", " בעומר", " לעומר"))

        If Pro.Zioni Then
            Dim Z As String = ZioniName(H)
            If Z <> "" Then Names.Add(Z)
        End If
        If Pro.EruvTavshilin And DayOfWeek <> 7 And Not IsYomTovDay(H.Year, H.Month, H.Day, Chool) Then
            ' On the eve of a Yom Tov that runs into a Friday.
            Dim N As Integer = J + 1
            Dim NH As Hebrew_Date = JdnToHeb(N, 12)
            Do While IsYomTovDay(NH.Year, NH.Month, NH.Day, Chool) And Not (Key = 1 And H.Day = 9)
                If WeekDayOfJdn(N) = 6 Then Names.Add("עירוב תבשילין") : Exit Do
                N += 1 : NH = JdnToHeb(N, 12)
            Loop
        End If
        If Pro.Hilulot Then
            For Each Row As String In Hilulot
                Dim F() As String = Row.Split("|"c)
                If CInt(F(0)) = Key And CInt(F(1)) = H.Day Then Names.Add("הילולת " & F(2))
            Next
        End If
        If Pro.Nesieem And Key = 8 Then
            If H.Day <= 12 Then Names.Add("נשיא שבט " & Nesieem(H.Day - 1))
            If H.Day = 13 Then Names.Add("זאת חנוכת המזבח")
        End If
        If DayOfWeek = 7 And Key <> 13 Then
            ' Shabbat Mevarchin: the Shabbat in the week before Rosh Chodesh (not before Tishrei).
            Dim Days As Short = HebMonthDaysCount(H.Year, H.Month)
            Dim RoshChodesh As Integer = HebToJdn(H.Year, H.Month, Days) + If(Days = 30, 0, 1)
            If RoshChodesh - J >= 1 And RoshChodesh - J <= 7 Then
                Dim NextMonth As String = HebMonthNameHeb(H.Year, H.Month + 1, False)
                If Pro.ShabatMevarchin Then Names.Add("שבת מברכין חודש " & NextMonth)
                If Pro.YmeRoshChodesh Then
                    Dim Text As String = "ראש חודש " & NextMonth & " ביום " & WeekDayNameLang(WeekDayOfJdn(RoshChodesh), 1)
                    If Days = 30 Then Text &= " ו" & WeekDayNameLang(WeekDayOfJdn(RoshChodesh + 1), 1)
                    Names.Add(Text)
                End If
            End If
        End If
        If Pro.Shovavim Then
            ' The weeks of Shemot to Mishpatim, in a leap year to Tetzaveh.
            Dim Week As String = Parasha(H, Chool, True)
            Dim i As Integer = Array.IndexOf(ParashaNames, Week)
            If i >= 12 And i <= If(IsLeap(H.Year), 19, 17) Then Names.Add("שובבי״ם")
        End If
        Return String.Join(", ", Names)
    End Function

#End Region

    ' A moment (JD in UT) as the text a zman row shows: ViewOption is "<tab>/<option>", the tags
    ' of FrmViewOption ("&&" kept); the texts are made in ModZmanim. -10^-18 marks a row left out
    ' that day, and 10^50 or 10^89 an event that does not happen.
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
