' Monitors the device in real time and drives the frequency response test from a form with four
' graphs. Each GraphData packet from the communications object holds twelve 4-byte IEEE values,
' which are decoded and passed to the window's thread for plotting. After each cycle of the
' low-priority refresh task, the child forms, graph limits and filter boxes are refreshed. The
' frequency test alternates between DoFrequencyResponseTest, which programs one frequency and arms
' FRTestTimer, and the timer tick, which collects the result and steps one frequency lower. Load
' builds the refresh task, communications and point buffers, and Closing stops and releases them
' in reverse.
#Region " Imports "

Imports DECSLibrary

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports ZedGraph

#End Region

Partial Public Class RTMForm
Inherits System.Windows.Forms.Form

#Region " Property Variables "

''' <summary>
''' Declared WithEvents so its TaskCompleted event reaches the handler below; it is only created in
''' Load, after the icon and control setup succeed.
''' </summary>
Private WithEvents _RefreshThread As Refresh.RefreshTask

''' <summary>
''' Passes straight through to the refresh task, so it may only be used after Load has created
''' _RefreshThread.
''' </summary>
Public Property RefreshThread_PauseTask() As Boolean
Get
Return _RefreshThread.PauseTask
End Get
Set(value As Boolean)
_RefreshThread.PauseTask = value
End Set
End Property

''' <summary>
''' Raises GraphData with raw packets; its CommMode switches between Standard command/response and
''' RTMMonitor streaming during the frequency test.
''' </summary>
Private WithEvents _Communications As RTMComms

''' <summary>
''' The child windows are held WithEvents so their FormClosing and TestStatus events route into this
''' form; Closing sets each back to Nothing.
''' </summary>
Private WithEvents FRForm As RTMFreqResponseForm
Private WithEvents TRForm As RTMTimeResponseForm
Private WithEvents STForm As RTMStepResponseForm
Private WithEvents GraphHelpForm As RTMGraphHelp
Private WithEvents XAxisForm As GraphXAxisScroll

#End Region

#Region " Thread Events "

