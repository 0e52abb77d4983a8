Imports System.Threading
Imports System.IO
Imports System.Timers


Namespace XModem
    ''' <summary>
    ''' XModemCrc and XModem1K both use the two-byte CRC trailer, and only XModemChecksum uses the
    ''' one-byte sum. The packet size comes from each header byte, not from this setting.
    ''' </summary>
    Public Enum XModemProtocol
        XModemChecksum
        XModemCrc
        XModem1K
    End Enum

    Partial Public Class XModem
        Public Delegate Sub BeginTransferEventHandler(ByVal e As XModemFileTransfer.TransferStatus)
        Public Delegate Sub DataPacketTransferredEventHandler(ByVal numOfTotalBytes As Int64, ByVal timeElapsed As TimeSpan)
        Public Delegate Sub EndTransferEventHandler(ByVal e As XModemFileTransfer.TransferStatus, ByVal timeElapsed As TimeSpan)
        Public Delegate Sub EventForTestingEventHandler(ByVal message As String)
        Public Event EventForTesting As EventForTestingEventHandler
        Public Event BeginTransfer As BeginTransferEventHandler
        Public Event DataPacketTransferred As DataPacketTransferredEventHandler
        Public Event EndTransfer As EndTransferEventHandler

        ''' <summary>
        ''' These are the fixed XModem control bytes and must match what the sending device uses.
        ''' </summary>
        Private Const SOH As Byte = 1           ' start of header
        Private Const STX As Byte = 2           ' start of 1K message(1024 bytes)
        Private Const EOT As Byte = 4          ' end of file transmission
        Private Const ACK As Byte = 6          ' Acknowledge
        Private Const NAK As Byte = 21        ' not acknowledged
        Private Const CAN As Byte = 24         ' cancel transmission
        ''' <summary>
        ''' CRC_START is the ASCII "C" that asks the sender for CRC mode instead of checksum mode.
        ''' </summary>
        Private Const CRC_START As Byte = 67 ' start receiving with CRC

        Private Const FORCE_CANCEL_TIME As Integer = 5000 ' ms: If there is no response for this period of time, we send force cancel
        Private Const READ_TIME_OUT As Integer = 1000 ' ms


        ''' <summary>
        ''' Indices 0 to 1029 hold the largest packet: 1 header + 1 sequence + 1 inverted sequence +
        ''' 1024 data + 2 CRC = 1029 bytes.
        ''' </summary>
        Private xbuff(1029) As Byte

        Private _status As XModemFileTransfer.TransferStatus = XModemFileTransfer.TransferStatus.NotStarted
        Private _protocol As XModemProtocol = XModemProtocol.XModem1K
        Private _port As IXModemPort = Nothing
        Private _duration As TimeSpan
        Private _startTime As TimeSpan

        ''' <summary>
        ''' System.Timers.Timer raises Elapsed on a thread-pool thread, so _forceCancel is written
        ''' from a different thread than the one running Download.
        ''' </summary>
        Private WithEvents _cancelTimer As System.Timers.Timer
        Private _cancelRequested As Boolean = False
        Private _forceCancel As Boolean = False

        Sub New(ByVal protocol As XModemProtocol, ByVal port As IXModemPort)
            _protocol = protocol
            _status = XModemFileTransfer.TransferStatus.NotStarted
            _port = port
        End Sub


        Public ReadOnly Property Status() As XModemFileTransfer.TransferStatus
            Get
                Return _status
            End Get
        End Property


        Public ReadOnly Property Protocol() As XModemProtocol
            Get
                Return _protocol
            End Get
        End Property


        ' Abort the transfer by sending CAN bytes to remote peer
        Public Sub CancelDownload()
            RaiseEvent EventForTesting("Sending Cancel Request...")
            ' Several CANs are sent because a receiver such as Download only aborts on two CANs in
            ' a row; a single stray CAN is ignored.
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            ' This flag only labels the outcome: a later EOT gives CanceledByLocal instead of
            ' Completed. Download keeps reading until the sender stops.
            _cancelRequested = True
        End Sub


        Private Sub CanelTimerElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _cancelTimer.Elapsed
            ' Disable the timer first; otherwise its default auto-reset would run this handler
            ' again on every interval.
            _cancelTimer.Enabled = False

            ' send more cancels to make sure the download has aborted.
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            _port.WriteByte(CAN)
            ' Download checks this flag at the end of every pass and then returns Nothing without
            ' waiting for the sender.
            _forceCancel = True

        End Sub


        ' Download the files from the Meter
        Public Function Download() As Byte()
            Dim packetIndex As Integer = 0
            Dim expectedSeq As Integer
            Dim retryCount As Integer = 0
            Dim packetSize As Integer = -1
            Dim head As Byte = 0
            Dim crcEnabled As Boolean
            Dim result As New MemoryStream()


            ' XModem numbers the first data packet 1, not 0.
            expectedSeq = 1
            crcEnabled = ((_protocol = XModemProtocol.XModemCrc) Or (_protocol = XModemProtocol.XModem1K))
            If (_port Is Nothing) Then
                Throw New Exception("Port for XModem transfer was not instantiated.")
            End If

            ' StartDownloadTransfer must run before the first byte is sent, so that BeginTransfer
            ' fires and an earlier cancel request is cleared.
            StartDownloadTransfer()
            If (crcEnabled) Then
                ' Send first CRC character to indicate receipt of 1K protocol
                _port.WriteByte(CRC_START)
            Else
                ' Send a NAK to begin
                _port.WriteByte(NAK)
            End If

            ' retryCount counts consecutive passes without a packet header, and any header resets
            ' it. With 16 passes of up to 1 s each, a silent sender fails after about 16 s.
            While (retryCount < 16)

                Try
                    ' Try to read the serial port for a max of 1 second.
                    head = _port.ReadByte(READ_TIME_OUT)
                Catch
                    ' if there is no STX, SOH, EOT, or CAN in the Serial port, there is a problem with the port.
                    head = 0
                End Try

                If (head = STX OrElse head = SOH) Then
                    ' just received head of new packet
                    retryCount = 0
                    ' Bytes read after the header are packetSize + 3, plus 1 in CRC mode. For
                    ' example, 1024 + 4 = 1028 in 1K mode, or 128 + 3 = 131 in checksum mode.
                    packetSize = 1024
                    If (head = SOH) Then
                        packetSize = 128
                    End If
                    ' start to get new packet
                    xbuff(0) = head
                    'If you read pack buffer, data buffer is same like packet buffer.  
                    'You don't need to copy the data from packet buffer to data buffer.  
                    'If you read new data, you'll write new data into packet buffer.

                    'We need to read packet no(1byte) + inverted packet no(1byte) + data + crc(1 or 2byte)
                    Dim packetComplete As Boolean = True
                    Try
                        For packetIndex = 0 To (packetSize + (If(crcEnabled, 1, 0) + 3) - 1)
                            'Read the bytes after SOH
                            xbuff(packetIndex + 1) = _port.ReadByte(READ_TIME_OUT)
                        Next
                    Catch
                        ' packet ended early; drop what arrived and ask for it again
                        packetComplete = False
                        _port.FlushInput()
                    End Try

                    ' The data is kept only if the sequence byte matches its complement, equals
                    ' expectedSeq and passes Check. A repeat of the previous packet is acknowledged
                    ' again without being kept. Otherwise the NAK asks for a resend and
                    ' expectedSeq stays unchanged.
                    Dim seqValid As Boolean = packetComplete AndAlso (xbuff(1) = CByte(Not (xbuff(2))))
                    If (seqValid AndAlso (xbuff(1) = expectedSeq) AndAlso Check(crcEnabled, xbuff, 3, packetSize)) Then
                        ' got valid packet.
                        result.Write(xbuff, 3, packetSize)
                        _port.WriteByte(ACK)
                        expectedSeq += 1
                        ' The sequence byte counts modulo 256, so after 255 the next expected
                        ' value is 0.
                        If (expectedSeq >= 256) Then
                            expectedSeq = 0
                        End If
                        ' trigger progress event
                        RaiseEvent DataPacketTransferred(result.Length, GetDuration)
                    ElseIf (seqValid AndAlso (xbuff(1) = ((expectedSeq + 255) Mod 256)) AndAlso Check(crcEnabled, xbuff, 3, packetSize)) Then
                        ' the sender missed our ACK and sent the previous packet again
                        _port.WriteByte(ACK)
                    Else
                        ' error, try again
                        _port.WriteByte(NAK)
                    End If
                ElseIf (head = EOT) Then
                    ' transmission is finished
                    ' send ack
                    RaiseEvent EventForTesting("EOT received")
                    If _cancelRequested Then
                        _status = XModemFileTransfer.TransferStatus.CanceledByLocal
                    Else
                        _status = XModemFileTransfer.TransferStatus.Completed
                    End If
                    ' Input is flushed before the ACK so leftover bytes from this transfer are not
                    ' read by the next exchange.
                    _port.FlushInput()
                    _port.WriteByte(ACK)
                    StopTransfer()
                    ' After a local cancel, this array holds only the packets received before the
                    ' EOT.
                    Return (result.ToArray())
                ElseIf (head = CAN) Then
                    RaiseEvent EventForTesting("CAN received")
                    ' This second byte is consumed either way. A lone CAN followed by anything
                    ' else is ignored, and that byte is never treated as a header.
                    head = _port.ReadByte(READ_TIME_OUT)
                    If (head = CAN) Then
                        RaiseEvent EventForTesting("CAN received, Cancel the Download...")
                        _status = XModemFileTransfer.TransferStatus.CanceledByRemote
                        _port.FlushInput()
                        _port.WriteByte(ACK)
                        StopTransfer()
                        ' A remote cancel discards everything received so far.
                        Return Nothing
                    End If

                Else
                    ' Flushing drops partial or unexpected bytes so the sender restarts cleanly on
                    ' the NAK.
                    retryCount += 1
                    _port.FlushInput()
                    _port.WriteByte(NAK)
                End If

                If _forceCancel Then
                    _status = XModemFileTransfer.TransferStatus.CanceledByLocal
                    _port.FlushInput()
                    StopTransfer()
                    RaiseEvent EventForTesting("Force Canceled!")
                    Return Nothing
                End If
            End While

            ' aborted
            If _status <> XModemFileTransfer.TransferStatus.CanceledByLocal Then
                ' A status already set to CanceledByLocal is kept; otherwise running out of
                ' retries counts as Failed.
                _status = XModemFileTransfer.TransferStatus.Failed
            End If
            CancelDownload()
            _port.FlushInput()
            StopTransfer()
            Return Nothing
        End Function


        ''' <summary>
        ''' The data spans buffer(index) to buffer(index + size - 1), and the trailer starts right
        ''' after it at index + size.
        ''' </summary>
        Private Function Check(ByVal isCrc As Boolean, ByVal buffer() As Byte, ByVal index As Integer, ByVal size As Integer) As Boolean
            If (isCrc) Then
                Dim crc As UShort = CRC16.CRC16_ccitt(buffer, index, size)

                Dim low As Byte = buffer(size + index)
                Dim high As Byte = buffer(size + index + 1)

                ' The first trailer byte becomes the high-order byte of recievedCRC; for example,
                ' trailer 12 34 (hex) gives &H1234 on either byte order.
                Dim littleEndianBytes() As Byte
                If BitConverter.IsLittleEndian = True Then
                    littleEndianBytes = New Byte() {high, low}
                Else
                    littleEndianBytes = New Byte() {low, high}
                End If
                Dim recievedCRC As UShort = BitConverter.ToUInt16(littleEndianBytes, 0)

                If (crc = recievedCRC) Then
                    Return (True)
                Else
                    ' data crc error
                    RaiseEvent EventForTesting(String.Format("CRC ERROR: calculated is {0}, packet is {1}", crc, recievedCRC))
                End If
            Else
                ' check sum
                Dim sum As Integer = 0
                Dim checksum As Byte = 0

                For sum = 0 To size - 1
                    ' And &HFF keeps the sum in 0 to 255 so CByte cannot overflow; for example,
                    ' 200 + 100 = 300 gives 44.
                    checksum = CByte((CInt(checksum) + buffer(sum + index)) And &HFF)
                Next

                If (checksum = buffer(size + index)) Then
                    Return (True)
                Else
                    ' data checksum error
                    RaiseEvent EventForTesting("Checksum ERROR")
                End If
            End If
            Return (False)
        End Function


        Private Sub StartDownloadTransfer()
            SetStartTime()
            _status = XModemFileTransfer.TransferStatus.Downloading
            _cancelRequested = False
            RaiseEvent BeginTransfer(_status)
        End Sub


        Private Sub StopTransfer()
            RaiseEvent EndTransfer(_status, GetDuration)
        End Sub


        ''' <summary>
        ''' Builds a span from the day of the month and the time of day of Now, then subtracts
        ''' _startTime. For example, day 3 10:00:05.250 minus 3 days 10:00:00 gives 5.25 s.
        ''' </summary>
        Private Function GetDuration() As TimeSpan
            Dim timeElapsed As TimeSpan
            With Now
                timeElapsed = New TimeSpan(.Day, .Hour, .Minute, .Second, .Millisecond)
            End With
            _duration = timeElapsed - _startTime
            Return (_duration)
        End Function


    End Class
End Namespace
