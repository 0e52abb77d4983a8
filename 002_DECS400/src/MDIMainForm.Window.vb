' Runs the main MDI window of the DECS-400 settings program: startup, the recent-files menu, child
' window layouts, panel and button styling, and shutdown. The Load handler wires hover styling and
' calls AppUtils.InitMain. InitMainMDI then prepares menus and status labels and, as its last
' step, creates and starts _refreshThread. RefreshThreadPauseTask and the closing handler both
' read _refreshThread, so they need InitMainMDI to have run first. Option Strict Off is needed
' here because the hover handlers reach Appearance and Cursor through late binding on a plain
' Object sender.
Option Strict Off
Option Explicit On
Imports System.Configuration
Imports Basler.Utilities
Imports Basler.Utilities.ApplicationUtilities
Imports System.Threading

Partial Public Class MDIMainForm
    Inherits System.Windows.Forms.Form

#Region "General Screen Functions"
    ''' <summary>
    ''' Finds the form registered under screenName and selects the tab at the given index on the
    ''' first top-level control named tabMain. Nested controls are not searched. If no control has
    ''' that name, nothing changes.
    ''' </summary>
    Private Sub SetSelectedTab(ByVal screenName As String, ByVal tab As Integer)

        For Each tc As TabControl In DirectCast(AppScreens.r(screenName), Form).Controls
            If tc.Name = "tabMain" Then
                tc.SelectedIndex = tab
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reloads five text boxes on the settings-adjust form from stored settings. GetSetting is
    ''' passed each control, so the control picks which value comes back. Call it after those
    ''' settings change so the form shows the stored values.
    ''' </summary>
    Public Sub UpdateCornerFreqandVhzSettings()
        Dim frm As SettingsAdjustForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.SETADJUST)), SettingsAdjustForm)

        frm.uiCornerFrequency.Text = AppUtils.AppSettingsUtils.GetSetting(frm.uiCornerFrequency)
        frm.uiSlope.Text = AppUtils.AppSettingsUtils.GetSetting(frm.uiSlope)
        frm.uiVoltsHzHighLimiter.Text = AppUtils.AppSettingsUtils.GetSetting(frm.uiVoltsHzHighLimiter)
        frm.uiVoltsHzLowLimiter.Text = AppUtils.AppSettingsUtils.GetSetting(frm.uiVoltsHzLowLimiter)
        frm.uiVoltsHzTimeLimiter.Text = AppUtils.AppSettingsUtils.GetSetting(frm.uiVoltsHzTimeLimiter)

    End Sub
#End Region

