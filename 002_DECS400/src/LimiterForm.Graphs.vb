' Hosts the limiter settings window, with over-excitation (OEL) current charts and
' under-excitation (UEL) power charts for a primary and a secondary group. Load styles the charts
' and creates the TakeoverOEL and UEL helpers, which plot both groups. It then starts a background
' refresh task over the tab pages. The helpers send back curve data and I-Max values through
' events, and the handlers here send each one to the chart or text boxes for its group and redraw.
' Separate methods swap sets of text boxes and enable or disable parameter panels depending on
' connection state and style selections.
Imports Basler.Utilities
Imports System.ComponentModel
Imports ZedGraph
Imports DECSLibrary


Partial Public Class LimiterForm
    Inherits System.Windows.Forms.Form

#Region "Window Form"
    ''' <summary>
    ''' Catching WM_CLOSE (the standard Windows close message) hides the form instead. Because the
    ''' message never reaches the base handler, the form is neither closed nor disposed here, so its
    ''' refresh task and chart state remain for the next time it is shown. Every other message goes
    ''' to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_CLOSE As Integer = &H10

        'Ignore Close Windows Form
        If m.Msg = WM_CLOSE Then
            Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Passes straight through to the refresh task's pause flag. The task only exists after Load
    ''' succeeds, so using this property before then throws a NullReferenceException.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return _RefreshThread.PauseTask()
        End Get
        Set(ByVal value As Boolean)
            _RefreshThread.PauseTask = value
        End Set
    End Property

#End Region

