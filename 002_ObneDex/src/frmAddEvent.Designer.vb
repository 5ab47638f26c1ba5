<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEvent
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
        Me.lblEventName = New System.Windows.Forms.Label
        Me.txtEventName = New System.Windows.Forms.TextBox
        Me.lblDateSort = New System.Windows.Forms.Label
        Me.cmbDateSort = New System.Windows.Forms.ComboBox
        Me.lblStart = New System.Windows.Forms.Label
        Me.dtpStartHour = New System.Windows.Forms.DateTimePicker
        Me.lblEnd = New System.Windows.Forms.Label
        Me.dtpEndHour = New System.Windows.Forms.DateTimePicker
        Me.lblTimeStart = New System.Windows.Forms.Label
        Me.lblTimeEnd = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblEventName
        '
        Me.lblEventName.Location = New System.Drawing.Point(200, 15)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(90, 20)
        Me.lblEventName.TabIndex = 0
        Me.lblEventName.Text = "שם האירוע"
        '
        'txtEventName
        '
        Me.txtEventName.Location = New System.Drawing.Point(12, 12)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.Size = New System.Drawing.Size(180, 20)
        Me.txtEventName.TabIndex = 1
        '
        'lblDateSort
        '
        Me.lblDateSort.Location = New System.Drawing.Point(200, 45)
        Me.lblDateSort.Name = "lblDateSort"
        Me.lblDateSort.Size = New System.Drawing.Size(90, 20)
        Me.lblDateSort.TabIndex = 2
        Me.lblDateSort.Text = "תאריך"
        '
        'cmbDateSort
        '
        Me.cmbDateSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDateSort.Items.AddRange(New Object() {"בכל תאריך", "פעם בחודש", "פעם בשנה", "חד פעמי"})
        Me.cmbDateSort.Location = New System.Drawing.Point(12, 42)
        Me.cmbDateSort.Name = "cmbDateSort"
        Me.cmbDateSort.Size = New System.Drawing.Size(180, 21)
        Me.cmbDateSort.TabIndex = 3
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(200, 75)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(90, 20)
        Me.lblStart.TabIndex = 4
        Me.lblStart.Text = "שעת התחלה"
        '
        'dtpStartHour
        '
        Me.dtpStartHour.CustomFormat = "HH:mm:ss"
        Me.dtpStartHour.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartHour.Location = New System.Drawing.Point(12, 72)
        Me.dtpStartHour.Name = "dtpStartHour"
        Me.dtpStartHour.ShowUpDown = True
        Me.dtpStartHour.Size = New System.Drawing.Size(180, 20)
        Me.dtpStartHour.TabIndex = 5
        '
        'lblEnd
        '
        Me.lblEnd.Location = New System.Drawing.Point(200, 105)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(90, 20)
        Me.lblEnd.TabIndex = 6
        Me.lblEnd.Text = "שעת סיום"
        '
        'dtpEndHour
        '
        Me.dtpEndHour.CustomFormat = "HH:mm:ss"
        Me.dtpEndHour.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndHour.Location = New System.Drawing.Point(12, 102)
        Me.dtpEndHour.Name = "dtpEndHour"
        Me.dtpEndHour.ShowUpDown = True
        Me.dtpEndHour.Size = New System.Drawing.Size(180, 20)
        Me.dtpEndHour.TabIndex = 7
        '
        'lblTimeStart
        '
        Me.lblTimeStart.Location = New System.Drawing.Point(12, 135)
        Me.lblTimeStart.Name = "lblTimeStart"
        Me.lblTimeStart.Size = New System.Drawing.Size(40, 13)
        Me.lblTimeStart.TabIndex = 8
        Me.lblTimeStart.Text = "00000"
        Me.lblTimeStart.Visible = False
        '
        'lblTimeEnd
        '
        Me.lblTimeEnd.Location = New System.Drawing.Point(60, 135)
        Me.lblTimeEnd.Name = "lblTimeEnd"
        Me.lblTimeEnd.Size = New System.Drawing.Size(40, 13)
        Me.lblTimeEnd.TabIndex = 9
        Me.lblTimeEnd.Text = "00000"
        Me.lblTimeEnd.Visible = False
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(110, 135)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "אישור"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmAddEvent
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 170)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTimeEnd)
        Me.Controls.Add(Me.lblTimeStart)
        Me.Controls.Add(Me.dtpEndHour)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.dtpStartHour)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.cmbDateSort)
        Me.Controls.Add(Me.lblDateSort)
        Me.Controls.Add(Me.txtEventName)
        Me.Controls.Add(Me.lblEventName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddEvent"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "אירוע חדש"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEventName As System.Windows.Forms.Label
    Friend WithEvents txtEventName As System.Windows.Forms.TextBox
    Friend WithEvents lblDateSort As System.Windows.Forms.Label
    Friend WithEvents cmbDateSort As System.Windows.Forms.ComboBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents dtpStartHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents dtpEndHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTimeStart As System.Windows.Forms.Label
    Friend WithEvents lblTimeEnd As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
