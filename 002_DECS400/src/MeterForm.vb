Imports System.Threading
Imports System.ComponentModel
Imports DECS400.MLString
Imports DECS400.Refresh

''' <summary>
''' The Meter screen (screen 8): live metering values, the setpoints, the operating mode LEDs and
''' controls, the alarm and input/output LEDs, the system status and the active groups. Its
''' MeterRefreshTask is the only code that refreshes these and the main window's status panels.
''' Operating reads and writes the mode controls of this form directly.
''' </summary>
Public Class MeterForm

    ' format for thread names should be:  (Form abbreviation)_(Thread description)
    Private Const _THREAD_NAME As String = "MeterForm_THREAD"
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest
    Private Const _THREAD_REFRESH_RATE As Integer = 500
    Private Const _OPG As String = "OPG"

    Private WithEvents _RefreshThread As MeterRefreshTask
    Private _pauseRefreshTask As Boolean

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Message 16 is WM_CLOSE: like the other screens, closing only hides the form, so the
        ' refresh task keeps the main window's status panels up to date.
        If m.Msg = 16 Then
            Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#Region "Thread Related Methods"

    Property PauseRefreshTask() As Boolean
        Get
            Return _pauseRefreshTask
        End Get
        Set(value As Boolean)
            _pauseRefreshTask = value
            ' Before Load creates the task, only the field is set.
            If _RefreshThread IsNot Nothing Then
                _RefreshThread.PauseTask = value
            End If
        End Set
    End Property

    Private Sub MeterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            InitControls()

            _RefreshThread = New MeterRefreshTask(Me, tabMain.TabPages, _THREAD_REFRESH_RATE)
            _RefreshThread.PauseTask = _pauseRefreshTask
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = _THREAD_PRIORITY
            _RefreshThread.Start()

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try

    End Sub

    Private Sub MeterForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Try
            _RefreshThread.StopTask = True
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try

    End Sub

    Private Sub UpdateLog_Handler(ByVal message As String) Handles _RefreshThread.UpdateLog
        AppObjects.AppUtils.FileIO.UpdateLog(message, "")
    End Sub

    Private Sub UpdateTestWindow_Handler(ByVal message As String) Handles _RefreshThread.UpdateTestWindow
        AppTest.UpdateTestWindow(message, "")
    End Sub

#End Region

#Region "Controls"

    Private Sub InitControls()

        AddLedGrid(grpAlarms, "ALARM", 2, True)
        AddLedGrid(grpContactInputs, "ContactInput", 4, False)
        AddLedGrid(grpRelayOutputs, "RelayOutput", 4, False)
        grpRelayOutputs.Top = grpContactInputs.Bottom + 4
        grpActiveGroup.Top = grpRelayOutputs.Bottom + 4

        RefreshStatusLabels()

    End Sub

    ''' <summary>
    ''' One LED per setting of the table, tagged "table,n", in the given number of columns; the
    ''' refresh task lights each from its setting. Captions are the settings' descriptions, or
    ''' their numbers where describe is False.
    ''' </summary>
    Private Sub AddLedGrid(ByVal container As GroupBox, ByVal table As String, ByVal columns As Integer, ByVal describe As Boolean)
        Const ROW_HEIGHT As Integer = 18
        Dim count As Integer = 0
        Dim columnWidth As Integer = (container.Width - 12) \ columns

        If AppObjects.AppUtils.Settings(table) IsNot Nothing Then
            count = AppObjects.AppUtils.Settings(table).Count
        End If

        For index As Integer = 1 To count
            Dim led As New CalnoVex.LED
            Dim caption As New Label
            Dim row As Integer = (index - 1) \ columns
            Dim column As Integer = (index - 1) Mod columns
            Dim left As Integer = 8 + column * columnWidth
            Dim top As Integer = 18 + row * ROW_HEIGHT

            InitLed(led, "led" & table & index, New Point(left, top + 2))
            led.Tag = table & "," & index
            caption.Name = "lbl" & table & index
            caption.Location = New Point(left + 18, top)
            caption.Size = New Size(columnWidth - 20, ROW_HEIGHT)
            caption.TextAlign = ContentAlignment.MiddleLeft
            If describe Then
                caption.Text = AppObjects.AppUtils.AppSettingsUtils.GetDescription(table, CStr(index))
            Else
                caption.Text = CStr(index)
            End If
            container.Controls.Add(led)
            container.Controls.Add(caption)
        Next

        If count > 0 Then
            container.Height = Math.Max(container.Height, 24 + ((count + columns - 1) \ columns) * ROW_HEIGHT)
        End If
    End Sub

    ''' <summary>
    ''' The status panels' labels; their values are written by the refresh task.
    ''' </summary>
    Private Sub RefreshStatusLabels()
        Dim labels As String = AppObjects.AppUtils.Operating.SystemStatusLabels
        txtSystemStatusLabels1.Text = labels
        txtSystemStatusLabels2.Text = labels
        txtSystemStatusLabels3.Text = labels
    End Sub

    ''' <summary>
    ''' Devices before compatibility level 4 have no FVR: their manual mode is FCR. Acts only while
    ''' connected; ReInitControlsByCC puts everything back.
    ''' </summary>
    Public Sub InitControlsByCC()
        If AppObjects.AppUtils.Comm.IsConnected Then
            cboControlMode.Items(0) = ml_string(136, "FCR")
            lblControlManual.Text = ml_string(136, "FCR")
            grpManualMode.Enabled = False
            lblFVRSetpoint.Enabled = False
            uiFVRSetpoint.Enabled = False
        End If
    End Sub

    Public Sub ReInitControlsByCC()
        cboControlMode.Items(0) = ml_string(2174, "Manual")
        lblControlManual.Text = ml_string(2174, "Manual")
        grpManualMode.Enabled = True
        lblFVRSetpoint.Enabled = True
        uiFVRSetpoint.Enabled = True
    End Sub

    ''' <summary>
    ''' A device before compatibility level 8 lacks some metered values: each metering control is
    ''' checked against the device's firmware now (the refresh task disables those it lacks).
    ''' </summary>
    Public Sub DisableControlsCC7()
        RecheckMeteringControls(False)
    End Sub

    ''' <summary>
    ''' Metering controls disabled for an older device are enabled again and re-checked, since the
    ''' refresh task never enables a control it disabled.
    ''' </summary>
    Public Sub EnableControlsCC7()
        RecheckMeteringControls(True)
    End Sub

    Private Sub RecheckMeteringControls(ByVal enableFirst As Boolean)
        Dim rm As New RefreshMethods
        For Each grp As Control In New Control() {grpGenerator, grpField, grpBusAux, grpSetpoints, grpAlarms}
            For Each ctl As Control In grp.Controls
                If ctl.Tag IsNot Nothing AndAlso ctl.Tag.ToString <> "" Then
                    If enableFirst Then ctl.Enabled = True
                    rm.HandleControl(ctl)
                End If
            Next
        Next
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub btnUnitMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitMode.Click
        AppObjects.AppUtils.Operating.UnitMode(sender)
    End Sub

    Private Sub btnPrePosition1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrePosition1.Click
        AppObjects.AppUtils.Operating.PrePosition1(sender)
    End Sub

    Private Sub btnPrePosition2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrePosition2.Click
        AppObjects.AppUtils.Operating.PrePosition2(sender)
    End Sub

    Private Sub btnRaise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaise.Click
        AppObjects.AppUtils.Operating.Raise(sender)
    End Sub

    Private Sub btnLower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLower.Click
        AppObjects.AppUtils.Operating.Lower(sender)
    End Sub

    ''' <summary>
    ''' Only a choice of the user sends (the refresh sets SelectedIndex too). Offline the choice
    ''' is stored; a device of level 4 and above takes the mode written, an older one a toggle.
    ''' </summary>
    Private Sub cboControlMode_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControlMode.SelectionChangeCommitted
        Try
            With AppObjects.AppUtils
                If .Comm.IsConnected AndAlso CInt(.Settings("FIRMWARE")("2").Current.Split("."c)(4)) > 3 Then
                    .Operating.ControlMode_CC4(sender)
                Else
                    .Operating.ControlMode(sender)
                End If
            End With
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try
    End Sub

    Private Sub cboManualMode_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboManualMode.SelectionChangeCommitted
        AppObjects.AppUtils.Operating.ManualMode(sender)
    End Sub

    Private Sub cboOperatingMode_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOperatingMode.SelectionChangeCommitted
        AppObjects.AppUtils.Operating.OperatingMode(sender)
    End Sub

