' Runs an ASCII command dialogue with a DECS-400 unit over serial, Ethernet or a dialed modem, and
' every command goes out through DecsASCIIProtocol's SendCommandGetResponse. Connect opens the
' port and runs the modem dial script when needed. It then reads firmware info and hands off to
' FirmwareVersionAccepted, which asks for a password, reads every setting and starts the meter
' thread. Reads and edits build text commands from each Setting's table, address and access code,
' parse the echoed reply into AppObjects.AppUtils.Settings, and roll a refused edit back through
' RestoreDataToPreValue. Bulk operations wrap their per-item loops in before/after helpers that
' refresh ranges, logic, data logs and screens, and end with FinalizeReading. Shared flags such as
' _modemConnection, _modemConnectionSuccessful, _itemRestored, PasswordOK and CommandActive carry
' state between these steps, and Disconnect stops metering before it saves, logs out and hangs up.
#Region " Imports "

Imports Basler.Utilities.KeyToHex

Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Timers
Imports System.Threading
Imports System.Security
Imports System.Security.Principal

Imports Communications
Imports DECSLibrary

#End Region

Public Class Communications
    Inherits DECS.DecsASCIIProtocol

#Region " Constants "

    ''' <summary>
    ''' Applied to the meter thread in CreateMeterThread before the thread starts, so the polling
    ''' thread carries a fixed name and runs at the lowest scheduling priority.
    ''' </summary>
    Public Const METER_THREAD_NAME As String = "METER_THREAD"
    Public Const METER_THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest

    ''' <summary>
    ''' ParseData_LOGIN searches the reply to "login" for this substring, and its presence anywhere
    ''' in the reply is enough to set PasswordOK.
    ''' </summary>
    Public Const LOGIN_OK As String = "ACCESS GRANTED"
    Public Const LOGIN_CANCEL As String = "Cancel"
    ''' <summary>
    ''' ParseDataPasswordChange matches this after upper-casing both sides, so "Changed" or
    ''' "CHANGED" anywhere in the reply counts as success.
    ''' </summary>
    Public Const PASSWORD_CHANGE_OK As String = "changed"

    ''' <summary>
    ''' Caption for every failed-dial message box in ParseDataModem except the busy case, which uses
    ''' its own caption.
    ''' </summary>
    Public Const MODEM_CONN_UNSUCCESSFUL As String = "Modem connection unsuccessful!"

    Private Const _UNIT_UTILIZATION As Integer = 60
    Private Const _NUM_OF_BITS_PER_BYTE As Integer = 10
    Private Const _MAX_NUM_OF_CHARS As Integer = 2000

#End Region

#Region " Declarations "

#Region "RefreshScreens"
    Public Event RefreshScreens(ByVal p_ScreenIndex As Integer)
    Public Event RefreshSetpointsRequired()
#End Region

    Public Access As DataAccess
    Public ErrorMsgs As ErrorMessages

    ''' <summary>
    ''' CreateMeterThread creates this thread paused and StartMetering releases it. StopMetering
    ''' pauses it, and DestroyMeterThread aborts it and sets it to Nothing, so the metering routines
    ''' check for Nothing before touching it.
    ''' </summary>
    Public MeterThread As Meter.MeterTask

    Public MeterTimerStopped As Boolean
    Public ReadRS232TimerStopped As Boolean

    Public CommSettings As New UserSettings.CommSettings()

    ''' <summary>
    ''' While this is True, StartMetering does nothing, so the meter thread stays paused even when
    ''' MeteringDisabled is set to False.
    ''' </summary>
    Public MasterStopMetering As Boolean = False
    ''' <summary>
    ''' Backing flag for MeteringDisabled; only that property's setter changes it, and always
    ''' together with starting or stopping metering.
    ''' </summary>
    Private _MeteringDisabled As Boolean

    ''' <summary>
    ''' Set by StopTimer and by _Timer_Elapsed; StopMetering's wait loop exits once it is True,
    ''' which bounds how long that loop can spin.
    ''' </summary>
    Dim _TimerStopped As Boolean
    ''' <summary>
    ''' Cleared at the start of each single edit and set only by RestoreDataToPreValue. A True value
    ''' tells EditSetting and EditStringSetting to skip their save and pcclear steps, because the
    ''' local value was rolled back.
    ''' </summary>
    Private _itemRestored As Boolean
    Private _passwordOK As Boolean
    Private _passwordChanged As Boolean
    ''' <summary>
    ''' True while the active link was opened by the modem branch of Connect. AskUserForPassword,
    ''' EditAllSettings and EditSetting check it to treat the session as read-only;
    ''' ActivateDiscovery clears it.
    ''' </summary>
    Private _modemConnection As Boolean
    ''' <summary>
    ''' Outcome of the dial attempt as judged by ParseDataModem; Disconnect reads it to decide
    ''' whether to save, log out and hang up.
    ''' </summary>
    Private _modemConnectionSuccessful As Boolean

    ''' <summary>
    ''' Selects which password command SendPasswordChange builds; any value other than Global or
    ''' Settings makes that method send nothing.
    ''' </summary>
    Private _desiredAccessLevel As PasswordAccessLevel = PasswordAccessLevel.Global

    Private _commMutex As New System.Threading.Mutex
    ''' <summary>
    ''' Set to True at the start of Disconnect; otherwise it changes only through the
    ''' MeterThreadFlag property.
    ''' </summary>
    Private _meter_thread_flag As Boolean = False

    Public RawInputBuffer() As Byte

#Region "Modem Settings"
    Public MAX_TIMEOUT As Integer = 75000
    Public MAX_MODEM_TIMEOUT As Integer = 950000
    Public ConnectionIsValidWaitTimeFactor As Integer = 3000
    Public BaudRateIsValidWaitTime As Integer = 250
    Public ModemHardFlowCtlEnable As Boolean = True
#End Region

    ''' <summary>
    ''' Raised by EditSetting around its send/parse step and around its table save, then lowered
    ''' again, to mark the lock-out of automatic thread communications described there.
    ''' </summary>
    Public CommandActive As Boolean = False

    Private WithEvents _tmrReadRS232Port As New System.Timers.Timer(1250)
    ''' <summary>
    ''' One-shot timeout for StopMetering. Its interval is replaced with MeterThread.WaitTime before
    ''' each use, and its Elapsed handler stops it and sets _TimerStopped. System.Timers.Timer
    ''' raises Elapsed on a thread-pool thread when no synchronizing object is set, so the flag can
    ''' change while StopMetering is pumping Application.DoEvents.
    ''' </summary>
    Private WithEvents _Timer As New System.Timers.Timer(1250)

#End Region

#Region " Inner Classes "

    ''' <summary>
    ''' Access codes compared with each Setting's Access text. They decide which items are read
    ''' ("R", "RW"), which are written ("RW", "W") and which go through the string routines ("RWS").
    ''' </summary>
    Public Structure DataAccess
        Public Const READ_ONLY As String = "R"
        Public Const WRITE_ONLY As String = "W"
        Public Const READ_WRITE As String = "RW"
        Public Const NO_ACCESS As String = "N"
        Public Const FILE_ONLY As String = "F"
        Public Const READ_WRITE_STRING As String = "RWS"
        Public Count As Integer
    End Structure

    ''' <summary>
    ''' Command words of the unit's ASCII protocol. ReadSetting and EditSetting build lines such as
    ''' "rpc TABLE addr=" or "epc TABLE addr=value" from them, and SendSaveTable builds "save
    ''' TABLE".
    ''' </summary>
    Public Structure DataCommands
        Public Const GF_VER As String = "gf-ver"
        Public Const VER As String = "ver"
        Public Const METER As String = "meter"
        Public Const [READ] As String = "rpc"
        Public Const [EDIT] As String = "epc"
        Public Const PCMETER As String = "pcmt"
        Public Const PCCHANGES As String = "pcsc"
        Public Const PCCLEAR As String = "pcclear"
        Public Const LOGIN As String = "login"
        Public Const LOGOUT As String = "exit"
        Public Const PASSWD_CHANGE As String = "passwd-g"
        Public Const PASSWD_CHANGE_SETTINGS As String = "passwd-s"
        Public Const SAVE_ALL As String = "save all"
        Public Const DEFAULT_ALL As String = "default all"
        Public Const SAVE As String = "save"
        Public Const READ_STRING As String = "-r"
        Public Const EDIT_STRING As String = "-e"
        Public Const ACCESS_LEVEL As String = "access"
        Public Count As Integer
    End Structure

    ''' <summary>
    ''' Parts of AT commands that the modem routines concatenate behind "AT"; for example "AT" &amp;
    ''' "&amp;F" requests factory defaults and "AT" &amp; "D" &amp; number dials.
    ''' </summary>
    Public Structure ModemCommands
        Public Const SEND_AT As String = "AT"
        Public Const SEND_VERBOSE As String = "V1"
        Public Const SEND_TERSE As String = "V0"
        Public Const DIAL_NUMBER As String = "D"
        Public Const DEFAULT_BAUD As String = "9600"
        Public Const SEND_REBOOT As String = "Z0"
        Public Const SEND_LOCAL_ECHO_OFF As String = "E0"
        Public Const SEND_ONLINE_ECHO_OFF As String = "F0"
        Public Const SEND_DISPLAY_RESULT_CODE As String = "Q0"
        Public Const SEND_RESULT_CODE_AFTER_OP As String = "X4"
        Public Const SEND_SPKR_ON As String = "M1"
        Public Const SEND_SPKR_VOL As String = "L3"
        Public Const SEND_FACTORY_DEFAULTS As String = "&F"
        Public Count As Integer
    End Structure

    Public Structure ModemResponses
        Public Const [OK] As String = "OK"
        Public Const [CONNECT] As String = "CONNECT"
        Public Const [RING] As String = "RING"
        Public Const [NO_CARRIER] As String = "NO CARRIER"
        Public Const [MODEM_ERROR] As String = "ERROR"
        Public Const [NO_DIAL_TONE] As String = "NO DIAL TONE"
        Public Const [BUSY] As String = "BUSY"
        Public Const [NO_ANSWER] As String = "NO ANSWER"
        Public Const CONNECT_9600 As String = "CONNECT 9600"
        Public Count As Integer
    End Structure

    Public Structure ErrorMessages
        Public Const BAD_CMD As String = "Bad Command"
        Public Const BAD_RANGE As String = "Out of Range"
        Public Const BAD_ADDR As String = "Out of Address"
        Public Const PASSREQD As String = "Password is required"
        Public Const BAD_PASSWD As String = "Wrong Password"
        Public Const BAD_MODE As String = "Rejected: Test Mode Required"
        Public Const TESTACTIVE As String = "Rejected: Test Mode Enabled"
        Public Const CALIBACTIVE As String = "Rejected: Calibration Enabled"
        Public Const NO_TREND_ERR As String = "No trending points available"
        Public Const ACCESS_LOST As String = "LOGIN TIME-OUT:  ACCESS LOST"
        Public Const READ_ONLY As String = "Read Only"
        Public Count As Integer
    End Structure

    Public Structure DataItem
        Public Table As String
        Public Index As String
    End Structure

    ''' <summary>
    ''' Numeric result codes the modem sends once DoModemConnection puts it in terse mode (V0).
    ''' ParseDataModem converts the trimmed reply with CInt and matches it against these, so a reply
    ''' of "12" selects CONNECT_9600.
    ''' </summary>
    Public Enum ModemResponseCodes As Integer
        OK = 0
        CONNECT = 1
        RING = 2
        NO_CARRIER = 3
        GENERAL_ERROR = 4
        CONNECT_1200 = 5
        NO_DIAL_TONE = 6
        BUSY = 7
        NO_ANSWER = 8
        CONNECT_0600 = 9
        CONNECT_2400 = 10
        CONNECT_4800 = 11
        CONNECT_9600 = 12         ' -------  Host Port Rates, bauds per second -------
        CONNECT_7200 = 13
        CONNECT_12000 = 14
        CONNECT_14400 = 15
        CONNECT_19200 = 16
        CONNECT_38400 = 17
        CONNECT_57600 = 18
        CONNECT_115200 = 19
        CONNECT_230400 = 20
        CONNECT_75TX_1200RX = 22
        CONNECT_1200TX_75RX = 23
        DELAYED = 24
        BLACKLISTED = 32
        FAX = 33
        DATA = 35
    End Enum

    ''' <summary>
    ''' GetDeviceAccessLevel reports one of these, using NotConnected when there is no link, and
    ''' DesiredAccessLevel holds one to choose the command SendPasswordChange sends.
    ''' </summary>
    Public Enum PasswordAccessLevel
        [Global]
        Settings
        Read_Only
        NotConnected
    End Enum

#End Region

#Region " Properties "

    Public ReadOnly Property ModemConnection() As Boolean
        Get
            Return _modemConnection
        End Get
    End Property

    ''' <summary>
    ''' True when the last single edit was rolled back to its previous value by
    ''' RestoreDataToPreValue.
    ''' </summary>
    Public ReadOnly Property ItemRestored() As Boolean
        Get
            Return _itemRestored
        End Get
    End Property

    ''' <summary>
    ''' Set by ParseData_LOGIN from the login reply. Cleared by AskUserForPassword before each
    ''' prompt and by ParseData_EDIT when a retry login is refused.
    ''' </summary>
    Public Property PasswordOK() As Boolean
        Get
            Return _passwordOK
        End Get
        Set(ByVal value As Boolean)
            _passwordOK = value
        End Set
    End Property

    Public Property PasswordChanged() As Boolean
        Get
            Return _passwordChanged
        End Get
        Set(ByVal value As Boolean)
            _passwordChanged = value
        End Set
    End Property

    Public Property MeterThreadFlag() As Boolean
        Get
            Return _meter_thread_flag
        End Get
        Set(ByVal value As Boolean)
            _meter_thread_flag = value
        End Set
    End Property

    ''' <summary>
    ''' Sends "access", waiting for the "&gt; " prompt, and classifies the reply by substring.
    ''' "GLOBAL" is tested before "SETTING", and a reply containing neither, including an empty one,
    ''' yields Read_Only.
    ''' </summary>
    Public Function GetDeviceAccessLevel() As PasswordAccessLevel
        Dim response As String = "", accessLevel As PasswordAccessLevel

        accessLevel = PasswordAccessLevel.Read_Only

        ' Tested before anything is sent, so a closed port produces NotConnected and no command at
        ' all.
        If Not IsConnected Then
            Return PasswordAccessLevel.NotConnected
        End If

        SendCommandGetResponse(DataCommands.ACCESS_LEVEL, response, "> ")

        If InStr(response, "GLOBAL") <> 0 Then
            accessLevel = PasswordAccessLevel.Global
        ElseIf InStr(response, "SETTING") <> 0 Then
            accessLevel = PasswordAccessLevel.Settings
        End If

        Return accessLevel
    End Function

    Public Property DesiredAccessLevel() As PasswordAccessLevel
        Get
            Return _desiredAccessLevel
        End Get
        Set(ByVal value As PasswordAccessLevel)
            _desiredAccessLevel = value
        End Set
    End Property

