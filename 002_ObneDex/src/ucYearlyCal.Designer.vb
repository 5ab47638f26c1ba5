<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucYearlyCal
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucYearlyCal))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnToday = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.pnlCalendar = New System.Windows.Forms.Panel()
        Me.pnlDaysRectangles = New System.Windows.Forms.Panel()
        Me.pctWeekDays = New System.Windows.Forms.PictureBox()
        Me.pnlDates = New System.Windows.Forms.Panel()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.ptLeft = New System.Windows.Forms.PictureBox()
        Me.ptRight = New System.Windows.Forms.PictureBox()
        Me.pnlCalendar.SuspendLayout()
        CType(Me.pctWeekDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDates.SuspendLayout()
        CType(Me.ptLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ptRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(68, -20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(27, 20)
        Me.TextBox1.TabIndex = 14
        '
        'btnToday
        '
        Me.btnToday.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnToday.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnToday.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnToday.Location = New System.Drawing.Point(946, 12)
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(51, 25)
        Me.btnToday.TabIndex = 22
        Me.btnToday.Text = "השנה"
        Me.ToolTip1.SetToolTip(Me.btnToday, "זמן נוכחי")
        Me.btnToday.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy.FlatAppearance.BorderSize = 0
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnCopy.Image = My.Resources.Resources.copy16
        Me.btnCopy.Location = New System.Drawing.Point(13, 11)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(31, 29)
        Me.btnCopy.TabIndex = 99
        Me.btnCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.btnCopy, "העתק תמונת הטבלה ללוח")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'pnlCalendar
        '
        Me.pnlCalendar.AutoScroll = True
        Me.pnlCalendar.AutoScrollMinSize = New System.Drawing.Size(1121, 600)
        Me.pnlCalendar.Controls.Add(Me.pnlDaysRectangles)
        Me.pnlCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCalendar.Location = New System.Drawing.Point(0, 67)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(1020, 514)
        Me.pnlCalendar.TabIndex = 23
        '
        'pnlDaysRectangles
        '
        Me.pnlDaysRectangles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDaysRectangles.Location = New System.Drawing.Point(0, 0)
        Me.pnlDaysRectangles.Name = "pnlDaysRectangles"
        Me.pnlDaysRectangles.Size = New System.Drawing.Size(1121, 600)
        Me.pnlDaysRectangles.TabIndex = 0
        '
        'pctWeekDays
        '
        Me.pctWeekDays.BackgroundImage = CType(resources.GetObject("pctWeekDays.BackgroundImage"), System.Drawing.Image)
        Me.pctWeekDays.Dock = System.Windows.Forms.DockStyle.Top
        Me.pctWeekDays.Location = New System.Drawing.Point(0, 51)
        Me.pctWeekDays.Name = "pctWeekDays"
        Me.pctWeekDays.Size = New System.Drawing.Size(1020, 16)
        Me.pctWeekDays.TabIndex = 24
        Me.pctWeekDays.TabStop = False
        '
        'pnlDates
        '
        Me.pnlDates.BackColor = System.Drawing.Color.Transparent
        Me.pnlDates.BackgroundImage = CType(resources.GetObject("pnlDates.BackgroundImage"), System.Drawing.Image)
        Me.pnlDates.Controls.Add(Me.btnCopy)
        Me.pnlDates.Controls.Add(Me.btnToday)
        Me.pnlDates.Controls.Add(Me.lblYear)
        Me.pnlDates.Controls.Add(Me.ptLeft)
        Me.pnlDates.Controls.Add(Me.ptRight)
        Me.pnlDates.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDates.ForeColor = System.Drawing.Color.Gray
        Me.pnlDates.Location = New System.Drawing.Point(0, 0)
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(1020, 51)
        Me.pnlDates.TabIndex = 21
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.Transparent
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblYear.Location = New System.Drawing.Point(348, 12)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblYear.Size = New System.Drawing.Size(526, 25)
        Me.lblYear.TabIndex = 16
        Me.lblYear.Text = "תשע""א \ 2010-2011"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ptLeft
        '
        Me.ptLeft.BackgroundImage = CType(resources.GetObject("ptLeft.BackgroundImage"), System.Drawing.Image)
        Me.ptLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ptLeft.Location = New System.Drawing.Point(898, 14)
        Me.ptLeft.Name = "ptLeft"
        Me.ptLeft.Size = New System.Drawing.Size(17, 24)
        Me.ptLeft.TabIndex = 12
        Me.ptLeft.TabStop = False
        Me.ptLeft.Visible = False
        '
        'ptRight
        '
        Me.ptRight.BackgroundImage = CType(resources.GetObject("ptRight.BackgroundImage"), System.Drawing.Image)
        Me.ptRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ptRight.Location = New System.Drawing.Point(923, 14)
        Me.ptRight.Name = "ptRight"
        Me.ptRight.Size = New System.Drawing.Size(17, 24)
        Me.ptRight.TabIndex = 11
        Me.ptRight.TabStop = False
        Me.ptRight.Visible = False
        '
        'ucYearlyCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.pctWeekDays)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.pnlDates)
        Me.DoubleBuffered = True
        Me.Name = "ucYearlyCal"
        Me.Size = New System.Drawing.Size(1020, 581)
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.pctWeekDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDates.ResumeLayout(False)
        CType(Me.ptLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ptRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents ptRight As System.Windows.Forms.PictureBox
    Friend WithEvents ptLeft As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents btnToday As System.Windows.Forms.Button
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents pctWeekDays As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDaysRectangles As System.Windows.Forms.Panel
    Friend WithEvents btnCopy As System.Windows.Forms.Button
End Class