#Region "File Functions"
    ''' <summary>
    ''' Rebuilds the Recent Files submenu from the user config list. Existing items are cleared
    ''' first, so calling it again replaces the list and never adds duplicates.
    ''' </summary>
    Public Sub UpdateRecentFileMenuList()
        Dim mnuItem As Windows.Forms.MenuItem
        Dim recent As Array

        '----Updates Recent File Menu List in File (mnuRecentFiles)----
        '
        'Clear the menu
        mnuRecentFiles.MenuItems.Clear()
        '
        recent = AppUtils.UserConfigSettings.GetRecentFileList()
        ' When there is no list at all, the submenu stays empty and is disabled so it cannot be
        ' opened.
        If recent Is Nothing Then
            mnuRecentFiles.Enabled = False
            Exit Sub
        Else
            mnuRecentFiles.Enabled = True
        End If
        '
        Try

            Dim i As Integer = 0
            ' Items are added in list order until the first empty entry. If every entry is filled,
            ' reading past the last index throws, and the empty Catch ends the loop with the items
            ' already added still in place.
            Do While recent(i) <> ""
                ' Each item gets the same click handler. Because items go in array order, a menu
                ' item's Index equals its position in the recent list, and RecentFileOpen_Click
                ' relies on that.
                mnuItem = New Windows.Forms.MenuItem(CType(recent(i), String), AddressOf RecentFileOpen_Click)
                mnuRecentFiles.MenuItems.Add(mnuItem)
                i += 1
            Loop
        Catch
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file behind a clicked recent-file item. Its menu Index is mapped back to a file
    ''' name, for example the third item has index 2 and selects list entry 2. If the lookup leaves
    ''' AppUtils.Control.InvalidData set, the file is not opened.
    ''' </summary>
    Public Sub RecentFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fileIndex As Integer
        Dim fileName As String
        '
        '----RecentFileOpen_Click menu item clicked----
        '
        fileIndex = CType(sender, Windows.Forms.MenuItem).Index
        '
        '----Get selected recent filename, open---
        fileName = AppUtils.UserConfigSettings.GetSelectedFilename(fileIndex)
        '
        If AppUtils.Control.InvalidData = True Then
            ' The InvalidData flag is checked after GetSelectedFilename, so it is the lookup
            ' itself that can stop the open.
            Exit Sub
        End If
        '
        OpenFile(fileName, True)
        '
    End Sub
#End Region

#Region "Window Layouts"
    ''' <summary>
    ''' Each of the four layout methods passes one MdiLayout value to LayoutMdi, which arranges the
    ''' open child forms, and then logs its own name.
    ''' </summary>
    Public Sub HorizontallyTileMyWindows()
        '
        '----Tile the MDI child windows----
        '
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
        '
        AppUtils.FileIO.UpdateLog("frmMainMDI.HorizontallyTileMyWindows", "")
        '
    End Sub
    Public Sub VerticallyTileMyWindows()
        '
        '----Tile the MDI child windows----
        '
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
        '
        AppUtils.FileIO.UpdateLog("frmMainMDI.VerticallyTileMyWindows", "")
        '
    End Sub
    Public Sub CascadeMyWindows()
        '
        '----Cascade the MDI child windows----
        '
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
        '
        AppUtils.FileIO.UpdateLog("frmMainMDI.CascadeMyWindows", "")
        '
    End Sub
    ''' <summary>
    ''' ArrangeIcons only lines up minimized child windows at the bottom of the client area. Child
    ''' windows that are not minimized keep their place.
    ''' </summary>
    Public Sub ArrangeMyWindowsIcons()
        '
        '----Arrange the MDI child windows----
        '
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.ArrangeIcons)
        '
        AppUtils.FileIO.UpdateLog("frmMainMDI.ArrangeMyWindowsIcons", "")
        '
    End Sub
#End Region

#Region "Events - Form"
    Private Sub MDIMainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub frmMDIMain_MdiChildActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        If ActiveMdiChild IsNot Nothing Then
        End If

    End Sub
    ''' <summary>
    ''' Gives keyboard focus to the screen button whose Tag matches the name, which draws its focus
    ''' border. Matching is by the runtime type's full name as a string, so only WButton controls
    ''' placed directly on MainPanel are checked. The loop stops at the first match, and an empty
    ''' name returns at once.
    ''' </summary>
    Public Sub SetFocusToActiveScreenButton(ByVal activeScreenName As String)
        '
        'Sets the border around the active screen button
        '
        If activeScreenName = "" Then Exit Sub
        For Each ctl As Control In Me.MainPanel.Controls
            If ctl.GetType.ToString = "LumiSoft.UI.Controls.WButton" Then
                If ctl.Tag.ToString = activeScreenName Then
                    ctl.Focus()
                    Exit Sub
                End If
            End If
        Next
        '
    End Sub
    ''' <summary>
    ''' Hides the alarm/status area. The splitter and panel are hidden together, and the View menu
    ''' check is cleared so the menu matches what is shown.
    ''' </summary>
    Private Sub HidePanelOther()
        '
        '----Hides Alarm panel----
        '
        Me.splMessages.Visible = False
        Me.pnlOther.Visible = False

        mnuViewMessWin.Checked = False

        ' Hiding is logged only when the window is minimized or maximized. In Normal state it is
        ' not logged.
        If Not Me.WindowState = Windows.Forms.FormWindowState.Normal Then
            AppUtils.FileIO.UpdateLog("frmMainMDI.HidePanelOther", "")
        End If
        '
    End Sub
    ''' <summary>
    ''' Shows the splitter and panel again and checks the menu item. Unlike hiding, this is logged
    ''' every time.
    ''' </summary>
    Private Sub ShowPanelOther()
        '
        '----Shows Alarm panel---
        '
        Me.splMessages.Visible = True
        Me.pnlOther.Visible = True

        mnuViewMessWin.Checked = True

        AppUtils.FileIO.UpdateLog("frmMainMDI.ShowPanelOther", "")

    End Sub
    '--------------------------MULTIPURPOSE TIMER------------------------------------------------------
    Private Sub tmrMultiPurpose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMultiPurpose.Tick
        '
        '----Multipurpose Timer Elapsed---
        '
        'stop the timer
        tmrMultiPurpose.Stop()
        'indicates that the timer has stopped
        AppUtils.MultPurposeTimerStopped = True

    End Sub
    '-----------------------------METER TIMER----------------------------------------------------------
    Private Sub tmrMeter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMeter.Tick
        '
        '----Meter Refresh Timer Elapsed---
        '
        'stop the timer
        tmrMeter.Stop()
        'indicates that the timer has stopped
        If AppUtils.Comm.MeterThread IsNot Nothing Then AppUtils.Comm.MeterThread.MeterTimerStopped = True
    End Sub
#End Region

#Region "Main Timer Routines"
    ''' <summary>
    ''' Passes straight through to the pause flag of the refresh task. The task only exists after
    ''' InitMainMDI has run.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return _refreshThread.PauseTask
        End Get
        Set(ByVal Value As Boolean)
            _refreshThread.PauseTask = Value
        End Set
    End Property