''' <summary>
''' The buffer must hold at least 48 bytes, twelve consecutive 4-byte values, or Array.Copy throws.
''' </summary>
Private Sub _Communications_GraphData(ByVal buffer() As Byte) Handles _Communications.GraphData

Dim VArray(3) As Byte
Dim I As Integer
Dim graphVal(11) As Single

For I = 0 To 11

Array.Copy(buffer, I * 4, VArray, 0, 4)
graphVal(I) = IEEEToSingle(VArray)

Next

' The graphs are the window's controls: they are drawn on its thread, as SetText marshals its labels.
Invoke(New Action(Of Single())(AddressOf PlotDataRoutine), graphVal)

End Sub

''' <summary>
''' Runs after each refresh period, so edits made in the filter boxes and the child forms' controls
''' are reapplied on every cycle.
''' </summary>
Private Sub _RefreshThread_TaskCompleted() Handles _RefreshThread.TaskCompleted

If (Not FRForm Is Nothing) Then FRForm.RefreshControls()

If (Not TRForm Is Nothing) Then TRForm.RefreshControls()

SetGraphsMinMax()

ProcessGraphFilter(uiGraph1Filter)
ProcessGraphFilter(uiGraph2Filter)
ProcessGraphFilter(uiGraph3Filter)
ProcessGraphFilter(uiGraph4Filter)

End Sub

#End Region

#Region " Form Events "

Private Sub RTMForm_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated

' _FormActive gates the layout work in Resize, so resize events raised before the first activation
' do not rearrange the graphs.
_FormActive = True

End Sub

Private Sub RTMForm_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

'If the RTM has been disabled, make sure no errors get
'generated.
If (_Communications IsNot Nothing AndAlso _Communications.CommMode = RTMComms.RTMCommMode.RTMMonitor) Then
' Stops a running monitor-mode test, then waits one refresh period before the communications
' object is disposed below.
Call ProcessStartButton(RTMTestStatusEnum.StopTest)
Call Threading.Thread.Sleep(_THREAD_REFRESH_RATE)
End If

If (_Communications IsNot Nothing) Then

_Communications.Dispose()

End If

If (FRForm IsNot Nothing) Then

FRForm.Close()
FRForm = Nothing

End If

If (TRForm IsNot Nothing) Then

TRForm.Close()
TRForm = Nothing

End If

If (XAxisForm IsNot Nothing) Then

XAxisForm.Close()
XAxisForm = Nothing

End If

Try

' Inside Try because _RefreshThread stays Nothing if Load failed before creating it; the resulting
' exception is only logged.
_RefreshThread.StopTask = True

Catch ex As Exception

AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")

End Try

End Sub

Private Sub RTMForm_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate



End Sub

Private Sub RTMForm_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

End Sub

''' <summary>
''' Any failure in the first block is logged and loading continues, so the communications object or
''' the refresh task may be Nothing afterwards.
''' </summary>
Private Sub RTMForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

Try

Me.Icon = Basler.Utilities.ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

Call InitControls()

Call AppUtils.Control.InitEventHandlers(Nothing, Me.Controls)

Call AppUtils.Control.CreateToolTips(Me.ToolTip, Nothing, Me.Controls)

' The task is started at the lowest priority and only then unpaused, with the form passed as its
' owner.
_RefreshThread = New Refresh.RefreshTask(Me, Nothing, _THREAD_REFRESH_RATE)
_RefreshThread.Thread.Name = _THREAD_NAME
_RefreshThread.Thread.Priority = Threading.ThreadPriority.Lowest
_RefreshThread.Start()
_RefreshThread.PauseTask = False

_Communications = New RTMComms

Catch ex As Exception
AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
End Try

' Resets the filter history, so the first points plotted are not blended with values from an
' earlier session.
_GraphDataInfo.Setup()
_GraphDataInfo.ResetPrevValues()

RTMFormMode = RTMFormModeEnum.ViewData
CheckCommunicationStatus()
InitializeGraphs()

Dim I As Integer
' Index 0 to 3 of both point buffers corresponds to graphs 1 to 4; ClearGraphs later empties these
' same lists.
For I = 0 To 3
_CollectedGraphPoints(I) = New PointPairList()
_GraphPoints(I) = New PointPairList()
Next

' Only the selected index is saved and restored through AppSettingsUtils, so the order of these
' entries must stay fixed.
uiTimePerDiv.Items.Clear()
uiTimePerDiv.Items.Add("200ms")
uiTimePerDiv.Items.Add("516ms")
' Format follows the current culture, so 1.03 is shown as "1,03s" where the decimal separator is a
' comma.
uiTimePerDiv.Items.Add(Format(1.03, "0.00") & "s")
uiTimePerDiv.Items.Add(Format(2.08, "0.00") & "s")
uiTimePerDiv.Items.Add(Format(4.16, "0.00") & "s")
uiTimePerDiv.Items.Add(Format(8.33, "0.00") & "s")
uiTimePerDiv.Items.Add(Format(16.67, "0.00") & "s")
uiTimePerDiv.Items.Add(Format(33.33, "0.00") & "s")

uiTimePerDiv.SelectedIndex = AppUtils.AppSettingsUtils.GetCurrent(uiTimePerDiv)

SetupGraphButtons(True)
SetupVisibleGraphs()

ClearGraphs()

If (AppTest.TestMode) Then

SetupTestModeItems()

Else

' Outside test mode, the test entry point, its start button and the count and error labels stay
' hidden.
uiTest.Visible = False

btnStartTest.Visibility = BarItemVisibility.Never

lblCount.Visible = False
lblError.Visible = False

End If

End Sub

Private Sub InitControls()
Call AppObjects.AppUtils.RTMGraphing.LoadParamList(uiGraph1Parameter, RTMGraphing.Graph.One)
Call AppObjects.AppUtils.RTMGraphing.LoadParamList(uiGraph2Parameter, RTMGraphing.Graph.Two)

'set the width of the drop down list to fit the longest item in the list
If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
uiGraph1Parameter.DropDownWidth = 324
uiGraph2Parameter.DropDownWidth = 324
ElseIf InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
uiGraph2Parameter.DropDownWidth = 324
uiGraph1Parameter.DropDownWidth = 324
End If

End Sub

''' <summary>
''' This method and EnableControlsCC7 do the same thing: both reload the parameter list.
''' </summary>
Public Sub DisableControlsCC7()
AppUtils.RTMGraphing.UpdateParamList()
End Sub


