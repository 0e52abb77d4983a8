Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports Communications
Imports DECS400

' Slips in the dialogs, through the program's own code: a text box's validation on Enter, and
' against the device stand-in (started here on 127.0.0.1:2101 with the program's own settings
' database) the real-time clock, the device ID and the test window.
<Collection("Device port 2101")>
Public Class DialogTests

    ' The screens' message boxes and error marks belong to the main window; a new one, not shown,
    ' stands in for the program's for the time of a test.
    Private Shared Function NewMainWindow() As MDIMainForm
        AppObjects.AppScreens.MainMDI = New MDIMainForm()
        Return AppObjects.AppScreens.MainMDI
    End Function

    ' A message box of the dialogs (a failed read's "Error Reading ...", a send's "... Updated" or
    ' "... Not Updated") would wait for a user: each one is closed and its title kept.
    Private Shared Function CloseMessageBoxes(ByVal titles As List(Of String)) As Timer
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso (f.Text.StartsWith("Error") OrElse f.Text.EndsWith("Updated"))).ToList()
                                       titles.Add(box.Text)
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    Private Shared Function Connect() As TcpListener
        Dim device As TcpListener = DeviceTests.StartDevice(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Decs400 Settings.xml"))
        If AppObjects.AppUtils.Settings("FIRMWARE") Is Nothing Then
            GetType(AppObjects).Assembly.GetType("DECS400.BuildInfo").GetMethod("InitFirmwareVersion").Invoke(Nothing, New Object() {Nothing})
        End If
        CType(AppObjects.AppUtils.Comm, DECS.DecsASCIIProtocol).Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
        AppObjects.AppUtils.Comm.LoginToUnit(Nothing, "decs")
        Return device
    End Function

    Private Shared Sub Disconnect(ByVal device As TcpListener)
        Dim link As DECS.DecsASCIIProtocol = AppObjects.AppUtils.Comm
        If link.IsConnected Then link.Disconnect()
        device.Stop()
    End Sub

    ' A job of a dialog against the device, given the titles of the message boxes it shows.
    Private Shared Sub OnDevice(ByVal job As Action(Of List(Of String)))
        Dim boxes As New List(Of String)
        Dim device As TcpListener = Connect()
        Dim closer As Timer = CloseMessageBoxes(boxes)
        Try
            job(boxes)
        Finally
            closer.Dispose()
            Disconnect(device)
        End Try
    End Sub

    Private Shared Function Send(ByVal command As String) As String
        Dim reply As String = ""
        AppObjects.AppUtils.Comm.SendCommandGetResponse(command, reply)
        Return reply
    End Function

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Job 14: a value above the setting's 100.0 is refused; Enter with 11.1 after it is taken.
    <Fact>
    Public Sub ARefusedValueThenEnterWithAGoodOneIsTaken()
        Dim file As String = Path.Combine(Path.GetTempPath(), "DialogTests Settings.xml")
        IO.File.WriteAllText(file, "<Settings><DialogTests><Index>1</Index><Name>Dialog1</Name><Group>DialogTests</Group>" &
            "<Address>1</Address><Default>0</Default><Min>0</Min><Max>1000</Max><Default_Min>0</Default_Min>" &
            "<Default_Max>1000</Default_Max><Step>1</Step><Scale>10</Scale><Unit></Unit><BESTComs_Unit></BESTComs_Unit>" &
            "<CC_Field>0</CC_Field><Modbus_ID>0</Modbus_ID><Modbus_Register>0</Modbus_Register><Modbus_Description>" &
            "</Modbus_Description><Modbus_DataType></Modbus_DataType><Modbus_Range_Check></Modbus_Range_Check>" &
            "<Access>RW</Access><Format>0.0</Format><Current>100</Current><Description>Dialog1</Description>" &
            "<Print_Description>Dialog1</Print_Description></DialogTests></Settings>")
        AppObjects.AppUtils.SettingsUtils.InitSettings(file, AppObjects.AppUtils.Settings)
        Dim before As MDIMainForm = AppObjects.AppScreens.MainMDI
        Using main As MDIMainForm = NewMainWindow(), form As New Form(), box As New TextBox()
            box.Tag = "DialogTests,1"
            form.Controls.Add(box)
            form.Show()
            Dim control As AppControls = AppObjects.AppUtils.Control
            control.MasterTextBox_Enter(box, EventArgs.Empty)
            For Each typed As String In {"5000", "11.1"}
                box.Text = typed
                control.MasterTextBox_KeyUp(box, New KeyEventArgs(Keys.Enter))
            Next
            Assert.Equal("111", AppObjects.AppUtils.Settings("DialogTests")("1").Current)
        End Using
        AppObjects.AppScreens.MainMDI = before
    End Sub

    ' Job 21: the device keeps day-first dates and 12-hour times; its date has a day above 12, and
    ' its time the A/P letter form that the dialog sends (10:11P12 is 22:11:12). A date and time
    ' set in the dialog and sent are those the dialog reads from the device next.
    <Fact>
    Public Sub ClockReadAcceptsATwelveHourAndADayFirstReplyAndIsSetByTheDialog()
        OnDevice(Sub(boxes)
            For Each command As String In {"sg-clk=D,12,0", "rg-date=25-12-26", "rg-time=10:11P12"}
                Send(command)
            Next
            Using form As New RealTimeClockSetupForm()
                form.Show()
                Assert.Empty(boxes)
                Assert.Equal(New Date(2026, 12, 25), Find(Of DateTimePicker)(form, "uiDate").Value.Date)
                Assert.Equal(22, Find(Of DateTimePicker)(form, "uiTime").Value.Hour)
                Find(Of DateTimePicker)(form, "uiDate").Value = New Date(2027, 1, 31)
                Find(Of DateTimePicker)(form, "uiTime").Value = New Date(2027, 1, 31, 13, 5, 0)
                Find(Of Button)(form, "uiSendToDevice").PerformClick()
            End Using
            Assert.Equal({"Real-Time Clock Updated"}, boxes)
            Using form As New RealTimeClockSetupForm()
                form.Show()
                Assert.Equal(New Date(2027, 1, 31), Find(Of DateTimePicker)(form, "uiDate").Value.Date)
                Assert.Equal(13, Find(Of DateTimePicker)(form, "uiTime").Value.Hour)
            End Using
            ' A PC whose dates are day first, with a decimal point and with a decimal comma.
            Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            For Each name As String In {"en-GB", "de-DE"}
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
                Try
                    Using form As New RealTimeClockSetupForm()
                        form.Show()
                        Assert.Equal(New Date(2027, 1, 31), Find(Of DateTimePicker)(form, "uiDate").Value.Date)
                    End Using
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
            Next
            Assert.Equal({"Real-Time Clock Updated"}, boxes)
        End Sub)
    End Sub

    ' Job 13: a COM 2 baud rate that the dialog's list lacks leaves the list without a choice; OK
    ' keeps the device's value and sends nothing for COM 2.
    <Fact>
    Public Sub DeviceComConfigOkKeepsAValueItsListLacks()
        OnDevice(Sub(boxes)
            Send("S-COM2=300,N,1")
            Using form As New DeviceComConfig()
                form.Show()
                Assert.Null(Find(Of ComboBox)(form, "cboCom2Baud").SelectedItem)
                Find(Of Button)(form, "btnOK").PerformClick()
            End Using
            Assert.Empty(boxes)
            Assert.Contains("S-COM2=300,N,1", Send("S-COM2"))
        End Sub)
    End Sub

    ' Job 22: the reply to SG-ID starts with the empty device name; the station and user names keep
    ' their boxes. A station name typed and sent is the one the dialog reads from the device next.
    <Fact>
    Public Sub AnEmptyDeviceNameKeepsTheOtherFieldsInPlaceAndATypedNameIsSent()
        Dim names() As String = {"uiDeviceID", "uiStationID", "uiUserID1", "uiUserID2"}
        OnDevice(Sub(boxes)
            Send("SG-ID1=")
            Using form As New DeviceIDSetupForm()
                form.Show()
                Assert.Equal({"", "STATION 1", "USER 1", "USER 2"}, names.Select(Function(name) Find(Of TextBox)(form, name).Text))
                Find(Of TextBox)(form, "uiStationID").Text = "STATION 7"
                Find(Of Button)(form, "uiSendIDInfo").PerformClick()
            End Using
            Assert.Equal({"Device ID Info Updated"}, boxes)
            Using form As New DeviceIDSetupForm()
                form.Show()
                Assert.Equal({"", "STATION 7", "USER 1", "USER 2"}, names.Select(Function(name) Find(Of TextBox)(form, name).Text))
            End Using
        End Sub)
    End Sub

    ' Job 31: Enter in the test window puts no newline into the box, sends the typed line, and the
    ' reply (the device ID lines) is shown.
    <Fact>
    Public Sub ATestWindowCommandsReplyIsShown()
        Dim testMode As FieldInfo = GetType(AppObjects).Assembly.GetType("DECS400.AppTest").GetField("TestMode")
        Dim before As MDIMainForm = AppObjects.AppScreens.MainMDI
        Dim beforeWindow As PCTest = AppObjects.AppScreens.PCTestForm
        Dim window As New PCTest()
        Dim box As TextBox = Find(Of TextBox)(window, "txtOutput")
        Dim device As TcpListener = Connect()
        Try
            testMode.SetValue(Nothing, True)
            NewMainWindow()
            AppObjects.AppScreens.PCTestForm = window
            window.Show()
            box.Text = "> sg-id"
            Dim enter As New KeyEventArgs(Keys.Enter)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {enter})
            Assert.True(enter.SuppressKeyPress)
            GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
            Assert.Contains("STATION 1", box.Text)
        Finally
            testMode.SetValue(Nothing, False)
            window.Dispose()
            AppObjects.AppScreens.PCTestForm = beforeWindow
            AppObjects.AppScreens.MainMDI.Dispose()
            AppObjects.AppScreens.MainMDI = before
            Disconnect(device)
        End Try
    End Sub

End Class
