' Finds devices on the local networks by sending a multicast query from each address of this
' computer, parsing the comma-separated replies, filtering them and listing them in a discovery
' dialog. Initialize must run first, because it builds the view and the response list and then
' runs one discovery pass. _deviceResponses and the list rows are kept in the same order, so a row
' index picks the matching parsed reply for details, adding or connecting. A chosen device is
' either passed out through AddDiscoveredDevice or stored in SelectedDevice as the dialog closes
' with OK. Multicaster log events are forwarded unchanged.
Imports System.Windows.Forms
Imports Basler.Utilities

Namespace Discovery
    Public Class DiscoveryController
        Implements IEventExecutor

#Region " Class Data "

#Region " Constants "

        ''' <summary>
        ''' Wildcard that turns off plugin-name or IP-port filtering in DiscoverDevices; any other
        ''' filter value is searched for the reply's value as a substring.
        ''' </summary>
        Public Const FILTER_ALLOW_ALL As String = "*"

#End Region

#Region " Enumerations "

        ''' <summary>
        ''' Column order of each list row as built by UpdateDiscoveryList; ConnectToDiscoveredDevice
        ''' reads sub-items by these indexes.
        ''' </summary>
        Public Enum DeviceListColumns
            SerialNumber
            IpAddress
            IDName
        End Enum

        ''' <summary>
        ''' Positions of the comma-separated fields in a reply. ParseResponse reads indexes 1 to 10
        ''' directly, so a reply with fewer parts throws and is logged. The footer is checked as the
        ''' last part rather than by its index here.
        ''' </summary>
        Public Enum ResponseInfoParts
            Header
            SerialNumber
            MacAddress
            IpAddress
            Port
            IDName
            AppVer
            BootVer
            ModelNum
            StyleNum
            NetworkOptions
            Footer
        End Enum

#End Region

#Region " Delegates "

        ''' <summary>
        ''' Signature of AddDiscoveredDevice; all four values are the raw strings taken from the
        ''' parsed reply.
        ''' </summary>
        Public Delegate Sub AddDiscoveredDeviceEventHandler(ByVal model As String, ByVal ipAddress As String, ByVal port As String, ByVal deviceID As String)

#End Region

#Region " Events "

        Public Event AddEventToEventsList(ByVal message As String) Implements IEventExecutor.AddEventToEventsList

        Public Event AddEventToLog(ByVal message As String) Implements IEventExecutor.AddEventToLog

        Public Event AddExceptionToLog(ByVal ex As Exception, ByVal addStackTrace As Boolean) Implements IEventExecutor.AddExceptionToLog

        ''' <summary>
        ''' Raised by AddDeviceFromList for a device handed out through the Add or Add All buttons.
        ''' </summary>
        Public Event AddDiscoveredDevice As AddDiscoveredDeviceEventHandler

#End Region

#Region " Attributes "

        ''' <summary>
        ''' WithEvents lets the Handles clauses below receive the dialog's button and list events;
        ''' Initialize replaces it with a new view.
        ''' </summary>
        Private WithEvents _view As DiscoveryView

        ''' <summary>
        ''' Passed as the timeout argument to each Multicaster, and one Multicaster is created per
        ''' local address in each discovery pass.
        ''' </summary>
        Private TIMEOUT_SEC As Integer = 5
        ''' <summary>
        ''' Multicast group the query is sent to, used together with PORT and TTL.
        ''' </summary>
        Private REMOTEADDRESS As Net.IPAddress = Net.IPAddress.Parse("224.0.6.232")
        Private Const PORT As Integer = 7021
        Private Const TTL As Integer = 50

        ''' <summary>
        ''' The query text and the reply marker expected as both the first and the last field;
        ''' Initialize replaces both.
        ''' </summary>
        Private _multicastMessage As String = DEFAULT_MULTICAST_MESSAGE
        Private _multicastResponse As String = DEFAULT_MULTICAST_RESPONSE
        ''' <summary>
        ''' Parsed replies that passed the filters, in the same order as the rows of uiDeviceList;
        ''' cleared at the start of each discovery pass.
        ''' </summary>
        Private _deviceResponses As ArrayList
        ''' <summary>
        ''' Set only by ConnectToDiscoveredDevice; it stays Nothing if the dialog is cancelled
        ''' before a connect.
        ''' </summary>
        Private _selectedDevice As DeviceDirectory
        ''' <summary>
        ''' When true, version fields are kept as received instead of being formatted by
        ''' VersionUtils.
        ''' </summary>
        Private _isTestMode As Boolean = False
        Private _connIPPortFilter As String = FILTER_ALLOW_ALL
        Private _pluginNameFilter As String = FILTER_ALLOW_ALL
        ''' <summary>
        ''' Copied into DefaultConnectMethod of the DeviceDirectory built on connect.
        ''' </summary>
        Private _connectMethod As ICommunicationPort.ConnectionMethod = ICommunicationPort.ConnectionMethod.Ethernet
        ''' <summary>
        ''' Recreated for each local address in DiscoverDevices and cleared afterwards; WithEvents
        ''' rebinds the forwarding handlers on each assignment.
        ''' </summary>
        Private WithEvents _multiCaster As Multicaster = Nothing

