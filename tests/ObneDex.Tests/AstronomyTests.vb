Public Class AstronomyTests

    Private ReadOnly Jerusalem As PlaceProperties = ModAstroFunction.PlaceDataByNumber(0)

    ' Local clock time on a date as a JD in UT.
    Private Shared Function LocalJD(ByVal Y As Short, ByVal M As Short, ByVal D As Short, ByVal Hours As Double, ByVal TimeZone As Single) As Double
        Return ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(Y, M, D, Hours), TimeZone)
    End Function

    Private Function Ev(ByVal JD As Double, ByVal Altitude As Single, ByVal Mode As String) As Double
        Return ModAstroFunction.Set_Rise_JD(JD, Jerusalem, "Sun", Altitude, Mode)
    End Function

    Private Shared Sub WithinAMinute(ByVal Expected As Double, ByVal Actual As Double)
        Assert.InRange((Actual - Expected) * 1440, -1.0, 1.0)
    End Sub

    ' Published values from NOAA's solar calculator formulas (altitude -0.833, dawn -16.1,
    ' nightfall -8.5), Jerusalem 31.7683 N 35.2137 E:
    '   2024-12-21 (UT+2): sunrise 6:35:11, sunset 16:39:39, dawn 5:17:19, nightfall 17:19:25
    '   2024-06-21 (UT+3): sunrise 5:34:15, sunset 19:47:51
    <Fact>
    Public Sub JerusalemSunriseAndSunsetMatchPublishedTimes()
        Dim Winter As Double = LocalJD(2024, 12, 21, 12, 2)
        Dim Rise As Double = Ev(Winter, -0.833, "Rising")
        WithinAMinute(LocalJD(2024, 12, 21, 6 + 35 / 60 + 11 / 3600, 2), Rise)
        WithinAMinute(LocalJD(2024, 12, 21, 16 + 39 / 60 + 39 / 3600, 2), Ev(Winter, -0.833, "Setting"))
        Dim Summer As Double = LocalJD(2024, 6, 21, 12, 3)
        WithinAMinute(LocalJD(2024, 6, 21, 5 + 34 / 60 + 15 / 3600, 3), Ev(Summer, -0.833, "Rising"))
        WithinAMinute(LocalJD(2024, 6, 21, 19 + 47 / 60 + 51 / 3600, 3), Ev(Summer, -0.833, "Setting"))
        ' The winter sunrise azimuth: acos((sin d - sin h sin f) / (cos h cos f)) = 117.3.
        Dim Star As StarData
        ModAstroFunction.SunData(Rise + ModAstroFunction.DeltaT(Rise) / 86400, Jerusalem, Star)
        Assert.InRange(Star.Azimuth, 117.1, 117.5)
    End Sub

    <Fact>
    Public Sub DawnComesBeforeSunriseAndNightfallAfterSunset()
        Dim JD As Double = LocalJD(2024, 12, 21, 12, 2)
        Dim Dawn As Double = Ev(JD, -16.1, "Rising")
        Dim Nightfall As Double = Ev(JD, -8.5, "Setting")
        Assert.True(Dawn < Ev(JD, -0.833, "Rising"))
        Assert.True(Nightfall > Ev(JD, -0.833, "Setting"))
        WithinAMinute(LocalJD(2024, 12, 21, 5 + 17 / 60 + 19 / 3600, 2), Dawn)
        WithinAMinute(LocalJD(2024, 12, 21, 17 + 19 / 60 + 25 / 3600, 2), Nightfall)
        ' 72 minutes before sunrise at the equinox at 32 N is about 16 degrees down.
        Assert.InRange(ModAstroFunction.MinuteToDeg(72, -0.833, 32), -16.2F, -15.9F)
    End Sub

    <Fact>
    Public Sub NoRisingOrSettingGivesTheMarker()
        Dim North As PlaceProperties = Jerusalem
        North.nLatitude = 78
        Assert.Equal(10 ^ 89, ModAstroFunction.Set_Rise_JD(LocalJD(2024, 12, 21, 12, 2), North, "Sun", -0.833, "Rising"))
        ' In the midnight sun the option gives the solar midnight after the transit.
        Dim June As Double = LocalJD(2024, 6, 21, 12, 2)
        Assert.Equal(10 ^ 89, ModAstroFunction.Set_Rise_JD(June, North, "Sun", -0.833, "Setting"))
        Return_Midnight_If_No_Setting = True
        Try
            Assert.Equal(ModAstroFunction.Transit_JD(June, North, "Sun", False) + 0.5, ModAstroFunction.Set_Rise_JD(June, North, "Sun", -0.833, "Setting"), 9)
        Finally
            Return_Midnight_If_No_Setting = False
        End Try
    End Sub

    ' A day's table: each row is a base time with its additions; the result lands in UTtimeArr
    ' by row index.
    <Fact>
    Public Sub CalculateZmanimFillsTheDayInOrder()
        Dim G As New Gate("Sky_View_Website")
        Dim Dt As DataTable = ModCalculateZmanim.CreateNewDtZmanim(False)
        For Each Spec In {"Dawn/-16.1//False|0|0", "Sunrise//-0.833/False|0|0", "Sunrise//-0.833/False|0|3",
                          "Sunset//-0.833/False|-1|0", "Sunset//-0.833/False|0|0", "Nightfall 8.5|0|0",
                          "Tokatzinski Sunset/0/0/False|0|0", "Nightfall 8.5|0|0|7", "Sunset//-0.833/False|0|0|E"}
            Dim P() As String = Spec.Split("|"c)
            Dim Row As DataRow = ModCalculateZmanim.GetDefaultZmanimRow(Dt, False)
            Row("ZmanName") = "Z" & Dt.Rows.Count
            Row("BaseTime_Properties") = P(0)
            Row("StartTime_Properties") = "Sunrise//-0.833/False"
            Row("EndTime_Properties") = "Sunset//-0.833/False"
            ' -1: the place's candle-lighting minutes before the base time.
            Row("SubtractMinutesByPlaceDT") = P(1) = "-1"
            Row("RelativeHoursAddition") = CSng(P(2))
            ' 7: taken on this week's Shabbat.
            If P.Length > 3 AndAlso P(3) <> "E" Then Row("Special_Day") = CByte(P(3))
            ' E: the earliest of the week's weekdays (Shabbat is rejected).
            If P.Length > 3 AndAlso P(3) = "E" Then Row("Earliest") = True : Row("Today_Is") = CByte(0)
            Dt.Rows.Add(Row)
        Next
        UTtimeArr = New Double(Dt.Rows.Count - 1) {}
        Dim JD As Double = LocalJD(2024, 12, 19, 12, 2)
        ModCalculateZmanim.CalculateZmanim(JD, Dt, Jerusalem, Nothing)
        ' Midday (the default first row), dawn, sunrise, end of Shema, candle lighting, sunset, nightfall.
        Dim Order() As Integer = {1, 2, 3, 0, 4, 5, 6}
        For k As Integer = 1 To Order.Length - 1
            Assert.True(UTtimeArr(Order(k - 1)) < UTtimeArr(Order(k)), "row " & Order(k))
        Next
        Dim Rise As Double = Ev(JD, -0.833, "Rising")
        Dim SetT As Double = Ev(JD, -0.833, "Setting")
        Assert.Equal(ModAstroFunction.Transit_JD(JD, Jerusalem, "Sun", False), UTtimeArr(0), 9)
        Assert.Equal(Rise + 3 * (SetT - Rise) / 12, UTtimeArr(3), 9)
        Assert.Equal(SetT - 40 / 1440, UTtimeArr(4), 6)
        ' The Tokatzinski table gives Jerusalem's sunset in hours after noon.
        Assert.InRange((UTtimeArr(7) - SetT) * 1440, -1.5, 1.5)
        ' 2024-12-19 is a Thursday; the Shabbat row gives Saturday's nightfall.
        Assert.Equal(Ev(JD + 2, -8.5, "Setting"), UTtimeArr(8), 9)
        ' December sunsets grow later, so the week's earliest weekday sunset is Sunday's.
        Assert.Equal(Ev(JD - 4, -0.833, "Setting"), UTtimeArr(9), 9)
    End Sub

    ' The built-in locations resource, read by ID; an unknown ID falls back to Jerusalem.
    <Fact>
    Public Sub LocationByIDReadsTheWorldResource()
        Dim NewYork As PlaceProperties = ModCalculateZmanim.LocationByID(5)
        Assert.Equal("New York", NewYork.EngName)
        Assert.Equal({40.7128F, 74.006F, -5.0F}, {NewYork.nLatitude, NewYork.nLongitude, NewYork.nTimeZone})
        Assert.Equal("US", NewYork.sRegion)
        Assert.Equal("Jerusalem", ModCalculateZmanim.LocationByID(999).EngName)
    End Sub

End Class