Public Sub EnableControlsCC7()
AppUtils.RTMGraphing.UpdateParamList()
End Sub

Private Sub RTMForm_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

If (_FormActive) Then

SetupGraphButtons(False)
SetupVisibleGraphs()

End If

If (Me.WindowState = FormWindowState.Maximized) Then
' ml_string supplies the localized caption, with the English text used as the fallback.
btnMaximize.Caption = ml_string(1654, "Restore")
Else
btnMaximize.Caption = ml_string(1655, "Maximize")
End If

End Sub

#End Region

#Region " Child Form Events "

Private Sub FRForm_FormClosing() Handles FRForm.FormClosing

' Closing the child form clicks the toolbar button, so closing the form and clicking the button
' follow the same path.
btnFreqResponse.PerformClick()

End Sub

Private Sub FRForm_TestStatus(Status As RTMTestStatusEnum) Handles FRForm.TestStatus

Call ProcessStartButton(Status)

End Sub

''' <summary>
''' The timer is disabled first so it cannot tick again while the blocking send/poll loops below are
''' running.
''' </summary>
Private Sub FRTestTimer_Tick(sender As System.Object, e As System.EventArgs) Handles FRTestTimer.Tick

Dim Result As String
Dim Complete As Boolean
Dim FRTestResult As FRTestResultType

Try

FRTestTimer.Enabled = False
_Communications.CommMode = RTMComms.RTMCommMode.Standard

'Send an ESC to start the RTM Plot
If (FRForm.RTMPlot) Then

	_RTMTimeout = False
	Complete = False

	RTMTimeOutTimer.Interval = 10000

	RTMTimeOutTimer.Start()

	' Sends ESC every 500 ms until a reply contains "?" or _RTMTimeout becomes True;
	' RTMTimeOutTimer is started with a 10000 ms interval for that limit.
	Do

		Result = _Communications.SendCommand(Chr(27))

		If (AppTest.TestMode) Then AppUtils.FileIO.UpdateLog("Sent ESC, Response => " & Result, "")

		If (InStr(Result, "?")) Then
			Complete = True
			RTMTimeOutTimer.Stop()
		End If

		System.Threading.Thread.Sleep(500)

	Loop While ((Not Complete) And (Not _RTMTimeout))

	If (_RTMTimeout) Then

		Call ProcessStartButton(RTMTestStatusEnum.StopTest)

		MessageBox.Show(ml_string(1656, "The DECS400 is not responding.") + Space(2) +
					ml_string(1657, "The Frequency Response Test has been terminated."),
					ml_string(3207, "Frequenct Response Test"),
					MessageBoxButtons.OK, MessageBoxIcon.Information)

		Exit Sub

	End If

End If

_RTMTimeout = False
Complete = False

RTMTimeOutTimer.Interval = 10000

RTMTimeOutTimer.Start()

Do

	Result = _Communications.SendCommand("frdata")

	If (AppTest.TestMode) Then
		AppUtils.FileIO.UpdateLog("   ==> FRDATA response" & vbNewLine & Result, "")
	End If

	' Completes only when the reply contains "FRDATA" in any case and does not contain the text
	' "Frequency Response".
	If ((InStr(Result.ToUpper(), "FRDATA") <> 0) AndAlso (InStr(Result, "Frequency Response") = 0)) Then
		Complete = True
		RTMTimeOutTimer.Stop()
	End If
	System.Threading.Thread.Sleep(500)

Loop While ((Not Complete) And (Not _RTMTimeout))

