' Reads framed graph data from the shared communications link on a background thread, and also
' sends text commands with one password retry. The constructor starts the reader thread only if
' the link is already connected. In RTMMonitor mode the thread passes every received byte through
' a small parser whose state lives in _GraphDataStatus. After two start bytes, 48 data bytes and
' two end bytes it raises GraphData with the 48-byte payload. Setting CommMode resets the parser
' so a mode switch never resumes a half-read frame, and Dispose stops the thread.
Imports Communications.DECS

Public Class RTMComms
    Implements IDisposable

    Public Enum RTMCommMode
        Standard
        RTMMonitor
    End Enum
    ''' <summary>
    ''' Parser state for one frame. At most one of lookingForStartBytes, collectingData and
    ''' lookingForEndBytes is set at a time. start1Byte and end1Byte record that the first byte of
    ''' the matching two-byte marker has been seen, and bufferCount is the next payload write
    ''' position, from 0 to 48.
    ''' </summary>
    Private Structure GraphDataState
        Public lookingForStartBytes As Boolean
        Public collectingData As Boolean
        Public lookingForEndBytes As Boolean
        Public start1Byte As Boolean
        Public end1Byte As Boolean
        Public bufferCount As Integer

        ''' <summary>
        ''' Restarts the hunt for the start marker and rewinds the payload count. Bytes already in
        ''' the payload buffer are not cleared; the next frame overwrites them.
        ''' </summary>
        Public Sub Reset()
            Me.lookingForStartBytes = True
            Me.collectingData = False
            Me.lookingForEndBytes = False
            Me.start1Byte = False
            Me.end1Byte = False
            Me.bufferCount = 0
        End Sub
    End Structure
    ''' <summary>
    ''' Until CommMode is first assigned, this holds default all-False values, so no byte matches
    ''' any stage; the CommMode setter's Reset is what arms the parser.
    ''' </summary>
    Private _GraphDataStatus As GraphDataState
    Private _MainForm As RTMForm
    ''' <summary>
    ''' Handlers receive the same Static 48-byte array on every frame, so a handler that keeps the
    ''' data past the call must copy it before the next frame overwrites it.
    ''' </summary>
    Public Delegate Sub GraphDataEventHandler(ByVal buffer As Byte())
    Private _CommMode As RTMCommMode
    ''' <summary>
    ''' Background reader, created only when the link was connected at construction; otherwise it
    ''' stays Nothing.
    ''' </summary>
    Private GetData As Threading.Thread

    Public Event GraphData As GraphDataEventHandler

#Region "Properties"

    Public Property CommMode() As RTMCommMode
        Get
            Return _CommMode
        End Get
        Set(ByVal Value As RTMCommMode)
            _CommMode = Value
            ' Resetting here means bytes received under the old mode cannot complete a frame under
            ' the new one.
            _GraphDataStatus.Reset()
        End Set
    End Property
    Public WriteOnly Property Mainform As RTMForm
        Set(ByVal Value As RTMForm)
            _MainForm = Value
        End Set
    End Property
