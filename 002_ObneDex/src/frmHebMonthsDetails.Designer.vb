<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHebMonthsDetails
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
        Me.rbnShort = New System.Windows.Forms.RadioButton()
        Me.rbnLong = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'rbnShort
        '
        Me.rbnShort.AutoSize = True
        Me.rbnShort.Location = New System.Drawing.Point(53, 32)
        Me.rbnShort.Name = "rbnShort"
        Me.rbnShort.Size = New System.Drawing.Size(74, 17)
        Me.rbnShort.TabIndex = 0
        Me.rbnShort.TabStop = True
        Me.rbnShort.Text = "כתיב חסר"
        Me.rbnShort.UseVisualStyleBackColor = True
        '
        'rbnLong
        '
        Me.rbnLong.AutoSize = True
        Me.rbnLong.Location = New System.Drawing.Point(53, 68)
        Me.rbnLong.Name = "rbnLong"
        Me.rbnLong.Size = New System.Drawing.Size(76, 17)
        Me.rbnLong.TabIndex = 1
        Me.rbnLong.TabStop = True
        Me.rbnLong.Text = "כתיב מלא"
        Me.rbnLong.UseVisualStyleBackColor = True
        '
        'frmHebMonthsDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(184, 115)
        Me.Controls.Add(Me.rbnLong)
        Me.Controls.Add(Me.rbnShort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmHebMonthsDetails"
        Me.Text = "כיתוב החודש העברי"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbnShort As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLong As System.Windows.Forms.RadioButton
End Class
