Partial Class PssForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PssForm))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabConfigure = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lblHysteresis = New System.Windows.Forms.Label()
        Me.lblThreshold = New System.Windows.Forms.Label()
        Me.uiHysteresis = New System.Windows.Forms.TextBox()
        Me.uiThreshold = New System.Windows.Forms.TextBox()
        Me.lblPowerLevel = New System.Windows.Forms.LinkLabel()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.tabPSSROC = New System.Windows.Forms.TabPage()
        Me.lblROCThreshold = New System.Windows.Forms.Label()
        Me.txtROCThreshold = New System.Windows.Forms.TextBox()
        Me.txtROCUnBlock = New System.Windows.Forms.TextBox()
        Me.lblUnBlock = New System.Windows.Forms.Label()
        Me.txtROCLowPass = New System.Windows.Forms.TextBox()
        Me.lblLowPass = New System.Windows.Forms.Label()
        Me.txtROCBlockTime = New System.Windows.Forms.TextBox()
        Me.lblBlockTime = New System.Windows.Forms.Label()
        Me.txtROCWashOut = New System.Windows.Forms.TextBox()
        Me.lblWashout = New System.Windows.Forms.Label()
        Me.chkRateOfChangeEnable = New System.Windows.Forms.CheckBox()
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
        Me.tabControl = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.llPSSModelInfo = New System.Windows.Forms.LinkLabel()
        Me.CustomComboBox10 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox9 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox8 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox7 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox6 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox5 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox4 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox3 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox2 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox1 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox = New CalnoVex.CustomComboBox()
        Me.CustomCheckBox1 = New CalnoVex.CustomCheckBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tabSecondary = New System.Windows.Forms.TabPage()
        Me.CustomComboBox12 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox13 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox14 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox15 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox16 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox17 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox18 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox19 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox20 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox21 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox11 = New CalnoVex.CustomComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.tabParams = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.tabOutputLimiter = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.LinkLabel25 = New System.Windows.Forms.LinkLabel()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.LinkLabel27 = New System.Windows.Forms.LinkLabel()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tabConfigure.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tabPSSROC.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tabSecondary.SuspendLayout()
        Me.tabParams.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabOutputLimiter.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabConfigure)
        Me.tabMain.Controls.Add(Me.tabControl)
        Me.tabMain.Controls.Add(Me.tabParams)
        Me.tabMain.Controls.Add(Me.tabOutputLimiter)
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        '
        'tabConfigure
        '
        Me.tabConfigure.BackColor = System.Drawing.SystemColors.Control
        Me.tabConfigure.Controls.Add(Me.TabControl4)
        resources.ApplyResources(Me.tabConfigure, "tabConfigure")
        Me.tabConfigure.Name = "tabConfigure"
        '
        'TabControl4
        '
        resources.ApplyResources(Me.TabControl4, "TabControl4")
        Me.TabControl4.Controls.Add(Me.TabPage5)
        Me.TabControl4.Controls.Add(Me.tabPSSROC)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.lblHysteresis)
        Me.TabPage5.Controls.Add(Me.lblThreshold)
        Me.TabPage5.Controls.Add(Me.uiHysteresis)
        Me.TabPage5.Controls.Add(Me.uiThreshold)
        Me.TabPage5.Controls.Add(Me.lblPowerLevel)
        Me.TabPage5.Controls.Add(Me.chkEnable)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblHysteresis
        '
        Me.lblHysteresis.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblHysteresis, "lblHysteresis")
        Me.lblHysteresis.Name = "lblHysteresis"
        '
        'lblThreshold
        '
        Me.lblThreshold.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblThreshold, "lblThreshold")
        Me.lblThreshold.Name = "lblThreshold"
        '
        'uiHysteresis
        '
        resources.ApplyResources(Me.uiHysteresis, "uiHysteresis")
        Me.uiHysteresis.Name = "uiHysteresis"
        Me.uiHysteresis.Tag = "PSS,109"
        '
        'uiThreshold
        '
        resources.ApplyResources(Me.uiThreshold, "uiThreshold")
        Me.uiThreshold.Name = "uiThreshold"
        Me.uiThreshold.Tag = "PSS,108"
        '
        'lblPowerLevel
        '
        Me.lblPowerLevel.ActiveLinkColor = System.Drawing.Color.White
        Me.lblPowerLevel.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.lblPowerLevel, "lblPowerLevel")
        Me.lblPowerLevel.ForeColor = System.Drawing.Color.White
        Me.lblPowerLevel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblPowerLevel.LinkColor = System.Drawing.Color.White
        Me.lblPowerLevel.Name = "lblPowerLevel"
        Me.lblPowerLevel.TabStop = True
        Me.lblPowerLevel.UseCompatibleTextRendering = True
        Me.lblPowerLevel.VisitedLinkColor = System.Drawing.Color.White
        '
        'chkEnable
        '
        resources.ApplyResources(Me.chkEnable, "chkEnable")
        Me.chkEnable.Checked = True
        Me.chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Tag = "STP,3"
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'tabPSSROC
        '
        Me.tabPSSROC.Controls.Add(Me.lblROCThreshold)
        Me.tabPSSROC.Controls.Add(Me.txtROCThreshold)
        Me.tabPSSROC.Controls.Add(Me.txtROCUnBlock)
        Me.tabPSSROC.Controls.Add(Me.lblUnBlock)
        Me.tabPSSROC.Controls.Add(Me.txtROCLowPass)
        Me.tabPSSROC.Controls.Add(Me.lblLowPass)
        Me.tabPSSROC.Controls.Add(Me.txtROCBlockTime)
        Me.tabPSSROC.Controls.Add(Me.lblBlockTime)
        Me.tabPSSROC.Controls.Add(Me.txtROCWashOut)
        Me.tabPSSROC.Controls.Add(Me.lblWashout)
        Me.tabPSSROC.Controls.Add(Me.chkRateOfChangeEnable)
        Me.tabPSSROC.Controls.Add(Me.LinkLabel30)
        resources.ApplyResources(Me.tabPSSROC, "tabPSSROC")
        Me.tabPSSROC.Name = "tabPSSROC"
        Me.tabPSSROC.UseVisualStyleBackColor = True
        '
        'lblROCThreshold
        '
        Me.lblROCThreshold.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblROCThreshold, "lblROCThreshold")
        Me.lblROCThreshold.Name = "lblROCThreshold"
        '
        'txtROCThreshold
        '
        resources.ApplyResources(Me.txtROCThreshold, "txtROCThreshold")
        Me.txtROCThreshold.Name = "txtROCThreshold"
        Me.txtROCThreshold.Tag = "PSS,180"
        '
        'txtROCUnBlock
        '
        resources.ApplyResources(Me.txtROCUnBlock, "txtROCUnBlock")
        Me.txtROCUnBlock.Name = "txtROCUnBlock"
        Me.txtROCUnBlock.Tag = "PSS,182"
        '
        'lblUnBlock
        '
        Me.lblUnBlock.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblUnBlock, "lblUnBlock")
        Me.lblUnBlock.Name = "lblUnBlock"
        '
        'txtROCLowPass
        '
        resources.ApplyResources(Me.txtROCLowPass, "txtROCLowPass")
        Me.txtROCLowPass.Name = "txtROCLowPass"
        Me.txtROCLowPass.Tag = "PSS,183"
        '
        'lblLowPass
        '
        Me.lblLowPass.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblLowPass, "lblLowPass")
        Me.lblLowPass.Name = "lblLowPass"
        '
        'txtROCBlockTime
        '
        resources.ApplyResources(Me.txtROCBlockTime, "txtROCBlockTime")
        Me.txtROCBlockTime.Name = "txtROCBlockTime"
        Me.txtROCBlockTime.Tag = "PSS,181"
        '
        'lblBlockTime
        '
        Me.lblBlockTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblBlockTime, "lblBlockTime")
        Me.lblBlockTime.Name = "lblBlockTime"
        '
        'txtROCWashOut
        '
        resources.ApplyResources(Me.txtROCWashOut, "txtROCWashOut")
        Me.txtROCWashOut.Name = "txtROCWashOut"
        Me.txtROCWashOut.Tag = "PSS,184"
        '
        'lblWashout
        '
        Me.lblWashout.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblWashout, "lblWashout")
        Me.lblWashout.Name = "lblWashout"
        '
        'chkRateOfChangeEnable
        '
        resources.ApplyResources(Me.chkRateOfChangeEnable, "chkRateOfChangeEnable")
        Me.chkRateOfChangeEnable.Checked = True
        Me.chkRateOfChangeEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRateOfChangeEnable.Name = "chkRateOfChangeEnable"
        Me.chkRateOfChangeEnable.Tag = "PSS,4"
        Me.chkRateOfChangeEnable.UseVisualStyleBackColor = True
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
        Me.LinkLabel30.VisitedLinkColor = System.Drawing.Color.White
        '
        'tabControl
        '
        resources.ApplyResources(Me.tabControl, "tabControl")
        Me.tabControl.BackColor = System.Drawing.Color.Transparent
        Me.tabControl.Controls.Add(Me.TabControl1)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tabPrimary)
        Me.TabControl1.Controls.Add(Me.tabSecondary)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tabPrimary
        '
        resources.ApplyResources(Me.tabPrimary, "tabPrimary")
        Me.tabPrimary.Controls.Add(Me.llPSSModelInfo)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox10)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox9)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox8)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox7)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox6)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox5)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox4)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox3)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox2)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox1)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox)
        Me.tabPrimary.Controls.Add(Me.CustomCheckBox1)
        Me.tabPrimary.Controls.Add(Me.Label89)
        Me.tabPrimary.Controls.Add(Me.TextBox1)
        Me.tabPrimary.Controls.Add(Me.Label12)
        Me.tabPrimary.Controls.Add(Me.LinkLabel3)
        Me.tabPrimary.Controls.Add(Me.LinkLabel1)
        Me.tabPrimary.Controls.Add(Me.Label11)
        Me.tabPrimary.Controls.Add(Me.Label10)
        Me.tabPrimary.Controls.Add(Me.Label9)
        Me.tabPrimary.Controls.Add(Me.Label8)
        Me.tabPrimary.Controls.Add(Me.Label7)
        Me.tabPrimary.Controls.Add(Me.Label4)
        Me.tabPrimary.Controls.Add(Me.Label3)
        Me.tabPrimary.Controls.Add(Me.Label2)
        Me.tabPrimary.Controls.Add(Me.Label1)
        Me.tabPrimary.Controls.Add(Me.Label6)
        Me.tabPrimary.Controls.Add(Me.LinkLabel2)
        Me.tabPrimary.Controls.Add(Me.TextBox5)
        Me.tabPrimary.Controls.Add(Me.Label5)
        Me.tabPrimary.Name = "tabPrimary"
        '
        'llPSSModelInfo
        '
        resources.ApplyResources(Me.llPSSModelInfo, "llPSSModelInfo")
        Me.llPSSModelInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llPSSModelInfo.Name = "llPSSModelInfo"
        Me.llPSSModelInfo.TabStop = True
        Me.llPSSModelInfo.UseCompatibleTextRendering = True
        '
        'CustomComboBox10
        '
        CType(Me.CustomComboBox10, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox10, "CustomComboBox10")
        CType(Me.CustomComboBox10, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox10.Items"), resources.GetString("CustomComboBox10.Items1")})
        CType(Me.CustomComboBox10, System.Windows.Forms.Control).Name = "CustomComboBox10"
        Me.CustomComboBox10.PreviousValue = Nothing
        Me.CustomComboBox10.PrintDescription = ""
        Me.CustomComboBox10.SelectedIndexRefreshed = False
        Me.CustomComboBox10.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox10, System.Windows.Forms.Control).Tag = "PSS,20"
        '
        'CustomComboBox9
        '
        CType(Me.CustomComboBox9, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox9, "CustomComboBox9")
        CType(Me.CustomComboBox9, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox9.Items"), resources.GetString("CustomComboBox9.Items1")})
        CType(Me.CustomComboBox9, System.Windows.Forms.Control).Name = "CustomComboBox9"
        Me.CustomComboBox9.PreviousValue = Nothing
        Me.CustomComboBox9.PrintDescription = ""
        Me.CustomComboBox9.SelectedIndexRefreshed = False
        Me.CustomComboBox9.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox9, System.Windows.Forms.Control).Tag = "PSS,19"
        '
        'CustomComboBox8
        '
        CType(Me.CustomComboBox8, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox8, "CustomComboBox8")
        CType(Me.CustomComboBox8, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox8.Items"), resources.GetString("CustomComboBox8.Items1")})
        CType(Me.CustomComboBox8, System.Windows.Forms.Control).Name = "CustomComboBox8"
        Me.CustomComboBox8.PreviousValue = Nothing
        Me.CustomComboBox8.PrintDescription = ""
        Me.CustomComboBox8.SelectedIndexRefreshed = False
        Me.CustomComboBox8.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox8, System.Windows.Forms.Control).Tag = "PSS,18"
        '
        'CustomComboBox7
        '
        CType(Me.CustomComboBox7, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox7, "CustomComboBox7")
        CType(Me.CustomComboBox7, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox7.Items"), resources.GetString("CustomComboBox7.Items1")})
        CType(Me.CustomComboBox7, System.Windows.Forms.Control).Name = "CustomComboBox7"
        Me.CustomComboBox7.PreviousValue = Nothing
        Me.CustomComboBox7.PrintDescription = ""
        Me.CustomComboBox7.SelectedIndexRefreshed = False
        Me.CustomComboBox7.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox7, System.Windows.Forms.Control).Tag = "PSS,17"
        '
        'CustomComboBox6
        '
        CType(Me.CustomComboBox6, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox6, "CustomComboBox6")
        CType(Me.CustomComboBox6, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox6.Items"), resources.GetString("CustomComboBox6.Items1")})
        CType(Me.CustomComboBox6, System.Windows.Forms.Control).Name = "CustomComboBox6"
        Me.CustomComboBox6.PreviousValue = Nothing
        Me.CustomComboBox6.PrintDescription = ""
        Me.CustomComboBox6.SelectedIndexRefreshed = False
        Me.CustomComboBox6.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox6, System.Windows.Forms.Control).Tag = "PSS,16"
        '
        'CustomComboBox5
        '
        CType(Me.CustomComboBox5, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox5, "CustomComboBox5")
        CType(Me.CustomComboBox5, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox5.Items"), resources.GetString("CustomComboBox5.Items1")})
        CType(Me.CustomComboBox5, System.Windows.Forms.Control).Name = "CustomComboBox5"
        Me.CustomComboBox5.PreviousValue = Nothing
        Me.CustomComboBox5.PrintDescription = ""
        Me.CustomComboBox5.SelectedIndexRefreshed = False
        Me.CustomComboBox5.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox5, System.Windows.Forms.Control).Tag = "PSS,15"
        '
        'CustomComboBox4
        '
        CType(Me.CustomComboBox4, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox4, "CustomComboBox4")
        CType(Me.CustomComboBox4, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox4.Items"), resources.GetString("CustomComboBox4.Items1")})
        CType(Me.CustomComboBox4, System.Windows.Forms.Control).Name = "CustomComboBox4"
        Me.CustomComboBox4.PreviousValue = Nothing
        Me.CustomComboBox4.PrintDescription = ""
        Me.CustomComboBox4.SelectedIndexRefreshed = False
        Me.CustomComboBox4.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox4, System.Windows.Forms.Control).Tag = "PSS,14"
        '
        'CustomComboBox3
        '
        CType(Me.CustomComboBox3, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox3, "CustomComboBox3")
        CType(Me.CustomComboBox3, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox3.Items"), resources.GetString("CustomComboBox3.Items1")})
        CType(Me.CustomComboBox3, System.Windows.Forms.Control).Name = "CustomComboBox3"
        Me.CustomComboBox3.PreviousValue = Nothing
        Me.CustomComboBox3.PrintDescription = ""
        Me.CustomComboBox3.SelectedIndexRefreshed = False
        Me.CustomComboBox3.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox3, System.Windows.Forms.Control).Tag = "PSS,13"
        '
        'CustomComboBox2
        '
        CType(Me.CustomComboBox2, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox2, "CustomComboBox2")
        CType(Me.CustomComboBox2, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox2.Items"), resources.GetString("CustomComboBox2.Items1")})
        CType(Me.CustomComboBox2, System.Windows.Forms.Control).Name = "CustomComboBox2"
        Me.CustomComboBox2.PreviousValue = Nothing
        Me.CustomComboBox2.PrintDescription = ""
        Me.CustomComboBox2.SelectedIndexRefreshed = False
        Me.CustomComboBox2.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox2, System.Windows.Forms.Control).Tag = "PSS,12"
        '
        'CustomComboBox1
        '
        CType(Me.CustomComboBox1, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox1, "CustomComboBox1")
        CType(Me.CustomComboBox1, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox1.Items"), resources.GetString("CustomComboBox1.Items1")})
        CType(Me.CustomComboBox1, System.Windows.Forms.Control).Name = "CustomComboBox1"
        Me.CustomComboBox1.PreviousValue = Nothing
        Me.CustomComboBox1.PrintDescription = ""
        Me.CustomComboBox1.SelectedIndexRefreshed = False
        Me.CustomComboBox1.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox1, System.Windows.Forms.Control).Tag = "PSS,11"
        '
        'CustomComboBox
        '
        CType(Me.CustomComboBox, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox, "CustomComboBox")
        CType(Me.CustomComboBox, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox.Items"), resources.GetString("CustomComboBox.Items1")})
        CType(Me.CustomComboBox, System.Windows.Forms.Control).Name = "CustomComboBox"
        Me.CustomComboBox.PreviousValue = Nothing
        Me.CustomComboBox.PrintDescription = ""
        Me.CustomComboBox.SelectedIndexRefreshed = False
        Me.CustomComboBox.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox, System.Windows.Forms.Control).Tag = "PSS,10"
        '
        'CustomCheckBox1
        '
        Me.CustomCheckBox1.CheckedValueRefreshed = False
        Me.CustomCheckBox1.CheckedValueRefreshedEnable = True
        resources.ApplyResources(Me.CustomCheckBox1, "CustomCheckBox1")
        CType(Me.CustomCheckBox1, System.Windows.Forms.Control).Name = "CustomCheckBox1"
        Me.CustomCheckBox1.PrintDescription = ""
        CType(Me.CustomCheckBox1, System.Windows.Forms.Control).Tag = "PSS,1"
        '
        'Label89
        '
        Me.Label89.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "PSS,82"
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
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
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.White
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
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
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
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "PSS,81"
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'tabSecondary
        '
        resources.ApplyResources(Me.tabSecondary, "tabSecondary")
        Me.tabSecondary.Controls.Add(Me.CustomComboBox12)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox13)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox14)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox15)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox16)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox17)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox18)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox19)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox20)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox21)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox11)
        Me.tabSecondary.Controls.Add(Me.Label42)
        Me.tabSecondary.Controls.Add(Me.Label43)
        Me.tabSecondary.Controls.Add(Me.Label44)
        Me.tabSecondary.Controls.Add(Me.Label45)
        Me.tabSecondary.Controls.Add(Me.Label46)
        Me.tabSecondary.Controls.Add(Me.Label47)
        Me.tabSecondary.Controls.Add(Me.Label48)
        Me.tabSecondary.Controls.Add(Me.Label49)
        Me.tabSecondary.Controls.Add(Me.Label50)
        Me.tabSecondary.Controls.Add(Me.Label51)
        Me.tabSecondary.Controls.Add(Me.Label90)
        Me.tabSecondary.Controls.Add(Me.TextBox33)
        Me.tabSecondary.Controls.Add(Me.Label41)
        Me.tabSecondary.Controls.Add(Me.LinkLabel15)
        Me.tabSecondary.Controls.Add(Me.LinkLabel17)
        Me.tabSecondary.Controls.Add(Me.TextBox34)
        Me.tabSecondary.Controls.Add(Me.Label52)
        Me.tabSecondary.Name = "tabSecondary"
        '
        'CustomComboBox12
        '
        CType(Me.CustomComboBox12, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox12, "CustomComboBox12")
        CType(Me.CustomComboBox12, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox12.Items"), resources.GetString("CustomComboBox12.Items1")})
        CType(Me.CustomComboBox12, System.Windows.Forms.Control).Name = "CustomComboBox12"
        Me.CustomComboBox12.PreviousValue = Nothing
        Me.CustomComboBox12.PrintDescription = ""
        Me.CustomComboBox12.SelectedIndexRefreshed = False
        Me.CustomComboBox12.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox12, System.Windows.Forms.Control).Tag = "PSS,170"
        '
        'CustomComboBox13
        '
        CType(Me.CustomComboBox13, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox13, "CustomComboBox13")
        CType(Me.CustomComboBox13, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox13.Items"), resources.GetString("CustomComboBox13.Items1")})
        CType(Me.CustomComboBox13, System.Windows.Forms.Control).Name = "CustomComboBox13"
        Me.CustomComboBox13.PreviousValue = Nothing
        Me.CustomComboBox13.PrintDescription = ""
        Me.CustomComboBox13.SelectedIndexRefreshed = False
        Me.CustomComboBox13.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox13, System.Windows.Forms.Control).Tag = "PSS,169"
        '
        'CustomComboBox14
        '
        CType(Me.CustomComboBox14, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox14, "CustomComboBox14")
        CType(Me.CustomComboBox14, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox14.Items"), resources.GetString("CustomComboBox14.Items1")})
        CType(Me.CustomComboBox14, System.Windows.Forms.Control).Name = "CustomComboBox14"
        Me.CustomComboBox14.PreviousValue = Nothing
        Me.CustomComboBox14.PrintDescription = ""
        Me.CustomComboBox14.SelectedIndexRefreshed = False
        Me.CustomComboBox14.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox14, System.Windows.Forms.Control).Tag = "PSS,168"
        '
        'CustomComboBox15
        '
        CType(Me.CustomComboBox15, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox15, "CustomComboBox15")
        CType(Me.CustomComboBox15, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox15.Items"), resources.GetString("CustomComboBox15.Items1")})
        CType(Me.CustomComboBox15, System.Windows.Forms.Control).Name = "CustomComboBox15"
        Me.CustomComboBox15.PreviousValue = Nothing
        Me.CustomComboBox15.PrintDescription = ""
        Me.CustomComboBox15.SelectedIndexRefreshed = False
        Me.CustomComboBox15.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox15, System.Windows.Forms.Control).Tag = "PSS,167"
        '
        'CustomComboBox16
        '
        CType(Me.CustomComboBox16, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox16, "CustomComboBox16")
        CType(Me.CustomComboBox16, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox16.Items"), resources.GetString("CustomComboBox16.Items1")})
        CType(Me.CustomComboBox16, System.Windows.Forms.Control).Name = "CustomComboBox16"
        Me.CustomComboBox16.PreviousValue = Nothing
        Me.CustomComboBox16.PrintDescription = ""
        Me.CustomComboBox16.SelectedIndexRefreshed = False
        Me.CustomComboBox16.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox16, System.Windows.Forms.Control).Tag = "PSS,166"
        '
        'CustomComboBox17
        '
        CType(Me.CustomComboBox17, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox17, "CustomComboBox17")
        CType(Me.CustomComboBox17, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox17.Items"), resources.GetString("CustomComboBox17.Items1")})
        CType(Me.CustomComboBox17, System.Windows.Forms.Control).Name = "CustomComboBox17"
        Me.CustomComboBox17.PreviousValue = Nothing
        Me.CustomComboBox17.PrintDescription = ""
        Me.CustomComboBox17.SelectedIndexRefreshed = False
        Me.CustomComboBox17.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox17, System.Windows.Forms.Control).Tag = "PSS,165"
        '
        'CustomComboBox18
        '
        CType(Me.CustomComboBox18, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox18, "CustomComboBox18")
        CType(Me.CustomComboBox18, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox18.Items"), resources.GetString("CustomComboBox18.Items1")})
        CType(Me.CustomComboBox18, System.Windows.Forms.Control).Name = "CustomComboBox18"
        Me.CustomComboBox18.PreviousValue = Nothing
        Me.CustomComboBox18.PrintDescription = ""
        Me.CustomComboBox18.SelectedIndexRefreshed = False
        Me.CustomComboBox18.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox18, System.Windows.Forms.Control).Tag = "PSS,164"
        '
        'CustomComboBox19
        '
        CType(Me.CustomComboBox19, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox19, "CustomComboBox19")
        CType(Me.CustomComboBox19, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox19.Items"), resources.GetString("CustomComboBox19.Items1")})
        CType(Me.CustomComboBox19, System.Windows.Forms.Control).Name = "CustomComboBox19"
        Me.CustomComboBox19.PreviousValue = Nothing
        Me.CustomComboBox19.PrintDescription = ""
        Me.CustomComboBox19.SelectedIndexRefreshed = False
        Me.CustomComboBox19.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox19, System.Windows.Forms.Control).Tag = "PSS,163"
        '
        'CustomComboBox20
        '
        CType(Me.CustomComboBox20, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox20, "CustomComboBox20")
        CType(Me.CustomComboBox20, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox20.Items"), resources.GetString("CustomComboBox20.Items1")})
        CType(Me.CustomComboBox20, System.Windows.Forms.Control).Name = "CustomComboBox20"
        Me.CustomComboBox20.PreviousValue = Nothing
        Me.CustomComboBox20.PrintDescription = ""
        Me.CustomComboBox20.SelectedIndexRefreshed = False
        Me.CustomComboBox20.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox20, System.Windows.Forms.Control).Tag = "PSS,162"
        '
        'CustomComboBox21
        '
        CType(Me.CustomComboBox21, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox21, "CustomComboBox21")
        CType(Me.CustomComboBox21, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox21.Items"), resources.GetString("CustomComboBox21.Items1")})
        CType(Me.CustomComboBox21, System.Windows.Forms.Control).Name = "CustomComboBox21"
        Me.CustomComboBox21.PreviousValue = Nothing
        Me.CustomComboBox21.PrintDescription = ""
        Me.CustomComboBox21.SelectedIndexRefreshed = False
        Me.CustomComboBox21.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox21, System.Windows.Forms.Control).Tag = "PSS,161"
        '
        'CustomComboBox11
        '
        CType(Me.CustomComboBox11, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox11, "CustomComboBox11")
        CType(Me.CustomComboBox11, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {resources.GetString("CustomComboBox11.Items"), resources.GetString("CustomComboBox11.Items1")})
        CType(Me.CustomComboBox11, System.Windows.Forms.Control).Name = "CustomComboBox11"
        Me.CustomComboBox11.PreviousValue = Nothing
        Me.CustomComboBox11.PrintDescription = ""
        Me.CustomComboBox11.SelectedIndexRefreshed = False
        Me.CustomComboBox11.SelectedIndexRefreshedEnable = True
        CType(Me.CustomComboBox11, System.Windows.Forms.Control).Tag = "PSS,160"
        '
        'Label42
        '
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label45
        '
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'Label48
        '
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'Label50
        '
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'Label51
        '
        Me.Label51.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        '
        'Label90
        '
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        '
        'TextBox33
        '
        resources.ApplyResources(Me.TextBox33, "TextBox33")
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Tag = "PSS,232"
        '
        'Label41
        '
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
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
        'TextBox34
        '
        resources.ApplyResources(Me.TextBox34, "TextBox34")
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Tag = "PSS,231"
        '
        'Label52
        '
        Me.Label52.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        '
        'tabParams
        '
        resources.ApplyResources(Me.tabParams, "tabParams")
        Me.tabParams.BackColor = System.Drawing.Color.Transparent
        Me.tabParams.Controls.Add(Me.TabControl2)
        Me.tabParams.Name = "tabParams"
        Me.tabParams.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.TextBox89)
        Me.TabPage1.Controls.Add(Me.TextBox88)
        Me.TabPage1.Controls.Add(Me.TextBox87)
        Me.TabPage1.Controls.Add(Me.LinkLabel29)
        Me.TabPage1.Controls.Add(Me.TextBox72)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.LinkLabel4)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TextBox71)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.TextBox70)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.TextBox69)
        Me.TabPage1.Controls.Add(Me.Label85)
        Me.TabPage1.Controls.Add(Me.TextBox68)
        Me.TabPage1.Controls.Add(Me.Label84)
        Me.TabPage1.Controls.Add(Me.TextBox67)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.TextBox66)
        Me.TabPage1.Controls.Add(Me.Label82)
        Me.TabPage1.Controls.Add(Me.TextBox65)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.TextBox20)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.TextBox21)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.LinkLabel8)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.LinkLabel7)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.LinkLabel6)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.LinkLabel5)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Name = "TabPage1"
        '
        'TextBox89
        '
        resources.ApplyResources(Me.TextBox89, "TextBox89")
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Tag = "PSS,90"
        '
        'TextBox88
        '
        resources.ApplyResources(Me.TextBox88, "TextBox88")
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Tag = "PSS,89"
        '
        'TextBox87
        '
        resources.ApplyResources(Me.TextBox87, "TextBox87")
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Tag = "PSS,87"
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
        'TextBox72
        '
        resources.ApplyResources(Me.TextBox72, "TextBox72")
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Tag = "PSS,88"
        '
        'Label88
        '
        Me.Label88.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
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
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "PSS,79"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'TextBox71
        '
        resources.ApplyResources(Me.TextBox71, "TextBox71")
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Tag = "PSS,86"
        '
        'Label87
        '
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        '
        'TextBox70
        '
        resources.ApplyResources(Me.TextBox70, "TextBox70")
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Tag = "PSS,85"
        '
        'Label86
        '
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        '
        'TextBox69
        '
        resources.ApplyResources(Me.TextBox69, "TextBox69")
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Tag = "PSS,8"
        '
        'Label85
        '
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        '
        'TextBox68
        '
        resources.ApplyResources(Me.TextBox68, "TextBox68")
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Tag = "PSS,9"
        '
        'Label84
        '
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        '
        'TextBox67
        '
        resources.ApplyResources(Me.TextBox67, "TextBox67")
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Tag = "PSS,100"
        '
        'Label83
        '
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        '
        'TextBox66
        '
        resources.ApplyResources(Me.TextBox66, "TextBox66")
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Tag = "PSS,99"
        '
        'Label82
        '
        Me.Label82.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'TextBox65
        '
        resources.ApplyResources(Me.TextBox65, "TextBox65")
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Tag = "PSS,97"
        '
        'Label81
        '
        Me.Label81.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        '
        'TextBox20
        '
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "PSS,62"
        '
        'Label30
        '
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "PSS,61"
        '
        'Label31
        '
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "PSS,60"
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "PSS,59"
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'TextBox16
        '
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "PSS,58"
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "PSS,57"
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "PSS,56"
        '
        'Label28
        '
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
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
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "PSS,55"
        '
        'Label29
        '
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "PSS,70"
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "PSS,67"
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "PSS,69"
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "PSS,66"
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "PSS,68"
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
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
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "PSS,65"
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "PSS,53"
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "PSS,52"
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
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
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "PSS,51"
        '
        'Label15
        '
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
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
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "PSS,54"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.TextBox86)
        Me.TabPage2.Controls.Add(Me.TextBox85)
        Me.TabPage2.Controls.Add(Me.TextBox84)
        Me.TabPage2.Controls.Add(Me.LinkLabel16)
        Me.TabPage2.Controls.Add(Me.TextBox35)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.LinkLabel18)
        Me.TabPage2.Controls.Add(Me.TextBox36)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.TextBox37)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.TextBox38)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.TextBox39)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.TextBox40)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.TextBox41)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.TextBox42)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.TextBox43)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.TextBox44)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.TextBox45)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.TextBox46)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.TextBox47)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.TextBox48)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.TextBox49)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.TextBox50)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.LinkLabel19)
        Me.TabPage2.Controls.Add(Me.TextBox51)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.TextBox52)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.TextBox53)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.TextBox73)
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.TabPage2.Controls.Add(Me.TextBox74)
        Me.TabPage2.Controls.Add(Me.Label92)
        Me.TabPage2.Controls.Add(Me.TextBox75)
        Me.TabPage2.Controls.Add(Me.Label93)
        Me.TabPage2.Controls.Add(Me.LinkLabel20)
        Me.TabPage2.Controls.Add(Me.TextBox76)
        Me.TabPage2.Controls.Add(Me.Label94)
        Me.TabPage2.Controls.Add(Me.TextBox77)
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.TabPage2.Controls.Add(Me.TextBox78)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.LinkLabel21)
        Me.TabPage2.Controls.Add(Me.TextBox79)
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.TabPage2.Controls.Add(Me.LinkLabel22)
        Me.TabPage2.Controls.Add(Me.TextBox80)
        Me.TabPage2.Controls.Add(Me.Label98)
        Me.TabPage2.Name = "TabPage2"
        '
        'TextBox86
        '
        resources.ApplyResources(Me.TextBox86, "TextBox86")
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Tag = "PSS,240"
        '
        'TextBox85
        '
        resources.ApplyResources(Me.TextBox85, "TextBox85")
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Tag = "PSS,239"
        '
        'TextBox84
        '
        resources.ApplyResources(Me.TextBox84, "TextBox84")
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Tag = "PSS,237"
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
        'TextBox35
        '
        resources.ApplyResources(Me.TextBox35, "TextBox35")
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Tag = "PSS,238"
        '
        'Label53
        '
        Me.Label53.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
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
        'TextBox36
        '
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "PSS,229"
        '
        'Label54
        '
        Me.Label54.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        '
        'TextBox37
        '
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "PSS,236"
        '
        'Label55
        '
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'TextBox38
        '
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "PSS,235"
        '
        'Label56
        '
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'TextBox39
        '
        resources.ApplyResources(Me.TextBox39, "TextBox39")
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Tag = "PSS,158"
        '
        'Label57
        '
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'TextBox40
        '
        resources.ApplyResources(Me.TextBox40, "TextBox40")
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Tag = "PSS,159"
        '
        'Label58
        '
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'TextBox41
        '
        resources.ApplyResources(Me.TextBox41, "TextBox41")
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Tag = "PSS,260"
        '
        'Label59
        '
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        '
        'TextBox42
        '
        resources.ApplyResources(Me.TextBox42, "TextBox42")
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Tag = "PSS,259"
        '
        'Label60
        '
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'TextBox43
        '
        resources.ApplyResources(Me.TextBox43, "TextBox43")
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Tag = "PSS,257"
        '
        'Label61
        '
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        '
        'TextBox44
        '
        resources.ApplyResources(Me.TextBox44, "TextBox44")
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Tag = "PSS,212"
        '
        'Label62
        '
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        '
        'TextBox45
        '
        resources.ApplyResources(Me.TextBox45, "TextBox45")
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Tag = "PSS,211"
        '
        'Label63
        '
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        '
        'TextBox46
        '
        resources.ApplyResources(Me.TextBox46, "TextBox46")
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Tag = "PSS,210"
        '
        'Label64
        '
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        '
        'TextBox47
        '
        resources.ApplyResources(Me.TextBox47, "TextBox47")
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Tag = "PSS,209"
        '
        'Label65
        '
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        '
        'TextBox48
        '
        resources.ApplyResources(Me.TextBox48, "TextBox48")
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Tag = "PSS,208"
        '
        'Label66
        '
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        '
        'TextBox49
        '
        resources.ApplyResources(Me.TextBox49, "TextBox49")
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Tag = "PSS,207"
        '
        'Label67
        '
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        '
        'TextBox50
        '
        resources.ApplyResources(Me.TextBox50, "TextBox50")
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Tag = "PSS,206"
        '
        'Label68
        '
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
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
        'TextBox51
        '
        resources.ApplyResources(Me.TextBox51, "TextBox51")
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Tag = "PSS,205"
        '
        'Label69
        '
        Me.Label69.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        '
        'TextBox52
        '
        resources.ApplyResources(Me.TextBox52, "TextBox52")
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Tag = "PSS,220"
        '
        'Label70
        '
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        '
        'TextBox53
        '
        resources.ApplyResources(Me.TextBox53, "TextBox53")
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Tag = "PSS,217"
        '
        'Label71
        '
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        '
        'TextBox73
        '
        resources.ApplyResources(Me.TextBox73, "TextBox73")
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Tag = "PSS,219"
        '
        'Label91
        '
        Me.Label91.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        '
        'TextBox74
        '
        resources.ApplyResources(Me.TextBox74, "TextBox74")
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Tag = "PSS,216"
        '
        'Label92
        '
        Me.Label92.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        '
        'TextBox75
        '
        resources.ApplyResources(Me.TextBox75, "TextBox75")
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Tag = "PSS,218"
        '
        'Label93
        '
        Me.Label93.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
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
        'TextBox76
        '
        resources.ApplyResources(Me.TextBox76, "TextBox76")
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Tag = "PSS,215"
        '
        'Label94
        '
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        '
        'TextBox77
        '
        resources.ApplyResources(Me.TextBox77, "TextBox77")
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Tag = "PSS,203"
        '
        'Label95
        '
        Me.Label95.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        '
        'TextBox78
        '
        resources.ApplyResources(Me.TextBox78, "TextBox78")
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Tag = "PSS,202"
        '
        'Label96
        '
        Me.Label96.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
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
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox79
        '
        resources.ApplyResources(Me.TextBox79, "TextBox79")
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Tag = "PSS,201"
        '
        'Label97
        '
        Me.Label97.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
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
        'TextBox80
        '
        resources.ApplyResources(Me.TextBox80, "TextBox80")
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Tag = "PSS,204"
        '
        'Label98
        '
        Me.Label98.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        '
        'tabOutputLimiter
        '
        resources.ApplyResources(Me.tabOutputLimiter, "tabOutputLimiter")
        Me.tabOutputLimiter.BackColor = System.Drawing.Color.Transparent
        Me.tabOutputLimiter.Controls.Add(Me.TabControl3)
        Me.tabOutputLimiter.Name = "tabOutputLimiter"
        Me.tabOutputLimiter.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        resources.ApplyResources(Me.TabControl3, "TabControl3")
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        '
        'TabPage3
        '
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Controls.Add(Me.TextBox83)
        Me.TabPage3.Controls.Add(Me.TextBox81)
        Me.TabPage3.Controls.Add(Me.Label99)
        Me.TabPage3.Controls.Add(Me.TextBox32)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.TextBox30)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.LinkLabel14)
        Me.TabPage3.Controls.Add(Me.TextBox31)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.TextBox28)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.LinkLabel13)
        Me.TabPage3.Controls.Add(Me.TextBox29)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.TextBox26)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.LinkLabel12)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.LinkLabel11)
        Me.TabPage3.Controls.Add(Me.TextBox22)
        Me.TabPage3.Controls.Add(Me.LinkLabel10)
        Me.TabPage3.Controls.Add(Me.TextBox25)
        Me.TabPage3.Controls.Add(Me.TextBox23)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.LinkLabel9)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Name = "TabPage3"
        '
        'TextBox83
        '
        resources.ApplyResources(Me.TextBox83, "TextBox83")
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Tag = "PSS,76"
        '
        'TextBox81
        '
        resources.ApplyResources(Me.TextBox81, "TextBox81")
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Tag = "PSS,50"
        '
        'Label99
        '
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        '
        'TextBox32
        '
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Tag = "PSS,73"
        '
        'Label40
        '
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'TextBox30
        '
        resources.ApplyResources(Me.TextBox30, "TextBox30")
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Tag = "PSS,72"
        '
        'Label38
        '
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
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
        'TextBox31
        '
        resources.ApplyResources(Me.TextBox31, "TextBox31")
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Tag = "PSS,71"
        '
        'Label39
        '
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'TextBox28
        '
        resources.ApplyResources(Me.TextBox28, "TextBox28")
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Tag = "PSS,75"
        '
        'Label36
        '
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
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
        'TextBox29
        '
        resources.ApplyResources(Me.TextBox29, "TextBox29")
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Tag = "PSS,74"
        '
        'Label37
        '
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'TextBox26
        '
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "PSS,64"
        '
        'Label32
        '
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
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
        'TextBox27
        '
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Tag = "PSS,63"
        '
        'Label35
        '
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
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
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "PSS,80"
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
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox25
        '
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Tag = "PSS,96"
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Tag = "PSS,78"
        '
        'Label33
        '
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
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
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Tag = "PSS,77"
        '
        'Label34
        '
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'TabPage4
        '
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Controls.Add(Me.TextBox90)
        Me.TabPage4.Controls.Add(Me.TextBox82)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.TextBox55)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.LinkLabel23)
        Me.TabPage4.Controls.Add(Me.TextBox56)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.TextBox57)
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.TabPage4.Controls.Add(Me.LinkLabel24)
        Me.TabPage4.Controls.Add(Me.TextBox58)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.TextBox59)
        Me.TabPage4.Controls.Add(Me.Label77)
        Me.TabPage4.Controls.Add(Me.LinkLabel25)
        Me.TabPage4.Controls.Add(Me.TextBox60)
        Me.TabPage4.Controls.Add(Me.Label78)
        Me.TabPage4.Controls.Add(Me.LinkLabel26)
        Me.TabPage4.Controls.Add(Me.TextBox61)
        Me.TabPage4.Controls.Add(Me.LinkLabel27)
        Me.TabPage4.Controls.Add(Me.TextBox62)
        Me.TabPage4.Controls.Add(Me.TextBox63)
        Me.TabPage4.Controls.Add(Me.Label79)
        Me.TabPage4.Controls.Add(Me.LinkLabel28)
        Me.TabPage4.Controls.Add(Me.TextBox64)
        Me.TabPage4.Controls.Add(Me.Label80)
        Me.TabPage4.Name = "TabPage4"
        '
        'TextBox90
        '
        resources.ApplyResources(Me.TextBox90, "TextBox90")
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Tag = "PSS,226"
        '
        'TextBox82
        '
        resources.ApplyResources(Me.TextBox82, "TextBox82")
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Tag = "PSS,200"
        '
        'Label100
        '
        Me.Label100.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        '
        'TextBox54
        '
        resources.ApplyResources(Me.TextBox54, "TextBox54")
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Tag = "PSS,223"
        '
        'Label72
        '
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        '
        'TextBox55
        '
        resources.ApplyResources(Me.TextBox55, "TextBox55")
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Tag = "PSS,222"
        '
        'Label73
        '
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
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
        Me.LinkLabel23.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox56
        '
        resources.ApplyResources(Me.TextBox56, "TextBox56")
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Tag = "PSS,221"
        '
        'Label74
        '
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        '
        'TextBox57
        '
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "PSS,225"
        '
        'Label75
        '
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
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
        Me.LinkLabel24.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox58
        '
        resources.ApplyResources(Me.TextBox58, "TextBox58")
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Tag = "PSS,224"
        '
        'Label76
        '
        Me.Label76.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        '
        'TextBox59
        '
        resources.ApplyResources(Me.TextBox59, "TextBox59")
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Tag = "PSS,214"
        '
        'Label77
        '
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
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
        'TextBox60
        '
        resources.ApplyResources(Me.TextBox60, "TextBox60")
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Tag = "PSS,213"
        '
        'Label78
        '
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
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
        'TextBox61
        '
        resources.ApplyResources(Me.TextBox61, "TextBox61")
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Tag = "PSS,230"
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
        'TextBox62
        '
        resources.ApplyResources(Me.TextBox62, "TextBox62")
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Tag = "PSS,246"
        '
        'TextBox63
        '
        resources.ApplyResources(Me.TextBox63, "TextBox63")
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Tag = "PSS,228"
        '
        'Label79
        '
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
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
        'TextBox64
        '
        resources.ApplyResources(Me.TextBox64, "TextBox64")
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Tag = "PSS,227"
        '
        'Label80
        '
        Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        '
        'PssForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = False
        Me.Name = "PssForm"
        Me.tabMain.ResumeLayout(False)
        Me.tabConfigure.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tabPSSROC.ResumeLayout(False)
        Me.tabPSSROC.PerformLayout()
        Me.tabControl.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabPrimary.ResumeLayout(False)
        Me.tabPrimary.PerformLayout()
        Me.tabSecondary.ResumeLayout(False)
        Me.tabSecondary.PerformLayout()
        Me.tabParams.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabOutputLimiter.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
