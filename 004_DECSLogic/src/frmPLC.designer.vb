<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPLC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPLC))
        Me.FileMenu = New System.Windows.Forms.ContextMenu()
        Me.MenuFileOpen = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuFileSave = New System.Windows.Forms.MenuItem()
        Me.MenuFileSaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuFilePrint = New System.Windows.Forms.MenuItem()
        Me.MenuFilePrintPreview = New System.Windows.Forms.MenuItem()
        Me.MenuFilePrintToFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuFileExit = New System.Windows.Forms.MenuItem()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.StatusMessage = New System.Windows.Forms.StatusBarPanel()
        Me.uiClearSource = New System.Windows.Forms.Button()
        Me.uiAddLogic = New System.Windows.Forms.Button()
        Me.UcDestination = New DECSLogic.ucInputOutput()
        Me.UcSource = New DECSLogic.ucInputOutput()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.bbFile = New DevExpress.XtraBars.BarSubItem()
        Me.bOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.bSave = New DevExpress.XtraBars.BarButtonItem()
        Me.bSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.bPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.bExit = New DevExpress.XtraBars.BarButtonItem()
        Me.bbOpenFile = New DevExpress.XtraBars.BarButtonItem()
        Me.bbSaveFile = New DevExpress.XtraBars.BarButtonItem()
        Me.bbPrintFile = New DevExpress.XtraBars.BarButtonItem()
        Me.bbRemoveLogic = New DevExpress.XtraBars.BarButtonItem()
        Me.bbViewLogic = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.StatusMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FileMenu
        '
        Me.FileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFileOpen, Me.MenuItem6, Me.MenuFileSave, Me.MenuFileSaveAs, Me.MenuItem2, Me.MenuFilePrint, Me.MenuFilePrintPreview, Me.MenuFilePrintToFile, Me.MenuItem5, Me.MenuFileExit})
        '
        'MenuFileOpen
        '
        Me.MenuFileOpen.Index = 0
        resources.ApplyResources(Me.MenuFileOpen, "MenuFileOpen")
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'MenuFileSave
        '
        Me.MenuFileSave.Index = 2
        resources.ApplyResources(Me.MenuFileSave, "MenuFileSave")
        '
        'MenuFileSaveAs
        '
        Me.MenuFileSaveAs.Index = 3
        resources.ApplyResources(Me.MenuFileSaveAs, "MenuFileSaveAs")
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        '
        'MenuFilePrint
        '
        Me.MenuFilePrint.Index = 5
        resources.ApplyResources(Me.MenuFilePrint, "MenuFilePrint")
        '
        'MenuFilePrintPreview
        '
        Me.MenuFilePrintPreview.Index = 6
        resources.ApplyResources(Me.MenuFilePrintPreview, "MenuFilePrintPreview")
        '
        'MenuFilePrintToFile
        '
        Me.MenuFilePrintToFile.Index = 7
        resources.ApplyResources(Me.MenuFilePrintToFile, "MenuFilePrintToFile")
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'MenuFileExit
        '
        Me.MenuFileExit.Index = 9
        resources.ApplyResources(Me.MenuFileExit, "MenuFileExit")
        '
        'StatusBar
        '
        resources.ApplyResources(Me.StatusBar, "StatusBar")
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusMessage})
        Me.StatusBar.ShowPanels = True
        '
        'StatusMessage
        '
        Me.StatusMessage.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        resources.ApplyResources(Me.StatusMessage, "StatusMessage")
        '
        'uiClearSource
        '
        resources.ApplyResources(Me.uiClearSource, "uiClearSource")
        Me.uiClearSource.Name = "uiClearSource"
        '
        'uiAddLogic
        '
        resources.ApplyResources(Me.uiAddLogic, "uiAddLogic")
        Me.uiAddLogic.Name = "uiAddLogic"
        '
        'UcDestination
        '
        resources.ApplyResources(Me.UcDestination, "UcDestination")
        Me.UcDestination.Name = "UcDestination"
        '
        'UcSource
        '
        resources.ApplyResources(Me.UcSource, "UcSource")
        Me.UcSource.Name = "UcSource"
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
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbOpenFile, Me.bbFile, Me.bOpen, Me.bSave, Me.bSaveAs, Me.bPrint, Me.bExit, Me.bbSaveFile, Me.bbPrintFile, Me.bbRemoveLogic, Me.bbViewLogic})
        Me.BarManager1.MaxItemId = 15
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbOpenFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbSaveFile), New DevExpress.XtraBars.LinkPersistInfo(Me.bbPrintFile), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle), DevExpress.XtraBars.BarLinkUserDefines), Me.bbRemoveLogic, "Caption", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.bbViewLogic, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar1, "Bar1")
        '
        'bbFile
        '
        resources.ApplyResources(Me.bbFile, "bbFile")
        Me.bbFile.Id = 1
        Me.bbFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.bSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bSaveAs), New DevExpress.XtraBars.LinkPersistInfo(Me.bPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bExit, True)})
        Me.bbFile.Name = "bbFile"
        '
        'bOpen
        '
        resources.ApplyResources(Me.bOpen, "bOpen")
        Me.bOpen.Id = 2
        Me.bOpen.Name = "bOpen"
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Id = 3
        Me.bSave.Name = "bSave"
        '
        'bSaveAs
        '
        resources.ApplyResources(Me.bSaveAs, "bSaveAs")
        Me.bSaveAs.Id = 4
        Me.bSaveAs.Name = "bSaveAs"
        '
        'bPrint
        '
        resources.ApplyResources(Me.bPrint, "bPrint")
        Me.bPrint.Id = 5
        Me.bPrint.Name = "bPrint"
        '
        'bExit
        '
        resources.ApplyResources(Me.bExit, "bExit")
        Me.bExit.Id = 7
        Me.bExit.Name = "bExit"
        '
        'bbOpenFile
        '
        resources.ApplyResources(Me.bbOpenFile, "bbOpenFile")
        Me.bbOpenFile.Glyph = CType(resources.GetObject("bbOpenFile.Glyph"), System.Drawing.Image)
        Me.bbOpenFile.Id = 0
        Me.bbOpenFile.Name = "bbOpenFile"
        '
        'bbSaveFile
        '
        resources.ApplyResources(Me.bbSaveFile, "bbSaveFile")
        Me.bbSaveFile.Glyph = CType(resources.GetObject("bbSaveFile.Glyph"), System.Drawing.Image)
        Me.bbSaveFile.Id = 8
        Me.bbSaveFile.Name = "bbSaveFile"
        '
        'bbPrintFile
        '
        resources.ApplyResources(Me.bbPrintFile, "bbPrintFile")
        Me.bbPrintFile.Glyph = CType(resources.GetObject("bbPrintFile.Glyph"), System.Drawing.Image)
        Me.bbPrintFile.Id = 9
        Me.bbPrintFile.Name = "bbPrintFile"
        '
        'bbRemoveLogic
        '
        resources.ApplyResources(Me.bbRemoveLogic, "bbRemoveLogic")
        Me.bbRemoveLogic.Glyph = CType(resources.GetObject("bbRemoveLogic.Glyph"), System.Drawing.Image)
        Me.bbRemoveLogic.Id = 11
        Me.bbRemoveLogic.Name = "bbRemoveLogic"
        '
        'bbViewLogic
        '
        resources.ApplyResources(Me.bbViewLogic, "bbViewLogic")
        Me.bbViewLogic.Id = 12
        Me.bbViewLogic.Name = "bbViewLogic"
        '
        'RepositoryItemButtonEdit1
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit1, "RepositoryItemButtonEdit1")
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'frmPLC
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiAddLogic)
        Me.Controls.Add(Me.uiClearSource)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.UcSource)
        Me.Controls.Add(Me.UcDestination)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPLC"
        CType(Me.StatusMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents bbFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbOpenFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbSaveFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbPrintFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbRemoveLogic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbViewLogic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents UcDestination As DECSLogic.ucInputOutput
    Friend WithEvents UcSource As DECSLogic.ucInputOutput
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatusMessage As System.Windows.Forms.StatusBarPanel
    Friend WithEvents FileMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilePrintToFile As System.Windows.Forms.MenuItem
    Friend WithEvents uiClearSource As System.Windows.Forms.Button
    Friend WithEvents uiAddLogic As System.Windows.Forms.Button
End Class
