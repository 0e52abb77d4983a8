Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports Communications
Imports DECS400

''' <summary>
''' The program's main window, started once for the job tests as the program starts it (offline),
''' with the settings database and logic defaults shipped next to it.
''' </summary>
Public Class MainWindow
    Implements IDisposable

    Public Main As MDIMainForm
    Private _shipped As List(Of String)
    Private _before As DECSLibrary.Settings_Collection

    ' Windows Forms keeps a window to the thread that made it, and xunit runs tests on various
    ' threads: the window gets a thread of its own, and the tests run their jobs on it (Run).
    ' The program's shared objects are made on it too: under Mono the first control made in the
    ' process takes the posts of every thread's Windows Forms context (a BackgroundWorker's end).
    Public Sub New()
        If Environment.GetEnvironmentVariable("JOB_TESTS") <> "1" Then Return
        Dim started As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 _before = AppObjects.AppUtils.Settings
                                 _shipped = StartTests.ShipDataFiles()
                                 AppObjects.AppUtils.Settings = New DECSLibrary.Settings_Collection()
                                 ' The screens register under their names once a start: this start's own
                                 ' register, and a new one after it (StartTests starts the program too).
                                 AppObjects.AppScreens = New Screens()
                                 Main = New MDIMainForm()
                                 Main.Show()
                                 started.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        started.WaitOne()
    End Sub

    ' The calling thread lets its own messages run while it waits: the program's objects made on it
    ' (by an earlier test) may be called on.
    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        While Not done()
            Application.DoEvents()
        End While
    End Sub

    ' Without pump, the calling thread only waits: under Mono every thread that lets messages run
    ' reads the one X connection's events, and a graph or tree that scrolls (the RTM window's, the
    ' explorer tree) waits in XplatUIX11.ScrollWindow for an event that the other thread may have
    ' taken, for ever.
    Public Sub Run(ByVal job As Action, Optional ByVal pump As Boolean = True)
        Dim result As IAsyncResult = Main.BeginInvoke(job)
        If pump Then MainWindow.Pump(Function() result.AsyncWaitHandle.WaitOne(5))
        Main.EndInvoke(result)
    End Sub

    ' As in StartTests: the refresh threads are paused before the window goes.
    Public Sub Dispose() Implements IDisposable.Dispose
        If Main Is Nothing Then Return
        CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(8)), MeterForm).PauseRefreshTask = True
        Main.RefreshThreadPauseTask = True
        Thread.Sleep(1000)
        Run(Sub()
                Main.Dispose()
                Application.ExitThread()
            End Sub)
        AppObjects.AppScreens = New Screens()
        AppObjects.AppUtils.Settings = _before
        StartTests.RemoveShippedDataFiles(_shipped)
    End Sub

End Class

' The job tests start the program's main window on a thread of their own. In one test process with
' the other tests' windows (StartTests starts the program too) the Mono test host now and then
' crashes or hangs on the screens' refresh threads, so they run on their own, with JOB_TESTS=1 set
' (README, Build and test).
Public Class JobFactAttribute
    Inherits FactAttribute

    Public Sub New()
        If Environment.GetEnvironmentVariable("JOB_TESTS") <> "1" Then Skip = "Set JOB_TESTS=1 and run them on their own: --filter FullyQualifiedName~JobTests"
    End Sub
End Class