#End Region

#Region "Form Events"
    Private Sub frmMDIMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Exceptions here are thrown away without logging. If loading the icon or logo fails, both
        ' InitControls and InitMain are skipped, because they come after it.
        Try
            '
            '----Form Loaded----
            '
            Me.Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")
            Me.picBaslerIcon.Image = ResourceUtilities.GetEmbeddedImage("BElogoVERTICAL_RGBblue_64x48.gif")
            '
            InitControls()
            '
            AppUtils.InitMain(Me)
            '
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives each of the fourteen toolbar buttons the same hover/leave styling pair. MouseMove is
    ''' used rather than MouseHover, so the highlight is reapplied on every pointer move. A button
    ''' wired for only MouseMove would keep its highlight after the pointer leaves, so new buttons
    ''' need both handlers.
    ''' </summary>
    Private Sub InitControls()

        AddHandler sbtnConfigure.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnConfigure.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnSettings.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnSettings.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnGain.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnGain.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnLimiters.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnLimiters.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnProtection.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnProtection.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnPSS.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnPSS.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnLogic.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnLogic.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnRTM.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnRTM.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnDataLog.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnDataLog.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler sbtnMeter.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler sbtnMeter.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler btnOpen400File.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler btnOpen400File.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler btnPrintPrev.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler btnPrintPrev.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler btnSave400File.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler btnSave400File.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

        AddHandler btnPrintToText.MouseMove, New MouseEventHandler(AddressOf MouseHoverControl)
        AddHandler btnPrintToText.MouseLeave, New EventHandler(AddressOf MouseLeaveControl)

    End Sub
    ''' <summary>
    ''' Shuts down in a fixed order: show the wait box, disconnect the port, save user settings,
    ''' signal the refresh task to stop, dispose the form, hide the wait box, pump messages, then
    ''' end all processes. Settings are saved after the disconnect. e.Cancel is never set, so
    ''' closing cannot be stopped here. Any exception is logged with its message and stack trace,
    ''' and the remaining steps are skipped.
    ''' </summary>
    Private Sub frmMDIMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '
        '----Form Closing----
        '
        Try
            AppUtils.InitWaitbox(Me, "BESTCOMS-DECS400 " & AppUtils.GetString(AppUtilities.VariousStrings.CLOSING), vbCrLf & AppUtils.GetString(AppUtilities.VariousStrings.PLEASE_WAIT), False, 0, 0)
            AppUtils.UpdateWaitbox(Me, "", 500, -1)
            '
            'Disconnect from port
            '
            AppUtils.Comm.Disconnect()
            '
            '----Need to save all settings later----
            '
            AppUtils.UserConfigSettings.SaveSettings()
            '
            _refreshThread.StopTask = True
            '
            Me.Dispose()
            '
            WaitBox.Visible = False

            ' Handles pending window messages, such as the wait box being hidden, before
            ' KillAllProcesses ends the program.
            Application.DoEvents()
            '
            AppUtils.KillAllProcesses()

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try
    End Sub
    ''' <summary>
    ''' Called during startup with the splash screen shown. Test-mode controls follow
    ''' AppTest.TestMode, metering is re-enabled, menu enable states and recent files are set, and
    ''' status labels are painted. The refresh task is started only after all of this. The splash
    ''' form is passed ByRef but is only written to through its label.
    ''' </summary>
    Public Sub InitMainMDI(ByRef splash As SplashForm)
        'Update splash screen Then begin initialization
        '
        '----Initializes the interface----
        '
        lblTEST_MODE_Status.Visible = AppTest.TestMode
        ' The TEST button, and so btnTEST_Click, can only be reached when test mode is on.
        btnTest.Visible = AppTest.TestMode
        '
        AppUtils.FileIO.UpdateLog("TEST_MODE = " & AppTest.TestMode.ToString, "")
        '
        '----Used to disables the Main timer----
        '
        AppUtils.Comm.MeteringDisabled = False
        '
        '----Active/inactive buttons/menus
        AppUtils.Comm.EnableDisableOptions()
        '
        UpdateRecentFileMenuList()
        '
        '----Refresh/colors screen----
        'Call Refresh Method
        Dim cm As New Refresh.CustomMethods
        ' A CustomMethods instance fills the system-status labels and then the active-group
        ' labels. It is dropped right after.
        Call cm.RefreshSystemStatusLabels(txtSystemStatusLabels)
        Call cm.RefreshActiveGroupLabels(txtActiveGroupLabels)
        cm = Nothing
        '
        '----Initialize refresh task----
        '
        'Update splash screen
        splash.lblStatus.Text = MLString.ml_string(1386, "Initializing Main Thread...")
        ' Refresh forces the splash to repaint now, since the UI thread is still busy in this
        ' method and would not otherwise redraw the new status text.
        splash.Refresh()
        '
        _refreshThread = New Refresh.MainRefreshTask(Me, _THREAD_REFRESH_RATE)
        _refreshThread.Thread.Name = _THREAD_NAME
        _refreshThread.Thread.Priority = ThreadPriority.Lowest
        _refreshThread.Start()
        '
    End Sub

    ''' <summary>
    ''' Blanks the text of the first four status bar panels. The bar must have at least four panels,
    ''' or the index throws.
    ''' </summary>
    Public Sub ClearStatusBar()
        Me.staStatus.Panels(0).Text = ""
        Me.staStatus.Panels(1).Text = ""
        Me.staStatus.Panels(2).Text = ""
        Me.staStatus.Panels(3).Text = ""
    End Sub
#End Region

#Region "TEST MODE BUTTON"
    Private Sub btnTEST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        '
        '----Display TEST screen----
        '
        AppScreens.PCTestForm.Visible = True
        ' The test form is made visible and then brought in front of the other windows.
        AppScreens.PCTestForm.BringToFront()
        '
    End Sub
#End Region

#Region "Change Language Events"
    '-----------------------------UPDATE LOG-----------------------------------------------------------
    Private Sub UpdateLog_Handler(ByVal message As String) Handles _print.UpdateLog
        ' Forwards each UpdateLog event raised by _print into the program log file, with an empty
        ' second argument as the other log calls here use.
        AppUtils.FileIO.UpdateLog(message, "")
    End Sub
    ''' <summary>
    ''' Sets every caption, menu text, tooltip and status panel from the language string table. Each
    ''' call pairs a numeric string id with the current English text. Several controls share an id,
    ''' such as btnPrintPrev and btnPrintToText. The status panels' Name values are also set here,
    ''' not only their Text. Being Overridable, a derived form can replace the whole set.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(245, "BESTCOMS-DECS400")
        Me.BarButtonItem1.Caption = MLString.ml_string(2668, "Config")
        Me.btnOpen400File.Text = MLString.ml_string(3334, "SimpleButton3")
        Me.btnPrintPrev.Text = MLString.ml_string(3333, "SimpleButton1")
        Me.btnPrintToText.Text = MLString.ml_string(3333, "SimpleButton1")
        Me.btnSave400File.Text = MLString.ml_string(3335, "SimpleButton2")
        Me.btnTest.Text = MLString.ml_string(3332, "TEST")
        Me.lblALARM_Status.Text = MLString.ml_string(317, "ALARM")
        Me.lblCOMM_Status.Text = MLString.ml_string(318, "CONNECTED")
        Me.lblTEST_MODE_Status.Text = MLString.ml_string(319, "TEST MODE")
        Me.LinkLabel1.Text = MLString.ml_string(1026, "Active Setting Group Status")
        Me.LinkLabel13.Text = MLString.ml_string(1027, "System Status")
        Me.LinkLabel19.Text = MLString.ml_string(1028, "System Alarms")
        Me.MenuItem1.Text = MLString.ml_string(246, "&File")
        Me.MenuItem10.Text = MLString.ml_string(264, "Screen2")
        Me.MenuItem11.Text = MLString.ml_string(261, "Tool Bar")
        Me.MenuItem13.Text = MLString.ml_string(262, "Screen Buttons")
        Me.MenuItem14.Text = MLString.ml_string(265, "Global Alarm Signal")
        Me.MenuItem15.Text = MLString.ml_string(1030, "Customize...")
        Me.MenuItem20.Text = MLString.ml_string(1952, "Change Language")
        Me.MenuItem21.Text = MLString.ml_string(1029, "-")
        Me.MenuItem23.Text = MLString.ml_string(3440, "-")
        Me.MenuItem28.Text = MLString.ml_string(295, "Setting Adjustments")
        Me.MenuItem29.Text = MLString.ml_string(1036, "Protection")
        Me.MenuItem3.Text = MLString.ml_string(258, "&View")
        Me.MenuItem30.Text = MLString.ml_string(1037, "AVR")
        Me.MenuItem31.Text = MLString.ml_string(1038, "Analysis")
        Me.MenuItem32.Text = MLString.ml_string(1039, "PSS")
        Me.MenuItem33.Text = MLString.ml_string(1040, "Metering")
        Me.MenuItem4.Text = MLString.ml_string(269, "&Communications")
        Me.MenuItem5.Text = MLString.ml_string(275, "&Tools")
        Me.MenuItem6.Text = MLString.ml_string(1041, "System Configuration")
        Me.MenuItem9.Text = MLString.ml_string(263, "Screen1")
        Me.mnuCollapseAll.Text = MLString.ml_string(305, "Collapse All")
        Me.mnuCOMM_Close.Text = MLString.ml_string(1044, "&Close")
        Me.mnuCOMM_Configure.Text = MLString.ml_string(273, "Serial Configure")
        Me.mnuCOMM_Connect.Text = MLString.ml_string(270, "Connect...")
        Me.mnuCOMM_Connect_Com0.Text = MLString.ml_string(271, "&RS232-COM0")
        Me.mnuCOMMChangePassword.Text = MLString.ml_string(274, "Change &Password")
        Me.mnuCommConnectEthernet.Text = MLString.ml_string(2418, "Ethernet")
        Me.mnuCommConnectModem.Text = MLString.ml_string(272, "Modem")
        Me.mnuCOMMEthernetConfigure.Text = MLString.ml_string(2419, "Ethernet Configure")
        Me.mnuCOMMNTPSettings.Text = MLString.ml_string(2420, "NTP Settings")
        Me.mnuExpandAll.Text = MLString.ml_string(304, "Expand All")
        Me.mnuFileConverter.Text = MLString.ml_string(3210, "DECS-300 File Converter")
        Me.mnuFileExit.Text = MLString.ml_string(257, "E&xit")
        Me.mnuFileOpenDefaultScheme.Text = MLString.ml_string(248, "Open Default Scheme...")
        Me.mnuFileOpenSettings.Text = MLString.ml_string(247, "&Open...")
        Me.mnuFileOpenViewing.Text = MLString.ml_string(251, "Open (as &Text)...")
        Me.mnuFilePrint.Text = MLString.ml_string(252, "Printing")
        Me.mnuFileSave.Text = MLString.ml_string(1045, "&Save")
        Me.mnuFileSaveAs.Text = MLString.ml_string(249, "Save &As...")
        Me.mnuHelp.Text = MLString.ml_string(292, "&Help")
        Me.mnuHelpAbout.Text = MLString.ml_string(293, "&About")
        Me.mnuPrint.Text = MLString.ml_string(3330, "Print...")
        Me.mnuPrintToFile.Text = MLString.ml_string(3331, "Print To File...")
        Me.mnuRecentFiles.Text = MLString.ml_string(256, "Recent Files")
        Me.mnuToolsClearLogic.Text = MLString.ml_string(283, "Clear Logic")
        Me.mnuToolsDataLog.Text = MLString.ml_string(280, "View/Download Data Log")
        Me.mnuToolsDeviceIDSetup.Text = MLString.ml_string(279, "Device ID Information")
        Me.mnuToolsDeviceRealTimeClock.Text = MLString.ml_string(278, "Device Real-Time Clock")
        Me.mnuToolsDiagnostics.Text = MLString.ml_string(276, "&Diagnostics")
        Me.mnuToolsEventLog.Text = MLString.ml_string(129, "Event Log")
        Me.mnuToolsEventLogClear.Text = MLString.ml_string(282, "&Clear All Events")
        Me.mnuToolsFirmwareUpgrade.Text = MLString.ml_string(277, "&Firmware Upgrade")
        Me.mnuToolsResetAlarms.Text = MLString.ml_string(281, "Reset Alarms")
        Me.mnuToolsSOE.Text = MLString.ml_string(61, "View Sequence Of Events")
        Me.mnuToolsTrending.Text = MLString.ml_string(59, "Download Trend Log")
        Me.mnuViewExplorerBar.Text = MLString.ml_string(267, "&Explorer Bar")
        Me.mnuViewMaximized.Text = MLString.ml_string(260, "&Maximized")
        Me.mnuViewMessWin.Text = MLString.ml_string(268, "&Alarms / Status")
        Me.mnuViewNormal.Text = MLString.ml_string(259, "&Normal")
        Me.mnuViewStatusBar.Text = MLString.ml_string(266, "&Status Bar")
        Me.mnuWin_ArrangeIcons.Text = MLString.ml_string(289, "&Arrange All Icons")
        Me.mnuWin_Cascade.Text = MLString.ml_string(285, "&Cascade All")
        Me.mnuWin_Close.Text = MLString.ml_string(291, "Cl&ose")
        Me.mnuWin_Maximize.Text = MLString.ml_string(290, "&Maximize All")
        Me.mnuWindows.Text = MLString.ml_string(284, "&Window")
        Me.mnuWTHorizontal.Text = MLString.ml_string(287, "&Horizontally")
        Me.mnuWTile.Text = MLString.ml_string(286, "Tile")
        Me.mnuWTVertical.Text = MLString.ml_string(288, "&Vertically")
        Me.ttMain.SetToolTip(Me.picBaslerIcon, MLString.ml_string(3226, "Basler Electric Co."))
        Me.sbtnConfigure.Text = MLString.ml_string(315, "Configure")
        Me.sbtnDataLog.Text = MLString.ml_string(56, "Data Log")
        Me.sbtnGain.Text = MLString.ml_string(313, "Gain")
        Me.sbtnLimiters.Text = MLString.ml_string(175, "Limiters")
        Me.sbtnLogic.Text = MLString.ml_string(306, "Logic")
        Me.sbtnMeter.Text = MLString.ml_string(310, "Meter")
        Me.sbtnProtection.Text = MLString.ml_string(296, "Protection")
        Me.sbtnPSS.Text = MLString.ml_string(298, "PSS")
        Me.sbtnRTM.Text = MLString.ml_string(297, "Analysis")
        Me.sbtnSettings.Text = MLString.ml_string(11, "Settings")
        Me.stbPanel1.Name = MLString.ml_string(2088, "stbPanel1")
        Me.stbPanel1.Text = MLString.ml_string(300, "This is the Status Bar")
        Me.stbPanel2.Name = MLString.ml_string(2089, "stbPanel2")
        Me.stbPanel2.Text = MLString.ml_string(301, "Panel2")
        Me.stbPanel3.Name = MLString.ml_string(2090, "stbPanel3")
        Me.stbPanel3.Text = MLString.ml_string(302, "Panel3")
        Me.stbPanel4.Name = MLString.ml_string(2091, "stbPanel4")
        Me.stbPanel4.Text = MLString.ml_string(303, "Panel4")
    End Sub
    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim frm As New SelectLanguage
        ' The language form is disposed as soon as LoadSettingsAndShow returns, so any state it
        ' keeps must be read or saved within that call.
        frm.LoadSettingsAndShow(True)
        frm.Dispose()
        frm = Nothing
    End Sub
