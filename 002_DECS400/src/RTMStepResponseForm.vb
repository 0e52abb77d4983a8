#Region " Imports "

Imports DECSAppObjects

#End Region

''' <summary>
''' Step-response screen. Values are shown in display units and sent to the device as the display
''' value times the setting's integer scale.
''' </summary>
Public Class RTMStepResponseForm


#Region " Constants "

    ''' <summary>
    ''' Refresh period in milliseconds, passed to the RefreshTask created in Load.
    ''' </summary>
    Private Const _THREAD_REFRESH_RATE As Int32 = 500
    Private Const _THREAD_NAME As String = "RTMStepResponse_THREAD"
    ''' <summary>
    ''' Lowest priority keeps the refresh thread from competing with the UI thread for CPU.
    ''' </summary>
    Private Const _THREAD_PRIORITY As Threading.ThreadPriority = Threading.ThreadPriority.Lowest

#End Region

#Region " Class Level Variables "

    ' Communications thread
    Private WithEvents _RefreshThread As Refresh.RefreshTask

    ''' <summary>
    ''' Assigned through CommControl. SendCommand uses it directly, so it must be set before any
    ''' send button is used.
    ''' </summary>
    Private WithEvents _Communications As RTMComms

    ''' <summary>
    ''' Read by Load to decide whether to enable metering or disable the send buttons, so it must be
    ''' set before the form is first shown.
    ''' </summary>
    Private _communicationActive As Boolean

    Private _minAVRSetting As Single
    Private _maxAVRSetting As Single
    ''' <summary>
    ''' Scale text for SPT 52, converted to Int32 when sending. Min and max are in display units.
    ''' </summary>
    Private _scaleAVR As String

    Private _minFCRSetting As Single
    Private _maxFCRSetting As Single
    Private _minFVRSetting As Single
    Private _maxFVRSetting As Single
    Private _scaleFCR As String
    Private _scaleFVR As String

    Private _minVARSetting As Single
    Private _maxVARSetting As Single
    ''' <summary>
    ''' Format string for SPT 53, used both for display and for the range message.
    ''' </summary>
    Private _formatVAR As String
    Private _scaleVAR As String

    Private _minPFSetting As Single
    Private _maxPFSetting As Single
    Private _formatPF As String
    Private _scalePF As String

    Private _tempBackColor As Color

    Private _previousTab As Long

    ''' <summary>
    ''' Set after a rejected entry or an Enter key press. The next Enter handler of a percent or PF
    ''' box moves focus to a send button and clears it.
    ''' </summary>
    Public infocus As Boolean

#End Region

#Region " Constructor "

    Public Sub New()

        InitializeComponent()

        ' Relabels the form whenever the UI language changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Must be set before Load. Load reads it once to choose between starting metering and
    ''' disabling the send buttons.
    ''' </summary>
    Public Property CommunicationActive() As Boolean
        Get

            Return _communicationActive

        End Get
        Set(ByVal value As Boolean)

            _communicationActive = value

        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before any command is sent.
    ''' </summary>
    Public WriteOnly Property CommControl() As RTMComms
        Set(ByVal value As RTMComms)

            ' Save communication thread object as local object
            _Communications = value

        End Set
    End Property

#End Region

#Region " Functions "

    '----------------------------------------------------------------------
    'Purpose: Disables ALT-F4 & SHIFT-ALT-F4 keys which by default close program by simply killing the form so
    '         the 'Closing' (RTMStepResponse_Closing) event never gets called, which is where we normally cancel any closing
    '         events if sessions are active.
    'Inputs: message, key-input
    'Outputs: Boolean True - disables user from closing the program
    '----------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Returning True marks these key combinations as handled; every other key falls through to
        ' the base class.
        If ((keyData = (Keys.F4 Or Keys.Alt)) Or (keyData = (Keys.F4 Or Keys.Alt Or Keys.Shift))) Then
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

#End Region

#Region " Thread Functions "

    ''' <summary>
    ''' Runs after each refresh cycle. It updates alarms and recomputes ranges and step values, then
    ''' releases the pause.
    ''' </summary>
    Private Sub _RefreshThread_TaskCompleted() Handles _RefreshThread.TaskCompleted

        ' Refresh the alarm list if needed
        AppUtils.Operating.RefreshAlarms()

        Dim Refresher As New Refresh.CustomMethods

        ' Refresh the system alarms
        Refresher.RefreshSystemAlarms(uiAlarmList)

        ' Refresh data that depends upon settings
        UpdateDependantSetpointData()

        Refresher = Nothing

        ' Clearing the pause last keeps the next cycle from overlapping the updates above.
        _RefreshThread.PauseTask = False

    End Sub

#End Region

#Region " AVR Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles mouse or enter click event of AVR Range Send Raise or Send Lower buttons.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAVRSendLower.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        ' The name must match a case in SendCommand, or the send fails without contacting the
        ' device. The button is disabled during the send so a second click cannot queue another
        ' step, and it is re-enabled even after a failure.
        commandName = "AVR"

        ' Disable the button
        button.Enabled = False

        ' Build the new value
        If button.Name = "uiAVRSendRaise" Then
            ' The display value is converted to the device's integer units, e.g. 122.4 with a
            ' scale of 10 sends "1224".
            commandValue = Format(CType(uiAVRRaiseValue.Text, Single) * CType(_scaleAVR, Int32), "###0")
        Else
            commandValue = Format(CType(uiAVRLowerValue.Text, Single) * CType(_scaleAVR, Int32), "###0")
        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            ' Send the new setting value again
            If Not SendCommand(commandName, commandValue) Then

                ' Shown only after the command fails twice in a row.
                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2158, "Communication failure sending the %0 command.  Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    ''' <summary>
    ''' Same flow as AVRButtonClickEvent for the Raise button: one retry before reporting failure.
    ''' </summary>
    Private Sub AVRButtonClickEvent2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAVRSendRaise.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        commandName = "AVR"

        ' Disable the button
        button.Enabled = False

        ' Build the new value
        If button.Name = "uiAVRSendRaise" Then

            commandValue = Format(CType(uiAVRRaiseValue.Text, Single) * CType(_scaleAVR, Int32), "###0")

        Else
            commandValue = Format(CType(uiAVRLowerValue.Text, Single) * CType(_scaleAVR, Int32), "###0")
        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            ' Send the new setting value again
            If Not SendCommand(commandName, commandValue) Then

                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2158, "Communication failure sending the %0 command.  Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles enter event of AVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRPercentEnterEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAVRLowerPercent.Enter, uiAVRRaisePercent.Enter

        Dim LabelText As String
        Dim label As Control

        label = CType(sender, Control)
        If label.Name = "uiAVRRaisePercent" Then
            LabelText = MLString.ml_string(1698, "AVR Percent Increase")
        Else
            LabelText = MLString.ml_string(1699, "AVR Percent Decrease")
        End If

        ' These limits match the 0.0 to 10.0 range and 0.1 step enforced by the Validating
        ' handlers.
        SetStatusBar(LabelText, MLString.ml_string(1675, "Min") & ": 0.0", MLString.ml_string(1700, "Max") & ": 10.0", MLString.ml_string(1701, "Step") & ": 0.1")

        ' Check to see if set to "true" to set infocus to the next control
        If infocus = True Then

            ' Moving focus out of the percent box raises its Validating event, which is how Enter
            ' commits a value.
            uiAVRSendLower.Focus()

        End If

        ' The flag is cleared on every Enter, so it applies to one focus change only.
        infocus = False


    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles key press event of AVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRPercentKeyPressEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiAVRLowerPercent.KeyPress, uiAVRRaisePercent.KeyPress

        KeyPressRoutine(sender, e)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles leave event of AVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRPercentLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAVRLowerPercent.Leave, uiAVRRaisePercent.Leave

        SetStatusBar("", "", "", "")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of AVR percent raise or increase text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRPercentValidatingEventRaise(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAVRRaisePercent.Validating

        ' Declare local variables
        Dim Value As Single
        Dim textbox As TextBox
        Dim ErrorMsg As String

        ' Initialize local variables
        textbox = CType(sender, TextBox)

        'Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"


        'Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        'Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Cancelling holds focus in the box until the percent is between 0.0 and 10.0.
            e.Cancel = True
            textbox.SelectAll()
        Else

            'Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            'Add the value to the AVR setpoint and check for in-range value.
            If Not CalculateAVRStepPointsIn() Then     'If VERIFY succeeded then exit otherwise report error

                ' At 0 % the raise value equals the setpoint itself, so a failure means the
                ' current setpoint is already over the limit rather than the entry being wrong. No
                ' message is shown.
                If Value = 0 Then Exit Sub  ' No need to report an error because the % is 0 - zeros are always exempt from error

                'report an error....
                If textbox.Name = "uiAVRRaisePercent" Then ErrorMsg = MLString.ml_string(1706, "increase") Else ErrorMsg = MLString.ml_string(1707, "decrease")
                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1708, "The input value entered will cause the %0 AVR Setpoint to be out of range. Please adjust the percentage."), ErrorMsg), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                ' Set so the next Enter on a percent box moves focus on to a send button.
                infocus = True


            End If

        End If

    End Sub


    '----------------------------------------------------------------------
    'Purpose: Handles value change event of AVR percent lower or decrease text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub AVRPercentValidatingEventLower(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAVRLowerPercent.Validating

        Dim Value As Single
        Dim textbox As TextBox
        Dim ErrorMsg As String

        ' Initialize local variables
        textbox = CType(sender, TextBox)

        'Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"


        'Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        'Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Cancelling holds focus in the box until the percent is between 0.0 and 10.0.
            e.Cancel = True
            textbox.SelectAll()
        Else

            'Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            'Add the value to the AVR setpoint and check for in-range value.
            If Not CalculateAVRStepPointsDec() Then     'If VERIFY succeeded then exit otherwise report error

                If Value = 0 Then

                    ' At 0 % the lower value equals the setpoint, so a failure reflects the
                    ' setpoint itself and is not reported.
                    Exit Sub  ' No need to report an error because the % is 0 - zeros are always exempt from error

                Else
                    'report an error....
                    If textbox.Name = "uiAVRRaisePercent" Then ErrorMsg = MLString.ml_string(1706, "increase") Else ErrorMsg = MLString.ml_string(1707, "decrease")
                    MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1708, "The input value entered will cause the %0 AVR Setpoint to be out of range. Please adjust the percentage."), ErrorMsg), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    ' Set so the next Enter on a percent box moves focus on to a send button.
                    infocus = True

                End If

            End If

        End If

    End Sub

