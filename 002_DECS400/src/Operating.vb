' Keeps the PC's view of the device's operating modes in step with device settings and with the
' meter, configuration and limiter screens. Refresh methods read a raw setting, mostly from group
' OPG, and divide it by its scale. They then cache a display string and update LEDs, labels,
' combos or checkboxes, and the cached fields fall back to "-----" while the link is down.
' Handlers work the other way: they scale a selection and write it with EditSetting or pulse it
' through DoToggle, often disabling the control until a refresh confirms the change. Parallel
' compensation, step-response mode and the status text are built from fields that earlier
' refreshes set, so those refreshes must run first.
Imports CalnoVex
Imports DECSLibrary.ApplicationUtilities
Imports DECSLibrary.Configuration

Public Class Operating

#Region " Data Members "

    ''' <summary>
    ''' Settings group that holds nearly every operating-mode parameter. DataParams indexes are
    ''' looked up inside it unless a method names _METER, _PSS or _FRONT_PANEL instead.
    ''' </summary>
    Private Const _GROUP As String = "OPG"
    ''' <summary>
    ''' Other settings groups. METER supplies PF and generator state, PSS supplies the PSS test
    ''' status, and FrontPanelLED supplies the PSS active status. Each is read at a small index
    ''' whose number also appears among the OPG indexes.
    ''' </summary>
    Private Const _METER As String = "METER"
    Private Const _PSS As String = "PSS"
    Private Const _FRONT_PANEL As String = "FrontPanelLED"

    ''' <summary>
    ''' Placeholder shown for a status while disconnected or when a reading falls outside the
    ''' expected codes. It equals each message structure's UNKNOWN text, so comparing against either
    ''' gives the same result.
    ''' </summary>
    Private Const _OFFLINE_MESSAGE As String = "-----"
    Private CtlType As ObjectType
    ''' <summary>
    ''' Display strings cached by the Refresh methods. RefreshParallelCompState,
    ''' RefreshStepResponseMode and the status-text builders read these fields instead of the
    ''' device, so their results reflect whatever the last refresh left here.
    ''' </summary>
    Private _UnitMode As String = _OFFLINE_MESSAGE
    Private _ControlMode As String = _OFFLINE_MESSAGE
    Private _OperatingMode As String = _OFFLINE_MESSAGE
    Private _ManualMode As String = _OFFLINE_MESSAGE
    Private _Preposition As String = _OFFLINE_MESSAGE
    Private _OELStyle As String = _OFFLINE_MESSAGE
    Private _UELStyle As String = _OFFLINE_MESSAGE
    Private _OELOption As String = _OFFLINE_MESSAGE
    Private _Droop As String = _OFFLINE_MESSAGE
    Private _LineDrop As String = _OFFLINE_MESSAGE
    Private _CrossCurrent As String = _OFFLINE_MESSAGE
    Private _InternalTracking As String = _OFFLINE_MESSAGE
    Private _ExternalTracking As String = _OFFLINE_MESSAGE
    Private _VoltageMatching As String = _OFFLINE_MESSAGE
    Private _LimiterMode As String = _OFFLINE_MESSAGE
    Private _PFState As String = _OFFLINE_MESSAGE
    Private _GeneratorState As String = _OFFLINE_MESSAGE
    Private _Alarms As String = _OFFLINE_MESSAGE
    Private _SystemStatus As String = _OFFLINE_MESSAGE
    ''' <summary>
    ''' Starts empty, and only RefreshSystemStatusLabels fills it. GetSystemStatusValuesOffline and
    ''' GetSystemStatusMessages split this text, so they see no real lines until that refresh has
    ''' run.
    ''' </summary>
    Private _SystemStatusLabel As String = ""
    Private _pssStatus As String = _OFFLINE_MESSAGE
    Private _pssTestStatus As String = _OFFLINE_MESSAGE
    Private _activeDecsStatus As String = _OFFLINE_MESSAGE
    Private _parallelComp As String = _OFFLINE_MESSAGE
    ''' <summary>
    ''' Derived in RefreshStepResponseMode from the cached control, manual and operating modes. It
    ''' stays Unknown until the first connected call of that method.
    ''' </summary>
    Private _stepResponseMode As StepResponseModeValues = StepResponseModeValues.Unknown

    ''' <summary>
    ''' Public constant of 16. RefreshActiveDecsState also uses it as the OPG index it reads, which
    ''' is the same number as DataParams.ACTIVE_DECS_STATUS_NDX.
    ''' </summary>
    Public Const SYSTEM_STATUS_LINE_COUNT As Integer = 16

#End Region

#Region " Constructors "

#End Region

#Region " Destructors "

#End Region

#Region " Events "

#End Region

#Region " Public Members "

