<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCTest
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

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnTEST As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents chkMetering As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewLog As System.Windows.Forms.Button
    Friend WithEvents btnReadAll As System.Windows.Forms.Button
    Friend WithEvents uiRefreshAll As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PCTest))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.uiRefreshAll = New System.Windows.Forms.Button
        Me.btnReadAll = New System.Windows.Forms.Button
        Me.btnViewLog = New System.Windows.Forms.Button
        Me.chkMetering = New System.Windows.Forms.CheckBox
        Me.btnTEST = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtOutput = New System.Windows.Forms.TextBox
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.uiRefreshAll)
        Me.Panel2.Controls.Add(Me.btnReadAll)
        Me.Panel2.Controls.Add(Me.btnViewLog)
        Me.Panel2.Controls.Add(Me.chkMetering)
        Me.Panel2.Controls.Add(Me.btnTEST)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnClear)
        Me.Panel2.Name = "Panel2"
        '
        'uiRefreshAll
        '
        resources.ApplyResources(Me.uiRefreshAll, "uiRefreshAll")
        Me.uiRefreshAll.Name = "uiRefreshAll"
        '
        'btnReadAll
        '
        resources.ApplyResources(Me.btnReadAll, "btnReadAll")
        Me.btnReadAll.Name = "btnReadAll"
        '
        'btnViewLog
        '
        resources.ApplyResources(Me.btnViewLog, "btnViewLog")
        Me.btnViewLog.Name = "btnViewLog"
        '
        'chkMetering
        '
        Me.chkMetering.Checked = True
        Me.chkMetering.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkMetering, "chkMetering")
        Me.chkMetering.Name = "chkMetering"
        '
        'btnTEST
        '
        resources.ApplyResources(Me.btnTEST, "btnTEST")
        Me.btnTEST.Name = "btnTEST"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'btnClear
        '
        resources.ApplyResources(Me.btnClear, "btnClear")
        Me.btnClear.Name = "btnClear"
        '
        'txtOutput
        '
        Me.txtOutput.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtOutput, "txtOutput")
        Me.txtOutput.ForeColor = System.Drawing.Color.Black
        Me.txtOutput.Name = "txtOutput"
        '
        'PCTest
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.Panel2)
        Me.MinimizeBox = False
        Me.Name = "PCTest"
        Me.Tag = "NO_PRINT"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
