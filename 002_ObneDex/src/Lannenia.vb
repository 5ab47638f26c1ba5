' Defines a class that sends an email and key to Init when constructed and reads a serial string
' through GetPhysicInfo, plus a class of Byte view codes numbered 0 to 22. GetSerialCode passes a
' space-filled buffer to GetPhysicInfo and trims it to the length that call returns.
Option Strict Off
Option Explicit On
Public Class cSerialCode
    Sub New()
        Dim strEmail As String = "licensee@company.example"
        Dim strKey As String = "XXXX-XXXX-XXXX"
        Dim RetVal As Integer

        ' Init's return value is stored but never checked, so construction finishes whatever Init
        ' returns.
        RetVal = Init(strEmail, strKey)

    End Sub
    Function GetSerialCode(ByVal iDiskNo As Integer) As String
        Dim RetVal As Integer
        Dim strSerialNo As String

        ' Left keeps as many leading characters as GetPhysicInfo returns, so a return of 12 gives
        ' the first 12 of these 1024 characters.
        strSerialNo = Space(1024)
        iDiskNo = 0
        RetVal = GetPhysicInfo(iDiskNo, 0, strSerialNo)
        GetSerialCode = Left(strSerialNo, RetVal)
    End Function

End Class

Public Class cViewOptions
    Public Const Day As Byte = 0
    Public Const Week As Byte = 1
    Public Const HebrewMonth As Byte = 2
    Public Const HebrewYear As Byte = 3
    Public Const CivilMonth As Byte = 4
    Public Const CivilYear As Byte = 5
    Public Const Shabbatos_a_Chagim As Byte = 6
    Public Const Shabatot_4_Cities As Byte = 7
    Public Const Astronomical_Data As Byte = 8
    Public Const YearData As Byte = 9
    Public Const Moladot As Byte = 10
    Public Const SomeDays As Byte = 11
    Public Const DayOneCol As Byte = 12
    Public Const NewViews As Byte = 13
    Public Const BetterViewData As Byte = 14
    Public Const Moladot_Classic As Byte = 15
    Public Const TkufatShemul As Byte = 16
    Public Const TkufatRavAda As Byte = 17
    Public Const TkufaReal As Byte = 18
    Public Const Hamodia As Byte = 19
    Public Const Hamodia_French_Yearly As Byte = 20
    Public Const Hamodia_French_Daily As Byte = 21
    Public Const Hamodia_French_Weekly As Byte = 22
End Class