#End Region

#End Region

#Region " Properties "

        Public Const DEFAULT_MULTICAST_MESSAGE As String = "BASLER_DEVICE_DISCOVERY"

        Public Const DEFAULT_MULTICAST_RESPONSE As String = "BASLER_DEVICE_REPLY"

        Public ReadOnly Property SelectedDevice() As DeviceDirectory
            Get
                Return _selectedDevice
            End Get
        End Property

        Public Property View() As DiscoveryView
            Get
                Return _view
            End Get

            Set(ByVal value As DiscoveryView)
                ' Replacing the view rebinds the Handles clauses to the new instance; Initialize
                ' overwrites any view set beforehand.
                _view = value
            End Set
        End Property

#End Region

#Region " Methods "

#Region " Public "

        ''' <summary>
        ''' Method used for initializing the view and controls
        ''' </summary>
        Public Sub Initialize(ByVal connectMethod As ICommunicationPort.ConnectionMethod,
                              Optional ByVal isTestMode As Boolean = False,
                              Optional ByVal connIPPortFilter As String = FILTER_ALLOW_ALL,
                              Optional ByVal pluginNameFilter As String = FILTER_ALLOW_ALL,
                              Optional ByVal multicastMessage As String = DEFAULT_MULTICAST_MESSAGE,
                              Optional ByVal multicastResponse As String = DEFAULT_MULTICAST_RESPONSE)
            ' Must run before any handler or method that touches _view or _deviceResponses, since
            ' both are created here. Discovery runs synchronously, so the list is filled before
            ' the caller shows the view.
            _connectMethod = connectMethod

            ' Create a new discovery window
            _view = New DiscoveryView
            _view.Initialize()
            ' Device buttons stay disabled until a row is selected;
            ' DeviceList_SelectedIndexChanged turns them on.
            SetDeviceButtonsState(False)

            _deviceResponses = New ArrayList

            ' Filters and messages are stored before DiscoverDevices runs, because it and
            ' ParseResponse read them.
            _isTestMode = isTestMode
            _connIPPortFilter = connIPPortFilter
            _pluginNameFilter = pluginNameFilter
            _multicastMessage = multicastMessage
            _multicastResponse = multicastResponse

            ' Discover the devices starting the view
            DiscoverDevices()
            UpdateDiscoveryList()
        End Sub

#End Region

#Region " Private "

        ''' <summary>
        ''' The refresh and cancel buttons are disabled while the blocking query runs. Device
        ''' buttons stay off afterwards, because the list is rebuilt with no selection.
        ''' </summary>
        Private Sub Refresh_Click() Handles _view.Refresh_Click
            ' Disable refresh and cancel buttons.
            SetFormControlButtonsState(False)
            SetDeviceButtonsState(False)

            ' Re-query
            DiscoverDevices()
            UpdateDiscoveryList()

            ' Re-enable refresh and cancel buttons.
            SetFormControlButtonsState(True)
        End Sub

        ''' <summary>
        ''' Opens a modal details dialog for the first selected row. The row number indexes
        ''' _deviceResponses directly, which relies on UpdateDiscoveryList adding rows in the same
        ''' order.
        ''' </summary>
        Private Sub Details_Click() Handles _view.Details_Click
            Dim row As Integer
            Dim info As ResponseInfo
            Dim dlg As DiscoveryDetails

            If (_view.uiDeviceList.SelectedIndices.Count > 0) Then

                row = _view.uiDeviceList.SelectedIndices(0)
                info = _deviceResponses.Item(row)

                dlg = New DiscoveryDetails(info.SerialNumber, info.MacAddress, info.IpAddress,
                                               info.Port, info.IDName, info.AppVer, info.BootVer,
                                               info.ModelNum, info.StyleNum, info.NetworkOptions)

                ' Show details dialog
                dlg.ShowDialog(_view)

                ' Close and free details dialog after it has been dismissed.
                dlg.Close()
                ' Dispose releases the dialog's window resources once ShowDialog has returned.
                dlg.Dispose()
                dlg = Nothing
            End If
        End Sub

        Private Sub DeviceList_DoubleClick() Handles _view.DeviceList_DoubleClick
            ' Cause line item in DeviceList to show details
            Details_Click()
        End Sub

        Private Sub DeviceList_SelectedIndexChanged() Handles _view.DeviceList_SelectedIndexChanged
            ' Enable/Disable buttons based on when a device is selected.
            If (_view.uiDeviceList.SelectedItems.Count <> 0) Then
                SetDeviceButtonsState(True)
            Else
                SetDeviceButtonsState(False)
            End If
        End Sub

        Private Sub Connect_Click() Handles _view.Connect_Click
            ConnectToDiscoveredDevice()
        End Sub

        Private Sub Add_Click() Handles _view.Add_Click
            AddSelectedDeviceFromList()
        End Sub

        Private Sub AddAll_Click() Handles _view.AddAll_Click
            AddAllDevicesFromList()
        End Sub

        Public Sub Cancel_Click() Handles _view.Cancel_Click
            ' Setting DialogResult on a form shown modally closes it with that result.
            _view.DialogResult = DialogResult.Cancel
        End Sub

        ''' <summary>
        ''' Returns True when the whole pass ran. On any exception it logs the error and returns
        ''' False, keeping whatever replies were gathered from earlier addresses.
        ''' </summary>
        Friend Function DiscoverDevices() As Boolean
            Dim status As Boolean = True
            Dim responses As ArrayList
            Dim hostName As String
            Dim ipAddresses As Net.IPAddress()
            Dim hostEntry As Net.IPHostEntry
            Dim index As Integer
            Dim ipAddress As Net.IPAddress
            Dim responseInfo As ResponseInfo
            Dim isValid As Boolean
            Dim response As String

            Try
                _deviceResponses.Clear()

                ' Every address DNS reports for this host is used as a local interface, so each
                ' network connection gets its own query.
                hostName = Net.Dns.GetHostName()
                hostEntry = Net.Dns.GetHostEntry(hostName)
                ipAddresses = hostEntry.AddressList

                ' Discover a device on each network connection of the computer
                For index = 0 To ipAddresses.GetLength(0) - 1
                    _multiCaster = New Multicaster

                    ipAddress = ipAddresses(index)
                    With _multiCaster
                        ' Binds the multicaster to this local address and sends to the group on
                        ' PORT with TTL 50; Multicast returns the raw reply strings.
                        .Initialize(ipAddress, _
                                    REMOTEADDRESS, _
                                    PORT, _
                                    TIMEOUT_SEC, _
                                    TTL, _
                                    True, _
                                    "")
                        responses = .Multicast(_multicastMessage)
                    End With

                    For Each response In responses
                        ' Reset so that a reply which throws before ParseResponse clears the flag
                        ' still counts as invalid.
                        isValid = False

                        responseInfo = ParseResponse(response, isValid)

                        ' Both filters must pass for a reply to be kept. A non-wildcard filter is
                        ' searched for the value, so a plugin filter of "A,B" lets model A or
                        ' model B through.
                        If (isValid) Then
                            ' Filter on the specific plugin name (model type)
                            If (_pluginNameFilter = FILTER_ALLOW_ALL OrElse
                                _pluginNameFilter.IndexOf(responseInfo.ModelNum) >= 0) Then
                                ' Filter on the specific IPPort
                                If (_connIPPortFilter = FILTER_ALLOW_ALL OrElse
                                    _connIPPortFilter.IndexOf(responseInfo.Port) >= 0) Then
                                    ' Use the device if the filters are Disabled or there is a match
                                    _deviceResponses.Add(responseInfo)
                                End If
                            End If
                            ' Every valid reply is reported to the events list, whether or not the
                            ' filters kept it.
                            RaiseEvent AddEventToEventsList( _
                                        String.Format("Device Discovered: {0},{1}", _
                                                      responseInfo.ModelNum, _
                                                      String.Format("{0}:{1}", _
                                                                    responseInfo.IpAddress, _
                                                                    responseInfo.Port)))
                        End If
                    Next
                    ' Clearing the field unhooks the forwarding handlers before the next address
                    ' gets a fresh multicaster.
                    _multiCaster = Nothing
                Next
            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)

                status = False
            End Try

            Return status
        End Function

        Friend Sub UpdateDiscoveryList()
            Dim item As ListViewItem
            Dim info As ResponseInfo

            ' The list is rebuilt from scratch so its rows stay aligned one-to-one with
            ' _deviceResponses.
            _view.uiDeviceList.Items.Clear()

            For Each info In _deviceResponses
                'Create display item
                item = New ListViewItem
                ' A new ListViewItem already has one sub-item at index 0, so the serial number
                ' goes there. AddRange then appends "ip:port" at index 1 and the ID name at index
                ' 2, matching DeviceListColumns.
                item.SubItems(DeviceListColumns.SerialNumber).Text = info.SerialNumber
                item.SubItems.AddRange(New String() {String.Format("{0}:{1}", info.IpAddress, info.Port),
                                                     info.IDName})

                ' Add item to list
                _view.uiDeviceList.Items.Add(item)
            Next
        End Sub

        Private Function ParseResponse(ByVal responseString As String, ByRef isValid As Boolean) As ResponseInfo
            Dim responseInfo = New ResponseInfo
            Dim responseParts() As String

            Try
                responseParts = responseString.Split(New Char() {","c})
                isValid = False

                ' Only accept the device that matches our request
                If (responseParts(ResponseInfoParts.Header) = _multicastResponse AndAlso
                    responseParts(responseParts.Length - 1) = _multicastResponse) Then

                    responseInfo.SerialNumber = responseParts(ResponseInfoParts.SerialNumber)
                    responseInfo.MacAddress = responseParts(ResponseInfoParts.MacAddress)
                    responseInfo.IpAddress = responseParts(ResponseInfoParts.IpAddress)
                    responseInfo.Port = responseParts(ResponseInfoParts.Port)
                    responseInfo.IDName = responseParts(ResponseInfoParts.IDName)

                    ' In test mode the version strings are stored as received; otherwise
                    ' VersionUtils reformats them.
                    If (_isTestMode) Then
                        responseInfo.AppVer = responseParts(ResponseInfoParts.AppVer)
                        responseInfo.BootVer = responseParts(ResponseInfoParts.BootVer)
                    Else
                        responseInfo.AppVer = VersionUtils.FormatVerForBasler(responseParts(ResponseInfoParts.AppVer), False)
                        responseInfo.BootVer = VersionUtils.FormatVerForBasler(responseParts(ResponseInfoParts.BootVer), False)
                    End If

                    responseInfo.ModelNum = responseParts(ResponseInfoParts.ModelNum)
                    responseInfo.StyleNum = responseParts(ResponseInfoParts.StyleNum)
                    responseInfo.NetworkOptions = responseParts(ResponseInfoParts.NetworkOptions)

                    isValid = True
                End If
            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)

                ' Nothing on a structure gives its default value, with every field Nothing, rather
                ' than a null reference.
                responseInfo = Nothing
            End Try

            Return responseInfo
        End Function

        ''' <summary>
        ''' Finds all devices in DeviceList and adds them through an event.
        ''' </summary>
        Private Sub AddAllDevicesFromList()
            ' Walks every list row index in order and passes each one to AddDeviceFromList.
            Dim itemIndex As Integer

            For itemIndex = 0 To _view.uiDeviceList.Items.Count - 1
                AddDeviceFromList(itemIndex)
            Next
        End Sub

        ''' <summary>
        ''' Finds a selected device in DeviceList and adds it through an event.
        ''' </summary>
        Private Sub AddSelectedDeviceFromList()
            ' Add the first selected item in the list view.
            If (_view.uiDeviceList.SelectedItems.Count > 0) Then
                ' Only the first selected item is used; its Index is also its position in
                ' _deviceResponses.
                AddDeviceFromList(_view.uiDeviceList.SelectedItems.Item(0).Index)
            End If
        End Sub

        ''' <summary>
        ''' Adds a device through an event.
        ''' </summary>
        Private Sub AddDeviceFromList(ByVal itemIndex As Integer)
            Dim discoveryInfo As ResponseInfo

            'Get the device info from the list
            If (_view.uiDeviceList.SelectedItems.Count > 0) Then
                ' The index selects the parsed reply directly, so it must be a row of the current
                ' list.
                discoveryInfo = DirectCast(_deviceResponses.Item(itemIndex), ResponseInfo)

                ' Add the device
                RaiseEvent AddDiscoveredDevice(discoveryInfo.ModelNum, _
                                               discoveryInfo.IpAddress, _
                                               discoveryInfo.Port, _
                                               discoveryInfo.IDName)
            End If
        End Sub

        Private Sub ConnectToDiscoveredDevice()
            Dim dev As DeviceDirectory
            Dim port As String
            Dim ipAddress As String
            Dim descParts As String()
            Dim devID As String
            Dim deviceID As String
            Dim deviceName As String

            Dim msgBoxTitle As String
            Dim msgBoxMsg As String

            Try
                dev = New DeviceDirectory()

                If (_view.uiDeviceList.SelectedItems.Count > 0) Then
                    With _view.uiDeviceList.SelectedItems(0)
                        deviceName = ""
                        deviceID = .SubItems(DeviceListColumns.IpAddress).Text

                        descParts = deviceID.Split(New Char() {":"c})

                        ipAddress = descParts(0)
                        port = descParts(1)
                        devID = .SubItems(DeviceListColumns.IDName).Text

                        dev.IPAddress = ipAddress
                        dev.IPPort = port
                        dev.Model = deviceName
                        dev.Description = devID
                        dev.DefaultConnectMethod = _connectMethod
                    End With

                    ' SelectedDevice is set before the dialog result, so the caller can read it
                    ' once the modal view closes with OK.
                    _selectedDevice = dev

                    ' Allow dialog to be closed
                    _view.DialogResult = DialogResult.OK
                Else
                    ' No device selected, so display warning message
                    msgBoxTitle = MLString.ml_string(31, "No device was selected")
                    msgBoxMsg = MLString.ml_string(32, "Please select a device and try again.")
                    ' With no selection, the dialog stays open and only a warning is shown.
                    CustomMessageBoxController.ShowMessage(msgBoxTitle, msgBoxMsg, msgBoxTitle, _
                                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True, True)
                End If
            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)
            End Try
        End Sub

        ''' <summary>
        ''' Add, Add All, Connect and Details all depend on a selected row, so they are switched
        ''' together.
        ''' </summary>
        Private Sub SetDeviceButtonsState(ByVal [state] As Boolean)
            ' Enable/Disable Discovery buttons
            _view.uiAdd.Enabled = [state]
            _view.uiAddAll.Enabled = [state]
            _view.uiConnect.Enabled = [state]
            _view.uiDetails.Enabled = [state]
        End Sub

        ''' <summary>
        ''' Used by Refresh_Click to block another refresh or a close while a discovery pass is
        ''' running.
        ''' </summary>
        Private Sub SetFormControlButtonsState(ByVal [state] As Boolean)
            ' Enable/Disable Refresh and Cancel buttons
            _view.uiRefresh.Enabled = [state]
            _view.uiCancel.Enabled = [state]
        End Sub

#End Region

#End Region

#Region " Events "

#Region " Multicaster "

        Private Sub _multiCaster_AddEventToEventsList(ByVal message As String) _
            Handles _multiCaster.AddEventToEventsList

            ' These handlers pass the multicaster's events on unchanged so listeners of this
            ' controller see them; they fire only while _multiCaster holds an instance.
            RaiseEvent AddEventToEventsList(message)
        End Sub

        Private Sub _multiCaster_AddEventToLog(ByVal message As String) _
            Handles _multiCaster.AddEventToLog

            RaiseEvent AddEventToLog(message)
        End Sub

        Private Sub _multiCaster_AddExceptionToLog(ByVal ex As Exception, ByVal addStackTrace As Boolean) _
            Handles _multiCaster.AddExceptionToLog

            RaiseEvent AddExceptionToLog(ex, addStackTrace)
        End Sub

#End Region

#End Region

#Region " Structures "

        ''' <summary>
        ''' Holds all the fields returned from device discovery
        ''' </summary>
        Public Structure ResponseInfo
            ''' <summary>
            ''' Each field is kept as the string split from the reply, except the two version
            ''' fields, which may be reformatted outside test mode.
            ''' </summary>
            Public SerialNumber As String
            Public MacAddress As String
            Public IpAddress As String
            Public Port As String
            Public IDName As String
            Public AppVer As String
            Public BootVer As String
            Public ModelNum As String
            Public StyleNum As String
            Public NetworkOptions As String
        End Structure

#End Region
    End Class
End Namespace
