<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPrivateEvents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPrivateEvents))
        Me.pnlUpper = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbAddEvent = New System.Windows.Forms.ToolStripButton()
        Me.tsbDeleteEvent = New System.Windows.Forms.ToolStripButton()
        Me.tss3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tss0 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.tsbOK = New System.Windows.Forms.ToolStripButton()
        Me.nudVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAlarmDuration = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDeleteAudio = New System.Windows.Forms.Button()
        Me.btnAddAudio = New System.Windows.Forms.Button()
        Me.lstFileNames = New System.Windows.Forms.ListBox()
        Me.btnBrowsePicture = New System.Windows.Forms.Button()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.cmbDateSort = New System.Windows.Forms.ComboBox()
        Me.pnlDates = New System.Windows.Forms.Panel()
        Me.pnlHebDate = New System.Windows.Forms.Panel()
        Me.cmbHebDay = New System.Windows.Forms.ComboBox()
        Me.cmbHebrwMonth = New System.Windows.Forms.ComboBox()
        Me.cmbHebrwYear = New System.Windows.Forms.ComboBox()
        Me.pnlCivilDate = New System.Windows.Forms.Panel()
        Me.cmbCivilDay = New System.Windows.Forms.ComboBox()
        Me.cmbCivilMonth = New System.Windows.Forms.ComboBox()
        Me.cmbCivilYear = New System.Windows.Forms.ComboBox()
        Me.cmbCalendarType = New System.Windows.Forms.ComboBox()
        Me.txtEventText = New System.Windows.Forms.TextBox()
        Me.pct1 = New System.Windows.Forms.PictureBox()
        Me.chkPictureEnable = New System.Windows.Forms.CheckBox()
        Me.chkTextEnable = New System.Windows.Forms.CheckBox()
        Me.chkAlarmEnable = New System.Windows.Forms.CheckBox()
        Me.txtPictureFilename = New System.Windows.Forms.TextBox()
        Me.dtpEndHour = New System.Windows.Forms.DateTimePicker()
        Me.cmbEndTimeKind = New System.Windows.Forms.ComboBox()
        Me.cmbDurationKind = New System.Windows.Forms.ComboBox()
        Me.txtAlarmAllFileNames = New System.Windows.Forms.TextBox()
        Me.cmbStartTimeKind = New System.Windows.Forms.ComboBox()
        Me.dtpStartHour = New System.Windows.Forms.DateTimePicker()
        Me.lblState = New System.Windows.Forms.Label()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.lstEvents = New System.Windows.Forms.ListBox()
        Me.pnlRightUper = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblTimeEnd = New System.Windows.Forms.Label()
        Me.lblTimeStart = New System.Windows.Forms.Label()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlDuration = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlAudio = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pnlPicture = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlTime = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlDateSort = New System.Windows.Forms.Panel()
        Me.cmbChangeDate = New System.Windows.Forms.ComboBox()
        Me.lblChangeDate = New System.Windows.Forms.Label()
        Me.lblDates = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlDayOfWeek = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblDayOfWeek = New System.Windows.Forms.Label()
        Me.chkDay7 = New System.Windows.Forms.CheckBox()
        Me.chkDay6 = New System.Windows.Forms.CheckBox()
        Me.chkDay5 = New System.Windows.Forms.CheckBox()
        Me.chkDay4 = New System.Windows.Forms.CheckBox()
        Me.chkDay3 = New System.Windows.Forms.CheckBox()
        Me.chkDay2 = New System.Windows.Forms.CheckBox()
        Me.chkDay1 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlName = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.pnlUpper.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.nudVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDates.SuspendLayout()
        Me.pnlHebDate.SuspendLayout()
        Me.pnlCivilDate.SuspendLayout()
        CType(Me.pct1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        Me.pnlRightUper.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.pnlDuration.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAudio.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPicture.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTime.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDateSort.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDayOfWeek.SuspendLayout()
        Me.pnlName.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlUpper
        '
        Me.pnlUpper.BackgroundImage = CType(resources.GetObject("pnlUpper.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUpper.Controls.Add(Me.ToolStrip1)
        Me.pnlUpper.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUpper.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpper.Name = "pnlUpper"
        Me.pnlUpper.Size = New System.Drawing.Size(820, 27)
        Me.pnlUpper.TabIndex = 87
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAddEvent, Me.tsbDeleteEvent, Me.tss3, Me.tsbNew, Me.tss2, Me.tsbOpen, Me.tss1, Me.tsbSave, Me.ToolStripSeparator3, Me.tss0, Me.tsbSaveAs, Me.tsbOK})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(180, 25)
        Me.ToolStrip1.TabIndex = 73
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbAddEvent
        '
        Me.tsbAddEvent.Enabled = False
        Me.tsbAddEvent.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbAddEvent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbAddEvent.Image = CType(resources.GetObject("tsbAddEvent.Image"), System.Drawing.Image)
        Me.tsbAddEvent.ImageTransparentColor = System.Drawing.Color.White
        Me.tsbAddEvent.Name = "tsbAddEvent"
        Me.tsbAddEvent.Size = New System.Drawing.Size(87, 22)
        Me.tsbAddEvent.Text = "הוסף אירוע"
        Me.tsbAddEvent.ToolTipText = "Add New Event"
        '
        'tsbDeleteEvent
        '
        Me.tsbDeleteEvent.Enabled = False
        Me.tsbDeleteEvent.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbDeleteEvent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbDeleteEvent.Image = CType(resources.GetObject("tsbDeleteEvent.Image"), System.Drawing.Image)
        Me.tsbDeleteEvent.Name = "tsbDeleteEvent"
        Me.tsbDeleteEvent.RightToLeftAutoMirrorImage = True
        Me.tsbDeleteEvent.Size = New System.Drawing.Size(84, 22)
        Me.tsbDeleteEvent.Text = "מחק אירוע"
        Me.tsbDeleteEvent.ToolTipText = "Delete Event"
        '
        'tss3
        '
        Me.tss3.Name = "tss3"
        Me.tss3.Size = New System.Drawing.Size(6, 25)
        Me.tss3.Visible = False
        '
        'tsbNew
        '
        Me.tsbNew.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbNew.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.tsbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(48, 22)
        Me.tsbNew.Text = "חדש"
        Me.tsbNew.ToolTipText = "פתח רשימת אירועים חדשה"
        Me.tsbNew.Visible = False
        '
        'tss2
        '
        Me.tss2.Name = "tss2"
        Me.tss2.Size = New System.Drawing.Size(6, 25)
        Me.tss2.Visible = False
        '
        'tsbOpen
        '
        Me.tsbOpen.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(53, 22)
        Me.tsbOpen.Text = "פתח"
        Me.tsbOpen.ToolTipText = "פתח רשימת אירועים"
        Me.tsbOpen.Visible = False
        '
        'tss1
        '
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(6, 25)
        Me.tss1.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(60, 22)
        Me.tsbSave.Text = "שמור "
        Me.tsbSave.ToolTipText = "שמור רשימת אירועים"
        Me.tsbSave.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tss0
        '
        Me.tss0.Name = "tss0"
        Me.tss0.Size = New System.Drawing.Size(6, 25)
        Me.tss0.Visible = False
        '
        'tsbSaveAs
        '
        Me.tsbSaveAs.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbSaveAs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbSaveAs.Image = CType(resources.GetObject("tsbSaveAs.Image"), System.Drawing.Image)
        Me.tsbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAs.Name = "tsbSaveAs"
        Me.tsbSaveAs.Size = New System.Drawing.Size(86, 22)
        Me.tsbSaveAs.Text = "שמור בשם"
        Me.tsbSaveAs.ToolTipText = "שמור רשימת אירועים בשם חדש"
        Me.tsbSaveAs.Visible = False
        '
        'tsbOK
        '
        Me.tsbOK.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tsbOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.tsbOK.Image = CType(resources.GetObject("tsbOK.Image"), System.Drawing.Image)
        Me.tsbOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOK.Name = "tsbOK"
        Me.tsbOK.Size = New System.Drawing.Size(53, 22)
        Me.tsbOK.Text = "אשר"
        Me.tsbOK.ToolTipText = "שמור רשימת אירועים וסגור חלון"
        Me.tsbOK.Visible = False
        '
        'nudVolume
        '
        Me.nudVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.nudVolume.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.nudVolume.Location = New System.Drawing.Point(42, 60)
        Me.nudVolume.Name = "nudVolume"
        Me.nudVolume.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.nudVolume.Size = New System.Drawing.Size(58, 24)
        Me.nudVolume.TabIndex = 182
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(151, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(43, 20)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "עוצמה"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmDuration
        '
        Me.lblAlarmDuration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAlarmDuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblAlarmDuration.Location = New System.Drawing.Point(67, 42)
        Me.lblAlarmDuration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlarmDuration.Name = "lblAlarmDuration"
        Me.lblAlarmDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarmDuration.Size = New System.Drawing.Size(40, 15)
        Me.lblAlarmDuration.TabIndex = 161
        Me.lblAlarmDuration.Text = "321"
        Me.lblAlarmDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(103, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(94, 27)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "זמן כולל בשניות"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeleteAudio
        '
        Me.btnDeleteAudio.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnDeleteAudio.BackgroundImage = CType(resources.GetObject("btnDeleteAudio.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteAudio.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnDeleteAudio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnDeleteAudio.Location = New System.Drawing.Point(70, 9)
        Me.btnDeleteAudio.Name = "btnDeleteAudio"
        Me.btnDeleteAudio.Size = New System.Drawing.Size(52, 24)
        Me.btnDeleteAudio.TabIndex = 179
        Me.btnDeleteAudio.Text = "מחק"
        Me.btnDeleteAudio.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnDeleteAudio.UseVisualStyleBackColor = False
        '
        'btnAddAudio
        '
        Me.btnAddAudio.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnAddAudio.BackgroundImage = CType(resources.GetObject("btnAddAudio.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddAudio.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnAddAudio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnAddAudio.Location = New System.Drawing.Point(142, 9)
        Me.btnAddAudio.Name = "btnAddAudio"
        Me.btnAddAudio.Size = New System.Drawing.Size(52, 24)
        Me.btnAddAudio.TabIndex = 178
        Me.btnAddAudio.Text = "הוסף"
        Me.btnAddAudio.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnAddAudio.UseVisualStyleBackColor = False
        '
        'lstFileNames
        '
        Me.lstFileNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstFileNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lstFileNames.FormattingEnabled = True
        Me.lstFileNames.Location = New System.Drawing.Point(215, 9)
        Me.lstFileNames.Name = "lstFileNames"
        Me.lstFileNames.Size = New System.Drawing.Size(168, 67)
        Me.lstFileNames.TabIndex = 177
        '
        'btnBrowsePicture
        '
        Me.btnBrowsePicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnBrowsePicture.BackgroundImage = CType(resources.GetObject("btnBrowsePicture.BackgroundImage"), System.Drawing.Image)
        Me.btnBrowsePicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBrowsePicture.FlatAppearance.BorderSize = 0
        Me.btnBrowsePicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowsePicture.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnBrowsePicture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnBrowsePicture.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnBrowsePicture.Location = New System.Drawing.Point(181, 24)
        Me.btnBrowsePicture.Name = "btnBrowsePicture"
        Me.btnBrowsePicture.Size = New System.Drawing.Size(52, 24)
        Me.btnBrowsePicture.TabIndex = 176
        Me.btnBrowsePicture.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnBrowsePicture.UseVisualStyleBackColor = False
        '
        'btnPlay
        '
        Me.btnPlay.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnPlay.BackgroundImage = CType(resources.GetObject("btnPlay.BackgroundImage"), System.Drawing.Image)
        Me.btnPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlay.FlatAppearance.BorderSize = 0
        Me.btnPlay.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnPlay.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnPlay.Location = New System.Drawing.Point(21, 9)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(31, 24)
        Me.btnPlay.TabIndex = 175
        Me.btnPlay.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnPlay.UseVisualStyleBackColor = False
        '
        'cmbDateSort
        '
        Me.cmbDateSort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbDateSort.FormattingEnabled = True
        Me.cmbDateSort.Location = New System.Drawing.Point(310, 27)
        Me.cmbDateSort.Name = "cmbDateSort"
        Me.cmbDateSort.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbDateSort.Size = New System.Drawing.Size(149, 21)
        Me.cmbDateSort.TabIndex = 163
        Me.cmbDateSort.Text = "בכל תאריך"
        '
        'pnlDates
        '
        Me.pnlDates.Controls.Add(Me.pnlHebDate)
        Me.pnlDates.Controls.Add(Me.pnlCivilDate)
        Me.pnlDates.Controls.Add(Me.cmbCalendarType)
        Me.pnlDates.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.pnlDates.Location = New System.Drawing.Point(7, 25)
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(288, 29)
        Me.pnlDates.TabIndex = 174
        '
        'pnlHebDate
        '
        Me.pnlHebDate.BackColor = System.Drawing.Color.White
        Me.pnlHebDate.Controls.Add(Me.cmbHebDay)
        Me.pnlHebDate.Controls.Add(Me.cmbHebrwMonth)
        Me.pnlHebDate.Controls.Add(Me.cmbHebrwYear)
        Me.pnlHebDate.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlHebDate.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.pnlHebDate.Location = New System.Drawing.Point(-224, 0)
        Me.pnlHebDate.Name = "pnlHebDate"
        Me.pnlHebDate.Size = New System.Drawing.Size(230, 29)
        Me.pnlHebDate.TabIndex = 108
        Me.pnlHebDate.Visible = False
        '
        'cmbHebDay
        '
        Me.cmbHebDay.FormattingEnabled = True
        Me.cmbHebDay.Location = New System.Drawing.Point(175, 0)
        Me.cmbHebDay.Name = "cmbHebDay"
        Me.cmbHebDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbHebDay.Size = New System.Drawing.Size(45, 23)
        Me.cmbHebDay.TabIndex = 0
        Me.cmbHebDay.Text = "כט"
        '
        'cmbHebrwMonth
        '
        Me.cmbHebrwMonth.FormattingEnabled = True
        Me.cmbHebrwMonth.Location = New System.Drawing.Point(90, 0)
        Me.cmbHebrwMonth.Name = "cmbHebrwMonth"
        Me.cmbHebrwMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbHebrwMonth.Size = New System.Drawing.Size(74, 23)
        Me.cmbHebrwMonth.TabIndex = 4
        Me.cmbHebrwMonth.Text = "אדר א'"
        '
        'cmbHebrwYear
        '
        Me.cmbHebrwYear.Enabled = False
        Me.cmbHebrwYear.FormattingEnabled = True
        Me.cmbHebrwYear.Location = New System.Drawing.Point(3, 0)
        Me.cmbHebrwYear.Name = "cmbHebrwYear"
        Me.cmbHebrwYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbHebrwYear.Size = New System.Drawing.Size(81, 23)
        Me.cmbHebrwYear.TabIndex = 6
        Me.cmbHebrwYear.Text = "בכל שנה"
        '
        'pnlCivilDate
        '
        Me.pnlCivilDate.Controls.Add(Me.cmbCivilDay)
        Me.pnlCivilDate.Controls.Add(Me.cmbCivilMonth)
        Me.pnlCivilDate.Controls.Add(Me.cmbCivilYear)
        Me.pnlCivilDate.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCivilDate.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.pnlCivilDate.Location = New System.Drawing.Point(6, 0)
        Me.pnlCivilDate.Name = "pnlCivilDate"
        Me.pnlCivilDate.Size = New System.Drawing.Size(229, 29)
        Me.pnlCivilDate.TabIndex = 109
        '
        'cmbCivilDay
        '
        Me.cmbCivilDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbCivilDay.FormattingEnabled = True
        Me.cmbCivilDay.Location = New System.Drawing.Point(175, 0)
        Me.cmbCivilDay.Name = "cmbCivilDay"
        Me.cmbCivilDay.Size = New System.Drawing.Size(45, 23)
        Me.cmbCivilDay.TabIndex = 0
        Me.cmbCivilDay.Text = "29"
        '
        'cmbCivilMonth
        '
        Me.cmbCivilMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbCivilMonth.FormattingEnabled = True
        Me.cmbCivilMonth.Location = New System.Drawing.Point(90, 0)
        Me.cmbCivilMonth.Name = "cmbCivilMonth"
        Me.cmbCivilMonth.Size = New System.Drawing.Size(74, 23)
        Me.cmbCivilMonth.TabIndex = 4
        Me.cmbCivilMonth.Text = "FEB"
        '
        'cmbCivilYear
        '
        Me.cmbCivilYear.Enabled = False
        Me.cmbCivilYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbCivilYear.FormattingEnabled = True
        Me.cmbCivilYear.Location = New System.Drawing.Point(3, 0)
        Me.cmbCivilYear.Name = "cmbCivilYear"
        Me.cmbCivilYear.Size = New System.Drawing.Size(81, 23)
        Me.cmbCivilYear.TabIndex = 6
        Me.cmbCivilYear.Text = "2010"
        '
        'cmbCalendarType
        '
        Me.cmbCalendarType.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmbCalendarType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbCalendarType.FormattingEnabled = True
        Me.cmbCalendarType.Items.AddRange(New Object() {"עברי", "לועזי"})
        Me.cmbCalendarType.Location = New System.Drawing.Point(235, 0)
        Me.cmbCalendarType.Name = "cmbCalendarType"
        Me.cmbCalendarType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbCalendarType.Size = New System.Drawing.Size(53, 23)
        Me.cmbCalendarType.TabIndex = 151
        Me.cmbCalendarType.Text = "עברי"
        '
        'txtEventText
        '
        Me.txtEventText.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtEventText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.txtEventText.Location = New System.Drawing.Point(150, 24)
        Me.txtEventText.Name = "txtEventText"
        Me.txtEventText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEventText.Size = New System.Drawing.Size(309, 24)
        Me.txtEventText.TabIndex = 159
        '
        'pct1
        '
        Me.pct1.BackgroundImage = CType(resources.GetObject("pct1.BackgroundImage"), System.Drawing.Image)
        Me.pct1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct1.Location = New System.Drawing.Point(-1, -2)
        Me.pct1.Name = "pct1"
        Me.pct1.Size = New System.Drawing.Size(98, 70)
        Me.pct1.TabIndex = 170
        Me.pct1.TabStop = False
        '
        'chkPictureEnable
        '
        Me.chkPictureEnable.Checked = True
        Me.chkPictureEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPictureEnable.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.chkPictureEnable.Location = New System.Drawing.Point(83, 27)
        Me.chkPictureEnable.Name = "chkPictureEnable"
        Me.chkPictureEnable.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPictureEnable.Size = New System.Drawing.Size(92, 19)
        Me.chkPictureEnable.TabIndex = 173
        Me.chkPictureEnable.Text = "תצוגה"
        Me.chkPictureEnable.UseVisualStyleBackColor = True
        '
        'chkTextEnable
        '
        Me.chkTextEnable.Checked = True
        Me.chkTextEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTextEnable.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.chkTextEnable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkTextEnable.Location = New System.Drawing.Point(-7, 12)
        Me.chkTextEnable.Name = "chkTextEnable"
        Me.chkTextEnable.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTextEnable.Size = New System.Drawing.Size(80, 48)
        Me.chkTextEnable.TabIndex = 160
        Me.chkTextEnable.Text = "תצוגת הטקסט"
        Me.chkTextEnable.UseVisualStyleBackColor = True
        '
        'chkAlarmEnable
        '
        Me.chkAlarmEnable.Checked = True
        Me.chkAlarmEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlarmEnable.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.chkAlarmEnable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkAlarmEnable.Location = New System.Drawing.Point(66, 13)
        Me.chkAlarmEnable.Name = "chkAlarmEnable"
        Me.chkAlarmEnable.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAlarmEnable.Size = New System.Drawing.Size(77, 44)
        Me.chkAlarmEnable.TabIndex = 169
        Me.chkAlarmEnable.Text = "ההתראה פעילה"
        Me.chkAlarmEnable.UseVisualStyleBackColor = True
        '
        'txtPictureFilename
        '
        Me.txtPictureFilename.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPictureFilename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.txtPictureFilename.Location = New System.Drawing.Point(242, 24)
        Me.txtPictureFilename.Multiline = True
        Me.txtPictureFilename.Name = "txtPictureFilename"
        Me.txtPictureFilename.ReadOnly = True
        Me.txtPictureFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPictureFilename.Size = New System.Drawing.Size(217, 24)
        Me.txtPictureFilename.TabIndex = 172
        Me.txtPictureFilename.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtpEndHour
        '
        Me.dtpEndHour.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.dtpEndHour.CalendarTrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.dtpEndHour.CustomFormat = "HH:mm:ss"
        Me.dtpEndHour.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtpEndHour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpEndHour.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.dtpEndHour.Location = New System.Drawing.Point(292, 35)
        Me.dtpEndHour.Name = "dtpEndHour"
        Me.dtpEndHour.ShowUpDown = True
        Me.dtpEndHour.Size = New System.Drawing.Size(100, 22)
        Me.dtpEndHour.TabIndex = 166
        '
        'cmbEndTimeKind
        '
        Me.cmbEndTimeKind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbEndTimeKind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbEndTimeKind.FormattingEnabled = True
        Me.cmbEndTimeKind.Location = New System.Drawing.Point(188, 35)
        Me.cmbEndTimeKind.Name = "cmbEndTimeKind"
        Me.cmbEndTimeKind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbEndTimeKind.Size = New System.Drawing.Size(98, 22)
        Me.cmbEndTimeKind.TabIndex = 165
        Me.cmbEndTimeKind.Text = "לפני השקיעה"
        '
        'cmbDurationKind
        '
        Me.cmbDurationKind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbDurationKind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbDurationKind.FormattingEnabled = True
        Me.cmbDurationKind.Location = New System.Drawing.Point(258, 13)
        Me.cmbDurationKind.Name = "cmbDurationKind"
        Me.cmbDurationKind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbDurationKind.Size = New System.Drawing.Size(134, 22)
        Me.cmbDurationKind.TabIndex = 167
        Me.cmbDurationKind.Text = "עד לסיום השיר"
        '
        'txtAlarmAllFileNames
        '
        Me.txtAlarmAllFileNames.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAlarmAllFileNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.txtAlarmAllFileNames.Location = New System.Drawing.Point(14, 315)
        Me.txtAlarmAllFileNames.Multiline = True
        Me.txtAlarmAllFileNames.Name = "txtAlarmAllFileNames"
        Me.txtAlarmAllFileNames.ReadOnly = True
        Me.txtAlarmAllFileNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlarmAllFileNames.Size = New System.Drawing.Size(3, 3)
        Me.txtAlarmAllFileNames.TabIndex = 168
        Me.txtAlarmAllFileNames.Text = "Shir.mp3"
        '
        'cmbStartTimeKind
        '
        Me.cmbStartTimeKind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbStartTimeKind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbStartTimeKind.FormattingEnabled = True
        Me.cmbStartTimeKind.Location = New System.Drawing.Point(188, 9)
        Me.cmbStartTimeKind.Name = "cmbStartTimeKind"
        Me.cmbStartTimeKind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbStartTimeKind.Size = New System.Drawing.Size(98, 22)
        Me.cmbStartTimeKind.TabIndex = 162
        Me.cmbStartTimeKind.Text = "כל היום"
        '
        'dtpStartHour
        '
        Me.dtpStartHour.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.dtpStartHour.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.dtpStartHour.CustomFormat = "HH:mm:ss"
        Me.dtpStartHour.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtpStartHour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpStartHour.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.dtpStartHour.Location = New System.Drawing.Point(293, 10)
        Me.dtpStartHour.Name = "dtpStartHour"
        Me.dtpStartHour.ShowUpDown = True
        Me.dtpStartHour.Size = New System.Drawing.Size(99, 22)
        Me.dtpStartHour.TabIndex = 164
        '
        'lblState
        '
        Me.lblState.BackColor = System.Drawing.Color.LightGray
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblState.Location = New System.Drawing.Point(0, 729)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(820, 22)
        Me.lblState.TabIndex = 0
        Me.lblState.Text = "lblState"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.White
        Me.pnlRight.Controls.Add(Me.lstEvents)
        Me.pnlRight.Controls.Add(Me.pnlRightUper)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(537, 27)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(283, 702)
        Me.pnlRight.TabIndex = 91
        '
        'lstEvents
        '
        Me.lstEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEvents.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lstEvents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lstEvents.FormattingEnabled = True
        Me.lstEvents.ItemHeight = 16
        Me.lstEvents.Items.AddRange(New Object() {"יארצייט לסבא שמעון", "יום הולדת לדני", "בר מצווה ליוסי"})
        Me.lstEvents.Location = New System.Drawing.Point(0, 31)
        Me.lstEvents.Margin = New System.Windows.Forms.Padding(4)
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstEvents.Size = New System.Drawing.Size(283, 671)
        Me.lstEvents.TabIndex = 107
        '
        'pnlRightUper
        '
        Me.pnlRightUper.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlRightUper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRightUper.Controls.Add(Me.lblTitle)
        Me.pnlRightUper.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRightUper.Location = New System.Drawing.Point(0, 0)
        Me.pnlRightUper.Name = "pnlRightUper"
        Me.pnlRightUper.Size = New System.Drawing.Size(283, 31)
        Me.pnlRightUper.TabIndex = 106
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTitle.Size = New System.Drawing.Size(283, 31)
        Me.lblTitle.TabIndex = 23
        Me.lblTitle.Text = "חודש כסלו"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTimeEnd
        '
        Me.lblTimeEnd.AutoSize = True
        Me.lblTimeEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        Me.lblTimeEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblTimeEnd.Location = New System.Drawing.Point(7, 37)
        Me.lblTimeEnd.Name = "lblTimeEnd"
        Me.lblTimeEnd.Size = New System.Drawing.Size(41, 7)
        Me.lblTimeEnd.TabIndex = 109
        Me.lblTimeEnd.Text = "lblTimeEnd"
        '
        'lblTimeStart
        '
        Me.lblTimeStart.AutoSize = True
        Me.lblTimeStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        Me.lblTimeStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblTimeStart.Location = New System.Drawing.Point(7, 10)
        Me.lblTimeStart.Name = "lblTimeStart"
        Me.lblTimeStart.Size = New System.Drawing.Size(43, 7)
        Me.lblTimeStart.TabIndex = 108
        Me.lblTimeStart.Text = "lblTimeStart"
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.White
        Me.pnlLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlLeft.Controls.Add(Me.pnlDuration)
        Me.pnlLeft.Controls.Add(Me.pnlAudio)
        Me.pnlLeft.Controls.Add(Me.pnlPicture)
        Me.pnlLeft.Controls.Add(Me.pnlTime)
        Me.pnlLeft.Controls.Add(Me.pnlDateSort)
        Me.pnlLeft.Controls.Add(Me.txtAlarmAllFileNames)
        Me.pnlLeft.Controls.Add(Me.pnlDayOfWeek)
        Me.pnlLeft.Controls.Add(Me.pnlName)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 27)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(527, 702)
        Me.pnlLeft.TabIndex = 92
        '
        'pnlDuration
        '
        Me.pnlDuration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDuration.Controls.Add(Me.PictureBox4)
        Me.pnlDuration.Controls.Add(Me.Label8)
        Me.pnlDuration.Controls.Add(Me.cmbDurationKind)
        Me.pnlDuration.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDuration.Location = New System.Drawing.Point(0, 446)
        Me.pnlDuration.Name = "pnlDuration"
        Me.pnlDuration.Size = New System.Drawing.Size(527, 62)
        Me.pnlDuration.TabIndex = 186
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox4.Location = New System.Drawing.Point(468, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox4.TabIndex = 184
        Me.PictureBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(399, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(53, 20)
        Me.Label8.TabIndex = 182
        Me.Label8.Text = "משך"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlAudio
        '
        Me.pnlAudio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAudio.Controls.Add(Me.Label9)
        Me.pnlAudio.Controls.Add(Me.PictureBox6)
        Me.pnlAudio.Controls.Add(Me.btnDeleteAudio)
        Me.pnlAudio.Controls.Add(Me.btnAddAudio)
        Me.pnlAudio.Controls.Add(Me.nudVolume)
        Me.pnlAudio.Controls.Add(Me.Label2)
        Me.pnlAudio.Controls.Add(Me.Label1)
        Me.pnlAudio.Controls.Add(Me.lstFileNames)
        Me.pnlAudio.Controls.Add(Me.lblAlarmDuration)
        Me.pnlAudio.Controls.Add(Me.btnPlay)
        Me.pnlAudio.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAudio.Location = New System.Drawing.Point(0, 353)
        Me.pnlAudio.Name = "pnlAudio"
        Me.pnlAudio.Size = New System.Drawing.Size(527, 93)
        Me.pnlAudio.TabIndex = 188
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(390, 30)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(66, 57)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "קבצי המנגינות"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox6.Image = My.Resources.Resources.Alarms_Alarm
        Me.PictureBox6.Location = New System.Drawing.Point(468, 30)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox6.TabIndex = 184
        Me.PictureBox6.TabStop = False
        '
        'pnlPicture
        '
        Me.pnlPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPicture.Controls.Add(Me.pct1)
        Me.pnlPicture.Controls.Add(Me.PictureBox5)
        Me.pnlPicture.Controls.Add(Me.Label10)
        Me.pnlPicture.Controls.Add(Me.chkPictureEnable)
        Me.pnlPicture.Controls.Add(Me.txtPictureFilename)
        Me.pnlPicture.Controls.Add(Me.btnBrowsePicture)
        Me.pnlPicture.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPicture.Location = New System.Drawing.Point(0, 278)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(527, 75)
        Me.pnlPicture.TabIndex = 187
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox5.Image = My.Resources.Resources.Alarms_Picture
        Me.PictureBox5.Location = New System.Drawing.Point(468, 21)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox5.TabIndex = 184
        Me.PictureBox5.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(366, 2)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(93, 20)
        Me.Label10.TabIndex = 182
        Me.Label10.Text = "קובץ תמונה"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTime
        '
        Me.pnlTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTime.Controls.Add(Me.Label7)
        Me.pnlTime.Controls.Add(Me.lblTimeStart)
        Me.pnlTime.Controls.Add(Me.lblTimeEnd)
        Me.pnlTime.Controls.Add(Me.PictureBox3)
        Me.pnlTime.Controls.Add(Me.Label6)
        Me.pnlTime.Controls.Add(Me.dtpEndHour)
        Me.pnlTime.Controls.Add(Me.cmbEndTimeKind)
        Me.pnlTime.Controls.Add(Me.dtpStartHour)
        Me.pnlTime.Controls.Add(Me.cmbStartTimeKind)
        Me.pnlTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTime.Location = New System.Drawing.Point(0, 209)
        Me.pnlTime.Name = "pnlTime"
        Me.pnlTime.Size = New System.Drawing.Size(527, 69)
        Me.pnlTime.TabIndex = 185
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(399, 35)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(59, 20)
        Me.Label7.TabIndex = 185
        Me.Label7.Text = "סיום"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.Image = My.Resources.Resources.Alarms_Time
        Me.PictureBox3.Location = New System.Drawing.Point(468, 17)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox3.TabIndex = 184
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(391, 9)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(68, 20)
        Me.Label6.TabIndex = 182
        Me.Label6.Text = "התחלה"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDateSort
        '
        Me.pnlDateSort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDateSort.Controls.Add(Me.cmbChangeDate)
        Me.pnlDateSort.Controls.Add(Me.lblChangeDate)
        Me.pnlDateSort.Controls.Add(Me.lblDates)
        Me.pnlDateSort.Controls.Add(Me.PictureBox1)
        Me.pnlDateSort.Controls.Add(Me.Label4)
        Me.pnlDateSort.Controls.Add(Me.pnlDates)
        Me.pnlDateSort.Controls.Add(Me.cmbDateSort)
        Me.pnlDateSort.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDateSort.Location = New System.Drawing.Point(0, 118)
        Me.pnlDateSort.Name = "pnlDateSort"
        Me.pnlDateSort.Size = New System.Drawing.Size(527, 91)
        Me.pnlDateSort.TabIndex = 184
        '
        'cmbChangeDate
        '
        Me.cmbChangeDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbChangeDate.FormattingEnabled = True
        Me.cmbChangeDate.Location = New System.Drawing.Point(12, 59)
        Me.cmbChangeDate.Name = "cmbChangeDate"
        Me.cmbChangeDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbChangeDate.Size = New System.Drawing.Size(118, 21)
        Me.cmbChangeDate.TabIndex = 186
        '
        'lblChangeDate
        '
        Me.lblChangeDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblChangeDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblChangeDate.Location = New System.Drawing.Point(127, 57)
        Me.lblChangeDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeDate.Name = "lblChangeDate"
        Me.lblChangeDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblChangeDate.Size = New System.Drawing.Size(171, 20)
        Me.lblChangeDate.TabIndex = 185
        Me.lblChangeDate.Text = "כאשר התאריך חל בשבת או בחג"
        Me.lblChangeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDates
        '
        Me.lblDates.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblDates.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblDates.Location = New System.Drawing.Point(113, 3)
        Me.lblDates.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDates.Size = New System.Drawing.Size(93, 20)
        Me.lblDates.TabIndex = 184
        Me.lblDates.Text = "תאריך מדוייק"
        Me.lblDates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = My.Resources.Resources.Alarms_Date
        Me.PictureBox1.Location = New System.Drawing.Point(468, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox1.TabIndex = 183
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(366, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "תאריך"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDayOfWeek
        '
        Me.pnlDayOfWeek.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDayOfWeek.Controls.Add(Me.Label11)
        Me.pnlDayOfWeek.Controls.Add(Me.lblDayOfWeek)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay7)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay6)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay5)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay4)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay3)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay2)
        Me.pnlDayOfWeek.Controls.Add(Me.chkDay1)
        Me.pnlDayOfWeek.Controls.Add(Me.Label5)
        Me.pnlDayOfWeek.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDayOfWeek.Location = New System.Drawing.Point(0, 69)
        Me.pnlDayOfWeek.Name = "pnlDayOfWeek"
        Me.pnlDayOfWeek.Size = New System.Drawing.Size(527, 49)
        Me.pnlDayOfWeek.TabIndex = 189
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(466, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 39)
        Me.Label11.TabIndex = 192
        Me.Label11.Text = "W"
        '
        'lblDayOfWeek
        '
        Me.lblDayOfWeek.AutoSize = True
        Me.lblDayOfWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDayOfWeek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblDayOfWeek.Location = New System.Drawing.Point(408, 36)
        Me.lblDayOfWeek.Name = "lblDayOfWeek"
        Me.lblDayOfWeek.Size = New System.Drawing.Size(18, 7)
        Me.lblDayOfWeek.TabIndex = 191
        Me.lblDayOfWeek.Text = "*******"
        '
        'chkDay7
        '
        Me.chkDay7.Checked = True
        Me.chkDay7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay7.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay7.Location = New System.Drawing.Point(3, 10)
        Me.chkDay7.Name = "chkDay7"
        Me.chkDay7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay7.Size = New System.Drawing.Size(34, 30)
        Me.chkDay7.TabIndex = 190
        Me.chkDay7.Text = "ז"
        Me.chkDay7.UseVisualStyleBackColor = True
        '
        'chkDay6
        '
        Me.chkDay6.Checked = True
        Me.chkDay6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay6.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay6.Location = New System.Drawing.Point(53, 10)
        Me.chkDay6.Name = "chkDay6"
        Me.chkDay6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay6.Size = New System.Drawing.Size(34, 30)
        Me.chkDay6.TabIndex = 189
        Me.chkDay6.Text = "ו"
        Me.chkDay6.UseVisualStyleBackColor = True
        '
        'chkDay5
        '
        Me.chkDay5.Checked = True
        Me.chkDay5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay5.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay5.Location = New System.Drawing.Point(110, 10)
        Me.chkDay5.Name = "chkDay5"
        Me.chkDay5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay5.Size = New System.Drawing.Size(34, 30)
        Me.chkDay5.TabIndex = 188
        Me.chkDay5.Text = "ה"
        Me.chkDay5.UseVisualStyleBackColor = True
        '
        'chkDay4
        '
        Me.chkDay4.Checked = True
        Me.chkDay4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay4.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay4.Location = New System.Drawing.Point(167, 10)
        Me.chkDay4.Name = "chkDay4"
        Me.chkDay4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay4.Size = New System.Drawing.Size(34, 30)
        Me.chkDay4.TabIndex = 187
        Me.chkDay4.Text = "ד"
        Me.chkDay4.UseVisualStyleBackColor = True
        '
        'chkDay3
        '
        Me.chkDay3.Checked = True
        Me.chkDay3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay3.Location = New System.Drawing.Point(224, 10)
        Me.chkDay3.Name = "chkDay3"
        Me.chkDay3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay3.Size = New System.Drawing.Size(34, 30)
        Me.chkDay3.TabIndex = 186
        Me.chkDay3.Text = "ג"
        Me.chkDay3.UseVisualStyleBackColor = True
        '
        'chkDay2
        '
        Me.chkDay2.Checked = True
        Me.chkDay2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay2.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay2.Location = New System.Drawing.Point(281, 10)
        Me.chkDay2.Name = "chkDay2"
        Me.chkDay2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay2.Size = New System.Drawing.Size(34, 30)
        Me.chkDay2.TabIndex = 185
        Me.chkDay2.Text = "ב"
        Me.chkDay2.UseVisualStyleBackColor = True
        '
        'chkDay1
        '
        Me.chkDay1.Checked = True
        Me.chkDay1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDay1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chkDay1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.chkDay1.Location = New System.Drawing.Point(331, 10)
        Me.chkDay1.Name = "chkDay1"
        Me.chkDay1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDay1.Size = New System.Drawing.Size(34, 30)
        Me.chkDay1.TabIndex = 184
        Me.chkDay1.Text = "א"
        Me.chkDay1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(315, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(146, 20)
        Me.Label5.TabIndex = 182
        Me.Label5.Text = "היום בשבוע"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlName
        '
        Me.pnlName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlName.Controls.Add(Me.PictureBox2)
        Me.pnlName.Controls.Add(Me.Label3)
        Me.pnlName.Controls.Add(Me.txtEventText)
        Me.pnlName.Controls.Add(Me.chkTextEnable)
        Me.pnlName.Controls.Add(Me.chkAlarmEnable)
        Me.pnlName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlName.Location = New System.Drawing.Point(0, 0)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(527, 69)
        Me.pnlName.TabIndex = 183
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Image = My.Resources.Resources.Alarms_Text
        Me.PictureBox2.Location = New System.Drawing.Point(468, 17)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(42, 40)
        Me.PictureBox2.TabIndex = 184
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(366, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(93, 20)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "שם האירוע"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSplit
        '
        Me.pnlSplit.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSplit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSplit.Location = New System.Drawing.Point(527, 27)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(10, 702)
        Me.pnlSplit.TabIndex = 93
        '
        'ucPrivateEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlSplit)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.pnlUpper)
        Me.Name = "ucPrivateEvents"
        Me.Size = New System.Drawing.Size(820, 751)
        Me.pnlUpper.ResumeLayout(False)
        Me.pnlUpper.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.nudVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDates.ResumeLayout(False)
        Me.pnlHebDate.ResumeLayout(False)
        Me.pnlCivilDate.ResumeLayout(False)
        CType(Me.pct1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRightUper.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        Me.pnlDuration.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAudio.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPicture.ResumeLayout(False)
        Me.pnlPicture.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTime.ResumeLayout(False)
        Me.pnlTime.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDateSort.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDayOfWeek.ResumeLayout(False)
        Me.pnlDayOfWeek.PerformLayout()
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUpper As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAddEvent As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDeleteEvent As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents nudVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAlarmDuration As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteAudio As System.Windows.Forms.Button
    Friend WithEvents btnAddAudio As System.Windows.Forms.Button
    Friend WithEvents lstFileNames As System.Windows.Forms.ListBox
    Friend WithEvents btnBrowsePicture As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Public WithEvents cmbDateSort As System.Windows.Forms.ComboBox
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents pnlHebDate As System.Windows.Forms.Panel
    Friend WithEvents cmbHebDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHebrwMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHebrwYear As System.Windows.Forms.ComboBox
    Friend WithEvents pnlCivilDate As System.Windows.Forms.Panel
    Friend WithEvents cmbCivilDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCivilMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCivilYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCalendarType As System.Windows.Forms.ComboBox
    Friend WithEvents txtEventText As System.Windows.Forms.TextBox
    Friend WithEvents pct1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkPictureEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkTextEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtPictureFilename As System.Windows.Forms.TextBox
    Friend WithEvents dtpEndHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbEndTimeKind As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDurationKind As System.Windows.Forms.ComboBox
    Friend WithEvents txtAlarmAllFileNames As System.Windows.Forms.TextBox
    Friend WithEvents cmbStartTimeKind As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStartHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents lstEvents As System.Windows.Forms.ListBox
    Friend WithEvents pnlRightUper As System.Windows.Forms.Panel
    Friend WithEvents lblTimeStart As System.Windows.Forms.Label
    Friend WithEvents lblTimeEnd As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlPicture As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlDuration As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlTime As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlDateSort As System.Windows.Forms.Panel
    Friend WithEvents lblDates As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlName As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents pnlAudio As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDayOfWeek As System.Windows.Forms.Panel
    Friend WithEvents lblDayOfWeek As System.Windows.Forms.Label
    Friend WithEvents chkDay7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cmbChangeDate As System.Windows.Forms.ComboBox
    Friend WithEvents lblChangeDate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
