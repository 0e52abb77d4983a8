Imports System.Net
Imports System.Net.Sockets

Imports Basler.Utilities

''' <summary>
''' One TCP connection per instance, exposed through the shared port interface and as a
''' byte-at-a-time port for XModem; errors are reported through OnError rather than thrown.
''' </summary>
Public Class Telnet
    Implements ICommunicationPort
    Implements XModem.IXModemPort
    Implements IEventExecutor

#Region " Member variables and constants "

    ''' <summary>
    ''' Default TCP port used when the constructor is not given one.
    ''' </summary>
    Public Const DEFAULT_IPPORT As Integer = 2101
    Public Const DEFAULT_IP_ADDRESS As String = "0.0.0.0"

    Private _endPoint As System.Net.IPEndPoint = Nothing
    Private _socket As System.Net.Sockets.Socket = Nothing
    Private WithEvents _tcpclient As System.Net.Sockets.TcpClient = Nothing
    Private _tcpstream As System.Net.Sockets.NetworkStream = Nothing

#End Region

#Region " IEventExecutor implementation "

    Public Event AddEventToEventsList As IEventExecutor.AddEventToEventsListEventHandler Implements IEventExecutor.AddEventToEventsList
    Public Event AddEventToLog As IEventExecutor.AddEventToLogEventHandler Implements IEventExecutor.AddEventToLog
    Public Event AddExceptionToLog As IEventExecutor.AddExceptionToLogEventHandler Implements IEventExecutor.AddExceptionToLog

#End Region

    ''' <summary>
    ''' Call this function to create a Telnet object
    ''' </summary>
    ''' <param name="ipAddr">The IP Address of the endpoint</param>
    ''' <param name="ipPort">The IP Port</param>
    Public Sub New(ByVal ipAddr As String, Optional ByVal ipPort As Integer = DEFAULT_IPPORT)

        Try
            ' IPAddress.Parse accepts only a numeric address, not a host name; a bad address or a
            ' port outside 0 to 65535 ends up as the generic exception below.
            _endPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(ipAddr.Trim), ipPort)
            _tcpclient = New System.Net.Sockets.TcpClient
        Catch ex As Exception
            Throw New Exception("Error instantiating Telnet.")
        End Try

    End Sub

