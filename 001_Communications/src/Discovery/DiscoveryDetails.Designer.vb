Namespace Discovery
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiscoveryDetails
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

    Friend WithEvents BaslerLabel1 As CustomControls.BaslerLabel
    Friend WithEvents BaslerLabel2 As CustomControls.BaslerLabel
    Friend WithEvents BaslerLabel3 As CustomControls.BaslerLabel
    Friend WithEvents BaslerLabel4 As CustomControls.BaslerLabel
    Friend WithEvents uiSN As CustomControls.BaslerTextBox
    Friend WithEvents uiMac As CustomControls.BaslerTextBox
    Friend WithEvents uiDeviceID As CustomControls.BaslerTextBox
    Friend WithEvents uiIP As CustomControls.BaslerTextBox
    Friend WithEvents BaslerLabel5 As CustomControls.BaslerLabel
    Friend WithEvents BaslerLabel6 As CustomControls.BaslerLabel
    Friend WithEvents BaslerLabel7 As CustomControls.BaslerLabel
    Friend WithEvents uiAppVer As CustomControls.BaslerTextBox
    Friend WithEvents BaslerLabel8 As CustomControls.BaslerLabel
    Friend WithEvents uiNetwork As CustomControls.BaslerTextBox
    Friend WithEvents uiStyleNum As CustomControls.BaslerTextBox
    Friend WithEvents uiBoot As CustomControls.BaslerTextBox
    Friend WithEvents uiClose As CustomControls.BaslerButton
    Friend WithEvents uiModelNum As CustomControls.BaslerTextBox
    Friend WithEvents BaslerLabel9 As CustomControls.BaslerLabel
    Friend WithEvents uiPort As CustomControls.BaslerTextBox
    Friend WithEvents BaslerLabel10 As CustomControls.BaslerLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DiscoveryDetails))
        Me.BaslerLabel1 = New CustomControls.BaslerLabel
        Me.uiSN = New CustomControls.BaslerTextBox
        Me.uiMac = New CustomControls.BaslerTextBox
        Me.BaslerLabel2 = New CustomControls.BaslerLabel
        Me.uiDeviceID = New CustomControls.BaslerTextBox
        Me.BaslerLabel3 = New CustomControls.BaslerLabel
        Me.uiIP = New CustomControls.BaslerTextBox
        Me.BaslerLabel4 = New CustomControls.BaslerLabel
        Me.uiNetwork = New CustomControls.BaslerTextBox
        Me.BaslerLabel5 = New CustomControls.BaslerLabel
        Me.uiStyleNum = New CustomControls.BaslerTextBox
        Me.BaslerLabel6 = New CustomControls.BaslerLabel
        Me.uiBoot = New CustomControls.BaslerTextBox
        Me.BaslerLabel7 = New CustomControls.BaslerLabel
        Me.uiAppVer = New CustomControls.BaslerTextBox
        Me.BaslerLabel8 = New CustomControls.BaslerLabel
        Me.uiClose = New CustomControls.BaslerButton
        Me.uiModelNum = New CustomControls.BaslerTextBox
        Me.BaslerLabel9 = New CustomControls.BaslerLabel
        Me.uiPort = New CustomControls.BaslerTextBox
        Me.BaslerLabel10 = New CustomControls.BaslerLabel
        Me.SuspendLayout()
        '
        'BaslerLabel1
        '
        Me.BaslerLabel1.AccessibleDescription = resources.GetString("BaslerLabel1.AccessibleDescription")
        Me.BaslerLabel1.AccessibleName = resources.GetString("BaslerLabel1.AccessibleName")
        Me.BaslerLabel1.Anchor = CType(resources.GetObject("BaslerLabel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel1.AutoSize = CType(resources.GetObject("BaslerLabel1.AutoSize"), Boolean)
        Me.BaslerLabel1.Dock = CType(resources.GetObject("BaslerLabel1.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel1.Enabled = CType(resources.GetObject("BaslerLabel1.Enabled"), Boolean)
        Me.BaslerLabel1.Font = CType(resources.GetObject("BaslerLabel1.Font"), System.Drawing.Font)
        Me.BaslerLabel1.Image = CType(resources.GetObject("BaslerLabel1.Image"), System.Drawing.Image)
        Me.BaslerLabel1.ImageAlign = CType(resources.GetObject("BaslerLabel1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel1.ImageIndex = CType(resources.GetObject("BaslerLabel1.ImageIndex"), Integer)
        Me.BaslerLabel1.ImeMode = CType(resources.GetObject("BaslerLabel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel1.Location = CType(resources.GetObject("BaslerLabel1.Location"), System.Drawing.Point)
        Me.BaslerLabel1.Name = "BaslerLabel1"
        Me.BaslerLabel1.RightToLeft = CType(resources.GetObject("BaslerLabel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel1.Size = CType(resources.GetObject("BaslerLabel1.Size"), System.Drawing.Size)
        Me.BaslerLabel1.TabIndex = CType(resources.GetObject("BaslerLabel1.TabIndex"), Integer)
        Me.BaslerLabel1.Text = resources.GetString("BaslerLabel1.Text")
        Me.BaslerLabel1.TextAlign = CType(resources.GetObject("BaslerLabel1.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel1.Visible = CType(resources.GetObject("BaslerLabel1.Visible"), Boolean)
        '
        'uiSN
        '
        Me.uiSN.AccessibleDescription = resources.GetString("uiSN.AccessibleDescription")
        Me.uiSN.AccessibleName = resources.GetString("uiSN.AccessibleName")
        Me.uiSN.Anchor = CType(resources.GetObject("uiSN.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiSN.AutoSize = CType(resources.GetObject("uiSN.AutoSize"), Boolean)
        Me.uiSN.BackgroundImage = CType(resources.GetObject("uiSN.BackgroundImage"), System.Drawing.Image)
        Me.uiSN.DeviceData = ""
        Me.uiSN.Dock = CType(resources.GetObject("uiSN.Dock"), System.Windows.Forms.DockStyle)
        Me.uiSN.Enabled = CType(resources.GetObject("uiSN.Enabled"), Boolean)
        Me.uiSN.Font = CType(resources.GetObject("uiSN.Font"), System.Drawing.Font)
        Me.uiSN.ImeMode = CType(resources.GetObject("uiSN.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiSN.IsCompatible = True
        Me.uiSN.IsValidObject = False
        Me.uiSN.Location = CType(resources.GetObject("uiSN.Location"), System.Drawing.Point)
        Me.uiSN.MaxLength = CType(resources.GetObject("uiSN.MaxLength"), Integer)
        Me.uiSN.Multiline = CType(resources.GetObject("uiSN.Multiline"), Boolean)
        Me.uiSN.Name = "uiSN"
        Me.uiSN.PasswordChar = CType(resources.GetObject("uiSN.PasswordChar"), Char)
        Me.uiSN.ReadOnly = True
        Me.uiSN.RightToLeft = CType(resources.GetObject("uiSN.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiSN.ScrollBars = CType(resources.GetObject("uiSN.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiSN.Size = CType(resources.GetObject("uiSN.Size"), System.Drawing.Size)
        Me.uiSN.TabIndex = CType(resources.GetObject("uiSN.TabIndex"), Integer)
        Me.uiSN.Text = resources.GetString("uiSN.Text")
        Me.uiSN.TextAlign = CType(resources.GetObject("uiSN.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiSN.Visible = CType(resources.GetObject("uiSN.Visible"), Boolean)
        Me.uiSN.WordWrap = CType(resources.GetObject("uiSN.WordWrap"), Boolean)
        '
        'uiMac
        '
        Me.uiMac.AccessibleDescription = resources.GetString("uiMac.AccessibleDescription")
        Me.uiMac.AccessibleName = resources.GetString("uiMac.AccessibleName")
        Me.uiMac.Anchor = CType(resources.GetObject("uiMac.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiMac.AutoSize = CType(resources.GetObject("uiMac.AutoSize"), Boolean)
        Me.uiMac.BackgroundImage = CType(resources.GetObject("uiMac.BackgroundImage"), System.Drawing.Image)
        Me.uiMac.DeviceData = ""
        Me.uiMac.Dock = CType(resources.GetObject("uiMac.Dock"), System.Windows.Forms.DockStyle)
        Me.uiMac.Enabled = CType(resources.GetObject("uiMac.Enabled"), Boolean)
        Me.uiMac.Font = CType(resources.GetObject("uiMac.Font"), System.Drawing.Font)
        Me.uiMac.ImeMode = CType(resources.GetObject("uiMac.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiMac.IsCompatible = True
        Me.uiMac.IsValidObject = False
        Me.uiMac.Location = CType(resources.GetObject("uiMac.Location"), System.Drawing.Point)
        Me.uiMac.MaxLength = CType(resources.GetObject("uiMac.MaxLength"), Integer)
        Me.uiMac.Multiline = CType(resources.GetObject("uiMac.Multiline"), Boolean)
        Me.uiMac.Name = "uiMac"
        Me.uiMac.PasswordChar = CType(resources.GetObject("uiMac.PasswordChar"), Char)
        Me.uiMac.ReadOnly = True
        Me.uiMac.RightToLeft = CType(resources.GetObject("uiMac.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiMac.ScrollBars = CType(resources.GetObject("uiMac.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiMac.Size = CType(resources.GetObject("uiMac.Size"), System.Drawing.Size)
        Me.uiMac.TabIndex = CType(resources.GetObject("uiMac.TabIndex"), Integer)
        Me.uiMac.Text = resources.GetString("uiMac.Text")
        Me.uiMac.TextAlign = CType(resources.GetObject("uiMac.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiMac.Visible = CType(resources.GetObject("uiMac.Visible"), Boolean)
        Me.uiMac.WordWrap = CType(resources.GetObject("uiMac.WordWrap"), Boolean)
        '
        'BaslerLabel2
        '
        Me.BaslerLabel2.AccessibleDescription = resources.GetString("BaslerLabel2.AccessibleDescription")
        Me.BaslerLabel2.AccessibleName = resources.GetString("BaslerLabel2.AccessibleName")
        Me.BaslerLabel2.Anchor = CType(resources.GetObject("BaslerLabel2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel2.AutoSize = CType(resources.GetObject("BaslerLabel2.AutoSize"), Boolean)
        Me.BaslerLabel2.Dock = CType(resources.GetObject("BaslerLabel2.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel2.Enabled = CType(resources.GetObject("BaslerLabel2.Enabled"), Boolean)
        Me.BaslerLabel2.Font = CType(resources.GetObject("BaslerLabel2.Font"), System.Drawing.Font)
        Me.BaslerLabel2.Image = CType(resources.GetObject("BaslerLabel2.Image"), System.Drawing.Image)
        Me.BaslerLabel2.ImageAlign = CType(resources.GetObject("BaslerLabel2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel2.ImageIndex = CType(resources.GetObject("BaslerLabel2.ImageIndex"), Integer)
        Me.BaslerLabel2.ImeMode = CType(resources.GetObject("BaslerLabel2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel2.Location = CType(resources.GetObject("BaslerLabel2.Location"), System.Drawing.Point)
        Me.BaslerLabel2.Name = "BaslerLabel2"
        Me.BaslerLabel2.RightToLeft = CType(resources.GetObject("BaslerLabel2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel2.Size = CType(resources.GetObject("BaslerLabel2.Size"), System.Drawing.Size)
        Me.BaslerLabel2.TabIndex = CType(resources.GetObject("BaslerLabel2.TabIndex"), Integer)
        Me.BaslerLabel2.Text = resources.GetString("BaslerLabel2.Text")
        Me.BaslerLabel2.TextAlign = CType(resources.GetObject("BaslerLabel2.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel2.Visible = CType(resources.GetObject("BaslerLabel2.Visible"), Boolean)
        '
        'uiDeviceID
        '
        Me.uiDeviceID.AccessibleDescription = resources.GetString("uiDeviceID.AccessibleDescription")
        Me.uiDeviceID.AccessibleName = resources.GetString("uiDeviceID.AccessibleName")
        Me.uiDeviceID.Anchor = CType(resources.GetObject("uiDeviceID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiDeviceID.AutoSize = CType(resources.GetObject("uiDeviceID.AutoSize"), Boolean)
        Me.uiDeviceID.BackgroundImage = CType(resources.GetObject("uiDeviceID.BackgroundImage"), System.Drawing.Image)
        Me.uiDeviceID.DeviceData = ""
        Me.uiDeviceID.Dock = CType(resources.GetObject("uiDeviceID.Dock"), System.Windows.Forms.DockStyle)
        Me.uiDeviceID.Enabled = CType(resources.GetObject("uiDeviceID.Enabled"), Boolean)
        Me.uiDeviceID.Font = CType(resources.GetObject("uiDeviceID.Font"), System.Drawing.Font)
        Me.uiDeviceID.ImeMode = CType(resources.GetObject("uiDeviceID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiDeviceID.IsCompatible = True
        Me.uiDeviceID.IsValidObject = False
        Me.uiDeviceID.Location = CType(resources.GetObject("uiDeviceID.Location"), System.Drawing.Point)
        Me.uiDeviceID.MaxLength = CType(resources.GetObject("uiDeviceID.MaxLength"), Integer)
        Me.uiDeviceID.Multiline = CType(resources.GetObject("uiDeviceID.Multiline"), Boolean)
        Me.uiDeviceID.Name = "uiDeviceID"
        Me.uiDeviceID.PasswordChar = CType(resources.GetObject("uiDeviceID.PasswordChar"), Char)
        Me.uiDeviceID.ReadOnly = True
        Me.uiDeviceID.RightToLeft = CType(resources.GetObject("uiDeviceID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiDeviceID.ScrollBars = CType(resources.GetObject("uiDeviceID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiDeviceID.Size = CType(resources.GetObject("uiDeviceID.Size"), System.Drawing.Size)
        Me.uiDeviceID.TabIndex = CType(resources.GetObject("uiDeviceID.TabIndex"), Integer)
        Me.uiDeviceID.Text = resources.GetString("uiDeviceID.Text")
        Me.uiDeviceID.TextAlign = CType(resources.GetObject("uiDeviceID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiDeviceID.Visible = CType(resources.GetObject("uiDeviceID.Visible"), Boolean)
        Me.uiDeviceID.WordWrap = CType(resources.GetObject("uiDeviceID.WordWrap"), Boolean)
        '
        'BaslerLabel3
        '
        Me.BaslerLabel3.AccessibleDescription = resources.GetString("BaslerLabel3.AccessibleDescription")
        Me.BaslerLabel3.AccessibleName = resources.GetString("BaslerLabel3.AccessibleName")
        Me.BaslerLabel3.Anchor = CType(resources.GetObject("BaslerLabel3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel3.AutoSize = CType(resources.GetObject("BaslerLabel3.AutoSize"), Boolean)
        Me.BaslerLabel3.Dock = CType(resources.GetObject("BaslerLabel3.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel3.Enabled = CType(resources.GetObject("BaslerLabel3.Enabled"), Boolean)
        Me.BaslerLabel3.Font = CType(resources.GetObject("BaslerLabel3.Font"), System.Drawing.Font)
        Me.BaslerLabel3.Image = CType(resources.GetObject("BaslerLabel3.Image"), System.Drawing.Image)
        Me.BaslerLabel3.ImageAlign = CType(resources.GetObject("BaslerLabel3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel3.ImageIndex = CType(resources.GetObject("BaslerLabel3.ImageIndex"), Integer)
        Me.BaslerLabel3.ImeMode = CType(resources.GetObject("BaslerLabel3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel3.Location = CType(resources.GetObject("BaslerLabel3.Location"), System.Drawing.Point)
        Me.BaslerLabel3.Name = "BaslerLabel3"
        Me.BaslerLabel3.RightToLeft = CType(resources.GetObject("BaslerLabel3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel3.Size = CType(resources.GetObject("BaslerLabel3.Size"), System.Drawing.Size)
        Me.BaslerLabel3.TabIndex = CType(resources.GetObject("BaslerLabel3.TabIndex"), Integer)
        Me.BaslerLabel3.Text = resources.GetString("BaslerLabel3.Text")
        Me.BaslerLabel3.TextAlign = CType(resources.GetObject("BaslerLabel3.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel3.Visible = CType(resources.GetObject("BaslerLabel3.Visible"), Boolean)
        '
        'uiIP
        '
        Me.uiIP.AccessibleDescription = resources.GetString("uiIP.AccessibleDescription")
        Me.uiIP.AccessibleName = resources.GetString("uiIP.AccessibleName")
        Me.uiIP.Anchor = CType(resources.GetObject("uiIP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiIP.AutoSize = CType(resources.GetObject("uiIP.AutoSize"), Boolean)
        Me.uiIP.BackgroundImage = CType(resources.GetObject("uiIP.BackgroundImage"), System.Drawing.Image)
        Me.uiIP.DeviceData = ""
        Me.uiIP.Dock = CType(resources.GetObject("uiIP.Dock"), System.Windows.Forms.DockStyle)
        Me.uiIP.Enabled = CType(resources.GetObject("uiIP.Enabled"), Boolean)
        Me.uiIP.Font = CType(resources.GetObject("uiIP.Font"), System.Drawing.Font)
        Me.uiIP.ImeMode = CType(resources.GetObject("uiIP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiIP.IsCompatible = True
        Me.uiIP.IsValidObject = False
        Me.uiIP.Location = CType(resources.GetObject("uiIP.Location"), System.Drawing.Point)
        Me.uiIP.MaxLength = CType(resources.GetObject("uiIP.MaxLength"), Integer)
        Me.uiIP.Multiline = CType(resources.GetObject("uiIP.Multiline"), Boolean)
        Me.uiIP.Name = "uiIP"
        Me.uiIP.PasswordChar = CType(resources.GetObject("uiIP.PasswordChar"), Char)
        Me.uiIP.ReadOnly = True
        Me.uiIP.RightToLeft = CType(resources.GetObject("uiIP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiIP.ScrollBars = CType(resources.GetObject("uiIP.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiIP.Size = CType(resources.GetObject("uiIP.Size"), System.Drawing.Size)
        Me.uiIP.TabIndex = CType(resources.GetObject("uiIP.TabIndex"), Integer)
        Me.uiIP.Text = resources.GetString("uiIP.Text")
        Me.uiIP.TextAlign = CType(resources.GetObject("uiIP.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiIP.Visible = CType(resources.GetObject("uiIP.Visible"), Boolean)
        Me.uiIP.WordWrap = CType(resources.GetObject("uiIP.WordWrap"), Boolean)
        '
        'BaslerLabel4
        '
        Me.BaslerLabel4.AccessibleDescription = resources.GetString("BaslerLabel4.AccessibleDescription")
        Me.BaslerLabel4.AccessibleName = resources.GetString("BaslerLabel4.AccessibleName")
        Me.BaslerLabel4.Anchor = CType(resources.GetObject("BaslerLabel4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel4.AutoSize = CType(resources.GetObject("BaslerLabel4.AutoSize"), Boolean)
        Me.BaslerLabel4.Dock = CType(resources.GetObject("BaslerLabel4.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel4.Enabled = CType(resources.GetObject("BaslerLabel4.Enabled"), Boolean)
        Me.BaslerLabel4.Font = CType(resources.GetObject("BaslerLabel4.Font"), System.Drawing.Font)
        Me.BaslerLabel4.Image = CType(resources.GetObject("BaslerLabel4.Image"), System.Drawing.Image)
        Me.BaslerLabel4.ImageAlign = CType(resources.GetObject("BaslerLabel4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel4.ImageIndex = CType(resources.GetObject("BaslerLabel4.ImageIndex"), Integer)
        Me.BaslerLabel4.ImeMode = CType(resources.GetObject("BaslerLabel4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel4.Location = CType(resources.GetObject("BaslerLabel4.Location"), System.Drawing.Point)
        Me.BaslerLabel4.Name = "BaslerLabel4"
        Me.BaslerLabel4.RightToLeft = CType(resources.GetObject("BaslerLabel4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel4.Size = CType(resources.GetObject("BaslerLabel4.Size"), System.Drawing.Size)
        Me.BaslerLabel4.TabIndex = CType(resources.GetObject("BaslerLabel4.TabIndex"), Integer)
        Me.BaslerLabel4.Text = resources.GetString("BaslerLabel4.Text")
        Me.BaslerLabel4.TextAlign = CType(resources.GetObject("BaslerLabel4.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel4.Visible = CType(resources.GetObject("BaslerLabel4.Visible"), Boolean)
        '
        'uiNetwork
        '
        Me.uiNetwork.AccessibleDescription = resources.GetString("uiNetwork.AccessibleDescription")
        Me.uiNetwork.AccessibleName = resources.GetString("uiNetwork.AccessibleName")
        Me.uiNetwork.Anchor = CType(resources.GetObject("uiNetwork.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiNetwork.AutoSize = CType(resources.GetObject("uiNetwork.AutoSize"), Boolean)
        Me.uiNetwork.BackgroundImage = CType(resources.GetObject("uiNetwork.BackgroundImage"), System.Drawing.Image)
        Me.uiNetwork.DeviceData = ""
        Me.uiNetwork.Dock = CType(resources.GetObject("uiNetwork.Dock"), System.Windows.Forms.DockStyle)
        Me.uiNetwork.Enabled = CType(resources.GetObject("uiNetwork.Enabled"), Boolean)
        Me.uiNetwork.Font = CType(resources.GetObject("uiNetwork.Font"), System.Drawing.Font)
        Me.uiNetwork.ImeMode = CType(resources.GetObject("uiNetwork.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiNetwork.IsCompatible = True
        Me.uiNetwork.IsValidObject = False
        Me.uiNetwork.Location = CType(resources.GetObject("uiNetwork.Location"), System.Drawing.Point)
        Me.uiNetwork.MaxLength = CType(resources.GetObject("uiNetwork.MaxLength"), Integer)
        Me.uiNetwork.Multiline = CType(resources.GetObject("uiNetwork.Multiline"), Boolean)
        Me.uiNetwork.Name = "uiNetwork"
        Me.uiNetwork.PasswordChar = CType(resources.GetObject("uiNetwork.PasswordChar"), Char)
        Me.uiNetwork.ReadOnly = True
        Me.uiNetwork.RightToLeft = CType(resources.GetObject("uiNetwork.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiNetwork.ScrollBars = CType(resources.GetObject("uiNetwork.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiNetwork.Size = CType(resources.GetObject("uiNetwork.Size"), System.Drawing.Size)
        Me.uiNetwork.TabIndex = CType(resources.GetObject("uiNetwork.TabIndex"), Integer)
        Me.uiNetwork.Text = resources.GetString("uiNetwork.Text")
        Me.uiNetwork.TextAlign = CType(resources.GetObject("uiNetwork.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiNetwork.Visible = CType(resources.GetObject("uiNetwork.Visible"), Boolean)
        Me.uiNetwork.WordWrap = CType(resources.GetObject("uiNetwork.WordWrap"), Boolean)
        '
        'BaslerLabel5
        '
        Me.BaslerLabel5.AccessibleDescription = resources.GetString("BaslerLabel5.AccessibleDescription")
        Me.BaslerLabel5.AccessibleName = resources.GetString("BaslerLabel5.AccessibleName")
        Me.BaslerLabel5.Anchor = CType(resources.GetObject("BaslerLabel5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel5.AutoSize = CType(resources.GetObject("BaslerLabel5.AutoSize"), Boolean)
        Me.BaslerLabel5.Dock = CType(resources.GetObject("BaslerLabel5.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel5.Enabled = CType(resources.GetObject("BaslerLabel5.Enabled"), Boolean)
        Me.BaslerLabel5.Font = CType(resources.GetObject("BaslerLabel5.Font"), System.Drawing.Font)
        Me.BaslerLabel5.Image = CType(resources.GetObject("BaslerLabel5.Image"), System.Drawing.Image)
        Me.BaslerLabel5.ImageAlign = CType(resources.GetObject("BaslerLabel5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel5.ImageIndex = CType(resources.GetObject("BaslerLabel5.ImageIndex"), Integer)
        Me.BaslerLabel5.ImeMode = CType(resources.GetObject("BaslerLabel5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel5.Location = CType(resources.GetObject("BaslerLabel5.Location"), System.Drawing.Point)
        Me.BaslerLabel5.Name = "BaslerLabel5"
        Me.BaslerLabel5.RightToLeft = CType(resources.GetObject("BaslerLabel5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel5.Size = CType(resources.GetObject("BaslerLabel5.Size"), System.Drawing.Size)
        Me.BaslerLabel5.TabIndex = CType(resources.GetObject("BaslerLabel5.TabIndex"), Integer)
        Me.BaslerLabel5.Text = resources.GetString("BaslerLabel5.Text")
        Me.BaslerLabel5.TextAlign = CType(resources.GetObject("BaslerLabel5.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel5.Visible = CType(resources.GetObject("BaslerLabel5.Visible"), Boolean)
        '
        'uiStyleNum
        '
        Me.uiStyleNum.AccessibleDescription = resources.GetString("uiStyleNum.AccessibleDescription")
        Me.uiStyleNum.AccessibleName = resources.GetString("uiStyleNum.AccessibleName")
        Me.uiStyleNum.Anchor = CType(resources.GetObject("uiStyleNum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiStyleNum.AutoSize = CType(resources.GetObject("uiStyleNum.AutoSize"), Boolean)
        Me.uiStyleNum.BackgroundImage = CType(resources.GetObject("uiStyleNum.BackgroundImage"), System.Drawing.Image)
        Me.uiStyleNum.DeviceData = ""
        Me.uiStyleNum.Dock = CType(resources.GetObject("uiStyleNum.Dock"), System.Windows.Forms.DockStyle)
        Me.uiStyleNum.Enabled = CType(resources.GetObject("uiStyleNum.Enabled"), Boolean)
        Me.uiStyleNum.Font = CType(resources.GetObject("uiStyleNum.Font"), System.Drawing.Font)
        Me.uiStyleNum.ImeMode = CType(resources.GetObject("uiStyleNum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiStyleNum.IsCompatible = True
        Me.uiStyleNum.IsValidObject = False
        Me.uiStyleNum.Location = CType(resources.GetObject("uiStyleNum.Location"), System.Drawing.Point)
        Me.uiStyleNum.MaxLength = CType(resources.GetObject("uiStyleNum.MaxLength"), Integer)
        Me.uiStyleNum.Multiline = CType(resources.GetObject("uiStyleNum.Multiline"), Boolean)
        Me.uiStyleNum.Name = "uiStyleNum"
        Me.uiStyleNum.PasswordChar = CType(resources.GetObject("uiStyleNum.PasswordChar"), Char)
        Me.uiStyleNum.ReadOnly = True
        Me.uiStyleNum.RightToLeft = CType(resources.GetObject("uiStyleNum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiStyleNum.ScrollBars = CType(resources.GetObject("uiStyleNum.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiStyleNum.Size = CType(resources.GetObject("uiStyleNum.Size"), System.Drawing.Size)
        Me.uiStyleNum.TabIndex = CType(resources.GetObject("uiStyleNum.TabIndex"), Integer)
        Me.uiStyleNum.Text = resources.GetString("uiStyleNum.Text")
        Me.uiStyleNum.TextAlign = CType(resources.GetObject("uiStyleNum.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiStyleNum.Visible = CType(resources.GetObject("uiStyleNum.Visible"), Boolean)
        Me.uiStyleNum.WordWrap = CType(resources.GetObject("uiStyleNum.WordWrap"), Boolean)
        '
        'BaslerLabel6
        '
        Me.BaslerLabel6.AccessibleDescription = resources.GetString("BaslerLabel6.AccessibleDescription")
        Me.BaslerLabel6.AccessibleName = resources.GetString("BaslerLabel6.AccessibleName")
        Me.BaslerLabel6.Anchor = CType(resources.GetObject("BaslerLabel6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel6.AutoSize = CType(resources.GetObject("BaslerLabel6.AutoSize"), Boolean)
        Me.BaslerLabel6.Dock = CType(resources.GetObject("BaslerLabel6.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel6.Enabled = CType(resources.GetObject("BaslerLabel6.Enabled"), Boolean)
        Me.BaslerLabel6.Font = CType(resources.GetObject("BaslerLabel6.Font"), System.Drawing.Font)
        Me.BaslerLabel6.Image = CType(resources.GetObject("BaslerLabel6.Image"), System.Drawing.Image)
        Me.BaslerLabel6.ImageAlign = CType(resources.GetObject("BaslerLabel6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel6.ImageIndex = CType(resources.GetObject("BaslerLabel6.ImageIndex"), Integer)
        Me.BaslerLabel6.ImeMode = CType(resources.GetObject("BaslerLabel6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel6.Location = CType(resources.GetObject("BaslerLabel6.Location"), System.Drawing.Point)
        Me.BaslerLabel6.Name = "BaslerLabel6"
        Me.BaslerLabel6.RightToLeft = CType(resources.GetObject("BaslerLabel6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel6.Size = CType(resources.GetObject("BaslerLabel6.Size"), System.Drawing.Size)
        Me.BaslerLabel6.TabIndex = CType(resources.GetObject("BaslerLabel6.TabIndex"), Integer)
        Me.BaslerLabel6.Text = resources.GetString("BaslerLabel6.Text")
        Me.BaslerLabel6.TextAlign = CType(resources.GetObject("BaslerLabel6.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel6.Visible = CType(resources.GetObject("BaslerLabel6.Visible"), Boolean)
        '
        'uiBoot
        '
        Me.uiBoot.AccessibleDescription = resources.GetString("uiBoot.AccessibleDescription")
        Me.uiBoot.AccessibleName = resources.GetString("uiBoot.AccessibleName")
        Me.uiBoot.Anchor = CType(resources.GetObject("uiBoot.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiBoot.AutoSize = CType(resources.GetObject("uiBoot.AutoSize"), Boolean)
        Me.uiBoot.BackgroundImage = CType(resources.GetObject("uiBoot.BackgroundImage"), System.Drawing.Image)
        Me.uiBoot.DeviceData = ""
        Me.uiBoot.Dock = CType(resources.GetObject("uiBoot.Dock"), System.Windows.Forms.DockStyle)
        Me.uiBoot.Enabled = CType(resources.GetObject("uiBoot.Enabled"), Boolean)
        Me.uiBoot.Font = CType(resources.GetObject("uiBoot.Font"), System.Drawing.Font)
        Me.uiBoot.ImeMode = CType(resources.GetObject("uiBoot.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiBoot.IsCompatible = True
        Me.uiBoot.IsValidObject = False
        Me.uiBoot.Location = CType(resources.GetObject("uiBoot.Location"), System.Drawing.Point)
        Me.uiBoot.MaxLength = CType(resources.GetObject("uiBoot.MaxLength"), Integer)
        Me.uiBoot.Multiline = CType(resources.GetObject("uiBoot.Multiline"), Boolean)
        Me.uiBoot.Name = "uiBoot"
        Me.uiBoot.PasswordChar = CType(resources.GetObject("uiBoot.PasswordChar"), Char)
        Me.uiBoot.ReadOnly = True
        Me.uiBoot.RightToLeft = CType(resources.GetObject("uiBoot.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiBoot.ScrollBars = CType(resources.GetObject("uiBoot.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiBoot.Size = CType(resources.GetObject("uiBoot.Size"), System.Drawing.Size)
        Me.uiBoot.TabIndex = CType(resources.GetObject("uiBoot.TabIndex"), Integer)
        Me.uiBoot.Text = resources.GetString("uiBoot.Text")
        Me.uiBoot.TextAlign = CType(resources.GetObject("uiBoot.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiBoot.Visible = CType(resources.GetObject("uiBoot.Visible"), Boolean)
        Me.uiBoot.WordWrap = CType(resources.GetObject("uiBoot.WordWrap"), Boolean)
        '
        'BaslerLabel7
        '
        Me.BaslerLabel7.AccessibleDescription = resources.GetString("BaslerLabel7.AccessibleDescription")
        Me.BaslerLabel7.AccessibleName = resources.GetString("BaslerLabel7.AccessibleName")
        Me.BaslerLabel7.Anchor = CType(resources.GetObject("BaslerLabel7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel7.AutoSize = CType(resources.GetObject("BaslerLabel7.AutoSize"), Boolean)
        Me.BaslerLabel7.Dock = CType(resources.GetObject("BaslerLabel7.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel7.Enabled = CType(resources.GetObject("BaslerLabel7.Enabled"), Boolean)
        Me.BaslerLabel7.Font = CType(resources.GetObject("BaslerLabel7.Font"), System.Drawing.Font)
        Me.BaslerLabel7.Image = CType(resources.GetObject("BaslerLabel7.Image"), System.Drawing.Image)
        Me.BaslerLabel7.ImageAlign = CType(resources.GetObject("BaslerLabel7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel7.ImageIndex = CType(resources.GetObject("BaslerLabel7.ImageIndex"), Integer)
        Me.BaslerLabel7.ImeMode = CType(resources.GetObject("BaslerLabel7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel7.Location = CType(resources.GetObject("BaslerLabel7.Location"), System.Drawing.Point)
        Me.BaslerLabel7.Name = "BaslerLabel7"
        Me.BaslerLabel7.RightToLeft = CType(resources.GetObject("BaslerLabel7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel7.Size = CType(resources.GetObject("BaslerLabel7.Size"), System.Drawing.Size)
        Me.BaslerLabel7.TabIndex = CType(resources.GetObject("BaslerLabel7.TabIndex"), Integer)
        Me.BaslerLabel7.Text = resources.GetString("BaslerLabel7.Text")
        Me.BaslerLabel7.TextAlign = CType(resources.GetObject("BaslerLabel7.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel7.Visible = CType(resources.GetObject("BaslerLabel7.Visible"), Boolean)
        '
        'uiAppVer
        '
        Me.uiAppVer.AccessibleDescription = resources.GetString("uiAppVer.AccessibleDescription")
        Me.uiAppVer.AccessibleName = resources.GetString("uiAppVer.AccessibleName")
        Me.uiAppVer.Anchor = CType(resources.GetObject("uiAppVer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiAppVer.AutoSize = CType(resources.GetObject("uiAppVer.AutoSize"), Boolean)
        Me.uiAppVer.BackgroundImage = CType(resources.GetObject("uiAppVer.BackgroundImage"), System.Drawing.Image)
        Me.uiAppVer.DeviceData = ""
        Me.uiAppVer.Dock = CType(resources.GetObject("uiAppVer.Dock"), System.Windows.Forms.DockStyle)
        Me.uiAppVer.Enabled = CType(resources.GetObject("uiAppVer.Enabled"), Boolean)
        Me.uiAppVer.Font = CType(resources.GetObject("uiAppVer.Font"), System.Drawing.Font)
        Me.uiAppVer.ImeMode = CType(resources.GetObject("uiAppVer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiAppVer.IsCompatible = True
        Me.uiAppVer.IsValidObject = False
        Me.uiAppVer.Location = CType(resources.GetObject("uiAppVer.Location"), System.Drawing.Point)
        Me.uiAppVer.MaxLength = CType(resources.GetObject("uiAppVer.MaxLength"), Integer)
        Me.uiAppVer.Multiline = CType(resources.GetObject("uiAppVer.Multiline"), Boolean)
        Me.uiAppVer.Name = "uiAppVer"
        Me.uiAppVer.PasswordChar = CType(resources.GetObject("uiAppVer.PasswordChar"), Char)
        Me.uiAppVer.ReadOnly = True
        Me.uiAppVer.RightToLeft = CType(resources.GetObject("uiAppVer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiAppVer.ScrollBars = CType(resources.GetObject("uiAppVer.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiAppVer.Size = CType(resources.GetObject("uiAppVer.Size"), System.Drawing.Size)
        Me.uiAppVer.TabIndex = CType(resources.GetObject("uiAppVer.TabIndex"), Integer)
        Me.uiAppVer.Text = resources.GetString("uiAppVer.Text")
        Me.uiAppVer.TextAlign = CType(resources.GetObject("uiAppVer.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiAppVer.Visible = CType(resources.GetObject("uiAppVer.Visible"), Boolean)
        Me.uiAppVer.WordWrap = CType(resources.GetObject("uiAppVer.WordWrap"), Boolean)
        '
        'BaslerLabel8
        '
        Me.BaslerLabel8.AccessibleDescription = resources.GetString("BaslerLabel8.AccessibleDescription")
        Me.BaslerLabel8.AccessibleName = resources.GetString("BaslerLabel8.AccessibleName")
        Me.BaslerLabel8.Anchor = CType(resources.GetObject("BaslerLabel8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel8.AutoSize = CType(resources.GetObject("BaslerLabel8.AutoSize"), Boolean)
        Me.BaslerLabel8.Dock = CType(resources.GetObject("BaslerLabel8.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel8.Enabled = CType(resources.GetObject("BaslerLabel8.Enabled"), Boolean)
        Me.BaslerLabel8.Font = CType(resources.GetObject("BaslerLabel8.Font"), System.Drawing.Font)
        Me.BaslerLabel8.Image = CType(resources.GetObject("BaslerLabel8.Image"), System.Drawing.Image)
        Me.BaslerLabel8.ImageAlign = CType(resources.GetObject("BaslerLabel8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel8.ImageIndex = CType(resources.GetObject("BaslerLabel8.ImageIndex"), Integer)
        Me.BaslerLabel8.ImeMode = CType(resources.GetObject("BaslerLabel8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel8.Location = CType(resources.GetObject("BaslerLabel8.Location"), System.Drawing.Point)
        Me.BaslerLabel8.Name = "BaslerLabel8"
        Me.BaslerLabel8.RightToLeft = CType(resources.GetObject("BaslerLabel8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel8.Size = CType(resources.GetObject("BaslerLabel8.Size"), System.Drawing.Size)
        Me.BaslerLabel8.TabIndex = CType(resources.GetObject("BaslerLabel8.TabIndex"), Integer)
        Me.BaslerLabel8.Text = resources.GetString("BaslerLabel8.Text")
        Me.BaslerLabel8.TextAlign = CType(resources.GetObject("BaslerLabel8.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel8.Visible = CType(resources.GetObject("BaslerLabel8.Visible"), Boolean)
        '
        'uiClose
        '
        Me.uiClose.AccessibleDescription = resources.GetString("uiClose.AccessibleDescription")
        Me.uiClose.AccessibleName = resources.GetString("uiClose.AccessibleName")
        Me.uiClose.Anchor = CType(resources.GetObject("uiClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiClose.BackgroundImage = CType(resources.GetObject("uiClose.BackgroundImage"), System.Drawing.Image)
        Me.uiClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uiClose.Dock = CType(resources.GetObject("uiClose.Dock"), System.Windows.Forms.DockStyle)
        Me.uiClose.Enabled = CType(resources.GetObject("uiClose.Enabled"), Boolean)
        Me.uiClose.FailureCaption = resources.GetString("uiClose.FailureCaption")
        Me.uiClose.FailureMessage = resources.GetString("uiClose.FailureMessage")
        Me.uiClose.FlatStyle = CType(resources.GetObject("uiClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.uiClose.Font = CType(resources.GetObject("uiClose.Font"), System.Drawing.Font)
        Me.uiClose.Image = CType(resources.GetObject("uiClose.Image"), System.Drawing.Image)
        Me.uiClose.ImageAlign = CType(resources.GetObject("uiClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.uiClose.ImageIndex = CType(resources.GetObject("uiClose.ImageIndex"), Integer)
        Me.uiClose.ImeMode = CType(resources.GetObject("uiClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiClose.IsCompatible = True
        Me.uiClose.Location = CType(resources.GetObject("uiClose.Location"), System.Drawing.Point)
        Me.uiClose.Name = "uiClose"
        Me.uiClose.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiClose.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiClose.PromptCaption = resources.GetString("uiClose.PromptCaption")
        Me.uiClose.PromptMessage = resources.GetString("uiClose.PromptMessage")
        Me.uiClose.PromptOnClick = False
        Me.uiClose.RightToLeft = CType(resources.GetObject("uiClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiClose.ShowFailureMessage = False
        Me.uiClose.Size = CType(resources.GetObject("uiClose.Size"), System.Drawing.Size)
        Me.uiClose.TabIndex = CType(resources.GetObject("uiClose.TabIndex"), Integer)
        Me.uiClose.Text = resources.GetString("uiClose.Text")
        Me.uiClose.TextAlign = CType(resources.GetObject("uiClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.uiClose.Visible = CType(resources.GetObject("uiClose.Visible"), Boolean)
        '
        'uiModelNum
        '
        Me.uiModelNum.AccessibleDescription = resources.GetString("uiModelNum.AccessibleDescription")
        Me.uiModelNum.AccessibleName = resources.GetString("uiModelNum.AccessibleName")
        Me.uiModelNum.Anchor = CType(resources.GetObject("uiModelNum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiModelNum.AutoSize = CType(resources.GetObject("uiModelNum.AutoSize"), Boolean)
        Me.uiModelNum.BackgroundImage = CType(resources.GetObject("uiModelNum.BackgroundImage"), System.Drawing.Image)
        Me.uiModelNum.DeviceData = ""
        Me.uiModelNum.Dock = CType(resources.GetObject("uiModelNum.Dock"), System.Windows.Forms.DockStyle)
        Me.uiModelNum.Enabled = CType(resources.GetObject("uiModelNum.Enabled"), Boolean)
        Me.uiModelNum.Font = CType(resources.GetObject("uiModelNum.Font"), System.Drawing.Font)
        Me.uiModelNum.ImeMode = CType(resources.GetObject("uiModelNum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiModelNum.IsCompatible = True
        Me.uiModelNum.IsValidObject = False
        Me.uiModelNum.Location = CType(resources.GetObject("uiModelNum.Location"), System.Drawing.Point)
        Me.uiModelNum.MaxLength = CType(resources.GetObject("uiModelNum.MaxLength"), Integer)
        Me.uiModelNum.Multiline = CType(resources.GetObject("uiModelNum.Multiline"), Boolean)
        Me.uiModelNum.Name = "uiModelNum"
        Me.uiModelNum.PasswordChar = CType(resources.GetObject("uiModelNum.PasswordChar"), Char)
        Me.uiModelNum.ReadOnly = True
        Me.uiModelNum.RightToLeft = CType(resources.GetObject("uiModelNum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiModelNum.ScrollBars = CType(resources.GetObject("uiModelNum.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiModelNum.Size = CType(resources.GetObject("uiModelNum.Size"), System.Drawing.Size)
        Me.uiModelNum.TabIndex = CType(resources.GetObject("uiModelNum.TabIndex"), Integer)
        Me.uiModelNum.Text = resources.GetString("uiModelNum.Text")
        Me.uiModelNum.TextAlign = CType(resources.GetObject("uiModelNum.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiModelNum.Visible = CType(resources.GetObject("uiModelNum.Visible"), Boolean)
        Me.uiModelNum.WordWrap = CType(resources.GetObject("uiModelNum.WordWrap"), Boolean)
        '
        'BaslerLabel9
        '
        Me.BaslerLabel9.AccessibleDescription = resources.GetString("BaslerLabel9.AccessibleDescription")
        Me.BaslerLabel9.AccessibleName = resources.GetString("BaslerLabel9.AccessibleName")
        Me.BaslerLabel9.Anchor = CType(resources.GetObject("BaslerLabel9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel9.AutoSize = CType(resources.GetObject("BaslerLabel9.AutoSize"), Boolean)
        Me.BaslerLabel9.Dock = CType(resources.GetObject("BaslerLabel9.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel9.Enabled = CType(resources.GetObject("BaslerLabel9.Enabled"), Boolean)
        Me.BaslerLabel9.Font = CType(resources.GetObject("BaslerLabel9.Font"), System.Drawing.Font)
        Me.BaslerLabel9.Image = CType(resources.GetObject("BaslerLabel9.Image"), System.Drawing.Image)
        Me.BaslerLabel9.ImageAlign = CType(resources.GetObject("BaslerLabel9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel9.ImageIndex = CType(resources.GetObject("BaslerLabel9.ImageIndex"), Integer)
        Me.BaslerLabel9.ImeMode = CType(resources.GetObject("BaslerLabel9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel9.Location = CType(resources.GetObject("BaslerLabel9.Location"), System.Drawing.Point)
        Me.BaslerLabel9.Name = "BaslerLabel9"
        Me.BaslerLabel9.RightToLeft = CType(resources.GetObject("BaslerLabel9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel9.Size = CType(resources.GetObject("BaslerLabel9.Size"), System.Drawing.Size)
        Me.BaslerLabel9.TabIndex = CType(resources.GetObject("BaslerLabel9.TabIndex"), Integer)
        Me.BaslerLabel9.Text = resources.GetString("BaslerLabel9.Text")
        Me.BaslerLabel9.TextAlign = CType(resources.GetObject("BaslerLabel9.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel9.Visible = CType(resources.GetObject("BaslerLabel9.Visible"), Boolean)
        '
        'uiPort
        '
        Me.uiPort.AccessibleDescription = resources.GetString("uiPort.AccessibleDescription")
        Me.uiPort.AccessibleName = resources.GetString("uiPort.AccessibleName")
        Me.uiPort.Anchor = CType(resources.GetObject("uiPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uiPort.AutoSize = CType(resources.GetObject("uiPort.AutoSize"), Boolean)
        Me.uiPort.BackgroundImage = CType(resources.GetObject("uiPort.BackgroundImage"), System.Drawing.Image)
        Me.uiPort.DeviceData = ""
        Me.uiPort.Dock = CType(resources.GetObject("uiPort.Dock"), System.Windows.Forms.DockStyle)
        Me.uiPort.Enabled = CType(resources.GetObject("uiPort.Enabled"), Boolean)
        Me.uiPort.Font = CType(resources.GetObject("uiPort.Font"), System.Drawing.Font)
        Me.uiPort.ImeMode = CType(resources.GetObject("uiPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uiPort.IsCompatible = True
        Me.uiPort.IsValidObject = False
        Me.uiPort.Location = CType(resources.GetObject("uiPort.Location"), System.Drawing.Point)
        Me.uiPort.MaxLength = CType(resources.GetObject("uiPort.MaxLength"), Integer)
        Me.uiPort.Multiline = CType(resources.GetObject("uiPort.Multiline"), Boolean)
        Me.uiPort.Name = "uiPort"
        Me.uiPort.PasswordChar = CType(resources.GetObject("uiPort.PasswordChar"), Char)
        Me.uiPort.ReadOnly = True
        Me.uiPort.RightToLeft = CType(resources.GetObject("uiPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uiPort.ScrollBars = CType(resources.GetObject("uiPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.uiPort.Size = CType(resources.GetObject("uiPort.Size"), System.Drawing.Size)
        Me.uiPort.TabIndex = CType(resources.GetObject("uiPort.TabIndex"), Integer)
        Me.uiPort.Text = resources.GetString("uiPort.Text")
        Me.uiPort.TextAlign = CType(resources.GetObject("uiPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.uiPort.Visible = CType(resources.GetObject("uiPort.Visible"), Boolean)
        Me.uiPort.WordWrap = CType(resources.GetObject("uiPort.WordWrap"), Boolean)
        '
        'BaslerLabel10
        '
        Me.BaslerLabel10.AccessibleDescription = resources.GetString("BaslerLabel10.AccessibleDescription")
        Me.BaslerLabel10.AccessibleName = resources.GetString("BaslerLabel10.AccessibleName")
        Me.BaslerLabel10.Anchor = CType(resources.GetObject("BaslerLabel10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BaslerLabel10.AutoSize = CType(resources.GetObject("BaslerLabel10.AutoSize"), Boolean)
        Me.BaslerLabel10.Dock = CType(resources.GetObject("BaslerLabel10.Dock"), System.Windows.Forms.DockStyle)
        Me.BaslerLabel10.Enabled = CType(resources.GetObject("BaslerLabel10.Enabled"), Boolean)
        Me.BaslerLabel10.Font = CType(resources.GetObject("BaslerLabel10.Font"), System.Drawing.Font)
        Me.BaslerLabel10.Image = CType(resources.GetObject("BaslerLabel10.Image"), System.Drawing.Image)
        Me.BaslerLabel10.ImageAlign = CType(resources.GetObject("BaslerLabel10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel10.ImageIndex = CType(resources.GetObject("BaslerLabel10.ImageIndex"), Integer)
        Me.BaslerLabel10.ImeMode = CType(resources.GetObject("BaslerLabel10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BaslerLabel10.Location = CType(resources.GetObject("BaslerLabel10.Location"), System.Drawing.Point)
        Me.BaslerLabel10.Name = "BaslerLabel10"
        Me.BaslerLabel10.RightToLeft = CType(resources.GetObject("BaslerLabel10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BaslerLabel10.Size = CType(resources.GetObject("BaslerLabel10.Size"), System.Drawing.Size)
        Me.BaslerLabel10.TabIndex = CType(resources.GetObject("BaslerLabel10.TabIndex"), Integer)
        Me.BaslerLabel10.Text = resources.GetString("BaslerLabel10.Text")
        Me.BaslerLabel10.TextAlign = CType(resources.GetObject("BaslerLabel10.TextAlign"), System.Drawing.ContentAlignment)
        Me.BaslerLabel10.Visible = CType(resources.GetObject("BaslerLabel10.Visible"), Boolean)
        '
        'DiscoveryDetails
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.uiClose
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.uiPort)
        Me.Controls.Add(Me.BaslerLabel10)
        Me.Controls.Add(Me.uiModelNum)
        Me.Controls.Add(Me.BaslerLabel9)
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.uiNetwork)
        Me.Controls.Add(Me.BaslerLabel5)
        Me.Controls.Add(Me.uiStyleNum)
        Me.Controls.Add(Me.BaslerLabel6)
        Me.Controls.Add(Me.uiBoot)
        Me.Controls.Add(Me.BaslerLabel7)
        Me.Controls.Add(Me.uiAppVer)
        Me.Controls.Add(Me.BaslerLabel8)
        Me.Controls.Add(Me.uiDeviceID)
        Me.Controls.Add(Me.BaslerLabel3)
        Me.Controls.Add(Me.uiIP)
        Me.Controls.Add(Me.BaslerLabel4)
        Me.Controls.Add(Me.uiMac)
        Me.Controls.Add(Me.BaslerLabel2)
        Me.Controls.Add(Me.uiSN)
        Me.Controls.Add(Me.BaslerLabel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "DiscoveryDetails"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