#End Region

#Region "New"

    ''' <summary>
    ''' Passes the device name "DECS-400" to DecsASCIIProtocol's constructor; every other piece of
    ''' state starts from the field initialisers above.
    ''' </summary>
    Public Sub New()
        MyBase.New("DECS-400")
    End Sub

#End Region

#Region "Modem Connection"

    ''' <summary>
    ''' Runs the modem script after the port is open: it asks for a phone number, resets the modem
    ''' to factory defaults, lets the user add an init string, turns echo off, selects numeric
    ''' result codes and then dials. It returns True only when ParseDataModem judged the dial a
    ''' connection. A failed dial hangs the modem up before returning False, and a Cancel in the
    ''' dial dialog returns False without sending anything.
    ''' </summary>
    Private Function DoModemConnection() As Boolean
        Dim response As String
        Dim dlgModemDialUpReq As New ModemDialUpRequest
        Dim dlgResult As Windows.Forms.DialogResult
        Dim phoneNumber As String
        Dim command As String
        Dim modemAdditionalInitString As String

        response = String.Empty

        ' The dial dialog is modal on the main form; only its result and PhoneNumber are used
        ' afterwards.
        dlgResult = dlgModemDialUpReq.ShowDialog(AppObjects.AppScreens.MainMDI)

        phoneNumber = dlgModemDialUpReq.PhoneNumber

        dlgModemDialUpReq = Nothing

        If dlgResult <> Windows.Forms.DialogResult.Cancel Then

            command = ""

            ''###################################
            ''# Reset to Factory Defaults...
            command = ModemCommands.SEND_AT & ModemCommands.SEND_FACTORY_DEFAULTS
            ' The arguments after the response mean: wait for a carriage return, disable the
            ' timer, wait 750 ms and time out after 3000 ms. The factory reset gets the longest
            ' wait of the init steps.
            SendCommandGetResponse(command, response, vbCr, True, 750, 3000)

            ''##########################################
            ''# Usr Modem Specific Init String
            modemAdditionalInitString = InputBox(MLString.ml_string(1515, "You may enter any modem specific initialization string here:"), MLString.ml_string(1516, "Modem Init String"))
            ' InputBox returns an empty string on Cancel or on OK with no text, and either one
            ' skips the extra init string.
            If modemAdditionalInitString <> "" Then
                SendCommandGetResponse(modemAdditionalInitString, response, vbCr, True, 500, 3000)
            End If

            ''#######################################
            ''# Disable Modem Echoing...
            command = ModemCommands.SEND_AT & ModemCommands.SEND_LOCAL_ECHO_OFF
            SendCommandGetResponse(command, response, vbCr, True, 200, 3000)

            ''########################################
            ''# Modem Response Codes are for Numeric
            command = ModemCommands.SEND_AT & ModemCommands.SEND_TERSE & ModemCommands.SEND_SPKR_ON & ModemCommands.SEND_SPKR_VOL & ModemCommands.SEND_DISPLAY_RESULT_CODE & ModemCommands.SEND_RESULT_CODE_AFTER_OP
            ' V0 makes the modem answer with the numeric codes in ModemResponseCodes instead of
            ' words, which is what ParseDataModem expects. Q0 turns result codes on, X4 selects
            ' the extended result set, and M1/L3 set the speaker.
            SendCommandGetResponse(command, response, vbCr, True, 500, 3000)  ' Send Modem Configuration Commands
            ' Set here before dialing; SendModemConnectionRequest then replaces it with the
            ' outcome parsed from the dial reply.
            _modemConnectionSuccessful = True
            SendModemConnectionRequest(phoneNumber)

        Else
            Return False
        End If

        ' On a failed dial, DoModemDisconnection escapes the modem to command mode and resets it
        ' before this returns False, and Connect then closes the port.
        If Not _modemConnectionSuccessful Then
            DoModemDisconnection()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Hangs up a modem call. It waits out a quiet period, sends "+" three times 50 ms apart to
    ''' escape to command mode, waits again, then sends ATZ0 to reset the modem and clears
    ''' _modemConnectionSuccessful. Errors are logged, and the wait box is hidden in every case.
    ''' </summary>
    Private Sub DoModemDisconnection()
        Dim response As String = ""
        Dim command As String
        Try
            Dim tmpMainMDI As MDIMainForm = AppObjects.AppScreens.MainMDI
            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, "BESTCOMS-DECS400" & MLString.ml_string(1517, " Modem Connection"), "", False, 0, 0)
            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1518, "Disconnecting from Modem") & vbCrLf & MLString.ml_string(1519, "Please Wait..."), 0, -1)

            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 1500) ' Delay 1.5 seconds min. So that the modem board doesn't go into reset...

            ' One more second of silence on top of the 1.5 s above, because the "+++" escape is
            ' honoured only after a quiet line.
            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 1000)

            'Send the escape sequence
            ' to force modem into "command mode"
            SendCommandGetResponse("+", response)
            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 50)

            'Send the escape sequence
            ' to force modem into "command mode"
            SendCommandGetResponse("+", response)
            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 50)

            'Send the escape sequence
            ' to force modem into "command mode"
            SendCommandGetResponse("+", response)

            ' Silence after the escape as well, so the modem recognises it and returns to command
            ' mode before the reset command arrives.
            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 1000)

            command = ModemCommands.SEND_AT & ModemCommands.SEND_REBOOT
            ' Waits for ">" with a 1000 ms wait time; the reply to the reset is not examined.
            SendCommandGetResponse(command, response, ">", False, 1000)

            ' Cleared so that Disconnect treats the modem link as no longer connected.
            _modemConnectionSuccessful = False

            tmpMainMDI = Nothing

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            AppObjects.AppScreens.MainMDI.WaitBox.Visible = False
        End Try
    End Sub

    '---------------------------------------------------------------
    Private Sub SendModemConnectionRequest(ByVal phoneNumber As String)
        ' Dials with "ATD<number>" and a 60 s timeout, waiting only for a carriage return because
        ' the modem answers with a bare numeric code. The main window is minimised during the
        ' dial, and Finally restores its earlier state and hides the wait box.
        Dim currentState As FormWindowState = AppObjects.AppScreens.MainMDI.WindowState

        Try
            Dim response As String
            Dim sndStatus As DECS.DecsASCIIProtocol.SendStatus
            _modemConnectionSuccessful = True
            ' Lets pending UI messages run before the window is minimised and the wait box is
            ' drawn.
            Application.DoEvents()
            AppObjects.AppScreens.MainMDI.WindowState = FormWindowState.Minimized

            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, "BESTCOMS-DECS400" & MLString.ml_string(1517, " Modem Connection"), "", False, 0, 0)

            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1520, "Dialing ") & phoneNumber & vbCrLf & MLString.ml_string(1519, "Please Wait..."), 0, -1)

            response = ""

            sndStatus = SendCommandGetResponse(ModemCommands.SEND_AT & ModemCommands.DIAL_NUMBER & phoneNumber, response, vbCr, False, 0, 60000)

            ' ParseDataModem receives the raw reply and the dial command, and it writes both to
            ' the log.
            ParseDataModem(response, ModemCommands.SEND_AT & ModemCommands.DIAL_NUMBER & phoneNumber)

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            AppObjects.AppScreens.MainMDI.WaitBox.Visible = False
            AppObjects.AppScreens.MainMDI.WindowState = currentState
        End Try
    End Sub

    ''' <summary>
    ''' Decides the dial outcome from the numeric code. CRLF pairs are removed and spaces trimmed,
    ''' so "\r\n1\r\n" becomes "1". Codes 1, 12 and 17 (CONNECT, CONNECT_9600, CONNECT_38400) count
    ''' as connected. Every other number, including 0 (OK), fails, and four named failures get their
    ''' own messages. A non-numeric reply, an empty one included, fails with a general message. The
    ''' command and the raw reply are logged in all cases.
    ''' </summary>
    Private Sub ParseDataModem(ByVal data As String, ByVal command As String)
        Dim response As String = data.Replace(vbCrLf, "").Trim()

        If IsNumeric(response) Then

            Select Case CInt(response)
                Case ModemResponseCodes.OK
                    _modemConnectionSuccessful = False

                Case ModemResponseCodes.CONNECT, ModemResponseCodes.CONNECT_9600, ModemResponseCodes.CONNECT_38400
                    _modemConnectionSuccessful = True

                Case ModemResponseCodes.NO_ANSWER
                    _modemConnectionSuccessful = False
                    MessageBox.Show(MLString.ml_string(1521, "No Answer!"), MODEM_CONN_UNSUCCESSFUL, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case ModemResponseCodes.NO_DIAL_TONE
                    _modemConnectionSuccessful = False
                    MessageBox.Show(MLString.ml_string(1522, "No Dial Tone!"), MODEM_CONN_UNSUCCESSFUL, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case ModemResponseCodes.NO_CARRIER
                    _modemConnectionSuccessful = False
                    MessageBox.Show(MLString.ml_string(1523, "No Carrier!"), MODEM_CONN_UNSUCCESSFUL, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case ModemResponseCodes.BUSY
                    _modemConnectionSuccessful = False
                    MessageBox.Show(MLString.ml_string(1524, "Device responded with busy signal!"), MLString.ml_string(1525, "Device Busy"), MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case Else
                    _modemConnectionSuccessful = False
                    MessageBox.Show(MLString.ml_string(1526, "Invalid Response!"), MODEM_CONN_UNSUCCESSFUL, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Select

        Else
            _modemConnectionSuccessful = False
            MessageBox.Show(MLString.ml_string(1527, "Unable to establish a connection!"), MODEM_CONN_UNSUCCESSFUL, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        AppObjects.AppUtils.FileIO.UpdateLog("Modem Command :  " & command & vbCrLf & "Modem Response:  " & data, "")

    End Sub

#End Region

#Region "Parsing & Updating Values & Displaying Text"

    ''' <summary>
    ''' Logs a value from the unit that CheckValue flagged, together with the setting's Name from
    ''' the Settings table. EDM indexes 1 and 2 are never logged. index goes through CInt only for
    ''' the EDM table, so a non-numeric EDM index throws here.
    ''' </summary>
    Private Shared Sub UpdateLogWithOutOfRangeValues(ByVal table As String, ByVal index As String, ByVal address As String, ByVal value As String)
        Dim paramName As String = ""
        Dim skip As Boolean = False
        Select Case table
            Case "EDM"
                Select Case CInt(index)
                    Case 1, 2 'EDM Settings causing high % error during testing because the initial setting response value is out of the ranges but when read again value is in range
                        skip = True
                End Select
        End Select
        If Not skip Then
            paramName = AppObjects.AppUtils.Settings(table)(index).Name
            AppObjects.AppUtils.FileIO.UpdateLog("Firmware Value OutOfRange:  " & paramName & "|" & table & "." & address & " = " & value, "")
        End If

    End Sub

    ''' <summary>
    ''' Login succeeds when "ACCESS GRANTED" appears anywhere in the reply; any other reply, an
    ''' empty one included, clears PasswordOK. The reply is echoed to the test window either way.
    ''' </summary>
    Public Sub ParseData_LOGIN(ByVal p_Data As String)
        If InStr(p_Data, LOGIN_OK) <> 0 Then
            PasswordOK = True
        Else
            PasswordOK = False
        End If
        AppTest.UpdateTestWindow(p_Data, "")
    End Sub

    ''' <summary>
    ''' Handles the reply to a password-change command. If the unit asks for a password, the user is
    ''' prompted to log in and the change is resent with the text between the first and any second
    ''' "=" of the original command; "passwd-g=abc" resends "abc". That resend parses its own reply
    ''' through this method again. Otherwise _passwordChanged follows whether "changed" appears,
    ''' ignoring case.
    ''' </summary>
    Public Sub ParseDataPasswordChange(ByVal data As String, ByVal fullCmd As String)
        If InStr(data, "Password is required") <> 0 Then
            AppTest.UpdateTestWindow(data, "")
            If AskUserForPassword(AppObjects.AppScreens.MainMDI) Then
                Dim cmdValueToSend() As String
                cmdValueToSend = fullCmd.Split(New Char() {"="c})
                SendPasswordChange(cmdValueToSend(1).Trim())
            Else
                _passwordChanged = False
            End If
        ElseIf InStr(UCase(data), UCase(PASSWORD_CHANGE_OK)) <> 0 Then
            _passwordChanged = True
        Else
            _passwordChanged = False
        End If
        AppTest.UpdateTestWindow(data, "")
    End Sub

    ''' <summary>
    ''' Any reply containing "SAVE" counts as saved. The outcome and the table name go to the test
    ''' window, and no state changes.
    ''' </summary>
    Public Sub ParseData_SAVE(ByVal p_Data As String, ByVal table As String)
        If InStr(p_Data, UCase("save")) <> 0 Then
            AppTest.UpdateTestWindow(String.Format("Saved {0}", table), "")
        Else
            AppTest.UpdateTestWindow(String.Format("Unable to save {0}:  {1}", table, p_Data.Trim), "")
        End If
    End Sub

    ''' <summary>
    ''' Judges an edit reply and returns False only for an unrecognised reply, which lets
    ''' EditSetting retry. A reply containing "address=value", such as "23=5" for address 23 and
    ''' value 5, is success; this is a substring search, so the echo may sit anywhere in the reply.
    ''' "Password is required" triggers a login prompt: on success the edit is re-sent through
    ''' EditStringSetting for "RWS" items or EditSetting otherwise; on refusal PasswordOK is cleared
    ''' and the local value rolled back. Both password outcomes return True.
    ''' </summary>
    Private Function ParseData_EDIT(ByVal p_Data As String, ByVal command As String, ByVal address As String, ByVal table As String, ByVal index As String, ByVal preValue As String, ByVal value As String) As Boolean

        Dim snd_rcv_msg As String
        Dim returnValue As Boolean = True

        snd_rcv_msg = "snd:  " & command & vbCrLf & "rcv:  " & p_Data.Replace(">", "").Trim

        If InStr(p_Data, String.Format("{0}={1}", address, value)) <> 0 Then
            AppTest.UpdateTestWindow(snd_rcv_msg, "")
        ElseIf InStr(p_Data, "Password is required") <> 0 Then
            AppTest.UpdateTestWindow(snd_rcv_msg, "")
            If AskUserForPassword(AppObjects.AppScreens.MainMDI) Then
                Dim accessMode As String = AppObjects.AppUtils.Settings(table)(index).Access
                If accessMode = "RWS" Then
                    EditStringSetting(table, index, command, AppObjects.AppUtils.Control.PreValue)
                Else
                    EditSetting(table, index, preValue)
                End If
            Else
                PasswordOK = False
                RestoreDataToPreValue(table, index, preValue)
            End If
        Else
            AppTest.UpdateTestWindow(snd_rcv_msg, "")
            AppTest.UpdateTestWindow(String.Format("Unrecognized response -> {0}", p_Data), "")
            returnValue = False
        End If

        Return returnValue

    End Function

#End Region

#Region "Reading..."

    ''' <summary>
    ''' Reads one setting into Settings(table)(index).Current. SG-IP and SG-NTP send the table name
    ''' joined to the address, NET and CALIB send "READ TABLE addr=", and every other table sends
    ''' "rpc TABLE addr=". Nothing is stored unless the reply contains a line feed followed by
    ''' "&gt;". A value for which CheckValue returns True is logged through
    ''' UpdateLogWithOutOfRangeValues instead of stored. Exceptions, such as an index past the end
    ''' of a split reply, are logged and swallowed.
    ''' </summary>
    Public Sub ReadSetting(ByRef MainMDI As MDIMainForm, ByVal table As String, ByVal index As String, Optional ByVal flagReadingMoreThanOne As Boolean = False, Optional ByVal flagDisplayDataInTerminal As Boolean = False)
        Try
            Dim accessMode As String
            Dim address As String
            Dim command As String
            Dim msg As String
            Dim response As String
            accessMode = AppObjects.AppUtils.Settings(table)(index).Access
            ' Returns without sending when BuildInfo.CCCheckOk rejects the setting's CCField for
            ' the firmware version held in FIRMWARE item 2.
            If (accessMode = DataAccess.WRITE_ONLY And accessMode = DataAccess.NO_ACCESS) Or Not BuildInfo.CCCheckOk(AppObjects.AppUtils.Settings("FIRMWARE")(2).Current, AppObjects.AppUtils.Settings(table)(index).CCField) Then
                Return
            End If
            msg = ""
            address = AppObjects.AppUtils.Settings(table)(index).Address.Trim
            If table = "SG-IP" Or table = "SG-NTP" Then
                command = String.Format("{0}{1}", table, address)
            ElseIf table = "NET" Or table = "CALIB" Then
                command = String.Format("{0} {1} {2}=", "READ", table, address)
            Else
                command = String.Format("{0} {1} {2}=", DataCommands.READ, table, address)
            End If

            If AppTest.TestMode Then
                msg = String.Format("Reading Data:  {0}", command)
            Else
                msg = AppObjects.AppUtils.Substitute(MLString.ml_string(1534, "Reading Data from %0 Unit..."), System.Windows.Forms.Application.ProductName.ToString)
            End If
            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, msg)

            response = ""
            SendCommandGetResponse(command, response)

            ' The stored text is taken from the third space-separated token of the reply: the part
            ' before its first capital "S", minus its last four characters.
            If table = "SG-IP" Or table = "SG-NTP" Then
                If InStr(response, String.Format("{0}{1}", vbLf, ">")) <> 0 Then
                    Dim spacesplit() As Char = {" "c}
                    Dim starsplit() As Char = {Convert.ToChar("S")}
                    Dim parts() As String
                    parts = response.Split(spacesplit)
                    parts = parts(2).Split(starsplit)
                    parts(0).Trim()
                    Dim tmpstring As String
                    tmpstring = parts(0)
                    tmpstring = tmpstring.Substring(0, Len(tmpstring) - 4)

                    If Not AppObjects.AppUtils.Control.CheckValue(table, index, tmpstring, Nothing, False, False) Then
                        AppObjects.AppUtils.Settings(table)(index).Current = tmpstring
                    Else
                        UpdateLogWithOutOfRangeValues(table, index, AppObjects.AppUtils.Settings(table)(index).Address, tmpstring)
                    End If

                End If

            End If
            ' Takes the text after the first "=", removes every ">" and surrounding whitespace,
            ' and keeps what precedes any remaining ">" (none remain after the removal). CALIB
            ' values skip CheckValue and are stored trimmed.
            If table = "NET" Or table = "CALIB" Then
                If InStr(response, String.Format("{0}{1}", vbLf, ">")) <> 0 Then
                    Dim equalssplit() As Char = {Convert.ToChar("=")}
                    Dim bracketsplit() As Char = {Convert.ToChar(">")}
                    Dim parts() As String

                    parts = response.Split(equalssplit)
                    parts(1) = parts(1).Replace(">", "")
                    parts(1) = parts(1).Trim()

                    parts = parts(1).Split(bracketsplit)
                    Dim tmp As String
                    tmp = parts(0)
                    If table = "NET" Then
                        If Not AppObjects.AppUtils.Control.CheckValue(table, index, tmp, Nothing, False, False) Then
                            AppObjects.AppUtils.Settings(table)(index).Current = tmp
                        Else
                            UpdateLogWithOutOfRangeValues(table, index, AppObjects.AppUtils.Settings(table)(index).Address, tmp)
                        End If
                    Else
                        AppObjects.AppUtils.Settings(table)(index).Current = tmp.Trim
                    End If
                End If
            End If
            ' Applies to every table except NET, SG-IP and SG-NTP, so CALIB also passes through
            ' here and its value from above is replaced by this parse. The reply is split on line
            ' feeds and the second piece is trimmed. For a reply such as "rpc GNS 4=\n12\n>" the
            ' pieces are "rpc GNS 4=", "12" and ">", so "12" is checked and stored.
            If Not table = "NET" And Not table = "SG-IP" And Not table = "SG-NTP" Then
                If InStr(response, String.Format("{0}{1}", vbLf, ">")) <> 0 Then
                    Dim newlinesplit() As Char = {Convert.ToChar(vbLf)}
                    Dim parts() As String
                    parts = response.Split(newlinesplit)
                    parts(1) = parts(1).Replace(vbLf, "")
                    parts(1) = parts(1).Trim()
                    Dim tmpstring As String
                    tmpstring = parts(1)

                    If Not AppObjects.AppUtils.Control.CheckValue(table, index, tmpstring, Nothing, False, False) Then
                        AppObjects.AppUtils.Settings(table)(index).Current = tmpstring
                    Else
                        UpdateLogWithOutOfRangeValues(table, index, AppObjects.AppUtils.Settings(table)(index).Address, tmpstring)
                    End If

                End If
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes one setting to the unit and returns whether it took. With no link, with an item that
    ''' is not "RW" or "W", or with a failed CC check, it returns Nothing, which a Boolean function
    ''' delivers as False. The command goes out, ParseData_EDIT judges the reply, and an
    ''' unrecognised reply gets one resend. A second failure rolls the local value back and returns
    ''' False. Single edits then save the table and raise RefreshScreens(-1).
    ''' </summary>
    Public Function EditSetting(ByVal table As String, ByVal index As String, ByVal preValue As String, Optional ByVal value As String = "", Optional ByVal enablePCClear As Boolean = True, Optional ByVal editingMoreThanOne As Boolean = False) As Boolean
        Dim itemEditedSuccessfully As Boolean = True
        Try
            If Not AppObjects.AppUtils.Comm.IsConnected Then
                Return Nothing
            End If
            Dim accessMode As String = AppObjects.AppUtils.Settings(table)(index).Access
            ' Not binds tighter than And, and And tighter than Or, so this reads: (neither RW nor
            ' W) Or the CC check fails.
            If Not (accessMode = DataAccess.READ_WRITE) And Not (accessMode = DataAccess.WRITE_ONLY) Or Not BuildInfo.CCCheckOk(AppObjects.AppUtils.Settings("FIRMWARE")(2).Current, AppObjects.AppUtils.Settings(table)(index).CCField) Then ' not a read/write or write only item
                Return Nothing
            End If
            Dim msg As String = ""
            _itemRestored = False

            ' An empty value means "send what is stored", so batch callers pass "" and the item's
            ' Current value is written.
            If value = "" Then
                value = AppObjects.AppUtils.Settings(table)(index).Current.Trim
            End If

            ' For TST items 20, 21 and 22 the stored value selects an entry in a companion table,
            ' and that entry's text is sent instead. It is read at position value + 1, so a value
            ' of "0" reads item 1 of RTMFCRSelection (items 21 and 22) or of SignalLocationParams
            ' (item 20).
            If table = "TST" Then
                Dim passIdx As Integer = CInt(CDbl(value) + 1)  ' Account for new "DEFAULT" selection
                If CDbl(index) = 21 Or CDbl(index) = 22 Then
                    Dim curveParamTable As String = "RTMFCRSelection"

                    value = AppObjects.AppUtils.Settings(curveParamTable)(passIdx).Current.Trim

                End If
                If CDbl(index) = 20 Then
                    Dim curveParamTable As String = "SignalLocationParams"

                    value = AppObjects.AppUtils.Settings(curveParamTable)(passIdx).Current.Trim

                End If
            End If

            Dim address As String = AppObjects.AppUtils.Settings(table)(index).Address.Trim


            Dim command As String = ""
            ' The same three command shapes as ReadSetting with "=value" appended; for any table
            ' outside SG-IP, SG-NTP, NET and CALIB this gives a line such as "epc GNS 4=12".
            If table = "SG-IP" Or table = "SG-NTP" Then
                command = String.Format("{0}{1}={2}", table, address, value)
            ElseIf table = "NET" Or table = "CALIB" Then
                command = String.Format("{0} {1} {2}={3}", "EDIT", table, address, value)
            Else
                command = String.Format("{0} {1} {2}={3}", DataCommands.EDIT, table, address, value)
            End If


            If AppTest.TestMode Then
                msg = String.Format("Sending {0} to {1} Unit...", command, System.Windows.Forms.Application.ProductName.ToString())
            Else
                msg = AppObjects.AppUtils.Substitute(MLString.ml_string(1535, "Sending Data to %0 Unit..."), System.Windows.Forms.Application.ProductName.ToString)
            End If
            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, msg)
            '###########################################
            '# Lock-out automatic thread communications
            '# while parsing data...
            CommandActive = True

            Dim rtnString As String = ""
            SendCommandGetResponse(command, rtnString)
            ' A first False means the reply was not recognised, so the identical command is simply
            ' sent again before the value is rolled back.
            If ParseData_EDIT(rtnString, command, address, table, index, preValue, value) = False Then
                '### Try sending the command again.
                SendCommandGetResponse(command, rtnString)
                If ParseData_EDIT(rtnString, command, address, table, index, preValue, value) = False Then
                    RestoreDataToPreValue(table, index, preValue)   '' return to old value
                    itemEditedSuccessfully = False
                End If
            End If

            '###########################################
            '# Unlock automatic thread communications...
            CommandActive = False

            ' Batch callers pass editingMoreThanOne so that saving and screen refreshes happen
            ' once at the end instead of after every item.
            If Not editingMoreThanOne Then
                If Not _itemRestored Then
                    CommandActive = True

                    '### DON'T SAVE IP ADDRESSES INSIDE THE DEVICE!!
                    '### THAT WOULD CAUSE THE MODULE TO RESET AND WE WOULD HAVE TO START AGAIN!
                    If table <> "SG-IP" And table <> "NET" And table <> "SG-NTP" Then
                        SendSaveTable(table)
                    End If

                    CommandActive = False
                End If

                RaiseEvent RefreshScreens(-1)

                ' A failed edit over a modem link is reported as a read-only restriction of modem
                ' sessions.
                If Not itemEditedSuccessfully And _modemConnection Then
                    MsgBox(MLString.ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.OkOnly + vbExclamation, MLString.ml_string(1539, "Read Only"))
                End If

            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        End Try
        Return itemEditedSuccessfully
    End Function

    ''' <summary>
    ''' Reads every "R" or "RW" setting of every table. The wait box maximum starts at the total
    ''' item count and drops by one for each skipped item, so it ends equal to the number of reads.
    ''' With 500 items of which 40 are write-only, the maximum ends at 460 and i at 460.
    ''' DoStuffBeforeReading prepares, DoStuffAfterReading refreshes dependents, and FinalizeReading
    ''' runs even after an exception.
    ''' </summary>
    Public Sub ReadAllSettings(ByRef MainMDI As MDIMainForm)
        Dim i As Integer
        Dim itemCount As Integer
        Dim flagItemEditSuccess As Boolean = True
        Dim group As System.Collections.DictionaryEntry
        Dim item As DECSLibrary.Setting

        Try
            ' With True, InitReading sends "pcclear" first, then shows the wait cursor and clears
            ' Control.PreValue and the focused-control info.
            InitReading(True)

            '### Get count of total number of items
            itemCount = 0
            ' This counts every item, readable or not; the loop below subtracts the skipped ones
            ' from the bar maximum.
            For Each group In AppObjects.AppUtils.Settings
                itemCount += AppObjects.AppUtils.Settings(CStr(group.Key)).Count
            Next

            DoStuffBeforeReading()

            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1536, "Reading All Settings"), MLString.ml_string(1538, "Initializing..."), True, itemCount, 0)

            i = 0

            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, i)

            For Each group In AppObjects.AppUtils.Settings
                For Each entry As System.Collections.DictionaryEntry In AppObjects.AppUtils.Settings(CStr(group.Key))
                    item = AppObjects.AppUtils.Settings(CStr(group.Key))(CStr(entry.Key))
                    If item.Access = DataAccess.READ_ONLY Or item.Access = DataAccess.READ_WRITE Then
                        i += 1
                        If AppTest.TestMode Then
                            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "Reading" & vbCrLf & item.Name, 0, i)
                        Else
                            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1540, "Please Wait For Settings Update..."), 0, i)
                        End If
                        ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), CStr(item.Index), True)
                        Application.DoEvents()
                    Else
                        ' Keeps the bar maximum in step with i for items that are not read.
                        AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Maximum -= 1
                    End If
                    item = Nothing
                Next
            Next

            DoStuffAfterReading()

            ' The UEL curve checks run only after every setting is read and DoStuffAfterReading
            ' has refreshed ranges and limiters.
            AppObjects.AppUtils.Special.CheckUELCurve()

            AppObjects.AppUtils.Special.HandleUELCurveSelectionFromFileOrUpload()

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            FinalizeReading()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes supporting data before individual settings are read: setpoint and meter driver
    ''' ranges, IO labels, limiter and CT options on their forms, UEL rated kVA and maximums, and
    ''' data-log and trending state. flagReadLogic also reads the logic from the device;
    ''' DoStuffAfterEditing passes False.
    ''' </summary>
    Private Sub DoStuffBeforeReading(Optional ByVal flagReadLogic As Boolean = True)
        AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1536, "Reading All Settings"), MLString.ml_string(1538, "Initializing..."), False, 0, 0)

        AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, -1)

        AppObjects.AppUtils.Setpoints.ReadAllSetpointRanges()

        AppObjects.AppUtils.MeterDrivers.ReadParamsToUpdateAllRanges()

        AppObjects.AppUtils.IOLabels.ReadAll()

        With CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.SETADJUST)), SettingsAdjustForm)
            .EnableLimiterSettings()
        End With

        With CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
            .EnableCTSelection()
        End With

        With CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)
            .UEL.ReadRatedkVA()
            .UEL.UpdateMaxValues()
        End With

        With CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.DATALOG)), DataLogForm)
            .UpdateLogandTrending()
        End With

        If flagReadLogic Then
            AppObjects.AppUtils.Logic.ReadLogicFromDevice(False)
        End If

    End Sub


    ''' <summary>
    ''' Pushes the values now in Settings out to dependents: operating controls, setpoint ranges and
    ''' VAR limiters, generator rated kVA handling, level-trigger and trending parameter arrays,
    ''' trending duration and limiter graphs.
    ''' </summary>
    Public Sub DoStuffAfterReading()
        AppObjects.AppUtils.Operating.RefreshAllControls()

        AppObjects.AppUtils.Setpoints.UpdateAllSetpointRanges()

        AppObjects.AppUtils.Setpoints.UpdatePrimaryVarLimiter()

        AppObjects.AppUtils.Setpoints.UpdateSecondaryVarLimiter()

        AppObjects.AppUtils.Special.HandleGenRatedkVA()

        AppObjects.AppUtils.DataLog.LevelTrig.RefreshSelectedParamsArray(AppObjects.AppUtils.Settings)

        AppObjects.AppUtils.DataLog.Trending.RefreshSelectedParamsArray(AppObjects.AppUtils.Settings)

        AppObjects.AppUtils.DataLog.UpdateTrendingDuration()

        AppObjects.AppUtils.Limiter.RefreshAllGraphs()

    End Sub

    ''' <summary>
    ''' Prepares a full upload. It pauses the main form's refresh thread (DoStuffAfterEditing's
    ''' Finally resumes it), disables data logging after saving its state, sends all IO labels, and
    ''' sends the logic with TestMode as its flag. Exceptions are logged and do not stop
    ''' EditAllSettings.
    ''' </summary>
    Public Sub DoStuffBeforeEditing()
        Try
            AppScreens.MainMDI.RefreshThreadPauseTask = True

            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1541, "Sending All Settings"), MLString.ml_string(1538, "Initializing..."), False, 0, 0)

            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, -1)

            AppObjects.AppUtils.DataLog.DisableAndSaveState()

            IOLabels.SendAll()

            If AppTest.TestMode Then
                AppObjects.AppUtils.Logic.SendLogicToDevice(True)
            Else
                AppObjects.AppUtils.Logic.SendLogicToDevice(False)
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Undoes DoStuffBeforeEditing. It restores the data-log enable state, sends "pcclear", and
    ''' re-runs DoStuffBeforeReading(False) and DoStuffAfterReading so ranges and screens follow the
    ''' uploaded values. The refresh thread is unpaused in Finally even if a step throws.
    ''' </summary>
    Public Sub DoStuffAfterEditing()
        Try
            AppObjects.AppUtils.DataLog.RestoreEnableState()

            SendPCClear(AppObjects.AppScreens.MainMDI)

            '### Can't use ReadDataLogDataFromUnit() in DoStuffAfterReading()
            '### because DoStuffAfterReading() might be called by ReadAllSettings()!!
            '### Otherwise we'll get recursion problems...

            DoStuffBeforeReading(False)

            DoStuffAfterReading()
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            AppObjects.AppScreens.MainMDI.RefreshThreadPauseTask = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared start of read and write batches. The optional "pcclear" is followed by the wait
    ''' cursor and cleared edit-tracking state, so no earlier PreValue leaks into the batch.
    ''' </summary>
    Public Sub InitReading(Optional ByVal sendPCClearFlag As Boolean = True)
        If sendPCClearFlag Then
            SendPCClear(AppObjects.AppScreens.MainMDI)
        End If

        AppObjects.AppScreens.MainMDI.Cursor = Cursors.WaitCursor

        AppObjects.AppUtils.Control.PreValue = ""

        AppObjects.AppUtils.Control.ClearFocusedControlInfo()

    End Sub

    ''' <summary>
    ''' Ends any read or write batch: clears the status bar, raises RefreshScreens(-1) for all
    ''' screens, waits 500 ms, then hides the wait box and restores the cursor.
    ''' </summary>
    Public Sub FinalizeReading()
        AppObjects.AppScreens.MainMDI.ClearStatusBar()
        RaiseEvent RefreshScreens(-1)
        AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 500)
        AppObjects.AppScreens.MainMDI.WaitBox.Visible = False
        AppObjects.AppScreens.MainMDI.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uploads every writable setting. Modem sessions are refused up front, and a cancelled login
    ''' ends it before anything is sent, though Finally still runs the after-edit steps. Password
    ''' items go first: SPT 76–83 and 102–103, then CFG 62–65. The loop then sends each "RW" or "W"
    ''' item with editingMoreThanOne True, so nothing is saved per item, and one "save all" follows.
    ''' </summary>
    Public Sub EditAllSettings(ByRef MainMDI As MDIMainForm)
        Dim i As Integer
        Dim j As Integer
        Dim itemCount As Integer
        Dim group As System.Collections.DictionaryEntry
        Dim item As DECSLibrary.Setting

        If _modemConnection Then
            MsgBox(MLString.ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.OkOnly + vbExclamation, MLString.ml_string(1539, "Read Only"))
            Return
        End If

        Try
            InitReading()

            'password not ok ask for PW now
            If Not PasswordOK Then
                If Not AskUserForPassword(AppObjects.AppScreens.MainMDI) Then
                    Return
                End If
            End If

            AppObjects.AppScreens.MainMDI.Cursor = Cursors.WaitCursor

            '### Get count of total number of items
            itemCount = 0
            For Each group In AppObjects.AppUtils.Settings
                itemCount += AppObjects.AppUtils.Settings(CStr(group.Key)).Count
            Next

            DoStuffBeforeEditing()

            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, MLString.ml_string(1541, "Sending All Settings"), MLString.ml_string(1540, "Please Wait For Settings Update..."), True, itemCount, 0)

            i = 0

            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, i)

            '################################################
            '# Calibration Password first
            '################################################
            For j = 76 To 83
                EditSetting("SPT", j, "", "", False, True)
            Next

            For j = 102 To 103
                EditSetting("SPT", j, "", "", False, True)
            Next

            '################################################
            '# FW Upgrade Password next
            '################################################
            For j = 62 To 65
                EditSetting("CFG", j, "", "", False, True)
            Next

            For Each group In AppObjects.AppUtils.Settings
                For Each entry As System.Collections.DictionaryEntry In AppObjects.AppUtils.Settings(CStr(group.Key))
                    item = AppObjects.AppUtils.Settings(CStr(group.Key))(CStr(entry.Key))
                    AppObjects.AppUtils.FileIO.UpdateLog("NEW " & group.Key & "." & entry.Key, "")
                    If item.Access = DataAccess.READ_WRITE Or item.Access = DataAccess.WRITE_ONLY Then
                        i += 1

                        If AppTest.TestMode Then
                            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "Sending" & vbCrLf & item.Name, 0, i)
                        Else
                            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, i)
                        End If

                        ' Five OPG items go through dedicated Operating calls instead of
                        ' EditSetting, and each is followed by a read of a related OPG item so
                        ' Settings reflects what the unit applied: 21 reads 47, 5 reads 46, 2
                        ' reads 13, 51 reads 53 and 4 reads 49.
                        If group.Key = "OPG" And entry.Key = 21 Then
                            '### Mark as the active parameter
                            AppObjects.AppUtils.Operating.SendExternalTracking(item.Current)

                            Application.DoEvents()

                            '### Read back the external tracking parameter to confirm which parameter is being tracked
                            AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), "47", False, False)
                        ElseIf group.Key = "OPG" And entry.Key = 5 Then
                            '### Mark as the active parameter
                            AppObjects.AppUtils.Operating.SendInternalTracking(item.Current)

                            Application.DoEvents()

                            '### Read back the track manual voltage parameter to confirm which parameter is being tracked
                            AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), "46", False, False)
                        ElseIf group.Key = "OPG" And entry.Key = 2 Then
                            AppObjects.AppUtils.Operating.SendControlMode(item.Current)
                            Application.DoEvents()
                            '### Read back the control mode parameter
                            AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), "13", False, False)
                        ElseIf group.Key = "OPG" And entry.Key = 51 Then
                            AppObjects.AppUtils.Operating.SendManualMode(item.Current)
                            Application.DoEvents()
                            '### Read back the manual mode parameter
                            AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), "53", False, False)
                        ElseIf group.Key = "OPG" And entry.Key = 4 Then
                            AppObjects.AppUtils.Operating.SendOperatingMode(item.Current)
                            Application.DoEvents()
                            '### Read back the operating mode parameter
                            AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, CStr(group.Key), "49", False, False)
                        ElseIf Not (group.Key = "NET" Or group.Key = "SG-IP" Or group.Key = "SG-NTP") Then

                            ' In STP, visiting item 25 first writes 24 and visiting 24 first
                            ' writes 25, so each of the pair is sent with the other just before
                            ' it. Every other STP item is written by the Else branch and again by
                            ' the call below.
                            If group.Key = "STP" Then
                                If entry.Key = "25" Then
                                    EditSetting(CStr(group.Key), "24", "", "", False, True)
                                ElseIf entry.Key = "24" Then
                                    EditSetting(CStr(group.Key), "25", "", "", False, True)
                                Else
                                    EditSetting(CStr(group.Key), CStr(item.Index), "", "", False, True)
                                End If
                            End If

                            EditSetting(CStr(group.Key), CStr(item.Index), "", "", False, True)

                        End If
                    End If
                    Application.DoEvents()

                    AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Maximum -= 1
                    item = Nothing
                Next
            Next

            ' A single "save all" commits the whole upload, since the loop suppressed per-item
            ' saves.
            SendSaveTable("all")

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            DoStuffAfterEditing()
            FinalizeReading()
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads only the groups the unit reports as changed. Each PCSCFlags item 1..Count names a
    ''' Group and holds a change count in Current. For a count above zero, and a group other than
    ''' PCSCFlags itself, every "R" or "RW" item of that group is read; item 3 with Group "GNS" and
    ''' Current 2 re-reads all of GNS. Dependents and screens are then refreshed and
    ''' RefreshSetpointsRequired is raised, even after an exception.
    ''' </summary>
    Public Sub ReadChangedGroups()
        Dim table As String
        Dim i As Integer
        Dim group As String
        Dim groupDataChanged As Integer

        Dim pcSetpointChanges As System.Collections.DictionaryEntry
        Dim item As DECSLibrary.Setting

        Try

            table = "PCSCFlags"

            InitReading()

            For i = 1 To AppObjects.AppUtils.Settings(table).Count
                group = AppObjects.AppUtils.Settings(table)(CStr(i)).Group

                ' Current is converted to Integer implicitly; a non-numeric value throws, and the
                ' Catch ends the whole loop.
                groupDataChanged = AppObjects.AppUtils.Settings(table)(CStr(i)).Current

                If (groupDataChanged > 0 And group <> table) Then
                    AppObjects.AppUtils.FileIO.UpdateLog(group & " Group has changed in device!", "")
                    For Each pcSetpointChanges In AppObjects.AppUtils.Settings(group)
                        item = AppObjects.AppUtils.Settings(group)(CStr(pcSetpointChanges.Key))
                        If item.Access = DataAccess.READ_ONLY Or item.Access = DataAccess.READ_WRITE Then
                            ReadSetting(AppObjects.AppScreens.MainMDI, group, CStr(item.Index), True)
                        End If
                        item = Nothing
                    Next
                End If
            Next

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            DoStuffAfterReading()
            FinalizeReading()
            RaiseEvent RefreshSetpointsRequired()
        End Try
    End Sub

    ''' <summary>
    ''' Reads every "RWS" item of one table using a caller-given command word and leaves parsing to
    ''' IOLabels.ParseData_READ.
    ''' </summary>
    Public Sub ReadStringsGroup(ByVal groupName As String, ByVal preCommand As String)
        Dim item As DECSLibrary.Setting
        Dim group As System.Collections.DictionaryEntry


        For Each group In AppObjects.AppUtils.Settings(groupName)
            item = AppObjects.AppUtils.Settings(groupName)(CStr(group.Key))
            If item.Access = DataAccess.READ_WRITE_STRING Then
                ReadStringSetting(groupName, item.Index.ToString(), preCommand, True)
            End If
            item = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Sends "&lt;preCommand&gt; &lt;address&gt;=" for one "RWS" item and passes the reply to
    ''' IOLabels.ParseData_READ. It makes no CC or range check, and any other access code returns
    ''' without sending.
    ''' </summary>
    Private Sub ReadStringSetting(ByVal table As String, ByVal index As String, ByVal preCommand As String, Optional ByVal flagReadingMoreThanOne As Boolean = False, Optional ByVal flagDisplayDataInTerminal As Boolean = False)
        Try
            Dim accessMode As String
            Dim address As String
            Dim command As String
            Dim msg As String
            Dim response As String
            accessMode = AppObjects.AppUtils.Settings(table)(index).Access

            address = AppObjects.AppUtils.Settings(table)(index).Address

            If accessMode <> DataAccess.READ_WRITE_STRING Then
                Return
            End If

            msg = ""

            command = preCommand & " " & address & "="

            If AppTest.TestMode Then
                msg = "Reading Data:  " & command
            Else
                msg = AppObjects.AppUtils.Substitute(MLString.ml_string(1534, "Reading Data from %0 Unit..."), System.Windows.Forms.Application.ProductName.ToString)
            End If

            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, msg)

            response = ""
            SendCommandGetResponse(command, response)
            IOLabels.ParseData_READ(response, table, index)


        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

#End Region

#Region "Editting..."

    ''' <summary>
    ''' Writes every "RWS" item of one table in batch mode, with no pcclear and no per-item save or
    ''' refresh, leaving any save to the caller.
    ''' </summary>
    Public Sub EditStringsGroup(ByVal groupName As String, ByVal preCommand As String)
        Dim item As DECSLibrary.Setting
        Dim group As System.Collections.DictionaryEntry

        For Each group In AppObjects.AppUtils.Settings(groupName)
            item = AppObjects.AppUtils.Settings(groupName)(CStr(group.Key))
            If item.Access = DataAccess.READ_WRITE_STRING Then
                EditStringSetting(groupName, item.Index.ToString(), preCommand, "", "", False, True)
            End If
            item = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Writes one "RWS" item as "&lt;preCommand&gt; &lt;address&gt;=&lt;value&gt;", using Current
    ''' when value is empty. There is a single attempt, and ParseData_EDIT's result is not used.
    ''' Unless the value was rolled back, "pcclear" follows when flagEnablePCClear is set, and
    ''' single edits also save the table and raise RefreshScreens(-1).
    ''' </summary>
    Public Sub EditStringSetting(ByVal table As String, ByVal index As String, ByVal preCommand As String, ByVal preValue As String, Optional ByVal value As String = "", Optional ByVal flagEnablePCClear As Boolean = True, Optional ByVal flagEditingMoreThanOne As Boolean = False)

        Try
            If Not IsConnected Then
                Return
            End If

            Dim accessMode As String = AppObjects.AppUtils.Settings(table)(index).Access
            If Not (accessMode = DataAccess.READ_WRITE_STRING) Then
                Return
            End If

            Dim msg As String = ""

            _itemRestored = False

            Dim address As String = AppObjects.AppUtils.Settings(table)(index).Address.Trim

            If value = "" Then
                value = AppObjects.AppUtils.Settings(table)(index).Current.Trim
            End If

            Dim command As String
            command = String.Format("{0} {1}={2}", preCommand, address, value)

            If AppTest.TestMode Then
                msg = "Sending " & command & " to " & System.Windows.Forms.Application.ProductName.ToString() & " Unit..."
            Else
                msg = AppObjects.AppUtils.Substitute(MLString.ml_string(1535, "Sending Data to %0 Unit..."), System.Windows.Forms.Application.ProductName.ToString)
            End If
            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, msg)

            Dim msg1 As String = ""

            SendCommandGetResponse(command, msg1)

            ParseData_EDIT(msg1, command, address, table, index, preValue, value)

            If flagEnablePCClear And Not _itemRestored Then
                SendPCClear(AppObjects.AppScreens.MainMDI)
            End If
            If Not flagEditingMoreThanOne Then
                If Not _itemRestored Then
                    SendSaveTable(table)
                End If

                RaiseEvent RefreshScreens(-1)
            End If
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        End Try
    End Sub


#End Region

#Region " Send Commands "

    Public Sub LoginToUnit(ByRef MainMDI As MDIMainForm, ByVal p_Password As String)
        Dim msg As String
        msg = ""
        SendCommandGetResponse(DataCommands.LOGIN & " " & p_Password, msg)
        ParseData_LOGIN(msg)
    End Sub
    ''' <summary>
    ''' Builds "passwd-s=&lt;new&gt;" or "passwd-g=&lt;new&gt;" from DesiredAccessLevel and sends
    ''' nothing for Read_Only or NotConnected. A "Password is required" reply makes
    ''' ParseDataPasswordChange prompt for a login and call this method again.
    ''' </summary>
    Public Sub SendPasswordChange(ByVal newPassword As String)
        Dim msg As String = String.Empty
        Dim cmd As String = String.Empty

        If _desiredAccessLevel = PasswordAccessLevel.Settings Then
            cmd = DataCommands.PASSWD_CHANGE_SETTINGS
        ElseIf _desiredAccessLevel = PasswordAccessLevel.Global Then
            cmd = DataCommands.PASSWD_CHANGE
        Else
            Exit Sub
        End If

        cmd = cmd & "=" & newPassword

        SendCommandGetResponse(cmd, msg)
        ParseDataPasswordChange(msg, cmd)

    End Sub

    ''' <summary>
    ''' Sends "pcclear" and discards the reply; InitReading, DoStuffAfterEditing and
    ''' EditStringSetting rely on it.
    ''' </summary>
    Public Sub SendPCClear(ByRef MainMDI As MDIMainForm)
        Dim msg As String
        msg = ""
        SendCommandGetResponse(DataCommands.PCCLEAR, msg)
    End Sub

    ''' <summary>
    ''' Sends "save &lt;table&gt;", for example "save all", and reports the result only to the test
    ''' window.
    ''' </summary>
    Public Sub SendSaveTable(ByVal Table As String)
        Dim cmd As String = String.Format("{0} {1}", DataCommands.SAVE, Table)
        Dim msg As String = ""

        SendCommandGetResponse(cmd, msg)

        ParseData_SAVE(msg, Table)

    End Sub

