' Implements a line-based ASCII command protocol over a CommDataHandler link: each command gets a
' CRLF ending and is sent, then the reply is polled until the expected marker, a "?" error
' character or a read timeout appears. Connect builds a fresh handler and waits. For non-modem
' links it then runs an "access" handshake, and serial links that fail the handshake fall into a
' baud-rate search that reconnects at each rate in turn. SendCommandGetResponse serializes callers
' through a mutex and calls SendCommand then GetResponse, which share one read timer whose
' interval is reset before every read. Handler and discovery events are re-raised from this class,
' so listeners keep working when the handler object is replaced. Shared helpers build command text
' and pull fields out of version replies.
Imports System.Timers
Imports System.Text
Imports System.Threading
Imports System.Net.Sockets
Imports Basler.Utilities
Imports Communications.XModem

Namespace DECS
    Public Class DecsASCIIProtocol
        Implements IEventExecutor
        Implements IDecsDataHandler

#Region " Constants "

        Public Const ERROR_RESPONSE_STR As String = "?"
        ''' <summary>
        ''' AscW of the one-character string gives the byte compared on the wire; the HEX form below
        ''' is that same byte as two hex digits, for matching raw hex responses.
        ''' </summary>
        Public Const ERROR_RESPONSE_BYTE As Byte = Microsoft.VisualBasic.AscW(ERROR_RESPONSE_STR)
        Public Const ERROR_RESPONSE_HEX As String = "3F"

        '' Device will echo back these characters for every message successfully received.
        Public Const VALID_RESPONSE_STR As String = ">"
        ''' <summary>
        ''' GetResponse treats this character as the default end-of-reply marker, because
        ''' SendCommandGetResponse defaults waitFor to "&gt;".
        ''' </summary>
        Public Const VALID_RESPONSE_BYTE As Byte = Microsoft.VisualBasic.AscW(VALID_RESPONSE_STR)
        Public Const VALID_RESPONSE_HEX As String = "3E"

        Public Const CRLF_HEX As String = "0D0A" '' Carriage Return and Line Feed
        ''' <summary>
        ''' Built by concatenating the error-character hex with the CRLF hex, so changing either
        ''' constant changes this request too.
        ''' </summary>
        Public Const OPEN_CONN_REQUEST_HEX As String = ERROR_RESPONSE_HEX & CRLF_HEX    '' "3F0D0A"
        Public Const OPEN_CONN_RESPONSE_HEX As String = CRLF_HEX & "3F20"

        ''' <summary>
        ''' The spaces inside this label and MODEL_ID are matched literally by IndexOf in the parse
        ''' helpers, so the device text must match space for space.
        ''' </summary>
        Public Const APP_VER_ID As String = "App   Program"
        Public Const MODEL_ID As String = "Model  Number"
        Public Const VER_INFO_DELIMITER As String = ":"

        Public Const UNKNOWN_COMMAND As String = "<UNKNOWN>"
        ''' <summary>
        ''' Used both as the terminator appended to outgoing commands and, via ToCharArray, as the
        ''' two separator characters when splitting version replies.
        ''' </summary>
        Public Const END_OF_LINE_ID As String = ChrW(13) & ChrW(10)

        ''' <summary>
        ''' Default for _maxTimeOutMs: one minute, applied to modem links and to reads with
        ''' disableTimer set but no explicit timeout.
        ''' </summary>
        Public Const DEFAULT_MAX_TIMEOUT_MS As Integer = 60000

#End Region

#Region " Structures and Enumerated Types "

        ''' <summary>
        ''' Groups the command keywords as constants; GetCommandStr puts them first in the request
        ''' line.
        ''' </summary>
        Public Structure Commands
            Public Const HELP As String = "help"
            Public Const GF_VER As String = "gf-ver"
            Public Const VER As String = "ver"
            Public Const METER As String = "meter"
            Public Const READ As String = "read"
            Public Const EDIT As String = "edit"
            Public Const LOGIN As String = "login"
            Public Const LOGOUT As String = "exit"
            Public Const PASSWD_CHANGE As String = "passwd-g"
            Public Const PASSWD_CHANGE_SETTINGS As String = "passwd-s"
            Public Const SAVE_ALL As String = "save all"
            Public Const DEFAULT_ALL As String = "default all"
            Public Const SAVE As String = "save"
            Public Const ACCESS_LEVEL As String = "access"
            Public Const READ_DSP As String = "dsp-read"
            Public Count As Integer
        End Structure

        ''' <summary>
        ''' Carries one request through a send and its read. GetResponse reads only WaitFor,
        ''' WaitTime and CommandStr. Because it is a structure passed ByVal, field changes made
        ''' inside the methods stay in their local copy.
        ''' </summary>
        Public Structure SendParams
            '' 11/13/2012 - adding 'CommandStr' member to track value actually sent to unit. can differ from the 'Command' member,
            ''              especially when sending multiple commands separated by a ";"
            Public Command As String
            Public CommandStr As String
            Public Table As String
            Public Index As String
            Public Address As String
            Public Value As String
            Public PreValue As String
            Public WaitFor As String
            Public WaitTime As Integer
        End Structure

        ''' <summary>
        ''' Result of a read. SendOK means the marker was seen, Invalid means "?" was seen first,
        ''' TimeOut means the read timer expired or an exception was caught, and NotConnected means
        ''' nothing was attempted.
        ''' </summary>
        Public Enum SendStatus As Integer
            SendOK = 0
            Invalid = 1
            TimeOut = 2
            NoResponse = 3
            AppException = 4

            '' 7/24/2013 - added NotConnected state to the enum so SendCommandGetResponse() can immediately return the status 
            NotConnected = 5
        End Enum

