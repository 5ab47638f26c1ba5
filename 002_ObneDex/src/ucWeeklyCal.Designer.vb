<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWeeklyCal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWeeklyCal))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlDates = New System.Windows.Forms.Panel()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnToday = New System.Windows.Forms.Button()
        Me.cmbHyear = New System.Windows.Forms.ComboBox()
        Me.ptLeft = New System.Windows.Forms.PictureBox()
        Me.ptRight = New System.Windows.Forms.PictureBox()
        Me.lblParasha = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pctTitels = New System.Windows.Forms.PictureBox()
        Me.pnlDates.SuspendLayout()
        CType(Me.ptLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ptRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctTitels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDates
        '
        Me.pnlDates.BackgroundImage = CType(resources.GetObject("pnlDates.BackgroundImage"), System.Drawing.Image)
        Me.pnlDates.Controls.Add(Me.btnCopy)
        Me.pnlDates.Controls.Add(Me.btnToday)
        Me.pnlDates.Controls.Add(Me.cmbHyear)
        Me.pnlDates.Controls.Add(Me.ptLeft)
        Me.pnlDates.Controls.Add(Me.ptRight)
        Me.pnlDates.Controls.Add(Me.lblParasha)
        Me.pnlDates.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDates.Location = New System.Drawing.Point(0, 0)
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(907, 51)
        Me.pnlDates.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.pnlDates, "היום")
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy.FlatAppearance.BorderSize = 0
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnCopy.Image = My.Resources.copy16
        Me.btnCopy.Location = New System.Drawing.Point(13, 11)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(29, 29)
        Me.btnCopy.TabIndex = 98
        Me.btnCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.btnCopy, "העתק תמונת הטבלה ללוח")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnToday
        '
        Me.btnToday.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnToday.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnToday.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.btnToday.Location = New System.Drawing.Point(778, 12)
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(53, 25)
        Me.btnToday.TabIndex = 20
        Me.btnToday.Text = "השבוע"
        Me.ToolTip1.SetToolTip(Me.btnToday, "זמן נוכחי")
        Me.btnToday.UseVisualStyleBackColor = False
        '
        'cmbHyear
        '
        Me.cmbHyear.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmbHyear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbHyear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHyear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.cmbHyear.FormattingEnabled = True
        Me.cmbHyear.Location = New System.Drawing.Point(222, 13)
        Me.cmbHyear.Name = "cmbHyear"
        Me.cmbHyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbHyear.Size = New System.Drawing.Size(28, 27)
        Me.cmbHyear.TabIndex = 21
        Me.cmbHyear.Text = "ה'תשע""א"
        Me.cmbHyear.Visible = False
        '
        'ptLeft
        '
        Me.ptLeft.BackgroundImage = CType(resources.GetObject("ptLeft.BackgroundImage"), System.Drawing.Image)
        Me.ptLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ptLeft.Location = New System.Drawing.Point(734, 14)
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
        Me.ptRight.Location = New System.Drawing.Point(759, 14)
        Me.ptRight.Name = "ptRight"
        Me.ptRight.Size = New System.Drawing.Size(17, 24)
        Me.ptRight.TabIndex = 11
        Me.ptRight.TabStop = False
        Me.ptRight.Visible = False
        '
        'lblParasha
        '
        Me.lblParasha.BackColor = System.Drawing.Color.Transparent
        Me.lblParasha.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParasha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblParasha.Location = New System.Drawing.Point(3, 12)
        Me.lblParasha.Name = "lblParasha"
        Me.lblParasha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblParasha.Size = New System.Drawing.Size(739, 25)
        Me.lblParasha.TabIndex = 15
        Me.lblParasha.Text = "פרשת נח (תשרי חשוון תשע""א \ נובמבר - דצמבר 2010)"
        Me.lblParasha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(60, -30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(27, 20)
        Me.TextBox1.TabIndex = 20
        '
        'pctTitels
        '
        Me.pctTitels.BackgroundImage = CType(resources.GetObject("pctTitels.BackgroundImage"), System.Drawing.Image)
        Me.pctTitels.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctTitels.Dock = System.Windows.Forms.DockStyle.Top
        Me.pctTitels.Location = New System.Drawing.Point(0, 51)
        Me.pctTitels.Name = "pctTitels"
        Me.pctTitels.Size = New System.Drawing.Size(907, 35)
        Me.pctTitels.TabIndex = 23
        Me.pctTitels.TabStop = False
        '
        'ucWeeklyCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pctTitels)
        Me.Controls.Add(Me.pnlDates)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "ucWeeklyCal"
        Me.Size = New System.Drawing.Size(907, 596)
        Me.pnlDates.ResumeLayout(False)
        CType(Me.ptLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ptRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctTitels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnToday As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents cmbHyear As System.Windows.Forms.ComboBox
    Friend WithEvents ptLeft As System.Windows.Forms.PictureBox
    Friend WithEvents ptRight As System.Windows.Forms.PictureBox
    Friend WithEvents lblParasha As System.Windows.Forms.Label
    Friend WithEvents pctTitels As System.Windows.Forms.PictureBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
End Class
