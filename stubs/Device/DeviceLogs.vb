' Stand-in for the excitation-control device (no device is here): its records and streams.
' The sequence of events (rs...), the data-log records (rr...), the log files sent over XModem
' (ro-<n>A.cfg/.dat, ro-<n>B.cfg/.dat, ro-<n>.log, rt.log: 1024-byte blocks with CRC, announced by
' "START XMODEM DOWNLOAD" and followed by "SUCCESSFUL TRANSMISSION"), the trend report (rt, rtstat),
' and the real-time monitor (edit systest n=v, frdata, R-A=EN streaming frames until ESC).
' Every value comes from the settings table: meter values by name from the METER rows, logged and
' trended parameters as the DLG rows select them.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Threading

''' <summary>The events and data-log records the device keeps, shared by its sessions.</summary>
Public Class DeviceHistory

    Public Class DeviceEvent
        Public Time As DateTime
        Public Kind As String      ' ALARM, IO or MODE
        Public Text As String
        Public Status As String
    End Class

    Public Class Record
        Public Number As Integer
        Public Time As DateTime
        Public Type As String
        Public DeltaMs As Integer
        Public PreTrig As Integer
        Public Names As New List(Of String)
        Public Samples As New List(Of Double())
    End Class

    Private ReadOnly _table As DeviceTable
    Public ReadOnly Events As New List(Of DeviceEvent)
    Public ReadOnly Records As New List(Of Record)
    Public NewEvents As Integer
    Public NewRecords As Integer
    Public ReadOnly Started As DateTime = DateTime.Now

    Public Sub New(ByVal table As DeviceTable)
        _table = table
    End Sub

    Public Sub AddEvent(ByVal kind As String, ByVal text As String, ByVal status As String)
        SyncLock Events
            Events.Add(New DeviceEvent With {.Time = DateTime.Now + _table.ClockOffset, .Kind = kind, .Text = text, .Status = status})
            NewEvents += 1
        End SyncLock
    End Sub

    Public Shared ReadOnly ParamNames() As String = {"Vab", "Vbc", "Vca", "Vavg", "Ia", "Ib", "Ic", "Iavg", "Kw", "Kvar",
        "Kva", "Pf", "Frequency", "FieldVoltage", "FieldCurrent", "AuxInput", "PssOutput", "ControlOutput", "VarPfError", "TerminalVoltage"}

    ''' <summary>A quantity the device measures (a logged or trended parameter), by its METER row.</summary>
    Public Function Measure(ByVal name As String, ByVal t As Double) As Double
        Dim address As String
        Select Case name
            Case "Vab", "Vbc", "Vca", "Vavg", "TerminalVoltage" : address = "58"
            Case "FieldVoltage" : address = "60"
            Case "FieldCurrent" : address = "61"
            Case "Kvar" : address = "77"
            Case "Pf" : address = "79"
            Case Else : Return 0
        End Select
        Return DeviceTable.Num(Metering.Measured(_table, "METER", address)) * (1 + 0.01 * Math.Sin(2 * Math.PI * t))
    End Function

    ''' <summary>The parameters a DLG row range selects (a value 1..20 names a parameter; others are off).</summary>
    Public Function Selected(ByVal first As Integer, ByVal last As Integer) As List(Of String)
        Dim names As New List(Of String)
        For a As Integer = first To last
            Dim n As Integer = CInt(_table.ReadNum("DLG", a.ToString()))
            If n >= 1 AndAlso n <= ParamNames.Length Then names.Add(ParamNames(n - 1))
        Next
        If names.Count = 0 Then names.Add(ParamNames(3))
        Return names
    End Function

    ''' <summary>Takes a record now: pre-trigger and post-trigger points at the DLG sampling interval.</summary>
    Public Function Trigger(ByVal type As String) As Record
        Dim rec As New Record With {.Time = DateTime.Now + _table.ClockOffset, .Type = type}
        rec.DeltaMs = Math.Max(1, CInt(_table.ReadNum("DLG", "8"))) * 50
        rec.PreTrig = Math.Max(0, CInt(_table.ReadNum("DLG", "10") / 10))
        rec.Names = Selected(2, 7)
        Dim total As Integer = Math.Max(rec.PreTrig + 1, 2 * rec.PreTrig + 100)
        For i As Integer = 0 To total - 1
            Dim t As Double = (i - rec.PreTrig) * rec.DeltaMs / 1000.0
            Dim row(rec.Names.Count - 1) As Double
            For c As Integer = 0 To rec.Names.Count - 1
                row(c) = Measure(rec.Names(c), t)
            Next
            rec.Samples.Add(row)
        Next
        SyncLock Records
            rec.Number = Records.Count + 1
            Records.Add(rec)
            NewRecords += 1
        End SyncLock
        Return rec
    End Function

