''' <summary>
''' Checks ModHebDate.JdToZman, which turns one JD into text chosen by a "category/format" view
''' option, a language (1 Hebrew, 0 English in these cases), a nusach and a details string. The Zman
''' helper builds the JD from a local clock time in Jerusalem, adding the summer offset to the zone,
''' so the text should show that same clock time. The cases cover minute rounding, the two marker
''' values, Hebrew date parts, portions and haftarot, the Omer count, Daf Yomi and moonrise.
''' </summary>
Public Class JdToZmanTests

    Private Shared Function Jerusalem(ByVal Summer As Single) As PlaceProperties
        ' PlaceProperties is a structure, so setting nSummer changes only this copy.
        Dim TP As PlaceProperties = ModAstroFunction.PlaceDataByNumber(0)
        TP.nSummer = Summer
        Return TP
    End Function

    Private Shared Function Zman(ByVal Y As Short, ByVal M As Short, ByVal D As Short, ByVal Hours As Double, ByVal ViewOption As String,
                                 Optional ByVal Language As Byte = 1, Optional ByVal Details As String = "", Optional ByVal Summer As Single = 0) As String
        Dim TP As PlaceProperties = Jerusalem(Summer)
        Dim JD As Double = ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(Y, M, D, Hours), TP.nTimeZone + TP.nSummer)
        Return ModHebDate.JdToZman(JD, TP, ViewOption, Language, "אשכנז", Details)
    End Function

    <Fact>
    Public Sub TimeFormatsJustBeforeTheMinuteChanges()
        ' 17:37:58.6 local time.
        Dim H As Double = 17 + 37 / 60 + 58.6 / 3600
        Assert.Equal("17:38", Zman(2024, 1, 10, H, "Time/24h Closest minute"))
        Assert.Equal("17:37", Zman(2024, 1, 10, H, "Time/24h Previous mintue"))
        Assert.Equal("5:38", Zman(2024, 1, 10, H, "Time/12h Next minute"))
        Assert.Equal("17:38+", Zman(2024, 1, 10, H, "Time/24h Closest minute Plus Sign"))
        Assert.Equal("17:37:59", Zman(2024, 1, 10, H, "Time/24h with seconds"))
        Assert.Equal("5:45", Zman(2024, 1, 10, H, "Time/12h 15 30 45"))
        Assert.Equal("17¾", Zman(2024, 1, 10, H, "Time/24h ¼ ½ ¾"))
        ' frmCreate reads this one back with CDate.
        Assert.Equal(New TimeSpan(17, 37, 59), CDate(Zman(2024, 1, 10, H, "Time/12h with seconds", 0)).TimeOfDay)
        ' The markers of a row left out (-10^-18) and of an event that does not happen (10^50).
        Assert.Equal("", ModHebDate.JdToZman(-10 ^ -18, Jerusalem(0), "Time/24h Closest minute", 1, "", ""))
        Assert.Equal("--", ModHebDate.JdToZman(10 ^ 50, Jerusalem(0), "Time/24h Closest minute", 1, "", ""))
    End Sub

    <Fact>
    Public Sub HebrewDateFormats()
        ' 2024-10-03 was 1 Tishrei 5785, a Thursday; 2024-11-05 was 4 Cheshvan.
        Assert.Equal("א׳ תשרי תשפ״ה", Zman(2024, 10, 3, 12, "Hebrew/Day && Month && Year"))
        Assert.Equal("1 Tishrei 5785", Zman(2024, 10, 3, 12, "Hebrew/Day && Month && Year", 0))
        Assert.Equal("חמישי", Zman(2024, 10, 3, 12, "Hebrew/Day of week"))
        ' Tishrei has 30 days, so 4 Cheshvan is day 30 + 4 = 34 of the year.
        Assert.Equal("34", Zman(2024, 11, 5, 12, "Hebrew/Days from Hyear start"))
        ' The details string picks the spelling: "full" with two vavs, "chaser" with one.
        Assert.Equal("חשוון", Zman(2024, 11, 5, 12, "Hebrew/Month", 1, "full"))
        Assert.Equal("חשון", Zman(2024, 11, 5, 12, "Hebrew/Month", 1, "chaser"))
    End Sub

    <Fact>
    Public Sub PortionAndHaftaraOnAShabbat()
        ' Shabbat 2025-03-22 read Vayakhel with the haftara of Parah; a weekday gives its Shabbat.
        Assert.Equal("ויקהל", Zman(2025, 3, 18, 12, "Hebrew/Parasha"))
        Assert.Equal("Vayakhel", Zman(2025, 3, 22, 12, "Hebrew/Parasha", 0))
        Assert.Equal("וזרקתי עליכם", Zman(2025, 3, 22, 12, "Hebrew/Haftara Ashkenazim"))
        ' Vayetze (2024-12-07): the customs differ.
        Assert.Equal("ויברח יעקב", Zman(2024, 12, 7, 12, "Hebrew/Haftara Ashkenazim"))
        Assert.Equal("ועמי תלואים", Zman(2024, 12, 7, 12, "Hebrew/Haftara Sepharadim"))
        ' Shabbat Chol HaMoed Sukkot (2024-10-19): the next portion is Bereshit.
        Assert.Equal("בראשית", Zman(2024, 10, 19, 12, "Hebrew/Next Parasha If Chag"))
        Assert.Equal("והיה ביום בוא גוג", Zman(2024, 10, 19, 12, "Hebrew/Haftara Ashkenazim"))
    End Sub

    <Fact>
    Public Sub OmerOnLagBaomer()
        ' 2025-05-16 was 18 Iyar, the 33rd day.
        Assert.Equal("33", Zman(2025, 5, 16, 12, "Hebrew/Sefirat Haomer", 1, "NumOnly"))
        Assert.Equal("ל״ג לעומר", Zman(2025, 5, 16, 12, "Hebrew/Sefirat Haomer", 1, "DaysLaomerAsGim"))
        Assert.Equal("ל״ג יום שהם 4 שבועות וחמשה ימים לעומר", Zman(2025, 5, 16, 12, "Hebrew/Sefirat Haomer", 1, "DaysAndWeeksAsWord"))
        Assert.EndsWith("(הוד שבהוד)", Zman(2025, 5, 16, 12, "Hebrew/Sefirat Haomer", 1, "Sefardi"))
        ' 16 June 2025 is past Shavuot, so there is no count and the result is an empty string.
        Assert.Equal("", Zman(2025, 6, 16, 12, "Hebrew/Sefirat Haomer", 1, "NumOnly"))
    End Sub

    <Fact>
    Public Sub DafYomiFromTheCycleStart()
        ' The Daf Yomi cycle that began on 5 January 2020 opens with Berachot 2. The day before is
        ' the previous cycle's last page, Niddah 73.
        Assert.Equal("ברכות ב׳", Zman(2020, 1, 5, 12, "Limudim/Daf Yomi Bably"))
        Assert.Equal("Niddah 73", Zman(2020, 1, 4, 12, "Limudim/Daf Yomi Bably", 0))
    End Sub

    <Fact>
    Public Sub JerusalemMoonrise()
        ' 2024-10-15, summer time: moonrise 13:53:56 UT (PyEphem 4.1.4, upper limb with
        ' refraction), 16:54 on the clock.
        Dim T() As String = Zman(2024, 10, 15, 12, "Astronomy/Moon Rising", 1, "", 1).Split(":"c)
        Assert.InRange(CInt(T(0)) * 60 + CInt(T(1)), 16 * 60 + 51, 16 * 60 + 57)
    End Sub

End Class
