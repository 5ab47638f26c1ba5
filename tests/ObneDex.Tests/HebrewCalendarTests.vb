''' <summary>
''' Checks the Hebrew-calendar functions: conversion between civil dates, Julian Days and Hebrew
''' dates under a time zone, year and month lengths and names, Hebrew numerals, festival and
''' day-kind checks, weekly portions in Israel and abroad, and day names built from an options
''' string. Months are numbered from Tishrei, so a leap year's extra Adar moves Nisan from 7 to 8.
''' Civil dates go in through Heb at local noon in UT+2, so the zone shift never changes the date.
''' </summary>
Public Class HebrewCalendarTests

    Private Shared Sub AssertHeb(ByVal H As Hebrew_Date, ByVal Y As Short, ByVal M As Short, ByVal D As Short)
        Assert.Equal({Y, M, D}, {H.Year, H.Month, H.Day})
    End Sub

    Private Shared Function Heb(ByVal Y As Short, ByVal M As Short, ByVal D As Short) As Hebrew_Date
        Return CivilDateToHebrew_Date(CivilDate(Y, M, D, 12), 2)
    End Function

    <Fact>
    Public Sub KnownDatesConvertBothWays()
        AssertHeb(Heb(2024, 10, 3), 5785, 1, 1)
        ' 5784 is leap, so Nisan is month 8.
        AssertHeb(Heb(2024, 4, 23), 5784, 8, 15)
        Dim C As Civil_Date = HebDateToCivilDate(HebrewDate(5784, 8, 15, 12), 2)
        Assert.Equal({2024S, 4S, 23S}, {C.Year, C.Month, C.Day})
        ' Through the JD, in local time: 1 Tishrei 5785 00:30 in Israel is still 2 October in UT.
        Dim Jd As Double = HebDateToJd(HebrewDate(5785, 1, 1, 0.5), 2)
        ' 00:30 at UT+2 is 22:30 UT on 2 October, and both routes must land on that same JD.
        Assert.Equal(CivilDateToJD(CivilDate(2024, 10, 3, 0.5), 2), Jd, 6)
        AssertHeb(JdToHebDate(Jd, 2), 5785, 1, 1)
        ' Near the lower limit: 1 Tishrei of year 1 is Monday 7 October 3761 BCE (Julian).
        C = HebDateToCivilDate(HebrewDate(1, 1, 1, 12), 0)
        ' Years are astronomical: year 0 stands for 1 BCE, so -3760 is 3761 BCE.
        Assert.Equal({-3760S, 10S, 7S}, {C.Year, C.Month, C.Day})
        ' Weekday 2 is Monday, counting Sunday as 1.
        Assert.Equal(2S, HebDateToDay(HebrewDate(1, 1, 1, 12), 0))
        AssertHeb(Heb(-3760, 10, 8), 1, 1, 2)
        ' In leap 5784, month 6 (Adar I) has 30 days, so one more day is the 1st of month 7.
        AssertHeb(AddDaysToHebrewDate(HebrewDate(5784, 6, 30, 12), 1), 5784, 7, 1)
    End Sub

    <Fact>
    Public Sub YearsAndMonths()
        Assert.True(IsLeap(5784))
        Assert.Equal(13S, HebMonthsCount(5784))
        Assert.False(IsLeap(5785))
        ' Deficient, regular and complete years.
        Assert.Equal(353S, YearDaysCount(5781))
        Assert.Equal(354S, YearDaysCount(5778))
        Assert.Equal(355S, YearDaysCount(5785))
        Assert.Equal(383S, YearDaysCount(5784))
        ' Only Cheshvan (2) and Kislev (3) change length: deficient 5781 has a 29-day Kislev, and
        ' complete 5785 has a 30-day Cheshvan.
        Assert.Equal(29S, HebMonthDaysCount(5781, 3))
        Assert.Equal(30S, HebMonthDaysCount(5785, 2))
        Assert.Equal("אדר א׳", HebMonthNameHeb(5784, 6, False))
        Assert.Equal("אדר ב׳", HebMonthNameHeb(5784, 7, False))
        Assert.Equal("ניסן", HebMonthNameHeb(5785, 7, False))
        ' Plain Adar in a leap year resolves to month 6, Adar I.
        Assert.Equal(6S, HebMonthNumber(5784, "אדר"))
        Assert.Equal(11S, HebMonthNumber(5785, "מנחם אב"))
        ' Nisan is month 8 in leap 5784 and month 7 in common 5785, so the month keeps its name
        ' across the change of year.
        Assert.Equal(7S, KeepSameHebMonth(5784, 5785, 8))
    End Sub

    <Fact>
    Public Sub HebrewNumerals()
        ' With True, the thousands digit comes first with a geresh. 15 and 16 are written as 9+6
        ' and 9+7.
        Assert.Equal("ה׳תשפ״ה", Gim(5785, True))
        Assert.Equal("א׳", Gim(1, True))
        Assert.Equal("ט״ו", Gim(15, True))
        Assert.Equal("ט״ז", Gim(16, True))
        ' 771 = 400 + 300 + 70 + 1; the gershayim are ignored.
        Assert.Equal(771S, ArcGimNoElef("תשעא"))
        Assert.Equal(15S, ArcGimNoElef("ט״ו"))
        Assert.Equal(16.5, TimeString_To_Hour("16:30"), 6)
    End Sub

    <Fact>
    Public Sub DayKinds()
        Assert.Equal("חג", Chag(5785, 1, 10, False))
        Assert.Equal("", Chag(5785, 1, 16, False))
        ' 16 Tishrei is a Yom Tov only outside Israel. Hag with the flag True counts it, while
        ' Chag with False does not.
        Assert.Equal("חג", Hag(5785, 1, 16, True))
        Dim Jerusalem As PlaceProperties
        Jerusalem.sRegion = "Israel" : Jerusalem.nTimeZone = 2
        ' 2024-10-30 was an ordinary Wednesday.
        Assert.Equal("חול", Chag_Shabat(Heb(2024, 10, 30), Jerusalem))
        ' A Shabbat-only row is suppressed on a weekday; 10 Tevet 5785 (2025-01-10) is a fast.
        Assert.False(CheckTodayTomorrow(3, 6, CivilDate(2024, 10, 30, 12), False, 2))
        Assert.True(CheckTodayTomorrow(3, 6, CivilDate(2024, 10, 26, 12), False, 2))
        Assert.True(CheckTodayTomorrow(7, 3, CivilDate(2025, 1, 10, 12), False, 2))
        Assert.False(CheckTodayTomorrow(0, 6, CivilDate(2025, 1, 10, 12), False, 2))
    End Sub

    <Fact>
    Public Sub WeeklyPortions()
        ' The boolean picks abroad (True) or Israel (False). On 26 Oct 2024, a Shabbat, both read
        ' Bereshit.
        Assert.Equal("בראשית", Parasha(Heb(2024, 10, 26), False))
        ' From a weekday: the portion of that week's Shabbat.
        Assert.Equal("בראשית", Parasha(Heb(2024, 10, 22), True, False))
        ' 22 Nisan 5782 fell on Shabbat: a Yom Tov abroad only, so Israel ran a week ahead.
        Assert.Equal("אחרון של פסח", Parasha(Heb(2022, 4, 23), True))
        ' From that Shabbat Israel reads a week ahead: Kedoshim against Acharei Mot on 30 April.
        ' The two meet again by 30 July, when abroad joins Matot-Masei while Israel reads Masei
        ' alone.
        Assert.Equal("אחרי מות", Parasha(Heb(2022, 4, 23), False))
        Assert.Equal("קדושים", Parasha(Heb(2022, 4, 30), False))
        Assert.Equal("אחרי מות", Parasha(Heb(2022, 4, 30), True))
        Assert.Equal("מטות-מסעי", Parasha(Heb(2022, 7, 30), True))
        Assert.Equal("מסעי", Parasha(Heb(2022, 7, 30), False))
        ' Joined in a common year.
        Assert.Equal("ויקהל-פקודי", Parasha(Heb(2023, 3, 18), False))
        ' Rosh Hashana 5786 on Tuesday: Nitzavim and Vayelech apart, Haazinu after Yom Kippur.
        Assert.Equal("נצבים", Parasha(Heb(2025, 9, 20), True))
        Assert.Equal("וילך", Parasha(Heb(2025, 9, 27), True))
        Assert.Equal("האזינו", Parasha(Heb(2025, 10, 4), True))
    End Sub

    <Fact>
    Public Sub DayNames()
        Const AllOff As String = ""
        ' The arguments are the Hebrew date, the weekday (Sunday 1 to Shabbat 7), a flag, the
        ' nusach and the options. The empty options string turns every optional addition off. 1
        ' Cheshvan 5785 fell on Shabbat 2 Nov.
        Assert.Equal("ראש חודש חשון", HebDayName(Heb(2024, 11, 2), 7, False, "אשכנז", AllOff))
        ' 3 Tishrei 5785 fell on a Shabbat, so the fast moved to Sunday 6 October.
        Assert.Equal("צום גדליה", HebDayName(Heb(2024, 10, 6), 1, False, "אשכנז", AllOff))
        Assert.Equal("יום כיפור", HebDayName(Heb(2024, 10, 12), 7, False, "אשכנז", AllOff))
        Assert.Equal("", HebDayName(Heb(2024, 10, 30), 4, False, "אשכנז", AllOff))
        Assert.Equal("ל״ג בעומר", HebDayName(Heb(2025, 5, 16), 6, False, "אשכנז", AllOff))
        ' Erev Shavuot is also the 49th day of the Omer, so the two names are joined with a comma.
        Assert.Equal("ערב שבועות, מ״ט לעומר", HebDayName(Heb(2025, 6, 1), 1, False, "ספרד", AllOff))
        ' 5785: Pesach on Sunday; Rosh Hashana 5785 Thursday-Friday needs an Eruv Tavshilin.
        Dim Pro As String = "EruvTavshilin|True|Hilulot|True|Nesieem|False|ShabatMevarchin|True|YmeRoshChodesh|True|Zioni|True|Shovavim|False"
        Assert.Equal("ערב ראש השנה, עירוב תבשילין", HebDayName(Heb(2024, 10, 2), 4, False, "אשכנז", Pro))
        ' With ShabatMevarchin and YmeRoshChodesh on, Shabbat 26 Oct announces Cheshvan and its
        ' Rosh Chodesh on Friday 30 Tishrei and Shabbat 1 Cheshvan.
        Assert.Equal("שבת מברכין חודש חשון, ראש חודש חשון ביום שישי ושבת", HebDayName(Heb(2024, 10, 26), 7, False, "אשכנז", Pro))
        ' 14 May 2024 was a Tuesday (3). The Independence Day name is the second comma-separated
        ' part of the result.
        Assert.Equal("יום העצמאות", HebDayName(Heb(2024, 5, 14), 3, False, "אשכנז", Pro).Split(","c)(1).Trim)
    End Sub

End Class
