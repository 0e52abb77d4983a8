Imports DevExpress.XtraBars

Partial Class MDIMainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMainForm))
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuFileOpenSettings = New System.Windows.Forms.MenuItem()
        Me.mnuFileOpenDefaultScheme = New System.Windows.Forms.MenuItem()
        Me.mnuFileSave = New System.Windows.Forms.MenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.mnuFileOpenViewing = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.mnuFilePrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintToFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.mnuRecentFiles = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.mnuFileExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuViewNormal = New System.Windows.Forms.MenuItem()
        Me.mnuViewMaximized = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.mnuViewStatusBar = New System.Windows.Forms.MenuItem()
        Me.mnuViewExplorerBar = New System.Windows.Forms.MenuItem()
        Me.mnuViewMessWin = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuCOMM_Connect = New System.Windows.Forms.MenuItem()
        Me.mnuCOMM_Connect_Com0 = New System.Windows.Forms.MenuItem()
        Me.mnuCommConnectModem = New System.Windows.Forms.MenuItem()
        Me.mnuCommConnectEthernet = New System.Windows.Forms.MenuItem()
        Me.mnuCOMM_Configure = New System.Windows.Forms.MenuItem()
        Me.mnuCOMMEthernetConfigure = New System.Windows.Forms.MenuItem()
        Me.mnuCOMMNTPSettings = New System.Windows.Forms.MenuItem()
        Me.mnuCOMMChangePassword = New System.Windows.Forms.MenuItem()
        Me.mnuCOMMNVRAMUpgrade = New System.Windows.Forms.MenuItem()
        Me.mnuCOMM_Close = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuToolsDiagnostics = New System.Windows.Forms.MenuItem()
        Me.mnuToolsFirmwareUpgrade = New System.Windows.Forms.MenuItem()
        Me.mnuToolsDeviceRealTimeClock = New System.Windows.Forms.MenuItem()
        Me.mnuToolsDeviceIDSetup = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuToolsSOE = New System.Windows.Forms.MenuItem()
        Me.mnuToolsDataLog = New System.Windows.Forms.MenuItem()
        Me.mnuToolsTrending = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuToolsResetAlarms = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuToolsEventLog = New System.Windows.Forms.MenuItem()
        Me.mnuToolsEventLogClear = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.mnuToolsClearLogic = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.mnuFileConverter = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.mnuWindows = New System.Windows.Forms.MenuItem()
        Me.mnuWin_Cascade = New System.Windows.Forms.MenuItem()
        Me.mnuWTile = New System.Windows.Forms.MenuItem()
        Me.mnuWTHorizontal = New System.Windows.Forms.MenuItem()
        Me.mnuWTVertical = New System.Windows.Forms.MenuItem()
        Me.mnuWin_ArrangeIcons = New System.Windows.Forms.MenuItem()
        Me.mnuWin_Maximize = New System.Windows.Forms.MenuItem()
        Me.mnuWin_Close = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem()
        Me.mnuContext_Screens = New System.Windows.Forms.ContextMenu()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.imgToolbarMain = New System.Windows.Forms.ImageList(Me.components)
        Me.staStatus = New System.Windows.Forms.StatusBar()
        Me.stbPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.stbPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.stbPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.stbPanel4 = New System.Windows.Forms.StatusBarPanel()
        Me.ctmExplorer = New System.Windows.Forms.ContextMenu()
        Me.mnuExpandAll = New System.Windows.Forms.MenuItem()
        Me.mnuCollapseAll = New System.Windows.Forms.MenuItem()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.btnTest = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintToText = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen400File = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave400File = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintPrev = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnMeter = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnDataLog = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnRTM = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnLogic = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnPSS = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnProtection = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnLimiters = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnGain = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.sbtnConfigure = New DevExpress.XtraEditors.SimpleButton()
        Me.lblALARM_Status = New System.Windows.Forms.Label()
        Me.lblCOMM_Status = New System.Windows.Forms.Label()
        Me.lblTEST_MODE_Status = New System.Windows.Forms.Label()
        Me.picBaslerIcon = New System.Windows.Forms.PictureBox()
        Me.trvExplorer = New System.Windows.Forms.TreeView()
        Me.splExplorer = New System.Windows.Forms.Splitter()
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlOther = New System.Windows.Forms.Panel()
        Me.txtActiveGroupValues = New System.Windows.Forms.TextBox()
        Me.txtActiveGroupLabels = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtSystemAlarms = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusValues = New System.Windows.Forms.TextBox()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.txtSystemStatusLabels = New System.Windows.Forms.TextBox()
        Me.splMessages = New System.Windows.Forms.Splitter()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tmrMultiPurpose = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMeter = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.AlertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        CType(Me.stbPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOther.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.mnuWindows, Me.mnuHelp})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileOpenSettings, Me.mnuFileOpenDefaultScheme, Me.mnuFileSave, Me.mnuFileSaveAs, Me.MenuItem18, Me.mnuFileOpenViewing, Me.MenuItem22, Me.mnuFilePrint, Me.MenuItem16, Me.mnuRecentFiles, Me.MenuItem17, Me.mnuFileExit})
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        '
        'mnuFileOpenSettings
        '
        Me.mnuFileOpenSettings.Index = 0
        resources.ApplyResources(Me.mnuFileOpenSettings, "mnuFileOpenSettings")
        '
        'mnuFileOpenDefaultScheme
        '
        Me.mnuFileOpenDefaultScheme.Index = 1
        resources.ApplyResources(Me.mnuFileOpenDefaultScheme, "mnuFileOpenDefaultScheme")
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 2
        resources.ApplyResources(Me.mnuFileSave, "mnuFileSave")
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 3
        resources.ApplyResources(Me.mnuFileSaveAs, "mnuFileSaveAs")
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 4
        resources.ApplyResources(Me.MenuItem18, "MenuItem18")
        '
        'mnuFileOpenViewing
        '
        Me.mnuFileOpenViewing.Index = 5
        resources.ApplyResources(Me.mnuFileOpenViewing, "mnuFileOpenViewing")
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 6
        resources.ApplyResources(Me.MenuItem22, "MenuItem22")
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Index = 7
        Me.mnuFilePrint.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrint, Me.mnuPrintToFile})
        resources.ApplyResources(Me.mnuFilePrint, "mnuFilePrint")
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 0
        resources.ApplyResources(Me.mnuPrint, "mnuPrint")
        '
        'mnuPrintToFile
        '
        Me.mnuPrintToFile.Index = 1
        resources.ApplyResources(Me.mnuPrintToFile, "mnuPrintToFile")
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 8
        resources.ApplyResources(Me.MenuItem16, "MenuItem16")
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Index = 9
        resources.ApplyResources(Me.mnuRecentFiles, "mnuRecentFiles")
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 10
        resources.ApplyResources(Me.MenuItem17, "MenuItem17")
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 11
        resources.ApplyResources(Me.mnuFileExit, "mnuFileExit")
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewNormal, Me.mnuViewMaximized, Me.mnuSeparator, Me.MenuItem11, Me.mnuViewStatusBar, Me.mnuViewExplorerBar, Me.mnuViewMessWin})
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        '
        'mnuViewNormal
        '
        Me.mnuViewNormal.Checked = True
        Me.mnuViewNormal.Index = 0
        resources.ApplyResources(Me.mnuViewNormal, "mnuViewNormal")
        '
        'mnuViewMaximized
        '
        Me.mnuViewMaximized.Index = 1
        resources.ApplyResources(Me.mnuViewMaximized, "mnuViewMaximized")
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Index = 2
        resources.ApplyResources(Me.mnuSeparator, "mnuSeparator")
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 3
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem14, Me.MenuItem15})
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10})
        resources.ApplyResources(Me.MenuItem13, "MenuItem13")
        '
        'MenuItem9
        '
        Me.MenuItem9.Checked = True
        Me.MenuItem9.Index = 0
        resources.ApplyResources(Me.MenuItem9, "MenuItem9")
        '
        'MenuItem10
        '
        Me.MenuItem10.Checked = True
        Me.MenuItem10.Index = 1
        resources.ApplyResources(Me.MenuItem10, "MenuItem10")
        '
        'MenuItem14
        '
        Me.MenuItem14.Checked = True
        Me.MenuItem14.Index = 1
        resources.ApplyResources(Me.MenuItem14, "MenuItem14")
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        resources.ApplyResources(Me.MenuItem15, "MenuItem15")
        '
        'mnuViewStatusBar
        '
        Me.mnuViewStatusBar.Checked = True
        Me.mnuViewStatusBar.Index = 4
        resources.ApplyResources(Me.mnuViewStatusBar, "mnuViewStatusBar")
        '
        'mnuViewExplorerBar
        '
        Me.mnuViewExplorerBar.Index = 5
        resources.ApplyResources(Me.mnuViewExplorerBar, "mnuViewExplorerBar")
        '
        'mnuViewMessWin
        '
        Me.mnuViewMessWin.Index = 6
        resources.ApplyResources(Me.mnuViewMessWin, "mnuViewMessWin")
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCOMM_Connect, Me.mnuCOMM_Configure, Me.mnuCOMMEthernetConfigure, Me.mnuCOMMNTPSettings, Me.mnuCOMMChangePassword, Me.mnuCOMMNVRAMUpgrade, Me.mnuCOMM_Close})
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        '
        'mnuCOMM_Connect
        '
        Me.mnuCOMM_Connect.Index = 0
        Me.mnuCOMM_Connect.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCOMM_Connect_Com0, Me.mnuCommConnectModem, Me.mnuCommConnectEthernet})
        resources.ApplyResources(Me.mnuCOMM_Connect, "mnuCOMM_Connect")
        '
        'mnuCOMM_Connect_Com0
        '
        Me.mnuCOMM_Connect_Com0.Index = 0
        resources.ApplyResources(Me.mnuCOMM_Connect_Com0, "mnuCOMM_Connect_Com0")
        '
        'mnuCommConnectModem
        '
        Me.mnuCommConnectModem.Index = 1
        resources.ApplyResources(Me.mnuCommConnectModem, "mnuCommConnectModem")
        '
        'mnuCommConnectEthernet
        '
        Me.mnuCommConnectEthernet.Index = 2
        resources.ApplyResources(Me.mnuCommConnectEthernet, "mnuCommConnectEthernet")
        '
        'mnuCOMM_Configure
        '
        Me.mnuCOMM_Configure.Index = 1
        resources.ApplyResources(Me.mnuCOMM_Configure, "mnuCOMM_Configure")
        '
        'mnuCOMMEthernetConfigure
        '
        Me.mnuCOMMEthernetConfigure.Index = 2
        resources.ApplyResources(Me.mnuCOMMEthernetConfigure, "mnuCOMMEthernetConfigure")
        '
        'mnuCOMMNTPSettings
        '
        Me.mnuCOMMNTPSettings.Index = 3
        resources.ApplyResources(Me.mnuCOMMNTPSettings, "mnuCOMMNTPSettings")
        '
        'mnuCOMMChangePassword
        '
        Me.mnuCOMMChangePassword.Index = 4
        resources.ApplyResources(Me.mnuCOMMChangePassword, "mnuCOMMChangePassword")
        '
        'mnuCOMMNVRAMUpgrade
        '
        Me.mnuCOMMNVRAMUpgrade.Index = 5
        resources.ApplyResources(Me.mnuCOMMNVRAMUpgrade, "mnuCOMMNVRAMUpgrade")
        '
        'mnuCOMM_Close
        '
        Me.mnuCOMM_Close.Index = 6
        resources.ApplyResources(Me.mnuCOMM_Close, "mnuCOMM_Close")
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsDiagnostics, Me.mnuToolsFirmwareUpgrade, Me.mnuToolsDeviceRealTimeClock, Me.mnuToolsDeviceIDSetup, Me.MenuItem7, Me.mnuToolsSOE, Me.mnuToolsDataLog, Me.mnuToolsTrending, Me.MenuItem8, Me.mnuToolsResetAlarms, Me.MenuItem2, Me.mnuToolsEventLog, Me.MenuItem12, Me.mnuToolsClearLogic, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.mnuFileConverter, Me.MenuItem23})
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'mnuToolsDiagnostics
        '
        Me.mnuToolsDiagnostics.Index = 0
        resources.ApplyResources(Me.mnuToolsDiagnostics, "mnuToolsDiagnostics")
        '
        'mnuToolsFirmwareUpgrade
        '
        Me.mnuToolsFirmwareUpgrade.Index = 1
        resources.ApplyResources(Me.mnuToolsFirmwareUpgrade, "mnuToolsFirmwareUpgrade")
        '
        'mnuToolsDeviceRealTimeClock
        '
        Me.mnuToolsDeviceRealTimeClock.Index = 2
        resources.ApplyResources(Me.mnuToolsDeviceRealTimeClock, "mnuToolsDeviceRealTimeClock")
        '
        'mnuToolsDeviceIDSetup
        '
        Me.mnuToolsDeviceIDSetup.Index = 3
        resources.ApplyResources(Me.mnuToolsDeviceIDSetup, "mnuToolsDeviceIDSetup")
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        '
        'mnuToolsSOE
        '
        Me.mnuToolsSOE.Index = 5
        resources.ApplyResources(Me.mnuToolsSOE, "mnuToolsSOE")
        '
        'mnuToolsDataLog
        '
        Me.mnuToolsDataLog.Index = 6
        resources.ApplyResources(Me.mnuToolsDataLog, "mnuToolsDataLog")
        '
        'mnuToolsTrending
        '
        Me.mnuToolsTrending.Index = 7
        resources.ApplyResources(Me.mnuToolsTrending, "mnuToolsTrending")
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 8
        resources.ApplyResources(Me.MenuItem8, "MenuItem8")
        '
        'mnuToolsResetAlarms
        '
        Me.mnuToolsResetAlarms.Index = 9
        resources.ApplyResources(Me.mnuToolsResetAlarms, "mnuToolsResetAlarms")
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 10
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        '
        'mnuToolsEventLog
        '
        Me.mnuToolsEventLog.Index = 11
        Me.mnuToolsEventLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsEventLogClear})
        resources.ApplyResources(Me.mnuToolsEventLog, "mnuToolsEventLog")
        '
        'mnuToolsEventLogClear
        '
        Me.mnuToolsEventLogClear.Index = 0
        resources.ApplyResources(Me.mnuToolsEventLogClear, "mnuToolsEventLogClear")
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 12
        resources.ApplyResources(Me.MenuItem12, "MenuItem12")
        '
        'mnuToolsClearLogic
        '
        Me.mnuToolsClearLogic.Index = 13
        resources.ApplyResources(Me.mnuToolsClearLogic, "mnuToolsClearLogic")
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 14
        resources.ApplyResources(Me.MenuItem19, "MenuItem19")
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 15
        resources.ApplyResources(Me.MenuItem20, "MenuItem20")
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 16
        resources.ApplyResources(Me.MenuItem21, "MenuItem21")
        '
        'mnuFileConverter
        '
        Me.mnuFileConverter.Index = 17
        resources.ApplyResources(Me.mnuFileConverter, "mnuFileConverter")
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 18
        resources.ApplyResources(Me.MenuItem23, "MenuItem23")
        '
        'mnuWindows
        '
        Me.mnuWindows.Index = 4
        Me.mnuWindows.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWin_Cascade, Me.mnuWTile, Me.mnuWin_ArrangeIcons, Me.mnuWin_Maximize, Me.mnuWin_Close})
        resources.ApplyResources(Me.mnuWindows, "mnuWindows")
        '
        'mnuWin_Cascade
        '
        Me.mnuWin_Cascade.Index = 0
        resources.ApplyResources(Me.mnuWin_Cascade, "mnuWin_Cascade")
        '
        'mnuWTile
        '
        Me.mnuWTile.Index = 1
        Me.mnuWTile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWTHorizontal, Me.mnuWTVertical})
        resources.ApplyResources(Me.mnuWTile, "mnuWTile")
        '
        'mnuWTHorizontal
        '
        Me.mnuWTHorizontal.Index = 0
        resources.ApplyResources(Me.mnuWTHorizontal, "mnuWTHorizontal")
        '
        'mnuWTVertical
        '
        Me.mnuWTVertical.Index = 1
        resources.ApplyResources(Me.mnuWTVertical, "mnuWTVertical")
        '
        'mnuWin_ArrangeIcons
        '
        Me.mnuWin_ArrangeIcons.Index = 2
        resources.ApplyResources(Me.mnuWin_ArrangeIcons, "mnuWin_ArrangeIcons")
        '
        'mnuWin_Maximize
        '
        Me.mnuWin_Maximize.Index = 3
        resources.ApplyResources(Me.mnuWin_Maximize, "mnuWin_Maximize")
        '
        'mnuWin_Close
        '
        Me.mnuWin_Close.Index = 4
        resources.ApplyResources(Me.mnuWin_Close, "mnuWin_Close")
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 5
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpAbout})
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 0
        resources.ApplyResources(Me.mnuHelpAbout, "mnuHelpAbout")
        '
        'mnuContext_Screens
        '
        Me.mnuContext_Screens.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem28, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31, Me.MenuItem32, Me.MenuItem33})
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 1
        resources.ApplyResources(Me.MenuItem28, "MenuItem28")
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 2
        resources.ApplyResources(Me.MenuItem29, "MenuItem29")
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 3
        resources.ApplyResources(Me.MenuItem30, "MenuItem30")
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 4
        resources.ApplyResources(Me.MenuItem31, "MenuItem31")
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 5
        resources.ApplyResources(Me.MenuItem32, "MenuItem32")
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 6
        resources.ApplyResources(Me.MenuItem33, "MenuItem33")
        '
        'imgToolbarMain
        '
        Me.imgToolbarMain.ImageStream = CType(resources.GetObject("imgToolbarMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbarMain.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbarMain.Images.SetKeyName(0, "")
        Me.imgToolbarMain.Images.SetKeyName(1, "")
        Me.imgToolbarMain.Images.SetKeyName(2, "")
        Me.imgToolbarMain.Images.SetKeyName(3, "")
        Me.imgToolbarMain.Images.SetKeyName(4, "")
        Me.imgToolbarMain.Images.SetKeyName(5, "")
        Me.imgToolbarMain.Images.SetKeyName(6, "")
        Me.imgToolbarMain.Images.SetKeyName(7, "")
        Me.imgToolbarMain.Images.SetKeyName(8, "")
        Me.imgToolbarMain.Images.SetKeyName(9, "")
        Me.imgToolbarMain.Images.SetKeyName(10, "")
        Me.imgToolbarMain.Images.SetKeyName(11, "")
        Me.imgToolbarMain.Images.SetKeyName(12, "")
        Me.imgToolbarMain.Images.SetKeyName(13, "")
        Me.imgToolbarMain.Images.SetKeyName(14, "")
        Me.imgToolbarMain.Images.SetKeyName(15, "")
        Me.imgToolbarMain.Images.SetKeyName(16, "")
        Me.imgToolbarMain.Images.SetKeyName(17, "")
        Me.imgToolbarMain.Images.SetKeyName(18, "")
        Me.imgToolbarMain.Images.SetKeyName(19, "")
        Me.imgToolbarMain.Images.SetKeyName(20, "")
        Me.imgToolbarMain.Images.SetKeyName(21, "")
        Me.imgToolbarMain.Images.SetKeyName(22, "")
        Me.imgToolbarMain.Images.SetKeyName(23, "")
        Me.imgToolbarMain.Images.SetKeyName(24, "")
        Me.imgToolbarMain.Images.SetKeyName(25, "")
        Me.imgToolbarMain.Images.SetKeyName(26, "")
        Me.imgToolbarMain.Images.SetKeyName(27, "")
        Me.imgToolbarMain.Images.SetKeyName(28, "")
        Me.imgToolbarMain.Images.SetKeyName(29, "")
        Me.imgToolbarMain.Images.SetKeyName(30, "")
        Me.imgToolbarMain.Images.SetKeyName(31, "")
        Me.imgToolbarMain.Images.SetKeyName(32, "")
        Me.imgToolbarMain.Images.SetKeyName(33, "")
        Me.imgToolbarMain.Images.SetKeyName(34, "")
        Me.imgToolbarMain.Images.SetKeyName(35, "")
        Me.imgToolbarMain.Images.SetKeyName(36, "")
        Me.imgToolbarMain.Images.SetKeyName(37, "")
        Me.imgToolbarMain.Images.SetKeyName(38, "")
        Me.imgToolbarMain.Images.SetKeyName(39, "")
        '
        'staStatus
        '
        resources.ApplyResources(Me.staStatus, "staStatus")
        Me.staStatus.Name = "staStatus"
        Me.staStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stbPanel1, Me.stbPanel2, Me.stbPanel3, Me.stbPanel4})
        Me.staStatus.ShowPanels = True
        '
        'stbPanel1
        '
        Me.stbPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        resources.ApplyResources(Me.stbPanel1, "stbPanel1")
        '
        'stbPanel2
        '
        resources.ApplyResources(Me.stbPanel2, "stbPanel2")
        '
        'stbPanel3
        '
        resources.ApplyResources(Me.stbPanel3, "stbPanel3")
        '
        'stbPanel4
        '
        resources.ApplyResources(Me.stbPanel4, "stbPanel4")
        '
        'ctmExplorer
        '
        Me.ctmExplorer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExpandAll, Me.mnuCollapseAll})
        '
        'mnuExpandAll
        '
        Me.mnuExpandAll.Index = 0
        resources.ApplyResources(Me.mnuExpandAll, "mnuExpandAll")
        '
        'mnuCollapseAll
        '
        Me.mnuCollapseAll.Index = 1
        resources.ApplyResources(Me.mnuCollapseAll, "mnuCollapseAll")
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.SystemColors.Control
        Me.MainPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainPanel.Controls.Add(Me.btnTest)
        Me.MainPanel.Controls.Add(Me.btnPrintToText)
        Me.MainPanel.Controls.Add(Me.btnOpen400File)
        Me.MainPanel.Controls.Add(Me.btnSave400File)
        Me.MainPanel.Controls.Add(Me.btnPrintPrev)
        Me.MainPanel.Controls.Add(Me.sbtnMeter)
        Me.MainPanel.Controls.Add(Me.sbtnDataLog)
        Me.MainPanel.Controls.Add(Me.sbtnRTM)
        Me.MainPanel.Controls.Add(Me.sbtnLogic)
        Me.MainPanel.Controls.Add(Me.sbtnPSS)
        Me.MainPanel.Controls.Add(Me.sbtnProtection)
        Me.MainPanel.Controls.Add(Me.sbtnLimiters)
        Me.MainPanel.Controls.Add(Me.sbtnGain)
        Me.MainPanel.Controls.Add(Me.sbtnSettings)
        Me.MainPanel.Controls.Add(Me.sbtnConfigure)
        Me.MainPanel.Controls.Add(Me.lblALARM_Status)
        Me.MainPanel.Controls.Add(Me.lblCOMM_Status)
        Me.MainPanel.Controls.Add(Me.lblTEST_MODE_Status)
        Me.MainPanel.Controls.Add(Me.picBaslerIcon)
        resources.ApplyResources(Me.MainPanel, "MainPanel")
        Me.MainPanel.Name = "MainPanel"
        '
        'btnTest
        '
        Me.btnTest.AllowFocus = False
        Me.btnTest.Appearance.BackColor = CType(resources.GetObject("btnTest.Appearance.BackColor"), System.Drawing.Color)
        Me.btnTest.Appearance.BackColor2 = CType(resources.GetObject("btnTest.Appearance.BackColor2"), System.Drawing.Color)
        Me.btnTest.Appearance.Font = CType(resources.GetObject("btnTest.Appearance.Font"), System.Drawing.Font)
        Me.btnTest.Appearance.ForeColor = CType(resources.GetObject("btnTest.Appearance.ForeColor"), System.Drawing.Color)
        Me.btnTest.Appearance.Options.UseBackColor = True
        Me.btnTest.Appearance.Options.UseFont = True
        Me.btnTest.Appearance.Options.UseForeColor = True
        Me.btnTest.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnTest.CausesValidation = False
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Tag = ""
        '
        'btnPrintToText
        '
        Me.btnPrintToText.Appearance.BackColor = CType(resources.GetObject("btnPrintToText.Appearance.BackColor"), System.Drawing.Color)
        Me.btnPrintToText.Appearance.BackColor2 = CType(resources.GetObject("btnPrintToText.Appearance.BackColor2"), System.Drawing.Color)
        Me.btnPrintToText.Appearance.Options.UseBackColor = True
        Me.btnPrintToText.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnPrintToText.Image = CType(resources.GetObject("btnPrintToText.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.btnPrintToText, "btnPrintToText")
        Me.btnPrintToText.Name = "btnPrintToText"
        Me.btnPrintToText.Tag = "Print"
        '
        'btnOpen400File
        '
        Me.btnOpen400File.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnOpen400File.Image = CType(resources.GetObject("btnOpen400File.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.btnOpen400File, "btnOpen400File")
        Me.btnOpen400File.Name = "btnOpen400File"
        Me.btnOpen400File.Tag = "Open"
        '
        'btnSave400File
        '
        Me.btnSave400File.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnSave400File.Image = CType(resources.GetObject("btnSave400File.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.btnSave400File, "btnSave400File")
        Me.btnSave400File.Name = "btnSave400File"
        Me.btnSave400File.Tag = "Save"
        '
        'btnPrintPrev
        '
        Me.btnPrintPrev.Appearance.BackColor = CType(resources.GetObject("btnPrintPrev.Appearance.BackColor"), System.Drawing.Color)
        Me.btnPrintPrev.Appearance.BackColor2 = CType(resources.GetObject("btnPrintPrev.Appearance.BackColor2"), System.Drawing.Color)
        Me.btnPrintPrev.Appearance.Options.UseBackColor = True
        Me.btnPrintPrev.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnPrintPrev.Image = CType(resources.GetObject("btnPrintPrev.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.btnPrintPrev, "btnPrintPrev")
        Me.btnPrintPrev.Name = "btnPrintPrev"
        Me.btnPrintPrev.Tag = "Print"
        '
        'sbtnMeter
        '
        Me.sbtnMeter.Appearance.BackColor = CType(resources.GetObject("sbtnMeter.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnMeter.Appearance.BackColor2 = CType(resources.GetObject("sbtnMeter.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnMeter.Appearance.Font = CType(resources.GetObject("sbtnMeter.Appearance.Font"), System.Drawing.Font)
        Me.sbtnMeter.Appearance.ForeColor = CType(resources.GetObject("sbtnMeter.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnMeter.Appearance.Options.UseBackColor = True
        Me.sbtnMeter.Appearance.Options.UseFont = True
        Me.sbtnMeter.Appearance.Options.UseForeColor = True
        Me.sbtnMeter.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnMeter, "sbtnMeter")
        Me.sbtnMeter.Name = "sbtnMeter"
        Me.sbtnMeter.Tag = "Meterform"
        '
        'sbtnDataLog
        '
        Me.sbtnDataLog.Appearance.BackColor = CType(resources.GetObject("sbtnDataLog.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnDataLog.Appearance.BackColor2 = CType(resources.GetObject("sbtnDataLog.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnDataLog.Appearance.Font = CType(resources.GetObject("sbtnDataLog.Appearance.Font"), System.Drawing.Font)
        Me.sbtnDataLog.Appearance.ForeColor = CType(resources.GetObject("sbtnDataLog.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnDataLog.Appearance.Options.UseBackColor = True
        Me.sbtnDataLog.Appearance.Options.UseFont = True
        Me.sbtnDataLog.Appearance.Options.UseForeColor = True
        Me.sbtnDataLog.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnDataLog, "sbtnDataLog")
        Me.sbtnDataLog.Name = "sbtnDataLog"
        Me.sbtnDataLog.Tag = "DataLogform"
        '
        'sbtnRTM
        '
        Me.sbtnRTM.AllowFocus = False
        Me.sbtnRTM.Appearance.BackColor = CType(resources.GetObject("sbtnRTM.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnRTM.Appearance.BackColor2 = CType(resources.GetObject("sbtnRTM.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnRTM.Appearance.Font = CType(resources.GetObject("sbtnRTM.Appearance.Font"), System.Drawing.Font)
        Me.sbtnRTM.Appearance.ForeColor = CType(resources.GetObject("sbtnRTM.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnRTM.Appearance.Options.UseBackColor = True
        Me.sbtnRTM.Appearance.Options.UseFont = True
        Me.sbtnRTM.Appearance.Options.UseForeColor = True
        Me.sbtnRTM.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.sbtnRTM.CausesValidation = False
        resources.ApplyResources(Me.sbtnRTM, "sbtnRTM")
        Me.sbtnRTM.Name = "sbtnRTM"
        Me.sbtnRTM.Tag = ""
        '
        'sbtnLogic
        '
        Me.sbtnLogic.AllowFocus = False
        Me.sbtnLogic.Appearance.BackColor = CType(resources.GetObject("sbtnLogic.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnLogic.Appearance.BackColor2 = CType(resources.GetObject("sbtnLogic.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnLogic.Appearance.Font = CType(resources.GetObject("sbtnLogic.Appearance.Font"), System.Drawing.Font)
        Me.sbtnLogic.Appearance.ForeColor = CType(resources.GetObject("sbtnLogic.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnLogic.Appearance.Options.UseBackColor = True
        Me.sbtnLogic.Appearance.Options.UseFont = True
        Me.sbtnLogic.Appearance.Options.UseForeColor = True
        Me.sbtnLogic.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.sbtnLogic.CausesValidation = False
        resources.ApplyResources(Me.sbtnLogic, "sbtnLogic")
        Me.sbtnLogic.Name = "sbtnLogic"
        Me.sbtnLogic.Tag = ""
        '
        'sbtnPSS
        '
        Me.sbtnPSS.Appearance.BackColor = CType(resources.GetObject("sbtnPSS.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnPSS.Appearance.BackColor2 = CType(resources.GetObject("sbtnPSS.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnPSS.Appearance.Font = CType(resources.GetObject("sbtnPSS.Appearance.Font"), System.Drawing.Font)
        Me.sbtnPSS.Appearance.ForeColor = CType(resources.GetObject("sbtnPSS.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnPSS.Appearance.Options.UseBackColor = True
        Me.sbtnPSS.Appearance.Options.UseFont = True
        Me.sbtnPSS.Appearance.Options.UseForeColor = True
        Me.sbtnPSS.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnPSS, "sbtnPSS")
        Me.sbtnPSS.Name = "sbtnPSS"
        Me.sbtnPSS.Tag = "PssForm"
        '
        'sbtnProtection
        '
        Me.sbtnProtection.AllowFocus = False
        Me.sbtnProtection.Appearance.BackColor = CType(resources.GetObject("sbtnProtection.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnProtection.Appearance.BackColor2 = CType(resources.GetObject("sbtnProtection.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnProtection.Appearance.Font = CType(resources.GetObject("sbtnProtection.Appearance.Font"), System.Drawing.Font)
        Me.sbtnProtection.Appearance.ForeColor = CType(resources.GetObject("sbtnProtection.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnProtection.Appearance.Options.UseBackColor = True
        Me.sbtnProtection.Appearance.Options.UseFont = True
        Me.sbtnProtection.Appearance.Options.UseForeColor = True
        Me.sbtnProtection.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnProtection, "sbtnProtection")
        Me.sbtnProtection.Name = "sbtnProtection"
        Me.sbtnProtection.Tag = "Protection"
        '
        'sbtnLimiters
        '
        Me.sbtnLimiters.Appearance.BackColor = CType(resources.GetObject("sbtnLimiters.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnLimiters.Appearance.BackColor2 = CType(resources.GetObject("sbtnLimiters.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnLimiters.Appearance.Font = CType(resources.GetObject("sbtnLimiters.Appearance.Font"), System.Drawing.Font)
        Me.sbtnLimiters.Appearance.ForeColor = CType(resources.GetObject("sbtnLimiters.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnLimiters.Appearance.Options.UseBackColor = True
        Me.sbtnLimiters.Appearance.Options.UseFont = True
        Me.sbtnLimiters.Appearance.Options.UseForeColor = True
        Me.sbtnLimiters.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnLimiters, "sbtnLimiters")
        Me.sbtnLimiters.Name = "sbtnLimiters"
        Me.sbtnLimiters.Tag = "Limiterform"
        '
        'sbtnGain
        '
        Me.sbtnGain.Appearance.BackColor = CType(resources.GetObject("sbtnGain.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnGain.Appearance.BackColor2 = CType(resources.GetObject("sbtnGain.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnGain.Appearance.Font = CType(resources.GetObject("sbtnGain.Appearance.Font"), System.Drawing.Font)
        Me.sbtnGain.Appearance.ForeColor = CType(resources.GetObject("sbtnGain.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnGain.Appearance.Options.UseBackColor = True
        Me.sbtnGain.Appearance.Options.UseFont = True
        Me.sbtnGain.Appearance.Options.UseForeColor = True
        Me.sbtnGain.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnGain, "sbtnGain")
        Me.sbtnGain.Name = "sbtnGain"
        Me.sbtnGain.Tag = "GainForm"
        '
        'sbtnSettings
        '
        Me.sbtnSettings.Appearance.BackColor = CType(resources.GetObject("sbtnSettings.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnSettings.Appearance.BackColor2 = CType(resources.GetObject("sbtnSettings.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnSettings.Appearance.Font = CType(resources.GetObject("sbtnSettings.Appearance.Font"), System.Drawing.Font)
        Me.sbtnSettings.Appearance.ForeColor = CType(resources.GetObject("sbtnSettings.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnSettings.Appearance.Options.UseBackColor = True
        Me.sbtnSettings.Appearance.Options.UseFont = True
        Me.sbtnSettings.Appearance.Options.UseForeColor = True
        Me.sbtnSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnSettings, "sbtnSettings")
        Me.sbtnSettings.Name = "sbtnSettings"
        Me.sbtnSettings.Tag = "SettingsAdjustForm"
        '
        'sbtnConfigure
        '
        Me.sbtnConfigure.Appearance.BackColor = CType(resources.GetObject("sbtnConfigure.Appearance.BackColor"), System.Drawing.Color)
        Me.sbtnConfigure.Appearance.BackColor2 = CType(resources.GetObject("sbtnConfigure.Appearance.BackColor2"), System.Drawing.Color)
        Me.sbtnConfigure.Appearance.Font = CType(resources.GetObject("sbtnConfigure.Appearance.Font"), System.Drawing.Font)
        Me.sbtnConfigure.Appearance.ForeColor = CType(resources.GetObject("sbtnConfigure.Appearance.ForeColor"), System.Drawing.Color)
        Me.sbtnConfigure.Appearance.Options.UseBackColor = True
        Me.sbtnConfigure.Appearance.Options.UseFont = True
        Me.sbtnConfigure.Appearance.Options.UseForeColor = True
        Me.sbtnConfigure.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        resources.ApplyResources(Me.sbtnConfigure, "sbtnConfigure")
        Me.sbtnConfigure.Name = "sbtnConfigure"
        Me.sbtnConfigure.Tag = "SysConfigForm"
        '
        'lblALARM_Status
        '
        resources.ApplyResources(Me.lblALARM_Status, "lblALARM_Status")
        Me.lblALARM_Status.BackColor = System.Drawing.Color.Red
        Me.lblALARM_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblALARM_Status.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblALARM_Status.ForeColor = System.Drawing.Color.Yellow
        Me.lblALARM_Status.Name = "lblALARM_Status"
        '
        'lblCOMM_Status
        '
        resources.ApplyResources(Me.lblCOMM_Status, "lblCOMM_Status")
        Me.lblCOMM_Status.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblCOMM_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOMM_Status.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCOMM_Status.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblCOMM_Status.Name = "lblCOMM_Status"
        '
        'lblTEST_MODE_Status
        '
        resources.ApplyResources(Me.lblTEST_MODE_Status, "lblTEST_MODE_Status")
        Me.lblTEST_MODE_Status.BackColor = System.Drawing.Color.Yellow
        Me.lblTEST_MODE_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTEST_MODE_Status.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTEST_MODE_Status.ForeColor = System.Drawing.Color.Green
        Me.lblTEST_MODE_Status.Name = "lblTEST_MODE_Status"
        '
        'picBaslerIcon
        '
        Me.picBaslerIcon.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.picBaslerIcon, "picBaslerIcon")
        Me.picBaslerIcon.Name = "picBaslerIcon"
        Me.picBaslerIcon.TabStop = False
        Me.ttMain.SetToolTip(Me.picBaslerIcon, resources.GetString("picBaslerIcon.ToolTip"))
        '
        'trvExplorer
        '
        Me.trvExplorer.ContextMenu = Me.ctmExplorer
        resources.ApplyResources(Me.trvExplorer, "trvExplorer")
        Me.trvExplorer.HideSelection = False
        Me.trvExplorer.HotTracking = True
        Me.trvExplorer.ItemHeight = 16
        Me.trvExplorer.Name = "trvExplorer"
        Me.trvExplorer.PathSeparator = "|"
        '
        'splExplorer
        '
        resources.ApplyResources(Me.splExplorer, "splExplorer")
        Me.splExplorer.Name = "splExplorer"
        Me.splExplorer.TabStop = False
        '
        'pnlOther
        '
        resources.ApplyResources(Me.pnlOther, "pnlOther")
        Me.pnlOther.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOther.Controls.Add(Me.txtActiveGroupValues)
        Me.pnlOther.Controls.Add(Me.txtActiveGroupLabels)
        Me.pnlOther.Controls.Add(Me.LinkLabel1)
        Me.pnlOther.Controls.Add(Me.txtSystemAlarms)
        Me.pnlOther.Controls.Add(Me.txtSystemStatusValues)
        Me.pnlOther.Controls.Add(Me.LinkLabel13)
        Me.pnlOther.Controls.Add(Me.LinkLabel19)
        Me.pnlOther.Controls.Add(Me.txtSystemStatusLabels)
        Me.pnlOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlOther.Name = "pnlOther"
        '
        'txtActiveGroupValues
        '
        Me.txtActiveGroupValues.BackColor = System.Drawing.Color.Black
        Me.txtActiveGroupValues.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtActiveGroupValues, "txtActiveGroupValues")
        Me.txtActiveGroupValues.ForeColor = System.Drawing.Color.SkyBlue
        Me.txtActiveGroupValues.Name = "txtActiveGroupValues"
        Me.txtActiveGroupValues.ReadOnly = True
        '
        'txtActiveGroupLabels
        '
        Me.txtActiveGroupLabels.BackColor = System.Drawing.SystemColors.Control
        Me.txtActiveGroupLabels.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtActiveGroupLabels, "txtActiveGroupLabels")
        Me.txtActiveGroupLabels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtActiveGroupLabels.Name = "txtActiveGroupLabels"
        Me.txtActiveGroupLabels.ReadOnly = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'txtSystemAlarms
        '
        resources.ApplyResources(Me.txtSystemAlarms, "txtSystemAlarms")
        Me.txtSystemAlarms.BackColor = System.Drawing.Color.Black
        Me.txtSystemAlarms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSystemAlarms.ForeColor = System.Drawing.Color.Red
        Me.txtSystemAlarms.Name = "txtSystemAlarms"
        Me.txtSystemAlarms.ReadOnly = True
        '
        'txtSystemStatusValues
        '
        Me.txtSystemStatusValues.BackColor = System.Drawing.Color.Black
        Me.txtSystemStatusValues.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSystemStatusValues, "txtSystemStatusValues")
        Me.txtSystemStatusValues.ForeColor = System.Drawing.Color.SkyBlue
        Me.txtSystemStatusValues.Name = "txtSystemStatusValues"
        Me.txtSystemStatusValues.ReadOnly = True
        '
        'LinkLabel13
        '
        Me.LinkLabel13.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel13, "LinkLabel13")
        Me.LinkLabel13.BackColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel13.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel13.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.UseCompatibleTextRendering = True
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'LinkLabel19
        '
        Me.LinkLabel19.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel19, "LinkLabel19")
        Me.LinkLabel19.BackColor = System.Drawing.Color.Red
        Me.LinkLabel19.ForeColor = System.Drawing.Color.Yellow
        Me.LinkLabel19.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel19.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabel19.Name = "LinkLabel19"
        Me.LinkLabel19.TabStop = True
        Me.LinkLabel19.UseCompatibleTextRendering = True
        Me.LinkLabel19.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'txtSystemStatusLabels
        '
        Me.txtSystemStatusLabels.BackColor = System.Drawing.SystemColors.Control
        Me.txtSystemStatusLabels.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSystemStatusLabels, "txtSystemStatusLabels")
        Me.txtSystemStatusLabels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSystemStatusLabels.Name = "txtSystemStatusLabels"
        Me.txtSystemStatusLabels.ReadOnly = True
        '
        'splMessages
        '
        resources.ApplyResources(Me.splMessages, "splMessages")
        Me.splMessages.Name = "splMessages"
        Me.splMessages.TabStop = False
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider, "ErrorProvider")
        '
        'tmrMultiPurpose
        '
        Me.tmrMultiPurpose.Interval = 1
        '
        'tmrMeter
        '
        Me.tmrMeter.Interval = 1250
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1})
        Me.BarManager1.MaxItemId = 1
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'MDIMainForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splMessages)
        Me.Controls.Add(Me.pnlOther)
        Me.Controls.Add(Me.splExplorer)
        Me.Controls.Add(Me.trvExplorer)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.staStatus)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IsMdiContainer = True
        Me.Menu = Me.mnuMain
        Me.Name = "MDIMainForm"
        CType(Me.stbPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOther.ResumeLayout(False)
        Me.pnlOther.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
