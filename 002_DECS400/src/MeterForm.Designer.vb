<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeterForm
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

    ''' <summary>
    ''' The only top-level control is tabMain: the explorer tree reads every top-level control of a
    ''' screen as a TabControl. Metering labels carry Tags "METER,n" (and "SPT,n" for the setpoints),
    ''' which the meter refresh task reads; the mode controls carry none, Operating drives them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabMetering = New System.Windows.Forms.TabPage()
        Me.tabOperation = New System.Windows.Forms.TabPage()
        Me.tabAlarmsIO = New System.Windows.Forms.TabPage()
        Me.grpGenerator = New System.Windows.Forms.GroupBox()
        Me.grpField = New System.Windows.Forms.GroupBox()
        Me.grpBusAux = New System.Windows.Forms.GroupBox()
        Me.grpSetpoints = New System.Windows.Forms.GroupBox()
        Me.grpUnit = New System.Windows.Forms.GroupBox()
        Me.grpControlMode = New System.Windows.Forms.GroupBox()
        Me.grpManualMode = New System.Windows.Forms.GroupBox()
        Me.grpOperatingMode = New System.Windows.Forms.GroupBox()
        Me.grpPrePosition = New System.Windows.Forms.GroupBox()
        Me.grpAdjust = New System.Windows.Forms.GroupBox()
        Me.grpOperStatus = New System.Windows.Forms.GroupBox()
        Me.grpAlarms = New System.Windows.Forms.GroupBox()
        Me.grpContactInputs = New System.Windows.Forms.GroupBox()
        Me.grpRelayOutputs = New System.Windows.Forms.GroupBox()
        Me.grpActiveGroup = New System.Windows.Forms.GroupBox()
        Me.pnlStatus1 = New System.Windows.Forms.Panel()
        Me.pnlStatus2 = New System.Windows.Forms.Panel()
        Me.pnlStatus3 = New System.Windows.Forms.Panel()
        Me.txtSystemStatusLabels1 = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusLabels2 = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusLabels3 = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusValues1 = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusValues2 = New System.Windows.Forms.TextBox()
        Me.txtSystemStatusValues3 = New System.Windows.Forms.TextBox()
        Me.txtActiveGroupLabels = New System.Windows.Forms.TextBox()
        Me.txtActiveGroupValues = New System.Windows.Forms.TextBox()
        Me.uiVabMeter = New System.Windows.Forms.Label()
        Me.uiVbcMeter = New System.Windows.Forms.Label()
        Me.uiVcaMeter = New System.Windows.Forms.Label()
        Me.uiVavgMeter = New System.Windows.Forms.Label()
        Me.uiIaMeter = New System.Windows.Forms.Label()
        Me.uiIbMeter = New System.Windows.Forms.Label()
        Me.uiIcMeter = New System.Windows.Forms.Label()
        Me.uiIavgMeter = New System.Windows.Forms.Label()
        Me.uikWMeter = New System.Windows.Forms.Label()
        Me.uikVarMeter = New System.Windows.Forms.Label()
        Me.uikVAMeter = New System.Windows.Forms.Label()
        Me.uiPFMeter = New System.Windows.Forms.Label()
        Me.uiGenHzMeter = New System.Windows.Forms.Label()
        Me.uiVfdMeter = New System.Windows.Forms.Label()
        Me.uiIfdMeter = New System.Windows.Forms.Label()
        Me.uiVbusMeter = New System.Windows.Forms.Label()
        Me.uiBusHzMeter = New System.Windows.Forms.Label()
        Me.uiVauxMeter = New System.Windows.Forms.Label()
        Me.uiIauxMeter = New System.Windows.Forms.Label()
        Me.uiAVRSetpoint = New System.Windows.Forms.Label()
        Me.uiFCRSetpoint = New System.Windows.Forms.Label()
        Me.uiFVRSetpoint = New System.Windows.Forms.Label()
        Me.uiVARSetpoint = New System.Windows.Forms.Label()
        Me.uiPFSetpoint = New System.Windows.Forms.Label()
        Me.lblVab = New System.Windows.Forms.Label()
        Me.lblVbc = New System.Windows.Forms.Label()
        Me.lblVca = New System.Windows.Forms.Label()
        Me.lblVavg = New System.Windows.Forms.Label()
        Me.lblIa = New System.Windows.Forms.Label()
        Me.lblIb = New System.Windows.Forms.Label()
        Me.lblIc = New System.Windows.Forms.Label()
        Me.lblIavg = New System.Windows.Forms.Label()
        Me.lblkW = New System.Windows.Forms.Label()
        Me.lblkVar = New System.Windows.Forms.Label()
        Me.lblkVA = New System.Windows.Forms.Label()
        Me.lblPF = New System.Windows.Forms.Label()
        Me.lblGenHz = New System.Windows.Forms.Label()
        Me.lblVfd = New System.Windows.Forms.Label()
        Me.lblIfd = New System.Windows.Forms.Label()
        Me.lblVbus = New System.Windows.Forms.Label()
        Me.lblBusHz = New System.Windows.Forms.Label()
        Me.lblVaux = New System.Windows.Forms.Label()
        Me.lblIaux = New System.Windows.Forms.Label()
        Me.lblAVRSetpoint = New System.Windows.Forms.Label()
        Me.lblFCRSetpoint = New System.Windows.Forms.Label()
        Me.lblFVRSetpoint = New System.Windows.Forms.Label()
        Me.lblVARSetpoint = New System.Windows.Forms.Label()
        Me.lblPFSetpoint = New System.Windows.Forms.Label()
        Me.ledUnitStart = New CalnoVex.LED()
        Me.ledUnitStop = New CalnoVex.LED()
        Me.ledControlAVR = New CalnoVex.LED()
        Me.ledControlManual = New CalnoVex.LED()
        Me.ledControlFCR = New CalnoVex.LED()
        Me.ledControlFVR = New CalnoVex.LED()
        Me.ledOperatingOff = New CalnoVex.LED()
        Me.ledOperatingPF = New CalnoVex.LED()
        Me.ledOperatingVAR = New CalnoVex.LED()
        Me.ledPrePosition1 = New CalnoVex.LED()
        Me.ledPrePosition2 = New CalnoVex.LED()
        Me.lblUnitStart = New System.Windows.Forms.Label()
        Me.lblUnitStop = New System.Windows.Forms.Label()
        Me.lblControlAVR = New System.Windows.Forms.Label()
        Me.lblControlManual = New System.Windows.Forms.Label()
        Me.lblControlFCR = New System.Windows.Forms.Label()
        Me.lblControlFVR = New System.Windows.Forms.Label()
        Me.lblOperatingOff = New System.Windows.Forms.Label()
        Me.lblOperatingPF = New System.Windows.Forms.Label()
        Me.lblOperatingVAR = New System.Windows.Forms.Label()
        Me.btnUnitMode = New System.Windows.Forms.Button()
        Me.btnPrePosition1 = New System.Windows.Forms.Button()
        Me.btnPrePosition2 = New System.Windows.Forms.Button()
        Me.btnRaise = New System.Windows.Forms.Button()
        Me.btnLower = New System.Windows.Forms.Button()
        Me.cboControlMode = New CalnoVex.CustomComboBox()
        Me.cboManualMode = New CalnoVex.CustomComboBox()
        Me.cboOperatingMode = New CalnoVex.CustomComboBox()
        Me.lblInternalTracking = New System.Windows.Forms.Label()
        Me.lblExternalTracking = New System.Windows.Forms.Label()
        Me.lblPssStatus = New System.Windows.Forms.Label()
        Me.uiInternalTracking = New System.Windows.Forms.Label()
        Me.uiExternalTracking = New System.Windows.Forms.Label()
        Me.uiPssStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tabMetering.SuspendLayout()
        Me.tabOperation.SuspendLayout()
        Me.tabAlarmsIO.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabMetering)
        Me.tabMain.Controls.Add(Me.tabOperation)
        Me.tabMain.Controls.Add(Me.tabAlarmsIO)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(616, 568)
        Me.tabMain.TabIndex = 0
        '
        'tabMetering
        '
        Me.tabMetering.Controls.Add(Me.grpGenerator)
        Me.tabMetering.Controls.Add(Me.grpField)
        Me.tabMetering.Controls.Add(Me.grpBusAux)
        Me.tabMetering.Controls.Add(Me.grpSetpoints)
        Me.tabMetering.Location = New System.Drawing.Point(4, 22)
        Me.tabMetering.Name = "tabMetering"
        Me.tabMetering.Size = New System.Drawing.Size(608, 542)
        Me.tabMetering.TabIndex = 0
        Me.tabMetering.Text = "Metering"
        Me.tabMetering.UseVisualStyleBackColor = True
        '
        'grpGenerator: caption labels at x 10, values at x 170, one row every 22 pixels
        '
        Me.grpGenerator.Location = New System.Drawing.Point(8, 6)
        Me.grpGenerator.Name = "grpGenerator"
        Me.grpGenerator.Size = New System.Drawing.Size(290, 314)
        Me.grpGenerator.TabStop = False
        Me.grpGenerator.Text = "Generator"
        InitMeterRow(Me.grpGenerator, Me.lblVab, "lblVab", "Vab {V}", Me.uiVabMeter, "uiVabMeter", "METER,51", 0)
        InitMeterRow(Me.grpGenerator, Me.lblVbc, "lblVbc", "Vbc {V}", Me.uiVbcMeter, "uiVbcMeter", "METER,52", 1)
        InitMeterRow(Me.grpGenerator, Me.lblVca, "lblVca", "Vca {V}", Me.uiVcaMeter, "uiVcaMeter", "METER,53", 2)
        InitMeterRow(Me.grpGenerator, Me.lblVavg, "lblVavg", "Vavg {V}", Me.uiVavgMeter, "uiVavgMeter", "METER,58", 3)
        InitMeterRow(Me.grpGenerator, Me.lblIa, "lblIa", "Ia {A}", Me.uiIaMeter, "uiIaMeter", "METER,54", 4)
        InitMeterRow(Me.grpGenerator, Me.lblIb, "lblIb", "Ib {A}", Me.uiIbMeter, "uiIbMeter", "METER,55", 5)
        InitMeterRow(Me.grpGenerator, Me.lblIc, "lblIc", "Ic {A}", Me.uiIcMeter, "uiIcMeter", "METER,56", 6)
        InitMeterRow(Me.grpGenerator, Me.lblIavg, "lblIavg", "Iavg {A}", Me.uiIavgMeter, "uiIavgMeter", "METER,59", 7)
        InitMeterRow(Me.grpGenerator, Me.lblkW, "lblkW", "kW", Me.uikWMeter, "uikWMeter", "METER,76", 8)
        InitMeterRow(Me.grpGenerator, Me.lblkVar, "lblkVar", "kvar", Me.uikVarMeter, "uikVarMeter", "METER,77", 9)
        InitMeterRow(Me.grpGenerator, Me.lblkVA, "lblkVA", "kVA", Me.uikVAMeter, "uikVAMeter", "METER,78", 10)
        InitMeterRow(Me.grpGenerator, Me.lblPF, "lblPF", "PF", Me.uiPFMeter, "uiPFMeter", "METER,79", 11)
        InitMeterRow(Me.grpGenerator, Me.lblGenHz, "lblGenHz", "Frequency {Hz}", Me.uiGenHzMeter, "uiGenHzMeter", "METER,64", 12)
        '
        'grpField
        '
        Me.grpField.Location = New System.Drawing.Point(306, 6)
        Me.grpField.Name = "grpField"
        Me.grpField.Size = New System.Drawing.Size(290, 68)
        Me.grpField.TabStop = False
        Me.grpField.Text = "Field"
        InitMeterRow(Me.grpField, Me.lblVfd, "lblVfd", "Vfd {V}", Me.uiVfdMeter, "uiVfdMeter", "METER,60", 0)
        InitMeterRow(Me.grpField, Me.lblIfd, "lblIfd", "Ifd {A}", Me.uiIfdMeter, "uiIfdMeter", "METER,61", 1)
        '
        'grpBusAux
        '
        Me.grpBusAux.Location = New System.Drawing.Point(306, 78)
        Me.grpBusAux.Name = "grpBusAux"
        Me.grpBusAux.Size = New System.Drawing.Size(290, 112)
        Me.grpBusAux.TabStop = False
        Me.grpBusAux.Text = "Bus / Auxiliary"
        InitMeterRow(Me.grpBusAux, Me.lblVbus, "lblVbus", "Vbus {V}", Me.uiVbusMeter, "uiVbusMeter", "METER,57", 0)
        InitMeterRow(Me.grpBusAux, Me.lblBusHz, "lblBusHz", "Bus Frequency {Hz}", Me.uiBusHzMeter, "uiBusHzMeter", "METER,65", 1)
        InitMeterRow(Me.grpBusAux, Me.lblVaux, "lblVaux", "Vaux {V}", Me.uiVauxMeter, "uiVauxMeter", "METER,62", 2)
        InitMeterRow(Me.grpBusAux, Me.lblIaux, "lblIaux", "Iaux (cross current) {A}", Me.uiIauxMeter, "uiIauxMeter", "METER,63", 3)
        '
        'grpSetpoints: the active mode's setpoint is drawn yellow by Operating, the others gray
        '
        Me.grpSetpoints.Location = New System.Drawing.Point(306, 194)
        Me.grpSetpoints.Name = "grpSetpoints"
        Me.grpSetpoints.Size = New System.Drawing.Size(290, 132)
        Me.grpSetpoints.TabStop = False
        Me.grpSetpoints.Text = "Setpoints"
        InitMeterRow(Me.grpSetpoints, Me.lblAVRSetpoint, "lblAVRSetpoint", "AVR {V}", Me.uiAVRSetpoint, "uiAVRSetpoint", "SPT,52", 0)
        InitMeterRow(Me.grpSetpoints, Me.lblFCRSetpoint, "lblFCRSetpoint", "FCR {A}", Me.uiFCRSetpoint, "uiFCRSetpoint", "SPT,51", 1)
        InitMeterRow(Me.grpSetpoints, Me.lblFVRSetpoint, "lblFVRSetpoint", "FVR {V}", Me.uiFVRSetpoint, "uiFVRSetpoint", "SPT,101", 2)
        InitMeterRow(Me.grpSetpoints, Me.lblVARSetpoint, "lblVARSetpoint", "VAR {%}", Me.uiVARSetpoint, "uiVARSetpoint", "SPT,53", 3)
        InitMeterRow(Me.grpSetpoints, Me.lblPFSetpoint, "lblPFSetpoint", "PF", Me.uiPFSetpoint, "uiPFSetpoint", "SPT,54", 4)
        Me.uiAVRSetpoint.ForeColor = System.Drawing.Color.Gray
        Me.uiFCRSetpoint.ForeColor = System.Drawing.Color.Gray
        Me.uiFVRSetpoint.ForeColor = System.Drawing.Color.Gray
        Me.uiVARSetpoint.ForeColor = System.Drawing.Color.Gray
        Me.uiPFSetpoint.ForeColor = System.Drawing.Color.Gray
        '
        'pnlStatus1, pnlStatus2, pnlStatus3: the system status panel at the foot of every tab
        '
        InitStatusPanel(Me.tabMetering, Me.pnlStatus1, "pnlStatus1", Me.txtSystemStatusLabels1, "txtSystemStatusLabels1", Me.txtSystemStatusValues1, "txtSystemStatusValues1")
        InitStatusPanel(Me.tabOperation, Me.pnlStatus2, "pnlStatus2", Me.txtSystemStatusLabels2, "txtSystemStatusLabels2", Me.txtSystemStatusValues2, "txtSystemStatusValues2")
        InitStatusPanel(Me.tabAlarmsIO, Me.pnlStatus3, "pnlStatus3", Me.txtSystemStatusLabels3, "txtSystemStatusLabels3", Me.txtSystemStatusValues3, "txtSystemStatusValues3")
        '
        'tabOperation
        '
        Me.tabOperation.Controls.Add(Me.grpUnit)
        Me.tabOperation.Controls.Add(Me.grpControlMode)
        Me.tabOperation.Controls.Add(Me.grpManualMode)
        Me.tabOperation.Controls.Add(Me.grpOperatingMode)
        Me.tabOperation.Controls.Add(Me.grpPrePosition)
        Me.tabOperation.Controls.Add(Me.grpAdjust)
        Me.tabOperation.Controls.Add(Me.grpOperStatus)
        Me.tabOperation.Location = New System.Drawing.Point(4, 22)
        Me.tabOperation.Name = "tabOperation"
        Me.tabOperation.Size = New System.Drawing.Size(608, 542)
        Me.tabOperation.TabIndex = 1
        Me.tabOperation.Text = "Operation"
        Me.tabOperation.UseVisualStyleBackColor = True
        '
        'grpUnit
        '
        Me.grpUnit.Location = New System.Drawing.Point(8, 6)
        Me.grpUnit.Name = "grpUnit"
        Me.grpUnit.Size = New System.Drawing.Size(290, 70)
        Me.grpUnit.TabStop = False
        Me.grpUnit.Text = "Start/Stop"
        InitLedRow(Me.grpUnit, Me.ledUnitStart, "ledUnitStart", Me.lblUnitStart, "lblUnitStart", "Start", 0)
        InitLedRow(Me.grpUnit, Me.ledUnitStop, "ledUnitStop", Me.lblUnitStop, "lblUnitStop", "Stop", 1)
        Me.btnUnitMode.Location = New System.Drawing.Point(160, 24)
        Me.btnUnitMode.Name = "btnUnitMode"
        Me.btnUnitMode.Size = New System.Drawing.Size(116, 28)
        Me.btnUnitMode.TabIndex = 0
        Me.btnUnitMode.Text = "Start/Stop"
        Me.btnUnitMode.UseVisualStyleBackColor = True
        Me.grpUnit.Controls.Add(Me.btnUnitMode)
        '
        'grpControlMode: item 0 Manual (status 1), item 1 AVR (status 2)
        '
        Me.grpControlMode.Location = New System.Drawing.Point(8, 80)
        Me.grpControlMode.Name = "grpControlMode"
        Me.grpControlMode.Size = New System.Drawing.Size(290, 70)
        Me.grpControlMode.TabStop = False
        Me.grpControlMode.Text = "AVR/Manual"
        InitLedRow(Me.grpControlMode, Me.ledControlAVR, "ledControlAVR", Me.lblControlAVR, "lblControlAVR", "AVR", 0)
        InitLedRow(Me.grpControlMode, Me.ledControlManual, "ledControlManual", Me.lblControlManual, "lblControlManual", "Manual", 1)
        Me.cboControlMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboControlMode.Items.AddRange(New Object() {"Manual", "AVR"})
        Me.cboControlMode.Location = New System.Drawing.Point(160, 28)
        Me.cboControlMode.Name = "cboControlMode"
        Me.cboControlMode.Size = New System.Drawing.Size(116, 21)
        Me.cboControlMode.TabIndex = 0
        Me.grpControlMode.Controls.Add(Me.cboControlMode)
        '
        'grpManualMode: item 0 FVR (status 0), item 1 FCR (status 1)
        '
        Me.grpManualMode.Location = New System.Drawing.Point(8, 154)
        Me.grpManualMode.Name = "grpManualMode"
        Me.grpManualMode.Size = New System.Drawing.Size(290, 70)
        Me.grpManualMode.TabStop = False
        Me.grpManualMode.Text = "Manual Mode"
        InitLedRow(Me.grpManualMode, Me.ledControlFCR, "ledControlFCR", Me.lblControlFCR, "lblControlFCR", "FCR", 0)
        InitLedRow(Me.grpManualMode, Me.ledControlFVR, "ledControlFVR", Me.lblControlFVR, "lblControlFVR", "FVR", 1)
        Me.cboManualMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManualMode.Items.AddRange(New Object() {"FVR", "FCR"})
        Me.cboManualMode.Location = New System.Drawing.Point(160, 28)
        Me.cboManualMode.Name = "cboManualMode"
        Me.cboManualMode.Size = New System.Drawing.Size(116, 21)
        Me.cboManualMode.TabIndex = 0
        Me.grpManualMode.Controls.Add(Me.cboManualMode)
        '
        'grpOperatingMode: the item index is the device code, 0 Off, 1 PF, 2 VAR
        '
        Me.grpOperatingMode.Location = New System.Drawing.Point(8, 228)
        Me.grpOperatingMode.Name = "grpOperatingMode"
        Me.grpOperatingMode.Size = New System.Drawing.Size(290, 92)
        Me.grpOperatingMode.TabStop = False
        Me.grpOperatingMode.Text = "VAR/PF Mode"
        InitLedRow(Me.grpOperatingMode, Me.ledOperatingOff, "ledOperatingOff", Me.lblOperatingOff, "lblOperatingOff", "Off", 0)
        InitLedRow(Me.grpOperatingMode, Me.ledOperatingPF, "ledOperatingPF", Me.lblOperatingPF, "lblOperatingPF", "PF", 1)
        InitLedRow(Me.grpOperatingMode, Me.ledOperatingVAR, "ledOperatingVAR", Me.lblOperatingVAR, "lblOperatingVAR", "VAR", 2)
        Me.cboOperatingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperatingMode.Items.AddRange(New Object() {"Off", "PF", "VAR"})
        Me.cboOperatingMode.Location = New System.Drawing.Point(160, 38)
        Me.cboOperatingMode.Name = "cboOperatingMode"
        Me.cboOperatingMode.Size = New System.Drawing.Size(116, 21)
        Me.cboOperatingMode.TabIndex = 0
        Me.grpOperatingMode.Controls.Add(Me.cboOperatingMode)
        '
        'grpPrePosition
        '
        Me.grpPrePosition.Location = New System.Drawing.Point(306, 6)
        Me.grpPrePosition.Name = "grpPrePosition"
        Me.grpPrePosition.Size = New System.Drawing.Size(290, 80)
        Me.grpPrePosition.TabStop = False
        Me.grpPrePosition.Text = "Pre-Position"
        InitLedRow(Me.grpPrePosition, Me.ledPrePosition1, "ledPrePosition1", Nothing, "", "", 0)
        InitLedRow(Me.grpPrePosition, Me.ledPrePosition2, "ledPrePosition2", Nothing, "", "", 1)
        Me.ledPrePosition1.Location = New System.Drawing.Point(12, 27)
        Me.ledPrePosition2.Location = New System.Drawing.Point(12, 55)
        Me.btnPrePosition1.Location = New System.Drawing.Point(36, 20)
        Me.btnPrePosition1.Name = "btnPrePosition1"
        Me.btnPrePosition1.Size = New System.Drawing.Size(140, 26)
        Me.btnPrePosition1.TabIndex = 0
        Me.btnPrePosition1.Text = "Pre-Position 1"
        Me.btnPrePosition1.UseVisualStyleBackColor = True
        Me.btnPrePosition2.Location = New System.Drawing.Point(36, 48)
        Me.btnPrePosition2.Name = "btnPrePosition2"
        Me.btnPrePosition2.Size = New System.Drawing.Size(140, 26)
        Me.btnPrePosition2.TabIndex = 1
        Me.btnPrePosition2.Text = "Pre-Position 2"
        Me.btnPrePosition2.UseVisualStyleBackColor = True
        Me.grpPrePosition.Controls.Add(Me.btnPrePosition1)
        Me.grpPrePosition.Controls.Add(Me.btnPrePosition2)
        '
        'grpAdjust
        '
        Me.grpAdjust.Location = New System.Drawing.Point(306, 90)
        Me.grpAdjust.Name = "grpAdjust"
        Me.grpAdjust.Size = New System.Drawing.Size(290, 60)
        Me.grpAdjust.TabStop = False
        Me.grpAdjust.Text = "Setpoint Adjust"
        Me.btnRaise.Location = New System.Drawing.Point(12, 22)
        Me.btnRaise.Name = "btnRaise"
        Me.btnRaise.Size = New System.Drawing.Size(100, 26)
        Me.btnRaise.TabIndex = 0
        Me.btnRaise.Text = "Raise"
        Me.btnRaise.UseVisualStyleBackColor = True
        Me.btnLower.Location = New System.Drawing.Point(124, 22)
        Me.btnLower.Name = "btnLower"
        Me.btnLower.Size = New System.Drawing.Size(100, 26)
        Me.btnLower.TabIndex = 1
        Me.btnLower.Text = "Lower"
        Me.btnLower.UseVisualStyleBackColor = True
        Me.grpAdjust.Controls.Add(Me.btnRaise)
        Me.grpAdjust.Controls.Add(Me.btnLower)
        '
        'grpOperStatus: Operating writes these three labels
        '
        Me.grpOperStatus.Location = New System.Drawing.Point(306, 154)
        Me.grpOperStatus.Name = "grpOperStatus"
        Me.grpOperStatus.Size = New System.Drawing.Size(290, 92)
        Me.grpOperStatus.TabStop = False
        Me.grpOperStatus.Text = "Tracking / PSS"
        InitMeterRow(Me.grpOperStatus, Me.lblInternalTracking, "lblInternalTracking", "Internal Tracking", Me.uiInternalTracking, "uiInternalTracking", "", 0)
        InitMeterRow(Me.grpOperStatus, Me.lblExternalTracking, "lblExternalTracking", "External Tracking", Me.uiExternalTracking, "uiExternalTracking", "", 1)
        InitMeterRow(Me.grpOperStatus, Me.lblPssStatus, "lblPssStatus", "PSS", Me.uiPssStatus, "uiPssStatus", "", 2)
        Me.uiInternalTracking.ForeColor = System.Drawing.Color.SkyBlue
        Me.uiExternalTracking.ForeColor = System.Drawing.Color.SkyBlue
        Me.uiPssStatus.ForeColor = System.Drawing.Color.SkyBlue
        '
        'tabAlarmsIO: the LED grids of the alarm, contact input and relay output bits are added
        'in code (AddLedGrid), one LED per setting of those tables
        '
        Me.tabAlarmsIO.Controls.Add(Me.grpAlarms)
        Me.tabAlarmsIO.Controls.Add(Me.grpContactInputs)
        Me.tabAlarmsIO.Controls.Add(Me.grpRelayOutputs)
        Me.tabAlarmsIO.Controls.Add(Me.grpActiveGroup)
        Me.tabAlarmsIO.Location = New System.Drawing.Point(4, 22)
        Me.tabAlarmsIO.Name = "tabAlarmsIO"
        Me.tabAlarmsIO.Size = New System.Drawing.Size(608, 542)
        Me.tabAlarmsIO.TabIndex = 2
        Me.tabAlarmsIO.Text = "Alarms"
        Me.tabAlarmsIO.UseVisualStyleBackColor = True
        Me.grpAlarms.Location = New System.Drawing.Point(8, 6)
        Me.grpAlarms.Name = "grpAlarms"
        Me.grpAlarms.Size = New System.Drawing.Size(380, 314)
        Me.grpAlarms.TabStop = False
        Me.grpAlarms.Text = "Alarms"
        Me.grpContactInputs.Location = New System.Drawing.Point(396, 6)
        Me.grpContactInputs.Name = "grpContactInputs"
        Me.grpContactInputs.Size = New System.Drawing.Size(200, 96)
        Me.grpContactInputs.TabStop = False
        Me.grpContactInputs.Text = "Contact Inputs"
        Me.grpRelayOutputs.Location = New System.Drawing.Point(396, 114)
        Me.grpRelayOutputs.Name = "grpRelayOutputs"
        Me.grpRelayOutputs.Size = New System.Drawing.Size(200, 96)
        Me.grpRelayOutputs.TabStop = False
        Me.grpRelayOutputs.Text = "Relay Outputs"
        '
        'grpActiveGroup: the active setting groups, written by the meter refresh task
        '
        Me.grpActiveGroup.Controls.Add(Me.txtActiveGroupLabels)
        Me.grpActiveGroup.Controls.Add(Me.txtActiveGroupValues)
        Me.grpActiveGroup.Location = New System.Drawing.Point(396, 222)
        Me.grpActiveGroup.Name = "grpActiveGroup"
        Me.grpActiveGroup.Size = New System.Drawing.Size(200, 132)
        Me.grpActiveGroup.TabStop = False
        Me.grpActiveGroup.Text = "Active Group"
        Me.txtActiveGroupLabels.BackColor = System.Drawing.SystemColors.Control
        Me.txtActiveGroupLabels.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtActiveGroupLabels.Location = New System.Drawing.Point(8, 18)
        Me.txtActiveGroupLabels.Multiline = True
        Me.txtActiveGroupLabels.Name = "txtActiveGroupLabels"
        Me.txtActiveGroupLabels.ReadOnly = True
        Me.txtActiveGroupLabels.Size = New System.Drawing.Size(128, 108)
        Me.txtActiveGroupLabels.TabStop = False
        Me.txtActiveGroupValues.BackColor = System.Drawing.Color.Black
        Me.txtActiveGroupValues.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtActiveGroupValues.ForeColor = System.Drawing.Color.SkyBlue
        Me.txtActiveGroupValues.Location = New System.Drawing.Point(138, 18)
        Me.txtActiveGroupValues.Multiline = True
        Me.txtActiveGroupValues.Name = "txtActiveGroupValues"
        Me.txtActiveGroupValues.ReadOnly = True
        Me.txtActiveGroupValues.Size = New System.Drawing.Size(56, 108)
        Me.txtActiveGroupValues.TabStop = False
        '
        'MeterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 568)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "MeterForm"
        Me.Text = "Meter"
        Me.tabMain.ResumeLayout(False)
        Me.tabMetering.ResumeLayout(False)
        Me.tabOperation.ResumeLayout(False)
        Me.tabAlarmsIO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Lays out one caption and value pair, row number row of container. The value is a sunken
    ''' black label; tag binds it to its setting ("" for labels that code writes).
    ''' </summary>
    Private Sub InitMeterRow(ByVal container As System.Windows.Forms.Control, ByVal caption As System.Windows.Forms.Label, ByVal captionName As String, ByVal captionText As String, ByVal value As System.Windows.Forms.Label, ByVal valueName As String, ByVal tag As String, ByVal row As Integer)
        caption.Location = New System.Drawing.Point(10, 20 + row * 22)
        caption.Name = captionName
        caption.Size = New System.Drawing.Size(150, 20)
        caption.Text = captionText
        caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        value.BackColor = System.Drawing.Color.Black
        value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        value.ForeColor = System.Drawing.Color.Lime
        value.Location = New System.Drawing.Point(170, 20 + row * 22)
        value.Name = valueName
        value.Size = New System.Drawing.Size(108, 20)
        value.Tag = tag
        value.Text = "-----"
        value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        container.Controls.Add(caption)
        container.Controls.Add(value)
    End Sub

    ''' <summary>
    ''' Lays out one LED and its caption, row number row of container (caption may be Nothing).
    ''' </summary>
    Private Sub InitLedRow(ByVal container As System.Windows.Forms.Control, ByVal led As CalnoVex.LED, ByVal ledName As String, ByVal caption As System.Windows.Forms.Label, ByVal captionName As String, ByVal captionText As String, ByVal row As Integer)
        InitLed(led, ledName, New System.Drawing.Point(12, 22 + row * 22))
        container.Controls.Add(led)
        If caption IsNot Nothing Then
            caption.Location = New System.Drawing.Point(34, 20 + row * 22)
            caption.Name = captionName
            caption.Size = New System.Drawing.Size(110, 20)
            caption.Text = captionText
            caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            container.Controls.Add(caption)
        End If
    End Sub

    ''' <summary>A 14-pixel LED, green when on, gray when off.</summary>
    Friend Shared Sub InitLed(ByVal led As CalnoVex.LED, ByVal ledName As String, ByVal location As System.Drawing.Point)
        led.Location = location
        led.Name = ledName
        led.Size = New System.Drawing.Size(14, 14)
        led.OnGradiantStartColor = System.Drawing.Color.PaleGreen
        led.OnGradiantEndColor = System.Drawing.Color.Green
        led.OffGradiantStartColor = System.Drawing.Color.Gainsboro
        led.OffGradiantEndColor = System.Drawing.Color.DimGray
        led.Value = False
    End Sub

    ''' <summary>
    ''' The status panel at the right of a tab: the labels of the system status lines and, beside
    ''' them, their values.
    ''' </summary>
    Private Sub InitStatusPanel(ByVal tab As System.Windows.Forms.TabPage, ByVal panel As System.Windows.Forms.Panel, ByVal panelName As String, ByVal labels As System.Windows.Forms.TextBox, ByVal labelsName As String, ByVal values As System.Windows.Forms.TextBox, ByVal valuesName As String)
        panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        panel.Location = New System.Drawing.Point(8, 328)
        panel.Name = panelName
        panel.Size = New System.Drawing.Size(290, 214)
        labels.BackColor = System.Drawing.SystemColors.Control
        labels.BorderStyle = System.Windows.Forms.BorderStyle.None
        labels.Location = New System.Drawing.Point(2, 4)
        labels.Multiline = True
        labels.Name = labelsName
        labels.ReadOnly = True
        labels.Size = New System.Drawing.Size(150, 204)
        labels.TabStop = False
        values.BackColor = System.Drawing.Color.Black
        values.BorderStyle = System.Windows.Forms.BorderStyle.None
        values.ForeColor = System.Drawing.Color.SkyBlue
        values.Location = New System.Drawing.Point(154, 4)
        values.Multiline = True
        values.Name = valuesName
        values.ReadOnly = True
        values.Size = New System.Drawing.Size(130, 204)
        values.TabStop = False
        panel.Controls.Add(labels)
        panel.Controls.Add(values)
        tab.Controls.Add(panel)
    End Sub

    Public WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabMetering As System.Windows.Forms.TabPage
    Friend WithEvents tabOperation As System.Windows.Forms.TabPage
    Friend WithEvents tabAlarmsIO As System.Windows.Forms.TabPage
    Friend WithEvents grpGenerator As System.Windows.Forms.GroupBox
    Friend WithEvents grpField As System.Windows.Forms.GroupBox
    Friend WithEvents grpBusAux As System.Windows.Forms.GroupBox
    Friend WithEvents grpSetpoints As System.Windows.Forms.GroupBox
    Friend WithEvents grpUnit As System.Windows.Forms.GroupBox
    Friend WithEvents grpControlMode As System.Windows.Forms.GroupBox
    Friend WithEvents grpManualMode As System.Windows.Forms.GroupBox
    Friend WithEvents grpOperatingMode As System.Windows.Forms.GroupBox
    Friend WithEvents grpPrePosition As System.Windows.Forms.GroupBox
    Friend WithEvents grpAdjust As System.Windows.Forms.GroupBox
    Friend WithEvents grpOperStatus As System.Windows.Forms.GroupBox
    Friend WithEvents grpAlarms As System.Windows.Forms.GroupBox
    Friend WithEvents grpContactInputs As System.Windows.Forms.GroupBox
    Friend WithEvents grpRelayOutputs As System.Windows.Forms.GroupBox
    Friend WithEvents grpActiveGroup As System.Windows.Forms.GroupBox
    Friend WithEvents pnlStatus1 As System.Windows.Forms.Panel
    Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
    Friend WithEvents pnlStatus3 As System.Windows.Forms.Panel
    Friend WithEvents txtSystemStatusLabels1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemStatusLabels2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemStatusLabels3 As System.Windows.Forms.TextBox
    Public WithEvents txtSystemStatusValues1 As System.Windows.Forms.TextBox
    Public WithEvents txtSystemStatusValues2 As System.Windows.Forms.TextBox
    Public WithEvents txtSystemStatusValues3 As System.Windows.Forms.TextBox
    Public WithEvents txtActiveGroupLabels As System.Windows.Forms.TextBox
    Public WithEvents txtActiveGroupValues As System.Windows.Forms.TextBox
    Friend WithEvents uiVabMeter As System.Windows.Forms.Label
    Friend WithEvents uiVbcMeter As System.Windows.Forms.Label
    Friend WithEvents uiVcaMeter As System.Windows.Forms.Label
    Friend WithEvents uiVavgMeter As System.Windows.Forms.Label
    Friend WithEvents uiIaMeter As System.Windows.Forms.Label
    Friend WithEvents uiIbMeter As System.Windows.Forms.Label
    Friend WithEvents uiIcMeter As System.Windows.Forms.Label
    Friend WithEvents uiIavgMeter As System.Windows.Forms.Label
    Friend WithEvents uikWMeter As System.Windows.Forms.Label
    Friend WithEvents uikVarMeter As System.Windows.Forms.Label
    Friend WithEvents uikVAMeter As System.Windows.Forms.Label
    Friend WithEvents uiPFMeter As System.Windows.Forms.Label
    Friend WithEvents uiGenHzMeter As System.Windows.Forms.Label
    Friend WithEvents uiVfdMeter As System.Windows.Forms.Label
    Friend WithEvents uiIfdMeter As System.Windows.Forms.Label
    Friend WithEvents uiVbusMeter As System.Windows.Forms.Label
    Friend WithEvents uiBusHzMeter As System.Windows.Forms.Label
    Friend WithEvents uiVauxMeter As System.Windows.Forms.Label
    Friend WithEvents uiIauxMeter As System.Windows.Forms.Label
    Public WithEvents uiAVRSetpoint As System.Windows.Forms.Label
    Public WithEvents uiFCRSetpoint As System.Windows.Forms.Label
    Public WithEvents uiFVRSetpoint As System.Windows.Forms.Label
    Public WithEvents uiVARSetpoint As System.Windows.Forms.Label
    Public WithEvents uiPFSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblVab As System.Windows.Forms.Label
    Friend WithEvents lblVbc As System.Windows.Forms.Label
    Friend WithEvents lblVca As System.Windows.Forms.Label
    Friend WithEvents lblVavg As System.Windows.Forms.Label
    Friend WithEvents lblIa As System.Windows.Forms.Label
    Friend WithEvents lblIb As System.Windows.Forms.Label
    Friend WithEvents lblIc As System.Windows.Forms.Label
    Friend WithEvents lblIavg As System.Windows.Forms.Label
    Friend WithEvents lblkW As System.Windows.Forms.Label
    Friend WithEvents lblkVar As System.Windows.Forms.Label
    Friend WithEvents lblkVA As System.Windows.Forms.Label
    Friend WithEvents lblPF As System.Windows.Forms.Label
    Friend WithEvents lblGenHz As System.Windows.Forms.Label
    Friend WithEvents lblVfd As System.Windows.Forms.Label
    Friend WithEvents lblIfd As System.Windows.Forms.Label
    Friend WithEvents lblVbus As System.Windows.Forms.Label
    Friend WithEvents lblBusHz As System.Windows.Forms.Label
    Friend WithEvents lblVaux As System.Windows.Forms.Label
    Friend WithEvents lblIaux As System.Windows.Forms.Label
    Friend WithEvents lblAVRSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblFCRSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblFVRSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblVARSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblPFSetpoint As System.Windows.Forms.Label
    Public WithEvents ledUnitStart As CalnoVex.LED
    Public WithEvents ledUnitStop As CalnoVex.LED
    Public WithEvents ledControlAVR As CalnoVex.LED
    Public WithEvents ledControlManual As CalnoVex.LED
    Public WithEvents ledControlFCR As CalnoVex.LED
    Public WithEvents ledControlFVR As CalnoVex.LED
    Public WithEvents ledOperatingOff As CalnoVex.LED
    Public WithEvents ledOperatingPF As CalnoVex.LED
    Public WithEvents ledOperatingVAR As CalnoVex.LED
    Public WithEvents ledPrePosition1 As CalnoVex.LED
    Public WithEvents ledPrePosition2 As CalnoVex.LED
    Friend WithEvents lblUnitStart As System.Windows.Forms.Label
    Friend WithEvents lblUnitStop As System.Windows.Forms.Label
    Friend WithEvents lblControlAVR As System.Windows.Forms.Label
    Friend WithEvents lblControlManual As System.Windows.Forms.Label
    Friend WithEvents lblControlFCR As System.Windows.Forms.Label
    Friend WithEvents lblControlFVR As System.Windows.Forms.Label
    Friend WithEvents lblOperatingOff As System.Windows.Forms.Label
    Friend WithEvents lblOperatingPF As System.Windows.Forms.Label
    Friend WithEvents lblOperatingVAR As System.Windows.Forms.Label
    Public WithEvents btnUnitMode As System.Windows.Forms.Button
    Public WithEvents btnPrePosition1 As System.Windows.Forms.Button
    Public WithEvents btnPrePosition2 As System.Windows.Forms.Button
    Friend WithEvents btnRaise As System.Windows.Forms.Button
    Friend WithEvents btnLower As System.Windows.Forms.Button
    Public WithEvents cboControlMode As CalnoVex.CustomComboBox
    Public WithEvents cboManualMode As CalnoVex.CustomComboBox
    Public WithEvents cboOperatingMode As CalnoVex.CustomComboBox
    Friend WithEvents lblInternalTracking As System.Windows.Forms.Label
    Friend WithEvents lblExternalTracking As System.Windows.Forms.Label
    Friend WithEvents lblPssStatus As System.Windows.Forms.Label
    Public WithEvents uiInternalTracking As System.Windows.Forms.Label
    Public WithEvents uiExternalTracking As System.Windows.Forms.Label
    Public WithEvents uiPssStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
