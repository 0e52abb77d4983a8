<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommConfigure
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboPortName As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommConfigure))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboPortName = New System.Windows.Forms.ComboBox()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'cboPortName
        '
        resources.ApplyResources(Me.cboPortName, "cboPortName")
        Me.cboPortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPortName.Items.AddRange(New Object() {resources.GetString("cboPortName.Items"), resources.GetString("cboPortName.Items1"), resources.GetString("cboPortName.Items2"), resources.GetString("cboPortName.Items3")})
        Me.cboPortName.Name = "cboPortName"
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
        Me.LinkLabel21.UseCompatibleTextRendering = True
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'CommConfigure
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabel21)
        Me.Controls.Add(Me.cboPortName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CommConfigure"
        Me.ResumeLayout(False)

    End Sub

End Class
