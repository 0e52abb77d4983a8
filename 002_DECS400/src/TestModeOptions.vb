' Lets the user edit four communication tuning values held in the shared AppUtils.Comm settings.
' The field initializers copy the current settings when the form is constructed. Load shows those
' copies, with F1 help text attached to each group. Accept parses the edited controls and writes
' them back, restoring the copies if any step fails. Cancel closes without writing anything. The
' constructor subscribes to the language-change event so captions can be retranslated, and
' Disposed unsubscribes.
Imports AppObjects.AppUtils
Public Class TestModeOptions
    Private Const MAX_TIMEOUT_HELP As String = "TimeOut time for Terminal.  " & _
        "Also, for generic comm operations that disable timeout timer and do not specify " & _
        "delaytime." + vbNewLine + vbNewLine + _
    "If Modem comms established, this is the generic TimeOut time for most comm operations."
    Private Const CONN_IS_VALID_FACTOR_HELP As String = "This is the delay used for testing " & _
        "if a connection is valid.  The ACCESS command is sent, and response is read after " & _
        "WaitTime (ms)." + vbNewLine + vbNewLine + "WaitTimeFactor implemented as follows:" + vbNewLine + vbNewLine + _
        "Delay = WaitTimeFactor * (2000 / BAUD)" + vbNewLine + _
        "{EX:  Delay = 1000 * (2000 / 9600) = 208.33 ms}"
    Private Const BAUD_RATE_IS_VALID_DELAY_HELP As String = "This is the delay used for " & _
        "testing if connection BAUD rate is valid." + vbNewLine + _
        "The rates tested for (in order) are 38.4k, 19.2k, 9600, 4800, 2400, and 1200." + vbNewLine + _
        "The delay is implemented between CLOSING and re-OPENING the comm port for each " & _
        "BAUD rate test."
    Private Const MODEM_HARD_FLOW_CTL_ENABLE_HELP As String = "During modem init, this " & _
        "enables/disables Hardware FlowControl."

#Region " Members "
    ''' <summary>
    ''' The snapshot is taken at construction time and is never updated from the controls. It feeds
    ''' both the initial display and the rollback in UpdateApplicationParams.
    ''' </summary>
    Private _maxTimeOut As Integer = AppUtils.Comm.MAX_TIMEOUT
    Private _connIsValidFactor As Integer = AppUtils.Comm.ConnectionIsValidWaitTimeFactor
    Private _baudRateIsValidDelay As Integer = AppUtils.Comm.BaudRateIsValidWaitTime
    Private _modemHardFlowCtlEnable As Boolean = AppUtils.Comm.ModemHardFlowCtlEnable
#End Region

#Region " Constructor "

    ''' <summary>
    ''' The handler is added to a shared event. The matching RemoveHandler in the Disposed handler
    ''' keeps that event from holding this form alive after it is disposed.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '
        ' Need language update on-the-fly capability.  Add event handler.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub TestModeOptions_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#End Region

#Region " Form Events "

    Private Sub TestModeOptions_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshControls()
    End Sub

#End Region

#Region " Methods "

    Private Sub RefreshControls()
        Me.HelpProvider.SetHelpString(Me.uiMaxTimeoutGroup, MAX_TIMEOUT_HELP)
        ' The Integer is converted to text implicitly, and the same happens for the next two
        ' numeric boxes.
        Me.uiMaxTimeOut.Text = _maxTimeOut

        Me.HelpProvider.SetHelpString(Me.uiConnIsValidFactorGroup, CONN_IS_VALID_FACTOR_HELP)
        Me.uiConnIsValidFactor.Text = _connIsValidFactor

        Me.HelpProvider.SetHelpString(Me.uiBaudRateIsValidGroup, BAUD_RATE_IS_VALID_DELAY_HELP)
        Me.uiBaudRateIsValidTimeDelay.Text = _baudRateIsValidDelay

        Me.HelpProvider.SetHelpString(Me.uiModemHardFlowCtlGroup, MODEM_HARD_FLOW_CTL_ENABLE_HELP)
        Me.uiModemHardFlowCtrlEnable.Checked = _modemHardFlowCtlEnable
    End Sub

    ''' <summary>
    ''' Writes happen one at a time, so a failure can leave earlier settings already changed. The
    ''' catch block therefore restores all four from the construction snapshot, not only the one
    ''' that failed.
    ''' </summary>
    Private Sub UpdateApplicationParams()
        Try
            ' CInt accepts numeric text and rounds fractions to even, so "12.5" becomes 12.
            ' Non-numeric or empty text throws and jumps to the catch.
            AppUtils.Comm.MAX_TIMEOUT = CInt(Me.uiMaxTimeOut.Text.Trim)
            AppUtils.Comm.ConnectionIsValidWaitTimeFactor = CInt(Me.uiConnIsValidFactor.Text.Trim)
            AppUtils.Comm.BaudRateIsValidWaitTime = CInt(Me.uiBaudRateIsValidTimeDelay.Text.Trim)
            AppUtils.Comm.ModemHardFlowCtlEnable = Me.uiModemHardFlowCtrlEnable.Checked
        Catch ex As Exception
            MessageBox.Show("Application parameters will be set back to previous settings." + _
                ex.Message + vbNewLine + vbNewLine + ex.StackTrace, _
                "TestMode: UpdateApplicationParams() ERROR", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppUtils.Comm.MAX_TIMEOUT = _maxTimeOut
            AppUtils.Comm.ConnectionIsValidWaitTimeFactor = _connIsValidFactor
            AppUtils.Comm.BaudRateIsValidWaitTime = _baudRateIsValidDelay
            AppUtils.Comm.ModemHardFlowCtlEnable = _modemHardFlowCtlEnable
        End Try
    End Sub

#End Region

#Region " Control Events "


    Private Sub uiApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiApply.Click
        ' Close is called after UpdateApplicationParams returns, so the form closes even when the
        ' update failed and the settings were rolled back.
        UpdateApplicationParams()
        Me.Close()
    End Sub

    Private Sub uiCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiCancel.Click
        ' Closing here leaves the shared settings exactly as they were.
        Me.Close()
    End Sub


#End Region

#Region " MultiLanguage Support "
    ''' <summary>
    ''' Each lookup number selects a translated string, with the English text as the default. This
    ''' runs whenever the language-change event fires.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Text = MLString.ml_string(784, "TestMode Options (CHANGE AT YOUR OWN RISK!!)")
        Communication.Text = MLString.ml_string(785, "Communication")

        Label1.Text = MLString.ml_string(791, "**NOTE:  For Help info, set focus to control and press <F1>.")

        uiApply.Text = MLString.ml_string(790, "Accept")
        uiBaudRateIsValidGroup.Text = MLString.ml_string(787, "BaudRateIsValid() WaitTime (ms)")
        uiCancel.Text = MLString.ml_string(1312, "Cancel")
        uiConnIsValidFactorGroup.Text = MLString.ml_string(788, "ConnectionIsValid() WaitTime Factor")
        uiMaxTimeoutGroup.Text = MLString.ml_string(789, "MAX_TIMEOUT Time (ms)")
        uiModemHardFlowCtlGroup.Text = MLString.ml_string(786, "Modem Hardware FlowControl Enable")
        uiModemHardFlowCtrlEnable.Text = MLString.ml_string(202, "Enable")
    End Sub

#End Region

End Class
