' Keeps WinForms controls in step with device settings and operating data from background threads
' that derive from ThreadWrapperBase. RefreshTask, MeterRefreshTask and SettingFormRefreshTask
' walk tab pages, TabControls, GroupBoxes and Panels and hand each control to
' RefreshMethods.HandleControl. HandleControl reads the control's table and index, fetches the
' value through GetData and DecideIfSpecialCaseNeeded, and writes it through ControlRefresh, which
' marshals the change onto the control's UI thread with Invoke. Each loop is steered by StopTask
' and PauseTask, which other threads write and the worker reads between controls and between
' sleeps. MainRefreshTask separately polls for changed unit data, and CustomMethods writes status
' strings onto fixed controls.
Imports CalnoVex
Imports DECSLibrary
Imports DECSLibrary.ApplicationUtilities
Imports DECSLibrary.CustomThreading
Imports DECSLogic

Public Class Refresh
    ''' <summary>
    ''' Each Replace method stores the new value in a field and then calls Invoke with a
    ''' parameterless ThreadSafe method that reads that field on the control's UI thread. Invoke
    ''' blocks until that method has run, so the field has been consumed before the Replace call
    ''' returns.
    ''' </summary>
    Public Class ControlRefresh
        Private _controlToRefresh As Control
        Public ReadOnly Property ControlToRefresh() As Control
            Get
                Return Me._controlToRefresh
            End Get
        End Property
        ''' <summary>
        ''' Pending values passed from the calling thread to the ThreadSafe methods. Each one is
        ''' written just before the matching Invoke and read only inside it.
        ''' </summary>
        Private _newText As String
        Private _newIndex As Integer
        Private _newLabelText As String
        Private _newCheckedValue As Boolean
        Private _newVisibleValue As Boolean
        Private CtlType As ObjectType
        Delegate Sub SetTextCallback(ByRef ctl As Control, ByVal txt As String)
        Public Sub New(ByVal controlToRefresh As Control)
            Me._controlToRefresh = controlToRefresh
        End Sub

        Public Sub ReplaceText(ByVal newText As String)
            Try
                ' The lock covers both the field write and the blocking Invoke, so another thread
                ' using this same instance cannot overwrite _newText before the UI thread has read
                ' it. It locks this instance only, and every caller in this file builds a new
                ' ControlRefresh per write.
                SyncLock Me
                    Me._newText = newText
                    Me.ControlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceText))
                End SyncLock
            Catch ex As Exception
                ' Failures, such as Invoke on a control whose handle does not exist yet or has
                ' been disposed, are logged with their stack trace and do not reach the refresh
                ' thread.
                AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            End Try
        End Sub

        ''' <summary>
        ''' This method has no Try, so an exception from Invoke propagates to the caller.
        ''' </summary>
        Public Sub ReplaceVisibleValue(ByVal newVisibleValue As Boolean)
            SyncLock Me
                Me._newVisibleValue = newVisibleValue
                Me.ControlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceVisibleValue))
            End SyncLock
        End Sub

        Private Sub ThreadSafeReplaceText()
            Me.ControlToRefresh.Text = Me._newText
        End Sub

        Private Sub ThreadSafeReplaceVisibleValue()
            Me.ControlToRefresh.Visible = Me._newVisibleValue
        End Sub

        ''' <summary>
        ''' Dispatch matches the exact runtime type name, so only a plain ComboBox or a
        ''' CustomComboBox is updated. Any other type, including a class derived from either one, is
        ''' passed over, and exceptions here are discarded without logging.
        ''' </summary>
        Public Sub ReplaceIndex(ByVal newIndex As Integer)
            Try
                SyncLock Me
                    Me._newIndex = newIndex
                    Select Case _controlToRefresh.GetType.ToString
                        Case "CalnoVex.CustomComboBox"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceCustomComobBoxIndex))
                        Case "System.Windows.Forms.ComboBox"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceComobBoxIndex))
                    End Select

                End SyncLock
            Catch ex As Exception

            End Try
        End Sub

        Private Sub ThreadSafeReplaceComobBoxIndex()
            Dim cmb As ComboBox = _controlToRefresh
            ' An out-of-range index is ignored rather than thrown. With 3 items, newIndex 3 fails
            ' the test 2 >= 3 and the selection stays, while newIndex -1 passes and clears the
            ' selection.
            If cmb.Items.Count - 1 >= _newIndex Then
                cmb.SelectedIndex = _newIndex
            End If

        End Sub
        Private Sub ThreadSafeReplaceCustomComobBoxIndex()
            Dim cmb As CustomComboBox = _controlToRefresh
            ' The refreshed flag is raised only when the index really differs and the control has
            ' it enabled. It is set before SelectedIndex changes, so it is already True when the
            ' control reacts to the new index. It is set even when the range check below then
            ' skips the change.
            If (cmb.SelectedIndex <> _newIndex) And (cmb.SelectedIndexRefreshedEnable) Then
                cmb.SelectedIndexRefreshed = True
            End If
            If cmb.Items.Count - 1 >= _newIndex Then
                cmb.SelectedIndex = _newIndex
            End If

        End Sub

        Public Sub ReplaceCheckedValue(ByVal newCheckedValue As Boolean)
            Try
                SyncLock Me
                    Me._newCheckedValue = newCheckedValue
                    ' Dispatch uses the same exact-type matching as ReplaceIndex, but here
                    ' exceptions are logged. Any type outside the four listed gets no update.
                    Select Case _controlToRefresh.GetType.ToString
                        Case "System.Windows.Forms.CheckBox"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceCheckBoxCheckedValue))
                        Case "CalnoVex.CustomCheckBox"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceCustomCheckBoxCheckedValue))

                        Case "System.Windows.Forms.RadioButton"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceRadioButtonCheckedValue))
                        Case "CalnoVex.LED"
                            Me._controlToRefresh.Invoke(New MethodInvoker(AddressOf Me.ThreadSafeReplaceLEDValue))
                    End Select
                End SyncLock
            Catch ex As Exception
                AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            End Try
        End Sub

        Private Sub ThreadSafeReplaceCheckBoxCheckedValue()
            Dim ctl As CheckBox = _controlToRefresh
            ctl.Checked = _newCheckedValue
        End Sub
        Private Sub ThreadSafeReplaceCustomCheckBoxCheckedValue()
            Dim ctl As CustomCheckBox = _controlToRefresh
            ' The flag is set before Checked changes, under the same rule as the CustomComboBox
            ' index: the value must differ and the control must have the flag enabled.
            If (ctl.Checked <> _newCheckedValue) And (ctl.CheckedValueRefreshedEnable) Then
                ctl.CheckedValueRefreshed = True
            End If
            ctl.Checked = _newCheckedValue
        End Sub

        Private Sub ThreadSafeReplaceRadioButtonCheckedValue()
            Dim ctl As RadioButton = _controlToRefresh
            ctl.Checked = _newCheckedValue
        End Sub
        ''' <summary>
        ''' The LED's Value takes the Boolean directly, so a checked-state refresh turns it on or
        ''' off.
        ''' </summary>
        Private Sub ThreadSafeReplaceLEDValue()
            Dim led As LED = _controlToRefresh
            led.Value = _newCheckedValue
        End Sub

    End Class
    ''' <summary>
    ''' Runs one refresh pass per request. DoTask sets PauseTask back to True at the start of every
    ''' pass, so setting PauseTask to False triggers a single walk over the controls. After that
    ''' walk the thread only sleeps until the flag is cleared again.
    ''' </summary>
    Public Class RefreshTask
        Inherits ThreadWrapperBase
        Public Event UpdateLog(ByVal message As String)
        Public Event UpdateTestWindow(ByVal message As String)

        Private Const _DELAY_INTERVAL As Integer = 20

        Private _stopTask As Boolean
        Private _pauseTask As Boolean
        ''' <summary>
        ''' When this is True, a finished pass is followed by a sleep before the flag is checked
        ''' again, so a PauseTask=False written during the pass waits one refresh interval. When it
        ''' is False, such a request starts the next pass at once.
        ''' </summary>
        Private _useDelayAfterTaskComplete As Boolean = False

        Private _taskComplete As Boolean
        Private _form As Form
        Private _tabs As TabControl.TabPageCollection
        Private _refreshRate As Integer
        Private _numOfExceptions As Integer
        ''' <summary>
        ''' One RefreshMethods instance serves the whole task, and WithEvents lets the handlers at
        ''' the end of the class relay its events.
        ''' </summary>
        Private WithEvents _methods As New RefreshMethods
        Private _ctlType As ObjectType
        Public Property StopTask() As Boolean
            Get
                Return Me._stopTask
            End Get
            Set(ByVal value As Boolean)
                Me._stopTask = value
            End Set
        End Property
        Public Property PauseTask() As Boolean
            Get
                Return Me._pauseTask
            End Get
            Set(ByVal value As Boolean)
                Me._pauseTask = value
            End Set
        End Property
        Public Property UseDelayAfterTaskComplete() As Boolean
            Get
                Return _useDelayAfterTaskComplete
            End Get
            Set(ByVal value As Boolean)
                _useDelayAfterTaskComplete = value
            End Set
        End Property

        Public ReadOnly Property TaskComplete() As Boolean
            Get
                Return _taskComplete
            End Get
        End Property

        Public Event TaskCompleted()

        ''' <summary>
        ''' tabs may be Nothing, and DoTask then walks the form's top-level controls instead.
        ''' refreshRate is the sleep in milliseconds between checks.
        ''' </summary>
        Public Sub New(ByVal form As Form, Optional ByVal tabs As TabControl.TabPageCollection = Nothing, Optional ByVal refreshRate As Integer = 250)
            Me._form = form
            Me._tabs = tabs
            Me._refreshRate = refreshRate
            Me._stopTask = False
        End Sub

        Protected Overrides Sub DoTask()
            Me._numOfExceptions = 0
            Me._pauseTask = False
            Dim firstTime As Boolean

            ' StopTask is read at the loop end and after each refreshed control, so a stop takes
            ' effect after the current control or, while idle, after at most one _refreshRate
            ' sleep.
            Do
                ' Trace: with PauseTask False, firstTime is False and a pass runs. The next
                ' iteration reads True and sleeps, and it keeps sleeping until another thread sets
                ' PauseTask to False. DoTask clears the flag on entry, so the first iteration
                ' always runs a pass.
                firstTime = _pauseTask
                _pauseTask = True
                If Not firstTime Then
                    _taskComplete = False
                    ' The form walk does not check SearchForTabs' result, so a stop seen there
                    ' ends the loop only after the whole pass. The tab walk below leaves DoTask at
                    ' once instead and skips TaskCompleted.
                    If (_tabs Is Nothing) And (Not (_form.Controls Is Nothing)) Then
                        For Each ctl As Control In _form.Controls
                            SearchForTabs(ctl)
                        Next
                    ElseIf (Not (_tabs Is Nothing)) Then
                        For Each tab As TabPage In _tabs
                            For Each control As Control In tab.Controls
                                If SearchForTabs(control) Then
                                    Exit Sub
                                End If
                            Next
                        Next
                    End If
                    ' TaskComplete is False for the length of a pass and True between passes.
                    ' TaskCompleted is raised on this worker thread, so its handlers must marshal
                    ' any UI work themselves.
                    _taskComplete = True
                    RaiseEvent TaskCompleted()
                    If _useDelayAfterTaskComplete Then
                        System.Threading.Thread.Sleep(_refreshRate)
                    End If
                Else
                    ' While paused the loop only sleeps, so a resume request is noticed within one
                    ' _refreshRate.
                    System.Threading.Thread.Sleep(_refreshRate)
                End If
            Loop Until _stopTask
        End Sub

        ''' <summary>
        ''' Opens one level: each control on each page of a TabControl goes to SearchForControl, and
        ''' any other control goes to SearchForControl directly. A TabControl inside one of those
        ''' pages is not opened again. A True result means StopTask was seen and the whole walk
        ''' should end.
        ''' </summary>
        Private Function SearchForTabs(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False
            Dim ctlType As String
            ctlType = control.GetType.ToString
            If ctlType = "System.Windows.Forms.TabControl" Then
                Dim tabs As TabControl
                Dim tab As TabPage
                Dim ctl As Control
                tabs = control
                For Each tab In tabs.TabPages
                    For Each ctl In tab.Controls
                        If SearchForControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Next
            Else
                If SearchForControl(control) Then
                    stopNow = True
                End If
            End If
            Return stopNow
        End Function

        ''' <summary>
        ''' A GroupBox or Panel is opened one level and each child is refreshed, but the container
        ''' itself is not. A container nested inside it reaches RefreshControl as a single control.
        ''' Type names must match exactly.
        ''' </summary>
        Private Function SearchForControl(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False

            Select Case control.GetType.ToString
                Case "System.Windows.Forms.GroupBox", "System.Windows.Forms.Panel"
                    Dim ctl As Control
                    For Each ctl In control.Controls
                        If RefreshControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Case Else
                    If RefreshControl(control) Then
                        stopNow = True
                    End If
            End Select
            Return stopNow
        End Function

        ''' <summary>
        ''' Every control reached is passed to HandleControl, which itself skips controls without a
        ''' table and index. The stop flag is checked after each control so a walk can end between
        ''' controls.
        ''' </summary>
        Private Function RefreshControl(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False
            _methods.HandleControl(control)
            If _stopTask Then stopNow = True
            Return stopNow
        End Function

        ''' <summary>
        ''' Events from the shared RefreshMethods are re-raised, so callers subscribe only to the
        ''' task. They fire on the worker thread.
        ''' </summary>
        Private Sub UpdateLog_Handler(ByVal message As String) Handles _methods.UpdateLog
            RaiseEvent UpdateLog(message)
        End Sub

        Private Sub UpdateTestWindow_Handler(ByVal message As String) Handles _methods.UpdateTestWindow
            RaiseEvent UpdateTestWindow(message)
        End Sub
    End Class
    ''' <summary>
    ''' While PauseTask is False, refreshes the meter form's tagged controls every _refreshRate
    ''' milliseconds. Each unpaused cycle also updates the status and active-group displays through
    ''' HandleSpecialControls, on the main window even while the meter form is hidden.
    ''' </summary>
    Public Class MeterRefreshTask
        Inherits ThreadWrapperBase
        Public Event UpdateLog(ByVal message As String)
        Public Event UpdateTestWindow(ByVal message As String)

        Private _stopTask As Boolean

        Private _form As MeterForm
        Private _tabs As TabControl.TabPageCollection
        Private _refreshRate As Integer
        Private _numOfExceptions As Integer
        Private _ctlType As ObjectType
        Private WithEvents _methods As New RefreshMethods

        Private _pauseTask As Boolean

        Public Property StopTask() As Boolean
            Get
                Return Me._stopTask
            End Get
            Set(ByVal value As Boolean)
                Me._stopTask = value
            End Set
        End Property

        Public Property PauseTask() As Boolean
            Get
                Return _pauseTask
            End Get
            Set(ByVal value As Boolean)
                _pauseTask = value
            End Set
        End Property

        ''' <summary>
        ''' tabs is required here, because DoTask iterates it without a Nothing check whenever the
        ''' form is visible.
        ''' </summary>
        Public Sub New(ByVal form As MeterForm, ByVal tabs As TabControl.TabPageCollection, Optional ByVal refreshRate As Integer = 500)
            Me._form = form
            Me._tabs = tabs
            Me._refreshRate = refreshRate
            Me._stopTask = False
            Me._pauseTask = False
        End Sub

        Protected Overrides Sub DoTask()
            Me._numOfExceptions = 0
            Do
                Try
                    If Not _pauseTask Then
                        If _form.Visible Then
                            For Each tab As TabPage In _tabs
                                For Each ctl As Control In tab.Controls

                                    If SearchForTabs(ctl) Then
                                        Exit Sub
                                    End If
                                Next
                            Next
                            HandleSpecialControls()
                        Else
                            HandleSpecialControls(False)
                        End If
                    End If
                Catch ex As Exception
                    ' An exception anywhere in the cycle, including HandleSpecialControls,
                    ' abandons the rest of that cycle and is reported only as its message text.
                    ' The loop then carries on with the next cycle.
                    RaiseEvent UpdateTestWindow(ex.Message)
                End Try
                ' The sleep follows a failed pass too, so a lasting error is not retried at once.
                System.Threading.Thread.Sleep(_refreshRate)
            Loop Until Me._stopTask

        End Sub
        ''' <summary>
        ''' Uses the same one-level TabControl walk as RefreshTask, and a True result ends DoTask.
        ''' </summary>
        Private Function SearchForTabs(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False
            Dim ctlType As String
            ctlType = control.GetType.ToString
            If ctlType = "System.Windows.Forms.TabControl" Then
                Dim tabs As TabControl
                Dim tab As TabPage
                Dim ctl As Control
                tabs = control
                For Each tab In tabs.TabPages
                    For Each ctl In tab.Controls
                        If SearchForControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Next
            Else
                If SearchForControl(control) Then
                    stopNow = True
                End If
            End If
            Return stopNow
        End Function

        Private Function SearchForControl(ByRef control As Control) As Boolean

            Dim stopNow As Boolean = False
            Dim ctl As Control
            Select Case control.GetType.ToString
                Case "System.Windows.Forms.GroupBox", "System.Windows.Forms.Panel"
                    For Each ctl In control.Controls
                        If RefreshControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Case Else
                    If RefreshControl(control) Then
                        stopNow = True
                    End If
            End Select

            Return stopNow
        End Function

        Private Function RefreshControl(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False
            ' Controls with an empty Tag are skipped. So is any control whose Name equals the
            ' focused control's Name, which leaves a value being typed untouched. Because the
            ' match is by Name, a control elsewhere with the same Name is skipped too.
            If (control.Tag <> "") And (control.Name <> AppUtils.Control.FocusedControl.Name) Then
                _methods.HandleControl(control)
            End If

            If _stopTask Then stopNow = True
            Return stopNow
        End Function


        ''' <summary>
        ''' All the Operating and ActiveSettingGroup refresh calls run before any display is
        ''' written. The writes that follow read properties of AppUtils.Operating and
        ''' AppUtils.ActiveGroup, and each CustomMethods call blocks on the UI thread through a new
        ''' ControlRefresh.
        ''' </summary>
        Private Sub HandleSpecialControls(Optional ByVal meterFormVisible As Boolean = True)
            Dim custmeth As New CustomMethods
            Dim op As Operating = AppUtils.Operating
            op.RefreshUnitMode()
            op.RefreshControlMode(False)
            op.RefreshManualMode(False)
            op.RefreshOperatingMode(False)
            op.RefreshLimiterMode(False)
            op.RefreshDroop(False)
            op.RefreshLineDrop(False)
            op.RefreshCrossCurrent(False)
            op.RefreshPrePosition()
            op.RefreshInternalTracking(False)
            op.RefreshExternalTracking(False)

            op.RefreshVoltageMatchingMode(False)
            op.RefreshPFState()
            op.RefreshGeneratorState()
            op.RefreshActiveDecsState()
            op.RefreshAlarms()
            op.RefreshSystemStatus()
            op.RefreshPssStatus()
            op.RefreshPssTestStatus()
            op.RefreshParallelCompState()
            op.RefreshStepResponseMode()
            op = Nothing

            Dim ag As ActiveSettingGroup = AppUtils.ActiveGroup
            ' The current connection state is passed in, so the active groups are refreshed for
            ' either state of the link.
            ag.RefreshActiveSettingGroups(AppUtils.Comm.IsConnected)
            ag.RefreshActiveGroupLabels(AppScreens.MainMDI.txtActiveGroupLabels)
            ag = Nothing
            With custmeth
                .RefreshGlobalAlarm(AppScreens.MainMDI.lblALARM_Status)
                .RefreshSystemAlarms(AppScreens.MainMDI.txtSystemAlarms)
                .RefreshSystemStatusValues(AppScreens.MainMDI.txtSystemStatusValues)
                .RefreshActiveGroups(AppScreens.MainMDI.txtActiveGroupValues)
            End With
            ' The three system-status boxes on the meter form all receive the same
            ' SystemStatusValues text.
            If meterFormVisible Then
                With custmeth
                    .RefreshSystemStatusValues(_form.txtSystemStatusValues1)
                    .RefreshSystemStatusValues(_form.txtSystemStatusValues2)
                    .RefreshSystemStatusValues(_form.txtSystemStatusValues3)
                    .RefreshActiveGroups(_form.txtActiveGroupValues)
                    .RefreshActiveGroupLabels(_form.txtActiveGroupLabels)
                End With
            End If
        End Sub

        Private Sub UpdateLog_Handler(ByVal message As String) Handles _methods.UpdateLog
            RaiseEvent UpdateLog(message)
        End Sub

        Private Sub UpdateTestWindow_Handler(ByVal message As String) Handles _methods.UpdateTestWindow
            RaiseEvent UpdateTestWindow(message)
        End Sub

        ''' <summary>
        ''' Stop is overridden with an empty body, so calling Stop on this task does nothing. The
        ''' loop ends only when StopTask becomes True.
        ''' </summary>
        Public Overrides Sub [Stop]()

        End Sub
    End Class
    ''' <summary>
    ''' Unless paused, polls every _refreshRate milliseconds for the meter thread's UnitDataChanged
    ''' flag. When the flag is set, it has Communications re-read the changed groups.
    ''' </summary>
    Public Class MainRefreshTask
        Inherits ThreadWrapperBase
        Private _stopTask As Boolean
        Private _form As MDIMainForm
        Private _refreshRate As Integer
        Private _numOfExceptions As Integer
        Private _ctlType As ObjectType
        Private _pauseTask As Boolean
        Public Property StopTask() As Boolean
            Get
                Return Me._stopTask
            End Get
            Set(ByVal value As Boolean)
                Me._stopTask = value
            End Set
        End Property
        Public Property PauseTask() As Boolean
            Get
                Return _pauseTask
            End Get
            Set(ByVal value As Boolean)
                _pauseTask = value
            End Set
        End Property
        Public Sub New(ByVal form As MDIMainForm, Optional ByVal refreshRate As Integer = 500)
            _pauseTask = False
            Me._form = form
            Me._refreshRate = refreshRate
            Me._stopTask = False
        End Sub

        Protected Overrides Sub DoTask()
            Dim custmeth As New CustomMethods
            _numOfExceptions = 0
            Do
                If Not _pauseTask Then
                    CheckUnitDataChanges()
                End If
                System.Threading.Thread.Sleep(_refreshRate)
            Loop Until Me._stopTask
        End Sub
        Private Sub CheckUnitDataChanges()
            Dim comm As Communications = AppUtils.Comm
            With comm
                ' AndAlso keeps UnitDataChanged from being read when no meter thread exists. The
                ' flag is cleared only after ReadChangedGroups returns, and an exception there is
                ' not caught here, so it ends DoTask with the flag still set.
                If (Not .MeterThread Is Nothing) AndAlso (.MeterThread.UnitDataChanged) Then
                    .ReadChangedGroups()
                    .MeterThread.UnitDataChanged = False
                End If
            End With
            comm = Nothing
        End Sub

    End Class
    ''' <summary>
    ''' Each method wraps the given control in a new ControlRefresh and writes one string or
    ''' visibility value from AppUtils onto it. sender must convert to Control, because the
    ''' ControlRefresh constructor takes one.
    ''' </summary>
    Public Class CustomMethods
        Private _ctlType As ObjectType
        Public Sub New()

        End Sub

        Public Sub RefreshSystemStatus(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.Operating.SystemStatus)
            cr = Nothing
        End Sub

        Public Sub RefreshSystemStatusValues(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.Operating.SystemStatusValues)
            cr = Nothing
        End Sub
        Public Sub RefreshSystemStatusLabels(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.Operating.SystemStatusLabels)
            cr = Nothing
        End Sub

        Public Sub RefreshSystemAlarms(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.Operating.SystemAlarms)
            cr = Nothing
        End Sub

        Public Sub RefreshActiveGroupLabels(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.ActiveGroup.GroupLabels)
            cr = Nothing
        End Sub

        Public Sub RefreshActiveGroups(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            cr.ReplaceText(AppUtils.ActiveGroup.GroupValues)
            cr = Nothing
        End Sub

        ''' <summary>
        ''' The alarm control is visible only while a meter thread exists and reports Alarm as True.
        ''' With no meter thread it is hidden.
        ''' </summary>
        Public Sub RefreshGlobalAlarm(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            If Not AppUtils.Comm.MeterThread Is Nothing Then
                cr.ReplaceVisibleValue(AppUtils.Comm.MeterThread.Alarm)
            Else
                cr.ReplaceVisibleValue(False)
            End If
            cr = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Turns one tagged control into a displayed value. HandleControl chooses between refreshing
    ''' and disabling, RefreshValues dispatches by control type, and GetData fetches and reshapes
    ''' the value. ControlRefresh or CheckedListBoxUtilities then writes it on the UI thread, and
    ''' failures surface through HandleRefreshException.
    ''' </summary>
    Public Class RefreshMethods
        Delegate Sub SetEnableCallback(ByRef ctl As Object, ByVal state As Boolean)
        Public Event UpdateLog(ByVal message As String)
        Public Event UpdateTestWindow(ByVal message As String)
        Private _ctlType As ObjectType
        Public Sub HandleControl(ByRef ctl As Control)
            Dim tableNdx As String
            Dim table As String

            ' Any exception here, from the lookups or from the refresh itself, is discarded, so
            ' the control simply keeps its last value.
            Try
                ' The table name and index are read from the control through SettingsUtilities. A
                ' control with either one empty is left untouched.
                table = SettingsUtilities.GetTable(ctl)
                tableNdx = SettingsUtilities.GetTableNdx(ctl)

                If (table = "") Or (tableNdx = "") Then Exit Sub

                ' Under Mono a modal dialog disables the other windows, and then every control
                ' on them reads as disabled: nothing is refreshed until the dialog is closed, or
                ' the Else branch below would disable the control for good.
                If ctl.FindForm() IsNot Nothing AndAlso Not ctl.FindForm().Enabled Then Exit Sub

                ' A control is refreshed only when BuildInfo.CCCheckOk accepts the setting's
                ' CCField against the current FIRMWARE entry and the control is enabled. Otherwise
                ' it is disabled. RefreshValues enables it again on the refresh path.
                If BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")("2").Current, AppUtils.Settings(table)(tableNdx).CCField) And (ctl.Enabled) Then
                    RefreshValues(ctl)
                Else
                    Me.SetEnable(ctl, False)
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' ctl is late bound, so any object with InvokeRequired, Invoke and Enabled works. Off the
        ''' UI thread the method re-enters itself through Invoke, which blocks until the UI thread
        ''' has run the Else branch.
        ''' </summary>
        Public Sub SetEnable(ByRef ctl As Object, ByVal state As Boolean)
            Dim ctltype As Type = ctl.GetType
            If ctl.InvokeRequired Then
                Dim d As New SetEnableCallback(AddressOf SetEnable)
                ctl.Invoke(d, New Object() {ctl, state})
            Else
                ctl.Enabled = state
            End If
        End Sub

        ''' <summary>
        ''' The control is enabled before its value is written, and a type not listed is still
        ''' enabled but gets no value. Combo boxes pass their table and index on explicitly, while
        ''' the other types let GetData read them from the control again.
        ''' </summary>
        Private Sub RefreshValues(ByRef ctl As Control)
            Dim tableNdx As String
            Dim table As String = DECSLibrary.SettingsUtilities.GetTable(ctl)
            tableNdx = DECSLibrary.SettingsUtilities.GetTableNdx(ctl)
            Me.SetEnable(ctl, True)
            Select Case ctl.GetType.ToString
                Case "System.Windows.Forms.TextBox"
                    Me.RefreshText(ctl)
                Case "System.Windows.Forms.Label"
                    Me.RefreshText(ctl)
                Case "System.Windows.Forms.ComboBox"
                    Me.RefreshIndex(ctl, table, tableNdx)
                Case "CalnoVex.CustomComboBox"
                    Me.RefreshIndex(ctl, table, tableNdx)
                Case "System.Windows.Forms.CheckBox"
                    Me.RefreshCheckedValue(ctl)
                Case "CalnoVex.CustomCheckBox"
                    Me.RefreshCheckedValue(ctl)
                Case "System.Windows.Forms.RadioButton"
                    Me.RefreshCheckedValue(ctl)
                Case "CalnoVex.LED"
                    RefreshCheckedValue(ctl)
                Case "System.Windows.Forms.CheckedListBox"
                    RefreshSelectedItems(ctl)
            End Select
        End Sub

        ''' <summary>
        ''' GetData's string goes straight to ReplaceText. A ThreadAbortException is caught without
        ''' a dialog, and the runtime rethrows it at the end of the Catch, so the thread still
        ''' aborts.
        ''' </summary>
        Private Sub RefreshText(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            Try
                cr.ReplaceText(GetData(sender))
            Catch ex1 As Threading.ThreadAbortException
            Catch ex As Exception
                HandleRefreshException(sender, ex)
            Finally
                cr = Nothing
            End Try
        End Sub
        Private Sub RefreshCheckedValue(ByVal sender As Object)
            Dim cr As New ControlRefresh(sender)
            Try
                ' GetData's string converts implicitly to Boolean. True or False, as
                ' DecideIfSpecialCaseNeeded produces, both work, while an unconvertible string
                ' throws and goes to HandleRefreshException.
                cr.ReplaceCheckedValue(GetData(sender))
            Catch ex1 As Threading.ThreadAbortException
            Catch ex As Exception
                HandleRefreshException(sender, ex)
            Finally
                cr = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Shows a modal Yes/No box on the calling thread, which halts the refresh loop until the
        ''' user answers. It then raises UpdateLog with the title and stack trace. Yes kills the
        ''' current process at once; No returns, and the pass goes on with the next control.
        ''' </summary>
        Private Sub HandleRefreshException(ByVal sender As Object, ByVal ex As Exception)
            Dim sTitle As String = MLString.ml_string(1637, "Shutdown Exception! ==> ") & SettingsUtilities.GetTable(sender) & "." & SettingsUtilities.GetTableNdx(sender)
            Dim exMessage As String = ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace
            Dim dr As DialogResult
            dr = MessageBox.Show(exMessage & vbNewLine & vbNewLine & MLString.ml_string(1947, "Do you want to shutdown the application?  If you choose 'No', the application will attempt to continue running."), sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Hand)
            RaiseEvent UpdateLog(sTitle & vbNewLine & exMessage)
            If dr = Windows.Forms.DialogResult.Yes Then
                Dim myProc As Process = Process.GetCurrentProcess
                myProc.Kill()
            End If

        End Sub
        Private Sub RefreshIndex(ByVal sender As Object, Optional ByVal table As String = "", Optional ByVal index As String = "")
            Dim cr As New ControlRefresh(sender)
            Try
                ' GetData's string converts implicitly to Integer, so "2" selects index 2. A
                ' fractional string is rounded by the conversion, and a non-numeric one throws
                ' into HandleRefreshException.
                cr.ReplaceIndex(GetData(sender, table, index))
            Catch ex1 As Threading.ThreadAbortException
            Catch ex As Exception
                HandleRefreshException(sender, ex)
            Finally
                cr = Nothing
            End Try
        End Sub

        Private Sub RefreshSelectedItems(ByVal sender As Object, Optional ByVal table As String = "", Optional ByVal index As String = "")
            Dim cut As New CheckedListBoxUtilities
            Try

                ' The CheckedListBox receives GetData's result, which for this control type is
                ' always the ConvertUnitToPCVal output.
                cut.SetSelectedInControl(sender, GetData(sender, table, index))
            Catch ex1 As Threading.ThreadAbortException
            Catch ex As Exception
                HandleRefreshException(sender, ex)
            Finally
                cut = Nothing
            End Try

        End Sub

        ''' <summary>
        ''' The caller's table and index are used when at least one of them is non-empty; when both
        ''' are empty they are read from the control. GetSpecial supplies the raw value and
        ''' DecideIfSpecialCaseNeeded rewrites it in place. After an exception, the data held so far
        ''' is returned, which is String.Empty if GetSpecial itself failed.
        ''' </summary>
        Public Function GetData(ByVal sender As Object, Optional ByVal senderTable As String = "", Optional ByVal senderIndex As String = "") As String
            Dim table As String
            Dim index As String
            Dim data As String = String.Empty
            Try
                If (senderTable = "") And (senderIndex = "") Then
                    table = SettingsUtilities.GetTable(sender)
                    index = SettingsUtilities.GetTableNdx(sender)
                Else
                    table = senderTable
                    index = senderIndex
                End If
                data = AppUtils.Special.GetSpecial(table, index, AppUtils.Comm.IsConnected, sender)
                DecideIfSpecialCaseNeeded(sender, table, index, data)
            Catch ex As Exception
                HandleRefreshException(sender, ex)
            Finally
            End Try
            Return data
        End Function

        ''' <summary>
        ''' data arrives as GetSpecial's result and is replaced through ByRef. Several branches fall
        ''' back to the stored Current divided by Scale when data is empty, and VB converts the
        ''' Current string to a number for that division.
        ''' </summary>
        Private Sub DecideIfSpecialCaseNeeded(ByVal sender As Object, ByVal table As String, ByVal index As String, ByRef data As String)
            With AppUtils.Settings(table)(index)
                Dim datVal As String = .Current
                Dim type As String = sender.GetType.ToString
                Select Case type
                    Case "System.Windows.Forms.ComboBox", "CalnoVex.CustomComboBox"
                        If data = "" Then
                            ' Example: Current "1200" with Scale 10 and empty data gives "120",
                            ' which ReplaceIndex then uses as the index. Non-empty data is kept
                            ' unchanged.
                            data = datVal / .Scale
                        End If
                    Case "System.Windows.Forms.CheckedListBox"
                        Dim cklb As CheckedListBox = sender
                        Dim cut As New CheckedListBoxUtilities
                        ' A CheckedListBox always uses the scaled stored value and ignores
                        ' GetSpecial's result.
                        datVal = datVal / .Scale
                        data = cut.ConvertUnitToPCVal(sender, table, index, datVal, AppUtils.Settings)
                        cut = Nothing
                    Case "System.Windows.Forms.CheckBox", "CalnoVex.CustomCheckBox"
                        ' Example: Current "3" with Scale 1 gives 3, and CBool(3) is True, so data
                        ' becomes "True". Only a scaled value of exactly 0 gives "False".
                        ' Non-empty data is kept as it is.
                        datVal = datVal / .Scale
                        If data = "" Then
                            data = CBool(datVal).ToString
                        End If
                    Case "System.Windows.Forms.RadioButton"
                        ' A RadioButton converts GetSpecial's own result, not Current. An empty or
                        ' otherwise unconvertible string throws here and reaches GetData's
                        ' handler.
                        data = CBool(data).ToString
                    Case "CalnoVex.LED"
                        ' An LED uses the stored Current unscaled and ignores GetSpecial's result.
                        data = CBool(datVal).ToString
                    Case Else
                        Dim val As Double
                        ' Only a numeric Current is formatted. A non-numeric Current replaces data
                        ' outright, even when GetSpecial returned something.
                        If Double.TryParse(datVal, val) Then
                            Dim val2 As Double = 0.0
                            Dim valueFormat As String = .Format
                            ' Example: Current "2500", Scale 100, Format "0.00" and empty data on
                            ' a TextBox give val2 = 25 and data "25.00". Non-empty data is used as
                            ' the number instead and must itself convert to Double.
                            If data = "" Then
                                val2 = datVal / .Scale
                            Else
                                val2 = data
                            End If
                            ' A Label whose setting Access is not RWS goes through
                            ' GetFormatedValue, while an RWS label shows Current raw, unscaled and
                            ' unformatted. Every other control uses VB Format with the setting's
                            ' Format string.
                            If TypeOf (sender) Is Label Then
                                If Not (AppUtils.Settings(table)(index).Access = "RWS") Then
                                    data = GetFormatedValue(val2, valueFormat)
                                Else
                                    data = datVal
                                End If
                            Else
                                data = Format(val2, valueFormat)
                            End If

                        Else
                            data = datVal
                        End If
                End Select
            End With
        End Sub

    End Class
    ''' <summary>
    ''' Walks the settings form's tab pages every _refreshRate milliseconds while the form is
    ''' visible and PauseTask is False. Its RefreshControl passes on only the few controls picked by
    ''' name. TaskComplete is set True and TaskCompleted is raised on every completed cycle, paused
    ''' and hidden cycles included.
    ''' </summary>
    Public Class SettingFormRefreshTask
        Inherits ThreadWrapperBase
        Public Event TaskCompleted()
        Public Event UpdateTestWindow(ByVal message As String)

        Private _stopTask As Boolean
        Private _form As SettingsAdjustForm
        Private _tabs As TabControl.TabPageCollection
        Private _refreshRate As Integer
        Private _numOfExceptions As Integer
        Private _ctlType As ObjectType
        Private WithEvents _methods As New RefreshMethods
        Private _pauseTask As Boolean
        Private _taskcompleted As Boolean
        Public Property StopTask() As Boolean
            Get
                Return Me._stopTask
            End Get
            Set(ByVal value As Boolean)
                Me._stopTask = value
            End Set
        End Property
        Public Property PauseTask() As Boolean
            Get
                Return _pauseTask
            End Get
            Set(ByVal value As Boolean)
                _pauseTask = value
            End Set
        End Property
        Public ReadOnly Property TaskComplete() As Boolean
            Get
                Return _taskcompleted

            End Get
        End Property
        Public Sub New(ByVal form _
                       As SettingsAdjustForm, ByVal tabs As TabControl.TabPageCollection, _
                       Optional ByVal refreshRate As Integer = 500)
            Me._form = form
            Me._tabs = tabs
            Me._refreshRate = refreshRate
            Me._stopTask = False
            Me._pauseTask = False
        End Sub

        Protected Overrides Sub DoTask()

            Me._numOfExceptions = 0
            _pauseTask = False
            Dim pauseInvalid As Boolean
            Do
                pauseInvalid = _pauseTask
                Try
                    If Not _pauseTask Then

                        _taskcompleted = False
                        If _form.Visible Then
                            For Each tab As TabPage In _tabs
                                For Each ctl As Control In tab.Controls
                                    If SearchForTabs(ctl) Then
                                        ' Returning here leaves DoTask with TaskComplete still
                                        ' False and without a TaskCompleted event.
                                        Exit Sub
                                    End If
                                Next
                            Next
                        End If
                    End If
                    _taskcompleted = True
                    RaiseEvent TaskCompleted()
                Catch ex As Exception
                    ' An exception abandons the rest of the cycle, and because the Catch follows
                    ' the completion step, TaskCompleted is not raised for that cycle.
                    RaiseEvent UpdateTestWindow(ex.Message)
                End Try
                ' The sleep follows a failed pass too, so a lasting error is not retried at once.
                System.Threading.Thread.Sleep(_refreshRate)
            Loop Until Me._stopTask
        End Sub


        ''' <summary>
        ''' Uses the same one-level TabControl walk as RefreshTask, and a True result ends DoTask.
        ''' </summary>
        Private Function SearchForTabs(ByRef control As Control) As Boolean
            Dim stopNow As Boolean = False
            Dim ctlType As String
            ctlType = control.GetType.ToString
            If ctlType = "System.Windows.Forms.TabControl" Then
                Dim tabs As TabControl
                Dim tab As TabPage
                Dim ctl As Control
                tabs = control
                For Each tab In tabs.TabPages
                    For Each ctl In tab.Controls
                        If SearchForControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Next
            Else
                If SearchForControl(control) Then
                    stopNow = True
                End If
            End If
            Return stopNow
        End Function

        ''' <summary>
        ''' Uses the same one-level GroupBox or Panel expansion as the other tasks.
        ''' </summary>
        Private Function SearchForControl(ByRef control As Control) As Boolean

            Dim stopNow As Boolean = False
            Select Case control.GetType.ToString
                Case "System.Windows.Forms.GroupBox", "System.Windows.Forms.Panel"
                    Dim ctl As Control
                    For Each ctl In control.Controls
                        If RefreshControl(ctl) Then
                            stopNow = True
                            Return stopNow
                        End If
                    Next
                Case Else
                    If RefreshControl(control) Then
                        stopNow = True
                    End If
            End Select
            Return stopNow
        End Function

        Private Function RefreshControl(ByRef control As Control) As Boolean

            Dim stopNow As Boolean = False
            Dim name As String

            name = "Label171"
            Dim name2 = "Label169"
            Dim name3 = "Label167"
            Dim tr3 As String
            Dim tr4 As String = "Label107"
            tr3 = "Label106"
            ' Only a control whose Name is one of the five label names above reaches
            ' HandleControl. Every other control is visited but not refreshed.
            If (control.Name = name) Or (control.Name = name2) Or (control.Name = name3) Or (control.Name = tr4) Or (control.Name = tr3) Then
                _methods.HandleControl(control)
            End If

            ' The stop flag is checked after every control visited, refreshed or not, so the walk
            ' can still end between controls.
            If _stopTask Then stopNow = True
            Return stopNow
        End Function
    End Class
End Class
