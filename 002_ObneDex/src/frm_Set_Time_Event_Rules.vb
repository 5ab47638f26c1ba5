''' <summary>
''' The class body is empty, so it declares no fields, methods or behaviour.
''' </summary>
Public Class frm_Set_Time_Event_Rules

End Class
