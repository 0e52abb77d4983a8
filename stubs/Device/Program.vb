' Stand-in for the excitation-control device (no device is here): a console program that plays
' the device on this machine. It loads its settings table from the program's settings database
' file and answers the device protocol on TCP 127.0.0.1 port 2101 (the port the program fixes for
' Ethernet), one DeviceSession per connection.
' Usage: mono Device.exe "<path>/Decs400 Settings.xml" [global password] [settings password]
'        [--serial PORT] [--modem PORT] [--discovery] [--no-serial] (SerialLine.vb, ModemLine.vb, DiscoveryResponder.vb)
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Public Const TCP_PORT As Integer = 2101

    Public Function Main(ByVal args() As String) As Integer
        Dim lines As New List(Of SerialLine)
        Dim discovery As Boolean = False, noSerial As Boolean = False
        Dim rest As New List(Of String)
        For i As Integer = 0 To args.Length - 1
            If (args(i) = "--serial" OrElse args(i) = "--modem") AndAlso i + 1 < args.Length Then
                lines.Add(New SerialLine(args(i + 1), args(i) = "--modem"))
                i += 1
            ElseIf args(i) = "--discovery" Then
                discovery = True
            ElseIf args(i) = "--no-serial" Then
                noSerial = True
            Else
                rest.Add(args(i))
            End If
        Next
        args = rest.ToArray()
        ' Each line reaches the console (or the log it is redirected to) as it is written.
        Console.SetOut(New IO.StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: Device.exe <settings database file> [global password] [settings password] [--serial PORT] [--modem PORT] [--discovery] [--no-serial]")
            Return 2
        End If
        Dim table As New DeviceTable(args(0))
        If args.Length > 1 Then table.GlobalPassword = args(1)
        If args.Length > 2 Then table.SettingsPassword = args(2)
        If noSerial Then table.SerialNumber = ""
        Dim server As TcpListener = Listen(table)
        Console.WriteLine("Device listening on {0}", server.LocalEndpoint)
        For Each line As SerialLine In lines
            line.Start(table)
        Next
        If discovery Then
            Call New DiscoveryResponder(table, IPAddress.Loopback, TCP_PORT).Start()
            Console.WriteLine("Device answering discovery on {0}:{1}", DiscoveryResponder.GROUP, DiscoveryResponder.PORT)
        End If
        ' A line typed on the console sets a setting as the device's own state would: "set TABLE ADDRESS VALUE"
        ' (set ALARM 3 1 raises alarm 3, set ALARM 3 0 clears it).
        Dim typed As String = Console.ReadLine()
        While typed IsNot Nothing
            Dim words() As String = typed.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim r As DeviceTable.Row = If(words.Length = 4 AndAlso words(0).ToLowerInvariant() = "set", table.Find(words(1), words(2)), Nothing)
            If r Is Nothing Then
                Console.WriteLine("usage: set TABLE ADDRESS VALUE (a setting of the table)")
            Else
                table.Store(r, words(3), Nothing)
                Console.WriteLine("{0} {1}={2}", r.Table, r.Address, words(3))
            End If
            typed = Console.ReadLine()
        End While
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>Starts answering TCP connections on 127.0.0.1:2101; each runs on a thread of its own.</summary>
    Public Function Listen(ByVal table As DeviceTable) As TcpListener
        Dim server As New TcpListener(IPAddress.Loopback, TCP_PORT)
        server.Start()
        Dim t As New Thread(Sub() AcceptLoop(server, table)) With {.IsBackground = True, .Name = "Device TCP"}
        t.Start()
        Return server
    End Function

    Private Sub AcceptLoop(ByVal server As TcpListener, ByVal table As DeviceTable)
        Do
            Dim client As TcpClient
            Try
                client = server.AcceptTcpClient()
            Catch ex As SocketException
                Return
            Catch ex As ObjectDisposedException
                Return
            End Try
            Dim t As New Thread(Sub()
                                    Using client
                                        Console.WriteLine("Connection from {0}", client.Client.RemoteEndPoint)
                                        client.NoDelay = True
                                        Dim s As New DeviceSession(table, client.GetStream())
                                        s.Run()
                                    End Using
                                End Sub) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

End Module
