<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRefraction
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TxtPres = New System.Windows.Forms.TextBox
        Me.TxtSunHalfWidth = New System.Windows.Forms.TextBox
        Me.TxtRefraction = New System.Windows.Forms.TextBox
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.lblRefraction = New System.Windows.Forms.Label
        Me.lblRadius = New System.Windows.Forms.Label
        Me.TxtSunAltitudeSunset = New System.Windows.Forms.TextBox
        Me.lblAltitude = New System.Windows.Forms.Label
        Me.lbltemperature = New System.Windows.Forms.Label
        Me.lblbarometricPressure = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(146, 149)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'TxtPres
        '
        Me.TxtPres.Location = New System.Drawing.Point(14, 14)
        Me.TxtPres.Name = "TxtPres"
        Me.TxtPres.Size = New System.Drawing.Size(103, 20)
        Me.TxtPres.TabIndex = 1
        '
        'TxtSunHalfWidth
        '
        Me.TxtSunHalfWidth.Location = New System.Drawing.Point(14, 92)
        Me.TxtSunHalfWidth.Name = "TxtSunHalfWidth"
        Me.TxtSunHalfWidth.ReadOnly = True
        Me.TxtSunHalfWidth.Size = New System.Drawing.Size(103, 20)
        Me.TxtSunHalfWidth.TabIndex = 2
        '
        'TxtRefraction
        '
        Me.TxtRefraction.Location = New System.Drawing.Point(14, 66)
        Me.TxtRefraction.Name = "TxtRefraction"
        Me.TxtRefraction.ReadOnly = True
        Me.TxtRefraction.Size = New System.Drawing.Size(103, 20)
        Me.TxtRefraction.TabIndex = 3
        '
        'TxtTemp
        '
        Me.TxtTemp.Location = New System.Drawing.Point(14, 40)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(103, 20)
        Me.TxtTemp.TabIndex = 4
        '
        'lblRefraction
        '
        Me.lblRefraction.Location = New System.Drawing.Point(117, 66)
        Me.lblRefraction.Name = "lblRefraction"
        Me.lblRefraction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRefraction.Size = New System.Drawing.Size(163, 20)
        Me.lblRefraction.TabIndex = 7
        Me.lblRefraction.Text = "הרפרקציה במעלות קשת"
        Me.lblRefraction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRadius
        '
        Me.lblRadius.Location = New System.Drawing.Point(117, 91)
        Me.lblRadius.Name = "lblRadius"
        Me.lblRadius.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRadius.Size = New System.Drawing.Size(163, 20)
        Me.lblRadius.TabIndex = 8
        Me.lblRadius.Text = "רדיוס השמש במעלות"
        Me.lblRadius.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSunAltitudeSunset
        '
        Me.TxtSunAltitudeSunset.Location = New System.Drawing.Point(14, 118)
        Me.TxtSunAltitudeSunset.Name = "TxtSunAltitudeSunset"
        Me.TxtSunAltitudeSunset.ReadOnly = True
        Me.TxtSunAltitudeSunset.Size = New System.Drawing.Size(103, 20)
        Me.TxtSunAltitudeSunset.TabIndex = 9
        '
        'lblAltitude
        '
        Me.lblAltitude.Location = New System.Drawing.Point(117, 117)
        Me.lblAltitude.Name = "lblAltitude"
        Me.lblAltitude.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAltitude.Size = New System.Drawing.Size(163, 20)
        Me.lblAltitude.TabIndex = 10
        Me.lblAltitude.Text = "רום השמש בזריחה\שקיעה"
        Me.lblAltitude.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltemperature
        '
        Me.lbltemperature.Location = New System.Drawing.Point(117, 42)
        Me.lbltemperature.Name = "lbltemperature"
        Me.lbltemperature.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbltemperature.Size = New System.Drawing.Size(163, 20)
        Me.lbltemperature.TabIndex = 102
        Me.lbltemperature.Text = "טמפרטורה במעלות צלזיוס"
        Me.lbltemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbarometricPressure
        '
        Me.lblbarometricPressure.Location = New System.Drawing.Point(117, 17)
        Me.lblbarometricPressure.Name = "lblbarometricPressure"
        Me.lblbarometricPressure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblbarometricPressure.Size = New System.Drawing.Size(163, 20)
        Me.lblbarometricPressure.TabIndex = 101
        Me.lblbarometricPressure.Text = "לחץ ברומטרי במיליברים"
        Me.lblbarometricPressure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmRefraction
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(304, 190)
        Me.Controls.Add(Me.lbltemperature)
        Me.Controls.Add(Me.lblbarometricPressure)
        Me.Controls.Add(Me.lblAltitude)
        Me.Controls.Add(Me.TxtSunAltitudeSunset)
        Me.Controls.Add(Me.lblRadius)
        Me.Controls.Add(Me.lblRefraction)
        Me.Controls.Add(Me.TxtTemp)
        Me.Controls.Add(Me.TxtRefraction)
        Me.Controls.Add(Me.TxtSunHalfWidth)
        Me.Controls.Add(Me.TxtPres)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRefraction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sun Altitude"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TxtPres As System.Windows.Forms.TextBox
    Friend WithEvents TxtSunHalfWidth As System.Windows.Forms.TextBox
    Friend WithEvents TxtRefraction As System.Windows.Forms.TextBox
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblRefraction As System.Windows.Forms.Label
    Friend WithEvents lblRadius As System.Windows.Forms.Label
    Friend WithEvents TxtSunAltitudeSunset As System.Windows.Forms.TextBox
    Friend WithEvents lblAltitude As System.Windows.Forms.Label
    Friend WithEvents lbltemperature As System.Windows.Forms.Label
    Friend WithEvents lblbarometricPressure As System.Windows.Forms.Label

End Class