#End Region

#Region " FCR Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles mouse or enter click event of FCR Range Send Raise or Send Lower buttons.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFCRSendLower.Click, uiFCRSendRaise.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        ' Unlike AVR, FCR makes a single attempt before reporting failure.
        commandName = "FCR"

        ' Disable the button
        button.Enabled = False

        ' Build the new value
        If button.Name = "uiFCRSendRaise" Then

            ' Display value times the integer scale, as for AVR, e.g. 2.04 with a scale of 100
            ' sends "204".
            commandValue = Format(CType(uiFCRRaiseValue.Text, Single) * CType(_scaleFCR, Int32), "###0")

        Else

            commandValue = Format(CType(uiFCRLowerValue.Text, Single) * CType(_scaleFCR, Int32), "###0")

        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1696, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles enter event of FCR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRPercentEnterEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFCRLowerPercent.Enter, uiFCRRaisePercent.Enter

        Dim LabelText As String
        Dim label As Control

        label = CType(sender, Control)
        If label.Name = "uiFCRRaisePercent" Then
            LabelText = MLString.ml_string(1711, "FCR Percent Increase")
        Else
            LabelText = MLString.ml_string(1712, "FCR Percent Decrease")
        End If

        SetStatusBar(LabelText, MLString.ml_string(1675, "Min") & ": 0.0", MLString.ml_string(1700, "Max") & ": 10.0", MLString.ml_string(1701, "Step") & ": 0.1")

        ' Check to see if set to "true" to set infocus to the next control
        If infocus = True Then

            uiFCRSendRaise.Focus()

        End If

        infocus = False

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles key press event of FCR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRPercentKeyPressEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiFCRLowerPercent.KeyPress, uiFCRRaisePercent.KeyPress

        KeyPressRoutine(sender, e)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles leave event of FCR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRPercentLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFCRLowerPercent.Leave, uiFCRRaisePercent.Leave

        SetStatusBar("", "", "", "")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of FCR percent increase text box.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRPercentValidatingEventInc(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiFCRRaisePercent.Validating

        Dim Value As Single
        Dim textbox As TextBox
        Dim message As String

        ' Initialize local variables
        textbox = CType(sender, TextBox)

        ' Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        ' Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        ' Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            e.Cancel = True
            textbox.SelectAll()

        Else

            ' Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            ' Add the value to the FCR setpoint and check for in-range value.
            If Not CalculateFCRStepPointsIn() Then     ' If VERIFY succeeded then exit otherwise report error

                ' At 0 % the raise value equals the setpoint, so a failure is not reported.
                If Value = 0 Then Exit Sub  ' No need to report an error because the % is 0 - zeros are always exempt from error

                ' Report an error....
                If textbox.Name = "uiFCRRaisePercent" Then
                    message = MLString.ml_string(1706, "increase")
                Else
                    message = MLString.ml_string(1707, "decrease")
                End If

                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2163, "The input value entered will cause the %0 FCR Setpoint to be out of range. Please adjust the percentage."), message), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                textbox.SelectAll()
                infocus = True

            End If

        End If

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of FCR percent decrease text box.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FCRPercentValidatingEventDec(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiFCRLowerPercent.Validating

        Dim Value As Single
        Dim textbox As TextBox
        Dim message As String

        ' Initialize local variables
        textbox = CType(sender, TextBox)

        ' Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        ' Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        ' Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            e.Cancel = True
            textbox.SelectAll()

        Else

            ' Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            ' Add the value to the FCR setpoint and check for in-range value.
            If Not CalculateFCRStepPointsDec() Then     'If VERIFY succeeded then exit otherwise report error

                ' At 0 % the lower value equals the setpoint, so a failure is not reported.
                If Value = 0 Then Exit Sub  ' No need to report an error because the % is 0 - zeros are always exempt from error

                'report an error....
                If textbox.Name = "uiFCRRaisePercent" Then
                    message = MLString.ml_string(1706, "increase")
                Else
                    message = MLString.ml_string(1707, "decrease")
                End If

                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2163, "The input value entered will cause the %0 FCR Setpoint to be out of range. Please adjust the percentage."), message), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                textbox.SelectAll()
                infocus = True

            End If
        End If

    End Sub

#End Region

