<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditDailyRefraction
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
        Me.rbnEditDaily = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbnEdit4Points = New System.Windows.Forms.RadioButton()
        Me.pnl4Points = New System.Windows.Forms.Panel()
        Me.btnSetDailyRef = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPoint4 = New System.Windows.Forms.TextBox()
        Me.txtPoint3 = New System.Windows.Forms.TextBox()
        Me.txtPoint2 = New System.Windows.Forms.TextBox()
        Me.txtPoint1 = New System.Windows.Forms.TextBox()
        Me.pnlDaily = New System.Windows.Forms.Panel()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.cn_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cn_Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.pnl4Points.SuspendLayout()
        Me.pnlDaily.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbnEditDaily
        '
        Me.rbnEditDaily.AutoSize = True
        Me.rbnEditDaily.Location = New System.Drawing.Point(17, 42)
        Me.rbnEditDaily.Margin = New System.Windows.Forms.Padding(4)
        Me.rbnEditDaily.Name = "rbnEditDaily"
        Me.rbnEditDaily.Size = New System.Drawing.Size(153, 21)
        Me.rbnEditDaily.TabIndex = 0
        Me.rbnEditDaily.Text = "עורך כל יום ויום בנפרד"
        Me.rbnEditDaily.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.rbnEdit4Points)
        Me.Panel1.Controls.Add(Me.rbnEditDaily)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(501, 109)
        Me.Panel1.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(280, 25)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(86, 31)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "שמור"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(392, 25)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(86, 31)
        Me.btnRefresh.TabIndex = 9
        Me.btnRefresh.Text = "רענן"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "בחר אופן עריכה"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbnEdit4Points
        '
        Me.rbnEdit4Points.AutoSize = True
        Me.rbnEdit4Points.Checked = True
        Me.rbnEdit4Points.Location = New System.Drawing.Point(17, 71)
        Me.rbnEdit4Points.Margin = New System.Windows.Forms.Padding(4)
        Me.rbnEdit4Points.Name = "rbnEdit4Points"
        Me.rbnEdit4Points.Size = New System.Drawing.Size(141, 21)
        Me.rbnEdit4Points.TabIndex = 0
        Me.rbnEdit4Points.TabStop = True
        Me.rbnEdit4Points.Text = "עורך 4 נקודות בלבד"
        Me.rbnEdit4Points.UseVisualStyleBackColor = True
        '
        'pnl4Points
        '
        Me.pnl4Points.Controls.Add(Me.btnSetDailyRef)
        Me.pnl4Points.Controls.Add(Me.Label4)
        Me.pnl4Points.Controls.Add(Me.Label3)
        Me.pnl4Points.Controls.Add(Me.Label2)
        Me.pnl4Points.Controls.Add(Me.Label1)
        Me.pnl4Points.Controls.Add(Me.txtPoint4)
        Me.pnl4Points.Controls.Add(Me.txtPoint3)
        Me.pnl4Points.Controls.Add(Me.txtPoint2)
        Me.pnl4Points.Controls.Add(Me.txtPoint1)
        Me.pnl4Points.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl4Points.Location = New System.Drawing.Point(0, 109)
        Me.pnl4Points.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl4Points.Name = "pnl4Points"
        Me.pnl4Points.Size = New System.Drawing.Size(501, 78)
        Me.pnl4Points.TabIndex = 2
        '
        'btnSetDailyRef
        '
        Me.btnSetDailyRef.Location = New System.Drawing.Point(336, 15)
        Me.btnSetDailyRef.Name = "btnSetDailyRef"
        Me.btnSetDailyRef.Size = New System.Drawing.Size(142, 45)
        Me.btnSetDailyRef.TabIndex = 8
        Me.btnSetDailyRef.Text = "קבע נתונים יומיים לפי ערכי נקודות הקצה"
        Me.btnSetDailyRef.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(230, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "21/12"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(158, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "23/9"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(86, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "21/6"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "21/3"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPoint4
        '
        Me.txtPoint4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Refration4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPoint4.Location = New System.Drawing.Point(230, 35)
        Me.txtPoint4.Name = "txtPoint4"
        Me.txtPoint4.Size = New System.Drawing.Size(66, 25)
        Me.txtPoint4.TabIndex = 3
        Me.txtPoint4.Text = My.MySettings.Default.Refration4
        Me.txtPoint4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPoint3
        '
        Me.txtPoint3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Refration3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPoint3.Location = New System.Drawing.Point(158, 35)
        Me.txtPoint3.Name = "txtPoint3"
        Me.txtPoint3.Size = New System.Drawing.Size(66, 25)
        Me.txtPoint3.TabIndex = 2
        Me.txtPoint3.Text = My.MySettings.Default.Refration3
        Me.txtPoint3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPoint2
        '
        Me.txtPoint2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Refration2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPoint2.Location = New System.Drawing.Point(86, 35)
        Me.txtPoint2.Name = "txtPoint2"
        Me.txtPoint2.Size = New System.Drawing.Size(66, 25)
        Me.txtPoint2.TabIndex = 1
        Me.txtPoint2.Text = My.MySettings.Default.Refration2
        Me.txtPoint2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPoint1
        '
        Me.txtPoint1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Refration1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPoint1.Location = New System.Drawing.Point(14, 35)
        Me.txtPoint1.Name = "txtPoint1"
        Me.txtPoint1.Size = New System.Drawing.Size(66, 25)
        Me.txtPoint1.TabIndex = 0
        Me.txtPoint1.Text = My.MySettings.Default.Refration1
        Me.txtPoint1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlDaily
        '
        Me.pnlDaily.Controls.Add(Me.dg1)
        Me.pnlDaily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDaily.Location = New System.Drawing.Point(0, 187)
        Me.pnlDaily.Name = "pnlDaily"
        Me.pnlDaily.Size = New System.Drawing.Size(501, 413)
        Me.pnlDaily.TabIndex = 3
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cn_date, Me.Cn_Ref})
        Me.dg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg1.Location = New System.Drawing.Point(0, 0)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        Me.dg1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dg1.Size = New System.Drawing.Size(501, 413)
        Me.dg1.TabIndex = 0
        '
        'cn_date
        '
        Me.cn_date.HeaderText = "תאריך"
        Me.cn_date.Name = "cn_date"
        Me.cn_date.ReadOnly = True
        '
        'Cn_Ref
        '
        Me.Cn_Ref.HeaderText = "הרפרקציה"
        Me.Cn_Ref.Name = "Cn_Ref"
        Me.Cn_Ref.ReadOnly = True
        '
        'frmEditDailyRefraction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 600)
        Me.Controls.Add(Me.pnlDaily)
        Me.Controls.Add(Me.pnl4Points)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditDailyRefraction"
        Me.Text = "עורך רפרקציה יומית"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl4Points.ResumeLayout(False)
        Me.pnl4Points.PerformLayout()
        Me.pnlDaily.ResumeLayout(False)
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbnEditDaily As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnl4Points As System.Windows.Forms.Panel
    Friend WithEvents rbnEdit4Points As System.Windows.Forms.RadioButton
    Friend WithEvents btnSetDailyRef As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPoint4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlDaily As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents cn_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cn_Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
