Namespace CSS

    ''' <summary>
    ''' CivilDateToJD subtracts the time zone from Hours, so 12 hours at zone 2 becomes 10h UT.
    ''' </summary>
    Public Structure Civil_Date
        Public Year As Short
        Public Month As Short
        Public Day As Short
        ' Local clock hours.
        Public Hours As Double
    End Structure

    Public Structure Hebrew_Date
        Public Year As Short
        ' 1 = Tishrei.
        Public Month As Short
        Public Day As Short
        Public Hours As Double
    End Structure

    Public Structure PlaceProperties
        Public EngName As String
        Public HebName As String
        ''' <summary>
        ''' Matched exactly against "Israel", "Europe", "US", "Canada" and "Australasia" to pick a
        ''' daylight-saving rule; any other value gets none, and IsChool is true for everything but
        ''' "Israel".
        ''' </summary>
        Public sRegion As String
        Public iHeight As Integer
        ' North positive.
        Public nLatitude As Single
        ' West positive, east negative.
        Public nLongitude As Single
        ' Hours east of UT.
        Public nTimeZone As Single
        ''' <summary>
        ''' Daylight-saving hours, added to nTimeZone when a JD's local date is taken;
        ''' AutoSummerTime yields 0 or 1.
        ''' </summary>
        Public nSummer As Single
        Public Candle_Light_Time As Integer
        Public ConsiderHeightOnSunset As Boolean
        Public Seconds_addition_to_Sunrise As String
        Public Seconds_addition_to_Sunset As String
    End Structure

    Public Structure BaseTime
        Public Type As String
        Public Num As Single
        Public SetOrRiseAltitude As Single
        Public ConsiderLocationAlt As Boolean
        Public JD As Double
    End Structure

    Public Structure DayNamePro
        Public EruvTavshilin As Boolean
        Public Hilulot As Boolean
        Public Nesieem As Boolean
        Public ShabatMevarchin As Boolean
        Public YmeRoshChodesh As Boolean
        Public Zioni As Boolean
        Public Shovavim As Boolean
    End Structure

    ''' <summary>
    ''' SunData removes whole turns, keeping Azimuth from 0 up to 360, so 370 becomes 10.
    ''' </summary>
    Public Structure StarData
        ' Degrees from north.
        Public Azimuth As Double
    End Structure

    Public Enum enumGuiLevel As Byte
        Full = 0
    End Enum

    ''' <summary>
    ''' Language checks test only for 1, so Hebrew gets Hebrew month and day names and every other
    ''' value gets English.
    ''' </summary>
    Public Enum eLanguage As Byte
        English = 0
        Hebrew = 1
        Russian = 2
        French = 3
        Spanish = 4
        Yiddish = 5
    End Enum

End Namespace

Public Enum enmPeriod As Byte
    Daily = 0
    Weekly = 1
    Monthly = 2
    Yearly = 3
    Alarms = 4
End Enum

Public Enum License_Stage As Byte
    Free = 0
    Stage1 = 1
End Enum

Public Enum enuLanguage As Byte
    English = 0
    Hebrew = 1
    Arabish = 5
End Enum
