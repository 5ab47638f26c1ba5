<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmViewZmanimFile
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
        Me.dgZmanim = New System.Windows.Forms.DataGridView
        CType(Me.dgZmanim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgZmanim
        '
        Me.dgZmanim.AllowUserToAddRows = False
        Me.dgZmanim.AllowUserToDeleteRows = False
        Me.dgZmanim.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgZmanim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgZmanim.Location = New System.Drawing.Point(0, 0)
        Me.dgZmanim.Name = "dgZmanim"
        Me.dgZmanim.ReadOnly = True
        Me.dgZmanim.Size = New System.Drawing.Size(800, 450)
        Me.dgZmanim.TabIndex = 0
        '
        'FrmViewZmanimFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Controls.Add(Me.dgZmanim)
        Me.Name = "FrmViewZmanimFile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmViewZmanimFile"
        CType(Me.dgZmanim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgZmanim As System.Windows.Forms.DataGridView
End Class
