Partial Class EventLog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtEvents As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EventLog))
        Me.txtEvents = New System.Windows.Forms.TextBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'txtEvents
        '
        Me.txtEvents.AccessibleDescription = resources.GetString("txtEvents.AccessibleDescription")
        Me.txtEvents.AccessibleName = resources.GetString("txtEvents.AccessibleName")
        Me.txtEvents.Anchor = CType(resources.GetObject("txtEvents.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtEvents.AutoSize = CType(resources.GetObject("txtEvents.AutoSize"), Boolean)
        Me.txtEvents.BackColor = System.Drawing.SystemColors.Control
        Me.txtEvents.BackgroundImage = CType(resources.GetObject("txtEvents.BackgroundImage"), System.Drawing.Image)
        Me.txtEvents.ContextMenu = Me.ContextMenu1
        Me.txtEvents.Dock = CType(resources.GetObject("txtEvents.Dock"), System.Windows.Forms.DockStyle)
        Me.txtEvents.Enabled = CType(resources.GetObject("txtEvents.Enabled"), Boolean)
        Me.txtEvents.Font = CType(resources.GetObject("txtEvents.Font"), System.Drawing.Font)
        Me.txtEvents.ImeMode = CType(resources.GetObject("txtEvents.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtEvents.Location = CType(resources.GetObject("txtEvents.Location"), System.Drawing.Point)
        Me.txtEvents.MaxLength = CType(resources.GetObject("txtEvents.MaxLength"), Integer)
        Me.txtEvents.Multiline = CType(resources.GetObject("txtEvents.Multiline"), Boolean)
        Me.txtEvents.Name = "txtEvents"
        Me.txtEvents.PasswordChar = CType(resources.GetObject("txtEvents.PasswordChar"), Char)
        Me.txtEvents.ReadOnly = True
        Me.txtEvents.RightToLeft = CType(resources.GetObject("txtEvents.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtEvents.ScrollBars = CType(resources.GetObject("txtEvents.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtEvents.Size = CType(resources.GetObject("txtEvents.Size"), System.Drawing.Size)
        Me.txtEvents.TabIndex = CType(resources.GetObject("txtEvents.TabIndex"), Integer)
        Me.txtEvents.Text = resources.GetString("txtEvents.Text")
        Me.txtEvents.TextAlign = CType(resources.GetObject("txtEvents.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtEvents.Visible = CType(resources.GetObject("txtEvents.Visible"), Boolean)
        Me.txtEvents.WordWrap = CType(resources.GetObject("txtEvents.WordWrap"), Boolean)
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh})
        Me.ContextMenu1.RightToLeft = CType(resources.GetObject("ContextMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Enabled = CType(resources.GetObject("mnuRefresh.Enabled"), Boolean)
        Me.mnuRefresh.Index = 0
        Me.mnuRefresh.Shortcut = CType(resources.GetObject("mnuRefresh.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuRefresh.ShowShortcut = CType(resources.GetObject("mnuRefresh.ShowShortcut"), Boolean)
        Me.mnuRefresh.Text = resources.GetString("mnuRefresh.Text")
        Me.mnuRefresh.Visible = CType(resources.GetObject("mnuRefresh.Visible"), Boolean)
        '
        'EventLog
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtEvents)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "EventLog"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
