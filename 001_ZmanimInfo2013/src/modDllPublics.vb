Imports Zmanim_Info_2013.CSS

Public Module modDllPublics

    ' "Hebrew" or "Civil".
    Public CalendarTypeDll As String = "Hebrew"
    ' 0 winter time, 1 summer time, 2 automatic by the place's region.
    Public SelDllClock As Byte = 2
    Public ShowMsgBox As Boolean = True
    ' Returns midnight where the sun never reaches the altitude of a setting.
    Public Return_Midnight_If_No_Setting As Boolean

    Public UTtimeArr() As Double
    ' Refraction by day of year, read by CalcBaseTime when a special altitude is asked for.
    Public dtRef As DataTable
    ' The release gate: only Gate opens it.
    Friend Password_Is_True As Boolean

    Public DtPrivateEvents As DataTable
    Public DtYearlyEvents As DataTable
    Public DvYearlyEvents As DataView

    ' Last civil and Hebrew years for which the year views were built.
    Public myCivilYear As Short
    Public myHebrewYear As Short

    Public Const DayView As Byte = 0
    Public Const WeekView As Byte = 1
    Public Const MonthView As Byte = 2

End Module
