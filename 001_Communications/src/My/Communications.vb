' Provides serial-port communication for the program, with outcomes reported through events rather
' than thrown exceptions. RS232 wraps a SerialPort behind ICommunicationPort and the XModem port
' interface. Receiver and Sender each hold an ICommunicationPort that Initialize sets, so
' Initialize must come before ReceiveData or SendPacket. Receiver polls the port's Available count
' and drains it into a memory stream, while Sender repeats Write until the whole buffer has gone
' out. The My modules expose the default settings object and a lazily built ResourceManager for
' the "Communications.Resources" resource set.
#Region "Configurable Settings"

Namespace My
	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Friend Module MySettingsProperty
		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
		Friend ReadOnly Property Settings() As Global.Communications.My.MySettings
			Get
				' Every My.Settings access returns this same shared default instance.
				Return Global.Communications.My.MySettings.Default
			End Get
		End Property
	End Module

End Namespace

#End Region


#Region "Miscellaneous helper classes"
Namespace My.Resources
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
	Friend Module Resources

		''' <summary>
		''' Stays Nothing until ResourceManager is first read, then holds the one cached manager.
		''' </summary>
		Private resourceMan As Global.System.Resources.ResourceManager

		''' <summary>
		''' Stays Nothing until a caller assigns Culture; nothing else in this module sets it.
		''' </summary>
		Private resourceCulture As Global.System.Globalization.CultureInfo

		''' <summary>
		'''   Returns the cached ResourceManager instance used by this class.
		''' </summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				' Only the first read builds the manager, and later reads return the cached
				' instance.
				If Object.ReferenceEquals(resourceMan, Nothing) Then
					Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Communications.Resources", GetType(Resources).Assembly)
					resourceMan = temp
				End If
				Return resourceMan
			End Get
		End Property

		''' <summary>
		'''   Overrides the current thread's CurrentUICulture property for all
		'''   resource lookups using this strongly typed resource class.
		''' </summary>
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend Property Culture() As Global.System.Globalization.CultureInfo
			Get
				Return resourceCulture
			End Get
			Set(ByVal value As Global.System.Globalization.CultureInfo)
				resourceCulture = value
			End Set
		End Property
	End Module
End Namespace

#End Region

#Region "Receiver Class"
''' <summary>
''' Collects one burst of incoming bytes from an ICommunicationPort and reports progress through its
''' events.
''' </summary>
Public Class Receiver

	Public Event StopReadTimer()
	Public Event StartReadTimer()
	Public Event BeginRead()
	Public Event AddEventForTesting(ByVal message As String)
	Public Event AddExceptionEvent(ByVal ex As System.Exception, ByVal addStackTrace As Boolean)

	''' <summary>
	''' Set only by Initialize, and read by ReadAllData on every call.
	''' </summary>
	Dim _port As ICommunicationPort

#Region "Public Methods"
	''' <summary>
	''' Must be called before ReceiveData, because ReadAllData uses _port without checking it.
	''' </summary>
	Public Sub Initialize(ByVal port As ICommunicationPort)
		_port = port
	End Sub

	''' <summary>
	''' Returns True when at least one byte was read. It returns False when nothing arrived within
	''' the wait (ReadAllData gives 0) or when a read failed (ReadAllData gives -1), and buffer is
	''' replaced in every case.
	''' </summary>
	Public Function ReceiveData(ByRef buffer() As Byte) As Boolean
		Dim result As Integer

		result = ReadAllData(buffer)

		If result <= 0 Then	'an error occurred
			RaiseEvent AddEventForTesting("RECEIVER: No Data")
			Return False
		Else
			Return True
		End If

	End Function

#End Region

