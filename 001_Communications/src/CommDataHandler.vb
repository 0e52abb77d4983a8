Option Strict On
Option Explicit On

Imports Basler.Utilities

''' <summary>
''' Wraps one communication port in one of two modes fixed at construction: event-driven, where
''' CommThreads moves the data, or polling, where Receiver and Sender do. The mode never changes
''' afterwards, so Connect and Destroy always agree on which helpers exist.
''' </summary>
Public Class CommDataHandler
    Implements Basler.Utilities.IEventExecutor

#Region "Events and Accessors for Events and Properties"

    'Event for adding an event object to the events list
    Public Event AddEventToEventsList(ByVal message As String) Implements Basler.Utilities.IEventExecutor.AddEventToEventsList

    'Event for adding a General (INFO, DEBUG ...) event to the log.
    Public Event AddEventToLog(ByVal message As String) Implements Basler.Utilities.IEventExecutor.AddEventToLog

    'Event for adding an exception to the log.
    Public Event AddExceptionToLog(ByVal ex As Exception, ByVal addStackTrace As Boolean) Implements Basler.Utilities.IEventExecutor.AddExceptionToLog

    'Public event for on data in event
    Public Event OnDataIn(ByVal e As DataInEventArgs)
    'Public event for on connected event
    Public Event OnConnected(ByVal e As ConnectedEventArgs)
    'Public event for on disconnected event
    Public Event OnDisconnected(ByVal e As DisconnectedEventArgs)
    'Public event for on error event
    Public Event OnError(ByVal e As ErrorEventArgs)
    'Public event to start a connection timer
    Public Event StartConnectionTimer()

    ''' <summary>
    ''' Exists only in event-driven mode. Its handlers follow the field through assignment and
    ''' clearing, as with the port.
    ''' </summary>
    Private WithEvents _commThreads As CommThreads = Nothing
    Private _useCommThreads As Boolean = False
    Private WithEvents _receiver As Receiver = Nothing
    ''' <summary>
    ''' The Sender object for a Non-Event Driven Method
    ''' </summary>
    ''' <remarks></remarks>
    Private _sender As Sender = Nothing
    ''' <summary>
    ''' Being WithEvents, the port's handlers below attach when a port is assigned and detach when
    ''' the field is set to Nothing.
    ''' </summary>
    Private WithEvents _port As ICommunicationPort = Nothing

    ''' <summary>
    ''' Determines if we are connected
    ''' </summary>
    ''' <value></value>
    ''' <returns>True if connected, false if not.</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            ' Return true only if we have a port object
            ' and we are connected.
            If (_port IsNot Nothing) AndAlso _port.Connected Then
                ' AndAlso keeps the Connected check from running when no port exists, i.e. before
                ' Connect or after Disconnect.
                Return True
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' The number of data bytes available from the port
    ''' </summary>
    ''' <value></value>
    ''' <returns> 0 if not connected otherwise reports the number of data bytes available.</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Available() As Integer
        Get
            ' This guard lets callers poll before connecting or after disconnecting and get 0
            ' rather than touching a missing port.
            If IsConnected Then
                Return _port.Available
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Baud rate of the Currently Connected Com Port or default value from a Com Port
    ''' </summary>
    ''' <value>Connected Com Baud Setting</value>
    ''' <returns>Connected Com Baud Setting</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BuadRate As Integer
        Get
            ' Unlike IsConnected, this does not check for a port, so it needs Connect to have been
            ' called.
            Return _port.BaudRate
        End Get
    End Property

    ''' <summary>
    ''' The Active IP address string if Attached to a telnet instance otherwise ""
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ActiveIP As String
        Get
            Return _port.ActiveIP
        End Get
    End Property

#End Region