End Class

Partial Public Class DeviceSession

    Private Const SOH As Byte = 1, STX As Byte = 2, EOT As Byte = 4, ACK As Byte = 6, NAK As Byte = 21, CAN As Byte = 24

    Private _monitor As Thread
    Private _monitorOn As Boolean

    Private ReadOnly Property History As DeviceHistory
        Get
            Return _table.History
        End Get
    End Property

    ''' <summary>Logs, events, trends and the real-time monitor; False when the command is none of them.</summary>
    Private Function ExecuteLogs(ByVal cmd As String, ByVal value As String, ByVal line As String) As Boolean
        Dim lower As String = line.ToLowerInvariant().Replace(" ", "")
        If lower.StartsWith("rs") AndAlso Not lower.StartsWith("rs-") AndAlso lower <> "rs" Then Return False
        Select Case True
            Case lower = "rs" : EventSummary()
            Case lower = "rs-new=0"
                SyncLock History.Events
                    History.NewEvents = 0
                End SyncLock
                EventList("")
            Case lower.StartsWith("rs-") : EventList(lower.Substring(3))
            Case lower = "rr" : RecordSummary()
            Case lower = "rr=trig"
                Dim rec As DeviceHistory.Record = History.Trigger("SERIAL TRIGGER")
                History.AddEvent("IO", "DATA LOG " & rec.Number & " RECORDED", "TRIG")
                Reply("RECORD " & rec.Number & " TRIGGERED")
            Case lower = "rr=stop" : Reply("RECORDING STOPPED")
            Case lower = "rr=0"
                History.NewRecords = 0
                Reply("NEW RECORDS: 0")
            Case lower = "rr=reset"
                SyncLock History.Records
                    History.Records.Clear()
                    History.NewRecords = 0
                End SyncLock
                Reply("LOG MEMORY RESET")
            Case lower = "rr-new" : RecordInfo(History.Records.Count, 0)
            Case lower.StartsWith("rr-")
                Dim parts() As String = lower.Substring(3).Split(","c)
                RecordInfo(CInt(DeviceTable.Num(parts(0))), If(parts.Length > 1, CInt(DeviceTable.Num(parts(1))), 0))
            Case lower.StartsWith("ro-") : SendRecordFile(lower.Substring(3))
            Case lower = "rt.log" : SendFile(Encoding.ASCII.GetBytes(TrendText()))
            Case lower = "rt" : Reply(TrendText().TrimEnd())
            Case lower = "rtstat"
                Reply("TRENDING " & If(_table.ReadNum("DLG", "13") <> 0, "ENABLED", "DISABLED"),
                      "SAMPLE INTERVAL: " & (_table.ReadNum("DLG", "101") / 10).ToString("0.0", CultureInfo.InvariantCulture) & " sec.")
            Case lower.StartsWith("editsystest") OrElse lower.StartsWith("rpcsystest")
                SysTest(lower, value)
            Case lower = "frdata" : FrequencyResponse()
            Case lower = "r-a=en"
                Reply("R-A=EN")
                StartMonitor()
            Case Else
                Return False
        End Select
        Return True
    End Function

#Region " Sequence of events "

    Private Function EventLine(ByVal e As DeviceHistory.DeviceEvent) As String
        Return e.Time.ToString("MM/dd/yy", CultureInfo.InvariantCulture) & "  " & e.Time.ToString("HH:mm:ss.fff", CultureInfo.InvariantCulture) &
            "  " & e.Text.PadRight(33).Substring(0, 33) & " " & e.Status
    End Function

    Private Sub EventSummary()
        SyncLock History.Events
            Reply("SEQUENCE OF EVENTS SUMMARY",
                  "TOTAL EVENTS : " & History.Events.Count,
                  "NEW EVENTS   : " & History.NewEvents,
                  "ALARM EVENTS : " & History.Events.FindAll(Function(e) e.Kind = "ALARM").Count,
                  "I/O EVENTS   : " & History.Events.FindAll(Function(e) e.Kind = "IO").Count,
                  "MODE EVENTS  : " & History.Events.FindAll(Function(e) e.Kind = "MODE").Count)
        End SyncLock
    End Sub

    ''' <summary>rs-new, rs-1, rs-alm, rs-io, rs-mode: the title line and the events, newest first.</summary>
    Private Sub EventList(ByVal which As String)
        Dim lines As New List(Of String)
        SyncLock History.Events
            Dim list As New List(Of DeviceHistory.DeviceEvent)(History.Events)
            list.Reverse()
            Select Case which
                Case "new" : list = list.GetRange(0, Math.Min(History.NewEvents, list.Count))
                Case "1" : list = list.GetRange(0, Math.Min(1, list.Count))
                Case "alm" : list = list.FindAll(Function(e) e.Kind = "ALARM")
                Case "io" : list = list.FindAll(Function(e) e.Kind = "IO")
                Case "mode" : list = list.FindAll(Function(e) e.Kind = "MODE")
                Case Else : list.Clear()
            End Select
            If list.Count = 0 Then
                lines.Add("NO EVENTS TO REPORT")
            Else
                lines.Add("--DATE--  ----TIME----  --------POINT DESCRIPTION--------")
                For Each e As DeviceHistory.DeviceEvent In list
                    lines.Add(EventLine(e))
                Next
            End If
        End SyncLock
        Reply(lines.ToArray())
    End Sub