#Region "Methods"
#Region "Controls"
    Private Sub refreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TakeoverOEL1_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TakeoverOEL1.DragLeave

    End Sub

    ''' <summary>
    ''' Runs after every zoom on the primary OEL chart. The scroll range is reset to the axis maxima
    ''' at that moment, so the scroll bars span up to the scale the zoom just produced. Pan and zoom
    ''' are then allowed in both directions. The reset-zoom button hides these scroll bars again.
    ''' </summary>
    Private Sub TakeoverOEL1_Zoom(ByVal sender As ZedGraph.ZedGraphControl, ByVal oldstate As ZedGraph.ZoomState, ByVal newstate As ZedGraph.ZoomState) Handles TakeoverOEL1.ZoomEvent
        ' Add a scroll bar
        TakeoverOEL1.AutoScroll = True
        TakeoverOEL1.IsShowHScrollBar = True
        TakeoverOEL1.IsShowVScrollBar = True
        TakeoverOEL1.ScrollMaxX = TakeoverOEL1.GraphPane.XAxis.Scale.Max
        TakeoverOEL1.ScrollMaxY = TakeoverOEL1.GraphPane.YAxis.Scale.Max

        TakeoverOEL1.VerticalScroll.Enabled = True
        TakeoverOEL1.HorizontalScroll.Enabled = True

        TakeoverOEL1.IsEnableHPan = True
        TakeoverOEL1.IsEnableVPan = True
        TakeoverOEL1.IsEnableVZoom = True
        TakeoverOEL1.IsEnableHZoom = True
    End Sub

    ''' <summary>
    ''' Mirrors the primary handler above for the secondary OEL chart, so each chart keeps its own
    ''' scroll range.
    ''' </summary>
    Private Sub TakeoverOEL2_Zoom(ByVal sender As ZedGraph.ZedGraphControl, ByVal oldstate As ZedGraph.ZoomState, ByVal newstate As ZedGraph.ZoomState) Handles TakeoverOEL2.ZoomEvent
        ' Add a scroll bar
        TakeoverOEL2.AutoScroll = True
        TakeoverOEL2.IsShowHScrollBar = True
        TakeoverOEL2.IsShowVScrollBar = True
        TakeoverOEL2.ScrollMaxX = TakeoverOEL2.GraphPane.XAxis.Scale.Max
        TakeoverOEL2.ScrollMaxY = TakeoverOEL2.GraphPane.YAxis.Scale.Max

        TakeoverOEL2.VerticalScroll.Enabled = True
        TakeoverOEL2.HorizontalScroll.Enabled = True

        TakeoverOEL2.IsEnableHPan = True
        TakeoverOEL2.IsEnableVPan = True
        TakeoverOEL2.IsEnableVZoom = True
        TakeoverOEL2.IsEnableHZoom = True
    End Sub

#End Region

    ''' <summary>
    ''' The steps run in a fixed order. The charts are styled and both helpers are built and plot
    ''' their data before the refresh task is created and started. If any step throws, the remaining
    ''' steps are skipped, the message and stack trace are logged, and _ready is not set.
    ''' </summary>
    Private Sub frmLimiters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '.ico file must be an Embedded Resource
            Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

            'Create the primary and secondary event handlers - process
            AppUtils.Control.InitEventHandlers(tabMain.TabPages, Nothing)

            'Create tooltips
            AppUtils.Control.CreateToolTips(ToolTip, tabMain, Nothing)

            'init member
            InitTakeoverOEL()

            'init member
            InitUEL()

            ' Updates the primary and secondary VAR limiter setpoint ranges through
            ' AppUtils.Setpoints before the refresh task starts.
            InitSetpointRanges()

            'Create the thread
            _RefreshThread = New Refresh.RefreshTask(Me, tabMain.TabPages, 250)
            'Name the thread since it may show up in the debugger's
            'Threads window.
            _RefreshThread.Thread.Name = _THREAD_NAME
            'Specify that the worker threads run at lowest their priority since
            'they will be doing a lot of screen updating.
            _RefreshThread.Thread.Priority = Threading.ThreadPriority.Lowest

            'Now start the worker thread.
            _RefreshThread.Start()

            ' Reached only if every step above completed without an exception.
            _ready = True
        Catch ex As Exception
            ' The log entry is the exception message followed by its stack trace on a new line.
            ' The empty second argument matches every other UpdateLog call in this class.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub

    Private Sub InitSetpointRanges()
        AppUtils.Setpoints.UpdatePrimaryVarLimiter()
        AppUtils.Setpoints.UpdateSecondaryVarLimiter()
    End Sub

    ''' <summary>
    ''' Does something only while AppUtils.Comm reports a connection. In that case it hides and
    ''' disables one set of text boxes (27-29, 26, 23-25, 30) and shows and enables a replacement
    ''' for each. It also relabels LinkLabel30 and disables the dv/dt controls. When there is no
    ''' connection, nothing changes. reInitControls undoes the swap.
    ''' </summary>
    Public Sub InitControls()
        If AppUtils.Comm.IsConnected Then
            TextBox27.Visible = False
            TextBox28.Visible = False
            TextBox29.Visible = False
            TextBox32.Visible = True
            TextBox34.Visible = True
            TextBox37.Visible = True
            TextBox27.Enabled = False
            TextBox28.Enabled = False
            TextBox29.Enabled = False
            TextBox32.Enabled = True
            TextBox34.Enabled = True
            TextBox37.Enabled = True
            ' Each replacement box is moved onto the spot of the box it hides, so the layout looks
            ' the same whichever set is showing.
            TextBox32.Location = TextBox27.Location
            TextBox34.Location = TextBox28.Location
            TextBox37.Location = TextBox29.Location

            'OEL Current Limits
            TextBox56.Visible = True
            TextBox56.Enabled = True
            TextBox26.Visible = False
            TextBox26.Enabled = False
            TextBox56.Location = TextBox26.Location

            TextBox23.Visible = False ' dropout timer
            TextBox24.Visible = False
            TextBox25.Visible = False

            TextBox74.Visible = True
            TextBox72.Visible = True
            TextBox69.Visible = True
            TextBox23.Enabled = False
            TextBox24.Enabled = False
            TextBox25.Enabled = False
            TextBox74.Enabled = True
            TextBox72.Enabled = True
            TextBox69.Enabled = True
            TextBox74.Location = TextBox23.Location
            TextBox72.Location = TextBox24.Location
            TextBox69.Location = TextBox25.Location

            TextBox30.Visible = False
            TextBox30.Enabled = False
            TextBox60.Visible = True
            TextBox60.Enabled = True
            TextBox60.Location = TextBox30.Location

            ' Relabelled here and set back to "OEL Mode" in reInitControls.
            LinkLabel30.Text = "Styles"
            LinkLabel22.Enabled = False
            uidvdtLevel.Enabled = False
            chkdvdt.Enabled = False
            Label71.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reverses InitControls whether or not a connection exists. The replacement boxes are hidden
    ''' but left at the positions InitControls gave them. It also enables LinkLabel23, which
    ''' InitControls does not change.
    ''' </summary>
    Public Sub reInitControls()
        TextBox27.Visible = True
        TextBox28.Visible = True
        TextBox29.Visible = True
        TextBox32.Visible = False
        TextBox34.Visible = False
        TextBox37.Visible = False
        TextBox27.Enabled = True
        TextBox28.Enabled = True
        TextBox29.Enabled = True
        TextBox32.Enabled = False
        TextBox34.Enabled = False
        TextBox37.Enabled = False

        TextBox56.Enabled = False
        TextBox56.Visible = False
        TextBox26.Enabled = True
        TextBox26.Visible = True

        TextBox23.Visible = True ' dropout timer
        TextBox24.Visible = True
        TextBox25.Visible = True
        TextBox74.Visible = False
        TextBox72.Visible = False
        TextBox69.Visible = False

        TextBox23.Enabled = True ' dropout timer
        TextBox24.Enabled = True
        TextBox25.Enabled = True

        TextBox74.Enabled = False
        TextBox72.Enabled = False
        TextBox69.Enabled = False

        LinkLabel30.Text = "OEL Mode"
        LinkLabel22.Enabled = True
        uidvdtLevel.Enabled = True
        chkdvdt.Enabled = True
        Label71.Enabled = True
        LinkLabel23.Enabled = True

        TextBox30.Visible = True
        TextBox30.Enabled = True
        TextBox60.Visible = False
        TextBox60.Enabled = False
    End Sub

    Public Sub DisableControlsCC7()
        chkVARL.Enabled = False
    End Sub
    Public Sub EnableControlsCC7()
        chkVARL.Enabled = True
    End Sub

    ''' <summary>
    ''' Styles a UEL chart. The Y axis is reversed, so larger absorbed kVAR values plot lower down.
    ''' The real-power scale is drawn on the top axis (X2), and the bottom X axis is hidden and made
    ''' transparent. Both scales use "F1", which gives one decimal place, for example 12.5.
    ''' </summary>
    Private Sub CreateGraph_UEL1(ByVal uelpane As GraphPane)
        uelpane.YAxis.Scale.IsReverse = True
        uelpane.Border.IsVisible = False
        uelpane.Margin.Right = 30
        uelpane.Margin.Bottom = 30
        uelpane.Margin.Top = 25
        uelpane.Fill.Color = Color.LightSteelBlue
        uelpane.Chart.Fill.Color = Color.LightSteelBlue
        uelpane.Fill.Type = FillType.GradientByColorValue

        uelpane.X2Axis.Scale.Format = "F1"
        uelpane.YAxis.Scale.Format = "F1"

        uelpane.YAxis.Scale.FontSpec.Size = 22
        uelpane.X2Axis.Scale.FontSpec.Size = 22

        uelpane.YAxis.Title.FontSpec.Size = 22
        uelpane.X2Axis.Title.FontSpec.Size = 22


        uelpane.Title.Text = ""
        uelpane.X2Axis.Title.FontSpec.IsBold = False
        uelpane.YAxis.Title.FontSpec.IsBold = False

        ' Axis titles come from MLString.ml_string, which takes a numeric id and a text.
        uelpane.YAxis.Title.Text = MLString.ml_string(1948, "Reactive Power Absorb {kVAR}")
        uelpane.X2Axis.Title.Text = MLString.ml_string(2137, "Real Power Generate  {kW}")
        uelpane.X2Axis.Color = Color.Gray
        uelpane.X2Axis.MajorTic.Color = Color.Gray
        uelpane.YAxis.Color = Color.Gray
        uelpane.YAxis.MajorTic.Color = Color.Gray


        ' Only X2 is shown. Any X-axis styling on this pane therefore affects the top edge through
        ' X2, not XAxis.
        uelpane.XAxis.IsVisible = False
        uelpane.X2Axis.IsVisible = True
        uelpane.Chart.Border.Color = Color.Transparent

        uelpane.X2Axis.MajorGrid.IsVisible = True
        uelpane.X2Axis.MinorTic.IsInside = False
        uelpane.X2Axis.MajorTic.IsInside = False
        uelpane.X2Axis.MinorTic.IsOutside = False

        uelpane.YAxis.MajorGrid.IsVisible = True
        uelpane.YAxis.MinorTic.IsInside = False
        uelpane.YAxis.MinorTic.IsOutside = False
        uelpane.YAxis.MajorTic.IsInside = False
        uelpane.YAxis.MajorTic.IsOpposite = False
        uelpane.YAxis.MinorTic.IsOpposite = False

        uelpane.X2Axis.MajorTic.IsOpposite = False
        uelpane.X2Axis.MinorTic.IsOpposite = False

        uelpane.XAxis.Color = Color.Transparent
    End Sub

    ''' <summary>
    ''' Styles an OEL current-versus-time chart. X scale labels use "0" for whole numbers, for
    ''' example 3.7 shows as 4. The Y format "f2" is set, but the Y scale labels are hidden further
    ''' down, so only the Y title and grid appear. The X scale font size set to 18 here is replaced
    ''' by the later assignment of 22.
    ''' </summary>
    Private Sub CreateGraph_OEL1(ByVal oelpane As GraphPane)
        oelpane.Title.Text = ""
        oelpane.XAxis.Title.Text = MLString.ml_string(1951, "Time {sec}")
        oelpane.YAxis.Title.Text = MLString.ml_string(1950, "OEL Current Level {A}")

        oelpane.XAxis.Title.FontSpec.Size = 18
        oelpane.YAxis.Title.FontSpec.Size = 18

        oelpane.XAxis.Scale.FontSpec.Size = 18

        oelpane.XAxis.Title.FontSpec.IsBold = False
        oelpane.YAxis.Title.FontSpec.IsBold = False

        oelpane.Border.IsVisible = False
        oelpane.Fill.Color = Color.LightSteelBlue


        oelpane.Chart.Fill.Color = Color.LightSteelBlue
        oelpane.Fill.Type = FillType.GradientByColorValue
        oelpane.X2Axis.IsVisible = False
        oelpane.XAxis.Scale.Format = "0"
        oelpane.YAxis.Scale.Format = "f2"

        oelpane.Chart.Border.Color = Color.Transparent
        oelpane.XAxis.Color = Color.Gray
        oelpane.XAxis.MinorTic.IsOpposite = False
        oelpane.XAxis.MajorTic.IsOpposite = False

        oelpane.XAxis.MinorTic.IsInside = False
        oelpane.XAxis.MajorGrid.IsVisible = True
        oelpane.XAxis.MinorTic.IsOutside = False
        oelpane.XAxis.MajorTic.IsInside = False
        oelpane.XAxis.MajorTic.Color = Color.Gray
        oelpane.XAxis.Scale.FontSpec.Size = 22

        oelpane.YAxis.MajorGrid.IsVisible = True
        oelpane.YAxis.Color = Color.Gray
        oelpane.YAxis.MinorTic.IsOpposite = False
        oelpane.YAxis.MajorTic.IsOpposite = False

        oelpane.YAxis.Scale.FontSpec.Size = 22

        ' Hides the Y tick labels. This is why the "f2" format above does not show on screen.
        oelpane.YAxis.Scale.IsVisible = False
        oelpane.YAxis.Scale.MajorStepAuto = True

        oelpane.YAxis.MinorTic.IsInside = False
        oelpane.YAxis.MinorTic.IsOutside = False
        oelpane.YAxis.MajorTic.IsInside = False ' accounting for axis label weirdness
        oelpane.YAxis.MajorTic.IsOutside = False ' accounting for axis label weirdness

        oelpane.X2Axis.MinorTic.IsInside = False ' accounting for axis label weirdness

        oelpane.Y2Axis.MinorTic.IsInside = False ' accounting for axis label weirdness
        oelpane.Y2Axis.MinorTic.IsOutside = False ' accounting for axis label weirdness
    End Sub

