' Sends one ASCII message as a UDP datagram to a remote endpoint and collects every text reply
' that arrives before a timeout. Initialize must run first. It builds the endpoint, a
' quarter-second timer and a client bound to the local address, and can show a progress view.
' Multicast starts a background Send thread that transmits and then loops on Receive. Meanwhile
' the caller pumps UI messages until the timer reaches its tick limit, aborts that thread and sets
' the finished flag. Replies are shared through a lock-guarded list.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Timers
Imports Basler.Utilities

Namespace Discovery
Public Class Multicaster
    Implements IEventExecutor

    Public Event AddEventToEventsList(ByVal msg As String) Implements IEventExecutor.AddEventToEventsList
    Public Event AddEventToLog(ByVal msg As String) Implements IEventExecutor.AddEventToLog
    Public Event AddExceptionToLog(ByVal ex As System.Exception, ByVal isInDevelopment As Boolean) Implements IEventExecutor.AddExceptionToLog


#Region "declarations"

    Private _udpClient As UdpClient
    Private _remoteAddr As IPAddress = IPAddress.Parse("0.0.0.0")
    Private _localAddr As IPAddress = IPAddress.Parse("0.0.0.0")
    Private _port As Integer = 0
    Private _timeToLive As Integer
    Private _endPt As IPEndPoint
    Private WithEvents _multiCastTimer As System.Timers.Timer
    Private _sendThread As Thread
    Private _isFinished As Boolean = False
    Private _timeOutPeriods As Integer = 0
    Private _currentTime As Integer = 0
    Private _finishedLock As Object = New Object
    Private _responsesLock As Object = New Object
    Private _message As String = "BASLER_DISCOVERY"
    Private _responses As ArrayList
    Private _status As New WaitView
    Const PERIODS_PER_SECOND As Integer = 4

#End Region

#Region "properties"

    Public Property RemoteAddress() As IPAddress
        Get
            Return _remoteAddr
        End Get
        Set(ByVal value As IPAddress)
            _remoteAddr = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return _port
        End Get
        Set(ByVal value As Integer)
            _port = value
        End Set
    End Property

    Public Property TimeToLive() As Integer
        Get
            Return _timeToLive
        End Get
        Set(ByVal value As Integer)
            _timeToLive = value
        End Set
    End Property

#End Region

#Region "methods"

#Region "public"

    ''' <summary>
    ''' Exceptions are only logged, so a failed setup can leave the client unset, and Multicast then
    ''' returns an empty list. With the defaults, timeOutSec 10 gives 10 * 4 = 40 periods of 1000 /
    ''' 4 = 250 ms.
    ''' </summary>
    Public Sub Initialize(ByVal localAddress As IPAddress, ByVal remoteAddress As IPAddress, ByVal port As Integer, Optional ByVal timeOutSec As Integer = 10, Optional ByVal timeToLive As Integer = 50, Optional ByVal showWaitView As Boolean = True, Optional ByVal waitViewDescription As String = "")

        Try
            _remoteAddr = remoteAddress
            _port = port
            _endPt = New IPEndPoint(_remoteAddr, _port)
            _multiCastTimer = New System.Timers.Timer(1000 / PERIODS_PER_SECOND)
            _timeOutPeriods = timeOutSec * PERIODS_PER_SECOND
            _timeToLive = timeToLive
            ' The client listens on the same port number the message is sent to, so replies
            ' addressed to that port arrive on this socket.
            _udpClient = New UdpClient(New IPEndPoint(localAddress, _port))

            If showWaitView Then
                _status.Initialize("", String.Format(ml_string(20, "Scanning for Connected Devices on {0}"), localAddress.ToString), "*EMPTY*", True, _timeOutPeriods, 1, True, Nothing, Nothing, False)
                _status.Show()
            End If
        Catch ex As Exception
            RaiseEvent AddExceptionToLog(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Blocks the caller until the timeout while keeping the UI responsive through DoEvents.
    ''' Returns replies in arrival order, or an empty list if the client is missing or an early
    ''' error occurs.
    ''' </summary>
    Public Function Multicast(ByVal message As String) As ArrayList

        Dim returnArray As New ArrayList

        If _udpClient Is Nothing OrElse _udpClient.Client Is Nothing Then
            Return returnArray
        End If

        Try
            _responses = New ArrayList

            _message = message
            _responses.Clear()
            ' This is a background thread, so a blocked Receive cannot keep the process alive.
            _sendThread = New Thread(New ThreadStart(AddressOf Send))
            _sendThread.IsBackground = True
            _sendThread.Start()

            ' The counter and flag are reset before the timer starts, so its first tick never sees
            ' values left from an earlier run.
            _currentTime = 0
            SyncLock _finishedLock
                _isFinished = False
            End SyncLock
            _multiCastTimer.Start()
            Do
                Application.DoEvents()
                System.Threading.Thread.Sleep(CInt(_multiCastTimer.Interval))
                _status.PerformProgressStep(-1)
            Loop Until _isFinished

            _message = ""
            _status.Close()

            ' The shared list itself is handed back, not a copy.
            SyncLock _responsesLock
                returnArray = _responses
            End SyncLock

        Catch ex As Exception
            RaiseEvent AddExceptionToLog(ex, True)
        Finally
            ' The client is closed even after an error, so a further Multicast needs a fresh
            ' Initialize.
            _udpClient.Close()
        End Try

        Return returnArray

    End Function

#End Region

#Region "private"

    Private Sub Send()
        Try
            Dim sendMessage As Byte() = BinaryUtils.AsciiToByteArray(_message)
            _udpClient.Client.SetSocketOption(SocketOptionLevel.IP, SocketOptionName.MulticastTimeToLive, _timeToLive)
            _udpClient.Send(sendMessage, sendMessage.Length, _endPt)
            Dim Receive As Byte()
            ' the remote endpoint is updated with the address of the host
            ' sending data.
            Do
                Dim remoteEndpoint As IPEndPoint = Nothing
                ' Receive blocks until a datagram arrives. The loop has no exit and ends only when
                ' the timer aborts the thread or the socket fails.
                Receive = _udpClient.Receive(remoteEndpoint)
                Dim decoded_receive As String = BinaryUtils.ByteArrayToAscii(Receive)

                SyncLock _responsesLock
                    _responses.Add(decoded_receive)
                End SyncLock
            Loop

        Catch ex As SocketException
            RaiseEvent AddEventToLog(String.Format("Error Code: {0}", ex.ErrorCode.ToString))
            RaiseEvent AddExceptionToLog(ex, True)
        Catch ex As ThreadAbortException
            RaiseEvent AddEventToEventsList(String.Format("{0}{1}", ex.Message, ex.StackTrace))
        Catch ex As Exception
            RaiseEvent AddExceptionToLog(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. With 40 periods, ticks 1 to 40 raise the counter to 40 and
    ''' tick 41 finishes, about 10.25 s in all.
    ''' </summary>
    Private Sub _multiCastTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _multiCastTimer.Elapsed
        Try
            If _currentTime >= _timeOutPeriods Then
                _multiCastTimer.Enabled = False
                _sendThread.Abort()
                SyncLock _finishedLock
                    _isFinished = True
                End SyncLock
            Else
                _currentTime += 1
            End If
        Catch ex1 As ThreadAbortException
        Catch ex2 As Exception
            RaiseEvent AddExceptionToLog(ex2, True)
        End Try

    End Sub

#End Region

#End Region

End Class
End Namespace