#Region " FVR Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles mouse or enter click event of FVR Range Send Raise or Send Lower buttons.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFVRSendLower.Click, uiFVRSendRaise.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        commandName = "FVR"

        ' Disable the button
        button.Enabled = False
        ' Build the new value
        If button.Name = "uiFVRSendRaise" Then
            commandValue = Format(CType(uiFVRRaiseValue.Text, Single) * CType(_scaleFVR, Int32), "###0")
        Else
            commandValue = Format(CType(uiFVRLowerValue.Text, Single) * CType(_scaleFVR, Int32), "###0")
        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2159, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles enter event of FVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRPercentEnterEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFVRLowerPercent.Enter, uiFVRRaisePercent.Enter

        Dim LabelText As String
        Dim label As Control

        label = CType(sender, Control)
        If label.Name = "uiFVRRaisePercent" Then
            LabelText = MLString.ml_string(3208, "FVR Percent Increase")
        Else
            LabelText = MLString.ml_string(3209, "FVR Percent Decrease")
        End If

        SetStatusBar(LabelText, MLString.ml_string(1675, "Min") & ": 0.0", MLString.ml_string(1700, "Max") & ": 10.0", MLString.ml_string(1701, "Step") & ": 0.1")

        ' Check to see if set to "true" to set infocus to the next control
        If infocus = True Then

            uiFVRSendRaise.Focus()

        End If

        infocus = False

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles key press event of FVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRPercentKeyPressEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiFVRLowerPercent.KeyPress, uiFVRRaisePercent.KeyPress

        KeyPressRoutine(sender, e)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles leave event of FVR percent text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRPercentLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFVRLowerPercent.Leave, uiFVRRaisePercent.Leave

        SetStatusBar("", "", "", "")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of FVR percent increase text box.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRPercentValidatingEventInc(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiFVRRaisePercent.Validating

        Dim Value As Single
        Dim textbox As TextBox
        Dim message As String


        ' Initialize local variables
        textbox = CType(sender, TextBox)

        'Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        'Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        'Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            e.Cancel = True
            textbox.SelectAll()

        Else

            ' Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            ' Add the value to the FVR setpoint and check for in-range value.
            If Not CalculateFVRStepPointsInc() Then     'If VERIFY succeeded then exit otherwise report error

                ' At 0 % the raise value equals the setpoint, so a failure is not reported.
                If Value = 0 Then Exit Sub ' No need to report an error because the % is 0 - zeros are always exempt from error

                'report an error....
                If textbox.Name = "uiFVRRaisePercent" Then
                    message = MLString.ml_string(1706, "increase")
                Else
                    message = MLString.ml_string(1707, "decrease")
                End If

                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1714, "The input value entered will cause the %0 FCR Setpoint to be out of range please adjust the percentage."), message), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                textbox.SelectAll()
                infocus = True

            End If

        End If


    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of FVR percent decrease text box.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub FVRPercentValidatingEventDec(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiFVRLowerPercent.Validating

        Dim Value As Single
        Dim textbox As TextBox
        Dim message As String


        ' Initialize local variables
        textbox = CType(sender, TextBox)

        'Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        'Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        'Check to see if this is an in-range value...
        If Value < 0 Or Value > 10.0 Then
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " 10.0" & vbCrLf & MLString.ml_string(1416, "Min Value:") & " 0.0" & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            e.Cancel = True
            textbox.SelectAll()

        Else

            ' Format the value to the approprate tenths place.
            textbox.Text = Format(Value, "0.0")

            ' Add the value to the FVR setpoint and check for in-range value.
            If Not CalculateFVRStepPointsDec() Then     'If VERIFY succeeded then exit otherwise report error

                ' At 0 % the lower value equals the setpoint, so a failure is not reported.
                If Value = 0 Then Exit Sub ' No need to report an error because the % is 0 - zeros are always exempt from error

                'report an error....
                If textbox.Name = "uiFVRRaisePercent" Then
                    message = MLString.ml_string(1706, "increase")
                Else
                    message = MLString.ml_string(1707, "decrease")
                End If

                MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1714, "The input value entered will cause the %0 FCR Setpoint to be out of range please adjust the percentage."), message), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                textbox.SelectAll()
                infocus = True

            End If

        End If


    End Sub

#End Region

