' Gives the settings adjustment form its displayed text, guards its tab control, and couples each
' pre-position enable checkbox to its traverse rate text box. ml_UpdateControls assigns the result
' of ml_string to the form caption and to every checkbox, combo box item, label, link label and
' tab page it names, each call taking a number and a literal string. The Selecting handler on
' tabMain reads AppUtils.Control.InvalidData and keeps the user on the current page while that
' flag is set. Each of the ten CheckedChanged handlers passes its checkbox state and its matching
' rate box to EnableTraverseRate. That routine does nothing while AppUtils reports startup, then
' reloads the box text from the current setting in AppUtils.AppSettingsUtils.
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports CalnoVex.Controls.DECSControlExtensions
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DECSLibrary.SettingsUtilities
Imports DECSLibrary
Imports Microsoft.Win32


Partial Public Class SettingsAdjustForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Overwrites control text in place and adds or removes no controls or items, so calling it
	''' again gives the same result. Being Protected Overridable, a derived form can replace or
	''' extend the text assignments.
	''' </summary>
	Protected Overridable Sub ml_UpdateControls()
		Me.Text = ml_string(314, "Setting Adjustment")

		' All ten pre-position enable checkboxes share number 3224 and the same literal, so a
		' change to that entry reaches every AVR, FCR, FVR, PF and VAR checkbox at once.
		Me.chkAVRPre1Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkAVRPre2Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkFCRPre1Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkFCRPre2Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkFVRPre1Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkFVRPre2Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkPFPre1Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkPFPre2Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkVARPre1Enable.Text = ml_string(3224, "Traverse Rate/Enable")
		Me.chkVARPre2Enable.Text = ml_string(3224, "Traverse Rate/Enable")

		' Combo entries are replaced by position rather than cleared and re-added. Each box must
		' already hold at least two items, and the meaning of position 0 and position 1 stays
		' fixed, so a selected index keeps pointing at the same choice after the text changes.
		CustomComboBox1.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox1.Items.Item(1) = ml_string(3175, "??? ????")
		' Boxes in one group share the same pair of numbers: 11 through 18 use 3432/2141, 19
		' through 22 use 3176/3177, and 23, 24 and 31 through 36 use 2428/2429. Keep a new box
		' consistent with the group it belongs to.
		CustomComboBox10.Items.Item(0) = ml_string(2150, " ? ?") : CustomComboBox10.Items.Item(1) = ml_string(2151, " ? ?")
		CustomComboBox11.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox11.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox12.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox12.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox13.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox13.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox14.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox14.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox15.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox15.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox16.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox16.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox17.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox17.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox18.Items.Item(0) = ml_string(3432, "Maintenir") : CustomComboBox18.Items.Item(1) = ml_string(2141, "? ???")
		CustomComboBox19.Items.Item(0) = ml_string(3176, "?????????") : CustomComboBox19.Items.Item(1) = ml_string(3177, "?????????")

		CustomComboBox2.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox2.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox20.Items.Item(0) = ml_string(3176, "?????????") : CustomComboBox20.Items.Item(1) = ml_string(3177, "?????????")
		CustomComboBox21.Items.Item(0) = ml_string(3176, "?????????") : CustomComboBox21.Items.Item(1) = ml_string(3177, "?????????")
		CustomComboBox22.Items.Item(0) = ml_string(3176, "?????????") : CustomComboBox22.Items.Item(1) = ml_string(3177, "?????????")
		CustomComboBox23.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox23.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox24.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox24.Items.Item(1) = ml_string(2429, "?????????")

		CustomComboBox3.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox3.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox31.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox31.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox32.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox32.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox33.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox33.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox34.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox34.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox35.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox35.Items.Item(1) = ml_string(2429, "?????????")
		CustomComboBox36.Items.Item(0) = ml_string(2428, "?????????") : CustomComboBox36.Items.Item(1) = ml_string(2429, "?????????")

		CustomComboBox4.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox4.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox5.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox5.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox6.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox6.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox7.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox7.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox8.Items.Item(0) = ml_string(3174, "?????????")
		CustomComboBox8.Items.Item(1) = ml_string(3175, "??? ????")
		CustomComboBox9.Items.Item(0) = ml_string(2152, "?????????") : CustomComboBox9.Items.Item(1) = ml_string(2153, "?????????")

		' Labels are assigned in name order, not screen order. Many captions share one number (590
		' for Setpoint, 682 for Mode, 685 to 687 for the rate and limit captions), while others
		' with the same literal carry a number of their own.
		Labe402.Text = ml_string(590, "Setpoint")
		Labe403.Text = ml_string(2427, "DECS Setpoint")
		Label1.Text = ml_string(1254, "Mode")
		Label10.Text = ml_string(1255, "Mode")
		Label100.Text = ml_string(590, "Setpoint")
		Label101.Text = ml_string(682, "Mode")
		Label102.Text = ml_string(590, "Setpoint")
		Label103.Text = ml_string(685, "Traverse Rate")
		Label104.Text = ml_string(686, "Max (% of rated)")
		Label105.Text = ml_string(687, "Min (% of rated)")
		' Label11 and Label12 both show the Setpoint literal but pass 1256 and 1257, so the number
		' passed is kept per control. Change the number, not just the literal, when retargeting a
		' caption.
		Label11.Text = ml_string(1256, "Setpoint")
		Label117.Text = ml_string(685, "Traverse Rate")
		Label12.Text = ml_string(1257, "Setpoint")
		Label13.Text = ml_string(1258, "Traverse Rate")
		Label136.Text = ml_string(590, "Setpoint")
		Label137.Text = ml_string(590, "Setpoint")
		Label138.Text = ml_string(2427, "DECS Setpoint")
		Label14.Text = ml_string(1259, "Max (% of rated)")
		Label140.Text = ml_string(2427, "DECS Setpoint")
		Label142.Text = ml_string(2427, "DECS Setpoint")
		Label143.Text = ml_string(590, "Setpoint")
		Label145.Text = ml_string(682, "Mode")
		Label146.Text = ml_string(590, "Setpoint")
		Label147.Text = ml_string(682, "Mode")
		Label148.Text = ml_string(590, "Setpoint")
		Label149.Text = ml_string(685, "Traverse Rate")
		Label15.Text = ml_string(1260, "Min (% of rated)")
		Label150.Text = ml_string(686, "Max (% of rated)")
		Label151.Text = ml_string(687, "Min (% of rated)")
		Label152.Text = ml_string(682, "Mode")
		Label153.Text = ml_string(590, "Setpoint")
		Label154.Text = ml_string(682, "Mode")
		Label155.Text = ml_string(590, "Setpoint")
		Label156.Text = ml_string(685, "Traverse Rate")
		Label157.Text = ml_string(686, "Max (% of rated)")
		Label158.Text = ml_string(687, "Min (% of rated)")
		Label159.Text = ml_string(682, "Mode")
		Label16.Text = ml_string(1261, "Setpoint")
		Label160.Text = ml_string(590, "Setpoint")
		Label161.Text = ml_string(682, "Mode")
		Label162.Text = ml_string(590, "Setpoint")
		Label163.Text = ml_string(685, "Traverse Rate")
		Label164.Text = ml_string(686, "Max (% of rated)")
		Label165.Text = ml_string(687, "Min (% of rated)")
		Label166.Text = ml_string(2427, "DECS Setpoint")
		Label168.Text = ml_string(2427, "DECS Setpoint")
		Label17.Text = ml_string(1262, "Soft Start Level (SS Level)")
		Label170.Text = ml_string(2427, "DECS Setpoint")
		Label18.Text = ml_string(698, "Fine Voltage Adjustment Band")
		Label19.Text = ml_string(1263, "Mode")
		Label2.Text = ml_string(1264, "Min (% of rated)")
		Label20.Text = ml_string(1265, "Setpoint")
		Label21.Text = ml_string(1266, "Mode")
		Label22.Text = ml_string(1267, "Setpoint")
		Label23.Text = ml_string(1268, "Traverse Rate")
		Label24.Text = ml_string(694, "PF (Lagging)")
		Label25.Text = ml_string(695, "PF (Leading)")
		Label26.Text = ml_string(1269, "Setpoint")
		Label27.Text = ml_string(1270, "Mode")
		Label28.Text = ml_string(1271, "Setpoint")
		Label29.Text = ml_string(1272, "Mode")
		Label3.Text = ml_string(1273, "Max (% of rated)")
		Label30.Text = ml_string(1274, "Setpoint")
		Label31.Text = ml_string(1275, "Traverse Rate")
		Label32.Text = ml_string(686, "Max (% of rated)")
		Label33.Text = ml_string(687, "Min (% of rated)")
		Label34.Text = ml_string(1276, "Setpoint")
		Label35.Text = ml_string(1277, "Soft Start Time (SS Time)")
		Label36.Text = ml_string(2102, "(% of rated)")
		Label37.Text = ml_string(590, "Setpoint")
		Label38.Text = ml_string(711, "Gen to Bus PT Match Level")
		Label39.Text = ml_string(712, "Band")
		Label4.Text = ml_string(1278, "Traverse Rate")
		Label40.Text = ml_string(709, "Maximum Field Flash Time")
		Label400.Text = ml_string(2427, "DECS Setpoint")
		Label401.Text = ml_string(590, "Setpoint")
		Label404.Text = ml_string(590, "Setpoint")
		Label405.Text = ml_string(2427, "DECS Setpoint")
		Label406.Text = ml_string(2427, "DECS Setpoint")
		Label407.Text = ml_string(2427, "DECS Setpoint")
		Label41.Text = ml_string(707, "Soft Start Time (SS Time)")
		Label42.Text = ml_string(708, "Soft Start Level (SS Level)")
		Label43.Text = ml_string(687, "Min (% of rated)")
		Label44.Text = ml_string(686, "Max (% of rated)")
		Label45.Text = ml_string(685, "Traverse Rate")
		Label46.Text = ml_string(590, "Setpoint")
		Label47.Text = ml_string(682, "Mode")
		Label48.Text = ml_string(590, "Setpoint")
		Label49.Text = ml_string(682, "Mode")
		Label5.Text = ml_string(1279, "Setpoint")
		Label50.Text = ml_string(682, "Mode")
		Label51.Text = ml_string(590, "Setpoint")
		Label52.Text = ml_string(682, "Mode")
		Label53.Text = ml_string(590, "Setpoint")
		Label54.Text = ml_string(685, "Traverse Rate")
		Label55.Text = ml_string(686, "Max (% of rated)")
		Label56.Text = ml_string(687, "Min (% of rated)")
		Label57.Text = ml_string(590, "Setpoint")
		Label58.Text = ml_string(682, "Mode")
		Label59.Text = ml_string(590, "Setpoint")
		Label6.Text = ml_string(1280, "Mode")
		Label60.Text = ml_string(682, "Mode")
		Label61.Text = ml_string(590, "Setpoint")
		Label62.Text = ml_string(685, "Traverse Rate")
		Label63.Text = ml_string(686, "Max (% of rated)")
		Label64.Text = ml_string(687, "Min (% of rated)")
		Label65.Text = ml_string(590, "Setpoint")
		Label66.Text = ml_string(682, "Mode")
		Label67.Text = ml_string(590, "Setpoint")
		Label68.Text = ml_string(682, "Mode")
		Label69.Text = ml_string(590, "Setpoint")
		Label7.Text = ml_string(682, "Mode")
		Label70.Text = ml_string(685, "Traverse Rate")
		Label71.Text = ml_string(686, "Max (% of rated)")
		Label72.Text = ml_string(687, "Min (% of rated)")
		Label73.Text = ml_string(590, "Setpoint")
		Label74.Text = ml_string(682, "Mode")
		Label75.Text = ml_string(590, "Setpoint")
		Label76.Text = ml_string(682, "Mode")
		Label77.Text = ml_string(590, "Setpoint")
		Label78.Text = ml_string(685, "Traverse Rate")
		Label79.Text = ml_string(686, "Max (% of rated)")
		Label8.Text = ml_string(1281, "Setpoint")
		Label80.Text = ml_string(687, "Min (% of rated)")
		Label81.Text = ml_string(590, "Setpoint")
		Label84.Text = ml_string(3178, "Mode")
		Label85.Text = ml_string(3179, "Setpoint")
		Label86.Text = ml_string(3180, "Mode")
		Label87.Text = ml_string(3181, "Setpoint")
		Label88.Text = ml_string(3182, "Traverse Rate")
		Label89.Text = ml_string(3183, "Max (% of rated)")
		Label9.Text = ml_string(590, "Setpoint")
		Label90.Text = ml_string(3184, "Min (% of rated)")
		Label91.Text = ml_string(3185, "Mode")
		Label92.Text = ml_string(3186, "Setpoint")
		Label93.Text = ml_string(3187, "Mode")
		Label94.Text = ml_string(590, "Setpoint")
		Label95.Text = ml_string(3188, "Traverse Rate")
		Label96.Text = ml_string(3189, "Max (% of rated)")
		Label97.Text = ml_string(3190, "Min (% of rated)")
		' The field flash and soft start captions (Label40, Label41, Label42, Label98) use single
		' numbers in the 700s that no other control here shares.
		Label98.Text = ml_string(710, "Field Flash Dropout Level")
		Label99.Text = ml_string(682, "Mode")
		' The V/Hz and underfrequency captions are named controls rather than numbered labels, so
		' each can be found by name.
		lblCornerFrequency.Text = ml_string(714, "Corner Frequency")
		lblSlope.Text = ml_string(713, "Slope")
		lblVHzHighLimiter.Text = ml_string(705, "V/Hz High Limiter")
		lblVHzLowLimiter.Text = ml_string(704, "V/Hz Low Limiter")
		lblVHzTimeLimiter.Text = ml_string(703, "V/Hz Time Limiter")
		' Link labels with the same literal do not always share a number. FCR Pre-position 2 is
		' passed 683 on LinkLabel4, LinkLabel21 and LinkLabel48, 3191 on LinkLabel10 and 3195 on
		' LinkLabel30. FVR Pre-position 1 and 2 use 2142 and 2143 on some links and 3193 and 3192
		' on others.
		LinkLabel1.Text = ml_string(690, "Field Current Regulator (FCR)")
		LinkLabel10.Text = ml_string(3191, "FCR Pre-position 2")
		LinkLabel11.Text = ml_string(699, "Power Factor Control (PF)")
		LinkLabel12.Text = ml_string(700, "Reactive Power Control (VAR)")
		LinkLabel13.Text = ml_string(716, "Startup Control")
		LinkLabel14.Text = ml_string(684, "FCR Pre-position 1")
		LinkLabel15.Text = ml_string(1282, "Voltage Matching")
		LinkLabel16.Text = ml_string(706, "Soft Start")
		LinkLabel17.Text = ml_string(688, "AVR Pre-position 2")
		LinkLabel18.Text = ml_string(689, "AVR Pre-position 1")
		LinkLabel19.Text = ml_string(690, "Field Current Regulator (FCR)")
		LinkLabel2.Text = ml_string(689, "AVR Pre-position 1")
		LinkLabel20.Text = ml_string(691, "Automatic Voltage Regulator (AVR)")
		LinkLabel21.Text = ml_string(683, "FCR Pre-position 2")
		LinkLabel22.Text = ml_string(684, "FCR Pre-position 1")
		LinkLabel23.Text = ml_string(688, "AVR Pre-position 2")
		LinkLabel24.Text = ml_string(689, "AVR Pre-position 1")
		LinkLabel25.Text = ml_string(690, "Field Current Regulator (FCR)")
		LinkLabel26.Text = ml_string(691, "Automatic Voltage Regulator (AVR)")
		LinkLabel27.Text = ml_string(3192, "FVR Pre-position 2")
		LinkLabel28.Text = ml_string(3193, "FVR Pre-position 1")
		LinkLabel29.Text = ml_string(3194, "Field Voltage Regulator (FVR)")
		LinkLabel3.Text = ml_string(688, "AVR Pre-position 2")
		LinkLabel30.Text = ml_string(3195, "FCR Pre-position 2")
		LinkLabel31.Text = ml_string(684, "FCR Pre-position 1")
		LinkLabel32.Text = ml_string(3196, "AVR Pre-position 2")
		LinkLabel33.Text = ml_string(689, "AVR Pre-position 1")
		LinkLabel34.Text = ml_string(690, "Field Current Regulator (FCR)")
		LinkLabel35.Text = ml_string(691, "Automatic Voltage Regulator (AVR)")
		LinkLabel4.Text = ml_string(683, "FCR Pre-position 2")
		LinkLabel45.Text = ml_string(2143, "FVR Pre-position 2")
		LinkLabel46.Text = ml_string(2142, "FVR Pre-position 1")
		LinkLabel47.Text = ml_string(2139, "Field Voltage Regulator (FVR)")
		LinkLabel48.Text = ml_string(683, "FCR Pre-position 2")
		LinkLabel49.Text = ml_string(684, "FCR Pre-position 1")
		LinkLabel5.Text = ml_string(684, "FCR Pre-position 1")
		LinkLabel50.Text = ml_string(688, "AVR Pre-position 2")
		LinkLabel51.Text = ml_string(689, "AVR Pre-position 1")
		LinkLabel52.Text = ml_string(690, "Field Current Regulator (FCR)")
		LinkLabel53.Text = ml_string(691, "Automatic Voltage Regulator (AVR)")
		LinkLabel6.Text = ml_string(691, "Automatic Voltage Regulator (AVR)")
		LinkLabel7.Text = ml_string(2139, "Field Voltage Regulator (FVR)")
		LinkLabel8.Text = ml_string(2142, "FVR Pre-position 1")
		LinkLabel9.Text = ml_string(2143, "FVR Pre-position 2")
		linklabelActivePower.Text = ml_string(2103, "PF Active Power Level")
		LinkLabelPF.Text = ml_string(693, "PF Pre-position 1")
		LinkLabelPF2.Text = ml_string(692, "PF Pre-position 2")
		LinkLabelUF.Text = ml_string(715, "Underfrequency Limiter Settings")
		LinkLabelVAR.Text = ml_string(697, "VAR Pre-position 1")
		LinkLabelVAR2.Text = ml_string(696, "VAR Pre-position 2")
		LinkLabelVHZ.Text = ml_string(702, "Volts/Hz Limiter Settings")
		' Tab page captions come last. TabPage1 and TabPage2 take the Primary and Secondary
		' numbers 135 and 149.
		tabAVR_FCR.Text = ml_string(2148, "AVR/FCR/FVR")
		TabPage1.Text = ml_string(135, "Primary")
		TabPage2.Text = ml_string(149, "Secondary")
		tabStartUp.Text = ml_string(701, "Startup")
		tabVar_PF.Text = ml_string(661, "VAR/PF")


	End Sub

	Private Sub tabVar_PF_Click(sender As Object, e As EventArgs) Handles tabVar_PF.Click

	End Sub

	Private Sub CustomComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CustomComboBox3.SelectedIndexChanged

	End Sub

	Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

	End Sub

	Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs)

	End Sub

    ''' <summary>
    ''' Selecting is raised before the page changes. Setting Cancel leaves the current page selected
    ''' and its controls still editable. This handler only reads the flag and never clears it.
    ''' </summary>
    Private Sub tabMain_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tabMain.Selecting
        ' If control has invalid data, we prevent user from leaving this tab
        If (AppUtils.Control.InvalidData) Then
            e.Cancel = True
        End If
    End Sub

	''' <summary>
	''' Each CheckedChanged handler pairs one checkbox with one rate box by name. A new pre-position
	''' pair needs its own handler that calls EnableTraverseRate with the matching box.
	''' </summary>
	Private Sub chkAVRPre1Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkAVRPre1Enable.CheckedChanged
		EnableTraverseRate(chkAVRPre1Enable.Checked, txtAVRPre1Rate)
	End Sub

	Private Sub chkFCRPre1Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkFCRPre1Enable.CheckedChanged
		EnableTraverseRate(chkFCRPre1Enable.Checked, txtFCRPre1Rate)
	End Sub

	''' <summary>
	''' Enables or disables a traverse rate box to match its checkbox, then refreshes the box text
	''' from the stored current value. Any text typed into the box is therefore replaced whenever
	''' its checkbox toggles, whether it is being turned on or off.
	''' </summary>
	Private Sub EnableTraverseRate(ByVal state As Boolean, ByVal txtBox As TextBox)
		With txtBox
			' While the application is starting up, both Enabled and Text are left as they are.
			' Checkbox events raised during loading therefore cannot enable a box or overwrite
			' text set by the load code.
			If AppUtils.AppStartingUp() Then
				Return
			Else
				' The box follows the checkbox exactly: checked means editable, unchecked means
				' greyed out.
				.Enabled = state
			End If

			' The Tag holds whatever SettingsUtilities.GetTable and GetTableNdx read to find the
			' setting. A box whose Tag is empty or Nothing is only enabled or disabled and its
			' text is not touched.
			If (.Tag <> "") Then
				' Table name and index are both kept as strings and passed unchanged to the three
				' AppSettingsUtils lookups below, so all three lookups address the same setting.
				Dim tableName As String = SettingsUtilities.GetTable(txtBox)
				Dim tableNdx As String = SettingsUtilities.GetTableNdx(txtBox)

				' The display value is the current raw value divided by its scale, shown with the
				' setting's format string. For example, a current value of 250 with a scale of 10
				' and a format of "0.0" displays as 25.0. CDbl throws if either lookup returns
				' text that is not numeric. A scale of zero does not throw, because Double
				' division yields infinity or NaN instead.
				.Text = Format(CDbl(AppUtils.AppSettingsUtils.GetCurrent(tableName, tableNdx)) / CDbl(AppUtils.AppSettingsUtils.GetScale(tableName, tableNdx)), AppUtils.AppSettingsUtils.GetFormat(tableName, tableNdx))
			End If
		End With
	End Sub

	''' <summary>
	''' The FVR pre-position 1 checkbox drives txtFVRPre1Rate in the same way as the AVR and FCR
	''' pairs.
	''' </summary>
	Private Sub chkFVRPre1Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkFVRPre1Enable.CheckedChanged
		EnableTraverseRate(chkFVRPre1Enable.Checked, txtFVRPre1Rate)
	End Sub

	Private Sub chkAVRPre2Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkAVRPre2Enable.CheckedChanged
		EnableTraverseRate(chkAVRPre2Enable.Checked, txtAVRPre2Rate)
	End Sub

	Private Sub chkFCRPre2Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkFCRPre2Enable.CheckedChanged
		EnableTraverseRate(chkFCRPre2Enable.Checked, txtFCRPre2Rate)
	End Sub

	Private Sub chkFVRPre2Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkFVRPre2Enable.CheckedChanged
		EnableTraverseRate(chkFVRPre2Enable.Checked, txtFVRPre2Rate)
	End Sub

	''' <summary>
	''' The VAR and PF pre-position checkboxes use the same routine, so startup suppression and
	''' reloading from the current value apply to them too.
	''' </summary>
	Private Sub chkVARPre1Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkVARPre1Enable.CheckedChanged
		EnableTraverseRate(chkVARPre1Enable.Checked, txtVARPre1Rate)
	End Sub

	Private Sub chkPFPre1Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPFPre1Enable.CheckedChanged
		EnableTraverseRate(chkPFPre1Enable.Checked, txtPFPre1Rate)
	End Sub

	Private Sub chkVARPre2Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkVARPre2Enable.CheckedChanged
		EnableTraverseRate(chkVARPre2Enable.Checked, txtVARPre2Rate)
	End Sub

	''' <summary>
	''' The last pair, PF pre-position 2, completes the ten checkbox and rate-box pairings whose
	''' captions are set at the top of ml_UpdateControls.
	''' </summary>
	Private Sub chkPFPre2Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPFPre2Enable.CheckedChanged
		EnableTraverseRate(chkPFPre2Enable.Checked, txtPFPre2Rate)
	End Sub
End Class
