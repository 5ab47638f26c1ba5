''' <summary>
''' Checks the civil-calendar helpers of ModCivilDate: a local date and hour converted to a Julian
''' Day under a time-zone offset and back, the Julian calendar before the Gregorian reform, weekday
''' numbers, adding days across a month end, leap years, month lengths and month-name parsing, and
''' summer time chosen by region. Each case uses a fixed date whose answer is known.
''' </summary>
Public Class CivilDateTests

    <Fact>
    Public Sub JulianDayRoundTripsInAnyTimeZone()
        ' JD 2451545.0 is noon UT on 1 January 2000, so with zone 0 the hour 12 needs no shift.
        Assert.Equal(2451545.0, ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2000, 1, 1, 12), 0), 6)
        ' 14:00 in Jerusalem winter time (UT+2) is the same moment.
        Dim Jd As Double = ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2000, 1, 1, 14), 2)
        ' The zone is subtracted: 14:00 at UT+2 is 12:00 UT, the same JD.
        Assert.Equal(2451545.0, Jd, 6)
        Dim Back As Civil_Date = ModCivilDate.JdToCivilDate(Jd, 2)
        Assert.Equal({2000S, 1S, 1S}, {Back.Year, Back.Month, Back.Day})
        Assert.Equal(14.0, Back.Hours, 6)
        ' Before the Gregorian reform the Julian calendar applies.
        Assert.Equal(2299160.5, ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(1582, 10, 15, 0), 0), 6)
        ' 4 October 1582 (Julian) is the day before 15 October 1582 (Gregorian): the dates are
        ' eleven apart but the JDs differ by one.
        Assert.Equal(2299159.5, ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(1582, 10, 4, 0), 0), 6)
    End Sub

    <Fact>
    Public Sub WeekdaysAndAddingDays()
        ' 2024-10-26 was a Shabbat, 2000-01-01 a Saturday too, 2024-10-03 a Thursday.
        Assert.Equal(7S, ModCivilDate.CivilDateToDay(ModCivilDate.CivilDate(2024, 10, 26, 12), 2))
        ' Weekdays run from Sunday 1 to Saturday 7. 00:30 local is 22:30 UT on Wednesday, yet the
        ' result is 5, so the weekday follows the local date.
        Assert.Equal(5S, ModCivilDate.CivilDateToDay(ModCivilDate.CivilDate(2024, 10, 3, 0.5), 2))
        ' 2024 is leap, so 28 February plus two days is 1 March, and the hour stays 9.
        Dim D As Civil_Date = ModCivilDate.AddDaysToCivilDate(ModCivilDate.CivilDate(2024, 2, 28, 9), 2)
        Assert.Equal({2024S, 3S, 1S}, {D.Year, D.Month, D.Day})
        Assert.Equal(9.0, D.Hours)
    End Sub

    <Fact>
    Public Sub LeapYearsAndMonthLengths()
        Assert.False(ModCivilDate.IsLeapCivil(1900))
        Assert.True(ModCivilDate.IsLeapCivil(2000))
        Assert.True(ModCivilDate.IsLeapCivil(2024))
        Assert.Equal(28S, ModCivilDate.MonthDays(2023, 2))
        Assert.Equal(29S, ModCivilDate.MonthDays(2024, 2))
        Assert.Equal(3S, ModCivilDate.ConvertLmonthNameEng_To_Num("Mar"))
    End Sub

    <Fact>
    Public Sub SummerTimeFollowsTheRegion()
        Dim Jerusalem As PlaceProperties
        Jerusalem.sRegion = "Israel" : Jerusalem.nTimeZone = 2
        Assert.Equal(1.0F, ModCivilDate.AutoSummerTime(ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2024, 7, 1, 12), 2), Jerusalem))
        Assert.Equal(0.0F, ModCivilDate.AutoSummerTime(ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2024, 12, 1, 12), 2), Jerusalem))
        Dim NewYork As PlaceProperties
        NewYork.sRegion = "US" : NewYork.nTimeZone = -5
        ' US summer time began on the second Sunday of March, 10 March 2024, so the day before
        ' still gives 0.
        Assert.Equal(1.0F, ModCivilDate.AutoSummerTime(ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2024, 3, 10, 12), -5), NewYork))
        Assert.Equal(0.0F, ModCivilDate.AutoSummerTime(ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2024, 3, 9, 12), -5), NewYork))
    End Sub

End Class
