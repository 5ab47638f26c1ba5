Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblObnoLia As System.Windows.Forms.Label
End Class
