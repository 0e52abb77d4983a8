Imports System.IO
Imports DECS400

' Job 10 needs the device stand-in's serial lines (README: started with --serial COM1 --modem COM2)
' and a test process started with the Mono configuration the device writes beside them
' (MONO_CONFIG); .ci/run runs it so, in a test process of its own.
Public Class SerialJobFactAttribute
    Inherits JobFactAttribute

    Public Sub New()
        If Environment.GetEnvironmentVariable("MONO_CONFIG") = "" Then Skip = "Start the device with --serial COM1 --modem COM2, then set JOB_TESTS=1 and MONO_CONFIG=<its folder>/mono-pty.config (README)"
    End Sub
End Class

''' <summary>
''' Job 10 through the main window: Communications > Connect > RS232 and > Modem, against the device
''' stand-in's lines in the folder of MONO_CONFIG (a port name is a path from the working folder).
''' </summary>
Public Class SerialModemTests
    Implements IClassFixture(Of MainWindow)

    Private ReadOnly _window As MainWindow

    Public Sub New(ByVal window As MainWindow)
        _window = window
    End Sub

    ' COM1 picked in CommConfigure and the password typed: connected and logged in over serial, a
    ' setting written; COM2 picked, Cancel, then Connect > Modem with a number: that number dialed,
    ' connected over the modem, and the read of all settings gives back the setting written over serial.
    <SerialJobFact>
    Public Sub SerialConnectWritesASettingThatTheModemConnectionReadsBack()
        _window.Run(AddressOf SerialAndModem)
    End Sub

    Private Sub SerialAndModem()
        Dim main As MDIMainForm = _window.Main
        Dim comm As Global.DECS400.Communications = AppObjects.AppUtils.Comm
        Dim click As Action(Of String) = Sub(item) CType(JobTests.Member(main, item), MenuItem).PerformClick()
        Dim port As Func(Of String, String, JobTests.Answer) =
            Function(name, button) JobTests.OnForm("CommConfigure", Sub(dialog)
                                                                         CType(JobTests.Member(dialog, "cboPortName"), ComboBox).SelectedItem = name
                                                                         JobTests.Press(JobTests.Member(dialog, button))
                                                                     End Sub)
        Dim bus As DECSLibrary.Setting = AppObjects.AppUtils.Settings("CFG")("58")
        Dim folder As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Path.GetDirectoryName(Environment.GetEnvironmentVariable("MONO_CONFIG"))
        Try
            ' The baud rate the program takes from its DECS400.exe.config, which the test host does not read.
            comm.CommSettings.BAUD = "19200"
            JobTests.Answering(Sub() click("mnuCOMM_Connect_Com0"), port("COM1", "btnOK"),
                               JobTests.OnForm("Password", Sub(password)
                                                               CType(JobTests.Member(password, "txtPassword"), TextBox).Text = "decs"
                                                               JobTests.Press(JobTests.Member(password, "btnOK"))
                                                           End Sub))
            Assert.True(comm.IsConnected, "serial")
            Assert.False(comm.ModemConnection)
            Assert.True(comm.PasswordOK)
            Dim written As String = CStr(CInt(bus.Current) + 10)
            bus.Current = written
            Assert.True(comm.EditSetting("CFG", "58", ""))
            click("mnuCOMM_Close")
            Assert.False(comm.IsConnected)

            bus.Current = bus.Min
            Dim tasks As New List(Of String)
            Dim task As Label = CType(JobTests.Member(JobTests.Member(main, "WaitBox"), "lblTask"), Label)
            Dim shown As EventHandler = Sub() tasks.Add(task.Text)
            AddHandler task.TextChanged, shown
            JobTests.Answering(Sub() click("mnuCOMM_Connect_Com0"), port("COM2", "btnCancel"))
            JobTests.Answering(Sub() click("mnuCommConnectModem"),
                               JobTests.OnForm("ModemDialUpRequest", Sub(dial)
                                                                         CType(JobTests.Member(dial, "uiPhoneNumber"), TextBox).Text = "5551234"
                                                                         JobTests.Press(JobTests.Member(dial, "uiSend"))
                                                                     End Sub),
                               JobTests.OnForm("Form", Sub(initString) initString.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()))
            RemoveHandler task.TextChanged, shown
            Assert.Contains(tasks, Function(t) t.StartsWith("Dialing 5551234"))
            Assert.True(comm.IsConnected, "modem")
            Assert.True(comm.ModemConnection)
            Assert.Equal(written, bus.Current)
            click("mnuCOMM_Close")
            Assert.False(comm.IsConnected)
        Finally
            If comm.IsConnected Then comm.Disconnect()
            Environment.CurrentDirectory = folder
        End Try
    End Sub

End Class