#End Region

#Region " Connect Routine "

    ''' <summary>
    ''' Opens the link and brings the session up. The modem branch marks a modem session before the
    ''' base Connect, so later password and edit paths already see it, and then dials; a failed dial
    ''' disconnects again. Serial sets EthernetFlag False, and any other method sets it True. A
    ''' connect exception shows a message and returns before firmware info is read, while Finally
    ''' still runs. After firmware info is read, FirmwareVersionAccepted runs only if the link is
    ''' still up.
    ''' </summary>
    Public Overloads Sub Connect(ByVal connMethod As ICommunicationPort.ConnectionMethod, Optional ByVal ipAddress As String = "", Optional ByVal comPort As String = "COM1", Optional ByVal baudRate As Integer = 9600)
        Dim flagUpgradeType As Boolean = False

        Try
            AppScreens.MainMDI.Cursor = Cursors.WaitCursor

            If Not IsConnected Then

                Try

                    Select Case connMethod
                        Case ICommunicationPort.ConnectionMethod.Modem
                            _modemConnection = True

                            MyBase.Connect(connMethod, ipAddress, comPort, baudRate)
                            ' Records the rate the base class actually opened the port with, not
                            ' the requested one.
                            CommSettings.BAUD = MyBase.BaudRate.ToString

                            AppObjects.AppUtils.CommEthernet.EthernetFlag = False

                            If DoModemConnection() Then
                                'do nothing, modem connection Successful
                            Else
                                Disconnect()
                            End If

                        Case ICommunicationPort.ConnectionMethod.SerialRS232
                            _modemConnection = False

                            MyBase.Connect(connMethod, ipAddress, comPort, baudRate)
                            CommSettings.BAUD = MyBase.BaudRate.ToString

                            AppObjects.AppUtils.CommEthernet.EthernetFlag = False

                        Case Else
                            MyBase.Connect(connMethod, ipAddress, comPort, baudRate)

                            _modemConnection = False
                            AppObjects.AppUtils.CommEthernet.EthernetFlag = True

                    End Select

                Catch ex As Exception
                    AppObjects.AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommConnectInvalidData, ex, Nothing, "")
                    AppScreens.MainMDI.Cursor = Cursors.Default
                    Exit Sub
                End Try

            End If

            ' IsConnected is tested again after ReadFirmwareInfo; if the link is gone by then, a
            ' message is shown and the modem flag cleared instead of accepting the firmware.
            If IsConnected Then
                BuildInfo.ReadFirmwareInfo(AppScreens.MainMDI)
                If IsConnected Then
                    FirmwareVersionAccepted(AppScreens.MainMDI)
                Else
                    AppObjects.AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommConnectInvalidData, Nothing, Nothing, "")
                    _modemConnection = False
                End If
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        Finally
            ' EnableDisableOptions enables the Ethernet and NTP menus on any live link, so the
            ' firmware test below has to follow it to turn them off again.
            EnableDisableOptions()

            CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm).cboVoltageSensing.SelectedIndex = AppObjects.AppUtils.AppSettingsUtils.GetSetting(CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm).cboVoltageSensing)
            AppObjects.AppUtils.Special.HandleVoltageSensingSelection(CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm).cboVoltageSensing.SelectedIndex)

            ' Field 4 (the fifth) of the dot-separated version in FIRMWARE item 2 is compared as
            ' an integer; a value below 5 disables Ethernet and NTP configuration.
            Dim firmVersionSplit() As String = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current.Split(".")

            If IsConnected Then
                Dim firVer As Integer
                firVer = CInt(firmVersionSplit(4))

                If firVer < 5 Then  '5.95 is the first firmware with all settings logic...
                    AppScreens.MainMDI.mnuCOMMEthernetConfigure.Enabled = False
                    AppScreens.MainMDI.mnuCOMMNTPSettings.Enabled = False

                End If

            End If

            AppScreens.MainMDI.Cursor = Cursors.Default
            AppScreens.MainMDI.WaitBox.Visible = False
        End Try
    End Sub

    Private Sub CommunicationErrors(ByVal ex As Exception, ByVal addStackTrace As Boolean) Handles MyBase.AddExceptionToLog
    End Sub

    ''' <summary>
    ''' Post-connect steps. Serial and Ethernet sessions must log in, and a cancel is logged,
    ''' disconnects and ends here. In test mode, Yes or Cancel both read all settings and only No
    ''' skips. Screens are then set up by CC code, the config form's aux input, limiter and
    ''' current-sensing controls are refreshed, older-firmware ranges are applied, and the meter
    ''' thread is created paused and released by MeteringDisabled = False.
    ''' </summary>
    Private Sub FirmwareVersionAccepted(ByRef MainMDI As MDIMainForm)
        BuildInfo._ignorePSSstyleChange = True

        If Not ModemConnection Then
            'password not ok ask for PW now
            If Not AskUserForPassword(AppScreens.MainMDI) Then
                AppObjects.AppUtils.FileIO.UpdateLog("User Failed to Login to device!", "")

                'user canceled...
                Disconnect()
                Exit Sub
            End If
        End If

        '#######################################
        '# Ask User if they'd like to read all
        '# Settings from the Device.
        Dim dlgResult As DialogResult

        If AppTest.TestMode Then
            dlgResult = MessageBox.Show("You are in Test Mode." & vbCrLf & vbCrLf & "You have the option of Reading All Settings right now or selecting <NO> to skip this task." & vbCrLf & "**NOTE:  If you skip this task, you will not be up-to-date with all settings in the device you are communicating with!", "Read All Settings From Device?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If dlgResult <> Windows.Forms.DialogResult.No Then
                AppObjects.AppUtils.MeterDrivers.UpdateParamList()
                ReadAllSettings(AppScreens.MainMDI)
            Else
                AppObjects.AppUtils.RefreshScreen(-1)
            End If
        Else
            ReadAllSettings(AppScreens.MainMDI)
        End If

        '############################
        '# Change code for SysConfig
        AppScreens.InitScreensByCC()
        AppScreens.RefreshScreen(Screens.Index.METER)
        AppScreens.RefreshScreen(Screens.Index.CFG)
        AppScreens.RefreshScreen(Screens.Index.DATALOG)

        'disable unit style select in window as soon  device is connected
        AppObjects.AppUtils.UnitStyleCodes.ControlsEnable(False, CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm))

        Dim mysysconfigform As SysConfigForm
        mysysconfigform = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        mysysconfigform.InitAuxInputControls()

        mysysconfigform.LimiterSettings()

        UpdateRangesPreCC7()

        AppObjects.AppUtils.Special.HandleCurrentSensingSelection(CType(mysysconfigform.cboCurrentSensing, ComboBox).SelectedIndex)

        CreateMeterThread()

        MeteringDisabled = False
    End Sub

    ''' <summary>
    ''' Closes the session. The meter thread is destroyed before any command, so it is gone before
    ''' the save and logout commands are sent. A modem session whose dial never connected only has
    ''' its port closed. Otherwise, after 500 ms, "save all" writes the settings, "exit" logs out
    ''' and a connected modem is hung up, and then the base class closes the port.
    ''' </summary>
    Public Sub Disconnect()
        Try
            '################################
            '# Shut-down meter thread first
            '# and then continue closing port.
            _meter_thread_flag = True


            If Not IsConnected Then
                Return
            End If

            AppScreens.MainMDI.Cursor = Cursors.WaitCursor
            AppObjects.AppUtils.InitWaitbox(AppScreens.MainMDI, AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.CLOSING_COMM), vbCrLf & AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.PLEASE_WAIT), False, 0, 0)
            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, -1)

            '#####################################
            '# Shut-down Meter Thread
            DestroyMeterThread()

            If MyBase.IsConnected Then
                ' The empty Then branch means a modem session whose dial failed skips the save,
                ' logout and hang-up.
                If ModemConnection And Not _modemConnectionSuccessful Then
                Else
                    '########################################
                    '# Command "Save All" to write all
                    '# settings into non-volatile memory
                    AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 500)
                    SendSaveTable("all")

                    '########################################
                    '# Terminate Connection
                    Dim response As String = ""
                    SendCommandGetResponse(DataCommands.LOGOUT, response)
                    If _modemConnectionSuccessful Then
                        DoModemDisconnection()
                    End If
                End If
                MyBase.Disconnect()
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Loads comm settings and immediately saves them back, so the merged result of
    ''' RestoreCommSettings becomes the stored copy.
    ''' </summary>
    Public Sub InitCommSettings()
        Try

            RestoreCommSettings()

            CommSettings.Save()
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Falls back in three tiers. Stored user settings are used first, taking PortName and BAUD
    ''' from the app config only when missing and Parity, DataBits and StopBits always from the
    ''' config. If restoring throws, every value comes from the config. If the outer block throws,
    ''' fixed values are used: COM1, 19200, 8 data bits.
    ''' </summary>
    Public Sub RestoreCommSettings()
        Dim blnSettingsCorrupt As Boolean = False     'Indicates whether the user setting are corrupt

        Try

            Dim portName As String = System.Configuration.ConfigurationManager.AppSettings("PortName")
            Dim baud As String = System.Configuration.ConfigurationManager.AppSettings("BAUD")
            Dim MyParity As String = System.Configuration.ConfigurationManager.AppSettings("Parity")
            Dim MyDataBits As String = System.Configuration.ConfigurationManager.AppSettings("DataBits")
            Dim MyStopBits As String = System.Configuration.ConfigurationManager.AppSettings("StopBits")

            Try
                'Try to open Settings from file.
                Dim TempCommSettings As UserSettings.CommSettings
                ' Restore may return Nothing, and then CommSettings is left as it was.
                TempCommSettings = CommSettings.Restore()
                Dim wiUser As WindowsIdentity = WindowsIdentity.GetCurrent()

                If Not TempCommSettings Is Nothing Then
                    If TempCommSettings.BAUD Is Nothing Then
                        TempCommSettings.BAUD = baud
                    End If

                    If TempCommSettings.PortName Is Nothing Then
                        TempCommSettings.PortName = portName
                    End If

                    TempCommSettings.Parity = MyParity
                    TempCommSettings.DataBits = MyDataBits
                    TempCommSettings.StopBits = MyStopBits

                    CommSettings = TempCommSettings

                    AppObjects.AppUtils.FileIO.UpdateLog(wiUser.Name & " Comm Settings Used.", "")

                End If
            Catch ex As Exception
                CommSettings.PortName = portName
                CommSettings.BAUD = baud
                CommSettings.Parity = MyParity
                CommSettings.DataBits = MyDataBits
                CommSettings.StopBits = MyStopBits
                AppObjects.AppUtils.FileIO.UpdateLog("CommSettings Restored from *.config File.", "")
                AppObjects.AppUtils.FileIO.UpdateLog(ex.Message, "")
            End Try

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")

            CommSettings.PortName = "COM1"
            CommSettings.BAUD = "19200"
            CommSettings.Parity = "0"
            CommSettings.DataBits = "8"
            CommSettings.StopBits = "0"
        End Try
    End Sub
    ''' <summary>
    ''' Setting False releases the meter thread first and clears the flag afterwards. Setting True
    ''' sets the flag before StopMetering blocks until the thread is idle or the timer runs out, so
    ''' readers already see True during the stop.
    ''' </summary>
    Public Property MeteringDisabled As Boolean
        Get
            Return _MeteringDisabled
        End Get
        Set(ByVal value As Boolean)
            If value = False Then
                StartMetering()
                _MeteringDisabled = False
            ElseIf value = True Then
                _MeteringDisabled = True
                StopMetering()
            End If

        End Set

    End Property