#Region "Object Life control (Creation and Initialization)"


    ''' <summary>
    ''' When Condtructing a commDataHandler Object you specifiy wether
    ''' this object will be driven by events or wether you will poll
    ''' the events/data methods
    ''' </summary>
    ''' <param name="isEventDriven">TRUE if this instance is event driven, FALSE for Polling Method</param>
    ''' <remarks></remarks>
    Public Sub New(Optional ByVal isEventDriven As Boolean = False)
        ' save the event driven flag
        _useCommThreads = isEventDriven
    End Sub

    ''' <summary>
    ''' Establish a connection to the device with a given IP address
    ''' </summary>
    ''' <param name="connMethod">Connection Type indicator</param>
    ''' <param name="ipAddress">The IP address to connect with</param>
    ''' <param name="comPort">Com port to initialize.</param>
    ''' <param name="baudRate">Default baud rate used while connecting.</param>
    ''' <remarks></remarks>
    Public Sub Connect(ByVal connMethod As ICommunicationPort.ConnectionMethod, _
                       Optional ByVal ipAddress As String = "", _
                       Optional ByVal comPort As String = "COM1", _
                       Optional ByVal baudRate As Integer = 9600)
        ' Telnet and Ethernet (a typed or discovered address) ignore comPort and baudRate and
        ' always use the fixed port number 2101. Modem and SerialRS232 build the same RS232 port.
        Select Case connMethod
            Case Communications.ICommunicationPort.ConnectionMethod.Telnet, Communications.ICommunicationPort.ConnectionMethod.Ethernet
                ' create a new instance of the telnet client object
                _port = New Communications.Telnet(ipAddress, Communications.Telnet.DEFAULT_IPPORT)
            Case Communications.ICommunicationPort.ConnectionMethod.SerialRS232
                _port = New Communications.RS232(False, comPort, baudRate)
            Case Communications.ICommunicationPort.ConnectionMethod.Modem
                _port = New Communications.RS232(False, comPort, baudRate)
        End Select

        ' The helpers are attached to the port before Connect runs, and the port's events are
        ' already hooked by assigning it. Any event or data produced during Connect therefore has
        ' somewhere to go.
        If _useCommThreads Then
            ' stop any comm threads left from an earlier connect
            If _commThreads IsNot Nothing Then _commThreads.StopThreads()
            ' create and initialize the comm threads for this object
            _commThreads = New CommThreads
            _commThreads.Initialize(_port)
            ' start the threads
            _commThreads.StartThreads()
        Else
            ' Create a receiver for a Non-Event Driven method
            _receiver = New Receiver
            _receiver.Initialize(_port)

            ' Create a sender for a Non-Event Driven method
            _sender = New Sender
            _sender.Initialize(_port)
        End If

        ' Try to connect to the device
        _port.Connect()
    End Sub

    ''' <summary>
    ''' Disconnect from the client
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Disconnect()
        ' nothing to do if there is no port
        If _port Is Nothing Then Return
        ' disconnect the communication port
        _port.Disconnect()
        ' destroy this object
        Destroy()
    End Sub

    ''' <summary>
    ''' Destroy this object when done
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Destroy()
        ' Only the helpers created for the current mode are torn down. Threads are stopped before
        ' the reference is dropped.
        If _useCommThreads Then
            ' stop the comm threads
            _commThreads.StopThreads()
            _commThreads = Nothing
        Else
            _receiver = Nothing
            _sender = Nothing
        End If
        ' After this, IsConnected is False and Available is 0. Members that use the port directly
        ' need a new Connect first.
        _port = Nothing
    End Sub

#End Region

#Region "Methods for sending the data (Commands)"
    ''' <summary>
    ''' Send a command string
    ''' </summary>
    ''' <param name="commandStr"></param>
    ''' <remarks></remarks>
    Public Sub SendCommand(ByVal commandStr As String)
        ' convert the command string to bytes
        Dim bytes() As Byte = BinaryUtils.AsciiToByteArray(commandStr)

        ' send the data
        SendData(bytes)
    End Sub

    ''' <summary>
    ''' Send the data buffer to the device
    ''' </summary>
    ''' <param name="buffer"></param>
    ''' <param name="readWaitTimeMs"></param>
    ''' <param name="readTimeOutMs"></param>
    ''' <remarks></remarks>
    Public Sub SendData(ByVal buffer() As Byte, Optional ByVal readWaitTimeMs As Integer = 0, Optional ByVal readTimeOutMs As Integer = -1)

        ' add the bytes to the send queue
        If _useCommThreads Then
            ' The read wait and timeout values only matter here. The polling sender receives just
            ' the buffer.
            _commThreads.AddBytesToSend(buffer, readWaitTimeMs, readTimeOutMs)
        Else
            _sender.SendPacket(buffer)
        End If
    End Sub

    ''' <summary>
    ''' Receive Data on a Non-Event Driven Method
    ''' </summary>
    ''' <param name="buffer">Data Received is buffered to this parameter</param>
    ''' <returns>TRUE if data was available, FALSE (otherwise, and possibly error condition</returns>
    ''' <remarks></remarks>
    Public Function ReceiveData(ByRef buffer() As Byte) As Boolean
        ' In event-driven mode this always returns False, because incoming data is delivered
        ' through OnDataIn instead.
        If _useCommThreads Then Return False Else Return _receiver.ReceiveData(buffer)
    End Function

    ''' <summary>
    ''' Reads data from the currently connected Communications device
    ''' </summary>
    ''' <param name="data">reads the data from the device into this buffer</param>
    ''' <param name="offset">offset from the start of the buffer to read data</param>
    ''' <param name="size">number of bytes to read</param>
    ''' <returns>The number of bytes read</returns>
    ''' <remarks>
    ''' This is a blocking function until the all the bytes are received
    ''' </remarks>
    Public Function Read(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer
        ' This is a blocking call until data comes in
        Return _port.Read(data, offset, size, 10000)
    End Function

    ''' <summary>
    ''' Read all of the available bytes from the port
    ''' </summary>
    ''' <param name="buf"></param>
    ''' <returns>The number of bytes read</returns>
    ''' <remarks></remarks>
    Public Function ReadAvailableBytes(ByRef buf() As Byte) As Integer
        ' read the available bytes from the port
        Return _port.ReadAvailableBytes(buf)
    End Function

    ''' <summary>
    ''' Write data to the device.
    ''' </summary>
    ''' <param name="data">the data to write to the device</param>
    ''' <param name="offset">offset from the start of the buffer to write data</param>
    ''' <param name="size">number of bytes to write</param>
    ''' <returns>The number of bytes written</returns>
    ''' <remarks>
    ''' This is a blocking function until all the bytes are written
    ''' </remarks>
    Public Function Write(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer
        ' This is a blocking call until all bytes are written
        Return _port.Write(data, offset, size)
    End Function

    ''' <summary>
    ''' Flush out all pending bytes
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Flush()
        ' flush all pending bytes
        _port.Flush()
    End Sub

#End Region

    ''' <summary>
    ''' Returns an instance to an Xmodem port if the currently connected
    ''' device is configured to handle Xmodem transfer.
    ''' </summary>
    ''' <returns>Interface to an Xmodem port, Nothing if not available</returns>
    ''' <remarks></remarks>
    Public Function GetXModemPort() As Communications.XModem.IXModemPort
        ' Returns Nothing when disconnected, or when the port type does not implement the XModem
        ' interface.
        If IsConnected Then
            If TypeOf (_port) Is Communications.XModem.IXModemPort Then
                ' return the Xmodem port so they can upload or download files.
                Return DirectCast(_port, Communications.XModem.IXModemPort)
            End If
        End If

        Return Nothing
    End Function

#Region "Receiving Data (Events and Exceptions)"

    ''' <summary>
    ''' Each connect is written to the log first and then passed on to callers.
    ''' </summary>
    Private Sub OnConnected_Handler(ByVal e As ConnectedEventArgs) Handles _port.OnConnected
        RaiseEvent AddEventToLog(String.Format("Connected:  {0}", e.Description))
        RaiseEvent OnConnected(e)
    End Sub

    Private Sub OnDisconnected_Handler(ByVal e As DisconnectedEventArgs) Handles _port.OnDisconnected
        RaiseEvent AddEventToLog(String.Format("Disconnected:  {0}", e.Description))
        RaiseEvent OnDisconnected(e)

    End Sub

    ''' <summary>
    ''' Port errors are only logged, with their status code. They are not passed on as an event from
    ''' here.
    ''' </summary>
    Private Sub OnError_Handler(ByVal e As ErrorEventArgs) Handles _port.OnError
        ' log the errors to the log window.
        RaiseEvent AddEventToLog( _
            String.Format("ERROR ({0}):  {1}", e.StatusCode, e.Description))
    End Sub

    ''' <summary>
    ''' Passes the port's request straight through. The timer itself belongs to whoever handles this
    ''' event.
    ''' </summary>
    Private Sub StartConnectionTimer_Handler() Handles _port.StartConnectionTimer
        RaiseEvent StartConnectionTimer()
    End Sub

    ''' <summary>
    ''' Messages from the comm threads go to the events list, not the log.
    ''' </summary>
    Private Sub _commThreads_AddEventForTesting(ByVal message As String) Handles _commThreads.AddEventForTesting
        RaiseEvent AddEventToEventsList(message)
    End Sub

    ''' <summary>
    ''' Exceptions from the comm threads are passed on unchanged, with the stack-trace choice left
    ''' to the thread that raised them.
    ''' </summary>
    Private Sub AddExceptionEvent_Handler(ByVal ex As Exception, ByVal addStackTrace As Boolean) Handles _commThreads.AddExceptionEvent
        RaiseEvent AddExceptionToLog(ex, addStackTrace)
    End Sub

    Private Sub OnDataIn_Handler(ByVal e As DataInEventArgs) Handles _commThreads.OnDataIn
        ' Notify whoever is listening for data
        RaiseEvent OnDataIn(e)
    End Sub

#End Region

    ''' <summary>
    ''' The time stamp is the local time when the handler runs, not when the timeout began.
    ''' </summary>
    Private Sub _commThreads_TimeOutOccurred() Handles _commThreads.TimeOutOccurred
        RaiseEvent AddEventToLog( _
            String.Format("TimeOut Occurred at {0}", Now.ToString))
    End Sub

End Class