#End Region

#Region " Private variables and properties "

        ''' <summary>
        ''' _NUM_OF_BITS_PER_BYTE is 10 to count a start bit and a stop bit around each 8-bit byte
        ''' in GetWaitTime's serial timing estimate.
        ''' </summary>
        Private Const _UNIT_UTILIZATION As Integer = 60
        Private Const _NUM_OF_BITS_PER_BYTE As Integer = 10
        ''' <summary>
        ''' GetWaitTime of this count is the default read timeout when disableTimer is False: 2000
        ''' characters works out to about 3906 ms.
        ''' </summary>
        Private Const _MAX_NUM_OF_CHARS As Integer = 2000
        Private Const _DEFAULT_WAITTIME_MS As Integer = 750

        ''' <summary>
        ''' Replaced on every Connect and on each baud-rate attempt, and set to Nothing by
        ''' Disconnect. WithEvents moves the Handles subscriptions below to each new object.
        ''' </summary>
        Private WithEvents _dataHandler As CommDataHandler = Nothing
        ''' <summary>
        ''' The 1250 ms start value is never used for a read, because StopReadTimer sets Interval
        ''' before every StartReadTimer. The Elapsed handler disables the timer, so each start gives
        ''' one expiry.
        ''' </summary>
        Private WithEvents _readTimeOutTimer As New System.Timers.Timer(1250)
        ''' <summary>
        ''' Set by Connect only; while True, StopReadTimer ignores the caller's timeout choice and
        ''' uses _maxTimeOutMs.
        ''' </summary>
        Private _isModemConnection As Boolean = False

        Private WithEvents _discoveryController As Communications.Discovery.DiscoveryController = Nothing
        ''' <summary>
        ''' "*" is the default when no model name is supplied; the constructor overwrites it, and
        ''' Discovery passes it on as the model filter.
        ''' </summary>
        Private _expectedModelName As String = "*"

        '' 7/12/2013 - added to resolve a race condition problem with the HMI where multiple threads using 
        ''             the Comm port at the same time. In order to maintain the backward compatibility of the
        ''             API, we have elected to serialize access to the 'SendCommandGetResponse()' at the API level.
        ''             object and serialize all access to the comm port at the most outer level.
        Private _commMutex As System.Threading.Mutex
        ''' <summary>
        ''' Used as a Timer Interval, so it must be a positive number of milliseconds.
        ''' </summary>
        Private _maxTimeOutMs As Integer

#End Region

#Region " Constructor, Destructors, and Initialization Methods "

        ''' <summary>
        ''' Sets up the mutex and timeout before any connection exists. Until Connect is called,
        ''' _dataHandler is Nothing and only IsConnected and the shared helpers are usable.
        ''' </summary>
        Public Sub New(ByVal expectedModelName As String)
            _commMutex = New System.Threading.Mutex()
            _maxTimeOutMs = DEFAULT_MAX_TIMEOUT_MS
            _expectedModelName = expectedModelName
        End Sub

#End Region