#Region "Takeover OEL"

    ''' <summary>
    ''' The helper is built from the four display checkboxes, so its initial offline/online flags
    ''' match the UI. Both charts are styled before anything is plotted. The handlers are attached
    ''' with AddHandler on each call, so calling this method a second time would attach every
    ''' handler twice. Load calls it only once.
    ''' </summary>
    Private Sub InitTakeoverOEL()
        TakeoverOEL = New AppLimiter.AppTakeoverOEL(chkOffline.Checked, chkOnline.Checked, chkOffline2.Checked, chkOnline2.Checked)

        With TakeoverOEL
            CreateGraph_OEL1(TakeoverOEL1.GraphPane)
            CreateGraph_OEL1(TakeoverOEL2.GraphPane)
            ' A cursor interval of 0.0 is passed to the helper for each chart before the first
            ' plot.
            .CursorInterval(TakeoverOEL1.GraphPane, 0.0)
            .CursorInterval(TakeoverOEL2.GraphPane, 0.0)
            .PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Primary)
            .PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Secondary)
            ' Entering either primary I-Max box goes to the same helper method. The secondary
            ' boxes below share IMax2_Enter.
            AddHandler txtOfflineIMax.Enter, AddressOf .IMax1_Enter
            AddHandler txtOnlineIMax.Enter, AddressOf .IMax1_Enter
            ' Both primary checkboxes share one handler. That handler reads both states, so
            ' changing either one replots with the current pair.
            AddHandler chkOffline.CheckedChanged, AddressOf T_OEL_CheckBox1_CheckedChanged
            AddHandler chkOnline.CheckedChanged, AddressOf T_OEL_CheckBox1_CheckedChanged

            AddHandler txtOfflineIMax2.Enter, AddressOf .IMax2_Enter
            AddHandler txtOnlineIMax2.Enter, AddressOf .IMax2_Enter
            AddHandler chkOffline2.CheckedChanged, AddressOf T_OEL_CheckBox2_CheckedChanged
            AddHandler chkOnline2.CheckedChanged, AddressOf T_OEL_CheckBox2_CheckedChanged
        End With

        ' Items are added in this order so that SelectedIndex can be compared directly with
        ' AppLimiter.OelStyle in OelScalingParamsEnable. Index 0 is summing point and index 1 is
        ' takeover.
        uiOelStyle.Items.Clear()
        uiOelStyle.Items.Add(MLString.ml_string(1826, "Summing Point"))
        uiOelStyle.Items.Add(MLString.ml_string(1827, "Takeover"))
    End Sub