#Region " Structures "
    ''' <summary>
    ''' Limiter status codes 0 to 15. The ordinals behave like a bit set with UEL = 1, OEL = 2, SCL
    ''' = 4 and VARL = 8. For example, 6 is OEL plus SCL (OEL_SCL) and 13 is VARL plus SCL plus UEL
    ''' (VARL_SCL_UEL). RefreshLimiterMode depends on this order when it matches the scaled status,
    ''' so members must not be reordered.
    ''' </summary>
    Public Enum LimiterMode
        OFF
        UEL
        OEL
        UEL_OEL
        SCL
        UEL_SCL
        OEL_SCL
        UEL_OEL_SCL
        VARL
        VARL_UEL
        VARL_OEL
        VARL_OEL_UEL
        VARL_SCL
        VARL_SCL_UEL
        VARL_SCL_OEL
        VARL_SCL_OEL_UEL
    End Enum

    ''' <summary>
    ''' Display text tables, one per status, and each UNKNOWN equals the offline placeholder.
    ''' Refresh methods assign these constants, but some code compares the cached fields against the
    ''' same text written as literals ("START", "Manual", "VAR", "PF", "On"). Changing a value here
    ''' means changing those literals too.
    ''' </summary>
    Public Structure UnitModeMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const STOP_MODE As String = "STOP"
        Const START_MODE As String = "START"
    End Structure
    Public Structure ControlModeMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const AVR As String = "AVR"
        Const Manual As String = "Manual"
        Const FCR As String = "FCR"
    End Structure

    Public Structure OperatingModeMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const OFF As String = "Off"
        Const PF As String = "PF"
        Const VAR As String = "VAR"
    End Structure

    Public Structure ManualModeMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const FCR As String = "FCR"
        Const FVR As String = "FVR"
    End Structure

    Public Structure PrepositionMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const NONE As String = "None"
        Const POS1 As String = "1"
        Const POS2 As String = "2"
    End Structure

    Public Structure ELStyleMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const SUM_POINT As String = "Summing Point"
        Const TAKEOVER As String = "Takeover"
    End Structure

    Public Structure OELOptionMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const OFFLINE As String = "Offline"
        Const ONLINE As String = "Online"
    End Structure

    Public Structure OnOffMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const OFF_STATUS As String = "Off"
        Const ON_STATUS As String = "On"
    End Structure

    ''' <summary>
    ''' Text for each LimiterMode ordinal, in the same order as the enum. OFF is shown as None
    ''' rather than Off.
    ''' </summary>
    Public Structure LimiterModeMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const OFF As String = "None"
        Const UEL As String = "UEL"
        Const OEL As String = "OEL"
        Const UEL_OEL As String = "UEL,OEL"
        Const SCL As String = "SCL"
        Const UEL_SCL As String = "UEL,SCL"
        Const OEL_SCL As String = "OEL,SCL"
        Const UEL_OEL_SCL As String = "UEL,OEL,SCL"
        Const VARL As String = "VARL"
        Const VARL_UEL As String = "VARL,UEL"
        Const VARL_OEL As String = "VARL,OEL"
        Const VARL_OEL_UEL As String = "VARL,OEL,UEL"
        Const VARL_SCL As String = "VARL,SCL"
        Const VARL_SCL_UEL As String = "VARL,SCL,UEL"
        Const VARL_SCL_OEL As String = "VARL,SCL,OEL"
        Const VARL_SCL_OEL_UEL As String = "VARL,SCL,OEL,UEL"
    End Structure

    ''' <summary>
    ''' RefreshPFState maps status 0 to LEADING and 1 to LAGGING.
    ''' </summary>
    Public Structure PFMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const LEADING As String = "Leading"
        Const LAGGING As String = "Lagging"
    End Structure

    ''' <summary>
    ''' RefreshGeneratorState maps status 0 to MOTORING and 1 to GENERATING, the reverse of the
    ''' order listed here.
    ''' </summary>
    Public Structure GeneratorMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const GENERATING As String = "Generating"
        Const MOTORING As String = "Motoring"
    End Structure

    Public Structure ActiveDecsMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const PRIMARY As String = "Primary"
        Const SECONDARY As String = "Secondary"
    End Structure

    ''' <summary>
    ''' Results of RefreshParallelCompState. OFF covers both Manual control and a disabled
    ''' compensation status, while NONE means compensation is enabled but none of its three kinds
    ''' reads On.
    ''' </summary>
    Public Structure ParallelCompMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const OFF As String = "Off"
        Const VAR As String = "VAR"
        Const PF As String = "PF"
        Const DROOP As String = "Droop"
        Const LINE_DROP As String = "Line Drop"
        Const CROSS_CURRENT As String = "Cross Current"
        Const NONE As String = "None"
    End Structure

    Public Structure EnabledDisabledMessages
        Dim Count As Integer
        Const UNKNOWN As String = "-----"
        Const DISABLED As String = "Disabled"
        Const ENABLED As String = "Enabled"
    End Structure

    ''' <summary>
    ''' Parameter indexes within a settings group, passed as strings to GetCurrent, GetScale and
    ''' EditSetting. Command indexes, which are written by a toggle or an edit, are separate from
    ''' the status indexes the refreshes read back; for example, control mode is commanded at 2 and
    ''' read at 13. PF_STATE, GEN_STATE, PSS_STATUS and PSS_TEST are used with the METER,
    ''' FrontPanelLED and PSS groups, which is why their numbers repeat OPG ones.
    ''' </summary>
    Public Structure DataParams
        Dim Count As Integer
        Const UNIT_MODE_NDX As Integer = 1
        Const UNIT_MODE_STATUS_NDX As Integer = 12
        Const CONTROL_MODE_NDX As Integer = 2
        Const CONTROL_MODE_STATUS_NDX As Integer = 13
        Const MANUAL_MODE_NDX As Integer = 51
        Const MANUAL_MODE_STATUS_NDX As Integer = 53
        Const OPERATING_MODE_NDX As Integer = 4
        Const OPERATING_MODE_READ_NDX As Integer = 25
        Const OPERATING_MODE_STATUS_NDX As Integer = 11
        Const OPERATING_MODE_SYS_STATUS_NDX As Integer = 49
        Const RAISE_NDX As Integer = 7
        Const LOWER_NDX As Integer = 8
        Const RESET_NDX As Integer = 18
        Const PREPOSITION1_NDX As Integer = 6
        Const PREPOSITION2_NDX As Integer = 26
        Const PREPOSITION_STATUS_NDX As Integer = 40
        Const OEL_STYLE_STATUS_NDX As Integer = 34
        Const UEL_STYLE_STATUS_NDX As Integer = 38
        Const OEL_OPTION_STATUS_NDX As Integer = 39
        Const OEL_ENABLE_NDX As Integer = 43
        Const UEL_ENABLE_NDX As Integer = 44
        Const SCL_ENABLE_NDX As Integer = 45
        Const DROOP_NDX As Integer = 31
        Const LINE_DROP_NDX As Integer = 32
        Const CROSS_CURRENT_NDX As Integer = 33
        Const DROOP_STATUS_NDX As Integer = 27
        Const LINE_DROP_STATUS_NDX As Integer = 28
        Const CROSS_CURRENT_STATUS_NDX As Integer = 29
        Const INT_TRACKING_NDX As Integer = 5
        Const INT_TRACKING_STATUS_NDX As Integer = 46
        Const EXT_TRACKING_NDX As Integer = 21
        Const EXT_TRACKING_ENABLED_NDX As Integer = 35
        Const EXT_TRACKING_STATUS_NDX As Integer = 47
        Const LIMITER_MODE_STATUS_NDX As Integer = 9
        Const VOLTAGE_MATCHING_NDX As Integer = 42
        Const VOLTAGE_MATCHING_STATUS_NDX As Integer = 48
        Const PF_STATE_STATUS_NDX As Integer = 1
        Const GEN_STATE_STATUS_NDX As Integer = 2
        Const PSS_STATUS_NDX As Integer = 2
        Const PSS_TEST_STATUS_NDX As Integer = 3
        Const ACTIVE_DECS_STATUS_NDX As Integer = 16
        Const PARALLEL_COMP_STATUS_NDX As Integer = 17
        Const INNER_LOOP_NDX As Integer = 50
    End Structure

    ''' <summary>
    ''' Which setpoint HandleStepResponseMode highlights. AVR_VAR and AVR_PF apply when control mode
    ''' is AVR and operating mode is VAR or PF.
    ''' </summary>
    Public Enum StepResponseModeValues
        Unknown
        AVR
        FCR
        FVR
        AVR_VAR
        AVR_PF
    End Enum
#End Region

#Region " Delegates "
    ''' <summary>
    ''' Signatures that match SetText, SetEnable and SetCboSelectedIndex, so each of those methods
    ''' can call itself again on the control's UI thread through Invoke.
    ''' </summary>
    Delegate Sub SetTextCallback(ByRef ctl As Control, ByVal txt As String)
    Delegate Sub SetEnableCallback(ByRef ctl As Object, ByVal state As Boolean)
    Delegate Sub SetValueCallback(ByRef ctl As Control, ByVal state As Boolean)
    Delegate Sub SetCboSelectedIndexCallback(ByRef ctl As ComboBox, ByVal index As Integer)
#End Region

#Region " Methods and Functions "

    ''' <summary>
    ''' Text built by the last RefreshSystemStatus call. Reading the property does not rebuild it.
    ''' </summary>
    Public ReadOnly Property SystemStatus() As String
        Get
            Return _SystemStatus
        End Get
    End Property

    ''' <summary>
    ''' Last value set by RefreshAlarms: the placeholder while offline, otherwise one description
    ''' per active alarm line, or an empty string when no alarm is set.
    ''' </summary>
    Public ReadOnly Property SystemAlarms() As String
        Get
            Return _Alarms
        End Get
    End Property

    ''' <summary>
    ''' Each read runs GetSystemStatusMessages, which rebuilds the label text first.
    ''' </summary>
    Public ReadOnly Property SystemStatusMessages() As String()
        Get
            Return GetSystemStatusMessages()
        End Get
    End Property

    ''' <summary>
    ''' Each read refreshes _SystemStatusLabel and then returns the label names one per line.
    ''' </summary>
    Public ReadOnly Property SystemStatusLabels() As String
        Get
            Return GetSystemStatusLabels()
        End Get
    End Property

    ''' <summary>
    ''' Does not refresh _SystemStatus, so callers get the values from the last RefreshSystemStatus
    ''' call.
    ''' </summary>
    Public ReadOnly Property SystemStatusValues() As String
        Get
            Return GetSystemStatusValues()
        End Get
    End Property

    ''' <summary>
    ''' Value computed by the last RefreshStepResponseMode call.
    ''' </summary>
    Public ReadOnly Property StepResponseMode() As StepResponseModeValues
        Get
            Return _stepResponseMode
        End Get
    End Property

    ''' <summary>
    ''' Cached texts that hold the placeholder until the matching refresh runs while connected.
    ''' </summary>
    Public ReadOnly Property UnitModeStatus As String
        Get
            Return _UnitMode
        End Get
    End Property

    Public ReadOnly Property ControlModeStatus As String
        Get
            Return _ControlMode
        End Get
    End Property

    Public ReadOnly Property ManualModeStatus As String
        Get
            Return _ManualMode
        End Get
    End Property

    ' Provide toggle access to frmMain.
    Public Sub Raise(ByRef sender As Object)
        ' Counts calls in progress across all invocations. If Raise is re-entered while DoToggle
        ' is running, only the outermost call writes the test-window message. The counter returns
        ' to its earlier value on exit because DoToggle handles its own exceptions.
        Static sendCount As Integer
        ' Nothing is sent or logged while disconnected.
        If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub

        sendCount += 1
        DoToggle(sender, DataParams.RAISE_NDX, True)
        If sendCount <= 1 Then
            AppTest.UpdateTestWindow("Setpoint Raised", "")
        End If
        sendCount -= 1
    End Sub

    ' Provide toggle access to frmMain.
    Public Sub Lower(ByRef sender As Object)
        ' A separate re-entry counter for Lower that works the same way as the one in Raise.
        Static sendCount As Integer
        If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub

        sendCount += 1
        DoToggle(sender, DataParams.LOWER_NDX, True)
        If sendCount <= 1 Then
            AppTest.UpdateTestWindow("Setpoint Lowered", "")
        End If
        sendCount -= 1
    End Sub

    ' Provide toggle access to frmMain.
    Public Sub Reset(ByRef sender As Object)
        ' Pulses the reset parameter. Unlike Raise and Lower, this method does not check the
        ' connection first.
        DoToggle(sender, DataParams.RESET_NDX, True)
        AppTest.UpdateTestWindow("Alarms Reset", "")
    End Sub

    ' Provide toggle access to frmMain.
    Public Sub Reset()
        ' Overload for callers without a sender. The status bar update goes through the main MDI
        ' form instead.
        DoToggle(AppScreens.MainMDI, DataParams.RESET_NDX, True)
        AppTest.UpdateTestWindow("Alarms Reset", "")
    End Sub

    ' Special toggle for Unit Mode button.
    Public Sub UnitMode(ByRef sender As Object)
        ' Defaults to Yes, so the toggle is sent without asking unless the cached unit mode is
        ' START.
        Dim result As DialogResult = DialogResult.Yes

        ' Only stopping a running unit needs confirmation. When the cached mode is STOP or the
        ' placeholder, the toggle goes out at once, and choosing No or Cancel sends nothing.
        If _UnitMode = "START" Then
            result = MessageBox.Show(MLString.ml_string(1392, "Unit is currently operating in START Mode.") & "  " & MLString.ml_string(1393, "Are you sure you want to put the Unit in STOP Mode?"), MLString.ml_string(1394, "Put Unit In STOP Mode?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        End If

        If (result = DialogResult.Yes) Then
            Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
            Dim btnUnitMode As Button = frm.btnUnitMode
            ' The button stays disabled until RefreshUnitMode sees the mode change or a run of
            ' unchanged refreshes passes. This stops repeated clicks from sending more toggles
            ' while the first is pending.
            btnUnitMode.Enabled = False
            DoToggle(sender, DataParams.UNIT_MODE_NDX, True)
        End If
    End Sub

#Region " Control Updates from PC "

    ' Invoke required or not, set the control's text property.
    Public Sub SetText(ByRef ctl As Control, ByVal txt As String)
        ' Invoke blocks until the UI thread has run this same method again. On that thread
        ' InvokeRequired is false, so the text is set directly.
        If ctl.InvokeRequired Then
            Dim args(1) As Object                                   ' The argument array.
            Dim d As New SetTextCallback(AddressOf SetText) ' Now create the delegate.
            args(0) = ctl                                           ' First argument.
            args(1) = txt                                           ' Second argument.
            ctl.Invoke(d, args)                                      ' Make the call.
        Else
            ctl.Text = txt
        End If
    End Sub

    ' Invoke required or not, set the specified control's enabled property.
    Public Sub SetEnable(ByRef ctl As Object, ByVal state As Boolean)
        ' ctl is typed Object, so InvokeRequired, Invoke and Enabled are resolved late, at run
        ' time. Any object that exposes them, such as the LED controls, can be passed.
        Dim CtlClass As System.Type = ctl.GetType

        If ctl.InvokeRequired Then
            Dim d As New SetEnableCallback(AddressOf SetEnable)    ' Now create the delegate.
            ctl.Invoke(d, New Object() {ctl, state})                ' Make the call.
        Else
            ctl.Enabled = state
        End If
    End Sub

    ''' <summary>
    ''' Same marshalling pattern as SetText, applied to a combo box's selected index.
    ''' </summary>
    Public Sub SetCboSelectedIndex(ByRef ctl As ComboBox, ByVal index As Integer)
        If ctl.InvokeRequired Then
            Dim args(1) As Object                                   ' The argument array.
            Dim d As New SetCboSelectedIndexCallback(AddressOf SetCboSelectedIndex)    ' Now create the delegate.
            args(0) = ctl                                           ' First argument.
            args(1) = index                                         ' Second argument.
            ctl.Invoke(d, args)                                     ' Make the call.
        Else
            ctl.SelectedIndex = index
        End If
    End Sub

#End Region

#Region " Refresh PC Control State From Meter "

    ''' <summary>
    ''' Reads the unit-mode status, mirrors it on the meter form's stop and start LEDs, and caches
    ''' STOP, START or the placeholder in _UnitMode. It also re-enables the unit-mode button that
    ''' UnitMode disables.
    ''' </summary>
    Public Sub RefreshUnitMode()
        ' These values persist between calls: the last mode seen and the number of refreshes since
        ' the button was last re-enabled.
        Static prevUnitMode As String
        Static unitModeCount As Integer
        Try
            With AppUtils.AppSettingsUtils
                ' The raw reading is divided by the setting's scale and converted to Integer on
                ' assignment. For example, a raw 100 with scale 100 gives 1, which is START. The
                ' value is read before the connection check but is only used when connected.
                Dim unitModeStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.UNIT_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.UNIT_MODE_STATUS_NDX))

                Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                With frm
                    Dim ledUnitModeStop As CalnoVex.led = .ledUnitStop
                    Dim ledUnitModeStart As CalnoVex.led = .ledUnitStart

                    Dim btnUnitMode As Button = .btnUnitMode
                    ' Offline: both LEDs go off, the stop LED is disabled and the cache is reset.
                    ' The button is left as it is.
                    If Not AppUtils.Comm.IsConnected Then
                        ledUnitModeStop.Value = False
                        ledUnitModeStart.Value = False
                        SetEnable(ledUnitModeStop, False)
                        _UnitMode = _OFFLINE_MESSAGE
                        Exit Sub
                    End If

                    Select Case unitModeStatus
                        Case 0
                            ledUnitModeStop.Value = True
                            ledUnitModeStart.Value = False
                            _UnitMode = "STOP"

                        Case 1
                            ledUnitModeStop.Value = False
                            ledUnitModeStart.Value = True
                            _UnitMode = "START"

                        ' Codes other than 0 or 1 leave the LEDs unchanged but still go through
                        ' the change check below.
                        Case Else
                            _UnitMode = _OFFLINE_MESSAGE
                    End Select

                    ' A mode change re-enables the button at once and logs it. Otherwise the
                    ' counter acts as a timeout: it is 1 after a change and the test passes once
                    ' it exceeds 10. So the button is re-enabled on the eleventh unchanged refresh
                    ' even if the toggle had no visible effect.
                    If prevUnitMode <> _UnitMode Then
                        prevUnitMode = _UnitMode
                        unitModeCount = 0
                        SetEnable(btnUnitMode, True)

                        AppTest.UpdateTestWindow("Unit Mode = " & _UnitMode)
                    Else
                        If unitModeCount > 10 Then
                            unitModeCount = 0
                            SetEnable(btnUnitMode, True)
                        End If
                    End If
                    unitModeCount += 1
                End With
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the control-mode selection with EditSetting rather than a toggle. Combo index i
    ''' becomes (i + 1) times the scale. With a scale of 100, index 0 gives 100, index 1 gives 200
    ''' and index 2 gives 300, which is then replaced by 500.
    ''' </summary>
    Public Sub ControlMode_CC4(ByRef sender As Object)
        Try
            Dim cboControlMode As ComboBox
            Dim ParentForm As System.Windows.Forms.Form
            Dim UserSelection As Integer

            ' sender must be a combo inside a child form, because the parent form receives the
            ' status-bar description. Any exception is logged and not rethrown.
            ParentForm = sender.FindForm.ParentForm
            cboControlMode = sender
            UserSelection = (cboControlMode.SelectedIndex + 1) * AppUtils.AppSettingsUtils.GetScale(_GROUP, CStr(DataParams.CONTROL_MODE_NDX))
            If UserSelection = 300 Then UserSelection = 500
            AppUtils.Comm.EditSetting(_GROUP, CStr(DataParams.CONTROL_MODE_NDX), "", UserSelection.ToString)
            AppUtils.WriteMessageToStatusBar(ParentForm, AppUtils.AppSettingsUtils.GetDescription(_GROUP, CStr(DataParams.CONTROL_MODE_NDX)))
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the scaled choice ((index + 1) times scale) as the current control-mode command
    ''' value, then passes it to SendControlMode. That method only pulses the device when the value
    ''' differs from the status reading.
    ''' </summary>
    Public Sub ControlMode(ByRef sender As Object)
        With AppUtils.AppSettingsUtils
            Dim cboControlMode As ComboBox = sender
            Dim UserSelection As Integer = (cboControlMode.SelectedIndex + 1) * .GetScale(_GROUP, CStr(DataParams.CONTROL_MODE_NDX))
            .SetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_NDX), UserSelection)

            SendControlMode(UserSelection)
        End With
    End Sub

    ''' <summary>
    ''' Compares the scaled selection with the raw control-mode status (status index 13, not command
    ''' index 2). If they differ, the meter combo is disabled and the command parameter is pulsed
    ''' with DoToggle. RefreshControlMode brings the combo back when it sees the mode change or when
    ''' its timeout runs out. Equal values send nothing.
    ''' </summary>
    Public Sub SendControlMode(ByVal p_UserSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Dim CurrentControlMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_STATUS_NDX))
        If p_UserSelection <> CurrentControlMode Then
            Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
            Dim cboControlMode As CalnoVex.CustomComboBox = frm.cboControlMode
            SetEnable(cboControlMode, False)
            DoToggle(AppScreens.MainMDI, DataParams.CONTROL_MODE_NDX, True)
        End If
    End Sub

    ''' <summary>
    ''' Variant that writes the requested value directly and passes the current command value as the
    ''' old value. The test uses the raw status reading, so choosing the mode already in effect
    ''' sends nothing.
    ''' </summary>
    Public Sub SendControlMode_CC4(ByVal p_UserSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub
        Dim CurrentControlMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_NDX))
        Dim CurrentControlModeStatus As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_STATUS_NDX))
        If p_UserSelection <> CurrentControlModeStatus Then
            Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
            AppUtils.Comm.EditSetting(_GROUP, CStr(DataParams.CONTROL_MODE_NDX), CStr(CurrentControlMode), CStr(p_UserSelection))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for operating mode: the request is compared with read-back index 25 and, if
    ''' different, written to command index 4 with its current value as the old value.
    ''' </summary>
    Public Sub SendOperatingMode(ByVal p_UserSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Dim CurrentOpMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.OPERATING_MODE_NDX))
        Dim CurrentOpModeRead As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.OPERATING_MODE_READ_NDX))
        If p_UserSelection <> CurrentOpModeRead Then
            Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
            AppUtils.Comm.EditSetting(_GROUP, CStr(DataParams.OPERATING_MODE_NDX), CStr(CurrentOpMode), CStr(p_UserSelection))
        End If
    End Sub

    ' Invoke required or not, refresh Control Mode readings and controls.
    Public Sub RefreshControlMode(Optional ByVal p_RefreshControl As Boolean = False)
        ' Reads the control-mode status (1 is Manual, 2 is AVR), drives the meter form's two LEDs
        ' and caches the text. It also re-enables the combo that SendControlMode disabled, using
        ' the same change-or-timeout counter as RefreshUnitMode.
        Static prevControlMode As String
        Static controlModeCount As Integer
        Try
            With AppUtils.AppSettingsUtils
                Dim controlModeStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.CONTROL_MODE_STATUS_NDX))
                Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim cboControlMode As ComboBox = frm.cboControlMode
                Dim ledControlManual As CalnoVex.led = frm.ledControlManual
                Dim ledControlAVR As CalnoVex.led = frm.ledControlAVR

                ' Offline, the combo is enabled for editing and its selection is restored from the
                ' stored command value as value / scale - 1; for example, 200 / 100 - 1 = 1, which
                ' is AVR. The restore is skipped while the focused control's name contains
                ' ControlMode, so a choice in progress is not overwritten.
                If Not AppUtils.Comm.IsConnected Then
                    SetEnable(cboControlMode, True)
                    ledControlManual.Value = False
                    ledControlAVR.Value = False
                    _ControlMode = _OFFLINE_MESSAGE

                    If InStr(AppUtils.Control.FocusedControl.Name, "ControlMode") > 0 Then
                        Exit Sub
                    End If

                    Dim UserSelection As Integer = .GetCurrent(_GROUP, CStr(DataParams.CONTROL_MODE_NDX)) / .GetScale(_GROUP, CStr(DataParams.CONTROL_MODE_NDX))
                    SetCboSelectedIndex(cboControlMode, UserSelection - 1)

                    Exit Sub
                End If

                Select Case controlModeStatus
                    Case 1
                        ledControlManual.Value = True
                        ledControlAVR.Value = False
                        _ControlMode = "Manual"

                    Case 2
                        ledControlManual.Value = False
                        ledControlAVR.Value = True
                        _ControlMode = "AVR"

                    ' An unexpected status returns before the combo or the counters change.
                    Case Else
                        _ControlMode = _OFFLINE_MESSAGE
                        Exit Sub
                End Select

                ' The fifth dot-separated field of FIRMWARE setting 2 is parsed as the revision. A
                ' shorter string or a non-numeric field throws, and the Catch below logs it and
                ' ends the refresh.
                Dim myFirmware As String() = AppUtils.Settings.Item("FIRMWARE").Item("2").Current.Split("."c)
                Dim revLevel As Integer = CInt(myFirmware(4))
                ' On revision 4 or later with p_RefreshControl set, the combo follows the device:
                ' status 1 selects index 0 and status 2 selects index 1. This matches the (index +
                ' 1) scaling used in ControlMode.
                If revLevel > 3 AndAlso p_RefreshControl Then
                    cboControlMode.SelectedIndex = controlModeStatus - 1
                End If

                If prevControlMode <> _ControlMode Then
                    prevControlMode = _ControlMode
                    controlModeCount = 0
                    SetEnable(cboControlMode, True)

                    AppTest.UpdateTestWindow(_ControlMode & " Mode")
                Else
                    If controlModeCount > 10 Then
                        controlModeCount = 0
                        SetEnable(cboControlMode, True)
                    End If
                End If
                controlModeCount += 1
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' The manual-mode combo index is scaled without the +1 used for control mode, so index 0
    ''' stores 0 and index 1 stores one scale unit. RefreshManualMode maps status 0 to FVR and 1 to
    ''' FCR, matching those indexes.
    ''' </summary>
    Public Sub ManualMode(ByRef sender As Object)
        With AppUtils.AppSettingsUtils
            Dim cboManualMode As ComboBox = sender
            Dim UserSelection As Integer = cboManualMode.SelectedIndex * .GetScale(_GROUP, CStr(DataParams.MANUAL_MODE_NDX))
            .SetCurrent(_GROUP, CStr(DataParams.MANUAL_MODE_NDX), UserSelection)

            SendManualMode(UserSelection)
        End With
    End Sub

    ''' <summary>
    ''' Compares the scaled request with the raw manual-mode status. If they differ, the meter combo
    ''' is disabled and the command parameter is pulsed, and RefreshManualMode later re-enables the
    ''' combo.
    ''' </summary>
    Public Sub SendManualMode(ByVal p_UserSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        With AppUtils.AppSettingsUtils
            Dim CurrentManualMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.MANUAL_MODE_STATUS_NDX))
            If p_UserSelection <> CurrentManualMode Then
                Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim cboManualMode As CalnoVex.CustomComboBox = frm.cboManualMode
                SetEnable(cboManualMode, False)
                DoToggle(AppScreens.MainMDI, DataParams.MANUAL_MODE_NDX, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' CheckState Unchecked is 0 and Checked is 1, so the stored value is 0 or one scale unit. An
    ''' Indeterminate state, value 2, would store twice the scale.
    ''' </summary>
    Public Sub InternalTracking(ByRef sender As Object, Optional ByVal selection As Integer = -1)
        With AppUtils.AppSettingsUtils
            Dim cbo As CalnoVex.ToggleCheckBox = sender
            Dim UserSelection As Integer = cbo.CheckState * .GetScale(_GROUP, CStr(DataParams.INT_TRACKING_NDX))
            .SetCurrent(_GROUP, CStr(DataParams.INT_TRACKING_NDX), UserSelection)

            SendInternalTracking(UserSelection)
        End With
    End Sub

    ''' <summary>
    ''' Pulses the tracking parameter only when the request differs from the raw status at index 46.
    ''' Nothing is disabled here, and RefreshInternalTracking enables the checkbox on each valid
    ''' connected call.
    ''' </summary>
    Public Sub SendInternalTracking(ByVal userSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Dim CurrentEnableMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.INT_TRACKING_STATUS_NDX))
        If userSelection <> CurrentEnableMode Then
            Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
            DoToggle(AppScreens.MainMDI, DataParams.INT_TRACKING_NDX, True)
        End If
    End Sub

    ' Invoke required or not, refresh Internal Tracking readings and controls.
    Public Sub RefreshInternalTracking(Optional ByVal refreshControl As Boolean = False)
        ' Reads the internal-tracking status (0 Off, 1 On) and shows it on the meter form label.
        ' When refreshControl is set, it also copies the status into the configuration form's
        ' checkbox. While disconnected, the checkbox is instead restored from the stored command
        ' value that InternalTracking saved, and the label shows the placeholder.
        Try
            With AppUtils.AppSettingsUtils
                Dim internalMode As Integer = .GetCurrent(_GROUP, CStr(DataParams.INT_TRACKING_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.INT_TRACKING_STATUS_NDX))

                Dim frmSysConfig As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim frmMeter As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim cb As CalnoVex.ToggleCheckBox = frmSysConfig.uiInternalTracking
                Dim lbl As Label = frmMeter.uiInternalTracking
                If Not AppUtils.Comm.IsConnected Then
                    _InternalTracking = _OFFLINE_MESSAGE
                    Dim UserSelection As Integer = .GetCurrent(_GROUP, CStr(DataParams.INT_TRACKING_NDX)) / .GetScale(_GROUP, CStr(DataParams.INT_TRACKING_NDX))
                    cb.Enabled = True
                    cb.CheckState = UserSelection
                    SetText(lbl, _InternalTracking)
                    Exit Sub
                End If

                ' An unexpected code caches the placeholder and returns before the label or
                ' checkbox is touched, so both keep their previous contents.
                Select Case internalMode
                    Case 0
                        _InternalTracking = OnOffMessages.OFF_STATUS

                    Case 1
                        _InternalTracking = OnOffMessages.ON_STATUS

                    Case Else
                        _InternalTracking = _OFFLINE_MESSAGE
                        Exit Sub
                End Select
                SetText(lbl, _InternalTracking)

                If refreshControl Then
                    cb.CheckState = internalMode
                    AppTest.UpdateTestWindow("Internal Tracking Mode " & _InternalTracking)
                End If
                ' Enabled on every connected refresh that has a valid code, whether or not the
                ' checkbox state was updated.
                cb.Enabled = True
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Same scaling as InternalTracking: the checkbox state times the scale of index 21, stored and
    ''' then sent.
    ''' </summary>
    Public Sub ExternalTracking(ByRef sender As Object)
        With AppUtils.AppSettingsUtils
            Dim cbo As CalnoVex.ToggleCheckBox = sender
            Dim UserSelection As Integer = cbo.CheckState * .GetScale(_GROUP, CStr(DataParams.EXT_TRACKING_NDX))
            .SetCurrent(_GROUP, CStr(DataParams.EXT_TRACKING_NDX), UserSelection)

            SendExternalTracking(UserSelection)
        End With
    End Sub

    ''' <summary>
    ''' Pulses index 21 only when the request differs from the raw status at index 47.
    ''' </summary>
    Public Sub SendExternalTracking(ByVal p_UserSelection As Integer)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Dim CurrentEnableMode As Integer = AppUtils.AppSettingsUtils.GetCurrent(_GROUP, CStr(DataParams.EXT_TRACKING_STATUS_NDX))
        If p_UserSelection <> CurrentEnableMode Then
            Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
            DoToggle(AppScreens.MainMDI, DataParams.EXT_TRACKING_NDX, True)
        End If
    End Sub

    ' Invoke required or not, refresh External Tracking readings and controls.
    Public Sub RefreshExternalTracking(Optional ByVal refreshControl As Boolean = False)
        ' Mirror of RefreshInternalTracking for external tracking. Status index 47 drives the
        ' meter label and, with refreshControl, the configuration checkbox. Offline, the checkbox
        ' is rebuilt from stored command index 21.
        Try
            With AppUtils.AppSettingsUtils
                Dim extMode As Integer = .GetCurrent(_GROUP, CStr(DataParams.EXT_TRACKING_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.EXT_TRACKING_STATUS_NDX))

                Dim frmSysConfig As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim frmMeter As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim cb As CalnoVex.ToggleCheckBox = frmSysConfig.uiExternalTracking
                Dim lbl As Label = frmMeter.uiExternalTracking
                If Not AppUtils.Comm.IsConnected Then
                    _ExternalTracking = _OFFLINE_MESSAGE
                    Dim UserSelection As Integer = .GetCurrent(_GROUP, CStr(DataParams.EXT_TRACKING_NDX)) / .GetScale(_GROUP, CStr(DataParams.EXT_TRACKING_NDX))
                    SetEnable(cb, True)
                    cb.CheckState = UserSelection
                    SetText(lbl, _ExternalTracking)
                    Exit Sub
                End If

                Select Case extMode
                    Case 0
                        _ExternalTracking = OnOffMessages.OFF_STATUS

                    Case 1
                        _ExternalTracking = OnOffMessages.ON_STATUS

                    Case Else
                        _ExternalTracking = _OFFLINE_MESSAGE
                        Exit Sub
                End Select
                SetText(lbl, _ExternalTracking)

                If refreshControl Then
                    cb.CheckState = extMode
                    AppTest.UpdateTestWindow("External Tracking Mode " & _ExternalTracking)
                End If
                cb.Enabled = True
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' The combo index times the scale is written to the operating-mode command with an empty old
    ''' value; with scale 100, index 2 sends 200. Exceptions, including a sender that is not a combo
    ''' in a child form, are logged and not rethrown.
    ''' </summary>
    Public Sub OperatingMode(ByRef sender As Object)
        Try
            Dim frmP As System.Windows.Forms.Form = sender.FindForm.ParentForm
            Dim cboOpMode As ComboBox = sender
            Dim UserSelection As Integer = cboOpMode.SelectedIndex * AppUtils.AppSettingsUtils.GetScale(_GROUP, CStr(DataParams.OPERATING_MODE_NDX))
            AppUtils.Comm.EditSetting(_GROUP, CStr(DataParams.OPERATING_MODE_NDX), "", UserSelection.ToString)
            AppUtils.WriteMessageToStatusBar(frmP, AppUtils.AppSettingsUtils.GetDescription(_GROUP, CStr(DataParams.OPERATING_MODE_NDX)))
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Invoke required or not, refresh Operating Mode readings and controls.
    Public Sub RefreshOperatingMode(Optional ByVal refreshControl As Boolean = False)
        ' Only the last logged mode persists here, because operating mode has no button or combo
        ' to re-enable.
        Static prevOperatingMode As String
        Try
            With AppUtils.AppSettingsUtils
                ' Status 0 is Off, 1 is PF and 2 is VAR. RefreshOperatingControl uses the same
                ' numbers as the combo index.
                Dim OpMode As Integer = .GetCurrent(_GROUP, CStr(DataParams.OPERATING_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.OPERATING_MODE_STATUS_NDX))

                Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim ledOperatingModeOff As CalnoVex.led = frm.ledOperatingOff
                Dim ledOperatingModePF As CalnoVex.led = frm.ledOperatingPF
                Dim ledOperatingModeVAR As CalnoVex.led = frm.ledOperatingVAR

                If Not AppUtils.Comm.IsConnected Then
                    ledOperatingModeOff.Value = False
                    ledOperatingModePF.Value = False
                    ledOperatingModeVAR.Value = False
                    _OperatingMode = _OFFLINE_MESSAGE
                    Exit Sub
                End If

                Select Case OpMode
                    Case 0
                        ledOperatingModeOff.Value = True
                        ledOperatingModePF.Value = False
                        ledOperatingModeVAR.Value = False
                        _OperatingMode = "Off"

                    Case 1
                        ledOperatingModeOff.Value = False
                        ledOperatingModePF.Value = True
                        ledOperatingModeVAR.Value = False
                        _OperatingMode = "PF"

                    Case 2
                        ledOperatingModeOff.Value = False
                        ledOperatingModePF.Value = False
                        ledOperatingModeVAR.Value = True
                        _OperatingMode = "VAR"

                    Case Else
                        _OperatingMode = _OFFLINE_MESSAGE
                        Exit Sub
                End Select

                ' Copies the device's state into the stored operating-mode command value and into
                ' the combo.
                If refreshControl Then
                    RefreshOperatingControl(OpMode)
                End If

                ' The test window gets a line only when the mode text changes, not on every
                ' refresh.
                If prevOperatingMode <> _OperatingMode Then
                    prevOperatingMode = _OperatingMode
                    AppTest.UpdateTestWindow("Operating Mode = " & _OperatingMode)
                End If

            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Manual-mode status is shown only when connected to firmware whose fifth dot-separated
    ''' version field is above 3. On older firmware the connected path changes nothing here. When
    ''' disconnected, the second block runs instead.
    ''' </summary>
    Public Sub RefreshManualMode(Optional ByVal refreshControl As Boolean = False)
        Static prevManualMode As String
        Static manualModeCount As Integer
        Dim firmwareMajorVersion As String()
        Dim revLevel As Integer

        Try

            If AppUtils.Comm.IsConnected Then
                ' A version string with fewer than five fields, or a non-numeric fifth field,
                ' throws here. The Catch logs it and skips the rest of the refresh.
                firmwareMajorVersion = AppUtils.Settings.Item("FIRMWARE").Item("2").Current.Split("."c)
                revLevel = CInt(firmwareMajorVersion(4))
                If revLevel > 3 Then
                    Dim manualModeStatus As Integer
                    With AppUtils.AppSettingsUtils
                        manualModeStatus = .GetCurrent(_GROUP, CStr(DataParams.MANUAL_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.MANUAL_MODE_STATUS_NDX))
                        Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                        Dim cboManualMode As ComboBox = frm.cboManualMode
                        Dim ledManualControlModeFCR As CalnoVex.led = frm.ledControlFCR
                        Dim ledManualControlModeFVR As CalnoVex.led = frm.ledControlFVR

                        If Not AppUtils.Comm.IsConnected AndAlso Not AppUtils.Comm.IsConnected Then
                            SetEnable(cboManualMode, True)
                            ledManualControlModeFCR.Value = False
                            ledManualControlModeFVR.Value = False
                            _ManualMode = _OFFLINE_MESSAGE

                            If InStr(AppUtils.Control.FocusedControl.Name, "ManualMode") > 0 Then
                                Exit Sub
                            End If

                            Dim UserSelection As Integer = .GetCurrent(_GROUP, CStr(DataParams.MANUAL_MODE_NDX)) / .GetScale(_GROUP, CStr(DataParams.MANUAL_MODE_NDX))
                            SetCboSelectedIndex(cboManualMode, 1)

                            Exit Sub
                        End If

                        ' Status 1 is FCR and 0 is FVR, so the combo index assigned below uses the
                        ' same numbers: index 0 is FVR and index 1 is FCR.
                        Select Case manualModeStatus
                            Case 1
                                ledManualControlModeFCR.Value = True
                                ledManualControlModeFVR.Value = False
                                _ManualMode = "FCR"

                            Case 0
                                ledManualControlModeFCR.Value = False
                                ledManualControlModeFVR.Value = True
                                _ManualMode = "FVR"

                            Case Else
                                _ManualMode = _OFFLINE_MESSAGE
                                Exit Sub
                        End Select

                        If refreshControl Then
                            cboManualMode.SelectedIndex = manualModeStatus
                        End If

                        ' Same change-or-timeout logic as RefreshUnitMode. The combo disabled by
                        ' SendManualMode comes back on a mode change or on the eleventh unchanged
                        ' refresh. The connected and offline blocks share the static counters.
                        If prevManualMode <> _ManualMode Then
                            prevManualMode = _ManualMode
                            manualModeCount = 0
                            SetEnable(cboManualMode, True)

                            AppTest.UpdateTestWindow(_ManualMode & " Mode")
                        Else
                            If manualModeCount > 10 Then
                                manualModeCount = 0
                                SetEnable(cboManualMode, True)
                            End If
                        End If
                        manualModeCount += 1

                    End With
                End If

            End If

            ' While the link is still down at the inner test, this block enables the combo, turns
            ' both LEDs off, caches the placeholder and returns.
            If Not AppUtils.Comm.IsConnected Then
                With AppUtils.AppSettingsUtils
                    Dim manualModeStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.MANUAL_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.MANUAL_MODE_STATUS_NDX))

                    Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                    Dim cboManualMode As ComboBox = frm.cboManualMode
                    Dim ledManualControlModeFCR As CalnoVex.led = frm.ledControlFCR
                    Dim ledManualControlModeFVR As CalnoVex.led = frm.ledControlFVR

                    If Not AppUtils.Comm.IsConnected AndAlso Not AppUtils.Comm.IsConnected Then
                        SetEnable(cboManualMode, True)
                        ledManualControlModeFCR.Value = False
                        ledManualControlModeFVR.Value = False
                        _ManualMode = _OFFLINE_MESSAGE
                        Exit Sub
                    End If

                    Select Case manualModeStatus
                        Case 1
                            ledManualControlModeFCR.Value = True
                            ledManualControlModeFVR.Value = False
                            _ManualMode = "FCR"

                        Case 0
                            ledManualControlModeFCR.Value = False
                            ledManualControlModeFVR.Value = True
                            _ManualMode = "FVR"

                        Case Else
                            _ManualMode = _OFFLINE_MESSAGE
                            Exit Sub
                    End Select

                    If refreshControl Then
                        cboManualMode.SelectedIndex = manualModeStatus
                    End If

                    If prevManualMode <> _ManualMode Then
                        prevManualMode = _ManualMode
                        manualModeCount = 0
                        SetEnable(cboManualMode, True)

                        AppTest.UpdateTestWindow(_ManualMode & " Mode")
                    Else
                        If manualModeCount > 10 Then
                            manualModeCount = 0
                            SetEnable(cboManualMode, True)
                        End If
                    End If
                    manualModeCount += 1

                End With
            End If

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes status times scale into the stored operating-mode command value and selects the
    ''' matching combo index. For example, status 2 (VAR) with scale 100 stores 200 and selects
    ''' index 2.
    ''' </summary>
    Private Sub RefreshOperatingControl(ByVal p_Status As Integer)
        Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
        Dim cboOperatingMode As ComboBox = frm.cboOperatingMode

        With AppUtils.AppSettingsUtils
            Dim scale As Integer = .GetScale(_GROUP, CStr(DataParams.OPERATING_MODE_NDX))
            .SetCurrent(_GROUP, CStr(DataParams.OPERATING_MODE_NDX), p_Status * scale)
        End With
        cboOperatingMode.SelectedIndex = p_Status
    End Sub

    ''' <summary>
    ''' Disables the meter button before pulsing preposition 1. RefreshPrePosition re-enables both
    ''' buttons on its next connected call.
    ''' </summary>
    Public Sub PrePosition1(ByRef sender As Object)
        Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
        Dim btnPrePosition1 As Button = frm.btnPrePosition1
        btnPrePosition1.Enabled = False
        DoToggle(sender, DataParams.PREPOSITION1_NDX, True)
    End Sub

    ''' <summary>
    ''' Same as PrePosition1, for the second preposition parameter and button.
    ''' </summary>
    Public Sub PrePosition2(ByRef sender As Object)
        Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
        Dim btnPrePosition2 As Button = frm.btnPrePosition2
        btnPrePosition2.Enabled = False
        DoToggle(sender, DataParams.PREPOSITION2_NDX, True)
    End Sub

    ' Invoke required or not, refresh Preposition readings and controls.
    Public Sub RefreshPrePosition()
        ' Status 0 means neither preposition, 1 means the first and 2 the second, so at most one
        ' LED is lit. Offline, both LEDs go dark and both buttons are disabled, so no preposition
        ' can be requested without a link.
        Try
            Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
            Dim ledPrePosition1 As CalnoVex.led = frm.ledPrePosition1
            Dim ledPrePosition2 As CalnoVex.led = frm.ledPrePosition2
            Dim btnPrePosition1 As Button = frm.btnPrePosition1
            Dim btnPrePosition2 As Button = frm.btnPrePosition2

            If Not AppUtils.Comm.IsConnected Then
                ledPrePosition1.Value = False
                ledPrePosition2.Value = False
                SetEnable(btnPrePosition1, False)
                SetEnable(btnPrePosition2, False)
                _Preposition = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Dim Preposition As Integer = .GetCurrent(_GROUP, CStr(DataParams.PREPOSITION_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.PREPOSITION_STATUS_NDX))
                Select Case Preposition
                    Case 0
                        ledPrePosition1.Value = False
                        ledPrePosition2.Value = False
                        _Preposition = PrepositionMessages.NONE

                    Case 1
                        ledPrePosition1.Value = True
                        ledPrePosition2.Value = False
                        _Preposition = PrepositionMessages.POS1

                    Case 2
                        ledPrePosition1.Value = False
                        ledPrePosition2.Value = True
                        _Preposition = PrepositionMessages.POS2

                    ' An unknown code leaves the LEDs as they were but still re-enables the
                    ' buttons below.
                    Case Else
                        _Preposition = _OFFLINE_MESSAGE
                End Select

                SetEnable(btnPrePosition1, True)
                SetEnable(btnPrePosition2, True)
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Refresh the OEL style reading.
    Public Sub RefreshOELStyle()
        ' Caches the OEL style text. CInt rounds the quotient to the nearest whole code (ties go
        ' to the even number) before matching 0 to Summing Point and 1 to Takeover.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _OELStyle = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Select Case CInt(.GetCurrent(_GROUP, CStr(DataParams.OEL_STYLE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.OEL_STYLE_STATUS_NDX)))
                    Case 0
                        _OELStyle = ELStyleMessages.SUM_POINT

                    Case 1
                        _OELStyle = ELStyleMessages.TAKEOVER

                    Case Else
                        _OELStyle = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Refresh the UEL style reading.
    Public Sub RefreshUELStyle()
        ' Same mapping as RefreshOELStyle, applied to the UEL style status at index 38.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _UELStyle = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Select Case CInt(.GetCurrent(_GROUP, CStr(DataParams.UEL_STYLE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.UEL_STYLE_STATUS_NDX)))
                    Case 0
                        _UELStyle = ELStyleMessages.SUM_POINT

                    Case 1
                        _UELStyle = ELStyleMessages.TAKEOVER

                    Case Else
                        _UELStyle = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Refresh the OEL option reading.
    Public Sub RefreshOELOption()
        ' Status 0 is shown as Offline and 1 as Online. The disconnected placeholder is the
        ' separate dashed text.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _OELOption = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Select Case CInt(.GetCurrent(_GROUP, CStr(DataParams.OEL_OPTION_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.OEL_OPTION_STATUS_NDX)))
                    Case 0
                        _OELOption = OELOptionMessages.OFFLINE

                    Case 1
                        _OELOption = OELOptionMessages.ONLINE

                    Case Else
                        _OELOption = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Invoke required or not, refresh Limiter Mode readings and controls.
    Public Sub RefreshLimiterMode(Optional ByVal p_RefreshControls As Boolean = False)
        ' Turns the scaled limiter status into its comma-separated text through the LimiterMode
        ' ordinals. With p_RefreshControls set, the limiter form's checkboxes are updated too,
        ' even when the code was unknown.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _LimiterMode = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                ' Worked example: a quotient of 5 matches LimiterMode.UEL_SCL and caches
                ' "UEL,SCL". A quotient of 16 or more falls through to the placeholder.
                Dim LimiterStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.LIMITER_MODE_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.LIMITER_MODE_STATUS_NDX))
                Select Case LimiterStatus
                    Case LimiterMode.OFF
                        _LimiterMode = LimiterModeMessages.OFF

                    Case LimiterMode.UEL
                        _LimiterMode = LimiterModeMessages.UEL

                    Case LimiterMode.OEL
                        _LimiterMode = LimiterModeMessages.OEL

                    Case LimiterMode.UEL_OEL
                        _LimiterMode = LimiterModeMessages.UEL_OEL

                    Case LimiterMode.SCL
                        _LimiterMode = LimiterModeMessages.SCL

                    Case LimiterMode.UEL_SCL
                        _LimiterMode = LimiterModeMessages.UEL_SCL

                    Case LimiterMode.OEL_SCL
                        _LimiterMode = LimiterModeMessages.OEL_SCL

                    Case LimiterMode.UEL_OEL_SCL
                        _LimiterMode = LimiterModeMessages.UEL_OEL_SCL

                    Case LimiterMode.VARL
                        _LimiterMode = LimiterModeMessages.VARL

                    Case LimiterMode.VARL_UEL
                        _LimiterMode = LimiterModeMessages.VARL_UEL

                    Case LimiterMode.VARL_OEL
                        _LimiterMode = LimiterModeMessages.VARL_OEL

                    Case LimiterMode.VARL_OEL_UEL
                        _LimiterMode = LimiterModeMessages.VARL_OEL_UEL

                    Case LimiterMode.VARL_SCL
                        _LimiterMode = LimiterModeMessages.VARL_SCL

                    Case LimiterMode.VARL_SCL_UEL
                        _LimiterMode = LimiterModeMessages.VARL_SCL_UEL

                    Case LimiterMode.VARL_SCL_OEL
                        _LimiterMode = LimiterModeMessages.VARL_SCL_OEL

                    Case LimiterMode.VARL_SCL_OEL_UEL
                        _LimiterMode = LimiterModeMessages.VARL_SCL_OEL_UEL

                    Case Else
                        _LimiterMode = _OFFLINE_MESSAGE
                End Select

                If p_RefreshControls Then
                    RefreshLimiterControls(LimiterStatus)
                End If
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Refresh Limiter inputs configuration with measured parameter.
    Private Sub RefreshLimiterControls(ByVal p_LimiterStatus As Integer)
        ' Checkbox states come from the separate OEL, UEL and SCL enable settings (indexes 43 to
        ' 45). Each box is checked when its raw value is nonzero and unchecked when it is zero.
        Dim frm As DECS400.LimiterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.LIMITERS))

        With AppUtils.AppSettingsUtils
            If .GetCurrent(_GROUP, CStr(DataParams.OEL_ENABLE_NDX)) <> 0 Then
                frm.chkOEL.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                frm.chkOEL.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            If .GetCurrent(_GROUP, CStr(DataParams.UEL_ENABLE_NDX)) <> 0 Then
                frm.chkUEL.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                frm.chkUEL.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            If .GetCurrent(_GROUP, CStr(DataParams.SCL_ENABLE_NDX)) <> 0 Then
                frm.chkSCL.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                frm.chkSCL.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End With
    End Sub

    ' Invoke required or not, refresh Droop readings and controls.
    Public Sub RefreshDroop(Optional ByVal p_RefreshControl As Boolean = False)
        ' Caches the droop status (0 Off, 1 On). With p_RefreshControl set, it also sets the
        ' configuration form's first custom checkbox from the droop command value at index 31. An
        ' unknown status returns before the command value is read.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _Droop = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Dim DroopStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.DROOP_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.DROOP_STATUS_NDX))
                Select Case DroopStatus
                    Case 0
                        _Droop = OnOffMessages.OFF_STATUS

                    Case 1
                        _Droop = OnOffMessages.ON_STATUS

                    Case Else
                        _Droop = _OFFLINE_MESSAGE
                        Exit Sub
                End Select
                Dim value As Integer = .GetCurrent(_GROUP, CStr(DataParams.DROOP_NDX)) / .GetScale(_GROUP, CStr(DataParams.DROOP_NDX))

                Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim chk As CalnoVex.CustomCheckBox = frm.CustomCheckBox1
                If p_RefreshControl Then
                    chk.CheckState = value
                End If
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Invoke required or not, refresh Line Drop readings and controls.
    Public Sub RefreshLineDrop(Optional ByVal p_RefreshControl As Boolean = False)
        ' Unlike RefreshDroop, an unknown line-drop status does not return early. The checkbox can
        ' still be refreshed from command index 32 while the cache shows the placeholder.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _LineDrop = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Dim LineDropStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.LINE_DROP_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.LINE_DROP_STATUS_NDX))
                Dim value As Integer = .GetCurrent(_GROUP, CStr(DataParams.LINE_DROP_NDX)) / .GetScale(_GROUP, CStr(DataParams.LINE_DROP_NDX))

                Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim chk As CalnoVex.CustomCheckBox = frm.CustomCheckBox2
                Select Case LineDropStatus
                    Case 0
                        _LineDrop = OnOffMessages.OFF_STATUS

                    Case 1
                        _LineDrop = OnOffMessages.ON_STATUS

                    Case Else
                        _LineDrop = _OFFLINE_MESSAGE

                End Select
                If p_RefreshControl Then
                    chk.CheckState = value
                End If
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Invoke required or not, refresh Cross Current readings and controls.
    Public Sub RefreshCrossCurrent(Optional ByVal p_RefreshControl As Boolean = False)
        ' Same structure as RefreshLineDrop, for cross-current compensation: status index 29 feeds
        ' the cache and command index 33 feeds the third custom checkbox.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _CrossCurrent = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Dim CrossCurrentStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.CROSS_CURRENT_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.CROSS_CURRENT_STATUS_NDX))
                Select Case CrossCurrentStatus
                    Case 0
                        _CrossCurrent = OnOffMessages.OFF_STATUS

                    Case 1
                        _CrossCurrent = OnOffMessages.ON_STATUS

                    Case Else
                        _CrossCurrent = _OFFLINE_MESSAGE

                End Select
                Dim value As Integer = .GetCurrent(_GROUP, CStr(DataParams.CROSS_CURRENT_NDX)) / .GetScale(_GROUP, CStr(DataParams.CROSS_CURRENT_NDX))

                Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim chk As CalnoVex.CustomCheckBox = frm.CustomCheckBox3
                If p_RefreshControl Then
                    chk.CheckState = value
                End If
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Invoke required or not, refresh VoltageMatchingMode readings and controls.
    Public Sub RefreshVoltageMatchingMode(Optional ByVal p_RefreshControl As Boolean = False)
        ' Caches the voltage-matching status from index 48. With p_RefreshControl set, it sets the
        ' enable checkbox from command index 42. CheckState takes the integer directly, so 0
        ' unchecks the box and 1 checks it.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _VoltageMatching = _OFFLINE_MESSAGE
                Exit Sub
            End If

            With AppUtils.AppSettingsUtils
                Dim VoltageMatchingStatus As Integer = .GetCurrent(_GROUP, CStr(DataParams.VOLTAGE_MATCHING_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.VOLTAGE_MATCHING_STATUS_NDX))
                Dim enable As Integer = .GetCurrent(_GROUP, CStr(DataParams.VOLTAGE_MATCHING_NDX)) / .GetScale(_GROUP, CStr(DataParams.VOLTAGE_MATCHING_NDX))

                Dim frm As DECS400.SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
                Dim chk As System.Windows.Forms.CheckBox = frm.chkVoltageMatchingEnable
                If Not AppUtils.Comm.IsConnected Then
                    _VoltageMatching = _OFFLINE_MESSAGE
                    chk.CheckState = enable
                    Exit Sub
                End If

                Select Case VoltageMatchingStatus
                    Case 0
                        _VoltageMatching = OnOffMessages.OFF_STATUS

                    Case 1
                        _VoltageMatching = OnOffMessages.ON_STATUS

                    Case Else
                        _VoltageMatching = _OFFLINE_MESSAGE
                        Exit Sub
                End Select

                If p_RefreshControl Then
                    chk.CheckState = enable
                End If
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the METER group, not OPG.
    ''' </summary>
    Public Sub RefreshPFState()
        Try
            With AppUtils.AppSettingsUtils
                Dim PfState As Integer = .GetCurrent(_METER, CStr(DataParams.PF_STATE_STATUS_NDX)) / .GetScale(_METER, CStr(DataParams.PF_STATE_STATUS_NDX))

                If Not AppUtils.Comm.IsConnected Then
                    _PFState = _OFFLINE_MESSAGE
                    Exit Sub
                End If

                Select Case PfState
                    Case 0
                        _PFState = PFMessages.LEADING

                    Case 1
                        _PFState = PFMessages.LAGGING

                    Case Else
                        _PFState = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' PSS active status comes from the front-panel LED group at index 2. It is written to the
    ''' meter form label on both the connected and the disconnected paths.
    ''' </summary>
    Public Sub RefreshPssStatus()
        Try
            With AppUtils.AppSettingsUtils
                Dim value As Integer = .GetCurrent(_FRONT_PANEL, CStr(DataParams.PSS_STATUS_NDX)) / .GetScale(_FRONT_PANEL, CStr(DataParams.PSS_STATUS_NDX))

                Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))
                Dim lbl As Label = frm.uiPssStatus
                If Not AppUtils.Comm.IsConnected Then
                    _pssStatus = _OFFLINE_MESSAGE
                    SetText(lbl, _pssStatus)
                    Exit Sub
                End If

                Select Case value
                    Case 0
                        _pssStatus = OnOffMessages.OFF_STATUS

                    Case 1
                        _pssStatus = OnOffMessages.ON_STATUS

                    Case Else
                        _pssStatus = _OFFLINE_MESSAGE
                End Select
                SetText(lbl, _pssStatus)

            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' PSS test status comes from the PSS group at index 3. Only the cache is updated; no control
    ''' changes.
    ''' </summary>
    Public Sub RefreshPssTestStatus()
        Try
            With AppUtils.AppSettingsUtils
                Dim value As Integer = .GetCurrent(_PSS, CStr(DataParams.PSS_TEST_STATUS_NDX)) / .GetScale(_PSS, CStr(DataParams.PSS_TEST_STATUS_NDX))

                If Not AppUtils.Comm.IsConnected Then
                    _pssTestStatus = _OFFLINE_MESSAGE
                    Exit Sub
                End If

                Select Case value
                    Case 0
                        _pssTestStatus = OnOffMessages.OFF_STATUS

                    Case 1
                        _pssTestStatus = OnOffMessages.ON_STATUS

                    Case Else
                        _pssTestStatus = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Generator state is read from the METER group at index 2.
    ''' </summary>
    Public Sub RefreshGeneratorState()
        Try
            With AppUtils.AppSettingsUtils
                Dim GeneratorState As Integer = .GetCurrent(_METER, CStr(DataParams.GEN_STATE_STATUS_NDX)) / .GetScale(_METER, CStr(DataParams.GEN_STATE_STATUS_NDX))

                If Not AppUtils.Comm.IsConnected Then
                    _GeneratorState = _OFFLINE_MESSAGE
                    Exit Sub
                End If

                Select Case GeneratorState
                    Case 0
                        _GeneratorState = GeneratorMessages.MOTORING

                    Case 1
                        _GeneratorState = GeneratorMessages.GENERATING

                    Case Else
                        _GeneratorState = _OFFLINE_MESSAGE

                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Reads OPG index 16, the value of SYSTEM_STATUS_LINE_COUNT; 0 is shown as Primary and 1 as
    ''' Secondary.
    ''' </summary>
    Public Sub RefreshActiveDecsState()
        Try
            With AppUtils.AppSettingsUtils
                Dim value As Integer = .GetCurrent(_GROUP, CStr(SYSTEM_STATUS_LINE_COUNT)) / .GetScale(_GROUP, CStr(SYSTEM_STATUS_LINE_COUNT))

                If Not AppUtils.Comm.IsConnected Then
                    _activeDecsStatus = _OFFLINE_MESSAGE
                    Exit Sub
                End If

                Select Case value
                    Case 0
                        _activeDecsStatus = ActiveDecsMessages.PRIMARY

                    Case 1
                        _activeDecsStatus = ActiveDecsMessages.SECONDARY

                    Case Else
                        _activeDecsStatus = _OFFLINE_MESSAGE
                End Select
            End With

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the parallel-compensation text from other cached fields, so RefreshControlMode,
    ''' RefreshOperatingMode, RefreshDroop, RefreshLineDrop and RefreshCrossCurrent must run first.
    ''' Manual control gives Off. Otherwise a VAR or PF operating mode names that mode. Otherwise,
    ''' with enable status 1, the result is the first of droop, line drop and cross current that is
    ''' On, or None. Any other enable value gives Off.
    ''' </summary>
    Public Sub RefreshParallelCompState()
        Try
            If Not AppUtils.Comm.IsConnected Then
                _parallelComp = _OFFLINE_MESSAGE
                Exit Sub
            End If

            Dim enable As Integer = 0

            With AppUtils.AppSettingsUtils
                enable = .GetCurrent(_GROUP, CStr(DataParams.PARALLEL_COMP_STATUS_NDX)) / .GetScale(_GROUP, CStr(DataParams.PARALLEL_COMP_STATUS_NDX))
            End With

            ' Example: control AVR, operating mode Off, enable 1, droop Off and line drop On gives
            ' Line Drop. These literals must match the texts the refreshes store.
            If _ControlMode = "Manual" Then
                _parallelComp = ParallelCompMessages.OFF
                Exit Sub
            ElseIf _OperatingMode = "VAR" Then
                _parallelComp = ParallelCompMessages.VAR
                Exit Sub
            ElseIf _OperatingMode = "PF" Then
                _parallelComp = ParallelCompMessages.PF
                Exit Sub
            End If

            If enable = 1 Then
                If _Droop = "On" Then
                    _parallelComp = ParallelCompMessages.DROOP
                ElseIf _LineDrop = "On" Then
                    _parallelComp = ParallelCompMessages.LINE_DROP
                ElseIf _CrossCurrent = "On" Then
                    _parallelComp = ParallelCompMessages.CROSS_CURRENT
                Else
                    _parallelComp = ParallelCompMessages.NONE
                End If
            Else
                _parallelComp = ParallelCompMessages.OFF
            End If
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' Refresh all controls in this screen.
    Public Sub RefreshAllControls()
        ' Refreshes with control updates on, running control and operating mode before droop and
        ' the others. Parallel compensation, preposition, unit mode, alarms and the status text
        ' are not part of this pass.
        RefreshControlMode(True)
        RefreshManualMode(True)
        RefreshOperatingMode(True)
        RefreshInternalTracking(True)
        RefreshExternalTracking(True)
        RefreshDroop(True)
        RefreshLineDrop(True)
        RefreshCrossCurrent(True)
        RefreshLimiterMode(True)
        RefreshVoltageMatchingMode(True)
    End Sub

    ''' <summary>
    ''' Builds the same fifteen label-and-value lines as RefreshSystemStatus, joined with CR LF, and
    ''' stores them in _SystemStatusLabel. GetSystemStatusLabels cuts each line at its first colon,
    ''' so every text returned by MLString here must keep its colon.
    ''' </summary>
    Public Sub RefreshSystemStatusLabels()
        Try
            Dim status As String = ""

            status &= MLString.ml_string(2157, "START/STOP MODE:  ") & _UnitMode & vbCrLf
            status &= MLString.ml_string(2154, "AVR/Manual MODE:     ") & _ControlMode & vbCrLf
            status &= MLString.ml_string(1601, "PARALLEL COMP:    ") & _parallelComp & vbCrLf
            status &= MLString.ml_string(1602, "VAR/PF MODE:      ") & _OperatingMode & vbCrLf
            status &= MLString.ml_string(1603, "LIMITER MODE:     ") & _LimiterMode & vbCrLf
            status &= MLString.ml_string(1604, "ACTIVE DECS:      ") & _activeDecsStatus & vbCrLf
            status &= MLString.ml_string(1605, "PSS ACTIVE:       ") & _pssStatus & vbCrLf
            status &= MLString.ml_string(1607, "PSS TEST:         ") & _pssTestStatus & vbCrLf
            status &= MLString.ml_string(1606, "PREPOSITION:      ") & _Preposition & vbCrLf
            status &= MLString.ml_string(1608, "DROOP:            ") & _Droop & vbCrLf
            status &= MLString.ml_string(1609, "LINE DROP:        ") & _LineDrop & vbCrLf
            status &= MLString.ml_string(2201, "CROSS-CURRENT:    ") & _CrossCurrent & vbCrLf
            status &= MLString.ml_string(1611, "VOLTAGE MATCHING: ") & _VoltageMatching & vbCrLf
            status &= MLString.ml_string(1612, "PF STATE:         ") & _PFState & vbCrLf
            status &= MLString.ml_string(1613, "GENERATOR STATE:  ") & _GeneratorState
            ' The last line has no trailing CR LF, so splitting the text gives exactly fifteen
            ' entries.
            _SystemStatusLabel = status
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the identical text in _SystemStatus for the SystemStatus property and
    ''' GetSystemStatusValues. It uses whatever the cached fields hold, so the individual refreshes
    ''' must run before it.
    ''' </summary>
    Public Sub RefreshSystemStatus()
        Try
            Dim status As String = ""

            status &= MLString.ml_string(2157, "START/STOP MODE:  ") & _UnitMode & vbCrLf
            status &= MLString.ml_string(2154, "AVR/Manual MODE:     ") & _ControlMode & vbCrLf
            status &= MLString.ml_string(1601, "PARALLEL COMP:    ") & _parallelComp & vbCrLf
            status &= MLString.ml_string(1602, "VAR/PF MODE:      ") & _OperatingMode & vbCrLf
            status &= MLString.ml_string(1603, "LIMITER MODE:     ") & _LimiterMode & vbCrLf
            status &= MLString.ml_string(1604, "ACTIVE DECS:      ") & _activeDecsStatus & vbCrLf
            status &= MLString.ml_string(1605, "PSS ACTIVE:       ") & _pssStatus & vbCrLf
            status &= MLString.ml_string(1607, "PSS TEST:         ") & _pssTestStatus & vbCrLf
            status &= MLString.ml_string(1606, "PREPOSITION:      ") & _Preposition & vbCrLf
            status &= MLString.ml_string(1608, "DROOP:            ") & _Droop & vbCrLf
            status &= MLString.ml_string(1609, "LINE DROP:        ") & _LineDrop & vbCrLf
            status &= MLString.ml_string(2201, "CROSS-CURRENT:    ") & _CrossCurrent & vbCrLf
            status &= MLString.ml_string(1611, "VOLTAGE MATCHING: ") & _VoltageMatching & vbCrLf
            status &= MLString.ml_string(1612, "PF STATE:         ") & _PFState & vbCrLf
            status &= MLString.ml_string(1613, "GENERATOR STATE:  ") & _GeneratorState
            _SystemStatus = status
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the highlighted setpoint from the cached modes. On firmware above revision 3, Manual
    ''' control splits into FCR or FVR according to _ManualMode; on older firmware Manual always
    ''' means FCR. AVR control maps operating mode Off, VAR and PF to AVR, AVR_VAR and AVR_PF. A
    ''' combination that matches no case keeps the previous value. While disconnected the method
    ''' returns early, so the highlight is not changed.
    ''' </summary>
    Public Sub RefreshStepResponseMode()
        If Not AppUtils.Comm.IsConnected Then
            Exit Sub
        End If

        ' The version string needs at least five dot-separated fields with a numeric fifth. This
        ' method has no handler, so a parse failure reaches the caller.
        Dim firmwareMajorVersion() As String = AppUtils.Settings.Item("FIRMWARE").Item("2").Current.Split("."c)
        Dim revLevel As Integer = CInt(firmwareMajorVersion(4))

        If revLevel > 3 Then
            Select Case _ControlMode
                Case "Manual"
                    Select Case _ManualMode
                        Case "FCR"
                            _stepResponseMode = StepResponseModeValues.FCR

                        Case "FVR"
                            _stepResponseMode = StepResponseModeValues.FVR

                    End Select

                Case "AVR"
                    Select Case _OperatingMode
                        Case "Off"
                            _stepResponseMode = StepResponseModeValues.AVR

                        Case "VAR"
                            _stepResponseMode = StepResponseModeValues.AVR_VAR

                        Case "PF"
                            _stepResponseMode = StepResponseModeValues.AVR_PF

                        Case _OFFLINE_MESSAGE
                            _stepResponseMode = StepResponseModeValues.Unknown
                    End Select

                Case _OFFLINE_MESSAGE
                    _stepResponseMode = StepResponseModeValues.Unknown
            End Select
        Else
            Select Case _ControlMode
                Case "Manual"
                    _stepResponseMode = StepResponseModeValues.FCR

                Case "AVR"
                    Select Case _OperatingMode
                        Case "Off"
                            _stepResponseMode = StepResponseModeValues.AVR

                        Case "VAR"
                            _stepResponseMode = StepResponseModeValues.AVR_VAR

                        Case "PF"
                            _stepResponseMode = StepResponseModeValues.AVR_PF

                        Case _OFFLINE_MESSAGE
                            _stepResponseMode = StepResponseModeValues.Unknown
                    End Select

                Case _OFFLINE_MESSAGE
                    _stepResponseMode = StepResponseModeValues.Unknown
            End Select
        End If

        ' Applied after every connected evaluation, including when the value did not change.
        HandleStepResponseMode()
    End Sub

    ''' <summary>
    ''' Colours the active setpoint label yellow and the other four gray, and Unknown grays all
    ''' five. The properties are set directly, so this must run on the meter form's UI thread.
    ''' </summary>
    Private Sub HandleStepResponseMode()
        Dim frm As DECS400.MeterForm = AppScreens.r(AppScreens.ScnName(Screens.Index.METER))

        With frm
            Select Case _stepResponseMode
                Case StepResponseModeValues.AVR
                    .uiAVRSetpoint.ForeColor = Color.Yellow
                    .uiFCRSetpoint.ForeColor = Color.Gray
                    .uiFVRSetpoint.ForeColor = Color.Gray
                    .uiVARSetpoint.ForeColor = Color.Gray
                    .uiPFSetpoint.ForeColor = Color.Gray

                Case StepResponseModeValues.FCR
                    .uiAVRSetpoint.ForeColor = Color.Gray
                    .uiFCRSetpoint.ForeColor = Color.Yellow
                    .uiFVRSetpoint.ForeColor = Color.Gray
                    .uiVARSetpoint.ForeColor = Color.Gray
                    .uiPFSetpoint.ForeColor = Color.Gray

                Case StepResponseModeValues.FVR
                    .uiAVRSetpoint.ForeColor = Color.Gray
                    .uiFCRSetpoint.ForeColor = Color.Gray
                    .uiFVRSetpoint.ForeColor = Color.Yellow
                    .uiVARSetpoint.ForeColor = Color.Gray
                    .uiPFSetpoint.ForeColor = Color.Gray

                Case StepResponseModeValues.AVR_VAR
                    .uiAVRSetpoint.ForeColor = Color.Gray
                    .uiFCRSetpoint.ForeColor = Color.Gray
                    .uiFVRSetpoint.ForeColor = Color.Gray
                    .uiVARSetpoint.ForeColor = Color.Yellow
                    .uiPFSetpoint.ForeColor = Color.Gray

                Case StepResponseModeValues.AVR_PF
                    .uiAVRSetpoint.ForeColor = Color.Gray
                    .uiFCRSetpoint.ForeColor = Color.Gray
                    .uiFVRSetpoint.ForeColor = Color.Gray
                    .uiVARSetpoint.ForeColor = Color.Gray
                    .uiPFSetpoint.ForeColor = Color.Yellow

                Case StepResponseModeValues.Unknown
                    .uiAVRSetpoint.ForeColor = Color.Gray
                    .uiFCRSetpoint.ForeColor = Color.Gray
                    .uiFVRSetpoint.ForeColor = Color.Gray
                    .uiVARSetpoint.ForeColor = Color.Gray
                    .uiPFSetpoint.ForeColor = Color.Gray
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the label text through GetSystemStatusLabels and reads the offline and current
    ''' value lists. It returns the lines of _SystemStatusLabel split on carriage returns, each
    ''' still holding label, padding and value together.
    ''' </summary>
    Private Function GetSystemStatusMessages() As String()
        Dim index As Integer
        Dim statusLabels As String() = New String() {""}
        ' CChar of vbCrLf keeps only the first character, the carriage return. Splits here
        ' therefore leave a line feed at the start of every line after the first, and the returned
        ' array keeps it. The Trim calls in the helper functions remove it.
        Dim breakLines() = {CChar(vbCrLf)}
        Dim statusValuesOffline As String = GetSystemStatusValuesOffline()
        Dim statusLabelsMultiline As String = GetSystemStatusLabels()
        Dim statusValuesMultiline As String = GetSystemStatusValues()

        Dim statLabels As String() = statusLabelsMultiline.Split(breakLines)
        Dim statValues As String() = statusValuesMultiline.Split(breakLines)
        Dim tmpLabels() = statusValuesOffline.Split(breakLines)
        statusLabels = _SystemStatusLabel.Split(breakLines)
        Dim label As String
        Do While index < statLabels.Length - 1
            label = statusLabels(index).Replace(tmpLabels(index), statValues(index))
            index += 1
        Loop
        Return statusLabels
    End Function

    ''' <summary>
    ''' Refreshes _SystemStatusLabel, then keeps the trimmed text before the first colon of each
    ''' line; for example, "PSS TEST:         On" becomes "PSS TEST". A line with no colon
    ''' contributes an empty line. Every output line, including the last, ends with CR LF.
    ''' </summary>
    Private Function GetSystemStatusLabels() As String
        Dim labels As String() = Nothing
        Dim breakLines() = {CChar(vbCrLf)}
        Dim labelsMultiLine As String = ""
        Me.RefreshSystemStatusLabels()

        labels = _SystemStatusLabel.Split(breakLines)
        For colon As Integer = 0 To labels.Length - 1
            Dim start = 0
            Dim len As Integer = labels(colon).IndexOf(":")
            If len < 0 Then
                len = 0
            End If
            labelsMultiLine &= labels(colon).Substring(start, len).Trim & vbCrLf
        Next
        Return labelsMultiLine
    End Function

    ''' <summary>
    ''' Keeps the trimmed text after the first colon of each _SystemStatusLabel line; for example,
    ''' "DROOP:            -----" gives "-----". With no colon, IndexOf returns -1, start becomes 0
    ''' and the whole trimmed line is kept. This function does not refresh the label text itself.
    ''' </summary>
    Private Function GetSystemStatusValuesOffline() As String
        Dim labels As String() = Nothing
        Dim breakLines() = {CChar(vbCrLf)}
        Dim valuesMultiLine As String = ""

        labels = _SystemStatusLabel.Split(breakLines)
        For colon As Integer = 0 To labels.Length - 1
            Dim start As Integer = labels(colon).IndexOf(":") + 1
            Dim len As Integer = labels(colon).Length - start
            valuesMultiLine &= labels(colon).Substring(start, len).Trim & vbCrLf
        Next
        Return valuesMultiLine
    End Function

    ''' <summary>
    ''' Same split as GetSystemStatusValuesOffline, but applied to _SystemStatus, so the values are
    ''' those from the last RefreshSystemStatus call.
    ''' </summary>
    Private Function GetSystemStatusValues() As String
        Dim labels As String() = Nothing
        Dim breakLines() = {CChar(vbCrLf)}
        Dim valuesMultiLine As String = ""

        labels = _SystemStatus.Split(breakLines)
        For colon As Integer = 0 To labels.Length - 1
            Dim start As Integer = labels(colon).IndexOf(":") + 1
            Dim len As Integer = labels(colon).Length - start
            valuesMultiLine &= labels(colon).Substring(start, len).Trim & vbCrLf
        Next

        Return valuesMultiLine
    End Function

    ' Refresh the system alarm readings.
    Public Sub RefreshAlarms()
        ' Offline, the alarm text becomes the placeholder. When connected it is the CR LF-joined
        ' descriptions from GetMaskedAlarms, which is empty when no reported alarm is active.
        Try
            If Not AppUtils.Comm.IsConnected Then
                _Alarms = _OFFLINE_MESSAGE
                Exit Sub
            End If

            _Alarms = GetMaskedAlarms()

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ' The device firmware is expecting some enable bits to be on.
    ' This routine adds the enable flags to the system status alarms bits.
    Private Function GetMaskedAlarms() As String
        ' Walks ALARM settings 1 up to the group's item count, treating each index as an AlarmBits
        ' value. FCR mode, both setpoint limits and the four reserved bits are skipped. Every
        ' other bit whose scaled value is above zero adds its description followed by CR LF. The
        ' ALARM items must be keyed consecutively from 1.
        Dim cat As String = "ALARM"
        Dim len As Integer = AppUtils.Settings(cat).Count
        Dim alarm As Meter.MeterTask.AlarmBits
        Dim status As String = ""

        With AppUtils.AppSettingsUtils
            For alarm = 1 To len
                Dim value As Integer = .GetCurrent(cat, CStr(alarm)) / .GetScale(cat, CStr(alarm))
                Select Case alarm
                    Case Meter.MeterTask.AlarmBits.FcrMode
                        Continue For

                    Case Meter.MeterTask.AlarmBits.SetpointLowerLimit
                        Continue For

                    Case Meter.MeterTask.AlarmBits.SetpointUpperLimit
                        Continue For

                    Case Meter.MeterTask.AlarmBits.RESERVE1
                        Continue For

                    Case Meter.MeterTask.AlarmBits.RESERVE2
                        Continue For

                    Case Meter.MeterTask.AlarmBits.RESERVE3
                        Continue For

                    Case Meter.MeterTask.AlarmBits.RESERVE4
                        Continue For

                End Select
                ' Output follows the alarm index order, so lower-numbered alarms are listed first.
                If value > 0 Then
                    status &= .GetDescription(cat, CStr(alarm)) & Chr(13) & Chr(10)
                End If

            Next
        End With

        Return status
    End Function

    ' Returns whether the limiter mode includes the OEL.
    Private Function GetOELStatus(ByVal p_LimiterMode As LimiterMode) As System.Windows.Forms.CheckState
        ' Returns Checked only for the four non-VARL codes that include OEL: 2, 3, 6 and 7. Every
        ' VARL combination and any other code returns Unchecked.
        Dim status As System.Windows.Forms.CheckState = System.Windows.Forms.CheckState.Unchecked
        Select Case p_LimiterMode
            Case LimiterMode.OEL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_OEL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.OEL_SCL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_OEL_SCL
                status = System.Windows.Forms.CheckState.Checked
        End Select

        Return status
    End Function

    ' Returns whether the limiter mode includes the UEL.
    Private Function GetUELStatus(ByVal p_LimiterMode As LimiterMode) As System.Windows.Forms.CheckState
        ' Returns Checked for UEL codes 1, 3, 5 and 7 only; VARL combinations return Unchecked.
        Dim status As System.Windows.Forms.CheckState = System.Windows.Forms.CheckState.Unchecked
        Select Case p_LimiterMode
            Case LimiterMode.UEL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_OEL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_SCL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_OEL_SCL
                status = System.Windows.Forms.CheckState.Checked
        End Select

        Return status
    End Function

    ' Returns whether the limiter mode includes the SCL.
    Private Function GetSCLStatus(ByVal p_LimiterMode As LimiterMode) As System.Windows.Forms.CheckState
        ' Returns Checked for SCL codes 4 to 7 only; VARL combinations return Unchecked.
        Dim status As System.Windows.Forms.CheckState = System.Windows.Forms.CheckState.Unchecked
        Select Case p_LimiterMode
            Case LimiterMode.SCL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_SCL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.OEL_SCL
                status = System.Windows.Forms.CheckState.Checked

            Case LimiterMode.UEL_OEL_SCL
                status = System.Windows.Forms.CheckState.Checked
        End Select

        Return status
    End Function

    ' Toggle the parameter at the given index.
    Private Sub DoToggle(ByVal sender As Object, ByVal p_Index As Integer, Optional ByVal p_EnablePCClear As Boolean = True)
        ' Writes "100" to the OPG parameter with an empty old value, then updates the sender's
        ' status bar; p_EnablePCClear is passed through to EditSetting. Raise, Lower, Reset,
        ' UnitMode, both preposition buttons and the Send methods for control, manual and tracking
        ' modes use it. Exceptions are logged and not rethrown.
        Try
            AppUtils.Comm.EditSetting(_GROUP, CStr(p_Index), "", "100", p_EnablePCClear)
            AppUtils.UpdateStatusBar(sender)
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Public overload for callers without a sender. It sends the same "100" write, then shows the
    ''' parameter's description on the main MDI status bar.
    ''' </summary>
    Public Sub DoToggle(ByVal p_Index As Integer, Optional ByVal p_EnablePCClear As Boolean = True)
        Try
            ' DoToggle subs are always called via onClick events, and the setting's state will change BEFORE this code sending the command is processed.
            AppUtils.Comm.EditSetting(_GROUP, CStr(p_Index), "", "100", p_EnablePCClear)
            AppUtils.WriteMessageToStatusBar(AppScreens.MainMDI, AppUtils.AppSettingsUtils.GetDescription(_GROUP, CStr(p_Index)))
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub
#End Region

#End Region

#End Region

#Region " Private Members "

#End Region

End Class