If (_RTMTimeout) Then

	Call ProcessStartButton(RTMTestStatusEnum.StopTest)

	MessageBox.Show(ml_string(1656, "The DECS400 is not responding.") + Space(2) +
					ml_string(1657, "The Frequency Response Test has been terminated."),
					ml_string(3207, "Frequenct Response Test"),
					MessageBoxButtons.OK, MessageBoxIcon.Information)

	Exit Sub

End If

FRTestResult = GetFRTestResult(Result)
FRForm.TestResult = FRTestResult


' Steps down one frequency index; DoFrequencyResponseTest ends the test once the index falls below
' the low limit.
_CurrentFRTestNumber -= 1

Call Me.ClearGraphs()

Call DoFrequencyResponseTest()

Catch ex As Exception

AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")

End Try

End Sub

Private Sub TRForm_FormClosing() Handles TRForm.FormClosing

btnTimeResponse.PerformClick()

End Sub

Private Sub TRForm_TestStatus(Status As RTMTestStatusEnum) Handles TRForm.TestStatus

Call ProcessStartButton(Status)

End Sub

Private Sub XAxisForm_FormClosing() Handles XAxisForm.FormClosing

If (btnScrollGraph.Checked) Then

btnScrollGraph.PerformClick()

End If

End Sub

Private Sub XAxisForm_XAxisChange(NewXAxisValue As Integer) Handles XAxisForm.XAxisChange

Dim I As Integer
Dim gc As ZedGraphControl

For I = 1 To 2

Select Case I

	Case 1
		gc = uiGraph1
	Case 2
		gc = uiGraph2
	Case Else
		Exit Sub

End Select

gc.GraphPane.XAxis.Scale.Min = NewXAxisValue
' The window is DataPointsInChart wide, so a value of 500 with 400 points shows 500 to 900.
gc.GraphPane.XAxis.Scale.Max = NewXAxisValue + _GraphDataInfo.DataPointsInChart
gc.AxisChange()
gc.Invalidate()

Next




End Sub



#End Region

#Region " Control Events "

Private Sub GraphMinMax_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles uiGraph1YMin.KeyPress, uiGraph1YMax.KeyPress,
uiGraph2YMin.KeyPress, uiGraph2YMax.KeyPress, uiGraph3YMin.KeyPress, uiGraph3YMax.KeyPress, uiGraph4YMin.KeyPress, uiGraph4YMax.KeyPress

If (e.KeyChar = ChrW(Keys.Enter)) Then

' Marking the key as handled consumes the Enter press, so the limit is applied without the key
' also going to the text box.
e.Handled = True

Call ProcessGraphMinMax(CType(sender, TextBox))

End If

End Sub

Private Sub GraphMinMax_Leave(sender As Object, e As System.EventArgs) Handles uiGraph1YMin.Leave, uiGraph1YMax.Leave,
uiGraph2YMin.Leave, uiGraph2YMax.Leave, uiGraph3YMin.Leave, uiGraph3YMax.Leave, uiGraph4YMin.Leave, uiGraph4YMax.Leave

Call AppUtils.Control.ValidateControl(sender, True)

' If validation fails, the handler exits before applying the limit and leaves InvalidData set.
If (AppUtils.Control.InvalidData) Then

Exit Sub

End If

Call ProcessGraphMinMax(CType(sender, TextBox))

AppUtils.Control.InvalidData = False

End Sub

