Imports Zmanim_Info_2013.CSS

' The tables behind every grid of the program. Each Content_ function returns a DataTable whose
' TableName is the title and whose cells are non-null Strings. Until the gate is opened a table
' comes back with its columns and no rows. The Long and String keys the program passes are
' accepted and not checked.
Public Class cContent

    ' value runs from 0 to Max; the last raise of a table passes Visible = False.
    Public Event ProgressStage(ByVal value As Integer, ByVal Max As Integer, ByVal Visible As Boolean)

    Private Const Nusach As String = "אשכנז"
    ' CalculateZmanim's mark for a row that the day filter rejects.
    Private ReadOnly Filtered As Double = -10 ^ -18

    ' Molad arithmetic in parts (1080 to the hour), counted from the evening that began day 1 of
    ' the first week of year 1, in Jerusalem mean time.
    Private Const DayParts As Long = 25920
    Private Const MonthParts As Long = 765433
    Private Const BeHaRaD As Long = 31524
    Private Const EpochJD As Double = 347996.25
    Private Const JmtHours As Double = 35.2354 / 15

    Private ReadOnly EngHebMonths() As String = {"Tishrei", "Heshvan", "Kislev", "Tevet", "Shevat", "Adar", "Adar I", "Adar II", "Nisan", "Iyar", "Sivan", "Tammuz", "Av", "Elul"}
    Private ReadOnly FreHebMonths() As String = {"Tichri", "Hechvan", "Kislev", "Tévet", "Chevat", "Adar", "Adar I", "Adar II", "Nissan", "Iyar", "Sivan", "Tamouz", "Av", "Eloul"}
    Private ReadOnly FreDays() As String = {"Dimanche", "Lundi", "Mardi", "Mercredi", "Jeudi", "Vendredi", "Chabbat"}

    '########################## Period tables

    Public Function Content_DailyTimes(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal dtZmanim As DataTable, ByVal Lang As Byte, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim Ret As New DataTable(Tx(Lang, "זמני היום", "Zmanim") & " - " & DateTitle(JD, TP, Lang) & " - " & PlaceName(TP, Lang))
        Ret.Columns.Add(Tx(Lang, "זמן", "Zman"))
        Ret.Columns.Add(Tx(Lang, "שעה", "Time"))
        If Not Password_Is_True Then Return Ret
        ReDim UTtimeArr(dtZmanim.Rows.Count)
        CalculateZmanim(JD, dtZmanim, TP, dtLocations)
        For Each i As Integer In ShownRows(dtZmanim)
            If UTtimeArr(i) <> Filtered Then Ret.Rows.Add(dtZmanim.Rows(i).Item("ZmanName").ToString, ZmanText(UTtimeArr(i), AtDay(JD, TP), dtZmanim.Rows(i), Lang))
        Next
        Return Ret
    End Function

    Public Function Content_Weekly(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim First As Double = Noon(JD, TP) - JdToDay(JD, Tz(TP)) + 1
        Return DayRows(Tx(Lang, "זמני השבוע", "Zmanim of the week") & " " & DateText(First, TP) & " - " & DateText(First + 6, TP) & " - " & PlaceName(TP, Lang), Span(First, 7), TP, Lang, dtZmanim, dtLocations, False)
    End Function

    Public Function Content_HebrewMonth(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim H As Hebrew_Date = JdToHebDate(JD, Tz(TP))
        Dim Title As String = Tx(Lang, "זמני חודש", "Zmanim of") & " " & HebMonthText(H.Year, H.Month, Lang) & " " & HebYearText(H.Year, Lang) & " - " & PlaceName(TP, Lang)
        Return DayRows(Title, Span(Noon(JD, TP) - H.Day + 1, HebMonthDaysCount(H.Year, H.Month)), TP, Lang, dtZmanim, dtLocations, False)
    End Function

    Public Function Content_GregorianMonth(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim C As Civil_Date = JdToCivilDate(JD, Tz(TP))
        Dim Title As String = Tx(Lang, "זמני חודש", "Zmanim of") & " " & LangLoaziMonthName(C.Month, If(Lang = 1, 1, 0)) & " " & C.Year & " - " & PlaceName(TP, Lang)
        Return DayRows(Title, Span(Noon(JD, TP) - C.Day + 1, MonthDays(C.Year, C.Month)), TP, Lang, dtZmanim, dtLocations, False)
    End Function

    Public Function Content_HebrewYear(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Return DayRows(Tx(Lang, "לוח זמני היום לשנת", "Zmanim of the year") & " " & HebYearText(Y, Lang) & " - " & PlaceName(TP, Lang), HebYearDays(Y, TP), TP, Lang, dtZmanim, dtLocations, False)
    End Function

    Public Function Content_GregorianYear(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim Y As Short = JdToCivilDate(JD, Tz(TP)).Year
        Dim First As Double = CivilDateToJD(CivilDate(Y, 1, 1, 12), Tz(TP))
        Return DayRows(Tx(Lang, "לוח זמני היום לשנת", "Zmanim of the year") & " " & Y & " - " & PlaceName(TP, Lang), Span(First, If(IsLeapCivil(Y), 366, 365)), TP, Lang, dtZmanim, dtLocations, False)
    End Function

    ' Days consecutive days from JD. With ShabatOnly the rows are the weeks that end on a Shabbat
    ' of the span: columns 2 and 3 hold the week's first and last day (yyyy-MM-dd), column 4 the
    ' portion and column 5 the second of a joined pair or "".
    Public Function Content_SomeDays(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long, ByVal Days As Integer, ByVal ShabatOnly As Boolean) As DataTable
        Dim First As Double = Noon(JD, TP)
        Dim Title As String = Tx(Lang, "זמני היום לימים", "Zmanim for the days") & " " & DateText(First, TP) & " - " & DateText(First + Days - 1, TP) & " - " & PlaceName(TP, Lang)
        Dim List As List(Of Double) = Span(First, Days)
        If ShabatOnly Then List.RemoveAll(Function(D) JdToDay(D, Tz(TP)) <> 7)
        Return DayRows(Title, List, TP, Lang, dtZmanim, dtLocations, ShabatOnly)
    End Function

    ' The Shabbatot of the Hebrew year, and its Yamim Tovim when DisplayYomTov.
    Public Function Content_Shabatot_Chagim(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long, ByVal DisplayYomTov As Boolean) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Dim Title As String = Tx(Lang, If(DisplayYomTov, "שבתות ומועדים לשנת", "שבתות לשנת"), If(DisplayYomTov, "Shabbatot and Yamim Tovim of", "Shabbatot of")) & " " & HebYearText(Y, Lang) & " - " & PlaceName(TP, Lang)
        Dim List As List(Of Double) = HebYearDays(Y, TP)
        List.RemoveAll(Function(D) Not (JdToDay(D, Tz(TP)) = 7 Or (DisplayYomTov AndAlso IsYomTov(D, TP))))
        Return DayRows(Title, List, TP, Lang, dtZmanim, dtLocations, False)
    End Function

    ' French yearly and weekly tables of the place.
    Public Function Content_HebrewYear_French(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Return DayRows("Horaires de l'année " & Y & " - " & TP.EngName, HebYearDays(Y, TP), TP, 3, dtZmanim, dtLocations, False)
    End Function

    Public Function Content_Weekly_Hamodia(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Weeks As Integer, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long) As DataTable
        Dim First As Double = Noon(JD, TP) - JdToDay(JD, Tz(TP)) + 1
        Return DayRows("Horaires de la semaine du " & DateText(First, TP) & " - " & TP.EngName, Span(First, 7 * Weeks), TP, 3, dtZmanim, dtLocations, False)
    End Function

    ' The day's zmanim in every place of the locations table, one row a place. Lang 0 names the
    ' places in English, 3 in French.
    Public Function Content_Daily_Hamodia(ByVal JD As Double, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Key As Long, ByVal Lang As Byte) As DataTable
        Dim First As New PlaceProperties
        If dtLocations.Rows.Count > 0 Then First = NameToLocationProperties(dtLocations.Rows(0).Item("Hebrew").ToString, dtLocations.Rows(0).Item("Region").ToString, False, dtLocations)
        Dim Ret As New DataTable(Tx(Lang, "זמני היום", "Daily zmanim", "Horaires du jour") & " - " & DateText(JD, AtDay(JD, First)))
        Ret.Columns.Add(Tx(Lang, "מקום", "Place", "Ville"))
        Dim Shown As List(Of Integer) = AddZmanimColumns(Ret, dtZmanim)
        If Not Password_Is_True Then Return Ret
        ReDim UTtimeArr(dtZmanim.Rows.Count)
        Dim NameColumn As Integer = If(Lang < dtLocations.Columns.Count, Lang, 0)
        For k As Integer = 0 To dtLocations.Rows.Count - 1
            RaiseEvent ProgressStage(k, dtLocations.Rows.Count, True)
            Dim L As DataRow = dtLocations.Rows(k)
            Dim P As PlaceProperties = NameToLocationProperties(L.Item("Hebrew").ToString, L.Item("Region").ToString, False, dtLocations)
            P = AtDay(JD, P)
            Dim Name As String = L.Item(NameColumn).ToString
            If Name = "" Then Name = P.EngName
            Dim Cells As New List(Of String) From {Name}
            CalculateZmanim(Noon(JD, P), dtZmanim, P, dtLocations)
            For Each i As Integer In Shown
                Cells.Add(ZmanText(UTtimeArr(i), P, dtZmanim.Rows(i), Lang))
            Next
            Ret.Rows.Add(Cells.ToArray)
        Next
        RaiseEvent ProgressStage(dtLocations.Rows.Count, dtLocations.Rows.Count, False)
        Return Ret
    End Function

    ' The day rows that the period tables share, one row for each JD of Days. Columns: weekday,
    ' Hebrew date, civil date, the day's designation, then one column for each displayed zman.
    ' With Weeks the first six columns describe the week that ends on that Shabbat instead.
    Private Function DayRows(ByVal Title As String, ByVal Days As List(Of Double), ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable, ByVal Weeks As Boolean) As DataTable
        Dim Ret As New DataTable(Title)
        If Weeks Then
            For Each N As String In {Tx(Lang, "שבת", "Shabbat", "Chabbat"), Tx(Lang, "תאריך לועזי", "Civil date", "Date civile"), Tx(Lang, "מיום", "From", "Du"), Tx(Lang, "עד יום", "To", "Au"), Tx(Lang, "פרשה", "Portion", "Paracha"), Tx(Lang, "פרשה נוספת", "Joined portion", "Paracha jointe")}
                Ret.Columns.Add(N)
            Next
        Else
            For Each N As String In {Tx(Lang, "יום", "Day", "Jour"), Tx(Lang, "תאריך עברי", "Hebrew date", "Date hébraïque"), Tx(Lang, "תאריך לועזי", "Civil date", "Date civile"), Tx(Lang, "מאורע", "Event", "Événement")}
                Ret.Columns.Add(N)
            Next
        End If
        Dim Shown As List(Of Integer) = AddZmanimColumns(Ret, dtZmanim)
        If Not Password_Is_True Then Return Ret
        ReDim UTtimeArr(dtZmanim.Rows.Count)
        For k As Integer = 0 To Days.Count - 1
            RaiseEvent ProgressStage(k, Days.Count, True)
            Dim P As PlaceProperties = AtDay(Days(k), TP)
            Dim H As Hebrew_Date = JdToHebDate(Days(k), Tz(P))
            Dim W As Short = JdToDay(Days(k), Tz(P))
            Dim Cells As New List(Of String)
            If Weeks Then
                Dim Portion() As String = (Parasha(H, IsChool(P)) & "").Split("-"c)
                Cells.AddRange({HebDateText(H, Lang), DateText(Days(k), P), IsoDate(Days(k) - 6, P), IsoDate(Days(k), P), Portion(0).Trim, If(Portion.Length > 1, Portion(1).Trim, "")})
            Else
                Cells.AddRange({DayName(W, Lang), HebDateText(H, Lang), DateText(Days(k), P), DayText(H, W, P)})
            End If
            CalculateZmanim(Days(k), dtZmanim, P, dtLocations)
            For Each i As Integer In Shown
                Cells.Add(ZmanText(UTtimeArr(i), P, dtZmanim.Rows(i), Lang))
            Next
            Ret.Rows.Add(Cells.ToArray)
        Next
        RaiseEvent ProgressStage(Days.Count, Days.Count, False)
        Return Ret
    End Function

    ' Adds a column for each displayed zman and returns the zmanim rows in display order.
    Private Function AddZmanimColumns(ByVal Dt As DataTable, ByVal dtZmanim As DataTable) As List(Of Integer)
        Dim Ret As List(Of Integer) = ShownRows(dtZmanim)
        For Each i As Integer In Ret
            Dim Name As String = dtZmanim.Rows(i).Item("ZmanName").ToString
            Dim n As Integer = 1
            Do While Name = "" OrElse Dt.Columns.Contains(Name)
                n += 1
                Name = dtZmanim.Rows(i).Item("ZmanName").ToString & " " & n
            Loop
            Dt.Columns.Add(Name)
        Next
        Return Ret
    End Function

    Private Function ShownRows(ByVal dtZmanim As DataTable) As List(Of Integer)
        Dim Ret As New List(Of Integer)
        For i As Integer = 0 To dtZmanim.Rows.Count - 1
            If dtZmanim.Rows(i).Item("ZmanDisplay").ToString = "True" Then Ret.Add(i)
        Next
        Return Ret
    End Function

    Private Function ZmanText(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Row As DataRow, ByVal Lang As Byte) As String
        If JD = Filtered Then Return ""
        Return JdToZman(JD, TP, Row.Item("ViewOption").ToString, If(Lang = 1, 1, 0), Nusach, Row.Item("Details").ToString) & ""
    End Function

    '########################## Shabbat and festival tables

    ' Candle lighting (on the eve) and the end (at 8.5° below the horizon) of every Shabbat and
    ' Yom Tov of the Hebrew year, in four cities of Israel.
    Public Function Content_Shabatot_Chagim_CandlesLight_4_Cities(ByVal JD As Double, ByVal Key As Long, ByVal Lang As Byte) As DataTable
        ' Jerusalem, Tel Aviv, Haifa and Beer Sheva in the library's own places table.
        Dim Cities() As PlaceProperties = {LocationByID(1), LocationByID(2), LocationByID(3), LocationByID(4)}
        Dim Y As Short = JdToHebDate(JD, Tz(Cities(0))).Year
        Dim Ret As New DataTable(Tx(Lang, "הדלקת נרות וצאת שבתות וחגים בארבע ערים לשנת", "Candle lighting and Shabbat end in four cities,") & " " & HebYearText(Y, Lang))
        For Each N As String In {Tx(Lang, "תאריך עברי", "Hebrew date"), Tx(Lang, "תאריך לועזי", "Civil date"), Tx(Lang, "שבת / חג", "Shabbat / Yom Tov")}
            Ret.Columns.Add(N)
        Next
        For Each C As PlaceProperties In Cities
            Ret.Columns.Add(PlaceName(C, Lang) & vbCrLf & Tx(Lang, "הדלקת נרות", "Candles"))
            Ret.Columns.Add(PlaceName(C, Lang) & vbCrLf & Tx(Lang, "צאת", "End"))
        Next
        If Not Password_Is_True Then Return Ret
        Dim Days As List(Of Double) = HebYearDays(Y, Cities(0))
        For k As Integer = 0 To Days.Count - 1
            RaiseEvent ProgressStage(k, Days.Count, True)
            If Not Rest(Days(k), Cities(0)) Then Continue For
            Dim P As PlaceProperties = AtDay(Days(k), Cities(0))
            Dim H As Hebrew_Date = JdToHebDate(Days(k), Tz(P))
            Dim Cells As New List(Of String) From {HebDateText(H, Lang), DateText(Days(k), P), DayText(H, JdToDay(Days(k), Tz(P)), P)}
            For Each C As PlaceProperties In Cities
                Dim Candles As String = "", Ends As String = ""
                If Not Rest(Days(k) - 1, C) Then Candles = TimeText(CalcBaseTime(Days(k) - 1, TempSunset(), AtDay(Days(k) - 1, C)) - C.Candle_Light_Time / 1440, AtDay(Days(k) - 1, C))
                If Not Rest(Days(k) + 1, C) Then Ends = TimeText(CalcBaseTime(Days(k), Temp8_5(), AtDay(Days(k), C)), AtDay(Days(k), C))
                Cells.Add(Candles)
                Cells.Add(Ends)
            Next
            Ret.Rows.Add(Cells.ToArray)
        Next
        RaiseEvent ProgressStage(Days.Count, Days.Count, False)
        Return Ret
    End Function

    ' The special days of the Hebrew year: every day with a designation.
    Public Function Content_NewViews(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal Key As String) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Dim Ret As New DataTable(Tx(Lang, "מועדי השנה", "Special days of") & " " & HebYearText(Y, Lang) & " - " & PlaceName(TP, Lang))
        For Each N As String In {Tx(Lang, "תאריך עברי", "Hebrew date"), Tx(Lang, "תאריך לועזי", "Civil date"), Tx(Lang, "יום", "Day"), Tx(Lang, "מאורע", "Event")}
            Ret.Columns.Add(N)
        Next
        If Not Password_Is_True Then Return Ret
        For Each D As Double In HebYearDays(Y, TP)
            Dim H As Hebrew_Date = JdToHebDate(D, Tz(TP))
            Dim W As Short = JdToDay(D, Tz(TP))
            Dim S As String = HebDayName(H, W, IsChool(TP), Nusach, "") & ""
            If S <> "" Then Ret.Rows.Add(HebDateText(H, Lang), DateText(D, TP), DayName(W, Lang), S)
        Next
        Return Ret
    End Function

    ' The sun's day in the civil month, left to right: dates and times only.
    Public Function Content_BetterViewData(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte, ByVal Key As String) As DataTable
        Dim C As Civil_Date = JdToCivilDate(JD, Tz(TP))
        Dim Ret As New DataTable("Sun " & LmonthNameEng(C.Month) & " " & C.Year & " - " & TP.EngName)
        For Each N As String In {"Date", "Day", "Hebrew date", "Dawn 16.1°", "Sunrise", "Midday", "Sunset", "Nightfall 8.5°", "Day length"}
            Ret.Columns.Add(N)
        Next
        If Not Password_Is_True Then Return Ret
        Dim Dawn As New BaseTime With {.Type = Av_Dawn, .Num = -16.1}
        Dim Midday As New BaseTime With {.Type = Av_Midday}
        For Each D As Double In Span(Noon(JD, TP) - C.Day + 1, MonthDays(C.Year, C.Month))
            Dim P As PlaceProperties = AtDay(D, TP)
            Dim Rise As Double = CalcBaseTime(D, TempSunrise(), P)
            Dim SetT As Double = CalcBaseTime(D, TempSunset(), P)
            Ret.Rows.Add(DateText(D, P), DayName(JdToDay(D, Tz(P)), 0), HebDateText(JdToHebDate(D, Tz(P)), 0), TimeText(CalcBaseTime(D, Dawn, P), P), TimeText(Rise, P), TimeText(CalcBaseTime(D, Midday, P), P), TimeText(SetT, P), TimeText(CalcBaseTime(D, Temp8_5(), P), P), LengthText(Rise, SetT))
        Next
        Return Ret
    End Function

    '########################## Sun, moon and year

    ' The sun and the moon at the moment JD, for the place.
    Public Function Content_Astronomy(ByVal JD As Double, ByVal TP As PlaceProperties) As DataTable
        Dim Ret As New DataTable("נתונים אסטרונומיים - " & DateText(JD, TP) & " " & TimeText(JD, TP) & " - " & TP.HebName)
        Ret.Columns.Add("נתון")
        Ret.Columns.Add("ערך")
        If Not Password_Is_True Then Return Ret
        Dim Rise As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Rising")
        Dim SetT As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Setting")
        Dim H As Hebrew_Date = JdToHebDate(JD, Tz(TP))
        Dim Molad As Double = PartsToJD(MoladParts(H.Year, H.Month))
        Ret.Rows.Add("יום יוליאני", JD.ToString("0.00000"))
        Ret.Rows.Add("ΔT (שניות)", DeltaT(JD).ToString("0.0"))
        Ret.Rows.Add("אזימוט השמש", AzimuthText(JD, TP))
        Ret.Rows.Add("תחילת דמדומים אסטרונומיים", TimeText(Set_Rise_JD(JD, TP, "Sun", -18, "Rising"), TP))
        Ret.Rows.Add("זריחה", TimeText(Rise, TP))
        Ret.Rows.Add("אזימוט הזריחה", AzimuthText(Rise, TP))
        Ret.Rows.Add("חצות היום", TimeText(Transit_JD(JD, TP, "Sun", False), TP))
        Ret.Rows.Add("שקיעה", TimeText(SetT, TP))
        Ret.Rows.Add("אזימוט השקיעה", AzimuthText(SetT, TP))
        Ret.Rows.Add("סוף דמדומים אסטרונומיים", TimeText(Set_Rise_JD(JD, TP, "Sun", -18, "Setting"), TP))
        Ret.Rows.Add("אורך היום", LengthText(Rise, SetT))
        Ret.Rows.Add("זריחת הירח", JdToZman(JD, TP, "Astronomy/Moon Rising", 1, Nusach, "") & "")
        Ret.Rows.Add("מעבר הירח", JdToZman(JD, TP, "Astronomy/Moon Transit", 1, Nusach, "") & "")
        Ret.Rows.Add("שקיעת הירח", JdToZman(JD, TP, "Astronomy/Moon Setting", 1, Nusach, "") & "")
        Ret.Rows.Add("המולד", DateText(Molad, TP) & " " & TimeText(Molad, TP))
        Ret.Rows.Add("ימים מהמולד", (JD - Molad).ToString("0.00"))
        Return Ret
    End Function

    ' The sun's azimuth at a moment in UT, or "" for a "no event" mark.
    Private Function AzimuthText(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        If JD > 10 ^ 9 Then Return ""
        Dim Sun As StarData
        SunData(JD + DeltaT(JD) / 86400, TP, Sun)
        Return Sun.Azimuth.ToString("0.00") & "°"
    End Function

    ' The properties of the Hebrew year of JD.
    Public Function Content_YearData(ByVal JD As Double, ByVal TP As PlaceProperties) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Dim Ret As New DataTable("נתוני השנה " & HebYearText(Y, 1))
        Ret.Columns.Add("נתון")
        Ret.Columns.Add("ערך")
        If Not Password_Is_True Then Return Ret
        Dim First As Double = HebYearDays(Y, TP)(0)
        Dim Count As Short = YearDaysCount(Y)
        Dim Pesach As Double = HebDateToJd(HebrewDate(Y, HebMonthsCount(Y) - 5, 15, 12), Tz(TP))
        Dim Kind As Integer = Count Mod 10 - 3
        Dim Molad As Long = MoladParts(Y, 1)
        Ret.Rows.Add("השנה", HebYearText(Y, 1) & " (" & Y & ")")
        Ret.Rows.Add("שנה מעוברת", If(IsLeap(Y), "כן", "לא"))
        Ret.Rows.Add("מספר החודשים", HebMonthsCount(Y).ToString)
        Ret.Rows.Add("מספר הימים", Count.ToString)
        Ret.Rows.Add("סוג השנה", Split("חסרה כסדרה שלמה")(Kind))
        Ret.Rows.Add("קביעות השנה", Letter(JdToDay(First, Tz(TP))) & "חכש".Substring(Kind, 1) & Letter(JdToDay(Pesach, Tz(TP))))
        Ret.Rows.Add("ראש השנה", DayName(JdToDay(First, Tz(TP)), 1) & " " & DateText(First, TP))
        Ret.Rows.Add("פסח", DayName(JdToDay(Pesach, Tz(TP)), 1) & " " & DateText(Pesach, TP))
        Ret.Rows.Add("מולד תשרי", ClassicMolad(Molad))
        Ret.Rows.Add("מחזור קטן", ((Y - 1) \ 19 + 1) & ", שנה " & ((Y - 1) Mod 19 + 1))
        Ret.Rows.Add("מחזור גדול", ((Y - 1) \ 28 + 1) & ", שנה " & ((Y - 1) Mod 28 + 1))
        Ret.Rows.Add("שנה למחזור השמיטה", ((Y - 1) Mod 7 + 1).ToString & If(Y Mod 7 = 0, " (שמיטה)", ""))
        Ret.Rows.Add("תקופת ניסן (שמואל)", DateText(ShmuelNisan(Y), TP) & " " & TimeText(ShmuelNisan(Y), TP))
        Return Ret
    End Function

    '########################## Moladot and tekufot

    ' The molad of every month of the Hebrew year, as a civil date and clock time of the place.
    Public Function Content_Moladot(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Dim Ret As New DataTable(Tx(Lang, "מולדות שנת", "Moladot of") & " " & HebYearText(Y, Lang) & " - " & PlaceName(TP, Lang))
        For Each N As String In {Tx(Lang, "חודש", "Month"), Tx(Lang, "יום", "Day"), Tx(Lang, "תאריך לועזי", "Civil date"), Tx(Lang, "שעה", "Time")}
            Ret.Columns.Add(N)
        Next
        If Not Password_Is_True Then Return Ret
        For M As Short = 1 To HebMonthsCount(Y)
            Dim Molad As Double = PartsToJD(MoladParts(Y, M))
            Dim P As PlaceProperties = AtDay(Molad, TP)
            Ret.Rows.Add(HebMonthText(Y, M, Lang), DayName(JdToDay(Molad, Tz(P)), Lang), DateText(Molad, P), JdToTime(Molad, Tz(P), "H:mm:ss"))
        Next
        Return Ret
    End Function

    ' The molad of every month in the traditional count: weekday, hours from six in the evening
    ' and parts, and the clock time in Jerusalem mean time with its parts.
    Public Function Content_Moladot_Classic(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Dim Y As Short = JdToHebDate(JD, Tz(TP)).Year
        Dim Ret As New DataTable(Tx(Lang, "מולדות שנת", "Moladot of") & " " & HebYearText(Y, Lang) & " " & Tx(Lang, "(בחשבון המסורתי)", "(traditional count)"))
        For Each N As String In {Tx(Lang, "חודש", "Month"), Tx(Lang, "יום", "Day"), Tx(Lang, "שעות", "Hours"), Tx(Lang, "חלקים", "Parts"), Tx(Lang, "המולד", "Molad")}
            Ret.Columns.Add(N)
        Next
        If Not Password_Is_True Then Return Ret
        For M As Short = 1 To HebMonthsCount(Y)
            Dim Parts As Long = MoladParts(Y, M)
            Ret.Rows.Add(HebMonthText(Y, M, Lang), Letter((Parts \ DayParts) Mod 7 + 1), ((Parts Mod DayParts) \ 1080).ToString, (Parts Mod 1080).ToString, ClassicMolad(Parts, Lang))
        Next
        Return Ret
    End Function

    ' Shmuel's year is 365¼ days; his Tekufat Nisan of year 1 fell 7 days 9 hours 642 parts
    ' before the molad of Nisan.
    Public Function Content_Shemuel_Tkufut(ByVal HebYear As Short, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Return Tkufot(Tx(Lang, "תקופות שנת", "Tekufot of") & " " & HebYearText(HebYear, Lang) & " " & Tx(Lang, "לפי שמואל", "by Shmuel"), {-0.5, -0.25, 0, 0.25}.Select(Function(q) ShmuelNisan(HebYear) + q * 365.25).ToArray, TP, Lang)
    End Function

    ' Rav Ada's year is a nineteenth of 235 months; his Tekufat Nisan of year 1 fell 9 hours 642
    ' parts before the molad of Nisan.
    Public Function Content_RavAda_Tkufut(ByVal HebYear As Short, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Dim YearParts As Double = 235 * MonthParts / 19
        Dim Nisan As Double = MoladParts(1, 7) - (9 * 1080 + 642) + (HebYear - 1) * YearParts
        Return Tkufot(Tx(Lang, "תקופות שנת", "Tekufot of") & " " & HebYearText(HebYear, Lang) & " " & Tx(Lang, "לפי רב אדא", "by Rav Ada"), {-0.5, -0.25, 0, 0.25}.Select(Function(q) PartsToJD(Nisan + q * YearParts)).ToArray, TP, Lang)
    End Function

    ' The equinoxes and solstices from Tishrei of the year to its summer.
    Public Function Content_RealTkufut(ByVal HebYear As Short, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Dim Y As Integer = HebYear - 3761
        Dim Moments() As Double = {}
        If Password_Is_True Then Moments = {SeasonJD(Y, 2), SeasonJD(Y, 3), SeasonJD(Y + 1, 0), SeasonJD(Y + 1, 1)}
        Return Tkufot(Tx(Lang, "תקופות שנת", "Tekufot of") & " " & HebYearText(HebYear, Lang) & " " & Tx(Lang, "אסטרונומיות", "(astronomical)"), Moments, TP, Lang)
    End Function

    ' Moments are the UT JDs of the tekufot of Tishrei, Tevet, Nisan and Tammuz.
    Private Function Tkufot(ByVal Title As String, ByVal Moments() As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte) As DataTable
        Dim Ret As New DataTable(Title & " - " & PlaceName(TP, Lang))
        For Each N As String In {Tx(Lang, "תקופה", "Tekufa"), Tx(Lang, "יום", "Day"), Tx(Lang, "תאריך עברי", "Hebrew date"), Tx(Lang, "תאריך לועזי", "Civil date"), Tx(Lang, "שעה", "Time")}
            Ret.Columns.Add(N)
        Next
        If Not Password_Is_True Then Return Ret
        Dim Names() As String = {Tx(Lang, "תשרי", "Tishrei"), Tx(Lang, "טבת", "Tevet"), Tx(Lang, "ניסן", "Nisan"), Tx(Lang, "תמוז", "Tammuz")}
        For i As Integer = 0 To 3
            Dim P As PlaceProperties = AtDay(Moments(i), TP)
            Ret.Rows.Add(Names(i), DayName(JdToDay(Moments(i), Tz(P)), Lang), HebDateText(JdToHebDate(Moments(i), Tz(P)), Lang), DateText(Moments(i), P), JdToTime(Moments(i), Tz(P), "H:mm"))
        Next
        Return Ret
    End Function

    ' The developer's tool behind the Special button: shows the day's zmanim of the place.
    Public Sub למברג(ByVal Key As Long, ByVal TP As PlaceProperties, ByVal dtZmanim As DataTable, ByVal dtLocations As DataTable)
        Dim Dt As DataTable = Content_DailyTimes(DateToJD(Now, Tz(TP)), TP, dtZmanim, 1, dtLocations, Key)
        Dim S As New System.Text.StringBuilder(Dt.TableName & vbCrLf)
        For Each R As DataRow In Dt.Rows
            S.AppendLine(R.Item(0) & vbTab & R.Item(1))
        Next
        If ShowMsgBox Then MsgBox(S.ToString)
    End Sub

    '########################## Helpers

    Private Function Tx(ByVal Lang As Byte, ByVal Heb As String, ByVal Eng As String, Optional ByVal Fre As String = Nothing) As String
        If Lang = 1 Then Return Heb
        If Lang = 3 And Fre IsNot Nothing Then Return Fre
        Return Eng
    End Function

    Private Function Tz(ByVal TP As PlaceProperties) As Single
        Return TP.nTimeZone + TP.nSummer
    End Function

    ' The place with the summer offset of JD's day when the clock is automatic, else with the
    ' fixed offset the clock names (0 winter, 1 summer).
    Private Function AtDay(ByVal JD As Double, ByVal TP As PlaceProperties) As PlaceProperties
        TP.nSummer = If(SelDllClock = 2, AutoSummerTime(JD, TP), SelDllClock)
        Return TP
    End Function

    ' Local noon of JD's day at the place, in UT.
    Private Function Noon(ByVal JD As Double, ByVal TP As PlaceProperties) As Double
        Return Math.Floor(JD + Tz(TP) / 24 + 0.5) - Tz(TP) / 24
    End Function

    Private Function Span(ByVal First As Double, ByVal Count As Integer) As List(Of Double)
        Return Enumerable.Range(0, Math.Max(Count, 0)).Select(Function(k) First + k).ToList
    End Function

    ' The noons of every day of the Hebrew year.
    Private Function HebYearDays(ByVal Year As Short, ByVal TP As PlaceProperties) As List(Of Double)
        Return Span(HebDateToJd(HebrewDate(Year, 1, 1, 12), Tz(TP)), YearDaysCount(Year))
    End Function

    Private Function IsYomTov(ByVal JD As Double, ByVal TP As PlaceProperties) As Boolean
        Dim H As Hebrew_Date = JdToHebDate(JD, Tz(TP))
        Return Chag(H.Year, H.Month, H.Day, IsChool(TP)) = "חג"
    End Function

    ' Shabbat or Yom Tov.
    Private Function Rest(ByVal JD As Double, ByVal TP As PlaceProperties) As Boolean
        Return JdToDay(JD, Tz(TP)) = 7 OrElse IsYomTov(JD, TP)
    End Function

    ' Holidays, fasts and the rest, and on Shabbat the weekly portion.
    Private Function DayText(ByVal H As Hebrew_Date, ByVal W As Short, ByVal TP As PlaceProperties) As String
        Dim S As String = HebDayName(H, W, IsChool(TP), Nusach, "") & ""
        If W = 7 Then
            Dim Portion As String = Parasha(H, IsChool(TP)) & ""
            ' On a festival Shabbat the portion is the festival's name, already in S.
            If Portion <> "" And Not S.Contains(Portion) Then S = Trim("פרשת " & Portion & " " & S)
        End If
        Return S
    End Function

    Private Function DayName(ByVal W As Short, ByVal Lang As Byte) As String
        If Lang = 3 Then Return FreDays(W - 1)
        Return WeekDayNameLang(W, If(Lang = 1, 1, 0))
    End Function

    ' The weekday letter, א for Sunday.
    Private Function Letter(ByVal W As Short) As String
        Return "אבגדהוז".Substring(W - 1, 1)
    End Function

    Private Function PlaceName(ByVal TP As PlaceProperties, ByVal Lang As Byte) As String
        If Lang = 1 Then Return TP.HebName & ""
        Return TP.EngName & ""
    End Function

    Private Function HebYearText(ByVal Year As Short, ByVal Lang As Byte) As String
        If Lang = 1 Then Return Gim(Year, True).Replace("ה׳", "")
        Return Year.ToString
    End Function

    Private Function HebMonthText(ByVal Year As Short, ByVal Month As Short, ByVal Lang As Byte) As String
        If Lang = 1 Then Return HebMonthNameHeb(Year, Month, False)
        ' The index in the 14 names, where Adar, Adar I and Adar II are 5, 6 and 7.
        Dim i As Integer = Month - 1
        If IsLeap(Year) Then
            If Month >= 6 Then i = Month
        ElseIf Month >= 7 Then
            i = Month + 1
        End If
        If Lang = 3 Then Return FreHebMonths(i)
        Return EngHebMonths(i)
    End Function

    Private Function HebDateText(ByVal H As Hebrew_Date, ByVal Lang As Byte) As String
        If Lang = 1 Then Return Gim(H.Day, True) & " " & HebMonthText(H.Year, H.Month, 1) & " " & HebYearText(H.Year, 1)
        Return H.Day & " " & HebMonthText(H.Year, H.Month, Lang) & " " & H.Year
    End Function

    Private Function DateText(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        Dim C As Civil_Date = JdToCivilDate(JD, Tz(TP))
        Return C.Day.ToString("00") & "/" & C.Month.ToString("00") & "/" & C.Year
    End Function

    ' A date that CDate reads in every culture.
    Private Function IsoDate(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        Dim C As Civil_Date = JdToCivilDate(JD, Tz(TP))
        Return C.Year.ToString("0000") & "-" & C.Month.ToString("00") & "-" & C.Day.ToString("00")
    End Function

    Private Function DateTitle(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Lang As Byte) As String
        Return HebDateText(JdToHebDate(JD, Tz(TP)), Lang) & " - " & DateText(JD, TP)
    End Function

    ' Empty for the "no event" marks of the sun's functions (10^89, 10^50).
    Private Function TimeText(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        If JD > 10 ^ 9 Then Return ""
        Return JdToTime(JD, Tz(TP), "H:mm")
    End Function

    Private Function LengthText(ByVal Rise As Double, ByVal SetT As Double) As String
        If Rise > 10 ^ 9 Or SetT > 10 ^ 9 Then Return ""
        Return Date.MinValue.AddMinutes(Math.Round((SetT - Rise) * 1440)).ToString("H:mm")
    End Function

    '########################## Molad and tekufa arithmetic

    ' Parts from the epoch to the molad of Month (1 = Tishrei) of Year.
    Private Function MoladParts(ByVal Year As Integer, ByVal Month As Integer) As Long
        Return BeHaRaD + ((235L * Year - 234) \ 19 + Month - 1) * MonthParts
    End Function

    Private Function PartsToJD(ByVal Parts As Double) As Double
        Return EpochJD + Parts / DayParts - JmtHours / 24
    End Function

    Private Function ShmuelNisan(ByVal Year As Integer) As Double
        Return PartsToJD(MoladParts(1, 7) - (7 * DayParts + 9 * 1080 + 642)) + (Year - 1) * 365.25
    End Function

    ' "יום ה׳ 10:46 ו-2 חלקים": the civil weekday and clock time in Jerusalem mean time.
    Private Function ClassicMolad(ByVal Parts As Long, Optional ByVal Lang As Byte = 1) As String
        Dim Hours As Long = (Parts Mod DayParts) \ 1080
        Dim W As Short = (Parts \ DayParts) Mod 7 + 1
        ' The Hebrew day begins at six in the evening, so its first six hours belong to the civil
        ' day before.
        If Hours < 6 Then W = (W + 5) Mod 7 + 1
        Dim Clock As String = ((Hours + 18) Mod 24).ToString & ":" & ((Parts Mod 1080) \ 18).ToString("00")
        Return DayName(W, Lang) & " " & Clock & " " & Tx(Lang, "ו-" & (Parts Mod 18) & " חלקים", "and " & (Parts Mod 18) & " parts")
    End Function

    ' Season 0..3: the March equinox, the June solstice, the September equinox, the December
    ' solstice of the civil year, in UT.
    Private Function SeasonJD(ByVal Year As Integer, ByVal Season As Integer) As Double
        Dim JDE As Double = ZmSeasonJDE(Year, Season)
        Return JDE - DeltaT(JDE) / 86400
    End Function

End Class
