' Preserves a unit's settings across a firmware reload. It reads every setting and the MAC octets
' from the device, makes the user save them to a .de4x file, disconnects, and runs an external
' loader, waiting until it closes. It then reconnects over RS-232 and writes the saved settings
' back. UploadAllSettings does the write-back behind a firmware-field check and a serial-number
' dialog, and the File menu can also start it on its own. FactorySettings.Init runs on Load, and
' FactorySettings.Remove runs after the calibration writes or when the form closes.
Option Explicit On
Public Class NVRAMUpgrade
    ''' <summary>
    ''' One filter string serves both the save dialog in the upgrade flow and the open dialog in
    ''' UploadAllSettings, which passes it through ml_string first.
    ''' </summary>
    Private Const filter As String = "DECS400 NVRAM File (*.de4x)|*.de4x"
    Private WithEvents FactorySettings As New Factory
    Private _deviceSerialNum As String = ""
    Private _fileCC As String = ""
    Private Sub NVRAMUpgrade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FactorySettings.Init()

    End Sub

    ''' <summary>
    ''' The path is fixed rather than looked up: 32-bit programs install under Program Files (x86)
    ''' on 64-bit Windows. The caller checks that the file exists before starting it.
    ''' </summary>
    Private Function BESTloadLocation() As String
        'get location of bestload.exe depending on 32 or 64 bit operating system
        If Environment.Is64BitOperatingSystem Then
            Return "C:\Program Files (x86)\Northbrook Controls\BESTload\Bestload.exe"
        Else
            Return "C:\Program Files\Northbrook Controls\BESTload\Bestload.exe"
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the serial-number dialog returns OK. If the user answers No to
    ''' re-entry, it returns False. After Yes, the loop repeats because result still holds Cancel. A
    ''' dialog result other than OK or Cancel ends the loop, and the function falls through to
    ''' Boolean's default, False.
    ''' </summary>
    Private Function DoSNVerification() As Boolean
        Dim result As DialogResult = Windows.Forms.DialogResult.Cancel
        While result = Windows.Forms.DialogResult.Cancel
            result = SerialNumberMessage.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                Dim res As DialogResult = MessageBox.Show(ml_string(3453, "The serial number entered does not match the serial number saved from the device.  Please check that the unit serial number has been entered correctly (ex. H00960400).  The serial number can be located on the front label of the DECS-400. If the serial number verification continues to fail, contact Technical Support at support@manufacturer.example. ") & vbCrLf & vbCrLf _
                                                        & ml_string(3454, "Do you want to re-enter the serial number?"), ml_string(3455, "Serial Number Mismatch!"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If res = Windows.Forms.DialogResult.No Then
                    MessageBox.Show(ml_string(3481, "To avoid restarting the upgrade, a .de4x upgrade file can be uploaded from the File menu on this screen.  Serial number verification will again be required."), ml_string(3457, "Upgrade Cancelled"))
                    Return False
                End If
            End If
        End While
    End Function

    ''' <summary>
    ''' Runs after EditFactorySettings and before EditAllSettings in UploadAllSettings. Each command
    ''' waits for the "&gt;" prompt, and no reply is inspected. Spaces are stripped from the stored
    ''' SG-IP value, so "00 1A" is sent as "001A".
    ''' </summary>
    Private Sub SendAdditionalFactorySettingsAndSave()
        'Send SG-IP to prevent device from sleeping in low power
        AppUtils.Comm.SendCommandGetResponse("SG-IP1=" + AppUtils.Settings("SG-IP")("1").Current.Replace(" ", ""), "", ">", False, 0, -1, False, True)
        'Send SSET to verify software is live - don't send --- if 1st option
        AppUtils.Comm.SendCommandGetResponse("SSET=" + AppUtils.Settings("FIRMWARE")(5).Current.Trim, "", ">", False, 0, -1, False, True)
        'send save drvcal
        AppUtils.Comm.SendCommandGetResponse("save drvcal", "", ">", False, 0, -1, False, True)
        'send save calib
        AppUtils.Comm.SendCommandGetResponse("save calib", "", ">", False, 0, -1, False, True)
    End Sub

    ''' <summary>
    ''' Example: the reply "SG-IP1=0 1A 2B C 4D 5" followed by CR LF splits at "=" and then at LF to
    ''' leave "0 1A 2B C 4D 5" plus a CR. Trimming the CR and splitting on spaces gives six tokens.
    ''' Single-digit tokens are zero-padded, giving "001A2B0C4D05", which is stored in SG-IP "1".
    ''' </summary>
    Private Sub ReadMacAddress()
        Try
            Dim firstSplit(0) As Char
            Dim response As String = ""
            AppUtils.Comm.SendCommandGetResponse("SG-IP1", response, ">", False, 0, -1, False, True)
            firstSplit(0) = "="c
            Dim secondSplit(0) As Char
            secondSplit(0) = CChar(vbLf)
            ' An empty reply or one containing "?" leaves the stored SG-IP value untouched. The
            ' same happens when an exception is caught below.
            If Not response = String.Empty And Not response.Contains("?") Then
                Dim sa As String()
                sa = response.Split(firstSplit)
                sa = sa(1).Split(secondSplit)

                Dim macOctets As String = ""
                'compile an array of octet 
                Dim separators As Char() = New Char() {" "c}
                Dim macInHex As String()
                macInHex = sa(0).TrimEnd(CChar(vbCr)).Split(separators)

                'pad single hex digits with a leading zero
                Dim token As String
                For Each token In macInHex
                    ' Empty tokens from doubled spaces and a lone CR token are skipped. A CR that
                    ' is attached to the last octet is trimmed before the split.
                    If token = "" Or token = vbCr Then
                        Continue For
                    Else
                        If token.Length = 1 Then
                            macOctets += "0" + token
                        Else
                            macOctets += token
                        End If
                    End If
                Next
                ' The octets are stored without separators, which is the form
                ' SendAdditionalFactorySettingsAndSave later sends back.
                AppUtils.Settings("SG-IP")("1").Current = macOctets
            End If

        Catch ex As Exception
            ' The error is logged and shown but not rethrown, so the upgrade flow carries on with
            ' whatever SG-IP value was already stored.
            AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The flow runs in this order: confirm, read all settings and the MAC, save a backup file,
    ''' confirm again, disconnect, and run the loader while blocking. It then reconnects and calls
    ''' UploadAllSettings. Cancelling, a failed save or a missing loader re-enables the controls and
    ''' exits before the device link is closed.
    ''' </summary>
    Private Sub btnDownloadAllSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadAllSettings.Click
        Try
            With AppUtils.Comm
                If .IsConnected Then
                    'explain process of upgrade
                    Dim result As DialogResult = MessageBox.Show(ml_string(3458, "This upgrade is to be performed as a precaution to a possible failure of the DECS-400 Non-volatile RAM.  The time to complete the upgrade is approximately 15 minutes.  Please note that the following input will be required to perform the upgrade.") + _
                                                                 vbNewLine + vbNewLine + _
                                                                 ml_string(3459, "- Device verification will be required by entering the serial number of the unit being upgraded.") + _
                                                                 vbNewLine + vbNewLine + _
                                                                 ml_string(3460, "- A firmware package file that is version 1.10.00 or later will be needed to perform the firmware upload.") + _
                                                                 vbNewLine + vbNewLine + _
                                                                 ml_string(3461, "Do you want to proceed with the upgrade?"), ml_string(3462, "NVRAM Upgrade Notice"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)

                    If result = Windows.Forms.DialogResult.Yes Then
                        ' Both entry points are disabled so an upload from the File menu cannot
                        ' start while this sequence is running.
                        btnDownloadAllSettings.Enabled = False
                        FileToolStripMenuItem.Enabled = False

                        'read all settings from device
                        .ReadAllSettings(AppScreens.MainMDI)
                        'Read mac address to settings array
                        'Call ReadMacAddress if ARM, no IP address in ARM (SG-IP) -- save mac address instead of skipping

                        ReadMacAddress()

                        'get and store serial number of unit from communications
                        AppUtils.Settings("FIRMWARE")(5).Access = "F"
                        _deviceSerialNum = AppUtils.Settings("FIRMWARE")(5).Current
                        ' The backup snapshot holds the live settings object and the logic data
                        ' read from the device just above.
                        Dim MyFileSettings As New AppSettingsFile(GetPCVersion(Application.ProductVersion))
                        Dim LangModule As String
                        MyFileSettings.Settings = AppUtils.Settings
                        MyFileSettings.Logic = AppUtils.Logic.LogicData
                        Dim fn As String = ""
                        MessageBox.Show(ml_string(3463, "A settings file will be saved in case of a disruption in the upgrade."), ml_string(3464, "Save All Settings"))
                        ' The upgrade goes on only once the settings file is saved; a cancelled or
                        ' failed save stops it here, as a cancel below does.
                        fn = AppUtils.FileIO.SaveFile(Me, MyFileSettings, filter, "", True)
                        AppUtils.FileIO.UpdateLog(fn, "")

                        ' Access returns to "N" immediately after the save attempt, before the
                        ' success check, so it is restored whether the save succeeded or not.
                        AppUtils.Settings("FIRMWARE")(5).Access = "N"
                        If Not fn.StartsWith(Persistence.SAVE_SUCCESS) Then
                            btnDownloadAllSettings.Enabled = True
                            FileToolStripMenuItem.Enabled = True
                            Exit Sub
                        End If

                        ' The result becomes a suffix on the prompt below. "E" adds nothing, while
                        ' "R" and "F" name the language module the user must load as well.
                        Select Case AppUtils.UnitStyleCodes.FLM
                            Case "R"
                                LangModule = ml_string(3465, " with Russian Language Module")
                            Case "F"
                                LangModule = ml_string(3466, " with French Language Module")
                            Case "E"
                                LangModule = ""
                        End Select

                        'ask the user to prepare for device programming (while there are fewer questions).  Make sure the other packages have been selected.
                        Dim dlgres As DialogResult = DialogResult.Cancel
                        ' The prompt repeats until the user clicks OK. Cancel asks for
                        ' confirmation: Yes aborts with the controls re-enabled, and No shows the
                        ' prompt again.
                        While dlgres = Windows.Forms.DialogResult.Cancel
                            dlgres = MessageBox.Show(ml_string(3467, "To continue the upgrade, communications in BESTCOMS will close. Proceed to use BESTload to upload the firmware package file") + LangModule + _
                                                     ml_string(3468, ". Once the firmware upload is complete, close BESTload. A serial number verification will then be required to complete the upgrade."), ml_string(3469, "Continue Upgrade"), MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                            If dlgres = Windows.Forms.DialogResult.Cancel Then
                                'Allow the user to cancel the upgrade if they want (after allowing one time to review the options)
                                Dim Killres As DialogResult = MessageBox.Show(ml_string(3470, "Are you sure you want to cancel the upgrade?"), ml_string(3471, "Cancel Upgrade?"), _
                                                                              MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If Killres = Windows.Forms.DialogResult.Yes Then
                                    btnDownloadAllSettings.Enabled = True
                                    FileToolStripMenuItem.Enabled = True
                                    Exit Sub
                                End If
                            End If
                        End While
                        ' The device link is closed here, as the prompt tells the user, before the
                        ' loader is looked for or started.
                        .Disconnect()

                        'start BESTload
                        Dim myProcess As New Diagnostics.Process
                        Dim exitCode As Integer = -1
                        Dim processId As Integer
                        Dim strExe As String = ""

                        strExe = BESTloadLocation()
                        ' If the loader is missing, the link is already closed, so the user has to
                        ' restart the upgrade, as the message says.
                        If Not System.IO.File.Exists(strExe) Then
                            MessageBox.Show(ml_string(3472, "BESTload was not found. Please verify BESTload is installed and restart the upgrade."))
                            btnDownloadAllSettings.Enabled = True
                            FileToolStripMenuItem.Enabled = True
                            Exit Sub
                        End If

                        myProcess = Diagnostics.Process.Start(strExe)
                        processId = myProcess.Id
                        ' WaitForExit blocks the UI thread until the loader closes, so HasExited
                        ' is true when the next check runs.
                        myProcess.WaitForExit()
                        'BestLoad wait for exit
                        If myProcess.HasExited Then
                            exitCode = myProcess.ExitCode
                            ' The reconnect always uses RS-232, with the port name and baud rate
                            ' still held in CommSettings.
                            .Connect(Global.Communications.ICommunicationPort.ConnectionMethod.SerialRS232, "", .CommSettings.PortName, CInt(.CommSettings.BAUD))
                            ' If the write-back returns False, the form stays open, so the user
                            ' can retry with the .de4x upload in the File menu.
                            If UploadAllSettings() Then
                                MessageBox.Show(ml_string(3475, "The upgrade was successful!"), ml_string(3476, "Upgrade Complete!"))
                                AppUtils.Comm.Disconnect()
                                Me.Close()
                            End If
                        End If
                    End If
                Else
                    MessageBox.Show(ml_string(3477, "Not connected to device."))
                    Me.Close()
                End If

            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
        ' This also runs after Me.Close and after a caught exception, so the controls are never
        ' left disabled by this handler.
        btnDownloadAllSettings.Enabled = True
        FileToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' This is for when there is an unsuccessful download to NVRAM to give the user the option to upload again
    ''' A confirmation promt should be displayed to ask the user if he really wants to upload.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function UploadAllSettings() As Boolean
        ' Returns True only if a file was opened, the device is connected, the firmware field
        ' check passes, serial verification passes and every write finished without an exception.
        ' The early exit on old firmware returns False, the Boolean default. Every path goes
        ' through the Finally block.
        Dim file As AppSettingsFile
        Dim filename As String = ""
        Dim fil As String = ml_string(3478, filter)
        Try

            file = New AppSettingsFile(GetPCVersion(Application.ProductVersion))
            file.Settings = AppUtils.Settings
            ' Metering is halted during the load and writes. Finally clears MasterStopMetering and
            ' turns metering back on only if the link is still up.
            AppUtils.Comm.MeteringDisabled = True
            AppUtils.Comm.MasterStopMetering = True
            btnDownloadAllSettings.Enabled = False
            FileToolStripMenuItem.Enabled = False

            filename = AppUtils.FileIO.OpenFile(Me, file, fil, "", True)

            ' OpenFile reports a cancel through text in its returned string, not through a
            ' separate flag.
            If filename.Contains("Cancel") Then
                btnDownloadAllSettings.Enabled = True

                FileToolStripMenuItem.Enabled = True
                Return False
            End If

            _deviceSerialNum = AppUtils.Settings("FIRMWARE")(5).Current

            If AppUtils.Comm.IsConnected Then
                ' The fifth dot-separated field of FIRMWARE setting 2 decides the version gate, so
                ' that value needs at least five fields. Example: a fifth field of "08" becomes 8,
                ' which is below 9, so the upload is cancelled. A field of "10" passes and also
                ' meets the test of 6 or more below.
                Dim subStrings As String() = AppUtils.Settings("FIRMWARE")(2).Current.Split("."c)
                Dim version As String
                ' Move device serial number to file serial number
                AppUtils.Settings("FIRMWARE")(5).Current = _deviceSerialNum

                version = CInt(subStrings(4)).ToString
                If CDbl(version) < 9 Then
                    MessageBox.Show(ml_string(3473, "The firmware that is loaded is a version before 1.10.00 and does not correct the NVRAM failure."), ml_string(3474, "Upgrade Cancelled!"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    btnDownloadAllSettings.Enabled = True
                    FileToolStripMenuItem.Enabled = True
                    Exit Function
                End If

                ' Serial verification comes after the firmware check and before any writes, so a
                ' mismatch leaves the device unchanged.
                If Not DoSNVerification() Then
                    btnDownloadAllSettings.Enabled = True
                    FileToolStripMenuItem.Enabled = True
                    Return False
                End If

                ' While SendLogicCmdFlag is set, the calibration values go first, then SG-IP, SSET
                ' and the two save commands, then all other settings, then the PLC edit. The flag
                ' is cleared afterwards.
                AppScreens.MainMDI.SendLogicCmdFlag = True
                EditFactorySettings()
                SendAdditionalFactorySettingsAndSave()
                AppUtils.Comm.EditAllSettings(AppScreens.MainMDI)

                If CDbl(version) >= 6 Then
                    AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=0", "", ">", False, 0, -1, False, True)
                End If
                AppScreens.MainMDI.SendLogicCmdFlag = False

                'Update settings that have "Off On" style to not redlined - issue with NVRAM upgrade
                Dim sysConfigScn As SysConfigForm

                ' The configuration screen is fetched from the screen registry by name and cast to
                ' SysConfigForm. Its limiter settings are refreshed after the upload, and UEL
                ' curve selection is handled afterwards.
                sysConfigScn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
                sysConfigScn.LimiterSettings()
                AppUtils.Special.HandleUELCurveSelectionFromFileOrUpload()

            Else
                btnDownloadAllSettings.Enabled = True
                FileToolStripMenuItem.Enabled = True
                Return False
            End If

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
            MessageBox.Show(ml_string(3452, "An error occurred when attempting to open the file.") + vbCrLf + vbCrLf + ml_string(1382, "Cause:  ") + ex.Message, ml_string(1380, "Open File ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            btnDownloadAllSettings.Enabled = True
            FileToolStripMenuItem.Enabled = True
            file = Nothing
            AppUtils.Comm.MasterStopMetering = False
            If AppUtils.Comm.IsConnected Then
                AppUtils.Comm.MeteringDisabled = False
            End If
        End Try

        Return True
    End Function

    ''' <summary>
    ''' If a CALIB group is present, 38 calibration entries are written to the device: 1–12,
    ''' 101–106, 151–162, 201–204 and 700–703. The loop has no Exit For, so this happens once for
    ''' each matching key.
    ''' </summary>
    Private Sub EditFactorySettings()
        Dim item As DictionaryEntry
        For Each item In AppUtils.Settings
            If item.Key = "CALIB" Then
                'Loop through Calib settings and write settings to device
                For i As Integer = 1 To 12
                    AppUtils.Comm.EditSetting("CALIB", i.ToString, "", "", False, True)
                Next
                For i As Integer = 101 To 106
                    AppUtils.Comm.EditSetting("CALIB", i.ToString, "", "", False, True)
                Next
                For i As Integer = 151 To 162
                    AppUtils.Comm.EditSetting("CALIB", i.ToString, "", "", False, True)
                Next
                For i As Integer = 201 To 204
                    AppUtils.Comm.EditSetting("CALIB", i.ToString, "", "", False, True)
                Next
                For i As Integer = 700 To 703
                    AppUtils.Comm.EditSetting("CALIB", i.ToString, "", "", False, True)
                Next
            End If

        Next
        ' Remove runs whether or not a CALIB group was found.
        FactorySettings.Remove() 'Remove the factory settings.
    End Sub

    ''' <summary>
    ''' Runs only the write-back half of the upgrade, using a file the user picks. The firmware
    ''' check and serial verification still apply. On success, the link is closed and the form
    ''' shuts.
    ''' </summary>
    Private Sub Uploadde4xFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uploadde4xFileToolStripMenuItem.Click
        If UploadAllSettings() Then
            MessageBox.Show(ml_string(3475, "The upgrade was successful!"), ml_string(3476, "Upgrade Complete!"))
            AppUtils.Comm.Disconnect()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' On close, the factory settings are removed only when a CALIB group exists. If Remove already
    ''' ran after an upload, it runs a second time here.
    ''' </summary>
    Private Sub NVRAMUpgrade_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim item As DictionaryEntry
        For Each item In AppUtils.Settings
            If item.Key = "CALIB" Then
                FactorySettings.Remove() 'Remove the factory settings.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets each caption through ml_string, using a string id and the English fallback text
    ''' shown.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()
        '
        'NVRAMUpgrade
        '
        Me.Text = ml_string(3435, "NVRAM Upgrade")
        '
        'btnDownloadAllSettings
        '
        Me.btnDownloadAllSettings.Text = ml_string(3448, "Upgrade")
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Text = ml_string(3443, "File")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Text = ml_string(3444, "MenuStrip1")
        '
        'Uploadde4xFileToolStripMenuItem
        '
        Me.Uploadde4xFileToolStripMenuItem.Text = ml_string(3442, "Upload .de4x file")
    End Sub

End Class
