<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogicDefaults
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

    Friend WithEvents uiCancel As System.Windows.Forms.Button
    Friend WithEvents uiOpenSingleWithoutPSS As System.Windows.Forms.Button
    Friend WithEvents uiOpenSingleWithPss As System.Windows.Forms.Button
    Friend WithEvents uiOpenDualWithoutPss As System.Windows.Forms.Button
    Friend WithEvents uiOpenDualWithPss As System.Windows.Forms.Button
    Friend WithEvents uiOpenOriginal As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogicDefaults))
        Me.uiCancel = New System.Windows.Forms.Button()
        Me.uiOpenSingleWithoutPSS = New System.Windows.Forms.Button()
        Me.uiOpenSingleWithPss = New System.Windows.Forms.Button()
        Me.uiOpenDualWithoutPss = New System.Windows.Forms.Button()
        Me.uiOpenDualWithPss = New System.Windows.Forms.Button()
        Me.uiOpenOriginal = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uiCancel
        '
        resources.ApplyResources(Me.uiCancel, "uiCancel")
        Me.uiCancel.Name = "uiCancel"
        '
        'uiOpenSingleWithoutPSS
        '
        resources.ApplyResources(Me.uiOpenSingleWithoutPSS, "uiOpenSingleWithoutPSS")
        Me.uiOpenSingleWithoutPSS.Name = "uiOpenSingleWithoutPSS"
        '
        'uiOpenSingleWithPss
        '
        resources.ApplyResources(Me.uiOpenSingleWithPss, "uiOpenSingleWithPss")
        Me.uiOpenSingleWithPss.Name = "uiOpenSingleWithPss"
        '
        'uiOpenDualWithoutPss
        '
        resources.ApplyResources(Me.uiOpenDualWithoutPss, "uiOpenDualWithoutPss")
        Me.uiOpenDualWithoutPss.Name = "uiOpenDualWithoutPss"
        '
        'uiOpenDualWithPss
        '
        resources.ApplyResources(Me.uiOpenDualWithPss, "uiOpenDualWithPss")
        Me.uiOpenDualWithPss.Name = "uiOpenDualWithPss"
        '
        'uiOpenOriginal
        '
        resources.ApplyResources(Me.uiOpenOriginal, "uiOpenOriginal")
        Me.uiOpenOriginal.Name = "uiOpenOriginal"
        '
        'LogicDefaults
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiOpenOriginal)
        Me.Controls.Add(Me.uiOpenDualWithPss)
        Me.Controls.Add(Me.uiOpenDualWithoutPss)
        Me.Controls.Add(Me.uiOpenSingleWithPss)
        Me.Controls.Add(Me.uiOpenSingleWithoutPSS)
        Me.Controls.Add(Me.uiCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LogicDefaults"
        Me.ResumeLayout(False)

    End Sub

End Class
