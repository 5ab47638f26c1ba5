<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditLocationRec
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
        Me.pnlProperties = New System.Windows.Forms.Panel
        Me.grpEditLocationName = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEnglishName = New System.Windows.Forms.TextBox
        Me.txtHebrewName = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.grpRealSunrise = New System.Windows.Forms.GroupBox
        Me.btnEditSunsetData = New System.Windows.Forms.Button
        Me.btnEditSunriseData = New System.Windows.Forms.Button
        Me.lblSunriseData = New System.Windows.Forms.Label
        Me.TxtSecondAdditionSunrise = New System.Windows.Forms.TextBox
        Me.lblSunsetData = New System.Windows.Forms.Label
        Me.TxtSecondAdditionSunset = New System.Windows.Forms.TextBox
        Me.grpLocation = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmbLongDeg = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbLongSec = New System.Windows.Forms.ComboBox
        Me.RbnWest = New System.Windows.Forms.RadioButton
        Me.CmbLongMin = New System.Windows.Forms.ComboBox
        Me.LblSecLong = New System.Windows.Forms.Label
        Me.LblMinLong = New System.Windows.Forms.Label
        Me.LblDegLong = New System.Windows.Forms.Label
        Me.RbnEast = New System.Windows.Forms.RadioButton
        Me.PnlLocation = New System.Windows.Forms.Panel
        Me.CmbLatMin = New System.Windows.Forms.ComboBox
        Me.CmbLatSec = New System.Windows.Forms.ComboBox
        Me.LblDegLat = New System.Windows.Forms.Label
        Me.RbnNorth = New System.Windows.Forms.RadioButton
        Me.LblMinLat = New System.Windows.Forms.Label
        Me.RbnSouth = New System.Windows.Forms.RadioButton
        Me.LblSecLat = New System.Windows.Forms.Label
        Me.CmbLatDeg = New System.Windows.Forms.ComboBox
        Me.RbnDec = New System.Windows.Forms.RadioButton
        Me.lblLongitude = New System.Windows.Forms.Label
        Me.RbnMinSec = New System.Windows.Forms.RadioButton
        Me.TxtLongitude = New System.Windows.Forms.TextBox
        Me.lblLatitude = New System.Windows.Forms.Label
        Me.TxtLatitude = New System.Windows.Forms.TextBox
        Me.grpTimeZone = New System.Windows.Forms.GroupBox
        Me.txtTimeZone = New System.Windows.Forms.TextBox
        Me.LblRegion = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.CmbRegion = New System.Windows.Forms.ComboBox
        Me.grpHeight = New System.Windows.Forms.GroupBox
        Me.lblMeter = New System.Windows.Forms.Label
        Me.TxtPlaceHeight = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ChkConsiderHeightOnSunset = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpShabatTimes = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbCandleLight = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlProperties.SuspendLayout()
        Me.grpEditLocationName.SuspendLayout()
        Me.grpRealSunrise.SuspendLayout()
        Me.grpLocation.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlLocation.SuspendLayout()
        Me.grpTimeZone.SuspendLayout()
        Me.grpHeight.SuspendLayout()
        Me.grpShabatTimes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlProperties
        '
        Me.pnlProperties.BackColor = System.Drawing.SystemColors.Control
        Me.pnlProperties.Controls.Add(Me.grpShabatTimes)
        Me.pnlProperties.Controls.Add(Me.grpEditLocationName)
        Me.pnlProperties.Controls.Add(Me.grpRealSunrise)
        Me.pnlProperties.Controls.Add(Me.grpLocation)
        Me.pnlProperties.Controls.Add(Me.grpTimeZone)
        Me.pnlProperties.Controls.Add(Me.grpHeight)
        Me.pnlProperties.Location = New System.Drawing.Point(3, 12)
        Me.pnlProperties.Name = "pnlProperties"
        Me.pnlProperties.Size = New System.Drawing.Size(354, 455)
        Me.pnlProperties.TabIndex = 41
        '
        'grpEditLocationName
        '
        Me.grpEditLocationName.Controls.Add(Me.Label2)
        Me.grpEditLocationName.Controls.Add(Me.Label1)
        Me.grpEditLocationName.Controls.Add(Me.txtEnglishName)
        Me.grpEditLocationName.Controls.Add(Me.txtHebrewName)
        Me.grpEditLocationName.Controls.Add(Me.lblID)
        Me.grpEditLocationName.Location = New System.Drawing.Point(3, 2)
        Me.grpEditLocationName.Name = "grpEditLocationName"
        Me.grpEditLocationName.Size = New System.Drawing.Size(341, 86)
        Me.grpEditLocationName.TabIndex = 34
        Me.grpEditLocationName.TabStop = False
        Me.grpEditLocationName.Text = "Edit Location Name"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(45, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 19)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "English"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(230, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 19)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "עברית"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEnglishName
        '
        Me.txtEnglishName.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtEnglishName.Location = New System.Drawing.Point(1, 50)
        Me.txtEnglishName.Name = "txtEnglishName"
        Me.txtEnglishName.Size = New System.Drawing.Size(162, 25)
        Me.txtEnglishName.TabIndex = 21
        Me.txtEnglishName.Text = "EE"
        '
        'txtHebrewName
        '
        Me.txtHebrewName.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtHebrewName.Location = New System.Drawing.Point(177, 50)
        Me.txtHebrewName.Name = "txtHebrewName"
        Me.txtHebrewName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHebrewName.Size = New System.Drawing.Size(157, 25)
        Me.txtHebrewName.TabIndex = 20
        Me.txtHebrewName.Text = "הה"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblID.Location = New System.Drawing.Point(314, 16)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 19)
        Me.lblID.TabIndex = 79
        Me.lblID.Text = "ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblID.Visible = False
        '
        'grpRealSunrise
        '
        Me.grpRealSunrise.Controls.Add(Me.btnEditSunsetData)
        Me.grpRealSunrise.Controls.Add(Me.btnEditSunriseData)
        Me.grpRealSunrise.Controls.Add(Me.lblSunriseData)
        Me.grpRealSunrise.Controls.Add(Me.TxtSecondAdditionSunrise)
        Me.grpRealSunrise.Controls.Add(Me.lblSunsetData)
        Me.grpRealSunrise.Controls.Add(Me.TxtSecondAdditionSunset)
        Me.grpRealSunrise.Location = New System.Drawing.Point(4, 335)
        Me.grpRealSunrise.Name = "grpRealSunrise"
        Me.grpRealSunrise.Size = New System.Drawing.Size(341, 65)
        Me.grpRealSunrise.TabIndex = 41
        Me.grpRealSunrise.TabStop = False
        Me.grpRealSunrise.Text = "הנץ הנראה"
        '
        'btnEditSunsetData
        '
        Me.btnEditSunsetData.Location = New System.Drawing.Point(293, 39)
        Me.btnEditSunsetData.Name = "btnEditSunsetData"
        Me.btnEditSunsetData.Size = New System.Drawing.Size(42, 20)
        Me.btnEditSunsetData.TabIndex = 37
        Me.btnEditSunsetData.Text = "Edit"
        Me.btnEditSunsetData.UseVisualStyleBackColor = True
        '
        'btnEditSunriseData
        '
        Me.btnEditSunriseData.Location = New System.Drawing.Point(293, 13)
        Me.btnEditSunriseData.Name = "btnEditSunriseData"
        Me.btnEditSunriseData.Size = New System.Drawing.Size(42, 20)
        Me.btnEditSunriseData.TabIndex = 36
        Me.btnEditSunriseData.Text = "Edit"
        Me.btnEditSunriseData.UseVisualStyleBackColor = True
        '
        'lblSunriseData
        '
        Me.lblSunriseData.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSunriseData.Location = New System.Drawing.Point(1, 13)
        Me.lblSunriseData.Name = "lblSunriseData"
        Me.lblSunriseData.Size = New System.Drawing.Size(68, 20)
        Me.lblSunriseData.TabIndex = 34
        Me.lblSunriseData.Text = "Sunrise"
        Me.lblSunriseData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSecondAdditionSunrise
        '
        Me.TxtSecondAdditionSunrise.Location = New System.Drawing.Point(69, 13)
        Me.TxtSecondAdditionSunrise.Name = "TxtSecondAdditionSunrise"
        Me.TxtSecondAdditionSunrise.ReadOnly = True
        Me.TxtSecondAdditionSunrise.Size = New System.Drawing.Size(218, 20)
        Me.TxtSecondAdditionSunrise.TabIndex = 33
        Me.TxtSecondAdditionSunrise.Text = "23-34.5 23-34.5"
        '
        'lblSunsetData
        '
        Me.lblSunsetData.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSunsetData.Location = New System.Drawing.Point(6, 39)
        Me.lblSunsetData.Name = "lblSunsetData"
        Me.lblSunsetData.Size = New System.Drawing.Size(63, 20)
        Me.lblSunsetData.TabIndex = 32
        Me.lblSunsetData.Text = "Sunset"
        Me.lblSunsetData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSecondAdditionSunset
        '
        Me.TxtSecondAdditionSunset.Location = New System.Drawing.Point(69, 39)
        Me.TxtSecondAdditionSunset.Name = "TxtSecondAdditionSunset"
        Me.TxtSecondAdditionSunset.ReadOnly = True
        Me.TxtSecondAdditionSunset.Size = New System.Drawing.Size(218, 20)
        Me.TxtSecondAdditionSunset.TabIndex = 13
        Me.TxtSecondAdditionSunset.Text = "23-34.5 23-34.5"
        '
        'grpLocation
        '
        Me.grpLocation.Controls.Add(Me.Panel1)
        Me.grpLocation.Controls.Add(Me.PnlLocation)
        Me.grpLocation.Controls.Add(Me.RbnDec)
        Me.grpLocation.Controls.Add(Me.lblLongitude)
        Me.grpLocation.Controls.Add(Me.RbnMinSec)
        Me.grpLocation.Controls.Add(Me.TxtLongitude)
        Me.grpLocation.Controls.Add(Me.lblLatitude)
        Me.grpLocation.Controls.Add(Me.TxtLatitude)
        Me.grpLocation.Location = New System.Drawing.Point(3, 94)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(344, 158)
        Me.grpLocation.TabIndex = 18
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbLongDeg)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CmbLongSec)
        Me.Panel1.Controls.Add(Me.RbnWest)
        Me.Panel1.Controls.Add(Me.CmbLongMin)
        Me.Panel1.Controls.Add(Me.LblSecLong)
        Me.Panel1.Controls.Add(Me.LblMinLong)
        Me.Panel1.Controls.Add(Me.LblDegLong)
        Me.Panel1.Controls.Add(Me.RbnEast)
        Me.Panel1.Location = New System.Drawing.Point(97, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(238, 64)
        Me.Panel1.TabIndex = 32
        '
        'CmbLongDeg
        '
        Me.CmbLongDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLongDeg.FormattingEnabled = True
        Me.CmbLongDeg.Location = New System.Drawing.Point(1, 20)
        Me.CmbLongDeg.Name = "CmbLongDeg"
        Me.CmbLongDeg.Size = New System.Drawing.Size(52, 24)
        Me.CmbLongDeg.TabIndex = 13
        Me.CmbLongDeg.Text = "65"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(-3, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(246, 11)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "(+צפון North),(-דרום South),(+מערב West),(-מזרח East)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbLongSec
        '
        Me.CmbLongSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLongSec.FormattingEnabled = True
        Me.CmbLongSec.Location = New System.Drawing.Point(130, 20)
        Me.CmbLongSec.Name = "CmbLongSec"
        Me.CmbLongSec.Size = New System.Drawing.Size(38, 24)
        Me.CmbLongSec.TabIndex = 12
        Me.CmbLongSec.Text = "34"
        '
        'RbnWest
        '
        Me.RbnWest.AutoSize = True
        Me.RbnWest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RbnWest.Location = New System.Drawing.Point(179, 27)
        Me.RbnWest.Name = "RbnWest"
        Me.RbnWest.Size = New System.Drawing.Size(50, 17)
        Me.RbnWest.TabIndex = 29
        Me.RbnWest.Text = "West"
        Me.RbnWest.UseVisualStyleBackColor = True
        '
        'CmbLongMin
        '
        Me.CmbLongMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLongMin.FormattingEnabled = True
        Me.CmbLongMin.Location = New System.Drawing.Point(60, 20)
        Me.CmbLongMin.Name = "CmbLongMin"
        Me.CmbLongMin.Size = New System.Drawing.Size(59, 24)
        Me.CmbLongMin.TabIndex = 11
        Me.CmbLongMin.Text = "23"
        '
        'LblSecLong
        '
        Me.LblSecLong.Location = New System.Drawing.Point(116, 3)
        Me.LblSecLong.Name = "LblSecLong"
        Me.LblSecLong.Size = New System.Drawing.Size(57, 15)
        Me.LblSecLong.TabIndex = 25
        Me.LblSecLong.Text = "Sec"
        Me.LblSecLong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMinLong
        '
        Me.LblMinLong.Location = New System.Drawing.Point(60, 3)
        Me.LblMinLong.Name = "LblMinLong"
        Me.LblMinLong.Size = New System.Drawing.Size(59, 15)
        Me.LblMinLong.TabIndex = 24
        Me.LblMinLong.Text = "Min"
        Me.LblMinLong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDegLong
        '
        Me.LblDegLong.Location = New System.Drawing.Point(3, 3)
        Me.LblDegLong.Name = "LblDegLong"
        Me.LblDegLong.Size = New System.Drawing.Size(52, 15)
        Me.LblDegLong.TabIndex = 23
        Me.LblDegLong.Text = "Deg"
        Me.LblDegLong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RbnEast
        '
        Me.RbnEast.AutoSize = True
        Me.RbnEast.Checked = True
        Me.RbnEast.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RbnEast.Location = New System.Drawing.Point(179, 4)
        Me.RbnEast.Name = "RbnEast"
        Me.RbnEast.Size = New System.Drawing.Size(46, 17)
        Me.RbnEast.TabIndex = 28
        Me.RbnEast.TabStop = True
        Me.RbnEast.Text = "East"
        Me.RbnEast.UseVisualStyleBackColor = True
        '
        'PnlLocation
        '
        Me.PnlLocation.Controls.Add(Me.CmbLatMin)
        Me.PnlLocation.Controls.Add(Me.CmbLatSec)
        Me.PnlLocation.Controls.Add(Me.LblDegLat)
        Me.PnlLocation.Controls.Add(Me.RbnNorth)
        Me.PnlLocation.Controls.Add(Me.LblMinLat)
        Me.PnlLocation.Controls.Add(Me.RbnSouth)
        Me.PnlLocation.Controls.Add(Me.LblSecLat)
        Me.PnlLocation.Controls.Add(Me.CmbLatDeg)
        Me.PnlLocation.Location = New System.Drawing.Point(97, 37)
        Me.PnlLocation.Name = "PnlLocation"
        Me.PnlLocation.Size = New System.Drawing.Size(238, 48)
        Me.PnlLocation.TabIndex = 31
        '
        'CmbLatMin
        '
        Me.CmbLatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLatMin.FormattingEnabled = True
        Me.CmbLatMin.Location = New System.Drawing.Point(60, 19)
        Me.CmbLatMin.Name = "CmbLatMin"
        Me.CmbLatMin.Size = New System.Drawing.Size(59, 24)
        Me.CmbLatMin.TabIndex = 20
        '
        'CmbLatSec
        '
        Me.CmbLatSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLatSec.FormattingEnabled = True
        Me.CmbLatSec.Location = New System.Drawing.Point(129, 19)
        Me.CmbLatSec.Name = "CmbLatSec"
        Me.CmbLatSec.Size = New System.Drawing.Size(38, 24)
        Me.CmbLatSec.TabIndex = 21
        '
        'LblDegLat
        '
        Me.LblDegLat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblDegLat.Location = New System.Drawing.Point(3, 2)
        Me.LblDegLat.Name = "LblDegLat"
        Me.LblDegLat.Size = New System.Drawing.Size(52, 14)
        Me.LblDegLat.TabIndex = 24
        Me.LblDegLat.Text = "Deg"
        Me.LblDegLat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RbnNorth
        '
        Me.RbnNorth.AutoSize = True
        Me.RbnNorth.Checked = True
        Me.RbnNorth.Location = New System.Drawing.Point(180, 3)
        Me.RbnNorth.Name = "RbnNorth"
        Me.RbnNorth.Size = New System.Drawing.Size(51, 17)
        Me.RbnNorth.TabIndex = 22
        Me.RbnNorth.TabStop = True
        Me.RbnNorth.Text = "North"
        Me.RbnNorth.UseVisualStyleBackColor = True
        '
        'LblMinLat
        '
        Me.LblMinLat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblMinLat.Location = New System.Drawing.Point(60, 2)
        Me.LblMinLat.Name = "LblMinLat"
        Me.LblMinLat.Size = New System.Drawing.Size(59, 16)
        Me.LblMinLat.TabIndex = 25
        Me.LblMinLat.Text = "Min"
        Me.LblMinLat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RbnSouth
        '
        Me.RbnSouth.AutoSize = True
        Me.RbnSouth.Location = New System.Drawing.Point(180, 26)
        Me.RbnSouth.Name = "RbnSouth"
        Me.RbnSouth.Size = New System.Drawing.Size(53, 17)
        Me.RbnSouth.TabIndex = 23
        Me.RbnSouth.Text = "South"
        Me.RbnSouth.UseVisualStyleBackColor = True
        '
        'LblSecLat
        '
        Me.LblSecLat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblSecLat.Location = New System.Drawing.Point(114, 2)
        Me.LblSecLat.Name = "LblSecLat"
        Me.LblSecLat.Size = New System.Drawing.Size(60, 16)
        Me.LblSecLat.TabIndex = 26
        Me.LblSecLat.Text = "Sec"
        Me.LblSecLat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbLatDeg
        '
        Me.CmbLatDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbLatDeg.FormattingEnabled = True
        Me.CmbLatDeg.Location = New System.Drawing.Point(1, 19)
        Me.CmbLatDeg.Name = "CmbLatDeg"
        Me.CmbLatDeg.Size = New System.Drawing.Size(52, 24)
        Me.CmbLatDeg.TabIndex = 22
        '
        'RbnDec
        '
        Me.RbnDec.AutoSize = True
        Me.RbnDec.Checked = True
        Me.RbnDec.Location = New System.Drawing.Point(234, 14)
        Me.RbnDec.Name = "RbnDec"
        Me.RbnDec.Size = New System.Drawing.Size(104, 17)
        Me.RbnDec.TabIndex = 2
        Me.RbnDec.TabStop = True
        Me.RbnDec.Text = "Decimal Fraction"
        Me.RbnDec.UseVisualStyleBackColor = True
        '
        'lblLongitude
        '
        Me.lblLongitude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLongitude.Location = New System.Drawing.Point(17, 87)
        Me.lblLongitude.Name = "lblLongitude"
        Me.lblLongitude.Size = New System.Drawing.Size(72, 19)
        Me.lblLongitude.TabIndex = 30
        Me.lblLongitude.Text = "Longitude"
        Me.lblLongitude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'RbnMinSec
        '
        Me.RbnMinSec.AutoSize = True
        Me.RbnMinSec.Location = New System.Drawing.Point(96, 14)
        Me.RbnMinSec.Name = "RbnMinSec"
        Me.RbnMinSec.Size = New System.Drawing.Size(128, 17)
        Me.RbnMinSec.TabIndex = 0
        Me.RbnMinSec.Text = "Minutes and Seconds"
        Me.RbnMinSec.UseVisualStyleBackColor = True
        '
        'TxtLongitude
        '
        Me.TxtLongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtLongitude.Location = New System.Drawing.Point(20, 111)
        Me.TxtLongitude.Name = "TxtLongitude"
        Me.TxtLongitude.ReadOnly = True
        Me.TxtLongitude.Size = New System.Drawing.Size(68, 20)
        Me.TxtLongitude.TabIndex = 27
        Me.TxtLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLatitude
        '
        Me.lblLatitude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLatitude.Location = New System.Drawing.Point(19, 32)
        Me.lblLatitude.Name = "lblLatitude"
        Me.lblLatitude.Size = New System.Drawing.Size(72, 19)
        Me.lblLatitude.TabIndex = 21
        Me.lblLatitude.Text = "Latitude"
        Me.lblLatitude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TxtLatitude
        '
        Me.TxtLatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtLatitude.Location = New System.Drawing.Point(19, 58)
        Me.TxtLatitude.Name = "TxtLatitude"
        Me.TxtLatitude.ReadOnly = True
        Me.TxtLatitude.Size = New System.Drawing.Size(68, 20)
        Me.TxtLatitude.TabIndex = 20
        Me.TxtLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpTimeZone
        '
        Me.grpTimeZone.Controls.Add(Me.txtTimeZone)
        Me.grpTimeZone.Controls.Add(Me.LblRegion)
        Me.grpTimeZone.Controls.Add(Me.lblHours)
        Me.grpTimeZone.Controls.Add(Me.CmbRegion)
        Me.grpTimeZone.Location = New System.Drawing.Point(3, 258)
        Me.grpTimeZone.Name = "grpTimeZone"
        Me.grpTimeZone.Size = New System.Drawing.Size(171, 71)
        Me.grpTimeZone.TabIndex = 35
        Me.grpTimeZone.TabStop = False
        Me.grpTimeZone.Text = "Time Zone"
        '
        'txtTimeZone
        '
        Me.txtTimeZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtTimeZone.Location = New System.Drawing.Point(72, 16)
        Me.txtTimeZone.Name = "txtTimeZone"
        Me.txtTimeZone.Size = New System.Drawing.Size(91, 23)
        Me.txtTimeZone.TabIndex = 44
        Me.txtTimeZone.Text = "0"
        Me.txtTimeZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblRegion
        '
        Me.LblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblRegion.Location = New System.Drawing.Point(8, 44)
        Me.LblRegion.Name = "LblRegion"
        Me.LblRegion.Size = New System.Drawing.Size(58, 19)
        Me.LblRegion.TabIndex = 43
        Me.LblRegion.Text = "Region"
        Me.LblRegion.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblHours
        '
        Me.lblHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHours.Location = New System.Drawing.Point(8, 16)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(58, 19)
        Me.lblHours.TabIndex = 31
        Me.lblHours.Text = "Hours"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'CmbRegion
        '
        Me.CmbRegion.FormattingEnabled = True
        Me.CmbRegion.Location = New System.Drawing.Point(73, 44)
        Me.CmbRegion.Name = "CmbRegion"
        Me.CmbRegion.Size = New System.Drawing.Size(90, 21)
        Me.CmbRegion.TabIndex = 42
        '
        'grpHeight
        '
        Me.grpHeight.Controls.Add(Me.lblMeter)
        Me.grpHeight.Controls.Add(Me.TxtPlaceHeight)
        Me.grpHeight.Location = New System.Drawing.Point(180, 259)
        Me.grpHeight.Name = "grpHeight"
        Me.grpHeight.Size = New System.Drawing.Size(167, 70)
        Me.grpHeight.TabIndex = 36
        Me.grpHeight.TabStop = False
        Me.grpHeight.Text = "Height"
        '
        'lblMeter
        '
        Me.lblMeter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMeter.Location = New System.Drawing.Point(34, 18)
        Me.lblMeter.Name = "lblMeter"
        Me.lblMeter.Size = New System.Drawing.Size(58, 19)
        Me.lblMeter.TabIndex = 32
        Me.lblMeter.Text = "Meters"
        Me.lblMeter.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TxtPlaceHeight
        '
        Me.TxtPlaceHeight.Location = New System.Drawing.Point(99, 19)
        Me.TxtPlaceHeight.Name = "TxtPlaceHeight"
        Me.TxtPlaceHeight.Size = New System.Drawing.Size(60, 20)
        Me.TxtPlaceHeight.TabIndex = 13
        Me.TxtPlaceHeight.Text = "0"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(136, 473)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(48, 22)
        Me.btnOK.TabIndex = 42
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(190, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 22)
        Me.btnCancel.TabIndex = 43
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ChkConsiderHeightOnSunset
        '
        Me.ChkConsiderHeightOnSunset.AutoSize = True
        Me.ChkConsiderHeightOnSunset.Location = New System.Drawing.Point(129, 26)
        Me.ChkConsiderHeightOnSunset.Name = "ChkConsiderHeightOnSunset"
        Me.ChkConsiderHeightOnSunset.Size = New System.Drawing.Size(15, 14)
        Me.ChkConsiderHeightOnSunset.TabIndex = 33
        Me.ChkConsiderHeightOnSunset.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "מתחשב בגובה המקום"
        '
        'grpShabatTimes
        '
        Me.grpShabatTimes.Controls.Add(Me.Label3)
        Me.grpShabatTimes.Controls.Add(Me.ChkConsiderHeightOnSunset)
        Me.grpShabatTimes.Controls.Add(Me.Label4)
        Me.grpShabatTimes.Controls.Add(Me.Label5)
        Me.grpShabatTimes.Controls.Add(Me.cmbCandleLight)
        Me.grpShabatTimes.Location = New System.Drawing.Point(4, 406)
        Me.grpShabatTimes.Name = "grpShabatTimes"
        Me.grpShabatTimes.Size = New System.Drawing.Size(347, 46)
        Me.grpShabatTimes.TabIndex = 42
        Me.grpShabatTimes.TabStop = False
        Me.grpShabatTimes.Text = "זמני השבת"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(305, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "הד""נ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cmbCandleLight
        '
        Me.cmbCandleLight.FormattingEnabled = True
        Me.cmbCandleLight.Items.AddRange(New Object() {"40", "30", "22", "20", "18", "15"})
        Me.cmbCandleLight.Location = New System.Drawing.Point(256, 21)
        Me.cmbCandleLight.Name = "cmbCandleLight"
        Me.cmbCandleLight.Size = New System.Drawing.Size(51, 21)
        Me.cmbCandleLight.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(156, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 19)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "לפני השקיעה"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'frmEditLocationRec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 498)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditLocationRec"
        Me.Text = "Edit Location Record"
        Me.pnlProperties.ResumeLayout(False)
        Me.grpEditLocationName.ResumeLayout(False)
        Me.grpEditLocationName.PerformLayout()
        Me.grpRealSunrise.ResumeLayout(False)
        Me.grpRealSunrise.PerformLayout()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlLocation.ResumeLayout(False)
        Me.PnlLocation.PerformLayout()
        Me.grpTimeZone.ResumeLayout(False)
        Me.grpTimeZone.PerformLayout()
        Me.grpHeight.ResumeLayout(False)
        Me.grpHeight.PerformLayout()
        Me.grpShabatTimes.ResumeLayout(False)
        Me.grpShabatTimes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlProperties As System.Windows.Forms.Panel
    Friend WithEvents grpRealSunrise As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditSunsetData As System.Windows.Forms.Button
    Friend WithEvents btnEditSunriseData As System.Windows.Forms.Button
    Friend WithEvents lblSunriseData As System.Windows.Forms.Label
    Friend WithEvents TxtSecondAdditionSunrise As System.Windows.Forms.TextBox
    Friend WithEvents lblSunsetData As System.Windows.Forms.Label
    Friend WithEvents TxtSecondAdditionSunset As System.Windows.Forms.TextBox
    Friend WithEvents grpEditLocationName As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEnglishName As System.Windows.Forms.TextBox
    Friend WithEvents txtHebrewName As System.Windows.Forms.TextBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmbLongDeg As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbLongSec As System.Windows.Forms.ComboBox
    Friend WithEvents RbnWest As System.Windows.Forms.RadioButton
    Friend WithEvents CmbLongMin As System.Windows.Forms.ComboBox
    Friend WithEvents LblSecLong As System.Windows.Forms.Label
    Friend WithEvents LblMinLong As System.Windows.Forms.Label
    Friend WithEvents LblDegLong As System.Windows.Forms.Label
    Friend WithEvents RbnEast As System.Windows.Forms.RadioButton
    Friend WithEvents PnlLocation As System.Windows.Forms.Panel
    Friend WithEvents CmbLatMin As System.Windows.Forms.ComboBox
    Friend WithEvents CmbLatSec As System.Windows.Forms.ComboBox
    Friend WithEvents LblDegLat As System.Windows.Forms.Label
    Friend WithEvents RbnNorth As System.Windows.Forms.RadioButton
    Friend WithEvents LblMinLat As System.Windows.Forms.Label
    Friend WithEvents RbnSouth As System.Windows.Forms.RadioButton
    Friend WithEvents LblSecLat As System.Windows.Forms.Label
    Friend WithEvents CmbLatDeg As System.Windows.Forms.ComboBox
    Friend WithEvents RbnDec As System.Windows.Forms.RadioButton
    Friend WithEvents lblLongitude As System.Windows.Forms.Label
    Friend WithEvents RbnMinSec As System.Windows.Forms.RadioButton
    Friend WithEvents TxtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents lblLatitude As System.Windows.Forms.Label
    Friend WithEvents TxtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents grpTimeZone As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeZone As System.Windows.Forms.TextBox
    Friend WithEvents LblRegion As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents CmbRegion As System.Windows.Forms.ComboBox
    Friend WithEvents grpHeight As System.Windows.Forms.GroupBox
    Friend WithEvents lblMeter As System.Windows.Forms.Label
    Friend WithEvents TxtPlaceHeight As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkConsiderHeightOnSunset As System.Windows.Forms.CheckBox
    Friend WithEvents grpShabatTimes As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbCandleLight As System.Windows.Forms.ComboBox
End Class
