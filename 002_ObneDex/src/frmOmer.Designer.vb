<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOmer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.rbnNumOnly = New System.Windows.Forms.RadioButton
        Me.rbnDaysAndWeeks = New System.Windows.Forms.RadioButton
        Me.rbnYomLaomer = New System.Windows.Forms.RadioButton
        Me.rbnSefardi = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(94, 172)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(61, 20)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'rbnNumOnly
        '
        Me.rbnNumOnly.AutoSize = True
        Me.rbnNumOnly.Location = New System.Drawing.Point(32, 12)
        Me.rbnNumOnly.Name = "rbnNumOnly"
        Me.rbnNumOnly.Size = New System.Drawing.Size(37, 17)
        Me.rbnNumOnly.TabIndex = 8
        Me.rbnNumOnly.TabStop = True
        Me.rbnNumOnly.Tag = "NumOnly"
        Me.rbnNumOnly.Text = "29"
        Me.rbnNumOnly.UseVisualStyleBackColor = True
        '
        'rbnDaysAndWeeks
        '
        Me.rbnDaysAndWeeks.AutoSize = True
        Me.rbnDaysAndWeeks.Location = New System.Drawing.Point(32, 47)
        Me.rbnDaysAndWeeks.Name = "rbnDaysAndWeeks"
        Me.rbnDaysAndWeeks.Size = New System.Drawing.Size(227, 17)
        Me.rbnDaysAndWeeks.TabIndex = 9
        Me.rbnDaysAndWeeks.TabStop = True
        Me.rbnDaysAndWeeks.Tag = "DaysAndWeeks"
        Me.rbnDaysAndWeeks.Text = "כ""ט יום שהם 4 שבועות ויום אחד לעומר"
        Me.rbnDaysAndWeeks.UseVisualStyleBackColor = True
        '
        'rbnYomLaomer
        '
        Me.rbnYomLaomer.AutoSize = True
        Me.rbnYomLaomer.Location = New System.Drawing.Point(32, 80)
        Me.rbnYomLaomer.Name = "rbnYomLaomer"
        Me.rbnYomLaomer.Size = New System.Drawing.Size(79, 17)
        Me.rbnYomLaomer.TabIndex = 10
        Me.rbnYomLaomer.TabStop = True
        Me.rbnYomLaomer.Tag = ""
        Me.rbnYomLaomer.Text = "כ""ט לעומר"
        Me.rbnYomLaomer.UseVisualStyleBackColor = True
        '
        'rbnSefardi
        '
        Me.rbnSefardi.AutoSize = True
        Me.rbnSefardi.Location = New System.Drawing.Point(32, 110)
        Me.rbnSefardi.Name = "rbnSefardi"
        Me.rbnSefardi.Size = New System.Drawing.Size(182, 43)
        Me.rbnSefardi.TabIndex = 11
        Me.rbnSefardi.TabStop = True
        Me.rbnSefardi.Tag = ""
        Me.rbnSefardi.Text = "היום עשרים ותשעה יום לעומר " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "שהם ארבעה שבועות ויום אחד" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  (חסד שבה" & _
            "וד)"
        Me.rbnSefardi.UseVisualStyleBackColor = True
        '
        'frmOmer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 204)
        Me.Controls.Add(Me.rbnSefardi)
        Me.Controls.Add(Me.rbnYomLaomer)
        Me.Controls.Add(Me.rbnDaysAndWeeks)
        Me.Controls.Add(Me.rbnNumOnly)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOmer"
        Me.Text = "Omer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rbnNumOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDaysAndWeeks As System.Windows.Forms.RadioButton
    Friend WithEvents rbnYomLaomer As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSefardi As System.Windows.Forms.RadioButton
End Class