#End Region

#Region " Data log "

    Private Sub RecordSummary()
        Dim lines As New List(Of String)
        SyncLock History.Records
            lines.Add("DECS400 RECORD LOG SUMMARY")
            lines.Add("TOTAL RECORDS: " & History.Records.Count & "   NEW RECORDS: " & History.NewRecords)
            lines.Add("-LOG-  -POINTS-  --DATE--  ----TIME----  --RECORD TYPE--")
            For Each r As DeviceHistory.Record In History.Records
                lines.Add(r.Number.ToString().PadRight(5) & "  " & r.Samples.Count.ToString().PadLeft(8) & "  " &
                          r.Time.ToString("MM/dd/yy", CultureInfo.InvariantCulture) & "  " & r.Time.ToString("HH:mm:ss.fff", CultureInfo.InvariantCulture) & "  " & r.Type)
            Next
        End SyncLock
        Reply(lines.ToArray())
    End Sub

    Private Function FindRecord(ByVal number As Integer) As DeviceHistory.Record
        SyncLock History.Records
            Return History.Records.Find(Function(r) r.Number = number)
        End SyncLock
    End Function

    ''' <summary>rr-n[,lines]: the record's description ("LABEL: value" lines) and its first points.</summary>
    Private Sub RecordInfo(ByVal number As Integer, ByVal points As Integer)
        Dim rec As DeviceHistory.Record = FindRecord(number)
        If rec Is Nothing Then Reply("***") : Return
        Dim lines As New List(Of String) From {
            "DECS400 RECORD LOG SUMMARY",
            "RECORD NUMBER       : " & rec.Number,
            "TRIGGER SOURCE      : " & rec.Type,
            "SAMPLE DELTA        : " & rec.DeltaMs & " msec.",
            "NUMBER OF PARAMETERS: " & rec.Names.Count,
            "PRETRIG POINTS      : " & rec.PreTrig,
            "POST-TRIG POINTS    : " & (rec.Samples.Count - rec.PreTrig),
            "TOTAL POINTS        : " & rec.Samples.Count}
        For i As Integer = 0 To Math.Min(points, rec.Samples.Count) - 1
            lines.Add(SampleLine(rec, i, ", "))
        Next
        Reply(lines.ToArray())
    End Sub

    Private Shared Function SampleLine(ByVal rec As DeviceHistory.Record, ByVal i As Integer, ByVal sep As String) As String
        Dim cells As New List(Of String) From {i.ToString(), ((i - rec.PreTrig) * rec.DeltaMs).ToString()}
        For Each v As Double In rec.Samples(i)
            cells.Add(v.ToString("0.000", CultureInfo.InvariantCulture))
        Next
        Return String.Join(sep, cells)
    End Function

    ''' <summary>ro-&lt;n&gt;A.cfg / A.dat (ASCII COMTRADE), B.cfg / B.dat (binary COMTRADE) or .log (text).</summary>
    Private Sub SendRecordFile(ByVal spec As String)
        Dim digits As Integer = 0
        While digits < spec.Length AndAlso Char.IsDigit(spec(digits))
            digits += 1
        End While
        Dim rec As DeviceHistory.Record = FindRecord(CInt(DeviceTable.Num(spec.Substring(0, digits))))
        Dim kind As String = spec.Substring(digits)
        If rec Is Nothing Then Reply("Out of Address") : Return
        Dim data() As Byte
        Select Case kind
            Case "a.cfg", "b.cfg" : data = Encoding.ASCII.GetBytes(ComtradeConfig(rec, If(kind(0) = "a"c, "ASCII", "BINARY")))
            Case "a.dat"
                Dim sb As New StringBuilder()
                For i As Integer = 0 To rec.Samples.Count - 1
                    sb.Append(i + 1).Append(","c).Append(CLng(i * rec.DeltaMs * 1000L))
                    For Each v As Double In rec.Samples(i)
                        sb.Append(","c).Append(CInt(v * 10))
                    Next
                    sb.Append(CRLF)
                Next
                data = Encoding.ASCII.GetBytes(sb.ToString())
            Case "b.dat"
                Dim ms As New MemoryStream()
                Dim w As New BinaryWriter(ms)
                For i As Integer = 0 To rec.Samples.Count - 1
                    w.Write(i + 1)
                    w.Write(CInt(i * rec.DeltaMs * 1000L))
                    For Each v As Double In rec.Samples(i)
                        w.Write(CShort(Math.Max(-32767, Math.Min(32767, v * 10))))
                    Next
                Next
                data = ms.ToArray()
            Case ".log"
                Dim sb As New StringBuilder()
                sb.Append("DECS400 DATA LOG ").Append(rec.Number).Append("  ").Append(rec.Time.ToString("MM/dd/yy HH:mm:ss.fff", CultureInfo.InvariantCulture)).Append("  ").Append(rec.Type).Append(CRLF)
                sb.Append("POINT, TIME(ms), ").Append(String.Join(", ", rec.Names)).Append(CRLF)
                For i As Integer = 0 To rec.Samples.Count - 1
                    sb.Append(SampleLine(rec, i, ", ")).Append(CRLF)
                Next
                data = Encoding.ASCII.GetBytes(sb.ToString())
            Case Else
                Reply("Bad Command") : Return
        End Select
        SendFile(data)
    End Sub

    ''' <summary>The COMTRADE (IEEE C37.111-1999) configuration file of a record.</summary>
    Private Function ComtradeConfig(ByVal rec As DeviceHistory.Record, ByVal format As String) As String
        Dim sb As New StringBuilder()
        sb.Append("DECS400,1,1999").Append(CRLF)
        sb.Append(rec.Names.Count).Append(","c).Append(rec.Names.Count).Append("A,0D").Append(CRLF)
        For c As Integer = 0 To rec.Names.Count - 1
            sb.Append(c + 1).Append(","c).Append(rec.Names(c)).Append(",,,,0.1,0,0,-32767,32767,1,1,P").Append(CRLF)
        Next
        sb.Append("60").Append(CRLF).Append("1").Append(CRLF)
        sb.Append((1000.0 / rec.DeltaMs).ToString("0.###", CultureInfo.InvariantCulture)).Append(","c).Append(rec.Samples.Count).Append(CRLF)
        Dim first As DateTime = rec.Time.AddMilliseconds(-rec.PreTrig * rec.DeltaMs)
        sb.Append(first.ToString("dd/MM/yyyy,HH:mm:ss.ffffff", CultureInfo.InvariantCulture)).Append(CRLF)
        sb.Append(rec.Time.ToString("dd/MM/yyyy,HH:mm:ss.ffffff", CultureInfo.InvariantCulture)).Append(CRLF)
        sb.Append(format).Append(CRLF).Append("1").Append(CRLF)
        Return sb.ToString()
    End Function

    ''' <summary>The trend report: the DLG-selected trend parameters, one line per trend interval over the last hour.</summary>
    Private Function TrendText() As String
        Dim names As List(Of String) = History.Selected(14, 19)
        Dim interval As Double = Math.Max(1, _table.ReadNum("DLG", "101") / 10)
        Dim now As DateTime = DateTime.Now + _table.ClockOffset
        Dim count As Integer = CInt(Math.Min(60, Math.Max(1, (DateTime.Now - History.Started).TotalSeconds / interval)))
        Dim sb As New StringBuilder()
        sb.Append("DATE, TIME, ").Append(String.Join(", ", names)).Append(CRLF)
        For i As Integer = count - 1 To 0 Step -1
            Dim t As DateTime = now.AddSeconds(-i * interval)
            sb.Append(t.ToString("MM/dd/yy, HH:mm:ss", CultureInfo.InvariantCulture))
            For Each n As String In names
                sb.Append(", ").Append(History.Measure(n, t.TimeOfDay.TotalSeconds / 60).ToString("0.000", CultureInfo.InvariantCulture))
            Next
            sb.Append(CRLF)
        Next
        Return sb.ToString()
    End Function