#End Region

#Region "Form Language"

    Private Sub ml_UpdateControls()

        Me.Text = ml_string(310, "Meter")
        tabMetering.Text = ml_string(1040, "Metering")
        tabAlarmsIO.Text = ml_string(658, "Alarms")
        grpAlarms.Text = ml_string(658, "Alarms")
        grpContactInputs.Text = ml_string(72, "Contact Inputs")
        grpRelayOutputs.Text = ml_string(71, "Relay Outputs")
        grpOperStatus.Text = ml_string(1039, "PSS")
        lblInternalTracking.Text = ml_string(1309, "Internal Tracking")
        lblPssStatus.Text = ml_string(1039, "PSS")
        lblUnitStart.Text = ml_string(450, "Start")
        lblUnitStop.Text = ml_string(449, "Stop")
        lblControlAVR.Text = ml_string(141, "AVR")
        lblControlFCR.Text = ml_string(136, "FCR")
        lblControlFVR.Text = ml_string(2129, "FVR")
        lblOperatingOff.Text = ml_string(347, "Off")
        lblOperatingPF.Text = ml_string(158, "PF")
        lblOperatingVAR.Text = ml_string(159, "VAR")
        ' The combo items are rewritten in place, so their indexes (the device codes) stay.
        cboControlMode.Items(1) = ml_string(141, "AVR")
        cboManualMode.Items(0) = ml_string(2129, "FVR")
        cboManualMode.Items(1) = ml_string(136, "FCR")
        cboOperatingMode.Items(0) = ml_string(347, "Off")
        cboOperatingMode.Items(1) = ml_string(158, "PF")
        cboOperatingMode.Items(2) = ml_string(159, "VAR")
        If grpManualMode.Enabled Then
            cboControlMode.Items(0) = ml_string(2174, "Manual")
            lblControlManual.Text = ml_string(2174, "Manual")
        End If

        For Each grp As GroupBox In New GroupBox() {grpAlarms}
            For Each ctl As Control In grp.Controls
                If TypeOf ctl Is Label AndAlso ctl.Name.StartsWith("lblALARM") Then
                    ctl.Text = AppObjects.AppUtils.AppSettingsUtils.GetDescription("ALARM", ctl.Name.Substring(8))
                End If
            Next
        Next
        RefreshStatusLabels()

    End Sub

#End Region

End Class
