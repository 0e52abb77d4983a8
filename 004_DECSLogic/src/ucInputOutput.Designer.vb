<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInputOutput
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

    Friend WithEvents ctlTimer As DECSLogic.Timer
    Friend WithEvents ctlElement As DECSLogic.ctlIO
    Friend WithEvents ctlGateNumber As DECSLogic.ctlIO
    Friend WithEvents ctlReference As DECSLogic.ctlIO
    Friend WithEvents ctlGateType As DECSLogic.ctlIO
    Friend WithEvents ctlLayer As DECSLogic.ctlIO
    Friend WithEvents fraIOData As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInputOutput))
        Me.fraIOData = New System.Windows.Forms.GroupBox()
        Me.ctlTimer = New DECSLogic.Timer()
        Me.ctlElement = New DECSLogic.ctlIO()
        Me.ctlGateNumber = New DECSLogic.ctlIO()
        Me.ctlReference = New DECSLogic.ctlIO()
        Me.ctlGateType = New DECSLogic.ctlIO()
        Me.ctlLayer = New DECSLogic.ctlIO()
        Me.fraIOData.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraIOData
        '
        Me.fraIOData.Controls.Add(Me.ctlTimer)
        Me.fraIOData.Controls.Add(Me.ctlElement)
        Me.fraIOData.Controls.Add(Me.ctlGateNumber)
        Me.fraIOData.Controls.Add(Me.ctlReference)
        Me.fraIOData.Controls.Add(Me.ctlGateType)
        Me.fraIOData.Controls.Add(Me.ctlLayer)
        Me.fraIOData.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.fraIOData, "fraIOData")
        Me.fraIOData.Name = "fraIOData"
        Me.fraIOData.TabStop = False
        '
        'ctlTimer
        '
        resources.ApplyResources(Me.ctlTimer, "ctlTimer")
        Me.ctlTimer.Name = "ctlTimer"
        '
        'ctlElement
        '
        resources.ApplyResources(Me.ctlElement, "ctlElement")
        Me.ctlElement.Name = "ctlElement"
        '
        'ctlGateNumber
        '
        resources.ApplyResources(Me.ctlGateNumber, "ctlGateNumber")
        Me.ctlGateNumber.Name = "ctlGateNumber"
        '
        'ctlReference
        '
        resources.ApplyResources(Me.ctlReference, "ctlReference")
        Me.ctlReference.Name = "ctlReference"
        '
        'ctlGateType
        '
        resources.ApplyResources(Me.ctlGateType, "ctlGateType")
        Me.ctlGateType.Name = "ctlGateType"
        '
        'ctlLayer
        '
        resources.ApplyResources(Me.ctlLayer, "ctlLayer")
        Me.ctlLayer.Name = "ctlLayer"
        '
        'ucInputOutput
        '
        Me.Controls.Add(Me.fraIOData)
        Me.Name = "ucInputOutput"
        resources.ApplyResources(Me, "$this")
        Me.fraIOData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