#Region "Private Methods"

	''' <summary>
	''' Waits up to 10 seconds for the first byte, then reads chunks until the port reports nothing
	''' buffered. Chunks of 4, 6 and 2 bytes give a return of 12 and a 12-byte buffer; a failed read
	''' returns -1, but buffer still holds the bytes collected before it.
	''' </summary>
	Private Function ReadAllData(ByRef buffer() As Byte) As Integer
		Dim returnValue As Integer
		' An empty array that ReadAvailableBytes replaces, through ByRef, with one sized to the
		' bytes available.
		Dim tempBuffer(-1) As Byte
		Dim numRead As Integer = 0
		Dim numBytesRead As Integer = 0
		Dim isTimeout As Boolean = False
		Dim readStream As System.IO.MemoryStream
		Dim startTime As Date = Date.Now

		readStream = New System.IO.MemoryStream

		' Both events are raised before any waiting, so listeners can start their timer ahead of
		' the poll loop.
		RaiseEvent BeginRead()
		RaiseEvent StartReadTimer()

		'wait for data to arrive
		Do While _port.Available <= 0	'wait for device to respond
			' Once 10000 ms pass with nothing available, the drain loop below sees Available at 0
			' and never runs, so the result is 0.
			If (Now - startTime).TotalMilliseconds > 10000 Then
				Exit Do
			End If
			' The short sleep keeps the wait from spinning the CPU between polls.
			System.Threading.Thread.Sleep(10)
		Loop

		' Stops as soon as the port's buffer is empty, so bytes that arrive after a gap are left
		' for the next call.
		Do While _port.Available > 0
			numRead = _port.ReadAvailableBytes(tempBuffer)
			' ReadAvailableBytes gives 0 when disconnected or nothing is waiting and -1 on error,
			' and either one ends the read with a -1 result.
			If numRead <= 0 Then
				numBytesRead = -1
				Exit Do
			Else
				readStream.Write(tempBuffer, 0, numRead)
			End If
			numBytesRead += numRead
			' Resets to an empty array so each pass receives a freshly sized one.
			ReDim tempBuffer(-1)
		Loop

		RaiseEvent StopReadTimer()

		' Copy the data read by the receiver into our protocol's receive buffer.
		buffer = readStream.ToArray()
		' The bytes have already been copied out by ToArray, so closing the stream does not affect
		' buffer.
		DestroyMemoryStream(readStream)

		returnValue = numBytesRead
		Return returnValue

	End Function

	Private Sub DestroyMemoryStream(ByVal stream As System.IO.MemoryStream)
		stream.Flush()
		stream.Close()
		stream = Nothing
	End Sub

#End Region

End Class
#End Region

#Region "RS232 Communications Class"


''' <summary>
''' Serial implementation of ICommunicationPort, which reports connect, read and write outcomes
''' through events with a StatusCodes value.
''' </summary>
Public Class RS232
	Implements ICommunicationPort
	Implements Communications.XModem.IXModemPort
	Implements Basler.Utilities.IEventExecutor
	Public Const DEFAULT_COM_PORT As String = "COM1"
	Public Const DEFAULT_BAUD_RATE As Integer = 9600
	Public Const DEFAULT_IP_ADDRESS As String = "0.0.0.0"


	Public Event AddEventToEventsList As Basler.Utilities.IEventExecutor.AddEventToEventsListEventHandler Implements Basler.Utilities.IEventExecutor.AddEventToEventsList
	Public Event AddEventToLog As Basler.Utilities.IEventExecutor.AddEventToLogEventHandler Implements Basler.Utilities.IEventExecutor.AddEventToLog
	Public Event AddExceptionToLog(ByVal _ex As System.Exception, ByVal addStackTrace As Boolean) Implements Basler.Utilities.IEventExecutor.AddExceptionToLog

	''' <summary>
	''' Values stored in the StatusCode of the connected, disconnected and error event args.
	''' </summary>
	Public Enum StatusCodes
		Success
		ConnectError
		DisconnectError
		ReadError
		WriteError
		AppException
	End Enum

#Region "Member Variables"
	Private WithEvents _serialConn As System.IO.Ports.SerialPort
#End Region


#Region "Events"
	Public Event AddEventForTesting(ByVal message As String) Implements ICommunicationPort.AddEventForTesting
	Public Event StartConnectionTimer() Implements ICommunicationPort.StartConnectionTimer
	Public Event OnConnected(ByVal args As ConnectedEventArgs) Implements ICommunicationPort.OnConnected
	Public Event OnDisconnected(ByVal args As DisconnectedEventArgs) Implements ICommunicationPort.OnDisconnected
	Public Event OnError(ByVal args As ErrorEventArgs) Implements ICommunicationPort.OnError
