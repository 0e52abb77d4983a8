' Shows and edits a device's NTP settings: the server address, the time zone offset, the update
' time, and an enable flag stored as the bit worth 8 inside NET setting 10. On load and on
' Download the values are read from the device through AppUtils.Comm into AppUtils.Settings. The
' current values are then copied into the four address boxes and the two text boxes. Send checks
' the address, writes the three SG-NTP items, changes the NET bit only when the checkbox differs
' from _prevalue, and then issues "save all". _prevalue is shared by the handlers and holds the
' device's last known enable state as 0 or 1.
Option Strict Off
Option Explicit On
Imports DECSLibrary
Public Class NTPSettings
    ''' <summary>
    ''' Setting table on the device; the three index constants below select its address, offset and
    ''' update-time items.
    ''' </summary>
    Private Const TABLE As String = "SG-NTP"
    Private Const IP_ADDR_NDX As String = "1"
    Private Const TIME_ZONE_NDX As String = "2"
    Private Const UPDATE_TIME_NDX As String = "3"
    ''' <summary>
    ''' Added to or subtracted from NET item 10 to turn NTP on or off.
    ''' </summary>
    Private Const NTP_BIT As Integer = 8
    Dim _ipAddress As String
    Dim _ipaddr As String
    Dim _NTP_val As String
    ''' <summary>
    ''' Last known device enable state, 0 or 1. Send compares it with the checkbox so the bit is
    ''' only changed on a real transition.
    ''' </summary>
    Dim _prevalue As String

    Public Property IPAddress() As String
        Get
            Return _ipAddress
        End Get
        Set(ByVal value As String)
            _ipAddress = value
        End Set
    End Property

    '*******************************************************************************
    ' This routine gets the IP address by parsing the four octets that make up the 
    ' address.
    '*******************************************************************************
    Private Function GetValidIPAddress() As Boolean
        ' Each part must be a whole number from 0 to 255, otherwise False is returned. The
        ' address is stored in memory only once the user confirms the send.
        If Not EthernetConfigure.IsValidAddress(uiNTP1.Text, uiNTP2.Text, uiNTP3.Text, uiNTP4.Text) Then Return False
        ' IPAddress is only overwritten after validation passes, so a rejected entry leaves the
        ' previous address in place.
        IPAddress = uiNTP1.Text & "." & uiNTP2.Text & "." & uiNTP3.Text & "." & uiNTP4.Text

        Return True

    End Function

    '*******************************************************************************
    ' This routine checks to see if the ip address entered is valid.
    '*******************************************************************************
    Private Function CheckAddress() As Boolean
        If GetValidIPAddress() = False Then Return False
        Return True
    End Function

    '*******************************************************************************
    ' This routine takes four separate strings and concatenates them all together 
    ' with a period between each string to form an ethernet address. 
    '*******************************************************************************
    Private Function GetAddress(ByVal field1 As String, ByVal field2 As String, ByVal field3 As String, ByVal field4 As String) As String

        Return String.Format("{0}.{1}.{2}.{3}", field1, field2, field3, field4)

    End Function

    '*******************************************************************************
    ' This routine restores the textboxes to the stored values
    '*******************************************************************************
    Private Sub RestoreCommSettings()
        Try
            LoadAddress()

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
        End Try
    End Sub

    '*******************************************************************************
    '  This routine loads the address into the address variable.
    '*******************************************************************************
    Private Sub LoadAddress()

        ' Uses the value already held in memory rather than reading the device, so the boxes
        ' return to the last loaded or sent address.
        IPAddress = AppUtils.AppSettingsUtils.GetCurrent(TABLE, IP_ADDR_NDX)
        SetIPValues(IPAddress)
    End Sub

    Private Sub NTPSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControls()
            ' InitControls reads the device and wires the controls first; RestoreCommSettings then
            ' reapplies the stored address to the boxes.
            RestoreCommSettings()

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub uiSendToDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSendToDevice.Click
        Dim response As Integer
        Dim Result As DialogResult
        Dim cmd As String
        Dim _newval As String
        cmd = ""
        ' CheckState as an integer: 1 is Checked, 0 is Unchecked.
        response = uiEnableNTP.CheckState
        If CheckAddress() = False Then
            MsgBox("Each part of the address must be a whole number from 0 to 255.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' Over Ethernet the new settings need a power cycle, and the connection will be
            ' dropped. Answering No returns before anything is written.
            If AppUtils.CommEthernet.EthernetFlag Then

                Result = MsgBox("Sending these settings requires the power to be cycled before the settings become active.  This will cause connection to the device" & _
                " to be closed. Do you want to proceed?", MsgBoxStyle.YesNo)

                If Result <> DialogResult.Yes Then
                    Exit Sub
                End If

            End If
            ' Memory and the saved comm settings are updated before the device is written.
            AppUtils.Comm.CommSettings.NTPAddress = IPAddress  ' Update in memory
            AppUtils.Settings(TABLE).Item(IP_ADDR_NDX).Current = IPAddress ' Update in memory
            AppUtils.Comm.CommSettings.Save()
            With AppUtils.Comm
                .EditSetting(TABLE, IP_ADDR_NDX, IPAddress, "", True)
                .EditSetting(TABLE, TIME_ZONE_NDX, "", uiOffsetHours.Text, True)
                .EditSetting(TABLE, UPDATE_TIME_NDX, "", uiUpdateTime.Text, True)
                ' The bit is changed only when the checkbox differs from the known device state,
                ' so a repeated send cannot add or remove it twice. For example, with NET 10 at 3,
                ' enabling writes 11 and disabling from 11 writes 3.
                If _prevalue <> uiEnableNTP.CheckState Then
                    If response = 1 Then
                        _newval = AppUtils.Settings("NET").Item(10).Current + NTP_BIT
                        .EditSetting("NET", 10, "", _newval, True)
                        AppUtils.UpdateStatusBar(sender)
                        AppUtils.Settings("NET").Item(10).Current = _newval
                    Else
                        _newval = AppUtils.Settings("NET").Item(10).Current - NTP_BIT
                        .EditSetting("NET", 10, "", _newval, True)
                        AppUtils.UpdateStatusBar(sender)
                        AppUtils.Settings("NET").Item(10).Current = _newval

                    End If
                    ' Flip the recorded state to match what was just written, so a second send
                    ' with no change skips this block.
                    If _prevalue = 0 Then
                        _prevalue = 1
                    Else
                        _prevalue = 0
                    End If
                End If
                ' Asks the device to persist everything; its reply is written into cmd.
                .SendCommandGetResponse("save all", cmd)
            End With
        End If

        AppScreens.MainMDI.ClearStatusBar()

        ' Over a serial link the form stays open. On Ethernet the flag is cleared, the link is
        ' closed and the form is closed, because the device must be power cycled.
        If Not AppUtils.CommEthernet.EthernetFlag Then
            Exit Sub
        End If
        AppUtils.CommEthernet.EthernetFlag = False

        AppUtils.Comm.Disconnect()
        Close()

    End Sub

    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click
        Close()
        AppScreens.MainMDI.ClearStatusBar()

    End Sub

    Private Sub uiDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDownload.Click
        ' Same refresh as on load: the enable bit, then the three SG-NTP items, with _prevalue
        ' reset to match the device.
        If Not ReadNTP() Then
            uiEnableNTP.CheckState = CheckState.Unchecked
        Else
            uiEnableNTP.CheckState = CheckState.Checked

        End If
        _prevalue = uiEnableNTP.CheckState
        ReadAddress()
    End Sub

    ''' <summary>
    ''' Splits a dotted address into the four boxes. Any other part count, such as "10.0.0" with
    ''' three parts, leaves the boxes unchanged.
    ''' </summary>
    Private Sub SetIPValues(ByVal ipValue As String)

        Dim ipArray As String()
        Dim splchar As Char = "."
        Dim strval As String = ipValue

        ipArray = strval.Split(splchar)
        If ipArray.Length = 4 Then
            uiNTP1.Text = ipArray(0)
            uiNTP2.Text = ipArray(1)
            uiNTP3.Text = ipArray(2)
            uiNTP4.Text = ipArray(3)
        End If

    End Sub

    Private Sub InitControls()

        ' Setting CheckState here raises CheckedChanged when the state changes, and that handler
        ' reads the device again.
        If Not ReadNTP() Then
            uiEnableNTP.CheckState = CheckState.Unchecked
        Else
            uiEnableNTP.CheckState = CheckState.Checked
        End If
        _prevalue = uiEnableNTP.CheckState
        ReadAddress()
        AppUtils.Control.InitControlEventHandlers(uiNTP1)
        AppUtils.Control.InitControlEventHandlers(uiNTP2)
        AppUtils.Control.InitControlEventHandlers(uiNTP3)
        AppUtils.Control.InitControlEventHandlers(uiNTP4)
        AppUtils.Control.InitControlEventHandlers(uiOffsetHours)
        AppUtils.Control.InitControlEventHandlers(uiUpdateTime)
        AppUtils.Control.InitControlEventHandlers(uiEnableNTP)
        ' ReadAddress has already filled these from the same stored values; this repeats that from
        ' memory.
        _ipaddr = AppUtils.AppSettingsUtils.GetCurrent(TABLE, IP_ADDR_NDX)
        SetIPValues(_ipaddr)

        uiOffsetHours.Text = AppUtils.AppSettingsUtils.GetCurrent(TABLE, TIME_ZONE_NDX)
        uiUpdateTime.Text = AppUtils.AppSettingsUtils.GetCurrent(TABLE, UPDATE_TIME_NDX)

    End Sub

    ''' <summary>
    ''' Each call looks up localised text by number, and the second argument is the fallback text.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()
        Text = MLString.ml_string(2263, "NTP Settings")
        Label1.Text = MLString.ml_string(2255, ".")
        Label2.Text = MLString.ml_string(2255, ".")
        Label3.Text = MLString.ml_string(2266, "Hours")
        Label4.Text = MLString.ml_string(2255, ".")
        Label5.Text = MLString.ml_string(2268, "Minutes")

        LinkLabel1.Text = MLString.ml_string(2264, "NTP Address")
        LinkLabel2.Text = MLString.ml_string(2265, "Time Zone Offset")
        LinkLabel3.Text = MLString.ml_string(2267, "Update Time")
        uiClose.Text = MLString.ml_string(2246, "Close")
        uiDownload.Text = MLString.ml_string(2247, "Download")
        uiSendToDevice.Text = MLString.ml_string(2254, "Send to Device")

    End Sub
    ''' <summary>
    ''' Returns True when the NTP enable bit is set in NET item 10. It reads that item from the
    ''' device first, so the result reflects the device rather than the checkbox.
    ''' </summary>
    Private Function ReadNTP() As Boolean

        Dim binary As String = ""
        Dim strbits As String = ""
        Dim bitval As String = ""

        ' Refresh value of the network setting that holds the NTP enable bit
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, "NET", 10)
        _NTP_val = AppUtils.Settings("NET").Item(10).Current

        ' Hex gives no leading zero, for example 12 becomes "C". Padding to "0C" keeps the bit
        ' string long enough for the fixed position tested below.
        binary = Hex(_NTP_val)
        If (binary.Length = 1) Then
            binary = binary.Insert(0, "0")
        End If

        strbits = ApplicationUtilities.HexToBinary(binary)
        ' Tests the fifth character of the bit string; "1" means NTP is enabled.
        bitval = strbits.Substring(4, 1)
        If (bitval = "1") Then
            Return True
        End If
        Return False

    End Function
    ''' <summary>
    ''' Reads the address, offset and update time from the device into memory, then shows them on
    ''' the form.
    ''' </summary>
    Private Sub ReadAddress()

        With AppUtils.Comm
            .ReadSetting(AppScreens.MainMDI, TABLE, IP_ADDR_NDX)
            .ReadSetting(AppScreens.MainMDI, TABLE, TIME_ZONE_NDX)
            .ReadSetting(AppScreens.MainMDI, TABLE, UPDATE_TIME_NDX)
        End With

        _ipaddr = AppUtils.AppSettingsUtils.GetCurrent(TABLE, IP_ADDR_NDX)

        uiOffsetHours.Text = AppUtils.AppSettingsUtils.GetCurrent(TABLE, TIME_ZONE_NDX)
        uiUpdateTime.Text = AppUtils.AppSettingsUtils.GetCurrent(TABLE, UPDATE_TIME_NDX)
        SetIPValues(_ipaddr)
        GetAddress(uiNTP1.Text.Trim, uiNTP2.Text.Trim, uiNTP3.Text.Trim, uiNTP4.Text.Trim)
        AppScreens.MainMDI.ClearStatusBar()


    End Sub

    Private WithEvents _RefreshThread As Refresh.RefreshTask ' Object that handles refreshing the screen

    ''' <summary>
    ''' Refreshes _prevalue from the device whenever the box toggles, so it tracks the device state
    ''' and not the user's click.
    ''' </summary>
    Private Sub uiEnableNTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiEnableNTP.CheckedChanged

        Try
            If Not ReadNTP() Then
                _prevalue = 0
            Else
                _prevalue = 1
            End If
            AppScreens.MainMDI.ClearStatusBar()
        Catch ex As Exception

        End Try

    End Sub

End Class
