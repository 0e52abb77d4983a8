' Applies localized text to the PSS settings form and handles a few of its control events.
' ml_UpdateControls replaces the caption of every label, link label, tab page and two-entry combo
' box with the result of ml_string, which is given a numeric id and fallback English text. The
' enable checkbox turns the hysteresis and threshold inputs on or off through ConfigEnable, and it
' does nothing while AppObjects.AppUtils reports that the application is starting up. The main tab
' control refuses to change pages while the shared Control.InvalidData flag is set, so the user
' stays on the page with the invalid entry.
Imports Basler.Utilities.MultiLingual
Imports CalnoVex
Imports DECSLibrary
Imports DECSLogic
Imports System.Drawing

Partial Public Class PssForm
    Inherits System.Windows.Forms.Form


#Region " ML Stuff"
    ''' <summary>
    ''' Overwrites the visible text of the form's controls in place and changes no setting values.
    ''' The assignments are independent, so their order does not matter; the alphabetical order by
    ''' control name only makes a control easy to find. Running it again simply reapplies the same
    ''' lookups.
    ''' </summary>
    Private Sub ml_UpdateControls()

        ' Every call has the same shape: the number selects the localized entry and the quoted
        ' text is the English fallback, so editing only the fallback does not change what a
        ' translated build shows.
        Me.Text = ml_string(312, "PSS (Power System Stabilizer)")
        CustomCheckBox1.Text = ml_string(1155, "Enable")
        ' Items(0) and Items(1) are replaced rather than added, so each combo box must already
        ' hold at least two entries from the designer. Otherwise the collection indexer throws
        ' ArgumentOutOfRangeException. The position of each entry stays fixed, and only its
        ' caption changes.
        CustomComboBox.Items(0) = ml_string(1818, "Disable")
        CustomComboBox.Items(1) = ml_string(202, "Enable")
        CustomComboBox1.Items(0) = ml_string(1818, "Disable")
        CustomComboBox1.Items(1) = ml_string(202, "Enable")
        ' Across these combo boxes, index 0 is always the negative or first choice (Disable, Off,
        ' Exclude, Power, Frequency) and index 1 is the other choice. Any code that maps a stored
        ' value to SelectedIndex depends on that order, so swapping the two captions would reverse
        ' the meaning shown to the user.
        CustomComboBox10.Items(0) = ml_string(347, "Off")
        CustomComboBox10.Items(1) = ml_string(1834, "On")
        CustomComboBox11.Items(0) = ml_string(1818, "Disable")
        CustomComboBox11.Items(1) = ml_string(202, "Enable")
        CustomComboBox12.Items(0) = ml_string(347, "Off")
        CustomComboBox12.Items(1) = ml_string(1834, "On")
        CustomComboBox13.Items(0) = ml_string(1818, "Disable")
        CustomComboBox13.Items(1) = ml_string(202, "Enable")
        CustomComboBox14.Items(0) = ml_string(1818, "Disable")
        CustomComboBox14.Items(1) = ml_string(202, "Enable")
        CustomComboBox15.Items(0) = ml_string(1832, "Exclude")
        CustomComboBox15.Items(1) = ml_string(1833, "Include")
        CustomComboBox16.Items(0) = ml_string(1832, "Exclude")
        CustomComboBox16.Items(1) = ml_string(1833, "Include")
        CustomComboBox17.Items(0) = ml_string(1818, "Disable")
        CustomComboBox17.Items(1) = ml_string(202, "Enable")
        CustomComboBox18.Items(0) = ml_string(1818, "Disable")
        CustomComboBox18.Items(1) = ml_string(202, "Enable")
        ' CustomComboBox19 and CustomComboBox3 share one pair of ids, and CustomComboBox2 and
        ' CustomComboBox20 share another, so each pair always shows identical wording.
        CustomComboBox19.Items(0) = ml_string(370, "Power")
        CustomComboBox19.Items(1) = ml_string(1831, "Der. Freq/Speed")
        CustomComboBox2.Items(0) = ml_string(630, "Frequency")
        CustomComboBox2.Items(1) = ml_string(1830, "Der. Speed")
        CustomComboBox20.Items(0) = ml_string(630, "Frequency")
        CustomComboBox20.Items(1) = ml_string(1830, "Der. Speed")
        CustomComboBox21.Items(0) = ml_string(1818, "Disable")
        CustomComboBox21.Items(1) = ml_string(202, "Enable")
        CustomComboBox3.Items(0) = ml_string(370, "Power")
        CustomComboBox3.Items(1) = ml_string(1831, "Der. Freq/Speed")
        CustomComboBox4.Items(0) = ml_string(1818, "Disable")
        CustomComboBox4.Items(1) = ml_string(202, "Enable")
        CustomComboBox5.Items(0) = ml_string(1818, "Disable")
        CustomComboBox5.Items(1) = ml_string(202, "Enable")
        CustomComboBox6.Items(0) = ml_string(1832, "Exclude")
        CustomComboBox6.Items(1) = ml_string(1833, "Include")
        CustomComboBox7.Items(0) = ml_string(1832, "Exclude")
        CustomComboBox7.Items(1) = ml_string(1833, "Include")
        CustomComboBox8.Items(0) = ml_string(1818, "Disable")
        CustomComboBox8.Items(1) = ml_string(202, "Enable")
        CustomComboBox9.Items(0) = ml_string(1818, "Disable")
        CustomComboBox9.Items(1) = ml_string(202, "Enable")
        ' The same English caption often appears twice under different ids, for example Label1
        ' with 1156 and Label51 with 541. Each of those controls is therefore translated through
        ' its own entry, and the two can differ in a given language.
        Label1.Text = ml_string(1156, "SSW 1 - Power Washout Filter #2")
        Label10.Text = ml_string(1157, "SSW 8 - Term. Voltage Limiter")
        ' Label100 sorts before Label11 because the names are ordered as text, not as numbers.
        ' Look up a control by its full name rather than by its position in this list.
        Label100.Text = ml_string(1158, "Ks")
        Label11.Text = ml_string(1159, "SSW 9 - Logic Limiter")
        Label12.Text = ml_string(1160, "Power Hysteresis")
        Label13.Text = ml_string(1161, "Tl1 - Time Const.")
        Label14.Text = ml_string(1162, "Quadrature Xq")
        Label15.Text = ml_string(1163, "Tw1 - Time Const.")
        Label16.Text = ml_string(1164, "Tw2 - Time Const.")
        Label17.Text = ml_string(1165, "H - Inertia")
        Label18.Text = ml_string(1166, "Zeta Den 1")
        Label19.Text = ml_string(1167, "Zeta Num 2")
        Label2.Text = ml_string(1168, "SSW 2 - PSS Signal")
        Label20.Text = ml_string(1169, "Zeta Num 1")
        Label21.Text = ml_string(1170, "Wn 2")
        Label22.Text = ml_string(1171, "Wn 1")
        Label23.Text = ml_string(1172, "Zeta Den 2")
        Label24.Text = ml_string(1173, "T6 - 3rd Phase Lag")
        Label25.Text = ml_string(1174, "T5 - 3rd Phase Lead")
        Label26.Text = ml_string(1175, "T4 - 2nd Phase Lag")
        Label27.Text = ml_string(1176, "T3 - 2nd Phase Lead")
        Label28.Text = ml_string(1177, "T2 - 1st Phase Lag")
        Label29.Text = ml_string(1178, "T1 - 1st Phase Lead")
        Label3.Text = ml_string(1179, "SSW 3 - PSS Signal")
        Label30.Text = ml_string(1180, "T8 - 4th Phase Lag")
        Label31.Text = ml_string(1181, "T7 - 4th Phase Lead")
        Label32.Text = ml_string(1182, "Setpoint")
        Label33.Text = ml_string(1183, "Lower Limit")
        Label34.Text = ml_string(1184, "Upper Limit")
        Label35.Text = ml_string(1185, "Time Constant")
        Label36.Text = ml_string(1186, "Limit Time")
        Label37.Text = ml_string(1187, "Normal Time")
        Label38.Text = ml_string(1188, "Lower Limit")
        Label39.Text = ml_string(1189, "Upper Limit")
        Label4.Text = ml_string(1190, "SSW 4 - Torsional Filter 1")
        Label40.Text = ml_string(1191, "Time Delay")
        Label41.Text = ml_string(530, "Power Hysteresis")
        Label42.Text = ml_string(1192, "SSW 10 - PSS Output")
        Label43.Text = ml_string(533, "SSW 9 - Logic Limiter")
        Label44.Text = ml_string(534, "SSW 8 - Term. Voltage Limiter")
        Label45.Text = ml_string(1193, "SSW 7 - 4th Lead/Lag Stage")
        Label46.Text = ml_string(1194, "SSW 6 - 3rd Lead/Lag Stage")
        Label47.Text = ml_string(1195, "SSW 5 - Torsional Filter 2")
        Label48.Text = ml_string(538, "SSW 4 - Torsional Filter 1")
        Label49.Text = ml_string(539, "SSW 3 - PSS Signal")
        Label5.Text = ml_string(1196, "Power-On Threshold")
        Label50.Text = ml_string(540, "SSW 2 - PSS Signal")
        Label51.Text = ml_string(541, "SSW 1 - Power Washout Filter #2")
        Label52.Text = ml_string(544, "Power-On Threshold")
        Label53.Text = ml_string(1197, "Kpe")
        Label54.Text = ml_string(551, "Quadrature Xq")
        Label55.Text = ml_string(1198, "Tw4 - Time Const.")
        Label56.Text = ml_string(1199, "Tw3 - Time Const.")
        Label57.Text = ml_string(1200, "M - Den Exp.")
        Label58.Text = ml_string(1201, "N - Num Exp.")
        Label59.Text = ml_string(1202, "Tr - Time Const.")
        Label6.Text = ml_string(1203, "SSW 0 - Speed Low Pass Filter")
        Label60.Text = ml_string(1204, "Tl3 - Time Const.")
        Label61.Text = ml_string(1205, "Tl2 - Time Const.")
        Label62.Text = ml_string(559, "T8 - 4th Phase Lag")
        Label63.Text = ml_string(560, "T7 - 4th Phase Lead")
        Label64.Text = ml_string(561, "T6 - 3rd Phase Lag")
        Label65.Text = ml_string(562, "T5 - 3rd Phase Lead")
        Label66.Text = ml_string(563, "T4 - 2nd Phase Lag")
        Label67.Text = ml_string(564, "T3 - 2nd Phase Lead")
        Label68.Text = ml_string(565, "T2 - 1st Phase Lag")
        Label69.Text = ml_string(567, "T1 - 1st Phase Lead")
        Label7.Text = ml_string(537, "SSW 5 - Torsional Filter 2")
        Label70.Text = ml_string(568, "Wn 2")
        Label71.Text = ml_string(569, "Wn 1")
        Label72.Text = ml_string(1206, "Time Delay")
        Label73.Text = ml_string(1207, "Lower Limit")
        Label74.Text = ml_string(1208, "Upper Limit")
        Label75.Text = ml_string(587, "Limit Time")
        Label76.Text = ml_string(589, "Normal Time")
        Label77.Text = ml_string(1209, "Setpoint")
        Label78.Text = ml_string(592, "Time Constant")
        Label79.Text = ml_string(584, "Lower Limit")
        Label8.Text = ml_string(536, "SSW 6 - 3rd Lead/Lag Stage")
        Label80.Text = ml_string(586, "Upper Limit")
        Label81.Text = ml_string(558, "Tl2 - Time Const.")
        Label82.Text = ml_string(557, "Tl3 - Time Const.")
        Label83.Text = ml_string(556, "Tr - Time Const.")
        Label84.Text = ml_string(555, "N - Num Exp.")
        Label85.Text = ml_string(554, "M - Den Exp.")
        Label86.Text = ml_string(553, "Tw3 - Time Const.")
        Label87.Text = ml_string(552, "Tw4 - Time Const.")
        Label88.Text = ml_string(549, "Kpe")
        Label89.Text = ml_string(529, "SSW 10 - PSS Output")
        Label9.Text = ml_string(535, "SSW 7 - 4th Lead/Lag Stage")
        Label90.Text = ml_string(542, "SSW 0 - Speed Low Pass Filter")
        Label91.Text = ml_string(570, "Zeta Den 2")
        Label92.Text = ml_string(571, "Zeta Den 1")
        Label93.Text = ml_string(572, "Zeta Num 2")
        Label94.Text = ml_string(574, "Zeta Num 1")
        Label95.Text = ml_string(575, "H - Inertia")
        Label96.Text = ml_string(576, "Tw2 - Time Const.")
        Label97.Text = ml_string(578, "Tw1 - Time Const.")
        Label98.Text = ml_string(580, "Tl1 - Time Const.")
        Label99.Text = ml_string(582, "Ks")
        ' The link labels follow the same duplicated-caption pattern as the plain labels, for
        ' example LinkLabel10 and LinkLabel27 both read "Stabilizer Gain" but use separate ids.
        LinkLabel1.Text = ml_string(532, "PSS Control")
        LinkLabel10.Text = ml_string(1210, "Stabilizer Gain")
        LinkLabel11.Text = ml_string(1211, "Output Scaling Factor")
        LinkLabel12.Text = ml_string(1212, "Terminal Voltage Limiter")
        LinkLabel13.Text = ml_string(1213, "Logic Limiter Washout Filter")
        LinkLabel14.Text = ml_string(1214, "Logic Output Limiter")
        LinkLabel15.Text = ml_string(545, "Secondary Supervisory Function")
        LinkLabel16.Text = ml_string(1215, "Power Input")
        LinkLabel17.Text = ml_string(546, "Secondary Software Switch (SSW) Settings")
        LinkLabel18.Text = ml_string(1216, "Rotor Freq Calculation")
        LinkLabel19.Text = ml_string(1217, "Phase Comp. - Time Constants")
        LinkLabel2.Text = ml_string(543, "Primary Software Switch (SSW) Settings")
        LinkLabel20.Text = ml_string(1218, "Torsional Filters")
        LinkLabel21.Text = ml_string(1219, "High-Pass Filtering/Integration")
        LinkLabel22.Text = ml_string(1220, "Low-Pass/Ramp Tracking")
        LinkLabel23.Text = ml_string(585, "Logic Output Limiter")
        LinkLabel24.Text = ml_string(588, "Logic Limiter Washout Filter")
        LinkLabel25.Text = ml_string(591, "Terminal Voltage Limiter")
        LinkLabel26.Text = ml_string(593, "Output Scaling Factor")
        LinkLabel27.Text = ml_string(594, "Stabilizer Gain")
        LinkLabel28.Text = ml_string(1221, "PSS Output Limiting")
        LinkLabel29.Text = ml_string(548, "Power Input")
        LinkLabel3.Text = ml_string(531, "Primary Supervisory Function")
        LinkLabel4.Text = ml_string(550, "Rotor Freq Calculation")
        LinkLabel5.Text = ml_string(579, "Low-Pass/Ramp Tracking")
        LinkLabel6.Text = ml_string(577, "High-Pass Filtering/Integration")
        LinkLabel7.Text = ml_string(573, "Torsional Filters")
        LinkLabel8.Text = ml_string(566, "Phase Comp. - Time Constants")
        LinkLabel9.Text = ml_string(595, "PSS Output Limiting")
        llPSSModelInfo.Text = ml_string(528, "PSS Model Info...")
        ' Tab captions come last. TabPage1/TabPage3 and tabPrimary all fall back to "Primary", and
        ' TabPage2/TabPage4 and tabSecondary to "Secondary", but each has its own id.
        tabControl.Text = ml_string(358, "Control")
        tabOutputLimiter.Text = ml_string(581, "Output Limiter")
        TabPage1.Text = ml_string(1222, "Primary")
        TabPage2.Text = ml_string(1223, "Secondary")
        TabPage3.Text = ml_string(1224, "Primary")
        TabPage4.Text = ml_string(1225, "Secondary")
        tabParams.Text = ml_string(547, "Parameters")
        tabPrimary.Text = ml_string(1226, "Primary")
        tabSecondary.Text = ml_string(1227, "Secondary")

    End Sub
