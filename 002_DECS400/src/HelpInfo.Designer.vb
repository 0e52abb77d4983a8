Partial Class HelpInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtInfo As System.Windows.Forms.RichTextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HelpInfo))
        Me.txtInfo = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'txtInfo
        '
        Me.txtInfo.AccessibleDescription = resources.GetString("txtInfo.AccessibleDescription")
        Me.txtInfo.AccessibleName = resources.GetString("txtInfo.AccessibleName")
        Me.txtInfo.Anchor = CType(resources.GetObject("txtInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtInfo.AutoSize = CType(resources.GetObject("txtInfo.AutoSize"), Boolean)
        Me.txtInfo.BackgroundImage = CType(resources.GetObject("txtInfo.BackgroundImage"), System.Drawing.Image)
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.BulletIndent = CType(resources.GetObject("txtInfo.BulletIndent"), Integer)
        Me.txtInfo.Dock = CType(resources.GetObject("txtInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.txtInfo.Enabled = CType(resources.GetObject("txtInfo.Enabled"), Boolean)
        Me.txtInfo.Font = CType(resources.GetObject("txtInfo.Font"), System.Drawing.Font)
        Me.txtInfo.ImeMode = CType(resources.GetObject("txtInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtInfo.Location = CType(resources.GetObject("txtInfo.Location"), System.Drawing.Point)
        Me.txtInfo.MaxLength = CType(resources.GetObject("txtInfo.MaxLength"), Integer)
        Me.txtInfo.Multiline = CType(resources.GetObject("txtInfo.Multiline"), Boolean)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.RightMargin = CType(resources.GetObject("txtInfo.RightMargin"), Integer)
        Me.txtInfo.RightToLeft = CType(resources.GetObject("txtInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtInfo.ScrollBars = CType(resources.GetObject("txtInfo.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.txtInfo.Size = CType(resources.GetObject("txtInfo.Size"), System.Drawing.Size)
        Me.txtInfo.TabIndex = CType(resources.GetObject("txtInfo.TabIndex"), Integer)
        Me.txtInfo.Text = resources.GetString("txtInfo.Text")
        Me.txtInfo.Visible = CType(resources.GetObject("txtInfo.Visible"), Boolean)
        Me.txtInfo.WordWrap = CType(resources.GetObject("txtInfo.WordWrap"), Boolean)
        Me.txtInfo.ZoomFactor = CType(resources.GetObject("txtInfo.ZoomFactor"), Single)
        '
        'HelpInfo
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtInfo)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "HelpInfo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
