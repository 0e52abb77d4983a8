' Reads a device's COM0 baud rate, COM2 baud/parity/stop bits and COM2 Modbus address and response
' delay through text commands, shows them in the form's controls, and writes back only what
' changed when OK is pressed. On load, InitControlsByCC first checks the firmware revision and may
' disable the Modbus TCP controls, then InitDeviceComParameters queries the device and fills the
' controls. The private fields keep the values as read, and btnOK_Click compares the user's
' choices against them to decide which commands to send. The Modbus TCP checkbox reflects one bit
' of the NET setting 10, and OK adds or subtracts 64 from that setting. A handler on the static
' LanguageChanged event relabels the controls and is detached when the form is disposed.
Imports DECSLibrary
Imports System.Resources

Partial Public Class DeviceComConfig

    ''' <summary>
    ''' Each command text serves both as a query and, followed by "=" and values, as a write. A
    ''' reply counts as good only if it echoes the command.
    ''' </summary>
    Private COM0_COMMAND As String = "S-COM0"
    Private COM2_COMMAND As String = "S-COM2"
    Private MODBUS2_COMMAND As String = "SG-MODBUS2"

    ''' <summary>
    ''' Values as last read from the device, or as accepted by validation for the Modbus pair.
    ''' btnOK_Click compares the combo choices against these and falls back to them when a list has
    ''' no selection.
    ''' </summary>
    Private _com0Baud As String
    Private _com2Baud As String
    Private _com2Parity As String
    Private _com2StopBits As String
    Private _com2Address As String
    Private _com2TimeDelay As String
    'parity, address, response delay
    Private _com0Changed As Boolean = False
    Private _com2Changed As Boolean = False
    Private _com2BaudChanged As Boolean = False
    ''' <summary>
    ''' Checkbox state at load, stored as "0" (Unchecked) or "1" (Checked), so OK can tell whether
    ''' the TCP option was toggled.
    ''' </summary>
    Private _prevalue As String
    Private _tcp_val As String

    'Parity as None, Odd or Even
    'stop bit 1 or 2
    'address 0 - 247

    Dim resStrings As ResourceManager = New ResourceManager(GetType(DeviceComConfig))
    ''' <summary>
    ''' The parity list is filled here in the order None, Odd, Even. RefreshControls depends on that
    ''' order to map the device's letter to an index, and btnOK_Click depends on it when it takes
    ''' the item's first letter.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cboCom2Parity.Items.Clear()
        cboCom2Parity.Items.Add("None")
        cboCom2Parity.Items.Add("Odd")
        cboCom2Parity.Items.Add("Even")

        'register the handler to the MlRuntime LanguageChanged event.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' LanguageChanged is static, so the handler must come off here or the event would keep
    ''' referencing this disposed form.
    ''' </summary>
    Private Sub DeviceComConfig_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
    Private Sub InitDeviceComParameters()
        Dim data As String
        GetComDataFromDevice()

        If Not (Me.ReadTCP) Then
            uiModTCP.CheckState = CheckState.Unchecked
        Else
            uiModTCP.CheckState = CheckState.Checked
        End If
        ' Saves the state after the checkbox is set, so the saved value matches what the device
        ' reported.
        Me._prevalue = CStr(Me.uiModTCP.CheckState)
    End Sub
    ''' <summary>
    ''' Reads NET setting 10 from the device, renders it as hex padded to two digits (for example 5
    ''' becomes "05"), converts that to binary text, and reports whether the second character is
    ''' "1". For an eight-digit binary result this is the 64 bit that btnOK_Click adds or removes.
    ''' </summary>
    Private Function ReadTCP() As Boolean
        Dim stmp, sbin As String
        Dim retval As Boolean

        stmp = ""

        sbin = ""

        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, "NET", "10", False, False)
        _tcp_val = AppUtils.Settings("NET")("10").Current
        stmp = Hex(_tcp_val)
        If stmp.Length = 1 Then
            ' The integer 0 converts implicitly to "0", giving a leading zero.
            stmp = stmp.Insert(0, 0)
        End If
        sbin = ApplicationUtilities.HexToBinary(stmp)
        If sbin.Substring(1, 1) = "1" Then retval = True Else retval = False

        Return retval
    End Function
    ''' <summary>
    ''' Sends S-COM0, S-COM2 and SG-MODBUS2 in turn. Each reply is split on ",", "=" and line feeds.
    ''' A reply that lacks its command echo shows a warning and stops the whole read, so the later
    ''' queries and RefreshControls are skipped.
    ''' </summary>
    Private Sub GetComDataFromDevice()
        Dim data As String = ""
        Dim lines() As String
        Dim tmp() As Char
        Dim spl As String
        Dim spl_str() As Char
        Dim separators As Char() = New Char() {vbLf}

        Dim commvalues() As String
        Dim comm2values() As String
        Dim modvalues() As String
        ' Example: the reply "S-COM2=19200,N,1" splits into "S-COM2", "19200", "N", "1", so index
        ' 1 is the baud rate, index 2 the parity and index 3 the stop bits.
        spl = ",=" & separators

        tmp = spl.ToCharArray

        AppUtils.Comm.SendCommandGetResponse(COM0_COMMAND, data, "> ", False, 0, -1, False, True)
        If InStr(data, COM0_COMMAND) = 0 Then
            MessageBox.Show(MLString.ml_string(1344, "There was an error reading communication settings from the device."), resStrings.GetString(MLString.ml_string(1345, "Error Reading Device Communication Settings")), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Carriage returns are removed here but become spaces in the later replies. The Trim on
        ' each value discards those spaces.
        lines = data.Trim.Replace(vbCr, "").Split(tmp)
        If lines.Length >= 3 Then
            _com0Baud = lines(1).Trim
        End If

        'comm2
        data = ""
        AppUtils.Comm.SendCommandGetResponse(COM2_COMMAND, data, "> ", False, 0, -1, False, True)
        If InStr(data, COM2_COMMAND) = 0 Then
            MessageBox.Show(MLString.ml_string(1344, "There was an error reading communication settings from the device."), MLString.ml_string(1345, "Error Reading Device Communication Settings"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        comm2values = data.Trim.Replace(vbCr, " ").Split(tmp)
        If comm2values.Length >= 3 Then
            _com2Baud = comm2values(1).Trim
            _com2Parity = comm2values(2).Trim
            _com2StopBits = comm2values(3).Trim
        End If


        'modbus
        'SG-MODBUS2
        data = ""
        AppUtils.Comm.SendCommandGetResponse(MODBUS2_COMMAND, data, "> ", False, 0, -1, False, True)
        If InStr(data, MODBUS2_COMMAND) = 0 Then
            MessageBox.Show(MLString.ml_string(1344, "There was an error reading communication settings from the device."), MLString.ml_string(1345, "Error Reading Device Communication Settings"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        modvalues = data.Trim.Replace(vbCr, " ").Split(tmp)
        If modvalues.Length >= 2 Then
            _com2Address = modvalues(1).Trim
            _com2TimeDelay = modvalues(2).Trim
        End If


        ' Runs only when all three replies were accepted.
        RefreshControls()
    End Sub
    ''' <summary>
    ''' FindString returns -1 when the text is not in the list, which leaves that combo without a
    ''' selection. Parity "O" maps to Odd and "E" to Even. Any other letter, including "N" or a
    ''' value never read, shows None.
    ''' </summary>
    Private Sub RefreshControls()
        cboCom0Baud.SelectedIndex = cboCom0Baud.FindString(_com0Baud)
        cboCom2Baud.SelectedIndex = cboCom2Baud.FindString(_com2Baud)
        'parity
        If _com2Parity = "O" Then
            cboCom2Parity.SelectedIndex = 1
        ElseIf _com2Parity = "E" Then
            cboCom2Parity.SelectedIndex = 2
        Else
            cboCom2Parity.SelectedIndex = 0
        End If
        cboCom2StopBits.SelectedIndex = cboCom2StopBits.FindString(_com2StopBits)
        txtCom2Address.Text = _com2Address
        txtCom2TimeDelay.Text = _com2TimeDelay
    End Sub
    ''' <summary>
    ''' Takes the fifth dot-separated field of the cached firmware revision as an integer. Below 5,
    ''' the Modbus TCP link and checkbox are disabled. A string with fewer than five fields throws,
    ''' which DeviceComConfig_Load catches and logs.
    ''' </summary>
    Public Sub InitControlsByCC()
        Dim firmware_rev As String = AppUtils.Settings("FIRMWARE")("2").Current
        Dim stmp() As String

        stmp = firmware_rev.Split(".")
        Dim rev As Integer = stmp(4)
        If rev < 5 Then
            Me.LinkLabel3.Enabled = False
            Me.uiModTCP.Enabled = False

        End If


    End Sub
    ''' <summary>
    ''' Undoes InitControlsByCC by enabling both TCP controls again.
    ''' </summary>
    Public Sub ReInitControlsByCC()
        Me.LinkLabel3.Enabled = True
        Me.uiModTCP.Enabled = True


    End Sub
    ''' <summary>
    ''' Any exception during the firmware check or the device read is written to the log and is not
    ''' shown to the user.
    ''' </summary>
    Private Sub DeviceComConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControlsByCC()
            InitDeviceComParameters()
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub

    Private Sub cboBAUD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCom0Baud.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Sends changes in a fixed order: the TCP bit (then "save all"), the Modbus address/delay, the
    ''' COM2 line settings, and COM0 last. A user without Global access who fails the password
    ''' prompt gets a message and the form closes before anything is sent.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim response As String = ""
        Dim currentlevel As Communications.PasswordAccessLevel = AppUtils.Comm.GetDeviceAccessLevel
        Dim tcp_value As Integer = CInt(Me.uiModTCP.CheckState)
        If currentlevel <> Communications.PasswordAccessLevel.Global Then
            'get the current password from the user
            If Not (AppUtils.Comm.AskUserForPassword(AppScreens.MainMDI)) Then
                MessageBox.Show("You do not have permission to update device information.", "Device ID Info Not Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If


        End If

        Dim comm As Communications = AppUtils.Comm

        ' Compares the "0"/"1" text saved at load with the current state. When it differs, the
        ' setting is raised or lowered by 64 on the device and in the local settings cache, then
        ' "save all" is sent.
        If (Me._prevalue <> Me.uiModTCP.CheckState) Then
            Dim strvalue As String
            If tcp_value = 1 Then
                strvalue = AppUtils.Settings("NET")("10").Current + 64
                comm.EditSetting("NET", "10", "", strvalue, True, False)
                AppUtils.UpdateStatusBar(sender, "", "")
                AppUtils.Settings("NET")("10").Current = strvalue
            Else
                strvalue = AppUtils.Settings("NET")("10").Current - 64
                comm.EditSetting("NET", "10", "", strvalue, True, False)
                AppUtils.UpdateStatusBar(sender, "", "")
                AppUtils.Settings("NET")("10").Current = strvalue

            End If
            comm.SendCommandGetResponse("save all", response, ">", False, 0, -1, False, True)
        End If
        comm = Nothing
        Dim command As String
        ' A list left without a choice (a failed read, or a value the list lacks) keeps the
        ' device's value.
        Dim com0Baud As String = If(CStr(Me.cboCom0Baud.SelectedItem), Me._com0Baud)
        Dim com2Baud As String = If(CStr(Me.cboCom2Baud.SelectedItem), Me._com2Baud)
        ' Only the first letter is sent, so None, Odd and Even become N, O and E, matching the
        ' letters the device reports.
        Dim com2Parity As String = Microsoft.VisualBasic.Mid$(If(CStr(Me.cboCom2Parity.SelectedItem), Me._com2Parity), 1, 1)
        Dim com2StopBits As String = If(CStr(Me.cboCom2StopBits.SelectedItem), Me._com2StopBits)
        ' _com2Changed is set by any successful validation of the address or delay box, even if
        ' the text is unchanged, so tabbing through either box makes OK resend both values.
        If Me._com2Changed Then

            'send command first
            command = MODBUS2_COMMAND & "=" & Me._com2Address & ", " & Me._com2TimeDelay
            AppUtils.Comm.SendCommandGetResponse(command, response, "> ", False, 0, -1, False, True)
            'On the DECS-400 the response came back as S-COM2=19200,N,1, which caused an error to be displayed.
            If InStr(UCase(response), UCase(command)) = 0 Then
                'there was an error configuring the device. warn user and close the form right away
                MessageBox.Show(resStrings.GetString(MLString.ml_string(1346, "There was an error updating device parameters for COM 2.")), resStrings.GetString(MLString.ml_string(1347, "Parameters for COM 2 Not Updated")), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        End If
        'send the commands only if changes were detected
        If (Me._com2Baud <> com2Baud) Or (Me._com2Parity <> com2Parity) Or (Me._com2StopBits <> com2StopBits) Then

            'send command first
            command = COM2_COMMAND & "=" & com2Baud & "," & com2Parity & "," & com2StopBits
            ' Example: the device reported 19200, N, 1 and the user picked Even. "E" differs from
            ' "N", so "S-COM2=19200,E,1" is sent. The echo check ignores case.
            AppUtils.Comm.SendCommandGetResponse(command, response, "> ", False, 0, -1, False, True)
            'On the DECS-400 the response came back as S-COM2=19200,N,1, which caused an error to be displayed.
            If InStr(UCase(response), UCase(command)) = 0 Then
                'there was an error configuring the device. warn user and close the form right away
                MessageBox.Show(resStrings.GetString(MLString.ml_string(1346, "There was an error updating device parameters for COM 2.")), resStrings.GetString(MLString.ml_string(1347, "Parameters for COM 2 Not Updated")), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        End If

        'send the commands only if changes were detected
        If (Me._com0Baud <> com0Baud) Then
            ' COM0 is handled after the COM2 and Modbus writes because a successful change here
            ' disconnects the link. The reply is read until "BAUD" appears.
            command = COM0_COMMAND & "=" & com0Baud
            AppUtils.Comm.SendCommandGetResponse(command, response, "BAUD", False, 0, -1, False, True)
            ' InStr returns a nonzero position when the text is found, which counts as True. The
            ' new baud rate is then saved into the local connection settings, so the next
            ' connection uses the rate the device now expects.
            If InStr(UCase(response), "CHANGE COMM0") Then
                MessageBox.Show(MLString.ml_string(1348, "Changing Baud rate on Com 0.") & "  " & MLString.ml_string(1349, "Reconnection Required."), MLString.ml_string(1350, "Closing Connection"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AppUtils.Comm.Disconnect()
                AppUtils.Comm.EnableDisableOptions()
                AppUtils.Comm.CommSettings.BAUD = com0Baud
                AppUtils.Comm.CommSettings.Save()

            Else
                'there was an error configuring the device. warn user and close the form right away
                MessageBox.Show(MLString.ml_string(1351, "There was an error updating device parameters for COM 0"), MLString.ml_string(1352, "Parameters for COM 0 Not Updated"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' When validation reports no error, the trimmed text replaces the stored address and flags the
    ''' Modbus pair for sending on OK.
    ''' </summary>
    Private Sub txtCom2Address_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCom2Address.Validating
        AppUtils.Control.ValidateControl(txtCom2Address, True)
        If Not (AppUtils.Control.FocusedControl.ValidationError) Then
            Me._com2Address = Me.txtCom2Address.Text.Trim
            Me._com2Changed = True
        End If
    End Sub

    Private Sub txtCom2TimeDelay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCom2TimeDelay.Validating
        AppUtils.Control.ValidateControl(txtCom2TimeDelay, True)
        If Not (AppUtils.Control.FocusedControl.ValidationError) Then
            Me._com2TimeDelay = Me.txtCom2TimeDelay.Text.Trim
            Me._com2Changed = True
        End If
    End Sub

    Private Sub txtCom2TimeDelay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCom2TimeDelay.GotFocus
        Me.txtCom2TimeDelay.SelectAll()

    End Sub

    Private Sub txtCom2Address_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCom2Address.GotFocus
        txtCom2Address.SelectAll()
    End Sub

    Private Sub txtCom2Address_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCom2Address.TextChanged

    End Sub

    ''' <summary>
    ''' Double-clicking shows the accepted range, 0 to 247, as a hint.
    ''' </summary>
    Private Sub txtCom2Address_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCom2Address.DoubleClick
        MessageBox.Show(MLString.ml_string(1353, "Valid Range is 0 - 247."), MLString.ml_string(1354, "Valid Range"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub txtCom2TimeDelay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCom2TimeDelay.DoubleClick
        MessageBox.Show(MLString.ml_string(1355, "Valid Range is 10ms - 200ms in 10ms increments."), MLString.ml_string(1354, "Valid Range"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Replaces list items by index, so the baud lists must already hold five entries, the parity
    ''' list three and the stop bits list two, each in the order written here.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(114, "DeviceComConfig")
        Me.btnCancel.Text = MLString.ml_string(828, "Cancel")
        Me.btnOK.Text = MLString.ml_string(1, "OK")
        cboCom0Baud.Items.Item(0) = MLString.ml_string(2003, "19200")
        cboCom0Baud.Items.Item(1) = MLString.ml_string(2004, "9600")
        cboCom0Baud.Items.Item(2) = MLString.ml_string(2005, "4800")
        cboCom0Baud.Items.Item(3) = MLString.ml_string(2006, "2400")
        cboCom0Baud.Items.Item(4) = MLString.ml_string(2007, "1200")
        cboCom2Baud.Items.Item(0) = MLString.ml_string(2003, "19200")
        cboCom2Baud.Items.Item(1) = MLString.ml_string(2004, "9600")
        cboCom2Baud.Items.Item(2) = MLString.ml_string(2005, "4800")
        cboCom2Baud.Items.Item(3) = MLString.ml_string(2006, "2400")
        cboCom2Baud.Items.Item(4) = MLString.ml_string(2007, "1200")
        cboCom2Parity.Items.Item(0) = MLString.ml_string(1899, "None")
        cboCom2Parity.Items.Item(1) = MLString.ml_string(1969, "Odd")
        cboCom2Parity.Items.Item(2) = MLString.ml_string(1970, "Even")
        cboCom2StopBits.Items.Item(0) = MLString.ml_string(2008, "1")
        cboCom2StopBits.Items.Item(1) = MLString.ml_string(2009, "2")
        Me.Label1.Text = MLString.ml_string(829, "Baud Rate")
        Me.Label2.Text = MLString.ml_string(117, "Baud Rate")
        Me.Label3.Text = MLString.ml_string(118, "Parity")
        Me.label4.Text = MLString.ml_string(119, "Stop bits")
        Me.label5.Text = MLString.ml_string(120, "Address")
        Me.label6.Text = MLString.ml_string(121, "Response Time Delay (ms)")
    End Sub
End Class
