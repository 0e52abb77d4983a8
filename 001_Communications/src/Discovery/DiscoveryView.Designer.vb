Namespace Discovery
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiscoveryView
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

    Friend WithEvents IPAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents SerialNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents uiRefresh As CustomControls.BaslerButton
    Friend WithEvents uiConnect As CustomControls.BaslerButton
    Friend WithEvents uiAdd As CustomControls.BaslerButton
    Friend WithEvents uiCancel As CustomControls.BaslerButton
    Friend WithEvents uiDeviceList As System.Windows.Forms.ListView
    Friend WithEvents DeviceID As System.Windows.Forms.ColumnHeader
    Friend WithEvents uiDetails As CustomControls.BaslerButton
    Friend WithEvents uiAddAll As CustomControls.BaslerButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiscoveryView))
        Me.uiDeviceList = New System.Windows.Forms.ListView()
        Me.SerialNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IPAddress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DeviceID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.uiRefresh = New CustomControls.BaslerButton()
        Me.uiConnect = New CustomControls.BaslerButton()
        Me.uiAdd = New CustomControls.BaslerButton()
        Me.uiCancel = New CustomControls.BaslerButton()
        Me.uiDetails = New CustomControls.BaslerButton()
        Me.uiAddAll = New CustomControls.BaslerButton()
        Me.SuspendLayout()
        '
        'uiDeviceList
        '
        resources.ApplyResources(Me.uiDeviceList, "uiDeviceList")
        Me.uiDeviceList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SerialNumber, Me.IPAddress, Me.DeviceID})
        Me.uiDeviceList.FullRowSelect = True
        Me.uiDeviceList.MultiSelect = False
        Me.uiDeviceList.Name = "uiDeviceList"
        Me.uiDeviceList.UseCompatibleStateImageBehavior = False
        Me.uiDeviceList.View = System.Windows.Forms.View.Details
        '
        'SerialNumber
        '
        resources.ApplyResources(Me.SerialNumber, "SerialNumber")
        '
        'IPAddress
        '
        resources.ApplyResources(Me.IPAddress, "IPAddress")
        '
        'DeviceID
        '
        resources.ApplyResources(Me.DeviceID, "DeviceID")
        '
        'uiRefresh
        '
        resources.ApplyResources(Me.uiRefresh, "uiRefresh")
        Me.uiRefresh.Name = "uiRefresh"
        Me.uiRefresh.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiRefresh.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiRefresh.PromptOnClick = False
        Me.uiRefresh.ShowFailureMessage = False
        '
        'uiConnect
        '
        resources.ApplyResources(Me.uiConnect, "uiConnect")
        Me.uiConnect.Name = "uiConnect"
        Me.uiConnect.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiConnect.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiConnect.PromptOnClick = False
        Me.uiConnect.ShowFailureMessage = False
        '
        'uiAdd
        '
        resources.ApplyResources(Me.uiAdd, "uiAdd")
        Me.uiAdd.Name = "uiAdd"
        Me.uiAdd.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiAdd.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiAdd.PromptOnClick = False
        Me.uiAdd.ShowFailureMessage = False
        '
        'uiCancel
        '
        resources.ApplyResources(Me.uiCancel, "uiCancel")
        Me.uiCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uiCancel.Name = "uiCancel"
        Me.uiCancel.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiCancel.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiCancel.PromptOnClick = False
        Me.uiCancel.ShowFailureMessage = False
        '
        'uiDetails
        '
        resources.ApplyResources(Me.uiDetails, "uiDetails")
        Me.uiDetails.Name = "uiDetails"
        Me.uiDetails.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiDetails.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiDetails.PromptOnClick = False
        Me.uiDetails.ShowFailureMessage = False
        '
        'uiAddAll
        '
        resources.ApplyResources(Me.uiAddAll, "uiAddAll")
        Me.uiAddAll.Name = "uiAddAll"
        Me.uiAddAll.PromptAcceptResult = System.Windows.Forms.DialogResult.Yes
        Me.uiAddAll.PromptButtons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.uiAddAll.PromptOnClick = False
        Me.uiAddAll.ShowFailureMessage = False
        '
        'DiscoveryView
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.uiCancel
        Me.Controls.Add(Me.uiAddAll)
        Me.Controls.Add(Me.uiDetails)
        Me.Controls.Add(Me.uiCancel)
        Me.Controls.Add(Me.uiAdd)
        Me.Controls.Add(Me.uiConnect)
        Me.Controls.Add(Me.uiRefresh)
        Me.Controls.Add(Me.uiDeviceList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiscoveryView"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
