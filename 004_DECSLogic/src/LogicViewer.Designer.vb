<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogicViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents uiLogic As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogicViewer))
        Me.uiLogic = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uiLogic
        '
        resources.ApplyResources(Me.uiLogic, "uiLogic")
        Me.uiLogic.BackColor = System.Drawing.Color.White
        Me.uiLogic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.uiLogic.ForeColor = System.Drawing.Color.MediumBlue
        Me.uiLogic.Name = "uiLogic"
        Me.uiLogic.ReadOnly = True
        Me.uiLogic.TabStop = False
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'LogicViewer
        '
        Me.AcceptButton = Me.Button1
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiLogic)
        Me.Controls.Add(Me.Button1)
        Me.Name = "LogicViewer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
