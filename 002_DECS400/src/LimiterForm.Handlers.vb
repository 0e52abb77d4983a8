' Event handlers and helpers for the limiter settings form. Controls with a non-empty Tag are
' bound to a settings table and index, and their shown text is always the stored current value
' divided by its scale. The 3 Point and 5 Point buttons for the primary (suffix 1) and secondary
' (suffix 2) curves switch points 4 and 5 between zero and a saved copy held in form fields, then
' replot that UEL group. Other members localize control text, unhook the language-change handler
' on disposal, and block tab switches while data is invalid.
Imports DECSLibrary
Imports AppObjects.AppUtils

Partial Public Class LimiterForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets Enabled on each control directly in the collection, without recursing into nested
    ''' containers, and reloads the text of bound controls from the settings store. Any edit typed
    ''' into a bound control but not stored is overwritten here. Controls with no Tag only have
    ''' their Enabled state changed.
    ''' </summary>
    Private Sub EnableSummingPointParams(ByVal state As Boolean, ByVal group As Control.ControlCollection)

        For Each ctl As Control In group
            ctl.Enabled = state
            If ctl.Tag <> "" Then
                Dim table As String = SettingsUtilities.GetTable(ctl)
                Dim ndx As String = SettingsUtilities.GetTableNdx(ctl)
                ' The stored value is in raw units and the scale converts it to display units. For
                ' example, a current value of 1500 with scale 1000 and format "0.00" shows as
                ' "1.50".
                ctl.Text = Format(AppUtils.AppSettingsUtils.GetCurrent(table, ndx) / AppUtils.AppSettingsUtils.GetScale(table, ndx), AppUtils.AppSettingsUtils.GetFormat(table, ndx))
            End If
        Next         'ctl
    End Sub

    ''' <summary>
    ''' Re-runs OelScalingParamsEnable each time the OEL style selection changes, so the scaling
    ''' fields are re-evaluated against the new style.
    ''' </summary>
    Private Sub uiOelStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiOelStyle.SelectedIndexChanged
        OelScalingParamsEnable()
    End Sub

    Private Sub ui5PointCurve1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui5PointCurve1.CheckedChanged
    End Sub

    Private Sub ui5PointCurve2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui5PointCurve2.CheckedChanged

    End Sub

    Private Sub uiKw1_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiKw1_1.TextChanged

    End Sub

 

    ''' <summary>
    ''' Restores the secondary curve's points 4 and 5 from the copies saved by ui3PointCurve2_Click.
    ''' If UEL is Nothing, neither the controls nor the store change.
    ''' </summary>
    Private Sub ui5PointCurve2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ui5PointCurve2.Click
        If UEL IsNot nothing Then
            ' The text gets the saved raw value divided by the scale with no format string, while
            ' the store gets the raw value itself. For example, a saved 2000 with scale 1000 shows
            ' "2" and stores 2000.
            uiKw4_2.Text = (_kw4_2val / AppUtils.AppSettingsUtils.GetScale(uiKw4_2))
            AppUtils.AppSettingsUtils.SetCurrent(uiKw4_2, _kw4_2val)
            uiKVar4_2.Text = (_kvar4_2val / AppUtils.AppSettingsUtils.GetScale(uiKVar4_2))
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar4_2, _kvar4_2val)

            uiKw5_2.Text = (_kw5_2val / AppUtils.AppSettingsUtils.GetScale(uiKw5_2))
            AppUtils.AppSettingsUtils.SetCurrent(uiKw5_2, _kw5_2val)
            uiKVar5_2.Text = (_kvar5_2val / AppUtils.AppSettingsUtils.GetScale(uiKVar5_2))
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar5_2, _kvar5_2val)
            ' The replot comes only after all four point values are written back to both the text
            ' and the store.
            UEL.PlotUELData(Limiter.UEL.Group.Secondary)

        End If
    End Sub

    ''' <summary>
    ''' Switches the secondary curve to 3 points by saving the raw current values of points 4 and 5
    ''' into form fields and then zeroing them. The values must be saved before they are zeroed, or
    ''' the 5 Point restore would get zeros. Two 3 Point clicks with no 5 Point click between them
    ''' save the zeros from the first click over the real values.
    ''' </summary>
    Private Sub ui3PointCurve2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ui3PointCurve2.Click
        If UEL IsNot nothing Then
            'put in public values in case user wishes to reinstate 5 point values
            _kw4_2val = AppUtils.AppSettingsUtils.GetCurrent(uiKw4_2)
            _kvar4_2val = AppUtils.AppSettingsUtils.GetCurrent(uiKvar4_2)
            _kw5_2val = AppUtils.AppSettingsUtils.GetCurrent(uiKw5_2)
            _kvar5_2val = AppUtils.AppSettingsUtils.GetCurrent(uiKvar5_2)

            ' Both the text and the stored current value are set to "0", so the display and the
            ' store agree before the replot.
            uiKw4_2.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKw4_2, "0")
            uiKVar4_2.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar4_2, "0")
            uiKw5_2.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKw5_2, "0")
            uiKVar5_2.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKvar5_2, "0")
            UEL.PlotUELData(Limiter.UEL.Group.Secondary)
        end if
    End Sub

    ''' <summary>
    ''' The primary counterpart of ui3PointCurve2_Click. It saves points 4 and 5 into the _1 fields,
    ''' zeros them in the text and the store, and replots the primary group. The save must come
    ''' before the zeroing.
    ''' </summary>
    Private Sub ui3PointCurve1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ui3PointCurve1.Click
        If UEL IsNot nothing Then
            'put in public values in case user wishes to reinstate 5 point values
            _kw4_1val = AppUtils.AppSettingsUtils.GetCurrent(uiKw4_1)
            _kvar4_1val = AppUtils.AppSettingsUtils.GetCurrent(uiKvar4_1)
            _kw5_1val = AppUtils.AppSettingsUtils.GetCurrent(uiKw5_1)
            _kvar5_1val = AppUtils.AppSettingsUtils.GetCurrent(uiKvar5_1)

            uiKw4_1.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKw4_1, "0")
            uiKVar4_1.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar4_1, "0")
            uiKw5_1.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKw5_1, "0")
            uiKVar5_1.Text = "0"
            AppUtils.AppSettingsUtils.SetCurrent(uiKvar5_1, "0")
            UEL.PlotUELData(Limiter.UEL.Group.Primary)
        End If
    End Sub

    ''' <summary>
    ''' The primary counterpart of ui5PointCurve2_Click. It writes the _1 fields back as scaled text
    ''' and raw stored values, then replots the primary group. The restored values are only those
    ''' from the last 3 Point click, and nothing changes when UEL is Nothing.
    ''' </summary>
    Public Sub ui5PointCurve1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ui5PointCurve1.Click
        If UEL IsNot nothing Then
            uiKw4_1.Text = (_kw4_1val / AppUtils.AppSettingsUtils.GetScale(uiKw4_1))
            AppUtils.AppSettingsUtils.SetCurrent(uiKw4_1, _kw4_1val)
            uiKVar4_1.Text = (_kvar4_1val / AppUtils.AppSettingsUtils.GetScale(uiKVar4_1))
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar4_1, _kvar4_1val)

            uiKw5_1.Text = (_kw5_1val / AppUtils.AppSettingsUtils.GetScale(uiKw5_1))
            AppUtils.AppSettingsUtils.SetCurrent(uiKw5_1, _kw5_1val)
            uiKVar5_1.Text = (_kvar5_1val / AppUtils.AppSettingsUtils.GetScale(uiKVar5_1))
            AppUtils.AppSettingsUtils.SetCurrent(uiKVar5_1, _kvar5_1val)
            UEL.PlotUELData(Limiter.UEL.Group.Primary)
        End If
    End Sub

    Private Sub uiUelStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles uiUelStyle.SelectedIndexChanged

    End Sub

    Private Sub Label57_Click(sender As Object, e As EventArgs) Handles Label57.Click

    End Sub


    ''' <summary>
    ''' Assigns localized text to the form's controls. Each string is fetched by a numeric id, and
    ''' the second argument is the text used as the default. Controls with identical wording still
    ''' use their own ids, so each can be translated separately. This method is removed from
    ''' MlRuntime's LanguageChanged event on disposal, so it runs again when the language changes.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()
        Text = MLString.ml_string(943, "Limiters")
        btnTakeoverOELResetZoom1.Text = MLString.ml_string(944, "Reset Zoom")
        btnTakeoverOELResetZoom2.Text = MLString.ml_string(196, "Reset Zoom")
        chkVARL.Text = MLString.ml_string(3272, "VARL Enable")
        chkdvdt.Text = MLString.ml_string(2131, "dv/dt Enable")
        chkOEL.Text = MLString.ml_string(183, "OEL Enable")
        chkOffline.Text = MLString.ml_string(945, "Offline")
        chkOffline2.Text = MLString.ml_string(198, "Offline")
        chkOnline.Text = MLString.ml_string(946, "Online")
        chkOnline2.Text = MLString.ml_string(197, "Online")
        chkSCL.Text = MLString.ml_string(181, "SCL Enable")
        chkTakeoverOELZoomEnable2.Text = MLString.ml_string(947, "Enable")
        chkUEL.Text = MLString.ml_string(182, "UEL Enable")
        Label1.Text = MLString.ml_string(948, "On-Line")
        Label13.Text = MLString.ml_string(201, "Zooming")
        Label14.Text = MLString.ml_string(180, "Real Power Exponent")
        Label15.Text = MLString.ml_string(955, "Delay")
        Label16.Text = MLString.ml_string(956, "Point 1 - Signal")
        Label17.Text = MLString.ml_string(957, "Point 1 - Scale")
        Label18.Text = MLString.ml_string(958, "Point 2 - Scale")
        Label19.Text = MLString.ml_string(959, "Point 2 - Signal")
        Label2.Text = MLString.ml_string(960, "Off-Line")
        Label20.Text = MLString.ml_string(961, "Point 3 - Scale")
        Label21.Text = MLString.ml_string(962, "Point 3 - Signal")
        Label22.Text = MLString.ml_string(963, "Point 3 - Scale")
        Label23.Text = MLString.ml_string(964, "Point 3 - Signal")
        Label24.Text = MLString.ml_string(965, "Point 2 - Scale")
        Label25.Text = MLString.ml_string(966, "Point 2 - Signal")
        Label26.Text = MLString.ml_string(967, "Point 1 - Scale")
        Label27.Text = MLString.ml_string(968, "Point 1 - Signal")
        Label28.Text = MLString.ml_string(224, "Point 3 - Scale")
        Label29.Text = MLString.ml_string(225, "Point 3 - Signal")
        Label3.Text = MLString.ml_string(969, "Reactive Power")
        Label30.Text = MLString.ml_string(226, "Point 2 - Scale")
        Label31.Text = MLString.ml_string(227, "Point 2 - Signal")
        Label32.Text = MLString.ml_string(228, "Point 1 - Scale")
        Label33.Text = MLString.ml_string(231, "Point 1 - Signal")
        Label34.Text = MLString.ml_string(970, "Setpoint")
        Label35.Text = MLString.ml_string(179, "Real Power Filter Time Constant")
        Label36.Text = MLString.ml_string(2027, "Initial Delay")
        Label37.Text = MLString.ml_string(2027, "Initial Delay")
        Label38.Text = MLString.ml_string(3288, "Setpoint")
        Label39.Text = MLString.ml_string(3289, "Delay")
        Label4.Text = MLString.ml_string(971, "{kW}")
        Label41.Text = MLString.ml_string(972, "High Level")
        Label42.Text = MLString.ml_string(973, "High Time")
        Label43.Text = MLString.ml_string(974, "High Time")
        Label44.Text = MLString.ml_string(975, "High Level")
        Label45.Text = MLString.ml_string(976, "Low Level")
        Label46.Text = MLString.ml_string(977, "Medium Time")
        Label47.Text = MLString.ml_string(978, "Medium Level")
        Label48.Text = MLString.ml_string(979, "Low Level")
        Label49.Text = MLString.ml_string(980, "Off-Line")
        Label5.Text = MLString.ml_string(206, "{kW}")
        Label50.Text = MLString.ml_string(981, "On-Line")
        Label51.Text = MLString.ml_string(982, "On-Line")
        Label52.Text = MLString.ml_string(983, "Off-Line")
        Label53.Text = MLString.ml_string(984, "{Leading kVAR}")
        Label54.Text = MLString.ml_string(985, "Real Power")
        Label55.Text = MLString.ml_string(986, "Time Dial")
        Label56.Text = MLString.ml_string(987, "Time Dial")
        Label57.Text = MLString.ml_string(988, "Low Level")
        Label58.Text = MLString.ml_string(989, "High Level")
        Label59.Text = MLString.ml_string(990, "Low Level")
        Label6.Text = MLString.ml_string(207, "Reactive Power")
        Label60.Text = MLString.ml_string(991, "High Level")
        Label7.Text = MLString.ml_string(211, "{Leading kVAR}")
        Label70.Text = MLString.ml_string(155, "UEL")
        Label71.Text = MLString.ml_string(2104, "dv/dt Level")
        Label72.Text = MLString.ml_string(995, "Curve Selection")
        Label73.Text = MLString.ml_string(996, "High SCL Time")
        Label74.Text = MLString.ml_string(997, "High SCL Level")
        Label75.Text = MLString.ml_string(998, "Low SCL Level")
        Label76.Text = MLString.ml_string(218, "Low SCL Level")
        Label77.Text = MLString.ml_string(219, "High SCL Time")
        Label78.Text = MLString.ml_string(220, "High SCL Level")
        Label8.Text = MLString.ml_string(212, "Real Power")
        Label80.Text = MLString.ml_string(156, "OEL")
        Label82.Text = MLString.ml_string(999, "Time Dial")
        Label83.Text = MLString.ml_string(199, "Time Dial")
        Label84.Text = MLString.ml_string(1000, "Low Level")
        Label85.Text = MLString.ml_string(1001, "High Level")
        Label86.Text = MLString.ml_string(1002, "Low Level")
        Label87.Text = MLString.ml_string(1003, "High Level")
        Label88.Text = MLString.ml_string(186, "On-Line")
        Label89.Text = MLString.ml_string(187, "Off-Line")
        Label90.Text = MLString.ml_string(1004, "Low Level")
        Label91.Text = MLString.ml_string(189, "Medium Time")
        Label92.Text = MLString.ml_string(190, "Medium Level")
        Label93.Text = MLString.ml_string(188, "Low Level")
        Label94.Text = MLString.ml_string(1005, "High Time")
        Label95.Text = MLString.ml_string(1006, "High Level")
        Label96.Text = MLString.ml_string(191, "High Time")
        Label97.Text = MLString.ml_string(192, "High Level")
        Label99.Text = MLString.ml_string(208, "Curve Selection")
        LinkLabel1.Text = MLString.ml_string(194, "Secondary Summing Point OEL (Over Excitation Limiter)")
        LinkLabel10.Text = MLString.ml_string(177, "UEL Voltage Dependency")
        LinkLabel11.Text = MLString.ml_string(184, "Limiter Mode(s)")
        LinkLabel12.Text = MLString.ml_string(3277, "Primary VAR Limiter")
        LinkLabel13.Text = MLString.ml_string(234, "Limiter Scaling")
        LinkLabel14.Text = MLString.ml_string(3278, "Secondary VAR Limiter")
        LinkLabel16.Text = MLString.ml_string(3251, "Primary Summing Point OEL (Over Excitation Limiter)")
        LinkLabel17.Text = MLString.ml_string(200, "Primary Takeover OEL (Over Excitation Limiter)")
        LinkLabel2.Text = MLString.ml_string(203, "Secondary Takeover OEL (Over Excitation Limiter)")
        LinkLabel22.Text = MLString.ml_string(2105, "OEL Voltage Dependency")
        LinkLabel23.Text = MLString.ml_string(2106, "UEL Mode")
        LinkLabel3.Text = MLString.ml_string(216, "Primary UEL (Under Excitation Limiter)")
        LinkLabel30.Text = MLString.ml_string(2107, "OEL Mode")
        LinkLabel4.Text = MLString.ml_string(217, "Secondary UEL (Under Excitation Limiter)")
        LinkLabel5.Text = MLString.ml_string(221, "Primary SCL (Stator Current Limiter)")
        LinkLabel6.Text = MLString.ml_string(222, "Secondary SCL (Stator Current Limiter)")
        LinkLabel7.Text = MLString.ml_string(237, "Summing Point OEL Scaling")
        ToolTip.SetToolTip(LinkLabel7, MLString.ml_string(238, "Summing Point OEL (Over Excitation Limiter)"))
        LinkLabel8.Text = MLString.ml_string(232, "Takeover OEL Scaling")
        ToolTip.SetToolTip(LinkLabel8, MLString.ml_string(233, "Takeover OEL (Over Excitation Limiter)"))
        LinkLabel9.Text = MLString.ml_string(229, "SCL Scaling")
        ToolTip.SetToolTip(LinkLabel9, MLString.ml_string(230, "SCL (Stator Current Limiter)"))
        TabPage1.Text = MLString.ml_string(1013, "Primary")
        TabPage10.Text = MLString.ml_string(149, "Secondary")
        TabPage2.Text = MLString.ml_string(1014, "Secondary")
        TabPage3.Text = MLString.ml_string(1015, "Primary")
        TabPage4.Text = MLString.ml_string(1016, "Secondary")
        TabPage5.Text = MLString.ml_string(1017, "Primary")
        TabPage6.Text = MLString.ml_string(1018, "Secondary")
        TabPage7.Text = MLString.ml_string(176, "Configuration")
        TabPage8.Text = MLString.ml_string(223, "Scaling")
        TabPage9.Text = MLString.ml_string(3279, "Primary")
        tabPrimary.Text = MLString.ml_string(1019, "Primary")
        tabSCL.Text = MLString.ml_string(1020, "SCL")
        tabSecondary.Text = MLString.ml_string(1021, "Secondary")
        tabSummingPointOEL.Text = MLString.ml_string(185, "Summing Point OEL")
        tabTakeOverOEL.Text = MLString.ml_string(195, "Takeover OEL")
        tabUEL.Text = MLString.ml_string(1022, "UEL")
        tabVAR.Text = MLString.ml_string(3290, "VARL")
        ui3PointCurve1.Text = MLString.ml_string(1023, "3 Point")
        ui3PointCurve2.Text = MLString.ml_string(205, "3 Point")
        ui5PointCurve1.Text = MLString.ml_string(1024, "5 Point")
        ui5PointCurve2.Text = MLString.ml_string(204, "5 Point")
        ' Combo items are replaced in place by index rather than cleared and re-added. This leaves
        ' the current selection index untouched, but each combo must already hold at least two
        ' items or the indexer throws.
        CType(uiCurveSelection1, ComboBox).Items(0) = MLString.ml_string(3138, "Personnalisé")
        CType(uiCurveSelection1, ComboBox).Items(1) = MLString.ml_string(3139, "Interne")
        CType(uiCurveSelection2, ComboBox).Items(0) = MLString.ml_string(3138, "Personnalisé")
        CType(uiCurveSelection2, ComboBox).Items(1) = MLString.ml_string(3139, "Interne")
        CType(uiOelScalingEnable, ButtonBase).Text = MLString.ml_string(236, "OEL Scale Enable")
        CType(uiOelStyle, ComboBox).Items(0) = MLString.ml_string(3140, "Point de sommation ")
        CType(uiOelStyle, ComboBox).Items(1) = MLString.ml_string(3141, "Substitution")
        CType(uiSclScalingEnable, ButtonBase).Text = MLString.ml_string(235, "SCL Scale Enable")
        CType(uiUelStyle, ComboBox).Items(0) = MLString.ml_string(3140, "Point de sommation ")
        CType(uiUelStyle, ComboBox).Items(1) = MLString.ml_string(3141, "Substitution")
    End Sub

    Private Sub uiUELChart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub uiUELChart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub TabPage7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage7.Click

    End Sub

    Private Sub chkdvdt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdvdt.CheckedChanged
        ' Passes the checkbox state straight through, so the dv/dt level field is enabled exactly
        ' while dv/dt is checked.
        If chkdvdt.Checked Then EnabledvdtLevel(True) Else EnabledvdtLevel(False)
    End Sub

    ''' <summary>
    ''' The single-control form of EnableSummingPointParams. It toggles uidvdtLevel and, if the
    ''' control is bound, reloads its text as the current value divided by the scale, formatted.
    ''' </summary>
    Private Sub EnabledvdtLevel(ByVal state As Boolean)
        uidvdtLevel.Enabled = state

        If uidvdtLevel.Tag <> "" Then
            Dim table As String = SettingsUtilities.GetTable(uidvdtLevel)
            Dim ndx As String = SettingsUtilities.GetTableNdx(uidvdtLevel)

            uidvdtLevel.Text = Format(AppUtils.AppSettingsUtils.GetCurrent(table, ndx) / AppUtils.AppSettingsUtils.GetScale(table, ndx), AppUtils.AppSettingsUtils.GetFormat(table, ndx))
        End If

    End Sub

    Private Sub chkOEL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Cancelling Selecting keeps the user on the current tab while AppUtils.Control.InvalidData is
    ''' set, so invalid input has to be corrected before moving on.
    ''' </summary>
    Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting
        If AppUtils.Control.InvalidData Then e.Cancel = True
    End Sub

    Private Sub chkSCL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCL.CheckedChanged
    End Sub

    ''' <summary>
    ''' Detaching the handler stops the language-change event from holding a delegate to this
    ''' disposed form and calling ml_UpdateControls on disposed controls.
    ''' </summary>
    Private Sub LimiterForm_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click

    End Sub
End Class
