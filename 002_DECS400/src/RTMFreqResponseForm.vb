' Lets the user set up and run a frequency response test, then shows the magnitude and phase
' results and can open a Bode plot of them. The Start/Stop button and focus changes raise
' TestStatus to the owner, which runs the test. The owner pushes each result back through
' TestResult, which adds it to _testResults and redraws any open Bode plot. Signal selections are
' written straight into the "TST" settings entries. Load reads Owner to place the form and reads
' _communicationActive once, so Owner and CommunicationActive must be set before the form loads.
Imports System.Threading
Imports CalnoVex.Controls.ctlRTMFCRSelection
Imports CalnoVex.Refresh
Imports DECSLibrary.DECSCommandsClass
Imports DECSLibrary.DECSParametersClass
Imports Communications
Imports DECSLibrary

Public Class RTMFreqResponseForm

	''' <summary>
	''' Read only in Load to enable or disable Start, so changing it after the form has loaded does
	''' not change the button.
	''' </summary>
	Dim _communicationActive As Boolean
	''' <summary>
	''' Created at the end of Load, emptied when a new test starts, and set to Nothing when the form
	''' closes; it is handed to the Bode plot form whenever results change.
	''' </summary>
	Dim _testResults As Collection
	''' <summary>
	''' Nothing whenever no Bode plot is shown; WithEvents lets BodePlotForm_FormClosing react when
	''' that form closes.
	''' </summary>
	Public WithEvents BodePlotForm As RTMBodePlotForm

	Public Event FormClosing()
	Public Event TestStatus(ByVal Status As RTMForm.RTMTestStatusEnum)

	Dim _changethis As String

	Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' Index 0 must be Auto and index 1 Manual, because uiFRMode_SelectedIndexChanged and
		' ml_UpdateControls rely on that order.
		uiFRMode.Items.Clear()
		uiFRMode.Items.Add(ml_string(1665, "Auto"))
		uiFRMode.Items.Add(ml_string(1664, "Manual"))
		' LanguageChanged is a shared event, so the handler is removed again in Disposed to stop
		' it holding on to a disposed form.
		AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

	End Sub

	Private Sub RTMFreqResponseForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
		RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
	End Sub

	''' <summary>
	''' Returns the position in the 13-entry frequency list, not a frequency; for example index 5 is
	''' "1.0", and -1 means nothing is selected.
	''' </summary>
	Public ReadOnly Property AutoMinFreq() As Integer
		Get

			Return uiAutoMinFreq.SelectedIndex

		End Get
	End Property


	Public ReadOnly Property AutoMaxFreq() As Integer
		Get

			Return uiAutoMaxFreq.SelectedIndex

		End Get
	End Property

	Public Property CommunicationActive() As Boolean
		Get

			Return _communicationActive

		End Get
		Set(ByVal Value As Boolean)

			_communicationActive = Value

		End Set
	End Property

	Public WriteOnly Property Magnitude() As String
		Set(ByVal Value As String)

			uiMagnitude.Text = Value

		End Set
	End Property


	Public ReadOnly Property ManualFrequency() As Integer
		Get

			Return uiManualFreq.SelectedIndex

		End Get
	End Property

    ''' <summary>
    ''' The index is offset by one and mapped into the "RTMFCRSelection" settings in
    ''' cboInputSignal_selectedindexchanged.
    ''' </summary>
    Public ReadOnly Property InputSignal() As Integer
        Get

            Return cboInputSignal.SelectedIndex

        End Get
    End Property

    Public ReadOnly Property OutputSignal() As Integer
        Get

            Return cboOutputSignal.SelectedIndex

        End Get
    End Property

	Public ReadOnly Property ManualTimeDelay() As String
		Get

			Return uiFRTimeDelay.Text

		End Get
	End Property

	Public WriteOnly Property Phase() As String
		Set(ByVal Value As String)

			uiPhase.Text = Value

		End Set
	End Property

	Public ReadOnly Property RTMPlot() As Boolean
		Get

			Return uiRTMPlotOption.Checked

		End Get
	End Property

	Public WriteOnly Property StartButtonText() As String
		Set(ByVal Value As String)

			uiStart.Text = Value

		End Set
	End Property

	''' <summary>
	''' Returns the displayed, translated text of the mode, not its index.
	''' </summary>
	Public ReadOnly Property TestMode() As String
		Get

			Return Me.uiFRMode.Text

		End Get
	End Property

	''' <summary>
	''' Each assignment appends one result and shows it at once; earlier results stay in the
	''' collection until the next Start.
	''' </summary>
	Public WriteOnly Property TestResult() As RTMForm.FRTestResultType
		Set(ByVal Value As RTMForm.FRTestResultType)

			_testResults.Add(Value)

			'display these results in the frequency response dialog
			uiMagnitude.Text = Value.Magnitude
			uiPhase.Text = Value.Phase
			uiTestFreq.ForeColor = System.Drawing.Color.Black   'reset test frequency back to black

			'update the bode plot form if it is being displayed
			If Not BodePlotForm Is Nothing Then

				'plot the new results
				BodePlotForm.TestResults = _testResults
				' TestResults is assigned before PlotData so the plot includes the new point.
				BodePlotForm.PlotData()

			End If	 'refresh bode plot form if necessary

		End Set

	End Property

	''' <summary>
	''' Swallows Alt+F4 and Shift+Alt+F4 so the form cannot be closed from the keyboard; closing
	''' goes through Exit, which raises FormClosing to the owner.
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As Message, _
		 ByVal keyData As Keys) As Boolean
		If (keyData = (Keys.F4 Or Keys.Alt)) Or _
		   (keyData = (Keys.F4 Or Keys.Shift Or Keys.Alt)) Then
			Return True
		End If
		Return MyBase.ProcessCmdKey(msg, keyData)
	End Function

	Private Sub BodePlotForm_FormClosing() Handles BodePlotForm.FormClosing

		BodePlotForm.Close()
		BodePlotForm = Nothing

	End Sub

	''' <summary>
	''' A running test is recognised by the Start button showing the translated "Stop" text.
	''' </summary>
	Private Sub ProcessEnterEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAutoMinFreq.Enter, uiAutoMaxFreq.Enter, uiManualFreq.Enter, uiManualMinVolts.Enter, uiAutoMagnitude.Enter, uiExit.Enter, uiFRMode.Enter, uiFRTimeDelay.Enter

		'stop a running test when one of the option controls gets the focus
		If uiStart.Text = ml_string(1659, "Stop") Then
			RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StopTest)

		End If

	End Sub

	''' <summary>
	''' Closes any open Bode plot and drops the results collection when this form closes.
	''' </summary>
	Private Sub RTMFreqResponseForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

		If Not BodePlotForm Is Nothing Then

			BodePlotForm.Close()
			BodePlotForm = Nothing

		End If

		_testResults = Nothing

	End Sub

	Private Sub RTMFreqResponseForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

	End Sub

	''' <summary>
	''' InitControls must run before the frequency lists are filled, and _testResults is created
	''' last, after RefreshControls.
	''' </summary>
	Private Sub RTMFreqResponseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		'load input and output signal lists
		InitControls()

        ' Enable or disable freq control if firmware is new or old
        initFCRcontrols()

		'load the manual and automatic frequency comboboxes
		uiManualFreq.Items.Clear()
		uiAutoMaxFreq.Items.Clear()
		uiAutoMinFreq.Items.Clear()

		Dim i As Long
		Dim s As String

		' Fills all three lists with the same 13 ascending frequencies, so a smaller index always
		' means a lower frequency; index 0 is "0.1" and index 12 is "10.0".
		For i = 1 To 13

			Select Case i

				Case 1
					s = Format(0.1, "0.0")

				Case 2
					s = Format(0.2, "0.0")

				Case 3
					s = Format(0.5, "0.0")

				Case 4
					s = Format(0.67, "0.00")

				Case 5
					s = Format(0.77, "0.00")

				Case 6
					s = Format(1, "0.0")

				Case 7
					s = Format(1.25, "0.00")

				Case 8
					s = Format(1.67, "0.00")

				Case 9
					s = Format(2, "0.0")

				Case 10
					s = Format(2.5, "0.0")

				Case 11
					s = Format(3.33, "0.00")

				Case 12
					s = Format(5, "0.0")

				Case 13
					s = Format(10, "0.0")

				Case Else
					s = Nothing

			End Select

			If Not s Is Nothing Then

				uiManualFreq.Items.Add(s)
				uiAutoMaxFreq.Items.Add(s)
				uiAutoMinFreq.Items.Add(s)

			End If

		Next i
		Me.Height = 165
		Me.uiAutomaticOptions.Top = 4

		'place the form above the main window, centered horizontally
		Dim OwnerForm As Form
		Dim x As Integer
		Dim y As Integer

		' Owner must be set before the form loads, because its position is read here.
		OwnerForm = Owner
		' Places the form just above its owner and centred on it; with an owner at Top 300, Left
		' 50 and Width 800, and a form 165 high and 400 wide, y = 135 and x = 50 + (400 \ 2) =
		' 250. If the owner's Top is less than 165, y is negative and the form is pinned to the
		' top of the screen.
		y = OwnerForm.Top - Height
		x = OwnerForm.Left + (OwnerForm.Width - Width) \ 2

		If y < 0 Then

			Top = 0

		Else

			Top = y

		End If

		Left = x

		'disable the start button if communication is not active
		If _communicationActive = False Then

			uiStart.Enabled = False

		End If

		'initialize event handlers
		AppUtils.Control.InitEventHandlers(Nothing, Controls)

		'initialize tool tips
		AppUtils.Control.CreateToolTips(ToolTip, Nothing, Controls)

		RefreshControls()

		_testResults = New Collection

	End Sub

	Public Sub InitControls()

		'load input and output signal lists
		AppUtils.RTMFCR.LoadParamList(cboInputSignal, RTMFCR.Graph.One)
		AppUtils.RTMFCR.LoadParamList(cboOutputSignal, RTMFCR.Graph.One)

		' Load 3rd combo box input list
		AppUtils.RTMFCR.LoadSignalParamList(uiSignalLocation, RTMFCR.Graph.One)

		' InStr returns a positive position when the culture name contains "fr" (for example
		' "fr-FR"), which counts as True, so the drop-downs are widened for the longer French and
		' Russian texts.
		If InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
			cboInputSignal.DropDownWidth = 250
			cboOutputSignal.DropDownWidth = 250
		ElseIf InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
			cboInputSignal.DropDownWidth = 220
			cboOutputSignal.DropDownWidth = 220

			uiFRMode.DropDownWidth = 100
			uiSignalLocation.DropDownWidth = 180
		End If

	End Sub

	' If the firmware number is old, disable fcr control (group 3 and 4)
	Public Sub initFCRcontrols()

		' Only checked while connected; the firmware text is split on "." and its fifth part
		' (index 4) is compared, so "a.b.c.d.3" disables both group boxes. The text needs at least
		' five parts and a numeric fifth part.
		If AppUtils.Comm.IsConnected Then

			' Get firmware version
			Dim currentFirmware As String = AppUtils.Settings("FIRMWARE")(2).Current
			Dim firmwareParts() As String = currentFirmware.Split(".")

			' If Firmware serial number less than 4
			If CInt(firmwareParts(4)) < 4 Then

				' Disable contols 3 and 4
				Me.GroupBox3.Enabled = False
				Me.GroupBox4.Enabled = False

			End If
		End If
	End Sub

	' Enable fcr control
	Public Sub reinitFCRcontrols()

		' Enable contols 3 and 4
		Me.GroupBox3.Enabled = True
		Me.GroupBox4.Enabled = True

	End Sub

	''' <summary>
	''' A choice that puts the maximum below the minimum shows an error and returns focus; equal
	''' indices are accepted.
	''' </summary>
	Private Sub uiAutoMaxFreq_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAutoMaxFreq.SelectedIndexChanged

		If Not CheckMaxFreqSelection() Then

			uiAutoMaxFreq.Focus()

		End If

	End Sub

	''' <summary>
	''' Cancelling validation keeps focus in the combo box until the range is valid.
	''' </summary>
	Private Sub uiAutoMaxFreq_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAutoMaxFreq.Validating

		If Not CheckMaxFreqSelection() Then

			e.Cancel = True

		End If

	End Sub

	Private Sub uiAutoMinFreq_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAutoMinFreq.SelectedIndexChanged

		If Not CheckMinFreqSelection() Then

			uiAutoMinFreq.Focus()

		End If

	End Sub

	Private Sub uiAutoMinFreq_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAutoMinFreq.Validating

		If Not CheckMinFreqSelection() Then

			e.Cancel = True

		End If

	End Sub

	Private Sub uiBodePlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiBodePlot.Click

		' An existing Bode plot form is reused; each click gives it the current results and
		' redraws it.
		If BodePlotForm Is Nothing Then

            BodePlotForm = New RTMBodePlotForm

		End If

		'initialize the bode plot form
		BodePlotForm.TopMost = True
		BodePlotForm.Owner = Me
		BodePlotForm.TestResults = _testResults

		'show the bode plot form
		BodePlotForm.Show()
		BodePlotForm.PlotData()

	End Sub

	Private Sub uiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiExit.Click

		RaiseEvent FormClosing()

	End Sub

	Private Sub uiFRMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFRMode.SelectedIndexChanged

		If uiFRMode.SelectedIndex = 0 Then

			'automatic mode - display the automatic options
			uiAutomaticOptions.Visible = True
			uiManualOptions.Visible = False

		Else

			'manual mode - display the manual options
			uiAutomaticOptions.Visible = False
			uiManualOptions.Visible = True

		End If

	End Sub

	Private Sub cboInputSignal_selectedindexchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInputSignal.SelectedIndexChanged

		' The list position is 0-based while the settings entries are read 1-based, so index 0
		' copies item 1 of "RTMFCRSelection" into TST parameter "21".
		AppUtils.Settings("TST")("21").Current = AppUtils.Settings("RTMFCRSelection")((cboInputSignal.SelectedIndex + 1)).Current

	End Sub

	Private Sub cboOutputSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOutputSignal.SelectedIndexChanged

		' Same mapping as for the input signal, but written to TST parameter "22".
		AppUtils.Settings("TST")("22").Current = AppUtils.Settings("RTMFCRSelection")((cboOutputSignal.SelectedIndex + 1)).Current

	End Sub

	Private Sub uiSignalLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSignalLocation.SelectedIndexChanged

		' Maps the chosen signal location (index + 1) from "SignalLocationParams" into TST
		' parameter "20".
		AppUtils.Settings("TST")("20").Current = AppUtils.Settings("SignalLocationParams")((uiSignalLocation.SelectedIndex + 1)).Current

	End Sub

	Private Sub uiStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiStart.Click
		Dim i As Long

		' The button text decides whether this click starts or stops a test.
		If uiStart.Text = ml_string(2208, "Start") Then

			'remove the previous test results
			If Not _testResults.Count = 0 Then

				' The For bound is read once at the start, and Collection is 1-based and shifts
				' down after each removal, so removing item 1 Count times empties it.
				For i = 1 To _testResults.Count

					_testResults.Remove(1)

				Next i

			End If

			RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StartTest)

		Else

			'"stop" the running test
			RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StopTest)

		End If

	End Sub

	''' <summary>
	''' Visits top-level controls and one level inside GroupBox controls, and refreshes only those
	''' with a non-empty Tag; controls nested deeper are not reached. The type name is compared
	''' exactly, so a class derived from GroupBox is handled as a single control.
	''' </summary>
	Public Sub RefreshControls()
		Dim objRefresh As Refresh.RefreshMethods = New Refresh.RefreshMethods
		Dim Ctl2 As Control

		For Each Ctl As Control In Me.Controls

			If Ctl.GetType.ToString = "System.Windows.Forms.GroupBox" Then

				For Each Ctl2 In Ctl.Controls

					If Ctl2.Tag <> "" Then

						objRefresh.HandleControl(Ctl2)

					End If

				Next

			Else

				If Ctl.Tag <> "" Then

					objRefresh.HandleControl(Ctl)

				End If

			End If

		Next

	End Sub

	Private Function CheckMaxFreqSelection() As Boolean

		' Because the lists run in ascending order, comparing indices is the same as comparing
		' frequencies.
		If uiAutoMaxFreq.SelectedIndex < uiAutoMinFreq.SelectedIndex Then

			CheckMaxFreqSelection = False
			MessageBox.Show(ml_string(1693, "The Max Frequency must be greater than the Min Frequency."), ml_string(1694, "Frequency Selection Error"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

		Else

			CheckMaxFreqSelection = True

		End If

	End Function

	Private Function CheckMinFreqSelection() As Boolean

		' Mirrors CheckMaxFreqSelection with its own message, so a reversed range is reported from
		' whichever list was changed.
		If uiAutoMinFreq.SelectedIndex > uiAutoMaxFreq.SelectedIndex Then

			CheckMinFreqSelection = False
			MessageBox.Show(ml_string(1695, "The Min Frequency must be less than the Max Frequency."), ml_string(1694, "Frequency Selection Error"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

		Else

			CheckMinFreqSelection = True

		End If

	End Function

	''' <summary>
	''' Runs on every language change and rewrites the mode items in place by index, so the current
	''' selection is kept.
	''' </summary>
	Private Sub ml_UpdateControls()

		Me.Text = ml_string(624, "RTM Frequency Response")
		GroupBox1.Text = ml_string(625, " Mode ")
		GroupBox2.Text = ml_string(631, " Frequency Response ")
		Label1.Text = ml_string(630, "Frequency")
		Label12.Text = ml_string(638, "Magnitude")
		LblMaxFreq.Text = ml_string(639, "Frequency (Max)")
		lblMinFreq.Text = ml_string(640, "Frequency (Min)")
		Label2.Text = ml_string(629, "Magnitude")
		Label3.Text = ml_string(1243, "Time Delay")
		Label4.Text = ml_string(627, "Sec")
		Label6.Text = ml_string(632, "Test Frequency")
		Label7.Text = ml_string(634, "Phase (Degrees)")
		Label8.Text = ml_string(635, "Magnitude (dB)")
		uiAutomaticOptions.Text = ml_string(637, " Automatic Options ")
		uiBodePlot.Text = ml_string(633, "Bode Plot")
		uiExit.Text = ml_string(1245, "Exit")
		uiFRMode.Items(0) = ml_string(1665, "Auto")
		uiFRMode.Items(1) = ml_string(1664, "Manual")
		uiManualOptions.Text = ml_string(626, " Manual Options ")
		uiRTMPlotOption.Text = ml_string(641, "Plot Frequency Response")
		uiStart.Text = ml_string(1246, "Start")

	End Sub

	Private Sub LblMaxFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMaxFreq.Click

	End Sub

	Private Sub uiRTMPlotOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRTMPlotOption.CheckedChanged

	End Sub

End Class
