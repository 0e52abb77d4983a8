<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpInfoWithImage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents uiImageHolder As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents menuRightClick As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom100 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom75 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom50 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom125 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom150 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom200 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomIn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomOut As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HelpInfoWithImage))
        Me.uiImageHolder = New System.Windows.Forms.PictureBox
        Me.menuRightClick = New System.Windows.Forms.ContextMenu
        Me.mnuZoomIn = New System.Windows.Forms.MenuItem
        Me.mnuZoomOut = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuZoom200 = New System.Windows.Forms.MenuItem
        Me.mnuZoom150 = New System.Windows.Forms.MenuItem
        Me.mnuZoom125 = New System.Windows.Forms.MenuItem
        Me.mnuZoom100 = New System.Windows.Forms.MenuItem
        Me.mnuZoom75 = New System.Windows.Forms.MenuItem
        Me.mnuZoom50 = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'uiImageHolder
        '
        Me.uiImageHolder.AccessibleDescription = resources.GetString("uiImageHolder.AccessibleDescription")
        Me.uiImageHolder.AccessibleName = resources.GetString("uiImageHolder.AccessibleName")
        Me.uiImageHolder.Anchor = CType(resources.GetObject("uiImageHolder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiImageHolder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.uiImageHolder.BackgroundImage = CType(resources.GetObject("uiImageHolder.BackgroundImage"), System.Drawing.Image)
        Me.uiImageHolder.ContextMenu = Me.menuRightClick
        Me.uiImageHolder.Dock = CType(resources.GetObject("uiImageHolder.Dock"), System.Windows.Forms.DockStyle)
        Me.uiImageHolder.Enabled = CType(resources.GetObject("uiImageHolder.Enabled"), Boolean)
        Me.uiImageHolder.Font = CType(resources.GetObject("uiImageHolder.Font"), System.Drawing.Font)
        Me.uiImageHolder.Image = CType(resources.GetObject("uiImageHolder.Image"), System.Drawing.Image)
        Me.uiImageHolder.ImeMode = CType(resources.GetObject("uiImageHolder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiImageHolder.Location = CType(resources.GetObject("uiImageHolder.Location"), System.Drawing.Point)
        Me.uiImageHolder.Name = "uiImageHolder"
        Me.uiImageHolder.RightToLeft = CType(resources.GetObject("uiImageHolder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiImageHolder.Size = CType(resources.GetObject("uiImageHolder.Size"), System.Drawing.Size)
        Me.uiImageHolder.SizeMode = CType(resources.GetObject("uiImageHolder.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.uiImageHolder.TabIndex = CType(resources.GetObject("uiImageHolder.TabIndex"), Integer)
        Me.uiImageHolder.TabStop = False
        Me.uiImageHolder.Text = resources.GetString("uiImageHolder.Text")
        Me.uiImageHolder.Visible = CType(resources.GetObject("uiImageHolder.Visible"), Boolean)
        '
        'menuRightClick
        '
        Me.menuRightClick.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZoomIn, Me.mnuZoomOut, Me.MenuItem1})
        Me.menuRightClick.RightToLeft = CType(resources.GetObject("menuRightClick.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Enabled = CType(resources.GetObject("mnuZoomIn.Enabled"), Boolean)
        Me.mnuZoomIn.Index = 0
        Me.mnuZoomIn.Shortcut = CType(resources.GetObject("mnuZoomIn.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoomIn.ShowShortcut = CType(resources.GetObject("mnuZoomIn.ShowShortcut"), Boolean)
        Me.mnuZoomIn.Text = resources.GetString("mnuZoomIn.Text")
        Me.mnuZoomIn.Visible = CType(resources.GetObject("mnuZoomIn.Visible"), Boolean)
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Enabled = CType(resources.GetObject("mnuZoomOut.Enabled"), Boolean)
        Me.mnuZoomOut.Index = 1
        Me.mnuZoomOut.Shortcut = CType(resources.GetObject("mnuZoomOut.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoomOut.ShowShortcut = CType(resources.GetObject("mnuZoomOut.ShowShortcut"), Boolean)
        Me.mnuZoomOut.Text = resources.GetString("mnuZoomOut.Text")
        Me.mnuZoomOut.Visible = CType(resources.GetObject("mnuZoomOut.Visible"), Boolean)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 2
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZoom200, Me.mnuZoom150, Me.mnuZoom125, Me.mnuZoom100, Me.mnuZoom75, Me.mnuZoom50})
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'mnuZoom200
        '
        Me.mnuZoom200.Enabled = CType(resources.GetObject("mnuZoom200.Enabled"), Boolean)
        Me.mnuZoom200.Index = 0
        Me.mnuZoom200.Shortcut = CType(resources.GetObject("mnuZoom200.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom200.ShowShortcut = CType(resources.GetObject("mnuZoom200.ShowShortcut"), Boolean)
        Me.mnuZoom200.Text = resources.GetString("mnuZoom200.Text")
        Me.mnuZoom200.Visible = CType(resources.GetObject("mnuZoom200.Visible"), Boolean)
        '
        'mnuZoom150
        '
        Me.mnuZoom150.Enabled = CType(resources.GetObject("mnuZoom150.Enabled"), Boolean)
        Me.mnuZoom150.Index = 1
        Me.mnuZoom150.Shortcut = CType(resources.GetObject("mnuZoom150.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom150.ShowShortcut = CType(resources.GetObject("mnuZoom150.ShowShortcut"), Boolean)
        Me.mnuZoom150.Text = resources.GetString("mnuZoom150.Text")
        Me.mnuZoom150.Visible = CType(resources.GetObject("mnuZoom150.Visible"), Boolean)
        '
        'mnuZoom125
        '
        Me.mnuZoom125.Enabled = CType(resources.GetObject("mnuZoom125.Enabled"), Boolean)
        Me.mnuZoom125.Index = 2
        Me.mnuZoom125.Shortcut = CType(resources.GetObject("mnuZoom125.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom125.ShowShortcut = CType(resources.GetObject("mnuZoom125.ShowShortcut"), Boolean)
        Me.mnuZoom125.Text = resources.GetString("mnuZoom125.Text")
        Me.mnuZoom125.Visible = CType(resources.GetObject("mnuZoom125.Visible"), Boolean)
        '
        'mnuZoom100
        '
        Me.mnuZoom100.Enabled = CType(resources.GetObject("mnuZoom100.Enabled"), Boolean)
        Me.mnuZoom100.Index = 3
        Me.mnuZoom100.Shortcut = CType(resources.GetObject("mnuZoom100.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom100.ShowShortcut = CType(resources.GetObject("mnuZoom100.ShowShortcut"), Boolean)
        Me.mnuZoom100.Text = resources.GetString("mnuZoom100.Text")
        Me.mnuZoom100.Visible = CType(resources.GetObject("mnuZoom100.Visible"), Boolean)
        '
        'mnuZoom75
        '
        Me.mnuZoom75.Enabled = CType(resources.GetObject("mnuZoom75.Enabled"), Boolean)
        Me.mnuZoom75.Index = 4
        Me.mnuZoom75.Shortcut = CType(resources.GetObject("mnuZoom75.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom75.ShowShortcut = CType(resources.GetObject("mnuZoom75.ShowShortcut"), Boolean)
        Me.mnuZoom75.Text = resources.GetString("mnuZoom75.Text")
        Me.mnuZoom75.Visible = CType(resources.GetObject("mnuZoom75.Visible"), Boolean)
        '
        'mnuZoom50
        '
        Me.mnuZoom50.Enabled = CType(resources.GetObject("mnuZoom50.Enabled"), Boolean)
        Me.mnuZoom50.Index = 5
        Me.mnuZoom50.Shortcut = CType(resources.GetObject("mnuZoom50.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuZoom50.ShowShortcut = CType(resources.GetObject("mnuZoom50.ShowShortcut"), Boolean)
        Me.mnuZoom50.Text = resources.GetString("mnuZoom50.Text")
        Me.mnuZoom50.Visible = CType(resources.GetObject("mnuZoom50.Visible"), Boolean)
        '
        'HelpInfoWithImage
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.uiImageHolder)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "HelpInfoWithImage"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