#End Region


#Region "Construction, Initialization, and Destruction"
	''' <summary>
	''' Only configures the port; it stays closed until Connect. DTR and RTS are enabled so both
	''' lines are asserted once the port opens.
	''' </summary>
	Public Sub New(Optional ByVal isModem As Boolean = False, Optional ByVal comPort As String = DEFAULT_COM_PORT, Optional ByVal baudRate As Integer = DEFAULT_BAUD_RATE)

		_serialConn = New System.IO.Ports.SerialPort
		_serialConn.PortName = comPort
		_serialConn.BaudRate = baudRate
		_serialConn.DtrEnable = True
		_serialConn.RtsEnable = True

	End Sub
#End Region


#Region "Port Properties"

	Public ReadOnly Property Method() As ICommunicationPort.ConnectionMethod Implements ICommunicationPort.Method
		Get
			Return ICommunicationPort.ConnectionMethod.SerialRS232
		End Get
	End Property

	''' <summary>
	''' True only when the port object exists and is open, and Available, Disconnect, Flush and
	''' ReadAvailableBytes all check it first.
	''' </summary>
	Public ReadOnly Property Connected() As Boolean Implements ICommunicationPort.Connected
		Get
			If _serialConn IsNot Nothing AndAlso _serialConn.IsOpen Then
				Return True
			Else
				Return False
			End If
		End Get
	End Property

	''' <summary>
	''' Gives 0 when the port is closed, so polling loops keep waiting instead of touching a closed
	''' port.
	''' </summary>
	Public ReadOnly Property Available() As Integer Implements ICommunicationPort.Available
		Get

			If Connected Then
				Return _serialConn.BytesToRead
			Else
				Return 0
			End If

		End Get
	End Property

	Public ReadOnly Property BaudRate() As Integer Implements ICommunicationPort.BaudRate
		Get
			Return _serialConn.BaudRate
		End Get
	End Property

	''' <summary>
	''' A serial link has no IP, so this always returns the default address constant.
	''' </summary>
	Public ReadOnly Property ActiveIP() As String Implements ICommunicationPort.ActiveIP
		Get
			Return DEFAULT_IP_ADDRESS
		End Get
	End Property

#End Region


#Region "Public Methods"

	''' <summary>
	''' A failed open raises OnError with ConnectError instead of throwing, and StartConnectionTimer
	''' is raised before Open is attempted.
	''' </summary>
	Public Sub Connect() Implements ICommunicationPort.Connect

		Dim statusArgs As ConnectedEventArgs = New ConnectedEventArgs()
		Dim comPort As String
		Dim baud As String

		' Port name and baud are read before the Try so that the error description can include
		' them.
		comPort = _serialConn.PortName
		baud = _serialConn.BaudRate.ToString

		Try

			RaiseEvent StartConnectionTimer()
			_serialConn.Open()

			With statusArgs
				.Description = String.Format("Connected to {0} at {1} BAUD", comPort, baud)
				.StatusCode = StatusCodes.Success
			End With

			RaiseEvent OnConnected(statusArgs)

		Catch ex As System.Exception

			Dim errorArgs As ErrorEventArgs = New ErrorEventArgs()


			With errorArgs
				.Description = String.Format("Error connecting to {0} at {1} BAUD", comPort, baud) & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
				.StatusCode = StatusCodes.ConnectError
			End With

			RaiseEvent OnError(errorArgs)

		End Try

	End Sub

	''' <summary>
	''' When the port is not open, this does nothing and raises no event.
	''' </summary>
	Public Sub Disconnect() Implements ICommunicationPort.Disconnect

		Dim statusArgs As DisconnectedEventArgs = New DisconnectedEventArgs()
		Dim comPort As String
		Dim baud As String

		comPort = _serialConn.PortName
		baud = _serialConn.BaudRate.ToString

		Try

			If Connected Then
				_serialConn.Close()

				With statusArgs
					.Description = String.Format("Disconnected from {0} at {1} BAUD", comPort, baud)
					.StatusCode = StatusCodes.Success
				End With

				RaiseEvent OnDisconnected(statusArgs)
			End If


		Catch ex As System.Exception

			Dim errorArgs As ErrorEventArgs = New ErrorEventArgs()

			With errorArgs
				.Description = String.Format("Error disconnecting from {0} at {1} BAUD", comPort, baud) & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
				.StatusCode = StatusCodes.DisconnectError
			End With

			RaiseEvent OnError(errorArgs)

		End Try

	End Sub

	''' <summary>
	''' Discards both input and output buffers; any exception goes to AddExceptionToLog instead of
	''' OnError.
	''' </summary>
	Public Sub Flush() Implements ICommunicationPort.Flush

		Try

			If Connected Then
				_serialConn.DiscardInBuffer()
				_serialConn.DiscardOutBuffer()
			End If

		Catch ex As System.Exception
			RaiseEvent AddExceptionToLog(ex, True)
		End Try

	End Sub

	''' <summary>
	''' Polls every 10 ms until data is waiting, and returns -1 after timeout milliseconds or on an
	''' exception. With offset 2 and size 4, tempBuff has 6 bytes and the data read is placed from
	''' index 2.
	''' </summary>
	Public Function Read(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer, Optional ByVal timeout As Integer = 10000) As Integer Implements ICommunicationPort.Read

		Dim returnValue As Integer = 0
		Dim comPort As String = _serialConn.PortName
		Dim startTime As Date = Date.Now

		Try

			Do While Available <= 0 'wait for device to respond
				If (Now - startTime).TotalMilliseconds > timeout Then
					RaiseEvent AddEventForTesting("Read Timeout")
					Return -1
				End If
				System.Threading.Thread.Sleep(10)
				' Pumps the Windows Forms message loop so a UI thread stays responsive during the
				' wait.
				System.Windows.Forms.Application.DoEvents()
			Loop

			Dim nBytesToRead As Integer = size
			' data is replaced by a new array of offset plus size bytes; the return value is the count
			' actually read and may be less than size.
			Dim tempBuff(offset + nBytesToRead - 1) As Byte
			returnValue = _serialConn.Read(tempBuff, offset, nBytesToRead)
			data = tempBuff


		Catch ex As System.Exception
			Dim errorArgs As ErrorEventArgs = New ErrorEventArgs()

			With errorArgs
				.Description = String.Format("Error reading from {0}", comPort) & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
				.StatusCode = StatusCodes.ReadError
			End With

			RaiseEvent OnError(errorArgs)

			Return -1
		End Try

		Return returnValue

	End Function

	''' <summary>
	''' When the port is closed or empty, this returns 0 and leaves buffer unchanged. Otherwise it
	''' reads what is buffered into a new array sized to that count.
	''' </summary>
	Public Function ReadAvailableBytes(ByRef buffer() As Byte) As Integer Implements ICommunicationPort.ReadAvailableBytes

		Dim returnValue As Integer = 0
		Dim comPort As String = _serialConn.PortName

		Try

			If Connected AndAlso Available > 0 Then
				Dim data(Available - 1) As Byte
				' SerialPort.Read may return fewer bytes than data.Length, and returnValue carries
				' the actual count.
				returnValue = _serialConn.Read(data, 0, data.Length)
				buffer = data
			End If

		Catch ex As System.Exception
			Dim errorArgs As ErrorEventArgs = New ErrorEventArgs()

			With errorArgs
				.Description = String.Format("Error reading from {0}", comPort) & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
				.StatusCode = StatusCodes.ReadError
			End With

			RaiseEvent OnError(errorArgs)

			Return -1
		End Try

		Return returnValue

	End Function

	''' <summary>
	''' On success the result is size, and on an exception it raises OnError with WriteError and
	''' returns -1. The data array is not replaced.
	''' </summary>
	Public Function Write(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer Implements ICommunicationPort.Write

		Dim returnValue As Integer = 0
		Dim comPort As String = _serialConn.PortName

		Try

			_serialConn.Write(data, offset, size)
			' Reports size, the count written; SendPacket relies on this to finish
			' in one pass, e.g. a 10-byte packet returns 10 and ends the loop.
			returnValue = size


		Catch ex As System.Exception
			Dim errorArgs As ErrorEventArgs = New ErrorEventArgs()

			With errorArgs
				.Description = String.Format("Error writing to {0}", comPort) & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
				.StatusCode = StatusCodes.WriteError
			End With

			RaiseEvent OnError(errorArgs)
			Return -1
		End Try

		Return returnValue

	End Function
#End Region

#Region "IXModemPort Members"

	''' <summary>
	''' Delegates to Flush, so the XModem input flush discards pending output as well.
	''' </summary>
	Public Sub FlushInput() Implements XModem.IXModemPort.FlushInput
		Flush()
	End Sub

	''' <summary>
	''' Read replaces data only on success, so after a timeout or error the returned byte is the
	''' array's initial 0.
	''' </summary>
	Public Function ReadByte(Optional ByVal timeout As Integer = 10000) As Byte Implements XModem.IXModemPort.ReadByte

		Dim data(0) As Byte
		Read(data, 0, 1, timeout)
		Return data(0)

	End Function

	Public Sub WriteByte(ByVal value As Byte) Implements XModem.IXModemPort.WriteByte

		' The byte is wrapped in a one-element array so the general Write can send it.
		Dim temp() As Byte = {value}
		Write(temp, 0, 1)

	End Sub

