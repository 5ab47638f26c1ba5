''' <summary>
''' Tells how to order the premium stage (from the licence page's Label8). It only informs: the
''' stage still comes from the manager code entered on the licence page.
''' </summary>
Public Class frmOrder

End Class
