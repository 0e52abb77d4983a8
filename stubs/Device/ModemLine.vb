' Stand-in for the excitation-control device (no device is here): the modem pair between the program
' and the device, played on the serial line. In command mode it answers the AT commands the program
' sends before it dials (Communications.vb DoModemConnection: AT&F, an optional init string, ATE0,
' ATV0M1L3Q0X4, ATD<number>), with echo, verbose or numeric result codes as set. A dial is answered
' by the device's modem: CONNECT, and the line is handed to the device's protocol (DeviceSession).
' The call ends when the program hangs up (three "+" lines, the escape, then ATZ or ATH) or dials
' again (AT&F; a pseudo-terminal carries no DTR to show the port was closed); the modem is then back
' in command mode with its factory settings.
Imports System.IO
Imports System.Text
Imports System.Threading

Public Class ModemLine

    ''' <summary>Numeric result codes (V0) and their words (V1).</summary>
    Public Enum ResultCode
        OK = 0
        CONNECT = 1
        NO_CARRIER = 3
        [ERROR] = 4
        CONNECT_9600 = 12
    End Enum

    Private ReadOnly _table As DeviceTable
    Private ReadOnly _line As Stream
    Private _echo As Boolean
    Private _verbose As Boolean
    Private _quiet As Boolean
    Private _extended As Integer

    Public Sub New(ByVal table As DeviceTable, ByVal line As Stream)
        _table = table
        _line = line
        FactorySettings()
    End Sub

    Private Sub FactorySettings()
        _echo = True
        _verbose = True
        _quiet = False
        _extended = 4
    End Sub

    ''' <summary>Answers commands until the line ends.</summary>
    Public Sub Run()
        Dim cmd As New StringBuilder()
        Do
            Dim b As Integer = _line.ReadByte()
            If b < 0 Then Return
            If _echo Then Send(New Byte() {CByte(b)})
            If b = 13 Then
                Dim text As String = cmd.ToString().Trim()
                cmd.Clear()
                If text <> "" AndAlso Execute(text) Then
                    Console.WriteLine("Modem: call connected")
                    Dim online As New OnlineStream(_line)
                    Call New DeviceSession(_table, online).Run()
                    If online.LineEnded Then Return
                    Console.WriteLine("Modem: call ended")
                    FactorySettings()
                    If online.Redial Then
                        If _echo Then Send(Encoding.ASCII.GetBytes("AT&F" & vbCr))
                        Execute("AT&F")
                    End If
                End If
            ElseIf b = 8 Then
                If cmd.Length > 0 Then cmd.Length -= 1
            ElseIf b >= 32 AndAlso b < 127 Then
                cmd.Append(ChrW(b))
            End If
        Loop
    End Sub

    ''' <summary>Carries out one command line; True when a dial connected.</summary>
    Private Function Execute(ByVal text As String) As Boolean
        If Not text.StartsWith("AT", StringComparison.OrdinalIgnoreCase) Then
            Result(ResultCode.ERROR)
            Return False
        End If
        Dim s As String = text.Substring(2).ToUpperInvariant()
        Dim i As Integer = 0
        Do While i < s.Length
            Dim c As Char = s(i)
            i += 1
            If c = " "c Then Continue Do
            If c = "D"c Then Return Dial(s.Substring(i))
            If c = "&"c Then
                If i >= s.Length Then Result(ResultCode.ERROR) : Return False
                c = s(i)
                i += 1
                Number(s, i)
                If c = "F"c Then FactorySettings()
                Continue Do
            End If
            If c = "S"c Then
                ' S registers: Sn=v or Sn? are taken and not kept.
                Number(s, i)
                If i < s.Length AndAlso s(i) = "="c Then
                    i += 1
                    Number(s, i)
                ElseIf i < s.Length AndAlso s(i) = "?"c Then
                    i += 1
                End If
                Continue Do
            End If
            Dim value As Integer = Number(s, i)
            Select Case c
                Case "E"c : _echo = (value <> 0)
                Case "V"c : _verbose = (value <> 0)
                Case "Q"c : _quiet = (value <> 0)
                Case "X"c : _extended = value
                Case "Z"c : FactorySettings()
                Case "M"c, "L"c, "H"c, "B"c, "C"c, "N"c, "W"c, "I"c
                Case Else
                    Result(ResultCode.ERROR)
                    Return False
            End Select
        Loop
        Result(ResultCode.OK)
        Return False
    End Function

    ''' <summary>Digits at position i (moved past them); 0 when there are none.</summary>
    Private Shared Function Number(ByVal s As String, ByRef i As Integer) As Integer
        Dim value As Integer = 0
        Do While i < s.Length AndAlso Char.IsDigit(s(i))
            value = value * 10 + (AscW(s(i)) - AscW("0"c))
            i += 1
        Loop
        Return value
    End Function

    ''' <summary>The far modem (the device's) answers any number after a moment of ringing.</summary>
    Private Function Dial(ByVal dialString As String) As Boolean
        Dim digits As New StringBuilder()
        For Each c As Char In dialString
            If Char.IsDigit(c) OrElse c = "*"c OrElse c = "#"c Then digits.Append(c)
        Next
        Console.WriteLine("Modem: dialling {0}", digits)
        Thread.Sleep(1000)
        If digits.Length = 0 Then
            Result(ResultCode.NO_CARRIER)
            Return False
        End If
        Result(If(_extended = 0, ResultCode.CONNECT, ResultCode.CONNECT_9600))
        Return True
    End Function

    Private Sub Result(ByVal code As ResultCode)
        If _quiet Then Return
        If _verbose Then
            Send(Encoding.ASCII.GetBytes(vbCrLf & code.ToString().Replace("_9600", " 9600").Replace("_", " ") & vbCrLf))
        Else
            Send(Encoding.ASCII.GetBytes(CInt(code).ToString() & vbCr))
        End If
    End Sub

    Private Sub Send(ByVal data() As Byte)
        _line.Write(data, 0, data.Length)
        _line.Flush()
    End Sub

    ''' <summary>
    ''' The line while the call is up: passes everything through, and ends (reads nothing more) after
    ''' the line that hangs up, so the session it feeds returns. A pseudo-terminal carries no DTR, so
    ''' the modem cannot see the program close the port; it takes a line AT&F (which the program sends
    ''' first on every dial) as the sign that the program dropped the line and opened it again: that
    ''' line goes to the modem, not to the device.
    ''' </summary>
    Private Class OnlineStream
        Inherits SerialLine.PipeLine

        Private Const REDIAL_COMMAND As String = "AT&F"

        Private ReadOnly _inner As Stream
        Private ReadOnly _current As New StringBuilder()
        Private ReadOnly _out As New Queue(Of Byte)
        Private ReadOnly _held As New List(Of Byte)
        Private _lineStart As Boolean = True
        Private _escapes As Integer
        Private _hangUp As Boolean

        Public LineEnded As Boolean
        Public Redial As Boolean

        Public Sub New(ByVal inner As Stream)
            MyBase.New(inner, inner)
            _inner = inner
        End Sub

        Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            If count = 0 Then Return 0
            Do While _out.Count = 0
                If _hangUp OrElse Redial OrElse LineEnded Then Return 0
                Dim b As Integer = _inner.ReadByte()
                If b < 0 Then
                    LineEnded = True
                    Return 0
                End If
                ' Bytes that begin a line like AT&F are held back until the line shows what it is.
                If _held.Count < REDIAL_COMMAND.Length AndAlso (_lineStart OrElse _held.Count > 0) AndAlso
                   Char.ToUpperInvariant(ChrW(b)) = REDIAL_COMMAND(_held.Count) Then
                    _held.Add(CByte(b))
                    _lineStart = False
                ElseIf _held.Count = REDIAL_COMMAND.Length AndAlso (b = 13 OrElse b = 10) Then
                    Redial = True
                Else
                    For Each h As Byte In _held
                        Pass(h)
                    Next
                    _held.Clear()
                    Pass(CByte(b))
                End If
            Loop
            buffer(offset) = _out.Dequeue()
            Return 1
        End Function

        ''' <summary>Hands a byte to the device, watching for the hang-up (three "+" lines, then ATZ or ATH).</summary>
        Private Sub Pass(ByVal b As Byte)
            _out.Enqueue(b)
            _lineStart = (b = 13 OrElse b = 10)
            If Not _lineStart Then
                _current.Append(ChrW(b))
                Return
            End If
            Dim text As String = _current.ToString().Trim()
            _current.Clear()
            If text <> "" AndAlso text.Trim("+"c) = "" Then
                _escapes += text.Length
            ElseIf _escapes >= 3 AndAlso (text.StartsWith("ATZ", StringComparison.OrdinalIgnoreCase) OrElse text.StartsWith("ATH", StringComparison.OrdinalIgnoreCase)) Then
                _hangUp = True
            ElseIf text <> "" Then
                _escapes = 0
            End If
        End Sub

    End Class

End Class