#End Region


    Private Sub TextBox80_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox80.TextChanged

    End Sub

    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click

    End Sub

    Private Sub tabPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPrimary.Click

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox state into ConfigEnable, so the two dependent inputs follow the box
    ''' each time the user toggles it.
    ''' </summary>
    Private Sub chkEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable.CheckedChanged
        ' While startup is in progress, the checkbox can change as initial values load. Returning
        ' early stops those changes from reloading uiHysteresis and uiThreshold mid-load. As a
        ' result, those inputs keep whatever state they had before this handler runs.
        If AppObjects.AppUtils.AppStartingUp Then Exit Sub

        ' The branch passes the checkbox state straight through: Checked gives ConfigEnable(True)
        ' and unchecked gives ConfigEnable(False).
        If chkEnable.Checked Then
            ConfigEnable(True)
        Else
            ConfigEnable(False)
        End If
    End Sub

    ''' <summary>
    ''' Sets both the enabled state and the displayed text of uiHysteresis and uiThreshold. It runs
    ''' the same way when disabling as when enabling, so both inputs are refilled on every toggle.
    ''' </summary>
    Private Sub ConfigEnable(ByVal state As Boolean)
        uiHysteresis.Enabled = state
        ' The text is replaced with whatever AppSettingsUtils.GetSetting returns for this control.
        ' Any value typed but not yet stored is therefore discarded when the checkbox changes.
        uiHysteresis.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiHysteresis)
        uiThreshold.Enabled = state
        ' Threshold follows the same steps as hysteresis: enable or disable it first, then reload
        ' its text from the settings lookup for that control.
        uiThreshold.Text = AppObjects.AppUtils.AppSettingsUtils.GetSetting(uiThreshold)
    End Sub

    Private Sub CustomComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomComboBox20.SelectedIndexChanged

    End Sub

    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click

    End Sub

    Private Sub TextBox59_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox59.TextChanged

    End Sub

    ''' <summary>
    ''' Fires before the main tab control switches pages, and setting e.Cancel blocks the switch.
    ''' </summary>
    Private Sub tabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting
        ' The check reads the shared InvalidData flag, not the contents of the current page.
        ' Navigation is blocked for as long as that flag stays True, whichever page the user tries
        ' to open, and tab changes proceed normally once it is False.
        If AppObjects.AppUtils.Control.InvalidData Then
            e.Cancel = True
        End If
    End Sub
End Class