#End Region

#Region "UEL"

    ''' <summary>
    ''' Styles both UEL charts first. It then creates the helper with Custom curves for both groups
    ''' and plots both groups.
    ''' </summary>
    Private Sub InitUEL()
        CreateGraph_UEL1(uiUELChart1.GraphPane)
        CreateGraph_UEL1(uiUELChart2.GraphPane)

        UEL = New AppLimiter.AppUEL(Limiter.UEL.CurveOptions.Custom, Limiter.UEL.CurveOptions.Custom)
        With UEL
            .PlotUELData(Limiter.UEL.Group.Primary)
            .PlotUELData(Limiter.UEL.Group.Secondary)
        End With

        uiUelStyle.Items.Clear()
        uiUelStyle.Items.Add(MLString.ml_string(1826, "Summing Point"))
        uiUelStyle.Items.Add(MLString.ml_string(1827, "Takeover"))

        ' Item order matters because the selection handlers assign SelectedIndex straight to
        ' CurveOption1 and CurveOption2. Index 0 must be the Custom option and index 1 the
        ' internal one, matching Limiter.UEL.CurveOptions.
        uiCurveSelection1.Items.Clear()
        uiCurveSelection1.Items.Add(MLString.ml_string(1828, "Customized"))
        uiCurveSelection1.Items.Add(MLString.ml_string(1829, "Internal"))

        uiCurveSelection2.Items.Clear()
        uiCurveSelection2.Items.Add(MLString.ml_string(1828, "Customized"))
        uiCurveSelection2.Items.Add(MLString.ml_string(1829, "Internal"))
        ' Only the primary UEL chart has zoom turned off. The secondary chart keeps the control's
        ' default.
        uiUELChart1.IsEnableZoom = False
    End Sub

