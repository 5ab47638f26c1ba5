' Holds program-wide shared state rather than logic: the locations table and view, text and
' interface language bytes, license stage constants, colors for selected and Shabbat or holiday
' cells, and flags for using height at sunrise and sunset. The one function builds a place-name
' suffix from a language byte.
Imports System.Drawing
Imports Zmanim_Info_2013.basicFunctions
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.ModCivilDate

Module ModPublics


    Friend DtLocations As New DataTable
    Friend dvLocations As DataView

    Public Const MaxHebYear As Short = 74

    Public VersionNum As Single = 26.4
    ''' <summary>
    ''' Evaluated once, when the module's shared fields are initialized, by passing a CivilDate
    ''' value through CivilDateToJD.
    ''' </summary>
    Public JdCivilMaxDate As Double = CivilDateToJD(CivilDate(2014, 9, 24, 12), 2)
    Public Const CivilMaxMessage As String = "התוכנה מוגבלת לערב ראש השנה תשעה"

    Public TextLanguage As Byte
    Public InterfaceLanguage As Byte
    ' Values of InterfaceLanguage.
    Public Enum Language As Byte
        English = 0
        Hebrew = 1
        ARHebrew = 5
    End Enum

    Public Const Mode_Zmanim As Byte = 0

    Public TempTp As PlaceProperties

    Public MainPath As String
    Public MethodName As String

    'License
    Public Const License_Stage_Free As Byte = 0
    Public Const License_Stage_Premium As Byte = 1
    Public Const License_Stage_Advance As Byte = 2

    Public Amp1 As New cAdvanceMediaPlayer

#Region "Colors"
    Public Sel_Back_Color As Color = Color.FromArgb(255, 255, 255)
    Public sel_Fore_Color As Color = Color.FromArgb(71, 89, 106)
    Public Shabat_Chag_BackColor As Color = Color.FromArgb(148, 168, 186)
    Public Shabat_Chag_ForeColor As Color = Color.FromArgb(35, 44, 55)

#End Region

    Public PersonalTableChanged As Boolean = False

    Public ConsiderHeightOnSunrise As Boolean
    Public ConsiderHeightOnSunset As Boolean

    Public Belratia As Boolean = False

    ''' <summary>
    ''' The parameter hides the module field of the same name, so only the passed value counts. Only
    ''' 1 (Hebrew) selects HebName; any other value, including 5 (ARHebrew), gives EngName. For
    ''' example, language 5 returns a space and then EngName in parentheses.
    ''' </summary>
    Public Function PlaceNameAddition(InterfaceLanguage As Byte, Place As PlaceProperties) As String

        Select Case InterfaceLanguage
            Case 1
                Return " (" & Place.HebName & ")"
            Case Else
                Return " (" & Place.EngName & ")"
        End Select

    End Function

    Public ניסן_lanlario As Boolean = False


End Module
