<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceComConfig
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceComConfig))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.cboCom0Baud = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCom2Baud = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCom2Parity = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.cboCom2StopBits = New System.Windows.Forms.ComboBox()
        Me.txtCom2Address = New System.Windows.Forms.TextBox()
        Me.txtCom2TimeDelay = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.uiModTCP = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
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
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'cboCom0Baud
        '
        resources.ApplyResources(Me.cboCom0Baud, "cboCom0Baud")
        Me.cboCom0Baud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCom0Baud.Items.AddRange(New Object() {resources.GetString("cboCom0Baud.Items"), resources.GetString("cboCom0Baud.Items1"), resources.GetString("cboCom0Baud.Items2"), resources.GetString("cboCom0Baud.Items3"), resources.GetString("cboCom0Baud.Items4")})
        Me.cboCom0Baud.Name = "cboCom0Baud"
        Me.cboCom0Baud.Tag = "GENERAL,1"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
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
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboCom2Baud
        '
        resources.ApplyResources(Me.cboCom2Baud, "cboCom2Baud")
        Me.cboCom2Baud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCom2Baud.Items.AddRange(New Object() {resources.GetString("cboCom2Baud.Items"), resources.GetString("cboCom2Baud.Items1"), resources.GetString("cboCom2Baud.Items2"), resources.GetString("cboCom2Baud.Items3"), resources.GetString("cboCom2Baud.Items4")})
        Me.cboCom2Baud.Name = "cboCom2Baud"
        Me.cboCom2Baud.Tag = "GENERAL,3"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboCom2Parity
        '
        resources.ApplyResources(Me.cboCom2Parity, "cboCom2Parity")
        Me.cboCom2Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCom2Parity.Items.AddRange(New Object() {resources.GetString("cboCom2Parity.Items"), resources.GetString("cboCom2Parity.Items1"), resources.GetString("cboCom2Parity.Items2")})
        Me.cboCom2Parity.Name = "cboCom2Parity"
        Me.cboCom2Parity.Tag = "GENERAL,4"
        '
        'label4
        '
        resources.ApplyResources(Me.label4, "label4")
        Me.label4.Name = "label4"
        '
        'cboCom2StopBits
        '
        resources.ApplyResources(Me.cboCom2StopBits, "cboCom2StopBits")
        Me.cboCom2StopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCom2StopBits.Items.AddRange(New Object() {resources.GetString("cboCom2StopBits.Items"), resources.GetString("cboCom2StopBits.Items1")})
        Me.cboCom2StopBits.Name = "cboCom2StopBits"
        Me.cboCom2StopBits.Tag = "GENERAL,5"
        '
        'txtCom2Address
        '
        resources.ApplyResources(Me.txtCom2Address, "txtCom2Address")
        Me.txtCom2Address.Name = "txtCom2Address"
        Me.txtCom2Address.Tag = "GENERAL,6"
        '
        'txtCom2TimeDelay
        '
        resources.ApplyResources(Me.txtCom2TimeDelay, "txtCom2TimeDelay")
        Me.txtCom2TimeDelay.Name = "txtCom2TimeDelay"
        Me.txtCom2TimeDelay.Tag = "GENERAL,7"
        '
        'label5
        '
        resources.ApplyResources(Me.label5, "label5")
        Me.label5.Name = "label5"
        '
        'label6
        '
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.Name = "label6"
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel3.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.UseCompatibleTextRendering = True
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'uiModTCP
        '
        resources.ApplyResources(Me.uiModTCP, "uiModTCP")
        Me.uiModTCP.Name = "uiModTCP"
        Me.uiModTCP.Tag = "NET,10"
        Me.uiModTCP.UseVisualStyleBackColor = True
        '
        'DeviceComConfig
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.uiModTCP)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.txtCom2TimeDelay)
        Me.Controls.Add(Me.txtCom2Address)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.cboCom2StopBits)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboCom2Parity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboCom2Baud)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cboCom0Baud)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DeviceComConfig"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCom0Baud As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCom2Baud As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCom2Parity As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents cboCom2StopBits As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents txtCom2Address As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiModTCP As System.Windows.Forms.CheckBox
    Friend WithEvents txtCom2TimeDelay As System.Windows.Forms.TextBox
End Class
