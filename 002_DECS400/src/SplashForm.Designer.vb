<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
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

    Friend WithEvents llBaslerWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents lblBESTCOMSName As System.Windows.Forms.Label
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents lblProductDesc As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents picBaslerIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlSplash As System.Windows.Forms.Panel
    Friend WithEvents lblPCVersion As System.Windows.Forms.Label
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashForm))
        Me.pnlSplash = New System.Windows.Forms.Panel()
        Me.lblPCVersion = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.llBaslerWebsite = New System.Windows.Forms.LinkLabel()
        Me.lblBESTCOMSName = New System.Windows.Forms.Label()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblProductDesc = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.picBaslerIcon = New System.Windows.Forms.PictureBox()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.pnlSplash.SuspendLayout()
        CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSplash
        '
        Me.pnlSplash.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.pnlSplash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSplash.Controls.Add(Me.lblPCVersion)
        Me.pnlSplash.Controls.Add(Me.lblStatus)
        Me.pnlSplash.Controls.Add(Me.llBaslerWebsite)
        Me.pnlSplash.Controls.Add(Me.lblBESTCOMSName)
        Me.pnlSplash.Controls.Add(Me.lblCopyRight)
        Me.pnlSplash.Controls.Add(Me.lblProductDesc)
        Me.pnlSplash.Controls.Add(Me.lblCompanyName)
        Me.pnlSplash.Controls.Add(Me.picBaslerIcon)
        resources.ApplyResources(Me.pnlSplash, "pnlSplash")
        Me.pnlSplash.Name = "pnlSplash"
        '
        'lblPCVersion
        '
        Me.lblPCVersion.AllowDrop = True
        Me.lblPCVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
        resources.ApplyResources(Me.lblPCVersion, "lblPCVersion")
        Me.lblPCVersion.ForeColor = System.Drawing.Color.White
        Me.lblPCVersion.Name = "lblPCVersion"
        Me.lblPCVersion.Tag = "PC,0"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Name = "lblStatus"
        '
        'llBaslerWebsite
        '
        Me.llBaslerWebsite.DisabledLinkColor = System.Drawing.Color.LightGray
        Me.llBaslerWebsite.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.llBaslerWebsite, "llBaslerWebsite")
        Me.llBaslerWebsite.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llBaslerWebsite.LinkColor = System.Drawing.Color.White
        Me.llBaslerWebsite.Name = "llBaslerWebsite"
        Me.llBaslerWebsite.TabStop = True
        '
        'lblBESTCOMSName
        '
        resources.ApplyResources(Me.lblBESTCOMSName, "lblBESTCOMSName")
        Me.lblBESTCOMSName.ForeColor = System.Drawing.Color.White
        Me.lblBESTCOMSName.Name = "lblBESTCOMSName"
        '
        'lblCopyRight
        '
        Me.lblCopyRight.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblCopyRight, "lblCopyRight")
        Me.lblCopyRight.ForeColor = System.Drawing.Color.White
        Me.lblCopyRight.Name = "lblCopyRight"
        '
        'lblProductDesc
        '
        Me.lblProductDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProductDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblProductDesc, "lblProductDesc")
        Me.lblProductDesc.ForeColor = System.Drawing.Color.White
        Me.lblProductDesc.Name = "lblProductDesc"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblCompanyName, "lblCompanyName")
        Me.lblCompanyName.ForeColor = System.Drawing.Color.White
        Me.lblCompanyName.Name = "lblCompanyName"
        '
        'picBaslerIcon
        '
        resources.ApplyResources(Me.picBaslerIcon, "picBaslerIcon")
        Me.picBaslerIcon.Name = "picBaslerIcon"
        Me.picBaslerIcon.TabStop = False
        '
        'pnlBorder
        '
        Me.pnlBorder.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.pnlBorder, "pnlBorder")
        Me.pnlBorder.Name = "pnlBorder"
        '
        'SplashForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.Controls.Add(Me.pnlSplash)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SplashForm"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.pnlSplash.ResumeLayout(False)
        CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
