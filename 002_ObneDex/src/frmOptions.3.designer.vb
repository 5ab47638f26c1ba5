Partial Class frmOptions
    Inherits System.Windows.Forms.Form

End Class
