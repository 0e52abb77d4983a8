' Holds the shared declarations of a Windows Forms main window that is split across partial class
' files. It fixes the settings of a background refresh task that runs at the lowest thread
' priority, and it sets the file-dialog filters for three settings file formats. It also declares
' the fields for the menus, the DevExpress bar and button controls, the status bar panels, the
' explorer tree and the status labels. Each control field is declared WithEvents, so any method in
' the class that carries a Handles clause for a field is hooked to that control's events whenever
' the field is assigned. No methods appear here, so this state is read and written only by the
' class's code.
#Region "Imports"
Imports System.ComponentModel
Imports System.IO
Imports Basler.DECS
Imports DECSLibrary.Enumerations
Imports DECSLibrary.Utilities
Imports DECSLibrary.ApplicationUtilities
Imports DECSLibrary.DesktopUtilities
Imports DECSLibrary.FileUtilities
Imports DECSLibrary.Constants
Imports Basler.Device
#End Region

Partial Public Class MDIMainForm
    Inherits System.Windows.Forms.Form

#Region "Constants"
    ''' <summary>
    ''' These three refresh settings are Const, so their values are substituted at compile time
    ''' wherever they are used; changing one needs a rebuild and cannot be done at run time.
    ''' </summary>
    Private Const _THREAD_REFRESH_RATE As Integer = 250
    Private Const _THREAD_NAME As String = "MDIMain_THREAD"
    ''' <summary>
    ''' ThreadPriority.Lowest lets the operating system schedule this thread after every
    ''' higher-priority thread, so the interface keeps precedence; on a busy machine the refresh can
    ''' fall behind its nominal rate.
    ''' </summary>
    Private Const _THREAD_PRIORITY As System.Threading.ThreadPriority = System.Threading.ThreadPriority.Lowest
    ''' <summary>
    ''' Each filter is a single "description|pattern" pair in FileDialog.Filter format; to offer
    ''' several formats in one dialog they must be joined with another "|", e.g.
    ''' _SETTINGS_FILE_FILTER &amp; "|" &amp; _XML_SETTINGS_FILE_FILTER gives two entries, with the
    ''' .de4 entry as FilterIndex 1.
    ''' </summary>
    Private Const _SETTINGS_FILE_FILTER As String = "DECS400 Files (*.de4)|*.de4"
    Private Const _XML_SETTINGS_FILE_FILTER As String = "DECS400 XML Files (*.xml)|*.xml"
    Private Const _TEXT_SETTINGS_FILE_FILTER As String = "DECS400 Text Files (*.txt)|*.txt"
#End Region

#Region "Variable Declarations"
    ''' <summary>
    ''' Dim at class level makes this field Private; it starts as Nothing, so any code that reads it
    ''' before assignment gets Nothing rather than an empty path.
    ''' </summary>
    Dim _screenPath As String
    ''' <summary>
    ''' Nothing until a task is created and assigned, so code that stops or queries the task must
    ''' test for Nothing first.
    ''' </summary>
    Dim _refreshThread As Refresh.MainRefreshTask
    ''' <summary>
    ''' The inline New creates the printer together with the form instance; because the field is
    ''' WithEvents, reassigning it detaches Handles handlers from the old instance and attaches them
    ''' to the new one.
    ''' </summary>
    Private WithEvents _print As AppPrinting = New AppPrinting()
    ''' <summary>
    ''' Holds the ObjectType enum's default value until it is assigned.
    ''' </summary>
    Private _ctlType As DECSLibrary.ApplicationUtilities.ObjectType
    ''' <summary>
    ''' Friend lets other code in the same assembly reach these items; WithEvents wraps each field
    ''' in a property, so every assignment rebinds the Handles handlers to the new object.
    ''' </summary>
    Friend WithEvents mnuCommConnectEthernet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMMEthernetConfigure As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMMNTPSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMM_Close As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMMChangePassword As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Left, right, bottom and top dock areas that go with BarManager1 for hosting DevExpress bars.
    ''' </summary>
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' DevExpress SimpleButton fields; each raises Click like a standard button, and that event
    ''' reaches any method with a matching Handles clause on the field.
    ''' </summary>
    Friend WithEvents sbtnConfigure As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnGain As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnLogic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnPSS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnProtection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnLimiters As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnMeter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnDataLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbtnRTM As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileConverter As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrintPrev As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AlertControl1 As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents btnSave400File As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen400File As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintToText As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintToFile As System.Windows.Forms.MenuItem
    Friend WithEvents btnTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMMNVRAMUpgrade As System.Windows.Forms.MenuItem
#End Region

#Region "Component Designer Code"
    ''' <summary>
    ''' Container that the Windows Forms designer conventionally creates to own non-visual
    ''' components such as the ToolTip and ImageList, so they can be disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents imgToolbarMain As System.Windows.Forms.ImageList
    Friend WithEvents mnuWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContext_Screens As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewNormal As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewMaximized As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewStatusBar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewExplorerBar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents ctmExplorer As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuExpandAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCollapseAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuViewMessWin As System.Windows.Forms.MenuItem
    Friend WithEvents trvExplorer As System.Windows.Forms.TreeView
    Friend WithEvents splExplorer As System.Windows.Forms.Splitter
    Friend WithEvents ttMain As System.Windows.Forms.ToolTip
    Friend WithEvents mnuWin_Cascade As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWin_ArrangeIcons As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The panel numbers in these names do not fix layout; left-to-right position follows the order
    ''' in which panels are added to a StatusBar's Panels collection.
    ''' </summary>
    Friend WithEvents stbPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents picBaslerIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents mnuSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents lblTEST_MODE_Status As System.Windows.Forms.Label
    Friend WithEvents mnuCOMM_Connect_Com0 As System.Windows.Forms.MenuItem
    Friend WithEvents lblCOMM_Status As System.Windows.Forms.Label
    Friend WithEvents mnuCOMM_Configure As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCOMM_Connect As System.Windows.Forms.MenuItem
    Friend WithEvents pnlOther As System.Windows.Forms.Panel
    Friend WithEvents splMessages As System.Windows.Forms.Splitter
    Friend WithEvents mnuToolsEventLog As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsEventLogClear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOpenSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOpenViewing As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWin_Maximize As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWin_Close As System.Windows.Forms.MenuItem
    Friend WithEvents lblALARM_Status As System.Windows.Forms.Label
    Friend WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWTile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWTHorizontal As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWTVertical As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Menu nesting is set by each item's MenuItems collection, not by the order of these
    ''' declarations, so reordering the fields does not move the menu entries.
    ''' </summary>
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem

#End Region

#Region "Module-Level Variables"

    ''File References
    Private _logicCmdFlag As Boolean


#End Region

End Class
