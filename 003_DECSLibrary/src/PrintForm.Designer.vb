<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintForm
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

    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents uiToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents uiPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiPage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents uiZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents uiPreview As System.Windows.Forms.Panel
    Friend WithEvents uiPageImage As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem()
        Me.uiToolStrip = New System.Windows.Forms.ToolStrip()
        Me.uiPrint = New System.Windows.Forms.ToolStripButton()
        Me.uiPrevious = New System.Windows.Forms.ToolStripButton()
        Me.uiNext = New System.Windows.Forms.ToolStripButton()
        Me.uiPage = New System.Windows.Forms.ToolStripLabel()
        Me.uiZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.uiZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.uiClose = New System.Windows.Forms.ToolStripButton()
        Me.uiPreview = New System.Windows.Forms.Panel()
        Me.uiPageImage = New System.Windows.Forms.PictureBox()
        Me.uiToolStrip.SuspendLayout()
        Me.uiPreview.SuspendLayout()
        CType(Me.uiPageImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiToolStrip
        '
        Me.uiToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uiPrint, Me.uiPrevious, Me.uiNext, Me.uiPage, Me.uiZoomOut, Me.uiZoomIn, Me.uiClose})
        Me.uiToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.uiToolStrip.Name = "uiToolStrip"
        Me.uiToolStrip.Size = New System.Drawing.Size(784, 25)
        Me.uiToolStrip.TabIndex = 0
        '
        'uiPrint
        '
        Me.uiPrint.Name = "uiPrint"
        Me.uiPrint.Text = "Print..."
        '
        'uiPrevious
        '
        Me.uiPrevious.Name = "uiPrevious"
        Me.uiPrevious.Text = "< Previous"
        '
        'uiNext
        '
        Me.uiNext.Name = "uiNext"
        Me.uiNext.Text = "Next >"
        '
        'uiPage
        '
        Me.uiPage.Name = "uiPage"
        Me.uiPage.Text = "Page 0 of 0"
        '
        'uiZoomOut
        '
        Me.uiZoomOut.Name = "uiZoomOut"
        Me.uiZoomOut.Text = "Zoom Out"
        '
        'uiZoomIn
        '
        Me.uiZoomIn.Name = "uiZoomIn"
        Me.uiZoomIn.Text = "Zoom In"
        '
        'uiClose
        '
        Me.uiClose.Name = "uiClose"
        Me.uiClose.Text = "Close"
        '
        'uiPreview
        '
        Me.uiPreview.AutoScroll = True
        Me.uiPreview.BackColor = System.Drawing.Color.Gray
        Me.uiPreview.Controls.Add(Me.uiPageImage)
        Me.uiPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiPreview.Location = New System.Drawing.Point(0, 25)
        Me.uiPreview.Name = "uiPreview"
        Me.uiPreview.Size = New System.Drawing.Size(784, 537)
        Me.uiPreview.TabIndex = 1
        '
        'uiPageImage
        '
        Me.uiPageImage.BackColor = System.Drawing.Color.White
        Me.uiPageImage.Location = New System.Drawing.Point(10, 10)
        Me.uiPageImage.Name = "uiPageImage"
        Me.uiPageImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiPageImage.TabStop = False
        '
        'PrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.uiPreview)
        Me.Controls.Add(Me.uiToolStrip)
        Me.Name = "PrintForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Preview"
        Me.uiToolStrip.ResumeLayout(False)
        Me.uiToolStrip.PerformLayout()
        Me.uiPreview.ResumeLayout(False)
        CType(Me.uiPageImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