#End Region

End Class

#End Region

#Region "Sender Class"

''' <summary>
''' Writes whole packets to an ICommunicationPort and can echo each sent buffer as ASCII through
''' AddEventForTesting.
''' </summary>
Public Class Sender

#Region "Events"
	Public Event AddEventForTesting(ByVal message As String)
	Public Event AddExceptionEvent(ByVal ex As System.Exception, ByVal addStackTrace As Boolean)
#End Region

#Region "Member Variables"

	''' <summary>
	''' False from construction, and SendPacket raises its TX echo event only when
	''' SetTxEventState(True) has set it.
	''' </summary>
	Dim _raiseTxEvent As Boolean

	Dim _port As ICommunicationPort

#End Region

#Region "Construction and Initialization"

	Public Sub New()
		_raiseTxEvent = False
	End Sub

	Public Sub Initialize(ByVal port As ICommunicationPort)
		_port = port
	End Sub

#End Region

#Region "Public Methods"
	Public Sub SetTxEventState(ByVal state As Boolean)

		If state = True Then
			_raiseTxEvent = True
		Else
			_raiseTxEvent = False
		End If

	End Sub

	''' <summary>
	''' Sends the given packet in a single event
	''' </summary>
	''' <param name="buffer">The data to send</param>
	''' <returns>0 when the packet was sent, -1 for error</returns>
	Public Function SendPacket(ByVal buffer As Byte()) As Integer
		Dim length As Integer
		Dim returnValue As Integer = 0
		Dim numAlreadyWritten As Integer = 0

		' An empty buffer still makes one Write call of 0 bytes, and the loop then ends at once
		' because 0 equals length.
		length = buffer.Length

		Do
			returnValue = _port.Write(buffer, numAlreadyWritten, length - numAlreadyWritten)
			' A negative result ends the loop and stays in returnValue, so SendPacket returns -1.
			If returnValue < 0 Then
				Exit Do
			Else
				numAlreadyWritten += returnValue
				' The byte count is cleared so that a fully sent packet returns 0, as the summary
				' states.
				returnValue = 0
			End If
		Loop Until numAlreadyWritten = length

		' Raised after the loop whether or not the write failed, and it always shows the entire
		' buffer.
		If _raiseTxEvent = True Then
			RaiseEvent AddEventForTesting(String.Format("TX ASCII BUFFER:{0}{1}", vbNewLine, Basler.Utilities.BinaryUtils.ByteArrayToAscii(buffer)))
		End If

		Return returnValue
	End Function

#End Region

End Class
#End Region
