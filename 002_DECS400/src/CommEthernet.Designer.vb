<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommEthernet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommEthernet))
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.uiIPAddress1 = New System.Windows.Forms.TextBox()
        Me.uiIPAddress2 = New System.Windows.Forms.TextBox()
        Me.uiIPAddress3 = New System.Windows.Forms.TextBox()
        Me.uiIPAddress4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.uiIPPort = New System.Windows.Forms.TextBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uiDiscovery = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        '
        'uiIPAddress1
        '
        resources.ApplyResources(Me.uiIPAddress1, "uiIPAddress1")
        Me.uiIPAddress1.Name = "uiIPAddress1"
        Me.uiIPAddress1.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIPAddress1, resources.GetString("uiIPAddress1.ToolTip"))
        '
        'uiIPAddress2
        '
        resources.ApplyResources(Me.uiIPAddress2, "uiIPAddress2")
        Me.uiIPAddress2.Name = "uiIPAddress2"
        Me.uiIPAddress2.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIPAddress2, resources.GetString("uiIPAddress2.ToolTip"))
        '
        'uiIPAddress3
        '
        resources.ApplyResources(Me.uiIPAddress3, "uiIPAddress3")
        Me.uiIPAddress3.Name = "uiIPAddress3"
        Me.uiIPAddress3.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIPAddress3, resources.GetString("uiIPAddress3.ToolTip"))
        '
        'uiIPAddress4
        '
        resources.ApplyResources(Me.uiIPAddress4, "uiIPAddress4")
        Me.uiIPAddress4.Name = "uiIPAddress4"
        Me.uiIPAddress4.Tag = "NET,6"
        Me.ToolTip1.SetToolTip(Me.uiIPAddress4, resources.GetString("uiIPAddress4.ToolTip"))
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
        'uiIPPort
        '
        resources.ApplyResources(Me.uiIPPort, "uiIPPort")
        Me.uiIPPort.Name = "uiIPPort"
        Me.ToolTip1.SetToolTip(Me.uiIPPort, resources.GetString("uiIPPort.ToolTip"))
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'uiDiscovery
        '
        resources.ApplyResources(Me.uiDiscovery, "uiDiscovery")
        Me.uiDiscovery.Name = "uiDiscovery"
        Me.ToolTip1.SetToolTip(Me.uiDiscovery, resources.GetString("uiDiscovery.ToolTip"))
        '
        'CommEthernet
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiDiscovery)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.uiIPPort)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uiIPAddress4)
        Me.Controls.Add(Me.uiIPAddress3)
        Me.Controls.Add(Me.uiIPAddress2)
        Me.Controls.Add(Me.uiIPAddress1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.LinkLabel21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CommEthernet"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents uiIPAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents uiIPAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents uiIPAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents uiIPAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiIPPort As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uiDiscovery As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