#Region " Public methods and functions "

        ''' <summary>
        ''' Estimates how long a reply of numOfChars characters takes at 9600 baud, scaled up for
        ''' margin. The result is in milliseconds.
        ''' </summary>
        Public Function GetWaitTime(ByVal numOfChars As Integer) As Integer
            Dim waitTime As Integer = 0
            Try

                Dim baudRate As Integer = 9600
                ' Halving the count before converting to bits gives half the line time; the later
                ' factor of 3.75 scales it back up.
                Dim numOfBits As Double = numOfChars / 2 * _NUM_OF_BITS_PER_BYTE

                ' This value is in seconds; the multiply by 1000 below converts it. The rate is
                ' fixed at 9600 whatever the link actually runs at.
                Dim unitStartTime As Double = numOfBits / baudRate

                Const multiplier As Double = 0.4

                ' Because unitLastTime is always 0.4 of unitStartTime, the next ratio is 1/0.4 x
                ' 1.5 = 3.75 for any non-zero count. Example for 2000 chars: 10000 bits / 9600 =
                ' 1.0417 s, x 3.75 x 1000 = 3906 ms. For "access" (6 chars): 30 bits, 0.003125 s,
                ' giving about 12 ms.
                Dim unitLastTime As Double = unitStartTime * multiplier

                Dim utilSpreadMultiplier As Double = unitStartTime / unitLastTime * 1.5

                waitTime = CInt(unitStartTime * utilSpreadMultiplier * 1000)

            Catch ex As Exception
                ' Any failure in the arithmetic is logged with its stack trace and falls back to
                ' the fixed 750 ms.
                RaiseEvent AddExceptionToLog(ex, True)

                '' just use a value we know will work
                waitTime = _DEFAULT_WAITTIME_MS
            End Try
            Return waitTime
        End Function

        ''' <summary>
        ''' Passes through to the current handler, so a connection must exist; before Connect or
        ''' after Disconnect the field is Nothing.
        ''' </summary>
        Public Function GetXModemPort() As IXModemPort

            Return _dataHandler.GetXModemPort()
        End Function

        ''' <summary>
        ''' Reads raw bytes straight from the handler without taking the comm mutex, so it can
        ''' interleave with a SendCommandGetResponse running on another thread.
        ''' </summary>
        Public Function Read(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer

            Return _dataHandler.Read(data, offset, size)
        End Function

        ''' <summary>
        ''' The forwarders below re-raise handler events as this class's own events, so subscribers
        ''' hook this object once and still hear from each new handler that Connect creates.
        ''' </summary>
        Private Sub _dataHandler_AddEventToEventsList(ByVal message As String) Handles _dataHandler.AddEventToEventsList
            RaiseEvent AddEventToEventsList(message)
        End Sub

        Private Sub _dataHandler_AddEventToLog(ByVal message As String) Handles _dataHandler.AddEventToLog
            RaiseEvent AddEventToLog(message)
        End Sub

        Private Sub _dataHandler_AddExceptionToLog(ByVal ex As System.Exception, ByVal addStackTrace As Boolean) Handles _dataHandler.AddExceptionToLog
            RaiseEvent AddExceptionToLog(ex, addStackTrace)
        End Sub

        ''' <summary>
        ''' The handler's event arguments are dropped; OnConnected and OnDisconnected carry no data.
        ''' </summary>
        Private Sub _dataHandler_OnConnected(ByVal e As ConnectedEventArgs) Handles _dataHandler.OnConnected
            RaiseEvent OnConnected()
        End Sub

        Private Sub _dataHandler_OnDisconnected(ByVal e As DisconnectedEventArgs) Handles _dataHandler.OnDisconnected
            RaiseEvent OnDisconnected()
        End Sub

        Private Sub _dataHandler_OnError(ByVal e As ErrorEventArgs) Handles _dataHandler.OnError

        End Sub

        Private Sub _dataHandler_StartConnectionTimer() Handles _dataHandler.StartConnectionTimer

        End Sub

        ''' <summary>
        ''' Shows the Telnet discovery dialog modally over owner. Only an OK result connects, with
        ''' the Begin and End events wrapped around the connect.
        ''' </summary>
        Public Sub Discovery(ByVal owner As Form)
            Try
                Dim diagResult As DialogResult

                Try
                    _discoveryController = New Communications.Discovery.DiscoveryController

                    ' Discovery runs over Telnet on the Telnet default port. The two string
                    ' arguments are the discovery request and reply tags this controller is
                    ' configured with.
                    _discoveryController.Initialize(ICommunicationPort.ConnectionMethod.Telnet, _
                                                    False, _
                                                    Telnet.DEFAULT_IPPORT.ToString, _
                                                    _expectedModelName, _
                                                    "BASLER_DEVICE_DISCOVERY", _
                                                    "BASLER_DEVICE_REPLY")

                    diagResult = _discoveryController.View.ShowDialog(owner)

                    Select Case diagResult

                        Case DialogResult.OK
                            RaiseEvent BeginConnectToDeviceFromDiscovery()

                            ConnectToDiscoveredDevice(_discoveryController.SelectedDevice)

                            ' Raised only if ConnectToDiscoveredDevice returns normally. An
                            ' exception skips it and is logged by the inner Catch.
                            RaiseEvent EndConnectToDeviceFromDiscovery()

                        Case Else
                            '' do nothing

                    End Select

                Catch ex As Exception
                    RaiseEvent AddExceptionToLog(ex, True)

                End Try

            Finally
                ' Clearing the WithEvents field also unhooks its handlers, so a closed dialog's
                ' controller raises nothing into this class.
                _discoveryController = Nothing

            End Try
        End Sub

        Private Sub ConnectToDiscoveredDevice(ByVal device As DeviceDirectory)

            With device
                ' Uses the device's own connect method and IP. The COM port and 9600 baud are
                ' fixed, since discovery supplies no serial settings.
                Connect(.DefaultConnectMethod, .IPAddress, "COM1", 9600)
            End With
        End Sub

        Private Sub _discoveryController_AddDiscoveredDevice(ByVal model As String, ByVal ipAddress As String, ByVal port As String, ByVal deviceID As String) Handles _discoveryController.AddDiscoveredDevice

        End Sub

        ''' <summary>
        ''' Discovery log events are forwarded the same way as handler events.
        ''' </summary>
        Private Sub _discoveryController_AddEventToEventsList(ByVal message As String) Handles _discoveryController.AddEventToEventsList
            RaiseEvent AddEventToEventsList(message)
        End Sub

        Private Sub _discoveryController_AddEventToLog(ByVal message As String) Handles _discoveryController.AddEventToLog
            RaiseEvent AddEventToLog(message)
        End Sub

        Private Sub _discoveryController_AddExceptionToLog(ByVal ex As System.Exception, ByVal addStackTrace As Boolean) Handles _discoveryController.AddExceptionToLog
            RaiseEvent AddExceptionToLog(ex, addStackTrace)
        End Sub

        ''' <summary>
        ''' Convenience overload that packs the marker, pre-read sleep and command name into a
        ''' SendParams. The command name appears only in the timeout log message.
        ''' </summary>
        Public Function GetResponse(ByVal disableTimer As Boolean, ByRef response As String, ByVal waitFor As String, ByVal waitTimeMs As Integer, _
                                    Optional ByVal timeOutTimeMs As Integer = -1, _
                                    Optional ByVal isRawResponse As Boolean = False, _
                                    Optional ByVal commandRequested As String = UNKNOWN_COMMAND) As SendStatus Implements IDecsDataHandler.GetResponse
            Dim params As New SendParams()
            params.WaitFor = waitFor
            params.WaitTime = waitTimeMs
            params.Command = commandRequested
            params.CommandStr = commandRequested

            Return GetResponse(params, disableTimer, response, timeOutTimeMs, isRawResponse)
        End Function

        ''' <summary>
        ''' Polls the handler until the reply satisfies params.WaitFor or the read timer expires.
        ''' Ordering: sleep WaitTime first, then set the timer interval, then start the timer, so
        ''' the sleep is not counted against the timeout.
        ''' </summary>
        Public Function GetResponse(ByVal params As SendParams, _
                                    ByVal disableTimer As Boolean, _
                                    ByRef response As String, _
                                    Optional ByVal timeOutTimeMs As Integer = -1, _
                                    Optional ByVal isRawResponse As Boolean = False) As SendStatus Implements IDecsDataHandler.GetResponse

            Dim bytesAvailable As Integer = 0
            Dim codedData As String = String.Empty
            Dim numOfBytesRead As Integer = 0

            Dim enc As New System.Text.ASCIIEncoding()

            '' reset the output string
            response = String.Empty

            '' can't poll for data if we disconnected
            If Not IsConnected Then
                ' Checked before touching _dataHandler, so a dropped link returns at once instead
                ' of waiting out a timeout.
                Return SendStatus.NotConnected
            End If
            Try
                If params.WaitTime > 0 Then
                    Threading.Thread.Sleep(params.WaitTime)
                End If

                '' Use timeOutTimeMs if it was specified, 
                ''  otherwise, use calculated wait time
                StopReadTimer(disableTimer, timeOutTimeMs)
                ' StopReadTimer also picks the interval, for example 650 ms for the handshake or
                ' about 3906 ms by default.
                StartReadTimer()

                '' 5/29/2012: Added for conversion to telnet
                '' No more need to clear the buffer using 'Read' call    - already handled in CommDataHandler

                Do

                    ' Reads only what is buffered now, so each pass appends a chunk and the tests
                    ' below run on the text gathered so far.
                    bytesAvailable = _dataHandler.Available
                    If bytesAvailable > 0 Then
                        Dim data(bytesAvailable - 1) As Byte

                        Me._dataHandler.Read(data, 0, data.Length)

                        If isRawResponse Then
                            ' Raw mode appends the bytes as hex text, so WaitFor must then be
                            ' given in hex, such as VALID_RESPONSE_HEX.
                            codedData = BinaryUtils.ByteArrayToHex(data, False)
                        Else
                            ' ISO-8859-1 turns each byte into exactly one character, so bytes
                            ' above 127 are kept instead of being replaced as ASCII would do.
                            codedData = Encoding.GetEncoding("iso-8859-1").GetString(data)
                        End If
                        response = $"{response}{codedData}"

                    End If

                    ' An empty WaitFor means no polling. The first pass decides the result from
                    ' whatever has arrived after the initial sleep, returning NoResponse if
                    ' nothing has.
                    If params.WaitFor = String.Empty Then
                        If response = String.Empty Then
                            Return SendStatus.NoResponse
                        End If

                        If response.Contains($"{ERROR_RESPONSE_STR}") = True Then
                            Return SendStatus.Invalid
                        End If

                        Return SendStatus.SendOK
                    Else
                        ' The marker is checked before the error character, so a reply holding
                        ' both ">" and "?" returns SendOK.
                        If response.Contains($"{params.WaitFor}") = True Then
                            Return SendStatus.SendOK
                        End If

                        ' Any "?" anywhere in the text so far ends the read as Invalid, even if it
                        ' is part of ordinary reply text.
                        If response.Contains($"{ERROR_RESPONSE_STR}") = True Then
                            Return SendStatus.Invalid
                        End If

                    End If

                    Thread.Sleep(5) '' 5 ms
                    ' DoEvents keeps the UI thread's message loop running during the wait. The
                    ' timer's Elapsed fires on a pool thread, so Enabled can turn False between
                    ' passes.
                    System.Windows.Forms.Application.DoEvents()

                Loop While _readTimeOutTimer.Enabled

                ' The reported time adds the pre-read sleep to the timer interval, for example 650
                ' + 12 = 662 ms for a timed-out handshake.
                Dim msg As String = String.Format("TimeOut Waiting for data after {0} ms.{1}COMMAND={2}{1}{1}Response:  {3}", _
                                                  _readTimeOutTimer.Interval + params.WaitTime, _
                                                  DECS.DecsASCIIProtocol.END_OF_LINE_ID, params.CommandStr, response)

                RaiseEvent AddEventToLog(msg)

            Catch ex1 As ThreadAbortException

            Catch ex2 As Exception
                RaiseEvent AddExceptionToLog(ex2, True)
                RaiseEvent DisplayCommErrorMessageBox(ex2)
            End Try

            Return SendStatus.TimeOut
        End Function

        ''' <summary>
        ''' Replaces the handler, opens the link and waits 250 ms; for non-modem links it then runs
        ''' the handshake, which may reconnect at another baud rate or leave the link disconnected.
        ''' </summary>
        Public Sub Connect(ByVal connMethod As ICommunicationPort.ConnectionMethod, _
                           Optional ByVal ipAddress As String = "", _
                           Optional ByVal comPort As String = "COM1", _
                           Optional ByVal baudRate As Integer = 9600)

            ' Each Connect builds a new handler, and WithEvents moves the event hooks to it. A link
            ' still open on the old handler is closed first.
            If IsConnected Then Disconnect()
            _dataHandler = New CommDataHandler(False)
            _dataHandler.Connect(connMethod, ipAddress, comPort, baudRate)

            '' 7 29 2010 add delay
            Thread.Sleep(250)

            ' Modem links skip the handshake and the baud search. The flag set here makes every
            ' later read on them wait up to MaxTimeOutMs.
            If connMethod <> ICommunicationPort.ConnectionMethod.Modem Then
                _isModemConnection = False
                ' May leave the link disconnected after a failed baud search; callers should check
                ' IsConnected after Connect returns.
                DoSpecialConnectionChecks(connMethod, ipAddress, comPort, baudRate)
            Else
                _isModemConnection = True
            End If

        End Sub

        ''' <summary>
        ''' Safe to call repeatedly; the null-conditional call skips the handler when there is none.
        ''' </summary>
        Public Sub Disconnect()
            ' _dataHandler is Nothing before Connect and after Disconnect; then this only clears
            ' the field.
            _dataHandler?.Disconnect()
            _dataHandler = Nothing
        End Sub

#End Region

#Region " Private methods and functions (Read)"

        ''' <summary>
        ''' Must follow StopReadTimer, which sets the interval; starting alone reuses whatever
        ''' interval was set last.
        ''' </summary>
        Private Sub StartReadTimer()
            _readTimeOutTimer.Start()
        End Sub

        Private Sub StopReadTimer(ByVal disableTimer As Boolean, _
                                  Optional ByVal timeOutTimeMs As Integer = -1)

            _readTimeOutTimer.Enabled = False
            ' The order of these branches decides the timeout. A modem link always gets MaxTimeOutMs, even
            ' when timeOutTimeMs is passed. timeOutTimeMs counts only when disableTimer is True.
            ' Otherwise the interval is GetWaitTime(2000), about 3906 ms.
            If _isModemConnection Then
                _readTimeOutTimer.Interval = _maxTimeOutMs

            ElseIf disableTimer And (timeOutTimeMs < 0) Then
                _readTimeOutTimer.Interval = _maxTimeOutMs

            ElseIf disableTimer Then
                _readTimeOutTimer.Interval = timeOutTimeMs

            Else
                _readTimeOutTimer.Interval = GetWaitTime(_MAX_NUM_OF_CHARS)

            End If

        End Sub

        ''' <summary>
        ''' Runs on a thread-pool thread. Turning Enabled off is the only signal GetResponse's loop
        ''' watches for expiry.
        ''' </summary>
        Private Sub _readTimeOutTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _readTimeOutTimer.Elapsed
            _readTimeOutTimer.Enabled = False
        End Sub

#End Region

#Region " Private methods and functions (Handshake Commands) "

        ''' <summary>
        ''' Validates a newly opened link and, for serial or modem links that fail, searches baud
        ''' rates. The result is reported through the IsConnectionValid event, not a return value.
        ''' </summary>
        Public Sub DoSpecialConnectionChecks(ByVal connMethod As ICommunicationPort.ConnectionMethod, _
                                             Optional ByVal ipAddress As String = "", _
                                             Optional ByVal comPort As String = "COM1", _
                                             Optional ByVal baudRate As Integer = 9600)

            Dim isValid As Boolean = False

            If _dataHandler.IsConnected = False Then
                Exit Sub
            End If

            _IsConnectionValid(isValid)

            ' Raised ByRef with the handshake result, before any baud-rate search.
            RaiseEvent IsConnectionValid(isValid)

            If (connMethod = ICommunicationPort.ConnectionMethod.SerialRS232 Or _
                connMethod = ICommunicationPort.ConnectionMethod.Modem) Then

                '' Add code to automatically determine the baud rate
                If isValid = False Then
                    ' IsBaudRateValid tears down and recreates the handler at each rate it tries,
                    ' so on success the link stays open at whichever rate answered.
                    If IsBaudRateValid(connMethod, comPort) = False Then
                        Disconnect()
                        RaiseEvent AddEventToLog("Failed BAUD Rate check.")
                    End If
                End If
            End If

        End Sub

        '' Send the access command and if response is longer than 7 characters,
        '' then assume we are connected and also authenticated. This happens for the Access case where you
        '' would be autheticated with Level > 0
        '' ...The 7 characters comes from the 2 CRLF (4) characters plus the access character (1/2). We set the
        '' the criteria to >7 just to be safe. 
        Private Sub _IsConnectionValid(ByRef isValid As Boolean)
            Dim response As String = ""
            Dim status As SendStatus

            ' Used as the read timeout because disableTimer is passed True below.
            Dim timeOut As Integer = 650

            '' 1) validate the Connection (i.e. handshake)
            Threading.Thread.Sleep(250)

            ' The 650 ms timeout applies because disableTimer is True, unless the link is a modem,
            ' which forces MaxTimeOutMs. The pre-sleep is GetWaitTime(6), about 12 ms.
            status = SendCommandGetResponse("access", response, ">", True, timeOut, GetWaitTime("access".Length))

            ' One retry after 50 ms when the first reply held "?"; a timeout or NoResponse is not
            ' retried.
            If status = SendStatus.Invalid Then
                Threading.Thread.Sleep(50)
                status = SendCommandGetResponse("access", response, ">", True, timeOut, GetWaitTime("access".Length))
            End If

            If status = SendStatus.SendOK AndAlso
                response.Trim.Length > 7 Then
                isValid = True
            Else
                isValid = False
            End If

        End Sub

