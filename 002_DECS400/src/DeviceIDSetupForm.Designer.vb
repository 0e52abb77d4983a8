<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceIDSetupForm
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
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents uiSendIDInfo As System.Windows.Forms.Button
    Friend WithEvents uiDeviceID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uiStationID As System.Windows.Forms.TextBox
    Friend WithEvents uiUserID1 As System.Windows.Forms.TextBox
    Friend WithEvents uiUserID2 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeviceIDSetupForm))
        Me.uiClose = New System.Windows.Forms.Button()
        Me.uiSendIDInfo = New System.Windows.Forms.Button()
        Me.uiDeviceID = New System.Windows.Forms.TextBox()
        Me.uiStationID = New System.Windows.Forms.TextBox()
        Me.uiUserID1 = New System.Windows.Forms.TextBox()
        Me.uiUserID2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        '
        'uiSendIDInfo
        '
        resources.ApplyResources(Me.uiSendIDInfo, "uiSendIDInfo")
        Me.uiSendIDInfo.Name = "uiSendIDInfo"
        '
        'uiDeviceID
        '
        Me.uiDeviceID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.uiDeviceID, "uiDeviceID")
        Me.uiDeviceID.Name = "uiDeviceID"
        Me.uiDeviceID.Tag = "CLB,8"
        '
        'uiStationID
        '
        Me.uiStationID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.uiStationID, "uiStationID")
        Me.uiStationID.Name = "uiStationID"
        Me.uiStationID.Tag = "CLB,8"
        '
        'uiUserID1
        '
        Me.uiUserID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.uiUserID1, "uiUserID1")
        Me.uiUserID1.Name = "uiUserID1"
        Me.uiUserID1.Tag = "CLB,8"
        '
        'uiUserID2
        '
        Me.uiUserID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.uiUserID2, "uiUserID2")
        Me.uiUserID2.Name = "uiUserID2"
        Me.uiUserID2.Tag = "CLB,8"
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'DeviceIDSetupForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uiUserID2)
        Me.Controls.Add(Me.uiUserID1)
        Me.Controls.Add(Me.uiStationID)
        Me.Controls.Add(Me.uiDeviceID)
        Me.Controls.Add(Me.uiSendIDInfo)
        Me.Controls.Add(Me.uiClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeviceIDSetupForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
