Partial Class SysConfigForm
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SysConfigForm))
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.uiInternalTracking = New CalnoVex.ToggleCheckBox()
		Me.uiExternalTracking = New CalnoVex.ToggleCheckBox()
		Me.tabMain = New System.Windows.Forms.TabControl()
		Me.tabProductID = New System.Windows.Forms.TabPage()
		Me.Label43 = New System.Windows.Forms.Label()
		Me.uiFirmwareAppPartNum = New System.Windows.Forms.Label()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.cboStyleBatteryEnable = New CalnoVex.CustomComboBox()
		Me.cboStyleCTRating = New CalnoVex.CustomComboBox()
		Me.cboStylePowerSupply = New CalnoVex.CustomComboBox()
		Me.cboStylePSSEnable = New CalnoVex.CustomComboBox()
		Me.Label40 = New System.Windows.Forms.Label()
		Me.llStyleNumberInfo = New System.Windows.Forms.LinkLabel()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.Label38 = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.uiFirmwareAppVer = New System.Windows.Forms.Label()
		Me.uiFirmwareBootDate = New System.Windows.Forms.Label()
		Me.uiFirmwareBootVer = New System.Windows.Forms.Label()
		Me.uiFirmwareDspDate = New System.Windows.Forms.Label()
		Me.uiFirmwareDspVer = New System.Windows.Forms.Label()
		Me.uiFirmwareAppDate = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.uiFirmwareSerial = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.uiFirmwareStyle = New System.Windows.Forms.Label()
		Me.lblModel = New System.Windows.Forms.Label()
		Me.uiFirmwareModel = New System.Windows.Forms.Label()
		Me.lblEmbedded = New System.Windows.Forms.Label()
		Me.pnlSplash = New System.Windows.Forms.Panel()
		Me.llBaslerWebsite = New System.Windows.Forms.LinkLabel()
		Me.lblBESTCOMSName = New System.Windows.Forms.Label()
		Me.lblCopyRight = New System.Windows.Forms.Label()
		Me.lblProductDesc = New System.Windows.Forms.Label()
		Me.lblCompanyName = New System.Windows.Forms.Label()
		Me.picBaslerIcon = New System.Windows.Forms.PictureBox()
		Me.GroupBox7 = New System.Windows.Forms.GroupBox()
		Me.lblPCVersion = New System.Windows.Forms.Label()
		Me.tabRatedData = New System.Windows.Forms.TabPage()
		Me.TextBox4 = New System.Windows.Forms.TextBox()
		Me.uiGenRatedPowerW = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.txtRatedPF = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.uiGenRatedCurrent = New System.Windows.Forms.Label()
		Me.uiFieldBrushVoltageDrop = New System.Windows.Forms.TextBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.uiFieldAmbientTemp = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.uiFieldResistance = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
		Me.TextBox7 = New System.Windows.Forms.TextBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.TextBox8 = New System.Windows.Forms.TextBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.txtRatedVoltage = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.tabOptions = New System.Windows.Forms.TabPage()
		Me.chkInnerLoopEnable = New System.Windows.Forms.CheckBox()
		Me.lblAVRwithInnerLoop = New System.Windows.Forms.LinkLabel()
		Me.cboCTSelection = New CalnoVex.CustomComboBox()
		Me.cboCurrentSensing = New CalnoVex.CustomComboBox()
		Me.uiGenFreq = New CalnoVex.CustomComboBox()
		Me.CustomComboBox4 = New CalnoVex.CustomComboBox()
		Me.CustomComboBox3 = New CalnoVex.CustomComboBox()
		Me.cboFieldType = New CalnoVex.CustomComboBox()
		Me.cboVoltageSensing = New CalnoVex.CustomComboBox()
		Me.CustomComboBox1 = New CalnoVex.CustomComboBox()
		Me.chkVoltageMatchingEnable = New CalnoVex.CustomCheckBox()
		Me.LinkLabel31 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel23 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
		Me.tabAuxInput = New System.Windows.Forms.TabPage()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.TextBox5 = New System.Windows.Forms.TextBox()
		Me.chkWithLimit = New System.Windows.Forms.CheckBox()
		Me.CustomComboBox10 = New CalnoVex.CustomComboBox()
		Me.cboInputFunction = New CalnoVex.CustomComboBox()
		Me.CustomComboBox8 = New CalnoVex.CustomComboBox()
		Me.CustomCheckBox3 = New CalnoVex.CustomCheckBox()
		Me.CustomCheckBox2 = New CalnoVex.CustomCheckBox()
		Me.CustomCheckBox1 = New CalnoVex.CustomCheckBox()
		Me.LinkLabel22 = New System.Windows.Forms.LinkLabel()
		Me.TextBox15 = New System.Windows.Forms.TextBox()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.LinkLabel25 = New System.Windows.Forms.LinkLabel()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
		Me.TextBox17 = New System.Windows.Forms.TextBox()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.LinkLabel29 = New System.Windows.Forms.LinkLabel()
		Me.TextBox14 = New System.Windows.Forms.TextBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.TextBox2 = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.LinkLabel28 = New System.Windows.Forms.LinkLabel()
		Me.TextBox3 = New System.Windows.Forms.TextBox()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.TextBox13 = New System.Windows.Forms.TextBox()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.LinkLabel27 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel26 = New System.Windows.Forms.LinkLabel()
		Me.tabMeterDrivers = New System.Windows.Forms.TabPage()
		Me.uiMeterDriver1Enable = New CalnoVex.CustomCheckBox()
		Me.uiMeterDriver2Enable = New CalnoVex.CustomCheckBox()
		Me.uiMeterDriver2Param = New CalnoVex.CustomComboBox()
		Me.uiMeterDriver1Param = New CalnoVex.CustomComboBox()
		Me.uiMeterDriver2Max = New System.Windows.Forms.TextBox()
		Me.Label41 = New System.Windows.Forms.Label()
		Me.uiMeterDriver2Min = New System.Windows.Forms.TextBox()
		Me.Label42 = New System.Windows.Forms.Label()
		Me.LinkLabel33 = New System.Windows.Forms.LinkLabel()
		Me.uiMeterDriver1Max = New System.Windows.Forms.TextBox()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.uiMeterDriver1Min = New System.Windows.Forms.TextBox()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.LinkLabel20 = New System.Windows.Forms.LinkLabel()
		Me.tabSysData = New System.Windows.Forms.TabPage()
		Me.uiCTSecondary = New System.Windows.Forms.Label()
		Me.cboFieldVoltIsolation = New CalnoVex.CustomComboBox()
		Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
		Me.txtFCShuntRating = New System.Windows.Forms.TextBox()
		Me.lblFCShuntRating = New System.Windows.Forms.Label()
		Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
		Me.TextBox11 = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.TextBox12 = New System.Windows.Forms.TextBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
		Me.txtITTraverseRate = New System.Windows.Forms.TextBox()
		Me.lblITTraverseRate = New System.Windows.Forms.Label()
		Me.txtITDelay = New System.Windows.Forms.TextBox()
		Me.lblITDelay = New System.Windows.Forms.Label()
		Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
		Me.txtBusSecondary = New System.Windows.Forms.TextBox()
		Me.lblBusSecondary = New System.Windows.Forms.Label()
		Me.txtBusPrimary = New System.Windows.Forms.TextBox()
		Me.lblBusPrimary = New System.Windows.Forms.Label()
		Me.lblCTSecondary = New System.Windows.Forms.Label()
		Me.txtCTPrimary = New System.Windows.Forms.TextBox()
		Me.lblCTPrimary = New System.Windows.Forms.Label()
		Me.txtPTSecondary = New System.Windows.Forms.TextBox()
		Me.lblPTSecondary = New System.Windows.Forms.Label()
		Me.txtPTPrimary = New System.Windows.Forms.TextBox()
		Me.lblPTPrimary = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.tabTransBoost = New System.Windows.Forms.TabPage()
		Me.uiClearingVoltageDelay = New System.Windows.Forms.TextBox()
		Me.uiClearingVoltageThreshold = New System.Windows.Forms.TextBox()
		Me.uiVoltageSetpointBoostingLevel = New System.Windows.Forms.TextBox()
		Me.uiMinFaultDuration = New System.Windows.Forms.TextBox()
		Me.uiFaultCurrentThreshold = New System.Windows.Forms.TextBox()
		Me.uiFaultVoltageThreshold = New System.Windows.Forms.TextBox()
		Me.LinkLabel35 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel34 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel32 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel24 = New System.Windows.Forms.LinkLabel()
		Me.chkTranBoostEnable = New CalnoVex.CustomCheckBox()
		Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
		Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
		Me.tabMain.SuspendLayout()
		Me.tabProductID.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.pnlSplash.SuspendLayout()
		CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox7.SuspendLayout()
		Me.tabRatedData.SuspendLayout()
		Me.tabOptions.SuspendLayout()
		Me.tabAuxInput.SuspendLayout()
		Me.tabMeterDrivers.SuspendLayout()
		Me.tabSysData.SuspendLayout()
		Me.tabTransBoost.SuspendLayout()
		Me.SuspendLayout()
		'
		'uiInternalTracking
		'
		resources.ApplyResources(Me.uiInternalTracking, "uiInternalTracking")
		Me.uiInternalTracking.Name = "uiInternalTracking"
		Me.uiInternalTracking.Tag = "OPG,5"
		Me.ToolTip.SetToolTip(Me.uiInternalTracking, resources.GetString("uiInternalTracking.ToolTip"))
		'
		'uiExternalTracking
		'
		resources.ApplyResources(Me.uiExternalTracking, "uiExternalTracking")
		Me.uiExternalTracking.Name = "uiExternalTracking"
		Me.uiExternalTracking.Tag = "OPG,21"
		Me.ToolTip.SetToolTip(Me.uiExternalTracking, resources.GetString("uiExternalTracking.ToolTip"))
		'
		'tabMain
		'
		Me.tabMain.Controls.Add(Me.tabProductID)
		Me.tabMain.Controls.Add(Me.tabRatedData)
		Me.tabMain.Controls.Add(Me.tabOptions)
		Me.tabMain.Controls.Add(Me.tabAuxInput)
		Me.tabMain.Controls.Add(Me.tabMeterDrivers)
		Me.tabMain.Controls.Add(Me.tabSysData)
		Me.tabMain.Controls.Add(Me.tabTransBoost)
		Me.tabMain.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.tabMain, "tabMain")
		Me.tabMain.HotTrack = True
		Me.tabMain.Name = "tabMain"
		Me.tabMain.SelectedIndex = 0
		'
		'tabProductID
		'
		resources.ApplyResources(Me.tabProductID, "tabProductID")
		Me.tabProductID.BackColor = System.Drawing.SystemColors.Control
		Me.tabProductID.Controls.Add(Me.Label43)
		Me.tabProductID.Controls.Add(Me.uiFirmwareAppPartNum)
		Me.tabProductID.Controls.Add(Me.GroupBox3)
		Me.tabProductID.Controls.Add(Me.GroupBox1)
		Me.tabProductID.Controls.Add(Me.pnlSplash)
		Me.tabProductID.Controls.Add(Me.GroupBox7)
		Me.tabProductID.Name = "tabProductID"
		Me.tabProductID.Tag = "FIRMWARE,0"
		'
		'Label43
		'
		resources.ApplyResources(Me.Label43, "Label43")
		Me.Label43.Name = "Label43"
		'
		'uiFirmwareAppPartNum
		'
		Me.uiFirmwareAppPartNum.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareAppPartNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareAppPartNum, "uiFirmwareAppPartNum")
		Me.uiFirmwareAppPartNum.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareAppPartNum.Name = "uiFirmwareAppPartNum"
		Me.uiFirmwareAppPartNum.Tag = ""
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.cboStyleBatteryEnable)
		Me.GroupBox3.Controls.Add(Me.cboStyleCTRating)
		Me.GroupBox3.Controls.Add(Me.cboStylePowerSupply)
		Me.GroupBox3.Controls.Add(Me.cboStylePSSEnable)
		Me.GroupBox3.Controls.Add(Me.Label40)
		Me.GroupBox3.Controls.Add(Me.llStyleNumberInfo)
		Me.GroupBox3.Controls.Add(Me.Label39)
		Me.GroupBox3.Controls.Add(Me.Label38)
		Me.GroupBox3.Controls.Add(Me.Label22)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.GroupBox3, "GroupBox3")
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.TabStop = False
		'
		'cboStyleBatteryEnable
		'
		Me.cboStyleBatteryEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboStyleBatteryEnable, "cboStyleBatteryEnable")
		Me.cboStyleBatteryEnable.Items.AddRange(New Object() {resources.GetString("cboStyleBatteryEnable.Items"), resources.GetString("cboStyleBatteryEnable.Items1")})
		Me.cboStyleBatteryEnable.Name = "cboStyleBatteryEnable"
		Me.cboStyleBatteryEnable.PreviousValue = Nothing
		Me.cboStyleBatteryEnable.PrintDescription = ""
		Me.cboStyleBatteryEnable.SelectedIndexRefreshed = False
		Me.cboStyleBatteryEnable.SelectedIndexRefreshedEnable = True
		Me.cboStyleBatteryEnable.Tag = "UnitStyle,3"
		'
		'cboStyleCTRating
		'
		Me.cboStyleCTRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboStyleCTRating, "cboStyleCTRating")
		Me.cboStyleCTRating.Items.AddRange(New Object() {resources.GetString("cboStyleCTRating.Items"), resources.GetString("cboStyleCTRating.Items1")})
		Me.cboStyleCTRating.Name = "cboStyleCTRating"
		Me.cboStyleCTRating.PreviousValue = Nothing
		Me.cboStyleCTRating.PrintDescription = ""
		Me.cboStyleCTRating.SelectedIndexRefreshed = False
		Me.cboStyleCTRating.SelectedIndexRefreshedEnable = True
		Me.cboStyleCTRating.Tag = "UnitStyle,2"
		'
		'cboStylePowerSupply
		'
		Me.cboStylePowerSupply.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboStylePowerSupply, "cboStylePowerSupply")
		Me.cboStylePowerSupply.Items.AddRange(New Object() {resources.GetString("cboStylePowerSupply.Items"), resources.GetString("cboStylePowerSupply.Items1")})
		Me.cboStylePowerSupply.Name = "cboStylePowerSupply"
		Me.cboStylePowerSupply.PreviousValue = Nothing
		Me.cboStylePowerSupply.PrintDescription = ""
		Me.cboStylePowerSupply.SelectedIndexRefreshed = False
		Me.cboStylePowerSupply.SelectedIndexRefreshedEnable = True
		Me.cboStylePowerSupply.Tag = "UnitStyle,1"
		'
		'cboStylePSSEnable
		'
		Me.cboStylePSSEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboStylePSSEnable, "cboStylePSSEnable")
		Me.cboStylePSSEnable.Items.AddRange(New Object() {resources.GetString("cboStylePSSEnable.Items"), resources.GetString("cboStylePSSEnable.Items1")})
		Me.cboStylePSSEnable.Name = "cboStylePSSEnable"
		Me.cboStylePSSEnable.PreviousValue = Nothing
		Me.cboStylePSSEnable.PrintDescription = ""
		Me.cboStylePSSEnable.SelectedIndexRefreshed = False
		Me.cboStylePSSEnable.SelectedIndexRefreshedEnable = True
		Me.cboStylePSSEnable.Tag = "UnitStyle,0"
		'
		'Label40
		'
		resources.ApplyResources(Me.Label40, "Label40")
		Me.Label40.Name = "Label40"
		'
		'llStyleNumberInfo
		'
		resources.ApplyResources(Me.llStyleNumberInfo, "llStyleNumberInfo")
		Me.llStyleNumberInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.llStyleNumberInfo.Name = "llStyleNumberInfo"
		Me.llStyleNumberInfo.TabStop = True
		Me.llStyleNumberInfo.UseCompatibleTextRendering = True
		'
		'Label39
		'
		resources.ApplyResources(Me.Label39, "Label39")
		Me.Label39.Name = "Label39"
		'
		'Label38
		'
		resources.ApplyResources(Me.Label38, "Label38")
		Me.Label38.Name = "Label38"
		'
		'Label22
		'
		resources.ApplyResources(Me.Label22, "Label22")
		Me.Label22.Name = "Label22"
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.uiFirmwareAppVer)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareBootDate)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareBootVer)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareDspDate)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareDspVer)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareAppDate)
		Me.GroupBox1.Controls.Add(Me.Label23)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareSerial)
		Me.GroupBox1.Controls.Add(Me.Label21)
		Me.GroupBox1.Controls.Add(Me.Label19)
		Me.GroupBox1.Controls.Add(Me.Label17)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareStyle)
		Me.GroupBox1.Controls.Add(Me.lblModel)
		Me.GroupBox1.Controls.Add(Me.uiFirmwareModel)
		Me.GroupBox1.Controls.Add(Me.lblEmbedded)
		Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.GroupBox1, "GroupBox1")
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.TabStop = False
		'
		'uiFirmwareAppVer
		'
		Me.uiFirmwareAppVer.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareAppVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareAppVer, "uiFirmwareAppVer")
		Me.uiFirmwareAppVer.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareAppVer.Name = "uiFirmwareAppVer"
		Me.uiFirmwareAppVer.Tag = ""
		'
		'uiFirmwareBootDate
		'
		Me.uiFirmwareBootDate.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareBootDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareBootDate, "uiFirmwareBootDate")
		Me.uiFirmwareBootDate.ForeColor = System.Drawing.Color.Gold
		Me.uiFirmwareBootDate.Name = "uiFirmwareBootDate"
		Me.uiFirmwareBootDate.Tag = ""
		'
		'uiFirmwareBootVer
		'
		Me.uiFirmwareBootVer.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareBootVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareBootVer, "uiFirmwareBootVer")
		Me.uiFirmwareBootVer.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareBootVer.Name = "uiFirmwareBootVer"
		Me.uiFirmwareBootVer.Tag = ""
		'
		'uiFirmwareDspDate
		'
		Me.uiFirmwareDspDate.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareDspDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareDspDate, "uiFirmwareDspDate")
		Me.uiFirmwareDspDate.ForeColor = System.Drawing.Color.Gold
		Me.uiFirmwareDspDate.Name = "uiFirmwareDspDate"
		Me.uiFirmwareDspDate.Tag = ""
		'
		'uiFirmwareDspVer
		'
		Me.uiFirmwareDspVer.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareDspVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareDspVer, "uiFirmwareDspVer")
		Me.uiFirmwareDspVer.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareDspVer.Name = "uiFirmwareDspVer"
		Me.uiFirmwareDspVer.Tag = ""
		'
		'uiFirmwareAppDate
		'
		Me.uiFirmwareAppDate.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareAppDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareAppDate, "uiFirmwareAppDate")
		Me.uiFirmwareAppDate.ForeColor = System.Drawing.Color.Gold
		Me.uiFirmwareAppDate.Name = "uiFirmwareAppDate"
		Me.uiFirmwareAppDate.Tag = ""
		'
		'Label23
		'
		resources.ApplyResources(Me.Label23, "Label23")
		Me.Label23.Name = "Label23"
		'
		'uiFirmwareSerial
		'
		Me.uiFirmwareSerial.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareSerial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareSerial, "uiFirmwareSerial")
		Me.uiFirmwareSerial.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareSerial.Name = "uiFirmwareSerial"
		Me.uiFirmwareSerial.Tag = ""
		'
		'Label21
		'
		resources.ApplyResources(Me.Label21, "Label21")
		Me.Label21.Name = "Label21"
		'
		'Label19
		'
		resources.ApplyResources(Me.Label19, "Label19")
		Me.Label19.Name = "Label19"
		'
		'Label17
		'
		resources.ApplyResources(Me.Label17, "Label17")
		Me.Label17.Name = "Label17"
		'
		'uiFirmwareStyle
		'
		Me.uiFirmwareStyle.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareStyle, "uiFirmwareStyle")
		Me.uiFirmwareStyle.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareStyle.Name = "uiFirmwareStyle"
		Me.uiFirmwareStyle.Tag = ""
		'
		'lblModel
		'
		resources.ApplyResources(Me.lblModel, "lblModel")
		Me.lblModel.Name = "lblModel"
		'
		'uiFirmwareModel
		'
		Me.uiFirmwareModel.BackColor = System.Drawing.Color.Black
		Me.uiFirmwareModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.uiFirmwareModel, "uiFirmwareModel")
		Me.uiFirmwareModel.ForeColor = System.Drawing.Color.Lime
		Me.uiFirmwareModel.Name = "uiFirmwareModel"
		Me.uiFirmwareModel.Tag = ""
		'
		'lblEmbedded
		'
		resources.ApplyResources(Me.lblEmbedded, "lblEmbedded")
		Me.lblEmbedded.Name = "lblEmbedded"
		'
		'pnlSplash
		'
		Me.pnlSplash.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(168, Byte), Integer))
		Me.pnlSplash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlSplash.Controls.Add(Me.llBaslerWebsite)
		Me.pnlSplash.Controls.Add(Me.lblBESTCOMSName)
		Me.pnlSplash.Controls.Add(Me.lblCopyRight)
		Me.pnlSplash.Controls.Add(Me.lblProductDesc)
		Me.pnlSplash.Controls.Add(Me.lblCompanyName)
		Me.pnlSplash.Controls.Add(Me.picBaslerIcon)
		resources.ApplyResources(Me.pnlSplash, "pnlSplash")
		Me.pnlSplash.Name = "pnlSplash"
		'
		'llBaslerWebsite
		'
		Me.llBaslerWebsite.DisabledLinkColor = System.Drawing.Color.LightGray
		Me.llBaslerWebsite.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.llBaslerWebsite, "llBaslerWebsite")
		Me.llBaslerWebsite.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.llBaslerWebsite.LinkColor = System.Drawing.Color.White
		Me.llBaslerWebsite.Name = "llBaslerWebsite"
		Me.llBaslerWebsite.TabStop = True
		'
		'lblBESTCOMSName
		'
		resources.ApplyResources(Me.lblBESTCOMSName, "lblBESTCOMSName")
		Me.lblBESTCOMSName.ForeColor = System.Drawing.Color.White
		Me.lblBESTCOMSName.Name = "lblBESTCOMSName"
		'
		'lblCopyRight
		'
		Me.lblCopyRight.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblCopyRight, "lblCopyRight")
		Me.lblCopyRight.ForeColor = System.Drawing.Color.White
		Me.lblCopyRight.Name = "lblCopyRight"
		'
		'lblProductDesc
		'
		Me.lblProductDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblProductDesc, "lblProductDesc")
		Me.lblProductDesc.ForeColor = System.Drawing.Color.White
		Me.lblProductDesc.Name = "lblProductDesc"
		'
		'lblCompanyName
		'
		Me.lblCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblCompanyName, "lblCompanyName")
		Me.lblCompanyName.ForeColor = System.Drawing.Color.White
		Me.lblCompanyName.Name = "lblCompanyName"
		'
		'picBaslerIcon
		'
		resources.ApplyResources(Me.picBaslerIcon, "picBaslerIcon")
		Me.picBaslerIcon.Name = "picBaslerIcon"
		Me.picBaslerIcon.TabStop = False
		'
		'GroupBox7
		'
		Me.GroupBox7.Controls.Add(Me.lblPCVersion)
		Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.GroupBox7, "GroupBox7")
		Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.TabStop = False
		'
		'lblPCVersion
		'
		Me.lblPCVersion.AllowDrop = True
		Me.lblPCVersion.BackColor = System.Drawing.Color.Black
		Me.lblPCVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.lblPCVersion, "lblPCVersion")
		Me.lblPCVersion.ForeColor = System.Drawing.Color.SkyBlue
		Me.lblPCVersion.Name = "lblPCVersion"
		Me.lblPCVersion.Tag = ""
		'
		'tabRatedData
		'
		resources.ApplyResources(Me.tabRatedData, "tabRatedData")
		Me.tabRatedData.BackColor = System.Drawing.SystemColors.Control
		Me.tabRatedData.Controls.Add(Me.TextBox4)
		Me.tabRatedData.Controls.Add(Me.uiGenRatedPowerW)
		Me.tabRatedData.Controls.Add(Me.Label20)
		Me.tabRatedData.Controls.Add(Me.txtRatedPF)
		Me.tabRatedData.Controls.Add(Me.Label2)
		Me.tabRatedData.Controls.Add(Me.uiGenRatedCurrent)
		Me.tabRatedData.Controls.Add(Me.uiFieldBrushVoltageDrop)
		Me.tabRatedData.Controls.Add(Me.Label13)
		Me.tabRatedData.Controls.Add(Me.uiFieldAmbientTemp)
		Me.tabRatedData.Controls.Add(Me.Label14)
		Me.tabRatedData.Controls.Add(Me.uiFieldResistance)
		Me.tabRatedData.Controls.Add(Me.Label10)
		Me.tabRatedData.Controls.Add(Me.LinkLabel6)
		Me.tabRatedData.Controls.Add(Me.TextBox7)
		Me.tabRatedData.Controls.Add(Me.Label11)
		Me.tabRatedData.Controls.Add(Me.TextBox8)
		Me.tabRatedData.Controls.Add(Me.Label12)
		Me.tabRatedData.Controls.Add(Me.Label9)
		Me.tabRatedData.Controls.Add(Me.txtRatedVoltage)
		Me.tabRatedData.Controls.Add(Me.Label8)
		Me.tabRatedData.Controls.Add(Me.LinkLabel9)
		Me.tabRatedData.Controls.Add(Me.Label6)
		Me.tabRatedData.Name = "tabRatedData"
		'
		'TextBox4
		'
		resources.ApplyResources(Me.TextBox4, "TextBox4")
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Tag = "SetpointRef|CFG,63"
		'
		'uiGenRatedPowerW
		'
		Me.uiGenRatedPowerW.AllowDrop = True
		Me.uiGenRatedPowerW.BackColor = System.Drawing.Color.Black
		Me.uiGenRatedPowerW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.uiGenRatedPowerW.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.uiGenRatedPowerW, "uiGenRatedPowerW")
		Me.uiGenRatedPowerW.ForeColor = System.Drawing.Color.SkyBlue
		Me.uiGenRatedPowerW.Name = "uiGenRatedPowerW"
		Me.uiGenRatedPowerW.Tag = "SPECIAL,3"
		'
		'Label20
		'
		Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label20, "Label20")
		Me.Label20.Name = "Label20"
		'
		'txtRatedPF
		'
		resources.ApplyResources(Me.txtRatedPF, "txtRatedPF")
		Me.txtRatedPF.Name = "txtRatedPF"
		Me.txtRatedPF.Tag = "SetpointRef|CFG,80"
		'
		'Label2
		'
		Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'uiGenRatedCurrent
		'
		Me.uiGenRatedCurrent.AllowDrop = True
		Me.uiGenRatedCurrent.BackColor = System.Drawing.Color.Black
		Me.uiGenRatedCurrent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.uiGenRatedCurrent.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.uiGenRatedCurrent, "uiGenRatedCurrent")
		Me.uiGenRatedCurrent.ForeColor = System.Drawing.Color.SkyBlue
		Me.uiGenRatedCurrent.Name = "uiGenRatedCurrent"
		Me.uiGenRatedCurrent.Tag = "SPECIAL,1"
		'
		'uiFieldBrushVoltageDrop
		'
		resources.ApplyResources(Me.uiFieldBrushVoltageDrop, "uiFieldBrushVoltageDrop")
		Me.uiFieldBrushVoltageDrop.Name = "uiFieldBrushVoltageDrop"
		Me.uiFieldBrushVoltageDrop.Tag = "CFG,79"
		'
		'Label13
		'
		Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label13, "Label13")
		Me.Label13.Name = "Label13"
		'
		'uiFieldAmbientTemp
		'
		resources.ApplyResources(Me.uiFieldAmbientTemp, "uiFieldAmbientTemp")
		Me.uiFieldAmbientTemp.Name = "uiFieldAmbientTemp"
		Me.uiFieldAmbientTemp.Tag = "CFG,78"
		'
		'Label14
		'
		Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label14, "Label14")
		Me.Label14.Name = "Label14"
		'
		'uiFieldResistance
		'
		resources.ApplyResources(Me.uiFieldResistance, "uiFieldResistance")
		Me.uiFieldResistance.Name = "uiFieldResistance"
		Me.uiFieldResistance.Tag = "CFG,77"
		'
		'Label10
		'
		Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label10, "Label10")
		Me.Label10.Name = "Label10"
		'
		'LinkLabel6
		'
		Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel6.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel6, "LinkLabel6")
		Me.LinkLabel6.ForeColor = System.Drawing.Color.White
		Me.LinkLabel6.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel6.LinkColor = System.Drawing.Color.White
		Me.LinkLabel6.Name = "LinkLabel6"
		Me.LinkLabel6.TabStop = True
		Me.LinkLabel6.UseCompatibleTextRendering = True
		Me.LinkLabel6.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'TextBox7
		'
		resources.ApplyResources(Me.TextBox7, "TextBox7")
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Tag = "SetpointRef|CFG,65"
		'
		'Label11
		'
		Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label11, "Label11")
		Me.Label11.Name = "Label11"
		'
		'TextBox8
		'
		resources.ApplyResources(Me.TextBox8, "TextBox8")
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Tag = "CFG,64"
		'
		'Label12
		'
		Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label12, "Label12")
		Me.Label12.Name = "Label12"
		'
		'Label9
		'
		Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label9, "Label9")
		Me.Label9.Name = "Label9"
		'
		'txtRatedVoltage
		'
		resources.ApplyResources(Me.txtRatedVoltage, "txtRatedVoltage")
		Me.txtRatedVoltage.Name = "txtRatedVoltage"
		Me.txtRatedVoltage.Tag = "SetpointRef|CFG,62"
		'
		'Label8
		'
		Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label8, "Label8")
		Me.Label8.Name = "Label8"
		'
		'LinkLabel9
		'
		Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel9.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel9, "LinkLabel9")
		Me.LinkLabel9.ForeColor = System.Drawing.Color.White
		Me.LinkLabel9.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel9.LinkColor = System.Drawing.Color.White
		Me.LinkLabel9.Name = "LinkLabel9"
		Me.LinkLabel9.TabStop = True
		Me.LinkLabel9.UseCompatibleTextRendering = True
		Me.LinkLabel9.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'Label6
		'
		Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label6, "Label6")
		Me.Label6.Name = "Label6"
		'
		'tabOptions
		'
		resources.ApplyResources(Me.tabOptions, "tabOptions")
		Me.tabOptions.BackColor = System.Drawing.SystemColors.Control
		Me.tabOptions.Controls.Add(Me.chkInnerLoopEnable)
		Me.tabOptions.Controls.Add(Me.lblAVRwithInnerLoop)
		Me.tabOptions.Controls.Add(Me.uiInternalTracking)
		Me.tabOptions.Controls.Add(Me.uiExternalTracking)
		Me.tabOptions.Controls.Add(Me.cboCTSelection)
		Me.tabOptions.Controls.Add(Me.cboCurrentSensing)
		Me.tabOptions.Controls.Add(Me.uiGenFreq)
		Me.tabOptions.Controls.Add(Me.CustomComboBox4)
		Me.tabOptions.Controls.Add(Me.CustomComboBox3)
		Me.tabOptions.Controls.Add(Me.cboFieldType)
		Me.tabOptions.Controls.Add(Me.cboVoltageSensing)
		Me.tabOptions.Controls.Add(Me.CustomComboBox1)
		Me.tabOptions.Controls.Add(Me.chkVoltageMatchingEnable)
		Me.tabOptions.Controls.Add(Me.LinkLabel31)
		Me.tabOptions.Controls.Add(Me.LinkLabel21)
		Me.tabOptions.Controls.Add(Me.LinkLabel23)
		Me.tabOptions.Controls.Add(Me.LinkLabel18)
		Me.tabOptions.Controls.Add(Me.LinkLabel17)
		Me.tabOptions.Controls.Add(Me.LinkLabel16)
		Me.tabOptions.Controls.Add(Me.LinkLabel15)
		Me.tabOptions.Controls.Add(Me.LinkLabel14)
		Me.tabOptions.Controls.Add(Me.LinkLabel13)
		Me.tabOptions.Controls.Add(Me.LinkLabel12)
		Me.tabOptions.Name = "tabOptions"
		'
		'chkInnerLoopEnable
		'
		resources.ApplyResources(Me.chkInnerLoopEnable, "chkInnerLoopEnable")
		Me.chkInnerLoopEnable.Checked = True
		Me.chkInnerLoopEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkInnerLoopEnable.Name = "chkInnerLoopEnable"
		Me.chkInnerLoopEnable.Tag = "OPG,50"
		Me.chkInnerLoopEnable.UseVisualStyleBackColor = True
		'
		'lblAVRwithInnerLoop
		'
		Me.lblAVRwithInnerLoop.ActiveLinkColor = System.Drawing.Color.White
		Me.lblAVRwithInnerLoop.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.lblAVRwithInnerLoop, "lblAVRwithInnerLoop")
		Me.lblAVRwithInnerLoop.ForeColor = System.Drawing.Color.White
		Me.lblAVRwithInnerLoop.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.lblAVRwithInnerLoop.LinkColor = System.Drawing.Color.White
		Me.lblAVRwithInnerLoop.Name = "lblAVRwithInnerLoop"
		Me.lblAVRwithInnerLoop.TabStop = True
		Me.lblAVRwithInnerLoop.UseCompatibleTextRendering = True
		Me.lblAVRwithInnerLoop.VisitedLinkColor = System.Drawing.Color.White
		'
		'cboCTSelection
		'
		Me.cboCTSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboCTSelection, "cboCTSelection")
		Me.cboCTSelection.Items.AddRange(New Object() {resources.GetString("cboCTSelection.Items"), resources.GetString("cboCTSelection.Items1"), resources.GetString("cboCTSelection.Items2")})
		Me.cboCTSelection.Name = "cboCTSelection"
		Me.cboCTSelection.PreviousValue = Nothing
		Me.cboCTSelection.PrintDescription = ""
		Me.cboCTSelection.SelectedIndexRefreshed = False
		Me.cboCTSelection.SelectedIndexRefreshedEnable = True
		Me.cboCTSelection.Tag = "CFG,9"
		'
		'cboCurrentSensing
		'
		Me.cboCurrentSensing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboCurrentSensing, "cboCurrentSensing")
		Me.cboCurrentSensing.Items.AddRange(New Object() {resources.GetString("cboCurrentSensing.Items"), resources.GetString("cboCurrentSensing.Items1"), resources.GetString("cboCurrentSensing.Items2")})
		Me.cboCurrentSensing.Name = "cboCurrentSensing"
		Me.cboCurrentSensing.PreviousValue = Nothing
		Me.cboCurrentSensing.PrintDescription = ""
		Me.cboCurrentSensing.SelectedIndexRefreshed = False
		Me.cboCurrentSensing.SelectedIndexRefreshedEnable = True
		Me.cboCurrentSensing.Tag = "CFG,8"
		'
		'uiGenFreq
		'
		Me.uiGenFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.uiGenFreq, "uiGenFreq")
		Me.uiGenFreq.Items.AddRange(New Object() {resources.GetString("uiGenFreq.Items"), resources.GetString("uiGenFreq.Items1")})
		Me.uiGenFreq.Name = "uiGenFreq"
		Me.uiGenFreq.PreviousValue = Nothing
		Me.uiGenFreq.PrintDescription = ""
		Me.uiGenFreq.SelectedIndexRefreshed = False
		Me.uiGenFreq.SelectedIndexRefreshedEnable = True
		Me.uiGenFreq.Tag = "CFG,51"
		'
		'CustomComboBox4
		'
		Me.CustomComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.CustomComboBox4, "CustomComboBox4")
		Me.CustomComboBox4.Items.AddRange(New Object() {resources.GetString("CustomComboBox4.Items"), resources.GetString("CustomComboBox4.Items1")})
		Me.CustomComboBox4.Name = "CustomComboBox4"
		Me.CustomComboBox4.PreviousValue = Nothing
		Me.CustomComboBox4.PrintDescription = ""
		Me.CustomComboBox4.SelectedIndexRefreshed = False
		Me.CustomComboBox4.SelectedIndexRefreshedEnable = True
		Me.CustomComboBox4.Tag = "CFG,7"
		'
		'CustomComboBox3
		'
		Me.CustomComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.CustomComboBox3, "CustomComboBox3")
		Me.CustomComboBox3.Items.AddRange(New Object() {resources.GetString("CustomComboBox3.Items"), resources.GetString("CustomComboBox3.Items1"), resources.GetString("CustomComboBox3.Items2")})
		Me.CustomComboBox3.Name = "CustomComboBox3"
		Me.CustomComboBox3.PreviousValue = Nothing
		Me.CustomComboBox3.PrintDescription = ""
		Me.CustomComboBox3.SelectedIndexRefreshed = False
		Me.CustomComboBox3.SelectedIndexRefreshedEnable = True
		Me.CustomComboBox3.Tag = "CFG,3"
		'
		'cboFieldType
		'
		Me.cboFieldType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboFieldType, "cboFieldType")
		Me.cboFieldType.Items.AddRange(New Object() {resources.GetString("cboFieldType.Items"), resources.GetString("cboFieldType.Items1")})
		Me.cboFieldType.Name = "cboFieldType"
		Me.cboFieldType.PreviousValue = Nothing
		Me.cboFieldType.PrintDescription = ""
		Me.cboFieldType.SelectedIndexRefreshed = False
		Me.cboFieldType.SelectedIndexRefreshedEnable = True
		Me.cboFieldType.Tag = "CFG,4"
		'
		'cboVoltageSensing
		'
		Me.cboVoltageSensing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboVoltageSensing, "cboVoltageSensing")
		Me.cboVoltageSensing.Items.AddRange(New Object() {resources.GetString("cboVoltageSensing.Items"), resources.GetString("cboVoltageSensing.Items1"), resources.GetString("cboVoltageSensing.Items2")})
		Me.cboVoltageSensing.Name = "cboVoltageSensing"
		Me.cboVoltageSensing.PreviousValue = Nothing
		Me.cboVoltageSensing.PrintDescription = ""
		Me.cboVoltageSensing.SelectedIndexRefreshed = False
		Me.cboVoltageSensing.SelectedIndexRefreshedEnable = True
		Me.cboVoltageSensing.Tag = "CFG,1"
		'
		'CustomComboBox1
		'
		Me.CustomComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.CustomComboBox1, "CustomComboBox1")
		Me.CustomComboBox1.Items.AddRange(New Object() {resources.GetString("CustomComboBox1.Items"), resources.GetString("CustomComboBox1.Items1")})
		Me.CustomComboBox1.Name = "CustomComboBox1"
		Me.CustomComboBox1.PreviousValue = Nothing
		Me.CustomComboBox1.PrintDescription = ""
		Me.CustomComboBox1.SelectedIndexRefreshed = False
		Me.CustomComboBox1.SelectedIndexRefreshedEnable = True
		Me.CustomComboBox1.Tag = "OPG,22"
		'
		'chkVoltageMatchingEnable
		'
		Me.chkVoltageMatchingEnable.CheckedValueRefreshed = False
		Me.chkVoltageMatchingEnable.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.chkVoltageMatchingEnable, "chkVoltageMatchingEnable")
		Me.chkVoltageMatchingEnable.Name = "chkVoltageMatchingEnable"
		Me.chkVoltageMatchingEnable.PrintDescription = ""
		Me.chkVoltageMatchingEnable.Tag = "OPG,42"
		'
		'LinkLabel31
		'
		Me.LinkLabel31.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel31.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel31, "LinkLabel31")
		Me.LinkLabel31.ForeColor = System.Drawing.Color.White
		Me.LinkLabel31.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel31.LinkColor = System.Drawing.Color.White
		Me.LinkLabel31.Name = "LinkLabel31"
		Me.LinkLabel31.TabStop = True
		Me.LinkLabel31.UseCompatibleTextRendering = True
		Me.LinkLabel31.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel21
		'
		Me.LinkLabel21.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel21.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel21, "LinkLabel21")
		Me.LinkLabel21.ForeColor = System.Drawing.Color.White
		Me.LinkLabel21.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel21.LinkColor = System.Drawing.Color.White
		Me.LinkLabel21.Name = "LinkLabel21"
		Me.LinkLabel21.TabStop = True
		Me.LinkLabel21.UseCompatibleTextRendering = True
		Me.LinkLabel21.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel23
		'
		Me.LinkLabel23.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel23.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel23, "LinkLabel23")
		Me.LinkLabel23.ForeColor = System.Drawing.Color.White
		Me.LinkLabel23.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel23.LinkColor = System.Drawing.Color.White
		Me.LinkLabel23.Name = "LinkLabel23"
		Me.LinkLabel23.TabStop = True
		Me.LinkLabel23.UseCompatibleTextRendering = True
		Me.LinkLabel23.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel18
		'
		Me.LinkLabel18.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel18.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel18, "LinkLabel18")
		Me.LinkLabel18.ForeColor = System.Drawing.Color.White
		Me.LinkLabel18.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel18.LinkColor = System.Drawing.Color.White
		Me.LinkLabel18.Name = "LinkLabel18"
		Me.LinkLabel18.TabStop = True
		Me.LinkLabel18.UseCompatibleTextRendering = True
		Me.LinkLabel18.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel17
		'
		Me.LinkLabel17.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel17.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel17, "LinkLabel17")
		Me.LinkLabel17.ForeColor = System.Drawing.Color.White
		Me.LinkLabel17.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel17.LinkColor = System.Drawing.Color.White
		Me.LinkLabel17.Name = "LinkLabel17"
		Me.LinkLabel17.TabStop = True
		Me.LinkLabel17.UseCompatibleTextRendering = True
		Me.LinkLabel17.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel16
		'
		Me.LinkLabel16.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel16.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel16, "LinkLabel16")
		Me.LinkLabel16.ForeColor = System.Drawing.Color.White
		Me.LinkLabel16.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel16.LinkColor = System.Drawing.Color.White
		Me.LinkLabel16.Name = "LinkLabel16"
		Me.LinkLabel16.TabStop = True
		Me.LinkLabel16.UseCompatibleTextRendering = True
		Me.LinkLabel16.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel15
		'
		Me.LinkLabel15.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel15.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel15, "LinkLabel15")
		Me.LinkLabel15.ForeColor = System.Drawing.Color.White
		Me.LinkLabel15.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel15.LinkColor = System.Drawing.Color.White
		Me.LinkLabel15.Name = "LinkLabel15"
		Me.LinkLabel15.TabStop = True
		Me.LinkLabel15.UseCompatibleTextRendering = True
		Me.LinkLabel15.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel14
		'
		Me.LinkLabel14.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel14.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel14, "LinkLabel14")
		Me.LinkLabel14.ForeColor = System.Drawing.Color.White
		Me.LinkLabel14.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel14.LinkColor = System.Drawing.Color.White
		Me.LinkLabel14.Name = "LinkLabel14"
		Me.LinkLabel14.TabStop = True
		Me.LinkLabel14.UseCompatibleTextRendering = True
		Me.LinkLabel14.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel13
		'
		Me.LinkLabel13.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel13.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel13, "LinkLabel13")
		Me.LinkLabel13.ForeColor = System.Drawing.Color.White
		Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel13.LinkColor = System.Drawing.Color.White
		Me.LinkLabel13.Name = "LinkLabel13"
		Me.LinkLabel13.TabStop = True
		Me.LinkLabel13.UseCompatibleTextRendering = True
		Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel12
		'
		Me.LinkLabel12.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel12.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel12, "LinkLabel12")
		Me.LinkLabel12.ForeColor = System.Drawing.Color.White
		Me.LinkLabel12.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel12.LinkColor = System.Drawing.Color.White
		Me.LinkLabel12.Name = "LinkLabel12"
		Me.LinkLabel12.TabStop = True
		Me.LinkLabel12.UseCompatibleTextRendering = True
		Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.White
		'
		'tabAuxInput
		'
		resources.ApplyResources(Me.tabAuxInput, "tabAuxInput")
		Me.tabAuxInput.BackColor = System.Drawing.SystemColors.Control
		Me.tabAuxInput.Controls.Add(Me.Label5)
		Me.tabAuxInput.Controls.Add(Me.TextBox5)
		Me.tabAuxInput.Controls.Add(Me.chkWithLimit)
		Me.tabAuxInput.Controls.Add(Me.CustomComboBox10)
		Me.tabAuxInput.Controls.Add(Me.cboInputFunction)
		Me.tabAuxInput.Controls.Add(Me.CustomComboBox8)
		Me.tabAuxInput.Controls.Add(Me.CustomCheckBox3)
		Me.tabAuxInput.Controls.Add(Me.CustomCheckBox2)
		Me.tabAuxInput.Controls.Add(Me.CustomCheckBox1)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel22)
		Me.tabAuxInput.Controls.Add(Me.TextBox15)
		Me.tabAuxInput.Controls.Add(Me.Label29)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel25)
		Me.tabAuxInput.Controls.Add(Me.TextBox1)
		Me.tabAuxInput.Controls.Add(Me.Label3)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel19)
		Me.tabAuxInput.Controls.Add(Me.TextBox17)
		Me.tabAuxInput.Controls.Add(Me.Label31)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel29)
		Me.tabAuxInput.Controls.Add(Me.TextBox14)
		Me.tabAuxInput.Controls.Add(Me.Label28)
		Me.tabAuxInput.Controls.Add(Me.TextBox2)
		Me.tabAuxInput.Controls.Add(Me.Label7)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel28)
		Me.tabAuxInput.Controls.Add(Me.TextBox3)
		Me.tabAuxInput.Controls.Add(Me.Label26)
		Me.tabAuxInput.Controls.Add(Me.TextBox13)
		Me.tabAuxInput.Controls.Add(Me.Label27)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel27)
		Me.tabAuxInput.Controls.Add(Me.LinkLabel26)
		Me.tabAuxInput.Name = "tabAuxInput"
		'
		'Label5
		'
		Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.Name = "Label5"
		'
		'TextBox5
		'
		resources.ApplyResources(Me.TextBox5, "TextBox5")
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Tag = "CFG,81"
		'
		'chkWithLimit
		'
		resources.ApplyResources(Me.chkWithLimit, "chkWithLimit")
		Me.chkWithLimit.Name = "chkWithLimit"
		Me.chkWithLimit.Tag = "SPT,11"
		Me.chkWithLimit.UseVisualStyleBackColor = True
		'
		'CustomComboBox10
		'
		Me.CustomComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.CustomComboBox10, "CustomComboBox10")
		Me.CustomComboBox10.Items.AddRange(New Object() {resources.GetString("CustomComboBox10.Items"), resources.GetString("CustomComboBox10.Items1")})
		Me.CustomComboBox10.Name = "CustomComboBox10"
		Me.CustomComboBox10.PreviousValue = Nothing
		Me.CustomComboBox10.PrintDescription = ""
		Me.CustomComboBox10.SelectedIndexRefreshed = False
		Me.CustomComboBox10.SelectedIndexRefreshedEnable = True
		Me.CustomComboBox10.Tag = "CFG,2"
		'
		'cboInputFunction
		'
		Me.cboInputFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboInputFunction, "cboInputFunction")
		Me.cboInputFunction.Items.AddRange(New Object() {resources.GetString("cboInputFunction.Items"), resources.GetString("cboInputFunction.Items1"), resources.GetString("cboInputFunction.Items2")})
		Me.cboInputFunction.Name = "cboInputFunction"
		Me.cboInputFunction.PreviousValue = Nothing
		Me.cboInputFunction.PrintDescription = ""
		Me.cboInputFunction.SelectedIndexRefreshed = False
		Me.cboInputFunction.SelectedIndexRefreshedEnable = True
		Me.cboInputFunction.Tag = "CFG,11"
		'
		'CustomComboBox8
		'
		Me.CustomComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.CustomComboBox8, "CustomComboBox8")
		Me.CustomComboBox8.Items.AddRange(New Object() {resources.GetString("CustomComboBox8.Items"), resources.GetString("CustomComboBox8.Items1")})
		Me.CustomComboBox8.Name = "CustomComboBox8"
		Me.CustomComboBox8.PreviousValue = Nothing
		Me.CustomComboBox8.PrintDescription = ""
		Me.CustomComboBox8.SelectedIndexRefreshed = False
		Me.CustomComboBox8.SelectedIndexRefreshedEnable = True
		Me.CustomComboBox8.Tag = "CFG,6"
		'
		'CustomCheckBox3
		'
		Me.CustomCheckBox3.CheckedValueRefreshed = False
		Me.CustomCheckBox3.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.CustomCheckBox3, "CustomCheckBox3")
		Me.CustomCheckBox3.Name = "CustomCheckBox3"
		Me.CustomCheckBox3.PrintDescription = ""
		Me.CustomCheckBox3.Tag = "OPG,33"
		'
		'CustomCheckBox2
		'
		Me.CustomCheckBox2.CheckedValueRefreshed = False
		Me.CustomCheckBox2.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.CustomCheckBox2, "CustomCheckBox2")
		Me.CustomCheckBox2.Name = "CustomCheckBox2"
		Me.CustomCheckBox2.PrintDescription = ""
		Me.CustomCheckBox2.Tag = "OPG,32"
		'
		'CustomCheckBox1
		'
		Me.CustomCheckBox1.CheckedValueRefreshed = False
		Me.CustomCheckBox1.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.CustomCheckBox1, "CustomCheckBox1")
		Me.CustomCheckBox1.Name = "CustomCheckBox1"
		Me.CustomCheckBox1.PrintDescription = ""
		Me.CustomCheckBox1.Tag = "OPG,31"
		'
		'LinkLabel22
		'
		Me.LinkLabel22.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel22.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel22, "LinkLabel22")
		Me.LinkLabel22.ForeColor = System.Drawing.Color.White
		Me.LinkLabel22.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel22.LinkColor = System.Drawing.Color.White
		Me.LinkLabel22.Name = "LinkLabel22"
		Me.LinkLabel22.TabStop = True
		Me.LinkLabel22.UseCompatibleTextRendering = True
		Me.LinkLabel22.VisitedLinkColor = System.Drawing.Color.White
		'
		'TextBox15
		'
		resources.ApplyResources(Me.TextBox15, "TextBox15")
		Me.TextBox15.Name = "TextBox15"
		Me.TextBox15.Tag = "CFG,71"
		'
		'Label29
		'
		Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label29, "Label29")
		Me.Label29.Name = "Label29"
		'
		'LinkLabel25
		'
		Me.LinkLabel25.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel25.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel25, "LinkLabel25")
		Me.LinkLabel25.ForeColor = System.Drawing.Color.White
		Me.LinkLabel25.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel25.LinkColor = System.Drawing.Color.White
		Me.LinkLabel25.Name = "LinkLabel25"
		Me.LinkLabel25.TabStop = True
		Me.LinkLabel25.UseCompatibleTextRendering = True
		Me.LinkLabel25.VisitedLinkColor = System.Drawing.Color.White
		'
		'TextBox1
		'
		resources.ApplyResources(Me.TextBox1, "TextBox1")
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Tag = "SPT,100"
		'
		'Label3
		'
		Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label3, "Label3")
		Me.Label3.Name = "Label3"
		'
		'LinkLabel19
		'
		Me.LinkLabel19.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel19.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel19, "LinkLabel19")
		Me.LinkLabel19.ForeColor = System.Drawing.Color.White
		Me.LinkLabel19.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel19.LinkColor = System.Drawing.Color.White
		Me.LinkLabel19.Name = "LinkLabel19"
		Me.LinkLabel19.TabStop = True
		Me.LinkLabel19.UseCompatibleTextRendering = True
		Me.LinkLabel19.VisitedLinkColor = System.Drawing.Color.White
		'
		'TextBox17
		'
		resources.ApplyResources(Me.TextBox17, "TextBox17")
		Me.TextBox17.Name = "TextBox17"
		Me.TextBox17.Tag = "SPT,55"
		'
		'Label31
		'
		Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label31, "Label31")
		Me.Label31.Name = "Label31"
		'
		'LinkLabel29
		'
		Me.LinkLabel29.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel29.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel29, "LinkLabel29")
		Me.LinkLabel29.ForeColor = System.Drawing.Color.White
		Me.LinkLabel29.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel29.LinkColor = System.Drawing.Color.White
		Me.LinkLabel29.Name = "LinkLabel29"
		Me.LinkLabel29.TabStop = True
		Me.LinkLabel29.UseCompatibleTextRendering = True
		Me.LinkLabel29.VisitedLinkColor = System.Drawing.Color.White
		'
		'TextBox14
		'
		resources.ApplyResources(Me.TextBox14, "TextBox14")
		Me.TextBox14.Name = "TextBox14"
		Me.TextBox14.Tag = "CFG,76"
		'
		'Label28
		'
		Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label28, "Label28")
		Me.Label28.Name = "Label28"
		'
		'TextBox2
		'
		resources.ApplyResources(Me.TextBox2, "TextBox2")
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Tag = "CFG,75"
		'
		'Label7
		'
		Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label7, "Label7")
		Me.Label7.Name = "Label7"
		'
		'LinkLabel28
		'
		Me.LinkLabel28.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel28.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel28, "LinkLabel28")
		Me.LinkLabel28.ForeColor = System.Drawing.Color.White
		Me.LinkLabel28.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel28.LinkColor = System.Drawing.Color.White
		Me.LinkLabel28.Name = "LinkLabel28"
		Me.LinkLabel28.TabStop = True
		Me.LinkLabel28.UseCompatibleTextRendering = True
		Me.LinkLabel28.VisitedLinkColor = System.Drawing.Color.White
		'
		'TextBox3
		'
		resources.ApplyResources(Me.TextBox3, "TextBox3")
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Tag = "CFG,74"
		'
		'Label26
		'
		Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label26, "Label26")
		Me.Label26.Name = "Label26"
		'
		'TextBox13
		'
		resources.ApplyResources(Me.TextBox13, "TextBox13")
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.Tag = "CFG,67"
		'
		'Label27
		'
		Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label27, "Label27")
		Me.Label27.Name = "Label27"
		'
		'LinkLabel27
		'
		Me.LinkLabel27.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel27.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel27, "LinkLabel27")
		Me.LinkLabel27.ForeColor = System.Drawing.Color.White
		Me.LinkLabel27.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel27.LinkColor = System.Drawing.Color.White
		Me.LinkLabel27.Name = "LinkLabel27"
		Me.LinkLabel27.TabStop = True
		Me.LinkLabel27.UseCompatibleTextRendering = True
		Me.LinkLabel27.VisitedLinkColor = System.Drawing.Color.White
		'
		'LinkLabel26
		'
		Me.LinkLabel26.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel26.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel26, "LinkLabel26")
		Me.LinkLabel26.ForeColor = System.Drawing.Color.White
		Me.LinkLabel26.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel26.LinkColor = System.Drawing.Color.White
		Me.LinkLabel26.Name = "LinkLabel26"
		Me.LinkLabel26.TabStop = True
		Me.LinkLabel26.UseCompatibleTextRendering = True
		Me.LinkLabel26.VisitedLinkColor = System.Drawing.Color.White
		'
		'tabMeterDrivers
		'
		resources.ApplyResources(Me.tabMeterDrivers, "tabMeterDrivers")
		Me.tabMeterDrivers.BackColor = System.Drawing.SystemColors.Control
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver1Enable)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver2Enable)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver2Param)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver1Param)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver2Max)
		Me.tabMeterDrivers.Controls.Add(Me.Label41)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver2Min)
		Me.tabMeterDrivers.Controls.Add(Me.Label42)
		Me.tabMeterDrivers.Controls.Add(Me.LinkLabel33)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver1Max)
		Me.tabMeterDrivers.Controls.Add(Me.Label32)
		Me.tabMeterDrivers.Controls.Add(Me.uiMeterDriver1Min)
		Me.tabMeterDrivers.Controls.Add(Me.Label30)
		Me.tabMeterDrivers.Controls.Add(Me.LinkLabel20)
		Me.tabMeterDrivers.Name = "tabMeterDrivers"
		'
		'uiMeterDriver1Enable
		'
		Me.uiMeterDriver1Enable.CheckedValueRefreshed = False
		Me.uiMeterDriver1Enable.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.uiMeterDriver1Enable, "uiMeterDriver1Enable")
		Me.uiMeterDriver1Enable.Name = "uiMeterDriver1Enable"
		Me.uiMeterDriver1Enable.PrintDescription = ""
		Me.uiMeterDriver1Enable.Tag = "MDV,10"
		'
		'uiMeterDriver2Enable
		'
		Me.uiMeterDriver2Enable.CheckedValueRefreshed = False
		Me.uiMeterDriver2Enable.CheckedValueRefreshedEnable = True
		resources.ApplyResources(Me.uiMeterDriver2Enable, "uiMeterDriver2Enable")
		Me.uiMeterDriver2Enable.Name = "uiMeterDriver2Enable"
		Me.uiMeterDriver2Enable.PrintDescription = ""
		Me.uiMeterDriver2Enable.Tag = "MDV,20"
		'
		'uiMeterDriver2Param
		'
		Me.uiMeterDriver2Param.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.uiMeterDriver2Param, "uiMeterDriver2Param")
		Me.uiMeterDriver2Param.Name = "uiMeterDriver2Param"
		Me.uiMeterDriver2Param.PreviousValue = Nothing
		Me.uiMeterDriver2Param.PrintDescription = ""
		Me.uiMeterDriver2Param.SelectedIndexRefreshed = False
		Me.uiMeterDriver2Param.SelectedIndexRefreshedEnable = True
		Me.uiMeterDriver2Param.Tag = "MDV,21"
		'
		'uiMeterDriver1Param
		'
		Me.uiMeterDriver1Param.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.uiMeterDriver1Param, "uiMeterDriver1Param")
		Me.uiMeterDriver1Param.Name = "uiMeterDriver1Param"
		Me.uiMeterDriver1Param.PreviousValue = Nothing
		Me.uiMeterDriver1Param.PrintDescription = ""
		Me.uiMeterDriver1Param.SelectedIndexRefreshed = False
		Me.uiMeterDriver1Param.SelectedIndexRefreshedEnable = True
		Me.uiMeterDriver1Param.Tag = "MDV,11"
		'
		'uiMeterDriver2Max
		'
		resources.ApplyResources(Me.uiMeterDriver2Max, "uiMeterDriver2Max")
		Me.uiMeterDriver2Max.Name = "uiMeterDriver2Max"
		Me.uiMeterDriver2Max.Tag = "MDV,41"
		'
		'Label41
		'
		Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label41, "Label41")
		Me.Label41.Name = "Label41"
		'
		'uiMeterDriver2Min
		'
		resources.ApplyResources(Me.uiMeterDriver2Min, "uiMeterDriver2Min")
		Me.uiMeterDriver2Min.Name = "uiMeterDriver2Min"
		Me.uiMeterDriver2Min.Tag = "MDV,42"
		'
		'Label42
		'
		Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label42, "Label42")
		Me.Label42.Name = "Label42"
		'
		'LinkLabel33
		'
		Me.LinkLabel33.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel33.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel33, "LinkLabel33")
		Me.LinkLabel33.ForeColor = System.Drawing.Color.White
		Me.LinkLabel33.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel33.LinkColor = System.Drawing.Color.White
		Me.LinkLabel33.Name = "LinkLabel33"
		Me.LinkLabel33.TabStop = True
		Me.LinkLabel33.UseCompatibleTextRendering = True
		Me.LinkLabel33.VisitedLinkColor = System.Drawing.Color.White
		'
		'uiMeterDriver1Max
		'
		resources.ApplyResources(Me.uiMeterDriver1Max, "uiMeterDriver1Max")
		Me.uiMeterDriver1Max.Name = "uiMeterDriver1Max"
		Me.uiMeterDriver1Max.Tag = "MDV,31"
		'
		'Label32
		'
		Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label32, "Label32")
		Me.Label32.Name = "Label32"
		'
		'uiMeterDriver1Min
		'
		resources.ApplyResources(Me.uiMeterDriver1Min, "uiMeterDriver1Min")
		Me.uiMeterDriver1Min.Name = "uiMeterDriver1Min"
		Me.uiMeterDriver1Min.Tag = "MDV,32"
		'
		'Label30
		'
		Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label30, "Label30")
		Me.Label30.Name = "Label30"
		'
		'LinkLabel20
		'
		Me.LinkLabel20.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel20.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel20, "LinkLabel20")
		Me.LinkLabel20.ForeColor = System.Drawing.Color.White
		Me.LinkLabel20.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel20.LinkColor = System.Drawing.Color.White
		Me.LinkLabel20.Name = "LinkLabel20"
		Me.LinkLabel20.TabStop = True
		Me.LinkLabel20.UseCompatibleTextRendering = True
		Me.LinkLabel20.VisitedLinkColor = System.Drawing.Color.White
		'
		'tabSysData
		'
		resources.ApplyResources(Me.tabSysData, "tabSysData")
		Me.tabSysData.BackColor = System.Drawing.SystemColors.Control
		Me.tabSysData.Controls.Add(Me.uiCTSecondary)
		Me.tabSysData.Controls.Add(Me.cboFieldVoltIsolation)
		Me.tabSysData.Controls.Add(Me.LinkLabel8)
		Me.tabSysData.Controls.Add(Me.LinkLabel7)
		Me.tabSysData.Controls.Add(Me.txtFCShuntRating)
		Me.tabSysData.Controls.Add(Me.lblFCShuntRating)
		Me.tabSysData.Controls.Add(Me.LinkLabel5)
		Me.tabSysData.Controls.Add(Me.TextBox11)
		Me.tabSysData.Controls.Add(Me.Label4)
		Me.tabSysData.Controls.Add(Me.TextBox12)
		Me.tabSysData.Controls.Add(Me.Label15)
		Me.tabSysData.Controls.Add(Me.LinkLabel2)
		Me.tabSysData.Controls.Add(Me.txtITTraverseRate)
		Me.tabSysData.Controls.Add(Me.lblITTraverseRate)
		Me.tabSysData.Controls.Add(Me.txtITDelay)
		Me.tabSysData.Controls.Add(Me.lblITDelay)
		Me.tabSysData.Controls.Add(Me.LinkLabel4)
		Me.tabSysData.Controls.Add(Me.LinkLabel3)
		Me.tabSysData.Controls.Add(Me.LinkLabel1)
		Me.tabSysData.Controls.Add(Me.txtBusSecondary)
		Me.tabSysData.Controls.Add(Me.lblBusSecondary)
		Me.tabSysData.Controls.Add(Me.txtBusPrimary)
		Me.tabSysData.Controls.Add(Me.lblBusPrimary)
		Me.tabSysData.Controls.Add(Me.lblCTSecondary)
		Me.tabSysData.Controls.Add(Me.txtCTPrimary)
		Me.tabSysData.Controls.Add(Me.lblCTPrimary)
		Me.tabSysData.Controls.Add(Me.txtPTSecondary)
		Me.tabSysData.Controls.Add(Me.lblPTSecondary)
		Me.tabSysData.Controls.Add(Me.txtPTPrimary)
		Me.tabSysData.Controls.Add(Me.lblPTPrimary)
		Me.tabSysData.Controls.Add(Me.GroupBox2)
		Me.tabSysData.Name = "tabSysData"
		'
		'uiCTSecondary
		'
		Me.uiCTSecondary.BackColor = System.Drawing.Color.Black
		Me.uiCTSecondary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.uiCTSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.uiCTSecondary, "uiCTSecondary")
		Me.uiCTSecondary.ForeColor = System.Drawing.Color.SkyBlue
		Me.uiCTSecondary.Name = "uiCTSecondary"
		Me.uiCTSecondary.Tag = "CFG,55"
		'
		'cboFieldVoltIsolation
		'
		Me.cboFieldVoltIsolation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cboFieldVoltIsolation, "cboFieldVoltIsolation")
		Me.cboFieldVoltIsolation.Items.AddRange(New Object() {resources.GetString("cboFieldVoltIsolation.Items"), resources.GetString("cboFieldVoltIsolation.Items1"), resources.GetString("cboFieldVoltIsolation.Items2"), resources.GetString("cboFieldVoltIsolation.Items3"), resources.GetString("cboFieldVoltIsolation.Items4")})
		Me.cboFieldVoltIsolation.Name = "cboFieldVoltIsolation"
		Me.cboFieldVoltIsolation.PreviousValue = Nothing
		Me.cboFieldVoltIsolation.PrintDescription = ""
		Me.cboFieldVoltIsolation.SelectedIndexRefreshed = False
		Me.cboFieldVoltIsolation.SelectedIndexRefreshedEnable = True
		Me.cboFieldVoltIsolation.Tag = "CFG,57"
		'
		'LinkLabel8
		'
		Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel8.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel8, "LinkLabel8")
		Me.LinkLabel8.ForeColor = System.Drawing.Color.White
		Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel8.LinkColor = System.Drawing.Color.White
		Me.LinkLabel8.Name = "LinkLabel8"
		Me.LinkLabel8.TabStop = True
		Me.LinkLabel8.UseCompatibleTextRendering = True
		Me.LinkLabel8.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel7
		'
		Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel7.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel7, "LinkLabel7")
		Me.LinkLabel7.ForeColor = System.Drawing.Color.White
		Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel7.LinkColor = System.Drawing.Color.White
		Me.LinkLabel7.Name = "LinkLabel7"
		Me.LinkLabel7.TabStop = True
		Me.LinkLabel7.UseCompatibleTextRendering = True
		Me.LinkLabel7.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'txtFCShuntRating
		'
		resources.ApplyResources(Me.txtFCShuntRating, "txtFCShuntRating")
		Me.txtFCShuntRating.Name = "txtFCShuntRating"
		Me.txtFCShuntRating.Tag = "CFG,56"
		'
		'lblFCShuntRating
		'
		Me.lblFCShuntRating.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblFCShuntRating, "lblFCShuntRating")
		Me.lblFCShuntRating.Name = "lblFCShuntRating"
		'
		'LinkLabel5
		'
		Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel5.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel5, "LinkLabel5")
		Me.LinkLabel5.ForeColor = System.Drawing.Color.White
		Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel5.LinkColor = System.Drawing.Color.White
		Me.LinkLabel5.Name = "LinkLabel5"
		Me.LinkLabel5.TabStop = True
		Me.LinkLabel5.UseCompatibleTextRendering = True
		Me.LinkLabel5.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'TextBox11
		'
		resources.ApplyResources(Me.TextBox11, "TextBox11")
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Tag = "CFG,73"
		'
		'Label4
		'
		Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.Name = "Label4"
		'
		'TextBox12
		'
		resources.ApplyResources(Me.TextBox12, "TextBox12")
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Tag = "CFG,72"
		'
		'Label15
		'
		Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.Label15, "Label15")
		Me.Label15.Name = "Label15"
		'
		'LinkLabel2
		'
		Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel2.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
		Me.LinkLabel2.ForeColor = System.Drawing.Color.White
		Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel2.LinkColor = System.Drawing.Color.White
		Me.LinkLabel2.Name = "LinkLabel2"
		Me.LinkLabel2.TabStop = True
		Me.LinkLabel2.UseCompatibleTextRendering = True
		Me.LinkLabel2.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'txtITTraverseRate
		'
		resources.ApplyResources(Me.txtITTraverseRate, "txtITTraverseRate")
		Me.txtITTraverseRate.Name = "txtITTraverseRate"
		Me.txtITTraverseRate.Tag = "CFG,69"
		'
		'lblITTraverseRate
		'
		Me.lblITTraverseRate.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblITTraverseRate, "lblITTraverseRate")
		Me.lblITTraverseRate.Name = "lblITTraverseRate"
		'
		'txtITDelay
		'
		resources.ApplyResources(Me.txtITDelay, "txtITDelay")
		Me.txtITDelay.Name = "txtITDelay"
		Me.txtITDelay.Tag = "CFG,68"
		'
		'lblITDelay
		'
		Me.lblITDelay.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblITDelay, "lblITDelay")
		Me.lblITDelay.Name = "lblITDelay"
		'
		'LinkLabel4
		'
		Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel4.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel4, "LinkLabel4")
		Me.LinkLabel4.ForeColor = System.Drawing.Color.White
		Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel4.LinkColor = System.Drawing.Color.White
		Me.LinkLabel4.Name = "LinkLabel4"
		Me.LinkLabel4.TabStop = True
		Me.LinkLabel4.UseCompatibleTextRendering = True
		Me.LinkLabel4.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel3
		'
		Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel3.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
		Me.LinkLabel3.ForeColor = System.Drawing.Color.White
		Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel3.LinkColor = System.Drawing.Color.White
		Me.LinkLabel3.Name = "LinkLabel3"
		Me.LinkLabel3.TabStop = True
		Me.LinkLabel3.UseCompatibleTextRendering = True
		Me.LinkLabel3.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel1
		'
		Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel1.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
		Me.LinkLabel1.ForeColor = System.Drawing.Color.White
		Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel1.LinkColor = System.Drawing.Color.White
		Me.LinkLabel1.Name = "LinkLabel1"
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.UseCompatibleTextRendering = True
		Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'txtBusSecondary
		'
		resources.ApplyResources(Me.txtBusSecondary, "txtBusSecondary")
		Me.txtBusSecondary.Name = "txtBusSecondary"
		Me.txtBusSecondary.Tag = "CFG,59"
		'
		'lblBusSecondary
		'
		Me.lblBusSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblBusSecondary, "lblBusSecondary")
		Me.lblBusSecondary.Name = "lblBusSecondary"
		'
		'txtBusPrimary
		'
		resources.ApplyResources(Me.txtBusPrimary, "txtBusPrimary")
		Me.txtBusPrimary.Name = "txtBusPrimary"
		Me.txtBusPrimary.Tag = "CFG,58"
		'
		'lblBusPrimary
		'
		Me.lblBusPrimary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblBusPrimary, "lblBusPrimary")
		Me.lblBusPrimary.Name = "lblBusPrimary"
		'
		'lblCTSecondary
		'
		Me.lblCTSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblCTSecondary, "lblCTSecondary")
		Me.lblCTSecondary.Name = "lblCTSecondary"
		'
		'txtCTPrimary
		'
		resources.ApplyResources(Me.txtCTPrimary, "txtCTPrimary")
		Me.txtCTPrimary.Name = "txtCTPrimary"
		Me.txtCTPrimary.Tag = "CFG,54"
		'
		'lblCTPrimary
		'
		Me.lblCTPrimary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblCTPrimary, "lblCTPrimary")
		Me.lblCTPrimary.Name = "lblCTPrimary"
		'
		'txtPTSecondary
		'
		resources.ApplyResources(Me.txtPTSecondary, "txtPTSecondary")
		Me.txtPTSecondary.Name = "txtPTSecondary"
		Me.txtPTSecondary.Tag = "CFG,53"
		'
		'lblPTSecondary
		'
		Me.lblPTSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblPTSecondary, "lblPTSecondary")
		Me.lblPTSecondary.Name = "lblPTSecondary"
		'
		'txtPTPrimary
		'
		resources.ApplyResources(Me.txtPTPrimary, "txtPTPrimary")
		Me.txtPTPrimary.Name = "txtPTPrimary"
		Me.txtPTPrimary.Tag = "CFG,52"
		'
		'lblPTPrimary
		'
		Me.lblPTPrimary.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.lblPTPrimary, "lblPTPrimary")
		Me.lblPTPrimary.Name = "lblPTPrimary"
		'
		'GroupBox2
		'
		resources.ApplyResources(Me.GroupBox2, "GroupBox2")
		Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.TabStop = False
		'
		'tabTransBoost
		'
		resources.ApplyResources(Me.tabTransBoost, "tabTransBoost")
		Me.tabTransBoost.BackColor = System.Drawing.SystemColors.Control
		Me.tabTransBoost.Controls.Add(Me.uiClearingVoltageDelay)
		Me.tabTransBoost.Controls.Add(Me.uiClearingVoltageThreshold)
		Me.tabTransBoost.Controls.Add(Me.uiVoltageSetpointBoostingLevel)
		Me.tabTransBoost.Controls.Add(Me.uiMinFaultDuration)
		Me.tabTransBoost.Controls.Add(Me.uiFaultCurrentThreshold)
		Me.tabTransBoost.Controls.Add(Me.uiFaultVoltageThreshold)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel35)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel34)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel32)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel30)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel24)
		Me.tabTransBoost.Controls.Add(Me.chkTranBoostEnable)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel10)
		Me.tabTransBoost.Controls.Add(Me.LinkLabel11)
		Me.tabTransBoost.Name = "tabTransBoost"
		'
		'uiClearingVoltageDelay
		'
		resources.ApplyResources(Me.uiClearingVoltageDelay, "uiClearingVoltageDelay")
		Me.uiClearingVoltageDelay.Name = "uiClearingVoltageDelay"
		Me.uiClearingVoltageDelay.Tag = "SPT,125"
		'
		'uiClearingVoltageThreshold
		'
		resources.ApplyResources(Me.uiClearingVoltageThreshold, "uiClearingVoltageThreshold")
		Me.uiClearingVoltageThreshold.Name = "uiClearingVoltageThreshold"
		Me.uiClearingVoltageThreshold.Tag = "SPT,124"
		'
		'uiVoltageSetpointBoostingLevel
		'
		resources.ApplyResources(Me.uiVoltageSetpointBoostingLevel, "uiVoltageSetpointBoostingLevel")
		Me.uiVoltageSetpointBoostingLevel.Name = "uiVoltageSetpointBoostingLevel"
		Me.uiVoltageSetpointBoostingLevel.Tag = "SPT,123"
		'
		'uiMinFaultDuration
		'
		resources.ApplyResources(Me.uiMinFaultDuration, "uiMinFaultDuration")
		Me.uiMinFaultDuration.Name = "uiMinFaultDuration"
		Me.uiMinFaultDuration.Tag = "SPT,122"
		'
		'uiFaultCurrentThreshold
		'
		resources.ApplyResources(Me.uiFaultCurrentThreshold, "uiFaultCurrentThreshold")
		Me.uiFaultCurrentThreshold.Name = "uiFaultCurrentThreshold"
		Me.uiFaultCurrentThreshold.Tag = "SPT,121"
		'
		'uiFaultVoltageThreshold
		'
		resources.ApplyResources(Me.uiFaultVoltageThreshold, "uiFaultVoltageThreshold")
		Me.uiFaultVoltageThreshold.Name = "uiFaultVoltageThreshold"
		Me.uiFaultVoltageThreshold.Tag = "SPT,120"
		'
		'LinkLabel35
		'
		Me.LinkLabel35.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel35.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel35, "LinkLabel35")
		Me.LinkLabel35.ForeColor = System.Drawing.Color.White
		Me.LinkLabel35.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel35.LinkColor = System.Drawing.Color.White
		Me.LinkLabel35.Name = "LinkLabel35"
		Me.LinkLabel35.TabStop = True
		Me.LinkLabel35.UseCompatibleTextRendering = True
		Me.LinkLabel35.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel34
		'
		Me.LinkLabel34.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel34.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel34, "LinkLabel34")
		Me.LinkLabel34.ForeColor = System.Drawing.Color.White
		Me.LinkLabel34.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel34.LinkColor = System.Drawing.Color.White
		Me.LinkLabel34.Name = "LinkLabel34"
		Me.LinkLabel34.TabStop = True
		Me.LinkLabel34.UseCompatibleTextRendering = True
		Me.LinkLabel34.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel32
		'
		Me.LinkLabel32.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel32.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel32, "LinkLabel32")
		Me.LinkLabel32.ForeColor = System.Drawing.Color.White
		Me.LinkLabel32.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel32.LinkColor = System.Drawing.Color.White
		Me.LinkLabel32.Name = "LinkLabel32"
		Me.LinkLabel32.TabStop = True
		Me.LinkLabel32.UseCompatibleTextRendering = True
		Me.LinkLabel32.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel30
		'
		Me.LinkLabel30.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel30.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel30, "LinkLabel30")
		Me.LinkLabel30.ForeColor = System.Drawing.Color.White
		Me.LinkLabel30.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel30.LinkColor = System.Drawing.Color.White
		Me.LinkLabel30.Name = "LinkLabel30"
		Me.LinkLabel30.TabStop = True
		Me.LinkLabel30.UseCompatibleTextRendering = True
		Me.LinkLabel30.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel24
		'
		Me.LinkLabel24.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel24.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel24, "LinkLabel24")
		Me.LinkLabel24.ForeColor = System.Drawing.Color.White
		Me.LinkLabel24.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel24.LinkColor = System.Drawing.Color.White
		Me.LinkLabel24.Name = "LinkLabel24"
		Me.LinkLabel24.TabStop = True
		Me.LinkLabel24.UseCompatibleTextRendering = True
		Me.LinkLabel24.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'chkTranBoostEnable
		'
		Me.chkTranBoostEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkTranBoostEnable.Checked = True
		Me.chkTranBoostEnable.CheckedValueRefreshed = False
		Me.chkTranBoostEnable.CheckedValueRefreshedEnable = True
		Me.chkTranBoostEnable.CheckState = System.Windows.Forms.CheckState.Checked
		resources.ApplyResources(Me.chkTranBoostEnable, "chkTranBoostEnable")
		Me.chkTranBoostEnable.Name = "chkTranBoostEnable"
		Me.chkTranBoostEnable.PrintDescription = ""
		Me.chkTranBoostEnable.Tag = "SPT,30"
		Me.chkTranBoostEnable.UseVisualStyleBackColor = False
		'
		'LinkLabel10
		'
		Me.LinkLabel10.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel10.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel10, "LinkLabel10")
		Me.LinkLabel10.ForeColor = System.Drawing.Color.White
		Me.LinkLabel10.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel10.LinkColor = System.Drawing.Color.White
		Me.LinkLabel10.Name = "LinkLabel10"
		Me.LinkLabel10.TabStop = True
		Me.LinkLabel10.UseCompatibleTextRendering = True
		Me.LinkLabel10.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'LinkLabel11
		'
		Me.LinkLabel11.ActiveLinkColor = System.Drawing.Color.White
		Me.LinkLabel11.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.LinkLabel11, "LinkLabel11")
		Me.LinkLabel11.ForeColor = System.Drawing.Color.White
		Me.LinkLabel11.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.LinkLabel11.LinkColor = System.Drawing.Color.White
		Me.LinkLabel11.Name = "LinkLabel11"
		Me.LinkLabel11.TabStop = True
		Me.LinkLabel11.UseCompatibleTextRendering = True
		Me.LinkLabel11.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
		'
		'SysConfigForm
		'
		resources.ApplyResources(Me, "$this")
		Me.Controls.Add(Me.tabMain)
		Me.HelpButton = True
		Me.MinimizeBox = False
		Me.Name = "SysConfigForm"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.tabMain.ResumeLayout(False)
		Me.tabProductID.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.pnlSplash.ResumeLayout(False)
		CType(Me.picBaslerIcon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox7.ResumeLayout(False)
		Me.tabRatedData.ResumeLayout(False)
		Me.tabRatedData.PerformLayout()
		Me.tabOptions.ResumeLayout(False)
		Me.tabOptions.PerformLayout()
		Me.tabAuxInput.ResumeLayout(False)
		Me.tabAuxInput.PerformLayout()
		Me.tabMeterDrivers.ResumeLayout(False)
		Me.tabMeterDrivers.PerformLayout()
		Me.tabSysData.ResumeLayout(False)
		Me.tabSysData.PerformLayout()
		Me.tabTransBoost.ResumeLayout(False)
		Me.tabTransBoost.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

End Class
