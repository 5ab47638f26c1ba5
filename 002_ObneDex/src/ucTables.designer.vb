<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTables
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTables))
        Me.dgTable = New System.Windows.Forms.DataGridView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPreviewPrint = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.BtnPlus = New System.Windows.Forms.Button
        Me.BtnMinus = New System.Windows.Forms.Button
        Me.pnlTitle = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LblTitle = New System.Windows.Forms.Label
        Me.pnlTools = New System.Windows.Forms.Panel
        Me.btnCopyAdv = New System.Windows.Forms.Button
        CType(Me.dgTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        Me.pnlTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgTable
        '
        Me.dgTable.AllowUserToAddRows = False
        Me.dgTable.AllowUserToDeleteRows = False
        Me.dgTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgTable.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgTable.Location = New System.Drawing.Point(0, 35)
        Me.dgTable.Name = "dgTable"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTable.Size = New System.Drawing.Size(1228, 450)
        Me.dgTable.TabIndex = 87
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewPrint.BackgroundImage = CType(resources.GetObject("btnPreviewPrint.BackgroundImage"), System.Drawing.Image)
        Me.btnPreviewPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreviewPrint.FlatAppearance.BorderSize = 0
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(103, 7)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(24, 24)
        Me.btnPreviewPrint.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.btnPreviewPrint, "תצוגה לפני הדפסה")
        Me.btnPreviewPrint.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.BackgroundImage = CType(resources.GetObject("btnCopy.BackgroundImage"), System.Drawing.Image)
        Me.btnCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy.FlatAppearance.BorderSize = 0
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.Location = New System.Drawing.Point(73, 7)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(24, 24)
        Me.btnCopy.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.btnCopy, "העתק תוכן הטבלה ללוח")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'BtnPlus
        '
        Me.BtnPlus.BackColor = System.Drawing.Color.Transparent
        Me.BtnPlus.BackgroundImage = CType(resources.GetObject("BtnPlus.BackgroundImage"), System.Drawing.Image)
        Me.BtnPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnPlus.FlatAppearance.BorderSize = 0
        Me.BtnPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPlus.Location = New System.Drawing.Point(7, 8)
        Me.BtnPlus.Name = "BtnPlus"
        Me.BtnPlus.Size = New System.Drawing.Size(24, 21)
        Me.BtnPlus.TabIndex = 95
        Me.ToolTip1.SetToolTip(Me.BtnPlus, "הגדל גופן")
        Me.BtnPlus.UseVisualStyleBackColor = False
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = System.Drawing.Color.Transparent
        Me.BtnMinus.BackgroundImage = CType(resources.GetObject("BtnMinus.BackgroundImage"), System.Drawing.Image)
        Me.BtnMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMinus.FlatAppearance.BorderSize = 0
        Me.BtnMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMinus.Location = New System.Drawing.Point(37, 7)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(24, 21)
        Me.BtnMinus.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.BtnMinus, "הקטן גופן")
        Me.BtnMinus.UseVisualStyleBackColor = False
        '
        'pnlTitle
        '
        Me.pnlTitle.BackgroundImage = CType(resources.GetObject("pnlTitle.BackgroundImage"), System.Drawing.Image)
        Me.pnlTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTitle.Controls.Add(Me.ProgressBar1)
        Me.pnlTitle.Controls.Add(Me.LblTitle)
        Me.pnlTitle.Controls.Add(Me.pnlTools)
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(1228, 35)
        Me.pnlTitle.TabIndex = 91
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressBar1.Location = New System.Drawing.Point(185, 0)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(1043, 10)
        Me.ProgressBar1.TabIndex = 89
        Me.ProgressBar1.Visible = False
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(185, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(1043, 35)
        Me.LblTitle.TabIndex = 88
        Me.LblTitle.Text = "לוח זמני היום לשנת תשס""ח"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pnlTools
        '
        Me.pnlTools.BackgroundImage = CType(resources.GetObject("pnlTools.BackgroundImage"), System.Drawing.Image)
        Me.pnlTools.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTools.Controls.Add(Me.btnCopyAdv)
        Me.pnlTools.Controls.Add(Me.btnPreviewPrint)
        Me.pnlTools.Controls.Add(Me.btnCopy)
        Me.pnlTools.Controls.Add(Me.BtnPlus)
        Me.pnlTools.Controls.Add(Me.BtnMinus)
        Me.pnlTools.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTools.Location = New System.Drawing.Point(0, 0)
        Me.pnlTools.Name = "pnlTools"
        Me.pnlTools.Size = New System.Drawing.Size(185, 35)
        Me.pnlTools.TabIndex = 97
        '
        'btnCopyAdv
        '
        Me.btnCopyAdv.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyAdv.BackgroundImage = CType(resources.GetObject("btnCopyAdv.BackgroundImage"), System.Drawing.Image)
        Me.btnCopyAdv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyAdv.FlatAppearance.BorderSize = 0
        Me.btnCopyAdv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyAdv.Location = New System.Drawing.Point(133, 7)
        Me.btnCopyAdv.Name = "btnCopyAdv"
        Me.btnCopyAdv.Size = New System.Drawing.Size(24, 24)
        Me.btnCopyAdv.TabIndex = 98
        Me.ToolTip1.SetToolTip(Me.btnCopyAdv, "Advance")
        Me.btnCopyAdv.UseVisualStyleBackColor = False
        '
        'ucTables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgTable)
        Me.Controls.Add(Me.pnlTitle)
        Me.Name = "ucTables"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1228, 485)
        CType(Me.dgTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTools.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgTable As System.Windows.Forms.DataGridView
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnPlus As System.Windows.Forms.Button
    Friend WithEvents BtnMinus As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents pnlTools As System.Windows.Forms.Panel
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnCopyAdv As System.Windows.Forms.Button

End Class
