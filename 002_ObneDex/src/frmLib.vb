' Declares part of a form class with two private fields (Dim at class level is Private) and no
' methods.
Imports ObneDex.MsgBox
Imports System.Windows
Partial Public Class frmLib
    Dim interval As TimeSpan
    Dim storedValue As Object
End Class
