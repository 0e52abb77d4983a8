<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RTMTimeResponseForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RTMTimeResponseForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uiSIVarPf = New System.Windows.Forms.CheckBox
        Me.uiSIFCRSumOption = New System.Windows.Forms.CheckBox
        Me.uiSIDerivedSpeedOption = New System.Windows.Forms.CheckBox
        Me.uiSIElectricPowerOption = New System.Windows.Forms.CheckBox
        Me.uiSICompFreqOption = New System.Windows.Forms.CheckBox
        Me.uiSIAVRSumOption = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.uiTRTimeDelay = New System.Windows.Forms.TextBox
        Me.uiStart = New System.Windows.Forms.Button
        Me.uiExit = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.uiSTSDuration = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.uiSTSOffset = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.uiSTSFrequency = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.uiSTSSignal = New System.Windows.Forms.ComboBox
        Me.uiSTSMagnitude = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.uiSSFSweepType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.uiSSFStopFreq = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.uiSSFStartFreq = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.uiSSFFreqStep = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uiSIVarPf)
        Me.GroupBox1.Controls.Add(Me.uiSIFCRSumOption)
        Me.GroupBox1.Controls.Add(Me.uiSIDerivedSpeedOption)
        Me.GroupBox1.Controls.Add(Me.uiSIElectricPowerOption)
        Me.GroupBox1.Controls.Add(Me.uiSICompFreqOption)
        Me.GroupBox1.Controls.Add(Me.uiSIAVRSumOption)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'uiSIVarPf
        '
        resources.ApplyResources(Me.uiSIVarPf, "uiSIVarPf")
        Me.uiSIVarPf.Name = "uiSIVarPf"
        Me.uiSIVarPf.Tag = "TST,19"
        '
        'uiSIFCRSumOption
        '
        resources.ApplyResources(Me.uiSIFCRSumOption, "uiSIFCRSumOption")
        Me.uiSIFCRSumOption.Name = "uiSIFCRSumOption"
        Me.uiSIFCRSumOption.Tag = "TST,18"
        '
        'uiSIDerivedSpeedOption
        '
        resources.ApplyResources(Me.uiSIDerivedSpeedOption, "uiSIDerivedSpeedOption")
        Me.uiSIDerivedSpeedOption.Name = "uiSIDerivedSpeedOption"
        Me.uiSIDerivedSpeedOption.Tag = "TST,6"
        '
        'uiSIElectricPowerOption
        '
        resources.ApplyResources(Me.uiSIElectricPowerOption, "uiSIElectricPowerOption")
        Me.uiSIElectricPowerOption.Name = "uiSIElectricPowerOption"
        Me.uiSIElectricPowerOption.Tag = "TST,5"
        '
        'uiSICompFreqOption
        '
        resources.ApplyResources(Me.uiSICompFreqOption, "uiSICompFreqOption")
        Me.uiSICompFreqOption.Name = "uiSICompFreqOption"
        Me.uiSICompFreqOption.Tag = "TST,4"
        '
        'uiSIAVRSumOption
        '
        resources.ApplyResources(Me.uiSIAVRSumOption, "uiSIAVRSumOption")
        Me.uiSIAVRSumOption.Name = "uiSIAVRSumOption"
        Me.uiSIAVRSumOption.Tag = "TST,3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'uiTRTimeDelay
        '
        resources.ApplyResources(Me.uiTRTimeDelay, "uiTRTimeDelay")
        Me.uiTRTimeDelay.Name = "uiTRTimeDelay"
        Me.uiTRTimeDelay.Tag = "TST,62"
        '
        'uiStart
        '
        resources.ApplyResources(Me.uiStart, "uiStart")
        Me.uiStart.Name = "uiStart"
        '
        'uiExit
        '
        resources.ApplyResources(Me.uiExit, "uiExit")
        Me.uiExit.Name = "uiExit"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.uiSTSDuration)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.uiSTSOffset)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.uiSTSFrequency)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.uiSTSSignal)
        Me.GroupBox2.Controls.Add(Me.uiSTSMagnitude)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'uiSTSDuration
        '
        resources.ApplyResources(Me.uiSTSDuration, "uiSTSDuration")
        Me.uiSTSDuration.Name = "uiSTSDuration"
        Me.uiSTSDuration.Tag = "TST,51"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'uiSTSOffset
        '
        resources.ApplyResources(Me.uiSTSOffset, "uiSTSOffset")
        Me.uiSTSOffset.Name = "uiSTSOffset"
        Me.uiSTSOffset.Tag = "TST,53"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'uiSTSFrequency
        '
        resources.ApplyResources(Me.uiSTSFrequency, "uiSTSFrequency")
        Me.uiSTSFrequency.Name = "uiSTSFrequency"
        Me.uiSTSFrequency.Tag = "TST,52"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'uiSTSSignal
        '
        resources.ApplyResources(Me.uiSTSSignal, "uiSTSSignal")
        Me.uiSTSSignal.Items.AddRange(New Object() {resources.GetString("uiSTSSignal.Items"), resources.GetString("uiSTSSignal.Items1"), resources.GetString("uiSTSSignal.Items2"), resources.GetString("uiSTSSignal.Items3"), resources.GetString("uiSTSSignal.Items4")})
        Me.uiSTSSignal.Name = "uiSTSSignal"
        Me.uiSTSSignal.Tag = "TST,7"
        '
        'uiSTSMagnitude
        '
        resources.ApplyResources(Me.uiSTSMagnitude, "uiSTSMagnitude")
        Me.uiSTSMagnitude.Name = "uiSTSMagnitude"
        Me.uiSTSMagnitude.Tag = "TST,50"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uiSSFSweepType)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.uiSSFStopFreq)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.uiSSFStartFreq)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.uiSSFFreqStep)
        Me.GroupBox3.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'uiSSFSweepType
        '
        resources.ApplyResources(Me.uiSSFSweepType, "uiSSFSweepType")
        Me.uiSSFSweepType.Items.AddRange(New Object() {resources.GetString("uiSSFSweepType.Items"), resources.GetString("uiSSFSweepType.Items1")})
        Me.uiSSFSweepType.Name = "uiSSFSweepType"
        Me.uiSSFSweepType.Tag = "TST,8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'uiSSFStopFreq
        '
        resources.ApplyResources(Me.uiSSFStopFreq, "uiSSFStopFreq")
        Me.uiSSFStopFreq.Name = "uiSSFStopFreq"
        Me.uiSSFStopFreq.Tag = "TST,56"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'uiSSFStartFreq
        '
        resources.ApplyResources(Me.uiSSFStartFreq, "uiSSFStartFreq")
        Me.uiSSFStartFreq.Name = "uiSSFStartFreq"
        Me.uiSSFStartFreq.Tag = "TST,54"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'uiSSFFreqStep
        '
        resources.ApplyResources(Me.uiSSFFreqStep, "uiSSFFreqStep")
        Me.uiSSFFreqStep.Name = "uiSSFFreqStep"
        Me.uiSSFFreqStep.Tag = "TST,55"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'RTMTimeResponseForm
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.uiExit)
        Me.Controls.Add(Me.uiStart)
        Me.Controls.Add(Me.uiTRTimeDelay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RTMTimeResponseForm"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    Friend WithEvents uiSIDerivedSpeedOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiSIElectricPowerOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiSICompFreqOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiSIAVRSumOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiTRTimeDelay As System.Windows.Forms.TextBox
    Friend WithEvents uiStart As System.Windows.Forms.Button
    Friend WithEvents uiExit As System.Windows.Forms.Button
    Friend WithEvents uiSTSDuration As System.Windows.Forms.TextBox
    Friend WithEvents uiSTSOffset As System.Windows.Forms.TextBox
    Friend WithEvents uiSTSFrequency As System.Windows.Forms.TextBox
    Friend WithEvents uiSTSSignal As System.Windows.Forms.ComboBox
    Friend WithEvents uiSTSMagnitude As System.Windows.Forms.TextBox
    Friend WithEvents uiSSFStopFreq As System.Windows.Forms.TextBox
    Friend WithEvents uiSSFStartFreq As System.Windows.Forms.TextBox
    Friend WithEvents uiSSFFreqStep As System.Windows.Forms.TextBox
    Friend WithEvents uiSSFSweepType As System.Windows.Forms.ComboBox
    Friend WithEvents uiSIFCRSumOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiSIVarPf As System.Windows.Forms.CheckBox
End Class
