<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmViewOption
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
        Me.tcViewOption = New System.Windows.Forms.TabControl
        Me.tpTime = New System.Windows.Forms.TabPage
        Me.RadioButton74 = New System.Windows.Forms.RadioButton
        Me.RadioButton73 = New System.Windows.Forms.RadioButton
        Me.RadioButton67 = New System.Windows.Forms.RadioButton
        Me.RadioButton66 = New System.Windows.Forms.RadioButton
        Me.RadioButton46 = New System.Windows.Forms.RadioButton
        Me.RadioButton45 = New System.Windows.Forms.RadioButton
        Me.RadioButton37 = New System.Windows.Forms.RadioButton
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.RadioButton01 = New System.Windows.Forms.RadioButton
        Me.RadioButton02 = New System.Windows.Forms.RadioButton
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.RadioButton30 = New System.Windows.Forms.RadioButton
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.tpHebrew = New System.Windows.Forms.TabPage
        Me.RadioButton71 = New System.Windows.Forms.RadioButton
        Me.RadioButton70 = New System.Windows.Forms.RadioButton
        Me.RadioButton69 = New System.Windows.Forms.RadioButton
        Me.RadioButton68 = New System.Windows.Forms.RadioButton
        Me.RadioButton61 = New System.Windows.Forms.RadioButton
        Me.RadioButton60 = New System.Windows.Forms.RadioButton
        Me.RadioButton59 = New System.Windows.Forms.RadioButton
        Me.RadioButton55 = New System.Windows.Forms.RadioButton
        Me.RadioButton56 = New System.Windows.Forms.RadioButton
        Me.RadioButton53 = New System.Windows.Forms.RadioButton
        Me.RadioButton52 = New System.Windows.Forms.RadioButton
        Me.RadioButton51 = New System.Windows.Forms.RadioButton
        Me.RadioButton50 = New System.Windows.Forms.RadioButton
        Me.RadioButton49 = New System.Windows.Forms.RadioButton
        Me.RadioButton36 = New System.Windows.Forms.RadioButton
        Me.RadioButton35 = New System.Windows.Forms.RadioButton
        Me.RadioButton34 = New System.Windows.Forms.RadioButton
        Me.RadioButton33 = New System.Windows.Forms.RadioButton
        Me.RadioButton32 = New System.Windows.Forms.RadioButton
        Me.RadioButton31 = New System.Windows.Forms.RadioButton
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.RadioButton08 = New System.Windows.Forms.RadioButton
        Me.RadioButton07 = New System.Windows.Forms.RadioButton
        Me.RadioButton06 = New System.Windows.Forms.RadioButton
        Me.RadioButton03 = New System.Windows.Forms.RadioButton
        Me.RadioButton04 = New System.Windows.Forms.RadioButton
        Me.RadioButton05 = New System.Windows.Forms.RadioButton
        Me.tpCivil = New System.Windows.Forms.TabPage
        Me.RadioButton72 = New System.Windows.Forms.RadioButton
        Me.RadioButton54 = New System.Windows.Forms.RadioButton
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton09 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.tpLimudim = New System.Windows.Forms.TabPage
        Me.RadioButton78 = New System.Windows.Forms.RadioButton
        Me.RadioButton77 = New System.Windows.Forms.RadioButton
        Me.RadioButton76 = New System.Windows.Forms.RadioButton
        Me.RadioButton75 = New System.Windows.Forms.RadioButton
        Me.RadioButton48 = New System.Windows.Forms.RadioButton
        Me.RadioButton47 = New System.Windows.Forms.RadioButton
        Me.RadioButton38 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.tpTokachinsky = New System.Windows.Forms.TabPage
        Me.RadioButton58 = New System.Windows.Forms.RadioButton
        Me.RadioButton57 = New System.Windows.Forms.RadioButton
        Me.RadioButton44 = New System.Windows.Forms.RadioButton
        Me.RadioButton43 = New System.Windows.Forms.RadioButton
        Me.RadioButton39 = New System.Windows.Forms.RadioButton
        Me.RadioButton42 = New System.Windows.Forms.RadioButton
        Me.RadioButton41 = New System.Windows.Forms.RadioButton
        Me.RadioButton40 = New System.Windows.Forms.RadioButton
        Me.tpAstronomy = New System.Windows.Forms.TabPage
        Me.RadioButton62 = New System.Windows.Forms.RadioButton
        Me.RadioButton65 = New System.Windows.Forms.RadioButton
        Me.RadioButton64 = New System.Windows.Forms.RadioButton
        Me.RadioButton63 = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblSelectedViewOption = New System.Windows.Forms.Label
        Me.RadioButton79 = New System.Windows.Forms.RadioButton
        Me.tcViewOption.SuspendLayout()
        Me.tpTime.SuspendLayout()
        Me.tpHebrew.SuspendLayout()
        Me.tpCivil.SuspendLayout()
        Me.tpLimudim.SuspendLayout()
        Me.tpTokachinsky.SuspendLayout()
        Me.tpAstronomy.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcViewOption
        '
        Me.tcViewOption.Controls.Add(Me.tpTime)
        Me.tcViewOption.Controls.Add(Me.tpHebrew)
        Me.tcViewOption.Controls.Add(Me.tpCivil)
        Me.tcViewOption.Controls.Add(Me.tpLimudim)
        Me.tcViewOption.Controls.Add(Me.tpTokachinsky)
        Me.tcViewOption.Controls.Add(Me.tpAstronomy)
        Me.tcViewOption.Location = New System.Drawing.Point(3, 11)
        Me.tcViewOption.Name = "tcViewOption"
        Me.tcViewOption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tcViewOption.SelectedIndex = 0
        Me.tcViewOption.Size = New System.Drawing.Size(643, 262)
        Me.tcViewOption.TabIndex = 1
        '
        'tpTime
        '
        Me.tpTime.Controls.Add(Me.RadioButton74)
        Me.tpTime.Controls.Add(Me.RadioButton73)
        Me.tpTime.Controls.Add(Me.RadioButton67)
        Me.tpTime.Controls.Add(Me.RadioButton66)
        Me.tpTime.Controls.Add(Me.RadioButton46)
        Me.tpTime.Controls.Add(Me.RadioButton45)
        Me.tpTime.Controls.Add(Me.RadioButton37)
        Me.tpTime.Controls.Add(Me.RadioButton29)
        Me.tpTime.Controls.Add(Me.RadioButton01)
        Me.tpTime.Controls.Add(Me.RadioButton02)
        Me.tpTime.Controls.Add(Me.RadioButton25)
        Me.tpTime.Controls.Add(Me.RadioButton30)
        Me.tpTime.Controls.Add(Me.RadioButton26)
        Me.tpTime.Controls.Add(Me.RadioButton27)
        Me.tpTime.Controls.Add(Me.RadioButton28)
        Me.tpTime.Location = New System.Drawing.Point(4, 22)
        Me.tpTime.Name = "tpTime"
        Me.tpTime.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tpTime.Size = New System.Drawing.Size(635, 236)
        Me.tpTime.TabIndex = 0
        Me.tpTime.Tag = "Time"
        Me.tpTime.Text = "Time"
        Me.tpTime.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.Location = New System.Drawing.Point(166, 109)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton74.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton74.TabIndex = 16
        Me.RadioButton74.Tag = "24h Closest minute"
        Me.RadioButton74.Text = "24h Closest minute"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'RadioButton73
        '
        Me.RadioButton73.Location = New System.Drawing.Point(9, 108)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton73.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton73.TabIndex = 17
        Me.RadioButton73.Tag = "12h Closest minute"
        Me.RadioButton73.Text = "12h Closest minute"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'RadioButton67
        '
        Me.RadioButton67.Location = New System.Drawing.Point(168, 161)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton67.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton67.TabIndex = 15
        Me.RadioButton67.Tag = "24h 15 30 45"
        Me.RadioButton67.Text = "24h 15 30 45"
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.Location = New System.Drawing.Point(11, 160)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton66.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton66.TabIndex = 14
        Me.RadioButton66.Tag = "12h 15 30 45"
        Me.RadioButton66.Text = "12h 15 30 45"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.Location = New System.Drawing.Point(168, 138)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton46.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton46.TabIndex = 12
        Me.RadioButton46.Tag = "24h ¼ ½ ¾"
        Me.RadioButton46.Text = "24h ¼ ½ ¾"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton45
        '
        Me.RadioButton45.Location = New System.Drawing.Point(11, 137)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton45.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton45.TabIndex = 13
        Me.RadioButton45.Tag = "12h ¼ ½ ¾"
        Me.RadioButton45.Text = "12h ¼ ½ ¾"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.Location = New System.Drawing.Point(332, 14)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton37.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton37.TabIndex = 11
        Me.RadioButton37.Tag = "Relative Hour"
        Me.RadioButton37.Text = "Relative Hour"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton29
        '
        Me.RadioButton29.Location = New System.Drawing.Point(168, 14)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton29.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton29.TabIndex = 9
        Me.RadioButton29.Tag = "24h with seconds"
        Me.RadioButton29.Text = "24h with seconds"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton01
        '
        Me.RadioButton01.Location = New System.Drawing.Point(168, 83)
        Me.RadioButton01.Name = "RadioButton01"
        Me.RadioButton01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton01.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton01.TabIndex = 5
        Me.RadioButton01.Tag = "24h Closest minute"
        Me.RadioButton01.Text = "24h Closest minute"
        Me.RadioButton01.UseVisualStyleBackColor = True
        '
        'RadioButton02
        '
        Me.RadioButton02.Location = New System.Drawing.Point(168, 60)
        Me.RadioButton02.Name = "RadioButton02"
        Me.RadioButton02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton02.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton02.TabIndex = 4
        Me.RadioButton02.Tag = "24h Previous mintue"
        Me.RadioButton02.Text = "24h Previous mintue"
        Me.RadioButton02.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.Checked = True
        Me.RadioButton25.Location = New System.Drawing.Point(168, 37)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton25.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton25.TabIndex = 3
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "24h Next minute"
        Me.RadioButton25.Text = "24h Next minute"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.Location = New System.Drawing.Point(11, 14)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton30.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton30.TabIndex = 10
        Me.RadioButton30.Tag = "12h with seconds"
        Me.RadioButton30.Text = "12h with seconds"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.Location = New System.Drawing.Point(11, 82)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton26.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton26.TabIndex = 8
        Me.RadioButton26.Tag = "12h Closest minute"
        Me.RadioButton26.Text = "12h Closest minute"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.Location = New System.Drawing.Point(11, 59)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton27.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton27.TabIndex = 7
        Me.RadioButton27.Tag = "12h Previous mintue"
        Me.RadioButton27.Text = "12h Previous mintue"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.Location = New System.Drawing.Point(11, 38)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton28.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton28.TabIndex = 6
        Me.RadioButton28.Tag = "12h Next minute"
        Me.RadioButton28.Text = "12h Next minute"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'tpHebrew
        '
        Me.tpHebrew.Controls.Add(Me.RadioButton71)
        Me.tpHebrew.Controls.Add(Me.RadioButton70)
        Me.tpHebrew.Controls.Add(Me.RadioButton69)
        Me.tpHebrew.Controls.Add(Me.RadioButton68)
        Me.tpHebrew.Controls.Add(Me.RadioButton61)
        Me.tpHebrew.Controls.Add(Me.RadioButton60)
        Me.tpHebrew.Controls.Add(Me.RadioButton59)
        Me.tpHebrew.Controls.Add(Me.RadioButton55)
        Me.tpHebrew.Controls.Add(Me.RadioButton56)
        Me.tpHebrew.Controls.Add(Me.RadioButton53)
        Me.tpHebrew.Controls.Add(Me.RadioButton52)
        Me.tpHebrew.Controls.Add(Me.RadioButton51)
        Me.tpHebrew.Controls.Add(Me.RadioButton50)
        Me.tpHebrew.Controls.Add(Me.RadioButton49)
        Me.tpHebrew.Controls.Add(Me.RadioButton36)
        Me.tpHebrew.Controls.Add(Me.RadioButton35)
        Me.tpHebrew.Controls.Add(Me.RadioButton34)
        Me.tpHebrew.Controls.Add(Me.RadioButton33)
        Me.tpHebrew.Controls.Add(Me.RadioButton32)
        Me.tpHebrew.Controls.Add(Me.RadioButton31)
        Me.tpHebrew.Controls.Add(Me.RadioButton22)
        Me.tpHebrew.Controls.Add(Me.RadioButton21)
        Me.tpHebrew.Controls.Add(Me.RadioButton20)
        Me.tpHebrew.Controls.Add(Me.RadioButton08)
        Me.tpHebrew.Controls.Add(Me.RadioButton07)
        Me.tpHebrew.Controls.Add(Me.RadioButton06)
        Me.tpHebrew.Controls.Add(Me.RadioButton03)
        Me.tpHebrew.Controls.Add(Me.RadioButton04)
        Me.tpHebrew.Controls.Add(Me.RadioButton05)
        Me.tpHebrew.Location = New System.Drawing.Point(4, 22)
        Me.tpHebrew.Name = "tpHebrew"
        Me.tpHebrew.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHebrew.Size = New System.Drawing.Size(635, 236)
        Me.tpHebrew.TabIndex = 1
        Me.tpHebrew.Tag = "Hebrew"
        Me.tpHebrew.Text = "Hebrew"
        Me.tpHebrew.UseVisualStyleBackColor = True
        '
        'RadioButton71
        '
        Me.RadioButton71.Location = New System.Drawing.Point(10, 124)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton71.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton71.TabIndex = 34
        Me.RadioButton71.Tag = "Heb Month && Year"
        Me.RadioButton71.Text = "Heb Month && Year"
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton70
        '
        Me.RadioButton70.Location = New System.Drawing.Point(325, 212)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton70.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton70.TabIndex = 33
        Me.RadioButton70.Tag = "Next Parasha If Chag"
        Me.RadioButton70.Text = "Next Parasha If Chag"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'RadioButton69
        '
        Me.RadioButton69.Location = New System.Drawing.Point(325, 55)
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton69.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton69.TabIndex = 32
        Me.RadioButton69.Tag = "ChagOrChol"
        Me.RadioButton69.Text = "ChagOrChol"
        Me.RadioButton69.UseVisualStyleBackColor = True
        '
        'RadioButton68
        '
        Me.RadioButton68.Location = New System.Drawing.Point(162, 108)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton68.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton68.TabIndex = 31
        Me.RadioButton68.Tag = "Levana Zmanim"
        Me.RadioButton68.Text = "Levana Zmanim"
        Me.RadioButton68.UseVisualStyleBackColor = True
        '
        'RadioButton61
        '
        Me.RadioButton61.Location = New System.Drawing.Point(492, 79)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton61.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton61.TabIndex = 30
        Me.RadioButton61.Tag = "Mashiv Haruach"
        Me.RadioButton61.Text = "Mashiv Haruach"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton60
        '
        Me.RadioButton60.Location = New System.Drawing.Point(492, 101)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton60.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton60.TabIndex = 29
        Me.RadioButton60.Tag = "Barech Alenu"
        Me.RadioButton60.Text = "Barech Alenu"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'RadioButton59
        '
        Me.RadioButton59.Location = New System.Drawing.Point(492, 35)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton59.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton59.TabIndex = 28
        Me.RadioButton59.Tag = "Tachanun Mincha"
        Me.RadioButton59.Text = "Tachanun Mincha"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton55
        '
        Me.RadioButton55.Location = New System.Drawing.Point(325, 165)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton55.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton55.TabIndex = 27
        Me.RadioButton55.Tag = "Bar Mitzva Before"
        Me.RadioButton55.Text = "Bar Mitzva Before"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'RadioButton56
        '
        Me.RadioButton56.Location = New System.Drawing.Point(325, 187)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton56.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton56.TabIndex = 26
        Me.RadioButton56.Tag = "Bar Mitzva After"
        Me.RadioButton56.Text = "Bar Mitzva After"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'RadioButton53
        '
        Me.RadioButton53.Location = New System.Drawing.Point(325, 143)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton53.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton53.TabIndex = 25
        Me.RadioButton53.Tag = "Kriat Hatora"
        Me.RadioButton53.Text = "Kriat Hatora"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.Location = New System.Drawing.Point(325, 35)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton52.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton52.TabIndex = 24
        Me.RadioButton52.Tag = "Description && Parasha"
        Me.RadioButton52.Text = "Description && Parasha"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.Location = New System.Drawing.Point(162, 81)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton51.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton51.TabIndex = 23
        Me.RadioButton51.Tag = "End Kiddush"
        Me.RadioButton51.Text = "End Kiddush"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton50
        '
        Me.RadioButton50.Location = New System.Drawing.Point(162, 59)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton50.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton50.TabIndex = 22
        Me.RadioButton50.Tag = "Begin Kiddush 7"
        Me.RadioButton50.Text = "Begin Kiddush 7"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'RadioButton49
        '
        Me.RadioButton49.Location = New System.Drawing.Point(162, 37)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton49.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton49.TabIndex = 21
        Me.RadioButton49.Tag = "Begin Kiddush 3"
        Me.RadioButton49.Text = "Begin Kiddush 3"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.Location = New System.Drawing.Point(492, 13)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton36.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton36.TabIndex = 20
        Me.RadioButton36.Tag = "Tachanun"
        Me.RadioButton36.Text = "Tachanun"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton35
        '
        Me.RadioButton35.Location = New System.Drawing.Point(162, 15)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton35.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton35.TabIndex = 19
        Me.RadioButton35.Tag = "Molad"
        Me.RadioButton35.Text = "Molad"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.Location = New System.Drawing.Point(10, 178)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton34.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton34.TabIndex = 18
        Me.RadioButton34.Tag = "Days from Hyear start"
        Me.RadioButton34.Text = "Days Num"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.Location = New System.Drawing.Point(325, 121)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton33.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton33.TabIndex = 17
        Me.RadioButton33.Tag = "Haftara Sepharadim"
        Me.RadioButton33.Text = "Haftara Sepharadim"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.Location = New System.Drawing.Point(325, 99)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton32.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton32.TabIndex = 16
        Me.RadioButton32.Tag = "Haftara Ashkenazim"
        Me.RadioButton32.Text = "Haftara Ashkenazim"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.Location = New System.Drawing.Point(492, 126)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton31.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton31.TabIndex = 15
        Me.RadioButton31.Tag = "Personal"
        Me.RadioButton31.Text = "Personal"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.Location = New System.Drawing.Point(492, 57)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton22.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton22.TabIndex = 14
        Me.RadioButton22.Tag = "Sefirat Haomer"
        Me.RadioButton22.Text = "Sefirat Haomer"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(325, 77)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton21.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton21.TabIndex = 13
        Me.RadioButton21.Tag = "Parasha"
        Me.RadioButton21.Text = "Parasha"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New System.Drawing.Point(325, 13)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton20.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton20.TabIndex = 12
        Me.RadioButton20.Tag = "Description"
        Me.RadioButton20.Text = "Description"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton08
        '
        Me.RadioButton08.Location = New System.Drawing.Point(10, 79)
        Me.RadioButton08.Name = "RadioButton08"
        Me.RadioButton08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton08.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton08.TabIndex = 11
        Me.RadioButton08.Tag = "Day of week"
        Me.RadioButton08.Text = "Day of week"
        Me.RadioButton08.UseVisualStyleBackColor = True
        '
        'RadioButton07
        '
        Me.RadioButton07.Location = New System.Drawing.Point(10, 151)
        Me.RadioButton07.Name = "RadioButton07"
        Me.RadioButton07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton07.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton07.TabIndex = 10
        Me.RadioButton07.Tag = "Day && Month && Year"
        Me.RadioButton07.Text = "Day && Month && Year"
        Me.RadioButton07.UseVisualStyleBackColor = True
        '
        'RadioButton06
        '
        Me.RadioButton06.Location = New System.Drawing.Point(10, 101)
        Me.RadioButton06.Name = "RadioButton06"
        Me.RadioButton06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton06.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton06.TabIndex = 9
        Me.RadioButton06.Tag = "Day && Month"
        Me.RadioButton06.Text = "Day && Month"
        Me.RadioButton06.UseVisualStyleBackColor = True
        '
        'RadioButton03
        '
        Me.RadioButton03.Location = New System.Drawing.Point(10, 59)
        Me.RadioButton03.Name = "RadioButton03"
        Me.RadioButton03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton03.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton03.TabIndex = 8
        Me.RadioButton03.Tag = "Year"
        Me.RadioButton03.Text = "Year"
        Me.RadioButton03.UseVisualStyleBackColor = True
        '
        'RadioButton04
        '
        Me.RadioButton04.Location = New System.Drawing.Point(10, 35)
        Me.RadioButton04.Name = "RadioButton04"
        Me.RadioButton04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton04.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton04.TabIndex = 7
        Me.RadioButton04.Tag = "Month"
        Me.RadioButton04.Text = "Month"
        Me.RadioButton04.UseVisualStyleBackColor = True
        '
        'RadioButton05
        '
        Me.RadioButton05.Checked = True
        Me.RadioButton05.Location = New System.Drawing.Point(10, 13)
        Me.RadioButton05.Name = "RadioButton05"
        Me.RadioButton05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton05.Size = New System.Drawing.Size(134, 21)
        Me.RadioButton05.TabIndex = 6
        Me.RadioButton05.TabStop = True
        Me.RadioButton05.Tag = "Day of month"
        Me.RadioButton05.Text = "Day of month"
        Me.RadioButton05.UseVisualStyleBackColor = True
        '
        'tpCivil
        '
        Me.tpCivil.Controls.Add(Me.RadioButton72)
        Me.tpCivil.Controls.Add(Me.RadioButton54)
        Me.tpCivil.Controls.Add(Me.RadioButton24)
        Me.tpCivil.Controls.Add(Me.RadioButton23)
        Me.tpCivil.Controls.Add(Me.RadioButton17)
        Me.tpCivil.Controls.Add(Me.RadioButton16)
        Me.tpCivil.Controls.Add(Me.RadioButton15)
        Me.tpCivil.Controls.Add(Me.RadioButton09)
        Me.tpCivil.Controls.Add(Me.RadioButton10)
        Me.tpCivil.Controls.Add(Me.RadioButton11)
        Me.tpCivil.Controls.Add(Me.RadioButton12)
        Me.tpCivil.Controls.Add(Me.RadioButton13)
        Me.tpCivil.Controls.Add(Me.RadioButton14)
        Me.tpCivil.Location = New System.Drawing.Point(4, 22)
        Me.tpCivil.Name = "tpCivil"
        Me.tpCivil.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCivil.Size = New System.Drawing.Size(635, 236)
        Me.tpCivil.TabIndex = 4
        Me.tpCivil.Tag = "Civil"
        Me.tpCivil.Text = "Civil"
        Me.tpCivil.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.Location = New System.Drawing.Point(208, 72)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton72.Size = New System.Drawing.Size(127, 23)
        Me.RadioButton72.TabIndex = 19
        Me.RadioButton72.Tag = "Civil Month && Year"
        Me.RadioButton72.Text = "Civil Month && Year"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'RadioButton54
        '
        Me.RadioButton54.Location = New System.Drawing.Point(13, 97)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton54.Size = New System.Drawing.Size(93, 23)
        Me.RadioButton54.TabIndex = 18
        Me.RadioButton54.Tag = "Fixed Text"
        Me.RadioButton54.Text = "Fixed Text"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.Location = New System.Drawing.Point(370, 72)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton24.Size = New System.Drawing.Size(169, 23)
        Me.RadioButton24.TabIndex = 17
        Me.RadioButton24.Tag = "Weeks numbers"
        Me.RadioButton24.Text = "Weeks numbers"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.Location = New System.Drawing.Point(370, 47)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton23.Size = New System.Drawing.Size(169, 23)
        Me.RadioButton23.TabIndex = 16
        Me.RadioButton23.Tag = "Days from year start"
        Me.RadioButton23.Text = "Days from year start"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(370, 22)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton17.Size = New System.Drawing.Size(169, 23)
        Me.RadioButton17.TabIndex = 14
        Me.RadioButton17.Tag = "Julian Day"
        Me.RadioButton17.Text = "Julian Day"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(370, 97)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton16.Size = New System.Drawing.Size(169, 23)
        Me.RadioButton16.TabIndex = 13
        Me.RadioButton16.Tag = "Month && Day && Year"
        Me.RadioButton16.Text = "Month && Day && Year"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(208, 122)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton15.Size = New System.Drawing.Size(127, 23)
        Me.RadioButton15.TabIndex = 12
        Me.RadioButton15.Tag = "Month && Day"
        Me.RadioButton15.Text = "Month && Day"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton09
        '
        Me.RadioButton09.Location = New System.Drawing.Point(208, 25)
        Me.RadioButton09.Name = "RadioButton09"
        Me.RadioButton09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton09.Size = New System.Drawing.Size(127, 21)
        Me.RadioButton09.TabIndex = 11
        Me.RadioButton09.Tag = "Day of week"
        Me.RadioButton09.Text = "Day of week"
        Me.RadioButton09.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(208, 97)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton10.Size = New System.Drawing.Size(127, 23)
        Me.RadioButton10.TabIndex = 10
        Me.RadioButton10.Tag = "Day && Month && Year"
        Me.RadioButton10.Text = "Day && Month && Year"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(208, 47)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton11.Size = New System.Drawing.Size(127, 23)
        Me.RadioButton11.TabIndex = 9
        Me.RadioButton11.Tag = "Day && Month"
        Me.RadioButton11.Text = "Day && Month"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(13, 72)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton12.Size = New System.Drawing.Size(93, 23)
        Me.RadioButton12.TabIndex = 8
        Me.RadioButton12.Tag = "Year"
        Me.RadioButton12.Text = "Year"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(13, 47)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton13.Size = New System.Drawing.Size(93, 23)
        Me.RadioButton13.TabIndex = 7
        Me.RadioButton13.Tag = "Month"
        Me.RadioButton13.Text = "Month"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Location = New System.Drawing.Point(13, 25)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton14.Size = New System.Drawing.Size(93, 21)
        Me.RadioButton14.TabIndex = 6
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = "Day of month"
        Me.RadioButton14.Text = "Day of month"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'tpLimudim
        '
        Me.tpLimudim.Controls.Add(Me.RadioButton79)
        Me.tpLimudim.Controls.Add(Me.RadioButton78)
        Me.tpLimudim.Controls.Add(Me.RadioButton77)
        Me.tpLimudim.Controls.Add(Me.RadioButton76)
        Me.tpLimudim.Controls.Add(Me.RadioButton75)
        Me.tpLimudim.Controls.Add(Me.RadioButton48)
        Me.tpLimudim.Controls.Add(Me.RadioButton47)
        Me.tpLimudim.Controls.Add(Me.RadioButton38)
        Me.tpLimudim.Controls.Add(Me.RadioButton18)
        Me.tpLimudim.Controls.Add(Me.RadioButton19)
        Me.tpLimudim.Location = New System.Drawing.Point(4, 22)
        Me.tpLimudim.Name = "tpLimudim"
        Me.tpLimudim.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLimudim.Size = New System.Drawing.Size(635, 236)
        Me.tpLimudim.TabIndex = 2
        Me.tpLimudim.Tag = "Limudim"
        Me.tpLimudim.Text = "Limudim"
        Me.tpLimudim.UseVisualStyleBackColor = True
        '
        'RadioButton78
        '
        Me.RadioButton78.Location = New System.Drawing.Point(20, 143)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton78.Size = New System.Drawing.Size(192, 23)
        Me.RadioButton78.TabIndex = 16
        Me.RadioButton78.Tag = "Halacha Yomit"
        Me.RadioButton78.Text = "Halacha Yomit"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'RadioButton77
        '
        Me.RadioButton77.Location = New System.Drawing.Point(20, 114)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton77.Size = New System.Drawing.Size(192, 23)
        Me.RadioButton77.TabIndex = 15
        Me.RadioButton77.Tag = "Pirke Avot"
        Me.RadioButton77.Text = "Pirke Avot"
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'RadioButton76
        '
        Me.RadioButton76.Location = New System.Drawing.Point(218, 135)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton76.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton76.TabIndex = 14
        Me.RadioButton76.Tag = "Rambam 613"
        Me.RadioButton76.Text = "Rambam 613"
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'RadioButton75
        '
        Me.RadioButton75.Location = New System.Drawing.Point(218, 108)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton75.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton75.TabIndex = 13
        Me.RadioButton75.Tag = "Rambam 3 pereq"
        Me.RadioButton75.Text = "Rambam 3 pereq"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.Location = New System.Drawing.Point(218, 58)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton48.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton48.TabIndex = 12
        Me.RadioButton48.Tag = "Weekly Mishna Yomit"
        Me.RadioButton48.Text = "Weekly Mishna Yomit"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.Location = New System.Drawing.Point(218, 34)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton47.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton47.TabIndex = 11
        Me.RadioButton47.Tag = "Mishna Yomit"
        Me.RadioButton47.Text = "Mishna Yomit"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.Location = New System.Drawing.Point(20, 58)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton38.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton38.TabIndex = 10
        Me.RadioButton38.Tag = "Weekly Daf Yomi"
        Me.RadioButton38.Text = "Weekly Daf Yomi"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(20, 85)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton18.Size = New System.Drawing.Size(192, 23)
        Me.RadioButton18.TabIndex = 9
        Me.RadioButton18.Tag = "Daf Yerushalmi"
        Me.RadioButton18.Text = "Daf Yerushalmi"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.Checked = True
        Me.RadioButton19.Location = New System.Drawing.Point(20, 34)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton19.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton19.TabIndex = 8
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "Daf Yomi Bably"
        Me.RadioButton19.Text = "Daf Yomi Bably"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'tpTokachinsky
        '
        Me.tpTokachinsky.Controls.Add(Me.RadioButton58)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton57)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton44)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton43)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton39)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton42)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton41)
        Me.tpTokachinsky.Controls.Add(Me.RadioButton40)
        Me.tpTokachinsky.Location = New System.Drawing.Point(4, 22)
        Me.tpTokachinsky.Name = "tpTokachinsky"
        Me.tpTokachinsky.Size = New System.Drawing.Size(635, 236)
        Me.tpTokachinsky.TabIndex = 5
        Me.tpTokachinsky.Tag = "Tokachinsky"
        Me.tpTokachinsky.Text = "Rav Tokachinsky"
        Me.tpTokachinsky.UseVisualStyleBackColor = True
        '
        'RadioButton58
        '
        Me.RadioButton58.Location = New System.Drawing.Point(178, 19)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton58.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton58.TabIndex = 18
        Me.RadioButton58.Tag = "tak_Sof_TF_GR"
        Me.RadioButton58.Text = "סז""ת גר""א"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'RadioButton57
        '
        Me.RadioButton57.Location = New System.Drawing.Point(23, 98)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton57.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton57.TabIndex = 17
        Me.RadioButton57.Tag = "tak_Sof_KS_GR"
        Me.RadioButton57.Text = "סזק""ש גר""א"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.Location = New System.Drawing.Point(178, 98)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton44.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton44.TabIndex = 16
        Me.RadioButton44.Tag = "tak_Motzae"
        Me.RadioButton44.Text = "מוצ""ש"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'RadioButton43
        '
        Me.RadioButton43.Location = New System.Drawing.Point(178, 72)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton43.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton43.TabIndex = 15
        Me.RadioButton43.Tag = "tak_Sunset"
        Me.RadioButton43.Text = "שקיעה"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.Location = New System.Drawing.Point(23, 19)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton39.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton39.TabIndex = 14
        Me.RadioButton39.Tag = "Tak_Alot"
        Me.RadioButton39.Text = "עה""ש"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.Location = New System.Drawing.Point(178, 48)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton42.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton42.TabIndex = 13
        Me.RadioButton42.Tag = "tak_Mg"
        Me.RadioButton42.Text = "מנחה גדולה"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'RadioButton41
        '
        Me.RadioButton41.Location = New System.Drawing.Point(23, 69)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton41.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton41.TabIndex = 12
        Me.RadioButton41.Tag = "tak_Sof_KS"
        Me.RadioButton41.Text = "סזק""ש מג""א"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.Location = New System.Drawing.Point(23, 45)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton40.Size = New System.Drawing.Size(138, 23)
        Me.RadioButton40.TabIndex = 11
        Me.RadioButton40.Tag = "tak_Sunrise"
        Me.RadioButton40.Text = "זריחה"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'tpAstronomy
        '
        Me.tpAstronomy.Controls.Add(Me.RadioButton62)
        Me.tpAstronomy.Controls.Add(Me.RadioButton65)
        Me.tpAstronomy.Controls.Add(Me.RadioButton64)
        Me.tpAstronomy.Controls.Add(Me.RadioButton63)
        Me.tpAstronomy.Location = New System.Drawing.Point(4, 22)
        Me.tpAstronomy.Name = "tpAstronomy"
        Me.tpAstronomy.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAstronomy.Size = New System.Drawing.Size(635, 236)
        Me.tpAstronomy.TabIndex = 6
        Me.tpAstronomy.Tag = "Astronomy"
        Me.tpAstronomy.Text = "Astronomy"
        Me.tpAstronomy.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.Location = New System.Drawing.Point(18, 23)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton62.Size = New System.Drawing.Size(151, 24)
        Me.RadioButton62.TabIndex = 14
        Me.RadioButton62.Tag = "Moon Rising"
        Me.RadioButton62.Text = "Moon Rising"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'RadioButton65
        '
        Me.RadioButton65.Location = New System.Drawing.Point(18, 90)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton65.Size = New System.Drawing.Size(151, 23)
        Me.RadioButton65.TabIndex = 13
        Me.RadioButton65.Tag = "Real Tkufa"
        Me.RadioButton65.Text = "Real Tkufa"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton64
        '
        Me.RadioButton64.Location = New System.Drawing.Point(18, 67)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton64.Size = New System.Drawing.Size(151, 23)
        Me.RadioButton64.TabIndex = 12
        Me.RadioButton64.Tag = "Moon Transit"
        Me.RadioButton64.Text = "Moon Transit"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'RadioButton63
        '
        Me.RadioButton63.Location = New System.Drawing.Point(18, 46)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton63.Size = New System.Drawing.Size(151, 21)
        Me.RadioButton63.TabIndex = 11
        Me.RadioButton63.Tag = "Moon Setting"
        Me.RadioButton63.Text = "Moon Setting"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(91, 286)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(10, 286)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblSelectedViewOption
        '
        Me.lblSelectedViewOption.Location = New System.Drawing.Point(182, 286)
        Me.lblSelectedViewOption.Name = "lblSelectedViewOption"
        Me.lblSelectedViewOption.Size = New System.Drawing.Size(237, 23)
        Me.lblSelectedViewOption.TabIndex = 4
        Me.lblSelectedViewOption.Text = "Select View Option"
        Me.lblSelectedViewOption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton79
        '
        Me.RadioButton79.Location = New System.Drawing.Point(218, 81)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton79.Size = New System.Drawing.Size(192, 21)
        Me.RadioButton79.TabIndex = 17
        Me.RadioButton79.Tag = "Rambam daily pereq"
        Me.RadioButton79.Text = "Rambam daily pereq"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'FrmViewOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 324)
        Me.Controls.Add(Me.lblSelectedViewOption)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tcViewOption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmViewOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zmanim View Options"
        Me.tcViewOption.ResumeLayout(False)
        Me.tpTime.ResumeLayout(False)
        Me.tpHebrew.ResumeLayout(False)
        Me.tpCivil.ResumeLayout(False)
        Me.tpLimudim.ResumeLayout(False)
        Me.tpTokachinsky.ResumeLayout(False)
        Me.tpAstronomy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcViewOption As System.Windows.Forms.TabControl
    Friend WithEvents tpTime As System.Windows.Forms.TabPage
    Friend WithEvents tpHebrew As System.Windows.Forms.TabPage
    Friend WithEvents tpLimudim As System.Windows.Forms.TabPage
    Friend WithEvents tpCivil As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton08 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton07 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton06 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton03 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton04 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton05 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton09 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton01 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton02 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblSelectedViewOption As System.Windows.Forms.Label
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton37 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton38 As System.Windows.Forms.RadioButton
    Friend WithEvents tpTokachinsky As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton43 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton39 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton42 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton41 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton40 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton44 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton46 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton45 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton48 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton47 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton49 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton51 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton50 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton52 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton53 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton54 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton55 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton56 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton58 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton57 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton59 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton60 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton61 As System.Windows.Forms.RadioButton
    Friend WithEvents tpAstronomy As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton62 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton65 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton64 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton63 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton67 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton66 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton68 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton69 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton70 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton71 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton72 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton74 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton73 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton76 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton75 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton77 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton78 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton79 As System.Windows.Forms.RadioButton
End Class
