<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.ppc1 = New System.Windows.Forms.PrintPreviewControl()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPlus = New System.Windows.Forms.ToolStripButton()
        Me.tsbMinus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPortrait = New System.Windows.Forms.ToolStripButton()
        Me.tsbLandscape = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbZoomPlus = New System.Windows.Forms.ToolStripButton()
        Me.tsbZoomMinus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tscmbPrinters = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ppc1
        '
        Me.ppc1.AutoZoom = False
        Me.ppc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppc1.Document = Me.PrintDocument1
        Me.ppc1.Location = New System.Drawing.Point(0, 25)
        Me.ppc1.Name = "ppc1"
        Me.ppc1.Size = New System.Drawing.Size(1028, 629)
        Me.ppc1.TabIndex = 0
        Me.ppc1.Zoom = 0.54319931565440548R
        '
        'PrintDocument1
        '
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrint, Me.ToolStripSeparator4, Me.tsbPlus, Me.tsbMinus, Me.ToolStripSeparator3, Me.tsbPortrait, Me.tsbLandscape, Me.ToolStripSeparator2, Me.tsbZoomPlus, Me.tsbZoomMinus, Me.ToolStripSeparator1, Me.tscmbPrinters, Me.ToolStripLabel1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1028, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(60, 22)
        Me.tsbPrint.Text = "הדפס"
        Me.tsbPrint.ToolTipText = "הדפסה"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPlus
        '
        Me.tsbPlus.Image = Global.ObneDex.My.Resources.Resources.zoom_in
        Me.tsbPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPlus.Name = "tsbPlus"
        Me.tsbPlus.Size = New System.Drawing.Size(82, 22)
        Me.tsbPlus.Text = "הגדל גופן"
        '
        'tsbMinus
        '
        Me.tsbMinus.Image = Global.ObneDex.My.Resources.Resources.zoom_out
        Me.tsbMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMinus.Name = "tsbMinus"
        Me.tsbMinus.Size = New System.Drawing.Size(82, 22)
        Me.tsbMinus.Text = "הקטן גופן"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPortrait
        '
        Me.tsbPortrait.Image = Global.ObneDex.My.Resources.Resources.portrait
        Me.tsbPortrait.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPortrait.Name = "tsbPortrait"
        Me.tsbPortrait.Size = New System.Drawing.Size(59, 22)
        Me.tsbPortrait.Text = "לאורך"
        '
        'tsbLandscape
        '
        Me.tsbLandscape.Image = Global.ObneDex.My.Resources.Resources.landsacpe
        Me.tsbLandscape.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLandscape.Name = "tsbLandscape"
        Me.tsbLandscape.Size = New System.Drawing.Size(61, 22)
        Me.tsbLandscape.Text = "לרוחב"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbZoomPlus
        '
        Me.tsbZoomPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbZoomPlus.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsbZoomPlus.Image = CType(resources.GetObject("tsbZoomPlus.Image"), System.Drawing.Image)
        Me.tsbZoomPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomPlus.Name = "tsbZoomPlus"
        Me.tsbZoomPlus.Size = New System.Drawing.Size(39, 22)
        Me.tsbZoomPlus.Text = "+ זום"
        '
        'tsbZoomMinus
        '
        Me.tsbZoomMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbZoomMinus.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsbZoomMinus.Image = CType(resources.GetObject("tsbZoomMinus.Image"), System.Drawing.Image)
        Me.tsbZoomMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomMinus.Name = "tsbZoomMinus"
        Me.tsbZoomMinus.Size = New System.Drawing.Size(35, 22)
        Me.tsbZoomMinus.Text = "- זום"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tscmbPrinters
        '
        Me.tscmbPrinters.AutoSize = False
        Me.tscmbPrinters.Name = "tscmbPrinters"
        Me.tscmbPrinters.Size = New System.Drawing.Size(181, 22)
        Me.tscmbPrinters.ToolTipText = "בחר מדפסת"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripLabel1.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabel1.Text = "בחר מדפסת:"
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.AllowMargins = False
        Me.PageSetupDialog1.AllowPrinter = False
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 654)
        Me.Controls.Add(Me.ppc1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Name = "frmPrint"
        Me.Text = "הדפסת הטבלה"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ppc1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Public WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents tsbPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPortrait As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLandscape As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbZoomPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbZoomMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscmbPrinters As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