#End Region

#Region " XModem (sender) "

    ''' <summary>Announces the download, sends the file to the receiver's 'C' (1024-byte blocks, CRC)
    ''' or NAK (128-byte blocks, checksum), ends with EOT and reports the outcome.</summary>
    Private Sub SendFile(ByVal data() As Byte)
        WriteText(CRLF & "START XMODEM DOWNLOAD" & CRLF)
        Dim start As Integer = ReadControl(60000)
        If start <> AscW("C"c) AndAlso start <> NAK Then
            Reply("INITIALIZATION TIMEOUT")
            Return
        End If
        Dim crc As Boolean = start = AscW("C"c)
        Dim size As Integer = If(crc, 1024, 128)
        Dim seq As Integer = 1
        For offset As Integer = 0 To Math.Max(0, data.Length - 1) Step size
            Dim block(size - 1) As Byte
            For i As Integer = 0 To size - 1
                block(i) = If(offset + i < data.Length, data(offset + i), CByte(26))
            Next
            Dim packet As New List(Of Byte) From {If(crc, STX, SOH), CByte(seq And &HFF), CByte(255 - (seq And &HFF))}
            packet.AddRange(block)
            If crc Then
                Dim c As Integer = Crc16(block)
                packet.Add(CByte(c >> 8)) : packet.Add(CByte(c And &HFF))
            Else
                Dim sum As Integer = 0
                For Each b As Byte In block
                    sum = (sum + b) And &HFF
                Next
                packet.Add(CByte(sum))
            End If
            Dim answer As Integer
            Dim tries As Integer = 0
            Do
                WriteBytes(packet.ToArray())
                answer = ReadControl(10000)
                tries += 1
            Loop While answer = NAK AndAlso tries < 10
            If answer <> ACK Then
                Reply("TRANSMISSION CANCELLED")
                Return
            End If
            seq += 1
        Next
        Dim last As Integer
        Dim eots As Integer = 0
        Do
            WriteBytes(New Byte() {EOT})
            last = ReadControl(10000)
            eots += 1
        Loop While last = NAK AndAlso eots < 10
        Reply(If(last = ACK, "SUCCESSFUL TRANSMISSION", "TRANSMISSION CANCELLED"))
    End Sub

    ''' <summary>The next ACK, NAK, CAN or 'C' from the receiver (-1 after the timeout or at the end).</summary>
    Private Function ReadControl(ByVal timeoutMs As Integer) As Integer
        Dim until As DateTime = DateTime.Now.AddMilliseconds(timeoutMs)
        Do
            Dim b As Integer = ReadByteTimed(CInt(Math.Max(1, (until - DateTime.Now).TotalMilliseconds)))
            If b = ACK OrElse b = NAK OrElse b = CAN OrElse b = AscW("C"c) OrElse b = -1 Then Return b
        Loop While DateTime.Now < until
        Return -1
    End Function

    Private Function ReadByteTimed(ByVal timeoutMs As Integer) As Integer
        Dim ns As Net.Sockets.NetworkStream = TryCast(_stream, Net.Sockets.NetworkStream)
        If ns IsNot Nothing Then
            Dim until As DateTime = DateTime.Now.AddMilliseconds(timeoutMs)
            While Not ns.DataAvailable
                If DateTime.Now > until Then Return -2
                Thread.Sleep(2)
            End While
        ElseIf _stream.CanTimeout Then
            _stream.ReadTimeout = timeoutMs
        End If
        Try
            Return _stream.ReadByte()
        Catch ex As IOException
            Return -2
        Catch ex As InvalidOperationException
            Return -2
        End Try
    End Function

    Public Shared Function Crc16(ByVal data() As Byte) As Integer
        Dim crc As Integer = 0
        For Each b As Byte In data
            crc = crc Xor (CInt(b) << 8)
            For bit As Integer = 0 To 7
                crc = If((crc And &H8000) <> 0, (crc << 1) Xor &H1021, crc << 1) And &HFFFF
            Next
        Next
        Return crc
    End Function

#End Region

#Region " Real-time monitor "

    ''' <summary>edit systest n=v: the test settings (1 starts a test, 2 the step size, 58 the frequency in mHz).</summary>
    Private Sub SysTest(ByVal lower As String, ByVal value As String)
        Dim address As String = lower.Substring(If(lower.StartsWith("edit"), 11, 10)).Split("="c)(0)
        If value Is Nothing Then
            Reply(_table.Extra("SYSTEST " & address))
        ElseIf _access = AccessLevel.None Then
            Reply("Password is required")
        Else
            _table.Extra("SYSTEST " & address) = value
            Reply(address & "=" & value)
        End If
    End Sub

    ''' <summary>The frequency-response result at the systest 58 frequency: ten magnitudes and ten
    ''' phases of a first-order loop whose gain and time constant come from GNS rows 1 and 2.</summary>
    Private Sub FrequencyResponse()
        Dim hz As Double = Math.Max(0.01, DeviceTable.Num(_table.Extra("SYSTEST 58")) / 1000)
        Dim gain As Double = Math.Max(1, _table.ReadNum("GNS", "1") / 10)
        Dim tau As Double = Math.Max(0.01, _table.ReadNum("GNS", "2") / 100)
        Dim w As Double = 2 * Math.PI * hz * tau
        Dim lines As New List(Of String)
        For i As Integer = 0 To 9
            lines.Add((10 * gain / Math.Sqrt(1 + w * w) * (1 + 0.002 * (i - 5))).ToString("0.000", CultureInfo.InvariantCulture))
        Next
        For i As Integer = 0 To 9
            lines.Add((-Math.Atan(w) * 180 / Math.PI + 0.1 * (i - 5)).ToString("0.00", CultureInfo.InvariantCulture))
        Next
        lines.Add("FRDATA")
        Reply(lines.ToArray())
    End Sub

    ''' <summary>R-A=EN: frames of 0x5A 0xA5, twelve big-endian singles, 0xA5 0x5A: six samples, 1/60 s
    ''' apart, of the two parameters the graphs show (TST 13 and 14, rows of RTMParams), one frame every 100 ms.</summary>
    Private Sub StartMonitor()
        _monitorOn = True
        _monitor = New Thread(AddressOf MonitorLoop) With {.IsBackground = True, .Name = "Device RTM"}
        _monitor.Start()
    End Sub

    Private Sub MonitorLoop()
        Dim t0 As DateTime = DateTime.Now
        Dim n As Integer = 0
        Try
            While _monitorOn AndAlso Not Closed
                Dim frame As New List(Of Byte) From {&H5A, &HA5}
                For i As Integer = 1 To 6
                    For Each graph As String In {"13", "14"}
                        Dim b() As Byte = BitConverter.GetBytes(CSng(Monitored(_table.Read("TST", graph), n / 60.0)))
                        If BitConverter.IsLittleEndian Then Array.Reverse(b)
                        frame.AddRange(b)
                    Next
                    n += 1
                Next
                frame.Add(&HA5) : frame.Add(&H5A)
                WriteBytes(frame.ToArray())
                Thread.Sleep(CInt(Math.Max(0, (t0.AddSeconds(n / 60.0) - DateTime.Now).TotalMilliseconds)))
            End While
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ' The monitored parameters the plant model measures (RTMParams name, METER address).
    Private Shared ReadOnly _metered As New Dictionary(Of String, String) From {
        {"Vab", "58"}, {"Vbc", "58"}, {"Vca", "58"}, {"Vavg", "58"}, {"Vfd", "60"}, {"Ifd", "61"}, {"Kvar", "77"}, {"PF", "79"}}

    ''' <summary>A monitored parameter t seconds into the stream, in its units: the METER value it names, else
    ''' its RTMParams row, with a 1 % ripple. While a time-response test runs (systest 1 on, systest 2 = 100)
    ''' the TST 7 signal moves it by TST 50 per cent: a step (1) or a sine at TST 52 Hz (2).</summary>
    Private Function Monitored(ByVal param As String, ByVal t As Double) As Double
        Dim r As DeviceTable.Row = _table.Find("RTMParams", param)
        If r Is Nothing Then Return 0
        Dim address As String = Nothing
        If _metered.TryGetValue(r.Name, address) Then r = _table.Find("METER", address)
        Dim v As Double = DeviceTable.Num(Metering.ValueOf(_table, r)) / Math.Max(1, DeviceTable.Num(r.Scale))
        v *= 1 + 0.01 * Math.Sin(2 * Math.PI * t)
        If DeviceTable.Num(_table.Extra("SYSTEST 1")) = 0 OrElse DeviceTable.Num(_table.Extra("SYSTEST 2")) <> 100 Then Return v
        Dim size As Double = _table.ReadNum("TST", "50") / 1000
        Select Case _table.ReadNum("TST", "7")
            Case 1 : Return v * (1 + size * (1 - Math.Exp(-t)))
            Case 2 : Return v * (1 + size * Math.Sin(2 * Math.PI * _table.ReadNum("TST", "52") / 10 * t))
            Case Else : Return v
        End Select
    End Function

    ''' <summary>ESC ends the monitor stream and gives the prompt back.</summary>
    Protected Overridable Sub StopMonitor()
        _monitorOn = False
        If _monitor IsNot Nothing Then _monitor.Join(500)
        _monitor = Nothing
        WriteText(CRLF & PROMPT)
    End Sub

#End Region

End Class
