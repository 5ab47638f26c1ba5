''' <summary>
''' Declares an empty form class with no fields, methods or event handlers of its own.
''' </summary>
Public Class frmHebMonthsDetails

End Class
