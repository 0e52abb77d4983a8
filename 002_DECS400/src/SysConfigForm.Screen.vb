' Runs the system configuration screen. On load it fills the drop-down lists with localized text,
' wires shared event handlers and tooltips, and starts a low-priority refresh task over the form's
' tab pages. Closing the window only hides it, so the refresh task and control state last for the
' whole session. Other screens call the public methods to rearrange auxiliary-input controls for
' older firmware, add or remove the fourth input-function choice, and re-apply limiter settings on
' the settings-adjust screen. Selection handlers pass combo indexes straight into shared
' application objects, so list item order matters. A hidden drag gesture toggles test mode and
' refreshes the version information.
Partial Public Class SysConfigForm
    Inherits System.Windows.Forms.Form

#Region " Win Form Designer Generated Code "

#End Region

    ' Prevent this window from closing when the user closes it...
    ' this window is to remain open and hidden from the user
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_CLOSE As Int32 = &H10

        ' Because WM_CLOSE never reaches the base handler, the title-bar close does not raise the
        ' form's Closing event. The form only goes invisible and keeps its refresh task running,
        ' so it can be shown again later with its state intact.
        If (m.Msg = WM_CLOSE) Then

            ' Cancel the close message by NOT calling the base class' message handler
            Me.Visible = False

        Else
            ' Allow the base class' message handler to process the message normally
            MyBase.WndProc(m)
        End If
    End Sub

#Region " Member Variables "

#Region " Constants "

#End Region

#End Region

#Region "Properties"

    Public Property RefreshThreadPauseTask() As Boolean
        Get
            ' Forwards to the refresh task created in the Load handler, so the property must not
            ' be read or set before the form has loaded.
            Return _refreshThread.PauseTask
        End Get
        Set(ByVal value As Boolean)
            _refreshThread.PauseTask = value
        End Set
    End Property

#End Region

#Region " Control Event Handlers "

    Private Sub SysConfigForm_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Load

        ' Any failure here is only logged. The form still shows, but if the exception comes before
        ' the refresh task is created, members that use the task have no task to work on.
        Try
            ' Set the icon for this form
            Me.Icon = Basler.Utilities.ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

            ' Set the icon for the company logo
            Me.picBaslerIcon.Image = Basler.Utilities.ResourceUtilities.GetEmbeddedImage("BElogoVERTICAL_white.gif")

            ' initialize controls on this form
            InitControls()

            ' initialize and start the refresh thread
            _refreshThread = New Refresh.RefreshTask(Me, tabMain.TabPages, 250)
            ' The name and priority are set before Start so the thread runs at lowest priority
            ' from its first pass and does not take time from the UI thread.
            _refreshThread.Thread.Name = _THREAD_NAME
            _refreshThread.Thread.Priority = Threading.ThreadPriority.Lowest
            _refreshThread.Start()

        Catch ex As Exception
            ' Logs the message and stack trace as one entry; the exception is not rethrown, so
            ' loading continues.
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try

    End Sub

#End Region