''' <summary>
''' One test a job of the program (shared/JOBS.md), each through the code the job runs from its menu
''' item, button or dialog, with the device stand-in where the job talks to the device.
''' </summary>
<Collection("Device port 2101")>
Public Class JobTests
    Implements IClassFixture(Of MainWindow)

    Private ReadOnly _window As MainWindow
    Private ReadOnly _main As MDIMainForm
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "JobTests")

    Public Sub New(ByVal window As MainWindow)
        _window = window
        _main = window.Main
        Directory.CreateDirectory(_folder)
    End Sub

    ' A control, menu item or field of a form that the form keeps to itself (Friend or Private).
    Friend Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Const all As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, all)
        If p IsNot Nothing Then Return p.GetValue(owner)
        Return owner.GetType().GetField(name, all).GetValue(owner)
    End Function

    Private Sub ClickMenu(ByVal name As String)
        CType(Member(_main, name), MenuItem).PerformClick()
    End Sub

    Private Shared Function Setting(ByVal table As String, ByVal index As String) As DECSLibrary.Setting
        Return AppObjects.AppUtils.Settings(table)(index)
    End Function

    ' Presses a button as a click does (also one that cannot take focus).
    Friend Shared Sub Press(ByVal button As Object)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    ''' <summary>A user's answer to a dialog: the form it is for (type name or Name), and what is done there.</summary>
    Friend Class Answer
        Public Form As String
        Public Act As Action(Of Form)
    End Class

    Friend Shared Function OnForm(ByVal name As String, ByVal act As Action(Of Form)) As Answer
        Return New Answer With {.Form = name, .Act = act}
    End Function

    ' Mono's file dialog: the path typed into its File name box, then Open or Save pressed.
    Private Shared Function FileName(ByVal path As String) As Answer
        Return OnForm("DialogForm",
            Sub(dialog)
                Dim owner As Object = Member(dialog, "owner")
                Dim t As Type = owner.GetType()
                While t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
                    t = t.BaseType
                End While
                CType(t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), ComboBox).Text = path
                Press(t.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner))
            End Sub)
    End Function

    ' True while the program waits for the device in the newest dialog (it lets messages run by
    ' Application.DoEvents): the user's answer comes after the wait, as a click would.
    Private Shared Function Waiting() As Boolean
        For Each frame As Diagnostics.StackFrame In New Diagnostics.StackTrace().GetFrames()
            Select Case frame.GetMethod().Name
                Case "DoEvents" : Return True
                Case "ShowDialog", "RunDialog" : Return False
            End Select
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs a job and answers the modal dialogs it opens, in turn, as a user does: a message box by
    ''' the text of a button ("Yes"), another dialog by an Answer. A dialog that comes unasked is
    ''' closed. Returns the captions and texts of the message boxes shown.
    ''' </summary>
    Friend Shared Function Answering(ByVal job As Action, ByVal ParamArray answers() As Object) As List(Of String)
        Dim shown As New List(Of String)
        Dim pending As New Queue(Of Answer)(answers.Select(
            Function(a) If(TypeOf a Is Answer, CType(a, Answer), OnForm("MessageBoxForm",
                Sub(box) box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = CStr(a)).PerformClick()))))
        Dim last As Form = Nothing
        ' The dialogs whose answer is running: one that comes back on top (a message box it opened
        ' is gone) is not a new dialog.
        Dim busy As New HashSet(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing OrElse dialog Is last OrElse busy.Contains(dialog) Then Return
                last = dialog
                dialog.BeginInvoke(
                    Sub()
                        If Waiting() Then
                            last = Nothing
                            Return
                        End If
                        Dim kind As String = dialog.GetType().Name
                        If kind = "MessageBoxForm" Then shown.Add(dialog.Text & ": " & CStr(Member(dialog, "msgbox_text")))
                        If pending.Count > 0 AndAlso (pending.Peek().Form = kind OrElse pending.Peek().Form = dialog.Name) Then
                            busy.Add(dialog)
                            pending.Dequeue().Act(dialog)
                            busy.Remove(dialog)
                        Else
                            shown.Add("unasked " & kind)
                            dialog.Close()
                        End If
                    End Sub)
            End Sub
        timer.Start()
        Try
            job()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(pending)
        Return shown
    End Function

    ' Job 2: the screen buttons, the explorer tree and the View and Window menus.
    <JobFact>
    Public Sub NavigateShowsScreensByButtonAndTreeAndHidesThemByTheMenus()
        _window.Run(AddressOf Navigate, False)
    End Sub

    Private Sub Navigate()
        Dim gain As Form = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.GNS)), Form)
        Dim protection As Form = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.PRT)), Form)
        Dim gainButton As Control = CType(Member(_main, "sbtnGain"), Control)
        gain.Visible = False
        Press(gainButton)
        Assert.True(gain.Visible, "gain")
        Assert.Same(gain, _main.ActiveMdiChild)

        ' A tab node of the tree: the screen it belongs to, on that tab.
        Dim tree As TreeView = CType(Member(_main, "trvExplorer"), TreeView)
        Dim screenNode As TreeNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = AppObjects.AppScreens.ScnName(Screens.Index.PRT))
        Dim tabs As TabControl = CType(Member(protection, "tabMain"), TabControl)
        tree.SelectedNode = screenNode.Nodes(2)
        Assert.True(protection.Visible, "protection")
        Assert.Equal(2, tabs.SelectedIndex)
        Assert.Equal(tabs.TabPages.Count, screenNode.Nodes.Count)

        ClickMenu("mnuExpandAll")
        Assert.Equal("", String.Join(",", tree.Nodes.Cast(Of TreeNode)().Where(Function(n) Not n.IsExpanded AndAlso n.Nodes.Count > 0).Select(Function(n) n.Text)))
        ClickMenu("mnuCollapseAll")
        Assert.False(tree.Nodes.Cast(Of TreeNode)().Any(Function(n) n.IsExpanded AndAlso n.Nodes.Count > 0))

        Dim statusBar As Control = CType(Member(_main, "staStatus"), Control)
        Dim shownBefore As Boolean = statusBar.Visible
        ClickMenu("mnuViewStatusBar")
        Assert.NotEqual(shownBefore, statusBar.Visible)
        ClickMenu("mnuViewStatusBar")
        Assert.Equal(shownBefore, statusBar.Visible)

        ' Window > Close hides the active screen.
        Dim active As Form = _main.ActiveMdiChild
        ClickMenu("mnuWin_Close")
        Assert.False(active.Visible)
    End Sub

    ' Job 30: Help > About shows the program's version.
    <JobFact>
    Public Sub AboutShowsTheProgramVersion()
        _window.Run(AddressOf About)
    End Sub

    Private Sub About()
        Dim parts() As String = Application.ProductVersion.Split("."c)
        Dim version As String = ""
        Answering(Sub() ClickMenu("mnuHelpAbout"),
                  OnForm("AboutForm", Sub(about)
                                          version = CType(Member(about, "lblVersion"), Label).Text
                                          about.Close()
                                      End Sub))
        Assert.EndsWith(CInt(parts(0)) & "." & CInt(parts(1)).ToString("00") & "." & CInt(parts(2)).ToString("00"), version)
    End Sub

    ' Job 3: File > Save to the current file, the value changed, then File > Open of that file: the
    ' saved value is back, and the file heads Recent Files.
    <JobFact>
    Public Sub OpenSettingsFileBringsBackTheSavedValue()
        _window.Run(AddressOf OpenSettingsFile)
    End Sub

    Private Sub OpenSettingsFile()
        Dim file As String = Path.Combine(_folder, "open" & AppFileIO.FILE_EXT)
        IO.File.WriteAllText(file, "")
        Dim bus As DECSLibrary.Setting = Setting("CFG", "58")
        bus.Current = bus.Max
        _main.CurrentFileName = file
        Answering(Sub() ClickMenu("mnuFileSave"), "Yes")
        bus.Current = bus.Min
        Answering(Sub() ClickMenu("mnuFileOpenSettings"), "Yes", FileName(file), "OK")
        Assert.Equal(bus.Max, Setting("CFG", "58").Current)
        Assert.Equal(file, CType(Member(_main, "mnuRecentFiles"), MenuItem).MenuItems(0).Text)
    End Sub

    ' Job 4: File > Save As with a name typed without extension: the settings go to <name>.de4,
    ' which the program reads back with the value edited before.
    <JobFact>
    Public Sub SaveAsWritesTheEditedSettingsToADe4File()
        _window.Run(AddressOf SaveAs)
    End Sub

    Private Sub SaveAs()
        Dim bus As DECSLibrary.Setting = Setting("CFG", "58")
        bus.Current = bus.Max
        Dim file As String = Path.Combine(_folder, "saved")
        IO.File.Delete(file & AppFileIO.FILE_EXT)
        Answering(Sub() ClickMenu("mnuFileSaveAs"), FileName(file), "OK")
        Assert.Equal(file & AppFileIO.FILE_EXT, _main.CurrentFileName)
        Dim saved As AppSettingsFile = Nothing
        AppObjects.AppUtils.FileIO.DeserializeAllSettings(_main.CurrentFileName, saved, False, True)
        Assert.Equal(bus.Max, saved.Settings("CFG")("58").Current)
    End Sub

    ' Job 5: File > Open Default Scheme, Single with PSS: the settings are those of its file.
    <JobFact>
    Public Sub DefaultSchemeOpensItsFile()
        _window.Run(AddressOf DefaultScheme)
    End Sub

    Private Sub DefaultScheme()
        Dim scheme As AppSettingsFile = Nothing
        AppObjects.AppUtils.FileIO.DeserializeAllSettings(Path.Combine(Application.StartupPath, "LogicDefaults", "Single DECS-400 with PSS.de4"), scheme, False, True)
        Dim expected As String = scheme.Settings("CFG")("58").Current
        Dim bus As DECSLibrary.Setting = Setting("CFG", "58")
        bus.Current = If(expected = bus.Max, bus.Min, bus.Max)
        Answering(Sub() ClickMenu("mnuFileOpenDefaultScheme"),
                  OnForm("LogicDefaults", Sub(dialog) Press(Member(dialog, "uiOpenSingleWithPss"))), "Yes", "OK")
        Assert.Equal(expected, Setting("CFG", "58").Current)
        Assert.Equal(scheme.Settings("PSS")("1").Current, Setting("PSS", "1").Current)
    End Sub

    ' Job 6: File > Open as text shows the file in a text window named after it.
    <JobFact>
    Public Sub OpenAsTextShowsTheFileInATextWindow()
        _window.Run(AddressOf OpenAsText)
    End Sub

    Private Sub OpenAsText()
        Dim file As String = Path.Combine(_folder, "notes.txt")
        IO.File.WriteAllText(file, "first line" & vbCrLf & "second line")
        Answering(Sub() ClickMenu("mnuFileOpenViewing"), FileName(file))
        Dim window As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = file)
        Assert.Equal("first line" & vbLf & "second line", CType(Member(window, "txtOutput"), TextBox).Text.Replace(vbCr, ""))
        window.Close()
    End Sub

    ' Job 7: Printing > Print to file: the header typed in frmPrintHeader and every screen's heading.
    <JobFact>
    Public Sub PrintToFileWritesTheHeaderAndTheScreens()
        _window.Run(AddressOf PrintToFile)
    End Sub

    Private Sub PrintToFile()
        Dim file As String = Path.Combine(_folder, "printed.txt")
        IO.File.Delete(file)
        Answering(Sub() ClickMenu("mnuPrintToFile"),
                  OnForm("frmPrintHeader", Sub(header)
                                               CType(Member(header, "uiTitle"), TextBox).Text = "Unit 7"
                                               CType(Member(header, "uiSerialNumber"), TextBox).Text = "SN-4711"
                                               Press(Member(header, "uiSave"))
                                           End Sub), FileName(file))
        Dim lines() As String = IO.File.ReadAllLines(file)
        Assert.Contains("TITLE:  Unit 7", lines)
        Assert.Contains("SERIAL NUMBER:  SN-4711", lines)
        For Each screen As Form In _main.MdiChildren.Where(Function(f) CStr(f.Tag) <> "NO_PRINT")
            Assert.Contains("===============> " & screen.Text.ToUpper(), lines)
        Next
    End Sub

    ' Job 16: Protection > Calculator: the ratio of exciter to generator poles, more generator poles
    ' refused with a message, OK stores the ratio.
    <JobFact>
    Public Sub PoleRatioCalculatorDividesThePolesAndRefusesMoreGeneratorPoles()
        _window.Run(AddressOf PoleRatio)
    End Sub

    Private Sub PoleRatio()
        Dim protection As Form = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.PRT)), Form)
        _main.DisplayScreenByName(protection.Name)
        AppObjects.AppScreens.RefreshScreen(Screens.Index.PRT)
        Dim shownRatio As Control = CType(Member(protection, "uiPoleRatioEdit"), Control)
        Dim until As Date = Now.AddSeconds(10)
        While shownRatio.Text = "" AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(50)
        End While
        Press(Member(protection, "uiCalculator"))
        Dim calculator As PoleRatioCalculator = AppObjects.AppUtils.PoleRatioCalc
        Assert.True(calculator.Visible)
        Dim generator As Control = CType(Member(calculator, "uiGeneratorPoles"), Control)
        Dim exciter As Control = CType(Member(calculator, "uiExciterPoles"), Control)
        Dim ratio As Control = CType(Member(calculator, "uiPoleRatio"), Control)
        ' The ratio is kept scaled and shown as the ratio's row says.
        Dim scale As Integer = CInt(Setting("EDM", "31").Scale)
        Dim shown As Func(Of Double, String) = Function(r) Format(CInt(r * scale) / CInt(Setting("EDM", "31").Scale), Setting("EDM", "31").Format)
        generator.Text = "4"
        exciter.Text = "12"
        Press(Member(calculator, "uiCalculate"))
        Assert.Equal(shown(3), ratio.Text)

        generator.Text = "8"
        exciter.Text = "4"
        Dim messages As List(Of String) = Answering(Sub() Press(Member(calculator, "uiCalculate")), "OK")
        Assert.Contains("GENERATOR Poles is greater", Assert.Single(messages))
        Assert.Equal(shown(3), ratio.Text)

        generator.Text = "4"
        exciter.Text = "14"
        Press(Member(calculator, "uiOK"))
        Assert.False(calculator.Visible)
        Assert.Equal(CStr(CInt(3.5 * scale)), Setting("EDM", "31").Current)
    End Sub

    ' Job 25: Tools > Event Log > Clear All Events: No keeps the log, Yes clears it; the event log
    ' window shows what is left.
    <JobFact>
    Public Sub EventLogClearAsksAndTheLogWindowShowsTheClearedLog()
        _window.Run(AddressOf ClearEventLog)
    End Sub

    Private Sub ClearEventLog()
        AppObjects.AppUtils.FileIO.UpdateLog("before the clear")
        Dim logText As Func(Of String) = Function()
                                             Using view As New EventLog()
                                                 view.Show()
                                                 Return CType(Member(view, "txtEvents"), TextBox).Text
                                             End Using
                                         End Function
        Answering(Sub() ClickMenu("mnuToolsEventLogClear"), "No")
        Assert.Contains("before the clear", logText())
        Answering(Sub() ClickMenu("mnuToolsEventLogClear"), "Yes")
        Dim cleared As String = logText()
        Assert.Contains("Log Cleared!", cleared)
        Assert.DoesNotContain("before the clear", cleared)
    End Sub

    ' Job 26: Tools > Clear Logic, Yes: the logic the device held reads back cleared.
    <JobFact>
    Public Sub ClearLogicClearsTheDeviceLogic()
        _window.Run(AddressOf ClearLogic)
    End Sub

    Private Sub ClearLogic()
        Dim device As TcpListener = Connect()
        Try
            Dim response As String = ""
            AppObjects.AppUtils.Comm.SendCommandGetResponse("EPC PLC 3001=11301", response)
            Answering(Sub() ClickMenu("mnuToolsClearLogic"), "Yes")
            AppObjects.AppUtils.Comm.SendCommandGetResponse("RPC PLC 3001=", response)
            Assert.Equal("0", response.Replace(">", "").Trim())
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' Job 15: Gain > PID Calculator for a main field (PI): the gains for the chosen Tdo, applied and
    ' kept on closing.
    <JobFact>
    Public Sub PidCalculatorGivesTheGainsForTheTimeConstant()
        _window.Run(AddressOf PidCalculator)
    End Sub

    Private Sub PidCalculator()
        Dim pid As PID = AppObjects.AppUtils.PID
        Dim fieldType As PID.FieldTypeValues = pid.FieldType
        Dim opened As Double
        pid.FieldType = PID.FieldTypeValues.Main
        Try
            Answering(Sub() Press(Member(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.GNS)), "btnCalcPID")),
                      OnForm("PIDCalculator", Sub(calculator)
                                                  opened = CDbl(CType(Member(calculator, "uiKp"), Control).Text)
                                                  CType(Member(calculator, "uiTdo"), ComboBox).SelectedItem = (5).ToString("0.00")
                                                  Press(Member(calculator, "uiApply"))
                                              End Sub), "Yes",
                      OnForm("PIDCalculator", Sub(calculator) Press(Member(calculator, "uiClose"))))
        Finally
            pid.FieldType = fieldType
        End Try
        ' Both closed-loop poles at -4 / (Tdo / 8 + 1/2), the lead at a fifth of it; it opens at 2.00.
        Assert.Equal(-1 - 2 * 2 * (-4 / (2 / 8 + 0.5)), opened, 0.05)
        Dim pole As Double = -4 / (5 / 8 + 0.5)
        Dim kp As DECSLibrary.Setting = Setting("GNS", "27"), ki As DECSLibrary.Setting = Setting("GNS", "28")
        Assert.Equal(-1 - 2 * 5 * pole, CDbl(kp.Current) / CInt(kp.Scale), 0.05)
        Assert.Equal(5 * (pole ^ 2 + (pole / 5) ^ 2), CDbl(ki.Current) / CInt(ki.Scale), 0.05)
    End Sub

    ' The device stand-in on port 2101 with the program's settings database, and the program
    ' connected to it over Ethernet and logged in (without the read of all settings).
    Private Shared Function Connect() As TcpListener
        Dim device As TcpListener = DeviceTests.StartDevice(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Decs400 Settings.xml"))
        CType(AppObjects.AppUtils.Comm, DECS.DecsASCIIProtocol).Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
        DeviceTests.ReadAppVersion()
        AppObjects.AppUtils.Comm.LoginToUnit(Nothing, "decs")
        Assert.True(AppObjects.AppUtils.Comm.PasswordOK)
        Return device
    End Function

    Private Shared Sub Disconnect(ByVal device As TcpListener)
        If AppObjects.AppUtils.Comm.IsConnected Then CType(AppObjects.AppUtils.Comm, DECS.DecsASCIIProtocol).Disconnect()
        device.Stop()
    End Sub

    ' Job 12: Communications > Change Password, a retype that differs refused, then Close; on the
    ' next connection the old password is refused and the new one accepted.
    <JobFact>
    Public Sub ChangedPasswordIsTheOneTheDeviceTakesAfterClose()
        _window.Run(AddressOf ChangePassword)
    End Sub

    Private Sub ChangePassword()
        Dim device As TcpListener = Connect()
        Try
            Dim typed As Action(Of Form, String) = Sub(form, retyped)
                                                      CType(Member(form, "uiNewPassword"), TextBox).Text = "new123"
                                                      CType(Member(form, "uiRetypedNewPassword"), TextBox).Text = retyped
                                                      Press(Member(form, "uiSave"))
                                                  End Sub
            ClickMenu("mnuCOMMChangePassword")
            Dim change As ChangePasswordForm = Application.OpenForms.OfType(Of ChangePasswordForm)().Last()
            Dim messages As List(Of String) = Answering(Sub() typed(change, "new124"), "OK")
            Assert.False(AppObjects.AppUtils.Comm.PasswordChanged)
            Assert.Contains("does not match", Assert.Single(messages))
            Answering(Sub() typed(change, "new123"), "OK")
            Assert.True(AppObjects.AppUtils.Comm.PasswordChanged)

            ClickMenu("mnuCOMM_Close")
            Assert.False(AppObjects.AppUtils.Comm.IsConnected)
            CType(AppObjects.AppUtils.Comm, DECS.DecsASCIIProtocol).Connect(ICommunicationPort.ConnectionMethod.Ethernet, "127.0.0.1")
            AppObjects.AppUtils.Comm.LoginToUnit(Nothing, "decs")
            Assert.False(AppObjects.AppUtils.Comm.PasswordOK)
            AppObjects.AppUtils.Comm.LoginToUnit(Nothing, "new123")
            Assert.True(AppObjects.AppUtils.Comm.PasswordOK)
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' An IP address typed into a dialog's four boxes (their names: the prefix and 1 to 4).
    Private Shared Sub TypeAddress(ByVal dialog As Form, ByVal prefix As String, ByVal address As String)
        Dim parts() As String = address.Split("."c)
        For i As Integer = 0 To 3
            CType(Member(dialog, prefix & (i + 1)), Control).Text = parts(i)
        Next
    End Sub

    ' Job 13: Communications > NTP Settings: the server address and time zone offset typed there are
    ' sent to the device, which gives them back on a read.
    <JobFact>
    Public Sub NtpSettingsAreSentToTheDevice()
        _window.Run(AddressOf NtpSettings)
    End Sub

    Private Sub NtpSettings()
        Dim device As TcpListener = Connect()
        Try
            Answering(Sub() ClickMenu("mnuCOMMNTPSettings"),
                      OnForm("NTPSettings", Sub(ntp)
                                                TypeAddress(ntp, "uiNTP", "10.0.0.5")
                                                CType(Member(ntp, "uiOffsetHours"), Control).Text = "-5"
                                                Press(Member(ntp, "uiSendToDevice"))
                                                ntp.Close()
                                            End Sub))
            Dim zone As DECSLibrary.Setting = Setting("SG-NTP", "2")
            zone.Current = "0"
            AppObjects.AppUtils.Comm.ReadSetting(Nothing, "SG-NTP", "2")
            Assert.Equal(CStr(-5 * CInt(zone.Scale)), zone.Current)
            Setting("SG-NTP", "1").Current = ""
            AppObjects.AppUtils.Comm.ReadSetting(Nothing, "SG-NTP", "1")
            Assert.Equal("10.0.0.5", Setting("SG-NTP", "1").Current)
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' Job 13: Communications > Configure: the Modbus address typed for COM 2 and its parity chosen
    ' there are sent to the device on OK, which gives them back on a read.
    <JobFact>
    Public Sub DeviceComConfigSendsTheModbusAddressAndParity()
        _window.Run(AddressOf DeviceComConfig)
    End Sub

    Private Sub DeviceComConfig()
        Dim device As TcpListener = Connect()
        Try
            Dim messages As List(Of String) = Answering(Sub() ClickMenu("mnuCOMM_Configure"),
                      OnForm("DeviceComConfig", Sub(config)
                                                    Dim address As TextBox = CType(Member(config, "txtCom2Address"), TextBox)
                                                    Edit(address, Sub() address.Text = "12")
                                                    CType(Member(config, "cboCom2Parity"), ComboBox).SelectedItem = "Odd"
                                                    Press(Member(config, "btnOK"))
                                                End Sub))
            Assert.Empty(messages)
            Dim modbus As String = "", com2 As String = ""
            AppObjects.AppUtils.Comm.SendCommandGetResponse("SG-MODBUS2", modbus)
            AppObjects.AppUtils.Comm.SendCommandGetResponse("S-COM2", com2)
            Assert.Contains("SG-MODBUS2=12,", modbus.Replace(" ", ""))
            Assert.Matches("S-COM2=\d+,O,", com2)
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' Job 13: Communications > Ethernet Configure: the IP address typed there is sent to the device,
    ' which gives it back on a read.
    <JobFact>
    Public Sub EthernetConfigureSendsTheTypedAddress()
        _window.Run(AddressOf EthernetConfigure)
    End Sub

    Private Sub EthernetConfigure()
        Dim device As TcpListener = Connect()
        Try
            Answering(Sub() ClickMenu("mnuCOMMEthernetConfigure"),
                      OnForm("EthernetConfigure", Sub(ethernet)
                                                      TypeAddress(ethernet, "uiIP", "10.1.2.3")
                                                      Press(Member(ethernet, "uiSendToDevice"))
                                                      Press(Member(ethernet, "uiClose"))
                                                  End Sub))
            Dim ip As DECSLibrary.Setting = Setting("SG-IP", "2")
            ip.Current = ""
            AppObjects.AppUtils.Comm.ReadSetting(Nothing, "SG-IP", "2")
            Assert.Equal("10.1.2.3", ip.Current)
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' Job 13: Communications > NVRAM Upgrade (over serial): the device's settings are read and saved
    ' to a .de4x file, the link is closed, and the firmware loader (not here) is reported missing.
    <JobFact>
    Public Sub NvramUpgradeSavesTheDeviceSettingsThenFindsNoLoader()
        _window.Run(AddressOf NvramUpgrade)
    End Sub

    Private Sub NvramUpgrade()
        Dim device As TcpListener = Connect()
        Dim file As String = Path.Combine(_folder, "nvram.de4x")
        IO.File.Delete(file)
        Dim bus As DECSLibrary.Setting = Setting("CFG", "58")
        ' The upgrade reads every readable setting, one command each (the link waits 50 ms before
        ' each): for this test only the CFG table is readable, the others left out as unreadable.
        Dim others As List(Of DECSLibrary.Setting) = (From g As DictionaryEntry In AppObjects.AppUtils.Settings Where CStr(g.Key) <> "CFG"
                                                     From e As DictionaryEntry In CType(g.Value, DECSLibrary.Settings) Select CType(e.Value, DECSLibrary.Setting)).ToList()
        Dim access As List(Of String) = others.Select(Function(item) item.Access).ToList()
        Dim messages As New List(Of String)
        Try
            bus.Current = bus.Max
            AppObjects.AppUtils.Comm.EditSetting("CFG", "58", "")
            bus.Current = bus.Min
            others.ForEach(Sub(item) item.Access = "N")
            ' The settings file's save cancelled: the upgrade stops there, with the link open.
            Answering(Sub() ClickMenu("mnuCOMMNVRAMUpgrade"),
                      OnForm("NVRAMUpgrade", Sub(upgrade)
                                                 Press(Member(upgrade, "btnDownloadAllSettings"))
                                                 upgrade.Close()
                                             End Sub), "Yes", "OK", OnForm("DialogForm", Sub(dialog) dialog.Close()))
            Assert.True(AppObjects.AppUtils.Comm.IsConnected)
            bus.Current = bus.Min
            messages = Answering(Sub() ClickMenu("mnuCOMMNVRAMUpgrade"),
                      OnForm("NVRAMUpgrade", Sub(upgrade) Press(Member(upgrade, "btnDownloadAllSettings"))), "Yes", "OK", FileName(file), "OK", "OK", "OK",
                      OnForm("NVRAMUpgrade", Sub(upgrade) upgrade.Close()))
            Assert.False(AppObjects.AppUtils.Comm.IsConnected)
        Finally
            For i As Integer = 0 To others.Count - 1
                others(i).Access = access(i)
            Next
            Disconnect(device)
        End Try
        Assert.True(messages.Last().Contains(" was not found."), String.Join(" | ", messages))
        ' The value read as the MAC address (SG-IP1, the stand-in's DECS400), without the reply's CR.
        Assert.Equal("DECS400", Setting("SG-IP", "1").Current)
        Dim saved As AppSettingsFile = Nothing
        AppObjects.AppUtils.FileIO.DeserializeAllSettings(file, saved, False, True)
        Assert.Equal(bus.Max, saved.Settings("CFG")("58").Current)
    End Sub

    ' Job 23: Tools > Sequence of Events after the unit is started: the new events list the mode
    ' change; Reset empties them.
    <JobFact>
    Public Sub SequenceOfEventsListsTheModeChangeUntilReset()
        _window.Run(AddressOf SequenceOfEvents)
    End Sub

    Private Sub SequenceOfEvents()
        Dim device As TcpListener = Connect()
        Try
            AppObjects.AppUtils.Operating.DoToggle(Operating.DataParams.UNIT_MODE_NDX)
            Dim unitMode As String = Setting("OPG", CStr(Operating.DataParams.UNIT_MODE_NDX)).Name.ToUpperInvariant()
            Dim listed As String = "", afterReset As String = ""
            Answering(Sub() ClickMenu("mnuToolsSOE"),
                      OnForm("SeqOfEventsForm", Sub(soe)
                                                    listed = CType(Member(soe, "txtSeqEvents"), TextBox).Text
                                                    Press(Member(soe, "btnReset"))
                                                    afterReset = CType(Member(soe, "txtSeqEvents"), TextBox).Text
                                                    soe.Close()
                                                End Sub))
            Assert.Contains(unitMode, listed)
            Assert.Equal(AppObjects.AppUtils.SeqOfEvents.NO_EVENTS_TO_REPORT, afterReset)
        Finally
            Disconnect(device)
        End Try
    End Sub

    ' Job 24: Tools > Data Log: a record triggered, then downloaded as binary COMTRADE: the .cfg
    ' names its channels and samples, and the .dat holds that many samples.
    <JobFact>
    Public Sub DataLogRecordIsDownloadedAsComtrade()
        _window.Run(AddressOf DataLog)
    End Sub

    Private Sub DataLog()
        ' The Data Log screen's trend period from the device's sample interval (DLG 101, in tenths of
        ' a second, times 1200 points): 2.0 s shows 40 min; 72.0 s one day and no hour, and stays.
        Dim screen As Form = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.DATALOG)), Form)
        Dim rate As DECSLibrary.Setting = Setting("DLG", "101"), interval As String = rate.Current
        Try
            rate.Current = "20"
            AppObjects.AppUtils.DataLog.InitTrendingSampleRate(screen)
            Assert.Equal(40, CType(Member(screen, "uiTrendMinutes"), ComboBox).SelectedItem)
            rate.Current = "720"
            AppObjects.AppUtils.DataLog.InitTrendingSampleRate(screen)
            Assert.Equal(0, CType(Member(screen, "uiTrendHours"), ComboBox).SelectedIndex)
            Assert.Equal("720", rate.Current)
        Finally
            rate.Current = interval
            AppObjects.AppUtils.DataLog.UpdateTrendingDuration()
        End Try
        Dim device As TcpListener = Connect()
        Dim file As String = Path.Combine(_folder, "record")
        Try
            Answering(Sub() ClickMenu("mnuToolsDataLog"),
                      OnForm("DataLogDownload", Sub(log)
                                                    Press(Member(log, "btnTriggerRecord"))
                                                    Press(Member(log, "btnRefresh"))
                                                    Press(Member(log, "btnDownloadRecord"))
                                                End Sub),
                      OnForm("ComtradeDownload", Sub(download)
                                                     CType(Member(download, "uiOptionBinary"), RadioButton).Checked = True
                                                     Press(Member(download, "uiDownloadFile"))
                                                 End Sub), FileName(file), "OK",
                      OnForm("ComtradeDownload", Sub(download) download.Close()),
                      OnForm("DataLogDownload", Sub(log) log.Close()))
        Finally
            Disconnect(device)
        End Try
        Dim cfg() As String = IO.File.ReadAllLines(file & ".cfg")
        Dim channels As Integer = CInt(cfg(1).Split(","c)(0))
        Dim samples As Integer = CInt(cfg(channels + 4).Split(","c)(1))
        Assert.Equal("BINARY", cfg(channels + 7))
        ' Each sample: its number and time (4 bytes each) and 2 bytes a channel; XModem-1K fills the last block.
        Assert.InRange(New FileInfo(file & ".dat").Length, samples * (8 + 2 * channels), samples * (8 + 2 * channels) + 1023)
    End Sub

    ' Clicks a button of the Analysis window's bar.
    Private Shared Sub ClickBar(ByVal rtm As Form, ByVal item As String)
        CType(Member(rtm, item), DevExpress.XtraBars.BarItem).PerformClick()
    End Sub

    ' Job 28: Analysis, the points of graph 1 saved to a graph file, cleared and opened again: the
    ' points are back, and so is the graph's Y limit.
    <JobFact>
    Public Sub AnalysisGraphFileBringsBackTheGraphPoints()
        _window.Run(AddressOf AnalysisGraphFile)
    End Sub

    Private Sub AnalysisGraphFile()
        Dim file As String = Path.Combine(_folder, "graph.dg4")
        IO.File.Delete(file)
        ' A graph file that holds another type: refused before an object of that type is made.
        Dim other As String = Path.Combine(_folder, "other.dg4")
        Using stream As New FileStream(other, FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(stream, New DECSLogicTests.Stranger())
        End Using
        DECSLogicTests.Stranger.Built = False
        Dim points As Double() = {1.5, 2.25, -0.5}
        Dim collected As Func(Of Form, ZedGraph.PointPairList) = Function(rtm) CType(Member(rtm, "_CollectedGraphPoints"), ZedGraph.PointPairList())(0)
        Dim yMax As String = "", reopened As New List(Of Double), yMaxBack As String = ""
        Dim messages As List(Of String) = Answering(Sub() Press(Member(_main, "sbtnRTM")),
                  OnForm("RTMForm", Sub(rtm)
                                        For x As Integer = 0 To points.Length - 1
                                            collected(rtm).Add(x, points(x))
                                        Next
                                        Dim limit As Control = CType(Member(rtm, "uiGraph1YMax"), Control)
                                        yMax = AppObjects.AppUtils.AppSettingsUtils.GetCurrent(limit)
                                        ClickBar(rtm, "btnSave")
                                        ClickBar(rtm, "btnClear")
                                        AppObjects.AppUtils.AppSettingsUtils.SetCurrent(limit, "1")
                                        ClickBar(rtm, "btnOpen")
                                        reopened.AddRange(collected(rtm).Select(Function(point) point.Y))
                                        yMaxBack = AppObjects.AppUtils.AppSettingsUtils.GetCurrent(limit)
                                        ClickBar(rtm, "btnOpen")
                                        ClickBar(rtm, "btnExit")
                                    End Sub), FileName(file), FileName(file), FileName(other), "OK")
        Assert.Contains("is not a valid", Assert.Single(messages))
        Assert.False(DECSLogicTests.Stranger.Built)
        Assert.Equal(points, reopened)
        Assert.Equal(yMax, yMaxBack)
    End Sub

    ' Lets the window's messages run until done() or the seconds are up.
    Private Shared Sub Until(ByVal done As Func(Of Boolean), ByVal seconds As Integer)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ' A user's edit of a box: it takes the focus, is changed, and is left (the program checks the
    ' edit then, and sends a setting's).
    Private Shared Sub Edit(ByVal box As Object, ByVal change As Action)
        Const friendly As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnGotFocus", friendly).Invoke(box, {EventArgs.Empty})
        change()
        GetType(Control).GetMethod("OnValidating", friendly).Invoke(box, {New ComponentModel.CancelEventArgs()})
    End Sub

    ' Job 28: Analysis, Start: the monitor's frames give graph 1 (Vab) the device's voltage, which
    ' follows its AVR setpoint; Stop. Step response: the AVR setpoint raised by the test's 8 %.
    ' Time response: a step of the test's 20 % started from the test signal window; the monitor's
    ' points rise to 20 % above the raised voltage.
    <JobFact>
    Public Sub AnalysisMonitorShowsTheStepAndTimeResponses()
        ' The calling thread must not read the window's events while the graphs scroll (MainWindow.Run).
        _window.Run(AddressOf AnalysisMonitor, False)
    End Sub

    Private Sub AnalysisMonitor()
        Dim device As TcpListener = Connect()
        Dim before As Double() = Nothing, after As Double() = Nothing
        Dim setPoint As Double, raised As Double
        Try
            Answering(Sub() Press(Member(_main, "sbtnRTM")),
                  OnForm("RTMForm", Sub(rtm)
                                        Dim collected As ZedGraph.PointPairList() = CType(Member(rtm, "_CollectedGraphPoints"), ZedGraph.PointPairList())
                                        Dim points As Func(Of Integer, Action, Double()) =
                                            Function(count, startOrStop)
                                                startOrStop()
                                                Until(Function() collected(0).Count >= count, 10)
                                                startOrStop()
                                                Return collected(0).Select(Function(point) point.Y).ToArray()
                                            End Function
                                        before = points(60, Sub() ClickBar(rtm, "btnStart"))
                                        ClickBar(rtm, "btnStepResponse")
                                        ClickBar(rtm, "btnTimeResponse")
                                        Dim timeResponse As Form = CType(Member(rtm, "TRForm"), Form)
                                        Dim signal As ComboBox = CType(Member(timeResponse, "uiSTSSignal"), ComboBox)
                                        Edit(signal, Sub() signal.SelectedIndex = 1)
                                        Dim magnitude As TextBox = CType(Member(timeResponse, "uiSTSMagnitude"), TextBox)
                                        Edit(magnitude, Sub() magnitude.Text = "20")
                                        after = points(240, Sub() Press(Member(timeResponse, "uiStart")))
                                        ClickBar(rtm, "btnExit")
                                    End Sub),
                  OnForm("RTMStepResponseForm", Sub(stepResponse)
                                                    setPoint = CDbl(CType(Member(stepResponse, "uiAVRSetPoint"), TextBox).Text)
                                                    Dim percent As TextBox = CType(Member(stepResponse, "uiAVRRaisePercent"), TextBox)
                                                    Edit(percent, Sub() percent.Text = "8")
                                                    raised = CDbl(CType(Member(stepResponse, "uiAVRRaiseValue"), TextBox).Text)
                                                    Press(Member(stepResponse, "uiAVRSendRaise"))
                                                    Press(Member(stepResponse, "uiExit"))
                                                End Sub))
        Finally
            Disconnect(device)
        End Try
        Assert.Equal(setPoint * 1.08, raised, 1)
        ' The device's values have a ripple of 1.5 % at most; the step rises as 1 - e^-t (t in s), to
        ' 20 % above the raised voltage after the 4 s of points.
        Assert.All(before, Sub(y) Assert.InRange(y, setPoint * 0.98, setPoint * 1.02))
        Assert.InRange(after.Max(), raised * 1.2 * 0.98, raised * 1.2 * 1.02)
    End Sub

    ' Job 28: Analysis, frequency response at the test's 10 Hz (manual, 1 s delay): its result carries
    ' the phase of the device's loop there (the stand-in's first order, time constant 0.01 s:
    ' -atan(2 pi 10 0.01), its ten readings 0.05 degrees lower on average), and the test ends; the
    ' Bode plot shows it.
    <JobFact>
    Public Sub AnalysisFrequencyResponseGivesThePhaseAtTheFrequencyAskedAndTheBodePlotShowsIt()
        _window.Run(AddressOf AnalysisFrequencyResponse, False)
    End Sub

    Private Sub AnalysisFrequencyResponse()
        Dim device As TcpListener = Connect()
        Dim phase As String = "", frequency As String = "", magnitude As String = ""
        Dim plotted As ZedGraph.PointPair = Nothing, bodeClosed As Boolean
        Dim data As String = Path.Combine(_folder, "bode.csv"), malformed As String = Path.Combine(_folder, "malformed.csv")
        IO.File.Delete(data)
        IO.File.WriteAllText(malformed, "TestFrequency,Magnitude,Phase" & vbCrLf & "x" & vbCrLf)
        Dim reopened As New RTMForm.FRTestResultType, kept As Integer
        Dim messages As List(Of String)
        Try
            messages = Answering(Sub() Press(Member(_main, "sbtnRTM")),
                  OnForm("RTMForm", Sub(rtm)
                                        ClickBar(rtm, "btnFreqResponse")
                                        Dim response As RTMFreqResponseForm = CType(Member(rtm, "FRForm"), RTMFreqResponseForm)
                                        CType(Member(response, "uiFRMode"), ComboBox).SelectedIndex = 1
                                        Dim frequencies As ComboBox = CType(Member(response, "uiManualFreq"), ComboBox)
                                        Edit(frequencies, Sub() frequencies.SelectedItem = Format(10, "0.0"))
                                        CType(Member(response, "uiFRTimeDelay"), TextBox).Text = "1"
                                        Dim start As Button = CType(Member(response, "uiStart"), Button)
                                        Press(start)
                                        Until(Function() start.Text = "Start", 20)
                                        phase = CType(Member(response, "uiPhase"), TextBox).Text
                                        magnitude = CType(Member(response, "uiMagnitude"), TextBox).Text
                                        frequency = CType(Member(response, "uiTestFreq"), TextBox).Text
                                        Press(Member(response, "uiBodePlot"))
                                        Dim bode As Form = CType(Member(response, "BodePlotForm"), Form)
                                        plotted = CType(Member(bode, "uiPhaseGraph"), ZedGraph.ZedGraphControl).GraphPane.CurveList(0).Points(0)
                                        ' On a PC with a decimal comma the results hold commas: saved as data
                                        ' and opened again they are the same; a malformed row leaves them.
                                        Dim results As Collection = CType(Member(bode, "_testResults"), Collection)
                                        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
                                        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                                        Try
                                            results.Clear()
                                            results.Add(New RTMForm.FRTestResultType With {.TestFrequency = "0,5", .Magnitude = "18,55", .Phase = "-32,25"})
                                            Press(Member(bode, "uiSave"))
                                            Press(Member(bode, "uiOpen"))
                                            reopened = CType(results(1), RTMForm.FRTestResultType)
                                            Press(Member(bode, "uiOpen"))
                                            kept = results.Count
                                        Finally
                                            Thread.CurrentThread.CurrentCulture = culture
                                        End Try
                                        Press(Member(bode, "uiClose"))
                                        bodeClosed = bode.IsDisposed AndAlso Member(response, "BodePlotForm") Is Nothing
                                        Press(Member(response, "uiExit"))
                                        ClickBar(rtm, "btnExit")
                                    End Sub), "OK",
                  OnForm("RTMBodeSaveOptionsForm", Sub(options)
                                                       ' Ended by its result: its OK hides it, which under Mono leaves the
                                                       ' windows after it unable to close.
                                                       CType(Member(options, "uiSaveMagnitudeImage"), CheckBox).Checked = False
                                                       CType(Member(options, "uiSavePhaseImage"), CheckBox).Checked = False
                                                       CType(Member(options, "uiSaveData"), CheckBox).Checked = True
                                                       options.DialogResult = DialogResult.OK
                                                   End Sub), FileName(data), FileName(data), FileName(malformed), "OK")
        Finally
            Disconnect(device)
        End Try
        Assert.Equal(2, messages.Count)
        Assert.Contains("finished", messages(0))
        Assert.Equal({"0,5", "18,55", "-32,25"}, {reopened.TestFrequency, reopened.Magnitude, reopened.Phase})
        Assert.Equal(1, kept)
        Assert.Equal("10", frequency)
        ' The frequency picked in the box is kept as the device's value for it (TST 58, in mHz).
        Assert.Equal("10000", Setting("TST", "58").Current)
        Assert.Equal(-Math.Atan(2 * Math.PI * 10 * 0.01) * 180 / Math.PI - 0.05, CDbl(phase), 1)
        ' The magnitude in dB of the readings' average (the stand-in's ten times the loop's gain,
        ' its readings 0.1 % lower on average).
        Dim gain As Double = Math.Max(1, CDbl(Setting("GNS", "1").Current) / 10) * 10 / Math.Sqrt(1 + (2 * Math.PI * 10 * 0.01) ^ 2) * 0.999
        Assert.InRange(CDbl(magnitude), 20 * Math.Log10(gain) - 0.01, 20 * Math.Log10(gain) + 0.01)
        ' The Bode plot draws the result at its frequency, and its Close closes it.
        Assert.Equal(10, plotted.X)
        Assert.Equal(CDbl(phase), plotted.Y, 3)
        Assert.True(bodeClosed)
    End Sub

End Class
