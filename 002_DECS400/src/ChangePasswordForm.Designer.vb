<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangePasswordForm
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uiNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents uiCancel As System.Windows.Forms.Button
    Friend WithEvents uiSave As System.Windows.Forms.Button
    Friend WithEvents uiRetypedNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents uiRetypePasswordLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uiAccessLevelGlobal As System.Windows.Forms.RadioButton
    Friend WithEvents uiAccessLevelSettings As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChangePasswordForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiNewPassword = New System.Windows.Forms.TextBox()
        Me.uiCancel = New System.Windows.Forms.Button()
        Me.uiSave = New System.Windows.Forms.Button()
        Me.uiRetypePasswordLabel = New System.Windows.Forms.Label()
        Me.uiRetypedNewPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uiAccessLevelSettings = New System.Windows.Forms.RadioButton()
        Me.uiAccessLevelGlobal = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'uiNewPassword
        '
        resources.ApplyResources(Me.uiNewPassword, "uiNewPassword")
        Me.uiNewPassword.Name = "uiNewPassword"
        '
        'uiCancel
        '
        Me.uiCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.uiCancel, "uiCancel")
        Me.uiCancel.Name = "uiCancel"
        '
        'uiSave
        '
        resources.ApplyResources(Me.uiSave, "uiSave")
        Me.uiSave.Name = "uiSave"
        '
        'uiRetypePasswordLabel
        '
        Me.uiRetypePasswordLabel.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.uiRetypePasswordLabel, "uiRetypePasswordLabel")
        Me.uiRetypePasswordLabel.ForeColor = System.Drawing.Color.White
        Me.uiRetypePasswordLabel.Name = "uiRetypePasswordLabel"
        '
        'uiRetypedNewPassword
        '
        resources.ApplyResources(Me.uiRetypedNewPassword, "uiRetypedNewPassword")
        Me.uiRetypedNewPassword.Name = "uiRetypedNewPassword"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uiAccessLevelSettings)
        Me.GroupBox1.Controls.Add(Me.uiAccessLevelGlobal)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'uiAccessLevelSettings
        '
        resources.ApplyResources(Me.uiAccessLevelSettings, "uiAccessLevelSettings")
        Me.uiAccessLevelSettings.Name = "uiAccessLevelSettings"
        '
        'uiAccessLevelGlobal
        '
        Me.uiAccessLevelGlobal.Checked = True
        resources.ApplyResources(Me.uiAccessLevelGlobal, "uiAccessLevelGlobal")
        Me.uiAccessLevelGlobal.Name = "uiAccessLevelGlobal"
        Me.uiAccessLevelGlobal.TabStop = True
        '
        'ChangePasswordForm
        '
        Me.AcceptButton = Me.uiCancel
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uiRetypedNewPassword)
        Me.Controls.Add(Me.uiRetypePasswordLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uiNewPassword)
        Me.Controls.Add(Me.uiCancel)
        Me.Controls.Add(Me.uiSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ChangePasswordForm"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