#End Region

#Region "Not GUI Routines"
    Private Sub MenuItem1_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Select
        If AppUtils.Control.InvalidData = True Then
            Exit Sub
        End If
    End Sub
#End Region

#Region "Mouse Hover-Leave Control"

    Private Sub MouseHoverControl(ByVal sender As Object, ByVal e As EventArgs)
        ' The late-bound member calls require sender to expose Appearance with BackColor,
        ' BackColor2 and BorderColor, plus Cursor. A control without them fails at run time.
        ' Setting both back colors to the same value gives a flat highlight with no gradient, and
        ' a black border plus a hand cursor marks the button as clickable.
        sender.Appearance.BackColor = Color.FromArgb(182, 193, 214)
        sender.Appearance.BackColor2 = Color.FromArgb(182, 193, 214)
        sender.Appearance.BorderColor = Color.Black

        sender.Cursor = Cursors.Hand
    End Sub
    Private Sub MouseLeaveControl(ByVal sender As Object, ByVal e As EventArgs)
        ' Undoes the hover styling: both back colors return to the system Control color, the
        ' border goes transparent, and the default cursor comes back.
        sender.Appearance.BackColor = Color.FromKnownColor(KnownColor.Control)
        sender.Appearance.BackColor2 = Color.FromKnownColor(KnownColor.Control)
        sender.Appearance.BorderColor = Color.Transparent

        ' The lower-case cursor still resolves, because late-bound member lookup in VB ignores
        ' case.
        sender.cursor = Cursors.Default
    End Sub
#End Region

#Region "Temporary Fixes"
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnLogic.Click
        ' The Logic button hands loading and showing the logic form to AppUtils.Logic.
        AppUtils.Logic.LoadLogicForm()
    End Sub

    ''' <summary>
    ''' Opens the analysis screen with metering turned off. Both metering flags are set before the
    ''' modal dialog opens and are cleared only after ShowDialog returns, so metering stays stopped
    ''' for as long as the analysis screen is open.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRTM.Click
        Dim frm As New RTMForm

        AppUtils.Comm.MeteringDisabled = True
        AppUtils.Comm.MasterStopMetering = True                     'Stop Metering

        AppUtils.FileIO.UpdateLog("Analysis Thread Created.", "")

        frm.ShowDialog(Me)
        '
        frm.Dispose()
        frm = Nothing

        ' The flags are cleared in reverse order of setting: the master stop is lifted first, then
        ' metering is re-enabled.
        AppUtils.Comm.MasterStopMetering = False
        AppUtils.Comm.MeteringDisabled = False
        AppUtils.FileIO.UpdateLog("Analysis Thread Destroyed.", "")
    End Sub

#End Region

End Class
