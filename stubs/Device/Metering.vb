' Stand-in for the excitation-control device (no device is here): the binary metering frames.
' pcmt1 / pcmt2 answer with the HiData block followed by the LoAData (pcmt1) or LoBData (pcmt2)
' block, then CR LF, the command name in capitals, CR LF and the prompt, as Meter.vb splits them.
' Each block lists the settings its rows point at (Group = table, Address = setting, Step = byte
' width) with their values from the device's table: analog meter values as big-endian IEEE singles,
' status words and operating states as big-endian integers (operating states in units of their
' Scale), and bit groups (alarms, LEDs, contacts, relays) one bit per row, row 1 the lowest bit.
Imports System.Text

Public Module Metering

    ' The quantities the device measures follow its settings: generator voltage the AVR setpoint,
    ' var and power factor their setpoints, field voltage and current half their rated values.
    Private ReadOnly _plant As New Dictionary(Of String, String()) From {
        {"58", {"SPT", "102", "1"}}, {"77", {"SPT", "103", "1"}}, {"79", {"SPT", "104", "1"}},
        {"60", {"CFG", "64", "0.5"}}, {"61", {"CFG", "65", "0.5"}}}

    ''' <summary>A setting's value; a METER value the plant model derives is measured now, with a
    ''' ripple of half a per cent.</summary>
    Public Function Measured(ByVal table As DeviceTable, ByVal group As String, ByVal address As String) As String
        Dim source() As String = Nothing
        If group <> "METER" OrElse Not _plant.TryGetValue(address, source) Then Return table.Read(group, address)
        Dim t As Double = DateTime.Now.TimeOfDay.TotalSeconds
        Dim v As Double = table.ReadNum(source(0), source(1)) * DeviceTable.Num(source(2)) * (1 + 0.005 * Math.Sin(t))
        Return Math.Round(v, 1).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private ReadOnly _bitGroups() As String = {"ALARM", "FrontPanelLED", "ContactInput", "RelayOutput", "ActiveGroup2"}

    Public Function Frame(ByVal table As DeviceTable, ByVal cmd As String) As Byte()
        Dim data As New List(Of Byte)
        Block(table, "HiData", data)
        If cmd = "pcmt1" Then Block(table, "LoAData", data)
        If cmd = "pcmt2" Then Block(table, "LoBData", data)
        data.AddRange(Encoding.ASCII.GetBytes(DeviceSession.CRLF & cmd.ToUpperInvariant() & DeviceSession.CRLF & DeviceSession.PROMPT))
        Return data.ToArray()
    End Function

    Private Sub Block(ByVal table As DeviceTable, ByVal name As String, ByVal data As List(Of Byte))
        Dim rows As List(Of DeviceTable.Row) = table.Rows(name)
        If rows Is Nothing Then Return
        For Each r As DeviceTable.Row In rows
            Dim width As Integer = CInt(DeviceTable.Num(r.Step))
            data.AddRange(Field(table, name, r, width))
        Next
    End Sub

    Private Function Field(ByVal table As DeviceTable, ByVal block As String, ByVal r As DeviceTable.Row, ByVal width As Integer) As Byte()
        If Array.IndexOf(_bitGroups, r.Group) >= 0 Then Return BigEndian(Bits(table, r.Group, width * 8), width)
        Dim target As DeviceTable.Row = table.Find(r.Group, r.Address)
        Dim value As Double = If(target Is Nothing, 0, DeviceTable.Num(Measured(table, r.Group, r.Address)))
        Select Case r.Group
            Case "METER"
                ' LoAData decodes METER 1..10 as integers, every other meter value as a single.
                If block = "LoAData" AndAlso DeviceTable.Num(r.Address) <= 10 Then Return BigEndian(CLng(value), width)
                If width = 4 Then Return SingleBytes(CSng(value))
                Return BigEndian(CLng(value), width)
            Case "OPG", "PSS"
                ' The program multiplies these by the target's Scale.
                Dim scale As Double = If(target Is Nothing, 1, DeviceTable.Num(target.Scale))
                If scale = 0 Then scale = 1
                Return BigEndian(CLng(value / scale), width)
            Case Else
                Return BigEndian(CLng(value), width)
        End Select
    End Function

    ''' <summary>One bit per row of a bit group: bit n (from 1, lowest first) is set when the row
    ''' whose position (ContactInput: whose Address) is n holds a non-zero value.</summary>
    Private Function Bits(ByVal table As DeviceTable, ByVal group As String, ByVal numBits As Integer) As Long
        Dim rows As List(Of DeviceTable.Row) = table.Rows(group)
        Dim word As Long = 0
        If rows Is Nothing Then Return 0
        For Each r As DeviceTable.Row In rows
            Dim n As Integer = CInt(DeviceTable.Num(If(group = "ContactInput", r.Address, r.Index)))
            If n >= 1 AndAlso n <= numBits AndAlso DeviceTable.Num(table.Read(group, r.Address)) <> 0 Then
                word = word Or (1L << (n - 1))
            End If
        Next
        Return word
    End Function

    Private Function BigEndian(ByVal value As Long, ByVal width As Integer) As Byte()
        Dim b(width - 1) As Byte
        For i As Integer = width - 1 To 0 Step -1
            b(i) = CByte(value And &HFF)
            value >>= 8
        Next
        Return b
    End Function

    Private Function SingleBytes(ByVal value As Single) As Byte()
        Dim b() As Byte = BitConverter.GetBytes(value)
        If BitConverter.IsLittleEndian Then Array.Reverse(b)
        Return b
    End Function

    ''' <summary>The value a read returns: a metering row answers with the setting it points at.</summary>
    Public Function ValueOf(ByVal table As DeviceTable, ByVal r As DeviceTable.Row) As String
        Select Case r.Table
            Case "HiData", "LoAData", "LoBData"
                Return Measured(table, r.Group, r.Address)
            Case Else
                Return Measured(table, r.Table, r.Address)
        End Select
    End Function

End Module