#Region " Screen Initialization Methods "

    ''' <summary>
    ''' Fills every list before the culture-specific widths and the saved CT selection are applied,
    ''' because SelectedIndex can only be restored once the list has its items.
    ''' </summary>
    Private Sub InitControls()

        ' Initialize the product identification
        InitProductIdentification()


        ' initialize control event handlers
        AppObjects.AppUtils.Control.InitEventHandlers(tabMain.TabPages, Nothing)

        ' set the link to the company web site
        InitBaslerWebsiteLink()

        ' create tooltips for controls on this screen
        AppObjects.AppUtils.Control.CreateToolTips(ToolTip, tabMain, Nothing)

        'create meter driver lists
        AppObjects.AppUtils.MeterDrivers.LoadParamList(uiMeterDriver1Param, MeterDrivers.Driver.One)
        ' Each meter driver list is loaded with its own driver id, so the two combos can show
        ' different parameter sets.
        AppObjects.AppUtils.MeterDrivers.LoadParamList(uiMeterDriver2Param, MeterDrivers.Driver.Two)


        ' Initialize Voltage Sensing Combo Box
        ' NOTE :  Since these are drop down lists i added the text directly into the combo box
        '           reason is that by the time i convert for the number of items it is not worth
        '           the effort.  They should be considered static text so I added it directly
        cboVoltageSensing.Items.Clear()
        ' Item order is the index the rest of the program sees, so inserting or reordering entries
        ' shifts the meaning of every stored index.
        cboVoltageSensing.Items.Add(MLString.ml_string(1802, "AC 1 - Phase"))
        cboVoltageSensing.Items.Add(MLString.ml_string(1803, "ABC 3 - Phase"))
        cboVoltageSensing.Items.Add(MLString.ml_string(1804, "ACB 3 - Phase"))


        ' Initialize Field Type Combo Box
        '   Exciter Field and Main Field selection
        cboFieldType.Items.Clear()
        ' Index 0 is Exciter Field and index 1 is Main Field; the field type handler casts
        ' SelectedIndex directly to PID.FieldTypeValues, so this order must match that
        ' enumeration.
        cboFieldType.Items.Add(MLString.ml_string(3299, "Exciter Field"))
        cboFieldType.Items.Add(MLString.ml_string(3300, "Main Field"))


        ' Initialize Degrees Selection List
        CustomComboBox4.Items.Clear()
        CustomComboBox4.Items.Add(MLString.ml_string(3301, "DEG. C"))
        CustomComboBox4.Items.Add(MLString.ml_string(3302, "DEG. F"))

        ' Initialize for the Limiters Front Panel controls
        ' Sets the options for the combos correct

        ' Initialize the Monitored Parameter
        CustomComboBox1.Items.Clear()
        ' Index 0 (UF) is the only choice that enables the underfrequency settings on the
        ' settings-adjust screen; any other index disables them.
        CustomComboBox1.Items.Add(MLString.ml_string(3303, "UF"))
        CustomComboBox1.Items.Add(MLString.ml_string(1810, "V/Hz"))


        cboCurrentSensing.Items.Clear()
        ' Three entries give indexes 0 to 2 for one, two or three current sensing inputs.
        cboCurrentSensing.Items.Add(MLString.ml_string(1811, "One"))
        cboCurrentSensing.Items.Add(MLString.ml_string(1812, "Two"))
        cboCurrentSensing.Items.Add(MLString.ml_string(1813, "Three"))


        CustomComboBox8.Items.Clear()
        ' Voltage is index 0 and Current is index 1; the trailing comments only repeat the
        ' fallback text.
        CustomComboBox8.Items.Add(MLString.ml_string(750, "Voltage")) ' Voltage
        CustomComboBox8.Items.Add(MLString.ml_string(749, "Current")) ' Current


        cboInputFunction.Items.Clear()
        ' The four input functions take indexes 0 to 3. Index 0 also controls whether the
        ' with-limit check box is shown, and index 3 is the entry that DisableControlsCC7 removes
        ' and EnableControlsCC7 puts back.
        cboInputFunction.Items.Add(MLString.ml_string(3304, "Remote Setpoint Control (DECS)"))
        cboInputFunction.Items.Add(MLString.ml_string(3305, "Test Input (PSS)"))
        cboInputFunction.Items.Add(MLString.ml_string(3306, "Limiter Scaling"))
        cboInputFunction.Items.Add(MLString.ml_string(3307, "Aux Input - No Control"))

        CustomComboBox10.Items.Clear()
        ' Inner Loop is listed first even though its text id is higher, so index 0 is the inner
        ' loop choice.
        CustomComboBox10.Items.Add(MLString.ml_string(1815, "Inner Loop (AVR/FCR)"))
        CustomComboBox10.Items.Add(MLString.ml_string(1814, "Outer Loop (VAR/PF)"))

        ' InStr returns the match position, so any culture name containing "fr" (for example
        ' "fr-FR" gives 1) counts as true. French and Russian get wider drop-downs for the meter
        ' driver parameters, and other cultures keep the designer width.
        If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
            uiMeterDriver2Param.DropDownWidth = 324
            uiMeterDriver1Param.DropDownWidth = 324
        ElseIf InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
            ' change size of drop down for meter driver parameter selection
            uiMeterDriver1Param.DropDownWidth = 324
            uiMeterDriver2Param.DropDownWidth = 324
        End If

        ' Restores the CT selection from the application settings once the list is filled.
        cboCTSelection.SelectedIndex = AppObjects.AppUtils.AppSettingsUtils.GetSetting(cboCTSelection)
    End Sub

    ''' <summary>
    ''' Swaps the auxiliary-input layout for older firmware, but only while connected. Firmware with
    ''' a compatibility field below 4 gets the input-function controls moved above the loop
    ''' selection and the inner-loop controls disabled. reInitAuxInputControls undoes this.
    ''' </summary>
    Public Sub InitAuxInputControls()
        ' Added for compatibility with older versions of firmware
        Dim v As String = AppObjects.AppUtils.Settings.Item("FIRMWARE").Item(FirmwareIndex.APP).Current
        Dim val() As String
        ' The firmware string is split on dots and the fifth field (index 4) is taken as the
        ' compatibility level. For example "1.2.3.4.3" gives 3, which is below 4, so the older
        ' layout is applied.
        val = v.Split(".")
        _screenCompatibility = val(4)

        If AppObjects.AppUtils.Comm.IsConnected = True Then
            If _screenCompatibility < 4 Then

                ' The input-function pair moves to y 78 and 102, the slots the loop selection pair
                ' holds by default, and the loop pair moves down to 134 and 158.
                LinkLabel22.Location = New Point(8, 78)
                cboInputFunction.Location = New Point(8, 102)

                LinkLabel27.Location = New Point(8, 134)
                CustomComboBox10.Location = New Point(8, 158)

                lblAVRwithInnerLoop.Enabled = False
                chkInnerLoopEnable.Enabled = False
                TextBox5.Enabled = False
                Label5.Enabled = False

                ' With Remote Setpoint Control (index 0) selected on older firmware, the
                ' with-limit option is hidden.
                If cboInputFunction.SelectedIndex = 0 Then
                    chkWithLimit.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the default layout: loop selection at y 78 and 102, input function at y 134 and
    ''' 158, and inner-loop controls enabled. These are the exact reverse of the positions set in
    ''' InitAuxInputControls.
    ''' </summary>
    Public Sub reInitAuxInputControls()
        ' Reset controls to default locations
        LinkLabel22.Location = New Point(8, 134)
        cboInputFunction.Location = New Point(8, 158)

        LinkLabel27.Location = New Point(8, 78)
        CustomComboBox10.Location = New Point(8, 102)

        lblAVRwithInnerLoop.Enabled = True
        chkInnerLoopEnable.Enabled = True
        TextBox5.Enabled = True
        Label5.Enabled = True

        ' Only when index 0 is selected is the with-limit option shown and enabled again, matching
        ' the case that InitAuxInputControls hid.
        If cboInputFunction.SelectedIndex = 0 Then
            chkWithLimit.Visible = True

            chkWithLimit.Enabled = True
        End If
    End Sub

    Public Sub DisableControlsCC7()
        ' Removes the fourth input function by position, so it expects all four entries to be
        ' present. Calling it twice in a row would remove a different entry or fail, and calls
        ' must alternate with EnableControlsCC7.
        cboInputFunction.Items.RemoveAt(3)
        AppObjects.AppUtils.MeterDrivers.UpdateParamList()
    End Sub

    Public Sub EnableControlsCC7()
        ' Puts the fourth input function back at index 3 so the indexes match InitControls again.
        ' Calling it while the entry is still present would add it a second time.
        cboInputFunction.Items.Insert(3, MLString.ml_string(3307, "Aux Input - No Control"))
        AppObjects.AppUtils.MeterDrivers.UpdateParamList()
    End Sub

    Private Sub CreateHelp(ByRef help As System.Windows.Forms.HelpProvider, _
                            ByRef control As System.Windows.Forms.Control)
        Dim table As String
        Dim ndx As String
        Dim unit As String
        Dim description As String

        ' exit if this control is not an enumerated setting
        If control.Tag = "" Then
            ' Controls with no tag are not enumerated settings, so no help lookup is attempted.
            Exit Sub
        End If

        ' get the table and index for this setting
        table = DECSLibrary.SettingsUtilities.GetTable(control)
        ' The table and index come from the control itself, and help is set only when both lookups
        ' return something.
        ndx = DECSLibrary.SettingsUtilities.GetTableNdx(control)

        ' get the BESTCOMS unit and description for this setting
        If (table <> "") And (ndx <> "") Then
            unit = AppObjects.AppUtils.AppSettingsUtils.GetBESTCOMSUnit(table, ndx)
            description = AppObjects.AppUtils.AppSettingsUtils.GetDescription(table, ndx)

            If unit <> "" Then
                ' A non-empty unit is wrapped in braces, for example "V" becomes "{V}".
                unit = "{" & unit & "}"
            End If

            help.SetHelpString(control, "This is the Help String!!!" & vbNewLine & "And this is another Line...")
        End If
    End Sub

    Private Sub InitProductIdentification()
        ' refresh the label controls on this form
        lblCompanyName.Text = Application.CompanyName
        lblProductDesc.Text = "Digital Excitation Control System"
        lblBESTCOMSName.Text = "BESTCOMS-DECS400"
        lblCopyRight.Text = "Copyright © 2004 - 2017, Contoso Controls"
    End Sub