#Region " PF Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles mouse or enter click event of PF Range Send Point 1 or Send Point 2 buttons.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub PFButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPFSendPoint1.Click, uiPFSendPoint2.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        commandName = "PF"

        ' Disable the button
        button.Enabled = False

        ' Build the new value
        If button.Name = "uiPFSendPoint1" Then
            ' PF points go out scaled the same way. With a scale of 1000, -0.855 sends "-855".
            commandValue = Format(CType(uiPFPoint1.Text, Single) * CType(_scalePF, Int32), "###0")
        Else
            commandValue = Format(CType(uiPFPoint2.Text, Single) * CType(_scalePF, Int32), "###0")
        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2160, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & " " & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles enter event of PF point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub PFPointEnterEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPFPoint1.Enter, uiPFPoint2.Enter

        Dim LabelText As String
        Dim label As Control

        label = CType(sender, Control)
        If label.Name = "uiPFPoint1" Then
            LabelText = MLString.ml_string(1715, "PF Step Point 1")
        Else
            LabelText = MLString.ml_string(1716, "PF Step Point 2")
        End If

        ' The PF limits shown here come from UpdateDependantSetpointData and are refreshed every
        ' cycle.
        SetStatusBar(LabelText, MLString.ml_string(1675, "Min") & ": " & Format(_minPFSetting, _formatPF), MLString.ml_string(1700, "Max") & ": " & Format(_maxPFSetting, _formatPF), MLString.ml_string(1701, "Step") & ": 0.005")

        'check to see if set to "true" to set infocus to the next control
        If infocus = True Then

            uiPFSendPoint1.Focus()

        End If

        infocus = False

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles key press event of PF point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub PFPointKeyPressEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiPFPoint1.KeyPress, uiPFPoint2.KeyPress

        KeyPressRoutine(sender, e, True)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles leave event of PF point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub PFPointLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPFPoint1.Leave, uiPFPoint2.Leave

        SetStatusBar("", "", "", "")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of PF point 1 or 2 text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub PFPointValidatingEvent(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiPFPoint1.Validating, uiPFPoint2.Validating

        Dim InputCheck As Boolean
        Dim Value As Single
        Dim textbox As TextBox
        Dim intValue As Int32


        ' Initialize local variables
        textbox = CType(sender, TextBox)

        'Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        'Convert the inputted percent setting to a value
        Value = CType(textbox.Text, Single)

        'Check to see if this is an in-range -value...
        InputCheck = True


        ' Positive and negative power factors have separate ranges. Positive values must lie from
        ' _minPFSetting up to 1. Negative values must lie from -1 up to _maxPFSetting. With min
        ' 0.6 and max -0.6, this accepts 0.6 to 1.0 and -1.0 to -0.6. An empty box becomes 0,
        ' which fails whenever _minPFSetting is above 0.
        If Value >= 0 Then
            If (Value < _minPFSetting Or Value > 1) Then InputCheck = False
        Else
            If (Value > _maxPFSetting Or Value < -1) Then InputCheck = False
        End If
        If InputCheck = False Then


            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1717, "Select a value between:") & vbCrLf & vbCrLf & _
                                     Format(_minPFSetting, _formatPF) & " to 1.000" & vbCrLf & "or" & vbCrLf & _
                                     "-1.000 to " & Format(_maxPFSetting, _formatPF) & vbCrLf & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.005", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Cancelling keeps focus in the box until a valid value is entered.
            e.Cancel = True
            textbox.SelectAll()
            infocus = True

        Else
            'Check for the INCREMENT requirements

            intValue = CType(Value * 1000, Int32) Mod 5

            ' The value is scaled to thousandths and rounded to Int32 before Mod 5, which absorbs
            ' Single error: 0.855 * 1000 is only close to 855. 0.855 gives 855 Mod 5 = 0 and is
            ' accepted, while 0.857 gives 2 and is rejected. VB Mod keeps the dividend's sign, so
            ' -0.857 gives -2 and is also rejected.
            If intValue = 0 Then

                'Increment factor OK...format and else;where....
                textbox.Text = Format(Value, _formatPF)

            Else
                'Incr.factor INCORRECT - TEXT MUST BE IN 0.005
                'report an error....
                MessageBox.Show(MLString.ml_string(1718, "The input value must be entered in increments of 0.005!"), MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                textbox.SelectAll()
                infocus = True
            End If
        End If

    End Sub

#End Region

#Region " Form Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles closing event of form.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub RTMStepResponse_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Metering is switched off before the refresh thread is told to stop. Any exception is
        ' logged, so closing is never cancelled.
        Try

            ' Disable metering
            AppUtils.Comm.MasterStopMetering = True
            AppUtils.Comm.MeteringDisabled = True

            ' Stop the refresh thread
            _RefreshThread.StopTask = True

        Catch ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")

        End Try

    End Sub

    Private Sub RTMStepResponseForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub RTMStepResponseForm_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed

        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub RTMStepResponseForm_GiveFeedback(sender As Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles load event of form.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub RTMStepResponse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' This must run first. Removing the FVR tab shifts the VAR and PF tab indexes that
        ' SetupMetering relies on.
        InitControlsByCC()

        'Init. Status Bar
        SetStatusBar("", "", "", "")

        ' Set default percent values for step response data
        uiAVRLowerPercent.Text = Format(2.0, "0.0")
        ' The 2.0 % defaults must be in place before UpdateDependantSetpointData below, which
        ' reads them to compute the step values.
        uiAVRRaisePercent.Text = Format(2.0, "0.0")
        uiFCRLowerPercent.Text = Format(2.0, "0.0")
        uiFCRRaisePercent.Text = Format(2.0, "0.0")
        uiFVRLowerPercent.Text = Format(2.0, "0.0")
        uiFVRRaisePercent.Text = Format(2.0, "0.0")


        Dim mode As Operating.StepResponseModeValues

        ' Initialize members of the class before metering
        Try

            ' Initialize the locked objects for alarms, so the locked objects do not get stuck in a locked state
            AppUtils.Control.InitEventHandlers(Nothing, Me.Controls)
            AppUtils.Control.CreateToolTips(ToolTip, Nothing, Me.Controls)

            ' Initialize the refresh thread
            _RefreshThread = New Refresh.RefreshTask(Me, , _THREAD_REFRESH_RATE)
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = _THREAD_PRIORITY
            _RefreshThread.UseDelayAfterTaskComplete = True

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

        ' If connected, setup controls that require communications and start metering
        If _communicationActive Then

            ' The control mode is read once per load. A later mode change on the device does not
            ' re-enable or disable tabs.
            mode = AppUtils.Operating.StepResponseMode

            ' Disable inappropriate tab for current control mode 
            Select Case mode

                ' In FCR mode only the FCR tab stays usable of the three regulator tabs.
                Case Operating.StepResponseModeValues.FCR
                    uiAVRTab.Enabled = False
                    uiFVRTab.Enabled = False

                Case Operating.StepResponseModeValues.AVR
                    uiFCRTab.Enabled = False
                    uiFVRTab.Enabled = False

                ' Any mode other than FCR or AVR leaves only the FVR tab usable of the three.
                Case Else
                    uiAVRTab.Enabled = False
                    uiFCRTab.Enabled = False

            End Select

            'PF & VAR tabs only appear in AVR_PF mode
            If mode <> Operating.StepResponseModeValues.AVR_PF Then uiPFTab.Enabled = False
            ' The VAR tab stays enabled only in AVR_VAR mode, and the PF tab only in AVR_PF mode.
            ' Outside those modes they are disabled regardless of the Select above.
            If mode <> Operating.StepResponseModeValues.AVR_VAR Then uiVARTab.Enabled = False

            ' Set up the metering
            SetupMetering()

            ' Turn on DECS metering
            AppUtils.Comm.MasterStopMetering = False
            ' Metering starts only after the meter highlight is set up. RTMStepResponse_Closing
            ' sets both flags back to stop it.
            AppUtils.Comm.MeteringDisabled = False

        Else

            ' Disable the microsteps buttons so no action is allowed
            DisableButtons()

        End If

        'Get set-point values from Hashtable
        uiAVRSetPoint.Text = GetSetting("SPT", "52")
        ' Setpoints must be loaded before UpdateDependantSetpointData, because the step
        ' calculations parse these text boxes. With empty text the calculations log an exception
        ' and return False.
        uiFCRSetPoint.Text = GetSetting("SPT", "51")
        uiFVRSetPoint.Text = GetSetting("SPT", "101")
        uiVarSetPoint.Text = GetSetting("SPT", "53")
        uiPFSetPoint.Text = GetSetting("SPT", "54")

        ' Update members of the class after each
        UpdateDependantSetpointData()

        'Set the NON VISIBLE original values of the set point
        AVROriginalSetpoint.Text = uiAVRSetPoint.Text
        ' The original setpoints are captured once, when Load runs, and the Restore buttons send
        ' these values. Exit only hides the form, so Load does not run again and these originals
        ' persist.
        FCROriginalSetpoint.Text = uiFCRSetPoint.Text
        FVROriginalSetpoint.Text = uiFVRSetPoint.Text
        uiVARPoint1.Text = uiVarSetPoint.Text
        uiVARPoint2.Text = uiVarSetPoint.Text
        VAROriginalSetpoint.Text = uiVarSetPoint.Text
        uiPFPoint1.Text = uiPFSetPoint.Text
        uiPFPoint2.Text = uiPFSetPoint.Text
        PFOriginalSetpoint.Text = uiPFSetPoint.Text


        ' Initialize the tab index
        _previousTab = 0

        ' Start Refresh Thread
        _RefreshThread.Start()

    End Sub

#End Region

#Region " Button Click Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles click event of Exit button.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub uiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiExit.Click

        ' The dialog ends by its result, not hidden: so its Closing runs (metering and refresh stopped)
        ' and, under Mono, the Analysis window is enabled again (Close would first validate every box).
        If _communicationActive Then

        End If

        ' Close form
        Me.DialogResult = DialogResult.Cancel

    End Sub

#End Region

#Region "Tab Control"

    ''' <summary>
    ''' Re-highlights the meter for the newly selected tab.
    ''' </summary>
    Private Sub uiTabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiTabControl.Click

        'Handle the metering displayed - the currently selected Tab controls what is bing displayed.
        If Not _communicationActive Then


        End If

        _previousTab = uiTabControl.SelectedIndex
        SetupMetering()


    End Sub

#End Region

#Region " VAR Event Handlers "

    '----------------------------------------------------------------------
    'Purpose: Handles mouse or enter click event of VAR Range Send Point 1 or Send Point 2 buttons.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub VARButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiVARSendPoint1.Click, uiVARSendPoint2.Click

        ' Declare local variables
        Dim commandName As String
        Dim commandValue As String
        Dim button As Button

        ' Initialize local variables
        button = CType(sender, Button)
        commandName = "VAR"

        ' Disable the button
        button.Enabled = False

        ' Build the new value
        If button.Name = "uiVARSendPoint1" Then
            ' VAR points are scaled the same way before sending.
            commandValue = Format(CType(uiVARPoint1.Text, Single) * CType(_scaleVAR, Int32), "###0")
        Else
            commandValue = Format(CType(uiVARPoint2.Text, Single) * CType(_scaleVAR, Int32), "###0")
        End If

        ' Send the new setting value
        If Not SendCommand(commandName, commandValue) Then

            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1710, "Communication failure send the %0 command."), commandName), commandName & " " & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' Enable the button
        button.Enabled = True

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles enter event of VAR point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub VARPointEnterEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiVARPoint1.Enter, uiVARPoint2.Enter

        Dim LabelText As String
        Dim label As Control

        label = CType(sender, Control)
        If label.Name = "uiVARPoint1" Then
            LabelText = MLString.ml_string(1725, "VAR Step Point 1")
        Else
            LabelText = MLString.ml_string(1726, "VAR Step Point 2")
        End If

        ' The VAR range shown is SPT 53's Min and Max, divided by its scale.
        SetStatusBar(LabelText, MLString.ml_string(1675, "Min") & ": " & Format(_minVARSetting, _formatVAR), MLString.ml_string(1700, "Max") & ": " & Format(_maxVARSetting, _formatVAR), MLString.ml_string(1701, "Step") & ": 0.01")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles key press event of VAR point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub VARPointKeyPressEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiVARPoint1.KeyPress, uiVARPoint2.KeyPress

        KeyPressRoutine(sender, e, True)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles leave event of VAR point text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub VARPointLeaveEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiVARPoint1.Leave, uiVARPoint2.Leave

        SetStatusBar("", "", "", "")

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Handles value change event of VAR point 1 or 2 text boxes.
    'Inputs: Object caller and event args.
    'Outputs: None.
    '----------------------------------------------------------------------
    Private Sub VARPointValidatingEvent(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiVARPoint1.Validating, uiVARPoint2.Validating

        Dim value As Single
        Dim textbox As TextBox

        ' Initialize local variables
        textbox = CType(sender, TextBox)

        ' Check for null string...
        If textbox.Text = "" Then textbox.Text = "0"

        ' Convert the inputted percent setting to a value
        value = CType(textbox.Text, Single)

        ' Check to see if this is an in-range -value...
        If value < _minVARSetting Or value > _maxVARSetting Then

            ' VAR entries are only range-checked; unlike PF, no step increment is enforced.
            MessageBox.Show(MLString.ml_string(1406, "The input value is out of range!") & _
                            vbCrLf & vbCrLf & MLString.ml_string(1415, "Max Value:") & " " & _
                                     Format(_maxVARSetting, _formatVAR) & vbCrLf & MLString.ml_string(1416, "Min Value:") & " " & _
                                     Format(_minVARSetting, _formatVAR) & vbCrLf & MLString.ml_string(1417, "Step Value:") & " 0.1", MLString.ml_string(1702, "Input Value Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            textbox.SelectAll()

        Else

            'value-in-range: set the text to the correct format.
            textbox.Text = Format(value, _formatVAR)

        End If

    End Sub

#End Region

#Region " Methods "

    '----------------------------------------------------------------------
    'Purpose: Disables the FVR metering and removes the FVR tab when the
    '         connected firmware version does not support it.
    'Inputs: none
    'Outputs: none
    '----------------------------------------------------------------------
    Public Sub InitControlsByCC()

        Dim index As Int32
        Dim array As String()

        If AppUtils.Comm.IsConnected Then

            ' Reads the fifth dot-separated field of FIRMWARE entry 2 as an integer, so the
            ' version text must have at least five fields. Only runs while connected; otherwise
            ' the FVR tab stays.
            array = AppUtils.Settings("FIRMWARE")(2).Current.Split("."c)
            index = CType(array(4), Int32)

            If index < 4 Then

                uiVfdMeter.Enabled = False
                Label30.Enabled = False
                ' Removing the tab shifts VAR to index 2 and PF to index 3, matching the first
                ' Select in SetupMetering.
                uiTabControl.TabPages.Remove(uiFVRTab)

            End If

        End If
    End Sub

    Public Sub ReinitControlsByCC()

        Label30.Enabled = True
        uiVfdMeter.Enabled = True
        ' TabPages.Add appends the FVR tab as the last page.
        uiTabControl.TabPages.Add(uiFVRTab)
        GroupBox1.Size = New Size(300, 101)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Updates the ranges, scales and formats that depend upon
    '         settings and recalculates the step points.
    'Inputs: none
    'Outputs: none
    '----------------------------------------------------------------------
    Public Sub UpdateDependantSetpointData()

        ' Recomputes every range, scale and format from the current settings, then recalculates
        ' the step values. It runs at load and after every refresh cycle, so setting changes reach
        ' the step values without reopening the form.
        Dim baseSetting As String
        Dim percentSetting As String

        ' AVR range
        _scaleAVR = AppUtils.AppSettingsUtils.GetScale("SPT", "52")
        baseSetting = GetSetting("CFG", "62")
        percentSetting = GetSetting("SPT", "77")
        ' CLng rounds both settings to whole numbers before multiplying. With base 120 and percent
        ' 70 the limit is 120 * 70 / 100 = 84. The division is floating point, so the result keeps
        ' fractions, e.g. 125 * 70 / 100 = 87.5.
        _minAVRSetting = CLng(baseSetting) * CLng(percentSetting) / 100
        percentSetting = GetSetting("SPT", "81")
        _maxAVRSetting = CLng(baseSetting) * CLng(percentSetting) / 100

        ' FCR range
        _scaleFCR = AppUtils.AppSettingsUtils.GetScale("SPT", "51")
        baseSetting = GetSetting("CFG", "65")
        percentSetting = GetSetting("SPT", "76")
        _minFCRSetting = CLng(baseSetting) * CLng(percentSetting) / 100
        percentSetting = GetSetting("SPT", "80")
        _maxFCRSetting = CLng(baseSetting) * CLng(percentSetting) / 100

        ' FVR range
        _scaleFVR = AppUtils.AppSettingsUtils.GetScale("SPT", "101")
        baseSetting = GetSetting("CFG", "64")
        percentSetting = GetSetting("SPT", "102")
        _minFVRSetting = CLng(baseSetting) * CLng(percentSetting) / 100
        percentSetting = GetSetting("SPT", "103")
        _maxFVRSetting = CLng(baseSetting) * CLng(percentSetting) / 100

        ' VAR range
        _formatVAR = AppUtils.AppSettingsUtils.GetFormat("SPT", "53")
        _scaleVAR = AppUtils.AppSettingsUtils.GetScale("SPT", "53")
        ' VAR limits come from the raw Min and Max of SPT 53, divided by its scale. A raw Min of
        ' -5000 with a scale of 10 gives -500.0 in display units.
        _minVARSetting = CSng(AppUtils.Settings("SPT")("53").Min)
        _minVARSetting /= CInt(_scaleVAR)
        _maxVARSetting = CSng(AppUtils.Settings("SPT")("53").Max)
        _maxVARSetting /= CInt(_scaleVAR)

        ' PF range
        _formatPF = AppUtils.AppSettingsUtils.GetFormat("SPT", "54")
        _scalePF = AppUtils.AppSettingsUtils.GetScale("SPT", "54")
        baseSetting = GetSetting("SPT", "79")
        ' PF limits are read through GetSetting, so they are already in display units and need no
        ' further scaling.
        _minPFSetting = CSng(baseSetting)
        baseSetting = GetSetting("SPT", "83")
        _maxPFSetting = CSng(baseSetting)

        ' Recalculate the step points
        CalculateAVRStepPointsIn(True)
        ' Passing True makes each calculation clamp an out-of-range step value to the limit
        ' instead of reporting an error. The refresh cycle therefore never raises a message box.
        CalculateAVRStepPointsDec(True)
        CalculateFCRStepPointsIn(True)
        CalculateFCRStepPointsDec(True)
        CalculateFVRStepPointsInc(True)
        CalculateFVRStepPointsDec(True)

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Calculates AVR step points for the AVR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateAVRStepPointsIn(Optional InitialSetup As Boolean = False) As Boolean

        ' Computes the raise value as setpoint plus the raise percent. It returns False when that
        ' exceeds _maxAVRSetting, unless InitialSetup is True, in which case the raise box shows
        ' the maximum instead.
        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "52")
            RangeError = False

            ' Setpoint 120.0 with 2.0 % gives 120 + 120 * 2 / 100 = 122.4. This is accepted while
            ' _maxAVRSetting is at least 122.4.
            value = CType(uiAVRSetPoint.Text, Single) + (CType(uiAVRSetPoint.Text, Single) * CType(uiAVRRaisePercent.Text, Single) / 100)
            If value <= _maxAVRSetting Then
                SetText(uiAVRRaiseValue, Format(value, valueFormat))
            Else
                ' During setup and refresh, an over-limit result is clamped to the limit so the
                ' raise box always holds a sendable value.
                If InitialSetup Then
                    SetText(uiAVRRaiseValue, Format(_maxAVRSetting, valueFormat))
                Else
                    RangeError = True
                End If
            End If

            ' If any text fails to parse, the exception is logged and the function returns False.
            ' The validators treat that the same as out of range.
            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Calculates AVR step points for the AVR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateAVRStepPointsDec(Optional InitialSetup As Boolean = False) As Boolean

        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "52")
            RangeError = False

            ' Setpoint 120.0 with 2.0 % gives 120 - 120 * 2 / 100 = 117.6. This is accepted while
            ' it is at least _minAVRSetting, and otherwise clamped or reported as for the raise
            ' value.
            value = CType(uiAVRSetPoint.Text, Single) - (CType(uiAVRSetPoint.Text, Single) * CType(uiAVRLowerPercent.Text, Single) / 100)
            If value >= _minAVRSetting Then
                SetText(uiAVRLowerValue, Format(value, valueFormat))
            Else
                If InitialSetup Then
                    SetText(uiAVRLowerValue, Format(_minAVRSetting, valueFormat))
                Else
                    RangeError = True

                End If
            End If

            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    ''' <summary>
    ''' Writes a text box from any thread. Off the UI thread it re-enters itself through Invoke,
    ''' which blocks until the UI thread has set the text.
    ''' </summary>
    Public Sub SetText(ByRef ctl As TextBox, ByVal txt As String)

        If ctl.InvokeRequired Then
            ' The callback delegate must match this method's signature of TextBox and String.
            Dim scb As New AppTest.SetTextCallBack(AddressOf SetText)
            ctl.Invoke(scb, New Object() {ctl, txt})
        Else
            ctl.Text = txt
        End If


    End Sub


    '----------------------------------------------------------------------
    'Purpose: Calculates FCR step points for the FCR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateFCRStepPointsIn(Optional InitialSetup As Boolean = False) As Boolean

        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            ' Initialize local variables
            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "51")
            RangeError = False

            ' Add the value to the FCR setpoint
            value = CType(uiFCRSetPoint.Text, Single) + (CType(uiFCRSetPoint.Text, Single) * CType(uiFCRRaisePercent.Text, Single) / 100)
            ' Validate
            If value <= _maxFCRSetting Then
                ' Same rules as the AVR raise calculation, using the FCR format and limits.
                SetText(uiFCRRaiseValue, Format(value, valueFormat))
            Else
                If InitialSetup Then
                    SetText(uiFCRRaiseValue, Format(_maxFCRSetting, valueFormat))
                Else
                    RangeError = True
                End If
            End If

            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Calculates FCR step points for the FCR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateFCRStepPointsDec(Optional InitialSetup As Boolean = False) As Boolean

        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            ' Initialize local variables
            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "51")
            RangeError = False

            'subtract the value to the FCR setpoint
            value = CType(uiFCRSetPoint.Text, Single) - (CType(uiFCRSetPoint.Text, Single) * CType(uiFCRLowerPercent.Text, Single) / 100)
            ' Validate
            If value >= _minFCRSetting Then
                ' Same rules as the AVR lower calculation, using the FCR format and limits.
                SetText(uiFCRLowerValue, Format(value, valueFormat))
            Else
                If InitialSetup Then
                    SetText(uiFCRLowerValue, Format(_minFCRSetting, valueFormat))
                Else
                    RangeError = True
                End If

            End If

            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Calculates FVR step points for the FVR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateFVRStepPointsInc(Optional InitialSetup As Boolean = False) As Boolean

        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            ' Initialize local variables
            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "101")
            RangeError = False

            ' Add the value to the FVR setpoint
            value = CType(uiFVRSetPoint.Text, Single) + (CType(uiFVRSetPoint.Text, Single) * CType(uiFVRRaisePercent.Text, Single) / 100)
            ' Validate
            If value <= _maxFVRSetting Then
                ' Same rules as the AVR raise calculation, using the FVR format and limits.
                SetText(uiFVRRaiseValue, Format(value, valueFormat))
            Else
                If InitialSetup Then
                    SetText(uiFVRRaiseValue, Format(_maxFVRSetting, valueFormat))
                Else
                    RangeError = True
                End If
            End If

            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Calculates FVR step points for the FVR setpoint
    'Inputs: Optional boolean to indicate if data is being populated initially.
    'Outputs: Boolean to indicate success.
    '----------------------------------------------------------------------
    Private Function CalculateFVRStepPointsDec(Optional InitialSetup As Boolean = False) As Boolean

        Dim value As Single
        Dim valueFormat As String
        Dim RangeError As Boolean

        Try

            ' Initialize local variables
            valueFormat = AppUtils.AppSettingsUtils.GetFormat("SPT", "101")
            RangeError = False

            ' Subtract the value to the FVR setpoint
            value = CType(uiFVRSetPoint.Text, Single) - (CType(uiFVRSetPoint.Text, Single) * CType(uiFVRLowerPercent.Text, Single) / 100)
            ' Validate
            If value >= _minFVRSetting Then
                ' Same rules as the AVR lower calculation, using the FVR format and limits.
                SetText(uiFVRLowerValue, Format(value, valueFormat))
            Else
                If InitialSetup Then
                    SetText(uiFVRLowerValue, Format(_minFVRSetting, valueFormat))
                Else
                    RangeError = True
                End If
            End If

            Return Not RangeError

        Catch Ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & Ex.Message & vbCrLf & Ex.StackTrace, "")

        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Disables all step response buttons.
    'Inputs: none
    'Outputs: none
    '----------------------------------------------------------------------
    Private Sub DisableButtons()

        ' Disable buttons on form
        uiAVRSendRaise.Enabled = False
        ' Leaves the Restore buttons enabled; only the step send buttons are disabled while
        ' disconnected.
        uiAVRSendLower.Enabled = False
        uiFCRSendRaise.Enabled = False
        uiFCRSendLower.Enabled = False
        uiFVRSendRaise.Enabled = False
        uiFVRSendLower.Enabled = False
        uiVARSendPoint1.Enabled = False
        uiVARSendPoint2.Enabled = False
        uiPFSendPoint1.Enabled = False
        uiPFSendPoint2.Enabled = False

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Common event handler for all text box percentage boxes
    'Inputs: caller object & event arguments.
    'Outputs: none
    '----------------------------------------------------------------------
    Private Sub KeyPressRoutine(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal AllowMinusSign As Boolean = False)

        ' Declare local variables
        Dim decimalChar As String
        ' Shared key filter for the percent and point boxes. It allows digits, control keys and
        ' one decimal separator, plus a leading minus sign only when AllowMinusSign is True (the
        ' PF and VAR boxes).
        Dim textBox As TextBox
        Dim text As String

        Try

            ' Init local variables
            textBox = CType(sender, TextBox)
            text = textBox.Text
            ' Takes the culture's decimal separator from formatted text: "0.5" gives "." and "0,5"
            ' gives ",". Typed input then matches what CType will parse.
            decimalChar = Format(0.5, "0.0").Substring(1, 1)

            ' Check to see if the entire text is selected
            If textBox.SelectedText = text Then text = ""

            ' Check to see if this is a decimal, a digit or a control...
            If e.KeyChar = decimalChar And text.IndexOf(decimalChar) = -1 Then

                '(good to go.)

            ElseIf Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then

                'FURTHER VALIDATION to accept ENTER key. 
                '           Enter key simulates TAB instead.
                If e.KeyChar = vbCr Then

                    ' When the whole text is selected it counts as empty, so typing replaces it
                    ' and a minus sign is allowed as the first character.
                    Select Case textBox.Name

                        ' For percent boxes, Enter sets infocus and reruns the Enter handler. That
                        ' handler moves focus to a send button, which raises Validating on this
                        ' box, so Enter commits the value.
                        Case "uiAVRLowerPercent"
                            infocus = True
                            AVRPercentEnterEvent(sender, e)

                        Case "uiAVRRaisePercent"
                            infocus = True
                            AVRPercentEnterEvent(sender, e)

                        Case "uiFCRLowerPercent"
                            infocus = True
                            FCRPercentEnterEvent(sender, e)

                        Case "uiFCRRaisePercent"
                            infocus = True
                            FCRPercentEnterEvent(sender, e)

                        Case "uiFVRLowerPercent"
                            infocus = True
                            FVRPercentEnterEvent(sender, e)

                        Case "uiFVRRaisePercent"
                            infocus = True
                            FVRPercentEnterEvent(sender, e)

                        ' In every other box Enter is suppressed and replaced by Tab, which also
                        ' moves focus and triggers validation.
                        Case Else
                            e.Handled = True
                            SendKeys.Send("{TAB}")
                    End Select

                End If

            Else
                ' A minus sign is accepted only into an empty or fully selected box.
                If e.KeyChar = "-" And text = "" And AllowMinusSign Then

                    'good

                Else
                    ' Rejects letters, a second decimal separator and a minus sign anywhere but
                    ' first.
                    e.Handled = True

                End If

            End If

        Catch Ex As Exception

            ' Any failure here shows the exception and drops the key rather than letting it
            ' through.
            MessageBox.Show(Ex.StackTrace, Ex.Message)
            e.Handled = True

        End Try

    End Sub

    '--------------------------------------------------------------------------------
    'Purpose: Get setting and convert to appropriate unit.
    'Inputs: Table and index.
    'Outputs: converted setting.
    '--------------------------------------------------------------------------------
    Private Function GetSetting(ByVal Table As String, ByVal Index As String) As String

        ' Returns a setting in display units: raw current value divided by its scale, formatted
        ' with its format. Raw 1200 with scale 10 and format "0.0" gives "120.0".
        Dim Current As String
        Dim Scale As String
        Dim ValueFormat As String

        Try
            ' Get the setting, scale, and format
            Current = AppUtils.AppSettingsUtils.GetCurrent(Table, Index)
            Scale = AppUtils.AppSettingsUtils.GetScale(Table, Index)
            ValueFormat = AppUtils.AppSettingsUtils.GetFormat(Table, Index)
            ' A device entry reported as "Out of Address" reads as "0" rather than failing.
            If Current.Trim() = "Out of Address" Then
                Return 0
            Else
                ' Return converted setting
                Return Format(CLng(Current) / CLng(Scale), ValueFormat)
            End If
        Catch ex As Exception
            ' Any conversion or lookup failure also yields "0". Callers then parse "0" as the
            ' setpoint or limit.
            Return 0
        End Try

    End Function

    '----------------------------------------------------------------------
    'Purpose: Sends a command
    'Inputs: Command name (identifier), command value.
    'Outputs: True if the command was accepted, False otherwise.
    '----------------------------------------------------------------------
    Private Function SendCommand(ByVal Command As String, ByVal NewValue As String) As Boolean

        ' Writes one setpoint to the device and, only on an echoed success, updates the cached
        ' setting and optionally starts a data-log record. NewValue must already be the scaled
        ' integer text, for example "1224" rather than "122.4".
        Dim Table As String
        Dim Index As String
        Dim Response As String
        Dim Scale As String
        Dim Success As Boolean

        ' Initialize local variables, default command table to SPT
        Select Case Command

            ' Each command writes its own SPT index, e.g. "epc SPT 102=1224" for AVR. On success
            ' the value is stored under the index named in Scale. That is the entry this screen
            ' reads its setpoint, scale and format from: 52 AVR, 51 FCR, 53 VAR, 54 PF, 101 FVR.
            Case "AVR"
                Table = "SPT"
                Index = "102"
                Scale = "52"

            Case "FCR"
                Table = "SPT"
                Index = "101"
                Scale = "51"

            Case "VAR"
                Table = "SPT"
                Index = "103"
                Scale = "53"

            Case "PF"
                Table = "SPT"
                Index = "104"
                Scale = "54"

            Case "FVR"
                Table = "SPT"
                Index = "151"
                Scale = "101"

            Case Else
                ' An unknown command name returns before anything is sent, so no data-log record
                ' is triggered. Callers' command names must match these cases exactly.
                Return False

        End Select

        ' Send new setting and get response
        Response = _Communications.SendCommand("epc " & Table & " " & Index & "=" & NewValue)

        ' Determine command success
        If InStr(Response, Index & "=") Then
            ' Command successful, update application
            AppUtils.Settings(Table)(Scale).Current = NewValue
            ' InStr returns a 1-based position, so any response containing "<Index>=" counts as
            ' accepted. An empty response gives 0 and counts as a failure. The raw scaled value is
            ' cached, not the display value.
            Success = True
        Else
            Success = False
        End If

        ' If enabled, trigger a new data log record after a change to the step response has occured.
        If uiTriggerDataLog.Checked And
            Not AppDataLog.GetRecordInProgressStateFromDevice() And
            Success Then
            ' VB's And evaluates every operand. The device is asked whether a record is in
            ' progress on every send, even when the box is unchecked or the send failed. A record
            ' is only triggered when all three conditions hold.
            AppUtils.DataLog.TriggerNewRecord()
        End If

        Return Success

    End Function

    '----------------------------------------------------------------------
    'Purpose: Updates the status bar
    'Inputs: Description panel text, min panel text, max panel text and
    '       step panel text.
    'Outputs: none
    '----------------------------------------------------------------------
    Private Sub SetStatusBar(ByVal Description As String, ByVal MinPanel As String, ByVal MaxPanel As String, ByVal StepPanel As String)

        uiStatusDescription.Text = Description
        uiMinPanel.Text = MinPanel
        uiMaxPanel.Text = MaxPanel
        uiStepPanel.Text = StepPanel

    End Sub

    '----------------------------------------------------------------------
    'Purpose: Sets up the appropriate metering for the current tab.
    '----------------------------------------------------------------------
    Private Sub SetupMetering()
        ' Highlights in yellow the meter for the quantity the selected tab steps, and shows the
        ' others in lime. Does nothing when communications are inactive.
        Dim parts As String()
        Dim version As Integer

        If _communicationActive Then

            'For the meters, set the Forecolor to YELLOW meaning "This one is being looked at!"
            parts = AppUtils.Settings("FIRMWARE")(2).Current.Split(".")
            ' This takes the fifth dot-separated field of FIRMWARE entry 2, which must have at
            ' least five fields. The same "< 4" test in InitControlsByCC decides whether the FVR
            ' tab exists, so the two tests must stay in step.
            version = CType(parts(4), Int32)

            If version < 4 Then

                ' Without the FVR tab, indexes run 0 AVR, 1 FCR, 2 VAR, 3 PF.
                Select Case uiTabControl.SelectedIndex
                    Case 0  'AVR
                        uiVavgMeter.ForeColor = Color.Yellow
                        uiIfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Lime

                    Case 1  'FCR
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Yellow
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Lime

                    Case 2  'VAR
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Yellow
                        uiPFMeter.ForeColor = Color.Lime

                    Case 3  'PF
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Yellow

                End Select

            Else
                ' With the FVR tab, it sits at index 2 and VAR and PF shift to 3 and 4.
                Select Case uiTabControl.SelectedIndex
                    Case 0  'AVR
                        uiVavgMeter.ForeColor = Color.Yellow
                        uiIfdMeter.ForeColor = Color.Lime
                        uiVfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Lime

                    Case 1  'FCR
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Yellow
                        uiVfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Lime

                    Case 2  'FVR
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Lime
                        uiVfdMeter.ForeColor = Color.Yellow
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Lime

                    Case 3  'VAR
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Lime
                        uiVfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Yellow
                        uiPFMeter.ForeColor = Color.Lime

                    Case 4  'PF
                        uiVavgMeter.ForeColor = Color.Lime
                        uiIfdMeter.ForeColor = Color.Lime
                        uiVfdMeter.ForeColor = Color.Lime
                        uikVarMeter.ForeColor = Color.Lime
                        uiPFMeter.ForeColor = Color.Yellow
                End Select


            End If

        End If

    End Sub


#End Region

#Region " Data Logging triggering event handlers "

    Private Sub uiTriggerDataLog_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles uiTriggerDataLog.CheckedChanged

    End Sub
#End Region

    Private Sub uiAVRTab_Click(sender As System.Object, e As System.EventArgs) Handles uiAVRTab.Click

    End Sub

    Private Sub uiVARPoint1_TextChanged(sender As System.Object, e As System.EventArgs) Handles uiVARPoint1.TextChanged

    End Sub

    Private Sub uiRestore_Click(sender As System.Object, e As System.EventArgs) Handles uiFCRRestore.Click

        'Send the FCR command
        Dim commandName As String = "FCR"
        ' Sends the FCR setpoint captured at load, scaled as for a step. There is one attempt
        ' only.
        Dim commandValue As String = Format(CType(FCROriginalSetpoint.Text, Single) * CType(_scaleFCR, Int32), "###0")

        If (Not SendCommand(commandName, commandValue)) Then _
            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1710, "Communication failure send the %0 command."), commandName), commandName & " " & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)


    End Sub

    Private Sub uiAVRRestore_Click(sender As System.Object, e As System.EventArgs) Handles uiAVRRestore.Click

        'Send the AVR command
        Dim commandName As String = "AVR"
        ' Sends the AVR setpoint captured at load, scaled as for a step.
        Dim commandValue As String = Format(CType(AVROriginalSetpoint.Text, Single) * CType(_scaleAVR, Int32), "###0")

        If (Not SendCommand(commandName, commandValue)) Then _
            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1696, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)


    End Sub

    Private Sub uiFVRRestore_Click(sender As System.Object, e As System.EventArgs) Handles uiFVRRestore.Click

        'Send the FVR command
        Dim commandName As String = "FVR"
        ' Sends the FVR setpoint captured at load, scaled as for a step.
        Dim commandValue As String = Format(CType(FVROriginalSetpoint.Text, Single) * CType(_scaleFVR, Int32), "###0")

        If (Not SendCommand(commandName, commandValue)) Then _
            MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1696, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub uiVARRestore_Click(sender As System.Object, e As System.EventArgs) Handles uiVARRestore.Click

        'Send the VAR command
        Dim commandName As String = "VAR"
        ' Sends the VAR setpoint captured at load, scaled as for a step.
        Dim commandValue As String = Format(CType(VAROriginalSetpoint.Text, Single) * CType(_scaleVAR, Int32), "###0")

        If (Not SendCommand(commandName, commandValue)) Then _
        MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2161, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub uiPFRestore_Click(sender As System.Object, e As System.EventArgs) Handles uiPFRestore.Click

        'Send the PF command
        Dim commandName As String = "PF"
        ' Sends the PF setpoint captured at load, scaled as for a step.
        Dim commandValue As String = Format(CType(PFOriginalSetpoint.Text, Single) * CType(_scalePF, Int32), "###0")

        If (Not SendCommand(commandName, commandValue)) Then _
        MessageBox.Show(AppUtils.Substitute(MLString.ml_string(2162, "Communication failure sending the %0 command. Please adjust the %0 setpoint range."), commandName), commandName & MLString.ml_string(1697, "Send Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Reapplies every caption from the language table, falling back to the English text given
    ''' here.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Text = MLString.ml_string(642, "RTM Step Response")
        Label1.Text = MLString.ml_string(646, "% increase of AVR Setpoint = ")
        Label10.Text = MLString.ml_string(647, "Return to Original Setpoint =")
        Label11.Text = MLString.ml_string(1247, "Return to Original Setpoint = ")
        Label12.Text = MLString.ml_string(651, "Var Step Point 2 (kVar) = ")
        Label13.Text = MLString.ml_string(654, "PF Step Point 2 = ")
        Label14.Text = MLString.ml_string(1248, "Return to Original Setpoint = ")
        Label15.Text = MLString.ml_string(643, "Return to Original Setpoint = ")
        Label17.Text = MLString.ml_string(655, "PF Step Point 1 = ")
        Label18.Text = MLString.ml_string(1249, "Current Setpoint = ")
        Label19.Text = MLString.ml_string(378, "Ifd {Adc}")
        Label2.Text = MLString.ml_string(645, "% decrease of AVR Setpoint = ")
        Label20.Text = MLString.ml_string(380, "kVAR")
        Label21.Text = MLString.ml_string(1250, "PF")
        Label3.Text = MLString.ml_string(644, "Current Setpoint = ")
        Label4.Text = MLString.ml_string(648, "Current Setpoint =")
        Label5.Text = MLString.ml_string(649, "% decrease of FCR Setpoint = ")
        Label54.Text = MLString.ml_string(374, "Vave {V}")
        Label6.Text = MLString.ml_string(650, "% increase of FCR Setpoint = ")
        Label7.Text = MLString.ml_string(658, "Alarms")
        Label8.Text = MLString.ml_string(652, "Var Step Point 1 (kVar) = ")
        Label9.Text = MLString.ml_string(653, "Current Setpoint (kVar) = ")
        uiAVRTab.Text = MLString.ml_string(141, "AVR")
        uiExit.Text = MLString.ml_string(1251, "Exit")
        uiFCRTab.Text = MLString.ml_string(136, "FCR")
        uiPFTab.Text = MLString.ml_string(158, "PF")
        uiTriggerDataLog.Text = MLString.ml_string(656, "Trigger Data Logging on Step Change")
        uiVARTab.Text = MLString.ml_string(159, "VAR")

    End Sub

    Private Sub uiVavgMeter_Click(sender As System.Object, e As System.EventArgs) Handles uiVavgMeter.Click

    End Sub

    Private Sub GroupBox1_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