#End Region

    ''' <summary>
    ''' Stopping is cooperative: the task is only flagged through StopTask. If Load failed before
    ''' the task was created, the resulting null access is caught and logged.
    ''' </summary>
    Private Sub frmLimiters_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            _RefreshThread.StopTask = True
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

#End Region

#Region "Events - Handlers"

    ''' <summary>
    ''' Log messages from both the refresh task and the takeover OEL helper end up in the same file
    ''' log.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles _RefreshThread.UpdateLog, TakeoverOEL.UpdateLog
        AppUtils.FileIO.UpdateLog(Message, "")
    End Sub

    ''' <summary>
    ''' Forwards the refresh task's test-window messages to AppTest.
    ''' </summary>
    Private Sub UpdateTestWindow_Handler(ByVal Message As String) Handles _RefreshThread.UpdateTestWindow
        AppTest.UpdateTestWindow(Message, "")
    End Sub

#Region "OEL"
#Region "Takeover"
    ''' <summary>
    ''' Sends new curve data to the chart for its group. AxisChange recomputes the axis ranges for
    ''' the new points, and Invalidate then triggers the repaint. A group other than Primary or
    ''' Secondary does nothing. Exceptions are logged, not rethrown.
    ''' </summary>
    Private Sub RefreshTakeoverOELCurve_Handler(ByVal p_Group As Limiter.TakeoverOEL.Group, ByVal p_Series As Limiter.TakeoverOEL.Series, ByVal XData As Double(), ByVal YData As Double()) Handles TakeoverOEL.RefreshCurve
        Try
            With TakeoverOEL
                Select Case p_Group
                    Case Limiter.TakeoverOEL.Group.Primary
                        .RefreshSeries(TakeoverOEL1.GraphPane, p_Group, p_Series, XData, YData)
                        TakeoverOEL1.AxisChange()
                        TakeoverOEL1.Invalidate()
                    Case Limiter.TakeoverOEL.Group.Secondary
                        .RefreshSeries(TakeoverOEL2.GraphPane, p_Group, p_Series, XData, YData)
                        TakeoverOEL2.AxisChange()
                        TakeoverOEL2.Invalidate()
                End Select
            End With
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

#Region "Offline I-Max & Online I-Max"
    ''' <summary>
    ''' Picks a format number from the "LMT" settings by group, formats the offline and online I-Max
    ''' values with it, and passes both strings on for display. For example, Primary uses format 19
    ''' for the offline value and 22 for the online value, while Secondary uses 229 and 232. Neither
    ''' Select Case has an else branch.
    ''' </summary>
    Private Sub RefreshIMaxControls_Handler(ByVal p_Group As Limiter.TakeoverOEL.Group) Handles TakeoverOEL.RefreshIMaxControls
        With TakeoverOEL
            'Format from settings file and refresh
            Dim logStringFormat As Integer
            Select Case p_Group
                Case Limiter.TakeoverOEL.Group.Primary
                    logStringFormat = 19
                Case Limiter.TakeoverOEL.Group.Secondary
                    logStringFormat = 229
            End Select
            Dim fmt1 As String = AppUtils.AppSettingsUtils.GetFormat("LMT", logStringFormat)
            Dim OffValue As String = Format(.GetIMaxOffline(p_Group, True), fmt1)

            Select Case p_Group
                Case Limiter.TakeoverOEL.Group.Primary
                    logStringFormat = 22
                Case Limiter.TakeoverOEL.Group.Secondary
                    logStringFormat = 232
            End Select

            Dim fmt2 As String = AppUtils.AppSettingsUtils.GetFormat("LMT", logStringFormat)
            Dim OnValue As String = Format(.GetIMaxOnline(p_Group, True), fmt2)

            RefreshIMaxControls(p_Group, OffValue, OnValue)
        End With
    End Sub

    ''' <summary>
    ''' Writes the two formatted values into the text boxes for the given group. Any other group
    ''' leaves all four boxes unchanged.
    ''' </summary>
    Private Sub RefreshIMaxControls(ByVal p_Group As Limiter.TakeoverOEL.Group, ByVal p_OffValue As String, ByVal p_OnValue As String)
        'update display controls of the given group
        Select Case p_Group
            Case Limiter.TakeoverOEL.Group.Primary
                txtOfflineIMax.Text = p_OffValue
                txtOnlineIMax.Text = p_OnValue
            Case Limiter.TakeoverOEL.Group.Secondary
                txtOfflineIMax2.Text = p_OffValue
                txtOnlineIMax2.Text = p_OnValue
        End Select
    End Sub


#Region "Checkbox 1 Display Options"
    ''' <summary>
    ''' Copies both primary checkbox states into the helper, then replots only the primary group.
    ''' </summary>
    Private Sub T_OEL_CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        With TakeoverOEL
            .DisplayOffline = chkOffline.Checked
            .DisplayOnline = chkOnline.Checked
            .PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Primary)
        End With
    End Sub
