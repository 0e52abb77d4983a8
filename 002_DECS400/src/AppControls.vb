' Connects the base control class's events to this application's settings tables, communication
' link and error display. A user edit flows from the control into SetValue_Handler, which scales
' the control's state into a raw setting value and passes it to AppUtils.Special.SetSpecial.
' SendData_Handler then pushes the value through AppUtils.Comm.EditSetting when a link is open,
' after any setpoint confirmation. CheckValue tests input against each setting's scaled range and
' step, records the result in AppUtils.Control.InvalidData and writes messages to the main
' window's ErrorProvider. PreValue holds the last known display value and is compared with new
' state so only real changes go out.
Partial Public Class AppControls
    Inherits DECSLibrary.Controls
#Region "Event Handlers"
    ''' <summary>
    ''' Refreshes the status bar for the control that raised the event, with both extra text
    ''' arguments left empty.
    ''' </summary>
    Private Sub UpdateStatusBar_Handler(ByVal sender As Object) Handles MyBase.UpdateStatusBar
        AppUtils.UpdateStatusBar(sender, "", "")
    End Sub

    ''' <summary>
    ''' Shows either the control's current validation error or its allowed range, step, default and
    ''' units in a message box. Table and index come from the control, and the Setting object is
    ''' looked up from AppUtils.Settings with them.
    ''' </summary>
    Public Sub ShowControlInfo_Handler(ByVal sender As Object) Handles MyBase.ShowControlInfo
        Dim table As String
        Dim index As String
        Dim setting As DECSLibrary.Setting
        Dim max, min, defaultMin, defaultMax, stepVal, defaultValue As Double
        Dim units As String
        Try
            ' The lookup relies on the control carrying a table and index. A control that yields
            ' no matching entry throws, and the catch below logs the exception and shows it.
            table = SettingsUtilities.GetTable(sender)
            index = SettingsUtilities.GetTableNdx(sender)
            setting = AppUtils.Settings(table)(index)
            'Control in error
            If AppScreens.MainMDI.ErrorProvider.GetError(sender) <> "" Then
                ' A control with a pending error shows that error text instead of its range,
                ' titled with the setting description.
                MessageBox.Show(AppScreens.MainMDI.ErrorProvider.GetError(sender), AppUtils.AppSettingsUtils.GetDescription(table, index) & ml_string(1413, " Error"), windows.forms.MessageBoxButtons.OK, windows.forms.MessageBoxIcon.Warning)
            Else
                'Control not in error
                'This is here because the settings object does not provide the full range of data of particular settings.  
                'The remaining data is hard coded in.
                max = setting.Max / setting.Scale
                ' Stored limits are raw, scaled values, so each one is divided by Scale for
                ' display. For example, Max 5000 with Scale 10 is shown as 500.
                min = setting.Min / setting.Scale
                defaultMin = setting.Default_Min / setting.Scale
                defaultMax = setting.Default_Max / setting.Scale
                stepVal = setting.StepVal / setting.Scale
                units = setting.BestcomsUnit
                defaultValue = setting.DefaultVal / setting.Scale
                ' Units read as empty or "<<null>>" are shown as nothing; any other value is
                ' wrapped in braces, so "V" becomes "{V}" after the description in the title.
                If (units <> "") And (units <> "<<null>>") Then
                    units = "{" & units & "}"
                Else
                    units = ""
                End If
                ' RTM settings report Default_Min and Default_Max as their range rather than Min
                ' and Max. This matches CheckValue, which also checks the RTM limit settings
                ' against the default bounds.
                If table = "RTM" Then
                    MessageBox.Show(ml_string(1414, "The input value range is:") & vbCrLf & vbCrLf & ml_string(1415, "Max Value:") & "  " & Format(defaultMax, setting.Format) & vbCrLf & ml_string(1416, "Min Value:") & "  " & Format(defaultMin, setting.Format) & vbCrLf & ml_string(1417, "Step Value:") & "  " & Format(stepVal, setting.Format) & vbCrLf & vbCrLf & ml_string(1418, "Default:") & "     " & Format(defaultValue, setting.Format), AppUtils.AppSettingsUtils.GetDescription(table, index) & " " & units, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf (table = "EDM" And index = "31") Then
                    ' For EDM index 31 the minimum line adds " or 1". The pole-ratio error text in
                    ' SetErrorProvider_PoleRatio shows the same choice.
                    MessageBox.Show(ml_string(1414, "The input value range is:") & vbCrLf & vbCrLf & ml_string(1415, "Max Value:") & "  " & Format(max, setting.Format) & vbCrLf & ml_string(1416, "Min Value:") & "  " & Format(min, setting.Format) & " or " & Format(1, setting.Format) & vbCrLf & ml_string(1417, "Step Value:") & "  " & Format(stepVal, setting.Format) & vbCrLf & vbCrLf & ml_string(1418, "Default:") & "     " & Format(defaultValue, setting.Format), AppUtils.AppSettingsUtils.GetDescription(table, index) & " " & units, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(ml_string(1414, "The input value range is:") & vbCrLf & vbCrLf & ml_string(1415, "Max Value:") & "  " & Format(max, setting.Format) & vbCrLf & ml_string(1416, "Min Value:") & "  " & Format(min, setting.Format) & vbCrLf & ml_string(1417, "Step Value:") & "  " & Format(stepVal, setting.Format) & vbCrLf & vbCrLf & ml_string(1418, "Default:") & "     " & Format(defaultValue, setting.Format), AppUtils.AppSettingsUtils.GetDescription(table, index) & " " & units, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            setting = Nothing
        Catch ex As Exception
            ' Any failure is written to the log with its stack trace and also shown to the user,
            ' so the handler never lets the exception escape.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the control's state into a raw setting value and hands it to
    ''' AppUtils.Special.SetSpecial. Types are matched by their exact runtime type name, so a
    ''' subclass of a listed control falls into the final branch and nothing is set.
    ''' </summary>
    Private Sub SetValue_Handler(ByVal sender As Object) Handles MyBase.SetValue
        Dim value As Object = ""
        Dim type As String = sender.GetType.ToString
        If type = "System.Windows.Forms.ComboBox" Then
            Dim cmbBox As ComboBox = sender
            ' The selected position is stored scaled, so index 2 with scale 10 becomes 20. A combo
            ' box with no selection gives -1 times the scale.
            value = cmbBox.SelectedIndex * AppUtils.AppSettingsUtils.GetScale(cmbBox)
        ElseIf type = "CalnoVex.CustomComboBox" Then
            Dim cmbBox As CalnoVex.CustomComboBox = sender
            value = cmbBox.SelectedIndex * AppUtils.AppSettingsUtils.GetScale(cmbBox)
        ElseIf type = "System.Windows.Forms.CheckBox" Then
            Dim chkBox As CheckBox = sender
            ' CheckState gives 0 for unchecked, 1 for checked and 2 for indeterminate, each
            ' multiplied by the setting's scale.
            value = chkBox.CheckState * AppUtils.AppSettingsUtils.GetScale(chkBox)
        ElseIf type = "CalnoVex.CustomCheckBox" Then
            Dim chkBox As CalnoVex.CustomCheckBox = sender
            value = chkBox.CheckState * AppUtils.AppSettingsUtils.GetScale(chkBox)
        ElseIf type = "System.Windows.Forms.RadioButton" Then
            Dim rBox As RadioButton = sender
            ' A radio button passes its Boolean Checked state directly, with no scaling.
            value = rBox.Checked
        ElseIf type = "System.Windows.Forms.TextBox" Then
            Dim txtBox As TextBox = sender
            ' The multiplication converts the text to a number, so the text must be numeric here.
            ' For example, "2.5" with scale 100 gives 250.
            value = txtBox.Text * AppUtils.AppSettingsUtils.GetScale(txtBox)
        Else
            ' Unrecognised control types leave without calling SetSpecial.
            Exit Sub
        End If
        AppUtils.Special.SetSpecial(sender, value)
    End Sub

    ''' <summary>
    ''' Writes a numeric value back into a TextBox using the setting's format string. Other control
    ''' types are ignored.
    ''' </summary>
    Private Sub UpdateControl_Handler(ByVal sender As Object, ByVal value As Object) Handles MyBase.UpdateControl
        Dim type As String = sender.GetType.ToString
        If type = "System.Windows.Forms.TextBox" Then
            Dim txtBox As TextBox = sender
            txtBox.Text = Format((CType(value, Double)), AppUtils.AppSettingsUtils.GetFormat(sender))
        Else

        End If
    End Sub

    ''' <summary>
    ''' Sends the control's value to the connected unit. Nothing happens when the link is down.
    ''' </summary>
    Private Sub SendData_Handler(ByVal sender As Object) Handles MyBase.SendData
        Dim txtBox As TextBox
        If AppUtils.Comm.IsConnected = False Then
            Exit Sub
        End If
        ' The type test is a substring match, so any type whose name contains "TextBox" takes the
        ' setpoint-check path.
        If InStr(sender.GetType.ToString, "TextBox") Then
            txtBox = sender
            ' A True result means SetpointCheck has already dealt with the value, either by
            ' sending it or by prompting, so sending again here would duplicate it.
            If SetpointCheck(sender) Then
                Exit Sub
            Else
                SetValue_Handler(sender)
                ' The value sent is AppUtils.Control.PreValue, addressed by the control's table
                ' and index.
                AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                AppUtils.UpdateStatusBar(sender, "", "")
            End If
        Else
            SetValue_Handler(sender)
            AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
            AppUtils.UpdateStatusBar(sender, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before sending the setpoint that belongs to the current step-response
    ''' mode. The pairs are AVR to SPT,52, FCR to SPT,51, FVR to SPT,101, AVR_VAR to SPT,53 and
    ''' AVR_PF to SPT,54. True means the value was handled here; any other mode or tag returns
    ''' False.
    ''' </summary>
    Private Function SetpointCheck(ByVal sender As Object) As Boolean
        Dim result As DialogResult
        Dim txtBox As TextBox = sender
        Dim value As String
        Dim temp As String
        Select Case AppUtils.Operating.StepResponseMode
            Case Operating.StepResponseModeValues.AVR
                If txtBox.Tag.ToString = "SPT,52" Then
                    ' The text form is kept in temp before scaling so the box can be restored with
                    ' its display text if the user declines.
                    value = AppUtils.Control.PreValue
                    temp = value
                    result = MsgBox(ml_string(2430, "This value is different from the device that is in operation. Are you sure you want to send the new AVR setpoint to the DECS-400?"), MsgBoxStyle.YesNo)
                    If result = Windows.Forms.DialogResult.Yes Then
                        SetValue_Handler(sender)
                        ' On Yes the value is set and sent here. The True returned below stops
                        ' SendData_Handler from sending it a second time.
                        AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                    Else
                        ' On No the stored Current is reset to the scaled PreValue; for example,
                        ' "12.5" with scale 10 stores 125. The box text is put back, and False
                        ' lets the caller carry on with its normal send path.
                        value = value * AppUtils.AppSettingsUtils.GetScale(txtBox)
                        AppUtils.Settings("SPT")("52").Current = value
                        txtBox.Text = temp
                        Return False
                    End If
                    Return True
                End If
            Case Operating.StepResponseModeValues.FCR
                If txtBox.Tag.ToString = "SPT,51" Then
                    value = AppUtils.Control.PreValue
                    temp = value
                    result = MsgBox(ml_string(2431, "This value is different from the device that is in operation. Are you sure you want to send the new FCR setpoint to the DECS-400?"), MsgBoxStyle.YesNo)
                    If result = Windows.Forms.DialogResult.Yes Then
                        SetValue_Handler(sender)
                        AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                    Else
                        value = value * AppUtils.AppSettingsUtils.GetScale(txtBox)
                        AppUtils.Settings("SPT")("51").Current = value
                        txtBox.Text = temp
                        Return False
                    End If
                    Return True
                End If
            Case Operating.StepResponseModeValues.FVR
                If txtBox.Tag.ToString = "SPT,101" Then
                    value = AppUtils.Control.PreValue
                    temp = value
                    result = MsgBox(ml_string(2432, "This value is different from the device that is in operation. Are you sure you want to send the new FVR setpoint to the DECS-400?"), MsgBoxStyle.YesNo)
                    If result = Windows.Forms.DialogResult.Yes Then
                        SetValue_Handler(sender)
                        AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                    Else
                        value = value * AppUtils.AppSettingsUtils.GetScale(txtBox)
                        AppUtils.Settings("SPT")("101").Current = value
                        txtBox.Text = temp
                        Return False
                    End If
                    Return True
                End If
            Case Operating.StepResponseModeValues.AVR_VAR
                If txtBox.Tag.ToString = "SPT,53" Then
                    value = AppUtils.Control.PreValue
                    temp = value
                    result = MsgBox(ml_string(2433, "This value is different from the device that is in operation. Are you sure you want to send the new VAR setpoint to the DECS-400?"), MsgBoxStyle.YesNo)
                    If result = Windows.Forms.DialogResult.Yes Then
                        SetValue_Handler(sender)
                        AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                    Else
                        value = value * AppUtils.AppSettingsUtils.GetScale(txtBox)
                        AppUtils.Settings("SPT")("53").Current = value
                        txtBox.Text = temp
                        Return False
                    End If
                    Return True
                End If
            Case Operating.StepResponseModeValues.AVR_PF
                If txtBox.Tag.ToString = "SPT,54" Then
                    value = AppUtils.Control.PreValue
                    temp = value
                    result = MsgBox(ml_string(2434, "This value is different from the device that is in operation. Are you sure you want to send the new PF setpoint to the DECS-400?"), MsgBoxStyle.YesNo)
                    If result = Windows.Forms.DialogResult.Yes Then
                        SetValue_Handler(sender)
                        AppUtils.Comm.EditSetting(SettingsUtilities.GetTable(sender), AppUtils.AppSettingsUtils.GetIndex(sender), AppUtils.Control.PreValue, "", True, False)
                        AppUtils.UpdateStatusBar(sender, "", "")
                    Else
                        value = value * AppUtils.AppSettingsUtils.GetScale(txtBox)
                        AppUtils.Settings("SPT")("54").Current = value
                        txtBox.Text = temp
                        Return False
                    End If
                    Return True
                End If
        End Select
        ' Reached when no mode case matches or the control's Tag is not the setpoint for the
        ' active mode.
        Return False
    End Function

    ''' <summary>
    ''' Validates a new value for the sending control through CheckValue. It requests both the
    ''' InvalidData update and the step check, and passing the sender makes CheckValue scale the
    ''' value.
    ''' </summary>
    Private Sub CheckForInvalidData_Handler(ByVal sender As Object, ByVal value As Object) Handles MyBase.CheckForInvalidData
        Dim table, Index As String
        table = SettingsUtilities.GetTable(sender)
        Index = SettingsUtilities.GetTableNdx(sender)
        CheckValue(table, Index, value, sender, True, True)
    End Sub

    ''' <summary>
    ''' Forwards base-class log messages to the application log file.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles MyBase.UpdateLog
        AppUtils.FileIO.UpdateLog(Message, "")
    End Sub

    ''' <summary>
    ''' Reports a control's pending error in a warning box titled with the setting description. It
    ''' then brings the owning form forward and returns focus to the control.
    ''' </summary>
    Private Sub ControlHasError_Handler(ByVal sender As Object) Handles MyBase.ControlHasError
        Dim frm As Form = sender.FindForm
        Dim message As String
        Dim cntrl As Control = sender
        Dim table As String
        Dim Index As String
        table = SettingsUtilities.GetTable(sender)
        Index = SettingsUtilities.GetTableNdx(sender)
        message = AppUtils.AppSettingsUtils.GetDescription(table, Index)
        MessageBox.Show(AppScreens.MainMDI.ErrorProvider.GetError(cntrl), message & ml_string(1413, " Error"), windows.forms.MessageBoxButtons.OK, windows.forms.MessageBoxIcon.Warning)
        frm.BringToFront()
        cntrl.Focus()
        If TypeOf (cntrl) Is TextBox Then
            Dim txtBx As TextBox = cntrl
            ' Selecting all the text lets the user type over the bad entry at once.
            txtBx.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Applies edited text locally every time. It sends the value to the unit only when the caller
    ''' says the data is valid to send.
    ''' </summary>
    Private Sub ChangeTextBoxData_Handler(ByVal sender As Object, ByVal sendValidData As Boolean) Handles MyBase.ChangeTextBoxData
        SetValue_Handler(sender)
        If sendValidData Then
            SendData_Handler(sender)
        End If
    End Sub

    ''' <summary>
    ''' Sets PreValue to the control's current stored value in display form, so it can be compared
    ''' with what the user sees. Numeric values are divided by the scale and formatted; for example,
    ''' "1250" with scale 100 and format "0.00" gives "12.50". Non-numeric values are copied
    ''' unchanged.
    ''' </summary>
    Private Sub UpdateTextBoxPreValue_Handler(ByVal control As TextBox) Handles MyBase.UpdateTextBoxPreValue
        Dim value As String = ""
        Dim scaleValue As Integer
        Dim formatstr As String
        Dim v As Single
        Dim s As String

        value = AppUtils.AppSettingsUtils.GetCurrent(control)
        If IsNumeric(value) Then
            scaleValue = AppUtils.AppSettingsUtils.GetScale(control)
            formatstr = AppUtils.AppSettingsUtils.GetFormat(control)
            v = CSng(value) / scaleValue
            s = Format(v, formatstr)
            value = s
        End If
        PreValue = value
    End Sub

    ''' <summary>
    ''' Routes a changed setting to the table-specific update routine in AppUtils.Special, which
    ''' receives only the index. Tables not listed get no follow-up.
    ''' </summary>
    Public Sub DataChanged_Handler(ByVal sender As Object) Handles MyBase.DataChanged
        Dim table, Index As String

        table = SettingsUtilities.GetTable(sender)
        Index = SettingsUtilities.GetTableNdx(sender)
        ' While the link is a modem connection, the follow-up routines are skipped for every
        ' table.
        If AppUtils.Comm.ModemConnection Then
            Exit Sub
        End If
        Select Case table
            Case "LMT"
                AppUtils.Special.LimiterDataChanged(Index)
            Case "MDV"
                AppUtils.Special.MeterDriverDataChanged(Index)
            Case "EDM"
                AppUtils.Special.EDMDataChanged(Index)
            Case "STP"
                AppUtils.Special.StartUpDataChanged(Index)
            Case "CFG"
                AppUtils.Special.SysConfigDataChanged(Index)
            Case "SPT"
                AppUtils.Special.SetpointDataChanged(Index)
            Case "GNS"
                AppUtils.Special.GainDataChanged(Index)
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sends a standard CheckBox change only when its state differs from PreValue and the box
    ''' itself has focus. Changes made in code to an unfocused box are therefore not sent.
    ''' </summary>
    Private Sub CheckChanged_Handler(ByVal sender As Object) Handles MyBase.CheckChanged
        Dim chkBox As CheckBox = sender
        Dim checkedValue As Integer
        Dim value As String = ""
        ' Untagged check boxes are not tied to a setting and are ignored.
        If chkBox.Tag.ToString = "" Then
            Exit Sub
        Else
            checkedValue = chkBox.CheckState
            'Test if we have a label value not related to actual data
            If (chkBox.Tag.ToString = "NET,10") Or (chkBox.Tag.ToString = "DLG,13") Then
                Exit Sub
            ElseIf (PreValue <> CStr(checkedValue)) And (FocusedControl.Name = chkBox.Name) Then
                ' The order is local update, send, then table-specific follow-up. PreValue is then
                ' set to the new state, so a repeat event with the same state sends nothing. For
                ' example, PreValue "0" and CheckState 1 triggers a send and stores 1.
                SetValue_Handler(sender)
                SendData_Handler(sender)
                DataChanged_Handler(sender)
                PreValue = checkedValue
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles CustomCheckBox changes. Unlike the standard box, it has no focus test.
    ''' </summary>
    Private Sub CustomCheckChanged_Handler(ByVal sender As Object) Handles MyBase.CustomCheckChanged
        Dim chkBox As CalnoVex.CustomCheckBox = sender
        Dim checkedValue As Integer
        If chkBox.Tag.ToString = "" Then
            Exit Sub
        Else
            checkedValue = chkBox.CheckState
            If (PreValue <> CStr(checkedValue)) Then
                SetValue_Handler(sender)
                ' When CheckedValueRefreshed is set, the change is applied locally and passed to
                ' the table follow-up, but SendData_Handler is not called.
                If Not chkBox.CheckedValueRefreshed Then
                    SendData_Handler(sender)
                End If
                DataChanged_Handler(sender)
                PreValue = checkedValue
            End If

            ' The flag is cleared after every event, so it suppresses the send for only one event.
            chkBox.CheckedValueRefreshed = False
        End If
    End Sub

    ''' <summary>
    ''' Attaches extra behaviour to a control according to the custom event kind. DO_NOT_USE and
    ''' unknown kinds do nothing, and failures are logged without being shown to the user.
    ''' </summary>
    Public Sub InitCustomEventHandlers_Handler(ByVal control As Object, ByVal customEvent As CustomEventHandlers) Handles MyBase.InitCustomEventHandlers
        Try
            Select Case customEvent
                Case CustomEventHandlers.SYSTEM_MODE_TRIGGERS
                    InitSystemModeTriggerControl(control)
                Case CustomEventHandlers.SYSTEM_LEVEL_TRIGGERS
                    InitSystemLevelTriggerControl(control)
                Case CustomEventHandlers.SYSTEM_TREND_PARAMS
                    InitSystemTrendControl(control)
                Case CustomEventHandlers.SETPOINT_REF
                    InitSetpointRefControl(control)
                Case CustomEventHandlers.DO_NOT_USE
            End Select
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the value is invalid, not when it is valid. With a sender, the value is
    ''' treated as display units and multiplied by the scale; without one, it is taken as already
    ''' scaled. For example, "2.5" with scale 10 is checked as 25. The result is copied to
    ''' AppUtils.Control.InvalidData only when setInvalidDataFlag is True.
    ''' </summary>
    Public Function CheckValue(ByVal table As String, ByVal index As String, ByVal value As Object, Optional ByVal sender As Object = Nothing, Optional ByVal setInvalidDataFlag As Boolean = True, Optional ByVal checkStep As Boolean = True) As Boolean
        Dim status As Boolean = False
        Dim max, min, defaultMin, defaultMax, stepVal As Double
        Dim formatstr As String
        Dim scaleValue As Integer
        Dim settingName As String
        Dim scaledValue As Object
        Dim errorMessage As String
        Dim stepValStr As String
        Dim AppSettingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils

        scaleValue = CType(AppSettingsUtils.GetScale(table, index), Integer)
        max = CType(AppSettingsUtils.GetMax(table, index), Double)
        min = CType(AppSettingsUtils.GetMin(table, index), Double)
        defaultMin = CType(AppSettingsUtils.GetDefaultMin(table, index), Double)
        defaultMax = CType(AppSettingsUtils.GetDefaultMax(table, index), Double)
        stepVal = CType(AppSettingsUtils.GetStep(table, index), Double)
        settingName = AppSettingsUtils.GetName(table, index).Trim
        formatstr = AppSettingsUtils.GetFormat(table, index)
        stepValStr = stepVal.ToString
        scaledValue = value
        If Not sender Is Nothing Then scaledValue = value * scaleValue
        ' An empty step string is passed when checkStep is False so the range check skips the step
        ' test.
        If Not checkStep Then stepValStr = ""

        Select Case settingName
            Case "GenPf.Setpoint", "GenPf.Preposition1", "GenPf.Preposition2"
                ' Power-factor settings use their own range test and error text. They return
                ' early, so the generic "Value [...] is invalid!" message is never added for them.
                status = Not AppUtils.Setpoints.CheckForPFWithinRange(scaledValue, min, max, stepValStr, scaleValue)
                If status And Not sender Is Nothing Then
                    SetErrorProvider_PF(sender, formatstr, scaleValue, min, max, stepVal)
                End If
                If setInvalidDataFlag Then
                    AppUtils.Control.InvalidData = status
                End If
                Return status
            Case "Function24Pri.Pickup.SetValue", "Function24Pri.D24Pickup1.SetValue", "Function24Pri.D24Pickup2.SetValue"
                ' A zero entry is always accepted for these settings, even when the range excludes
                ' it; any other value must pass the normal range and step test.
                If (((CStr(scaledValue).Trim) = "0") Or CheckForValueWithinRange(scaledValue, min, max, stepValStr, scaleValue, settingName)) = False Then
                    status = True
                End If
            Case "IPAddress", "NetmaskAddress", "GatewayAddress", "NTPAddress"
                ' Address settings are never flagged here.
                status = False
            Case "RTM[0].MaxValue", "RTM[0].MinValue", "RTM[1].MaxValue", "RTM[1].MinValue"
                ' RTM limit settings are checked against the default bounds instead of Min and
                ' Max.
                status = Not CheckForValueWithinRange(scaledValue, defaultMin, defaultMax, stepValStr, scaleValue, settingName)
            Case "FunctionEDMPri.PoleRatio"
                ' The pole ratio uses its own range test and error text, and like the PF case it
                ' returns before the generic message.
                status = Not AppUtils.PoleRatioCalc.CheckForPoleRatioRange(scaledValue, min, max, stepValStr, scaleValue)
                If status And Not sender Is Nothing Then
                    SetErrorProvider_PoleRatio(sender, formatstr, scaleValue, min, max, stepVal)
                End If
                If setInvalidDataFlag Then
                    AppUtils.Control.InvalidData = status
                End If
                Return status
            Case Else
                ' Names containing MSSG_TXT skip the range test and stay valid.
                If InStr(settingName, "MSSG_TXT") = 0 Then
                    status = Not CheckForValueWithinRange(scaledValue, min, max, stepValStr, scaleValue, settingName)
                End If
        End Select
        If status And Not sender Is Nothing Then
            errorMessage = ml_string(1419, "Value [") + CStr(value) + ml_string(1420, "] is invalid!")
            ' The invalid-value message is set first, and SetError_Handler then appends the range
            ' details after it.
            SetError_Handler(sender, errorMessage, True)
        End If
        If setInvalidDataFlag Then
            AppUtils.Control.InvalidData = status
        End If
        Return status
    End Function

    ''' <summary>
    ''' Sets the control's error text to the out-of-range message with max, min, step and default
    ''' converted to display units by dividing by the scale. When includeExistingErrorMessage is
    ''' True, the range text goes after the error already on the control, with a blank line between.
    ''' </summary>
    Private Sub SetErrorProvider(sender As Object, formatStr As String, scaleValue As Integer, minValue As Double, maxValue As Double, stepValue As Double, Optional ByVal includeExistingErrorMessage As Boolean = False)
        Dim defaultValue As Double
        Dim msg As String
        Dim msg1 As String
        Dim AppSettingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils
        defaultValue = AppSettingsUtils.GetDefault(sender)
        msg1 = ml_string(1406, "The input value is out of range!") & vbNewLine & vbNewLine & ml_string(1415, "Max Value:") & "  " & Format(maxValue / scaleValue, formatStr) & vbNewLine & ml_string(1416, "Min Value:") & "  " & Format(minValue / scaleValue, formatStr) & vbNewLine & ml_string(1417, "Step Value:") & "  " & Format(stepValue / scaleValue, formatStr) & vbNewLine & vbNewLine & ml_string(1418, "Default:") & "     " & Format(defaultValue / scaleValue, formatStr)
        msg = ""
        If includeExistingErrorMessage Then msg = AppScreens.MainMDI.ErrorProvider.GetError(sender) & vbNewLine & vbNewLine
        AppScreens.MainMDI.ErrorProvider.SetError(sender, msg & msg1)
        AppSettingsUtils = Nothing
    End Sub

    ''' <summary>
    ''' Same message as SetErrorProvider, except the minimum line adds " or 1" to match the
    ''' pole-ratio display in ShowControlInfo.
    ''' </summary>
    Private Sub SetErrorProvider_PoleRatio(sender As Object, formatStr As String, scaleValue As Integer, minValue As Double, maxValue As Double, stepValue As Double, Optional ByVal includeExistingErrorMessage As Boolean = False)
        Dim defaultValue As Double
        Dim msg As String
        Dim msg1 As String
        Dim AppSettingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils
        defaultValue = AppSettingsUtils.GetDefault(sender)
        msg1 = ml_string(1406, "The input value is out of range!") & vbNewLine & vbNewLine & ml_string(1415, "Max Value:") & "  " & Format(maxValue / scaleValue, formatStr) & vbNewLine & ml_string(1416, "Min Value:") & "  " & Format(minValue / scaleValue, formatStr) & " or " & Format(1, formatStr) & vbNewLine & ml_string(1417, "Step Value:") & "  " & Format(stepValue / scaleValue, formatStr) & vbNewLine & vbNewLine & ml_string(1418, "Default:") & "     " & Format(defaultValue / scaleValue, formatStr)
        msg = ""
        If includeExistingErrorMessage Then msg = AppScreens.MainMDI.ErrorProvider.GetError(sender) & vbNewLine & vbNewLine
        AppScreens.MainMDI.ErrorProvider.SetError(sender, msg & msg1)
        AppSettingsUtils = Nothing
    End Sub

    ''' <summary>
    ''' Power-factor error text describes two bands: from the minimum to 1, and from -1 to the
    ''' maximum. Each formatted bound is passed to AppUtils.Substitute with its band template. This
    ''' replaces any existing error text rather than appending to it.
    ''' </summary>
    Private Sub SetErrorProvider_PF(sender As Object, formatStr As String, scaleValue As Integer, minValue As Double, maxValue As Double, stepValue As Double)
        Dim defaultValue As Double
        Dim AppSettingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils
        defaultValue = AppSettingsUtils.GetDefault(sender)
        AppScreens.MainMDI.ErrorProvider.SetError(sender, ml_string(1406, "The input value is out of range!") & vbNewLine & vbNewLine & ml_string(1421, "Select Value Between: ") & vbNewLine & vbNewLine & AppUtils.Substitute("%0 to 1", Format(minValue / scaleValue, formatStr)) & vbNewLine & "or" & vbNewLine & AppUtils.Substitute("-1 to %0", Format(maxValue / scaleValue, formatStr)) & vbNewLine & vbNewLine & ml_string(1417, "Step Value:") & "  " & Format(stepValue / scaleValue, formatStr) & vbNewLine & vbNewLine & ml_string(1418, "Default:") & "     " & Format(defaultValue / scaleValue, formatStr))
        AppSettingsUtils = Nothing
    End Sub

    ''' <summary>
    ''' Sets the control's error text. When appendValidRangeMessage is True, it rebuilds the range
    ''' from the setting's own limits and appends it after the text just set.
    ''' </summary>
    Private Sub SetError_Handler(control As Control, value As String, appendValidRangeMessage As Boolean) Handles MyBase.SetError
        AppScreens.MainMDI.ErrorProvider.SetError(control, value)
        If appendValidRangeMessage Then
            Dim formatstr As String
            Dim scaleValue As Integer
            Dim settingName As String
            Dim max, min, stepVal As Double
            Dim table As String
            Dim Index As String
            Dim AppSettingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils

            table = SettingsUtilities.GetTable(control)
            Index = SettingsUtilities.GetTableNdx(control)
            scaleValue = CType(AppSettingsUtils.GetScale(table, Index), Integer)
            max = CType(AppSettingsUtils.GetMax(table, Index), Double)
            min = CType(AppSettingsUtils.GetMin(table, Index), Double)
            stepVal = CType(AppSettingsUtils.GetStep(table, Index), Double)
            settingName = AppSettingsUtils.GetName(table, Index).Trim
            formatstr = AppSettingsUtils.GetFormat(table, Index)
            SetErrorProvider(control, formatstr, scaleValue, min, max, stepVal, True)
            AppSettingsUtils = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Clears the main window's status bar.
    ''' </summary>
    Private Sub ClearStatusBar_Handler(ByVal sender As Object) Handles MyBase.ClearStatusBar
        AppScreens.MainMDI.ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Adds description tooltips to tagged controls, starting from either the pages of a TabControl
    ''' or a plain control collection. Nothing is done while the tooltip is inactive. If both
    ''' arguments are Nothing, the loop over a null collection fails and the error is only logged.
    ''' </summary>
    Public Sub CreateToolTips(ByRef toolTip As ToolTip, Optional ByRef tabs As TabControl = Nothing, Optional ByRef controls As Control.ControlCollection = Nothing)
        Dim control As Control
        Dim tab As TabPage
        Try
            If toolTip.Active = False Then Exit Sub

            If tabs Is Nothing Then
                For Each control In controls
                    SearchForTabs(toolTip, control)
                Next
            Else
                For Each tab In tabs.TabPages
                    For Each control In tab.Controls
                        SearchForTabs(toolTip, control)
                    Next
                Next
            End If
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub
    ''' <summary>
    ''' Descends one level into a nested TabControl's pages. The search then goes at most one level
    ''' further through GroupBox or Panel children, so controls nested deeper get no tooltip.
    ''' </summary>
    Private Sub SearchForTabs(ByRef toolTip As ToolTip, ByRef control As Control)
        Dim tab As TabPage
        Dim tabs As TabControl
        Dim cntrl As Control
        Dim type As String = control.GetType.ToString
        If type = "System.Windows.Forms.TabControl" Then
            tabs = control
            For Each tab In tabs.TabPages
                For Each cntrl In tab.Controls
                    SearchForControl(toolTip, cntrl)
                Next
            Next
        Else
            SearchForControl(toolTip, control)
        End If
    End Sub

    ''' <summary>
    ''' Matching is by exact type name, so only plain GroupBox and Panel containers are opened; any
    ''' other container gets a tooltip on itself.
    ''' </summary>
    Private Sub SearchForControl(ByRef toolTip As ToolTip, ByRef control As Control)
        Dim cntrl As Control
        Dim type As String = control.GetType.ToString
        If type = "System.Windows.Forms.GroupBox" Or type = "System.Windows.Forms.Panel" Then
            For Each cntrl In control.Controls
                CreateControlToolTip(toolTip, cntrl)
            Next
        Else
            CreateControlToolTip(toolTip, control)
        End If
    End Sub

    Private Sub CreateControlToolTip(ByRef toolTip As ToolTip, ByRef control As Control)
        Dim settingDescrition As String
        Dim units As String
        Dim table As String
        Dim index As String

        ' Controls whose Tag is empty are skipped, as are tags that yield no table or index.
        If control.Tag <> "" Then
            table = SettingsUtilities.GetTable(control)
            index = SettingsUtilities.GetTableNdx(control)
            If table <> "" And index <> "" Then
                units = AppUtils.AppSettingsUtils.GetBESTCOMSUnit(table, index)
                settingDescrition = AppUtils.AppSettingsUtils.GetDescription(table, index)
                ' Non-empty units are wrapped in braces. Unlike ShowControlInfo, there is no
                ' "<<null>>" test here, so the tooltip shows whatever unit text is stored.
                If units <> "" Then
                    units = "{" & units & "}"
                Else

                End If
                toolTip.SetToolTip(control, settingDescrition & " " & units)
            End If
        End If
    End Sub

#End Region 'Event Handlers
#Region "Utilities"
    'ENH 111 - Redraw the current page
    Public Sub RefreshNonDatabaseControls(ByVal screen As Screens.Index)
        ' Only the data-log and configuration screens have extra redraw work; other screens do
        ' nothing.
        Select Case screen
            Case Screens.Index.DATALOG
                AppUtils.DataLog.UpdateTrendingDuration()
            Case Screens.Index.CFG
                AppUtils.MeterDrivers.UpdateAllMinMax(False, True, False)
        End Select
    End Sub
#End Region 'Utilities
End Class
