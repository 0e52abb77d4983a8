' Builds and tears down the form: the constructor runs designer setup, subscribes to the shared
' language-change event, calls InitControls, then creates a background worker. Dispose releases
' the designer component container before the base form. The many public WithEvents text boxes are
' fields that the designer setup fills in.
Partial Public Class PssForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, so any Handles clauses in this class bind to whichever instance is
    ''' assigned here; assigning a new instance moves them off the old one.
    ''' </summary>
    Private WithEvents _refreshThread As Refresh.RefreshTask
    Private WithEvents _pssModelHelp As HelpInfoWithImage
    Public WithEvents uiHysteresis As System.Windows.Forms.TextBox
    Public WithEvents uiThreshold As System.Windows.Forms.TextBox
    Public WithEvents TextBox81 As System.Windows.Forms.TextBox
    Public WithEvents TextBox82 As System.Windows.Forms.TextBox
    Public WithEvents txtROCThreshold As System.Windows.Forms.TextBox
    Public WithEvents txtROCUnBlock As System.Windows.Forms.TextBox
    Public WithEvents txtROCLowPass As System.Windows.Forms.TextBox
    Public WithEvents txtROCBlockTime As System.Windows.Forms.TextBox
    Public WithEvents txtROCWashOut As System.Windows.Forms.TextBox
    Public WithEvents TextBox83 As System.Windows.Forms.TextBox
    Public WithEvents TextBox89 As System.Windows.Forms.TextBox
    Public WithEvents TextBox88 As System.Windows.Forms.TextBox
    Public WithEvents TextBox87 As System.Windows.Forms.TextBox
    Public WithEvents TextBox86 As System.Windows.Forms.TextBox
    Public WithEvents TextBox85 As System.Windows.Forms.TextBox
    Public WithEvents TextBox84 As System.Windows.Forms.TextBox
    Public WithEvents TextBox90 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Stays Nothing until the constructor's last step, so anything run by InitControls cannot use
    ''' it.
    ''' </summary>
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker

    Sub New()
        InitializeComponent()
        ' Subscribed only after InitializeComponent, so the handler finds the controls already
        ' built if the event is raised.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Runs after designer setup and the event subscription.
        Call InitControls()

        ' Assigning this WithEvents field attaches any Handles clauses for the worker's events.
        backgroundWorker1 = New System.ComponentModel.BackgroundWorker()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, managed components are left alone. The container is Nothing
        ' when the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Public fields, so code outside the form can read or replace these boxes directly.
    ''' </summary>
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox33 As System.Windows.Forms.TextBox
    Public WithEvents TextBox34 As System.Windows.Forms.TextBox
    Public WithEvents TextBox20 As System.Windows.Forms.TextBox
    Public WithEvents TextBox21 As System.Windows.Forms.TextBox
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Public WithEvents TextBox15 As System.Windows.Forms.TextBox
    Public WithEvents TextBox16 As System.Windows.Forms.TextBox
    Public WithEvents TextBox17 As System.Windows.Forms.TextBox
    Public WithEvents TextBox18 As System.Windows.Forms.TextBox
    Public WithEvents TextBox19 As System.Windows.Forms.TextBox
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
End Class
