Imports Zmanim_Info_2013.CSS
' TEMPORARY: compile-only stand-ins until the other helpers' modules land. Delete before finishing.
Friend Module TmpTablesPlaceholders
    Friend Const Av_Dawn = "Dawn"
    Friend Const Av_Midday = "Midday"
    Friend Function JdToHebDate(ByVal JD As Double, ByVal TimeZone As Single) As Hebrew_Date
        Dim C = JdToCivilDate(JD, TimeZone) : Return New Hebrew_Date With {.Year = C.Year + 3760, .Month = C.Month, .Day = C.Day}
    End Function
    Friend Function HebDateToJd(ByVal H As Hebrew_Date, ByVal TimeZone As Single) As Double
        Return CivilDateToJD(CivilDate(H.Year - 3760, H.Month, H.Day, H.Hours), TimeZone)
    End Function
    Friend Function HebrewDate(ByVal Year As Short, ByVal Month As Short, ByVal Day As Short, ByVal Hours As Double) As Hebrew_Date
        Return New Hebrew_Date With {.Year = Year, .Month = Month, .Day = Day, .Hours = Hours}
    End Function
    Friend Function IsLeap(ByVal Y As Short) As Boolean
        Return ((7 * Y + 1) Mod 19) < 7
    End Function
    Friend Function HebMonthsCount(ByVal Y As Short) As Short
        Return If(IsLeap(Y), 13, 12)
    End Function
    Friend Function HebMonthDaysCount(ByVal Y As Short, ByVal M As Short) As Short
        Return 30
    End Function
    Friend Function YearDaysCount(ByVal Y As Short) As Short
        Return 354
    End Function
    Friend Function HebMonthNameHeb(ByVal Y As Short, ByVal M As Short, ByVal F As Boolean) As String
        Return "חודש" & M
    End Function
    Friend Function Parasha(ByVal H As Hebrew_Date, ByVal Chool As Boolean, Optional ByVal F As Boolean = False) As String
        Return "בראשית"
    End Function
    Friend Function HebDayName(ByVal H As Hebrew_Date, ByVal W As Short, ByVal Chool As Boolean, ByVal Nusach As String, ByVal P As String) As String
        Return ""
    End Function
    Friend Function Chag(ByVal Y As Short, ByVal M As Short, ByVal D As Short, ByVal Chool As Boolean) As String
        Return ""
    End Function
    Friend Function Gim(ByVal N As Integer, ByVal W As Boolean) As String
        Return N.ToString
    End Function
    Friend Function JdToZman(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal V As String, ByVal L As Byte, ByVal N As String, ByVal D As String) As String
        Return JdToTime(JD, TP.nTimeZone + TP.nSummer, "H:mm")
    End Function
    Friend Function Set_Rise_JD(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal B As String, ByVal A As Single, ByVal M As String) As Double
        Return JD
    End Function
    Friend Function Transit_JD(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal B As String, ByVal F As Boolean) As Double
        Return JD
    End Function
    Friend Function DeltaT(ByVal JD As Double) As Double
        Return 67
    End Function
    Friend Sub SunData(ByVal JD As Double, ByVal TP As PlaceProperties, ByRef R As StarData)
    End Sub
    Friend Sub CalculateZmanim(ByVal JD As Double, ByRef dtZmanim As DataTable, ByVal MasterPlace As PlaceProperties, ByVal dtLocations As DataTable, Optional ByVal Sel_Zman As Short = -1)
        If Not Password_Is_True Then Exit Sub
        For i = 0 To dtZmanim.Rows.Count - 1 : UTtimeArr(i) = JD + i / 100 : Next
    End Sub
    Friend Function CalcBaseTime(ByVal JD As Double, ByVal Av As BaseTime, ByVal TP As PlaceProperties, Optional ByVal S As Boolean = False) As Double
        Return JD
    End Function
    Friend Function TempSunset() As BaseTime
    End Function
    Friend Function TempSunrise() As BaseTime
    End Function
    Friend Function Temp8_5() As BaseTime
    End Function
    Friend Function NameToLocationProperties(ByVal N As String, ByVal R As String, ByVal NP As Boolean, ByVal dtL As DataTable, Optional ByVal E As Boolean = False) As PlaceProperties
        Return New PlaceProperties With {.HebName = N, .sRegion = R, .nTimeZone = 2}
    End Function
End Module