''' <summary>
''' Stores the typed limit multiplied by the parameter's Scale, keyed by the 1-based parameter
''' index; index 0 with text 5 and Scale 10 stores 50 under key "1". Only graphs 1 and 2 are written
''' back.
''' </summary>
Private Sub GraphMinMax_LostFocus(sender As Object, e As System.EventArgs) Handles uiGraph1YMin.LostFocus, uiGraph1YMax.LostFocus,
uiGraph2YMin.LostFocus, uiGraph2YMax.LostFocus, uiGraph3YMin.LostFocus, uiGraph3YMax.LostFocus, uiGraph4YMin.LostFocus, uiGraph4YMax.LostFocus

Dim obj As TextBox

obj = CType(sender, TextBox)

Select Case obj.Name

Case "uiGraph1YMax"

	AppUtils.Settings("RTMParams")(CStr(uiGraph1Parameter.SelectedIndex + 1)).Max = CDbl(uiGraph1YMax.Text) *
				CDbl(AppUtils.Settings("RTMParams")(CStr(uiGraph1Parameter.SelectedIndex + 1)).Scale)

Case "uiGraph1YMin"

	AppUtils.Settings("RTMParams")(CStr(uiGraph1Parameter.SelectedIndex + 1)).Min = CDbl(uiGraph1YMin.Text) *
				CDbl(AppUtils.Settings("RTMParams")(CStr(uiGraph1Parameter.SelectedIndex + 1)).Scale)

Case "uiGraph2YMax"

	AppUtils.Settings("RTMParams")(CStr(uiGraph2Parameter.SelectedIndex + 1)).Max = CDbl(uiGraph2YMax.Text) *
				CDbl(AppUtils.Settings("RTMParams")(CStr(uiGraph2Parameter.SelectedIndex + 1)).Scale)

Case "uiGraph2YMin"

	AppUtils.Settings("RTMParams")(CStr(uiGraph2Parameter.SelectedIndex + 1)).Min = CDbl(uiGraph2YMin.Text) *
				CDbl(AppUtils.Settings("RTMParams")(CStr(uiGraph2Parameter.SelectedIndex + 1)).Scale)

End Select

End Sub

Private Sub GraphFilter_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles uiGraph1Filter.KeyPress,
uiGraph2Filter.KeyPress, uiGraph3Filter.KeyPress, uiGraph4Filter.KeyPress

If (e.KeyChar = ChrW(Keys.Enter)) Then

e.Handled = True

Call ProcessGraphFilter(sender)

End If

End Sub

Private Sub GraphFilter_Leave(sender As Object, e As System.EventArgs) Handles uiGraph1Filter.Leave, uiGraph2Filter.Leave,
uiGraph3Filter.Leave, uiGraph4Filter.Leave

Call ProcessGraphFilter(sender)

End Sub

Private Sub GraphParameter_Enter(sender As Object, e As System.EventArgs) Handles uiGraph3Parameter.Enter, uiGraph4Parameter.Enter
' Running is detected from the Start button's caption, so entering graph 3 or 4's parameter box
' during a test stops the test first.
If (btnStart.Caption = ml_string(1659, "Stop")) Then

Call Me.ProcessStartButton(RTMTestStatusEnum.StopTest)

End If

End Sub

Private Sub uiTimePerDiv_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles uiTimePerDiv.SelectedIndexChanged

AppUtils.AppSettingsUtils.SetCurrent(uiTimePerDiv, uiTimePerDiv.SelectedIndex)

' While data is streaming, this only sets a flag for the plotting side; otherwise the point count,
' limits and scroll form are updated at once.
If (RTMFormMode = RTMFormModeEnum.RealTimeMode) Then

_TimeDivChange = True

Else

_GraphDataInfo.DataPointsInChart = GetNumberOfPointsInChart()

SetGraphsMinMax()

If (Not (XAxisForm Is Nothing)) Then

	SetupScrollingForm()

End If

End If

End Sub

#End Region

#Region " Routines "

''' <summary>
''' First-order smoothing: New = K1*previous + K2*input, stored as the next previous value. With K1
''' 0.9, K2 0.1, a previous value of 10 and an input of 20, the result is 11.
''' </summary>
Private Function ApplyFilterTC(CurrentValue As Single, GraphNumber As Integer) As Single

Dim NewValue As Single
Dim FilteredValue As Single

' A magnitude under 1e-8 counts as a zero reading. Unless the graph's _NoSpike flag is set, it is
' replaced by the previous value and counted in DataErrors. Only graphs 1 and 2 have this
' replacement; for other graphs FilteredValue stays at its default of 0.
If (Math.Abs(CurrentValue) < 0.00000001) Then

'Check for a 'Spike' on the data.
'A value of zero indicates a bad reading.
If (GraphNumber = 1) Then
	If (_NoSpike1) Then
		' With spikes allowed, previous is overwritten first, so the output becomes (K1+K2) times
		' the near-zero input.
		_GraphDataInfo.PreviousPointValues(GraphNumber - 1) = CurrentValue
		FilteredValue = CurrentValue
	Else
		'replace the current value with the previous value
		FilteredValue = _GraphDataInfo.PreviousPointValues(GraphNumber - 1)
		_GraphDataInfo.DataErrors += 1
	End If
End If

If (GraphNumber = 2) Then
	If (_NoSpike2) Then
		_GraphDataInfo.PreviousPointValues(GraphNumber - 1) = CurrentValue
		FilteredValue = CurrentValue
	Else
		'replace the current value with the previous value
		FilteredValue = _GraphDataInfo.PreviousPointValues(GraphNumber - 1)
		_GraphDataInfo.DataErrors += 1
	End If
End If

Else

FilteredValue = CurrentValue

End If

NewValue = (_GraphDataInfo.FilterTimeConstants1(GraphNumber - 1) *
_GraphDataInfo.PreviousPointValues(GraphNumber - 1)) +
(_GraphDataInfo.FilterTimeConstants2(GraphNumber - 1) * FilteredValue)

_GraphDataInfo.PreviousPointValues(GraphNumber - 1) = NewValue

Return NewValue

End Function

Private Sub CheckCommunicationStatus()

' When not connected, both start buttons are disabled, so no test can begin from this form.
If (AppUtils.Comm.IsConnected) Then

_CommunicationActive = True

Else

_CommunicationActive = False
btnStart.Enabled = False
If (AppTest.TestMode) Then btnStartTest.Enabled = False

End If

End Sub

Private Sub ClearGraphs()

Dim graph As Integer
Dim GC As ZedGraphControl

' Resetting _PointIndex together with both point buffers makes the next plotted sample start a new
' trace.
_PointIndex = 0

For graph = 0 To 3

' PointPairList and CurveList derive from List, which is why the casts can call Clear directly.
DirectCast(_CollectedGraphPoints(graph), List(Of PointPair)).Clear()
DirectCast(_GraphPoints(graph), List(Of PointPair)).Clear()

Next

For graph = 1 To 4

Select Case graph

	Case 1
		GC = uiGraph1
	Case 2
		GC = uiGraph2
	Case 3
		GC = uiGraph3
	Case 4
		GC = uiGraph4
	Case Else
		Exit For

End Select

DirectCast(GC.GraphPane.CurveList, Generic.List(Of CurveItem)).Clear()

uiGraph1Yvalue.Text = 0
uiGraph2Yvalue.Text = 0

GC.Invalidate()

Next

SetGraphsMinMax()

End Sub

Private Sub DoFrequencyResponseTest()

Dim frdelay As Integer
Dim Result As String
Dim hiFreq As Integer
Dim loFreq As Integer
Dim testFreq As Integer
Dim inputSig As Integer
Dim outputSig As Integer

'get the test settings from the FR form
If FRForm.TestMode = ml_string(1664, "Manual") Then
hiFreq = CInt(FRForm.ManualFrequency)
loFreq = CInt(FRForm.ManualFrequency)
Else
hiFreq = FRForm.AutoMaxFreq
loFreq = FRForm.AutoMinFreq
End If
inputSig = FRForm.InputSignal
outputSig = FRForm.OutputSignal

'If this is the first run through of this routine then initilaize the current test number to the index of the
'high frequency
If _CurrentFRTestNumber = -999 Then
_CurrentFRTestNumber = hiFreq
End If

'if current test number is equivalent to the lower frequency then stop the test
If _CurrentFRTestNumber >= loFreq Then

' Indexes 0 to 12 map to testFreq in thousandths of a hertz, so 5 gives 1000 (1 Hz); an index
' outside the table leaves testFreq at 0.
Select Case _CurrentFRTestNumber
	Case 0
		testFreq = 100 : _currentTestFreq = "0.1"
	Case 1
		testFreq = 200 : _currentTestFreq = "0.2"
	Case 2
		testFreq = 500 : _currentTestFreq = "0.5"
	Case 3
		testFreq = 670 : _currentTestFreq = "0.67"
	Case 4
		testFreq = 770 : _currentTestFreq = "0.77"
	Case 5
		testFreq = 1000 : _currentTestFreq = "1"
	Case 6
		testFreq = 1250 : _currentTestFreq = "1.25"
	Case 7
		testFreq = 1670 : _currentTestFreq = "1.67"
	Case 8
		testFreq = 2000 : _currentTestFreq = "2"
	Case 9
		testFreq = 2500 : _currentTestFreq = "2.5"
	Case 10
		testFreq = 3330 : _currentTestFreq = "3.33"
	Case 11
		testFreq = 5000 : _currentTestFreq = "5"
	Case 12
		testFreq = 10000 : _currentTestFreq = "10"
End Select

' When the culture's decimal mark is not '.', the display text uses that mark instead, so "1.25"
' becomes "1,25".
If Format(0.5, "0.0").IndexOf(".") = -1 Then _currentTestFreq = _currentTestFreq.Replace(".", Format(0.5, "0.0").Substring(1, 1))

Result = _Communications.SendCommand("edit systest 58=" + testFreq.ToString())

If (FRForm.TestMode = ml_string(1665, "Auto")) Then

	frdelay = 10000
	Threading.Thread.Sleep(500)

	Result = _Communications.SendCommand("edit systest 61=10000")

Else

	' Manual mode scales the user's delay by the refresh rate; auto mode uses a fixed 10000 ms and
	' also sends systest 61=10000.
	frdelay = CInt(FRForm.ManualTimeDelay) * _THREAD_REFRESH_RATE

End If

'send the edit to the specified frequency

Result = _Communications.SendCommand("edit systest 12=" + AppUtils.Settings("TST")("20").Current)

Result = _Communications.SendCommand("edit systest 21=" + AppUtils.Settings("TST")("21").Current)

Result = _Communications.SendCommand("edit systest 22=" + AppUtils.Settings("TST")("22").Current)

Threading.Thread.Sleep(500)

Result = _Communications.SendCommand("edit systest 1=100")

'delay is the delay given by the user ... converted to ms + time for the frequency at which it is operating
'and given one cycle's time to 'soak'
frdelay = frdelay + (3 * 4 * 1000 / testFreq * 1000)

' frdelay now adds 3*4*1000/testFreq*1000 ms, which is twelve signal periods: at testFreq 1000
' this adds 12000 ms, so an auto step waits 22000 ms. The timer is armed only while the caption
' still reads "Stop".
If (btnStart.Caption = ml_string(1659, "Stop")) Then

	If (FRForm.RTMPlot) Then

		Threading.Thread.Sleep(500)
		_Communications.CommMode = RTMComms.RTMCommMode.RTMMonitor
		AppUtils.Comm.SendCommandGetResponse("R-A=EN", Result, ">", False, 0, -1, False, True)

	End If

	' When this interval elapses, FRTestTimer_Tick reads frdata for the frequency now shown in red
	' on the child form.
	FRTestTimer.Interval = frdelay
	FRTestTimer.Enabled = True
	FRForm.uiTestFreq.ForeColor = Drawing.Color.Red
	FRForm.uiTestFreq.Text = _currentTestFreq

End If


'otherwise stop
Else

' Reached once the index drops below loFreq; with hiFreq 12 and loFreq 10, indexes 12, 11 and 10
' are tested and index 9 ends up here.
Call ProcessStartButton(RTMTestStatusEnum.StopTest)

MessageBox.Show(FRForm.BodePlotForm, ml_string(1791, "The Frequency Response test is finished."), ml_string(1658, "Frequency Response Test"), MessageBoxButtons.OK, MessageBoxIcon.Information)

End If

End Sub

Public Function DecToComma(ByVal XString As String) As String

' Every '.' is replaced, so "1.25" returns "1,25" and "1.2.3" returns "1,2,3".
XString = Replace(XString, ".", ",")

Return XString

End Function

#End Region

End Class