#End Region

#Region " Screen Cleanup Methods "

    Private Sub SysConfigForm_Closing(ByVal sender As Object, _
                                        ByVal e As System.ComponentModel.CancelEventArgs) _
                                        Handles Me.Closing

        Try
            ' Sets the task's stop flag instead of ending the thread directly, leaving the task to
            ' wind down on its own. Because WndProc cancels WM_CLOSE, the title-bar close does not
            ' reach this handler.
            _refreshThread.StopTask = True

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try

    End Sub

#End Region

#Region " Menu Item Event Handlers "

    Private Sub InitBaslerWebsiteLink()

        Try
            ' add a link to the company web site
            With llBaslerWebsite
                ' The link covers the whole label text, from 0 for its full length, so any click
                ' on it opens the target. Failures are ignored because the link is not needed for
                ' the screen to work.
                .Links.Add(0, .Text.Length, "http://www.vendor.example")
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub llBaslerWebsite_LinkClicked(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                            Handles llBaslerWebsite.LinkClicked

        Try
            ' open the link
            Dim target As String

            ' LinkData holds the target stored by InitBaslerWebsiteLink. Process.Start hands it to
            ' the system's default handler, and any failure is only logged.
            target = e.Link.LinkData
            If target <> Nothing Then
                Diagnostics.Process.Start(target)
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try

    End Sub

    ' picBaslerIcon_MouseMove(...)
    Private Sub picBaslerIcon_MouseMove(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles picBaslerIcon.MouseMove
        ' Only a right-button move starts the drag, and it marks the drag as coming from the logo.
        ' Any other move clears the mark, so a later drop without this drag cannot toggle test
        ' mode.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' make the DoDragDrop method blocking, this code is suspended until the drop ends
            Dim result As DragDropEffects
            _startTestMode = True
            ' DoDragDrop blocks until the drop finishes, so _startTestMode is still true when
            ' lblPCVersion_DragDrop runs.
            result = lblModel.DoDragDrop(lblModel.Text, DragDropEffects.Move)
        Else
            _startTestMode = False
        End If
    End Sub

    ' lblPCVersion_DragDrop(...)
    Private Sub lblPCVersion_DragDrop(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.DragEventArgs) _
                                      Handles lblPCVersion.DragDrop
        ' handle this event only if the user pressed the CTRL and ALT keys
        If e.KeyState = 40 Then
            ' KeyState 40 is CTRL (8) plus ALT (32) with no other key or mouse bit set. A drag
            ' started from the logo toggles test mode and shows or hides the main window's test
            ' indicators. A CTRL+ALT drop from any other source forces test mode off.
            If _startTestMode Then
                AppTest.TestMode = Not (AppTest.TestMode)
                AppObjects.AppScreens.MainMDI.lblTEST_MODE_Status.Visible = AppTest.TestMode
                AppObjects.AppScreens.MainMDI.btnTest.Visible = AppTest.TestMode
                AppObjects.AppUtils.FileIO.UpdateLog("TEST_MODE = " & AppTest.TestMode.ToString, "")
            Else
                AppTest.TestMode = False
            End If

            ' update the version info
            BuildInfo.RefreshPCVersionInfo()
            If AppObjects.AppUtils.Comm.IsConnected Then
                BuildInfo.ReadFirmwareInfo(AppObjects.AppScreens.MainMDI)
            Else
                BuildInfo.RefreshFirmwareVersionInfo("")
            End If
            BuildInfo.RefreshVersionControls()

            ' Unpauses the refresh task after the version refresh.
            RefreshThreadPauseTask = False
        End If

        ' Cleared after every drop, whether or not CTRL and ALT were held, so each gesture needs a
        ' new right-drag from the logo.
        Me._startTestMode = False

    End Sub

    ' lblPCVersion_DragEnter(...)
    Private Sub lblPCVersion_DragEnter(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DragEventArgs) _
                                       Handles lblPCVersion.DragEnter
        ' Without accepting the Move effect here the label would refuse the drop and DragDrop
        ' would never fire.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub UpdateTestWindow_Handler(ByVal Message As String) _
        Handles _refreshThread.UpdateTestWindow
        ' Passes messages raised by the refresh task on to the test window with an empty second
        ' argument.
        AppTest.UpdateTestWindow(Message, "")
    End Sub

    Private Sub cboCurrentSensing_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboCurrentSensing.SelectedIndexChanged

    End Sub

    Private Sub cboVoltageSensing_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboVoltageSensing.SelectedIndexChanged

    End Sub

    Private Sub cboStylePSSEnable_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboStylePSSEnable.SelectedIndexChanged

        ' update the Style Number PSS Enable property
        AppObjects.AppUtils.UnitStyleCodes.PSSEnableCode = cboStylePSSEnable.Items(cboStylePSSEnable.SelectedIndex)

    End Sub

    Private Sub cboStylePowerSupply_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboStylePowerSupply.SelectedIndexChanged

        ' update the Style Number Power Supply property
        AppObjects.AppUtils.UnitStyleCodes.PowerSupplyCode = cboStylePowerSupply.Items(cboStylePowerSupply.SelectedIndex)

    End Sub

    Private Sub cboStyleCTRating_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboStyleCTRating.SelectedIndexChanged

        ' update the Style Number CT Rating property
        AppObjects.AppUtils.UnitStyleCodes.CTRatingCode = cboStyleCTRating.Items(cboStyleCTRating.SelectedIndex)

    End Sub

    Private Sub cboStyleBatteryEnable_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles cboStyleBatteryEnable.SelectedIndexChanged

        ' update the Style Number Battery Enable property
        AppObjects.AppUtils.UnitStyleCodes.BatteryEnableCode = cboStyleBatteryEnable.Items(cboStyleBatteryEnable.SelectedIndex)

    End Sub

    ' llStyleNumberInfo_LinkClicked(...)
    Private Sub llStyleNumberInfo_LinkClicked(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                                Handles llStyleNumberInfo.LinkClicked
        Dim helpInfo As New HelpInfo

        ' show the UnitStyleInfo help form
        If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
            helpInfo.HelpFileName = Application.StartupPath & "\Data\UnitStyleInfoRu.rtf"
        ElseIf InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
            helpInfo.HelpFileName = Application.StartupPath & "\Data\UnitStyleInfoFr.rtf"
        Else
            helpInfo.HelpFileName = Application.StartupPath & "\Data\UnitStyleInfo.rtf"
        End If
        helpInfo.Text = MLString.ml_string(1737, "Unit Style Information")
        helpInfo.Show()

    End Sub

    ' cboFieldType_SelectedIndexChanged(...)
    Private Sub cboFieldType_SelectedIndexChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles cboFieldType.SelectedIndexChanged
        ' The index is cast directly to the field type enumeration, so index 0 maps to the enum's
        ' zero value and index 1 to the next.
        AppObjects.AppUtils.Special.HandleFieldTypeSelection(CType(cboFieldType.SelectedIndex, PID.FieldTypeValues))
    End Sub

    ' uiMeterDriver1Param_SelectedIndexChanged(...)
    Private Sub uiMeterDriver1Param_SelectedIndexChanged(ByVal sender As System.Object, _
                                                         ByVal e As System.EventArgs) _
                                                         Handles uiMeterDriver1Param.SelectedIndexChanged
        ' Skipped while the meter driver list is being rebuilt, so filling the list does not
        ' trigger min/max updates. The zero-based index is shifted to a one-based parameter
        ' number, so index 0 becomes parameter 1.
        If AppObjects.AppUtils.MeterDrivers.UpdateListFlag = False Then
            AppObjects.AppUtils.MeterDrivers.UpdateMinMax(uiMeterDriver1Param.SelectedIndex + 1, MeterDrivers.Driver.One, Not uiMeterDriver1Param.SelectedIndexRefreshed, True, True)
        End If
    End Sub

    ' uiMeterDriver2Param_SelectedIndexChanged(...)
    Private Sub uiMeterDriver2Param_SelectedIndexChanged(ByVal sender As System.Object, _
                                                         ByVal e As System.EventArgs) _
                                                         Handles uiMeterDriver2Param.SelectedIndexChanged
        If AppObjects.AppUtils.MeterDrivers.UpdateListFlag = False Then
            ' Same rule as driver 1: suppressed during list updates, and index plus one gives the
            ' parameter number for driver two.
            AppObjects.AppUtils.MeterDrivers.UpdateMinMax(uiMeterDriver2Param.SelectedIndex + 1, MeterDrivers.Driver.Two, Not uiMeterDriver2Param.SelectedIndexRefreshed, True, True)
        End If
    End Sub

    Private Sub uiExternalTracking_CheckedChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles uiExternalTracking.CheckedChanged
        ' The check box itself is passed as sender so the shared tracking code can read its state.
        AppObjects.AppUtils.Operating.ExternalTracking(sender)
    End Sub

    Private Sub chkVoltageMatchingEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkVoltageMatchingEnable.CheckedChanged

    End Sub

    Private Sub uiInternalTracking_CheckedChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles uiInternalTracking.CheckedChanged
        ' Passes -1 as the second argument together with the check box that changed.
        AppObjects.AppUtils.Operating.InternalTracking(sender, -1)
    End Sub

    Private Sub CustomComboBox1_SelectedIndexChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) _
                                                     Handles CustomComboBox1.SelectedIndexChanged
        Dim helper As SettingsAdjustForm

        ' The settings-adjust screen is fetched from the shared screen registry by its name and
        ' cast, so it must already be registered there.
        helper = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.SETADJUST)), SettingsAdjustForm)
        ' Index 0 (UF) enables the underfrequency settings; any other index, including no
        ' selection, disables them.
        If CustomComboBox1.SelectedIndex = 0 Then
            helper.UnderfrequencySettingsEnabled(True)
        Else
            helper.UnderfrequencySettingsEnabled(False)
        End If
    End Sub

    Public Sub LimiterSettings()
        Dim helper As SettingsAdjustForm

        ' Does the same as the CustomComboBox1 handler so other code can re-apply the
        ' underfrequency state without a selection change.
        helper = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.SETADJUST)), SettingsAdjustForm)
        If CustomComboBox1.SelectedIndex = 0 Then
            helper.UnderfrequencySettingsEnabled(True)
        Else
            helper.UnderfrequencySettingsEnabled(False)
        End If
    End Sub

    Public Sub EnableCTSelection()
        ' Only ever enables the CT selection; nothing in this form disables it.
        cboCTSelection.Enabled = True
    End Sub
#End Region

    Private Sub tabMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabMain.SelectedIndexChanged

    End Sub
End Class
