' Stand-in for the excitation-control device (no device is here): one conversation with the
' program over any Stream (a TCP connection, a serial pty, a modem line once the call is up).
' It answers the device's ASCII protocol as 001_Communications and 002_DECS400 parse it: each
' command is a line ended by CR and/or LF; each reply is CR LF, the answer lines, CR LF and the
' prompt "> ". Settings are read from and written to the shared DeviceTable; metering frames are
' built from it. Usage: New DeviceSession(table, stream).Run() — returns when the stream closes.
Imports System.IO
Imports System.Text
Imports System.Globalization

Partial Public Class DeviceSession

    Public Const PROMPT As String = "> "
    Public Const CRLF As String = ChrW(13) & ChrW(10)

    Public Enum AccessLevel
        None
        Settings
        [Global]
    End Enum

    Protected ReadOnly _table As DeviceTable
    Protected ReadOnly _stream As Stream
    Private ReadOnly _writeLock As New Object
    Private _access As AccessLevel = AccessLevel.None
    Private _changed As UInteger = 0

    ''' <summary>Print each command received on the console.</summary>
    Public Shared Verbose As Boolean = True

    ''' <summary>Set once the session is to end (the stream closed).</summary>
    Public Property Closed As Boolean

    Public Sub New(ByVal table As DeviceTable, ByVal stream As Stream)
        _table = table
        _stream = stream
    End Sub

    Public ReadOnly Property Access As AccessLevel
        Get
            Return _access
        End Get
    End Property

    ''' <summary>Reads commands until the stream ends.</summary>
    Public Sub Run()
        _table.Register(Me)
        Try
            Dim line As New StringBuilder()
            Do
                Dim b As Integer = ReadByteOrEnd()
                If b < 0 Then Exit Do
                If b = 27 Then
                    line.Clear()
                    OnEscape()
                ElseIf b = 13 OrElse b = 10 Then
                    ' Empty lines (the CR LF the program doubles) get no answer.
                    If line.ToString().Trim() <> "" Then
                        If Verbose Then Console.WriteLine("< " & line.ToString().Trim())
                        Execute(line.ToString().Trim())
                    End If
                    line.Clear()
                ElseIf b >= 32 AndAlso b < 127 Then
                    line.Append(ChrW(b))
                End If
            Loop Until Closed
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Finally
            Closed = True
            OnClosed()
            _table.Unregister(Me)
        End Try
    End Sub

    Protected Function ReadByteOrEnd() As Integer
        Try
            Return _stream.ReadByte()
        Catch ex As IOException
            Return -1
        Catch ex As ObjectDisposedException
            Return -1
        End Try
    End Function

    Protected Overridable Sub OnEscape()
        StopMonitor()
    End Sub

    Protected Overridable Sub OnClosed()
        _monitorOn = False
    End Sub

#Region " Writing "

    Public Sub WriteBytes(ByVal data() As Byte)
        SyncLock _writeLock
            _stream.Write(data, 0, data.Length)
            _stream.Flush()
        End SyncLock
    End Sub

    Public Sub WriteText(ByVal text As String)
        WriteBytes(Encoding.ASCII.GetBytes(text))
    End Sub

    ''' <summary>CR LF, the answer, CR LF and the prompt.</summary>
    Protected Sub Reply(ByVal ParamArray lines() As String)
        WriteText(CRLF & String.Join(CRLF, lines) & CRLF & PROMPT)
    End Sub

#End Region

