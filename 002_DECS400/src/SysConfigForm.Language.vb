' Puts localized text on the system configuration form and handles a few of its control events.
' ml_UpdateControls fills each caption, tooltip and combo-box item from MLString.ml_string, which
' takes a numeric string id and an English fallback. The Disposed handler removes
' ml_UpdateControls from MlRuntime.LanguageChanged, so the form is detached from the language
' event when it goes away. Checking the transient boost box enables or disables six boost fields
' through EnableTransBoostSettings, which also reloads their text from application settings. Other
' handlers block tab changes while data is flagged invalid, and show or hide the "With Limit" box
' based on the chosen input function.
Imports CalnoVex
Imports DECSLibrary
Imports MlRuntime
Partial Public Class SysConfigForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every caption and list item with the string returned for its id. It is Protected
    ''' Overridable, so a derived form can extend it. Combo items are overwritten by index, not
    ''' cleared and re-added, so each list must already hold at least as many items as are assigned
    ''' here, or the Items setter throws ArgumentOutOfRangeException. Because item positions do not
    ''' change, SelectedIndex values read elsewhere still point to the same entries after a language
    ''' switch.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()

        Text = MLString.ml_string(294, "System Configuration")

        ' Index order A-B, B-C, A-C is fixed here; any code that maps SelectedIndex to a CT pair
        ' depends on this order.
        cboCTSelection.Items(0) = MLString.ml_string(2048, "A-B")
        cboCTSelection.Items(1) = MLString.ml_string(2049, "B-C")
        cboCTSelection.Items(2) = MLString.ml_string(2050, "A-C")
        cboCurrentSensing.Items(0) = MLString.ml_string(3197, "One")
        cboCurrentSensing.Items(1) = MLString.ml_string(3198, "Two")
        cboCurrentSensing.Items(2) = MLString.ml_string(3199, "Three")
        cboFieldType.Items(0) = MLString.ml_string(1805, "Exciter Field")
        cboFieldType.Items(1) = MLString.ml_string(1806, "Main Field")
        ' Isolation ranges are assigned to indexes 0 to 4 in rising order, so the list needs at
        ' least five existing items.
        cboFieldVoltIsolation.Items(0) = MLString.ml_string(2059, "63")
        cboFieldVoltIsolation.Items(1) = MLString.ml_string(2060, "125")
        cboFieldVoltIsolation.Items(2) = MLString.ml_string(2061, "250")
        cboFieldVoltIsolation.Items(3) = MLString.ml_string(2062, "375")
        cboFieldVoltIsolation.Items(4) = MLString.ml_string(2063, "625")

        cboStyleBatteryEnable.Items(0) = MLString.ml_string(2044, "U")
        cboStyleBatteryEnable.Items(1) = MLString.ml_string(2045, "N")
        ' Index 0 is "5" and index 1 is "1". Id 2008 is also used for cboStylePSSEnable item 0, so
        ' a translation of 2008 changes both lists.
        cboStyleCTRating.Items(0) = MLString.ml_string(2012, "5")
        cboStyleCTRating.Items(1) = MLString.ml_string(2008, "1")
        cboStylePowerSupply.Items(0) = MLString.ml_string(2046, "C")
        cboStylePowerSupply.Items(1) = MLString.ml_string(2047, "L")
        cboStylePSSEnable.Items(0) = MLString.ml_string(2008, "1")
        cboStylePSSEnable.Items(1) = MLString.ml_string(2009, "2")

        ' Single-phase is index 0, then the two three-phase rotations, ABC before ACB.
        cboVoltageSensing.Items(0) = MLString.ml_string(1802, "AC 1 - Phase")
        cboVoltageSensing.Items(1) = MLString.ml_string(1803, "ABC 3 - Phase")
        cboVoltageSensing.Items(2) = MLString.ml_string(1804, "ACB 3 - Phase")
        ' Both enable boxes share id 202, so they always show the same translated word.
        chkInnerLoopEnable.Text = MLString.ml_string(202, "Enable")
        chkTranBoostEnable.Text = MLString.ml_string(202, "Enable")
        chkVoltageMatchingEnable.Text = MLString.ml_string(1290, "Enable")
        chkWithLimit.Text = MLString.ml_string(2130, "With Limit")
        CustomCheckBox1.Text = MLString.ml_string(1291, "Enabled")
        CustomCheckBox2.Text = MLString.ml_string(1292, "Enabled")
        CustomCheckBox3.Text = MLString.ml_string(1293, "Enabled")
        CustomComboBox1.Items(0) = MLString.ml_string(3200, "UF")
        CustomComboBox1.Items(1) = MLString.ml_string(3201, "V/Hz")
        CustomComboBox10.Items(0) = MLString.ml_string(2156, "Inner Loop (AVR/FCR)")
        CustomComboBox10.Items(1) = MLString.ml_string(2064, "Outer Loop (var/PF)")
        CustomComboBox3.Items(0) = MLString.ml_string(2053, "0 -> +10V")
        CustomComboBox3.Items(1) = MLString.ml_string(2054, "-10V -> +10V")
        CustomComboBox3.Items(2) = MLString.ml_string(2055, "4 -> 20mA")

        CustomComboBox4.Items(0) = MLString.ml_string(3202, "DEG. C")
        CustomComboBox4.Items(1) = MLString.ml_string(3203, "DEG. F")
        CustomComboBox8.Items(0) = MLString.ml_string(3204, "Voltage")
        CustomComboBox8.Items(1) = MLString.ml_string(3205, "Current")
        ' Index 0 is the entry that cboInputFunction's SelectedIndexChanged handler tests to
        ' decide whether chkWithLimit is shown.
        cboInputFunction.Items(0) = MLString.ml_string(1817, "Remote Setpoint Control (DECS)")
        cboInputFunction.Items(1) = MLString.ml_string(2065, "Test Input (PSS)")
        cboInputFunction.Items(2) = MLString.ml_string(3206, "Limiter Scaling")
        GroupBox1.Text = MLString.ml_string(723, "Unit Information")
        GroupBox3.Text = MLString.ml_string(720, "Unit Style Number")
        GroupBox7.Text = MLString.ml_string(730, "PC Version Information")
        Label10.Text = MLString.ml_string(747, "Resistance")
        Label11.Text = MLString.ml_string(749, "Current")
        Label12.Text = MLString.ml_string(1294, "Voltage")
        Label13.Text = MLString.ml_string(745, "Brush Voltage Drop")
        Label14.Text = MLString.ml_string(746, "Ambient Temperature")
        Label15.Text = MLString.ml_string(1295, "Delay")
        Label17.Text = MLString.ml_string(727, "Style")
        Label19.Text = MLString.ml_string(726, "DSP Code")
        Label2.Text = MLString.ml_string(744, "PF (Power Factor)")
        Label20.Text = MLString.ml_string(743, "Rating {W}")
        Label21.Text = MLString.ml_string(725, "Boot Code")
        Label23.Text = MLString.ml_string(724, "Serial #")
        Label26.Text = MLString.ml_string(3231, "FCR (Mode) Gain")
        Label27.Text = MLString.ml_string(3232, "AVR (Mode) Gain")
        Label28.Text = MLString.ml_string(3233, "PF (Mode) Gain")


        ' Several labels show the same fallback under different ids (1297, 1298, 768), so each can
        ' be translated separately.
        Label29.Text = MLString.ml_string(1297, "{% of Rated}")
        Label3.Text = MLString.ml_string(1298, "{% of Rated}")

        Label30.Text = MLString.ml_string(1299, "Minimum Value")
        Label31.Text = MLString.ml_string(768, "{% of Rated}")

        Label32.Text = MLString.ml_string(1300, "Maximum Value")
        Label4.Text = MLString.ml_string(1303, "Traverse Rate")
        Label41.Text = MLString.ml_string(780, "Maximum Value")
        Label42.Text = MLString.ml_string(781, "Minimum Value")
        Label43.Text = MLString.ml_string(719, "App Part #")
        Label5.Text = MLString.ml_string(3234, "FVR (Mode) Gain")
        Label6.Text = MLString.ml_string(752, "Rating {kVA}")
        Label7.Text = MLString.ml_string(3235, "VAR (Mode) Gain")
        Label8.Text = MLString.ml_string(750, "Voltage")
        Label9.Text = MLString.ml_string(3236, "Current")
        lblAVRwithInnerLoop.Text = MLString.ml_string(2133, "Inner Loop Field Regulator")
        lblBusPrimary.Text = MLString.ml_string(1305, "Primary Voltage")
        lblBusSecondary.Text = MLString.ml_string(1306, "Secondary Voltage")
        lblCTPrimary.Text = MLString.ml_string(764, "Primary Current")
        lblCTSecondary.Text = MLString.ml_string(763, "Secondary Current")
        lblEmbedded.Text = MLString.ml_string(729, "App Code")
        lblFCShuntRating.Text = MLString.ml_string(756, "Shunt Rating")
        lblITDelay.Text = MLString.ml_string(492, "Delay")
        lblITTraverseRate.Text = MLString.ml_string(685, "Traverse Rate")
        lblModel.Text = MLString.ml_string(728, "Model")
        lblPTPrimary.Text = MLString.ml_string(762, "Primary Voltage")
        lblPTSecondary.Text = MLString.ml_string(761, "Secondary Voltage")

        ' Link labels are the setting captions. Only their Text is set here, and no link targets
        ' are changed.
        LinkLabel1.Text = MLString.ml_string(3237, "Generator PT")
        LinkLabel10.Text = MLString.ml_string(2074, "Fault Voltage Threshold")
        LinkLabel11.Text = MLString.ml_string(2075, "Discontinuous Transient Excitation Boosting")
        LinkLabel12.Text = MLString.ml_string(741, "Voltage Sensing")
        LinkLabel13.Text = MLString.ml_string(740, "Field Type")
        LinkLabel14.Text = MLString.ml_string(739, "Bridge Control Signal")
        LinkLabel15.Text = MLString.ml_string(3238, "Tracking Enable")
        LinkLabel16.Text = MLString.ml_string(3239, "Temperature Mode")
        LinkLabel17.Text = MLString.ml_string(736, "Generator Frequency {Hz}")
        LinkLabel18.Text = MLString.ml_string(93, "Underfrequency Mode")
        LinkLabel19.Text = MLString.ml_string(770, "Line Drop Compensation")
        LinkLabel2.Text = MLString.ml_string(1309, "Internal Tracking")
        LinkLabel20.Text = MLString.ml_string(783, "Meter Driver 1")
        LinkLabel21.Text = MLString.ml_string(734, "CT Selection")
        LinkLabel22.Text = MLString.ml_string(767, "Input Function")
        LinkLabel23.Text = MLString.ml_string(735, "Current Sensing")
        LinkLabel24.Text = MLString.ml_string(2073, "Fault Current Threshold")
        LinkLabel25.Text = MLString.ml_string(3240, "Cross Current Compensation")
        LinkLabel26.Text = MLString.ml_string(778, "Input Type")
        LinkLabel27.Text = MLString.ml_string(3241, "Summing Type")
        LinkLabel28.Text = MLString.ml_string(774, "Auxiliary Gain Settings")
        LinkLabel29.Text = MLString.ml_string(3242, "Droop Compensation")
        LinkLabel3.Text = MLString.ml_string(3243, "Generator CT")
        LinkLabel30.Text = MLString.ml_string(2072, "Minimum Fault Duration")
        LinkLabel31.Text = MLString.ml_string(3244, "Voltage Matching")
        LinkLabel32.Text = MLString.ml_string(2071, "Voltage Setpoint Boosting Level")
        LinkLabel33.Text = MLString.ml_string(782, "Meter Driver 2")
        LinkLabel34.Text = MLString.ml_string(2070, "Clearing Voltage Threshold")
        LinkLabel35.Text = MLString.ml_string(3245, "Clearing Voltage Delay")
        LinkLabel4.Text = MLString.ml_string(3246, "Bus PT")
        LinkLabel5.Text = MLString.ml_string(757, "External Tracking (Secondary DECS)")
        LinkLabel6.Text = MLString.ml_string(748, "Field Rated Data")
        LinkLabel7.Text = MLString.ml_string(755, "Field Current Sensing")
        LinkLabel8.Text = MLString.ml_string(3247, "Field Voltage Isolation Transducer Input")
        LinkLabel9.Text = MLString.ml_string(751, "Generator Rated Data")
        llStyleNumberInfo.Text = MLString.ml_string(721, "More Info...")
        tabAuxInput.Text = MLString.ml_string(765, "Auxiliary Input")
        tabMeterDrivers.Text = MLString.ml_string(3248, "Meter Drivers")
        tabOptions.Text = MLString.ml_string(462, "Options")
        tabProductID.Text = MLString.ml_string(718, "Product Identification")
        tabRatedData.Text = MLString.ml_string(742, "Rated Data")
        tabSysData.Text = MLString.ml_string(753, "System Data")
        tabTransBoost.Text = MLString.ml_string(2068, "Transient Boost")
        uiExternalTracking.Text = MLString.ml_string(733, "External Tracking")
        ' Tooltips are reapplied on every call so they follow the current language, just like the
        ' captions.
        ToolTip.SetToolTip(uiExternalTracking, MLString.ml_string(732, "External Tracking Enable"))
        ' Frequency items are 60 at index 0 and 50 at index 1. Item text changes, but
        ' SelectedIndex keeps its meaning.
        uiGenFreq.Items(0) = MLString.ml_string(2051, "60")
        uiGenFreq.Items(1) = MLString.ml_string(2052, "50")
        uiInternalTracking.Text = MLString.ml_string(731, "Internal Tracking")
        ToolTip.SetToolTip(uiInternalTracking, MLString.ml_string(3249, "External Tracking Enable"))

        uiMeterDriver1Enable.Text = MLString.ml_string(1311, "Enabled")
        uiMeterDriver2Enable.Text = MLString.ml_string(766, "Enabled")
    End Sub


#Region " Product Identification Tab "

    Private Sub tabProductID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabProductID.Click

    End Sub

    Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked

    End Sub
#End Region

#Region " Transient Boost "

    ' *************************************************************************************************
    ' Discontinuous Transient Excitation Boosting Enable
    ' *************************************************************************************************
    Private Sub chkTranBoostEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTranBoostEnable.CheckedChanged

        ' While the application is starting up, changes to the checked state are ignored, so
        ' loading saved values does not enable or disable the fields or reload their text.
        If AppObjects.AppUtils.AppStartingUp Then Exit Sub

        ' The checked state is passed straight through. Checked enables the six boost fields and
        ' unchecked disables them.
        If chkTranBoostEnable.Checked Then
            EnableTransBoostSettings(True)
        Else
            EnableTransBoostSettings(False)
        End If
    End Sub

    ''' <summary>
    ''' For each of the six transient boost fields, sets Enabled to state and then replaces the
    ''' field's Text with what AppSettingsUtils.GetSetting returns for that control. Text is
    ''' reloaded whichever way the box is toggled, so any text typed into a field is replaced at
    ''' that point. Setting Text raises each field's TextChanged event.
    ''' </summary>
    Public Sub EnableTransBoostSettings(ByVal state As Boolean)
        uiFaultVoltageThreshold.Enabled = state
        uiFaultVoltageThreshold.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiFaultVoltageThreshold)

        uiFaultCurrentThreshold.Enabled = state
        uiFaultCurrentThreshold.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiFaultCurrentThreshold)

        uiMinFaultDuration.Enabled = state
        uiMinFaultDuration.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiMinFaultDuration)

        uiVoltageSetpointBoostingLevel.Enabled = state
        uiVoltageSetpointBoostingLevel.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiVoltageSetpointBoostingLevel)

        uiClearingVoltageThreshold.Enabled = state
        uiClearingVoltageThreshold.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiClearingVoltageThreshold)

        uiClearingVoltageDelay.Enabled = state
        uiClearingVoltageDelay.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiClearingVoltageDelay)
    End Sub

    ''' <summary>
    ''' Enables or disables every control directly on the Transient Boost tab, then passes each one
    ''' to HandleControl on a new RefreshMethods instance. Only direct children of tabTransBoost are
    ''' visited, not controls nested inside containers on that tab. An empty tab does nothing.
    ''' </summary>
    Public Sub EnableProblematicControls(ByVal state As Boolean)
        Dim sender As Control
        Dim m As New Refresh.RefreshMethods
        ' The loop variable is typed Control and named sender. It is not the event sender.
        For Each sender In tabTransBoost.Controls
            sender.Enabled = state
            m.HandleControl(sender)
        Next
    End Sub


    ''' <summary>
    ''' The TextChanged handlers for these boost fields have empty bodies, so the text assignments
    ''' in EnableTransBoostSettings have no further effect through them.
    ''' </summary>
    Private Sub uiClearingVoltageThreshold_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClearingVoltageThreshold.TextChanged

    End Sub

    Private Sub uiFaultVoltageThreshold_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFaultVoltageThreshold.TextChanged

    End Sub

    Private Sub uiVoltageSetpointBoostingLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiVoltageSetpointBoostingLevel.TextChanged

    End Sub

    ''' <summary>
    ''' Click handlers on the tab pages are wired through Handles but do nothing when they run.
    ''' </summary>
    Private Sub tabTransBoost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabTransBoost.Click


    End Sub

#End Region

#Region " Rated Data "

    Private Sub uiMeterDriver1Enable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMeterDriver1Enable.CheckedChanged

    End Sub

    ''' <summary>
    ''' Changing the generator frequency has no effect in this handler.
    ''' </summary>
    Private Sub uiGenFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGenFreq.SelectedIndexChanged


    End Sub


