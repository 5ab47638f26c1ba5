''' <summary>
''' Declares two entry points of a native library for managed callers, marshalling each string
''' argument as an ANSI pointer passed by reference.
''' </summary>
Module modHDiskInfo
    ''' <summary>
    ''' Passing both strings ByRef makes them in/out, so the native side can replace either value.
    ''' </summary>
    Public Declare Function Init Lib "HDDPhysic.dll" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByRef sUser As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByRef sRegCode As String) As Integer

    ''' <summary>
    ''' diskIndex crosses as a 16-bit integer, and pHddInfo returns the native result in the
    ''' caller's variable.
    ''' </summary>
    Public Declare Function GetPhysicInfo Lib "HDDPhysic.dll" (ByVal diskIndex As Short, ByVal InfoType As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByRef pHddInfo As String) As Integer
End Module