#Region " Commands "

    ''' <summary>Answers one command line.</summary>
    Protected Overridable Sub Execute(ByVal line As String)
        Dim head As String = line
        Dim value As String = Nothing
        Dim eq As Integer = line.IndexOf("="c)
        If eq >= 0 Then
            head = line.Substring(0, eq).Trim()
            value = line.Substring(eq + 1).Trim()
        End If
        Dim words() As String = head.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim cmd As String = If(words.Length > 0, words(0).ToLowerInvariant(), "")

        Select Case cmd
            Case "access"
                Reply("ACCESS: " & LevelName())
            Case "gf-ver", "ver"
                Reply(VersionLines())
            Case "login"
                Login(If(words.Length > 1, words(1), If(value, "")))
            Case "exit"
                _access = AccessLevel.None
                Reply("ACCESS: " & LevelName())
            Case "passwd-g", "passwd-s"
                ChangePassword(cmd, If(value, ""))
            Case "rpc", "read", "epc", "edit"
                Dim reading As Boolean = cmd = "rpc" OrElse cmd = "read"
                If words.Length >= 2 AndAlso words(1).Equals("systest", StringComparison.OrdinalIgnoreCase) Then
                    ExecuteLogs(cmd, value, line)
                ElseIf words.Length < 3 Then
                    Refuse("Bad Command")
                ElseIf words(1).Equals("PLC", StringComparison.OrdinalIgnoreCase) Then
                    Logic(reading, words(2), value)
                ElseIf reading Then
                    ReadSetting(words(1), words(2))
                ElseIf value IsNot Nothing Then
                    EditSetting(words(1), words(2), value)
                Else
                    Refuse("Bad Command")
                End If
            Case "save"
                Reply("SAVE " & If(words.Length > 1, words(1).ToUpperInvariant(), "") & " COMPLETE")
            Case "pcclear"
                _changed = 0
                Reply("PC CHANGES CLEARED")
            Case "pcsc"
                Reply(_changed.ToString(CultureInfo.InvariantCulture))
            Case "pcmt", "pcmt1", "pcmt2"
                WriteBytes(Metering.Frame(_table, cmd))
            Case Else
                If cmd.StartsWith("sg-ip") OrElse cmd.StartsWith("sg-ntp") Then
                    GroupSetting(head, value)
                Else
                    ExecuteMore(cmd, words, value, line)
                End If
        End Select
    End Sub

    ''' <summary>The commands of the other jobs (logic, labels, clock, logs, RTM...).</summary>
    Protected Overridable Sub ExecuteMore(ByVal cmd As String, ByVal words() As String, ByVal value As String, ByVal line As String)
        Select Case cmd
            Case "s-com0", "s-com2", "sg-modbus2", "sg-clk", "sset"
                ' Port settings, clock display formats and the like: kept as the text last written.
                Dim name As String = cmd.ToUpperInvariant()
                If value Is Nothing Then
                    ' The clock display formats are read back bare ("M,24,0"); the others echo the name.
                    Reply(If(cmd = "sg-clk", "", name & "=") & _table.Extra(name))
                ElseIf _access = AccessLevel.None Then
                    Reply("Password is required")
                ElseIf cmd = "s-com0" Then
                    _table.Extra(name) = value
                    Reply("CHANGE COMM0 BAUD TO " & value)
                Else
                    _table.Extra(name) = value
                    Reply(name & "=" & value)
                End If
            Case "sg-id", "sg-id1", "sg-id2", "sg-id3", "sg-id4"
                DeviceId(cmd, value)
            Case "rg-date", "rg-time"
                Clock(cmd, value)
            Case "swlbl-r", "rlylbl-r", "swlbl-e", "rlylbl-e"
                Label(cmd, If(words.Length > 1, words(1), ""), value)
            Case Else
                If Not ExecuteLogs(cmd, value, line) Then Refuse("Bad Command")
        End Select
    End Sub

    ''' <summary>SG-ID: the four identification lines; SG-IDn=text writes line n.</summary>
    Private Sub DeviceId(ByVal cmd As String, ByVal value As String)
        Dim name As String = cmd.ToUpperInvariant()
        If cmd = "sg-id" Then
            Reply(_table.Extra("SG-ID1"), _table.Extra("SG-ID2"), _table.Extra("SG-ID3"), _table.Extra("SG-ID4"), "SG-ID")
        ElseIf value Is Nothing Then
            Reply(name & "=" & _table.Extra(name))
        ElseIf _access <> AccessLevel.Global Then
            Reply("Password is required")
        Else
            _table.Extra(name) = value
            Reply(name & "=" & value)
        End If
    End Sub

    ''' <summary>The device clock runs at the host's pace from the last date and time written.</summary>
    Private Sub Clock(ByVal cmd As String, ByVal value As String)
        Dim fmt() As String = _table.Extra("SG-CLK").Split(","c)
        Dim dayFirst As Boolean = fmt(0).Trim().ToUpperInvariant() = "D"
        Dim hours12 As Boolean = fmt.Length > 1 AndAlso fmt(1).Trim() = "12"
        Dim now As DateTime = DateTime.Now + _table.ClockOffset
        If value Is Nothing Then
            If cmd = "rg-date" Then
                Reply(now.ToString(If(dayFirst, "dd-MM-yy", "MM-dd-yy"), CultureInfo.InvariantCulture))
            ElseIf hours12 Then
                Reply(now.ToString("hh:mm", CultureInfo.InvariantCulture) & If(now.Hour < 12, "A", "P") & now.ToString("ss", CultureInfo.InvariantCulture))
            Else
                Reply(now.ToString("HH:mm:ss", CultureInfo.InvariantCulture))
            End If
            Return
        End If
        If _access = AccessLevel.None Then Reply("Password is required") : Return
        Dim t As DateTime
        Dim ok As Boolean
        If cmd = "rg-date" Then
            Dim parts() As String = value.Split("/"c, "-"c, "."c)
            ok = parts.Length = 3
            If ok Then
                Dim d As Integer = CInt(DeviceTable.Num(parts(If(dayFirst, 0, 1))))
                Dim m As Integer = CInt(DeviceTable.Num(parts(If(dayFirst, 1, 0))))
                Dim y As Integer = 2000 + CInt(DeviceTable.Num(parts(2))) Mod 100
                ok = m >= 1 AndAlso m <= 12 AndAlso d >= 1 AndAlso d <= DateTime.DaysInMonth(y, m)
                If ok Then t = New DateTime(y, m, d) + now.TimeOfDay
            End If
        Else
            ' 24-hour "HH:mm:ss" or the 12-hour "hh:mmAss" / "hh:mmPss".
            Dim text As String = value.ToUpperInvariant()
            Dim pm As Boolean = text.Length > 5 AndAlso text(5) = "P"c
            If text.Length > 5 AndAlso (text(5) = "A"c OrElse pm) Then text = text.Remove(5, 1).Insert(5, ":")
            Dim parts() As String = text.Split(":"c)
            ok = parts.Length = 3
            If ok Then
                Dim h As Integer = CInt(DeviceTable.Num(parts(0)))
                If hours12 AndAlso h = 12 Then h = 0
                If hours12 AndAlso pm Then h += 12
                ok = h < 24 AndAlso DeviceTable.Num(parts(1)) < 60 AndAlso DeviceTable.Num(parts(2)) < 60
                If ok Then t = now.Date + New TimeSpan(h, CInt(DeviceTable.Num(parts(1))), CInt(DeviceTable.Num(parts(2))))
            End If
        End If
        If Not ok Then Refuse("Out of Range") : Return
        _table.ClockOffset = t - DateTime.Now
        Reply(cmd.ToUpperInvariant() & "=" & value)
    End Sub

    ''' <summary>Contact input (CLB) and relay output (RLB) labels, read as "n=text".</summary>
    Private Sub Label(ByVal cmd As String, ByVal address As String, ByVal value As String)
        Dim table As String = If(cmd.StartsWith("sw"), "CLB", "RLB")
        Dim r As DeviceTable.Row = _table.Find(table, address)
        If r Is Nothing Then
            Refuse("Out of Address")
        ElseIf cmd.EndsWith("-r") Then
            Reply(address & "=" & _table.Read(table, address))
        ElseIf _access = AccessLevel.None Then
            Reply("Password is required")
        Else
            _table.Store(r, If(value, ""), Me)
            Reply(address & "=" & If(value, ""))
        End If
    End Sub

    ''' <summary>The programmable logic: RPC PLC source= reads what the source is wired to,
    ''' EPC/EDIT PLC source=destination wires it (91000 and 92000 are the programming flags).</summary>
    Private Sub Logic(ByVal reading As Boolean, ByVal source As String, ByVal value As String)
        If Not IsNumeric(source) Then
            Refuse("Out of Address")
        ElseIf reading Then
            Reply(_table.Logic(source))
        ElseIf _access = AccessLevel.None Then
            Reply("Password is required")
        ElseIf value Is Nothing Then
            Refuse("Bad Command")
        Else
            _table.Logic(source) = value
            Reply(source & "=" & value)
        End If
    End Sub


    ''' <summary>A refusal: the bare message (Logic compares "Out of Range", "Bad Command"... whole).</summary>
    Protected Sub Refuse(ByVal message As String)
        If Verbose Then Console.WriteLine("> " & message)
        Reply(message)
    End Sub

    Private Function LevelName() As String
        Select Case _access
            Case AccessLevel.Global : Return "GLOBAL"
            Case AccessLevel.Settings : Return "SETTING"
            Case Else : Return "READ ONLY"
        End Select
    End Function

    Private Sub Login(ByVal password As String)
        If password = _table.GlobalPassword Then
            _access = AccessLevel.Global
        ElseIf password = _table.SettingsPassword Then
            _access = AccessLevel.Settings
        Else
            _access = AccessLevel.None
            Reply("Wrong Password")
            Return
        End If
        Reply("ACCESS GRANTED: " & LevelName())
    End Sub

    Private Sub ChangePassword(ByVal cmd As String, ByVal newPassword As String)
        If _access <> AccessLevel.Global Then
            Reply("Password is required")
        ElseIf newPassword = "" Then
            Refuse("Bad Command")
        Else
            If cmd = "passwd-g" Then _table.GlobalPassword = newPassword Else _table.SettingsPassword = newPassword
            Reply("Password changed")
        End If
    End Sub

    ''' <summary>The version text BuildInfo parses: a model and versions every feature gate accepts.</summary>
    Protected Overridable Function VersionLines() As String()
        Return New String() {
            "Model  Number : DECS-400",
            "Style  Number : DECS-400-1-C-5-U",
            "App   Program : VER 1.03.02.00.09 06/15/2020",
            "DSP   Program : VER 1.03.01.00.09 06/15/2020",
            "Boot  Program : VER 1.01.00.00.09 01/10/2019",
            "Serial Number : " & _table.SerialNumber,
            "App   Part #  : 9360100990"}
    End Function

    Protected Sub ReadSetting(ByVal table As String, ByVal address As String)
        Dim r As DeviceTable.Row = _table.Find(table, address)
        If r Is Nothing Then
            Refuse("Out of Address")
        ElseIf table.Equals("NET", StringComparison.OrdinalIgnoreCase) OrElse table.Equals("CALIB", StringComparison.OrdinalIgnoreCase) Then
            Reply(address & "=" & _table.Read(table, address))
        Else
            Reply(Metering.ValueOf(_table, r))
        End If
    End Sub

    Protected Sub EditSetting(ByVal table As String, ByVal address As String, ByVal value As String)
        Dim r As DeviceTable.Row = _table.Find(table, address)
        If r Is Nothing Then
            Refuse("Out of Address")
        ElseIf _access = AccessLevel.None Then
            Reply("Password is required")
        ElseIf r.Access = "R" Then
            Refuse("Read Only")
        ElseIf Not DeviceTable.InRange(r, value) Then
            Refuse("Out of Range")
        Else
            _table.Store(r, value, Me)
            If r.Table = "OPG" Then _table.Operate(address, value)
            Reply(address & "=" & value)
        End If
    End Sub

    ''' <summary>SG-IPn / SG-NTPn: read without "=", write with "=value".</summary>
    Private Sub GroupSetting(ByVal head As String, ByVal value As String)
        Dim up As String = head.ToUpperInvariant().Replace(" ", "")
        Dim table As String = If(up.StartsWith("SG-IP"), "SG-IP", "SG-NTP")
        Dim address As String = up.Substring(table.Length)
        If value Is Nothing Then
            Dim r As DeviceTable.Row = _table.Find(table, address)
            If r Is Nothing Then Refuse("Out of Address") : Return
            ' The value stands as the third word, followed by a blank line and the next line.
            WriteText(CRLF & up & " = " & r.Value & CRLF & CRLF & up & CRLF & PROMPT)
        Else
            EditSetting(table, address, value)
        End If
    End Sub

    ''' <summary>Another session changed a setting of this table: raise its pcsc flag.</summary>
    Public Sub MarkChanged(ByVal table As String)
        Dim flags As List(Of DeviceTable.Row) = _table.Rows("PCSCFlags")
        If flags Is Nothing Then Return
        For Each f As DeviceTable.Row In flags
            Dim bit As Integer = CInt(DeviceTable.Num(f.Index))
            If f.Group.Equals(table, StringComparison.OrdinalIgnoreCase) AndAlso bit >= 1 AndAlso bit <= 32 Then
                _changed = _changed Or (1UI << (bit - 1))
            End If
        Next
    End Sub

#End Region

End Class
