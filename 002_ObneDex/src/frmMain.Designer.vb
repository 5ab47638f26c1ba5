Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.Dtp1 = New System.Windows.Forms.DateTimePicker
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSettings = New System.Windows.Forms.Button
        Me.rbnCivil = New System.Windows.Forms.RadioButton
        Me.rbnHebrw = New System.Windows.Forms.RadioButton
        Me.rbnDay = New System.Windows.Forms.RadioButton
        Me.rbnYear = New System.Windows.Forms.RadioButton
        Me.rbnWeek = New System.Windows.Forms.RadioButton
        Me.rbnMonth = New System.Windows.Forms.RadioButton
        Me.pctLogo = New System.Windows.Forms.PictureBox
        Me.rbnAlarms = New System.Windows.Forms.RadioButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.pnlUpper = New System.Windows.Forms.Panel
        Me.lblכבדהו_וחשדהו = New System.Windows.Forms.Label
        Me.btnSpecial = New System.Windows.Forms.Button
        Me.pnlRightUpper = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlCalType = New System.Windows.Forms.Panel
        Me.lblCalenderType = New System.Windows.Forms.Label
        Me.pnlSelectView = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pctDivider4 = New System.Windows.Forms.PictureBox
        Me.pnlOptions = New System.Windows.Forms.Panel
        Me.pctDivider1 = New System.Windows.Forms.PictureBox
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.lblState = New System.Windows.Forms.Label
        Me.tmrCalendar = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSaveConfiguration = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmZmanim = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLocation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPersonal = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmView = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDailyLuach = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmWeeklyLuach = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHebrewMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHebrewYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmGregorianMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmGregorianYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmShabbatosChagim = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmShabatot_4_Cities = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAstronomicData = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmYearData = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMoladot = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSomeDays = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDailyOneCol = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMethod = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAshkenazi = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSefaradi = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEurope = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTokatzinski = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLevana = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOpenZmanimFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDefaultZmanimFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOpenLanneniaNet1File = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLuahBBRagil = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLuahJerusalemRagil = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLuahBBShabatot = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLuahJerusalemShabatot = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLuahAmamiShabatot = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTime = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTimeZone_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTimeZone_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTimeZone_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLongYearList = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTools = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmiAutoColumns = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmInterfaceLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEnglish = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHebrew = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmRussian = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFrench = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSpanish = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmYiddish = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTextLang = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEnglishText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHebrewText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmRussianText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFrenchText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSpanishText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmYiddishText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlCalendar.SuspendLayout()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUpper.SuspendLayout()
        Me.pnlRightUpper.SuspendLayout()
        Me.pnlCalType.SuspendLayout()
        Me.pnlSelectView.SuspendLayout()
        CType(Me.pctDivider4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOptions.SuspendLayout()
        CType(Me.pctDivider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'pnlCalendar
        Me.pnlCalendar.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.pnlCalendar.Controls.Add(Me.Dtp1)
        Me.pnlCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCalendar.Location = New System.Drawing.Point(0, 70)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(1139, 606)
        Me.pnlCalendar.TabIndex = 3
        Me.pnlCalendar.Visible = False
        'Dtp1
        Me.Dtp1.CustomFormat = "HH:mm:ss"
        Me.Dtp1.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.Dtp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Dtp1.Location = New System.Drawing.Point(54, 13)
        Me.Dtp1.Name = "Dtp1"
        Me.Dtp1.ShowUpDown = True
        Me.Dtp1.Size = New System.Drawing.Size(96, 24)
        Me.Dtp1.TabIndex = 23
        'btnSettings
        Me.btnSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSettings.FlatAppearance.BorderSize = 0
        Me.btnSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.Location = New System.Drawing.Point(3, 22)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(97, 42)
        Me.btnSettings.TabIndex = 93
        Me.btnSettings.Text = "אפשרויות"
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSettings, "אפשרויות")
        Me.btnSettings.UseVisualStyleBackColor = False
        'rbnCivil
        Me.rbnCivil.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnCivil.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnCivil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnCivil.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnCivil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnCivil.Location = New System.Drawing.Point(0, 22)
        Me.rbnCivil.Name = "rbnCivil"
        Me.rbnCivil.Size = New System.Drawing.Size(61, 42)
        Me.rbnCivil.TabIndex = 95
        Me.rbnCivil.Text = "לועזי"
        Me.rbnCivil.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnCivil, "הצג לוח לועזי")
        Me.rbnCivil.UseVisualStyleBackColor = False
        'rbnHebrw
        Me.rbnHebrw.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnHebrw.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnHebrw.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnHebrw.Checked = True
        Me.rbnHebrw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnHebrw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnHebrw.Location = New System.Drawing.Point(61, 22)
        Me.rbnHebrw.Margin = New System.Windows.Forms.Padding(0)
        Me.rbnHebrw.Name = "rbnHebrw"
        Me.rbnHebrw.Size = New System.Drawing.Size(61, 42)
        Me.rbnHebrw.TabIndex = 16
        Me.rbnHebrw.TabStop = True
        Me.rbnHebrw.Text = "עברי"
        Me.rbnHebrw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnHebrw, "הצג לוח עברי")
        Me.rbnHebrw.UseVisualStyleBackColor = False
        'rbnDay
        Me.rbnDay.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnDay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnDay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnDay.Location = New System.Drawing.Point(186, 22)
        Me.rbnDay.Name = "rbnDay"
        Me.rbnDay.Size = New System.Drawing.Size(62, 42)
        Me.rbnDay.TabIndex = 14
        Me.rbnDay.Text = "יום"
        Me.rbnDay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnDay, "הצג לוח יומי")
        Me.rbnDay.UseVisualStyleBackColor = False
        'rbnYear
        Me.rbnYear.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnYear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnYear.Location = New System.Drawing.Point(0, 22)
        Me.rbnYear.Name = "rbnYear"
        Me.rbnYear.Size = New System.Drawing.Size(62, 42)
        Me.rbnYear.TabIndex = 95
        Me.rbnYear.Text = "שנה"
        Me.rbnYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnYear, "הצג לוח שנתי")
        Me.rbnYear.UseVisualStyleBackColor = False
        'rbnWeek
        Me.rbnWeek.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnWeek.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnWeek.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnWeek.Checked = True
        Me.rbnWeek.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnWeek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnWeek.Location = New System.Drawing.Point(124, 22)
        Me.rbnWeek.Name = "rbnWeek"
        Me.rbnWeek.Size = New System.Drawing.Size(62, 42)
        Me.rbnWeek.TabIndex = 15
        Me.rbnWeek.TabStop = True
        Me.rbnWeek.Text = "שבוע"
        Me.rbnWeek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnWeek, "הצג לוח שבועי")
        Me.rbnWeek.UseVisualStyleBackColor = False
        'rbnMonth
        Me.rbnMonth.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnMonth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnMonth.Location = New System.Drawing.Point(62, 22)
        Me.rbnMonth.Margin = New System.Windows.Forms.Padding(0)
        Me.rbnMonth.Name = "rbnMonth"
        Me.rbnMonth.Size = New System.Drawing.Size(62, 42)
        Me.rbnMonth.TabIndex = 16
        Me.rbnMonth.Text = "חודש"
        Me.rbnMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbnMonth, "הצג לוח חודשי")
        Me.rbnMonth.UseVisualStyleBackColor = False
        'pctLogo
        Me.pctLogo.BackColor = System.Drawing.Color.Transparent
        Me.pctLogo.BackgroundImage = CType(resources.GetObject("pctLogo.BackgroundImage"), System.Drawing.Image)
        Me.pctLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctLogo.Location = New System.Drawing.Point(671, 12)
        Me.pctLogo.Name = "pctLogo"
        Me.pctLogo.Size = New System.Drawing.Size(52, 51)
        Me.pctLogo.TabIndex = 18
        Me.pctLogo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pctLogo, "תוכנת חזון שמים")
        'rbnAlarms
        Me.rbnAlarms.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbnAlarms.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rbnAlarms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rbnAlarms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rbnAlarms.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.rbnAlarms.Image = My.Resources.Resources.Alarm_Clock
        Me.rbnAlarms.Location = New System.Drawing.Point(254, 22)
        Me.rbnAlarms.Name = "rbnAlarms"
        Me.rbnAlarms.Size = New System.Drawing.Size(87, 42)
        Me.rbnAlarms.TabIndex = 99
        Me.rbnAlarms.Text = "אירועים"
        Me.rbnAlarms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbnAlarms.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.rbnAlarms, "הצג תוכנית אירועים")
        Me.rbnAlarms.UseVisualStyleBackColor = False
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'pnlUpper
        Me.pnlUpper.BackgroundImage = CType(resources.GetObject("pnlUpper.BackgroundImage"), System.Drawing.Image)
        Me.pnlUpper.Controls.Add(Me.lblכבדהו_וחשדהו)
        Me.pnlUpper.Controls.Add(Me.btnSpecial)
        Me.pnlUpper.Controls.Add(Me.pnlRightUpper)
        Me.pnlUpper.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUpper.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpper.Name = "pnlUpper"
        Me.pnlUpper.Size = New System.Drawing.Size(1139, 70)
        Me.pnlUpper.TabIndex = 1
        'lblכבדהו_וחשדהו
        Me.lblכבדהו_וחשדהו.BackColor = System.Drawing.Color.Red
        Me.lblכבדהו_וחשדהו.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblכבדהו_וחשדהו.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblכבדהו_וחשדהו.Location = New System.Drawing.Point(3, 3)
        Me.lblכבדהו_וחשדהו.Name = "lblכבדהו_וחשדהו"
        Me.lblכבדהו_וחשדהו.Size = New System.Drawing.Size(8, 8)
        Me.lblכבדהו_וחשדהו.TabIndex = 98
        Me.lblכבדהו_וחשדהו.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnSpecial
        Me.btnSpecial.BackColor = System.Drawing.Color.Red
        Me.btnSpecial.Location = New System.Drawing.Point(10, 22)
        Me.btnSpecial.Name = "btnSpecial"
        Me.btnSpecial.Size = New System.Drawing.Size(75, 23)
        Me.btnSpecial.TabIndex = 1
        Me.btnSpecial.Text = "Special"
        Me.btnSpecial.UseVisualStyleBackColor = False
        Me.btnSpecial.Visible = False
        'pnlRightUpper
        Me.pnlRightUpper.BackgroundImage = CType(resources.GetObject("pnlRightUpper.BackgroundImage"), System.Drawing.Image)
        Me.pnlRightUpper.Controls.Add(Me.pctLogo)
        Me.pnlRightUpper.Controls.Add(Me.Label2)
        Me.pnlRightUpper.Controls.Add(Me.Label3)
        Me.pnlRightUpper.Controls.Add(Me.pnlCalType)
        Me.pnlRightUpper.Controls.Add(Me.pnlSelectView)
        Me.pnlRightUpper.Controls.Add(Me.pctDivider4)
        Me.pnlRightUpper.Controls.Add(Me.pnlOptions)
        Me.pnlRightUpper.Controls.Add(Me.pctDivider1)
        Me.pnlRightUpper.Location = New System.Drawing.Point(164, 0)
        Me.pnlRightUpper.Name = "pnlRightUpper"
        Me.pnlRightUpper.Size = New System.Drawing.Size(730, 70)
        Me.pnlRightUpper.TabIndex = 0
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(626, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 28)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "חזון"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(620, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 28)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "שמים"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlCalType
        Me.pnlCalType.BackColor = System.Drawing.Color.Transparent
        Me.pnlCalType.Controls.Add(Me.lblCalenderType)
        Me.pnlCalType.Controls.Add(Me.rbnCivil)
        Me.pnlCalType.Controls.Add(Me.rbnHebrw)
        Me.pnlCalType.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.pnlCalType.Location = New System.Drawing.Point(384, 0)
        Me.pnlCalType.Name = "pnlCalType"
        Me.pnlCalType.Size = New System.Drawing.Size(124, 70)
        Me.pnlCalType.TabIndex = 30
        'lblCalenderType
        Me.lblCalenderType.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCalenderType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblCalenderType.Location = New System.Drawing.Point(22, 4)
        Me.lblCalenderType.Name = "lblCalenderType"
        Me.lblCalenderType.Size = New System.Drawing.Size(77, 18)
        Me.lblCalenderType.TabIndex = 96
        Me.lblCalenderType.Text = "סוג לוח"
        Me.lblCalenderType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlSelectView
        Me.pnlSelectView.BackColor = System.Drawing.Color.Transparent
        Me.pnlSelectView.Controls.Add(Me.rbnAlarms)
        Me.pnlSelectView.Controls.Add(Me.Label1)
        Me.pnlSelectView.Controls.Add(Me.rbnDay)
        Me.pnlSelectView.Controls.Add(Me.rbnYear)
        Me.pnlSelectView.Controls.Add(Me.rbnWeek)
        Me.pnlSelectView.Controls.Add(Me.rbnMonth)
        Me.pnlSelectView.Location = New System.Drawing.Point(18, 0)
        Me.pnlSelectView.Name = "pnlSelectView"
        Me.pnlSelectView.Size = New System.Drawing.Size(349, 70)
        Me.pnlSelectView.TabIndex = 24
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(87, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 18)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "תקופת זמן"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pctDivider4
        Me.pctDivider4.BackColor = System.Drawing.Color.Transparent
        Me.pctDivider4.BackgroundImage = CType(resources.GetObject("pctDivider4.BackgroundImage"), System.Drawing.Image)
        Me.pctDivider4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctDivider4.Location = New System.Drawing.Point(367, 0)
        Me.pctDivider4.Name = "pctDivider4"
        Me.pctDivider4.Size = New System.Drawing.Size(19, 70)
        Me.pctDivider4.TabIndex = 31
        Me.pctDivider4.TabStop = False
        'pnlOptions
        Me.pnlOptions.BackColor = System.Drawing.Color.Transparent
        Me.pnlOptions.Controls.Add(Me.btnSettings)
        Me.pnlOptions.Location = New System.Drawing.Point(514, 0)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(104, 70)
        Me.pnlOptions.TabIndex = 26
        'pctDivider1
        Me.pctDivider1.BackColor = System.Drawing.Color.Transparent
        Me.pctDivider1.BackgroundImage = CType(resources.GetObject("pctDivider1.BackgroundImage"), System.Drawing.Image)
        Me.pctDivider1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctDivider1.Location = New System.Drawing.Point(0, 0)
        Me.pctDivider1.Name = "pctDivider1"
        Me.pctDivider1.Size = New System.Drawing.Size(20, 70)
        Me.pctDivider1.TabIndex = 20
        Me.pctDivider1.TabStop = False
        'pnlStatus
        Me.pnlStatus.BackgroundImage = CType(resources.GetObject("pnlStatus.BackgroundImage"), System.Drawing.Image)
        Me.pnlStatus.Controls.Add(Me.lblState)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.Location = New System.Drawing.Point(0, 676)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(1139, 34)
        Me.pnlStatus.TabIndex = 2
        'lblState
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblState.Location = New System.Drawing.Point(7, 7)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(48, 15)
        Me.lblState.TabIndex = 0
        Me.lblState.Text = "lblState"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'tmrCalendar
        Me.tmrCalendar.Interval = 1000
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmEdit, Me.tsmView, Me.tsmMethod, Me.tsmTime, Me.tsmTools, Me.tsmInterfaceLanguage, Me.tsmTextLang, Me.tsmHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1139, 24)
        Me.MenuStrip1.TabIndex = 83
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        'tsmFile
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSaveConfiguration, Me.tsmiPrintPreview, Me.tsmiPageSetup, Me.tsmQuit})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(36, 20)
        Me.tsmFile.Text = "&File"
        'tsmSaveConfiguration
        Me.tsmSaveConfiguration.Name = "tsmSaveConfiguration"
        Me.tsmSaveConfiguration.Size = New System.Drawing.Size(176, 22)
        Me.tsmSaveConfiguration.Text = "Save Configuration"
        'tsmiPrintPreview
        Me.tsmiPrintPreview.Image = My.Resources.Resources.document_print_preview
        Me.tsmiPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiPrintPreview.Name = "tsmiPrintPreview"
        Me.tsmiPrintPreview.Size = New System.Drawing.Size(176, 22)
        Me.tsmiPrintPreview.Text = "Print Pre&view"
        'tsmiPageSetup
        Me.tsmiPageSetup.Name = "tsmiPageSetup"
        Me.tsmiPageSetup.Size = New System.Drawing.Size(176, 22)
        Me.tsmiPageSetup.Text = "Page Setup"
        Me.tsmiPageSetup.Visible = False
        'tsmQuit
        Me.tsmQuit.Name = "tsmQuit"
        Me.tsmQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmQuit.Size = New System.Drawing.Size(176, 22)
        Me.tsmQuit.Text = "Quit"
        'tsmEdit
        Me.tsmEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCopy, Me.tsmZmanim, Me.tsmLocation, Me.tsmPersonal, Me.tsmiDate})
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(40, 20)
        Me.tsmEdit.Text = "Edit"
        'tsmCopy
        Me.tsmCopy.Name = "tsmCopy"
        Me.tsmCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmCopy.Size = New System.Drawing.Size(159, 22)
        Me.tsmCopy.Text = "Copy"
        'tsmZmanim
        Me.tsmZmanim.Name = "tsmZmanim"
        Me.tsmZmanim.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmZmanim.Size = New System.Drawing.Size(159, 22)
        Me.tsmZmanim.Text = "Zmanim"
        'tsmLocation
        Me.tsmLocation.Name = "tsmLocation"
        Me.tsmLocation.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmLocation.Size = New System.Drawing.Size(159, 22)
        Me.tsmLocation.Text = "Location"
        'tsmPersonal
        Me.tsmPersonal.Name = "tsmPersonal"
        Me.tsmPersonal.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmPersonal.Size = New System.Drawing.Size(159, 22)
        Me.tsmPersonal.Text = "Personal"
        'tsmiDate
        Me.tsmiDate.Name = "tsmiDate"
        Me.tsmiDate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmiDate.Size = New System.Drawing.Size(159, 22)
        Me.tsmiDate.Text = "Date"
        'tsmView
        Me.tsmView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDailyLuach, Me.tsmWeeklyLuach, Me.tsmHebrewMonth, Me.tsmHebrewYear, Me.tsmGregorianMonth, Me.tsmGregorianYear, Me.tsmShabbatosChagim, Me.TsmShabatot_4_Cities, Me.tsmAstronomicData, Me.tsmYearData, Me.tsmMoladot, Me.tsmSomeDays, Me.tsmDailyOneCol})
        Me.tsmView.Name = "tsmView"
        Me.tsmView.Size = New System.Drawing.Size(46, 20)
        Me.tsmView.Text = "View"
        'tsmDailyLuach
        Me.tsmDailyLuach.Name = "tsmDailyLuach"
        Me.tsmDailyLuach.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmDailyLuach.Size = New System.Drawing.Size(221, 22)
        Me.tsmDailyLuach.Text = "Daily Luach"
        'tsmWeeklyLuach
        Me.tsmWeeklyLuach.Name = "tsmWeeklyLuach"
        Me.tsmWeeklyLuach.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmWeeklyLuach.Size = New System.Drawing.Size(221, 22)
        Me.tsmWeeklyLuach.Text = "Weekly Luach"
        'tsmHebrewMonth
        Me.tsmHebrewMonth.Name = "tsmHebrewMonth"
        Me.tsmHebrewMonth.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmHebrewMonth.Size = New System.Drawing.Size(221, 22)
        Me.tsmHebrewMonth.Text = "Hebrew Month"
        'tsmHebrewYear
        Me.tsmHebrewYear.Name = "tsmHebrewYear"
        Me.tsmHebrewYear.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmHebrewYear.Size = New System.Drawing.Size(221, 22)
        Me.tsmHebrewYear.Text = "Hebrew Year"
        'tsmGregorianMonth
        Me.tsmGregorianMonth.Name = "tsmGregorianMonth"
        Me.tsmGregorianMonth.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmGregorianMonth.Size = New System.Drawing.Size(221, 22)
        Me.tsmGregorianMonth.Text = "Gregorian Month"
        'tsmGregorianYear
        Me.tsmGregorianYear.Name = "tsmGregorianYear"
        Me.tsmGregorianYear.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmGregorianYear.Size = New System.Drawing.Size(221, 22)
        Me.tsmGregorianYear.Text = "Gregorian Year"
        'tsmShabbatosChagim
        Me.tsmShabbatosChagim.Name = "tsmShabbatosChagim"
        Me.tsmShabbatosChagim.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmShabbatosChagim.Size = New System.Drawing.Size(221, 22)
        Me.tsmShabbatosChagim.Text = "Shabbatos+Chagim "
        'TsmShabatot_4_Cities
        Me.TsmShabatot_4_Cities.Name = "TsmShabatot_4_Cities"
        Me.TsmShabatot_4_Cities.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.TsmShabatot_4_Cities.Size = New System.Drawing.Size(221, 22)
        Me.TsmShabatot_4_Cities.Text = "כניסת שבת ויציאתה"
        'tsmAstronomicData
        Me.tsmAstronomicData.Name = "tsmAstronomicData"
        Me.tsmAstronomicData.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmAstronomicData.Size = New System.Drawing.Size(221, 22)
        Me.tsmAstronomicData.Text = "Astronomic Data"
        'tsmYearData
        Me.tsmYearData.Name = "tsmYearData"
        Me.tsmYearData.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmYearData.Size = New System.Drawing.Size(221, 22)
        Me.tsmYearData.Text = "Year Data"
        'tsmMoladot
        Me.tsmMoladot.Name = "tsmMoladot"
        Me.tsmMoladot.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmMoladot.Size = New System.Drawing.Size(221, 22)
        Me.tsmMoladot.Text = "Moladot"
        'tsmSomeDays
        Me.tsmSomeDays.Name = "tsmSomeDays"
        Me.tsmSomeDays.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmSomeDays.Size = New System.Drawing.Size(221, 22)
        Me.tsmSomeDays.Text = "Some Days"
        'tsmDailyOneCol
        Me.tsmDailyOneCol.Name = "tsmDailyOneCol"
        Me.tsmDailyOneCol.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmDailyOneCol.Size = New System.Drawing.Size(221, 22)
        Me.tsmDailyOneCol.Text = "Daily One Col"
        'tsmMethod
        Me.tsmMethod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAshkenazi, Me.tsmiSefaradi, Me.tsmiEurope, Me.tsmiTokatzinski, Me.tsmiLevana, Me.tsmOpenZmanimFile, Me.tsmDefaultZmanimFile, Me.tsmOpenLanneniaNet1File, Me.tsmLuahBBRagil, Me.tsmLuahJerusalemRagil, Me.tsmLuahBBShabatot, Me.tsmLuahJerusalemShabatot, Me.tsmLuahAmamiShabatot})
        Me.tsmMethod.Name = "tsmMethod"
        Me.tsmMethod.Size = New System.Drawing.Size(61, 20)
        Me.tsmMethod.Text = "Method"
        'tsmiAshkenazi
        Me.tsmiAshkenazi.Name = "tsmiAshkenazi"
        Me.tsmiAshkenazi.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmiAshkenazi.Size = New System.Drawing.Size(195, 22)
        Me.tsmiAshkenazi.Text = "לוח אשכנזי"
        'tsmiSefaradi
        Me.tsmiSefaradi.Name = "tsmiSefaradi"
        Me.tsmiSefaradi.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmiSefaradi.Size = New System.Drawing.Size(195, 22)
        Me.tsmiSefaradi.Text = "לוח ספרדי"
        'tsmiEurope
        Me.tsmiEurope.Name = "tsmiEurope"
        Me.tsmiEurope.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmiEurope.Size = New System.Drawing.Size(195, 22)
        Me.tsmiEurope.Text = "לוח אירופאי"
        'tsmiTokatzinski
        Me.tsmiTokatzinski.Name = "tsmiTokatzinski"
        Me.tsmiTokatzinski.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmiTokatzinski.Size = New System.Drawing.Size(195, 22)
        Me.tsmiTokatzinski.Text = "הרב טוקצינסקי"
        'tsmiLevana
        Me.tsmiLevana.Name = "tsmiLevana"
        Me.tsmiLevana.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmiLevana.Size = New System.Drawing.Size(195, 22)
        Me.tsmiLevana.Text = "זמני הלבנה"
        'tsmOpenZmanimFile
        Me.tsmOpenZmanimFile.Name = "tsmOpenZmanimFile"
        Me.tsmOpenZmanimFile.Size = New System.Drawing.Size(195, 22)
        Me.tsmOpenZmanimFile.Text = "Open Zmanim file"
        'tsmDefaultZmanimFile
        Me.tsmDefaultZmanimFile.Name = "tsmDefaultZmanimFile"
        Me.tsmDefaultZmanimFile.Size = New System.Drawing.Size(195, 22)
        Me.tsmDefaultZmanimFile.Text = "Default Zmanim file"
        'tsmOpenLanneniaNet1File
        Me.tsmOpenLanneniaNet1File.Name = "tsmOpenLanneniaNet1File"
        Me.tsmOpenLanneniaNet1File.Size = New System.Drawing.Size(195, 22)
        Me.tsmOpenLanneniaNet1File.Text = "Open Lannenia Net 1 file"
        'tsmLuahBBRagil
        Me.tsmLuahBBRagil.Name = "tsmLuahBBRagil"
        Me.tsmLuahBBRagil.Size = New System.Drawing.Size(195, 22)
        Me.tsmLuahBBRagil.Text = "לוח בני ברק רגיל"
        Me.tsmLuahBBRagil.Visible = False
        'tsmLuahJerusalemRagil
        Me.tsmLuahJerusalemRagil.Name = "tsmLuahJerusalemRagil"
        Me.tsmLuahJerusalemRagil.Size = New System.Drawing.Size(195, 22)
        Me.tsmLuahJerusalemRagil.Text = "לוח ירושלים רגיל"
        Me.tsmLuahJerusalemRagil.Visible = False
        'tsmLuahBBShabatot
        Me.tsmLuahBBShabatot.Name = "tsmLuahBBShabatot"
        Me.tsmLuahBBShabatot.Size = New System.Drawing.Size(195, 22)
        Me.tsmLuahBBShabatot.Text = "לוח בני ברק שבתות"
        Me.tsmLuahBBShabatot.Visible = False
        'tsmLuahJerusalemShabatot
        Me.tsmLuahJerusalemShabatot.Name = "tsmLuahJerusalemShabatot"
        Me.tsmLuahJerusalemShabatot.Size = New System.Drawing.Size(195, 22)
        Me.tsmLuahJerusalemShabatot.Text = "לוח ירושלים שבתות"
        Me.tsmLuahJerusalemShabatot.Visible = False
        'tsmLuahAmamiShabatot
        Me.tsmLuahAmamiShabatot.Name = "tsmLuahAmamiShabatot"
        Me.tsmLuahAmamiShabatot.Size = New System.Drawing.Size(195, 22)
        Me.tsmLuahAmamiShabatot.Text = "לוח עממי שבתות"
        Me.tsmLuahAmamiShabatot.Visible = False
        'tsmTime
        Me.tsmTime.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTimeZone_0, Me.tsmTimeZone_1, Me.tsmTimeZone_2, Me.tsmLongYearList})
        Me.tsmTime.Name = "tsmTime"
        Me.tsmTime.Size = New System.Drawing.Size(46, 20)
        Me.tsmTime.Text = "Time"
        'tsmTimeZone_0
        Me.tsmTimeZone_0.Name = "tsmTimeZone_0"
        Me.tsmTimeZone_0.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmTimeZone_0.Size = New System.Drawing.Size(214, 22)
        Me.tsmTimeZone_0.Text = "שעון חורף"
        'tsmTimeZone_1
        Me.tsmTimeZone_1.Name = "tsmTimeZone_1"
        Me.tsmTimeZone_1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmTimeZone_1.Size = New System.Drawing.Size(214, 22)
        Me.tsmTimeZone_1.Text = "שעון קיץ"
        'tsmTimeZone_2
        Me.tsmTimeZone_2.Name = "tsmTimeZone_2"
        Me.tsmTimeZone_2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmTimeZone_2.Size = New System.Drawing.Size(214, 22)
        Me.tsmTimeZone_2.Text = "שעון אוטומטי"
        'tsmLongYearList
        Me.tsmLongYearList.Name = "tsmLongYearList"
        Me.tsmLongYearList.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmLongYearList.Size = New System.Drawing.Size(214, 22)
        Me.tsmLongYearList.Text = "רשימת שנים גדולה"
        'tsmTools
        Me.tsmTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmiAutoColumns, Me.tsmiOptions})
        Me.tsmTools.Name = "tsmTools"
        Me.tsmTools.Size = New System.Drawing.Size(48, 20)
        Me.tsmTools.Text = "Tools"
        'TsmiAutoColumns
        Me.TsmiAutoColumns.CheckOnClick = True
        Me.TsmiAutoColumns.Name = "TsmiAutoColumns"
        Me.TsmiAutoColumns.Size = New System.Drawing.Size(150, 22)
        Me.TsmiAutoColumns.Text = "Auto Columns"
        Me.TsmiAutoColumns.Visible = False
        'tsmiOptions
        Me.tsmiOptions.Image = My.Resources.Resources.tools_22
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Size = New System.Drawing.Size(150, 22)
        Me.tsmiOptions.Text = "Options"
        'tsmInterfaceLanguage
        Me.tsmInterfaceLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEnglish, Me.tsmHebrew, Me.tsmRussian, Me.tsmFrench, Me.tsmSpanish, Me.tsmYiddish})
        Me.tsmInterfaceLanguage.Name = "tsmInterfaceLanguage"
        Me.tsmInterfaceLanguage.Size = New System.Drawing.Size(103, 20)
        Me.tsmInterfaceLanguage.Text = "Interface Lang."
        'tsmEnglish
        Me.tsmEnglish.CheckOnClick = True
        Me.tsmEnglish.Name = "tsmEnglish"
        Me.tsmEnglish.Size = New System.Drawing.Size(117, 22)
        Me.tsmEnglish.Text = "English"
        'tsmHebrew
        Me.tsmHebrew.Name = "tsmHebrew"
        Me.tsmHebrew.Size = New System.Drawing.Size(117, 22)
        Me.tsmHebrew.Text = "Hebrew"
        'tsmRussian
        Me.tsmRussian.Name = "tsmRussian"
        Me.tsmRussian.Size = New System.Drawing.Size(117, 22)
        Me.tsmRussian.Text = "Russian"
        Me.tsmRussian.Visible = False
        'tsmFrench
        Me.tsmFrench.Name = "tsmFrench"
        Me.tsmFrench.Size = New System.Drawing.Size(117, 22)
        Me.tsmFrench.Text = "French"
        Me.tsmFrench.Visible = False
        'tsmSpanish
        Me.tsmSpanish.Name = "tsmSpanish"
        Me.tsmSpanish.Size = New System.Drawing.Size(117, 22)
        Me.tsmSpanish.Text = "Spanish"
        Me.tsmSpanish.Visible = False
        'tsmYiddish
        Me.tsmYiddish.Name = "tsmYiddish"
        Me.tsmYiddish.Size = New System.Drawing.Size(117, 22)
        Me.tsmYiddish.Text = "Yiddish"
        Me.tsmYiddish.Visible = False
        'tsmTextLang
        Me.tsmTextLang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEnglishText, Me.tsmHebrewText, Me.tsmRussianText, Me.tsmFrenchText, Me.tsmSpanishText, Me.tsmYiddishText})
        Me.tsmTextLang.Name = "tsmTextLang"
        Me.tsmTextLang.Size = New System.Drawing.Size(79, 20)
        Me.tsmTextLang.Text = "Text Lang."
        Me.tsmTextLang.Visible = False
        'tsmEnglishText
        Me.tsmEnglishText.CheckOnClick = True
        Me.tsmEnglishText.Name = "tsmEnglishText"
        Me.tsmEnglishText.Size = New System.Drawing.Size(117, 22)
        Me.tsmEnglishText.Text = "English"
        'tsmHebrewText
        Me.tsmHebrewText.Name = "tsmHebrewText"
        Me.tsmHebrewText.Size = New System.Drawing.Size(117, 22)
        Me.tsmHebrewText.Text = "Hebrew"
        'tsmRussianText
        Me.tsmRussianText.Name = "tsmRussianText"
        Me.tsmRussianText.Size = New System.Drawing.Size(117, 22)
        Me.tsmRussianText.Text = "Russian"
        Me.tsmRussianText.Visible = False
        'tsmFrenchText
        Me.tsmFrenchText.Name = "tsmFrenchText"
        Me.tsmFrenchText.Size = New System.Drawing.Size(117, 22)
        Me.tsmFrenchText.Text = "French"
        Me.tsmFrenchText.Visible = False
        'tsmSpanishText
        Me.tsmSpanishText.Name = "tsmSpanishText"
        Me.tsmSpanishText.Size = New System.Drawing.Size(117, 22)
        Me.tsmSpanishText.Text = "Spanish"
        Me.tsmSpanishText.Visible = False
        'tsmYiddishText
        Me.tsmYiddishText.Name = "tsmYiddishText"
        Me.tsmYiddishText.Size = New System.Drawing.Size(117, 22)
        Me.tsmYiddishText.Text = "Yiddish"
        Me.tsmYiddishText.Visible = False
        'tsmHelp
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAbout})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(43, 20)
        Me.tsmHelp.Text = "Help"
        'tsmAbout
        Me.tsmAbout.Name = "tsmAbout"
        Me.tsmAbout.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmAbout.Size = New System.Drawing.Size(146, 22)
        Me.tsmAbout.Text = "About"
        'frmMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1139, 710)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.pnlUpper)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(483, 400)
        Me.Name = "frmMain"
        Me.Text = "frmMain_New"
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUpper.ResumeLayout(False)
        Me.pnlRightUpper.ResumeLayout(False)
        Me.pnlCalType.ResumeLayout(False)
        Me.pnlSelectView.ResumeLayout(False)
        CType(Me.pctDivider4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOptions.ResumeLayout(False)
        CType(Me.pctDivider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
