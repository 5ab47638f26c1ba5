<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditDayNameProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkHilulot = New System.Windows.Forms.CheckBox
        Me.ChkEruvTavshilin = New System.Windows.Forms.CheckBox
        Me.ChkZioni = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkYmeRoshChodesh = New System.Windows.Forms.CheckBox
        Me.chkNesieem = New System.Windows.Forms.CheckBox
        Me.chkShabatMevarchin = New System.Windows.Forms.CheckBox
        Me.chkShovavim = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'chkHilulot
        '
        Me.chkHilulot.AutoSize = True
        Me.chkHilulot.Location = New System.Drawing.Point(18, 77)
        Me.chkHilulot.Name = "chkHilulot"
        Me.chkHilulot.Size = New System.Drawing.Size(55, 17)
        Me.chkHilulot.TabIndex = 2
        Me.chkHilulot.Text = "Hilulot"
        Me.chkHilulot.UseVisualStyleBackColor = True
        '
        'ChkEruvTavshilin
        '
        Me.ChkEruvTavshilin.AutoSize = True
        Me.ChkEruvTavshilin.Location = New System.Drawing.Point(18, 49)
        Me.ChkEruvTavshilin.Name = "ChkEruvTavshilin"
        Me.ChkEruvTavshilin.Size = New System.Drawing.Size(93, 17)
        Me.ChkEruvTavshilin.TabIndex = 1
        Me.ChkEruvTavshilin.Text = "Eruv Tavshilin"
        Me.ChkEruvTavshilin.UseVisualStyleBackColor = True
        '
        'ChkZioni
        '
        Me.ChkZioni.AutoSize = True
        Me.ChkZioni.Location = New System.Drawing.Point(18, 21)
        Me.ChkZioni.Name = "ChkZioni"
        Me.ChkZioni.Size = New System.Drawing.Size(49, 17)
        Me.ChkZioni.TabIndex = 0
        Me.ChkZioni.Text = "Zioni"
        Me.ChkZioni.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(50, 225)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(61, 20)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkYmeRoshChodesh
        '
        Me.chkYmeRoshChodesh.AutoSize = True
        Me.chkYmeRoshChodesh.Location = New System.Drawing.Point(18, 161)
        Me.chkYmeRoshChodesh.Name = "chkYmeRoshChodesh"
        Me.chkYmeRoshChodesh.Size = New System.Drawing.Size(120, 17)
        Me.chkYmeRoshChodesh.TabIndex = 5
        Me.chkYmeRoshChodesh.Text = "Yme Rosh Chodesh"
        Me.chkYmeRoshChodesh.UseVisualStyleBackColor = True
        '
        'chkNesieem
        '
        Me.chkNesieem.AutoSize = True
        Me.chkNesieem.Location = New System.Drawing.Point(18, 105)
        Me.chkNesieem.Name = "chkNesieem"
        Me.chkNesieem.Size = New System.Drawing.Size(67, 17)
        Me.chkNesieem.TabIndex = 4
        Me.chkNesieem.Text = "Nesieem" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkNesieem.UseVisualStyleBackColor = True
        '
        'chkShabatMevarchin
        '
        Me.chkShabatMevarchin.AutoSize = True
        Me.chkShabatMevarchin.Location = New System.Drawing.Point(18, 133)
        Me.chkShabatMevarchin.Name = "chkShabatMevarchin"
        Me.chkShabatMevarchin.Size = New System.Drawing.Size(113, 17)
        Me.chkShabatMevarchin.TabIndex = 3
        Me.chkShabatMevarchin.Text = "Shabat Mevarchin"
        Me.chkShabatMevarchin.UseVisualStyleBackColor = True
        '
        'chkShovavim
        '
        Me.chkShovavim.AutoSize = True
        Me.chkShovavim.Location = New System.Drawing.Point(18, 189)
        Me.chkShovavim.Name = "chkShovavim"
        Me.chkShovavim.Size = New System.Drawing.Size(73, 17)
        Me.chkShovavim.TabIndex = 7
        Me.chkShovavim.Text = "Shovavim"
        Me.chkShovavim.UseVisualStyleBackColor = True
        '
        'FrmEditDayNameProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(163, 257)
        Me.Controls.Add(Me.chkShovavim)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkYmeRoshChodesh)
        Me.Controls.Add(Me.chkNesieem)
        Me.Controls.Add(Me.ChkZioni)
        Me.Controls.Add(Me.chkShabatMevarchin)
        Me.Controls.Add(Me.ChkEruvTavshilin)
        Me.Controls.Add(Me.chkHilulot)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmEditDayNameProperties"
        Me.Text = "Day Name Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkHilulot As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEruvTavshilin As System.Windows.Forms.CheckBox
    Friend WithEvents ChkZioni As System.Windows.Forms.CheckBox
    Friend WithEvents chkYmeRoshChodesh As System.Windows.Forms.CheckBox
    Friend WithEvents chkNesieem As System.Windows.Forms.CheckBox
    Friend WithEvents chkShabatMevarchin As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkShovavim As System.Windows.Forms.CheckBox
End Class
