<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditZmanimTable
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditZmanimTable))
        Me.TxtPlaceName = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbApply = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbView = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddZman = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDeleteZman = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPaste = New System.Windows.Forms.ToolStripButton()
        Me.txtTableName = New System.Windows.Forms.TextBox()
        Me.lblTimeName = New System.Windows.Forms.Label()
        Me.txtZmanName = New System.Windows.Forms.TextBox()
        Me.txtRelativeHoursAddition = New System.Windows.Forms.TextBox()
        Me.lblRelativeHours = New System.Windows.Forms.Label()
        Me.lblMinutesAddition = New System.Windows.Forms.Label()
        Me.txtFixedMinutesAddition = New System.Windows.Forms.TextBox()
        Me.grpRelativeHour = New System.Windows.Forms.GroupBox()
        Me.txtEndTimeView = New System.Windows.Forms.TextBox()
        Me.txtStartTimeView = New System.Windows.Forms.TextBox()
        Me.lblRelHoursForDay = New System.Windows.Forms.Label()
        Me.lblEndTime = New System.Windows.Forms.Label()
        Me.lblStartTime = New System.Windows.Forms.Label()
        Me.txtEndTime = New System.Windows.Forms.TextBox()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.nudRelHoursForDay = New System.Windows.Forms.NumericUpDown()
        Me.btnEditEndTime = New System.Windows.Forms.Button()
        Me.btnEditStartTime = New System.Windows.Forms.Button()
        Me.lblBaseTime = New System.Windows.Forms.Label()
        Me.chkSpecialLoaction = New System.Windows.Forms.CheckBox()
        Me.btnEditBaseTime = New System.Windows.Forms.Button()
        Me.txtBaseTime = New System.Windows.Forms.TextBox()
        Me.grpLocation = New System.Windows.Forms.GroupBox()
        Me.LblRegion = New System.Windows.Forms.Label()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.lblSpecialLoction = New System.Windows.Forms.Label()
        Me.lblLocationName = New System.Windows.Forms.Label()
        Me.btnSelectLocation = New System.Windows.Forms.Button()
        Me.grpProperties = New System.Windows.Forms.GroupBox()
        Me.chkSubtractMinutesByPlaceDT = New System.Windows.Forms.CheckBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.lblFrom_1_to_7 = New System.Windows.Forms.Label()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.chkFrom_1_to_7 = New System.Windows.Forms.CheckBox()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.txtDetails = New System.Windows.Forms.TextBox()
        Me.txtBaseTimeView = New System.Windows.Forms.TextBox()
        Me.lblDisplayOption = New System.Windows.Forms.Label()
        Me.btnViewOption = New System.Windows.Forms.Button()
        Me.txtViewOption = New System.Windows.Forms.TextBox()
        Me.grpSpecialDay = New System.Windows.Forms.GroupBox()
        Me.lblEarliest = New System.Windows.Forms.Label()
        Me.chkEarliest = New System.Windows.Forms.CheckBox()
        Me.cmbSpecialDay = New System.Windows.Forms.ComboBox()
        Me.lblSpecialDay = New System.Windows.Forms.Label()
        Me.grpTodayTommorow = New System.Windows.Forms.GroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.chkDisplay = New System.Windows.Forms.CheckBox()
        Me.CmbSpDayTomorrow = New System.Windows.Forms.ComboBox()
        Me.CmbSpDayToday = New System.Windows.Forms.ComboBox()
        Me.lblToday = New System.Windows.Forms.Label()
        Me.lblTommorow = New System.Windows.Forms.Label()
        Me.lblTableName = New System.Windows.Forms.Label()
        Me.lblZmanimList = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstZmanim = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.grpRelativeHour.SuspendLayout()
        CType(Me.nudRelHoursForDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocation.SuspendLayout()
        Me.grpProperties.SuspendLayout()
        Me.grpSpecialDay.SuspendLayout()
        Me.grpTodayTommorow.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPlaceName
        '
        Me.TxtPlaceName.Location = New System.Drawing.Point(90, 39)
        Me.TxtPlaceName.Name = "TxtPlaceName"
        Me.TxtPlaceName.ReadOnly = True
        Me.TxtPlaceName.Size = New System.Drawing.Size(138, 21)
        Me.TxtPlaceName.TabIndex = 18
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOK, Me.ToolStripSeparator10, Me.tsbApply, Me.ToolStripSeparator2, Me.tsbView, Me.ToolStripSeparator3, Me.tsbAddZman, Me.ToolStripSeparator4, Me.tsbDeleteZman, Me.ToolStripSeparator5, Me.tsbNew, Me.ToolStripSeparator7, Me.tsbOpen, Me.ToolStripSeparator8, Me.tsbSave, Me.ToolStripSeparator9, Me.tsbSaveAs, Me.ToolStripSeparator1, Me.tsbCopy, Me.ToolStripSeparator6, Me.tsbPaste})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(648, 25)
        Me.ToolStrip1.TabIndex = 71
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbOK
        '
        Me.tsbOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbOK.Image = CType(resources.GetObject("tsbOK.Image"), System.Drawing.Image)
        Me.tsbOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOK.Name = "tsbOK"
        Me.tsbOK.Size = New System.Drawing.Size(28, 22)
        Me.tsbOK.Text = "OK"
        Me.tsbOK.ToolTipText = "Save Database & Close"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'tsbApply
        '
        Me.tsbApply.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbApply.Image = CType(resources.GetObject("tsbApply.Image"), System.Drawing.Image)
        Me.tsbApply.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbApply.Name = "tsbApply"
        Me.tsbApply.Size = New System.Drawing.Size(40, 22)
        Me.tsbApply.Text = "Apply"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbView
        '
        Me.tsbView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbView.Image = CType(resources.GetObject("tsbView.Image"), System.Drawing.Image)
        Me.tsbView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbView.Name = "tsbView"
        Me.tsbView.Size = New System.Drawing.Size(37, 22)
        Me.tsbView.Text = "View"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddZman
        '
        Me.tsbAddZman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbAddZman.Image = CType(resources.GetObject("tsbAddZman.Image"), System.Drawing.Image)
        Me.tsbAddZman.ImageTransparentColor = System.Drawing.Color.White
        Me.tsbAddZman.Name = "tsbAddZman"
        Me.tsbAddZman.Size = New System.Drawing.Size(48, 22)
        Me.tsbAddZman.Text = "Add"
        Me.tsbAddZman.ToolTipText = "Add New Zman"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDeleteZman
        '
        Me.tsbDeleteZman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbDeleteZman.Image = CType(resources.GetObject("tsbDeleteZman.Image"), System.Drawing.Image)
        Me.tsbDeleteZman.Name = "tsbDeleteZman"
        Me.tsbDeleteZman.RightToLeftAutoMirrorImage = True
        Me.tsbDeleteZman.Size = New System.Drawing.Size(49, 22)
        Me.tsbDeleteZman.Text = "Del."
        Me.tsbDeleteZman.ToolTipText = "Delete Zman"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNew
        '
        Me.tsbNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbNew.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.tsbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(52, 22)
        Me.tsbNew.Text = "New"
        Me.tsbNew.ToolTipText = "New Zmanim Database "
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOpen
        '
        Me.tsbOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(57, 22)
        Me.tsbOpen.Text = "Open"
        Me.tsbOpen.ToolTipText = "Open Database"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSave
        '
        Me.tsbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(54, 22)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.ToolTipText = "Save Database"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSaveAs
        '
        Me.tsbSaveAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbSaveAs.Image = CType(resources.GetObject("tsbSaveAs.Image"), System.Drawing.Image)
        Me.tsbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAs.Name = "tsbSaveAs"
        Me.tsbSaveAs.Size = New System.Drawing.Size(70, 22)
        Me.tsbSaveAs.Text = "Save as"
        Me.tsbSaveAs.ToolTipText = "Save Database as"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator1.Visible = False
        '
        'tsbCopy
        '
        Me.tsbCopy.Image = CType(resources.GetObject("tsbCopy.Image"), System.Drawing.Image)
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(54, 22)
        Me.tsbCopy.Text = "&Copy"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPaste
        '
        Me.tsbPaste.Image = CType(resources.GetObject("tsbPaste.Image"), System.Drawing.Image)
        Me.tsbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPaste.Name = "tsbPaste"
        Me.tsbPaste.Size = New System.Drawing.Size(57, 22)
        Me.tsbPaste.Text = "&Paste"
        '
        'txtTableName
        '
        Me.txtTableName.Location = New System.Drawing.Point(4, 51)
        Me.txtTableName.Name = "txtTableName"
        Me.txtTableName.Size = New System.Drawing.Size(186, 21)
        Me.txtTableName.TabIndex = 23
        '
        'lblTimeName
        '
        Me.lblTimeName.Location = New System.Drawing.Point(10, 16)
        Me.lblTimeName.Name = "lblTimeName"
        Me.lblTimeName.Size = New System.Drawing.Size(121, 23)
        Me.lblTimeName.TabIndex = 73
        Me.lblTimeName.Text = "Time Name"
        Me.lblTimeName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZmanName
        '
        Me.txtZmanName.Location = New System.Drawing.Point(152, 16)
        Me.txtZmanName.Name = "txtZmanName"
        Me.txtZmanName.Size = New System.Drawing.Size(199, 21)
        Me.txtZmanName.TabIndex = 0
        Me.txtZmanName.Text = "dasd"
        '
        'txtRelativeHoursAddition
        '
        Me.txtRelativeHoursAddition.Location = New System.Drawing.Point(191, 191)
        Me.txtRelativeHoursAddition.Name = "txtRelativeHoursAddition"
        Me.txtRelativeHoursAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRelativeHoursAddition.Size = New System.Drawing.Size(159, 21)
        Me.txtRelativeHoursAddition.TabIndex = 9
        '
        'lblRelativeHours
        '
        Me.lblRelativeHours.Location = New System.Drawing.Point(7, 191)
        Me.lblRelativeHours.Name = "lblRelativeHours"
        Me.lblRelativeHours.Size = New System.Drawing.Size(177, 21)
        Me.lblRelativeHours.TabIndex = 76
        Me.lblRelativeHours.Text = "Relative Hours Addition"
        Me.lblRelativeHours.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinutesAddition
        '
        Me.lblMinutesAddition.Location = New System.Drawing.Point(7, 161)
        Me.lblMinutesAddition.Name = "lblMinutesAddition"
        Me.lblMinutesAddition.Size = New System.Drawing.Size(177, 21)
        Me.lblMinutesAddition.TabIndex = 79
        Me.lblMinutesAddition.Text = "Minutes Add."
        Me.lblMinutesAddition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFixedMinutesAddition
        '
        Me.txtFixedMinutesAddition.Location = New System.Drawing.Point(193, 164)
        Me.txtFixedMinutesAddition.Name = "txtFixedMinutesAddition"
        Me.txtFixedMinutesAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFixedMinutesAddition.Size = New System.Drawing.Size(91, 21)
        Me.txtFixedMinutesAddition.TabIndex = 8
        '
        'grpRelativeHour
        '
        Me.grpRelativeHour.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpRelativeHour.Controls.Add(Me.txtEndTimeView)
        Me.grpRelativeHour.Controls.Add(Me.txtStartTimeView)
        Me.grpRelativeHour.Controls.Add(Me.lblRelHoursForDay)
        Me.grpRelativeHour.Controls.Add(Me.lblEndTime)
        Me.grpRelativeHour.Controls.Add(Me.lblStartTime)
        Me.grpRelativeHour.Controls.Add(Me.txtEndTime)
        Me.grpRelativeHour.Controls.Add(Me.txtStartTime)
        Me.grpRelativeHour.Controls.Add(Me.nudRelHoursForDay)
        Me.grpRelativeHour.Controls.Add(Me.btnEditEndTime)
        Me.grpRelativeHour.Controls.Add(Me.btnEditStartTime)
        Me.grpRelativeHour.Location = New System.Drawing.Point(4, 231)
        Me.grpRelativeHour.Name = "grpRelativeHour"
        Me.grpRelativeHour.Size = New System.Drawing.Size(443, 115)
        Me.grpRelativeHour.TabIndex = 81
        Me.grpRelativeHour.TabStop = False
        Me.grpRelativeHour.Text = "Relative Hour"
        '
        'txtEndTimeView
        '
        Me.txtEndTimeView.Location = New System.Drawing.Point(98, 54)
        Me.txtEndTimeView.Name = "txtEndTimeView"
        Me.txtEndTimeView.ReadOnly = True
        Me.txtEndTimeView.Size = New System.Drawing.Size(245, 21)
        Me.txtEndTimeView.TabIndex = 12
        '
        'txtStartTimeView
        '
        Me.txtStartTimeView.Location = New System.Drawing.Point(98, 25)
        Me.txtStartTimeView.Name = "txtStartTimeView"
        Me.txtStartTimeView.ReadOnly = True
        Me.txtStartTimeView.Size = New System.Drawing.Size(245, 21)
        Me.txtStartTimeView.TabIndex = 10
        '
        'lblRelHoursForDay
        '
        Me.lblRelHoursForDay.Location = New System.Drawing.Point(133, 87)
        Me.lblRelHoursForDay.Name = "lblRelHoursForDay"
        Me.lblRelHoursForDay.Size = New System.Drawing.Size(140, 20)
        Me.lblRelHoursForDay.TabIndex = 96
        Me.lblRelHoursForDay.Text = "Relative Hours For Day"
        '
        'lblEndTime
        '
        Me.lblEndTime.Location = New System.Drawing.Point(7, 54)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(91, 23)
        Me.lblEndTime.TabIndex = 95
        Me.lblEndTime.Text = "End Time"
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartTime
        '
        Me.lblStartTime.Location = New System.Drawing.Point(7, 24)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(91, 23)
        Me.lblStartTime.TabIndex = 94
        Me.lblStartTime.Text = "Start Time"
        Me.lblStartTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEndTime
        '
        Me.txtEndTime.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtEndTime.Location = New System.Drawing.Point(83, 54)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.ReadOnly = True
        Me.txtEndTime.Size = New System.Drawing.Size(11, 21)
        Me.txtEndTime.TabIndex = 93
        '
        'txtStartTime
        '
        Me.txtStartTime.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtStartTime.Location = New System.Drawing.Point(68, 24)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.ReadOnly = True
        Me.txtStartTime.Size = New System.Drawing.Size(23, 21)
        Me.txtStartTime.TabIndex = 92
        '
        'nudRelHoursForDay
        '
        Me.nudRelHoursForDay.Location = New System.Drawing.Point(280, 83)
        Me.nudRelHoursForDay.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudRelHoursForDay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRelHoursForDay.Name = "nudRelHoursForDay"
        Me.nudRelHoursForDay.Size = New System.Drawing.Size(64, 21)
        Me.nudRelHoursForDay.TabIndex = 14
        Me.nudRelHoursForDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnEditEndTime
        '
        Me.btnEditEndTime.Location = New System.Drawing.Point(362, 53)
        Me.btnEditEndTime.Name = "btnEditEndTime"
        Me.btnEditEndTime.Size = New System.Drawing.Size(55, 23)
        Me.btnEditEndTime.TabIndex = 13
        Me.btnEditEndTime.Text = "Edit"
        Me.btnEditEndTime.UseVisualStyleBackColor = True
        '
        'btnEditStartTime
        '
        Me.btnEditStartTime.Location = New System.Drawing.Point(362, 24)
        Me.btnEditStartTime.Name = "btnEditStartTime"
        Me.btnEditStartTime.Size = New System.Drawing.Size(55, 23)
        Me.btnEditStartTime.TabIndex = 11
        Me.btnEditStartTime.Text = "Edit"
        Me.btnEditStartTime.UseVisualStyleBackColor = True
        '
        'lblBaseTime
        '
        Me.lblBaseTime.Location = New System.Drawing.Point(10, 128)
        Me.lblBaseTime.Name = "lblBaseTime"
        Me.lblBaseTime.Size = New System.Drawing.Size(91, 23)
        Me.lblBaseTime.TabIndex = 84
        Me.lblBaseTime.Text = "Base Time"
        Me.lblBaseTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSpecialLoaction
        '
        Me.chkSpecialLoaction.AutoSize = True
        Me.chkSpecialLoaction.Location = New System.Drawing.Point(30, 47)
        Me.chkSpecialLoaction.Name = "chkSpecialLoaction"
        Me.chkSpecialLoaction.Size = New System.Drawing.Size(15, 14)
        Me.chkSpecialLoaction.TabIndex = 20
        Me.chkSpecialLoaction.UseVisualStyleBackColor = True
        '
        'btnEditBaseTime
        '
        Me.btnEditBaseTime.Location = New System.Drawing.Point(363, 130)
        Me.btnEditBaseTime.Name = "btnEditBaseTime"
        Me.btnEditBaseTime.Size = New System.Drawing.Size(55, 23)
        Me.btnEditBaseTime.TabIndex = 7
        Me.btnEditBaseTime.Text = "Edit"
        Me.btnEditBaseTime.UseVisualStyleBackColor = True
        '
        'txtBaseTime
        '
        Me.txtBaseTime.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtBaseTime.Location = New System.Drawing.Point(75, 128)
        Me.txtBaseTime.Name = "txtBaseTime"
        Me.txtBaseTime.ReadOnly = True
        Me.txtBaseTime.Size = New System.Drawing.Size(23, 21)
        Me.txtBaseTime.TabIndex = 89
        '
        'grpLocation
        '
        Me.grpLocation.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpLocation.Controls.Add(Me.TxtPlaceName)
        Me.grpLocation.Controls.Add(Me.LblRegion)
        Me.grpLocation.Controls.Add(Me.txtRegion)
        Me.grpLocation.Controls.Add(Me.lblSpecialLoction)
        Me.grpLocation.Controls.Add(Me.lblLocationName)
        Me.grpLocation.Controls.Add(Me.btnSelectLocation)
        Me.grpLocation.Controls.Add(Me.chkSpecialLoaction)
        Me.grpLocation.Location = New System.Drawing.Point(4, 423)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(444, 66)
        Me.grpLocation.TabIndex = 90
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        '
        'LblRegion
        '
        Me.LblRegion.Location = New System.Drawing.Point(259, 16)
        Me.LblRegion.Name = "LblRegion"
        Me.LblRegion.Size = New System.Drawing.Size(84, 23)
        Me.LblRegion.TabIndex = 95
        Me.LblRegion.Text = "Region"
        Me.LblRegion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRegion
        '
        Me.txtRegion.Location = New System.Drawing.Point(259, 40)
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(85, 21)
        Me.txtRegion.TabIndex = 19
        '
        'lblSpecialLoction
        '
        Me.lblSpecialLoction.Location = New System.Drawing.Point(9, 16)
        Me.lblSpecialLoction.Name = "lblSpecialLoction"
        Me.lblSpecialLoction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecialLoction.Size = New System.Drawing.Size(67, 23)
        Me.lblSpecialLoction.TabIndex = 93
        Me.lblSpecialLoction.Text = "Special"
        Me.lblSpecialLoction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLocationName
        '
        Me.lblLocationName.Location = New System.Drawing.Point(90, 16)
        Me.lblLocationName.Name = "lblLocationName"
        Me.lblLocationName.Size = New System.Drawing.Size(138, 23)
        Me.lblLocationName.TabIndex = 92
        Me.lblLocationName.Text = "Name"
        Me.lblLocationName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectLocation
        '
        Me.btnSelectLocation.Location = New System.Drawing.Point(363, 37)
        Me.btnSelectLocation.Name = "btnSelectLocation"
        Me.btnSelectLocation.Size = New System.Drawing.Size(55, 24)
        Me.btnSelectLocation.TabIndex = 21
        Me.btnSelectLocation.Text = "Select"
        Me.btnSelectLocation.UseVisualStyleBackColor = True
        '
        'grpProperties
        '
        Me.grpProperties.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpProperties.Controls.Add(Me.chkSubtractMinutesByPlaceDT)
        Me.grpProperties.Controls.Add(Me.txtText)
        Me.grpProperties.Controls.Add(Me.btnMoveUp)
        Me.grpProperties.Controls.Add(Me.lblFrom_1_to_7)
        Me.grpProperties.Controls.Add(Me.btnMoveDown)
        Me.grpProperties.Controls.Add(Me.chkFrom_1_to_7)
        Me.grpProperties.Controls.Add(Me.btnDetails)
        Me.grpProperties.Controls.Add(Me.lblDetails)
        Me.grpProperties.Controls.Add(Me.txtDetails)
        Me.grpProperties.Controls.Add(Me.lblBaseTime)
        Me.grpProperties.Controls.Add(Me.txtBaseTime)
        Me.grpProperties.Controls.Add(Me.txtBaseTimeView)
        Me.grpProperties.Controls.Add(Me.lblMinutesAddition)
        Me.grpProperties.Controls.Add(Me.txtFixedMinutesAddition)
        Me.grpProperties.Controls.Add(Me.lblDisplayOption)
        Me.grpProperties.Controls.Add(Me.btnViewOption)
        Me.grpProperties.Controls.Add(Me.txtViewOption)
        Me.grpProperties.Controls.Add(Me.btnEditBaseTime)
        Me.grpProperties.Controls.Add(Me.lblRelativeHours)
        Me.grpProperties.Controls.Add(Me.txtRelativeHoursAddition)
        Me.grpProperties.Controls.Add(Me.txtZmanName)
        Me.grpProperties.Controls.Add(Me.lblTimeName)
        Me.grpProperties.Location = New System.Drawing.Point(3, 3)
        Me.grpProperties.Name = "grpProperties"
        Me.grpProperties.Size = New System.Drawing.Size(444, 222)
        Me.grpProperties.TabIndex = 91
        Me.grpProperties.TabStop = False
        Me.grpProperties.Text = "Properties"
        '
        'chkSubtractMinutesByPlaceDT
        '
        Me.chkSubtractMinutesByPlaceDT.AutoSize = True
        Me.chkSubtractMinutesByPlaceDT.Location = New System.Drawing.Point(303, 168)
        Me.chkSubtractMinutesByPlaceDT.Name = "chkSubtractMinutesByPlaceDT"
        Me.chkSubtractMinutesByPlaceDT.Size = New System.Drawing.Size(15, 14)
        Me.chkSubtractMinutesByPlaceDT.TabIndex = 113
        Me.chkSubtractMinutesByPlaceDT.UseVisualStyleBackColor = True
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(364, 16)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(73, 21)
        Me.txtText.TabIndex = 112
        Me.txtText.Text = "Text"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.BackgroundImage = My.Resources.Resources.ArrowUp
        Me.btnMoveUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMoveUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnMoveUp.Location = New System.Drawing.Point(421, 159)
        Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(18, 28)
        Me.btnMoveUp.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.btnMoveUp, "Move Up")
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'lblFrom_1_to_7
        '
        Me.lblFrom_1_to_7.Location = New System.Drawing.Point(42, 70)
        Me.lblFrom_1_to_7.Name = "lblFrom_1_to_7"
        Me.lblFrom_1_to_7.Size = New System.Drawing.Size(103, 23)
        Me.lblFrom_1_to_7.TabIndex = 111
        Me.lblFrom_1_to_7.Text = "From_1_to_7"
        Me.lblFrom_1_to_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMoveDown
        '
        Me.btnMoveDown.BackgroundImage = My.Resources.Resources.ArrowDown
        Me.btnMoveDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMoveDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnMoveDown.Location = New System.Drawing.Point(421, 191)
        Me.btnMoveDown.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(18, 28)
        Me.btnMoveDown.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.btnMoveDown, "Move Down")
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'chkFrom_1_to_7
        '
        Me.chkFrom_1_to_7.AutoSize = True
        Me.chkFrom_1_to_7.Location = New System.Drawing.Point(153, 75)
        Me.chkFrom_1_to_7.Name = "chkFrom_1_to_7"
        Me.chkFrom_1_to_7.Size = New System.Drawing.Size(15, 14)
        Me.chkFrom_1_to_7.TabIndex = 3
        Me.chkFrom_1_to_7.UseVisualStyleBackColor = True
        '
        'btnDetails
        '
        Me.btnDetails.Location = New System.Drawing.Point(363, 96)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(55, 23)
        Me.btnDetails.TabIndex = 5
        Me.btnDetails.Text = "Edit"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'lblDetails
        '
        Me.lblDetails.Location = New System.Drawing.Point(10, 98)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(135, 23)
        Me.lblDetails.TabIndex = 97
        Me.lblDetails.Text = "Details"
        Me.lblDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDetails
        '
        Me.txtDetails.Location = New System.Drawing.Point(152, 97)
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(199, 21)
        Me.txtDetails.TabIndex = 4
        '
        'txtBaseTimeView
        '
        Me.txtBaseTimeView.Location = New System.Drawing.Point(105, 132)
        Me.txtBaseTimeView.Name = "txtBaseTimeView"
        Me.txtBaseTimeView.ReadOnly = True
        Me.txtBaseTimeView.Size = New System.Drawing.Size(245, 21)
        Me.txtBaseTimeView.TabIndex = 6
        '
        'lblDisplayOption
        '
        Me.lblDisplayOption.Location = New System.Drawing.Point(10, 43)
        Me.lblDisplayOption.Name = "lblDisplayOption"
        Me.lblDisplayOption.Size = New System.Drawing.Size(138, 23)
        Me.lblDisplayOption.TabIndex = 93
        Me.lblDisplayOption.Text = "View Option"
        Me.lblDisplayOption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnViewOption
        '
        Me.btnViewOption.Location = New System.Drawing.Point(363, 45)
        Me.btnViewOption.Name = "btnViewOption"
        Me.btnViewOption.Size = New System.Drawing.Size(55, 23)
        Me.btnViewOption.TabIndex = 2
        Me.btnViewOption.Text = "Edit"
        Me.btnViewOption.UseVisualStyleBackColor = True
        '
        'txtViewOption
        '
        Me.txtViewOption.Location = New System.Drawing.Point(152, 46)
        Me.txtViewOption.Name = "txtViewOption"
        Me.txtViewOption.ReadOnly = True
        Me.txtViewOption.Size = New System.Drawing.Size(199, 21)
        Me.txtViewOption.TabIndex = 1
        '
        'grpSpecialDay
        '
        Me.grpSpecialDay.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpSpecialDay.Controls.Add(Me.lblEarliest)
        Me.grpSpecialDay.Controls.Add(Me.chkEarliest)
        Me.grpSpecialDay.Controls.Add(Me.cmbSpecialDay)
        Me.grpSpecialDay.Controls.Add(Me.lblSpecialDay)
        Me.grpSpecialDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpSpecialDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grpSpecialDay.Location = New System.Drawing.Point(3, 495)
        Me.grpSpecialDay.Name = "grpSpecialDay"
        Me.grpSpecialDay.Size = New System.Drawing.Size(445, 49)
        Me.grpSpecialDay.TabIndex = 107
        Me.grpSpecialDay.TabStop = False
        Me.grpSpecialDay.Text = "שייכות ליום  מסויים בשבוע"
        '
        'lblEarliest
        '
        Me.lblEarliest.Location = New System.Drawing.Point(324, 17)
        Me.lblEarliest.Name = "lblEarliest"
        Me.lblEarliest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEarliest.Size = New System.Drawing.Size(67, 23)
        Me.lblEarliest.TabIndex = 108
        Me.lblEarliest.Text = "Earliest"
        Me.lblEarliest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkEarliest
        '
        Me.chkEarliest.AutoSize = True
        Me.chkEarliest.Location = New System.Drawing.Point(303, 21)
        Me.chkEarliest.Name = "chkEarliest"
        Me.chkEarliest.Size = New System.Drawing.Size(15, 14)
        Me.chkEarliest.TabIndex = 107
        Me.chkEarliest.UseVisualStyleBackColor = True
        '
        'cmbSpecialDay
        '
        Me.cmbSpecialDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbSpecialDay.FormattingEnabled = True
        Me.cmbSpecialDay.Items.AddRange(New Object() {"None", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Shabat", "Erev Chag", "Chag "})
        Me.cmbSpecialDay.Location = New System.Drawing.Point(75, 17)
        Me.cmbSpecialDay.MaxDropDownItems = 10
        Me.cmbSpecialDay.Name = "cmbSpecialDay"
        Me.cmbSpecialDay.Size = New System.Drawing.Size(178, 21)
        Me.cmbSpecialDay.TabIndex = 22
        Me.cmbSpecialDay.Text = "None"
        '
        'lblSpecialDay
        '
        Me.lblSpecialDay.Location = New System.Drawing.Point(7, 16)
        Me.lblSpecialDay.Name = "lblSpecialDay"
        Me.lblSpecialDay.Size = New System.Drawing.Size(91, 23)
        Me.lblSpecialDay.TabIndex = 106
        Me.lblSpecialDay.Text = "SpecialDay"
        Me.lblSpecialDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTodayTommorow
        '
        Me.grpTodayTommorow.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpTodayTommorow.Controls.Add(Me.lblDisplay)
        Me.grpTodayTommorow.Controls.Add(Me.chkDisplay)
        Me.grpTodayTommorow.Controls.Add(Me.CmbSpDayTomorrow)
        Me.grpTodayTommorow.Controls.Add(Me.CmbSpDayToday)
        Me.grpTodayTommorow.Controls.Add(Me.lblToday)
        Me.grpTodayTommorow.Controls.Add(Me.lblTommorow)
        Me.grpTodayTommorow.Location = New System.Drawing.Point(4, 350)
        Me.grpTodayTommorow.Name = "grpTodayTommorow"
        Me.grpTodayTommorow.Size = New System.Drawing.Size(443, 67)
        Me.grpTodayTommorow.TabIndex = 94
        Me.grpTodayTommorow.TabStop = False
        Me.grpTodayTommorow.Text = "תנאי התצוגה"
        '
        'lblDisplay
        '
        Me.lblDisplay.Location = New System.Drawing.Point(4, 17)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(63, 23)
        Me.lblDisplay.TabIndex = 109
        Me.lblDisplay.Text = "Display"
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkDisplay
        '
        Me.chkDisplay.AutoSize = True
        Me.chkDisplay.Location = New System.Drawing.Point(30, 45)
        Me.chkDisplay.Name = "chkDisplay"
        Me.chkDisplay.Size = New System.Drawing.Size(15, 14)
        Me.chkDisplay.TabIndex = 16
        Me.chkDisplay.UseVisualStyleBackColor = True
        '
        'CmbSpDayTomorrow
        '
        Me.CmbSpDayTomorrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbSpDayTomorrow.FormattingEnabled = True
        Me.CmbSpDayTomorrow.Items.AddRange(New Object() {"Yom Chol", "Chol HaMo'ed", "Yom Chol/Chol HaMo'ed", "Shabbath", "Yom Tov", "Shabbath/Yom Tov", "Every Day", "Tzom", "Yom Chol/Tzom/Chol HaMo'ed"})
        Me.CmbSpDayTomorrow.Location = New System.Drawing.Point(139, 39)
        Me.CmbSpDayTomorrow.MaxDropDownItems = 10
        Me.CmbSpDayTomorrow.Name = "CmbSpDayTomorrow"
        Me.CmbSpDayTomorrow.Size = New System.Drawing.Size(178, 21)
        Me.CmbSpDayTomorrow.TabIndex = 17
        '
        'CmbSpDayToday
        '
        Me.CmbSpDayToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbSpDayToday.FormattingEnabled = True
        Me.CmbSpDayToday.Items.AddRange(New Object() {"Yom Chol", "Chol HaMo'ed", "Yom Chol/Chol HaMo'ed", "Shabbath", "Yom Tov", "Shabbath/Yom Tov", "Every Day", "Tzom", "Yom Chol/Tzom/Chol HaMo'ed"})
        Me.CmbSpDayToday.Location = New System.Drawing.Point(139, 11)
        Me.CmbSpDayToday.MaxDropDownItems = 10
        Me.CmbSpDayToday.Name = "CmbSpDayToday"
        Me.CmbSpDayToday.Size = New System.Drawing.Size(178, 21)
        Me.CmbSpDayToday.TabIndex = 15
        '
        'lblToday
        '
        Me.lblToday.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblToday.Location = New System.Drawing.Point(88, 17)
        Me.lblToday.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblToday.Name = "lblToday"
        Me.lblToday.Size = New System.Drawing.Size(44, 21)
        Me.lblToday.TabIndex = 106
        Me.lblToday.Text = "היום"
        Me.lblToday.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTommorow
        '
        Me.lblTommorow.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lblTommorow.Location = New System.Drawing.Point(88, 42)
        Me.lblTommorow.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTommorow.Name = "lblTommorow"
        Me.lblTommorow.Size = New System.Drawing.Size(44, 21)
        Me.lblTommorow.TabIndex = 107
        Me.lblTommorow.Text = "מחר"
        Me.lblTommorow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTableName
        '
        Me.lblTableName.Location = New System.Drawing.Point(4, 30)
        Me.lblTableName.Name = "lblTableName"
        Me.lblTableName.Size = New System.Drawing.Size(186, 18)
        Me.lblTableName.TabIndex = 92
        Me.lblTableName.Text = "Table Name"
        Me.lblTableName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZmanimList
        '
        Me.lblZmanimList.Location = New System.Drawing.Point(7, 78)
        Me.lblZmanimList.Name = "lblZmanimList"
        Me.lblZmanimList.Size = New System.Drawing.Size(183, 19)
        Me.lblZmanimList.TabIndex = 93
        Me.lblZmanimList.Text = "Zmanim List"
        Me.lblZmanimList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(4, 505)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(186, 67)
        Me.lblWarning.TabIndex = 94
        Me.lblWarning.Text = "Warning! If you don't know all the properties , don't change nothing!"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lstZmanim
        '
        Me.lstZmanim.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstZmanim.FormattingEnabled = True
        Me.lstZmanim.ItemHeight = 16
        Me.lstZmanim.Location = New System.Drawing.Point(4, 98)
        Me.lstZmanim.Name = "lstZmanim"
        Me.lstZmanim.Size = New System.Drawing.Size(186, 404)
        Me.lstZmanim.TabIndex = 24
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grpRelativeHour)
        Me.Panel1.Controls.Add(Me.grpLocation)
        Me.Panel1.Controls.Add(Me.grpSpecialDay)
        Me.Panel1.Controls.Add(Me.grpTodayTommorow)
        Me.Panel1.Controls.Add(Me.grpProperties)
        Me.Panel1.Location = New System.Drawing.Point(196, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(451, 550)
        Me.Panel1.TabIndex = 108
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblFileName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFileName.Location = New System.Drawing.Point(0, 575)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(648, 33)
        Me.lblFileName.TabIndex = 109
        Me.lblFileName.Text = "File" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmEditZmanimTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(648, 608)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lstZmanim)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblZmanimList)
        Me.Controls.Add(Me.lblTableName)
        Me.Controls.Add(Me.txtTableName)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmEditZmanimTable"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Zmanim Table"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpRelativeHour.ResumeLayout(False)
        Me.grpRelativeHour.PerformLayout()
        CType(Me.nudRelHoursForDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.grpProperties.ResumeLayout(False)
        Me.grpProperties.PerformLayout()
        Me.grpSpecialDay.ResumeLayout(False)
        Me.grpSpecialDay.PerformLayout()
        Me.grpTodayTommorow.ResumeLayout(False)
        Me.grpTodayTommorow.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPlaceName As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbApply As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAddZman As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDeleteZman As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTableName As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeName As System.Windows.Forms.Label
    Friend WithEvents txtZmanName As System.Windows.Forms.TextBox
    Friend WithEvents txtRelativeHoursAddition As System.Windows.Forms.TextBox
    Friend WithEvents lblRelativeHours As System.Windows.Forms.Label
    Friend WithEvents lblMinutesAddition As System.Windows.Forms.Label
    Friend WithEvents txtFixedMinutesAddition As System.Windows.Forms.TextBox
    Friend WithEvents grpRelativeHour As System.Windows.Forms.GroupBox
    Friend WithEvents lblBaseTime As System.Windows.Forms.Label
    Friend WithEvents chkSpecialLoaction As System.Windows.Forms.CheckBox
    Friend WithEvents btnEditBaseTime As System.Windows.Forms.Button
    Friend WithEvents nudRelHoursForDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnEditEndTime As System.Windows.Forms.Button
    Friend WithEvents btnEditStartTime As System.Windows.Forms.Button
    Friend WithEvents lblRelHoursForDay As System.Windows.Forms.Label
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseTime As System.Windows.Forms.TextBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectLocation As System.Windows.Forms.Button
    Friend WithEvents lblLocationName As System.Windows.Forms.Label
    Friend WithEvents grpProperties As System.Windows.Forms.GroupBox
    Friend WithEvents lblTableName As System.Windows.Forms.Label
    Friend WithEvents lblZmanimList As System.Windows.Forms.Label
    Friend WithEvents lblSpecialLoction As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnViewOption As System.Windows.Forms.Button
    Friend WithEvents txtViewOption As System.Windows.Forms.TextBox
    Friend WithEvents lblDisplayOption As System.Windows.Forms.Label
    Friend WithEvents grpTodayTommorow As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtBaseTimeView As System.Windows.Forms.TextBox
    Friend WithEvents txtStartTimeView As System.Windows.Forms.TextBox
    Friend WithEvents txtEndTimeView As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbView As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmbSpDayTomorrow As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSpDayToday As System.Windows.Forms.ComboBox
    Friend WithEvents lblToday As System.Windows.Forms.Label
    Friend WithEvents lblTommorow As System.Windows.Forms.Label
    Friend WithEvents chkDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents lstZmanim As System.Windows.Forms.ListBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents lblSpecialDay As System.Windows.Forms.Label
    Friend WithEvents cmbSpecialDay As System.Windows.Forms.ComboBox
    Friend WithEvents LblRegion As System.Windows.Forms.Label
    Friend WithEvents txtRegion As System.Windows.Forms.TextBox
    Friend WithEvents grpSpecialDay As System.Windows.Forms.GroupBox
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents lblFrom_1_to_7 As System.Windows.Forms.Label
    Friend WithEvents chkFrom_1_to_7 As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents chkSubtractMinutesByPlaceDT As System.Windows.Forms.CheckBox
    Friend WithEvents lblEarliest As System.Windows.Forms.Label
    Friend WithEvents chkEarliest As System.Windows.Forms.CheckBox

End Class