#End Region
#Region "Checkbox 2 Display Options"
    ''' <summary>
    ''' Does the same for the secondary checkboxes, using the helper's second set of display flags
    ''' and replotting only the secondary group.
    ''' </summary>
    Private Sub T_OEL_CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        With TakeoverOEL
            .DisplayOffline2 = chkOffline2.Checked
            .DisplayOnline2 = chkOnline2.Checked
            .PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Secondary)
        End With

    End Sub

#End Region

#Region "Reset Zoom for Takeover Chart"
    ''' <summary>
    ''' Hides the scroll bars that the zoom handler turned on and asks the helper to reset the
    ''' pane's zoom. It then recomputes the axes and repaints, so the change shows at once.
    ''' </summary>
    Private Sub btnTakeoverOELResetZoom1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeoverOELResetZoom1.Click
        'resize window
        TakeoverOEL1.IsShowHScrollBar = False
        TakeoverOEL1.IsShowVScrollBar = False
        With TakeoverOEL
            .ChartResetZoom(TakeoverOEL1.GraphPane)
        End With
        TakeoverOEL1.AxisChange()
        TakeoverOEL1.Invalidate()
    End Sub

    ''' <summary>
    ''' Same reset for the secondary chart and its scroll bars.
    ''' </summary>
    Private Sub btnTakeoverOELResetZoom2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeoverOELResetZoom2.Click
        'resize window
        TakeoverOEL2.IsShowHScrollBar = False
        TakeoverOEL2.IsShowVScrollBar = False

        With TakeoverOEL
            .ChartResetZoom(TakeoverOEL2.GraphPane)
        End With
        TakeoverOEL2.AxisChange()
        TakeoverOEL2.Invalidate()
    End Sub
#End Region
#End Region
#End Region
#End Region

#Region "UEL"

#Region "Tab Control 2"
    ''' <summary>
    ''' The selected index is stored as the curve option without any translation, then the primary
    ''' UEL curve is replotted. This relies on the item order set in InitUEL.
    ''' </summary>
    Private Sub uiCurveSelection1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCurveSelection1.SelectedIndexChanged
        UEL.CurveOption1 = uiCurveSelection1.SelectedIndex
        UEL.PlotUELData(Limiter.UEL.Group.Primary)
    End Sub
    ''' <summary>
    ''' Same as above for the secondary group and CurveOption2.
    ''' </summary>
    Private Sub uiCurveSelection2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCurveSelection2.SelectedIndexChanged
        UEL.CurveOption2 = uiCurveSelection2.SelectedIndex
        UEL.PlotUELData(Limiter.UEL.Group.Secondary)
    End Sub

