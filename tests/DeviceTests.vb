Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports Communications
Imports DECS400

' The program's link to the device through its own objects (AppObjects.AppUtils.Comm) against the
' device stand-in, started here on 127.0.0.1:2101 with a settings database of one row in a table
' (DEV) that the program's own database does not have, so other tests may load that one as well.
<Collection("Device port 2101")>
Public Class DeviceTests

    ' DEV 1: raw 0 .. 1000 in tenths; the device starts at its Default 500, the program at Current 0.
    Private Shared Function WriteDatabase() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "DeviceTests Settings.xml")
        IO.File.WriteAllText(file, "<Settings><DEV><Index>1</Index><Name>Dev1.Pickup</Name><Group>DEV</Group>" &
            "<Address>1</Address><Default>500</Default><Min>0</Min><Max>1000</Max><Default_Min>0</Default_Min>" &
            "<Default_Max>1000</Default_Max><Step>1</Step><Scale>10</Scale><Unit></Unit><BESTComs_Unit></BESTComs_Unit>" &
            "<CC_Field></CC_Field><Modbus_ID>0</Modbus_ID><Modbus_Register>0</Modbus_Register><Modbus_Description>" &
            "</Modbus_Description><Modbus_DataType></Modbus_DataType><Modbus_Range_Check></Modbus_Range_Check>" &
            "<Access>RW</Access><Format>0.0</Format><Current>0</Current><Description>Dev1.Pickup</Description>" &
            "<Print_Description>Dev1.Pickup</Print_Description></DEV></Settings>")
        Return file
    End Function

    ' The port may still be held for a moment by another test's listener.
    Friend Shared Function StartDevice(ByVal file As String) As TcpListener
        For attempt As Integer = 1 To 50
            Try
                Return Global.Device.Program.Listen(New Global.Device.DeviceTable(file))
            Catch ex As SocketException When attempt < 50
                Thread.Sleep(100)
            End Try
        Next
        Return Nothing
    End Function

    ' BuildInfo is a Friend module of the program: its version table is set up through it.
    Friend Shared Sub CallBuildInfo(ByVal name As String, ByVal argument As Object)
        GetType(AppObjects).Assembly.GetType("DECS400.BuildInfo").GetMethod(name).Invoke(Nothing, New Object() {argument})
    End Sub

    <Fact>
    Public Sub ConnectsOverTcpLogsInReadsAndEditsAndARefusedEditRestoresTheOldValue()
        Dim file As String = WriteDatabase()
        Dim device As TcpListener = StartDevice(file)
        Dim comm As Global.DECS400.Communications = AppObjects.AppUtils.Comm
        Dim link As DECS.DecsASCIIProtocol = comm
        Try
            AppObjects.AppUtils.SettingsUtils.InitSettings(file, AppObjects.AppUtils.Settings)
            CallBuildInfo("InitFirmwareVersion", Nothing)

            ' Ethernet with a typed address: the handshake ("access") must pass.
            Dim valid As Boolean = False
            AddHandler link.IsConnectionValid, Sub(ByRef ok As Boolean) valid = ok
            link.Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
            Assert.True(comm.IsConnected)
            Assert.True(valid)

            ' The version text names the model the program expects.
            Dim version As String = ""
            comm.SendCommandGetResponse("gf-ver", version)
            Assert.Equal("DECS-400", DECS.DecsASCIIProtocol.ParseModelNumber(version))

            comm.LoginToUnit(Nothing, "wrong")
            Assert.False(comm.PasswordOK)
            comm.LoginToUnit(Nothing, "decs")
            Assert.True(comm.PasswordOK)
            Assert.Equal(Global.DECS400.Communications.PasswordAccessLevel.Global, comm.GetDeviceAccessLevel())

            Dim dev As DECSLibrary.Setting = AppObjects.AppUtils.Settings("DEV")("1")
            comm.ReadSetting(Nothing, "DEV", "1")
            Assert.Equal("500", dev.Current)

            dev.Current = "700"
            Assert.True(comm.EditSetting("DEV", "1", "50"))
            dev.Current = "0"
            comm.ReadSetting(Nothing, "DEV", "1")
            Assert.Equal("700", dev.Current)

            ' Outside the device's range: refused twice, then the value shown before (70.0) is put back.
            dev.Current = "5000"
            Assert.False(comm.EditSetting("DEV", "1", "70"))
            Assert.Equal("700", dev.Current)
            comm.ReadSetting(Nothing, "DEV", "1")
            Assert.Equal("700", dev.Current)
        Finally
            If link.IsConnected Then link.Disconnect()
            device.Stop()
        End Try
        Assert.False(comm.IsConnected)
    End Sub

    ' The application version ("VER 1.03.02.00.09 <date>") opens the settings its level gates
    ' (CCCheckOk), as the firmware read does on connect.
    Friend Shared Sub ReadAppVersion()
        Dim version As String = ""
        AppObjects.AppUtils.Comm.SendCommandGetResponse("gf-ver", version)
        AppObjects.AppUtils.Settings("FIRMWARE")("2").Current = DECS.DecsASCIIProtocol.ParseAppVersionLine(version).Split(" "c)(1)
    End Sub

    ' The device stand-in and the program's settings both on the program's own settings database,
    ' the program connected and logged in for the job; afterwards disconnected, the device stopped
    ' and the settings as they were.
    Private Shared Sub OnProgramDatabase(ByVal job As Action(Of Global.DECS400.Communications))
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Decs400 Settings.xml")
        Dim device As TcpListener = StartDevice(file)
        Dim comm As Global.DECS400.Communications = AppObjects.AppUtils.Comm
        Dim link As DECS.DecsASCIIProtocol = comm
        Dim before As DECSLibrary.Settings_Collection = AppObjects.AppUtils.Settings
        AppObjects.AppUtils.Settings = New DECSLibrary.Settings_Collection()
        Try
            AppObjects.AppUtils.SettingsUtils.InitSettings(file, AppObjects.AppUtils.Settings)
            CallBuildInfo("InitFirmwareVersion", Nothing)
            link.Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
            ReadAppVersion()
            comm.LoginToUnit(Nothing, "decs")
            job(comm)
        Finally
            If link.IsConnected Then link.Disconnect()
            device.Stop()
            AppObjects.AppUtils.Settings = before
        End Try
    End Sub

    ' Job 20 on the program's own settings database: the Start/Stop toggle reaches the device, and
    ' the unit mode read back from it is the new one, then the old one after a second toggle.
    <Fact>
    Public Sub StartStopToggleIsReadBackAsTheNewUnitMode()
        OnProgramDatabase(Sub(comm)
            Dim unitMode As DECSLibrary.Setting = AppObjects.AppUtils.Settings("OPG")(CStr(Operating.DataParams.UNIT_MODE_STATUS_NDX))
            For Each expected As String In {"1", "0"}
                AppObjects.AppUtils.Operating.DoToggle(Operating.DataParams.UNIT_MODE_NDX)
                comm.ReadSetting(Nothing, "OPG", unitMode.Index)
                Assert.Equal(expected, unitMode.Current)
            Next
        End Sub)
    End Sub

    ' Job 27: an input mapping and a timer made by the logic editor's data (PLCCommandClass) are sent as
    ' the program sends them (EDIT PLC, inputs with their layer digit: 03005=...) and read back item by item
    ' through the program's own read (RPC PLC 3005=, 35401= ...), which gives the same commands.
    <Fact>
    Public Sub LogicSentToTheDeviceIsReadBackTheSame()
        Dim device As TcpListener = StartDevice(WriteDatabase())
        Dim comm As Global.DECS400.Communications = AppObjects.AppUtils.Comm
        Dim link As DECS.DecsASCIIProtocol = comm
        Dim logic As Logic = AppObjects.AppUtils.Logic
        Dim before As DECSLogic.PLCCommandClass = logic.LogicData
        Try
            link.Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
            comm.LoginToUnit(Nothing, "decs")
            Dim sent As New DECSLogic.PLCCommandClass
            sent.SaveCommand(New DECSLogic.PLCData With {.layer = 0, .gate_type = 0, .reference = 3, .element = 5},
                             New DECSLogic.PLCData With {.layer = 1, .gate_type = 2, .reference = 1, .element = 2})
            sent.SaveCommand(New DECSLogic.PLCData With {.layer = 3, .gate_type = 5, .reference = 4, .element = 1,
                             .timer_mode = 1, .timer_1 = 100, .timer_2 = 200}, New DECSLogic.PLCData)
            Dim expected As String() = Enumerable.Range(0, sent.Count).Select(Function(i) sent.GetCommandAsString(i)).ToArray()
            For Each command As String In expected
                Dim reply As String = ""
                comm.SendCommandGetResponse("EDIT PLC " & command, reply)
                Assert.Equal(command.TrimStart("0"c), reply.Replace(vbCrLf, "").Replace(">", "").Trim().TrimStart("0"c))
            Next

            logic.LogicData = New DECSLogic.PLCCommandClass
            Dim layer0 As Reflection.MethodInfo = GetType(Logic).GetMethod("ProcessLayer0Item", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim layerX As Reflection.MethodInfo = GetType(Logic).GetMethod("ProcessLayerXItem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(CBool(layer0.Invoke(logic, New Object() {5, True, "RPC PLC ", "="})))
            For element As Integer = 1 To 3
                Assert.True(CBool(layerX.Invoke(logic, New Object() {4, 3, 5, element, True, "RPC PLC ", "="})))
            Next
            Assert.Equal(expected, Enumerable.Range(0, logic.LogicData.Count).Select(Function(i) logic.LogicData.GetCommandAsString(i)).ToArray())
        Finally
            If link.IsConnected Then link.Disconnect()
            device.Stop()
            logic.LogicData = before
        End Try
    End Sub

    ' Job 28: the graphs' parameters (TST 13: Ifd, TST 14: PF) written to the device, then the
    ' real-time monitor's frames, read by the program's RTMComms, carry six samples of each:
    ' field current about 5.0 A (half the rated 10.0 A) and power factor about 1.
    <Fact>
    Public Sub MonitorFramesCarryTheTwoParametersTheProgramChose()
        OnProgramDatabase(Sub(comm)
            AppObjects.AppUtils.Settings("TST")("13").Current = "12"
            AppObjects.AppUtils.Settings("TST")("14").Current = "23"
            Assert.True(comm.EditSetting("TST", "13", "1"))
            Assert.True(comm.EditSetting("TST", "14", "1"))

            Dim frame() As Byte = Nothing
            Dim received As New ManualResetEvent(False)
            Dim monitor As New RTMComms()
            Try
                AddHandler monitor.GraphData, Sub(buffer() As Byte)
                                                  frame = CType(buffer.Clone(), Byte())
                                                  received.Set()
                                              End Sub
                monitor.CommMode = RTMComms.RTMCommMode.RTMMonitor
                comm.SendCommandGetResponse("R-A=EN", "", ">", False, 0, -1, False, True)
                Assert.True(received.WaitOne(5000))
                monitor.CommMode = RTMComms.RTMCommMode.Standard
                comm.SendCommandGetResponse(Chr(27), "")
            Finally
                monitor.Dispose()
            End Try

            For sample As Integer = 0 To 5
                Dim values(1) As Single
                For graph As Integer = 0 To 1
                    Dim b() As Byte = frame.Skip(8 * sample + 4 * graph).Take(4).Reverse().ToArray()
                    values(graph) = BitConverter.ToSingle(b, 0)
                Next
                Assert.InRange(values(0), 4.8F, 5.2F)
                Assert.InRange(values(1), 0.96F, 1.04F)
            Next
        End Sub)
    End Sub

End Class