#End Region

#Region "Meter Thread"
    ''' <summary>
    ''' Replaces any existing meter thread with a new MeterTask(150), sets its name and priority,
    ''' starts it and pauses it at once; metering begins only when StartMetering clears PauseTask.
    ''' </summary>
    Public Sub CreateMeterThread()
        Try
            DestroyMeterThread()

            MeterThread = New Meter.MeterTask(150)
            With MeterThread.Thread
                .Name = METER_THREAD_NAME
                .Priority = METER_THREAD_PRIORITY
                MeterThread.Start(AppObjects.AppScreens.MainMDI)
                MeterThread.PauseTask = True
            End With
            AppTest.UpdateTestWindow("MeterThread Created.", "")
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pauses the thread, clears its PCMT data and calls Thread.Abort, which raises
    ''' ThreadAbortException inside the meter thread. MeterThread is also set to Nothing in Finally,
    ''' so later calls see no thread even if a step throws.
    ''' </summary>
    Public Sub DestroyMeterThread()
        Try
            If MeterThread IsNot Nothing Then
                MeterThread.PauseTask = True
                MeterThread.ClearPCMTData()
                With MeterThread.Thread
                    .Abort()
                End With
                MeterThread = Nothing
                AppTest.UpdateTestWindow("MeterThread Destroyed.", "")
            Else
                AppTest.UpdateTestWindow("MeterThread Already Destroyed.", "")
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            MeterThread = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Unpauses both the meter thread and the meter form's refresh task, unless there is no thread
    ''' or MasterStopMetering is set.
    ''' </summary>
    Private Sub StartMetering()
        Try
            If MeterThread IsNot Nothing AndAlso Not MasterStopMetering Then
                If MeterThread.PauseTask Then
                    MeterThread.PauseTask = False
                End If
                With CType(AppScreens.r(AppScreens.ScnName(Screens.Index.METER)), MeterForm)
                    .PauseRefreshTask = False
                End With
                AppTest.UpdateTestWindow("Starting Metering Requested.", "")
            End If
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pauses the meter thread, then pumps UI messages until the thread sits in WaitSleepJoin
    ''' (alone or with Suspended) and is not mid-read, or until _Timer, armed with
    ''' MeterThread.WaitTime, elapses. With a WaitTime of 1000 ms the loop spins for at most about
    ''' one second even if the thread never goes idle.
    ''' </summary>
    Private Sub StopMetering()

        Try
            AppTest.UpdateTestWindow("Stop Metering Requested.", "")
            If MeterThread IsNot Nothing Then
                MeterThread.PauseTask = True
                AppTest.UpdateTestWindow("Meter com paused", "")
                Dim f As MeterForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.METER)), MeterForm)
                AppTest.UpdateTestWindow("Meter refresh paused", "")
                With MeterThread.Thread

                    _Timer.Interval = MeterThread.WaitTime
                    ' Stopping and then starting resets the countdown and clears _TimerStopped
                    ' before the loop first tests it.
                    StopTimer()
                    StartTimer()

                    ' ThreadState is a bit field, and it is compared by exact value, so only
                    ' WaitSleepJoin alone or combined with Suspended counts as idle.
                    Do
                        Application.DoEvents()

                    Loop Until ((.ThreadState = System.Threading.ThreadState.WaitSleepJoin Or .ThreadState = (System.Threading.ThreadState.WaitSleepJoin Or System.Threading.ThreadState.Suspended)) And Not MeterThread.ReadingMeterData) Or _TimerStopped

                    AppTest.UpdateTestWindow("Meter finally paused", "")

                End With

                AppTest.UpdateTestWindow("Metering Suspended.", "")

            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub
#End Region


#Region "Timer"
    Private Sub StartTimer()
        _Timer.Start()
        _TimerStopped = False
    End Sub

    Private Sub StopTimer()
        _Timer.Stop()
        _TimerStopped = True
    End Sub

    ''' <summary>
    ''' Runs the discovery dialog. If the base class is connected afterwards, the chosen IP is saved
    ''' in CommSettings, firmware info is read, the post-connect steps run and the link is marked as
    ''' Ethernet. Menus are refreshed and the dialog closed however it ended.
    ''' </summary>
    Public Sub ActivateDiscovery()
        Dim dlgDiscover As New CommEthernet()
        Discovery(dlgDiscover)
        If MyBase.IsConnected Then
            ' A discovered device is reached over Ethernet, so an earlier modem call's rules (read
            ' only, no password) must not carry over.
            _modemConnection = False
            Dim ipAddress As String = ActiveIP
            AppObjects.AppUtils.Comm.CommSettings.IPAddress = ipAddress
            AppObjects.AppUtils.Comm.CommSettings.Save()
            BuildInfo.ReadFirmwareInfo(AppScreens.MainMDI)
            If IsConnected Then
                FirmwareVersionAccepted(AppScreens.MainMDI)
            End If
            AppObjects.AppUtils.CommEthernet.EthernetFlag = True
        End If
        EnableDisableOptions()
        dlgDiscover.Close()
    End Sub
    ''' <summary>
    ''' Enables Connect only without a link, and the session menus only with one. On a link whose
    ''' firmware field 4 is 9 or more, FIRMWARE item 5's current value decides the NVRAM upgrade
    ''' menu; below 9 that menu keeps the connected state set above.
    ''' </summary>
    Public Sub EnableDisableOptions()
        Dim connectionOK As Boolean
        connectionOK = IsConnected

        AppScreens.MainMDI.mnuCOMM_Connect.Enabled = Not connectionOK
        AppScreens.MainMDI.mnuCOMM_Configure.Enabled = connectionOK
        AppScreens.MainMDI.mnuCOMMEthernetConfigure.Enabled = connectionOK
        AppScreens.MainMDI.mnuCOMMNTPSettings.Enabled = connectionOK
        AppScreens.MainMDI.lblCOMM_Status.Visible = connectionOK
        AppScreens.MainMDI.mnuCOMMChangePassword.Enabled = connectionOK
        AppScreens.MainMDI.mnuCOMM_Close.Enabled = connectionOK
        AppScreens.MainMDI.mnuCOMMNVRAMUpgrade.Enabled = connectionOK
        If (connectionOK) Then
            Dim firmVersionSplit() As String = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current.Split(".")
            Dim firVer As String
            ' firVer is a String that holds the converted integer, and CDbl converts it back for
            ' the comparison.
            firVer = CInt(firmVersionSplit(4)) ' For firmware revision numbers >= 9 allow to upgrade by SCA and Slot C nvram chip (H20H218F_B0.BIN)

            If CDbl(firVer) >= 9 Then
                If (AppObjects.AppUtils.Settings("FIRMWARE")(5).Current = "") Then
                    AppScreens.MainMDI.mnuCOMMNVRAMUpgrade.Enabled = True
                Else
                    AppScreens.MainMDI.mnuCOMMNVRAMUpgrade.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stops the timer on its first elapse, making it one-shot, and sets the flag that
    ''' StopMetering's loop waits on.
    ''' </summary>
    Private Sub _Timer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles _Timer.Elapsed
        _Timer.Stop()
        _TimerStopped = True
    End Sub
#End Region

#Region " Password Handling "

    ''' <summary>
    ''' Prompts until the password is accepted or the user cancels. PasswordOK is cleared first, and
    ''' modem sessions are refused with a read-only message. Each round shows a fresh Password
    ''' dialog. A non-Cancel close counts as success only if PasswordOK became True meanwhile;
    ''' otherwise Retry shows the dialog again and Cancel returns False.
    ''' </summary>
    Public Function AskUserForPassword(ByRef MainMDI As MDIMainForm) As Boolean
        Dim newPassword As Password
        Dim dlgResult As Windows.Forms.DialogResult
        Dim retVal As Boolean = False
        AppObjects.AppUtils.Comm.PasswordOK = False  'Assume false, until logged in below
        If _modemConnection Then
            MsgBox(MLString.ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.OkOnly + vbExclamation, MLString.ml_string(1539, "Read Only"))
            Return retVal
        End If
        Try
            Do
                'Create new dialog each time in case user cancels or enters Password
                dlgResult = Windows.Forms.DialogResult.Cancel
                newPassword = New Password()
                dlgResult = newPassword.ShowDialog(AppScreens.MainMDI)
                newPassword.Dispose()

                If dlgResult = Windows.Forms.DialogResult.Cancel Then
                    Exit Do
                Else
                    If AppObjects.AppUtils.Comm.PasswordOK Then
                        retVal = True
                        Exit Do
                    Else
                        'Ask User if they'd like to retry entering
                        dlgResult = MessageBox.Show(MLString.ml_string(1548, "Please type the correct Password."), "DECS-400 - Wrong Password", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                    End If
                End If
            Loop While dlgResult = Windows.Forms.DialogResult.Retry

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            newPassword = Nothing
            AppScreens.MainMDI.Cursor = Cursors.Default
        End Try
        Return retVal
    End Function

#End Region

#Region " Utilities... "

    ''' <summary>
    ''' Rolls the local copy back after a refused edit. An empty preValue does nothing, and
    ''' SkipMappedParam leaves DLG items 2–7 and 14–19 alone. A numeric preValue is multiplied by
    ''' the setting's Scale before SetSpecial, so "1.5" with scale 10 gives 15; other text is passed
    ''' unchanged. _itemRestored is set only when a value was applied.
    ''' </summary>
    Private Sub RestoreDataToPreValue(ByVal table As String, ByVal index As String, ByVal preValue As String)
        If preValue <> "" Then
            Dim lookupTable As String = table
            Dim lookupIndex As String = index
            Dim isMapped As Boolean
            isMapped = SkipMappedParam(lookupTable, lookupIndex)

            If Not isMapped Then
                Dim scale As Integer = AppObjects.AppUtils.Settings(lookupTable)(lookupIndex).Scale
                Dim value As Int64 = 0
                If IsNumeric(preValue) Then
                    value = CLng(preValue * scale)
                    AppObjects.AppUtils.Special.SetSpecial(lookupTable, lookupIndex, value)
                Else
                    AppObjects.AppUtils.Special.SetSpecial(lookupTable, lookupIndex, preValue)
                End If
                _itemRestored = True
            End If
        End If
    End Sub


#Region " RS232 Communications Routines "

    ''' <summary>
    ''' Every command in this class goes through this wrapper, which returns the base class's status
    ''' unchanged. Its defaults wait for "&gt;" with the timer on, no extra wait time and a timeout
    ''' of -1 passed through.
    ''' </summary>
    Public Overloads Function SendCommandGetResponse(ByVal command As String, ByRef response As String, Optional ByVal waitFor As String = ">", Optional ByVal disableTimer As Boolean = False, Optional ByVal waitTimeMs As Integer = 0, Optional ByVal timeOutTimeMs As Integer = -1, Optional ByVal isRawResponse As Boolean = False, Optional ByVal displayInTerminal As Boolean = True) As DECS.DecsASCIIProtocol.SendStatus
        Dim sndStat As DECS.DecsASCIIProtocol.SendStatus
        sndStat = MyBase.SendCommandGetResponse(command, response, waitFor, disableTimer, waitTimeMs, timeOutTimeMs, isRawResponse, displayInTerminal)
        Select Case sndStat
            Case DECS.DecsASCIIProtocol.SendStatus.Timeout


        End Select

        Return sndStat

    End Function

    ''' <summary>
    ''' Runs when the base class raises OnDisconnected. It stops the meter thread, clears firmware
    ''' version info, re-enables unit style controls, updates menus and reinitialises screens. It
    ''' then raises refreshes for CFG and DATALOG and, after 500 ms, hides the wait box, restores
    ''' the cursor and resets aux inputs.
    ''' </summary>
    Private Sub HandleDisconnect() Handles MyBase.OnDisconnected
        DestroyMeterThread()
        BuildInfo.RefreshFirmwareVersionInfo("")
        'enable unit style select in window as soon device is disconnected
        AppObjects.AppUtils.UnitStyleCodes.ControlsEnable(True, CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm))
        AppObjects.AppUtils.FileIO.UpdateLog("Communications Closed", "")

        EnableDisableOptions()

        BuildInfo.RefreshVersionControls()

        AppScreens.ReinitializeScreens()

        RaiseEvent RefreshScreens(Screens.Index.CFG)
        RaiseEvent RefreshScreens(Screens.Index.DATALOG)
        AppObjects.AppUtils.DoDelay(AppScreens.MainMDI, 500)

        AppScreens.MainMDI.WaitBox.Visible = False
        AppScreens.MainMDI.Cursor = Cursors.Default
        CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm).reInitAuxInputControls()
    End Sub


