Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Communications
Imports Communications.DECS
Imports Communications.XModem

' The Telnet class always connects to port 2101 (the device's port); tests that listen on it share
' this collection so they do not run at the same time.
<CollectionDefinition("Device port 2101")>
Public Class DevicePortCollection
End Class

''' <summary>
''' Runs the XModem receiver and the DECS ASCII protocol against loopback TCP peers that play the
''' device's side from a fixed script, then checks both what the code under test sent and what it
''' returned.
''' </summary>
<Collection("Device port 2101")>
Public Class CommunicationsTests

    ''' <summary>
    ''' XModem control bytes declared here rather than taken from the code under test, so the peer
    ''' scripts and the assertions check its values independently.
    ''' </summary>
    Private Const SOH As Byte = 1, EOT As Byte = 4, ACK As Byte = 6, NAK As Byte = 21, CAN As Byte = 24

    ' CRC-16/XMODEM computed here bit by bit, independent of the code under test.
    Private Shared Function Crc(ByVal data() As Byte) As Integer
        ' Each byte is XORed into the high byte of a 16-bit register, which is then shifted left
        ' eight times, XORing &H1021 whenever bit 15 was set; the And &HFFFF keeps it at 16 bits.
        ' Empty data gives 0, and the ASCII bytes "123456789" give &H31C3, the standard
        ' CRC-16/XMODEM check value.
        Dim value As Integer = 0
        For Each b As Byte In data
            value = value Xor (CInt(b) << 8)
            For i As Integer = 1 To 8
                value = If((value And &H8000) <> 0, (value << 1) Xor &H1021, value << 1) And &HFFFF
            Next
        Next
        Return value
    End Function

    Private Shared Function Block(ByVal seq As Integer, ByVal data() As Byte, ByVal corrupt As Boolean) As Byte()
        ' The CRC is taken from the clean data before byte 5 of the copy is flipped, so a corrupt
        ' block carries a CRC that no longer matches. Cloning leaves the caller's array intact, so
        ' the same block can be sent again correctly. Corrupting needs at least 6 data bytes.
        Dim crcValue As Integer = Crc(data)
        Dim sent() As Byte = CType(data.Clone(), Byte())
        If corrupt Then sent(5) = CByte(sent(5) Xor &HFF)
        ' Packet layout: SOH, the sequence number, its complement (seq 1 gives 1 then 254), the
        ' data, then the CRC high byte and low byte; 128 data bytes make 133. The sequence number
        ' must lie in 0..255 for CByte.
        Dim packet As New List(Of Byte) From {SOH, CByte(seq), CByte(255 - seq)}
        packet.AddRange(sent)
        packet.Add(CByte(crcValue >> 8))
        packet.Add(CByte(crcValue And &HFF))
        Return packet.ToArray()
    End Function

    ' Runs an XModem download by XModemFileTransfer over the Telnet class from a loopback peer that
    ' plays the sender; returns the status and the saved file's bytes (Nothing when none was saved).
    Private Shared Function DownloadFrom(ByVal sender As Action(Of NetworkStream), ByRef saved() As Byte) As XModemFileTransfer.TransferStatus
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint for the
        ' Telnet constructor.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim peer As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    ' With the read timeout, a peer waiting for a reply that never comes fails
                    ' instead of hanging; as a background thread, a stuck peer cannot keep the
                    ' test process alive.
                    client.GetStream().ReadTimeout = 20000
                    sender(client.GetStream())
                End Using
            End Sub)
        peer.IsBackground = True
        peer.Start()
        Dim port As New Telnet("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
        port.Connect()
        ' GetTempFileName creates the file, so it is deleted at once: File.Exists afterwards then
        ' shows only whether Download saved anything.
        Dim file As String = Path.GetTempFileName()
        IO.File.Delete(file)
        Try
            Dim status As XModemFileTransfer.TransferStatus = New XModemFileTransfer(XModemProtocol.XModemCrc, port).Download(file)
            ' The download runs on the test thread while the peer thread plays the sender; the
            ' join checks that the peer got through its whole script.
            Assert.True(peer.Join(20000))
            saved = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
            Return status
        Finally
            ' Runs even when an assertion fails, so the connection, the listener and the temporary
            ' file are always released.
            port.Disconnect()
            listener.Stop()
            IO.File.Delete(file)
        End Try
    End Function

    <Fact>
    Public Sub XModemDownloadNaksACorruptedBlockAndSavesTheResentOne()
        Dim blocks As New List(Of Byte())
        ' Three 128-byte blocks filled with (i * 128 + j) Mod 251, so no two blocks are equal:
        ' block 1 starts at 128 and block 2 at 256 Mod 251 = 5.
        For i As Integer = 0 To 2
            Dim data(127) As Byte
            For j As Integer = 0 To 127
                data(j) = CByte((i * 128 + j) Mod 251)
            Next
            blocks.Add(data)
        Next
        Dim replies As New List(Of Byte)
        Dim start As Integer = -1
        Dim saved() As Byte = Nothing
        Dim status = DownloadFrom(
            Sub(stream)
                ' The first byte the receiver sends is its start request; it is asserted to be
                ' "C", the XModem-CRC request.
                start = stream.ReadByte()
                ' Writes one packet and then reads exactly one reply byte, so replies holds one
                ' entry per packet, in sending order.
                Dim sendAndWait = Sub(bytes() As Byte)
                                      stream.Write(bytes, 0, bytes.Length)
                                      replies.Add(CByte(stream.ReadByte()))
                                  End Sub
                sendAndWait(Block(1, blocks(0), False))
                sendAndWait(Block(1, blocks(0), False)) ' sent again as if its ACK was lost: ACKed, not kept
                ' Block 2 is first sent with a corrupted byte and must be NAKed; its clean resend
                ' must then be ACKed.
                sendAndWait(Block(2, blocks(1), True))
                sendAndWait(Block(2, blocks(1), False))
                sendAndWait(Block(3, blocks(2), False))
                sendAndWait(New Byte() {EOT})
            End Sub, saved)
        Assert.Equal(AscW("C"c), start)
        ' ACK for block 1, ACK for its duplicate, NAK for the corrupt block 2, then ACK for the
        ' clean block 2, block 3 and EOT.
        Assert.Equal(New Byte() {ACK, ACK, NAK, ACK, ACK, ACK}, replies.ToArray())
        Assert.Equal(XModemFileTransfer.TransferStatus.Completed, status)
        ' The file must be exactly the three blocks joined (384 bytes), so neither the duplicate
        ' block 1 nor the corrupt copy of block 2 was written.
        Assert.Equal(blocks.SelectMany(Function(b) b).ToArray(), saved)
    End Sub

    <Fact>
    Public Sub XModemDownloadCancelledByThePeerSavesNothing()
        Dim saved() As Byte = Nothing
        Dim reply As Integer = -1
        Dim status = DownloadFrom(
            Sub(stream)
                ' Script: read the start request, send one zero-filled block, read its reply, then
                ' send two CAN bytes and record the receiver's answer to them.
                stream.ReadByte()
                Dim data(127) As Byte
                Dim bytes() As Byte = Block(1, data, False)
                stream.Write(bytes, 0, bytes.Length)
                stream.ReadByte()
                stream.Write(New Byte() {CAN, CAN}, 0, 2)
                reply = stream.ReadByte()
            End Sub, saved)
        Assert.Equal(XModemFileTransfer.TransferStatus.CanceledByRemote, status)
        Assert.Equal(ACK, reply)
        ' Although one block had already been accepted, a cancelled transfer must leave no file
        ' behind.
        Assert.Null(saved)
    End Sub

    <Fact>
    Public Sub DecsAsciiProtocolOverTelnetTellsOkInvalidAndTimeOut()
        ' The device side: answers each command line as the table says; a command not in it gets
        ' no reply at all.
        Dim answers As New Dictionary(Of String, String) From {
            {"access", vbCrLf & "ACCESS=2" & vbCrLf & ">"},
            {"read CFG 1=", vbCrLf & "CFG 1=5" & vbCrLf & ">"},
            {"read CFG 2=", vbCrLf & "CFG 2=+5" & vbCrLf & ">"},
            {"nonsense", vbCrLf & "?" & vbCrLf}}
        ' DecsASCIIProtocol.Connect is given only a host, so the fake device has to listen on the
        ' default device port. ReuseAddress lets it bind again soon after another test on this
        ' port has closed.
        Dim listener As New TcpListener(IPAddress.Loopback, Telnet.DEFAULT_IPPORT)
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        Dim received As New List(Of String)
        Dim peer As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    ' Empty lines are skipped and not recorded. A line that is not in the table is
                    ' recorded but gets no reply, which is how "quiet" is made to time out.
                    Dim line As String = reader.ReadLine()
                    While line IsNot Nothing
                        If line <> "" Then
                            received.Add(line)
                            Dim answer As String = Nothing
                            If answers.TryGetValue(line, answer) Then
                                Dim bytes() As Byte = Encoding.ASCII.GetBytes(answer)
                                stream.Write(bytes, 0, bytes.Length)
                            End If
                        End If
                        line = reader.ReadLine()
                    End While
                End Using
            End Sub)
        peer.IsBackground = True
        peer.Start()

        Dim protocol As New DecsASCIIProtocol("*")
        Dim handshake As Boolean = False
        ' Connect reports the handshake through this ByRef event. The first line the device
        ' receives is "access", as the final assertion shows.
        AddHandler protocol.IsConnectionValid, Sub(ByRef isValid As Boolean) handshake = isValid
        Try
            protocol.Connect(ICommunicationPort.ConnectionMethod.Telnet, "127.0.0.1")
            Assert.True(protocol.IsConnected)
            Assert.True(handshake)

            Dim response As String = ""
            Assert.Equal(DecsASCIIProtocol.SendStatus.SendOK, protocol.SendCommandGetResponse("read CFG 1=", response))
            Assert.Contains("CFG 1=5", response)
            Assert.Equal(DecsASCIIProtocol.SendStatus.SendOK, protocol.SendCommandGetResponse("read CFG 2=", response))
            Assert.Contains("CFG 2=+5", response)
            ' "nonsense" is answered with "?" and no ">" prompt, which must come back as Invalid.
            Assert.Equal(DecsASCIIProtocol.SendStatus.Invalid, protocol.SendCommandGetResponse("nonsense", response))
            ' Passing these extra arguments, the unanswered "quiet" command must give TimeOut and
            ' leave the response empty.
            Assert.Equal(DecsASCIIProtocol.SendStatus.TimeOut, protocol.SendCommandGetResponse("quiet", response, ">", True, 0, 300))
            Assert.Equal("", response)
        Finally
            ' The peer's loop ends only when ReadLine returns Nothing, after the client side
            ' closes. The join below therefore also checks that Disconnect closed the connection.
            If protocol.IsConnected Then protocol.Disconnect()
            listener.Stop()
        End Try
        Assert.True(peer.Join(5000))
        ' Every command line must reach the device exactly once, in this order.
        Assert.Equal(New String() {"access", "read CFG 1=", "read CFG 2=", "nonsense", "quiet"}, received.ToArray())
    End Sub

End Class
