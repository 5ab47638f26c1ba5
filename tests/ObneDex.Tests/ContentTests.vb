' The library keeps its results in shared state (UTtimeArr), so tests must not run in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests the cContent table builders (daily, period, Shabbat, molad and four-city tables) by their
''' row counts and by values checked against the library's own zmanim calculation.
''' </summary>
Public Class ContentTests

    ''' <summary>
    ''' Building this gate in the class lets the builders compute here. ClosedGateProbe builds none,
    ''' so in its own AppDomain they see the gate closed.
    ''' </summary>
    Private Shared ReadOnly Opened As New Gate("Sky_View_Website")
    Private ReadOnly Jerusalem As PlaceProperties = ModAstroFunction.PlaceDataByNumber(0)
    Private ReadOnly C As New cContent

    ' Local noon of a date in Jerusalem (UT+2, no summer time).
    Private Shared Function Day(ByVal Y As Short, ByVal M As Short, ByVal D As Short) As Double
        ' Noon keeps the date fixed: 12:00 at UT+2 is 10:00 UT on the same day.
        Return ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(Y, M, D, 12), 2)
    End Function

    ' Sunrise, midday (not displayed) and sunset.
    Private Shared Function Zmanim() As DataTable
        Dim Dt As DataTable = ModCalculateZmanim.CreateNewDtZmanim(False)
        ' The new table comes with a row of its own. Clearing it leaves just these three, so row i
        ' here matches UTtimeArr(i) below.
        Dt.Rows.Clear()
        ' Each entry is a name, a base-time spec and a display flag. Midday is computed but
        ' hidden, so the tables list two zmanim.
        For Each Z In {({"זריחה", "Sunrise//-0.833/False", True}), ({"חצות", "Midday", False}), ({"שקיעה", "Sunset//-0.833/False", True})}
            Dim R As DataRow = ModCalculateZmanim.GetDefaultZmanimRow(Dt, False)
            R("ZmanName") = Z(0) : R("BaseTime_Properties") = Z(1) : R("ZmanDisplay") = Z(2)
            ' With seconds shown, the displayed time can be compared to within a second.
            R("ViewOption") = "Time/24h with seconds"
            Dt.Rows.Add(R)
        Next
        Return Dt
    End Function

    <Fact>
    Public Sub DailyTableListsTheDisplayedZmanimWithTheirTimes()
        Dim JD As Double = Day(2013, 12, 1)
        Dim Z As DataTable = Zmanim()
        Dim T As DataTable = C.Content_DailyTimes(JD, Jerusalem, Z, 1, New DataTable, 0)
        ' ReDim sizes the shared array to Rows.Count + 1 slots. CalculateZmanim then fills it with
        ' the raw JDs that the shown times are compared with.
        ReDim modDllPublics.UTtimeArr(Z.Rows.Count)
        ModCalculateZmanim.CalculateZmanim(JD, Z, Jerusalem, New DataTable)
        Assert.Equal({"זריחה", "שקיעה"}, T.Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).ToArray)
        For Each i In {0, 1}
            Dim Shown As TimeSpan = CDate(T.Rows(i)(1)).TimeOfDay
            ' Displayed rows 0 and 1 are table rows 0 and 2, because the hidden midday sits
            ' between them.
            Dim Expected As Double = ModCivilDate.JdToCivilDate(modDllPublics.UTtimeArr(i * 2), 2).Hours
            Assert.InRange(Shown.TotalHours - Expected, -1 / 3600, 1 / 3600)
        Next
    End Sub

    <Fact>
    Public Sub PeriodTablesHaveADayRowForEachDay()
        ' 1 Tishrei 5774 = 2013-09-05; Tishrei has 30 days, Tevet 29.
        Assert.Equal(30, C.Content_HebrewMonth(Day(2013, 9, 20), Jerusalem, 1, Zmanim(), New DataTable, 0).Rows.Count)
        Assert.Equal(29, C.Content_HebrewMonth(Day(2014, 1, 1), Jerusalem, 1, Zmanim(), New DataTable, 0).Rows.Count)
        ' The last two arguments are the day count and a weeks-only flag. The table name carries
        ' the table's title.
        Dim Some As DataTable = C.Content_SomeDays(Day(2013, 9, 20), Jerusalem, 1, Zmanim(), New DataTable, 0, 10, False)
        Assert.Equal(10, Some.Rows.Count)
        Assert.True(Some.TableName.Length >= 30)
        ' Shabbat only: the weeks ending on 21 and 28 Sep 2013, their first and last day as dates.
        Dim Weeks As DataTable = C.Content_SomeDays(Day(2013, 9, 20), Jerusalem, 1, Zmanim(), New DataTable, 0, 10, True)
        ' 20 Sep 2013 is a Friday, so ten days reach Sunday 29 Sep and cover the Shabbatot of 21
        ' and 28 Sep. Columns 2 and 3 hold each week's Sunday and Shabbat.
        Assert.Equal(2, Weeks.Rows.Count)
        Assert.Equal(New Date(2013, 9, 22), CDate(Weeks.Rows(1)(2)))
        Assert.Equal(New Date(2013, 9, 28), CDate(Weeks.Rows(1)(3)))
    End Sub

    <Fact>
    Public Sub ShabatotTableHasOneRowForEachShabbatOfTheYear()
        ' 5774 runs from 2013-09-05 to 2014-09-24: 55 Shabbatot.
        Dim T As DataTable = C.Content_Shabatot_Chagim(Day(2013, 10, 1), Jerusalem, 1, Zmanim(), New DataTable, 0, False)
        Assert.Equal(55, T.Rows.Count)
        Assert.All(T.Rows.Cast(Of DataRow), Sub(R) Assert.Equal("שבת", R(0)))
        ' The True flag adds festival rows to the 55 Shabbat rows.
        Assert.True(C.Content_Shabatot_Chagim(Day(2013, 10, 1), Jerusalem, 1, Zmanim(), New DataTable, 0, True).Rows.Count > 55)
    End Sub

    <Fact>
    Public Sub MoladotTableHasAMoladForEachMonth()
        Assert.Equal(12, C.Content_Moladot(Day(2013, 1, 1), Jerusalem, 1).Rows.Count)
        Dim T As DataTable = C.Content_Moladot_Classic(Day(2013, 10, 1), Jerusalem, 1)
        ' 5774 is a leap year (5774 mod 19 = 17), hence 13 rows. Columns 1 to 3 hold the weekday
        ' letter, the hours and the parts.
        Assert.Equal(13, T.Rows.Count)
        ' Molad Tishrei 5774: Thursday, 16 hours 830 parts.
        Assert.Equal({"ה", "16", "830"}, {CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2)), CStr(T.Rows(0)(3))})
    End Sub

    <Fact>
    Public Sub FourCitiesTableNeedsNoPlace()
        ' No place is passed, so the cities come from the builder itself.
        Dim T As DataTable = C.Content_Shabatot_Chagim_CandlesLight_4_Cities(Day(2013, 10, 1), 0, 1)
        Assert.Equal(11, T.Columns.Count)
        ' Shabbat Noach, 5 Oct 2013: candles in Jerusalem on Friday evening before sunset.
        Dim Noach As DataRow = T.Rows.Cast(Of DataRow).First(Function(R) CStr(R(1)) = "05/10/2013")
        ' Column 1 is the date as dd/MM/yyyy text and column 3 the Jerusalem candle time, which in
        ' early October falls between 17:30 and 18:00.
        Assert.InRange(CDate(Noach(3)).TimeOfDay.TotalHours, 17.5, 18.0)
    End Sub

    ' A fresh AppDomain loads the library with its gate still closed.
    <Fact>
    Public Sub WithoutTheGateTheLibraryComputesNothing()
        ' Passing the current setup information lets the new domain load the same assemblies. It
        ' starts with none of this domain's shared state, and that includes the gate.
        Dim Domain As AppDomain = AppDomain.CreateDomain("closed", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim Probe As ClosedGateProbe = Domain.CreateInstanceAndUnwrap(GetType(ClosedGateProbe).Assembly.FullName, GetType(ClosedGateProbe).FullName)
            ' A builder that produced any rows while closed would make the sum nonzero.
            Assert.Equal(0, Probe.RowsComputed())
        Finally
            ' Unloading in Finally frees the domain even when the assert fails.
            AppDomain.Unload(Domain)
        End Try
    End Sub

End Class

''' <summary>
''' As a MarshalByRefObject, the probe comes back from CreateInstanceAndUnwrap as a proxy, so
''' RowsComputed runs inside the other domain.
''' </summary>
Public Class ClosedGateProbe
    Inherits MarshalByRefObject

    Public Function RowsComputed() As Integer
        Dim C As New cContent
        Dim TP As PlaceProperties = ModAstroFunction.PlaceDataByNumber(0)
        Dim JD As Double = ModCivilDate.CivilDateToJD(ModCivilDate.CivilDate(2013, 10, 1, 12), 2)
        ' The default zmanim table gives the builders rows to compute if the gate allowed it.
        Dim Z As DataTable = ModCalculateZmanim.CreateNewDtZmanim(False)
        Return C.Content_DailyTimes(JD, TP, Z, 1, New DataTable, 0).Rows.Count + C.Content_Weekly(JD, TP, 1, Z, New DataTable, 0).Rows.Count +
            C.Content_Moladot(JD, TP, 1).Rows.Count + C.Content_Shabatot_Chagim_CandlesLight_4_Cities(JD, 0, 1).Rows.Count
    End Function
End Class
