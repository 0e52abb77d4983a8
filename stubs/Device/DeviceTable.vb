' Stand-in for the excitation-control device (no device is here): the device's settings table.
' Every row of the program's settings database file (Data/Decs400 Settings.xml) becomes one setting
' of the device, keyed by its table and its protocol Address, holding the row's Default (raw device
' units) until a write is accepted. Min/Max are the range the device accepts; Access R refuses
' writes. The sessions share one table, so what one link writes another reads, and each session is
' told which groups changed under it (the pcsc flags).
Imports System.Data
Imports System.Globalization

Public Class DeviceTable

    ''' <summary>One setting of the device.</summary>
    Public Class Row
        Public Table As String
        Public Index As String
        Public Name As String
        Public Group As String
        Public Address As String
        Public Value As String
        Public Min As String
        Public Max As String
        Public [Step] As String
        Public Scale As String
        Public Access As String
    End Class

    Private ReadOnly _rows As New Dictionary(Of String, Row)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _tables As New Dictionary(Of String, List(Of Row))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _sessions As New List(Of DeviceSession)
    Private ReadOnly _extra As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"S-COM0", "9600"}, {"S-COM2", "9600,N,1"}, {"SG-MODBUS2", "247,10"}, {"SG-CLK", "M,24,0"},
        {"SG-ID1", "DECS-400"}, {"SG-ID2", "STATION 1"}, {"SG-ID3", "USER 1"}, {"SG-ID4", "USER 2"}}
    Private ReadOnly _logic As New Dictionary(Of String, String)

    ''' <summary>Events and data-log records.</summary>
    Public ReadOnly History As DeviceHistory

    ''' <summary>Device clock minus host clock.</summary>
    Public ClockOffset As TimeSpan = TimeSpan.Zero

    ''' <summary>The serial number the version text reports; empty in the state that asks for an NVRAM upgrade.</summary>
    Public SerialNumber As String = "H4000001"

    ''' <summary>Passwords the device keeps: global access and settings access.</summary>
    Public GlobalPassword As String = "decs"
    Public SettingsPassword As String = "settings"

    Public Sub New(ByVal settingsFile As String)
        History = New DeviceHistory(Me)
        Dim ds As New DataSet()
        ds.ReadXml(settingsFile)
        For Each dt As DataTable In ds.Tables
            Dim list As New List(Of Row)
            For Each dr As DataRow In dt.Rows
                Dim r As New Row With {
                    .Table = dt.TableName,
                    .Index = Col(dr, "Index"), .Name = Col(dr, "Name"), .Group = Col(dr, "Group"),
                    .Address = Col(dr, "Address"), .Value = Col(dr, "Default"),
                    .Min = Col(dr, "Min"), .Max = Col(dr, "Max"), .Step = Col(dr, "Step"),
                    .Scale = Col(dr, "Scale"), .Access = Col(dr, "Access")}
                list.Add(r)
                ' A table may list one address twice (the metering tables point at targets); the
                ' first row answers for it.
                Dim k As String = Key(r.Table, r.Address)
                If r.Address <> "" AndAlso Not _rows.ContainsKey(k) Then _rows.Add(k, r)
            Next
            list.Sort(Function(a, b) Num(a.Index).CompareTo(Num(b.Index)))
            _tables(dt.TableName) = list
        Next
        For Each command As String In _follows.Keys
            Follow(command)
        Next
        History.AddEvent("MODE", "DEVICE POWER UP", "ON")
        History.Trigger("POWER UP")
    End Sub

    Private Shared Function Col(ByVal dr As DataRow, ByVal name As String) As String
        If Not dr.Table.Columns.Contains(name) OrElse dr.IsNull(name) Then Return ""
        Return CStr(dr(name)).Trim()
    End Function

    Private Shared Function Key(ByVal table As String, ByVal address As String) As String
        Return table.Trim() & "|" & address.Trim()
    End Function

    Public Shared Function Num(ByVal text As String) As Double
        Dim d As Double
        If Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Return 0
    End Function

    Public Shared Function IsNum(ByVal text As String) As Boolean
        Dim d As Double
        Return Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d)
    End Function

    ''' <summary>The rows of a table in Index order, Nothing when the device has no such table.</summary>
    Public Function Rows(ByVal table As String) As List(Of Row)
        Dim list As List(Of Row) = Nothing
        If _tables.TryGetValue(table, list) Then Return list
        Return Nothing
    End Function

    Public Function Find(ByVal table As String, ByVal address As String) As Row
        Dim r As Row = Nothing
        SyncLock _rows
            _rows.TryGetValue(Key(table, address), r)
        End SyncLock
        Return r
    End Function

    ''' <summary>The value of a setting as text, "" when the device has no such setting.</summary>
    Public Function Read(ByVal table As String, ByVal address As String) As String
        Dim r As Row = Find(table, address)
        If r Is Nothing Then Return ""
        SyncLock _rows
            Return r.Value
        End SyncLock
    End Function

    Public Function ReadNum(ByVal table As String, ByVal address As String) As Double
        Return Num(Read(table, address))
    End Function

    ''' <summary>Stores a value and flags its group as changed for every other session.</summary>
    Public Sub Store(ByVal r As Row, ByVal value As String, ByVal origin As DeviceSession)
        Dim old As String
        SyncLock _rows
            old = r.Value
            r.Value = value
        End SyncLock
        ' Mode, alarm and contact/relay changes are events of the sequence-of-events log.
        Dim kind As String = If(r.Table = "OPG", "MODE", If(r.Table = "ALARM", "ALARM", If(r.Table = "ContactInput" OrElse r.Table = "RelayOutput", "IO", Nothing)))
        If kind IsNot Nothing AndAlso old <> value Then History.AddEvent(kind, r.Name.ToUpperInvariant(), value)
        SyncLock _sessions
            For Each s As DeviceSession In _sessions
                If s IsNot origin Then s.MarkChanged(r.Table)
            Next
        End SyncLock
    End Sub

    ' The operating commands (OPG) and the status rows the metering frames carry back: a status
    ' follows the value written to its command; a toggle flips its status between 0 and 1.
    Private Shared ReadOnly _follows As New Dictionary(Of String, String()) From {
        {"2", {"13"}}, {"4", {"11", "25", "49"}}, {"31", {"27", "17"}}, {"32", {"28", "17"}}, {"33", {"29", "17"}},
        {"36", {"34"}}, {"41", {"38"}}, {"42", {"48"}}, {"43", {"9"}}, {"44", {"9"}}, {"45", {"9"}}, {"76", {"9"}}}
    Private Shared ReadOnly _toggles As New Dictionary(Of String, String) From {{"1", "12"}, {"5", "46"}, {"21", "47"}, {"51", "53"}}

    ''' <summary>Carries out an operating command just written (OPG address).</summary>
    Public Sub Operate(ByVal address As String, ByVal value As String)
        Dim status As String = Nothing
        If _toggles.TryGetValue(address, status) Then
            SetStatus(status, If(ReadNum("OPG", status) = 0, 1, 0))
        ElseIf address = "2" AndAlso value <> "1" AndAlso value <> "2" Then
            ' A toggle (100) switches between Manual (1) and AVR (2).
            SetStatus("13", If(ReadNum("OPG", "13") = 1, 2, 1))
        ElseIf address = "6" OrElse address = "26" Then
            SetStatus("40", If(address = "6", 1, 2))
        ElseIf address = "7" OrElse address = "8" Then
            Dim r As Row = Find("SPT", ActiveSetpoint())
            Dim v As String = (Num(r.Value) + If(address = "7", 1, -1) * Num(r.Step)).ToString(CultureInfo.InvariantCulture)
            If InRange(r, v) Then Store(r, v, Nothing)
        ElseIf address = "18" Then
            For Each r As Row In Rows("ALARM")
                Store(r, "0", Nothing)
            Next
        ElseIf _follows.ContainsKey(address) Then
            Follow(address)
        End If
    End Sub

    Private Sub Follow(ByVal command As String)
        For Each status As String In _follows(command)
            Select Case status
                Case "9" ' limiter bits: UEL 1, OEL 2, SCL 4, VARL 8
                    SetStatus(status, Bit("44", 1) + Bit("43", 2) + Bit("45", 4) + Bit("76", 8))
                Case "17" ' parallel compensation: on while droop, line drop or cross current is
                    SetStatus(status, Math.Min(1, Bit("31", 1) + Bit("32", 1) + Bit("33", 1)))
                Case Else
                    SetStatus(status, ReadNum("OPG", command))
            End Select
        Next
    End Sub

    Private Function Bit(ByVal address As String, ByVal weight As Integer) As Integer
        Return If(ReadNum("OPG", address) <> 0, weight, 0)
    End Function

    Private Sub SetStatus(ByVal address As String, ByVal value As Integer)
        Dim r As Row = Find("OPG", address)
        If r IsNot Nothing Then Store(r, value.ToString(CultureInfo.InvariantCulture), Nothing)
    End Sub

    ''' <summary>The setpoint Raise and Lower move (its address): FCR (101) or FVR (151) in Manual,
    ''' else PF (104), var (103) or AVR (102) by the operating mode.</summary>
    Private Function ActiveSetpoint() As String
        If ReadNum("OPG", "13") = 1 Then Return If(ReadNum("OPG", "53") = 1, "101", "151")
        Select Case ReadNum("OPG", "11")
            Case 1 : Return "104"
            Case 2 : Return "103"
            Case Else : Return "102"
        End Select
    End Function

    ''' <summary>True when the value lies inside the row's Min..Max (rows without a range take any value;
    ''' a Min above Max, as for power factor, is the two bands Min..+1 and -1..Max).</summary>
    Public Shared Function InRange(ByVal r As Row, ByVal value As String) As Boolean
        If Not IsNum(value) Then Return Not (IsNum(r.Min) AndAlso IsNum(r.Max) AndAlso Num(r.Max) > Num(r.Min))
        If Not IsNum(r.Min) OrElse Not IsNum(r.Max) Then Return True
        If Num(r.Min) = 0 AndAlso Num(r.Max) = 0 Then Return True
        Dim v As Double = Num(value)
        If Num(r.Min) > Num(r.Max) Then Return v >= Num(r.Min) OrElse v <= Num(r.Max)
        Return v >= Num(r.Min) AndAlso v <= Num(r.Max)
    End Function

    ''' <summary>Text settings kept outside the database rows (port settings, IDs, clock formats).</summary>
    Public Property Extra(ByVal name As String) As String
        Get
            SyncLock _extra
                Dim v As String = Nothing
                Return If(_extra.TryGetValue(name, v), v, "")
            End SyncLock
        End Get
        Set(ByVal value As String)
            SyncLock _extra
                _extra(name) = value
            End SyncLock
        End Set
    End Property

    ''' <summary>The logic: what each source is wired to ("0" for nothing), keyed by the source's number
    ''' (an input written as 03001 is read as 3001).</summary>
    Public Property Logic(ByVal source As String) As String
        Get
            SyncLock _logic
                Dim v As String = Nothing
                Return If(_logic.TryGetValue(CLng(Num(source)).ToString(), v), v, "0")
            End SyncLock
        End Get
        Set(ByVal value As String)
            SyncLock _logic
                _logic(CLng(Num(source)).ToString()) = value
            End SyncLock
        End Set
    End Property

    Public Sub Register(ByVal s As DeviceSession)
        SyncLock _sessions
            _sessions.Add(s)
        End SyncLock
    End Sub

    Public Sub Unregister(ByVal s As DeviceSession)
        SyncLock _sessions
            _sessions.Remove(s)
        End SyncLock
    End Sub

End Class
