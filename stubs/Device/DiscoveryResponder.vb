' Stand-in for the excitation-control device (no device is here): its answer to network discovery.
' The program multicasts "BASLER_DEVICE_DISCOVERY" to group 224.0.6.232 port 7021 from a socket
' bound to port 7021 of each local address (Discovery/DiscoveryController.vb, Multicaster.vb) and
' keeps every datagram that comes back to that socket. The device answers each query with one
' datagram to the sender: twelve comma-separated fields, BASLER_DEVICE_REPLY first and last, then
' serial number, MAC, IP address, port, ID name, application and boot versions, model, style and
' network options, as DiscoveryController.ParseResponse reads them. The values come from the same
' version text the device gives for gf-ver and from its settings table. Run it only inside a
' private network namespace with multicast on its loopback (see the README): it joins the group on
' whatever interface the route for 224.0.0.0/4 names.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class DiscoveryResponder

    Public Shared ReadOnly GROUP As IPAddress = IPAddress.Parse("224.0.6.232")
    Public Const PORT As Integer = 7021
    Public Const QUERY As String = "BASLER_DEVICE_DISCOVERY"
    Public Const REPLY As String = "BASLER_DEVICE_REPLY"

    Private ReadOnly _table As DeviceTable
    Private ReadOnly _address As IPAddress
    Private ReadOnly _tcpPort As Integer
    Private _socket As UdpClient

    ''' <summary>address/tcpPort: where the device takes its protocol connections (what the reply names).</summary>
    Public Sub New(ByVal table As DeviceTable, ByVal address As IPAddress, ByVal tcpPort As Integer)
        _table = table
        _address = address
        _tcpPort = tcpPort
    End Sub

    ''' <summary>Joins the group and answers queries on a thread of its own.</summary>
    Public Sub Start()
        ' Bound to the group address, not to any address: the program's own socket holds port 7021
        ' of the local address and must still be able to bind it.
        _socket = New UdpClient(AddressFamily.InterNetwork)
        _socket.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        _socket.Client.Bind(New IPEndPoint(GROUP, PORT))
        _socket.JoinMulticastGroup(GROUP)
        Dim t As New Thread(AddressOf Answer) With {.IsBackground = True, .Name = "Device discovery"}
        t.Start()
    End Sub

    Private Sub Answer()
        Do
            Dim sender As IPEndPoint = Nothing
            Dim data() As Byte
            Try
                data = _socket.Receive(sender)
            Catch ex As SocketException
                Return
            Catch ex As ObjectDisposedException
                Return
            End Try
            If Encoding.ASCII.GetString(data).Trim() = QUERY Then
                Dim text As String = ReplyText()
                Console.WriteLine("Discovery query from {0}", sender)
                Using s As New UdpClient(AddressFamily.InterNetwork)
                    Dim bytes() As Byte = Encoding.ASCII.GetBytes(text)
                    s.Send(bytes, bytes.Length, sender)
                End Using
            End If
        Loop
    End Sub

    ''' <summary>The twelve fields of the reply, from the device's version text and settings.</summary>
    Public Function ReplyText() As String
        Dim ver As Dictionary(Of String, String) = VersionFields(_table)
        Dim serial As String = Field(ver, "Serial Number")
        Dim fields() As String = {
            REPLY,
            serial,
            MacOf(serial),
            _address.ToString(),
            _tcpPort.ToString(),
            _table.Read("SG-IP", "1"),
            VersionNumber(Field(ver, "App   Program")),
            VersionNumber(Field(ver, "Boot  Program")),
            Field(ver, "Model  Number"),
            Field(ver, "Style  Number"),
            _table.Read("NET", "10"),
            REPLY}
        ' A comma inside a value would shift the fields the program reads.
        For i As Integer = 1 To fields.Length - 2
            fields(i) = If(fields(i), "").Replace(","c, " "c)
        Next
        Return String.Join(",", fields)
    End Function

    ''' <summary>"Label : value" lines of the gf-ver answer, by label.</summary>
    Private Shared Function VersionFields(ByVal table As DeviceTable) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each line As String In New VersionText(table).Lines()
            Dim colon As Integer = line.IndexOf(":"c)
            If colon > 0 Then result(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
        Next
        Return result
    End Function

    Private Shared Function Field(ByVal fields As Dictionary(Of String, String), ByVal label As String) As String
        Dim value As String = Nothing
        If fields.TryGetValue(label, value) Then Return value
        Return ""
    End Function

    ''' <summary>"VER 1.03.02.00.09 06/15/2020" gives "1.03.02.00.09".</summary>
    Private Shared Function VersionNumber(ByVal text As String) As String
        For Each word As String In text.Split(" "c)
            If word.Contains(".") AndAlso Char.IsDigit(word(0)) Then Return word
        Next
        Return text
    End Function

    ''' <summary>A locally administered MAC address made from the serial number.</summary>
    Private Shared Function MacOf(ByVal serial As String) As String
        Dim h As UInteger = 2166136261UI
        For Each c As Char In serial
            h = CUInt((CULng(h Xor AscW(c)) * 16777619UL) And &HFFFFFFFFUL)
        Next
        Dim b() As Byte = BitConverter.GetBytes(h)
        Return String.Format("02-00-{0:X2}-{1:X2}-{2:X2}-{3:X2}", b(3), b(2), b(1), b(0))
    End Function

    ''' <summary>Reads the version lines a session gives for gf-ver, so that both tell the same.</summary>
    Private Class VersionText
        Inherits DeviceSession

        Public Sub New(ByVal table As DeviceTable)
            MyBase.New(table, IO.Stream.Null)
        End Sub

        Public Function Lines() As String()
            Return VersionLines()
        End Function
    End Class

End Class
