<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Set_Time_Event_Rules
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Set_Time_Event_Rules))
        Me.tc1 = New System.Windows.Forms.TabControl
        Me.tpDaily = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.tpWeekly = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbStartDay = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.cmbUpdateDay = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbnEarliest = New System.Windows.Forms.RadioButton
        Me.rbnLatest = New System.Windows.Forms.RadioButton
        Me.rbnSpecific = New System.Windows.Forms.RadioButton
        Me.tpMonthly = New System.Windows.Forms.TabPage
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.rbnJewishDate = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbMonthlyUpdateDate = New System.Windows.Forms.ComboBox
        Me.cmbDayOfMonth = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tpYearly = New System.Windows.Forms.TabPage
        Me.cmbYearUpdateMonth = New System.Windows.Forms.ComboBox
        Me.cmbYearMonth = New System.Windows.Forms.ComboBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbYearUpdateDay = New System.Windows.Forms.ComboBox
        Me.cmbYearDay = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tc1.SuspendLayout()
        Me.tpDaily.SuspendLayout()
        Me.tpWeekly.SuspendLayout()
        Me.tpMonthly.SuspendLayout()
        Me.tpYearly.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc1
        '
        Me.tc1.Controls.Add(Me.tpDaily)
        Me.tc1.Controls.Add(Me.tpWeekly)
        Me.tc1.Controls.Add(Me.tpMonthly)
        Me.tc1.Controls.Add(Me.tpYearly)
        Me.tc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tc1.Location = New System.Drawing.Point(0, 0)
        Me.tc1.Name = "tc1"
        Me.tc1.SelectedIndex = 0
        Me.tc1.Size = New System.Drawing.Size(284, 262)
        Me.tc1.TabIndex = 0
        '
        'tpDaily
        '
        Me.tpDaily.Controls.Add(Me.Label1)
        Me.tpDaily.Location = New System.Drawing.Point(4, 25)
        Me.tpDaily.Name = "tpDaily"
        Me.tpDaily.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDaily.Size = New System.Drawing.Size(276, 233)
        Me.tpDaily.TabIndex = 0
        Me.tpDaily.Text = "Daily"
        Me.tpDaily.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 92)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The time is set every day, and changing at the specified window time."
        '
        'tpWeekly
        '
        Me.tpWeekly.Controls.Add(Me.Label7)
        Me.tpWeekly.Controls.Add(Me.cmbStartDay)
        Me.tpWeekly.Controls.Add(Me.ComboBox1)
        Me.tpWeekly.Controls.Add(Me.cmbUpdateDay)
        Me.tpWeekly.Controls.Add(Me.Label2)
        Me.tpWeekly.Controls.Add(Me.rbnEarliest)
        Me.tpWeekly.Controls.Add(Me.rbnLatest)
        Me.tpWeekly.Controls.Add(Me.rbnSpecific)
        Me.tpWeekly.Location = New System.Drawing.Point(4, 25)
        Me.tpWeekly.Name = "tpWeekly"
        Me.tpWeekly.Padding = New System.Windows.Forms.Padding(3)
        Me.tpWeekly.Size = New System.Drawing.Size(276, 233)
        Me.tpWeekly.TabIndex = 1
        Me.tpWeekly.Text = "Weekly"
        Me.tpWeekly.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 22)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "First day of the week:"
        '
        'cmbStartDay
        '
        Me.cmbStartDay.FormattingEnabled = True
        Me.cmbStartDay.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.cmbStartDay.Location = New System.Drawing.Point(163, 147)
        Me.cmbStartDay.Name = "cmbStartDay"
        Me.cmbStartDay.Size = New System.Drawing.Size(94, 24)
        Me.cmbStartDay.TabIndex = 6
        Me.cmbStartDay.Text = "Sunday"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ComboBox1.Location = New System.Drawing.Point(163, 33)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(94, 24)
        Me.ComboBox1.TabIndex = 5
        Me.ComboBox1.Text = "Monday"
        '
        'cmbUpdateDay
        '
        Me.cmbUpdateDay.FormattingEnabled = True
        Me.cmbUpdateDay.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.cmbUpdateDay.Location = New System.Drawing.Point(163, 187)
        Me.cmbUpdateDay.Name = "cmbUpdateDay"
        Me.cmbUpdateDay.Size = New System.Drawing.Size(94, 24)
        Me.cmbUpdateDay.TabIndex = 4
        Me.cmbUpdateDay.Text = "Friday"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 22)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Update Day:"
        '
        'rbnEarliest
        '
        Me.rbnEarliest.AutoSize = True
        Me.rbnEarliest.Location = New System.Drawing.Point(21, 86)
        Me.rbnEarliest.Name = "rbnEarliest"
        Me.rbnEarliest.Size = New System.Drawing.Size(99, 20)
        Me.rbnEarliest.TabIndex = 2
        Me.rbnEarliest.TabStop = True
        Me.rbnEarliest.Text = "Earliest Day"
        Me.rbnEarliest.UseVisualStyleBackColor = True
        '
        'rbnLatest
        '
        Me.rbnLatest.AutoSize = True
        Me.rbnLatest.Location = New System.Drawing.Point(21, 60)
        Me.rbnLatest.Name = "rbnLatest"
        Me.rbnLatest.Size = New System.Drawing.Size(90, 20)
        Me.rbnLatest.TabIndex = 1
        Me.rbnLatest.TabStop = True
        Me.rbnLatest.Text = "Latest Day"
        Me.rbnLatest.UseVisualStyleBackColor = True
        '
        'rbnSpecific
        '
        Me.rbnSpecific.AutoSize = True
        Me.rbnSpecific.Checked = True
        Me.rbnSpecific.Location = New System.Drawing.Point(21, 34)
        Me.rbnSpecific.Name = "rbnSpecific"
        Me.rbnSpecific.Size = New System.Drawing.Size(102, 20)
        Me.rbnSpecific.TabIndex = 0
        Me.rbnSpecific.TabStop = True
        Me.rbnSpecific.Text = "Specific Day"
        Me.rbnSpecific.UseVisualStyleBackColor = True
        '
        'tpMonthly
        '
        Me.tpMonthly.Controls.Add(Me.RadioButton1)
        Me.tpMonthly.Controls.Add(Me.rbnJewishDate)
        Me.tpMonthly.Controls.Add(Me.Label4)
        Me.tpMonthly.Controls.Add(Me.cmbMonthlyUpdateDate)
        Me.tpMonthly.Controls.Add(Me.cmbDayOfMonth)
        Me.tpMonthly.Controls.Add(Me.Label3)
        Me.tpMonthly.Location = New System.Drawing.Point(4, 25)
        Me.tpMonthly.Name = "tpMonthly"
        Me.tpMonthly.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMonthly.Size = New System.Drawing.Size(276, 233)
        Me.tpMonthly.TabIndex = 2
        Me.tpMonthly.Text = "Monthly"
        Me.tpMonthly.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(28, 53)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 20)
        Me.RadioButton1.TabIndex = 17
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Civil Date"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'rbnJewishDate
        '
        Me.rbnJewishDate.AutoSize = True
        Me.rbnJewishDate.Location = New System.Drawing.Point(28, 27)
        Me.rbnJewishDate.Name = "rbnJewishDate"
        Me.rbnJewishDate.Size = New System.Drawing.Size(99, 20)
        Me.rbnJewishDate.TabIndex = 16
        Me.rbnJewishDate.Text = "Jewish Date"
        Me.rbnJewishDate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(25, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 22)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Specific Day:"
        '
        'cmbMonthlyUpdateDate
        '
        Me.cmbMonthlyUpdateDate.FormattingEnabled = True
        Me.cmbMonthlyUpdateDate.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", ""})
        Me.cmbMonthlyUpdateDate.Location = New System.Drawing.Point(157, 182)
        Me.cmbMonthlyUpdateDate.Name = "cmbMonthlyUpdateDate"
        Me.cmbMonthlyUpdateDate.Size = New System.Drawing.Size(94, 24)
        Me.cmbMonthlyUpdateDate.TabIndex = 14
        Me.cmbMonthlyUpdateDate.Text = "21"
        '
        'cmbDayOfMonth
        '
        Me.cmbDayOfMonth.FormattingEnabled = True
        Me.cmbDayOfMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", ""})
        Me.cmbDayOfMonth.Location = New System.Drawing.Point(157, 111)
        Me.cmbDayOfMonth.Name = "cmbDayOfMonth"
        Me.cmbDayOfMonth.Size = New System.Drawing.Size(94, 24)
        Me.cmbDayOfMonth.TabIndex = 13
        Me.cmbDayOfMonth.Text = "13"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(25, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 22)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Update Day:"
        '
        'tpYearly
        '
        Me.tpYearly.Controls.Add(Me.cmbYearUpdateMonth)
        Me.tpYearly.Controls.Add(Me.cmbYearMonth)
        Me.tpYearly.Controls.Add(Me.RadioButton2)
        Me.tpYearly.Controls.Add(Me.RadioButton3)
        Me.tpYearly.Controls.Add(Me.Label5)
        Me.tpYearly.Controls.Add(Me.cmbYearUpdateDay)
        Me.tpYearly.Controls.Add(Me.cmbYearDay)
        Me.tpYearly.Controls.Add(Me.Label6)
        Me.tpYearly.Location = New System.Drawing.Point(4, 25)
        Me.tpYearly.Name = "tpYearly"
        Me.tpYearly.Padding = New System.Windows.Forms.Padding(3)
        Me.tpYearly.Size = New System.Drawing.Size(276, 233)
        Me.tpYearly.TabIndex = 3
        Me.tpYearly.Text = "Yearly"
        Me.tpYearly.UseVisualStyleBackColor = True
        '
        'cmbYearUpdateMonth
        '
        Me.cmbYearUpdateMonth.FormattingEnabled = True
        Me.cmbYearUpdateMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmbYearUpdateMonth.Location = New System.Drawing.Point(190, 181)
        Me.cmbYearUpdateMonth.Name = "cmbYearUpdateMonth"
        Me.cmbYearUpdateMonth.Size = New System.Drawing.Size(78, 24)
        Me.cmbYearUpdateMonth.TabIndex = 25
        Me.cmbYearUpdateMonth.Text = "October"
        '
        'cmbYearMonth
        '
        Me.cmbYearMonth.FormattingEnabled = True
        Me.cmbYearMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmbYearMonth.Location = New System.Drawing.Point(190, 110)
        Me.cmbYearMonth.Name = "cmbYearMonth"
        Me.cmbYearMonth.Size = New System.Drawing.Size(78, 24)
        Me.cmbYearMonth.TabIndex = 24
        Me.cmbYearMonth.Text = "June"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(28, 52)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(83, 20)
        Me.RadioButton2.TabIndex = 23
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Civil Date"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(28, 26)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(99, 20)
        Me.RadioButton3.TabIndex = 22
        Me.RadioButton3.Text = "Jewish Date"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(25, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 22)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Specific Date:"
        '
        'cmbYearUpdateDay
        '
        Me.cmbYearUpdateDay.FormattingEnabled = True
        Me.cmbYearUpdateDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", ""})
        Me.cmbYearUpdateDay.Location = New System.Drawing.Point(141, 181)
        Me.cmbYearUpdateDay.Name = "cmbYearUpdateDay"
        Me.cmbYearUpdateDay.Size = New System.Drawing.Size(43, 24)
        Me.cmbYearUpdateDay.TabIndex = 20
        Me.cmbYearUpdateDay.Text = "1"
        '
        'cmbYearDay
        '
        Me.cmbYearDay.FormattingEnabled = True
        Me.cmbYearDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", ""})
        Me.cmbYearDay.Location = New System.Drawing.Point(141, 110)
        Me.cmbYearDay.Name = "cmbYearDay"
        Me.cmbYearDay.Size = New System.Drawing.Size(43, 24)
        Me.cmbYearDay.TabIndex = 19
        Me.cmbYearDay.Text = "3"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(25, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 22)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Update Date:"
        '
        'frm_Set_Time_Event_Rules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.tc1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Set_Time_Event_Rules"
        Me.Text = "Set Time Event Rules"
        Me.tc1.ResumeLayout(False)
        Me.tpDaily.ResumeLayout(False)
        Me.tpWeekly.ResumeLayout(False)
        Me.tpWeekly.PerformLayout()
        Me.tpMonthly.ResumeLayout(False)
        Me.tpMonthly.PerformLayout()
        Me.tpYearly.ResumeLayout(False)
        Me.tpYearly.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc1 As System.Windows.Forms.TabControl
    Friend WithEvents tpDaily As System.Windows.Forms.TabPage
    Friend WithEvents tpWeekly As System.Windows.Forms.TabPage
    Friend WithEvents tpMonthly As System.Windows.Forms.TabPage
    Friend WithEvents tpYearly As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbnSpecific As System.Windows.Forms.RadioButton
    Friend WithEvents cmbUpdateDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbnEarliest As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLatest As System.Windows.Forms.RadioButton
    Friend WithEvents cmbStartDay As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnJewishDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbMonthlyUpdateDate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDayOfMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbYearUpdateMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYearMonth As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbYearUpdateDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYearDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
