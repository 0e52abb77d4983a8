''' <summary>
''' Wiring of the controls whose Tag carries one of the custom prefixes of DECSLibrary.Controls
''' (SystemModeTriggers|, SystemLevelTriggers|, SystemTrendParams|, SetpointRef|), which the
''' master wiring leaves to InitCustomEventHandlers. The data log's handlers live in AppDataLog,
''' the setpoint reference handlers in Setpoints.
''' </summary>
Partial Public Class AppControls

    ''' <summary>
    ''' Data log mode triggers (combo boxes tagged "SystemModeTriggers|LGT,n"): the list index is
    ''' the device value plus one, which AppDataLog's handlers translate.
    ''' </summary>
    Private Sub InitSystemModeTriggerControl(ByVal control As Object)
        If TypeOf control Is ComboBox Then
            Dim combo As ComboBox = CType(control, ComboBox)
            AddHandler combo.GotFocus, AddressOf AppUtils.DataLog.ComboBox_Enter
            AddHandler combo.SelectedIndexChanged, AddressOf AppUtils.DataLog.ComboBox_SelectedIndexChanged
            AddHandler combo.LostFocus, AddressOf MasterComboBox_Leave
            AddHandler combo.Validating, AddressOf MasterComboBox_Validating
        End If
    End Sub

    ''' <summary>
    ''' Data log level trigger parameters (check boxes tagged "SystemLevelTriggers|..."): checking
    ''' one takes a free parameter slot, AppDataLog sends it.
    ''' </summary>
    Private Sub InitSystemLevelTriggerControl(ByVal control As Object)
        If TypeOf control Is CalnoVex.CustomCheckBox Then
            Dim check As CalnoVex.CustomCheckBox = CType(control, CalnoVex.CustomCheckBox)
            AddHandler check.GotFocus, AddressOf MasterCustomCheckBox_Enter
            AddHandler check.LostFocus, AddressOf MasterCustomCheckBox_Leave
            AddHandler check.CheckedChanged, AddressOf AppUtils.DataLog.LevelTrigCheckBox_CheckedChanged
        End If
    End Sub

    ''' <summary>
    ''' Trending parameters (check boxes tagged "SystemTrendParams|TrendParamSelection,n", built by
    ''' AppDataLog): checking one takes a free trend slot, AppDataLog sends it.
    ''' </summary>
    Private Sub InitSystemTrendControl(ByVal control As Object)
        If TypeOf control Is CalnoVex.CustomCheckBox Then
            Dim check As CalnoVex.CustomCheckBox = CType(control, CalnoVex.CustomCheckBox)
            AddHandler check.GotFocus, AddressOf MasterCustomCheckBox_Enter
            AddHandler check.LostFocus, AddressOf MasterCustomCheckBox_Leave
            AddHandler check.CheckedChanged, AddressOf AppUtils.DataLog.TrendCheckBox_CheckedChanged
        End If
    End Sub

    ''' <summary>
    ''' Ratings the setpoint ranges derive from (text boxes tagged "SetpointRef|CFG,n"): edited like
    ''' any text box, but validated through Setpoints, which then recomputes the setpoint ranges.
    ''' </summary>
    Private Sub InitSetpointRefControl(ByVal control As Object)
        If TypeOf control Is TextBox Then
            Dim textBox As TextBox = CType(control, TextBox)
            AddHandler textBox.DoubleClick, AddressOf MasterTextBox_DoubleClick
            AddHandler textBox.GotFocus, AddressOf MasterTextBox_Enter
            AddHandler textBox.MouseDown, AddressOf MasterTextBox_MouseDown
            AddHandler textBox.LostFocus, AddressOf MasterTextBox_Leave
            AddHandler textBox.KeyPress, AddressOf Master_KeyPress
            AddHandler textBox.KeyUp, AddressOf AppUtils.Setpoints.TextBox_KeyUp
            AddHandler textBox.Validating, AddressOf AppUtils.Setpoints.TextBox_Validating
        End If
    End Sub

End Class
