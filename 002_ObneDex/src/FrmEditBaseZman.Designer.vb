<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditBaseZman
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
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDeg = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.lblDegrees = New System.Windows.Forms.Label
        Me.btnEditAltitude = New System.Windows.Forms.Button
        Me.lblConsider = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.chkConsiderLocationAlt = New System.Windows.Forms.CheckBox
        Me.TxtType = New System.Windows.Forms.TextBox
        Me.txtNum = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.lblSetrise = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.TxtSetRiseAlt = New System.Windows.Forms.TextBox
        Me.pnlTypesList = New System.Windows.Forms.Panel
        Me.lblSelectType = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAvZmanString = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDeg)
        Me.Panel1.Controls.Add(Me.lblUnits)
        Me.Panel1.Controls.Add(Me.lblDegrees)
        Me.Panel1.Controls.Add(Me.btnEditAltitude)
        Me.Panel1.Controls.Add(Me.lblConsider)
        Me.Panel1.Controls.Add(Me.chkConsiderLocationAlt)
        Me.Panel1.Controls.Add(Me.TxtType)
        Me.Panel1.Controls.Add(Me.txtNum)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.lblSetrise)
        Me.Panel1.Controls.Add(Me.lblNumber)
        Me.Panel1.Controls.Add(Me.TxtSetRiseAlt)
        Me.Panel1.Location = New System.Drawing.Point(196, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(161, 425)
        Me.Panel1.TabIndex = 87
        '
        'lblDeg
        '
        Me.lblDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeg.Location = New System.Drawing.Point(64, 194)
        Me.lblDeg.Name = "lblDeg"
        Me.lblDeg.Size = New System.Drawing.Size(91, 18)
        Me.lblDeg.TabIndex = 99
        Me.lblDeg.Text = "Degrees"
        Me.lblDeg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnits
        '
        Me.lblUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblUnits.Location = New System.Drawing.Point(64, 98)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(97, 30)
        Me.lblUnits.TabIndex = 98
        Me.lblUnits.Text = "Minutes"
        Me.lblUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDegrees
        '
        Me.lblDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDegrees.Location = New System.Drawing.Point(5, 128)
        Me.lblDegrees.Name = "lblDegrees"
        Me.lblDegrees.Size = New System.Drawing.Size(58, 18)
        Me.lblDegrees.TabIndex = 97
        Me.lblDegrees.Text = "Label1"
        Me.lblDegrees.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEditAltitude
        '
        Me.btnEditAltitude.Location = New System.Drawing.Point(13, 220)
        Me.btnEditAltitude.Name = "btnEditAltitude"
        Me.btnEditAltitude.Size = New System.Drawing.Size(42, 21)
        Me.btnEditAltitude.TabIndex = 96
        Me.btnEditAltitude.Text = "Edit"
        Me.btnEditAltitude.UseVisualStyleBackColor = True
        '
        'lblConsider
        '
        Me.lblConsider.Location = New System.Drawing.Point(3, 286)
        Me.lblConsider.Name = "lblConsider"
        Me.lblConsider.Size = New System.Drawing.Size(153, 22)
        Me.lblConsider.TabIndex = 93
        Me.lblConsider.Text = "Consider Location Alt"
        Me.lblConsider.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(253, 25)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(45, 23)
        Me.btnOk.TabIndex = 95
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'chkConsiderLocationAlt
        '
        Me.chkConsiderLocationAlt.AutoSize = True
        Me.chkConsiderLocationAlt.Location = New System.Drawing.Point(68, 311)
        Me.chkConsiderLocationAlt.Name = "chkConsiderLocationAlt"
        Me.chkConsiderLocationAlt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkConsiderLocationAlt.Size = New System.Drawing.Size(15, 14)
        Me.chkConsiderLocationAlt.TabIndex = 92
        Me.chkConsiderLocationAlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConsiderLocationAlt.UseVisualStyleBackColor = True
        '
        'TxtType
        '
        Me.TxtType.Location = New System.Drawing.Point(6, 23)
        Me.TxtType.Name = "TxtType"
        Me.TxtType.ReadOnly = True
        Me.TxtType.Size = New System.Drawing.Size(150, 20)
        Me.TxtType.TabIndex = 86
        '
        'txtNum
        '
        Me.txtNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtNum.Location = New System.Drawing.Point(6, 101)
        Me.txtNum.Name = "txtNum"
        Me.txtNum.Size = New System.Drawing.Size(56, 24)
        Me.txtNum.TabIndex = 90
        Me.txtNum.Text = "90"
        Me.txtNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(10, 7)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(133, 13)
        Me.lblType.TabIndex = 85
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSetrise
        '
        Me.lblSetrise.Location = New System.Drawing.Point(3, 172)
        Me.lblSetrise.Name = "lblSetrise"
        Me.lblSetrise.Size = New System.Drawing.Size(159, 17)
        Me.lblSetrise.TabIndex = 89
        Me.lblSetrise.Text = "Set && Rise Altitude"
        Me.lblSetrise.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(1, 82)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(160, 16)
        Me.lblNumber.TabIndex = 87
        Me.lblNumber.Text = "Number"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtSetRiseAlt
        '
        Me.TxtSetRiseAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtSetRiseAlt.Location = New System.Drawing.Point(6, 190)
        Me.TxtSetRiseAlt.Name = "TxtSetRiseAlt"
        Me.TxtSetRiseAlt.Size = New System.Drawing.Size(56, 24)
        Me.TxtSetRiseAlt.TabIndex = 88
        Me.TxtSetRiseAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlTypesList
        '
        Me.pnlTypesList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTypesList.Location = New System.Drawing.Point(7, 25)
        Me.pnlTypesList.Name = "pnlTypesList"
        Me.pnlTypesList.Size = New System.Drawing.Size(188, 487)
        Me.pnlTypesList.TabIndex = 96
        '
        'lblSelectType
        '
        Me.lblSelectType.Location = New System.Drawing.Point(37, 9)
        Me.lblSelectType.Name = "lblSelectType"
        Me.lblSelectType.Size = New System.Drawing.Size(134, 13)
        Me.lblSelectType.TabIndex = 97
        Me.lblSelectType.Text = "Select type"
        Me.lblSelectType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtAvZmanString
        '
        Me.txtAvZmanString.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtAvZmanString.Location = New System.Drawing.Point(8, 518)
        Me.txtAvZmanString.Name = "txtAvZmanString"
        Me.txtAvZmanString.ReadOnly = True
        Me.txtAvZmanString.Size = New System.Drawing.Size(350, 24)
        Me.txtAvZmanString.TabIndex = 98
        '
        'FrmEditBaseZman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 546)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtAvZmanString)
        Me.Controls.Add(Me.lblSelectType)
        Me.Controls.Add(Me.pnlTypesList)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmEditBaseZman"
        Me.Text = "Edit Base Time"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblConsider As System.Windows.Forms.Label
    Friend WithEvents chkConsiderLocationAlt As System.Windows.Forms.CheckBox
    Friend WithEvents TxtType As System.Windows.Forms.TextBox
    Friend WithEvents txtNum As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblSetrise As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents TxtSetRiseAlt As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents pnlTypesList As System.Windows.Forms.Panel
    Friend WithEvents lblSelectType As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEditAltitude As System.Windows.Forms.Button
    Friend WithEvents txtAvZmanString As System.Windows.Forms.TextBox
    Friend WithEvents lblDegrees As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents lblDeg As System.Windows.Forms.Label
End Class
