Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports Communications
Imports DECS400

''' <summary>
''' The settings database shipped with the program (Data/Decs400 Settings.xml) against the code that
''' writes, lists and checks its rows: the older-device file converter, the test-mode text export and
''' the setpoint and limiter range rules that run on a first connect.
''' </summary>
<Collection("Device port 2101")>
Public Class SettingsDatabaseTests

    Friend Shared ReadOnly Database As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Decs400 Settings.xml")

    ' Answers the message boxes and file dialogs open while the test waits in one: the text of each
    ' message box whose title starts with the given one is kept; boxes close with OK, file dialogs
    ' are cancelled. (Screens that other tests opened may show their own boxes meanwhile.)
    Private Shared Function AnswerDialogs(ByVal title As String, ByVal shown As List(Of String)) As Timer
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            If f.Text.StartsWith(title) Then shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                            f.DialogResult = DialogResult.OK
                                        ElseIf f.GetType().Name = "DialogForm" Then
                                            f.DialogResult = DialogResult.Cancel
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Return answer
    End Function

    ' An older-device (.DE3) file whose every line is its own line number, in complete sections as
    ' the converter reads them; the relay words the converter reads at fixed lines 333 to 394 (inside
    ' LevelTrig) are 0.
    Private Shared Function OlderDeviceFile() As String()
        Dim lines As New List(Of String)
        For Each section As KeyValuePair(Of String, Integer) In New Dictionary(Of String, Integer) From {
                {"Sysconfig", 40}, {"Setpoint", 57}, {"Gain", 33}, {"DataLog", 12}, {"LogicTrig", 13},
                {"Relay", 80}, {"Operating", 27}, {"LevelTrig", 213}}
            lines.Add("""" & section.Key & """")
            For i As Integer = 1 To section.Value
                lines.Add(If(lines.Count >= 333 AndAlso lines.Count <= 394, "0", CStr(lines.Count)))
            Next
        Next
        lines.Add("""End""")
        Return lines.ToArray()
    End Function

    ' Job 8: every row that complete sections write exists, so the conversion ends in success.
    <Fact>
    Public Sub ConverterWritesCompleteSectionsIntoTheDatabaseRows()
        Dim shipped As List(Of String) = StartTests.ShipDataFiles()
        Dim main As MDIMainForm = AppObjects.AppScreens.MainMDI
        AppObjects.AppScreens.MainMDI = New MDIMainForm()
        Dim shown As New List(Of String)
        Dim answer As Timer = AnswerDialogs("File Conversion", shown)
        Dim converter As New SettingsFileConverter()
        Try
            Dim fields As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            GetType(SettingsFileConverter).GetField("_decs300SettingData", fields).SetValue(converter, OlderDeviceFile())
            GetType(SettingsFileConverter).GetMethod("btnConvert_Click", fields).Invoke(converter, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal({"The DECS-300 file was converted successfully!"}, shown.ToArray())

            Dim settings As DECSLibrary.Settings_Collection = CType(GetType(SettingsFileConverter).GetField("_decs400settings", fields).GetValue(converter), AppSettingsFile).Settings
            ' Sysconfig from line 1: CFG 1 to 10, then CFG 51 to 79 from line 11.
            Assert.Equal("5", settings("CFG")("5").Current)
            Assert.Equal("10", settings("CFG")("10").Current)
            Assert.Equal("26", settings("CFG")("66").Current)
            Assert.Equal("30", settings("CFG")("70").Current)
            Assert.Equal("86", settings("SPT")("95").Current)
            Assert.Equal("120", settings("GNS")("46").Current)
            Assert.Equal("131", settings("GNS")("50").Current)
            Assert.Equal("144", settings("DLG")("11").Current)
            Assert.Equal("147", settings("LGT")("1").Current)
            ' Relay times are stored times 100.
            Assert.Equal("17700", settings("RLY")("1").Current)
            Assert.Equal("23700", settings("RLY")("151").Current)
            Assert.Equal("244", settings("OPG")("3").Current)
            Assert.Equal("470", settings("LVT")("621").Current)
        Finally
            answer.Stop()
            converter.Dispose()
            AppObjects.AppScreens.MainMDI.Dispose()
            AppObjects.AppScreens.MainMDI = main
            StartTests.RemoveShippedDataFiles(shipped)
        End Try
    End Sub

    ' Job 4 in test mode: the text export walks each table's keys 1 to Count.
    <Fact>
    Public Sub TextExportListsEverySettingAndNoInvalidKey()
        Dim main As MDIMainForm = AppObjects.AppScreens.MainMDI
        AppObjects.AppScreens.MainMDI = New MDIMainForm()
        Dim file As New AppSettingsFile()
        Dim text As String = Path.Combine(Path.GetTempPath(), "SettingsDatabaseTests.txt")
        Try
            file.Settings = New DECSLibrary.Settings_Collection()
            AppObjects.AppUtils.SettingsUtils.InitSettings(Database, file.Settings)
            Dim count As Integer = 0
            For Each table As DictionaryEntry In file.Settings
                count += CType(table.Value, DECSLibrary.Settings).Count
            Next
            AppObjects.AppUtils.FileIO.SerializeAllSettings(text, file, True)
            Dim listed As String() = IO.File.ReadAllLines(text)
            Assert.DoesNotContain("=========== INVALID SETTINGS ===========", listed)
            Assert.Equal(count, listed.Count(Function(line) line.Contains(" = ")))
            Assert.Contains(listed, Function(line) line.StartsWith("CFG.58 = "))
        Finally
            AppObjects.AppScreens.MainMDI.Dispose()
            AppObjects.AppScreens.MainMDI = main
            IO.File.Delete(text)
        End Try
    End Sub

    ' Jobs 10 and 11: after the first connect the program reads the ratings and applies its setpoint
    ' and takeover-limiter range rules; with the shipped defaults they correct nothing, so no value is
    ' written to the device (nor refused over the modem).
    <Fact>
    Public Sub FirstConnectLeavesTheLimiterRowsAsTheyWere()
        Dim device As TcpListener = DeviceTests.StartDevice(Database)
        Dim comm As Global.DECS400.Communications = AppObjects.AppUtils.Comm
        Dim link As DECS.DecsASCIIProtocol = comm
        Dim before As DECSLibrary.Settings_Collection = AppObjects.AppUtils.Settings
        AppObjects.AppUtils.Settings = New DECSLibrary.Settings_Collection()
        Dim main As MDIMainForm = AppObjects.AppScreens.MainMDI
        AppObjects.AppScreens.MainMDI = New MDIMainForm()
        Try
            AppObjects.AppUtils.SettingsUtils.InitSettings(Database, AppObjects.AppUtils.Settings)
            DeviceTests.CallBuildInfo("InitFirmwareVersion", Nothing)
            link.Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
            Dim version As String = ""
            comm.SendCommandGetResponse("gf-ver", version)
            AppObjects.AppUtils.Settings("FIRMWARE")("2").Current = DECS.DecsASCIIProtocol.ParseAppVersionLine(version).Split(" "c)(1)
            comm.LoginToUnit(Nothing, "decs")

            ' Reads the ratings and limits from the device, then applies the range rules.
            AppObjects.AppUtils.Setpoints.ReadAllSetpointRanges()

            For Each index As String In {"19", "20", "22", "23", "229", "230", "232", "233"}
                Dim row As DECSLibrary.Setting = AppObjects.AppUtils.Settings("LMT")(index)
                Assert.Equal(row.DefaultVal, row.Current)
                row.Current = "0"
                comm.ReadSetting(Nothing, "LMT", index)
                Assert.Equal(row.DefaultVal, row.Current)
            Next
        Finally
            If link.IsConnected Then link.Disconnect()
            device.Stop()
            AppObjects.AppUtils.Settings = before
            AppObjects.AppScreens.MainMDI.Dispose()
            AppObjects.AppScreens.MainMDI = main
        End Try
    End Sub

End Class