#End Region

#Region " Options "


    Private Sub lblPCVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPCVersion.Click

    End Sub

    Private Sub lblPCVersion_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPCVersion.MouseHover

    End Sub


    Private Sub tabOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabOptions.Click

    End Sub

    ''' <summary>
    ''' This handler and Label5_Click below have no Handles clause, and nothing in this file
    ''' attaches them to any event.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region


#Region "UF/Meter Drivers/After Tab"


    ''' <summary>
    ''' The meter driver tab click and minimum-value text change are wired to handlers with no
    ''' effect.
    ''' </summary>
    Private Sub tabMeterDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMeterDrivers.Click

    End Sub


    Private Sub uiMeterDriver1Min_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMeterDriver1Min.TextChanged

    End Sub

    ''' <summary>
    ''' Despite its name, this handles cboInputFunction. "With Limit" is shown only when index 0
    ''' (remote setpoint control) is selected. Any other index, or -1 when nothing is selected,
    ''' hides it.
    ''' </summary>
    Private Sub CustomComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInputFunction.SelectedIndexChanged
        If cboInputFunction.SelectedIndex = 0 Then
            chkWithLimit.Visible = True
        Else
            chkWithLimit.Visible = False
        End If
        ' An extra rule applies when the combo sits at exactly (8, 102), compared by Point value
        ' equality. In that case index 0 also hides the box. Example: index 0 at (8, 102) sets
        ' Visible to True above, then to False here. Index 0 at any other location stays visible.
        If cboInputFunction.Location = New System.Drawing.Point(8, 102) Then
            If cboInputFunction.SelectedIndex = 0 Then
                chkWithLimit.Visible = False
            End If
        End If
    End Sub


#End Region


#Region " Events "
    ''' <summary>
    ''' Setting e.Cancel keeps the current tab selected. The InvalidData flag is checked on every
    ''' attempt, so tab switching works again once the flag clears.
    ''' </summary>
    Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting

        ' Prevent tabbing until there are no outstanding errors.

        If AppObjects.AppUtils.Control.InvalidData Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' Toggling the inner loop enable box has no effect in this handler.
    ''' </summary>
    Private Sub chkInnerLoopEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInnerLoopEnable.CheckedChanged

    End Sub
    ''' <summary>
    ''' RemoveHandler matches the delegate for this instance's ml_UpdateControls. Without this step,
    ''' the LanguageChanged event would keep a reference to the disposed form and could call
    ''' ml_UpdateControls on controls that have been disposed.
    ''' </summary>
    Private Sub SysConfigForm_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

    ''' <summary>
    ''' CustomCheckBox1's check change is wired to a handler with no effect. Its caption is set in
    ''' ml_UpdateControls under id 1291.
    ''' </summary>
    Private Sub CustomCheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomCheckBox1.CheckedChanged

    End Sub

End Class