#End Region

#Region " Translators "

    ''' <summary>
    ''' Turns the scaled value back into an Integer as value / scale; VB rounds halves to even, so
    ''' 25 / 10 gives 2. It then triggers PID updates: CFG 4 calls PID.ReadKdTd, and GNS 26 and 126
    ''' update the primary and secondary PID values. Other items do nothing.
    ''' </summary>
    Private Sub RestoreSpecialSettings(ByVal table As String, ByVal index As String, ByVal value As Int64, ByVal scale As Integer)
        Dim tindex As Integer = index
        Dim tvalue As Integer = value / scale
        Select Case table
            Case "CFG"
                Select Case tindex
                    Case 4
                        AppObjects.AppUtils.PID.ReadKdTd()
                End Select
            Case "GNS"
                Select Case tindex
                    Case 26
                        AppObjects.AppUtils.PID.UpdatePIDValues(tvalue, PID.SettingGroup.Primary, True)
                    Case 126
                        AppObjects.AppUtils.PID.UpdatePIDValues(tvalue, PID.SettingGroup.Secondary, True)
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' Returns True for DLG items 2–7 and 14–19, which RestoreDataToPreValue must leave unchanged.
    ''' index is a String matched against numeric ranges through implicit conversion, and neither
    ''' ByRef argument is modified.
    ''' </summary>
    Private Function SkipMappedParam(ByRef table As String, ByRef index As String) As Boolean
        Dim skipThisOne As Boolean = False
        Select Case table
            Case "DLG"
                Select Case index
                    Case 2 To 7 'these get mapped to  SETTINGS-> OPERATING GROUP secondary resistance setting must not be modified in DL-S3 firmware for VAR-PF use only
                        skipThisOne = True

                    Case 14 To 19 'these get mapped to  SETTINGS-> OPERATING GROUP must not be modified
                        skipThisOne = True
                End Select
        End Select
        Return skipThisOne
    End Function

    ''' <summary>
    ''' For firmware whose fifth version field is below 7, widens the Min and Max of CFG 63 (0 to
    ''' 100000000) and of SPT 53, 58, 62, 70 and 98 (-100000000 to 100000000), replacing whatever
    ''' limits those settings held.
    ''' </summary>
    Public Sub UpdateRangesPreCC7()
        Dim firmVersionSplit() As String = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current.Split(".")
        Dim firVer As String
        firVer = firmVersionSplit(4)
        If CDbl(firVer) < 7 Then
            AppObjects.AppUtils.Settings("CFG")("63").Min = "0"
            AppObjects.AppUtils.Settings("CFG")("63").Max = "100000000"
            AppObjects.AppUtils.Settings("SPT")("53").Min = "-100000000"
            AppObjects.AppUtils.Settings("SPT")("53").Max = "100000000"
            AppObjects.AppUtils.Settings("SPT")("58").Min = "-100000000"
            AppObjects.AppUtils.Settings("SPT")("58").Max = "100000000"
            AppObjects.AppUtils.Settings("SPT")("62").Min = "-100000000"
            AppObjects.AppUtils.Settings("SPT")("62").Max = "100000000"
            AppObjects.AppUtils.Settings("SPT")("70").Min = "-100000000"
            AppObjects.AppUtils.Settings("SPT")("70").Max = "100000000"
            AppObjects.AppUtils.Settings("SPT")("98").Min = "-100000000"
            AppObjects.AppUtils.Settings("SPT")("98").Max = "100000000"

        End If


    End Sub

#End Region

#End Region

End Class
