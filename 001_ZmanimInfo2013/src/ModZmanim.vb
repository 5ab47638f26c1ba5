Imports Zmanim_Info_2013.CSS

' The texts behind ModHebDate.JdToZman: a moment (JD in UT) shown as a zman row's view option
' "<tab>/<option>" asks. Dates are those of the place's local clock (nTimeZone + nSummer), one
' civil day at a time, like the rest of the library. Language 1 is Hebrew, anything else English.
Public Module ModZmanim

    Private Const ZmRad As Double = Math.PI / 180
    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

#Region "Days"

    Private Function ZmTz(ByVal TP As PlaceProperties) As Single
        Return TP.nTimeZone + TP.nSummer
    End Function

    ' The local day number: the Julian day number of the place's civil date.
    Private Function ZmDayNum(ByVal JD As Double, ByVal TP As PlaceProperties) As Long
        Return Math.Floor(JD + ZmTz(TP) / 24 + 0.5)
    End Function

    ' JD (UT) of local noon of a day number.
    Private Function ZmNoon(ByVal N As Long, ByVal TP As PlaceProperties) As Double
        Return N - ZmTz(TP) / 24
    End Function

    ' 1 = Sunday ... 7 = Shabbat.
    Private Function ZmWeekday(ByVal N As Long) As Short
        Return CShort((N + 1) Mod 7) + 1
    End Function

    Private Function ZmShabbatOnOrAfter(ByVal N As Long) As Long
        Return N + 7 - ZmWeekday(N)
    End Function

    Private Function ZmHeb(ByVal N As Long, ByVal TP As PlaceProperties) As Hebrew_Date
        Return JdToHebDate(ZmNoon(N, TP), ZmTz(TP))
    End Function

    ' Months by name whatever the year: 1 Tishrei ... 5 Shevat, 6 Adar I, 7 Adar (or Adar II),
    ' 8 Nisan ... 13 Elul.
    Private Function ZmMonthId(ByVal Year As Short, ByVal Month As Short) As Short
        If IsLeap(Year) Or Month < 6 Then Return Month
        Return Month + 1
    End Function

    Private Function ZmMonthNum(ByVal Year As Short, ByVal Id As Short) As Short
        If IsLeap(Year) Or Id < 6 Then Return Id
        Return Id - 1
    End Function

    ' The day number of a Hebrew date given by its month id.
    Private Function ZmHebDay(ByVal Year As Short, ByVal Id As Short, ByVal Day As Short, ByVal TP As PlaceProperties) As Long
        Return ZmDayNum(HebDateToJd(HebrewDate(Year, ZmMonthNum(Year, Id), Day, 12), ZmTz(TP)), TP)
    End Function

    ' The day number of a date in the Julian calendar.
    Private Function ZmJulianDayNum(ByVal Y As Integer, ByVal M As Integer, ByVal D As Integer) As Long
        Dim A As Integer = (14 - M) \ 12
        Dim Yy As Long = Y + 4800 - A
        Dim Mm As Integer = M + 12 * A - 3
        Return D + (153 * Mm + 2) \ 5 + 365 * Yy + Yy \ 4 - 32083
    End Function

    Private Function ZmCivilDayNum(ByVal Y As Short, ByVal M As Short, ByVal D As Short) As Long
        Return CLng(CivilDateToJD(CivilDate(Y, M, D, 12), 0))
    End Function

    ' Yom Tov, Chol HaMoed or Yom Kippur: a Shabbat with no weekly portion.
    Private Function ZmFestival(ByVal H As Hebrew_Date, ByVal Chool As Boolean) As Boolean
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        If Chag(H.Year, H.Month, H.Day, Chool) = "חג" Then Return True
        If Id = 1 And H.Day = 10 Then Return True
        Return ZmCholHamoed(H, Chool)
    End Function

    Private Function ZmCholHamoed(ByVal H As Hebrew_Date, ByVal Chool As Boolean) As Boolean
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        Dim First As Short = If(Chool, 17, 16)
        If Id = 1 Then Return H.Day >= First And H.Day <= 21
        If Id = 8 Then Return H.Day >= First And H.Day <= 20
        Return False
    End Function

    ' Day of Chanukah 1..8, or 0.
    Private Function ZmChanukahDay(ByVal H As Hebrew_Date) As Integer
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        Dim K As Integer = 0
        If Id = 3 And H.Day >= 25 Then K = H.Day - 24
        If Id = 4 Then K = H.Day + HebMonthDaysCount(H.Year, 3) - 24
        If K >= 1 And K <= 8 Then Return K
        Return 0
    End Function

    ' 1 on a public fast, 2 on Tisha B'Av, 0 otherwise (postponed fasts included).
    Private Function ZmFast(ByVal N As Long, ByVal TP As PlaceProperties) As Integer
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim W As Short = ZmWeekday(N)
        Dim D As Short = H.Day
        Select Case ZmMonthId(H.Year, H.Month)
            Case 1 : If (D = 3 And W <> 7) Or (D = 4 And W = 1) Then Return 1
            Case 4 : If D = 10 Then Return 1
            Case 7 : If (D = 13 And W <> 7) Or (D = 11 And W = 5) Then Return 1
            Case 11 : If (D = 17 And W <> 7) Or (D = 18 And W = 1) Then Return 1
            Case 12 : If (D = 9 And W <> 7) Or (D = 10 And W = 1) Then Return 2
        End Select
        Return 0
    End Function

    Private Function ZmRoshChodesh(ByVal H As Hebrew_Date) As Boolean
        Return H.Day = 30 Or (H.Day = 1 And H.Month <> 1)
    End Function

    Private Function ZmEdotHamizrach(ByVal Nusach As String) As Boolean
        Return Nusach.Contains("מזרח") Or Nusach.Contains("ספרדי")
    End Function

#End Region

