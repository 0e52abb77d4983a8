' Declares part of the limiter form: its WithEvents fields for text boxes, a refresh task, the
' takeover and UEL limiter objects, and a public zoom event using ZedGraph's handler signature.
' The constructor seeds the form's string fields with "0" and clears the reset flag before
' building the designer controls. It then subscribes to the runtime's language-change event and
' also calls that handler once directly. Dispose releases the designer component container before
' handing off to the base form.
Imports DECSLibrary
Imports DECSLibrary.Limiter

Imports CalnoVex.clsChartOptions
Imports CalnoVex
Imports ZedGraph
Imports CalnoVex.clsSeries
Imports vb = Microsoft.VisualBasic
Imports DecsLogic.AppLimiter
Imports DevExpress.XtraBars


Partial Public Class LimiterForm
    Inherits System.Windows.Forms.Form

    Public Event zoomevent As ZedGraph.ZedGraphControl.ZoomEventHandler

    ''' <summary>
    ''' Being WithEvents, any method in this partial class can bind to the refresh task's events
    ''' through a Handles clause.
    ''' </summary>
    Private WithEvents _RefreshThread As Refresh.RefreshTask

    Public WithEvents TakeoverOEL As AppLimiter.AppTakeoverOEL

    Public WithEvents TextBox27 As System.Windows.Forms.TextBox
    Public WithEvents TextBox29 As System.Windows.Forms.TextBox
    Public WithEvents TextBox28 As System.Windows.Forms.TextBox
    Public WithEvents uidvdtLevel As System.Windows.Forms.TextBox
    Public WithEvents TextBox24 As System.Windows.Forms.TextBox
    Public WithEvents TextBox23 As System.Windows.Forms.TextBox
    Public WithEvents TextBox25 As System.Windows.Forms.TextBox
    Public WithEvents TextBox26 As System.Windows.Forms.TextBox
    Public WithEvents TextBox30 As System.Windows.Forms.TextBox
    Public WithEvents TextBox31 As System.Windows.Forms.TextBox
    Public WithEvents TextBox40 As System.Windows.Forms.TextBox
    Public WithEvents TextBox44 As System.Windows.Forms.TextBox
    Public WithEvents TextBox47 As System.Windows.Forms.TextBox
    Public WithEvents UEL As AppLimiter.AppUEL

    ''' <summary>
    ''' The fields are set before InitializeComponent, so they already hold "0" rather than Nothing
    ''' while the designer code runs.
    ''' </summary>
    Public Sub New()
        _resetFlag = False
        _kw4_1val = "0"
        _kvar4_1val = "0"
        _kw5_1val = "0"
        _kvar5_1val = "0"
        _kw4_2val = "0"
        _kvar4_2val = "0"
        _kw5_2val = "0"
        _kvar5_2val = "0"
        InitializeComponent()
        ' The handler is subscribed and then called once directly, so it runs when the form is
        ' constructed and not only when the language later changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ml_UpdateControls()
    End Sub

    ''' <summary>
    ''' The designer components container is disposed only on the explicit path, where disposing is
    ''' True; otherwise only the base form's cleanup runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents TextBox39 As System.Windows.Forms.TextBox
    Public WithEvents TextBox37 As System.Windows.Forms.TextBox
    Public WithEvents TextBox38 As System.Windows.Forms.TextBox
    Public WithEvents TextBox36 As System.Windows.Forms.TextBox
    Public WithEvents TextBox34 As System.Windows.Forms.TextBox
    Public WithEvents TextBox35 As System.Windows.Forms.TextBox
    Public WithEvents TextBox32 As System.Windows.Forms.TextBox
    Public WithEvents TextBox33 As System.Windows.Forms.TextBox
    Public WithEvents TextBox68 As System.Windows.Forms.TextBox
    Public WithEvents TextBox69 As System.Windows.Forms.TextBox
    Public WithEvents TextBox70 As System.Windows.Forms.TextBox
    Public WithEvents TextBox71 As System.Windows.Forms.TextBox
    Public WithEvents TextBox72 As System.Windows.Forms.TextBox
    Public WithEvents TextBox73 As System.Windows.Forms.TextBox
    Public WithEvents TextBox74 As System.Windows.Forms.TextBox
    Public WithEvents TextBox75 As System.Windows.Forms.TextBox
End Class
