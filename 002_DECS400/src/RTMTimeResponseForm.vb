' Lets the user choose a stabilizer test signal, its parameters and the sweep options, and passes
' Start, Stop and Exit requests to the owning form through events instead of acting on them. The
' owner sets CommunicationActive before the form loads and later writes StartButtonText. Load
' places the form above its owner, disables Start when there is no communication, adjusts one
' label by firmware, wires handlers and tooltips, and refreshes the tagged controls. A language
' change rewrites every caption, and the recorded running state decides whether the button reads
' Start or Stop. Entering a parameter control while the button reads Stop raises a stop request.
Imports DECSLibrary
Imports CalnoVex
Imports DECSDialogs
Imports ZedGraph
Imports Basler.Math

''' <summary>
''' Form for the DECS-400 Real-Time Meter tool Time Response Form.
''' </summary>
''' <remarks></remarks>
Public Class RTMTimeResponseForm

#Region " RTMTimeResponseForm ClassWide Variables and Events "

    ''Local variable used when communications is connected.
    Private _CommunicationActive As Boolean
    ''True while the owner has set the Start button to read Stop.
    Private _TestRunning As Boolean
    ''' <summary>
    ''' Raised only by the Exit button; the form does not close itself, so the owner's handler
    ''' decides what happens.
    ''' </summary>
    Public Event FormClosing()
    ''' <summary>
    ''' Raised with StartTest or StopTest by the Start button and by ProcessEnterEvent.
    ''' </summary>
    Public Event TestStatus(ByVal Status As RTMForm.RTMTestStatusEnum)

#End Region

#Region " RTMTimeResponseForm Methods "
    ''Constructor
    Public Sub New()
        ''This call is required by the Windows Form Designer.
        InitializeComponent()

        ''Initialize Stab Test Signal combo box
        uiSTSSignal.Items.Clear()
        ' Item order fixes the indices used elsewhere: uiSTSSignal_SelectedIndexChanged treats 0
        ' as no signal and 3 as swept, and ml_UpdateControls rewrites items by index, so both
        ' depend on this order.
        uiSTSSignal.Items.Add(MLString.ml_string(1899, "None"))
        uiSTSSignal.Items.Add(MLString.ml_string(1701, "Step"))
        uiSTSSignal.Items.Add(MLString.ml_string(1900, "Sine"))
        uiSTSSignal.Items.Add(MLString.ml_string(1901, "Sine Swept"))
        uiSTSSignal.Items.Add(MLString.ml_string(1902, "External"))

        'Initialize Sweep Signal Frequency sweep time combo box
        uiSSFSweepType.Items.Clear()
        uiSSFSweepType.Items.Add(MLString.ml_string(1903, "Linear Sweep"))
        uiSSFSweepType.Items.Add(MLString.ml_string(1904, "Log Sweep"))

        ' The shared event holds a reference to this form until the Disposed handler removes it.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub RTMTimeResponseForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' The value is read only in Load, so it must be set before the form is shown; setting it later
    ''' does not enable or disable Start.
    ''' </summary>
    Public Property CommunicationActive() As Boolean
        Get
            Return _CommunicationActive
        End Get
        Set(ByVal value As Boolean)
            _CommunicationActive = value
        End Set
    End Property

    ''Suppresses closing the form with Alt+F4.
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks both Alt+F4 and Shift+Alt+F4 as handled, so neither reaches the
        ' base class and the form stays open.
        If keyData = (System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4) Or keyData = (Keys.Shift Or Keys.Alt Or Keys.F4) Then
            Return True
        Else
            'call the base class
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    ''Process Enter Events
    Private Sub ProcessEnterEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        uiSTSMagnitude.Enter, uiSTSFrequency.Enter, uiSTSDuration.Enter, uiSTSOffset.Enter, uiTRTimeDelay.Enter, _
        uiSSFStartFreq.Enter, uiSSFStopFreq.Enter, uiSSFFreqStep.Enter, uiSIVarPf.Enter, _
        uiSIAVRSumOption.Enter, uiSIFCRSumOption.Enter, uiSICompFreqOption.Enter, uiSIElectricPowerOption.Enter, uiSIDerivedSpeedOption.Enter, uiExit.Enter, uiSSFSweepType.Enter, uiSTSSignal.Enter
        ' The check compares against the current language's "Stop" text. While a test is running,
        ' moving focus into any listed input asks the owner to stop it.
        If uiStart.Text = MLString.ml_string(1659, "Stop") Then
            RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StopTest)
        End If
    End Sub


    Private Sub RTMTimeResponseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim X As Integer
        Dim Y As Integer
        Dim MyParent As Form

        'CenterForm is customized to position the window with parent TestForm top 
        'just above this forms, and centered horizontally
        MyParent = Me.Owner
        ' The owner must already be set, because its bounds are read directly. For example, an
        ' owner at Top 300 with this form 200 high gives Y = 100.
        Y = MyParent.Top - Me.Height
        X = MyParent.Left + (MyParent.Width - Me.Width) \ 2
        ' For an owner at Top 150 and a form 200 high, Y is -50, so the form is clamped to the top
        ' of the screen.
        If Y < 0 Then
            Me.Top = 0
        Else
            Me.Top = Y
        End If
        ' Integer division centers the form: an owner at Left 100 and 800 wide, with this form 400
        ' wide, gives 100 + (800 - 400) \ 2 = 300.
        Me.Left = X

        'Disable the Start button when there is no communication.
        If Not _CommunicationActive Then
            uiStart.Enabled = False
        End If

        ' This runs before tooltips are created and before RefreshControls, so the firmware-based
        ' label is already in place.
        InitControlsByCC()

        'Add event handlers to controls, and create tooltips.
        AppUtils.Control.InitEventHandlers(Nothing, Me.Controls)
        AppUtils.Control.CreateToolTips(ToolTip, Nothing, Me.Controls)

        'Wider drop-down list for sweep type
        uiSSFSweepType.DropDownWidth = 150

        ' Loads the current setting values into every tagged control.
        Me.RefreshControls()

    End Sub

    ''Initialize Model-Dependent Controls and Options by Communications Connection
    Public Sub InitControlsByCC()

        If AppUtils.Comm.IsConnected Then

            Dim FWVer As String

            ' The third entry of the FIRMWARE setting must have at least five dot-separated
            ' fields, and the fifth must convert to an Integer.
            FWVer = AppUtils.Settings("FIRMWARE")(2).Current
            Dim s() As String = FWVer.Split(".")
            Dim FirmwareVersion As Integer = s(4)
            ' For example, "1.2.3.4.3" gives 3, which is below 4, so the label becomes "FCR
            ' Summing". At 4 or above, the label keeps its current text.
            If FirmwareVersion < 4 Then
                uiSIFCRSumOption.Text = MLString.ml_string(2175, "FCR Summing")
            End If

        End If

    End Sub

    ''ReInitialize Model-Dependent Controls and Options by Communications Connection
    Public Sub ReInitControlsByCC()
        ' Restores the label changed by InitControlsByCC. A later language change sets it again
        ' through ml_UpdateControls.
        uiSIFCRSumOption.Text = MLString.ml_string(662, "Manual Summing")
    End Sub

    ''Exit Button Clicked - notify the owner
    Private Sub uiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiExit.Click

        ' Only notifies the owner; nothing here hides or disposes the form.
        RaiseEvent FormClosing()

    End Sub

    ''Pass on the Start & Stop conditions.
    Private Sub uiStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiStart.Click
        ' Any text other than the current language's "Start", including "Stop", raises StopTest.
        If uiStart.Text = MLString.ml_string(1662, "Start") Then
            RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StartTest)
        Else
            RaiseEvent TestStatus(RTMForm.RTMTestStatusEnum.StopTest)
        End If
    End Sub

    ''' <summary>
    ''' The owner writes "Start" or "Stop" here, and the form keeps only whether this text reads
    ''' "Stop".
    ''' </summary>
    Public WriteOnly Property StartButtonText() As String
        Set(ByVal Value As String)
            ' The flag is kept so ml_UpdateControls can translate the button again without losing
            ' the running state.
            _TestRunning = (Value = MLString.ml_string(1659, "Stop"))
            uiStart.Text = Value
        End Set
    End Property

    ''Determine which STS Signal is selected and enable the related parameters.
    Private Sub uiSTSSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSTSSignal.SelectedIndexChanged
        ' Only index 0 disables the signal parameters. No selection (-1) takes the else branch and
        ' enables them.
        If uiSTSSignal.SelectedIndex = 0 Then
            uiSTSMagnitude.Enabled = False
            uiSTSFrequency.Enabled = False
            uiSTSOffset.Enabled = False
            uiSTSDuration.Enabled = False
        Else
            uiSTSMagnitude.Enabled = True
            uiSTSFrequency.Enabled = True
            uiSTSOffset.Enabled = True
            uiSTSDuration.Enabled = True
        End If

        ' Only index 3 enables the four sweep controls; every other index, including -1, disables
        ' them.
        If uiSTSSignal.SelectedIndex = 3 Then 'Swept Sine
            uiSSFSweepType.Enabled = True
            uiSSFFreqStep.Enabled = True
            uiSSFStartFreq.Enabled = True
            uiSSFStopFreq.Enabled = True
        Else
            uiSSFSweepType.Enabled = False
            uiSSFFreqStep.Enabled = False
            uiSSFStartFreq.Enabled = False
            uiSSFStopFreq.Enabled = False
        End If
    End Sub

    ''Retrieve setting values and update controls.
    Public Sub RefreshControls()

        Dim oControl As Control
        ' The walk covers top-level controls and the direct children of group boxes. Controls
        ' nested deeper are not refreshed.
        Dim RefreshMeths As New Refresh.RefreshMethods

        For Each oControl In Me.Controls
            ' The exact type name is compared, so a class derived from GroupBox is treated as a
            ' plain control and its children are not searched.
            If oControl.GetType.ToString = "System.Windows.Forms.GroupBox" Then
                ''search controls in group box container
                For Each ctlgrpbox As Control In oControl.Controls
                    ' A Tag of Nothing compares equal to "", so untagged controls are skipped.
                    If ctlgrpbox.Tag <> "" Then
                        RefreshMeths.HandleControl(ctlgrpbox)
                    End If
                Next
            Else
                If oControl.Tag <> "" Then
                    RefreshMeths.HandleControl(oControl)
                End If
            End If
        Next

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSIVarPf.CheckedChanged

    End Sub

    Private Sub uiSIFCRSumOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSIFCRSumOption.CheckedChanged

    End Sub

    Private Sub uiSICompFreqOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSICompFreqOption.CheckedChanged

    End Sub

    Private Sub uiSIAVRSumOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSIAVRSumOption.CheckedChanged

    End Sub

    Private Sub uiSIDerivedSpeedOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSIDerivedSpeedOption.CheckedChanged

    End Sub

    ''' <summary>
    ''' Captions are rewritten in place, and combo box items are replaced by index, so the item
    ''' counts set in the constructor must already exist.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(659, "Test Signal")
        GroupBox1.Text = MLString.ml_string(660, " Signal Input")
        GroupBox2.Text = MLString.ml_string(667, " Stabilizer Test Signal")
        GroupBox3.Text = MLString.ml_string(672, " Sweep Signal Frequency Settings")
        Label1.Text = MLString.ml_string(583, "Time Delay")
        Label2.Text = MLString.ml_string(671, "Magnitude (%)")
        Label3.Text = MLString.ml_string(670, "Frequency (Hz)")
        Label4.Text = MLString.ml_string(669, "Offset (dc)")
        Label5.Text = MLString.ml_string(668, "Duration (Sec)")
        Label6.Text = MLString.ml_string(673, "Stop Frequency")
        Label7.Text = MLString.ml_string(674, "Start Frequency")
        Label8.Text = MLString.ml_string(675, "Frequency Step")
        Label9.Text = MLString.ml_string(676, "Sweep Type")
        uiExit.Text = MLString.ml_string(636, "Exit")
        uiSIAVRSumOption.Text = MLString.ml_string(666, "AVR Summing")
        uiSICompFreqOption.Text = MLString.ml_string(665, "PSS Comp Frequency")
        uiSIDerivedSpeedOption.Text = MLString.ml_string(663, "PSS Derived Speed")
        uiSIElectricPowerOption.Text = MLString.ml_string(664, "PSS Electric Power")
        ' This replaces any text set by InitControlsByCC or ReInitControlsByCC, whatever the
        ' firmware.
        uiSIFCRSumOption.Text = MLString.ml_string(662, "FCR Summing")
        uiSIVarPf.Text = MLString.ml_string(1252, "VAR/PF")
        uiSSFSweepType.Items.Item(0) = MLString.ml_string(1903, "Linear Sweep")
        uiSSFSweepType.Items.Item(1) = MLString.ml_string(1904, "Log Sweep")
        ' The button text comes from the recorded flag, not from the old text, which may be in the
        ' previous language.
        If _TestRunning Then
            uiStart.Text = MLString.ml_string(1659, "Stop")
        Else
            uiStart.Text = MLString.ml_string(1662, "Start")
        End If
        uiSTSSignal.Items.Item(0) = MLString.ml_string(1899, "None")
        uiSTSSignal.Items.Item(1) = MLString.ml_string(1701, "Step")
        uiSTSSignal.Items.Item(2) = MLString.ml_string(1900, "Sine")
        uiSTSSignal.Items.Item(3) = MLString.ml_string(2040, "Swept Sine")
        uiSTSSignal.Items.Item(4) = MLString.ml_string(1902, "External")
    End Sub

    Private Sub uiTRTimeDelay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTRTimeDelay.TextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub uiSSFSweepType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSSFSweepType.SelectedIndexChanged

    End Sub
#End Region

End Class
