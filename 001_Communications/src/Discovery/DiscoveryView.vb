' Re-raises each control event of the view as a parameterless public event, so a controller can
' react to buttons and list changes without handling the controls itself. No state is kept and no
' order of calls is needed.
Namespace Discovery
Partial Public Class DiscoveryView
    ''' <summary>
    ''' None of these events pass the sender or event arguments, so a subscriber has to read the
    ''' selection or other view state itself.
    ''' </summary>
    Public Event Add_Click()
    Public Event AddAll_Click()
    Public Event Connect_Click()
    Public Event Refresh_Click()
    Public Event Cancel_Click()
    Public Event Details_Click()
    Public Event DeviceList_DoubleClick()
    Public Event DeviceList_SelectedIndexChanged()

    Public Sub Initialize()

    End Sub

#Region "Private Methods"
    ''' <summary>
    ''' Each handler below only forwards its control's event, and removing a Handles clause silently
    ''' stops the matching public event.
    ''' </summary>
    Private Sub uiAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAdd.Click
        RaiseEvent Add_Click()
    End Sub

    Private Sub uiAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAddAll.Click
        RaiseEvent AddAll_Click()
    End Sub

    Private Sub uiConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiConnect.Click
        RaiseEvent Connect_Click()
    End Sub

    Private Sub uiRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiRefresh.Click
        RaiseEvent Refresh_Click()
    End Sub

    Private Sub uiCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiCancel.Click
        RaiseEvent Cancel_Click()
    End Sub

    Private Sub uiDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiDetails.Click
        RaiseEvent Details_Click()
    End Sub

    Private Sub uiDeviceList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiDeviceList.DoubleClick
        RaiseEvent DeviceList_DoubleClick()
    End Sub

    Private Sub uiDeviceList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiDeviceList.SelectedIndexChanged
        RaiseEvent DeviceList_SelectedIndexChanged()
    End Sub
#End Region


End Class
End Namespace
