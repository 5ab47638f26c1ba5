Public Class AstronomyTests

    Private ReadOnly Jerusalem As PlaceProperties = ModAstroFunction.PlaceDataByNumber(0)

    ' Local clock time on a date as a JD in UT.
    Private Shared Function LocalJD(ByVal Y As Short, ByVal M As Short, ByVal D As Short, ByVal Hours As Double, ByVal TimeZone As Single) As Double
        Return ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(Y, M, D, Hours), TimeZone)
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
        Dim Rise As Double = ModAstroFunction.Set_Rise_JD(Winter, Jerusalem, "Sun", -0.833, "Rising")
        WithinAMinute(LocalJD(2024, 12, 21, 6 + 35 / 60 + 11 / 3600, 2), Rise)
        WithinAMinute(LocalJD(2024, 12, 21, 16 + 39 / 60 + 39 / 3600, 2), ModAstroFunction.Set_Rise_JD(Winter, Jerusalem, "Sun", -0.833, "Setting"))
        Dim Summer As Double = LocalJD(2024, 6, 21, 12, 3)
        WithinAMinute(LocalJD(2024, 6, 21, 5 + 34 / 60 + 15 / 3600, 3), ModAstroFunction.Set_Rise_JD(Summer, Jerusalem, "Sun", -0.833, "Rising"))
        WithinAMinute(LocalJD(2024, 6, 21, 19 + 47 / 60 + 51 / 3600, 3), ModAstroFunction.Set_Rise_JD(Summer, Jerusalem, "Sun", -0.833, "Setting"))
        ' The winter sunrise azimuth: acos((sin d - sin h sin f) / (cos h cos f)) = 117.3.
        Dim Star As StarData
        ModAstroFunction.SunData(Rise + ModAstroFunction.DeltaT(Rise) / 86400, Jerusalem, Star)
        Assert.InRange(Star.Azimuth, 117.1, 117.5)
    End Sub

    <Fact>
    Public Sub DawnComesBeforeSunriseAndNightfallAfterSunset()
        Dim JD As Double = LocalJD(2024, 12, 21, 12, 2)
        Dim Dawn As Double = ModAstroFunction.Set_Rise_JD(JD, Jerusalem, "Sun", -16.1, "Rising")
        Dim Nightfall As Double = ModAstroFunction.Set_Rise_JD(JD, Jerusalem, "Sun", -8.5, "Setting")
        Assert.True(Dawn < ModAstroFunction.Set_Rise_JD(JD, Jerusalem, "Sun", -0.833, "Rising"))
        Assert.True(Nightfall > ModAstroFunction.Set_Rise_JD(JD, Jerusalem, "Sun", -0.833, "Setting"))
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

End Class