#End Region
    ''' <summary>
    ''' Works like the takeover curve handler, but also passes the curve option so the helper can
    ''' draw the selected curve type on the matching UEL chart.
    ''' </summary>
    Private Sub RefreshUELCurve_Handler(ByVal group As Limiter.UEL.Group, ByVal series As Limiter.UEL.Series, _
                                        ByVal curveOption As Limiter.UEL.CurveOptions, ByVal xData As Double(), ByVal yData As Double()) Handles UEL.RefreshCurve
        Try
            With UEL
                Select Case group
                    Case Limiter.UEL.Group.Primary
                        .RefreshSeries(uiUELChart1.GraphPane, group, series, curveOption, xData, yData)
                        uiUELChart1.AxisChange()
                        uiUELChart1.Invalidate()
                    Case Limiter.UEL.Group.Secondary
                        .RefreshSeries(uiUELChart2.GraphPane, group, series, curveOption, xData, yData)
                        uiUELChart2.AxisChange()
                        uiUELChart2.Invalidate()
                End Select
            End With
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

#End Region

#Region "OEL Scaling"
    ''' <summary>
    ''' Re-evaluates which OEL scaling panel is enabled whenever the enable checkbox changes.
    ''' </summary>
    Private Sub uiOelScalingEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOelScalingEnable.CheckedChanged
        OelScalingParamsEnable()
    End Sub

    ''' <summary>
    ''' Returns without any change while AppUtils.AppStartingUp is set. Otherwise the SCL scaling
    ''' panel's controls are enabled or disabled to match the checkbox.
    ''' </summary>
    Private Sub uiSclScalingEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSclScalingEnable.CheckedChanged
        If AppUtils.AppStartingUp Then Exit Sub
        If uiSclScalingEnable.Checked Then
            EnableSummingPointParams(True, uiSclScaling.Controls)
        Else
            EnableSummingPointParams(False, uiSclScaling.Controls)
        End If
    End Sub

    ''' <summary>
    ''' At most one of the two OEL scaling panels ends up enabled: the one matching the selected
    ''' style, and only while the checkbox is checked. For example, with Takeover selected and the
    ''' box checked, the takeover panel is enabled and the summing-point panel is disabled. If the
    ''' box is unchecked, both are disabled. If the selected index matches neither style, for
    ''' example -1, both panels are left as they were.
    ''' </summary>
    Private Sub OelScalingParamsEnable()
        Select Case uiOelStyle.SelectedIndex
            Case AppLimiter.OelStyle.SummingPoint
                If uiOelScalingEnable.Checked Then
                    EnableSummingPointParams(True, uiSummingPointOelScaling.Controls)
                    EnableSummingPointParams(False, uiTakeoverOelScaling.Controls)
                Else
                    EnableSummingPointParams(False, uiSummingPointOelScaling.Controls)
                    EnableSummingPointParams(False, uiTakeoverOelScaling.Controls)
                End If
            Case AppLimiter.OelStyle.Takeover
                If uiOelScalingEnable.Checked Then
                    EnableSummingPointParams(True, uiTakeoverOelScaling.Controls)
                    EnableSummingPointParams(False, uiSummingPointOelScaling.Controls)
                Else
                    EnableSummingPointParams(False, uiTakeoverOelScaling.Controls)
                    EnableSummingPointParams(False, uiSummingPointOelScaling.Controls)
                End If
        End Select
    End Sub

#End Region

#End Region

End Class
