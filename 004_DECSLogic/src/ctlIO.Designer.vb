<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIO
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblIO As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlIO))
        Me.cboIO = New System.Windows.Forms.ComboBox()
        Me.lblIO = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cboIO
        '
        Me.cboIO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboIO, "cboIO")
        Me.cboIO.Name = "cboIO"
        '
        'lblIO
        '
        Me.lblIO.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblIO, "lblIO")
        Me.lblIO.Name = "lblIO"
        '
        'ctlIO
        '
        Me.Controls.Add(Me.lblIO)
        Me.Controls.Add(Me.cboIO)
        Me.Name = "ctlIO"
        resources.ApplyResources(Me, "$this")
        Me.ResumeLayout(False)

    End Sub
End Class
