Partial Class TestModeOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents uiMaxTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents uiApply As System.Windows.Forms.Button
    Friend WithEvents uiCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents uiConnIsValidFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uiBaudRateIsValidTimeDelay As System.Windows.Forms.TextBox
    Friend WithEvents Communication As System.Windows.Forms.TabPage
    Friend WithEvents uiModemHardFlowCtrlEnable As System.Windows.Forms.CheckBox
    Friend WithEvents uiBaudRateIsValidGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiConnIsValidFactorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiMaxTimeoutGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiModemHardFlowCtlGroup As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TestModeOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Communication = New System.Windows.Forms.TabPage
        Me.uiModemHardFlowCtlGroup = New System.Windows.Forms.GroupBox
        Me.uiModemHardFlowCtrlEnable = New System.Windows.Forms.CheckBox
        Me.uiBaudRateIsValidGroup = New System.Windows.Forms.GroupBox
        Me.uiBaudRateIsValidTimeDelay = New System.Windows.Forms.TextBox
        Me.uiConnIsValidFactorGroup = New System.Windows.Forms.GroupBox
        Me.uiConnIsValidFactor = New System.Windows.Forms.TextBox
        Me.uiMaxTimeoutGroup = New System.Windows.Forms.GroupBox
        Me.uiMaxTimeOut = New System.Windows.Forms.TextBox
        Me.uiApply = New System.Windows.Forms.Button
        Me.uiCancel = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.Communication.SuspendLayout()
        Me.uiModemHardFlowCtlGroup.SuspendLayout()
        Me.uiBaudRateIsValidGroup.SuspendLayout()
        Me.uiConnIsValidFactorGroup.SuspendLayout()
        Me.uiMaxTimeoutGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = resources.GetString("TabControl1.AccessibleDescription")
        Me.TabControl1.AccessibleName = resources.GetString("TabControl1.AccessibleName")
        Me.TabControl1.Alignment = CType(resources.GetObject("TabControl1.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabControl1.Anchor = CType(resources.GetObject("TabControl1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = CType(resources.GetObject("TabControl1.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabControl1.BackgroundImage = CType(resources.GetObject("TabControl1.BackgroundImage"), System.Drawing.Image)
        Me.TabControl1.Controls.Add(Me.Communication)
        Me.TabControl1.Dock = CType(resources.GetObject("TabControl1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabControl1.Enabled = CType(resources.GetObject("TabControl1.Enabled"), Boolean)
        Me.TabControl1.Font = CType(resources.GetObject("TabControl1.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.TabControl1, resources.GetString("TabControl1.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.TabControl1, CType(resources.GetObject("TabControl1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.TabControl1, resources.GetString("TabControl1.HelpString"))
        Me.TabControl1.ImeMode = CType(resources.GetObject("TabControl1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabControl1.ItemSize = CType(resources.GetObject("TabControl1.ItemSize"), System.Drawing.Size)
        Me.TabControl1.Location = CType(resources.GetObject("TabControl1.Location"), System.Drawing.Point)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = CType(resources.GetObject("TabControl1.Padding"), System.Drawing.Point)
        Me.TabControl1.RightToLeft = CType(resources.GetObject("TabControl1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        Me.TabControl1.ShowToolTips = CType(resources.GetObject("TabControl1.ShowToolTips"), Boolean)
        Me.TabControl1.Size = CType(resources.GetObject("TabControl1.Size"), System.Drawing.Size)
        Me.TabControl1.TabIndex = CType(resources.GetObject("TabControl1.TabIndex"), Integer)
        Me.TabControl1.Text = resources.GetString("TabControl1.Text")
        Me.TabControl1.Visible = CType(resources.GetObject("TabControl1.Visible"), Boolean)
        '
        'Communication
        '
        Me.Communication.AccessibleDescription = resources.GetString("Communication.AccessibleDescription")
        Me.Communication.AccessibleName = resources.GetString("Communication.AccessibleName")
        Me.Communication.Anchor = CType(resources.GetObject("Communication.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Communication.AutoScroll = CType(resources.GetObject("Communication.AutoScroll"), Boolean)
        Me.Communication.AutoScrollMargin = CType(resources.GetObject("Communication.AutoScrollMargin"), System.Drawing.Size)
        Me.Communication.AutoScrollMinSize = CType(resources.GetObject("Communication.AutoScrollMinSize"), System.Drawing.Size)
        Me.Communication.BackgroundImage = CType(resources.GetObject("Communication.BackgroundImage"), System.Drawing.Image)
        Me.Communication.Controls.Add(Me.uiModemHardFlowCtlGroup)
        Me.Communication.Controls.Add(Me.uiBaudRateIsValidGroup)
        Me.Communication.Controls.Add(Me.uiConnIsValidFactorGroup)
        Me.Communication.Controls.Add(Me.uiMaxTimeoutGroup)
        Me.Communication.Dock = CType(resources.GetObject("Communication.Dock"), System.Windows.Forms.DockStyle)
        Me.Communication.Enabled = CType(resources.GetObject("Communication.Enabled"), Boolean)
        Me.Communication.Font = CType(resources.GetObject("Communication.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.Communication, resources.GetString("Communication.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.Communication, CType(resources.GetObject("Communication.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.Communication, resources.GetString("Communication.HelpString"))
        Me.Communication.ImageIndex = CType(resources.GetObject("Communication.ImageIndex"), Integer)
        Me.Communication.ImeMode = CType(resources.GetObject("Communication.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Communication.Location = CType(resources.GetObject("Communication.Location"), System.Drawing.Point)
        Me.Communication.Name = "Communication"
        Me.Communication.RightToLeft = CType(resources.GetObject("Communication.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.Communication, CType(resources.GetObject("Communication.ShowHelp"), Boolean))
        Me.Communication.Size = CType(resources.GetObject("Communication.Size"), System.Drawing.Size)
        Me.Communication.TabIndex = CType(resources.GetObject("Communication.TabIndex"), Integer)
        Me.Communication.Text = resources.GetString("Communication.Text")
        Me.Communication.ToolTipText = resources.GetString("Communication.ToolTipText")
        Me.Communication.Visible = CType(resources.GetObject("Communication.Visible"), Boolean)
        '
        'uiModemHardFlowCtlGroup
        '
        Me.uiModemHardFlowCtlGroup.AccessibleDescription = resources.GetString("uiModemHardFlowCtlGroup.AccessibleDescription")
        Me.uiModemHardFlowCtlGroup.AccessibleName = resources.GetString("uiModemHardFlowCtlGroup.AccessibleName")
        Me.uiModemHardFlowCtlGroup.Anchor = CType(resources.GetObject("uiModemHardFlowCtlGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiModemHardFlowCtlGroup.BackgroundImage = CType(resources.GetObject("uiModemHardFlowCtlGroup.BackgroundImage"), System.Drawing.Image)
        Me.uiModemHardFlowCtlGroup.Controls.Add(Me.uiModemHardFlowCtrlEnable)
        Me.uiModemHardFlowCtlGroup.Dock = CType(resources.GetObject("uiModemHardFlowCtlGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.uiModemHardFlowCtlGroup.Enabled = CType(resources.GetObject("uiModemHardFlowCtlGroup.Enabled"), Boolean)
        Me.uiModemHardFlowCtlGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiModemHardFlowCtlGroup.Font = CType(resources.GetObject("uiModemHardFlowCtlGroup.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiModemHardFlowCtlGroup, resources.GetString("uiModemHardFlowCtlGroup.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiModemHardFlowCtlGroup, CType(resources.GetObject("uiModemHardFlowCtlGroup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiModemHardFlowCtlGroup, resources.GetString("uiModemHardFlowCtlGroup.HelpString"))
        Me.uiModemHardFlowCtlGroup.ImeMode = CType(resources.GetObject("uiModemHardFlowCtlGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiModemHardFlowCtlGroup.Location = CType(resources.GetObject("uiModemHardFlowCtlGroup.Location"), System.Drawing.Point)
        Me.uiModemHardFlowCtlGroup.Name = "uiModemHardFlowCtlGroup"
        Me.uiModemHardFlowCtlGroup.RightToLeft = CType(resources.GetObject("uiModemHardFlowCtlGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiModemHardFlowCtlGroup, CType(resources.GetObject("uiModemHardFlowCtlGroup.ShowHelp"), Boolean))
        Me.uiModemHardFlowCtlGroup.Size = CType(resources.GetObject("uiModemHardFlowCtlGroup.Size"), System.Drawing.Size)
        Me.uiModemHardFlowCtlGroup.TabIndex = CType(resources.GetObject("uiModemHardFlowCtlGroup.TabIndex"), Integer)
        Me.uiModemHardFlowCtlGroup.TabStop = False
        Me.uiModemHardFlowCtlGroup.Text = resources.GetString("uiModemHardFlowCtlGroup.Text")
        Me.uiModemHardFlowCtlGroup.Visible = CType(resources.GetObject("uiModemHardFlowCtlGroup.Visible"), Boolean)
        '
        'uiModemHardFlowCtrlEnable
        '
        Me.uiModemHardFlowCtrlEnable.AccessibleDescription = resources.GetString("uiModemHardFlowCtrlEnable.AccessibleDescription")
        Me.uiModemHardFlowCtrlEnable.AccessibleName = resources.GetString("uiModemHardFlowCtrlEnable.AccessibleName")
        Me.uiModemHardFlowCtrlEnable.Anchor = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiModemHardFlowCtrlEnable.Appearance = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Appearance"), System.Windows.Forms.Appearance)
        Me.uiModemHardFlowCtrlEnable.BackgroundImage = CType(resources.GetObject("uiModemHardFlowCtrlEnable.BackgroundImage"), System.Drawing.Image)
        Me.uiModemHardFlowCtrlEnable.CheckAlign = CType(resources.GetObject("uiModemHardFlowCtrlEnable.CheckAlign"), System.Drawing.ContentAlignment)
        Me.uiModemHardFlowCtrlEnable.Checked = True
        Me.uiModemHardFlowCtrlEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uiModemHardFlowCtrlEnable.Dock = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Dock"), System.Windows.Forms.DockStyle)
        Me.uiModemHardFlowCtrlEnable.Enabled = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Enabled"), Boolean)
        Me.uiModemHardFlowCtrlEnable.FlatStyle = CType(resources.GetObject("uiModemHardFlowCtrlEnable.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.uiModemHardFlowCtrlEnable.Font = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiModemHardFlowCtrlEnable, resources.GetString("uiModemHardFlowCtrlEnable.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiModemHardFlowCtrlEnable, CType(resources.GetObject("uiModemHardFlowCtrlEnable.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiModemHardFlowCtrlEnable, resources.GetString("uiModemHardFlowCtrlEnable.HelpString"))
        Me.uiModemHardFlowCtrlEnable.Image = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Image"), System.Drawing.Image)
        Me.uiModemHardFlowCtrlEnable.ImageAlign = CType(resources.GetObject("uiModemHardFlowCtrlEnable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.uiModemHardFlowCtrlEnable.ImageIndex = CType(resources.GetObject("uiModemHardFlowCtrlEnable.ImageIndex"), Integer)
        Me.uiModemHardFlowCtrlEnable.ImeMode = CType(resources.GetObject("uiModemHardFlowCtrlEnable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiModemHardFlowCtrlEnable.Location = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Location"), System.Drawing.Point)
        Me.uiModemHardFlowCtrlEnable.Name = "uiModemHardFlowCtrlEnable"
        Me.uiModemHardFlowCtrlEnable.RightToLeft = CType(resources.GetObject("uiModemHardFlowCtrlEnable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiModemHardFlowCtrlEnable, CType(resources.GetObject("uiModemHardFlowCtrlEnable.ShowHelp"), Boolean))
        Me.uiModemHardFlowCtrlEnable.Size = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Size"), System.Drawing.Size)
        Me.uiModemHardFlowCtrlEnable.TabIndex = CType(resources.GetObject("uiModemHardFlowCtrlEnable.TabIndex"), Integer)
        Me.uiModemHardFlowCtrlEnable.Text = resources.GetString("uiModemHardFlowCtrlEnable.Text")
        Me.uiModemHardFlowCtrlEnable.TextAlign = CType(resources.GetObject("uiModemHardFlowCtrlEnable.TextAlign"), System.Drawing.ContentAlignment)
        Me.uiModemHardFlowCtrlEnable.Visible = CType(resources.GetObject("uiModemHardFlowCtrlEnable.Visible"), Boolean)
        '
        'uiBaudRateIsValidGroup
        '
        Me.uiBaudRateIsValidGroup.AccessibleDescription = resources.GetString("uiBaudRateIsValidGroup.AccessibleDescription")
        Me.uiBaudRateIsValidGroup.AccessibleName = resources.GetString("uiBaudRateIsValidGroup.AccessibleName")
        Me.uiBaudRateIsValidGroup.Anchor = CType(resources.GetObject("uiBaudRateIsValidGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiBaudRateIsValidGroup.BackgroundImage = CType(resources.GetObject("uiBaudRateIsValidGroup.BackgroundImage"), System.Drawing.Image)
        Me.uiBaudRateIsValidGroup.Controls.Add(Me.uiBaudRateIsValidTimeDelay)
        Me.uiBaudRateIsValidGroup.Dock = CType(resources.GetObject("uiBaudRateIsValidGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.uiBaudRateIsValidGroup.Enabled = CType(resources.GetObject("uiBaudRateIsValidGroup.Enabled"), Boolean)
        Me.uiBaudRateIsValidGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiBaudRateIsValidGroup.Font = CType(resources.GetObject("uiBaudRateIsValidGroup.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiBaudRateIsValidGroup, resources.GetString("uiBaudRateIsValidGroup.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiBaudRateIsValidGroup, CType(resources.GetObject("uiBaudRateIsValidGroup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiBaudRateIsValidGroup, resources.GetString("uiBaudRateIsValidGroup.HelpString"))
        Me.uiBaudRateIsValidGroup.ImeMode = CType(resources.GetObject("uiBaudRateIsValidGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiBaudRateIsValidGroup.Location = CType(resources.GetObject("uiBaudRateIsValidGroup.Location"), System.Drawing.Point)
        Me.uiBaudRateIsValidGroup.Name = "uiBaudRateIsValidGroup"
        Me.uiBaudRateIsValidGroup.RightToLeft = CType(resources.GetObject("uiBaudRateIsValidGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiBaudRateIsValidGroup, CType(resources.GetObject("uiBaudRateIsValidGroup.ShowHelp"), Boolean))
        Me.uiBaudRateIsValidGroup.Size = CType(resources.GetObject("uiBaudRateIsValidGroup.Size"), System.Drawing.Size)
        Me.uiBaudRateIsValidGroup.TabIndex = CType(resources.GetObject("uiBaudRateIsValidGroup.TabIndex"), Integer)
        Me.uiBaudRateIsValidGroup.TabStop = False
        Me.uiBaudRateIsValidGroup.Text = resources.GetString("uiBaudRateIsValidGroup.Text")
        Me.uiBaudRateIsValidGroup.Visible = CType(resources.GetObject("uiBaudRateIsValidGroup.Visible"), Boolean)
        '
        'uiBaudRateIsValidTimeDelay
        '
        Me.uiBaudRateIsValidTimeDelay.AccessibleDescription = resources.GetString("uiBaudRateIsValidTimeDelay.AccessibleDescription")
        Me.uiBaudRateIsValidTimeDelay.AccessibleName = resources.GetString("uiBaudRateIsValidTimeDelay.AccessibleName")
        Me.uiBaudRateIsValidTimeDelay.Anchor = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiBaudRateIsValidTimeDelay.AutoSize = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.AutoSize"), Boolean)
        Me.uiBaudRateIsValidTimeDelay.BackgroundImage = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.BackgroundImage"), System.Drawing.Image)
        Me.uiBaudRateIsValidTimeDelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiBaudRateIsValidTimeDelay.Dock = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Dock"), System.Windows.Forms.DockStyle)
        Me.uiBaudRateIsValidTimeDelay.Enabled = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Enabled"), Boolean)
        Me.uiBaudRateIsValidTimeDelay.Font = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiBaudRateIsValidTimeDelay, resources.GetString("uiBaudRateIsValidTimeDelay.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiBaudRateIsValidTimeDelay, CType(resources.GetObject("uiBaudRateIsValidTimeDelay.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiBaudRateIsValidTimeDelay, resources.GetString("uiBaudRateIsValidTimeDelay.HelpString"))
        Me.uiBaudRateIsValidTimeDelay.ImeMode = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiBaudRateIsValidTimeDelay.Location = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Location"), System.Drawing.Point)
        Me.uiBaudRateIsValidTimeDelay.MaxLength = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.MaxLength"), Integer)
        Me.uiBaudRateIsValidTimeDelay.Multiline = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Multiline"), Boolean)
        Me.uiBaudRateIsValidTimeDelay.Name = "uiBaudRateIsValidTimeDelay"
        Me.uiBaudRateIsValidTimeDelay.PasswordChar = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.PasswordChar"), Char)
        Me.uiBaudRateIsValidTimeDelay.RightToLeft = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiBaudRateIsValidTimeDelay.ScrollBars = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.HelpProvider.SetShowHelp(Me.uiBaudRateIsValidTimeDelay, CType(resources.GetObject("uiBaudRateIsValidTimeDelay.ShowHelp"), Boolean))
        Me.uiBaudRateIsValidTimeDelay.Size = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Size"), System.Drawing.Size)
        Me.uiBaudRateIsValidTimeDelay.TabIndex = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.TabIndex"), Integer)
        Me.uiBaudRateIsValidTimeDelay.Text = resources.GetString("uiBaudRateIsValidTimeDelay.Text")
        Me.uiBaudRateIsValidTimeDelay.TextAlign = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiBaudRateIsValidTimeDelay.Visible = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.Visible"), Boolean)
        Me.uiBaudRateIsValidTimeDelay.WordWrap = CType(resources.GetObject("uiBaudRateIsValidTimeDelay.WordWrap"), Boolean)
        '
        'uiConnIsValidFactorGroup
        '
        Me.uiConnIsValidFactorGroup.AccessibleDescription = resources.GetString("uiConnIsValidFactorGroup.AccessibleDescription")
        Me.uiConnIsValidFactorGroup.AccessibleName = resources.GetString("uiConnIsValidFactorGroup.AccessibleName")
        Me.uiConnIsValidFactorGroup.Anchor = CType(resources.GetObject("uiConnIsValidFactorGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiConnIsValidFactorGroup.BackgroundImage = CType(resources.GetObject("uiConnIsValidFactorGroup.BackgroundImage"), System.Drawing.Image)
        Me.uiConnIsValidFactorGroup.Controls.Add(Me.uiConnIsValidFactor)
        Me.uiConnIsValidFactorGroup.Dock = CType(resources.GetObject("uiConnIsValidFactorGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.uiConnIsValidFactorGroup.Enabled = CType(resources.GetObject("uiConnIsValidFactorGroup.Enabled"), Boolean)
        Me.uiConnIsValidFactorGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiConnIsValidFactorGroup.Font = CType(resources.GetObject("uiConnIsValidFactorGroup.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiConnIsValidFactorGroup, resources.GetString("uiConnIsValidFactorGroup.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiConnIsValidFactorGroup, CType(resources.GetObject("uiConnIsValidFactorGroup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiConnIsValidFactorGroup, resources.GetString("uiConnIsValidFactorGroup.HelpString"))
        Me.uiConnIsValidFactorGroup.ImeMode = CType(resources.GetObject("uiConnIsValidFactorGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiConnIsValidFactorGroup.Location = CType(resources.GetObject("uiConnIsValidFactorGroup.Location"), System.Drawing.Point)
        Me.uiConnIsValidFactorGroup.Name = "uiConnIsValidFactorGroup"
        Me.uiConnIsValidFactorGroup.RightToLeft = CType(resources.GetObject("uiConnIsValidFactorGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiConnIsValidFactorGroup, CType(resources.GetObject("uiConnIsValidFactorGroup.ShowHelp"), Boolean))
        Me.uiConnIsValidFactorGroup.Size = CType(resources.GetObject("uiConnIsValidFactorGroup.Size"), System.Drawing.Size)
        Me.uiConnIsValidFactorGroup.TabIndex = CType(resources.GetObject("uiConnIsValidFactorGroup.TabIndex"), Integer)
        Me.uiConnIsValidFactorGroup.TabStop = False
        Me.uiConnIsValidFactorGroup.Text = resources.GetString("uiConnIsValidFactorGroup.Text")
        Me.uiConnIsValidFactorGroup.Visible = CType(resources.GetObject("uiConnIsValidFactorGroup.Visible"), Boolean)
        '
        'uiConnIsValidFactor
        '
        Me.uiConnIsValidFactor.AccessibleDescription = resources.GetString("uiConnIsValidFactor.AccessibleDescription")
        Me.uiConnIsValidFactor.AccessibleName = resources.GetString("uiConnIsValidFactor.AccessibleName")
        Me.uiConnIsValidFactor.Anchor = CType(resources.GetObject("uiConnIsValidFactor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiConnIsValidFactor.AutoSize = CType(resources.GetObject("uiConnIsValidFactor.AutoSize"), Boolean)
        Me.uiConnIsValidFactor.BackgroundImage = CType(resources.GetObject("uiConnIsValidFactor.BackgroundImage"), System.Drawing.Image)
        Me.uiConnIsValidFactor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiConnIsValidFactor.Dock = CType(resources.GetObject("uiConnIsValidFactor.Dock"), System.Windows.Forms.DockStyle)
        Me.uiConnIsValidFactor.Enabled = CType(resources.GetObject("uiConnIsValidFactor.Enabled"), Boolean)
        Me.uiConnIsValidFactor.Font = CType(resources.GetObject("uiConnIsValidFactor.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiConnIsValidFactor, resources.GetString("uiConnIsValidFactor.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiConnIsValidFactor, CType(resources.GetObject("uiConnIsValidFactor.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiConnIsValidFactor, resources.GetString("uiConnIsValidFactor.HelpString"))
        Me.uiConnIsValidFactor.ImeMode = CType(resources.GetObject("uiConnIsValidFactor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiConnIsValidFactor.Location = CType(resources.GetObject("uiConnIsValidFactor.Location"), System.Drawing.Point)
        Me.uiConnIsValidFactor.MaxLength = CType(resources.GetObject("uiConnIsValidFactor.MaxLength"), Integer)
        Me.uiConnIsValidFactor.Multiline = CType(resources.GetObject("uiConnIsValidFactor.Multiline"), Boolean)
        Me.uiConnIsValidFactor.Name = "uiConnIsValidFactor"
        Me.uiConnIsValidFactor.PasswordChar = CType(resources.GetObject("uiConnIsValidFactor.PasswordChar"), Char)
        Me.uiConnIsValidFactor.RightToLeft = CType(resources.GetObject("uiConnIsValidFactor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiConnIsValidFactor.ScrollBars = CType(resources.GetObject("uiConnIsValidFactor.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.HelpProvider.SetShowHelp(Me.uiConnIsValidFactor, CType(resources.GetObject("uiConnIsValidFactor.ShowHelp"), Boolean))
        Me.uiConnIsValidFactor.Size = CType(resources.GetObject("uiConnIsValidFactor.Size"), System.Drawing.Size)
        Me.uiConnIsValidFactor.TabIndex = CType(resources.GetObject("uiConnIsValidFactor.TabIndex"), Integer)
        Me.uiConnIsValidFactor.Text = resources.GetString("uiConnIsValidFactor.Text")
        Me.uiConnIsValidFactor.TextAlign = CType(resources.GetObject("uiConnIsValidFactor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiConnIsValidFactor.Visible = CType(resources.GetObject("uiConnIsValidFactor.Visible"), Boolean)
        Me.uiConnIsValidFactor.WordWrap = CType(resources.GetObject("uiConnIsValidFactor.WordWrap"), Boolean)
        '
        'uiMaxTimeoutGroup
        '
        Me.uiMaxTimeoutGroup.AccessibleDescription = resources.GetString("uiMaxTimeoutGroup.AccessibleDescription")
        Me.uiMaxTimeoutGroup.AccessibleName = resources.GetString("uiMaxTimeoutGroup.AccessibleName")
        Me.uiMaxTimeoutGroup.Anchor = CType(resources.GetObject("uiMaxTimeoutGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiMaxTimeoutGroup.BackgroundImage = CType(resources.GetObject("uiMaxTimeoutGroup.BackgroundImage"), System.Drawing.Image)
        Me.uiMaxTimeoutGroup.Controls.Add(Me.uiMaxTimeOut)
        Me.uiMaxTimeoutGroup.Dock = CType(resources.GetObject("uiMaxTimeoutGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.uiMaxTimeoutGroup.Enabled = CType(resources.GetObject("uiMaxTimeoutGroup.Enabled"), Boolean)
        Me.uiMaxTimeoutGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiMaxTimeoutGroup.Font = CType(resources.GetObject("uiMaxTimeoutGroup.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiMaxTimeoutGroup, resources.GetString("uiMaxTimeoutGroup.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiMaxTimeoutGroup, CType(resources.GetObject("uiMaxTimeoutGroup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiMaxTimeoutGroup, resources.GetString("uiMaxTimeoutGroup.HelpString"))
        Me.uiMaxTimeoutGroup.ImeMode = CType(resources.GetObject("uiMaxTimeoutGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiMaxTimeoutGroup.Location = CType(resources.GetObject("uiMaxTimeoutGroup.Location"), System.Drawing.Point)
        Me.uiMaxTimeoutGroup.Name = "uiMaxTimeoutGroup"
        Me.uiMaxTimeoutGroup.RightToLeft = CType(resources.GetObject("uiMaxTimeoutGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiMaxTimeoutGroup, CType(resources.GetObject("uiMaxTimeoutGroup.ShowHelp"), Boolean))
        Me.uiMaxTimeoutGroup.Size = CType(resources.GetObject("uiMaxTimeoutGroup.Size"), System.Drawing.Size)
        Me.uiMaxTimeoutGroup.TabIndex = CType(resources.GetObject("uiMaxTimeoutGroup.TabIndex"), Integer)
        Me.uiMaxTimeoutGroup.TabStop = False
        Me.uiMaxTimeoutGroup.Text = resources.GetString("uiMaxTimeoutGroup.Text")
        Me.uiMaxTimeoutGroup.Visible = CType(resources.GetObject("uiMaxTimeoutGroup.Visible"), Boolean)
        '
        'uiMaxTimeOut
        '
        Me.uiMaxTimeOut.AccessibleDescription = resources.GetString("uiMaxTimeOut.AccessibleDescription")
        Me.uiMaxTimeOut.AccessibleName = resources.GetString("uiMaxTimeOut.AccessibleName")
        Me.uiMaxTimeOut.Anchor = CType(resources.GetObject("uiMaxTimeOut.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiMaxTimeOut.AutoSize = CType(resources.GetObject("uiMaxTimeOut.AutoSize"), Boolean)
        Me.uiMaxTimeOut.BackgroundImage = CType(resources.GetObject("uiMaxTimeOut.BackgroundImage"), System.Drawing.Image)
        Me.uiMaxTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiMaxTimeOut.Dock = CType(resources.GetObject("uiMaxTimeOut.Dock"), System.Windows.Forms.DockStyle)
        Me.uiMaxTimeOut.Enabled = CType(resources.GetObject("uiMaxTimeOut.Enabled"), Boolean)
        Me.uiMaxTimeOut.Font = CType(resources.GetObject("uiMaxTimeOut.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiMaxTimeOut, resources.GetString("uiMaxTimeOut.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiMaxTimeOut, CType(resources.GetObject("uiMaxTimeOut.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiMaxTimeOut, resources.GetString("uiMaxTimeOut.HelpString"))
        Me.uiMaxTimeOut.ImeMode = CType(resources.GetObject("uiMaxTimeOut.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiMaxTimeOut.Location = CType(resources.GetObject("uiMaxTimeOut.Location"), System.Drawing.Point)
        Me.uiMaxTimeOut.MaxLength = CType(resources.GetObject("uiMaxTimeOut.MaxLength"), Integer)
        Me.uiMaxTimeOut.Multiline = CType(resources.GetObject("uiMaxTimeOut.Multiline"), Boolean)
        Me.uiMaxTimeOut.Name = "uiMaxTimeOut"
        Me.uiMaxTimeOut.PasswordChar = CType(resources.GetObject("uiMaxTimeOut.PasswordChar"), Char)
        Me.uiMaxTimeOut.RightToLeft = CType(resources.GetObject("uiMaxTimeOut.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiMaxTimeOut.ScrollBars = CType(resources.GetObject("uiMaxTimeOut.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.HelpProvider.SetShowHelp(Me.uiMaxTimeOut, CType(resources.GetObject("uiMaxTimeOut.ShowHelp"), Boolean))
        Me.uiMaxTimeOut.Size = CType(resources.GetObject("uiMaxTimeOut.Size"), System.Drawing.Size)
        Me.uiMaxTimeOut.TabIndex = CType(resources.GetObject("uiMaxTimeOut.TabIndex"), Integer)
        Me.uiMaxTimeOut.Text = resources.GetString("uiMaxTimeOut.Text")
        Me.uiMaxTimeOut.TextAlign = CType(resources.GetObject("uiMaxTimeOut.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiMaxTimeOut.Visible = CType(resources.GetObject("uiMaxTimeOut.Visible"), Boolean)
        Me.uiMaxTimeOut.WordWrap = CType(resources.GetObject("uiMaxTimeOut.WordWrap"), Boolean)
        '
        'uiApply
        '
        Me.uiApply.AccessibleDescription = resources.GetString("uiApply.AccessibleDescription")
        Me.uiApply.AccessibleName = resources.GetString("uiApply.AccessibleName")
        Me.uiApply.Anchor = CType(resources.GetObject("uiApply.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiApply.BackgroundImage = CType(resources.GetObject("uiApply.BackgroundImage"), System.Drawing.Image)
        Me.uiApply.Dock = CType(resources.GetObject("uiApply.Dock"), System.Windows.Forms.DockStyle)
        Me.uiApply.Enabled = CType(resources.GetObject("uiApply.Enabled"), Boolean)
        Me.uiApply.FlatStyle = CType(resources.GetObject("uiApply.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.uiApply.Font = CType(resources.GetObject("uiApply.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiApply, resources.GetString("uiApply.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiApply, CType(resources.GetObject("uiApply.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiApply, resources.GetString("uiApply.HelpString"))
        Me.uiApply.Image = CType(resources.GetObject("uiApply.Image"), System.Drawing.Image)
        Me.uiApply.ImageAlign = CType(resources.GetObject("uiApply.ImageAlign"), System.Drawing.ContentAlignment)
        Me.uiApply.ImageIndex = CType(resources.GetObject("uiApply.ImageIndex"), Integer)
        Me.uiApply.ImeMode = CType(resources.GetObject("uiApply.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiApply.Location = CType(resources.GetObject("uiApply.Location"), System.Drawing.Point)
        Me.uiApply.Name = "uiApply"
        Me.uiApply.RightToLeft = CType(resources.GetObject("uiApply.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiApply, CType(resources.GetObject("uiApply.ShowHelp"), Boolean))
        Me.uiApply.Size = CType(resources.GetObject("uiApply.Size"), System.Drawing.Size)
        Me.uiApply.TabIndex = CType(resources.GetObject("uiApply.TabIndex"), Integer)
        Me.uiApply.Text = resources.GetString("uiApply.Text")
        Me.uiApply.TextAlign = CType(resources.GetObject("uiApply.TextAlign"), System.Drawing.ContentAlignment)
        Me.uiApply.Visible = CType(resources.GetObject("uiApply.Visible"), Boolean)
        '
        'uiCancel
        '
        Me.uiCancel.AccessibleDescription = resources.GetString("uiCancel.AccessibleDescription")
        Me.uiCancel.AccessibleName = resources.GetString("uiCancel.AccessibleName")
        Me.uiCancel.Anchor = CType(resources.GetObject("uiCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiCancel.BackgroundImage = CType(resources.GetObject("uiCancel.BackgroundImage"), System.Drawing.Image)
        Me.uiCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uiCancel.Dock = CType(resources.GetObject("uiCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.uiCancel.Enabled = CType(resources.GetObject("uiCancel.Enabled"), Boolean)
        Me.uiCancel.FlatStyle = CType(resources.GetObject("uiCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.uiCancel.Font = CType(resources.GetObject("uiCancel.Font"), System.Drawing.Font)
        Me.HelpProvider.SetHelpKeyword(Me.uiCancel, resources.GetString("uiCancel.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.uiCancel, CType(resources.GetObject("uiCancel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.uiCancel, resources.GetString("uiCancel.HelpString"))
        Me.uiCancel.Image = CType(resources.GetObject("uiCancel.Image"), System.Drawing.Image)
        Me.uiCancel.ImageAlign = CType(resources.GetObject("uiCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.uiCancel.ImageIndex = CType(resources.GetObject("uiCancel.ImageIndex"), Integer)
        Me.uiCancel.ImeMode = CType(resources.GetObject("uiCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiCancel.Location = CType(resources.GetObject("uiCancel.Location"), System.Drawing.Point)
        Me.uiCancel.Name = "uiCancel"
        Me.uiCancel.RightToLeft = CType(resources.GetObject("uiCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.uiCancel, CType(resources.GetObject("uiCancel.ShowHelp"), Boolean))
        Me.uiCancel.Size = CType(resources.GetObject("uiCancel.Size"), System.Drawing.Size)
        Me.uiCancel.TabIndex = CType(resources.GetObject("uiCancel.TabIndex"), Integer)
        Me.uiCancel.Text = resources.GetString("uiCancel.Text")
        Me.uiCancel.TextAlign = CType(resources.GetObject("uiCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.uiCancel.Visible = CType(resources.GetObject("uiCancel.Visible"), Boolean)
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = resources.GetString("HelpProvider.HelpNamespace")
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.HelpProvider.SetHelpKeyword(Me.Label1, resources.GetString("Label1.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me.Label1, CType(resources.GetObject("Label1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me.Label1, resources.GetString("Label1.HelpString"))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'TestModeOptions
        '
        Me.AcceptButton = Me.uiApply
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.uiCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uiCancel)
        Me.Controls.Add(Me.uiApply)
        Me.Controls.Add(Me.TabControl1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "TestModeOptions"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.HelpProvider.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TabControl1.ResumeLayout(False)
        Me.Communication.ResumeLayout(False)
        Me.uiModemHardFlowCtlGroup.ResumeLayout(False)
        Me.uiBaudRateIsValidGroup.ResumeLayout(False)
        Me.uiConnIsValidFactorGroup.ResumeLayout(False)
        Me.uiMaxTimeoutGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
