' Shows and edits the device's Ethernet settings: IP address, gateway, subnet mask and a DHCP
' flag. On load it reads the DHCP bit from setting NET 10 and the three addresses from table SG-IP
' on the device, then splits each address into four text boxes. Sending checks all twelve boxes,
' joins them into the properties, stores them in the comm settings and the settings table, saves,
' writes each value to the device, adjusts NET 10 if the DHCP box changed, and finishes with "save
' all". _prevalue is the shared DHCP baseline that the load, download, checkbox and send handlers
' keep in step.
Option Strict Off
Option Explicit On

Imports DECSLibrary
Imports DECSLogic

Public Class EthernetConfigure

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The table name and index strings key both the local settings lookups and the device reads
    ''' and writes, so all of them must stay in step.
    ''' </summary>
    Public Const TABLE As String = "SG-IP"
    Public Const IP_ADDR_NDX As String = "2"
    Public Const NETMASK_ADDR_NDX As String = "3"
    Public Const GATEWAY_ADDR_NDX As String = "4"

    Public Property DHCP() As Boolean
        Get
            Return _dhcp_flag
        End Get
        Set(ByVal Value As Boolean)
            _dhcp_flag = Value
        End Set
    End Property

    Public Property IPAddress() As String
        Get
            Return _ipAddress
        End Get
        Set(ByVal Value As String)
            _ipAddress = Value
        End Set
    End Property

    Public Property Gateway() As String
        Get
            Return _gateway
        End Get
        Set(ByVal Value As String)
            _gateway = Value
        End Set
    End Property

    Public Property Subnet() As String
        Get
            Return _subnet
        End Get
        Set(ByVal Value As String)
            _subnet = Value
        End Set
    End Property

    Private _ipAddress, _gateway, _subnet As String
    Private Function GetValidIPAddress() As Boolean
        ' Each part must be a whole number from 0 to 255, otherwise False is returned.
        ' The joined value is only kept in the property until the user confirms the send.
        If Not IsValidAddress(uiIP1.Text, uiIP2.Text, uiIP3.Text, uiIP4.Text) Then Return False
        IPAddress = uiIP1.Text & "." & uiIP2.Text & "." & uiIP3.Text & "." & uiIP4.Text
        Return True
    End Function

    Private Function GetValidGatewayAddress() As Boolean
        If Not IsValidAddress(uiDG1.Text, uiDG2.Text, uiDG3.Text, uiDG4.Text) Then Return False
        Gateway = uiDG1.Text & "." & uiDG2.Text & "." & uiDG3.Text & "." & uiDG4.Text
        Return True
    End Function

    Private Function GetValidSubnetAddress() As Boolean
        If Not IsValidAddress(uiSM1.Text, uiSM2.Text, uiSM3.Text, uiSM4.Text) Then Return False
        Subnet = uiSM1.Text & "." & uiSM2.Text & "." & uiSM3.Text & "." & uiSM4.Text
        Return True
    End Function

    ''' <summary>
    ''' NumberStyles.None with the invariant culture accepts digits only, so "", " 1", "+1" and "-1"
    ''' fail, while "010" passes as 10. Digit strings beyond Integer range fail TryParse, and "256"
    ''' fails the n &gt; 255 test. Called with no parts, it returns True.
    ''' </summary>
    Friend Shared Function IsValidAddress(ByVal ParamArray parts() As String) As Boolean
        Dim n As Integer
        For Each part As String In parts
            If Not Integer.TryParse(part, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, n) OrElse n > 255 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Stops at the first group that fails, so earlier properties may already hold new values, e.g.
    ''' IPAddress set while the gateway boxes are rejected.
    ''' </summary>
    Private Function CheckAddress() As Boolean
        If GetValidIPAddress() = False Then
            Return False
        End If
        If GetValidGatewayAddress() = False Then
            Return False
        End If
        If GetValidSubnetAddress() = False Then
            Return False
        End If
        Return True
    End Function

    Private Function GetAddress(ByVal field1 As String, ByVal field2 As String, ByVal field3 As String, ByVal field4 As String) As String
        Return String.Format("{0}.{1}.{2}.{3}", field1, field2, field3, field4)
    End Function

    ''' <summary>
    ''' Any exception is logged and swallowed, so the form still opens with whatever the boxes
    ''' already show.
    ''' </summary>
    Private Sub RestoreCommSettings()
        Try
            LoadAddress()
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the stored current values with no device read, and a value that does not split into
    ''' four parts leaves its boxes unchanged.
    ''' </summary>
    Private Sub LoadAddress()
        '' Restore the Enet settings
        IPAddress = AppUtils.AppSettingsUtils.GetCurrent(TABLE, IP_ADDR_NDX)
        Gateway = AppUtils.AppSettingsUtils.GetCurrent(TABLE, GATEWAY_ADDR_NDX)
        Subnet = AppUtils.AppSettingsUtils.GetCurrent(TABLE, NETMASK_ADDR_NDX)

        ' Parse then show the network setting being sent to the device
        SetIPValues(IPAddress)
        SetDGValues(Gateway)
        SetSMValues(Subnet)
    End Sub

    Private Sub EthernetConfigure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' InitControls reads from the device first and RestoreCommSettings runs second, so its
            ' values end up in the boxes; if InitControls throws, the restore is skipped.
            InitControls()
            RestoreCommSettings()


        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    Private Sub uiSendToDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSendToDevice.Click
        Dim resp As String = ""
        Dim result As DialogResult
        ' Taken before validation as 0 for unchecked and 1 for checked, and compared with
        ' _prevalue and 1 further down.
        Dim state As Integer = CInt(uiUseDHCP.CheckState)
        ' CheckAddress only checks the box values. They are pushed into CommSettings and Settings
        ' once the user confirms.
        If CheckAddress() = False Then
            MsgBox("Each part of an address must be a whole number from 0 to 255.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' The confirmation is asked only over an Ethernet link, because that link is closed
            ' once the new settings are sent.
            If AppUtils.CommEthernet.EthernetFlag = True Then
                result = MsgBox("Sending these settings requires the power to be cycled before the settings become active.  This will cause connection to the device to be closed. Do you want to proceed?", MsgBoxStyle.YesNo)
                If result <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            ' The values go into CommSettings and the settings table before Save, so the saved
            ' settings already hold the new addresses.
            AppUtils.Comm.CommSettings.IPAddress = IPAddress
            AppUtils.Comm.CommSettings.GatewayAddress = Gateway
            AppUtils.Comm.CommSettings.NetmaskAddress = Subnet
            AppUtils.Settings.Item(TABLE).Item(IP_ADDR_NDX).Current = IPAddress
            AppUtils.Settings.Item(TABLE).Item(GATEWAY_ADDR_NDX).Current = Gateway
            AppUtils.Settings.Item(TABLE).Item(NETMASK_ADDR_NDX).Current = Subnet
            'lets first save the settings
            AppUtils.Comm.CommSettings.Save()

            'now lets update the comms. By now we already have the
            'data managed in the Ethernet class. Now we are just resending it
            With AppUtils.Comm
                ' Each value goes to the device separately, in the order IP, netmask, gateway.
                .EditSetting(TABLE, IP_ADDR_NDX, IPAddress, "", True, False)
                .EditSetting(TABLE, NETMASK_ADDR_NDX, Subnet, "", True, False)
                .EditSetting(TABLE, GATEWAY_ADDR_NDX, Gateway, "", True, False)

                ' NET 10 is changed only when the checkbox differs from the baseline, so sending
                ' with DHCP unchanged leaves that setting alone.
                If _prevalue <> CInt(uiUseDHCP.CheckState) Then
                    Dim value As String
                    If state = 1 Then
                        ' Checking the box adds 1, e.g. NET 10 at 4 becomes 5; unchecking
                        ' subtracts 1, e.g. 5 becomes 4. The local table is then given the same
                        ' value.
                        value = CStr(AppUtils.Settings.Item("NET").Item(10).Current + 1)
                        .EditSetting("NET", 10, "", value, True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                        AppUtils.Settings.Item("NET").Item(10).Current = value
                    Else
                        value = CStr(AppUtils.Settings.Item("NET").Item(10).Current - 1)
                        .EditSetting("NET", 10, "", value, True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                        AppUtils.Settings.Item("NET").Item(10).Current = value
                    End If
                    ' The baseline is flipped so a second send with the same checkbox state does
                    ' not adjust NET 10 again.
                    If _prevalue = 0 Then
                        _prevalue = 1
                    Else
                        _prevalue = 0
                    End If
                End If

                ' Asks the device to store its settings, waiting for the ">" prompt with the reply
                ' collected in resp.
                .SendCommandGetResponse("save all", resp, ">", False, 0, -1, False, True)
            End With

        End If
        AppScreens.MainMDI.ClearStatusBar()

        ' Over Ethernet the link is dropped and the form closed, since the new addressing applies
        ' only after the power is cycled.
        If AppUtils.CommEthernet.EthernetFlag = False Then
        Else
            AppUtils.CommEthernet.EthernetFlag = False
            AppUtils.Comm.Disconnect()
            Me.Close()
        End If

    End Sub

    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click
        Me.Close()

        ' The status bar is cleared after Close returns, so it runs even though the form is
        ' closing.
        AppScreens.MainMDI.ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Reads the DHCP bit and the addresses again from the device, replacing anything typed into
    ''' the boxes.
    ''' </summary>
    Private Sub uiDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDownload.Click
        If ReadDHCP() = False Then
            uiUseDHCP.CheckState = CheckState.Unchecked
        Else
            uiUseDHCP.CheckState = CheckState.Checked
        End If

        ' The checkbox now shows the DHCP state just read from NET 10, and the baseline follows it.
        _prevalue = CInt(uiUseDHCP.CheckState)
        ReadAddress()

    End Sub

    ''' <summary>
    ''' Only an address with exactly four dot-separated parts updates the boxes; "10.0.0" leaves
    ''' them as they were. SetDGValues and SetSMValues do the same for the gateway and subnet boxes.
    ''' </summary>
    Private Sub SetIPValues(ByVal ipValue As String)
        Dim delimStr As String = "."
        Dim delimiter As Char() = delimStr.ToCharArray()
        Dim address As String = Nothing
        Dim split() As String = Nothing
        address = ipValue


        ' Split String delimited by characters in delimStr(".")
        split = address.Split(delimiter)
        If split.Length = 4 Then
            uiIP1.Text = split(0)
            uiIP2.Text = split(1)
            uiIP3.Text = split(2)
            uiIP4.Text = split(3)
        End If
    End Sub

    Private Sub SetDGValues(ByVal dgvalue As String)
        Dim delimStr As String = "."
        Dim delimiter As Char() = delimStr.ToCharArray()
        Dim address As String = Nothing
        Dim split() As String = Nothing
        address = dgvalue
        ' Split String delimited by characters in delimStr(".")
        split = address.Split(delimiter)
        If split.Length = 4 Then
            uiDG1.Text = split(0)
            uiDG2.Text = split(1)
            uiDG3.Text = split(2)
            uiDG4.Text = split(3)
        End If
    End Sub

    Private Sub SetSMValues(ByVal smValue As String)
        Dim delimStr As String = "."
        Dim delimiter As Char() = delimStr.ToCharArray()
        Dim address As String = Nothing
        Dim split() As String = Nothing
        address = smValue
        ' Split String delimited by characters in delimStr(".")
        split = address.Split(delimiter)
        If split.Length = 4 Then
            uiSM1.Text = split(0)
            uiSM2.Text = split(1)
            uiSM3.Text = split(2)
            uiSM4.Text = split(3)
        End If
    End Sub

    ''' <summary>
    ''' The checkbox and baseline are set before ReadAddress fills the boxes, and the shared
    ''' handlers from AppUtils.Control are attached after both.
    ''' </summary>
    Private Sub InitControls()
        If ReadDHCP() = False Then
            uiUseDHCP.CheckState = CheckState.Unchecked
        Else
            uiUseDHCP.CheckState = CheckState.Checked
        End If
        _prevalue = CInt(uiUseDHCP.CheckState)
        ReadAddress()

        AppUtils.Control.InitControlEventHandlers(uiIP1)
        AppUtils.Control.InitControlEventHandlers(uiIP2)
        AppUtils.Control.InitControlEventHandlers(uiIP3)
        AppUtils.Control.InitControlEventHandlers(uiIP4)
        AppUtils.Control.InitControlEventHandlers(uiDG1)
        AppUtils.Control.InitControlEventHandlers(uiDG2)
        AppUtils.Control.InitControlEventHandlers(uiDG3)
        AppUtils.Control.InitControlEventHandlers(uiDG4)
        AppUtils.Control.InitControlEventHandlers(uiSM1)
        AppUtils.Control.InitControlEventHandlers(uiSM2)
        AppUtils.Control.InitControlEventHandlers(uiSM3)
        AppUtils.Control.InitControlEventHandlers(uiSM4)
        AppUtils.Control.InitControlEventHandlers(uiUseDHCP)
    End Sub

    ''' <summary>
    ''' _val keeps the raw NET 10 value from the last ReadDHCP.
    ''' </summary>
    Private _ipaddr, _gatewayaddr, _subnetaddr, _val As String
    Private _dhcp_flag As Boolean
    ''' <summary>
    ''' Holds the DHCP state, 0 or 1, that the device is taken to have; the send handler compares
    ''' the checkbox with it.
    ''' </summary>
    Private _prevalue As String
    ''' <summary>
    ''' The baseline comes from a fresh device read, not from the checkbox, so a send compares the
    ''' user's choice with the device's bit. Setting CheckState in code, as InitControls and
    ''' uiDownload do, also raises this event and so triggers another read.
    ''' </summary>
    Private Sub uiUseDHCP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiUseDHCP.CheckedChanged
        If ReadDHCP() = False Then
            _prevalue = 0
        Else
            _prevalue = 1
        End If
        AppScreens.MainMDI.ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Reads NET 10 from the device, turns the stored value into hex text and then binary text, and
    ''' returns whether the character at index 7 is "1".
    ''' </summary>
    Private Function ReadDHCP() As Boolean
        Dim hexval As String = ""
        Dim binaryval As String
        binaryval = ""
        With AppUtils.Comm
            .ReadSetting(AppScreens.MainMDI, "NET", 10, False, False)
        End With
        _val = AppUtils.Settings("NET")(10).Current
        ' A single hex digit is padded to two, e.g. 5 becomes "05". If HexToBinary gives four
        ' characters per hex digit, that is "00000101", index 7 is "1" and the result is True; 4
        ' gives "00000100" and False.
        hexval = Hex(_val)
        If hexval.Length = 1 Then
            hexval = hexval.Insert(0, "0")
        End If
        binaryval = ApplicationUtilities.HexToBinary(hexval)
        Dim bit As String = binaryval.Substring(7, 1)

        If bit = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ReadAddress()
        'grab the network settings from the device
        With AppUtils.Comm
            ' The device values are read into the settings table first, then read back through
            ' GetCurrent into the private fields.
            .ReadSetting(AppScreens.MainMDI, TABLE, IP_ADDR_NDX, False, False)
            .ReadSetting(AppScreens.MainMDI, TABLE, NETMASK_ADDR_NDX, False, False)
            .ReadSetting(AppScreens.MainMDI, TABLE, GATEWAY_ADDR_NDX, False, False)
        End With

        ' Store the network settings from the device
        _ipaddr = AppUtils.AppSettingsUtils.GetCurrent(TABLE, IP_ADDR_NDX)
        _subnetaddr = AppUtils.AppSettingsUtils.GetCurrent(TABLE, NETMASK_ADDR_NDX)
        _gatewayaddr = AppUtils.AppSettingsUtils.GetCurrent(TABLE, GATEWAY_ADDR_NDX)
        ' Saves CommSettings right after the read, before the boxes are filled.
        AppUtils.Comm.CommSettings.Save()

        ' Parse then show the network setting being sent to the device
        SetIPValues(_ipaddr)
        SetDGValues(_gatewayaddr)
        SetSMValues(_subnetaddr)

        AppScreens.MainMDI.ClearStatusBar()

    End Sub

''' <summary>
''' Sets the form caption and each control label from MLString, with the English text passed as the
''' fallback for each id.
''' </summary>
Protected Overridable Sub ml_UpdateControls()
': Updates all controls with the current language strings.

    Me.Text = MLString.ml_string(2250, "Configure Ethernet Port")
    Me.LinkLabel1.Text = MLString.ml_string(2252, "Default Gateway")
    Me.LinkLabel2.Text = MLString.ml_string(2253, "Subnet Mask")
    Me.LinkLabel21.Text = MLString.ml_string(2251, "IP Address")
    Me.uiClose.Text = MLString.ml_string(2244, "Close")
    Me.uiDownload.Text = MLString.ml_string(2245, "Download")
    Me.uiSendToDevice.Text = MLString.ml_string(2270, "Send to Device")
    Me.uiUseDHCP.Text = MLString.ml_string(2256, "Enable DHCP")
End Sub

End Class 'EthernetConfigure