#Region "Text helpers"

    ' Hebrew numerals, or digits in English.
    Private Function ZmNum(ByVal N As Integer, ByVal Language As Byte) As String
        If Language = 1 Then Return Gim(N, True)
        Return N.ToString
    End Function

    ' A Hebrew year without the thousands: תשפ״ה.
    Private Function ZmHebYear(ByVal Year As Short, ByVal Language As Byte) As String
        If Language <> 1 Then Return Year.ToString
        Dim S As String = Gim(Year, True)
        If S.StartsWith("ה׳") Then S = S.Substring(2)
        Return S
    End Function

    Private ReadOnly EngHebMonths() As String = Split("Tishrei,Cheshvan,Kislev,Tevet,Shevat,Adar I,Adar,Nisan,Iyar,Sivan,Tammuz,Av,Elul", ",")

    ' The Hebrew month's name; Details "chaser" spells Cheshvan and Sivan defectively.
    Private Function ZmHebMonth(ByVal Year As Short, ByVal Month As Short, ByVal Language As Byte, ByVal Details As String) As String
        Dim Id As Short = ZmMonthId(Year, Month)
        If Language <> 1 Then
            If Id = 7 And IsLeap(Year) Then Return "Adar II"
            Return EngHebMonths(Id - 1)
        End If
        Dim S As String = HebMonthNameHeb(Year, Month, False)
        Dim Chaser As Boolean = Details = "chaser"
        If Id = 2 Then S = If(Chaser, "חשון", "חשוון")
        If Id = 10 Then S = If(Chaser, "סיון", "סיוון")
        Return S
    End Function

    Private Function ZmHebDateText(ByVal H As Hebrew_Date, ByVal Language As Byte, ByVal Details As String) As String
        Return ZmNum(H.Day, Language) & " " & ZmHebMonth(H.Year, H.Month, Language, Details) & " " & ZmHebYear(H.Year, Language)
    End Function

    ' Local date and clock time of a JD, to the closest minute, with the summer time of that
    ' date when the clock is automatic.
    Private Function ZmWhen(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        Dim Summer As Single = If(SelDllClock = 2, AutoSummerTime(JD, TP), TP.nSummer)
        Dim D As Civil_Date = JdToCivilDate(JD + 30 / 86400, TP.nTimeZone + Summer)
        Dim Mins As Integer = Math.Floor(D.Hours * 60)
        Return D.Day.ToString("00") & "/" & D.Month.ToString("00") & "/" & D.Year & " " & Mins \ 60 & ":" & (Mins Mod 60).ToString("00")
    End Function

    Private Function ZmCivilText(ByVal N As Long) As String
        Dim D As Civil_Date = JdToCivilDate(N, 0)
        Return D.Day.ToString("00") & "/" & D.Month.ToString("00") & "/" & D.Year
    End Function

#End Region

#Region "Time"

    ' The clock time of JD in the forms of the Time tab. Rounding is to whole minutes (closest,
    ' next or previous), or to quarter hours shown as minutes or as ¼ ½ ¾.
    Friend Function ZmanTime(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String, ByVal Language As Byte) As String
        If Opt = "Relative Hour" Then Return ZmRelativeHour(JD, TP)
        Dim Secs As Double = Math.Round(JdToCivilDate(JD, ZmTz(TP)).Hours * 3600, 3)
        Dim H12 As Boolean = Opt.StartsWith("12h")
        Dim Mins As Integer
        If Opt.Contains("with seconds") Then
            Dim S As Integer = CInt(Math.Round(Secs)) Mod 86400
            Dim T As Date = Date.MinValue.AddSeconds(S)
            If H12 Then Return T.ToString("h:mm:ss tt", Inv)
            Return T.ToString("H:mm:ss", Inv)
        ElseIf Opt.Contains("Next minute") Then
            Mins = Math.Ceiling(Secs / 60)
        ElseIf Opt.Contains("Previous mintue") Then
            Mins = Math.Floor(Secs / 60)
        ElseIf Opt.Contains("15 30 45") Or Opt.Contains("¼ ½ ¾") Then
            Mins = Math.Round(Secs / 900, MidpointRounding.AwayFromZero) * 15
        Else
            Mins = Math.Round(Secs / 60, MidpointRounding.AwayFromZero)
        End If
        Mins = Mins Mod 1440
        Dim Hr As Integer = Mins \ 60
        If H12 Then Hr = If(Hr Mod 12 = 0, 12, Hr Mod 12)
        Dim Txt As String = Hr & ":" & (Mins Mod 60).ToString("00")
        If Opt.Contains("¼ ½ ¾") Then Txt = Hr & {"", "¼", "½", "¾"}((Mins Mod 60) \ 15)
        If Opt.EndsWith("Plus Sign") Then Txt &= "+"
        Return Txt
    End Function

    ' The length of a seasonal hour that day (sunrise to sunset over 12), as minutes:seconds.
    Private Function ZmRelativeHour(ByVal JD As Double, ByVal TP As PlaceProperties) As String
        Dim Rise As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Rising")
        Dim SetT As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Setting")
        If Rise > 10 ^ 19 Or SetT > 10 ^ 19 Then Return "--"
        Dim S As Integer = Math.Round((SetT - Rise) * 86400 / 12)
        Return S \ 60 & ":" & (S Mod 60).ToString("00")
    End Function

#End Region

#Region "Civil"

    Friend Function ZmanCivil(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String, ByVal Language As Byte, ByVal Details As String) As String
        Dim N As Long = ZmDayNum(JD, TP)
        Dim D As Civil_Date = JdToCivilDate(N, 0)
        Dim MonthName As String = LangLoaziMonthName(D.Month, Language)
        Select Case Opt
            Case "Day of month" : Return D.Day.ToString
            Case "Month" : Return MonthName
            Case "Year" : Return D.Year.ToString
            Case "Day && Month" : Return D.Day & " " & MonthName
            Case "Day && Month && Year" : Return D.Day & " " & MonthName & " " & D.Year
            Case "Month && Day" : Return MonthName & " " & D.Day
            Case "Month && Day && Year" : Return MonthName & " " & D.Day & ", " & D.Year
            Case "Civil Month && Year" : Return MonthName & " " & D.Year
            Case "Day of week" : Return WeekDayNameLang(ZmWeekday(N), Language)
            Case "Days from year start" : Return (N - ZmCivilDayNum(D.Year, 1, 1) + 1).ToString
            Case "Weeks numbers"
                ' Weeks run Sunday to Shabbat; the week of January 1 is week 1.
                Dim Jan1 As Long = ZmCivilDayNum(D.Year, 1, 1)
                Return ((N - Jan1 + ZmWeekday(Jan1) - 1) \ 7 + 1).ToString
            Case "Julian Day" : Return JD.ToString("0.00000", Inv)
            Case "Fixed Text" : Return Details
        End Select
        Return ""
    End Function

#End Region

#Region "Weekly portion and Haftara"

    Private ReadOnly PortionsHeb() As String = Split("בראשית,נח,לך לך,וירא,חיי שרה,תולדות,ויצא,וישלח,וישב,מקץ,ויגש,ויחי,שמות,וארא,בא,בשלח,יתרו,משפטים,תרומה,תצוה,כי תשא,ויקהל,פקודי,ויקרא,צו,שמיני,תזריע,מצורע,אחרי מות,קדושים,אמור,בהר,בחקתי,במדבר,נשא,בהעלתך,שלח,קרח,חקת,בלק,פינחס,מטות,מסעי,דברים,ואתחנן,עקב,ראה,שופטים,כי תצא,כי תבוא,נצבים,וילך,האזינו,וזאת הברכה", ",")
    Private ReadOnly PortionsEng() As String = Split("Bereshit,Noach,Lech Lecha,Vayera,Chayei Sarah,Toldot,Vayetze,Vayishlach,Vayeshev,Miketz,Vayigash,Vayechi,Shemot,Va'era,Bo,Beshalach,Yitro,Mishpatim,Terumah,Tetzaveh,Ki Tisa,Vayakhel,Pekudei,Vayikra,Tzav,Shemini,Tazria,Metzora,Acharei Mot,Kedoshim,Emor,Behar,Bechukotai,Bamidbar,Nasso,Beha'alotcha,Shelach,Korach,Chukat,Balak,Pinchas,Matot,Masei,Devarim,Va'etchanan,Eikev,Re'eh,Shoftim,Ki Teitzei,Ki Tavo,Nitzavim,Vayelech,Ha'azinu,Vezot Haberachah", ",")
    ' Each portion's haftara by its first words, "Ashkenazim|Sephardim" where they differ.
    Private ReadOnly PortionHaftarot() As String = Split("כה אמר האל,רני עקרה,למה תאמר יעקב,ואשה אחת,והמלך דוד זקן,משא דבר ה',ויברח יעקב|ועמי תלואים,חזון עובדיה,כה אמר ה' על שלשה,ויקץ שלמה,ואתה בן אדם קח לך,ויקרבו ימי דוד,הבאים ישרש יעקב|דברי ירמיהו,כה אמר ה' בקבצי,הדבר אשר דבר ה',ודבורה אשה נביאה|ותשר דבורה,בשנת מות המלך עוזיהו,הדבר אשר היה אל ירמיהו,וה' נתן חכמה לשלמה,אתה בן אדם הגד,וישלח אחאב,ויעש חירום|וישלח המלך שלמה,ותשלם כל המלאכה|ויעש חירום,עם זו יצרתי לי,כה אמר ה' עולותיכם,ויסף עוד דוד,ואיש בא מבעל שלישה,וארבעה אנשים,התשפוט,הלא כבני כושיים|התשפוט,והכהנים הלוים,ויאמר ירמיהו,ה' עזי ומעזי,והיה מספר בני ישראל,ויהי איש אחד מצרעה,רני ושמחי,וישלח יהושע,ויאמר שמואל,ויפתח הגלעדי,והיה שארית יעקב,ויד ה' היתה אל אליהו,דברי ירמיהו,שמעו,חזון ישעיהו,נחמו,ותאמר ציון,עניה סוערה,אנכי אנכי,רני עקרה,קומי אורי,שוש אשיש,שובה ישראל,וידבר דוד,ויהי אחרי מות משה", ",")
    Private ReadOnly SpecialHaftarot() As String = Split("דברי ירמיהו,שמעו,חזון ישעיהו,נחמו,ותאמר ציון,עניה סוערה,אנכי אנכי,רני עקרה,קומי אורי,שוש אשיש", ",")

    ' A word without its inner vav and yod, so full and defective spellings compare equal.
    Private Function ZmBareWord(ByVal W As String) As String
        If W.Length < 2 Then Return W
        Return W.Substring(0, 1) & W.Substring(1).Replace("ו", "").Replace("י", "")
    End Function

    ' The indexes of the portions named in a portion text, e.g. "ויקהל-פקודי" gives 21 and 22.
    Private Function ZmPortionIndexes(ByVal Text As String) As List(Of Integer)
        Dim Words As New List(Of String)
        For Each W As String In Text.Replace("-", " ").Replace("–", " ").Replace("׳", "").Replace("'", "").Split(" "c)
            If W <> "" Then Words.Add(ZmBareWord(W))
        Next
        Dim Found As New List(Of Integer)
        For i As Integer = 0 To Words.Count - 1
            For p As Integer = 0 To 53
                Dim Key() As String = PortionsHeb(p).Split(" "c)
                ' "כי" needs its second word; every other portion is known by its first.
                Dim Two As Boolean = Key(0) = "כי"
                If ZmBareWord(Key(0)) = Words(i) AndAlso (Not Two OrElse (i + 1 < Words.Count AndAlso ZmBareWord(Key(1)) = Words(i + 1))) Then
                    If Not Found.Contains(p) Then Found.Add(p)
                    Exit For
                End If
            Next
        Next
        Return Found
    End Function

    ' The portion read on the Shabbat of day number N (a Shabbat), as ModHebDate names it.
    Private Function ZmPortionHeb(ByVal N As Long, ByVal TP As PlaceProperties) As String
        Return Parasha(ZmHeb(N, TP), IsChool(TP))
    End Function

    Private Function ZmPortion(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim Heb As String = ZmPortionHeb(N, TP)
        If Language = 1 Then Return Heb
        Dim Names As New List(Of String)
        For Each p As Integer In ZmPortionIndexes(Heb)
            Names.Add(PortionsEng(p))
        Next
        If Names.Count = 0 Then Return Heb
        Return String.Join("-", Names)
    End Function

    ' The first Shabbat from day N on that is neither Yom Tov nor Chol HaMoed.
    Private Function ZmPortionShabbat(ByVal N As Long, ByVal TP As PlaceProperties) As Long
        Dim S As Long = ZmShabbatOnOrAfter(N)
        Do While ZmFestival(ZmHeb(S, TP), IsChool(TP))
            S += 7
        Loop
        Return S
    End Function

    ' The special Shabbat of day number S, by the haftara read: "" for none.
    Private Function ZmSpecialShabbat(ByVal S As Long, ByVal TP As PlaceProperties) As String
        Dim H As Hebrew_Date = ZmHeb(S, TP)
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        Dim K As Integer = ZmChanukahDay(H)
        If K > 0 Then
            If K = 8 And ZmChanukahDay(ZmHeb(S - 7, TP)) = 1 Then Return "ויעש חירום"
            Return "רני ושמחי"
        End If
        Dim Adar1 As Long = ZmHebDay(H.Year, 7, 1, TP)
        If S >= Adar1 - 6 And S <= Adar1 Then Return "ויכרת יהוידע"
        Dim Purim As Long = ZmHebDay(H.Year, 7, 14, TP)
        If S >= Purim - 6 And S < Purim Then Return "פקדתי"
        Dim Nisan1 As Long = ZmHebDay(H.Year, 8, 1, TP)
        Dim HaChodesh As Long = Nisan1 - ZmWeekday(Nisan1) Mod 7
        If S = HaChodesh Then Return "כה אמר ה' בראשון באחד לחדש"
        If S = HaChodesh - 7 Then Return "וזרקתי עליכם"
        If Id = 8 And H.Day >= 8 And H.Day <= 14 Then Return "וערבה"
        Dim Av9 As Long = ZmHebDay(H.Year, 12, 9, TP)
        Dim Chazon As Long = Av9 - ZmWeekday(Av9) Mod 7
        Dim Week As Long = (S - Chazon) \ 7 + 2
        If S >= Chazon - 14 And Week <= 9 Then Return SpecialHaftarot(Week)
        If Id = 1 And H.Day >= 3 And H.Day <= 9 Then Return "שובה ישראל"
        If ZmRoshChodesh(H) Then Return "השמים כסאי"
        If ZmRoshChodesh(ZmHeb(S + 1, TP)) Then Return "מחר חודש"
        Return ""
    End Function

    ' The haftara of the Shabbat on or after day N.
    Private Function ZmHaftara(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Sephardi As Boolean, ByVal Nusach As String) As String
        Dim S As Long = ZmShabbatOnOrAfter(N)
        Dim H As Hebrew_Date = ZmHeb(S, TP)
        Dim Chool As Boolean = IsChool(TP)
        If ZmFestival(H, Chool) Then
            Dim Key As String = ZmMonthId(H.Year, H.Month) & "/" & H.Day
            If ZmCholHamoed(H, Chool) Then Key = ZmMonthId(H.Year, H.Month) & "/hm"
            If Not Chool And Key = "1/22" Then Key = "1/23"
            Select Case Key
                Case "1/1" : Return "ויהי איש אחד מן הרמתים"
                Case "1/2" : Return "כה אמר ה' מצא חן"
                Case "1/10" : Return "סולו סולו"
                Case "1/15" : Return "הנה יום בא לה'"
                Case "1/16" : Return "ויקהלו אל המלך שלמה"
                Case "1/hm" : Return "והיה ביום בוא גוג"
                Case "1/22" : Return "ויהי ככלות שלמה"
                Case "1/23" : Return "ויהי אחרי מות משה"
                Case "8/15" : Return "בעת ההיא אמר ה' אל יהושע"
                Case "8/16" : Return "וישלח המלך"
                Case "8/hm" : Return "היתה עלי יד ה'"
                Case "8/21" : Return "וידבר דוד"
                Case "8/22" : Return "עוד היום בנב"
                Case "10/6" : Return "ויהי בשלשים שנה"
                Case "10/7" : Return "וה' בהיכל קדשו"
            End Select
            Return HebDayName(H, 7, Chool, Nusach, "")
        End If
        Dim Special As String = ZmSpecialShabbat(S, TP)
        If Special <> "" Then Return Special
        ' Joined portions read the haftara of the second.
        Dim Found As List(Of Integer) = ZmPortionIndexes(ZmPortionHeb(S, TP))
        If Found.Count = 0 Then Return ""
        Dim Both() As String = PortionHaftarot(Found(Found.Count - 1)).Split("|"c)
        If Sephardi And Both.Length > 1 Then Return Both(1)
        Return Both(0)
    End Function

    ' The Torah reading of the day: the festival's, Rosh Chodesh, Chanukah, Purim, a fast, or the
    ' portion on Monday, Thursday and Shabbat; "" when there is none.
    Private Function ZmKriatHatora(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte, ByVal Nusach As String) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim W As Short = ZmWeekday(N)
        Dim Heb As Boolean = Language = 1
        If ZmFestival(H, IsChool(TP)) Then
            Dim Name As String = HebDayName(H, W, IsChool(TP), Nusach, "")
            If Name = "" Then Name = Chag(H.Year, H.Month, H.Day, IsChool(TP))
            Return Name
        End If
        Dim Extra As String = ""
        If ZmRoshChodesh(H) Then Extra = If(Heb, "ראש חודש", "Rosh Chodesh")
        If ZmChanukahDay(H) > 0 Then Extra = If(Extra = "", "", Extra & ", ") & If(Heb, "חנוכה", "Chanukah")
        If ZmMonthId(H.Year, H.Month) = 7 And H.Day = 14 Then Extra = If(Heb, "פורים", "Purim")
        Select Case ZmFast(N, TP)
            Case 1 : Extra = If(Heb, "ויחל", "Fast day")
            Case 2 : Extra = If(Heb, "כי תוליד", "Tisha B'Av")
        End Select
        If W = 7 Or ((W = 2 Or W = 5) And Extra = "") Then
            Dim P As String = ZmPortion(ZmShabbatOnOrAfter(N), TP, Language)
            Return If(Extra = "", P, P & ", " & Extra)
        End If
        Return Extra
    End Function

#End Region

#Region "Omer"

    Private ReadOnly Units() As String = Split(",אחד,שנים,שלשה,ארבעה,חמשה,ששה,שבעה,שמונה,תשעה", ",")
    Private ReadOnly Sefirot() As String = Split("חסד,גבורה,תפארת,נצח,הוד,יסוד,מלכות", ",")

    Private Function ZmDaysWords(ByVal N As Integer) As String
        If N = 1 Then Return "יום אחד"
        If N = 2 Then Return "שני ימים"
        If N = 10 Then Return "עשרה ימים"
        If N < 10 Then Return Units(N) & " ימים"
        If N < 20 Then Return Units(N - 10) & " עשר יום"
        Dim Tens As String = {"עשרים", "שלשים", "ארבעים"}(N \ 10 - 2)
        If N Mod 10 = 0 Then Return Tens & " יום"
        Return Tens & " ו" & Units(N Mod 10) & " יום"
    End Function

    Private Function ZmWeeksWords(ByVal W As Integer) As String
        If W = 1 Then Return "שבוע אחד"
        If W = 2 Then Return "שני שבועות"
        Return Units(W) & " שבועות"
    End Function

    ' The count of the Omer on day N, in the form that Details names: NumOnly,
    ' DaysAndWeeksAsWord, DaysLaomerAsGim (the default) or Sefardi; "" outside the Omer.
    Private Function ZmOmer(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte, ByVal Details As String) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Day As Integer = N - ZmHebDay(H.Year, 8, 16, TP) + 1
        If Day < 1 Or Day > 49 Then Return ""
        Dim W As Integer = Day \ 7, R As Integer = Day Mod 7
        If Details = "NumOnly" Then Return Day.ToString
        If Language <> 1 Then
            Dim E As String = "Day " & Day & " of the Omer"
            If Details <> "DaysLaomerAsGim" And Details <> "" And W > 0 Then E &= ", " & W & If(W = 1, " week", " weeks") & If(R > 0, " and " & R & If(R = 1, " day", " days"), "")
            Return E
        End If
        Select Case Details
            Case "DaysAndWeeksAsWord"
                Dim S As String = Gim(Day, True) & If(Day >= 2 And Day <= 10, " ימים", " יום")
                If W > 0 Then S &= " שהם " & W & If(W = 1, " שבוע", " שבועות") & If(R > 0, " ו" & ZmDaysWords(R), "")
                Return S & " לעומר"
            Case "Sefardi"
                Dim S As String = "היום " & ZmDaysWords(Day) & " לעומר"
                If W > 0 Then S &= vbCrLf & "שהם " & ZmWeeksWords(W) & If(R > 0, " ו" & ZmDaysWords(R), "")
                Return S & vbCrLf & "(" & Sefirot((Day - 1) Mod 7) & " שב" & Sefirot((Day - 1) \ 7) & ")"
        End Select
        Return Gim(Day, True) & " לעומר"
    End Function

#End Region

#Region "Molad and Kiddush Levana"

    ' The molad of a Hebrew month as a JD in Jerusalem mean time.
    Private Function ZmMoladLocal(ByVal Year As Short, ByVal Month As Short) As Double
        Dim Months As Long = Math.Floor((235L * Year - 234) / 19) + Month - 1
        Return 347997.5 - 876 / 25920 + Months * (29.5 + 793 / 25920)
    End Function

    ' The same molad in UT: Jerusalem mean time is 35.2137 degrees east of Greenwich.
    Private Function ZmMoladUT(ByVal Year As Short, ByVal Month As Short) As Double
        Return ZmMoladLocal(Year, Month) - 35.2137 / 360
    End Function

    ' The molad to announce: the coming month's, or this month's on its first day.
    Private Function ZmMolad(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Y As Short = H.Year, M As Short = H.Month
        If H.Day > 1 Then
            M += 1
            If M > HebMonthsCount(Y) Then M = 1 : Y += 1
        End If
        Dim L As Double = ZmMoladLocal(Y, M) + 0.5
        Dim Parts As Long = Math.Round((L - Math.Floor(L)) * 25920)
        Dim Wd As Short = ZmWeekday(Math.Floor(L))
        Dim Hm As String = Parts \ 1080 & ":" & ((Parts Mod 1080) \ 18).ToString("00")
        If Language = 1 Then Return "מולד " & ZmHebMonth(Y, M, 1, "") & ": יום " & WeekDayNameLang(Wd, 1) & " " & Hm & " ו-" & Parts Mod 18 & " חלקים"
        Return "Molad " & ZmHebMonth(Y, M, 0, "") & ": " & WeekDayNameLang(Wd, 0) & " " & Hm & " and " & Parts Mod 18 & " chalakim"
    End Function

    ' Kiddush Levana of this month: Kind 3 or 7 days after the molad, or 0 for the end, half a
    ' lunar month after it.
    Private Function ZmKiddushLevana(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Kind As Integer) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Molad As Double = ZmMoladUT(H.Year, H.Month)
        If Kind = 0 Then Return ZmWhen(Molad + 14 + 18 / 24 + 396.5 / 25920, TP)
        Return ZmWhen(Molad + Kind, TP)
    End Function

#End Region

#Region "Other Hebrew options"

    Private Function ZmTachanunDay(ByVal N As Long, ByVal TP As PlaceProperties) As Boolean
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim D As Short = H.Day
        If ZmWeekday(N) = 7 Or ZmRoshChodesh(H) Or ZmChanukahDay(H) > 0 Or ZmFast(N, TP) = 2 Then Return False
        Select Case ZmMonthId(H.Year, H.Month)
            Case 1 : Return D > 2 And D < 9
            Case 5 : Return D <> 15
            Case 6, 7 : Return D <> 14 And D <> 15
            Case 8 : Return False
            Case 9 : Return D <> 14 And D <> 18
            Case 10 : Return D > 12
            Case 12 : Return D <> 15
            Case 13 : Return D <> 29
        End Select
        Return True
    End Function

    Private Function ZmTachanun(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Mincha As Boolean, ByVal Language As Byte) As String
        Dim Said As Boolean = ZmTachanunDay(N, TP)
        ' At Mincha also not on Friday, nor on the eve of a day without Tachanun.
        If Mincha Then Said = Said And ZmWeekday(N) <> 6 And ZmTachanunDay(N + 1, TP)
        If Language = 1 Then Return If(Said, "אומרים תחנון", "אין אומרים תחנון")
        Return If(Said, "Tachanun", "No Tachanun")
    End Function

    ' Rain is mentioned from Shemini Atzeret to the first day of Pesach.
    Private Function ZmMashivHaruach(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte, ByVal Nusach As String) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        Dim Winter As Boolean = (Id = 1 And H.Day >= 22) Or (Id > 1 And Id < 8) Or (Id = 8 And H.Day < 15)
        If Language = 1 Then
            If Winter Then Return "משיב הרוח ומוריד הגשם"
            Return If(Nusach.Contains("אשכנז") Or Nusach = "", "אין אומרים משיב הרוח", "מוריד הטל")
        End If
        If Winter Then Return "Mashiv HaRuach uMorid HaGeshem"
        Return If(Nusach.Contains("אשכנז") Or Nusach = "", "No Mashiv HaRuach", "Morid HaTal")
    End Function

    ' Rain is asked for from 7 Cheshvan in the Land of Israel, abroad from the 60th day after the
    ' autumn tekufa of Shmuel (the evening of 21 November in the Julian calendar, a day later
    ' before a Julian leap year), until Pesach.
    Private Function ZmBarechAlenu(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte, ByVal Nusach As String) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        Dim Winter As Boolean
        If Id >= 8 Then
            Winter = Id = 8 And H.Day < 15
        ElseIf IsChool(TP) Then
            Dim Y As Integer = JdToCivilDate(ZmHebDay(H.Year, 1, 1, TP), 0).Year
            Winter = N > ZmJulianDayNum(Y, 11, 21) + If((Y + 1) Mod 4 = 0, 1, 0)
        Else
            Winter = Id > 2 Or (Id = 2 And H.Day >= 7)
        End If
        If Language <> 1 Then Return If(Winter, "VeTen Tal uMatar", "VeTen Beracha")
        If ZmEdotHamizrach(Nusach) Then Return If(Winter, "ברך עלינו", "ברכנו")
        Return If(Winter, "ותן טל ומטר לברכה", "ותן ברכה")
    End Function

    ' The Shabbat before (After = False) or on or after (True) the Bar Mitzva of a boy born on
    ' day N, with its portion: 13 Hebrew years on; Adar of a common year becomes Adar II, and a
    ' 30th that the month lacks becomes the 1st of the next month.
    Private Function ZmBarMitzva(ByVal N As Long, ByVal TP As PlaceProperties, ByVal After As Boolean, ByVal Language As Byte) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Y As Short = H.Year + 13
        Dim Id As Short = ZmMonthId(H.Year, H.Month)
        If Id = 6 And Not IsLeap(Y) Then Id = 7
        Dim Bm As Long = ZmHebDay(Y, Id, 1, TP) + H.Day - 1
        Dim S As Long = If(After, ZmShabbatOnOrAfter(Bm), Bm - ZmWeekday(Bm))
        Dim Name As String = ZmPortion(S, TP, Language)
        If ZmFestival(ZmHeb(S, TP), IsChool(TP)) Then Name = HebDayName(ZmHeb(S, TP), 7, IsChool(TP), "אשכנז", "")
        Return Name & " " & ZmCivilText(S)
    End Function

    ' The private events of the day, from the yearly events table.
    Private Function ZmPersonal(ByVal N As Long, ByVal TP As PlaceProperties) As String
        If DtYearlyEvents Is Nothing Then Return ""
        Dim D As Civil_Date = JdToCivilDate(N, 0)
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Lines As New List(Of String)
        For Each R As DataRow In DtYearlyEvents.Rows
            If Val(R.Item("CivilMonth").ToString) = D.Month And Val(R.Item("CivilDay").ToString) = D.Day And
               Val(R.Item("HebMonth").ToString) = H.Month And Val(R.Item("HebDay").ToString) = H.Day Then Lines.Add(R.Item("EventText").ToString)
        Next
        Return String.Join(vbCrLf, Lines)
    End Function

    Friend Function ZmanHebrew(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String, ByVal Language As Byte, ByVal Nusach As String, ByVal Details As String) As String
        Dim N As Long = ZmDayNum(JD, TP)
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim W As Short = ZmWeekday(N)
        Dim Chool As Boolean = IsChool(TP)
        Select Case Opt
            Case "Day of month" : Return ZmNum(H.Day, Language)
            Case "Month" : Return ZmHebMonth(H.Year, H.Month, Language, Details)
            Case "Year" : Return ZmHebYear(H.Year, Language)
            Case "Day && Month" : Return ZmNum(H.Day, Language) & " " & ZmHebMonth(H.Year, H.Month, Language, Details)
            Case "Day && Month && Year" : Return ZmHebDateText(H, Language, Details)
            Case "Heb Month && Year" : Return ZmHebMonth(H.Year, H.Month, Language, Details) & " " & ZmHebYear(H.Year, Language)
            Case "Day of week" : Return WeekDayNameLang(W, Language)
            Case "Description" : Return HebDayName(H, W, Chool, Nusach, Details)
            Case "Description && Parasha"
                Dim Desc As String = HebDayName(H, W, Chool, Nusach, Details)
                If W <> 7 Or ZmFestival(H, Chool) Then Return Desc
                Dim P As String = If(Language = 1, "פרשת ", "Parashat ") & ZmPortion(N, TP, Language)
                If Desc.Contains(P) Then Return Desc
                Return If(Desc = "", P, Desc & " " & P)
            Case "Parasha" : Return ZmPortion(ZmShabbatOnOrAfter(N), TP, Language)
            Case "Next Parasha If Chag" : Return ZmPortion(ZmPortionShabbat(N, TP), TP, Language)
            Case "Kriat Hatora" : Return ZmKriatHatora(N, TP, Language, Nusach)
            Case "Haftara Ashkenazim" : Return ZmHaftara(N, TP, False, Nusach)
            Case "Haftara Sepharadim" : Return ZmHaftara(N, TP, True, Nusach)
            Case "Sefirat Haomer" : Return ZmOmer(N, TP, Language, Details)
            Case "Molad" : Return ZmMolad(N, TP, Language)
            Case "Tachanun" : Return ZmTachanun(N, TP, False, Language)
            Case "Tachanun Mincha" : Return ZmTachanun(N, TP, True, Language)
            Case "Mashiv Haruach" : Return ZmMashivHaruach(N, TP, Language, Nusach)
            Case "Barech Alenu" : Return ZmBarechAlenu(N, TP, Language, Nusach)
            Case "Begin Kiddush 3" : Return ZmKiddushLevana(N, TP, 3)
            Case "Begin Kiddush 7" : Return ZmKiddushLevana(N, TP, 7)
            Case "End Kiddush" : Return ZmKiddushLevana(N, TP, 0)
            Case "Levana Zmanim"
                Return ZmMolad(N, TP, Language) & vbCrLf & If(Language = 1, "קידוש לבנה: ", "Kiddush Levana: ") &
                       ZmKiddushLevana(N, TP, 3) & " / " & ZmKiddushLevana(N, TP, 7) & " - " & ZmKiddushLevana(N, TP, 0)
            Case "Bar Mitzva Before" : Return ZmBarMitzva(N, TP, False, Language)
            Case "Bar Mitzva After" : Return ZmBarMitzva(N, TP, True, Language)
            Case "Days from Hyear start" : Return (N - ZmHebDay(H.Year, 1, 1, TP) + 1).ToString
            Case "ChagOrChol" : Return Chag_Shabat(H, TP)
            Case "Personal" : Return ZmPersonal(N, TP)
        End Select
        Return ""
    End Function

#End Region

#Region "Limudim"

    ' The 63 tractates of the Mishna in order.
    Private ReadOnly TractatesHeb() As String = Split("ברכות,פאה,דמאי,כלאים,שביעית,תרומות,מעשרות,מעשר שני,חלה,ערלה,ביכורים,שבת,עירובין,פסחים,שקלים,יומא,סוכה,ביצה,ראש השנה,תענית,מגילה,מועד קטן,חגיגה,יבמות,כתובות,נדרים,נזיר,סוטה,גיטין,קידושין,בבא קמא,בבא מציעא,בבא בתרא,סנהדרין,מכות,שבועות,עדויות,עבודה זרה,אבות,הוריות,זבחים,מנחות,חולין,בכורות,ערכין,תמורה,כריתות,מעילה,תמיד,מדות,קנים,כלים,אהלות,נגעים,פרה,טהרות,מקואות,נדה,מכשירין,זבים,טבול יום,ידים,עוקצים", ",")
    Private ReadOnly TractatesEng() As String = Split("Berachot,Peah,Demai,Kilayim,Sheviit,Terumot,Maasrot,Maaser Sheni,Challah,Orlah,Bikkurim,Shabbat,Eruvin,Pesachim,Shekalim,Yoma,Sukkah,Beitzah,Rosh Hashanah,Taanit,Megillah,Moed Katan,Chagigah,Yevamot,Ketubot,Nedarim,Nazir,Sotah,Gittin,Kiddushin,Bava Kamma,Bava Metzia,Bava Batra,Sanhedrin,Makkot,Shevuot,Eduyot,Avodah Zarah,Avot,Horayot,Zevachim,Menachot,Chullin,Bechorot,Arachin,Temurah,Keritot,Meilah,Tamid,Middot,Kinnim,Kelim,Oholot,Negaim,Parah,Taharot,Mikvaot,Niddah,Machshirin,Zavim,Tevul Yom,Yadayim,Uktzin", ",")
    ' Mishnayot in each chapter, tractate by tractate in the order above (4192 in all).
    Private Const MishnaCounts As String = "5,8,6,7,5,8,5,8,5;6,8,8,11,8,11,8,9;4,5,6,7,11,12,8;9,11,7,9,8,9,8,6,10;8,10,10,10,9,6,7,11,9,9;10,6,9,13,9,6,7,12,7,12,10;8,8,10,6,8;7,10,13,12,15;9,8,10,11;9,17,9;11,11,12,5;" &
        "11,7,6,2,4,10,4,7,7,6,6,6,7,4,3,8,8,3,6,5,3,6,5,5;10,6,9,11,9,10,11,11,4,15;7,8,8,9,10,6,13,8,11,9;4,5,4,9,6,6,7,8;8,7,11,6,7,8,5,9;11,9,15,10,8;10,10,8,7,7;9,8,9,9;7,10,9,8;11,6,6,10;10,5,9;8,7,8;" &
        "4,10,10,13,6,6,6,6,6,9,7,6,13,9,10,7;10,10,9,12,9,7,10,8,9,6,6,4,11;4,5,11,8,6,10,9,7,10,8,12;7,10,7,7,7,11,4,2,5;9,6,8,5,5,4,8,7,15;6,7,8,9,9,7,9,10,10;10,10,13,14;" &
        "4,6,11,9,7,6,7,7,12,10;8,11,12,12,11,8,11,9,13,6;6,14,8,9,11,8,4,8,10,8;6,5,8,5,5,6,11,7,6,6,6;10,8,16;7,5,11,13,5,7,8,6;14,10,12,12,7,3,9,7;9,7,10,12,12;18,16,18,22,23,11;5,7,8;" &
        "4,5,6,6,8,7,6,12,7,8,8,6,8,10;4,5,7,5,9,7,6,7,9,9,9,5,11;7,10,7,7,5,7,6,6,8,4,2,5;7,9,4,10,6,12,7,10,8;4,6,5,4,6,5,5,7,8;6,3,5,4,6,5,6;7,6,10,3,8,9;4,9,8,6,5,6;4,5,9,3,6,3,4;9,6,8,7,4;4,5,6;" &
        "9,8,8,4,11,4,6,11,8,8,9,8,8,8,6,8,17,9,10,7,3,10,5,17,9,9,12,10,8,4;8,7,3,7,7,7,6,6,16,7,9,8,6,7,10,5,5,10;6,5,8,11,5,8,5,10,3,10,12,7,12,13;4,5,11,4,9,5,12,11,9,6,9,11;9,8,8,13,9,10,9,9,9,8;10,10,4,5,6,11,7,5,7,8;7,7,7,7,9,14,5,4,11,8;6,11,8,10,11,8;6,4,3,7,12;5,8,6,7;5,4,5,8;6,10,12"
    ' Daf Yomi of the Bavli: tractate (index above) and last page; pages start at 2, except
    ' Kinnim at 23, Tamid at 26 and Middot at 34 (2711 pages).
    Private Const BavliPages As String = "0:64,11:157,12:105,13:121,14:22,15:88,16:56,17:40,18:35,19:31,20:32,21:29,22:27,23:122,24:112,25:91,26:66,27:49,28:90,29:82,30:119,31:119,32:176,33:113,34:24,35:49,37:76,39:14,40:120,41:110,42:142,43:61,44:34,45:34,46:28,47:22,50:25,48:33,49:37,57:73"
    ' Daf Yomi of the Yerushalmi (Vilna pages from 1): tractate and pages (1554 pages).
    Private Const YerushalmiPages As String = "0:68,1:37,2:34,3:44,4:31,5:59,6:26,7:33,8:28,9:20,10:13,11:92,12:65,13:71,17:22,18:22,15:42,16:26,19:26,14:33,20:34,22:22,21:19,23:85,24:72,27:47,25:40,26:47,28:54,29:48,30:44,31:37,32:34,33:44,34:9,35:57,37:37,39:19,57:13"

    ' The Rambam's Mishneh Torah: the laws (Hilchot) and their chapters (1000 in all).
    Private ReadOnly RambamHeb() As String = Split("יסודי התורה,דעות,תלמוד תורה,עבודה זרה,תשובה,קריאת שמע,תפילה,תפילין ומזוזה וספר תורה,ציצית,ברכות,מילה,שבת,עירובין,שביתת עשור,שביתת יום טוב,חמץ ומצה,שופר סוכה ולולב,שקלים,קידוש החודש,תעניות,מגילה וחנוכה,אישות,גירושין,יבום וחליצה,נערה בתולה,סוטה,איסורי ביאה,מאכלות אסורות,שחיטה,שבועות,נדרים,נזירות,ערכין וחרמין,כלאים,מתנות עניים,תרומות,מעשרות,מעשר שני ונטע רבעי,ביכורים,שמיטה ויובל,בית הבחירה,כלי המקדש,ביאת המקדש,איסורי המזבח,מעשה הקרבנות,תמידין ומוספין,פסולי המוקדשין,עבודת יום הכפורים,מעילה,קרבן פסח,חגיגה,בכורות,שגגות,מחוסרי כפרה,תמורה,טומאת מת,פרה אדומה,טומאת צרעת,מטמאי משכב ומושב,שאר אבות הטומאות,טומאת אוכלין,כלים,מקואות,נזקי ממון,גניבה,גזילה ואבידה,חובל ומזיק,רוצח ושמירת נפש,מכירה,זכייה ומתנה,שכנים,שלוחין ושותפין,עבדים,שכירות,שאלה ופקדון,מלוה ולוה,טוען ונטען,נחלות,סנהדרין,עדות,ממרים,אבל,מלכים ומלחמות", ",")
    Private ReadOnly RambamEng() As String = Split("Yesodei HaTorah,Deot,Talmud Torah,Avodah Zarah,Teshuvah,Kriat Shema,Tefilah,Tefillin Mezuzah and Sefer Torah,Tzitzit,Berachot,Milah,Shabbat,Eruvin,Shevitat Asor,Shevitat Yom Tov,Chametz uMatzah,Shofar Sukkah vLulav,Shekalim,Kiddush HaChodesh,Taaniyot,Megillah vChanukah,Ishut,Gerushin,Yibum vChalitzah,Naarah Betulah,Sotah,Issurei Biah,Maachalot Assurot,Shechitah,Shevuot,Nedarim,Nezirut,Arachin vCharamin,Kilayim,Matnot Aniyim,Terumot,Maaser,Maaser Sheni,Bikkurim,Shemitah vYovel,Beit HaBechirah,Klei HaMikdash,Biat HaMikdash,Issurei HaMizbeach,Maaseh HaKorbanot,Temidin uMusafin,Pesulei HaMukdashin,Avodat Yom HaKippurim,Meilah,Korban Pesach,Chagigah,Bechorot,Shegagot,Mechusrei Kapparah,Temurah,Tumat Met,Parah Adumah,Tumat Tzaraat,Metamei Mishkav uMoshav,Shear Avot HaTumot,Tumat Ochalin,Kelim,Mikvaot,Nizkei Mamon,Geneivah,Gezeilah vAvedah,Chovel uMazik,Rotzeach uShmirat Nefesh,Mechirah,Zechiyah uMatanah,Shechenim,Sheluchin vShutafin,Avadim,Sechirut,Sheelah uPikadon,Malveh vLoveh,Toen vNitan,Nachalot,Sanhedrin,Edut,Mamrim,Evel,Melachim uMilchamot", ",")
    Private Const RambamChapters As String = "10,7,7,12,10,4,15,10,3,11,3,30,8,3,8,8,8,4,19,5,4,25,13,8,3,4,22,17,14,12,13,10,8,10,10,15,14,11,12,13,8,10,9,7,19,10,19,5,8,10,3,8,15,5,4,25,15,16,13,20,16,28,11,14,9,18,8,13,30,12,14,10,9,13,8,27,16,11,26,22,7,14,12"
    ' Kitzur Shulchan Aruch: 221 simanim spread over each Hebrew year.
    Private Const KitzurSimanim As Integer = 221

    Private Function ZmTractate(ByVal Index As Integer, ByVal Language As Byte) As String
        If Language = 1 Then Return TractatesHeb(Index)
        Return TractatesEng(Index)
    End Function

    ' Unit number U (from 0) of a list of "tractate:count" pairs: the tractate and the number
    ' within it, counted from First (Kinnim, Tamid and Middot of the Bavli have their own).
    Private Function ZmPageOf(ByVal List As String, ByVal U As Integer, ByVal First As Integer, ByVal Language As Byte) As String
        For Each Pair As String In List.Split(","c)
            Dim T As Integer = CInt(Pair.Split(":"c)(0))
            Dim Start As Integer = First
            If First = 2 And T = 50 Then Start = 23
            If First = 2 And T = 48 Then Start = 26
            If First = 2 And T = 49 Then Start = 34
            Dim Count As Integer = CInt(Pair.Split(":"c)(1)) - If(First = 2, Start - 1, 0)
            If U < Count Then Return ZmTractate(T, Language) & " " & ZmNum(Start + U, Language)
            U -= Count
        Next
        Return ""
    End Function

    Private Function ZmDafYomi(ByVal N As Long, ByVal Language As Byte) As String
        ' Cycles from 1975-06-24 have 2711 pages; before it Shekalim had 13 pages (2702).
        Dim Start As Long = ZmCivilDayNum(1975, 6, 24)
        If N >= Start Then Return ZmPageOf(BavliPages, (N - Start) Mod 2711, 2, Language)
        Dim First As Long = ZmCivilDayNum(1923, 9, 11)
        If N < First Then Return ""
        Dim U As Integer = (N - First) Mod 2702
        ' Shekalim is the fifth tractate, after 63 + 156 + 104 + 120 pages.
        If U >= 443 + 12 Then U += 9
        Return ZmPageOf(BavliPages, U, 2, Language)
    End Function

    ' The Yerushalmi cycle began 1980-02-02 and pauses on Yom Kippur and Tisha B'Av.
    Private Function ZmYerushalmi(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim Start As Long = ZmCivilDayNum(1980, 2, 2)
        If N < Start Then Return ""
        Dim Skipped As Long = 0
        Dim Y As Short = ZmHeb(N, TP).Year
        For Hy As Short = 5740 To Y
            Dim Yk As Long = ZmHebDay(Hy, 1, 10, TP)
            Dim Av9 As Long = ZmHebDay(Hy, 12, 9, TP)
            If ZmWeekday(Av9) = 7 Then Av9 += 1
            For Each Sd As Long In {Yk, Av9}
                If Sd = N Then Return If(Language = 1, "אין דף", "No daf")
                If Sd >= Start And Sd < N Then Skipped += 1
            Next
        Next
        Return ZmPageOf(YerushalmiPages, (N - Start - Skipped) Mod 1554, 1, Language)
    End Function

    ' Mishna number U (from 0) of the whole Mishna as "tractate chapter:mishna".
    Private Function ZmMishnaOf(ByVal U As Integer, ByVal Language As Byte, ByRef Tractate As Integer) As String
        Dim T As Integer = 0
        For Each Tr As String In MishnaCounts.Split(";"c)
            Dim C As Integer = 0
            For Each Cnt As String In Tr.Split(","c)
                C += 1
                If U < CInt(Cnt) Then
                    Tractate = T
                    Return ZmNum(C, Language) & ":" & ZmNum(U + 1, Language)
                End If
                U -= CInt(Cnt)
            Next
            T += 1
        Next
        Return ""
    End Function

    ' Mishnayot From to To (from 0, within a cycle), named once per tractate.
    Private Function ZmMishnaRange(ByVal FromU As Integer, ByVal ToU As Integer, ByVal Language As Byte) As String
        Dim T1, T2 As Integer
        Dim A As String = ZmMishnaOf(FromU, Language, T1)
        Dim B As String = ZmMishnaOf(ToU, Language, T2)
        If T1 = T2 Then Return ZmTractate(T1, Language) & " " & A & " - " & B
        Return ZmTractate(T1, Language) & " " & A & " - " & ZmTractate(T2, Language) & " " & B
    End Function

    ' Mishna Yomit: two mishnayot a day from 1947-05-20, 4192 mishnayot a cycle. Weekly: the
    ' whole week's, Sunday to Shabbat.
    Private Function ZmMishnaYomit(ByVal N As Long, ByVal Weekly As Boolean, ByVal Language As Byte) As String
        Dim Start As Long = ZmCivilDayNum(1947, 5, 20)
        Dim A As Long = N, B As Long = N
        If Weekly Then A = N - ZmWeekday(N) + 1 : B = A + 6
        If A < Start Then Return ""
        Dim Ua As Integer = ((A - Start) * 2) Mod 4192
        Dim Ub As Integer = ((B - Start) * 2 + 1) Mod 4192
        If Ub < Ua Then Return ZmMishnaRange(Ua, 4191, Language) & " / " & ZmMishnaRange(0, Ub, Language)
        Return ZmMishnaRange(Ua, Ub, Language)
    End Function

    ' Unit U (from 0) of the Rambam cycle: 17 units of the introduction and the count of the
    ' commandments, then the 1000 chapters.
    Private Function ZmRambamUnit(ByVal U As Integer, ByVal Language As Byte) As String
        If U < 17 Then Return If(Language = 1, "הקדמה ומנין המצוות ", "Introduction and the count of the commandments ") & ZmNum(U + 1, Language)
        U -= 17
        Dim Counts() As String = RambamChapters.Split(","c)
        For i As Integer = 0 To Counts.Length - 1
            If U < CInt(Counts(i)) Then
                If Language = 1 Then Return "הלכות " & RambamHeb(i) & " " & Gim(U + 1, True)
                Return "Hilchot " & RambamEng(i) & " " & (U + 1)
            End If
            U -= CInt(Counts(i))
        Next
        Return ""
    End Function

    ' Both Rambam cycles began on 27 Nisan 5744 (1984-04-29): three chapters a day (339 days) or
    ' one (1017 days).
    Private Function ZmRambam(ByVal N As Long, ByVal Three As Boolean, ByVal Language As Byte) As String
        Dim Start As Long = ZmCivilDayNum(1984, 4, 29)
        If N < Start Then Return ""
        If Not Three Then Return ZmRambamUnit((N - Start) Mod 1017, Language)
        Dim U As Integer = ((N - Start) Mod 339) * 3
        Return ZmRambamUnit(U, Language) & " - " & ZmRambamUnit(U + 2, Language)
    End Function

    ' The 613 commandments of the Rambam's Sefer HaMitzvot, one a day from the same start:
    ' the 248 positive, then the 365 negative.
    Private Function ZmRambam613(ByVal N As Long, ByVal Language As Byte) As String
        Dim Start As Long = ZmCivilDayNum(1984, 4, 29)
        If N < Start Then Return ""
        Dim U As Integer = (N - Start) Mod 613
        If U < 248 Then Return If(Language = 1, "מצות עשה ", "Positive commandment ") & ZmNum(U + 1, Language)
        Return If(Language = 1, "מצות לא תעשה ", "Negative commandment ") & ZmNum(U - 247, Language)
    End Function

    ' Halacha Yomit: the Kitzur Shulchan Aruch spread evenly over the Hebrew year.
    Private Function ZmHalachaYomit(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim H As Hebrew_Date = ZmHeb(N, TP)
        Dim Day As Integer = N - ZmHebDay(H.Year, 1, 1, TP)
        Dim Siman As Integer = Day * KitzurSimanim \ YearDaysCount(H.Year) + 1
        Return If(Language = 1, "קיצור שולחן ערוך סימן ", "Kitzur Shulchan Aruch ") & ZmNum(Siman, Language)
    End Function

    ' Pirkei Avot of the Shabbat on or after day N: a chapter a Shabbat from the Shabbat after
    ' Pesach to the one before Rosh Hashana, skipping a Yom Tov and Tisha B'Av; four rounds,
    ' with two chapters on the last Shabbatot when they are fewer than 24.
    Private Function ZmPirkeiAvot(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim S As Long = ZmShabbatOnOrAfter(N)
        Dim H As Hebrew_Date = ZmHeb(S, TP)
        Dim Chool As Boolean = IsChool(TP)
        Dim Pesach As Long = ZmHebDay(H.Year, 8, 15, TP)
        Dim RoshHashana As Long = ZmHebDay(H.Year + 1, 1, 1, TP)
        Dim List As New List(Of Long)
        Dim X As Long = ZmShabbatOnOrAfter(Pesach + If(Chool, 8, 7))
        Do While X < RoshHashana
            Dim Hx As Hebrew_Date = ZmHeb(X, TP)
            If Not ZmFestival(Hx, Chool) And Not (ZmMonthId(Hx.Year, Hx.Month) = 12 And Hx.Day = 9) Then List.Add(X)
            X += 7
        Loop
        Dim i As Integer = List.IndexOf(S)
        If i < 0 Then Return ""
        Dim C1, C2 As Integer
        Dim R As Integer = List.Count - 18
        If i < 18 Or R >= 6 Then
            C1 = i Mod 6 + 1 : C2 = C1
        Else
            ' The last round has R Shabbatot for six chapters: 6 - R of them take two.
            Dim j As Integer = i - 18
            Dim Singles As Integer = 2 * R - 6
            If j < Singles Then
                C1 = j + 1 : C2 = C1
            Else
                C1 = Singles + 2 * (j - Singles) + 1 : C2 = C1 + 1
            End If
        End If
        Dim Txt As String = If(Language = 1, "פרקי אבות פרק " & Gim(C1, True), "Pirkei Avot " & C1)
        If C2 > C1 Then Txt &= "-" & ZmNum(C2, Language)
        Return Txt
    End Function

    ' The daf of each day of the week, Sunday to Shabbat.
    Private Function ZmWeeklyDaf(ByVal N As Long, ByVal Language As Byte) As String
        Dim Sunday As Long = N - ZmWeekday(N) + 1
        Return ZmDafYomi(Sunday, Language) & " - " & ZmDafYomi(Sunday + 6, Language)
    End Function

    Friend Function ZmanLimud(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String, ByVal Language As Byte) As String
        Dim N As Long = ZmDayNum(JD, TP)
        Select Case Opt
            Case "Daf Yomi Bably" : Return ZmDafYomi(N, Language)
            Case "Daf Yerushalmi" : Return ZmYerushalmi(N, TP, Language)
            Case "Weekly Daf Yomi" : Return ZmWeeklyDaf(N, Language)
            Case "Mishna Yomit" : Return ZmMishnaYomit(N, False, Language)
            Case "Weekly Mishna Yomit" : Return ZmMishnaYomit(N, True, Language)
            Case "Rambam 3 pereq" : Return ZmRambam(N, True, Language)
            Case "Rambam daily pereq" : Return ZmRambam(N, False, Language)
            Case "Rambam 613" : Return ZmRambam613(N, Language)
            Case "Halacha Yomit" : Return ZmHalachaYomit(N, TP, Language)
            Case "Pirke Avot" : Return ZmPirkeiAvot(N, TP, Language)
        End Select
        Return ""
    End Function

#End Region

#Region "Tokachinsky"

    ' Rav Tokachinsky's time for the local civil date, in the place's clock: the table holds
    ' standard time, and sunset and the end of Shabbat as hours after noon.
    Friend Function ZmanTokachinsky(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String) As String
        Dim D As Civil_Date = JdToCivilDate(JD, ZmTz(TP))
        Dim Parts() As String = Tokatzinski(D.Month, D.Day, False, Opt).Split(":"c)
        If Parts.Length < 2 Then Return "--"
        Dim Mins As Integer = CInt(Parts(0)) * 60 + CInt(Parts(1)) + TP.nSummer * 60
        If Opt = "tak_Sunset" Or Opt = "tak_Motzae" Then Mins += 720
        Return Mins \ 60 & ":" & (Mins Mod 60).ToString("00")
    End Function

#End Region

#Region "Astronomy"

    ' The moon's right ascension and declination and its horizontal parallax (degrees) at a
    ' JDE, by the low-precision series of the Astronomical Almanac (about 0.3 degrees).
    Private Sub ZmMoonPosition(ByVal JDE As Double, ByRef RA As Double, ByRef Dec As Double, ByRef HP As Double)
        Dim T As Double = (JDE - 2451545) / 36525
        Dim L As Double = 218.32 + 481267.881 * T + 6.29 * Sind(134.9 + 477198.85 * T) - 1.27 * Sind(259.2 - 413335.38 * T) +
                          0.66 * Sind(235.7 + 890534.23 * T) + 0.21 * Sind(269.9 + 954397.7 * T) - 0.19 * Sind(357.5 + 35999.05 * T) - 0.11 * Sind(186.6 + 966404.05 * T)
        Dim B As Double = 5.13 * Sind(93.3 + 483202.03 * T) + 0.28 * Sind(228.2 + 960400.87 * T) - 0.28 * Sind(318.3 + 6003.18 * T) - 0.17 * Sind(217.6 - 407332.2 * T)
        HP = 0.9508 + 0.0518 * Cosd(134.9 + 477198.85 * T) + 0.0095 * Cosd(259.2 - 413335.38 * T) + 0.0078 * Cosd(235.7 + 890534.23 * T) + 0.0028 * Cosd(269.9 + 954397.7 * T)
        Dim Eps As Double = 23.439 - 0.013 * T
        Dim X As Double = Cosd(B) * Cosd(L)
        Dim Y As Double = Cosd(Eps) * Cosd(B) * Sind(L) - Sind(Eps) * Sind(B)
        Dim Z As Double = Sind(Eps) * Cosd(B) * Sind(L) + Cosd(Eps) * Sind(B)
        RA = Math.Atan2(Y, X) / ZmRad
        Dec = Math.Asin(Z) / ZmRad
    End Sub

    Private Function Sind(ByVal Deg As Double) As Double
        Return Math.Sin(Deg * ZmRad)
    End Function

    Private Function Cosd(ByVal Deg As Double) As Double
        Return Math.Cos(Deg * ZmRad)
    End Function

    ' The moon's altitude above the altitude at which its upper limb touches the horizon
    ' (Kind 0), or its hour angle within -180..180 (Kind 1), at a JD in UT.
    Private Function ZmMoonFunction(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Kind As Integer) As Double
        Dim RA, Dec, HP As Double
        ZmMoonPosition(JD + DeltaT(JD) / 86400, RA, Dec, HP)
        Dim Ha As Double = 280.46061837 + 360.98564736629 * (JD - 2451545) - TP.nLongitude - RA
        Ha -= 360 * Math.Floor((Ha + 180) / 360)
        If Kind = 1 Then Return Ha
        Dim Alt As Double = Math.Asin(Sind(TP.nLatitude) * Sind(Dec) + Cosd(TP.nLatitude) * Cosd(Dec) * Cosd(Ha)) / ZmRad
        Return Alt - (0.7275 * HP - 0.5667)
    End Function

    ' The moonrise, moonset or upper transit within the local civil day, or 10^50 when there is
    ' none that day. Searched in 10-minute steps, then halved down to a second.
    Private Function ZmMoonEvent(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Opt As String) As Double
        Dim Kind As Integer = If(Opt = "Moon Transit", 1, 0)
        Dim T0 As Double = ZmNoon(N, TP) - 0.5
        Dim StepD As Double = 10 / 1440
        Dim F0 As Double = ZmMoonFunction(T0, TP, Kind)
        For i As Integer = 1 To 144
            Dim T1 As Double = T0 + StepD
            Dim F1 As Double = ZmMoonFunction(T1, TP, Kind)
            Dim Hit As Boolean
            Select Case Opt
                Case "Moon Rising" : Hit = F0 < 0 And F1 >= 0
                Case "Moon Setting" : Hit = F0 >= 0 And F1 < 0
                Case Else : Hit = F0 < 0 And F1 >= 0 And F1 - F0 < 90
            End Select
            If Hit Then
                Dim A As Double = T0, B As Double = T1
                Do While B - A > 1 / 86400
                    Dim M As Double = (A + B) / 2
                    If (ZmMoonFunction(M, TP, Kind) >= 0) = (F1 >= 0) Then B = M Else A = M
                Loop
                Return (A + B) / 2
            End If
            T0 = T1 : F0 = F1
        Next
        Return 10 ^ 50
    End Function

    ' The next true equinox or solstice from the local day on (Meeus, Astronomical Algorithms,
    ' chapter 27), with the tekufa's name.
    Private Function ZmRealTekufa(ByVal N As Long, ByVal TP As PlaceProperties, ByVal Language As Byte) As String
        Dim Year As Integer = JdToCivilDate(N, 0).Year
        Dim DayStart As Double = ZmNoon(N, TP) - 0.5
        For Yr As Integer = Year To Year + 1
            For K As Integer = 0 To 3
                Dim JD As Double = ZmSeasonJDE(Yr, K)
                JD -= DeltaT(JD) / 86400
                If JD >= DayStart Then
                    If Language = 1 Then Return "תקופת " & {"ניסן", "תמוז", "תשרי", "טבת"}(K) & " " & ZmWhen(JD, TP)
                    Return {"March equinox", "June solstice", "September equinox", "December solstice"}(K) & " " & ZmWhen(JD, TP)
                End If
            Next
        Next
        Return ""
    End Function

    ' JDE of the March equinox (K=0), June solstice, September equinox or December solstice.
    Friend Function ZmSeasonJDE(ByVal Year As Integer, ByVal K As Integer) As Double
        Dim Y As Double = (Year - 2000) / 1000
        Dim C()() As Double = {New Double() {2451623.80984, 365242.37404, 0.05169, -0.00411, -0.00057},
                               New Double() {2451716.56767, 365241.62603, 0.00325, 0.00888, -0.0003},
                               New Double() {2451810.21715, 365242.01767, -0.11575, 0.00337, 0.00078},
                               New Double() {2451900.05952, 365242.74049, -0.06223, -0.00823, 0.00032}}
        Dim JDE0 As Double = C(K)(0) + Y * (C(K)(1) + Y * (C(K)(2) + Y * (C(K)(3) + Y * C(K)(4))))
        Dim T As Double = (JDE0 - 2451545) / 36525
        Dim W As Double = 35999.373 * T - 2.47
        Dim Dl As Double = 1 + 0.0334 * Cosd(W) + 0.0007 * Cosd(2 * W)
        Dim Terms() As Double = {485, 324.96, 1934.136, 203, 337.23, 32964.467, 199, 342.08, 20.186, 182, 27.85, 445267.112,
                                 156, 73.14, 45036.886, 136, 171.52, 22518.443, 77, 222.54, 65928.934, 74, 296.72, 3034.906,
                                 70, 243.58, 9037.513, 58, 119.81, 33718.147, 52, 297.17, 150.678, 50, 21.02, 2281.226,
                                 45, 247.54, 29929.562, 44, 325.15, 31555.956, 29, 60.93, 4443.417, 18, 155.12, 67555.328,
                                 17, 288.79, 4562.452, 16, 198.04, 62894.029, 14, 199.76, 31436.921, 12, 95.39, 14577.848,
                                 12, 287.11, 31931.756, 12, 320.81, 34777.259, 9, 227.73, 1222.114, 8, 15.45, 16859.074}
        Dim S As Double = 0
        For i As Integer = 0 To Terms.Length - 1 Step 3
            S += Terms(i) * Cosd(Terms(i + 1) + Terms(i + 2) * T)
        Next
        Return JDE0 + 0.00001 * S / Dl
    End Function

    Friend Function ZmanAstronomy(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Opt As String, ByVal Language As Byte) As String
        Dim N As Long = ZmDayNum(JD, TP)
        If Opt = "Real Tkufa" Then Return ZmRealTekufa(N, TP, Language)
        Dim T As Double = ZmMoonEvent(N, TP, Opt)
        If T > 10 ^ 19 Then Return "--"
        Return ZmanTime(T, TP, "24h Closest minute", Language)
    End Function

#End Region

End Module