#End Region
#Region "Methods"

    ''' <summary>
    ''' Sends the command and waits for a reply ending in "&gt;" with a 5000 timeout argument. If
    ''' the reply asks for a password, the user is prompted on the main MDI screen and the command
    ''' is sent once more with -1 as the timeout argument. Returns the raw reply, or the literal
    ''' "ERROR" if the prompt is declined or the resend does not report SendOK.
    ''' </summary>
    Public Function SendCommand(ByVal Command As String) As String
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(Command, response, ">", False, 0, 5000, False, True)
        ' InStr gives a 1-based position or 0; any nonzero position is treated as True, so a match
        ' anywhere in the reply takes the password path.
        If InStr(response, "Password is required") Then
            If AppUtils.Comm.AskUserForPassword(AppScreens.MainMDI) Then
                If AppUtils.Comm.SendCommandGetResponse(Command, response, ">", False, 0, -1, False, True) = DecsASCIIProtocol.SendStatus.SendOK Then
                    Return response
                Else
                    Return "ERROR"
                End If
            Else
                Return "ERROR"
            End If
        Else
            Return response
        End If
    End Function
    ''' <summary>
    ''' Reader thread body, which loops without end. In Standard mode it only sleeps 250 ms per
    ''' pass. In RTMMonitor mode it drains every waiting byte in one Read and feeds the bytes one at
    ''' a time to the parser, or sleeps 1 ms when nothing is waiting. Parser state is kept in a
    ''' field, so a frame split across two reads carries on in the next pass.
    ''' </summary>
    Private Sub SerialConnection_DataAvailable()
        Dim lBuffer As Byte()
        Dim BytesToRead As Integer
        Dim numBytesAvailable As Integer
        Dim bytesInBuffer As Integer
        Dim i As Integer
        Dim justStartedRTMTransaction As Boolean
        While True
            If _CommMode = RTMCommMode.RTMMonitor Then
                If AppUtils.Comm.Available > 0 Then

                    BytesToRead = 1
                    numBytesAvailable = AppUtils.Comm.Available
                    If numBytesAvailable > 0 Then
                        ' ReDim takes an upper bound, so n available bytes need n - 1.
                        ReDim lBuffer(numBytesAvailable - 1)
                        AppUtils.Comm.Read(lBuffer, 0, lBuffer.Length)
                    Else
                        ReDim lBuffer(0)
                    End If
                    ' Static, so one 48-element array (indices 0 to 47) is created once and kept
                    ' across passes; payload bytes gathered before a read boundary survive.
                    Static pBuffer As Byte() = New Byte(47) {}
                    bytesInBuffer = lBuffer.GetLength(0)

                    For i = 0 To bytesInBuffer - 1
                        ' The start marker is 90 followed by 165. A repeated 90 keeps waiting, so
                        ' 90, 90, 165 still starts a frame; any other byte after a 90 restarts the
                        ' hunt.
                        If _GraphDataStatus.lookingForStartBytes Then
                            If Not _GraphDataStatus.start1Byte Then
                                If lBuffer(i) = 90 Then
                                    _GraphDataStatus.start1Byte = True
                                End If
                            Else
                                If lBuffer(i) = 165 Then ' then 2nd start byte received
                                    _GraphDataStatus.lookingForStartBytes = False
                                    _GraphDataStatus.collectingData = True
                                    ' Flags the 165 byte itself so the collecting block below,
                                    ' which runs again for this same byte, does not store the
                                    ' marker as payload.
                                    justStartedRTMTransaction = True
                                ElseIf lBuffer(i) = 90 Then
                                Else
                                    _GraphDataStatus.Reset()
                                End If
                            End If
                        End If
                        ' The end marker is 165 then 90, checked right after the 48th payload
                        ' byte, and only a complete marker raises GraphData. Because this runs
                        ' after the start check, a byte that breaks the end marker is not
                        ' reconsidered as the start of a new frame. Example: 48 data bytes, 165,
                        ' 90 raises the event; 48 data bytes, 165, 7 drops the frame.
                        If _GraphDataStatus.lookingForEndBytes Then
                            If Not _GraphDataStatus.end1Byte Then
                                If lBuffer(i) = 165 Then
                                    _GraphDataStatus.end1Byte = True
                                Else
                                    _GraphDataStatus.Reset()
                                End If
                            Else
                                If lBuffer(i) = 90 Then
                                    RaiseEvent GraphData(pBuffer)
                                    _GraphDataStatus.Reset()
                                Else
                                    _GraphDataStatus.Reset()
                                End If
                            End If
                        End If
                        If _GraphDataStatus.collectingData Then
                            ' go until 48 bytes have been collected
                            If Not justStartedRTMTransaction Then
                                ' Stores the byte at bufferCount. When the count reaches 48,
                                ' switching to end-marker hunting takes effect from the next byte,
                                ' because the end check for this byte has already run.
                                pBuffer(_GraphDataStatus.bufferCount) = lBuffer(i)
                                _GraphDataStatus.bufferCount += 1
                                If _GraphDataStatus.bufferCount = 48 Then
                                    _GraphDataStatus.lookingForEndBytes = True
                                    _GraphDataStatus.collectingData = False
                                End If
                            End If
                        End If
                        ' Cleared after the marker byte so the next byte is stored as payload
                        ' index 0.
                        If justStartedRTMTransaction Then
                            justStartedRTMTransaction = False
                        End If
                    Next
                Else
                    Threading.Thread.Sleep(1)
                End If
            Else
                Threading.Thread.Sleep(250)
            End If
        End While
    End Sub

#End Region

    ''' <summary>
    ''' Connecting after this instance is built does not start a reader for it.
    ''' </summary>
    Public Sub New()
        If AppUtils.Comm.IsConnected Then

            GetData = New System.Threading.Thread(AddressOf SerialConnection_DataAvailable)
            GetData.Name = "RTM Collecting"
            GetData.Start()
        End If
    End Sub
    ''' <summary>
    ''' Aborts the endless reader loop; does nothing if the thread was never created.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If GetData IsNot Nothing Then
            GetData.Abort()
        End If
    End Sub
End Class
