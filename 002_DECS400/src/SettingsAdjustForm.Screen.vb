' Code-behind for the settings form: it manages the window's lifetime, runs two background refresh
' tasks over the tab pages, and switches groups of controls on or off for different device states.
' The Load handler builds both tasks, a 250 ms one in _refreshThread and a 1000 ms one in
' _settingsformThread, then names them, lowers their priority and starts them. A close message
' only hides the window, so the form instance and its task fields persist between showings.
' InitConrolsByCC and reInitControlsByCC are mirror images, and UnderfrequencySettingsEnabled and
' EnableLimiterSettings drive the underfrequency and volts/Hz limiter controls.
Imports AppObjects
Imports Basler.Utilities
Imports DECS400.AppLimiter
Imports System.ComponentModel
Imports System.Threading

Partial Public Class SettingsAdjustForm
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox28 As System.Windows.Forms.TextBox
    Public WithEvents TextBox29 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents TextBox70 As System.Windows.Forms.TextBox
    Public WithEvents TextBox40 As System.Windows.Forms.TextBox
    Public WithEvents TextBox39 As System.Windows.Forms.TextBox
    Public WithEvents TextBox38 As System.Windows.Forms.TextBox
    Public WithEvents TextBox37 As System.Windows.Forms.TextBox
    Public WithEvents TextBox36 As System.Windows.Forms.TextBox
    Public WithEvents TextBox35 As System.Windows.Forms.TextBox
    Public WithEvents TextBox34 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Message 16 is WM_CLOSE, so Alt+F4 or the close box only sets Visible to False and the form
    ''' is never disposed this way; every other message is passed to the base handler unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = 16 Then
            ' When form receives CLOSE message (even if triggered by alt+F4) just hide form
            Me.Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Both accessors use _refreshThread, which this file assigns only in the Load handler, so
    ''' using the property before Load raises a null reference.
    ''' </summary>
    Public Property RefreshThreadPauseTask As Boolean
        Get
            Return _refreshThread.PauseTask
        End Get
        Set(value As Boolean)
            _refreshThread.PauseTask = value
        End Set
    End Property

    ''' <summary>
    ''' This handles TaskCompleted from the 1000 ms settings task, not from _refreshThread. Clearing
    ''' PauseTask here means a pause set on that task lasts only until it reports completion.
    ''' </summary>
    Private Sub _RefreshThread_TaskCompleted() Handles _settingsformThread.TaskCompleted
        _settingsformThread.PauseTask = False
    End Sub

    ''' <summary>
    ''' The two groups always end in opposite states: state=True enables the underfrequency controls
    ''' and disables the volts/Hz limiters, and state=False, for example, disables uiCornerFrequency
    ''' and enables uiVoltsHzHighLimiter.
    ''' </summary>
    Public Sub UnderfrequencySettingsEnabled(ByVal state As Boolean)
        LinkLabelUF.Enabled = state
        uiCornerFrequency.Enabled = state
        uiSlope.Enabled = state
        lblCornerFrequency.Enabled = state
        lblSlope.Enabled = state

        LinkLabelVHZ.Enabled = Not state
        uiVoltsHzHighLimiter.Enabled = Not state
        uiVoltsHzLowLimiter.Enabled = Not state
        uiVoltsHzTimeLimiter.Enabled = Not state
        lblVHzHighLimiter.Enabled = Not state
        lblVHzLowLimiter.Enabled = Not state
        lblVHzTimeLimiter.Enabled = Not state

    End Sub


    ''' <summary>
    ''' Any exception is logged with its stack trace and the remaining steps are skipped. If the
    ''' icon lookup throws, for example, neither refresh task is created or started.
    ''' </summary>
    Private Sub frmSettingsAdjust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")
            ' InitControls runs before the tasks exist, so controls are set up before any refresh
            ' reaches the tab pages.
            InitControls()

            _refreshThread = New Refresh.RefreshTask(Me, tabMain.TabPages, 250)
            _settingsformThread = New Refresh.SettingFormRefreshTask(Me, tabMain.TabPages, 1000)
            ' Name and priority are set before Start, while the thread has not begun running.
            _settingsformThread.Thread.Name = _STHREAD_NAME
            _settingsformThread.Thread.Priority = System.Threading.ThreadPriority.Lowest
            _settingsformThread.Start()

            _refreshThread.Thread.Name = _THREAD_NAME
            _refreshThread.Thread.Priority = System.Threading.ThreadPriority.Lowest
            ' Only the 250 ms task is given UseDelayAfterTaskComplete; the settings task keeps its
            ' default.
            _refreshThread.UseDelayAfterTaskComplete = True
            _refreshThread.Start()


        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both the rate boxes and the enable checkboxes are disabled here, but EnableControlsCC7
    ''' re-enables only the checkboxes, so the rate boxes stay disabled after that pair of calls.
    ''' </summary>
    Public Sub DisableControlsCC7()
        txtAVRPre1Rate.Enabled = False
        txtAVRPre2Rate.Enabled = False
        txtFCRPre1Rate.Enabled = False
        txtFCRPre2Rate.Enabled = False
        txtFVRPre1Rate.Enabled = False
        txtFVRPre2Rate.Enabled = False
        txtPFPre1Rate.Enabled = False
        txtPFPre2Rate.Enabled = False
        txtVARPre1Rate.Enabled = False
        txtVARPre2Rate.Enabled = False

        chkAVRPre1Enable.Enabled = False
        chkAVRPre2Enable.Enabled = False
        chkFCRPre1Enable.Enabled = False
        chkFCRPre2Enable.Enabled = False
        chkFVRPre1Enable.Enabled = False
        chkFVRPre2Enable.Enabled = False
        chkPFPre1Enable.Enabled = False
        chkPFPre2Enable.Enabled = False
        chkVARPre1Enable.Enabled = False
        chkVARPre2Enable.Enabled = False
    End Sub

    Public Sub EnableControlsCC7()
        chkAVRPre1Enable.Enabled = True
        chkAVRPre2Enable.Enabled = True
        chkFCRPre1Enable.Enabled = True
        chkFCRPre2Enable.Enabled = True
        chkFVRPre1Enable.Enabled = True
        chkFVRPre2Enable.Enabled = True
        chkPFPre1Enable.Enabled = True
        chkPFPre2Enable.Enabled = True
        chkVARPre1Enable.Enabled = True
        chkVARPre2Enable.Enabled = True
    End Sub

    Public Sub InitConrolsByCC()
        ' When not connected this method changes nothing, leaving whatever state the controls
        ' already had.
        If AppUtils.Comm.IsConnected Then
            linklabelActivePower.Enabled = False
            TextBox28.Enabled = False
            Label36.Enabled = False
            TextBox70.Visible = False
            TextBox34.Visible = False
            TextBox70.Enabled = False
            TextBox34.Enabled = False

            TextBox2.Visible = True
            TextBox29.Visible = True
            TextBox2.Enabled = True
            TextBox29.Enabled = True
            ' These are the default positions; the culture checks below may move the two boxes.
            TextBox2.Location = New Point(5, 78)
            TextBox29.Location = New Point(5, 104)

            tabAVR_FCR.Text = "AVR/FCR"

            LinkLabel7.Enabled = False
            TextBox35.Enabled = False
            TextBox36.Enabled = False
            TextBox37.Enabled = False
            TextBox38.Enabled = False
            TextBox39.Enabled = False
            TextBox40.Enabled = False
            Label37.Enabled = False
            Label43.Enabled = False
            Label44.Enabled = False
            Label45.Enabled = False
            Label46.Enabled = False
            Label47.Enabled = False
            Label48.Enabled = False
            Label49.Enabled = False
            Label166.Enabled = False
            Label167.Enabled = False
            CustomComboBox9.Enabled = False
            CustomComboBox10.Enabled = False
            LinkLabel8.Enabled = False
            LinkLabel9.Enabled = False

            ' InStr returns the match position, and any nonzero value counts as True, so "fr"
            ' anywhere in the name matches (e.g. "fr-CA" gives 1). The two checks are independent,
            ' and if both match, the later "ru" positions win.
            If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
                TextBox2.Location = New Point(3, 91)
                TextBox29.Location = New Point(3, 115)
            End If
            If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
                TextBox2.Location = New Point(3, 108)
                TextBox29.Location = New Point(3, 134)
            End If


        End If
    End Sub

    ''' <summary>
    ''' This runs unconditionally, without a connection check, and leaves TextBox2 and TextBox29 at
    ''' whatever location InitConrolsByCC last gave them; they are hidden here anyway.
    ''' </summary>
    Public Sub reInitControlsByCC()
        linklabelActivePower.Enabled = True
        TextBox28.Enabled = True
        Label36.Enabled = True
        TextBox70.Visible = True
        TextBox34.Visible = True
        TextBox70.Enabled = True
        TextBox34.Enabled = True

        TextBox2.Visible = False
        TextBox29.Visible = False
        TextBox2.Enabled = False
        TextBox29.Enabled = False

        tabAVR_FCR.Text = "AVR/FCR/FVR"

        LinkLabel7.Enabled = True
        TextBox35.Enabled = True
        TextBox36.Enabled = True
        TextBox37.Enabled = True
        TextBox38.Enabled = True
        TextBox39.Enabled = True
        TextBox40.Enabled = True
        Label37.Enabled = True
        Label43.Enabled = True
        Label44.Enabled = True
        Label45.Enabled = True
        Label46.Enabled = True
        Label47.Enabled = True
        Label48.Enabled = True
        Label49.Enabled = True
        Label166.Enabled = True
        Label167.Enabled = True
        CustomComboBox9.Enabled = True
        CustomComboBox10.Enabled = True
        LinkLabel8.Enabled = True
        LinkLabel9.Enabled = True
    End Sub

    Private Sub frmSettingsAdjust_Closing(sender As Object, e As CancelEventArgs)
        Try
            ' Only the 250 ms task is told to stop; _settingsformThread is not touched here.
            _refreshThread.StopTask = True
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub


    ''' <summary>
    ''' Relays the refresh task's log events to the application log file.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal message As String) Handles _refreshThread.UpdateLog
        AppUtils.FileIO.UpdateLog(message, "")
    End Sub
    Private Sub UpdateTestWindow_Handler(message As String) Handles _refreshThread.UpdateTestWindow
        AppTest.UpdateTestWindow(message, "")
    End Sub

    ''' <summary>
    ''' Only the high limiter text is refreshed, formatted with the pattern returned for "STP"/"24";
    ''' the low and time limiter boxes are not updated here.
    ''' </summary>
    Private Sub VoltsPerHz_RefreshControls() Handles VoltsPerHz.RefreshControls
        With VoltsPerHz
            Dim fmt As String = AppUtils.AppSettingsUtils.GetFormat("STP", "24")
            uiVoltsHzHighLimiter.Text = Format(.GetHighValue(True), fmt)
        End With
    End Sub

    ''' <summary>
    ''' This enables both groups at once, whereas UnderfrequencySettingsEnabled always leaves one
    ''' group disabled; the labels and link labels are not changed.
    ''' </summary>
    Public Sub EnableLimiterSettings()
        uiSlope.Enabled = True
        uiCornerFrequency.Enabled = True
        uiVoltsHzHighLimiter.Enabled = True
        uiVoltsHzLowLimiter.Enabled = True
        uiVoltsHzTimeLimiter.Enabled = True
    End Sub


End Class
