<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RTMFreqResponseForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboOutputSignal As System.Windows.Forms.ComboBox
    Friend WithEvents cboInputSignal As System.Windows.Forms.ComboBox
    Friend WithEvents uiSignalLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblMaxFreq As System.Windows.Forms.Label
    Friend WithEvents lblMinFreq As System.Windows.Forms.Label
    Friend WithEvents uiFRMode As System.Windows.Forms.ComboBox
    Friend WithEvents uiBodePlot As System.Windows.Forms.Button
    Friend WithEvents uiRTMPlotOption As System.Windows.Forms.CheckBox
    Friend WithEvents uiStart As System.Windows.Forms.Button
    Friend WithEvents uiManualFreq As System.Windows.Forms.ComboBox
    Friend WithEvents uiManualMinVolts As System.Windows.Forms.TextBox
    Friend WithEvents uiPhase As System.Windows.Forms.TextBox
    Friend WithEvents uiMagnitude As System.Windows.Forms.TextBox
    Friend WithEvents uiExit As System.Windows.Forms.Button
    Friend WithEvents uiAutoMaxFreq As System.Windows.Forms.ComboBox
    Friend WithEvents uiAutoMinFreq As System.Windows.Forms.ComboBox
    Friend WithEvents uiAutoMagnitude As System.Windows.Forms.TextBox
    Friend WithEvents uiManualOptions As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents uiAutomaticOptions As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uiFRTimeDelay As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uiTestFreq As System.Windows.Forms.TextBox

    'Windows Form Designer requires the following procedure
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RTMFreqResponseForm))
        Me.uiStart = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uiFRMode = New System.Windows.Forms.ComboBox
        Me.uiManualOptions = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.uiFRTimeDelay = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.uiManualFreq = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uiManualMinVolts = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.uiTestFreq = New System.Windows.Forms.TextBox
        Me.uiBodePlot = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.uiPhase = New System.Windows.Forms.TextBox
        Me.uiMagnitude = New System.Windows.Forms.TextBox
        Me.uiExit = New System.Windows.Forms.Button
        Me.uiAutomaticOptions = New System.Windows.Forms.GroupBox
        Me.uiAutoMaxFreq = New System.Windows.Forms.ComboBox
        Me.uiAutoMinFreq = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LblMaxFreq = New System.Windows.Forms.Label
        Me.lblMinFreq = New System.Windows.Forms.Label
        Me.uiAutoMagnitude = New System.Windows.Forms.TextBox
        Me.uiRTMPlotOption = New System.Windows.Forms.CheckBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.uiSignalLocation = New System.Windows.Forms.ComboBox()
        Me.cboOutputSignal = New System.Windows.Forms.ComboBox()
        Me.cboInputSignal = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.uiManualOptions.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.uiAutomaticOptions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiStart
        '
        resources.ApplyResources(Me.uiStart, "uiStart")
        Me.uiStart.Name = "uiStart"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uiFRMode)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'uiFRMode
        '
        Me.uiFRMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiFRMode, "uiFRMode")
        Me.uiFRMode.Items.AddRange(New Object() {resources.GetString("uiFRMode.Items"), resources.GetString("uiFRMode.Items1")})
        Me.uiFRMode.Name = "uiFRMode"
        Me.uiFRMode.Tag = "TST,80"
        '
        'uiManualOptions
        '
        Me.uiManualOptions.Controls.Add(Me.Label4)
        Me.uiManualOptions.Controls.Add(Me.uiFRTimeDelay)
        Me.uiManualOptions.Controls.Add(Me.Label3)
        Me.uiManualOptions.Controls.Add(Me.uiManualFreq)
        Me.uiManualOptions.Controls.Add(Me.Label5)
        Me.uiManualOptions.Controls.Add(Me.Label2)
        Me.uiManualOptions.Controls.Add(Me.Label1)
        Me.uiManualOptions.Controls.Add(Me.uiManualMinVolts)
        resources.ApplyResources(Me.uiManualOptions, "uiManualOptions")
        Me.uiManualOptions.Name = "uiManualOptions"
        Me.uiManualOptions.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'uiFRTimeDelay
        '
        resources.ApplyResources(Me.uiFRTimeDelay, "uiFRTimeDelay")
        Me.uiFRTimeDelay.Name = "uiFRTimeDelay"
        Me.uiFRTimeDelay.Tag = "TST,61"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'uiManualFreq
        '
        Me.uiManualFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiManualFreq, "uiManualFreq")
        Me.uiManualFreq.Name = "uiManualFreq"
        Me.uiManualFreq.Tag = "TST,58"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'uiManualMinVolts
        '
        resources.ApplyResources(Me.uiManualMinVolts, "uiManualMinVolts")
        Me.uiManualMinVolts.Name = "uiManualMinVolts"
        Me.uiManualMinVolts.Tag = "TST,57"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.uiTestFreq)
        Me.GroupBox2.Controls.Add(Me.uiBodePlot)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.uiPhase)
        Me.GroupBox2.Controls.Add(Me.uiMagnitude)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'uiTestFreq
        '
        resources.ApplyResources(Me.uiTestFreq, "uiTestFreq")
        Me.uiTestFreq.Name = "uiTestFreq"
        '
        'uiBodePlot
        '
        resources.ApplyResources(Me.uiBodePlot, "uiBodePlot")
        Me.uiBodePlot.Name = "uiBodePlot"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'uiPhase
        '
        resources.ApplyResources(Me.uiPhase, "uiPhase")
        Me.uiPhase.Name = "uiPhase"
        '
        'uiMagnitude
        '
        resources.ApplyResources(Me.uiMagnitude, "uiMagnitude")
        Me.uiMagnitude.Name = "uiMagnitude"
        '
        'uiExit
        '
        resources.ApplyResources(Me.uiExit, "uiExit")
        Me.uiExit.Name = "uiExit"
        '
        'uiAutomaticOptions
        '
        Me.uiAutomaticOptions.Controls.Add(Me.uiAutoMaxFreq)
        Me.uiAutomaticOptions.Controls.Add(Me.uiAutoMinFreq)
        Me.uiAutomaticOptions.Controls.Add(Me.Label9)
        Me.uiAutomaticOptions.Controls.Add(Me.Label12)
        Me.uiAutomaticOptions.Controls.Add(Me.LblMaxFreq)
        Me.uiAutomaticOptions.Controls.Add(Me.lblMinFreq)
        Me.uiAutomaticOptions.Controls.Add(Me.uiAutoMagnitude)
        resources.ApplyResources(Me.uiAutomaticOptions, "uiAutomaticOptions")
        Me.uiAutomaticOptions.Name = "uiAutomaticOptions"
        Me.uiAutomaticOptions.TabStop = False
        '
        'uiAutoMaxFreq
        '
        Me.uiAutoMaxFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiAutoMaxFreq, "uiAutoMaxFreq")
        Me.uiAutoMaxFreq.Name = "uiAutoMaxFreq"
        Me.uiAutoMaxFreq.Tag = "TST,83"
        '
        'uiAutoMinFreq
        '
        Me.uiAutoMinFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiAutoMinFreq, "uiAutoMinFreq")
        Me.uiAutoMinFreq.Name = "uiAutoMinFreq"
        Me.uiAutoMinFreq.Tag = "TST,82"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'LblMaxFreq
        '
        resources.ApplyResources(Me.LblMaxFreq, "LblMaxFreq")
        Me.LblMaxFreq.Name = "LblMaxFreq"
        '
        'lblMinFreq
        '
        resources.ApplyResources(Me.lblMinFreq, "lblMinFreq")
        Me.lblMinFreq.Name = "lblMinFreq"
        '
        'uiAutoMagnitude
        '
        resources.ApplyResources(Me.uiAutoMagnitude, "uiAutoMagnitude")
        Me.uiAutoMagnitude.Name = "uiAutoMagnitude"
        Me.uiAutoMagnitude.Tag = "TST,57"
        '
        'uiRTMPlotOption
        '
        resources.ApplyResources(Me.uiRTMPlotOption, "uiRTMPlotOption")
        Me.uiRTMPlotOption.Name = "uiRTMPlotOption"
        Me.uiRTMPlotOption.Tag = "TST,81"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uiSignalLocation)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'uiSignalLocation
        '
        Me.uiSignalLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiSignalLocation, "uiSignalLocation")
        Me.uiSignalLocation.Name = "uiSignalLocation"
        '
        'cboOutputSignal
        '
        Me.cboOutputSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboOutputSignal, "cboOutputSignal")
        Me.cboOutputSignal.Name = "cboOutputSignal"
        '
        'cboInputSignal
        '
        Me.cboInputSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboInputSignal, "cboInputSignal")
        Me.cboInputSignal.Items.AddRange(New Object() {resources.GetString("cboInputSignal.Items"), resources.GetString("cboInputSignal.Items1"), resources.GetString("cboInputSignal.Items2"), resources.GetString("cboInputSignal.Items3"), resources.GetString("cboInputSignal.Items4")})
        Me.cboInputSignal.Name = "cboInputSignal"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboOutputSignal)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.cboInputSignal)
        Me.GroupBox4.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'RTMFreqResponseForm
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.uiAutomaticOptions)
        Me.Controls.Add(Me.uiExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.uiManualOptions)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uiStart)
        Me.Controls.Add(Me.uiRTMPlotOption)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RTMFreqResponseForm"
        Me.ShowInTaskbar = False
        Me.Tag = "NO_PRINT"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.uiManualOptions.ResumeLayout(False)
        Me.uiManualOptions.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.uiAutomaticOptions.ResumeLayout(False)
        Me.uiAutomaticOptions.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
