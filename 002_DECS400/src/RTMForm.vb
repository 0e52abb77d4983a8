' Holds RTMForm's designer controls (four ZedGraph plots, each with its own parameter selector,
' Y-range and filter boxes, plus DevExpress toolbars and two WinForms timers) and the constants
' and state fields that the rest of the partial class shares. Construction builds the controls
' first, then hooks the runtime's LanguageChanged event and runs ml_UpdateControls once. Teardown
' runs in reverse: Dispose frees the component container, then the base dispose raises Disposed,
' and that handler detaches the event.
Imports System
Imports System.Threading
Imports System.ComponentModel
Imports ZedGraph
Imports CalnoVex
Imports DevExpress.XtraBars
Imports System.Diagnostics
Imports System.Timers
Imports System.String


Partial Public Class RTMForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so Handles clauses can bind to them. They come in parallel
    ''' sets per graph: a title label, YMin/YMax text boxes with their labels, a filter box, a
    ''' filter label and a parameter selector.
    ''' </summary>
    Friend WithEvents lblGraph1 As System.Windows.Forms.Label
    Friend WithEvents lblGraph1YMax As System.Windows.Forms.Label
    Friend WithEvents lblGraph1YMin As System.Windows.Forms.Label
    Friend WithEvents lblParameter1 As System.Windows.Forms.Label
    Friend WithEvents lblGraph2YMax As System.Windows.Forms.Label
    Friend WithEvents lblGraph2YMin As System.Windows.Forms.Label
    Friend WithEvents lblParameter2 As System.Windows.Forms.Label
    Friend WithEvents lblGraph2 As System.Windows.Forms.Label
    Friend WithEvents lblGraph3YMax As System.Windows.Forms.Label
    Friend WithEvents lblGraph3YMin As System.Windows.Forms.Label
    Friend WithEvents lblParameter3 As System.Windows.Forms.Label
    Friend WithEvents lblGraph3 As System.Windows.Forms.Label
    Friend WithEvents lblGraph4YMax As System.Windows.Forms.Label
    Friend WithEvents lblGraph4YMin As System.Windows.Forms.Label
    Friend WithEvents lblParameter4 As System.Windows.Forms.Label
    Friend WithEvents lblGraph4 As System.Windows.Forms.Label
    Friend WithEvents lblGraph1FilterTC As System.Windows.Forms.Label
    Friend WithEvents lblGraph2FilterTC As System.Windows.Forms.Label
    Friend WithEvents lblGraph3FilterTC As System.Windows.Forms.Label
    Friend WithEvents lblGraph4FilterTC As System.Windows.Forms.Label
    Friend WithEvents lblTimePerDiv As System.Windows.Forms.Label
    Friend WithEvents uiTimePerDiv As System.Windows.Forms.ComboBox
    Friend WithEvents uiGraph1Panel As System.Windows.Forms.Panel
    Friend WithEvents uiSplitter1 As System.Windows.Forms.Splitter
    Friend WithEvents uiGraph2Panel As System.Windows.Forms.Panel
    Friend WithEvents uiSplitter2 As System.Windows.Forms.Splitter
    Friend WithEvents uiGraph3Panel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The parameter selectors for graphs 3 and 4 are plain ComboBoxes, while those for graphs 1
    ''' and 2 are CalnoVex.CustomComboBox, so code that treats all four alike can rely only on
    ''' members common to both types.
    ''' </summary>
    Friend WithEvents uiGraph3Parameter As System.Windows.Forms.ComboBox
    Friend WithEvents uiSplitter3 As System.Windows.Forms.Splitter
    Friend WithEvents uiGraph4Panel As System.Windows.Forms.Panel
    Friend WithEvents uiGraph4Parameter As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents uiGraph1YMin As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph1YMax As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph2YMin As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph2YMax As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph3YMin As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph3YMax As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph4YMin As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph4YMax As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents uiGraph1 As ZedGraph.ZedGraphControl
    Friend WithEvents uiGraph2 As ZedGraph.ZedGraphControl
    Friend WithEvents uiGraph3 As ZedGraph.ZedGraphControl
    Friend WithEvents uiGraph4 As ZedGraph.ZedGraphControl
    Friend WithEvents uiTestQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents uiGraph1Filter As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph2Filter As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph3Filter As System.Windows.Forms.TextBox
    Friend WithEvents uiGraph4Filter As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are System.Windows.Forms timers, written fully qualified because System.Timers is also
    ''' imported. They raise Tick on the UI thread, so their handlers can touch controls directly.
    ''' </summary>
    Friend WithEvents FRTestTimer As System.Windows.Forms.Timer
    Friend WithEvents RTMTimeOutTimer As System.Windows.Forms.Timer
    Friend WithEvents uiGraph1Parameter As CalnoVex.CustomComboBox
    ''' <summary>
    ''' Three separate BarManagers each own their own set of four dock controls. The BarCheckItems
    ''' below keep a checked state, unlike the plain BarButtonItems.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnStart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager2 As DevExpress.XtraBars.BarManager
    Friend WithEvents btnClear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl7 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl8 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl6 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl5 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager3 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTimePer As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGraph1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnGraph2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnGraph3 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnGraph4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnScrollGraph As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnFreqResponse As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnTimeResponse As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnStepResponse As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnMaximize As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnGraphHelp As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents uiTest As System.Windows.Forms.TextBox
    Friend WithEvents btnStartTest As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' Y-value readout labels exist only for graphs 1 and 2.
    ''' </summary>
    Friend WithEvents uiGraph1Yvalue As System.Windows.Forms.Label
    Friend WithEvents lblYvalue1 As System.Windows.Forms.Label
    Friend WithEvents uiGraph2Yvalue As System.Windows.Forms.Label
    Friend WithEvents lblYvalue2 As System.Windows.Forms.Label
    Friend WithEvents uiGraph2Parameter As CalnoVex.CustomComboBox

#Region "Class Localized Constants"

    'set the Max number of graphs
    Private Const MAXNUMBEROFGRAPHS As Integer = 2
    Private Const PTESTNDX As Integer = 31
#End Region

#Region "Class Data"

    ' RTM thread variables
    Private Const _THREAD_REFRESH_RATE As Integer = 1000 'Thread refresh rate in milliseconds
    ''' <summary>
    ''' With priority Lowest, the OS schedules this thread only after ready threads of higher
    ''' priority.
    ''' </summary>
    Private Const _THREAD_NAME As String = "RTMForm_THREAD"
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest
    Public Const TABLE As String = "RTM"

#End Region

#Region "Properties"

    Private RTMFormMode As RTMFormModeEnum

    Private _GraphDataInfo As GraphDataInfoType

    ''' <summary>
    ''' Paired flags for graphs 1 and 2. Like _CommunicationActive, they start False by default.
    ''' </summary>
    Private _PTestTimeResponse1 As Boolean
    Private _PTestTimeResponse2 As Boolean
    Private _NoSpike1 As Boolean
    Private _NoSpike2 As Boolean
    Private _TimeDivChange As Boolean

    ''' <summary>
    ''' A VB array declares its upper bound, so (2 + 1) gives indices 0 to 3, four slots, one per
    ''' ZedGraph control. Declaring the array creates no PointPairList objects, so each slot is
    ''' Nothing until assigned.
    ''' </summary>
    Private _CollectedGraphPoints(MAXNUMBEROFGRAPHS + 1) As PointPairList
    ' HMI point pair collection
    Private _GraphPoints(MAXNUMBEROFGRAPHS + 1) As PointPairList
    ' Pair of data point (x, y)
    Private _NumberofPossibleGraphs As Integer
    ''' <summary>
    ''' Starts at -1 rather than at the Integer default of 0.
    ''' </summary>
    Private _PointIndex As Integer = -1
    Private _FormActive As Boolean = False
    Private _CommunicationActive As Boolean
    Private _CurrentFRTestNumber As Integer
    ''' <summary>
    ''' Defaults to Nothing, not an empty string, until it is assigned.
    ''' </summary>
    Private _currentTestFreq As String
    Private _RTMTimeout As Boolean = False


#End Region

    ''' <summary>
    ''' InitializeComponent has to run first so that the controls exist before any handler or update
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The handler is attached before the direct call, so a language change after this point is
        ' also picked up.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' A single direct call now, so the form does not wait for the next LanguageChanged raise.
        ml_UpdateControls()
    End Sub

    ''' <summary>
    ''' Runs when the base Dispose raises Disposed. Without it the event source would keep a
    ''' delegate pointing at this form and would call ml_UpdateControls on a disposed form.
    ''' </summary>
    Private Sub RTMForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' RemoveHandler matches on the same method and target, so this removes exactly the
        ' delegate added in New.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path (disposing False), the managed components are left alone, because
        ' they may already have been finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, whatever the value of disposing. When disposing is True this also raises
        ' Disposed, which triggers RTMForm_Disposed.
        MyBase.Dispose(disposing)
    End Sub

End Class
