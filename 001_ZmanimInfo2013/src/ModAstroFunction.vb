Imports Zmanim_Info_2013.CSS

' The sun's position and its daily events, from the low-precision solar formulas of Meeus,
' "Astronomical Algorithms" ch. 12, 13 and 25 (about 0.01 degree, a few seconds of time).
' Longitudes are west-positive, as in Meeus and in PlaceProperties.
Public Module ModAstroFunction

    ' What Set_Rise_JD returns when the sun never crosses the altitude that day;
    ' CalculateZmanFun passes it through without offsets.
    Private Const NoEvent As Double = 10 ^ 89
    ' Degrees of hour angle per day of UT.
    Private Const SiderealRate As Double = 360.98564736629
    Private Const Rad As Double = Math.PI / 180

    ' TT - UT in seconds, by the polynomials of Espenak and Meeus (Five Millennium Canon).
    Public Function DeltaT(ByVal JD As Double) As Double
        Dim D As Civil_Date = JdToCivilDate(JD, 0)
        Dim y As Double = D.Year + (D.Month - 0.5) / 12
        Dim t As Double
        Select Case y
            Case Is < -500, Is >= 2150
                t = (y - 1820) / 100
                Return -20 + 32 * t * t
            Case Is < 500
                t = y / 100
                Return 10583.6 + t * (-1014.41 + t * (33.78311 + t * (-5.952053 + t * (-0.1798452 + t * (0.022174192 + t * 0.0090316521)))))
            Case Is < 1600
                t = (y - 1000) / 100
                Return 1574.2 + t * (-556.01 + t * (71.23472 + t * (0.319781 + t * (-0.8503463 + t * (-0.005050998 + t * 0.0083572073)))))
            Case Is < 1700
                t = y - 1600
                Return 120 + t * (-0.9808 + t * (-0.01532 + t / 7129))
            Case Is < 1800
                t = y - 1700
                Return 8.83 + t * (0.1603 + t * (-0.0059285 + t * (0.00013336 - t / 1174000)))
            Case Is < 1860
                t = y - 1800
                Return 13.72 + t * (-0.332447 + t * (0.0068612 + t * (0.0041116 + t * (-0.00037436 + t * (0.0000121272 + t * (-0.0000001699 + t * 0.000000000875))))))
            Case Is < 1900
                t = y - 1860
                Return 7.62 + t * (0.5737 + t * (-0.251754 + t * (0.01680668 + t * (-0.0004473624 + t / 233174))))
            Case Is < 1920
                t = y - 1900
                Return -2.79 + t * (1.494119 + t * (-0.0598939 + t * (0.0061966 - t * 0.000197)))
            Case Is < 1941
                t = y - 1920
                Return 21.2 + t * (0.84493 + t * (-0.0761 + t * 0.0020936))
            Case Is < 1961
                t = y - 1950
                Return 29.07 + t * (0.407 + t * (-1 / 233 + t / 2547))
            Case Is < 1986
                t = y - 1975
                Return 45.45 + t * (1.067 + t * (-1 / 260 - t / 718))
            Case Is < 2005
                t = y - 2000
                Return 63.86 + t * (0.3345 + t * (-0.060374 + t * (0.0017275 + t * (0.000651814 + t * 0.00002373599))))
            Case Is < 2050
                t = y - 2000
                Return 62.92 + t * (0.32217 + t * 0.005589)
            Case Else
                t = (y - 1820) / 100
                Return -20 + 32 * t * t - 0.5628 * (2150 - y)
        End Select
    End Function

    ' The sun's apparent right ascension and declination (degrees) at JDE (dynamical time).
    Private Sub SunEquatorial(ByVal JDE As Double, ByRef RA As Double, ByRef Dec As Double)
        Dim T As Double = (JDE - 2451545) / 36525
        Dim L0 As Double = 280.46646 + T * (36000.76983 + T * 0.0003032)
        Dim M As Double = (357.52911 + T * (35999.05029 - T * 0.0001537)) * Rad
        Dim C As Double = (1.914602 - T * (0.004817 + T * 0.000014)) * Math.Sin(M) + (0.019993 - T * 0.000101) * Math.Sin(2 * M) + 0.000289 * Math.Sin(3 * M)
        Dim Omega As Double = (125.04 - 1934.136 * T) * Rad
        Dim Lambda As Double = (L0 + C - 0.00569 - 0.00478 * Math.Sin(Omega)) * Rad
        Dim Eps As Double = (23 + (26 + (21.448 - T * (46.815 + T * (0.00059 - T * 0.001813))) / 60) / 60 + 0.00256 * Math.Cos(Omega)) * Rad
        RA = Math.Atan2(Math.Cos(Eps) * Math.Sin(Lambda), Math.Cos(Lambda)) / Rad
        Dec = Math.Asin(Math.Sin(Eps) * Math.Sin(Lambda)) / Rad
    End Sub

    ' The sun's local hour angle (degrees, -180..180) and declination at a moment in UT.
    Private Sub SunHourAngle(ByVal JD As Double, ByVal TP As PlaceProperties, ByRef H As Double, ByRef Dec As Double)
        Dim RA As Double
        SunEquatorial(JD + DeltaT(JD) / 86400, RA, Dec)
        Dim T As Double = (JD - 2451545) / 36525
        ' Mean sidereal time at Greenwich (Meeus 12.4) plus the nutation in right ascension.
        Dim Theta As Double = 280.46061837 + SiderealRate * (JD - 2451545) + T * T * (0.000387933 - T / 38710000)
        Theta += -0.00478 * Math.Sin((125.04 - 1934.136 * T) * Rad) * Math.Cos(23.44 * Rad)
        H = Norm180(Theta - TP.nLongitude - RA)
    End Sub

    Private Function Norm180(ByVal Deg As Double) As Double
        Deg = Deg - 360 * Math.Floor(Deg / 360)
        If Deg > 180 Then Deg -= 360
        Return Deg
    End Function

    ' Fills the sun's azimuth (degrees from north, through east) at JDE = UT + DeltaT/86400.
    Public Sub SunData(ByVal JD As Double, ByVal TP As PlaceProperties, ByRef Star As StarData)
        Dim H, Dec As Double
        SunHourAngle(JD - DeltaT(JD) / 86400, TP, H, Dec)
        Dim Lat As Double = TP.nLatitude * Rad
        H *= Rad : Dec *= Rad
        Dim Az As Double = Math.Atan2(Math.Sin(H), Math.Cos(H) * Math.Sin(Lat) - Math.Tan(Dec) * Math.Cos(Lat)) / Rad + 180
        Star.Azimuth = Az - 360 * Math.Floor(Az / 360)
    End Sub

    ' The sun's upper transit (UT) on the place's local date of JD. Every caller passes
    ' Flag = False.
    Public Function Transit_JD(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Body As String, ByVal Flag As Boolean) As Double
        Dim D As Civil_Date = JdToCivilDate(JD, TP.nTimeZone + TP.nSummer)
        ' Mean noon of that date at the place's longitude.
        Dim T As Double = CivilDateToJD(CivilDate(D.Year, D.Month, D.Day, 12), 0) + TP.nLongitude / 360
        Dim H, Dec As Double
        For i As Integer = 1 To 3
            SunHourAngle(T, TP, H, Dec)
            T -= H / SiderealRate
        Next
        Return T
    End Function

    ' The moment (UT) the sun's centre crosses Altitude (degrees), "Rising" or "Setting", on the
    ' place's local date of JD. Height is handled by the callers. When the sun stays below the
    ' altitude all day, or above it, the result is 10^89; in the second case, with
    ' Return_Midnight_If_No_Setting on, it is the solar midnight before (Rising) or after
    ' (Setting) the day's transit.
    Public Function Set_Rise_JD(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal Body As String, ByVal Altitude As Single, ByVal Mode As String) As Double
        Dim Transit As Double = Transit_JD(JD, TP, Body, False)
        Dim Dir As Integer = If(Mode = "Rising", -1, 1)
        Dim Lat As Double = TP.nLatitude * Rad
        Dim T As Double = Transit
        Dim H, Dec, CosH0 As Double
        For i As Integer = 0 To 6
            SunHourAngle(T, TP, H, Dec)
            CosH0 = (Math.Sin(Altitude * Rad) - Math.Sin(Lat) * Math.Sin(Dec * Rad)) / (Math.Cos(Lat) * Math.Cos(Dec * Rad))
            If CosH0 > 1 Then Return NoEvent
            If CosH0 < -1 Then
                If Return_Midnight_If_No_Setting Then Return Transit + Dir * 0.5
                Return NoEvent
            End If
            Dim Step1 As Double = Norm180(Dir * Math.Acos(CosH0) / Rad - H)
            ' The first step goes from the transit straight to the event, up to 180 degrees away.
            If i = 0 Then Step1 = Dir * Math.Acos(CosH0) / Rad
            T += Step1 / SiderealRate
            If Math.Abs(Step1) < 0.0001 Then Exit For
        Next
        Return T
    End Function

    ' The depression below the horizon (a negative altitude) that the sun reaches Minutes
    ' after setting, or before rising, at the equinox (declination 0) at Latitude, when its
    ' rising and setting altitude is RiseSetAltitude.
    Public Function MinuteToDeg(ByVal Minutes As Single, ByVal RiseSetAltitude As Single, ByVal Latitude As Single) As Single
        Dim CosLat As Double = Math.Cos(Latitude * Rad)
        Dim H0 As Double = Math.Acos(Math.Sin(RiseSetAltitude * Rad) / CosLat)
        ' The sun moves 15 degrees of hour angle an hour, 0.25 a minute.
        Return Math.Asin(CosLat * Math.Cos(H0 + Minutes * 0.25 * Rad)) / Rad
    End Function

    ' 0 = Jerusalem, the default place; any other number (-1) gives a blank place.
    Public Function PlaceDataByNumber(ByVal Num As Short) As PlaceProperties
        Dim TP As New PlaceProperties With {.EngName = "", .HebName = "", .sRegion = "", .Seconds_addition_to_Sunrise = "", .Seconds_addition_to_Sunset = ""}
        If Num = 0 Then
            With TP
                .EngName = "Jerusalem" : .HebName = "ירושלים" : .sRegion = "Israel"
                .nLatitude = 31.7683 : .nLongitude = -35.2137 : .nTimeZone = 2 : .iHeight = 754
                .Candle_Light_Time = 40
            End With
        End If
        Return TP
    End Function

    ' Jerusalem's day by civil month and day, in standard time (UT+2) as "H:mm": dawn at
    ' -16.1 degrees, sunrise and sunset at -0.833, end of Shema by the Magen Avraham (dawn to
    ' nightfall at 72 minutes) and by the Gra, end of prayer by the Gra, Mincha Gedola, and
    ' the end of Shabbat at -8.5. Sunset and the end of Shabbat are hours after noon.
    ' Built once from the sun over the leap year 2000. Flag is always False.
    Public Function Tokatzinski(ByVal Month As Short, ByVal Day As Short, ByVal Flag As Boolean, ByVal Column As String) As String
        Static Table As DataTable
        If Table Is Nothing Then
            Dim dt As New DataTable
            dt.Columns.Add("Month", GetType(Short))
            dt.Columns.Add("Day", GetType(Short))
            For Each c As String In {"Tak_Alot", "tak_Sunrise", "tak_Sof_KS", "tak_Sof_KS_GR", "tak_Sof_TF_GR", "tak_Mg", "tak_Sunset", "tak_Motzae"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim TP As PlaceProperties = PlaceDataByNumber(0)
            Dim First As Double = CivilDateToJD(CivilDate(2000, 1, 1, 12), 2)
            For i As Integer = 0 To 365
                Dim JD As Double = First + i
                Dim D As Civil_Date = JdToCivilDate(JD, 2)
                Dim Rise As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Rising")
                Dim SetT As Double = Set_Rise_JD(JD, TP, "Sun", -0.833, "Setting")
                Dim Alot As Double = Set_Rise_JD(JD, TP, "Sun", -16.1, "Rising")
                Dim GraHour As Double = (SetT - Rise) / 12
                Dim MgaHour As Double = (SetT - Rise + 0.1) / 12
                Dim Times() As Double = {Alot, Rise, Rise - 0.05 + 3 * MgaHour, Rise + 3 * GraHour, Rise + 4 * GraHour, Rise + 6.5 * GraHour,
                                         SetT - 0.5, Set_Rise_JD(JD, TP, "Sun", -8.5, "Setting") - 0.5}
                Dim Row As DataRow = dt.Rows.Add(D.Month, D.Day)
                ' To the nearest minute.
                For c As Integer = 0 To 7
                    Row(c + 2) = JdToTime(Times(c) + 30 / 86400, 2, "H:mm")
                Next
            Next
            dt.PrimaryKey = {dt.Columns("Month"), dt.Columns("Day")}
            Table = dt
        End If
        Return Table.Rows.Find({Month, Day}).Item(Column).ToString
    End Function

End Module