#End Region

#Region " Private methods and functions (File Transfer Settings) "

        ''' <summary>
        ''' Tries each rate from fastest to slowest, reconnecting and re-running the handshake at
        ''' each. Returns True at the first rate whose handshake passes. Exceptions are logged and
        ''' give False.
        ''' </summary>
        Private Function IsBaudRateValid(ByVal connMethod As ICommunicationPort.ConnectionMethod, _
                                         ByVal comPort As String) As Boolean

            Dim baudRateCount As Integer = 0
            ' Upper bound 6 makes seven slots with only 0 to 5 filled. The loop reaches count 6
            ' after six failures and takes Case Else, which ends the search.
            Dim baudRates(6) As String
            Dim isSuccess As Boolean = False

            Try
                '' Add support for the other baud rates when we add support in HMI to change the Baud rate
                baudRates(0) = "38400"
                baudRates(1) = "19200"
                baudRates(2) = "9600"
                baudRates(3) = "4800"
                baudRates(4) = "2400"
                baudRates(5) = "1200"

                While baudRateCount < baudRates.Length

                    Select Case baudRateCount
                        ' Each attempt raises IsConnectionValid, so listeners see one result per
                        ' rate tried.
                        Case 0, 1, 2, 3, 4, 5
                            '' disconnect from the previous baud-rate connection attempt 
                            Disconnect()

                            '' Add slight delay to allow the previous connection processes to clean themselves up
                            Threading.Thread.Sleep(250)
                            System.Windows.Forms.Application.DoEvents()

                            '' attempt a connection at the current baud rate
                            _dataHandler = New CommDataHandler(False)
                            ' The IP is empty because this path is only reached for serial and
                            ' modem links.
                            _dataHandler.Connect(connMethod, "", comPort, CInt(baudRates(baudRateCount)))

                            Dim isValid As Boolean = False
                            _IsConnectionValid(isValid)

                            RaiseEvent IsConnectionValid(isValid)
                            If isValid = True Then
                                isSuccess = True
                                ' Exit Try leaves both the While and the Try, keeping the current
                                ' handler connected.
                                Exit Try
                            End If

                            '' try another baud rate
                            baudRateCount = baudRateCount + 1

                        Case Else
                            '' we tried them all
                            baudRateCount = 0
                            ' After six failed rates the last handler is still in place. The
                            ' caller's Disconnect then closes it.
                            isSuccess = False
                            Beep()
                            Exit Try
                    End Select
                End While

            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)
            End Try

            Return isSuccess
        End Function

#End Region

#Region " Events - We Expose "


        Public Event OnConnected()
        Public Event OnDisconnected()

        ''' <summary>
        ''' ByRef lets a handler see, and possibly change, the handshake result variable the raiser
        ''' passed in.
        ''' </summary>
        Public Event IsConnectionValid(ByRef isValid As Boolean) '' 1/28/2014 - changed name to IsconnectionValid from isVersionSupported
        Public Event BeginConnectToDeviceFromDiscovery()
        Public Event EndConnectToDeviceFromDiscovery()

#End Region

#Region " Properties - Public "

        ''' <summary>
        ''' Changing this affects only reads started afterwards, because StopReadTimer reads it when
        ''' each read begins.
        ''' </summary>
        Public Property MaxTimeOutMs As Integer
            Get
                Return _maxTimeOutMs
            End Get
            Set(ByVal value As Integer)
                _maxTimeOutMs = value
            End Set
        End Property

#End Region

#Region " Events - We Subscribe (IEventExecutor Interface"

        Public Event AddEventToEventsList(ByVal message As String) Implements IEventExecutor.AddEventToEventsList
        Public Event AddEventToLog(ByVal message As String) Implements IEventExecutor.AddEventToLog
        Public Event AddExceptionToLog(ByVal ex As System.Exception, ByVal addStackTrace As Boolean) Implements IEventExecutor.AddExceptionToLog

#End Region

#Region " Events - We Subscribe (IDataHandler Interface)"
        Public Event DisplayCommErrorMessageBox(ex As Exception) Implements IDecsDataHandler.DisplayCommErrorMessageBox
        Public Event DisplayMessageBox(message As String) Implements IDecsDataHandler.DisplayMessageBox
#End Region

#Region " utility methods and functions "

        ''' <summary>
        ''' Example: "1a2b" becomes "dsp-read=0x1A2B" plus CRLF; the address is upper-cased and goes
        ''' in the value slot, not the address slot.
        ''' </summary>
        Public Shared Function GetDspReadCommandStr(ByVal hexAddress As String) As String
            Return GetCommandStr(Commands.READ_DSP, "", "0x", hexAddress.ToUpper())
        End Function

        Public Shared Function GetGfverCommandStr() As String
            Return GetCommandStr(Commands.GF_VER, "", "", "")
        End Function

        ''' <summary>
        ''' Builds the command request that you want to send to the device
        ''' </summary>
        Public Shared Function GetCommandStr(ByVal command As String, Optional ByVal address As String = "", Optional ByVal valuePrefix As String = "", Optional ByVal value As String = "") As String
            ' The four branches cover every combination of empty and non-empty address and value.
            ' Example: ("edit", "x", "", "5") gives "edit x=5" plus CRLF.
            If address = String.Empty AndAlso value = String.Empty Then
                Return String.Format("{0}{1}", command, DecsASCIIProtocol.END_OF_LINE_ID)

            ElseIf address = String.Empty AndAlso value <> String.Empty Then
                Return String.Format("{0}={1}{2}{3}", command, valuePrefix, value, DecsASCIIProtocol.END_OF_LINE_ID)

            ElseIf address <> String.Empty AndAlso value = String.Empty Then
                ' With an address and no value, the text ends with "=" right before CRLF, such as
                ' "read x=" plus CRLF.
                Return String.Format("{0} {1}={2}", command, address, DecsASCIIProtocol.END_OF_LINE_ID)

            ElseIf address <> String.Empty AndAlso value <> String.Empty Then
                Return String.Format("{0} {1}={2}{3}{4}", command, address, valuePrefix, value, DecsASCIIProtocol.END_OF_LINE_ID)

            End If

            Return command
        End Function

        ''' <summary>
        ''' Returns the command string as an array of bytes
        ''' </summary>
        ''' <param name="commandStr"></param>
        ''' <returns>Returns the command request as a byte array </returns>
        Public Shared Function GetCommand(ByVal commandStr As String) As Byte()

            ' Converts the finished command text, including its CRLF, into bytes using
            ' BinaryUtils' ASCII conversion.
            Dim data() As Byte = BinaryUtils.AsciiToByteArray(commandStr)

            Return data

        End Function

        ''' <summary>
        ''' Finds the first line containing MODEL_ID and returns the trimmed text after the colon.
        ''' Example: "Model  Number : ABC" gives "ABC".
        ''' </summary>
        Public Shared Function ParseModelNumber(ByVal fullVersionInfo As String) As String
            ' Splitting on CR and LF separately leaves empty entries between them; the
            ' empty-string test skips those.
            Dim available() As String = fullVersionInfo.Split(END_OF_LINE_ID.ToCharArray())
            Dim index As Integer
            For index = 0 To available.Length - 1
                If available(index) <> String.Empty AndAlso available(index).IndexOf(MODEL_ID) >= 0 Then
                    Dim modNum() As String = available(index).Split(VER_INFO_DELIMITER.ToCharArray())
                    ' A value holding another colon splits into more than two parts and gives
                    ' String.Empty; only the first matching line is examined either way.
                    If modNum.Length = 2 Then
                        Return modNum(1).Trim()
                    End If
                    Exit For
                End If
            Next
            Return String.Empty
        End Function

        ''' <summary>
        ''' Same method as ParseModelNumber, keyed on APP_VER_ID. Example: "App   Program : 1.2"
        ''' gives "1.2".
        ''' </summary>
        Public Shared Function ParseAppVersionLine(ByVal fullVersionInfo As String) As String

            Dim available() As String = fullVersionInfo.Split(END_OF_LINE_ID.ToCharArray())

            Dim index As Integer
            For index = 0 To available.Length - 1
                If available(index) <> String.Empty AndAlso available(index).IndexOf(APP_VER_ID) >= 0 Then

                    Dim ver() As String = available(index).Split(VER_INFO_DELIMITER.ToCharArray())
                    If ver.Length = 2 Then
                        Return ver(1).Trim()
                    End If
                    Exit For
                End If
            Next

            Return String.Empty
        End Function

#End Region

#Region "To Implement Later:"

#Region " IDECSDataHandler Members "

        ''' <summary>
        ''' The only property here that tolerates a missing handler; BaudRate, ActiveIP and
        ''' Available below dereference _dataHandler directly and need a live connection.
        ''' </summary>
        Public ReadOnly Property IsConnected() As Boolean
            Get
                Return _dataHandler IsNot Nothing AndAlso _dataHandler.IsConnected
            End Get
        End Property

        Public ReadOnly Property BaudRate() As Integer
            Get
                Return _dataHandler.BuadRate
            End Get
        End Property

        Public ReadOnly Property ActiveIP() As String
            Get
                Return _dataHandler.ActiveIP
            End Get
        End Property

        Public ReadOnly Property Available() As Integer
            Get
                Return _dataHandler.Available
            End Get
        End Property

        ''' <summary>
        ''' Sends one command without waiting for a reply and without the comm mutex. Returns False,
        ''' raising nothing, when not connected.
        ''' </summary>
        Public Function SendCommand(ByVal command As String) As Boolean Implements IDecsDataHandler.SendCommand
            Dim isSuccess As Boolean = False

            Try

                '' don't try and communicate we are not connected
                If IsConnected = False Then
                    Exit Try
                End If

                ' Flushing before the write discards leftover input, so the next GetResponse sees
                ' only the reply to this command.
                _dataHandler.Flush()

                ' CRLF is appended here, so callers pass the bare command; text from
                ' GetCommandStr, which already ends in CRLF, would end up with two.
                _dataHandler.SendCommand($"{command}{END_OF_LINE_ID}")
                isSuccess = True

            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)
                RaiseEvent DisplayCommErrorMessageBox(ex)

            End Try

            Return isSuccess
        End Function

        Public Function SendCommandGetResponse(ByVal params As SendParams, _
                                               ByVal command As String, _
                                               ByRef response As String, _
                                               Optional ByVal waitFor As String = ">", _
                                               Optional ByVal disableTimer As Boolean = False, _
                                               Optional ByVal waitTimeMs As Integer = 0, _
                                               Optional ByVal timeOutTimeMs As Integer = -1, _
                                               Optional ByVal isRawResponse As Boolean = False, _
                                               Optional ByVal displayInTerminal As Boolean = True) As SendStatus Implements IDecsDataHandler.SendCommandGetResponse

            ' Stays Invalid if SendCommand fails, since GetResponse is then skipped.
            Dim sendCmdStatus As SendStatus = SendStatus.Invalid

            '' 7/24/2013 - added NotConnected state to the SendStatus enum so we can avoid the issue where we send a command when we are actually 
            ''             not connected...avoids waiting for a timeout when not connected
            If IsConnected = False Then
                Return SendStatus.NotConnected
            End If

            Try
                '' 7/12/2013 - added to resolve a race condition problem with the HMI where multiple threads using 
                ''             the Comm port at the same time. In order to maintain the backward compatibility of the
                ''             API, we have elected to serialize access to the 'SendCommandGetResponse()' at the API level.
                ''             object and serialize all access to the comm port at the most outer level.
                If _commMutex IsNot Nothing Then
                    ' Blocks until every other thread's command-and-reply exchange on this
                    ' instance has finished, so replies cannot mix between callers.
                    _commMutex.WaitOne()
                End If

                params.WaitFor = waitFor
                params.WaitTime = waitTimeMs

                params.Command = command
                ' The command argument overrides whatever Command and CommandStr the caller's
                ' params held; the other fields pass through unchanged.
                params.CommandStr = params.Command

                '' send data to unit and get response
                If SendCommand(params.Command) Then
                    sendCmdStatus = GetResponse(params, disableTimer, response, timeOutTimeMs, isRawResponse)
                End If

            Catch ex As Exception
                RaiseEvent AddExceptionToLog(ex, True)
                sendCmdStatus = SendStatus.AppException
            Finally
                ' Runs on every path after the Try is entered, including exceptions. The
                ' NotConnected return above happens before the mutex is taken, so there is nothing
                ' to release on that path.
                ReleaseCommMutex()
            End Try

            Return sendCmdStatus
        End Function

        ''' <summary>
        ''' Builds a fresh SendParams and delegates. The fields it sets are set again by the other
        ''' overload, so only the arguments decide the request.
        ''' </summary>
        Public Function SendCommandGetResponse(ByVal command As String, _
                                               ByRef response As String, _
                                               Optional ByVal waitFor As String = ">", _
                                               Optional ByVal disableTimer As Boolean = False, _
                                               Optional ByVal waitTimeMs As Integer = 0, _
                                               Optional ByVal timeOutTimeMs As Integer = -1, _
                                               Optional ByVal isRawResponse As Boolean = False, _
                                               Optional ByVal displayInTerminal As Boolean = True) As SendStatus Implements IDecsDataHandler.SendCommandGetResponse
            Dim params As New SendParams()
            params.WaitFor = waitFor
            params.WaitTime = waitTimeMs
            params.Command = command
            params.CommandStr = params.Command

            Return SendCommandGetResponse(params, command, response, waitFor, disableTimer, waitTimeMs, timeOutTimeMs, isRawResponse, displayInTerminal)

        End Function

        ''' <summary>
        ''' Callable from outside, but releasing a mutex the calling thread does not own throws, so
        ''' it belongs only after a matching WaitOne on the same thread.
        ''' </summary>
        Public Sub ReleaseCommMutex()
            If _commMutex IsNot Nothing Then
                _commMutex.ReleaseMutex()
            End If
        End Sub

#End Region

#End Region


    End Class
End Namespace
