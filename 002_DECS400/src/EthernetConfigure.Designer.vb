<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EthernetConfigure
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EthernetConfigure))
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.uiIP2 = New System.Windows.Forms.TextBox()
        Me.uiIP1 = New System.Windows.Forms.TextBox()
        Me.uiIP3 = New System.Windows.Forms.TextBox()
        Me.uiIP4 = New System.Windows.Forms.TextBox()
        Me.uiDG1 = New System.Windows.Forms.TextBox()
        Me.uiDG2 = New System.Windows.Forms.TextBox()
        Me.uiDG3 = New System.Windows.Forms.TextBox()
        Me.uiDG4 = New System.Windows.Forms.TextBox()
        Me.uiSM1 = New System.Windows.Forms.TextBox()
        Me.uiSM2 = New System.Windows.Forms.TextBox()
        Me.uiSM3 = New System.Windows.Forms.TextBox()
        Me.uiSM4 = New System.Windows.Forms.TextBox()
        Me.uiDownload = New System.Windows.Forms.Button()
        Me.uiSendToDevice = New System.Windows.Forms.Button()
        Me.uiClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uiUseDHCP = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'LinkLabel21
        '
        resources.ApplyResources(Me.LinkLabel21, "LinkLabel21")
        Me.LinkLabel21.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel21.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel21.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.Name = "LinkLabel21"
        Me.LinkLabel21.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel21, resources.GetString("LinkLabel21.ToolTip"))
        Me.LinkLabel21.UseCompatibleTextRendering = True
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, resources.GetString("LinkLabel2.ToolTip"))
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'uiIP2
        '
        resources.ApplyResources(Me.uiIP2, "uiIP2")
        Me.uiIP2.Name = "uiIP2"
        Me.uiIP2.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIP2, resources.GetString("uiIP2.ToolTip"))
        '
        'uiIP1
        '
        resources.ApplyResources(Me.uiIP1, "uiIP1")
        Me.uiIP1.Name = "uiIP1"
        Me.uiIP1.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIP1, resources.GetString("uiIP1.ToolTip"))
        '
        'uiIP3
        '
        resources.ApplyResources(Me.uiIP3, "uiIP3")
        Me.uiIP3.Name = "uiIP3"
        Me.uiIP3.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIP3, resources.GetString("uiIP3.ToolTip"))
        '
        'uiIP4
        '
        resources.ApplyResources(Me.uiIP4, "uiIP4")
        Me.uiIP4.Name = "uiIP4"
        Me.uiIP4.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIP4, resources.GetString("uiIP4.ToolTip"))
        '
        'uiDG1
        '
        resources.ApplyResources(Me.uiDG1, "uiDG1")
        Me.uiDG1.Name = "uiDG1"
        Me.uiDG1.Tag = "NET,7"
        Me.ToolTip1.SetToolTip(Me.uiDG1, resources.GetString("uiDG1.ToolTip"))
        '
        'uiDG2
        '
        resources.ApplyResources(Me.uiDG2, "uiDG2")
        Me.uiDG2.Name = "uiDG2"
        Me.uiDG2.Tag = "NET,7"
        Me.ToolTip1.SetToolTip(Me.uiDG2, resources.GetString("uiDG2.ToolTip"))
        '
        'uiDG3
        '
        resources.ApplyResources(Me.uiDG3, "uiDG3")
        Me.uiDG3.Name = "uiDG3"
        Me.uiDG3.Tag = "NET,7"
        Me.ToolTip1.SetToolTip(Me.uiDG3, resources.GetString("uiDG3.ToolTip"))
        '
        'uiDG4
        '
        resources.ApplyResources(Me.uiDG4, "uiDG4")
        Me.uiDG4.Name = "uiDG4"
        Me.uiDG4.Tag = "NET,7"
        Me.ToolTip1.SetToolTip(Me.uiDG4, resources.GetString("uiDG4.ToolTip"))
        '
        'uiSM1
        '
        resources.ApplyResources(Me.uiSM1, "uiSM1")
        Me.uiSM1.Name = "uiSM1"
        Me.uiSM1.Tag = "NET,8"
        Me.ToolTip1.SetToolTip(Me.uiSM1, resources.GetString("uiSM1.ToolTip"))
        '
        'uiSM2
        '
        resources.ApplyResources(Me.uiSM2, "uiSM2")
        Me.uiSM2.Name = "uiSM2"
        Me.uiSM2.Tag = "NET,8"
        Me.ToolTip1.SetToolTip(Me.uiSM2, resources.GetString("uiSM2.ToolTip"))
        '
        'uiSM3
        '
        resources.ApplyResources(Me.uiSM3, "uiSM3")
        Me.uiSM3.Name = "uiSM3"
        Me.uiSM3.Tag = "NET,8"
        Me.ToolTip1.SetToolTip(Me.uiSM3, resources.GetString("uiSM3.ToolTip"))
        '
        'uiSM4
        '
        resources.ApplyResources(Me.uiSM4, "uiSM4")
        Me.uiSM4.Name = "uiSM4"
        Me.uiSM4.Tag = "NET,8"
        Me.ToolTip1.SetToolTip(Me.uiSM4, resources.GetString("uiSM4.ToolTip"))
        '
        'uiDownload
        '
        resources.ApplyResources(Me.uiDownload, "uiDownload")
        Me.uiDownload.Name = "uiDownload"
        Me.ToolTip1.SetToolTip(Me.uiDownload, resources.GetString("uiDownload.ToolTip"))
        '
        'uiSendToDevice
        '
        resources.ApplyResources(Me.uiSendToDevice, "uiSendToDevice")
        Me.uiSendToDevice.Name = "uiSendToDevice"
        Me.ToolTip1.SetToolTip(Me.uiSendToDevice, resources.GetString("uiSendToDevice.ToolTip"))
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        Me.ToolTip1.SetToolTip(Me.uiClose, resources.GetString("uiClose.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'uiUseDHCP
        '
        resources.ApplyResources(Me.uiUseDHCP, "uiUseDHCP")
        Me.uiUseDHCP.Checked = True
        Me.uiUseDHCP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uiUseDHCP.Name = "uiUseDHCP"
        Me.uiUseDHCP.Tag = "NET,10"
        Me.ToolTip1.SetToolTip(Me.uiUseDHCP, resources.GetString("uiUseDHCP.ToolTip"))
        Me.uiUseDHCP.UseVisualStyleBackColor = True
        '
        'EthernetConfigure
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.uiUseDHCP)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.uiSendToDevice)
        Me.Controls.Add(Me.uiDownload)
        Me.Controls.Add(Me.uiSM4)
        Me.Controls.Add(Me.uiSM3)
        Me.Controls.Add(Me.uiSM2)
        Me.Controls.Add(Me.uiSM1)
        Me.Controls.Add(Me.uiDG4)
        Me.Controls.Add(Me.uiDG3)
        Me.Controls.Add(Me.uiDG2)
        Me.Controls.Add(Me.uiDG1)
        Me.Controls.Add(Me.uiIP4)
        Me.Controls.Add(Me.uiIP3)
        Me.Controls.Add(Me.uiIP1)
        Me.Controls.Add(Me.uiIP2)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EthernetConfigure"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiIP2 As System.Windows.Forms.TextBox
    Friend WithEvents uiIP1 As System.Windows.Forms.TextBox
    Friend WithEvents uiIP3 As System.Windows.Forms.TextBox
    Friend WithEvents uiIP4 As System.Windows.Forms.TextBox
    Friend WithEvents uiDG1 As System.Windows.Forms.TextBox
    Friend WithEvents uiDG2 As System.Windows.Forms.TextBox
    Friend WithEvents uiDG3 As System.Windows.Forms.TextBox
    Friend WithEvents uiDG4 As System.Windows.Forms.TextBox
    Friend WithEvents uiSM1 As System.Windows.Forms.TextBox
    Friend WithEvents uiSM2 As System.Windows.Forms.TextBox
    Friend WithEvents uiSM3 As System.Windows.Forms.TextBox
    Friend WithEvents uiSM4 As System.Windows.Forms.TextBox
    Friend WithEvents uiDownload As System.Windows.Forms.Button
    Friend WithEvents uiSendToDevice As System.Windows.Forms.Button
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uiUseDHCP As System.Windows.Forms.CheckBox
End Class
