<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAlarms
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Label1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAlarms))
        Me.pnlAllTables = New System.Windows.Forms.Panel
        Me.pnlTools = New System.Windows.Forms.Panel
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.pnlUpper = New System.Windows.Forms.Panel
        Me.pnlToolsLower = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.cmbAudioDevices = New System.Windows.Forms.ComboBox
        Me.pnlDates = New System.Windows.Forms.Panel
        Me.pnlSplit = New System.Windows.Forms.Panel
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.pnlOneTable = New System.Windows.Forms.Panel
        Me.rbnEdit = New System.Windows.Forms.RadioButton
        Me.rbnSimulate = New System.Windows.Forms.RadioButton
        Me.rbnRealTime = New System.Windows.Forms.RadioButton
        Label1 = New System.Windows.Forms.Label
        Me.pnlAllTables.SuspendLayout()
        Me.pnlTools.SuspendLayout()
        Me.pnlToolsLower.SuspendLayout()
        Me.pnlDates.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Arial", 15.0!)
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label1.Size = New System.Drawing.Size(1018, 36)
        Label1.TabIndex = 0
        Label1.Text = "תכניות האירועים"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAllTables
        '
        Me.pnlAllTables.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAllTables.Controls.Add(Me.pnlToolsLower)
        Me.pnlAllTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAllTables.Location = New System.Drawing.Point(0, 229)
        Me.pnlAllTables.Name = "pnlAllTables"
        Me.pnlAllTables.Size = New System.Drawing.Size(312, 578)
        Me.pnlAllTables.TabIndex = 0
        '
        'pnlTools
        '
        Me.pnlTools.Controls.Add(Me.pnlAllTables)
        Me.pnlTools.Controls.Add(Me.pnlCalendar)
        Me.pnlTools.Controls.Add(Me.pnlUpper)
        Me.pnlTools.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTools.Location = New System.Drawing.Point(710, 40)
        Me.pnlTools.Name = "pnlTools"
        Me.pnlTools.Size = New System.Drawing.Size(312, 807)
        Me.pnlTools.TabIndex = 1
        '
        'pnlCalendar
        '
        Me.pnlCalendar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCalendar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCalendar.Location = New System.Drawing.Point(0, 0)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(312, 229)
        Me.pnlCalendar.TabIndex = 133
        '
        'pnlUpper
        '
        Me.pnlUpper.BackgroundImage = CType(resources.GetObject("pnlUpper.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpper.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpper.Name = "pnlUpper"
        Me.pnlUpper.Size = New System.Drawing.Size(299, 27)
        Me.pnlUpper.TabIndex = 135
        '
        'pnlToolsLower
        '
        Me.pnlToolsLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlToolsLower.Controls.Add(Me.rbnRealTime)
        Me.pnlToolsLower.Controls.Add(Me.rbnSimulate)
        Me.pnlToolsLower.Controls.Add(Me.rbnEdit)
        Me.pnlToolsLower.Controls.Add(Me.Label4)
        Me.pnlToolsLower.Controls.Add(Me.cmbState)
        Me.pnlToolsLower.Controls.Add(Me.Label3)
        Me.pnlToolsLower.Controls.Add(Me.lblState)
        Me.pnlToolsLower.Controls.Add(Me.cmbAudioDevices)
        Me.pnlToolsLower.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlToolsLower.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolsLower.Name = "pnlToolsLower"
        Me.pnlToolsLower.Size = New System.Drawing.Size(308, 574)
        Me.pnlToolsLower.TabIndex = 134
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(65, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(112, 22)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "מצבי שליטה באירועים"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Items.AddRange(New Object() {"מצב עריכה", "מצב סימולציה", "מצב זמן אמת"})
        Me.cmbState.Location = New System.Drawing.Point(294, 18)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbState.Size = New System.Drawing.Size(2, 12)
        Me.cmbState.TabIndex = 133
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(86, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(112, 22)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "רשימת התקני השמע"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblState
        '
        Me.lblState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblState.Location = New System.Drawing.Point(23, 82)
        Me.lblState.Name = "lblState"
        Me.lblState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblState.Size = New System.Drawing.Size(222, 37)
        Me.lblState.TabIndex = 128
        Me.lblState.Text = "Label14"
        '
        'cmbAudioDevices
        '
        Me.cmbAudioDevices.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cmbAudioDevices.FormattingEnabled = True
        Me.cmbAudioDevices.Location = New System.Drawing.Point(23, 153)
        Me.cmbAudioDevices.Name = "cmbAudioDevices"
        Me.cmbAudioDevices.Size = New System.Drawing.Size(222, 21)
        Me.cmbAudioDevices.TabIndex = 130
        '
        'pnlDates
        '
        Me.pnlDates.BackColor = System.Drawing.SystemColors.Control
        Me.pnlDates.BackgroundImage = CType(resources.GetObject("pnlDates.BackgroundImage"), System.Drawing.Image)
        Me.pnlDates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDates.Controls.Add(Label1)
        Me.pnlDates.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDates.Location = New System.Drawing.Point(0, 0)
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(1022, 40)
        Me.pnlDates.TabIndex = 24
        '
        'pnlSplit
        '
        Me.pnlSplit.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSplit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSplit.Location = New System.Drawing.Point(709, 40)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(1, 807)
        Me.pnlSplit.TabIndex = 3
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.pnlOneTable)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 40)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(709, 807)
        Me.pnlLeft.TabIndex = 25
        '
        'pnlOneTable
        '
        Me.pnlOneTable.BackColor = System.Drawing.Color.CornflowerBlue
        Me.pnlOneTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOneTable.Location = New System.Drawing.Point(0, 0)
        Me.pnlOneTable.Name = "pnlOneTable"
        Me.pnlOneTable.Size = New System.Drawing.Size(709, 807)
        Me.pnlOneTable.TabIndex = 135
        '
        'rbnEdit
        '
        Me.rbnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnEdit.Location = New System.Drawing.Point(30, 44)
        Me.rbnEdit.Name = "rbnEdit"
        Me.rbnEdit.Size = New System.Drawing.Size(66, 26)
        Me.rbnEdit.TabIndex = 135
        Me.rbnEdit.TabStop = True
        Me.rbnEdit.Text = "עריכה"
        Me.rbnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbnEdit.UseVisualStyleBackColor = True
        '
        'rbnSimulate
        '
        Me.rbnSimulate.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnSimulate.Location = New System.Drawing.Point(112, 44)
        Me.rbnSimulate.Name = "rbnSimulate"
        Me.rbnSimulate.Size = New System.Drawing.Size(66, 26)
        Me.rbnSimulate.TabIndex = 136
        Me.rbnSimulate.TabStop = True
        Me.rbnSimulate.Text = "סימולציה"
        Me.rbnSimulate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbnSimulate.UseVisualStyleBackColor = True
        '
        'rbnRealTime
        '
        Me.rbnRealTime.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnRealTime.Location = New System.Drawing.Point(190, 44)
        Me.rbnRealTime.Name = "rbnRealTime"
        Me.rbnRealTime.Size = New System.Drawing.Size(66, 26)
        Me.rbnRealTime.TabIndex = 137
        Me.rbnRealTime.TabStop = True
        Me.rbnRealTime.Text = "זמן אמת"
        Me.rbnRealTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbnRealTime.UseVisualStyleBackColor = True
        '
        'ucAlarms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlTools)
        Me.Controls.Add(Me.pnlSplit)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlDates)
        Me.Name = "ucAlarms"
        Me.Size = New System.Drawing.Size(1022, 847)
        Me.pnlAllTables.ResumeLayout(False)
        Me.pnlTools.ResumeLayout(False)
        Me.pnlToolsLower.ResumeLayout(False)
        Me.pnlDates.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAllTables As System.Windows.Forms.Panel
    Friend WithEvents pnlTools As System.Windows.Forms.Panel
    Friend WithEvents cmbAudioDevices As System.Windows.Forms.ComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents pnlToolsLower As System.Windows.Forms.Panel
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents pnlUpper As System.Windows.Forms.Panel
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlOneTable As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents rbnRealTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSimulate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnEdit As System.Windows.Forms.RadioButton

End Class
