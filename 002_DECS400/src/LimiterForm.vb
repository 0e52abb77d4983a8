' Declares the state of a Windows Forms limiter form: four kW and four kvar values held as
' strings, a reset flag, a ready flag, settings for a background refresh thread, and its controls.
' The controls are nested tab controls and pages, ZedGraph charts, check boxes, labels and link
' labels. All controls are declared WithEvents, so event handlers elsewhere in the class can
' attach to them with Handles clauses.
Imports DECSLogic.Protection
Imports System.Threading
Imports DECS400.Refresh
Imports ZedGraph
Imports DECSLibrary.ModeData
Imports ML
Imports CalnoVex
Imports DECSLibrary


Partial Public Class LimiterForm
    Inherits System.Windows.Forms.Form

    Private _resetFlag As Boolean

    'Summing Point OEL Values
    Private _kw4_1val As String
    Private _kvar4_1val As String
    Private _kw5_1val As String
    Private _kvar5_1val As String
    ''' <summary>
    ''' The _2 fields repeat the kW/kvar layout of the _1 fields for indices 4 and 5, so a change to
    ''' one set normally needs the matching change in the other.
    ''' </summary>
    Private _kw4_2val As String
    Private _kvar4_2val As String
    Private _kw5_2val As String
    Private _kvar5_2val As String

    ''' <summary>
    ''' These three constants configure one background thread: an interval of 1000, the name it
    ''' carries, and ThreadPriority.Lowest, which lets the scheduler run other threads, including
    ''' the UI thread, ahead of it.
    ''' </summary>
    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    Private Const _THREAD_NAME As String = "LimiterForm_THREAD"
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest

    Private _ready As Boolean

    ''' <summary>
    ''' With WithEvents, assigning a new control instance to one of these fields moves any
    ''' Handles-bound handlers to that instance, so replacing a chart or check box keeps its event
    ''' wiring.
    ''' </summary>
    Friend WithEvents uiUELChart2 As ZedGraph.ZedGraphControl
    Friend WithEvents TakeoverOEL1 As ZedGraph.ZedGraphControl
    Friend WithEvents TakeoverOEL2 As ZedGraph.ZedGraphControl
    Friend WithEvents LinkLabel22 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel23 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel30 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These check boxes and charts sit beside the tab pages declared below. Renaming a field also
    ''' means renaming it in every Handles clause that refers to it.
    ''' </summary>
    Friend WithEvents chkdvdt As System.Windows.Forms.CheckBox
    Friend WithEvents chkOEL As System.Windows.Forms.CheckBox
    Friend WithEvents chkUEL As System.Windows.Forms.CheckBox
    Friend WithEvents chkSCL As System.Windows.Forms.CheckBox
    Friend WithEvents uiUELChart1 As ZedGraph.ZedGraphControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' These declarations use short type names such as TabPage and CheckBox, unlike the fully
    ''' qualified ones around them. They compile only while System.Windows.Forms resolves through an
    ''' import.
    ''' </summary>
    Friend WithEvents tabVAR As TabPage
    Friend WithEvents TabControl5 As TabControl
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents LinkLabel12 As LinkLabel
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents LinkLabel14 As LinkLabel
    Friend WithEvents chkVARL As CheckBox

    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label

    ''' <summary>
    ''' Disposing this IContainer disposes every component added to it, so anything placed in it
    ''' shares the form's dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    ''' <summary>
    ''' As a WithEvents field, the tooltip component can also have handlers bound to its events.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents tabSummingPointOEL As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPrimary As System.Windows.Forms.TabPage
    Friend WithEvents tabSecondary As System.Windows.Forms.TabPage
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel16 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The tab pages declared from here on are reached through the tab controls above. A page shows
    ''' only after it is added to one of those controls' TabPages collections.
    ''' </summary>
    Friend WithEvents tabTakeOverOEL As System.Windows.Forms.TabPage
    Friend WithEvents tabUEL As System.Windows.Forms.TabPage
    Friend WithEvents tabSCL As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
End Class