#Region " ICommunicationPort Implmentation "

    Public Event OnConnected(ByVal e As ConnectedEventArgs) Implements ICommunicationPort.OnConnected
    Public Event OnDisconnected(ByVal e As DisconnectedEventArgs) Implements ICommunicationPort.OnDisconnected
    Public Event OnError(ByVal e As ErrorEventArgs) Implements ICommunicationPort.OnError
    Public Event AddEventForTesting(ByVal EventName As String) Implements ICommunicationPort.AddEventForTesting
    Public Event StartConnectionTimer() Implements ICommunicationPort.StartConnectionTimer
    Public ReadOnly Property Connected() As Boolean Implements ICommunicationPort.Connected
        Get
            ' TcpClient.Connected reflects the state as of the last socket operation, so a dropped
            ' link may still read True until a read or write fails.
            If (_tcpclient IsNot Nothing) AndAlso (_tcpclient.Connected) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property Available() As Integer Implements ICommunicationPort.Available
        Get
            If Connected Then
                Return _tcpclient.Available
            End If
            Return 0
        End Get
    End Property

    Public ReadOnly Property BaudRate() As Integer Implements ICommunicationPort.BaudRate
        Get
            'baud rate is not applicable to a telnet connection
            Return -1
        End Get
    End Property

    Public ReadOnly Property ActiveIP() As String Implements ICommunicationPort.ActiveIP
        Get
            If Connected Then
                Dim ipplusport As String
                Dim splitstr() As String
                Dim ip As String
                Dim port As String

                ' RemoteEndPoint text has the form address:port; the part before the first colon
                ' is returned as the address.
                ipplusport = _tcpclient.Client.RemoteEndPoint.ToString

                splitstr = ipplusport.Split(New Char() {":"c})
                ip = splitstr(0)
                port = splitstr(1)

                Return ip
            End If

            ' Returned while not connected, so callers always get an address string.
            Return Telnet.DEFAULT_IP_ADDRESS

        End Get
    End Property

    Public ReadOnly Property Method() As ICommunicationPort.ConnectionMethod Implements ICommunicationPort.Method
        Get
            Return ICommunicationPort.ConnectionMethod.Telnet
        End Get
    End Property

    ''' <summary>
    ''' Call this function to open a connection through Telnet
    ''' </summary>
    Public Sub Connect() Implements ICommunicationPort.Connect

        ' local variables
        Dim args As ConnectedEventArgs = New ConnectedEventArgs()
        Dim ipPortString As String = _endPoint.ToString

        Try

            ' let the world know that we are starting to poll for connection
            RaiseEvent StartConnectionTimer()

            ' open the connection
            _tcpclient.Connect(_endPoint)
            _tcpstream = _tcpclient.GetStream()

            ' set the event arguments and raise the OnConnected event
            With args
                .Description = String.Format("Connected to {0}", ipPortString)
                .StatusCode = 0
            End With
            RaiseEvent OnConnected(args)

        Catch ex As Exception

            ' log the exception
            Dim errArgs As ErrorEventArgs = New ErrorEventArgs
            With errArgs
                .Description = String.Format("Error connecting to {0}", ipPortString) & ControlChars.NewLine & _
                               ex.Message & ControlChars.NewLine & ex.StackTrace
                If TypeOf ex Is SocketException Then
                    ' IP address/port specific error
                    Dim sockEx As SocketException = ex
                    ' The SocketError enum value becomes the numeric status code reported to
                    ' listeners.
                    .StatusCode = sockEx.SocketErrorCode
                ElseIf TypeOf ex Is System.IO.IOException Then
                    Dim ioEx As System.IO.IOException = ex
                    .StatusCode = -1
                    Disconnect()

                Else
                    .StatusCode = -1
                End If

            End With
            RaiseEvent OnError(errArgs)

            ' reset variables
            _tcpclient.Close()
            _tcpclient = New System.Net.Sockets.TcpClient
            _tcpstream = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Call this function to disconnect
    ''' </summary>
    Public Sub Disconnect() Implements ICommunicationPort.Disconnect

        Dim args As DisconnectedEventArgs = New DisconnectedEventArgs()

        Dim ipPortString As String = _endPoint.ToString

        Try
            ' The stream is closed before the client that owns it.
            If _tcpstream IsNot Nothing Then _tcpstream.Close()
            _tcpclient.Close()

            ' set the event arguments and raise the OnDisconnected event
            With args
                .Description = String.Format("Disconnected from {0}", ipPortString)
                .StatusCode = 0
            End With
            RaiseEvent OnDisconnected(args)

        Catch ex As Exception

            ' log the exception
            Dim errArgs As ErrorEventArgs = New ErrorEventArgs
            With errArgs
                .Description = String.Format("Error disconnecting from {0}", ipPortString) & ControlChars.NewLine & _
                               ex.Message & ControlChars.NewLine & ex.StackTrace
                If TypeOf ex Is SocketException Then
                    ' IP address/port specific error
                    Dim sockEx As SocketException = ex
                    .StatusCode = sockEx.SocketErrorCode
                ElseIf TypeOf ex Is System.IO.IOException Then
                    Dim ioEx As System.IO.IOException = ex
                    .StatusCode = -1
                    Disconnect()

                Else
                    .StatusCode = -1
                End If

            End With
            RaiseEvent OnError(errArgs)

        Finally

            ' reset variables
            _tcpstream = Nothing
            _tcpclient = New System.Net.Sockets.TcpClient

        End Try

    End Sub

    ''' <summary>
    ''' Call this method to remove any data from the port that was already received.
    ''' </summary>
    Public Sub Flush() Implements ICommunicationPort.Flush

        Try

            ' make sure we are connected
            If Me.Connected Then

                Dim readCount As Integer = 0
                Dim buffer() As Byte = {}

                ' read the port until nothing is left in it
                Do
                    ' read the port into an unused byte array (don't store any data in the class' byte array)
                    readCount = ReadAvailableBytes(buffer)
                    ' Pausing 50 ms before checking Available again lets bytes still in transit
                    ' arrive, so the loop only ends after a quiet interval.
                    Threading.Thread.Sleep(50)
                    Windows.Forms.Application.DoEvents()
                Loop While Me.Available > 0

            End If

        Catch ex As Exception
            RaiseEvent AddExceptionToLog(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Attempts to read from the telnet connection
    ''' </summary>
    ''' <param name="data">data array reference</param>
    ''' <param name="offset">No longer being used</param>
    ''' <param name="size">The number of byte to attempt to read</param>
    ''' <param name="timeout">The length that should be wait for reading</param> 
    ''' <returns>The number of bytes read</returns>
    Public Function Read(ByRef data As Byte(), ByVal offset As Integer, ByVal size As Integer, Optional ByVal timeout As Integer = 10000) As Integer Implements ICommunicationPort.Read

        ' local varaibles
        Dim count As Integer = 0
        Dim ipPortString As String = _endPoint.ToString
        Dim stopWatch As Date = Date.Now


        Try
            If Me.Connected Then

                ' wait the specified amount of time for data to be available
                Do While _tcpclient.Available <= 0
                    ' Gives up and returns -1 when no byte has arrived within timeout
                    ' milliseconds; the default of 10000 waits about 10 seconds.
                    If (Now - stopWatch).TotalMilliseconds > timeout Then
                        RaiseEvent AddEventForTesting("Read Timeout")
                        Return -1
                    End If
                    ' The short sleep plus DoEvents keeps the Windows Forms message loop running
                    ' while this waits on the UI thread.
                    Threading.Thread.Sleep(5)
                    Windows.Forms.Application.DoEvents()
                Loop

                ' read the port
                Dim iSize As Integer = size
                ' data is replaced with a new array of exactly size bytes, so the caller's
                ' original array is not filled in place.
                Dim buffer(iSize - 1) As Byte
                ' The stream read may return fewer bytes than size, or 0 once the remote side has
                ' closed, so callers must use the returned count rather than data.Length.
                count = _tcpstream.Read(buffer, 0, iSize)
                data = buffer

            Else

                Return -1

            End If

        Catch ex As Exception

            ' log the exception
            Dim errArgs As ErrorEventArgs = New ErrorEventArgs
            With errArgs
                .Description = String.Format("Error reading from {0}", ipPortString) & ControlChars.NewLine & _
                               ex.Message & ControlChars.NewLine & ex.StackTrace
                ' Socket and IO errors close the connection before OnError is raised; any other
                ' exception leaves it open.
                If TypeOf ex Is SocketException Then
                    ' IP address/port specific error
                    Dim sockEx As SocketException = ex
                    .StatusCode = sockEx.SocketErrorCode
                    Disconnect()
                ElseIf TypeOf ex Is System.IO.IOException Then
                    Dim ioEx As System.IO.IOException = ex
                    .StatusCode = -1
                    Disconnect()
                Else
                    .StatusCode = -1
                End If
            End With
            RaiseEvent OnError(errArgs)

            Return -1

        End Try

        Return count

    End Function

    Public Function ReadAvailableBytes(ByRef buffer() As Byte) As Integer Implements Communications.ICommunicationPort.ReadAvailableBytes

        Dim bytesRead As Integer = 0
        Dim ipPortString As String = _endPoint.ToString

        Try
            ' With nothing buffered, buffer is left untouched and 0 is returned.
            If Me.Connected AndAlso Me.Available > 0 Then

                ' read the port
                Dim data(Me.Available - 1) As Byte
                bytesRead = _tcpstream.Read(data, 0, data.Length)
                buffer = data

            End If

        Catch ex As Exception

            ' log the exception
            Dim errArgs As New ErrorEventArgs
            With errArgs
                .Description = String.Format("Error reading from {0}", ipPortString) & ControlChars.NewLine & _
                               ex.Message & ControlChars.NewLine & ex.StackTrace
                If TypeOf ex Is SocketException Then
                    ' IP address/port specific error
                    Dim sockEx As SocketException = ex
                    .StatusCode = sockEx.SocketErrorCode
                    Disconnect()
                ElseIf TypeOf ex Is System.IO.IOException Then
                    Dim ioEx As System.IO.IOException = ex
                    .StatusCode = -1
                    Disconnect()
                Else
                    .StatusCode = -1
                End If
            End With
            RaiseEvent OnError(errArgs)

            Return -1

        End Try

        Return bytesRead

    End Function

    Public Function Write(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer Implements ICommunicationPort.Write

        ' local varaibles
        Dim count As Integer = 0
        Dim ipPortString As String = _endPoint.ToString

        Try

            ' write to the port
            _tcpstream.Write(data, offset, size)
            ' A blocking NetworkStream.Write either sends all size bytes or throws, so success
            ' always reports size.
            count = size

        Catch ex As Exception

            ' log the exception
            Dim errArgs As ErrorEventArgs = New ErrorEventArgs
            With errArgs
                .Description = String.Format("Error writing to {0}", ipPortString) & ControlChars.NewLine & _
                               ex.Message & ControlChars.NewLine & ex.StackTrace
                If TypeOf ex Is SocketException Then
                    ' IP address/port specific error
                    Dim sockEx As SocketException = ex
                    .StatusCode = sockEx.SocketErrorCode
                    Disconnect()
                ElseIf TypeOf ex Is System.IO.IOException Then
                    Dim ioEx As System.IO.IOException = ex
                    .StatusCode = -1
                    Disconnect()
                Else
                    .StatusCode = -1
                End If
            End With
            RaiseEvent OnError(errArgs)

            Return -1

        End Try

        Return count

    End Function

#End Region

#Region " IXModemPort Implementation "

    ''' <summary>
    ''' Calls the Flush() method of the ICommunicationPort Interface
    ''' </summary>
    ''' <remarks>Implementation of the IXModemPort Interface</remarks>
    Public Sub FlushInput() Implements Communications.XModem.IXModemPort.FlushInput
        ' Flush the comm port
        Flush()
    End Sub

    ''' <summary>
    ''' Calls the Read() method of the ICommunicationPort Interface
    ''' </summary>
    ''' <remarks>Implementation of the IXModemPort Interface</remarks>
    Public Function ReadByte(Optional ByVal timeout As Integer = 10000) As Byte Implements Communications.XModem.IXModemPort.ReadByte
        Dim buff(0) As Byte
        ' A timeout or error leaves buff(0) at 0, so those cases return the same value as a
        ' received zero byte.
        Dim count As Integer = Read(buff, 0, 1, timeout)
        Return buff(0)
    End Function

    ''' <summary>
    ''' Calls the Write() method of the ICommunicationPort Interface
    ''' </summary>
    ''' <remarks>Implementation of the IXModemPort Interface</remarks>
    Public Sub WriteByte(ByVal value As Byte) Implements Communications.XModem.IXModemPort.WriteByte
        Dim numOfBytes As Integer
        Dim buff As Byte() = {value}
        numOfBytes = Write(buff, 0, 1)
    End Sub

#End Region

End Class
