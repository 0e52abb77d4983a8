' Stand-in for the excitation-control device (no device is here): its serial port. A socat process
' makes a pseudo-terminal and a symbolic link to it with the name the program opens (under Mono a
' port name such as COM1 is a path, relative to the program's working directory), and relays the
' terminal to the device over socat's standard input and output. Over a plain serial line the
' device speaks its protocol (DeviceSession); with a modem between them, ModemLine answers the AT
' commands until the call is up. socat leaves when the device does, and takes the link with it.
' Mono cannot set DTR/RTS on a pseudo-terminal, so SerialPort.Open fails on one; MonoConfigFor
' writes a Mono configuration (MONO_CONFIG) under which those two calls do nothing.
Imports System.Diagnostics
Imports System.IO
Imports System.Threading

Public Class SerialLine

    Private _table As DeviceTable
    Private ReadOnly _link As String
    Private ReadOnly _modem As Boolean
    Private _socat As Process

    ''' <summary>link: path of the port name the program opens; modem: a modem sits on the line.</summary>
    Public Sub New(ByVal link As String, ByVal modem As Boolean)
        _link = Path.GetFullPath(link)
        _modem = modem
    End Sub

    ''' <summary>Makes the terminal and answers on it from a thread of its own; returns when the link exists.</summary>
    Public Sub Start(ByVal table As DeviceTable)
        _table = table
        OpenLine()
        Console.WriteLine("Device {0} line at {1}; start the program there with MONO_CONFIG={2}",
                          If(_modem, "modem", "serial"), _link, MonoConfigFor(_link))
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True, .Name = "Device serial " & _link}
        t.Start()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() [Stop]()
    End Sub

    Public Sub [Stop]()
        Try
            If _socat IsNot Nothing AndAlso Not _socat.HasExited Then _socat.Kill()
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub OpenLine()
        ' socat replaces a link left from an earlier run, but nothing else may stand under that name.
        If Directory.Exists(_link) OrElse (File.Exists(_link) AndAlso (File.GetAttributes(_link) And FileAttributes.ReparsePoint) = 0) Then
            Throw New IOException(_link & " exists already")
        End If
        Dim psi As New ProcessStartInfo("socat", String.Format("PTY,link=""{0}"",raw,echo=0 STDIO", _link)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        _socat = Process.Start(psi)
        Dim waited As Integer = 0
        Do Until File.Exists(_link)
            If _socat.HasExited OrElse waited > 5000 Then Throw New IOException("socat made no terminal at " & _link)
            Thread.Sleep(20)
            waited += 20
        Loop
    End Sub

    ''' <summary>One conversation per socat run; a new terminal when socat ends.</summary>
    Private Sub Serve()
        Do
            Using line As New PipeLine(_socat.StandardOutput.BaseStream, _socat.StandardInput.BaseStream)
                Try
                    If _modem Then
                        Call New ModemLine(_table, line).Run()
                    Else
                        Call New DeviceSession(_table, line).Run()
                    End If
                Catch ex As IOException
                End Try
            End Using
            [Stop]()
            Thread.Sleep(200)
            Try
                OpenLine()
            Catch ex As IOException
                Console.Error.WriteLine(ex.Message)
                Return
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Writes, beside the given file, the Mono configuration to start the program with
    ''' (MONO_CONFIG=path): the machine's configuration with the DTR/RTS call of the serial port
    ''' mapped to one that only tells the descriptor is a terminal.
    ''' </summary>
    Public Shared Function MonoConfigFor(ByVal link As String) As String
        Dim target As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(link)), "mono-pty.config")
        Dim helper As String = Nothing
        For Each dir As String In {"/usr/lib", "/usr/local/lib", "/usr/lib/x86_64-linux-gnu", "/usr/lib/aarch64-linux-gnu"}
            If File.Exists(Path.Combine(dir, "libMonoPosixHelper.so")) Then helper = Path.Combine(dir, "libMonoPosixHelper.so") : Exit For
        Next
        If helper Is Nothing OrElse Not File.Exists("/etc/mono/config") Then Return Nothing
        Dim entry As String = String.Format("<dllmap dll=""MonoPosixHelper"" target=""{0}"" os=""!windows""><dllentry dll=""{0}"" name=""set_signal"" target=""isatty""/></dllmap>", helper)
        Dim text As String = File.ReadAllText("/etc/mono/config").Replace("</configuration>", entry & vbLf & "</configuration>")
        File.WriteAllText(target, text)
        Return target
    End Function

    ''' <summary>The two pipes of socat as one stream (or one stream passed through, for the modem).</summary>
    Friend Class PipeLine
        Inherits Stream

        Private ReadOnly _in As Stream
        Private ReadOnly _out As Stream

        Public Sub New(ByVal input As Stream, ByVal output As Stream)
            _in = input
            _out = output
        End Sub

        Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            Return _in.Read(buffer, offset, count)
        End Function

        Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            _out.Write(buffer, offset, count)
        End Sub

        Public Overrides Sub Flush()
            _out.Flush()
        End Sub

        Public Overrides ReadOnly Property CanRead As Boolean = True
        Public Overrides ReadOnly Property CanWrite As Boolean = True
        Public Overrides ReadOnly Property CanSeek As Boolean = False

        Public Overrides ReadOnly Property Length As Long
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Public Overrides Property Position As Long
            Get
                Throw New NotSupportedException()
            End Get
            Set(value As Long)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Function Seek(ByVal offset As Long, ByVal origin As SeekOrigin) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub SetLength(ByVal value As Long)
            Throw New NotSupportedException()
        End Sub
    End Class

End Class
