<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NTPSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NTPSettings))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.uiNTP1 = New System.Windows.Forms.TextBox()
        Me.uiNTP2 = New System.Windows.Forms.TextBox()
        Me.uiNTP3 = New System.Windows.Forms.TextBox()
        Me.uiNTP4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.uiOffsetHours = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.uiUpdateTime = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uiDownload = New System.Windows.Forms.Button()
        Me.uiSendToDevice = New System.Windows.Forms.Button()
        Me.uiClose = New System.Windows.Forms.Button()
        Me.uiEnableNTP = New System.Windows.Forms.CheckBox()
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
        'uiNTP1
        '
        resources.ApplyResources(Me.uiNTP1, "uiNTP1")
        Me.uiNTP1.Name = "uiNTP1"
        Me.uiNTP1.Tag = "NET,9"
        '
        'uiNTP2
        '
        resources.ApplyResources(Me.uiNTP2, "uiNTP2")
        Me.uiNTP2.Name = "uiNTP2"
        Me.uiNTP2.Tag = "NET,9"
        '
        'uiNTP3
        '
        resources.ApplyResources(Me.uiNTP3, "uiNTP3")
        Me.uiNTP3.Name = "uiNTP3"
        Me.uiNTP3.Tag = "NET,9"
        '
        'uiNTP4
        '
        resources.ApplyResources(Me.uiNTP4, "uiNTP4")
        Me.uiNTP4.Name = "uiNTP4"
        Me.uiNTP4.Tag = "NET,9"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'uiOffsetHours
        '
        resources.ApplyResources(Me.uiOffsetHours, "uiOffsetHours")
        Me.uiOffsetHours.Name = "uiOffsetHours"
        Me.uiOffsetHours.Tag = "SG-NTP,2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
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
        'uiUpdateTime
        '
        resources.ApplyResources(Me.uiUpdateTime, "uiUpdateTime")
        Me.uiUpdateTime.Name = "uiUpdateTime"
        Me.uiUpdateTime.Tag = "SG-NTP,3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'uiDownload
        '
        resources.ApplyResources(Me.uiDownload, "uiDownload")
        Me.uiDownload.Name = "uiDownload"
        '
        'uiSendToDevice
        '
        resources.ApplyResources(Me.uiSendToDevice, "uiSendToDevice")
        Me.uiSendToDevice.Name = "uiSendToDevice"
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        '
        'uiEnableNTP
        '
        resources.ApplyResources(Me.uiEnableNTP, "uiEnableNTP")
        Me.uiEnableNTP.Checked = True
        Me.uiEnableNTP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uiEnableNTP.Name = "uiEnableNTP"
        Me.uiEnableNTP.Tag = "NET,10"
        Me.uiEnableNTP.UseVisualStyleBackColor = True
        '
        'NTPSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.uiEnableNTP)
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.uiSendToDevice)
        Me.Controls.Add(Me.uiDownload)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.uiUpdateTime)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uiOffsetHours)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uiNTP4)
        Me.Controls.Add(Me.uiNTP3)
        Me.Controls.Add(Me.uiNTP2)
        Me.Controls.Add(Me.uiNTP1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "NTPSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiNTP1 As System.Windows.Forms.TextBox
    Friend WithEvents uiNTP2 As System.Windows.Forms.TextBox
    Friend WithEvents uiNTP3 As System.Windows.Forms.TextBox
    Friend WithEvents uiNTP4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiOffsetHours As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiUpdateTime As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uiDownload As System.Windows.Forms.Button
    Friend WithEvents uiSendToDevice As System.Windows.Forms.Button
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents uiEnableNTP As System.Windows.Forms.CheckBox
End Class
