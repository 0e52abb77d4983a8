Option Strict Off
Option Explicit On

Imports CalnoVex
Partial Public Class SettingsAdjustForm
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsAdjustForm))
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.LinkLabel25 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel
        Me.Label404 = New System.Windows.Forms.Label
        Me.Labe402 = New System.Windows.Forms.Label
        Me.Label405 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Labe403 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label400 = New System.Windows.Forms.Label
        Me.Label401 = New System.Windows.Forms.Label
        Me.uiAVRDECSSetpoint = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.LinkLabel27 = New System.Windows.Forms.LinkLabel
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel
        Me.TextBox80 = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.TextBox81 = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.TextBox82 = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.TextBox83 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.TextBox84 = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.LinkLabel32 = New System.Windows.Forms.LinkLabel
        Me.TextBox85 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.LinkLabel33 = New System.Windows.Forms.LinkLabel
        Me.TextBox88 = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.TextBox89 = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.TextBox90 = New System.Windows.Forms.TextBox
        Me.LinkLabel34 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel35 = New System.Windows.Forms.LinkLabel
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.TextBox111 = New System.Windows.Forms.TextBox
        Me.TextBox112 = New System.Windows.Forms.TextBox
        Me.TextBox113 = New System.Windows.Forms.TextBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.TextBox114 = New System.Windows.Forms.TextBox
        Me.LinkLabel45 = New System.Windows.Forms.LinkLabel
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.TextBox115 = New System.Windows.Forms.TextBox
        Me.LinkLabel46 = New System.Windows.Forms.LinkLabel
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.TextBox116 = New System.Windows.Forms.TextBox
        Me.TextBox117 = New System.Windows.Forms.TextBox
        Me.TextBox118 = New System.Windows.Forms.TextBox
        Me.TextBox119 = New System.Windows.Forms.TextBox
        Me.LinkLabel47 = New System.Windows.Forms.LinkLabel
        Me.TextBox120 = New System.Windows.Forms.TextBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.LinkLabel48 = New System.Windows.Forms.LinkLabel
        Me.TextBox121 = New System.Windows.Forms.TextBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.LinkLabel49 = New System.Windows.Forms.LinkLabel
        Me.TextBox122 = New System.Windows.Forms.TextBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.TextBox123 = New System.Windows.Forms.TextBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.TextBox124 = New System.Windows.Forms.TextBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.TextBox125 = New System.Windows.Forms.TextBox
        Me.Label158 = New System.Windows.Forms.Label
        Me.TextBox126 = New System.Windows.Forms.TextBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.LinkLabel50 = New System.Windows.Forms.LinkLabel
        Me.TextBox127 = New System.Windows.Forms.TextBox
        Me.Label160 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.LinkLabel51 = New System.Windows.Forms.LinkLabel
        Me.TextBox128 = New System.Windows.Forms.TextBox
        Me.Label162 = New System.Windows.Forms.Label
        Me.TextBox129 = New System.Windows.Forms.TextBox
        Me.Label163 = New System.Windows.Forms.Label
        Me.Label164 = New System.Windows.Forms.Label
        Me.Label165 = New System.Windows.Forms.Label
        Me.TextBox130 = New System.Windows.Forms.TextBox
        Me.LinkLabel52 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel53 = New System.Windows.Forms.LinkLabel
        Me.tabStartUp = New System.Windows.Forms.TabPage
        Me.LinkLabelVHZ = New System.Windows.Forms.LinkLabel
        Me.uiVoltsHzTimeLimiter = New System.Windows.Forms.TextBox
        Me.uiVoltsHzLowLimiter = New System.Windows.Forms.TextBox
        Me.uiVoltsHzHighLimiter = New System.Windows.Forms.TextBox
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.TextBox87 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.uiSlope = New System.Windows.Forms.TextBox
        Me.uiCornerFrequency = New System.Windows.Forms.TextBox
        Me.lblVHzTimeLimiter = New System.Windows.Forms.Label
        Me.lblVHzLowLimiter = New System.Windows.Forms.Label
        Me.lblVHzHighLimiter = New System.Windows.Forms.Label
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel
        Me.tabSoftStartParams = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel
        Me.lblSlope = New System.Windows.Forms.Label
        Me.lblCornerFrequency = New System.Windows.Forms.Label
        Me.LinkLabelUF = New System.Windows.Forms.LinkLabel
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tabVar_PF = New System.Windows.Forms.TabPage
        Me.chkPFPre2Enable = New CalnoVex.CustomCheckBox
        Me.chkVARPre2Enable = New CalnoVex.CustomCheckBox
        Me.chkPFPre1Enable = New CalnoVex.CustomCheckBox
        Me.chkVARPre1Enable = New CalnoVex.CustomCheckBox
        Me.txtPFPre2Rate = New System.Windows.Forms.TextBox
        Me.txtPFPre1Rate = New System.Windows.Forms.TextBox
        Me.txtVARPre2Rate = New System.Windows.Forms.TextBox
        Me.txtVARPre1Rate = New System.Windows.Forms.TextBox
        Me.Label407 = New System.Windows.Forms.Label
        Me.Label406 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.linklabelActivePower = New System.Windows.Forms.LinkLabel
        Me.Label19 = New System.Windows.Forms.Label
        Me.LinkLabelPF2 = New System.Windows.Forms.LinkLabel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LinkLabelPF = New System.Windows.Forms.LinkLabel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LinkLabelVAR2 = New System.Windows.Forms.LinkLabel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.LinkLabelVAR = New System.Windows.Forms.LinkLabel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.CustomComboBox8 = New CalnoVex.CustomComboBox
        Me.CustomComboBox7 = New CalnoVex.CustomComboBox
        Me.CustomComboBox6 = New CalnoVex.CustomComboBox
        Me.CustomComboBox5 = New CalnoVex.CustomComboBox
        Me.tabAVR_FCR = New System.Windows.Forms.TabPage
        Me.txtAVRPre2Rate = New System.Windows.Forms.TextBox
        Me.chkFVRPre2Enable = New CalnoVex.CustomCheckBox
        Me.chkFCRPre2Enable = New CalnoVex.CustomCheckBox
        Me.chkAVRPre2Enable = New CalnoVex.CustomCheckBox
        Me.chkFVRPre1Enable = New CalnoVex.CustomCheckBox
        Me.chkFCRPre1Enable = New CalnoVex.CustomCheckBox
        Me.chkAVRPre1Enable = New CalnoVex.CustomCheckBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.txtFVRPre2Rate = New System.Windows.Forms.TextBox
        Me.txtFCRPre2Rate = New System.Windows.Forms.TextBox
        Me.txtFVRPre1Rate = New System.Windows.Forms.TextBox
        Me.txtFCRPre1Rate = New System.Windows.Forms.TextBox
        Me.txtAVRPre1Rate = New System.Windows.Forms.TextBox
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.Label168 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.CustomComboBox10 = New CalnoVex.CustomComboBox
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.CustomComboBox9 = New CalnoVex.CustomComboBox
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.CustomComboBox4 = New CalnoVex.CustomComboBox
        Me.CustomComboBox3 = New CalnoVex.CustomComboBox
        Me.CustomComboBox2 = New CalnoVex.CustomComboBox
        Me.CustomComboBox1 = New CalnoVex.CustomComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.CustomComboBox11 = New CalnoVex.CustomComboBox
        Me.CustomComboBox12 = New CalnoVex.CustomComboBox
        Me.CustomComboBox13 = New CalnoVex.CustomComboBox
        Me.CustomComboBox14 = New CalnoVex.CustomComboBox
        Me.CustomComboBox15 = New CalnoVex.CustomComboBox
        Me.CustomComboBox16 = New CalnoVex.CustomComboBox
        Me.CustomComboBox17 = New CalnoVex.CustomComboBox
        Me.CustomComboBox18 = New CalnoVex.CustomComboBox
        Me.CustomComboBox19 = New CalnoVex.CustomComboBox
        Me.CustomComboBox20 = New CalnoVex.CustomComboBox
        Me.CustomComboBox21 = New CalnoVex.CustomComboBox
        Me.CustomComboBox22 = New CalnoVex.CustomComboBox
        Me.CustomComboBox23 = New CalnoVex.CustomComboBox
        Me.CustomComboBox24 = New CalnoVex.CustomComboBox
        Me.CustomComboBox31 = New CalnoVex.CustomComboBox
        Me.CustomComboBox32 = New CalnoVex.CustomComboBox
        Me.CustomComboBox33 = New CalnoVex.CustomComboBox
        Me.CustomComboBox34 = New CalnoVex.CustomComboBox
        Me.CustomComboBox35 = New CalnoVex.CustomComboBox
        Me.CustomComboBox36 = New CalnoVex.CustomComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabStartUp.SuspendLayout()
        Me.tabSoftStartParams.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabVar_PF.SuspendLayout()
        Me.tabAVR_FCR.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox41
        '
        resources.ApplyResources(Me.TextBox41, "TextBox41")
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Tag = "SPT,49"
        Me.ToolTip1.SetToolTip(Me.TextBox41, resources.GetString("TextBox41.ToolTip"))
        '
        'TextBox42
        '
        resources.ApplyResources(Me.TextBox42, "TextBox42")
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Tag = "SPT,50"
        Me.ToolTip1.SetToolTip(Me.TextBox42, resources.GetString("TextBox42.ToolTip"))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label50.Name = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label50, resources.GetString("Label50.ToolTip"))
        '
        'LinkLabel10
        '
        resources.ApplyResources(Me.LinkLabel10, "LinkLabel10")
        Me.LinkLabel10.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel10.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel10.ForeColor = System.Drawing.Color.White
        Me.LinkLabel10.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel10.LinkColor = System.Drawing.Color.White
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel10, resources.GetString("LinkLabel10.ToolTip"))
        Me.LinkLabel10.UseCompatibleTextRendering = True
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox43
        '
        resources.ApplyResources(Me.TextBox43, "TextBox43")
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Tag = "SPT,96"
        Me.ToolTip1.SetToolTip(Me.TextBox43, resources.GetString("TextBox43.ToolTip"))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label51.Name = "Label51"
        Me.ToolTip1.SetToolTip(Me.Label51, resources.GetString("Label51.ToolTip"))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label52.Name = "Label52"
        Me.ToolTip1.SetToolTip(Me.Label52, resources.GetString("Label52.ToolTip"))
        '
        'LinkLabel14
        '
        resources.ApplyResources(Me.LinkLabel14, "LinkLabel14")
        Me.LinkLabel14.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel14.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel14.ForeColor = System.Drawing.Color.White
        Me.LinkLabel14.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel14.LinkColor = System.Drawing.Color.White
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel14, resources.GetString("LinkLabel14.ToolTip"))
        Me.LinkLabel14.UseCompatibleTextRendering = True
        Me.LinkLabel14.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox44
        '
        resources.ApplyResources(Me.TextBox44, "TextBox44")
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Tag = "SPT,68"
        Me.ToolTip1.SetToolTip(Me.TextBox44, resources.GetString("TextBox44.ToolTip"))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label53.Name = "Label53"
        Me.ToolTip1.SetToolTip(Me.Label53, resources.GetString("Label53.ToolTip"))
        '
        'TextBox45
        '
        resources.ApplyResources(Me.TextBox45, "TextBox45")
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Tag = "SPT,64"
        Me.ToolTip1.SetToolTip(Me.TextBox45, resources.GetString("TextBox45.ToolTip"))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label54.Name = "Label54"
        Me.ToolTip1.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        '
        'TextBox46
        '
        resources.ApplyResources(Me.TextBox46, "TextBox46")
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Tag = "SPT,80"
        Me.ToolTip1.SetToolTip(Me.TextBox46, resources.GetString("TextBox46.ToolTip"))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label55.Name = "Label55"
        Me.ToolTip1.SetToolTip(Me.Label55, resources.GetString("Label55.ToolTip"))
        '
        'TextBox47
        '
        resources.ApplyResources(Me.TextBox47, "TextBox47")
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Tag = "SPT,76"
        Me.ToolTip1.SetToolTip(Me.TextBox47, resources.GetString("TextBox47.ToolTip"))
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label56.Name = "Label56"
        Me.ToolTip1.SetToolTip(Me.Label56, resources.GetString("Label56.ToolTip"))
        '
        'TextBox48
        '
        resources.ApplyResources(Me.TextBox48, "TextBox48")
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.TextBox48, resources.GetString("TextBox48.ToolTip"))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label57.Name = "Label57"
        Me.ToolTip1.SetToolTip(Me.Label57, resources.GetString("Label57.ToolTip"))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label58.Name = "Label58"
        Me.ToolTip1.SetToolTip(Me.Label58, resources.GetString("Label58.ToolTip"))
        '
        'LinkLabel17
        '
        resources.ApplyResources(Me.LinkLabel17, "LinkLabel17")
        Me.LinkLabel17.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel17.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel17.ForeColor = System.Drawing.Color.White
        Me.LinkLabel17.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel17.LinkColor = System.Drawing.Color.White
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel17, resources.GetString("LinkLabel17.ToolTip"))
        Me.LinkLabel17.UseCompatibleTextRendering = True
        Me.LinkLabel17.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox49
        '
        resources.ApplyResources(Me.TextBox49, "TextBox49")
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Tag = "SPT,97"
        Me.ToolTip1.SetToolTip(Me.TextBox49, resources.GetString("TextBox49.ToolTip"))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label59.Name = "Label59"
        Me.ToolTip1.SetToolTip(Me.Label59, resources.GetString("Label59.ToolTip"))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label60.Name = "Label60"
        Me.ToolTip1.SetToolTip(Me.Label60, resources.GetString("Label60.ToolTip"))
        '
        'LinkLabel18
        '
        resources.ApplyResources(Me.LinkLabel18, "LinkLabel18")
        Me.LinkLabel18.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel18.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel18.ForeColor = System.Drawing.Color.White
        Me.LinkLabel18.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel18.LinkColor = System.Drawing.Color.White
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.LinkLabel18.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel18, resources.GetString("LinkLabel18.ToolTip"))
        Me.LinkLabel18.UseCompatibleTextRendering = True
        Me.LinkLabel18.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox50
        '
        resources.ApplyResources(Me.TextBox50, "TextBox50")
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Tag = "SPT,69"
        Me.ToolTip1.SetToolTip(Me.TextBox50, resources.GetString("TextBox50.ToolTip"))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label61.Name = "Label61"
        Me.ToolTip1.SetToolTip(Me.Label61, resources.GetString("Label61.ToolTip"))
        '
        'TextBox51
        '
        resources.ApplyResources(Me.TextBox51, "TextBox51")
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Tag = "SPT,65"
        Me.ToolTip1.SetToolTip(Me.TextBox51, resources.GetString("TextBox51.ToolTip"))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label62.Name = "Label62"
        Me.ToolTip1.SetToolTip(Me.Label62, resources.GetString("Label62.ToolTip"))
        '
        'TextBox52
        '
        resources.ApplyResources(Me.TextBox52, "TextBox52")
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Tag = "SPT,81"
        Me.ToolTip1.SetToolTip(Me.TextBox52, resources.GetString("TextBox52.ToolTip"))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label63.Name = "Label63"
        Me.ToolTip1.SetToolTip(Me.Label63, resources.GetString("Label63.ToolTip"))
        '
        'TextBox53
        '
        resources.ApplyResources(Me.TextBox53, "TextBox53")
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Tag = "SPT,77"
        Me.ToolTip1.SetToolTip(Me.TextBox53, resources.GetString("TextBox53.ToolTip"))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label64.Name = "Label64"
        Me.ToolTip1.SetToolTip(Me.Label64, resources.GetString("Label64.ToolTip"))
        '
        'TextBox54
        '
        resources.ApplyResources(Me.TextBox54, "TextBox54")
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.TextBox54, resources.GetString("TextBox54.ToolTip"))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label65.Name = "Label65"
        Me.ToolTip1.SetToolTip(Me.Label65, resources.GetString("Label65.ToolTip"))
        '
        'LinkLabel19
        '
        resources.ApplyResources(Me.LinkLabel19, "LinkLabel19")
        Me.LinkLabel19.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel19.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel19.ForeColor = System.Drawing.Color.White
        Me.LinkLabel19.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel19.LinkColor = System.Drawing.Color.White
        Me.LinkLabel19.Name = "LinkLabel19"
        Me.LinkLabel19.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel19, resources.GetString("LinkLabel19.ToolTip"))
        Me.LinkLabel19.UseCompatibleTextRendering = True
        Me.LinkLabel19.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel20
        '
        resources.ApplyResources(Me.LinkLabel20, "LinkLabel20")
        Me.LinkLabel20.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel20.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel20.ForeColor = System.Drawing.Color.White
        Me.LinkLabel20.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel20.LinkColor = System.Drawing.Color.White
        Me.LinkLabel20.Name = "LinkLabel20"
        Me.LinkLabel20.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel20, resources.GetString("LinkLabel20.ToolTip"))
        Me.LinkLabel20.UseCompatibleTextRendering = True
        Me.LinkLabel20.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox55
        '
        resources.ApplyResources(Me.TextBox55, "TextBox55")
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Tag = "SPT,49"
        Me.ToolTip1.SetToolTip(Me.TextBox55, resources.GetString("TextBox55.ToolTip"))
        '
        'TextBox56
        '
        resources.ApplyResources(Me.TextBox56, "TextBox56")
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Tag = "SPT,50"
        Me.ToolTip1.SetToolTip(Me.TextBox56, resources.GetString("TextBox56.ToolTip"))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label66.Name = "Label66"
        Me.ToolTip1.SetToolTip(Me.Label66, resources.GetString("Label66.ToolTip"))
        '
        'LinkLabel21
        '
        resources.ApplyResources(Me.LinkLabel21, "LinkLabel21")
        Me.LinkLabel21.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel21.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel21.ForeColor = System.Drawing.Color.White
        Me.LinkLabel21.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel21.LinkColor = System.Drawing.Color.White
        Me.LinkLabel21.Name = "LinkLabel21"
        Me.LinkLabel21.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel21, resources.GetString("LinkLabel21.ToolTip"))
        Me.LinkLabel21.UseCompatibleTextRendering = True
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox57
        '
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "SPT,96"
        Me.ToolTip1.SetToolTip(Me.TextBox57, resources.GetString("TextBox57.ToolTip"))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label67.Name = "Label67"
        Me.ToolTip1.SetToolTip(Me.Label67, resources.GetString("Label67.ToolTip"))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label68.Name = "Label68"
        Me.ToolTip1.SetToolTip(Me.Label68, resources.GetString("Label68.ToolTip"))
        '
        'LinkLabel22
        '
        resources.ApplyResources(Me.LinkLabel22, "LinkLabel22")
        Me.LinkLabel22.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel22.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel22.ForeColor = System.Drawing.Color.White
        Me.LinkLabel22.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel22.LinkColor = System.Drawing.Color.White
        Me.LinkLabel22.Name = "LinkLabel22"
        Me.LinkLabel22.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel22, resources.GetString("LinkLabel22.ToolTip"))
        Me.LinkLabel22.UseCompatibleTextRendering = True
        Me.LinkLabel22.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox58
        '
        resources.ApplyResources(Me.TextBox58, "TextBox58")
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Tag = "SPT,68"
        Me.ToolTip1.SetToolTip(Me.TextBox58, resources.GetString("TextBox58.ToolTip"))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label69.Name = "Label69"
        Me.ToolTip1.SetToolTip(Me.Label69, resources.GetString("Label69.ToolTip"))
        '
        'TextBox59
        '
        resources.ApplyResources(Me.TextBox59, "TextBox59")
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Tag = "SPT,64"
        Me.ToolTip1.SetToolTip(Me.TextBox59, resources.GetString("TextBox59.ToolTip"))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label70.Name = "Label70"
        Me.ToolTip1.SetToolTip(Me.Label70, resources.GetString("Label70.ToolTip"))
        '
        'TextBox60
        '
        resources.ApplyResources(Me.TextBox60, "TextBox60")
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Tag = "SPT,80"
        Me.ToolTip1.SetToolTip(Me.TextBox60, resources.GetString("TextBox60.ToolTip"))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label71.Name = "Label71"
        Me.ToolTip1.SetToolTip(Me.Label71, resources.GetString("Label71.ToolTip"))
        '
        'TextBox61
        '
        resources.ApplyResources(Me.TextBox61, "TextBox61")
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Tag = "SPT,76"
        Me.ToolTip1.SetToolTip(Me.TextBox61, resources.GetString("TextBox61.ToolTip"))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label72.Name = "Label72"
        Me.ToolTip1.SetToolTip(Me.Label72, resources.GetString("Label72.ToolTip"))
        '
        'TextBox62
        '
        resources.ApplyResources(Me.TextBox62, "TextBox62")
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.TextBox62, resources.GetString("TextBox62.ToolTip"))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label73.Name = "Label73"
        Me.ToolTip1.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label74.Name = "Label74"
        Me.ToolTip1.SetToolTip(Me.Label74, resources.GetString("Label74.ToolTip"))
        '
        'LinkLabel23
        '
        resources.ApplyResources(Me.LinkLabel23, "LinkLabel23")
        Me.LinkLabel23.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel23.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel23.ForeColor = System.Drawing.Color.White
        Me.LinkLabel23.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel23.LinkColor = System.Drawing.Color.White
        Me.LinkLabel23.Name = "LinkLabel23"
        Me.LinkLabel23.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel23, resources.GetString("LinkLabel23.ToolTip"))
        Me.LinkLabel23.UseCompatibleTextRendering = True
        Me.LinkLabel23.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox63
        '
        resources.ApplyResources(Me.TextBox63, "TextBox63")
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Tag = "SPT,97"
        Me.ToolTip1.SetToolTip(Me.TextBox63, resources.GetString("TextBox63.ToolTip"))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label75.Name = "Label75"
        Me.ToolTip1.SetToolTip(Me.Label75, resources.GetString("Label75.ToolTip"))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label76.Name = "Label76"
        Me.ToolTip1.SetToolTip(Me.Label76, resources.GetString("Label76.ToolTip"))
        '
        'LinkLabel24
        '
        resources.ApplyResources(Me.LinkLabel24, "LinkLabel24")
        Me.LinkLabel24.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel24.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel24.ForeColor = System.Drawing.Color.White
        Me.LinkLabel24.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel24.LinkColor = System.Drawing.Color.White
        Me.LinkLabel24.Name = "LinkLabel24"
        Me.LinkLabel24.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel24, resources.GetString("LinkLabel24.ToolTip"))
        Me.LinkLabel24.UseCompatibleTextRendering = True
        Me.LinkLabel24.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox64
        '
        resources.ApplyResources(Me.TextBox64, "TextBox64")
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Tag = "SPT,69"
        Me.ToolTip1.SetToolTip(Me.TextBox64, resources.GetString("TextBox64.ToolTip"))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label77.Name = "Label77"
        Me.ToolTip1.SetToolTip(Me.Label77, resources.GetString("Label77.ToolTip"))
        '
        'TextBox65
        '
        resources.ApplyResources(Me.TextBox65, "TextBox65")
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Tag = "SPT,65"
        Me.ToolTip1.SetToolTip(Me.TextBox65, resources.GetString("TextBox65.ToolTip"))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label78.Name = "Label78"
        Me.ToolTip1.SetToolTip(Me.Label78, resources.GetString("Label78.ToolTip"))
        '
        'TextBox66
        '
        resources.ApplyResources(Me.TextBox66, "TextBox66")
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Tag = "SPT,81"
        Me.ToolTip1.SetToolTip(Me.TextBox66, resources.GetString("TextBox66.ToolTip"))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label79.Name = "Label79"
        Me.ToolTip1.SetToolTip(Me.Label79, resources.GetString("Label79.ToolTip"))
        '
        'TextBox67
        '
        resources.ApplyResources(Me.TextBox67, "TextBox67")
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Tag = "SPT,77"
        Me.ToolTip1.SetToolTip(Me.TextBox67, resources.GetString("TextBox67.ToolTip"))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label80.Name = "Label80"
        Me.ToolTip1.SetToolTip(Me.Label80, resources.GetString("Label80.ToolTip"))
        '
        'TextBox68
        '
        resources.ApplyResources(Me.TextBox68, "TextBox68")
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.TextBox68, resources.GetString("TextBox68.ToolTip"))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label81.Name = "Label81"
        Me.ToolTip1.SetToolTip(Me.Label81, resources.GetString("Label81.ToolTip"))
        '
        'LinkLabel25
        '
        resources.ApplyResources(Me.LinkLabel25, "LinkLabel25")
        Me.LinkLabel25.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel25.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel25.ForeColor = System.Drawing.Color.White
        Me.LinkLabel25.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel25.LinkColor = System.Drawing.Color.White
        Me.LinkLabel25.Name = "LinkLabel25"
        Me.LinkLabel25.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel25, resources.GetString("LinkLabel25.ToolTip"))
        Me.LinkLabel25.UseCompatibleTextRendering = True
        Me.LinkLabel25.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel26
        '
        resources.ApplyResources(Me.LinkLabel26, "LinkLabel26")
        Me.LinkLabel26.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel26.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel26.ForeColor = System.Drawing.Color.White
        Me.LinkLabel26.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel26.LinkColor = System.Drawing.Color.White
        Me.LinkLabel26.Name = "LinkLabel26"
        Me.LinkLabel26.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel26, resources.GetString("LinkLabel26.ToolTip"))
        Me.LinkLabel26.UseCompatibleTextRendering = True
        Me.LinkLabel26.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label404
        '
        resources.ApplyResources(Me.Label404, "Label404")
        Me.Label404.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label404.Name = "Label404"
        Me.ToolTip1.SetToolTip(Me.Label404, resources.GetString("Label404.ToolTip"))
        '
        'Labe402
        '
        resources.ApplyResources(Me.Labe402, "Labe402")
        Me.Labe402.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labe402.Name = "Labe402"
        Me.ToolTip1.SetToolTip(Me.Labe402, resources.GetString("Labe402.ToolTip"))
        '
        'Label405
        '
        resources.ApplyResources(Me.Label405, "Label405")
        Me.Label405.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label405.Name = "Label405"
        Me.ToolTip1.SetToolTip(Me.Label405, resources.GetString("Label405.ToolTip"))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Black
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ForeColor = System.Drawing.Color.Lime
        Me.Label83.Name = "Label83"
        Me.Label83.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.Label83, resources.GetString("Label83.ToolTip"))
        '
        'Labe403
        '
        resources.ApplyResources(Me.Labe403, "Labe403")
        Me.Labe403.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labe403.Name = "Labe403"
        Me.ToolTip1.SetToolTip(Me.Labe403, resources.GetString("Labe403.ToolTip"))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.BackColor = System.Drawing.Color.Black
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ForeColor = System.Drawing.Color.Lime
        Me.Label82.Name = "Label82"
        Me.Label82.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.Label82, resources.GetString("Label82.ToolTip"))
        '
        'Label400
        '
        resources.ApplyResources(Me.Label400, "Label400")
        Me.Label400.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label400.Name = "Label400"
        Me.ToolTip1.SetToolTip(Me.Label400, resources.GetString("Label400.ToolTip"))
        '
        'Label401
        '
        resources.ApplyResources(Me.Label401, "Label401")
        Me.Label401.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label401.Name = "Label401"
        Me.ToolTip1.SetToolTip(Me.Label401, resources.GetString("Label401.ToolTip"))
        '
        'uiAVRDECSSetpoint
        '
        resources.ApplyResources(Me.uiAVRDECSSetpoint, "uiAVRDECSSetpoint")
        Me.uiAVRDECSSetpoint.BackColor = System.Drawing.Color.Black
        Me.uiAVRDECSSetpoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiAVRDECSSetpoint.ForeColor = System.Drawing.Color.Lime
        Me.uiAVRDECSSetpoint.Name = "uiAVRDECSSetpoint"
        Me.uiAVRDECSSetpoint.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.uiAVRDECSSetpoint, resources.GetString("uiAVRDECSSetpoint.ToolTip"))
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "SPT,49"
        Me.ToolTip1.SetToolTip(Me.TextBox3, resources.GetString("TextBox3.ToolTip"))
        '
        'TextBox69
        '
        resources.ApplyResources(Me.TextBox69, "TextBox69")
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Tag = "SPT,50"
        Me.ToolTip1.SetToolTip(Me.TextBox69, resources.GetString("TextBox69.ToolTip"))
        '
        'TextBox71
        '
        resources.ApplyResources(Me.TextBox71, "TextBox71")
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Tag = "SPT,81"
        Me.ToolTip1.SetToolTip(Me.TextBox71, resources.GetString("TextBox71.ToolTip"))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label84.Name = "Label84"
        Me.ToolTip1.SetToolTip(Me.Label84, resources.GetString("Label84.ToolTip"))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label85.Name = "Label85"
        Me.ToolTip1.SetToolTip(Me.Label85, resources.GetString("Label85.ToolTip"))
        '
        'TextBox72
        '
        resources.ApplyResources(Me.TextBox72, "TextBox72")
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Tag = "SPT,112"
        Me.ToolTip1.SetToolTip(Me.TextBox72, resources.GetString("TextBox72.ToolTip"))
        '
        'LinkLabel27
        '
        resources.ApplyResources(Me.LinkLabel27, "LinkLabel27")
        Me.LinkLabel27.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel27.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel27.ForeColor = System.Drawing.Color.White
        Me.LinkLabel27.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel27.LinkColor = System.Drawing.Color.White
        Me.LinkLabel27.Name = "LinkLabel27"
        Me.LinkLabel27.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel27, resources.GetString("LinkLabel27.ToolTip"))
        Me.LinkLabel27.UseCompatibleTextRendering = True
        Me.LinkLabel27.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label86.Name = "Label86"
        Me.ToolTip1.SetToolTip(Me.Label86, resources.GetString("Label86.ToolTip"))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label87.Name = "Label87"
        Me.ToolTip1.SetToolTip(Me.Label87, resources.GetString("Label87.ToolTip"))
        '
        'TextBox73
        '
        resources.ApplyResources(Me.TextBox73, "TextBox73")
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Tag = "SPT,105"
        Me.ToolTip1.SetToolTip(Me.TextBox73, resources.GetString("TextBox73.ToolTip"))
        '
        'LinkLabel28
        '
        resources.ApplyResources(Me.LinkLabel28, "LinkLabel28")
        Me.LinkLabel28.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel28.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel28.ForeColor = System.Drawing.Color.White
        Me.LinkLabel28.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel28.LinkColor = System.Drawing.Color.White
        Me.LinkLabel28.Name = "LinkLabel28"
        Me.LinkLabel28.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel28, resources.GetString("LinkLabel28.ToolTip"))
        Me.LinkLabel28.UseCompatibleTextRendering = True
        Me.LinkLabel28.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label88.Name = "Label88"
        Me.ToolTip1.SetToolTip(Me.Label88, resources.GetString("Label88.ToolTip"))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label89.Name = "Label89"
        Me.ToolTip1.SetToolTip(Me.Label89, resources.GetString("Label89.ToolTip"))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label90.Name = "Label90"
        Me.ToolTip1.SetToolTip(Me.Label90, resources.GetString("Label90.ToolTip"))
        '
        'TextBox74
        '
        resources.ApplyResources(Me.TextBox74, "TextBox74")
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Tag = "SPT,104"
        Me.ToolTip1.SetToolTip(Me.TextBox74, resources.GetString("TextBox74.ToolTip"))
        '
        'TextBox75
        '
        resources.ApplyResources(Me.TextBox75, "TextBox75")
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Tag = "SPT,103"
        Me.ToolTip1.SetToolTip(Me.TextBox75, resources.GetString("TextBox75.ToolTip"))
        '
        'TextBox76
        '
        resources.ApplyResources(Me.TextBox76, "TextBox76")
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Tag = "SPT,102"
        Me.ToolTip1.SetToolTip(Me.TextBox76, resources.GetString("TextBox76.ToolTip"))
        '
        'TextBox77
        '
        resources.ApplyResources(Me.TextBox77, "TextBox77")
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.TextBox77, resources.GetString("TextBox77.ToolTip"))
        '
        'LinkLabel29
        '
        resources.ApplyResources(Me.LinkLabel29, "LinkLabel29")
        Me.LinkLabel29.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel29.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel29.ForeColor = System.Drawing.Color.White
        Me.LinkLabel29.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel29.LinkColor = System.Drawing.Color.White
        Me.LinkLabel29.Name = "LinkLabel29"
        Me.LinkLabel29.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel29, resources.GetString("LinkLabel29.ToolTip"))
        Me.LinkLabel29.UseCompatibleTextRendering = True
        Me.LinkLabel29.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox78
        '
        resources.ApplyResources(Me.TextBox78, "TextBox78")
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Tag = "SPT,77"
        Me.ToolTip1.SetToolTip(Me.TextBox78, resources.GetString("TextBox78.ToolTip"))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label91.Name = "Label91"
        Me.ToolTip1.SetToolTip(Me.Label91, resources.GetString("Label91.ToolTip"))
        '
        'LinkLabel30
        '
        resources.ApplyResources(Me.LinkLabel30, "LinkLabel30")
        Me.LinkLabel30.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel30.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel30.ForeColor = System.Drawing.Color.White
        Me.LinkLabel30.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel30.LinkColor = System.Drawing.Color.White
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.LinkLabel30.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel30, resources.GetString("LinkLabel30.ToolTip"))
        Me.LinkLabel30.UseCompatibleTextRendering = True
        Me.LinkLabel30.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox79
        '
        resources.ApplyResources(Me.TextBox79, "TextBox79")
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Tag = "SPT,96"
        Me.ToolTip1.SetToolTip(Me.TextBox79, resources.GetString("TextBox79.ToolTip"))
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label92.Name = "Label92"
        Me.ToolTip1.SetToolTip(Me.Label92, resources.GetString("Label92.ToolTip"))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label93.Name = "Label93"
        Me.ToolTip1.SetToolTip(Me.Label93, resources.GetString("Label93.ToolTip"))
        '
        'LinkLabel31
        '
        resources.ApplyResources(Me.LinkLabel31, "LinkLabel31")
        Me.LinkLabel31.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel31.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel31.ForeColor = System.Drawing.Color.White
        Me.LinkLabel31.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel31.LinkColor = System.Drawing.Color.White
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.LinkLabel31.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel31, resources.GetString("LinkLabel31.ToolTip"))
        Me.LinkLabel31.UseCompatibleTextRendering = True
        Me.LinkLabel31.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox80
        '
        resources.ApplyResources(Me.TextBox80, "TextBox80")
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Tag = "SPT,68"
        Me.ToolTip1.SetToolTip(Me.TextBox80, resources.GetString("TextBox80.ToolTip"))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label94.Name = "Label94"
        Me.ToolTip1.SetToolTip(Me.Label94, resources.GetString("Label94.ToolTip"))
        '
        'TextBox81
        '
        resources.ApplyResources(Me.TextBox81, "TextBox81")
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Tag = "SPT,64"
        Me.ToolTip1.SetToolTip(Me.TextBox81, resources.GetString("TextBox81.ToolTip"))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label95.Name = "Label95"
        Me.ToolTip1.SetToolTip(Me.Label95, resources.GetString("Label95.ToolTip"))
        '
        'TextBox82
        '
        resources.ApplyResources(Me.TextBox82, "TextBox82")
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Tag = "SPT,80"
        Me.ToolTip1.SetToolTip(Me.TextBox82, resources.GetString("TextBox82.ToolTip"))
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label96.Name = "Label96"
        Me.ToolTip1.SetToolTip(Me.Label96, resources.GetString("Label96.ToolTip"))
        '
        'TextBox83
        '
        resources.ApplyResources(Me.TextBox83, "TextBox83")
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Tag = "SPT,76"
        Me.ToolTip1.SetToolTip(Me.TextBox83, resources.GetString("TextBox83.ToolTip"))
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label97.Name = "Label97"
        Me.ToolTip1.SetToolTip(Me.Label97, resources.GetString("Label97.ToolTip"))
        '
        'TextBox84
        '
        resources.ApplyResources(Me.TextBox84, "TextBox84")
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.TextBox84, resources.GetString("TextBox84.ToolTip"))
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label99.Name = "Label99"
        Me.ToolTip1.SetToolTip(Me.Label99, resources.GetString("Label99.ToolTip"))
        '
        'LinkLabel32
        '
        resources.ApplyResources(Me.LinkLabel32, "LinkLabel32")
        Me.LinkLabel32.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel32.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel32.ForeColor = System.Drawing.Color.White
        Me.LinkLabel32.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel32.LinkColor = System.Drawing.Color.White
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.LinkLabel32.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel32, resources.GetString("LinkLabel32.ToolTip"))
        Me.LinkLabel32.UseCompatibleTextRendering = True
        Me.LinkLabel32.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox85
        '
        resources.ApplyResources(Me.TextBox85, "TextBox85")
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Tag = "SPT,97"
        Me.ToolTip1.SetToolTip(Me.TextBox85, resources.GetString("TextBox85.ToolTip"))
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label100.Name = "Label100"
        Me.ToolTip1.SetToolTip(Me.Label100, resources.GetString("Label100.ToolTip"))
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label101.Name = "Label101"
        Me.ToolTip1.SetToolTip(Me.Label101, resources.GetString("Label101.ToolTip"))
        '
        'LinkLabel33
        '
        resources.ApplyResources(Me.LinkLabel33, "LinkLabel33")
        Me.LinkLabel33.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel33.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel33.ForeColor = System.Drawing.Color.White
        Me.LinkLabel33.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel33.LinkColor = System.Drawing.Color.White
        Me.LinkLabel33.Name = "LinkLabel33"
        Me.LinkLabel33.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel33, resources.GetString("LinkLabel33.ToolTip"))
        Me.LinkLabel33.UseCompatibleTextRendering = True
        Me.LinkLabel33.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox88
        '
        resources.ApplyResources(Me.TextBox88, "TextBox88")
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Tag = "SPT,69"
        Me.ToolTip1.SetToolTip(Me.TextBox88, resources.GetString("TextBox88.ToolTip"))
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label102.Name = "Label102"
        Me.ToolTip1.SetToolTip(Me.Label102, resources.GetString("Label102.ToolTip"))
        '
        'TextBox89
        '
        resources.ApplyResources(Me.TextBox89, "TextBox89")
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Tag = "SPT,65"
        Me.ToolTip1.SetToolTip(Me.TextBox89, resources.GetString("TextBox89.ToolTip"))
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label103.Name = "Label103"
        Me.ToolTip1.SetToolTip(Me.Label103, resources.GetString("Label103.ToolTip"))
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label104.Name = "Label104"
        Me.ToolTip1.SetToolTip(Me.Label104, resources.GetString("Label104.ToolTip"))
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label105.Name = "Label105"
        Me.ToolTip1.SetToolTip(Me.Label105, resources.GetString("Label105.ToolTip"))
        '
        'TextBox90
        '
        resources.ApplyResources(Me.TextBox90, "TextBox90")
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Tag = "NoRefresh|SPT,52"
        Me.ToolTip1.SetToolTip(Me.TextBox90, resources.GetString("TextBox90.ToolTip"))
        '
        'LinkLabel34
        '
        resources.ApplyResources(Me.LinkLabel34, "LinkLabel34")
        Me.LinkLabel34.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel34.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel34.ForeColor = System.Drawing.Color.White
        Me.LinkLabel34.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel34.LinkColor = System.Drawing.Color.White
        Me.LinkLabel34.Name = "LinkLabel34"
        Me.LinkLabel34.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel34, resources.GetString("LinkLabel34.ToolTip"))
        Me.LinkLabel34.UseCompatibleTextRendering = True
        Me.LinkLabel34.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel35
        '
        resources.ApplyResources(Me.LinkLabel35, "LinkLabel35")
        Me.LinkLabel35.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel35.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel35.ForeColor = System.Drawing.Color.White
        Me.LinkLabel35.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel35.LinkColor = System.Drawing.Color.White
        Me.LinkLabel35.Name = "LinkLabel35"
        Me.LinkLabel35.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel35, resources.GetString("LinkLabel35.ToolTip"))
        Me.LinkLabel35.UseCompatibleTextRendering = True
        Me.LinkLabel35.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label136
        '
        resources.ApplyResources(Me.Label136, "Label136")
        Me.Label136.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label136.Name = "Label136"
        Me.ToolTip1.SetToolTip(Me.Label136, resources.GetString("Label136.ToolTip"))
        '
        'Label137
        '
        resources.ApplyResources(Me.Label137, "Label137")
        Me.Label137.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label137.Name = "Label137"
        Me.ToolTip1.SetToolTip(Me.Label137, resources.GetString("Label137.ToolTip"))
        '
        'Label138
        '
        resources.ApplyResources(Me.Label138, "Label138")
        Me.Label138.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label138.Name = "Label138"
        Me.ToolTip1.SetToolTip(Me.Label138, resources.GetString("Label138.ToolTip"))
        '
        'Label139
        '
        resources.ApplyResources(Me.Label139, "Label139")
        Me.Label139.BackColor = System.Drawing.Color.Black
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.ForeColor = System.Drawing.Color.Lime
        Me.Label139.Name = "Label139"
        Me.Label139.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.Label139, resources.GetString("Label139.ToolTip"))
        '
        'Label140
        '
        resources.ApplyResources(Me.Label140, "Label140")
        Me.Label140.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label140.Name = "Label140"
        Me.ToolTip1.SetToolTip(Me.Label140, resources.GetString("Label140.ToolTip"))
        '
        'Label141
        '
        resources.ApplyResources(Me.Label141, "Label141")
        Me.Label141.BackColor = System.Drawing.Color.Black
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.ForeColor = System.Drawing.Color.Lime
        Me.Label141.Name = "Label141"
        Me.Label141.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.Label141, resources.GetString("Label141.ToolTip"))
        '
        'Label142
        '
        resources.ApplyResources(Me.Label142, "Label142")
        Me.Label142.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label142.Name = "Label142"
        Me.ToolTip1.SetToolTip(Me.Label142, resources.GetString("Label142.ToolTip"))
        '
        'Label143
        '
        resources.ApplyResources(Me.Label143, "Label143")
        Me.Label143.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label143.Name = "Label143"
        Me.ToolTip1.SetToolTip(Me.Label143, resources.GetString("Label143.ToolTip"))
        '
        'Label144
        '
        resources.ApplyResources(Me.Label144, "Label144")
        Me.Label144.BackColor = System.Drawing.Color.Black
        Me.Label144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label144.ForeColor = System.Drawing.Color.Lime
        Me.Label144.Name = "Label144"
        Me.Label144.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.Label144, resources.GetString("Label144.ToolTip"))
        '
        'TextBox111
        '
        resources.ApplyResources(Me.TextBox111, "TextBox111")
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Tag = "SPT,49"
        Me.ToolTip1.SetToolTip(Me.TextBox111, resources.GetString("TextBox111.ToolTip"))
        '
        'TextBox112
        '
        resources.ApplyResources(Me.TextBox112, "TextBox112")
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Tag = "SPT,50"
        Me.ToolTip1.SetToolTip(Me.TextBox112, resources.GetString("TextBox112.ToolTip"))
        '
        'TextBox113
        '
        resources.ApplyResources(Me.TextBox113, "TextBox113")
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Tag = "SPT,81"
        Me.ToolTip1.SetToolTip(Me.TextBox113, resources.GetString("TextBox113.ToolTip"))
        '
        'Label145
        '
        resources.ApplyResources(Me.Label145, "Label145")
        Me.Label145.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label145.Name = "Label145"
        Me.ToolTip1.SetToolTip(Me.Label145, resources.GetString("Label145.ToolTip"))
        '
        'Label146
        '
        resources.ApplyResources(Me.Label146, "Label146")
        Me.Label146.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label146.Name = "Label146"
        Me.ToolTip1.SetToolTip(Me.Label146, resources.GetString("Label146.ToolTip"))
        '
        'TextBox114
        '
        resources.ApplyResources(Me.TextBox114, "TextBox114")
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Tag = "SPT,112"
        Me.ToolTip1.SetToolTip(Me.TextBox114, resources.GetString("TextBox114.ToolTip"))
        '
        'LinkLabel45
        '
        resources.ApplyResources(Me.LinkLabel45, "LinkLabel45")
        Me.LinkLabel45.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel45.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel45.ForeColor = System.Drawing.Color.White
        Me.LinkLabel45.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel45.LinkColor = System.Drawing.Color.White
        Me.LinkLabel45.Name = "LinkLabel45"
        Me.LinkLabel45.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel45, resources.GetString("LinkLabel45.ToolTip"))
        Me.LinkLabel45.UseCompatibleTextRendering = True
        Me.LinkLabel45.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label147
        '
        resources.ApplyResources(Me.Label147, "Label147")
        Me.Label147.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label147.Name = "Label147"
        Me.ToolTip1.SetToolTip(Me.Label147, resources.GetString("Label147.ToolTip"))
        '
        'Label148
        '
        resources.ApplyResources(Me.Label148, "Label148")
        Me.Label148.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label148.Name = "Label148"
        Me.ToolTip1.SetToolTip(Me.Label148, resources.GetString("Label148.ToolTip"))
        '
        'TextBox115
        '
        resources.ApplyResources(Me.TextBox115, "TextBox115")
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Tag = "SPT,105"
        Me.ToolTip1.SetToolTip(Me.TextBox115, resources.GetString("TextBox115.ToolTip"))
        '
        'LinkLabel46
        '
        resources.ApplyResources(Me.LinkLabel46, "LinkLabel46")
        Me.LinkLabel46.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel46.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel46.ForeColor = System.Drawing.Color.White
        Me.LinkLabel46.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel46.LinkColor = System.Drawing.Color.White
        Me.LinkLabel46.Name = "LinkLabel46"
        Me.LinkLabel46.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel46, resources.GetString("LinkLabel46.ToolTip"))
        Me.LinkLabel46.UseCompatibleTextRendering = True
        Me.LinkLabel46.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label149
        '
        resources.ApplyResources(Me.Label149, "Label149")
        Me.Label149.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label149.Name = "Label149"
        Me.ToolTip1.SetToolTip(Me.Label149, resources.GetString("Label149.ToolTip"))
        '
        'Label150
        '
        resources.ApplyResources(Me.Label150, "Label150")
        Me.Label150.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label150.Name = "Label150"
        Me.ToolTip1.SetToolTip(Me.Label150, resources.GetString("Label150.ToolTip"))
        '
        'Label151
        '
        resources.ApplyResources(Me.Label151, "Label151")
        Me.Label151.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label151.Name = "Label151"
        Me.ToolTip1.SetToolTip(Me.Label151, resources.GetString("Label151.ToolTip"))
        '
        'TextBox116
        '
        resources.ApplyResources(Me.TextBox116, "TextBox116")
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Tag = "SPT,104"
        Me.ToolTip1.SetToolTip(Me.TextBox116, resources.GetString("TextBox116.ToolTip"))
        '
        'TextBox117
        '
        resources.ApplyResources(Me.TextBox117, "TextBox117")
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Tag = "SPT,103"
        Me.ToolTip1.SetToolTip(Me.TextBox117, resources.GetString("TextBox117.ToolTip"))
        '
        'TextBox118
        '
        resources.ApplyResources(Me.TextBox118, "TextBox118")
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Tag = "SPT,102"
        Me.ToolTip1.SetToolTip(Me.TextBox118, resources.GetString("TextBox118.ToolTip"))
        '
        'TextBox119
        '
        resources.ApplyResources(Me.TextBox119, "TextBox119")
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.TextBox119, resources.GetString("TextBox119.ToolTip"))
        '
        'LinkLabel47
        '
        resources.ApplyResources(Me.LinkLabel47, "LinkLabel47")
        Me.LinkLabel47.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel47.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel47.ForeColor = System.Drawing.Color.White
        Me.LinkLabel47.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel47.LinkColor = System.Drawing.Color.White
        Me.LinkLabel47.Name = "LinkLabel47"
        Me.LinkLabel47.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel47, resources.GetString("LinkLabel47.ToolTip"))
        Me.LinkLabel47.UseCompatibleTextRendering = True
        Me.LinkLabel47.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox120
        '
        resources.ApplyResources(Me.TextBox120, "TextBox120")
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Tag = "SPT,77"
        Me.ToolTip1.SetToolTip(Me.TextBox120, resources.GetString("TextBox120.ToolTip"))
        '
        'Label152
        '
        resources.ApplyResources(Me.Label152, "Label152")
        Me.Label152.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label152.Name = "Label152"
        Me.ToolTip1.SetToolTip(Me.Label152, resources.GetString("Label152.ToolTip"))
        '
        'LinkLabel48
        '
        resources.ApplyResources(Me.LinkLabel48, "LinkLabel48")
        Me.LinkLabel48.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel48.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel48.ForeColor = System.Drawing.Color.White
        Me.LinkLabel48.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel48.LinkColor = System.Drawing.Color.White
        Me.LinkLabel48.Name = "LinkLabel48"
        Me.LinkLabel48.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel48, resources.GetString("LinkLabel48.ToolTip"))
        Me.LinkLabel48.UseCompatibleTextRendering = True
        Me.LinkLabel48.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox121
        '
        resources.ApplyResources(Me.TextBox121, "TextBox121")
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Tag = "SPT,96"
        Me.ToolTip1.SetToolTip(Me.TextBox121, resources.GetString("TextBox121.ToolTip"))
        '
        'Label153
        '
        resources.ApplyResources(Me.Label153, "Label153")
        Me.Label153.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label153.Name = "Label153"
        Me.ToolTip1.SetToolTip(Me.Label153, resources.GetString("Label153.ToolTip"))
        '
        'Label154
        '
        resources.ApplyResources(Me.Label154, "Label154")
        Me.Label154.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label154.Name = "Label154"
        Me.ToolTip1.SetToolTip(Me.Label154, resources.GetString("Label154.ToolTip"))
        '
        'LinkLabel49
        '
        resources.ApplyResources(Me.LinkLabel49, "LinkLabel49")
        Me.LinkLabel49.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel49.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel49.ForeColor = System.Drawing.Color.White
        Me.LinkLabel49.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel49.LinkColor = System.Drawing.Color.White
        Me.LinkLabel49.Name = "LinkLabel49"
        Me.LinkLabel49.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel49, resources.GetString("LinkLabel49.ToolTip"))
        Me.LinkLabel49.UseCompatibleTextRendering = True
        Me.LinkLabel49.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox122
        '
        resources.ApplyResources(Me.TextBox122, "TextBox122")
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Tag = "SPT,68"
        Me.ToolTip1.SetToolTip(Me.TextBox122, resources.GetString("TextBox122.ToolTip"))
        '
        'Label155
        '
        resources.ApplyResources(Me.Label155, "Label155")
        Me.Label155.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label155.Name = "Label155"
        Me.ToolTip1.SetToolTip(Me.Label155, resources.GetString("Label155.ToolTip"))
        '
        'TextBox123
        '
        resources.ApplyResources(Me.TextBox123, "TextBox123")
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Tag = "SPT,64"
        Me.ToolTip1.SetToolTip(Me.TextBox123, resources.GetString("TextBox123.ToolTip"))
        '
        'Label156
        '
        resources.ApplyResources(Me.Label156, "Label156")
        Me.Label156.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label156.Name = "Label156"
        Me.ToolTip1.SetToolTip(Me.Label156, resources.GetString("Label156.ToolTip"))
        '
        'TextBox124
        '
        resources.ApplyResources(Me.TextBox124, "TextBox124")
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Tag = "SPT,80"
        Me.ToolTip1.SetToolTip(Me.TextBox124, resources.GetString("TextBox124.ToolTip"))
        '
        'Label157
        '
        resources.ApplyResources(Me.Label157, "Label157")
        Me.Label157.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label157.Name = "Label157"
        Me.ToolTip1.SetToolTip(Me.Label157, resources.GetString("Label157.ToolTip"))
        '
        'TextBox125
        '
        resources.ApplyResources(Me.TextBox125, "TextBox125")
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Tag = "SPT,76"
        Me.ToolTip1.SetToolTip(Me.TextBox125, resources.GetString("TextBox125.ToolTip"))
        '
        'Label158
        '
        resources.ApplyResources(Me.Label158, "Label158")
        Me.Label158.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label158.Name = "Label158"
        Me.ToolTip1.SetToolTip(Me.Label158, resources.GetString("Label158.ToolTip"))
        '
        'TextBox126
        '
        resources.ApplyResources(Me.TextBox126, "TextBox126")
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.TextBox126, resources.GetString("TextBox126.ToolTip"))
        '
        'Label159
        '
        resources.ApplyResources(Me.Label159, "Label159")
        Me.Label159.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label159.Name = "Label159"
        Me.ToolTip1.SetToolTip(Me.Label159, resources.GetString("Label159.ToolTip"))
        '
        'LinkLabel50
        '
        resources.ApplyResources(Me.LinkLabel50, "LinkLabel50")
        Me.LinkLabel50.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel50.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel50.ForeColor = System.Drawing.Color.White
        Me.LinkLabel50.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel50.LinkColor = System.Drawing.Color.White
        Me.LinkLabel50.Name = "LinkLabel50"
        Me.LinkLabel50.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel50, resources.GetString("LinkLabel50.ToolTip"))
        Me.LinkLabel50.UseCompatibleTextRendering = True
        Me.LinkLabel50.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox127
        '
        resources.ApplyResources(Me.TextBox127, "TextBox127")
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Tag = "SPT,97"
        Me.ToolTip1.SetToolTip(Me.TextBox127, resources.GetString("TextBox127.ToolTip"))
        '
        'Label160
        '
        resources.ApplyResources(Me.Label160, "Label160")
        Me.Label160.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label160.Name = "Label160"
        Me.ToolTip1.SetToolTip(Me.Label160, resources.GetString("Label160.ToolTip"))
        '
        'Label161
        '
        resources.ApplyResources(Me.Label161, "Label161")
        Me.Label161.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label161.Name = "Label161"
        Me.ToolTip1.SetToolTip(Me.Label161, resources.GetString("Label161.ToolTip"))
        '
        'LinkLabel51
        '
        resources.ApplyResources(Me.LinkLabel51, "LinkLabel51")
        Me.LinkLabel51.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel51.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel51.ForeColor = System.Drawing.Color.White
        Me.LinkLabel51.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel51.LinkColor = System.Drawing.Color.White
        Me.LinkLabel51.Name = "LinkLabel51"
        Me.LinkLabel51.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel51, resources.GetString("LinkLabel51.ToolTip"))
        Me.LinkLabel51.UseCompatibleTextRendering = True
        Me.LinkLabel51.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox128
        '
        resources.ApplyResources(Me.TextBox128, "TextBox128")
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Tag = "SPT,69"
        Me.ToolTip1.SetToolTip(Me.TextBox128, resources.GetString("TextBox128.ToolTip"))
        '
        'Label162
        '
        resources.ApplyResources(Me.Label162, "Label162")
        Me.Label162.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label162.Name = "Label162"
        Me.ToolTip1.SetToolTip(Me.Label162, resources.GetString("Label162.ToolTip"))
        '
        'TextBox129
        '
        resources.ApplyResources(Me.TextBox129, "TextBox129")
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Tag = "SPT,65"
        Me.ToolTip1.SetToolTip(Me.TextBox129, resources.GetString("TextBox129.ToolTip"))
        '
        'Label163
        '
        resources.ApplyResources(Me.Label163, "Label163")
        Me.Label163.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label163.Name = "Label163"
        Me.ToolTip1.SetToolTip(Me.Label163, resources.GetString("Label163.ToolTip"))
        '
        'Label164
        '
        resources.ApplyResources(Me.Label164, "Label164")
        Me.Label164.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label164.Name = "Label164"
        Me.ToolTip1.SetToolTip(Me.Label164, resources.GetString("Label164.ToolTip"))
        '
        'Label165
        '
        resources.ApplyResources(Me.Label165, "Label165")
        Me.Label165.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label165.Name = "Label165"
        Me.ToolTip1.SetToolTip(Me.Label165, resources.GetString("Label165.ToolTip"))
        '
        'TextBox130
        '
        resources.ApplyResources(Me.TextBox130, "TextBox130")
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Tag = "NoRefresh|SPT,52"
        Me.ToolTip1.SetToolTip(Me.TextBox130, resources.GetString("TextBox130.ToolTip"))
        '
        'LinkLabel52
        '
        resources.ApplyResources(Me.LinkLabel52, "LinkLabel52")
        Me.LinkLabel52.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel52.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel52.ForeColor = System.Drawing.Color.White
        Me.LinkLabel52.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel52.LinkColor = System.Drawing.Color.White
        Me.LinkLabel52.Name = "LinkLabel52"
        Me.LinkLabel52.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel52, resources.GetString("LinkLabel52.ToolTip"))
        Me.LinkLabel52.UseCompatibleTextRendering = True
        Me.LinkLabel52.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel53
        '
        resources.ApplyResources(Me.LinkLabel53, "LinkLabel53")
        Me.LinkLabel53.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel53.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel53.ForeColor = System.Drawing.Color.White
        Me.LinkLabel53.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel53.LinkColor = System.Drawing.Color.White
        Me.LinkLabel53.Name = "LinkLabel53"
        Me.LinkLabel53.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel53, resources.GetString("LinkLabel53.ToolTip"))
        Me.LinkLabel53.UseCompatibleTextRendering = True
        Me.LinkLabel53.VisitedLinkColor = System.Drawing.Color.White
        '
        'tabStartUp
        '
        resources.ApplyResources(Me.tabStartUp, "tabStartUp")
        Me.tabStartUp.BackColor = System.Drawing.SystemColors.Control
        Me.tabStartUp.Controls.Add(Me.LinkLabelVHZ)
        Me.tabStartUp.Controls.Add(Me.uiVoltsHzTimeLimiter)
        Me.tabStartUp.Controls.Add(Me.uiVoltsHzLowLimiter)
        Me.tabStartUp.Controls.Add(Me.uiVoltsHzHighLimiter)
        Me.tabStartUp.Controls.Add(Me.TextBox86)
        Me.tabStartUp.Controls.Add(Me.TextBox87)
        Me.tabStartUp.Controls.Add(Me.TextBox30)
        Me.tabStartUp.Controls.Add(Me.TextBox31)
        Me.tabStartUp.Controls.Add(Me.uiSlope)
        Me.tabStartUp.Controls.Add(Me.uiCornerFrequency)
        Me.tabStartUp.Controls.Add(Me.lblVHzTimeLimiter)
        Me.tabStartUp.Controls.Add(Me.lblVHzLowLimiter)
        Me.tabStartUp.Controls.Add(Me.lblVHzHighLimiter)
        Me.tabStartUp.Controls.Add(Me.LinkLabel16)
        Me.tabStartUp.Controls.Add(Me.tabSoftStartParams)
        Me.tabStartUp.Controls.Add(Me.Label40)
        Me.tabStartUp.Controls.Add(Me.Label98)
        Me.tabStartUp.Controls.Add(Me.Label38)
        Me.tabStartUp.Controls.Add(Me.Label39)
        Me.tabStartUp.Controls.Add(Me.LinkLabel15)
        Me.tabStartUp.Controls.Add(Me.lblSlope)
        Me.tabStartUp.Controls.Add(Me.lblCornerFrequency)
        Me.tabStartUp.Controls.Add(Me.LinkLabelUF)
        Me.tabStartUp.Controls.Add(Me.LinkLabel13)
        Me.tabStartUp.Controls.Add(Me.GroupBox1)
        Me.tabStartUp.Name = "tabStartUp"
        Me.ToolTip1.SetToolTip(Me.tabStartUp, resources.GetString("tabStartUp.ToolTip"))
        '
        'LinkLabelVHZ
        '
        resources.ApplyResources(Me.LinkLabelVHZ, "LinkLabelVHZ")
        Me.LinkLabelVHZ.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelVHZ.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelVHZ.ForeColor = System.Drawing.Color.White
        Me.LinkLabelVHZ.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelVHZ.LinkColor = System.Drawing.Color.White
        Me.LinkLabelVHZ.Name = "LinkLabelVHZ"
        Me.LinkLabelVHZ.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelVHZ, resources.GetString("LinkLabelVHZ.ToolTip"))
        Me.LinkLabelVHZ.UseCompatibleTextRendering = True
        Me.LinkLabelVHZ.VisitedLinkColor = System.Drawing.Color.White
        '
        'uiVoltsHzTimeLimiter
        '
        resources.ApplyResources(Me.uiVoltsHzTimeLimiter, "uiVoltsHzTimeLimiter")
        Me.uiVoltsHzTimeLimiter.Name = "uiVoltsHzTimeLimiter"
        Me.uiVoltsHzTimeLimiter.Tag = "STP,26"
        Me.ToolTip1.SetToolTip(Me.uiVoltsHzTimeLimiter, resources.GetString("uiVoltsHzTimeLimiter.ToolTip"))
        '
        'uiVoltsHzLowLimiter
        '
        resources.ApplyResources(Me.uiVoltsHzLowLimiter, "uiVoltsHzLowLimiter")
        Me.uiVoltsHzLowLimiter.Name = "uiVoltsHzLowLimiter"
        Me.uiVoltsHzLowLimiter.Tag = "STP,25"
        Me.ToolTip1.SetToolTip(Me.uiVoltsHzLowLimiter, resources.GetString("uiVoltsHzLowLimiter.ToolTip"))
        '
        'uiVoltsHzHighLimiter
        '
        resources.ApplyResources(Me.uiVoltsHzHighLimiter, "uiVoltsHzHighLimiter")
        Me.uiVoltsHzHighLimiter.Name = "uiVoltsHzHighLimiter"
        Me.uiVoltsHzHighLimiter.Tag = "STP,24"
        Me.ToolTip1.SetToolTip(Me.uiVoltsHzHighLimiter, resources.GetString("uiVoltsHzHighLimiter.ToolTip"))
        '
        'TextBox86
        '
        resources.ApplyResources(Me.TextBox86, "TextBox86")
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Tag = "CFG,60"
        Me.ToolTip1.SetToolTip(Me.TextBox86, resources.GetString("TextBox86.ToolTip"))
        '
        'TextBox87
        '
        resources.ApplyResources(Me.TextBox87, "TextBox87")
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Tag = "CFG,61"
        Me.ToolTip1.SetToolTip(Me.TextBox87, resources.GetString("TextBox87.ToolTip"))
        '
        'TextBox30
        '
        resources.ApplyResources(Me.TextBox30, "TextBox30")
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Tag = "STP,28"
        Me.ToolTip1.SetToolTip(Me.TextBox30, resources.GetString("TextBox30.ToolTip"))
        '
        'TextBox31
        '
        resources.ApplyResources(Me.TextBox31, "TextBox31")
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Tag = "STP,27"
        Me.ToolTip1.SetToolTip(Me.TextBox31, resources.GetString("TextBox31.ToolTip"))
        '
        'uiSlope
        '
        resources.ApplyResources(Me.uiSlope, "uiSlope")
        Me.uiSlope.Name = "uiSlope"
        Me.uiSlope.Tag = "STP,34"
        Me.ToolTip1.SetToolTip(Me.uiSlope, resources.GetString("uiSlope.ToolTip"))
        '
        'uiCornerFrequency
        '
        resources.ApplyResources(Me.uiCornerFrequency, "uiCornerFrequency")
        Me.uiCornerFrequency.Name = "uiCornerFrequency"
        Me.uiCornerFrequency.Tag = "STP,23"
        Me.ToolTip1.SetToolTip(Me.uiCornerFrequency, resources.GetString("uiCornerFrequency.ToolTip"))
        '
        'lblVHzTimeLimiter
        '
        resources.ApplyResources(Me.lblVHzTimeLimiter, "lblVHzTimeLimiter")
        Me.lblVHzTimeLimiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVHzTimeLimiter.Name = "lblVHzTimeLimiter"
        Me.ToolTip1.SetToolTip(Me.lblVHzTimeLimiter, resources.GetString("lblVHzTimeLimiter.ToolTip"))
        '
        'lblVHzLowLimiter
        '
        resources.ApplyResources(Me.lblVHzLowLimiter, "lblVHzLowLimiter")
        Me.lblVHzLowLimiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVHzLowLimiter.Name = "lblVHzLowLimiter"
        Me.ToolTip1.SetToolTip(Me.lblVHzLowLimiter, resources.GetString("lblVHzLowLimiter.ToolTip"))
        '
        'lblVHzHighLimiter
        '
        resources.ApplyResources(Me.lblVHzHighLimiter, "lblVHzHighLimiter")
        Me.lblVHzHighLimiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVHzHighLimiter.Name = "lblVHzHighLimiter"
        Me.ToolTip1.SetToolTip(Me.lblVHzHighLimiter, resources.GetString("lblVHzHighLimiter.ToolTip"))
        '
        'LinkLabel16
        '
        resources.ApplyResources(Me.LinkLabel16, "LinkLabel16")
        Me.LinkLabel16.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel16.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel16.ForeColor = System.Drawing.Color.White
        Me.LinkLabel16.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel16.LinkColor = System.Drawing.Color.White
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.LinkLabel16.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel16, resources.GetString("LinkLabel16.ToolTip"))
        Me.LinkLabel16.UseCompatibleTextRendering = True
        Me.LinkLabel16.VisitedLinkColor = System.Drawing.Color.White
        '
        'tabSoftStartParams
        '
        resources.ApplyResources(Me.tabSoftStartParams, "tabSoftStartParams")
        Me.tabSoftStartParams.Controls.Add(Me.TabPage1)
        Me.tabSoftStartParams.Controls.Add(Me.TabPage2)
        Me.tabSoftStartParams.Name = "tabSoftStartParams"
        Me.tabSoftStartParams.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.tabSoftStartParams, resources.GetString("tabSoftStartParams.ToolTip"))
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.TextBox27)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        '
        'TextBox27
        '
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Tag = "STP,22"
        Me.ToolTip1.SetToolTip(Me.TextBox27, resources.GetString("TextBox27.ToolTip"))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label35.Name = "Label35"
        Me.ToolTip1.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "STP,21"
        Me.ToolTip1.SetToolTip(Me.TextBox13, resources.GetString("TextBox13.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.TextBox32)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.TextBox33)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Name = "TabPage2"
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        '
        'TextBox32
        '
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Tag = "STP,82"
        Me.ToolTip1.SetToolTip(Me.TextBox32, resources.GetString("TextBox32.ToolTip"))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label41.Name = "Label41"
        Me.ToolTip1.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
        '
        'TextBox33
        '
        resources.ApplyResources(Me.TextBox33, "TextBox33")
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Tag = "STP,81"
        Me.ToolTip1.SetToolTip(Me.TextBox33, resources.GetString("TextBox33.ToolTip"))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label42.Name = "Label42"
        Me.ToolTip1.SetToolTip(Me.Label42, resources.GetString("Label42.ToolTip"))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label40.Name = "Label40"
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label98.Name = "Label98"
        Me.ToolTip1.SetToolTip(Me.Label98, resources.GetString("Label98.ToolTip"))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label38.Name = "Label38"
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label39.Name = "Label39"
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'LinkLabel15
        '
        resources.ApplyResources(Me.LinkLabel15, "LinkLabel15")
        Me.LinkLabel15.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel15.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel15.ForeColor = System.Drawing.Color.White
        Me.LinkLabel15.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel15.LinkColor = System.Drawing.Color.White
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.LinkLabel15.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel15, resources.GetString("LinkLabel15.ToolTip"))
        Me.LinkLabel15.UseCompatibleTextRendering = True
        Me.LinkLabel15.VisitedLinkColor = System.Drawing.Color.White
        '
        'lblSlope
        '
        resources.ApplyResources(Me.lblSlope, "lblSlope")
        Me.lblSlope.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSlope.Name = "lblSlope"
        Me.ToolTip1.SetToolTip(Me.lblSlope, resources.GetString("lblSlope.ToolTip"))
        '
        'lblCornerFrequency
        '
        resources.ApplyResources(Me.lblCornerFrequency, "lblCornerFrequency")
        Me.lblCornerFrequency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCornerFrequency.Name = "lblCornerFrequency"
        Me.ToolTip1.SetToolTip(Me.lblCornerFrequency, resources.GetString("lblCornerFrequency.ToolTip"))
        '
        'LinkLabelUF
        '
        resources.ApplyResources(Me.LinkLabelUF, "LinkLabelUF")
        Me.LinkLabelUF.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelUF.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelUF.ForeColor = System.Drawing.Color.White
        Me.LinkLabelUF.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelUF.LinkColor = System.Drawing.Color.White
        Me.LinkLabelUF.Name = "LinkLabelUF"
        Me.LinkLabelUF.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelUF, resources.GetString("LinkLabelUF.ToolTip"))
        Me.LinkLabelUF.UseCompatibleTextRendering = True
        Me.LinkLabelUF.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel13
        '
        resources.ApplyResources(Me.LinkLabel13, "LinkLabel13")
        Me.LinkLabel13.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel13.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel13.ForeColor = System.Drawing.Color.White
        Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel13.LinkColor = System.Drawing.Color.White
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel13, resources.GetString("LinkLabel13.ToolTip"))
        Me.LinkLabel13.UseCompatibleTextRendering = True
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.White
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'tabVar_PF
        '
        resources.ApplyResources(Me.tabVar_PF, "tabVar_PF")
        Me.tabVar_PF.BackColor = System.Drawing.SystemColors.Control
        Me.tabVar_PF.Controls.Add(Me.chkPFPre2Enable)
        Me.tabVar_PF.Controls.Add(Me.chkVARPre2Enable)
        Me.tabVar_PF.Controls.Add(Me.chkPFPre1Enable)
        Me.tabVar_PF.Controls.Add(Me.chkVARPre1Enable)
        Me.tabVar_PF.Controls.Add(Me.txtPFPre2Rate)
        Me.tabVar_PF.Controls.Add(Me.txtPFPre1Rate)
        Me.tabVar_PF.Controls.Add(Me.txtVARPre2Rate)
        Me.tabVar_PF.Controls.Add(Me.txtVARPre1Rate)
        Me.tabVar_PF.Controls.Add(Me.Label407)
        Me.tabVar_PF.Controls.Add(Me.Label406)
        Me.tabVar_PF.Controls.Add(Me.Label106)
        Me.tabVar_PF.Controls.Add(Me.Label107)
        Me.tabVar_PF.Controls.Add(Me.Label36)
        Me.tabVar_PF.Controls.Add(Me.TextBox28)
        Me.tabVar_PF.Controls.Add(Me.TextBox15)
        Me.tabVar_PF.Controls.Add(Me.TextBox16)
        Me.tabVar_PF.Controls.Add(Me.TextBox17)
        Me.tabVar_PF.Controls.Add(Me.TextBox18)
        Me.tabVar_PF.Controls.Add(Me.TextBox19)
        Me.tabVar_PF.Controls.Add(Me.TextBox20)
        Me.tabVar_PF.Controls.Add(Me.TextBox21)
        Me.tabVar_PF.Controls.Add(Me.TextBox22)
        Me.tabVar_PF.Controls.Add(Me.TextBox23)
        Me.tabVar_PF.Controls.Add(Me.TextBox24)
        Me.tabVar_PF.Controls.Add(Me.TextBox25)
        Me.tabVar_PF.Controls.Add(Me.TextBox26)
        Me.tabVar_PF.Controls.Add(Me.TextBox14)
        Me.tabVar_PF.Controls.Add(Me.linklabelActivePower)
        Me.tabVar_PF.Controls.Add(Me.Label19)
        Me.tabVar_PF.Controls.Add(Me.LinkLabelPF2)
        Me.tabVar_PF.Controls.Add(Me.Label20)
        Me.tabVar_PF.Controls.Add(Me.Label21)
        Me.tabVar_PF.Controls.Add(Me.LinkLabelPF)
        Me.tabVar_PF.Controls.Add(Me.Label22)
        Me.tabVar_PF.Controls.Add(Me.Label23)
        Me.tabVar_PF.Controls.Add(Me.Label24)
        Me.tabVar_PF.Controls.Add(Me.Label25)
        Me.tabVar_PF.Controls.Add(Me.Label26)
        Me.tabVar_PF.Controls.Add(Me.Label27)
        Me.tabVar_PF.Controls.Add(Me.LinkLabelVAR2)
        Me.tabVar_PF.Controls.Add(Me.Label28)
        Me.tabVar_PF.Controls.Add(Me.Label29)
        Me.tabVar_PF.Controls.Add(Me.LinkLabelVAR)
        Me.tabVar_PF.Controls.Add(Me.Label30)
        Me.tabVar_PF.Controls.Add(Me.Label31)
        Me.tabVar_PF.Controls.Add(Me.Label32)
        Me.tabVar_PF.Controls.Add(Me.Label33)
        Me.tabVar_PF.Controls.Add(Me.Label34)
        Me.tabVar_PF.Controls.Add(Me.Label18)
        Me.tabVar_PF.Controls.Add(Me.LinkLabel11)
        Me.tabVar_PF.Controls.Add(Me.LinkLabel12)
        Me.tabVar_PF.Controls.Add(Me.CustomComboBox8)
        Me.tabVar_PF.Controls.Add(Me.CustomComboBox7)
        Me.tabVar_PF.Controls.Add(Me.CustomComboBox6)
        Me.tabVar_PF.Controls.Add(Me.CustomComboBox5)
        Me.tabVar_PF.Name = "tabVar_PF"
        Me.ToolTip1.SetToolTip(Me.tabVar_PF, resources.GetString("tabVar_PF.ToolTip"))
        '
        'chkPFPre2Enable
        '
        resources.ApplyResources(Me.chkPFPre2Enable, "chkPFPre2Enable")
        Me.chkPFPre2Enable.Checked = True
        Me.chkPFPre2Enable.CheckedValueRefreshed = False
        Me.chkPFPre2Enable.CheckedValueRefreshedEnable = True
        Me.chkPFPre2Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPFPre2Enable.Name = "chkPFPre2Enable"
        Me.chkPFPre2Enable.PrintDescription = ""
        Me.chkPFPre2Enable.Tag = "SPT,27"
        Me.ToolTip1.SetToolTip(Me.chkPFPre2Enable, resources.GetString("chkPFPre2Enable.ToolTip"))
        Me.chkPFPre2Enable.UseVisualStyleBackColor = True
        '
        'chkVARPre2Enable
        '
        resources.ApplyResources(Me.chkVARPre2Enable, "chkVARPre2Enable")
        Me.chkVARPre2Enable.Checked = True
        Me.chkVARPre2Enable.CheckedValueRefreshed = False
        Me.chkVARPre2Enable.CheckedValueRefreshedEnable = True
        Me.chkVARPre2Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVARPre2Enable.Name = "chkVARPre2Enable"
        Me.chkVARPre2Enable.PrintDescription = ""
        Me.chkVARPre2Enable.Tag = "SPT,25"
        Me.ToolTip1.SetToolTip(Me.chkVARPre2Enable, resources.GetString("chkVARPre2Enable.ToolTip"))
        Me.chkVARPre2Enable.UseVisualStyleBackColor = True
        '
        'chkPFPre1Enable
        '
        resources.ApplyResources(Me.chkPFPre1Enable, "chkPFPre1Enable")
        Me.chkPFPre1Enable.Checked = True
        Me.chkPFPre1Enable.CheckedValueRefreshed = False
        Me.chkPFPre1Enable.CheckedValueRefreshedEnable = True
        Me.chkPFPre1Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPFPre1Enable.Name = "chkPFPre1Enable"
        Me.chkPFPre1Enable.PrintDescription = ""
        Me.chkPFPre1Enable.Tag = "SPT,26"
        Me.ToolTip1.SetToolTip(Me.chkPFPre1Enable, resources.GetString("chkPFPre1Enable.ToolTip"))
        Me.chkPFPre1Enable.UseVisualStyleBackColor = True
        '
        'chkVARPre1Enable
        '
        resources.ApplyResources(Me.chkVARPre1Enable, "chkVARPre1Enable")
        Me.chkVARPre1Enable.Checked = True
        Me.chkVARPre1Enable.CheckedValueRefreshed = False
        Me.chkVARPre1Enable.CheckedValueRefreshedEnable = True
        Me.chkVARPre1Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVARPre1Enable.Name = "chkVARPre1Enable"
        Me.chkVARPre1Enable.PrintDescription = ""
        Me.chkVARPre1Enable.Tag = "SPT,24"
        Me.ToolTip1.SetToolTip(Me.chkVARPre1Enable, resources.GetString("chkVARPre1Enable.ToolTip"))
        Me.chkVARPre1Enable.UseVisualStyleBackColor = True
        '
        'txtPFPre2Rate
        '
        resources.ApplyResources(Me.txtPFPre2Rate, "txtPFPre2Rate")
        Me.txtPFPre2Rate.Name = "txtPFPre2Rate"
        Me.txtPFPre2Rate.Tag = "SPT,146"
        Me.ToolTip1.SetToolTip(Me.txtPFPre2Rate, resources.GetString("txtPFPre2Rate.ToolTip"))
        '
        'txtPFPre1Rate
        '
        resources.ApplyResources(Me.txtPFPre1Rate, "txtPFPre1Rate")
        Me.txtPFPre1Rate.Name = "txtPFPre1Rate"
        Me.txtPFPre1Rate.Tag = "SPT,145"
        Me.ToolTip1.SetToolTip(Me.txtPFPre1Rate, resources.GetString("txtPFPre1Rate.ToolTip"))
        '
        'txtVARPre2Rate
        '
        resources.ApplyResources(Me.txtVARPre2Rate, "txtVARPre2Rate")
        Me.txtVARPre2Rate.Name = "txtVARPre2Rate"
        Me.txtVARPre2Rate.Tag = "SPT,144"
        Me.ToolTip1.SetToolTip(Me.txtVARPre2Rate, resources.GetString("txtVARPre2Rate.ToolTip"))
        '
        'txtVARPre1Rate
        '
        resources.ApplyResources(Me.txtVARPre1Rate, "txtVARPre1Rate")
        Me.txtVARPre1Rate.Name = "txtVARPre1Rate"
        Me.txtVARPre1Rate.Tag = "SPT,143"
        Me.ToolTip1.SetToolTip(Me.txtVARPre1Rate, resources.GetString("txtVARPre1Rate.ToolTip"))
        '
        'Label407
        '
        resources.ApplyResources(Me.Label407, "Label407")
        Me.Label407.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label407.Name = "Label407"
        Me.ToolTip1.SetToolTip(Me.Label407, resources.GetString("Label407.ToolTip"))
        '
        'Label406
        '
        resources.ApplyResources(Me.Label406, "Label406")
        Me.Label406.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label406.Name = "Label406"
        Me.ToolTip1.SetToolTip(Me.Label406, resources.GetString("Label406.ToolTip"))
        '
        'Label106
        '
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.BackColor = System.Drawing.Color.Black
        Me.Label106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label106.ForeColor = System.Drawing.Color.Lime
        Me.Label106.Name = "Label106"
        Me.Label106.Tag = "SPT,54"
        Me.ToolTip1.SetToolTip(Me.Label106, resources.GetString("Label106.ToolTip"))
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.BackColor = System.Drawing.Color.Black
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.ForeColor = System.Drawing.Color.Lime
        Me.Label107.Name = "Label107"
        Me.Label107.Tag = "SPT,53"
        Me.ToolTip1.SetToolTip(Me.Label107, resources.GetString("Label107.ToolTip"))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label36.Name = "Label36"
        Me.ToolTip1.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        '
        'TextBox28
        '
        resources.ApplyResources(Me.TextBox28, "TextBox28")
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Tag = "STP,37"
        Me.ToolTip1.SetToolTip(Me.TextBox28, resources.GetString("TextBox28.ToolTip"))
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "SPT,99"
        Me.ToolTip1.SetToolTip(Me.TextBox15, resources.GetString("TextBox15.ToolTip"))
        '
        'TextBox16
        '
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "SPT,71"
        Me.ToolTip1.SetToolTip(Me.TextBox16, resources.GetString("TextBox16.ToolTip"))
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "SPT,67"
        Me.ToolTip1.SetToolTip(Me.TextBox17, resources.GetString("TextBox17.ToolTip"))
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "SPT,79"
        Me.ToolTip1.SetToolTip(Me.TextBox18, resources.GetString("TextBox18.ToolTip"))
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "SPT,83"
        Me.ToolTip1.SetToolTip(Me.TextBox19, resources.GetString("TextBox19.ToolTip"))
        '
        'TextBox20
        '
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "SPT,54"
        Me.ToolTip1.SetToolTip(Me.TextBox20, resources.GetString("TextBox20.ToolTip"))
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "SPT,98"
        Me.ToolTip1.SetToolTip(Me.TextBox21, resources.GetString("TextBox21.ToolTip"))
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "SPT,70"
        Me.ToolTip1.SetToolTip(Me.TextBox22, resources.GetString("TextBox22.ToolTip"))
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Tag = "SPT,66"
        Me.ToolTip1.SetToolTip(Me.TextBox23, resources.GetString("TextBox23.ToolTip"))
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Tag = "SPT,82"
        Me.ToolTip1.SetToolTip(Me.TextBox24, resources.GetString("TextBox24.ToolTip"))
        '
        'TextBox25
        '
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Tag = "SPT,78"
        Me.ToolTip1.SetToolTip(Me.TextBox25, resources.GetString("TextBox25.ToolTip"))
        '
        'TextBox26
        '
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "SPT,53"
        Me.ToolTip1.SetToolTip(Me.TextBox26, resources.GetString("TextBox26.ToolTip"))
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "STP,29"
        Me.ToolTip1.SetToolTip(Me.TextBox14, resources.GetString("TextBox14.ToolTip"))
        '
        'linklabelActivePower
        '
        resources.ApplyResources(Me.linklabelActivePower, "linklabelActivePower")
        Me.linklabelActivePower.ActiveLinkColor = System.Drawing.Color.White
        Me.linklabelActivePower.BackColor = System.Drawing.Color.RoyalBlue
        Me.linklabelActivePower.ForeColor = System.Drawing.Color.White
        Me.linklabelActivePower.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linklabelActivePower.LinkColor = System.Drawing.Color.White
        Me.linklabelActivePower.Name = "linklabelActivePower"
        Me.linklabelActivePower.TabStop = True
        Me.ToolTip1.SetToolTip(Me.linklabelActivePower, resources.GetString("linklabelActivePower.ToolTip"))
        Me.linklabelActivePower.UseCompatibleTextRendering = True
        Me.linklabelActivePower.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'LinkLabelPF2
        '
        resources.ApplyResources(Me.LinkLabelPF2, "LinkLabelPF2")
        Me.LinkLabelPF2.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelPF2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelPF2.ForeColor = System.Drawing.Color.White
        Me.LinkLabelPF2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelPF2.LinkColor = System.Drawing.Color.White
        Me.LinkLabelPF2.Name = "LinkLabelPF2"
        Me.LinkLabelPF2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelPF2, resources.GetString("LinkLabelPF2.ToolTip"))
        Me.LinkLabelPF2.UseCompatibleTextRendering = True
        Me.LinkLabelPF2.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Name = "Label20"
        Me.ToolTip1.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Name = "Label21"
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'LinkLabelPF
        '
        resources.ApplyResources(Me.LinkLabelPF, "LinkLabelPF")
        Me.LinkLabelPF.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelPF.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelPF.ForeColor = System.Drawing.Color.White
        Me.LinkLabelPF.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelPF.LinkColor = System.Drawing.Color.White
        Me.LinkLabelPF.Name = "LinkLabelPF"
        Me.LinkLabelPF.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelPF, resources.GetString("LinkLabelPF.ToolTip"))
        Me.LinkLabelPF.UseCompatibleTextRendering = True
        Me.LinkLabelPF.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Name = "Label26"
        Me.ToolTip1.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Name = "Label27"
        Me.ToolTip1.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'LinkLabelVAR2
        '
        resources.ApplyResources(Me.LinkLabelVAR2, "LinkLabelVAR2")
        Me.LinkLabelVAR2.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelVAR2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelVAR2.ForeColor = System.Drawing.Color.White
        Me.LinkLabelVAR2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelVAR2.LinkColor = System.Drawing.Color.White
        Me.LinkLabelVAR2.Name = "LinkLabelVAR2"
        Me.LinkLabelVAR2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelVAR2, resources.GetString("LinkLabelVAR2.ToolTip"))
        Me.LinkLabelVAR2.UseCompatibleTextRendering = True
        Me.LinkLabelVAR2.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Name = "Label28"
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'LinkLabelVAR
        '
        resources.ApplyResources(Me.LinkLabelVAR, "LinkLabelVAR")
        Me.LinkLabelVAR.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabelVAR.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabelVAR.ForeColor = System.Drawing.Color.White
        Me.LinkLabelVAR.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelVAR.LinkColor = System.Drawing.Color.White
        Me.LinkLabelVAR.Name = "LinkLabelVAR"
        Me.LinkLabelVAR.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelVAR, resources.GetString("LinkLabelVAR.ToolTip"))
        Me.LinkLabelVAR.UseCompatibleTextRendering = True
        Me.LinkLabelVAR.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label31.Name = "Label31"
        Me.ToolTip1.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label32.Name = "Label32"
        Me.ToolTip1.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label33.Name = "Label33"
        Me.ToolTip1.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label34.Name = "Label34"
        Me.ToolTip1.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'LinkLabel11
        '
        resources.ApplyResources(Me.LinkLabel11, "LinkLabel11")
        Me.LinkLabel11.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel11.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel11.ForeColor = System.Drawing.Color.White
        Me.LinkLabel11.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel11.LinkColor = System.Drawing.Color.White
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel11, resources.GetString("LinkLabel11.ToolTip"))
        Me.LinkLabel11.UseCompatibleTextRendering = True
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel12
        '
        resources.ApplyResources(Me.LinkLabel12, "LinkLabel12")
        Me.LinkLabel12.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel12.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel12.ForeColor = System.Drawing.Color.White
        Me.LinkLabel12.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel12.LinkColor = System.Drawing.Color.White
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel12, resources.GetString("LinkLabel12.ToolTip"))
        Me.LinkLabel12.UseCompatibleTextRendering = True
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.White
        '
        'CustomComboBox8
        '
        resources.ApplyResources(Me.CustomComboBox8, "CustomComboBox8")
        Me.CustomComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox8.Items.AddRange(New Object() {resources.GetString("CustomComboBox8.Items"), resources.GetString("CustomComboBox8.Items1")})
        Me.CustomComboBox8.Name = "CustomComboBox8"
        Me.CustomComboBox8.PreviousValue = Nothing
        Me.CustomComboBox8.PrintDescription = ""
        Me.CustomComboBox8.SelectedIndexRefreshed = False
        Me.CustomComboBox8.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox8.Tag = "SPT,8"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox8, resources.GetString("CustomComboBox8.ToolTip"))
        '
        'CustomComboBox7
        '
        resources.ApplyResources(Me.CustomComboBox7, "CustomComboBox7")
        Me.CustomComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox7.Items.AddRange(New Object() {resources.GetString("CustomComboBox7.Items"), resources.GetString("CustomComboBox7.Items1")})
        Me.CustomComboBox7.Name = "CustomComboBox7"
        Me.CustomComboBox7.PreviousValue = Nothing
        Me.CustomComboBox7.PrintDescription = ""
        Me.CustomComboBox7.SelectedIndexRefreshed = False
        Me.CustomComboBox7.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox7.Tag = "SPT,4"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox7, resources.GetString("CustomComboBox7.ToolTip"))
        '
        'CustomComboBox6
        '
        resources.ApplyResources(Me.CustomComboBox6, "CustomComboBox6")
        Me.CustomComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox6.Items.AddRange(New Object() {resources.GetString("CustomComboBox6.Items"), resources.GetString("CustomComboBox6.Items1")})
        Me.CustomComboBox6.Name = "CustomComboBox6"
        Me.CustomComboBox6.PreviousValue = Nothing
        Me.CustomComboBox6.PrintDescription = ""
        Me.CustomComboBox6.SelectedIndexRefreshed = False
        Me.CustomComboBox6.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox6.Tag = "SPT,7"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox6, resources.GetString("CustomComboBox6.ToolTip"))
        '
        'CustomComboBox5
        '
        resources.ApplyResources(Me.CustomComboBox5, "CustomComboBox5")
        Me.CustomComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox5.Items.AddRange(New Object() {resources.GetString("CustomComboBox5.Items"), resources.GetString("CustomComboBox5.Items1")})
        Me.CustomComboBox5.Name = "CustomComboBox5"
        Me.CustomComboBox5.PreviousValue = Nothing
        Me.CustomComboBox5.PrintDescription = ""
        Me.CustomComboBox5.SelectedIndexRefreshed = False
        Me.CustomComboBox5.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox5.Tag = "SPT,3"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox5, resources.GetString("CustomComboBox5.ToolTip"))
        '
        'tabAVR_FCR
        '
        resources.ApplyResources(Me.tabAVR_FCR, "tabAVR_FCR")
        Me.tabAVR_FCR.BackColor = System.Drawing.SystemColors.Control
        Me.tabAVR_FCR.Controls.Add(Me.txtAVRPre2Rate)
        Me.tabAVR_FCR.Controls.Add(Me.chkFVRPre2Enable)
        Me.tabAVR_FCR.Controls.Add(Me.chkFCRPre2Enable)
        Me.tabAVR_FCR.Controls.Add(Me.chkAVRPre2Enable)
        Me.tabAVR_FCR.Controls.Add(Me.chkFVRPre1Enable)
        Me.tabAVR_FCR.Controls.Add(Me.chkFCRPre1Enable)
        Me.tabAVR_FCR.Controls.Add(Me.chkAVRPre1Enable)
        Me.tabAVR_FCR.Controls.Add(Me.Label117)
        Me.tabAVR_FCR.Controls.Add(Me.txtFVRPre2Rate)
        Me.tabAVR_FCR.Controls.Add(Me.txtFCRPre2Rate)
        Me.tabAVR_FCR.Controls.Add(Me.txtFVRPre1Rate)
        Me.tabAVR_FCR.Controls.Add(Me.txtFCRPre1Rate)
        Me.tabAVR_FCR.Controls.Add(Me.txtAVRPre1Rate)
        Me.tabAVR_FCR.Controls.Add(Me.Label166)
        Me.tabAVR_FCR.Controls.Add(Me.Label167)
        Me.tabAVR_FCR.Controls.Add(Me.Label168)
        Me.tabAVR_FCR.Controls.Add(Me.Label169)
        Me.tabAVR_FCR.Controls.Add(Me.Label170)
        Me.tabAVR_FCR.Controls.Add(Me.Label171)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox29)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox2)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox70)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox40)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox39)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox38)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox37)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox36)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox35)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox34)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox1)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox7)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox9)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox10)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox11)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox12)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox6)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox5)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox4)
        Me.tabAVR_FCR.Controls.Add(Me.TextBox8)
        Me.tabAVR_FCR.Controls.Add(Me.Label49)
        Me.tabAVR_FCR.Controls.Add(Me.Label48)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox10)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel9)
        Me.tabAVR_FCR.Controls.Add(Me.Label47)
        Me.tabAVR_FCR.Controls.Add(Me.Label46)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox9)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel8)
        Me.tabAVR_FCR.Controls.Add(Me.Label45)
        Me.tabAVR_FCR.Controls.Add(Me.Label44)
        Me.tabAVR_FCR.Controls.Add(Me.Label43)
        Me.tabAVR_FCR.Controls.Add(Me.Label37)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel7)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox4)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox3)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox2)
        Me.tabAVR_FCR.Controls.Add(Me.CustomComboBox1)
        Me.tabAVR_FCR.Controls.Add(Me.Label1)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel4)
        Me.tabAVR_FCR.Controls.Add(Me.Label9)
        Me.tabAVR_FCR.Controls.Add(Me.Label10)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel5)
        Me.tabAVR_FCR.Controls.Add(Me.Label11)
        Me.tabAVR_FCR.Controls.Add(Me.Label13)
        Me.tabAVR_FCR.Controls.Add(Me.Label14)
        Me.tabAVR_FCR.Controls.Add(Me.Label15)
        Me.tabAVR_FCR.Controls.Add(Me.Label16)
        Me.tabAVR_FCR.Controls.Add(Me.Label7)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel3)
        Me.tabAVR_FCR.Controls.Add(Me.Label8)
        Me.tabAVR_FCR.Controls.Add(Me.Label6)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel2)
        Me.tabAVR_FCR.Controls.Add(Me.Label5)
        Me.tabAVR_FCR.Controls.Add(Me.Label4)
        Me.tabAVR_FCR.Controls.Add(Me.Label3)
        Me.tabAVR_FCR.Controls.Add(Me.Label2)
        Me.tabAVR_FCR.Controls.Add(Me.Label12)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel1)
        Me.tabAVR_FCR.Controls.Add(Me.LinkLabel6)
        Me.tabAVR_FCR.Name = "tabAVR_FCR"
        Me.ToolTip1.SetToolTip(Me.tabAVR_FCR, resources.GetString("tabAVR_FCR.ToolTip"))
        '
        'txtAVRPre2Rate
        '
        resources.ApplyResources(Me.txtAVRPre2Rate, "txtAVRPre2Rate")
        Me.txtAVRPre2Rate.Name = "txtAVRPre2Rate"
        Me.txtAVRPre2Rate.Tag = "SPT,142"
        Me.ToolTip1.SetToolTip(Me.txtAVRPre2Rate, resources.GetString("txtAVRPre2Rate.ToolTip"))
        '
        'chkFVRPre2Enable
        '
        resources.ApplyResources(Me.chkFVRPre2Enable, "chkFVRPre2Enable")
        Me.chkFVRPre2Enable.Checked = True
        Me.chkFVRPre2Enable.CheckedValueRefreshed = False
        Me.chkFVRPre2Enable.CheckedValueRefreshedEnable = True
        Me.chkFVRPre2Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFVRPre2Enable.Name = "chkFVRPre2Enable"
        Me.chkFVRPre2Enable.PrintDescription = ""
        Me.chkFVRPre2Enable.Tag = "SPT,29"
        Me.ToolTip1.SetToolTip(Me.chkFVRPre2Enable, resources.GetString("chkFVRPre2Enable.ToolTip"))
        Me.chkFVRPre2Enable.UseVisualStyleBackColor = True
        '
        'chkFCRPre2Enable
        '
        resources.ApplyResources(Me.chkFCRPre2Enable, "chkFCRPre2Enable")
        Me.chkFCRPre2Enable.Checked = True
        Me.chkFCRPre2Enable.CheckedValueRefreshed = False
        Me.chkFCRPre2Enable.CheckedValueRefreshedEnable = True
        Me.chkFCRPre2Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFCRPre2Enable.Name = "chkFCRPre2Enable"
        Me.chkFCRPre2Enable.PrintDescription = ""
        Me.chkFCRPre2Enable.Tag = "SPT,21"
        Me.ToolTip1.SetToolTip(Me.chkFCRPre2Enable, resources.GetString("chkFCRPre2Enable.ToolTip"))
        Me.chkFCRPre2Enable.UseVisualStyleBackColor = True
        '
        'chkAVRPre2Enable
        '
        resources.ApplyResources(Me.chkAVRPre2Enable, "chkAVRPre2Enable")
        Me.chkAVRPre2Enable.Checked = True
        Me.chkAVRPre2Enable.CheckedValueRefreshed = False
        Me.chkAVRPre2Enable.CheckedValueRefreshedEnable = True
        Me.chkAVRPre2Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAVRPre2Enable.Name = "chkAVRPre2Enable"
        Me.chkAVRPre2Enable.PrintDescription = ""
        Me.chkAVRPre2Enable.Tag = "SPT,23"
        Me.ToolTip1.SetToolTip(Me.chkAVRPre2Enable, resources.GetString("chkAVRPre2Enable.ToolTip"))
        Me.chkAVRPre2Enable.UseVisualStyleBackColor = True
        '
        'chkFVRPre1Enable
        '
        resources.ApplyResources(Me.chkFVRPre1Enable, "chkFVRPre1Enable")
        Me.chkFVRPre1Enable.Checked = True
        Me.chkFVRPre1Enable.CheckedValueRefreshed = False
        Me.chkFVRPre1Enable.CheckedValueRefreshedEnable = True
        Me.chkFVRPre1Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFVRPre1Enable.Name = "chkFVRPre1Enable"
        Me.chkFVRPre1Enable.PrintDescription = ""
        Me.chkFVRPre1Enable.Tag = "SPT,28"
        Me.ToolTip1.SetToolTip(Me.chkFVRPre1Enable, resources.GetString("chkFVRPre1Enable.ToolTip"))
        Me.chkFVRPre1Enable.UseVisualStyleBackColor = True
        '
        'chkFCRPre1Enable
        '
        resources.ApplyResources(Me.chkFCRPre1Enable, "chkFCRPre1Enable")
        Me.chkFCRPre1Enable.Checked = True
        Me.chkFCRPre1Enable.CheckedValueRefreshed = False
        Me.chkFCRPre1Enable.CheckedValueRefreshedEnable = True
        Me.chkFCRPre1Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFCRPre1Enable.Name = "chkFCRPre1Enable"
        Me.chkFCRPre1Enable.PrintDescription = ""
        Me.chkFCRPre1Enable.Tag = "SPT,20"
        Me.ToolTip1.SetToolTip(Me.chkFCRPre1Enable, resources.GetString("chkFCRPre1Enable.ToolTip"))
        Me.chkFCRPre1Enable.UseVisualStyleBackColor = True
        '
        'chkAVRPre1Enable
        '
        resources.ApplyResources(Me.chkAVRPre1Enable, "chkAVRPre1Enable")
        Me.chkAVRPre1Enable.Checked = True
        Me.chkAVRPre1Enable.CheckedValueRefreshed = False
        Me.chkAVRPre1Enable.CheckedValueRefreshedEnable = True
        Me.chkAVRPre1Enable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAVRPre1Enable.Name = "chkAVRPre1Enable"
        Me.chkAVRPre1Enable.PrintDescription = ""
        Me.chkAVRPre1Enable.Tag = "SPT,22"
        Me.ToolTip1.SetToolTip(Me.chkAVRPre1Enable, resources.GetString("chkAVRPre1Enable.ToolTip"))
        Me.chkAVRPre1Enable.UseVisualStyleBackColor = True
        '
        'Label117
        '
        resources.ApplyResources(Me.Label117, "Label117")
        Me.Label117.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label117.Name = "Label117"
        Me.ToolTip1.SetToolTip(Me.Label117, resources.GetString("Label117.ToolTip"))
        '
        'txtFVRPre2Rate
        '
        resources.ApplyResources(Me.txtFVRPre2Rate, "txtFVRPre2Rate")
        Me.txtFVRPre2Rate.Name = "txtFVRPre2Rate"
        Me.txtFVRPre2Rate.Tag = "SPT,148"
        Me.ToolTip1.SetToolTip(Me.txtFVRPre2Rate, resources.GetString("txtFVRPre2Rate.ToolTip"))
        '
        'txtFCRPre2Rate
        '
        resources.ApplyResources(Me.txtFCRPre2Rate, "txtFCRPre2Rate")
        Me.txtFCRPre2Rate.Name = "txtFCRPre2Rate"
        Me.txtFCRPre2Rate.Tag = "SPT,140"
        Me.ToolTip1.SetToolTip(Me.txtFCRPre2Rate, resources.GetString("txtFCRPre2Rate.ToolTip"))
        '
        'txtFVRPre1Rate
        '
        resources.ApplyResources(Me.txtFVRPre1Rate, "txtFVRPre1Rate")
        Me.txtFVRPre1Rate.Name = "txtFVRPre1Rate"
        Me.txtFVRPre1Rate.Tag = "SPT,147"
        Me.ToolTip1.SetToolTip(Me.txtFVRPre1Rate, resources.GetString("txtFVRPre1Rate.ToolTip"))
        '
        'txtFCRPre1Rate
        '
        resources.ApplyResources(Me.txtFCRPre1Rate, "txtFCRPre1Rate")
        Me.txtFCRPre1Rate.Name = "txtFCRPre1Rate"
        Me.txtFCRPre1Rate.Tag = "SPT,139"
        Me.ToolTip1.SetToolTip(Me.txtFCRPre1Rate, resources.GetString("txtFCRPre1Rate.ToolTip"))
        '
        'txtAVRPre1Rate
        '
        resources.ApplyResources(Me.txtAVRPre1Rate, "txtAVRPre1Rate")
        Me.txtAVRPre1Rate.Name = "txtAVRPre1Rate"
        Me.txtAVRPre1Rate.Tag = "SPT,141"
        Me.ToolTip1.SetToolTip(Me.txtAVRPre1Rate, resources.GetString("txtAVRPre1Rate.ToolTip"))
        '
        'Label166
        '
        resources.ApplyResources(Me.Label166, "Label166")
        Me.Label166.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label166.Name = "Label166"
        Me.ToolTip1.SetToolTip(Me.Label166, resources.GetString("Label166.ToolTip"))
        '
        'Label167
        '
        resources.ApplyResources(Me.Label167, "Label167")
        Me.Label167.BackColor = System.Drawing.Color.Black
        Me.Label167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label167.ForeColor = System.Drawing.Color.Lime
        Me.Label167.Name = "Label167"
        Me.Label167.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.Label167, resources.GetString("Label167.ToolTip"))
        '
        'Label168
        '
        resources.ApplyResources(Me.Label168, "Label168")
        Me.Label168.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label168.Name = "Label168"
        Me.ToolTip1.SetToolTip(Me.Label168, resources.GetString("Label168.ToolTip"))
        '
        'Label169
        '
        resources.ApplyResources(Me.Label169, "Label169")
        Me.Label169.BackColor = System.Drawing.Color.Black
        Me.Label169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label169.ForeColor = System.Drawing.Color.Lime
        Me.Label169.Name = "Label169"
        Me.Label169.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.Label169, resources.GetString("Label169.ToolTip"))
        '
        'Label170
        '
        resources.ApplyResources(Me.Label170, "Label170")
        Me.Label170.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label170.Name = "Label170"
        Me.ToolTip1.SetToolTip(Me.Label170, resources.GetString("Label170.ToolTip"))
        '
        'Label171
        '
        resources.ApplyResources(Me.Label171, "Label171")
        Me.Label171.BackColor = System.Drawing.Color.Black
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label171.ForeColor = System.Drawing.Color.Lime
        Me.Label171.Name = "Label171"
        Me.Label171.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.Label171, resources.GetString("Label171.ToolTip"))
        '
        'TextBox29
        '
        resources.ApplyResources(Me.TextBox29, "TextBox29")
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Tag = "SPT,49"
        Me.ToolTip1.SetToolTip(Me.TextBox29, resources.GetString("TextBox29.ToolTip"))
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "SPT,50"
        Me.ToolTip1.SetToolTip(Me.TextBox2, resources.GetString("TextBox2.ToolTip"))
        '
        'TextBox70
        '
        resources.ApplyResources(Me.TextBox70, "TextBox70")
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Tag = "SPT,81"
        Me.ToolTip1.SetToolTip(Me.TextBox70, resources.GetString("TextBox70.ToolTip"))
        '
        'TextBox40
        '
        resources.ApplyResources(Me.TextBox40, "TextBox40")
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Tag = "SPT,112"
        Me.ToolTip1.SetToolTip(Me.TextBox40, resources.GetString("TextBox40.ToolTip"))
        '
        'TextBox39
        '
        resources.ApplyResources(Me.TextBox39, "TextBox39")
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Tag = "SPT,105"
        Me.ToolTip1.SetToolTip(Me.TextBox39, resources.GetString("TextBox39.ToolTip"))
        '
        'TextBox38
        '
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "SPT,104"
        Me.ToolTip1.SetToolTip(Me.TextBox38, resources.GetString("TextBox38.ToolTip"))
        '
        'TextBox37
        '
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "SPT,103"
        Me.ToolTip1.SetToolTip(Me.TextBox37, resources.GetString("TextBox37.ToolTip"))
        '
        'TextBox36
        '
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "SPT,102"
        Me.ToolTip1.SetToolTip(Me.TextBox36, resources.GetString("TextBox36.ToolTip"))
        '
        'TextBox35
        '
        resources.ApplyResources(Me.TextBox35, "TextBox35")
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Tag = "SPT,101"
        Me.ToolTip1.SetToolTip(Me.TextBox35, resources.GetString("TextBox35.ToolTip"))
        '
        'TextBox34
        '
        resources.ApplyResources(Me.TextBox34, "TextBox34")
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Tag = "SPT,77"
        Me.ToolTip1.SetToolTip(Me.TextBox34, resources.GetString("TextBox34.ToolTip"))
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "SPT,96"
        Me.ToolTip1.SetToolTip(Me.TextBox1, resources.GetString("TextBox1.ToolTip"))
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "SPT,68"
        Me.ToolTip1.SetToolTip(Me.TextBox7, resources.GetString("TextBox7.ToolTip"))
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "SPT,64"
        Me.ToolTip1.SetToolTip(Me.TextBox9, resources.GetString("TextBox9.ToolTip"))
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "SPT,80"
        Me.ToolTip1.SetToolTip(Me.TextBox10, resources.GetString("TextBox10.ToolTip"))
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "SPT,76"
        Me.ToolTip1.SetToolTip(Me.TextBox11, resources.GetString("TextBox11.ToolTip"))
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "SPT,51"
        Me.ToolTip1.SetToolTip(Me.TextBox12, resources.GetString("TextBox12.ToolTip"))
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "SPT,97"
        Me.ToolTip1.SetToolTip(Me.TextBox6, resources.GetString("TextBox6.ToolTip"))
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "SPT,69"
        Me.ToolTip1.SetToolTip(Me.TextBox5, resources.GetString("TextBox5.ToolTip"))
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "SPT,65"
        Me.ToolTip1.SetToolTip(Me.TextBox4, resources.GetString("TextBox4.ToolTip"))
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "SPT,52"
        Me.ToolTip1.SetToolTip(Me.TextBox8, resources.GetString("TextBox8.ToolTip"))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label49.Name = "Label49"
        Me.ToolTip1.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label48.Name = "Label48"
        Me.ToolTip1.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        '
        'CustomComboBox10
        '
        resources.ApplyResources(Me.CustomComboBox10, "CustomComboBox10")
        Me.CustomComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox10.Items.AddRange(New Object() {resources.GetString("CustomComboBox10.Items"), resources.GetString("CustomComboBox10.Items1")})
        Me.CustomComboBox10.Name = "CustomComboBox10"
        Me.CustomComboBox10.PreviousValue = Nothing
        Me.CustomComboBox10.PrintDescription = ""
        Me.CustomComboBox10.SelectedIndexRefreshed = False
        Me.CustomComboBox10.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox10.Tag = "SPT,10"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox10, resources.GetString("CustomComboBox10.ToolTip"))
        '
        'LinkLabel9
        '
        resources.ApplyResources(Me.LinkLabel9, "LinkLabel9")
        Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel9.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel9.ForeColor = System.Drawing.Color.White
        Me.LinkLabel9.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel9.LinkColor = System.Drawing.Color.White
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel9, resources.GetString("LinkLabel9.ToolTip"))
        Me.LinkLabel9.UseCompatibleTextRendering = True
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label47.Name = "Label47"
        Me.ToolTip1.SetToolTip(Me.Label47, resources.GetString("Label47.ToolTip"))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label46.Name = "Label46"
        Me.ToolTip1.SetToolTip(Me.Label46, resources.GetString("Label46.ToolTip"))
        '
        'CustomComboBox9
        '
        resources.ApplyResources(Me.CustomComboBox9, "CustomComboBox9")
        Me.CustomComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox9.Items.AddRange(New Object() {resources.GetString("CustomComboBox9.Items"), resources.GetString("CustomComboBox9.Items1")})
        Me.CustomComboBox9.Name = "CustomComboBox9"
        Me.CustomComboBox9.PreviousValue = Nothing
        Me.CustomComboBox9.PrintDescription = ""
        Me.CustomComboBox9.SelectedIndexRefreshed = False
        Me.CustomComboBox9.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox9.Tag = "SPT,9"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox9, resources.GetString("CustomComboBox9.ToolTip"))
        '
        'LinkLabel8
        '
        resources.ApplyResources(Me.LinkLabel8, "LinkLabel8")
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel8.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel8.ForeColor = System.Drawing.Color.White
        Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel8.LinkColor = System.Drawing.Color.White
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel8, resources.GetString("LinkLabel8.ToolTip"))
        Me.LinkLabel8.UseCompatibleTextRendering = True
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label45.Name = "Label45"
        Me.ToolTip1.SetToolTip(Me.Label45, resources.GetString("Label45.ToolTip"))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label44.Name = "Label44"
        Me.ToolTip1.SetToolTip(Me.Label44, resources.GetString("Label44.ToolTip"))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label43.Name = "Label43"
        Me.ToolTip1.SetToolTip(Me.Label43, resources.GetString("Label43.ToolTip"))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label37.Name = "Label37"
        Me.ToolTip1.SetToolTip(Me.Label37, resources.GetString("Label37.ToolTip"))
        '
        'LinkLabel7
        '
        resources.ApplyResources(Me.LinkLabel7, "LinkLabel7")
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel7.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel7.ForeColor = System.Drawing.Color.White
        Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel7.LinkColor = System.Drawing.Color.White
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel7, resources.GetString("LinkLabel7.ToolTip"))
        Me.LinkLabel7.UseCompatibleTextRendering = True
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.White
        '
        'CustomComboBox4
        '
        resources.ApplyResources(Me.CustomComboBox4, "CustomComboBox4")
        Me.CustomComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox4.Items.AddRange(New Object() {resources.GetString("CustomComboBox4.Items"), resources.GetString("CustomComboBox4.Items1")})
        Me.CustomComboBox4.Name = "CustomComboBox4"
        Me.CustomComboBox4.PreviousValue = Nothing
        Me.CustomComboBox4.PrintDescription = ""
        Me.CustomComboBox4.SelectedIndexRefreshed = False
        Me.CustomComboBox4.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox4.Tag = "SPT,5"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox4, resources.GetString("CustomComboBox4.ToolTip"))
        '
        'CustomComboBox3
        '
        resources.ApplyResources(Me.CustomComboBox3, "CustomComboBox3")
        Me.CustomComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox3.Items.AddRange(New Object() {resources.GetString("CustomComboBox3.Items"), resources.GetString("CustomComboBox3.Items1")})
        Me.CustomComboBox3.Name = "CustomComboBox3"
        Me.CustomComboBox3.PreviousValue = Nothing
        Me.CustomComboBox3.PrintDescription = ""
        Me.CustomComboBox3.SelectedIndexRefreshed = False
        Me.CustomComboBox3.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox3.Tag = "SPT,1"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox3, resources.GetString("CustomComboBox3.ToolTip"))
        '
        'CustomComboBox2
        '
        resources.ApplyResources(Me.CustomComboBox2, "CustomComboBox2")
        Me.CustomComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox2.Items.AddRange(New Object() {resources.GetString("CustomComboBox2.Items"), resources.GetString("CustomComboBox2.Items1")})
        Me.CustomComboBox2.Name = "CustomComboBox2"
        Me.CustomComboBox2.PreviousValue = Nothing
        Me.CustomComboBox2.PrintDescription = ""
        Me.CustomComboBox2.SelectedIndexRefreshed = False
        Me.CustomComboBox2.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox2.Tag = "SPT,6"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox2, resources.GetString("CustomComboBox2.ToolTip"))
        '
        'CustomComboBox1
        '
        resources.ApplyResources(Me.CustomComboBox1, "CustomComboBox1")
        Me.CustomComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox1.Items.AddRange(New Object() {resources.GetString("CustomComboBox1.Items"), resources.GetString("CustomComboBox1.Items1")})
        Me.CustomComboBox1.Name = "CustomComboBox1"
        Me.CustomComboBox1.PreviousValue = Nothing
        Me.CustomComboBox1.PrintDescription = ""
        Me.CustomComboBox1.SelectedIndexRefreshed = False
        Me.CustomComboBox1.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox1.Tag = "SPT,2"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox1, resources.GetString("CustomComboBox1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'LinkLabel4
        '
        resources.ApplyResources(Me.LinkLabel4, "LinkLabel4")
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel4.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel4.ForeColor = System.Drawing.Color.White
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.LinkColor = System.Drawing.Color.White
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel4, resources.GetString("LinkLabel4.ToolTip"))
        Me.LinkLabel4.UseCompatibleTextRendering = True
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'LinkLabel5
        '
        resources.ApplyResources(Me.LinkLabel5, "LinkLabel5")
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel5.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel5.ForeColor = System.Drawing.Color.White
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.White
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel5, resources.GetString("LinkLabel5.ToolTip"))
        Me.LinkLabel5.UseCompatibleTextRendering = True
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel3.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel3.ForeColor = System.Drawing.Color.White
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.White
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, resources.GetString("LinkLabel3.ToolTip"))
        Me.LinkLabel3.UseCompatibleTextRendering = True
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel2.ForeColor = System.Drawing.Color.White
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, resources.GetString("LinkLabel2.ToolTip"))
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel6
        '
        resources.ApplyResources(Me.LinkLabel6, "LinkLabel6")
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel6.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel6.ForeColor = System.Drawing.Color.White
        Me.LinkLabel6.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel6.LinkColor = System.Drawing.Color.White
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel6, resources.GetString("LinkLabel6.ToolTip"))
        Me.LinkLabel6.UseCompatibleTextRendering = True
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.White
        '
        'tabMain
        '
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.Controls.Add(Me.tabAVR_FCR)
        Me.tabMain.Controls.Add(Me.tabVar_PF)
        Me.tabMain.Controls.Add(Me.tabStartUp)
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.tabMain, resources.GetString("tabMain.ToolTip"))
        '
        'CustomComboBox11
        '
        resources.ApplyResources(Me.CustomComboBox11, "CustomComboBox11")
        Me.CustomComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox11.Items.AddRange(New Object() {resources.GetString("CustomComboBox11.Items"), resources.GetString("CustomComboBox11.Items1")})
        Me.CustomComboBox11.Name = "CustomComboBox11"
        Me.CustomComboBox11.PreviousValue = Nothing
        Me.CustomComboBox11.PrintDescription = ""
        Me.CustomComboBox11.SelectedIndexRefreshed = False
        Me.CustomComboBox11.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox11.Tag = "SPT,5"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox11, resources.GetString("CustomComboBox11.ToolTip"))
        '
        'CustomComboBox12
        '
        resources.ApplyResources(Me.CustomComboBox12, "CustomComboBox12")
        Me.CustomComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox12.Items.AddRange(New Object() {resources.GetString("CustomComboBox12.Items"), resources.GetString("CustomComboBox12.Items1")})
        Me.CustomComboBox12.Name = "CustomComboBox12"
        Me.CustomComboBox12.PreviousValue = Nothing
        Me.CustomComboBox12.PrintDescription = ""
        Me.CustomComboBox12.SelectedIndexRefreshed = False
        Me.CustomComboBox12.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox12.Tag = "SPT,1"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox12, resources.GetString("CustomComboBox12.ToolTip"))
        '
        'CustomComboBox13
        '
        resources.ApplyResources(Me.CustomComboBox13, "CustomComboBox13")
        Me.CustomComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox13.Items.AddRange(New Object() {resources.GetString("CustomComboBox13.Items"), resources.GetString("CustomComboBox13.Items1")})
        Me.CustomComboBox13.Name = "CustomComboBox13"
        Me.CustomComboBox13.PreviousValue = Nothing
        Me.CustomComboBox13.PrintDescription = ""
        Me.CustomComboBox13.SelectedIndexRefreshed = False
        Me.CustomComboBox13.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox13.Tag = "SPT,6"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox13, resources.GetString("CustomComboBox13.ToolTip"))
        '
        'CustomComboBox14
        '
        resources.ApplyResources(Me.CustomComboBox14, "CustomComboBox14")
        Me.CustomComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox14.Items.AddRange(New Object() {resources.GetString("CustomComboBox14.Items"), resources.GetString("CustomComboBox14.Items1")})
        Me.CustomComboBox14.Name = "CustomComboBox14"
        Me.CustomComboBox14.PreviousValue = Nothing
        Me.CustomComboBox14.PrintDescription = ""
        Me.CustomComboBox14.SelectedIndexRefreshed = False
        Me.CustomComboBox14.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox14.Tag = "SPT,2"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox14, resources.GetString("CustomComboBox14.ToolTip"))
        '
        'CustomComboBox15
        '
        resources.ApplyResources(Me.CustomComboBox15, "CustomComboBox15")
        Me.CustomComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox15.Items.AddRange(New Object() {resources.GetString("CustomComboBox15.Items"), resources.GetString("CustomComboBox15.Items1")})
        Me.CustomComboBox15.Name = "CustomComboBox15"
        Me.CustomComboBox15.PreviousValue = Nothing
        Me.CustomComboBox15.PrintDescription = ""
        Me.CustomComboBox15.SelectedIndexRefreshed = False
        Me.CustomComboBox15.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox15.Tag = "SPT,5"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox15, resources.GetString("CustomComboBox15.ToolTip"))
        '
        'CustomComboBox16
        '
        resources.ApplyResources(Me.CustomComboBox16, "CustomComboBox16")
        Me.CustomComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox16.Items.AddRange(New Object() {resources.GetString("CustomComboBox16.Items"), resources.GetString("CustomComboBox16.Items1")})
        Me.CustomComboBox16.Name = "CustomComboBox16"
        Me.CustomComboBox16.PreviousValue = Nothing
        Me.CustomComboBox16.PrintDescription = ""
        Me.CustomComboBox16.SelectedIndexRefreshed = False
        Me.CustomComboBox16.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox16.Tag = "SPT,1"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox16, resources.GetString("CustomComboBox16.ToolTip"))
        '
        'CustomComboBox17
        '
        resources.ApplyResources(Me.CustomComboBox17, "CustomComboBox17")
        Me.CustomComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox17.Items.AddRange(New Object() {resources.GetString("CustomComboBox17.Items"), resources.GetString("CustomComboBox17.Items1")})
        Me.CustomComboBox17.Name = "CustomComboBox17"
        Me.CustomComboBox17.PreviousValue = Nothing
        Me.CustomComboBox17.PrintDescription = ""
        Me.CustomComboBox17.SelectedIndexRefreshed = False
        Me.CustomComboBox17.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox17.Tag = "SPT,6"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox17, resources.GetString("CustomComboBox17.ToolTip"))
        '
        'CustomComboBox18
        '
        resources.ApplyResources(Me.CustomComboBox18, "CustomComboBox18")
        Me.CustomComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox18.Items.AddRange(New Object() {resources.GetString("CustomComboBox18.Items"), resources.GetString("CustomComboBox18.Items1")})
        Me.CustomComboBox18.Name = "CustomComboBox18"
        Me.CustomComboBox18.PreviousValue = Nothing
        Me.CustomComboBox18.PrintDescription = ""
        Me.CustomComboBox18.SelectedIndexRefreshed = False
        Me.CustomComboBox18.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox18.Tag = "SPT,2"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox18, resources.GetString("CustomComboBox18.ToolTip"))
        '
        'CustomComboBox19
        '
        resources.ApplyResources(Me.CustomComboBox19, "CustomComboBox19")
        Me.CustomComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox19.Items.AddRange(New Object() {resources.GetString("CustomComboBox19.Items"), resources.GetString("CustomComboBox19.Items1")})
        Me.CustomComboBox19.Name = "CustomComboBox19"
        Me.CustomComboBox19.PreviousValue = Nothing
        Me.CustomComboBox19.PrintDescription = ""
        Me.CustomComboBox19.SelectedIndexRefreshed = False
        Me.CustomComboBox19.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox19.Tag = "SPT,10"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox19, resources.GetString("CustomComboBox19.ToolTip"))
        '
        'CustomComboBox20
        '
        resources.ApplyResources(Me.CustomComboBox20, "CustomComboBox20")
        Me.CustomComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox20.Items.AddRange(New Object() {resources.GetString("CustomComboBox20.Items"), resources.GetString("CustomComboBox20.Items1")})
        Me.CustomComboBox20.Name = "CustomComboBox20"
        Me.CustomComboBox20.PreviousValue = Nothing
        Me.CustomComboBox20.PrintDescription = ""
        Me.CustomComboBox20.SelectedIndexRefreshed = False
        Me.CustomComboBox20.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox20.Tag = "SPT,9"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox20, resources.GetString("CustomComboBox20.ToolTip"))
        '
        'CustomComboBox21
        '
        resources.ApplyResources(Me.CustomComboBox21, "CustomComboBox21")
        Me.CustomComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox21.Items.AddRange(New Object() {resources.GetString("CustomComboBox21.Items"), resources.GetString("CustomComboBox21.Items1")})
        Me.CustomComboBox21.Name = "CustomComboBox21"
        Me.CustomComboBox21.PreviousValue = Nothing
        Me.CustomComboBox21.PrintDescription = ""
        Me.CustomComboBox21.SelectedIndexRefreshed = False
        Me.CustomComboBox21.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox21.Tag = "SPT,5"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox21, resources.GetString("CustomComboBox21.ToolTip"))
        '
        'CustomComboBox22
        '
        resources.ApplyResources(Me.CustomComboBox22, "CustomComboBox22")
        Me.CustomComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox22.Items.AddRange(New Object() {resources.GetString("CustomComboBox22.Items"), resources.GetString("CustomComboBox22.Items1")})
        Me.CustomComboBox22.Name = "CustomComboBox22"
        Me.CustomComboBox22.PreviousValue = Nothing
        Me.CustomComboBox22.PrintDescription = ""
        Me.CustomComboBox22.SelectedIndexRefreshed = False
        Me.CustomComboBox22.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox22.Tag = "SPT,1"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox22, resources.GetString("CustomComboBox22.ToolTip"))
        '
        'CustomComboBox23
        '
        resources.ApplyResources(Me.CustomComboBox23, "CustomComboBox23")
        Me.CustomComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox23.Items.AddRange(New Object() {resources.GetString("CustomComboBox23.Items"), resources.GetString("CustomComboBox23.Items1")})
        Me.CustomComboBox23.Name = "CustomComboBox23"
        Me.CustomComboBox23.PreviousValue = Nothing
        Me.CustomComboBox23.PrintDescription = ""
        Me.CustomComboBox23.SelectedIndexRefreshed = False
        Me.CustomComboBox23.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox23.Tag = "SPT,6"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox23, resources.GetString("CustomComboBox23.ToolTip"))
        '
        'CustomComboBox24
        '
        resources.ApplyResources(Me.CustomComboBox24, "CustomComboBox24")
        Me.CustomComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox24.Items.AddRange(New Object() {resources.GetString("CustomComboBox24.Items"), resources.GetString("CustomComboBox24.Items1")})
        Me.CustomComboBox24.Name = "CustomComboBox24"
        Me.CustomComboBox24.PreviousValue = Nothing
        Me.CustomComboBox24.PrintDescription = ""
        Me.CustomComboBox24.SelectedIndexRefreshed = True
        Me.CustomComboBox24.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox24.Tag = "SPT,2"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox24, resources.GetString("CustomComboBox24.ToolTip"))
        '
        'CustomComboBox31
        '
        resources.ApplyResources(Me.CustomComboBox31, "CustomComboBox31")
        Me.CustomComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox31.Items.AddRange(New Object() {resources.GetString("CustomComboBox31.Items"), resources.GetString("CustomComboBox31.Items1")})
        Me.CustomComboBox31.Name = "CustomComboBox31"
        Me.CustomComboBox31.PreviousValue = Nothing
        Me.CustomComboBox31.PrintDescription = ""
        Me.CustomComboBox31.SelectedIndexRefreshed = False
        Me.CustomComboBox31.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox31.Tag = "SPT,10"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox31, resources.GetString("CustomComboBox31.ToolTip"))
        '
        'CustomComboBox32
        '
        resources.ApplyResources(Me.CustomComboBox32, "CustomComboBox32")
        Me.CustomComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox32.Items.AddRange(New Object() {resources.GetString("CustomComboBox32.Items"), resources.GetString("CustomComboBox32.Items1")})
        Me.CustomComboBox32.Name = "CustomComboBox32"
        Me.CustomComboBox32.PreviousValue = Nothing
        Me.CustomComboBox32.PrintDescription = ""
        Me.CustomComboBox32.SelectedIndexRefreshed = False
        Me.CustomComboBox32.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox32.Tag = "SPT,9"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox32, resources.GetString("CustomComboBox32.ToolTip"))
        '
        'CustomComboBox33
        '
        resources.ApplyResources(Me.CustomComboBox33, "CustomComboBox33")
        Me.CustomComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox33.Items.AddRange(New Object() {resources.GetString("CustomComboBox33.Items"), resources.GetString("CustomComboBox33.Items1")})
        Me.CustomComboBox33.Name = "CustomComboBox33"
        Me.CustomComboBox33.PreviousValue = Nothing
        Me.CustomComboBox33.PrintDescription = ""
        Me.CustomComboBox33.SelectedIndexRefreshed = False
        Me.CustomComboBox33.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox33.Tag = "SPT,5"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox33, resources.GetString("CustomComboBox33.ToolTip"))
        '
        'CustomComboBox34
        '
        resources.ApplyResources(Me.CustomComboBox34, "CustomComboBox34")
        Me.CustomComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox34.Items.AddRange(New Object() {resources.GetString("CustomComboBox34.Items"), resources.GetString("CustomComboBox34.Items1")})
        Me.CustomComboBox34.Name = "CustomComboBox34"
        Me.CustomComboBox34.PreviousValue = Nothing
        Me.CustomComboBox34.PrintDescription = ""
        Me.CustomComboBox34.SelectedIndexRefreshed = False
        Me.CustomComboBox34.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox34.Tag = "SPT,1"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox34, resources.GetString("CustomComboBox34.ToolTip"))
        '
        'CustomComboBox35
        '
        resources.ApplyResources(Me.CustomComboBox35, "CustomComboBox35")
        Me.CustomComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox35.Items.AddRange(New Object() {resources.GetString("CustomComboBox35.Items"), resources.GetString("CustomComboBox35.Items1")})
        Me.CustomComboBox35.Name = "CustomComboBox35"
        Me.CustomComboBox35.PreviousValue = Nothing
        Me.CustomComboBox35.PrintDescription = ""
        Me.CustomComboBox35.SelectedIndexRefreshed = False
        Me.CustomComboBox35.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox35.Tag = "SPT,6"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox35, resources.GetString("CustomComboBox35.ToolTip"))
        '
        'CustomComboBox36
        '
        resources.ApplyResources(Me.CustomComboBox36, "CustomComboBox36")
        Me.CustomComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox36.Items.AddRange(New Object() {resources.GetString("CustomComboBox36.Items"), resources.GetString("CustomComboBox36.Items1")})
        Me.CustomComboBox36.Name = "CustomComboBox36"
        Me.CustomComboBox36.PreviousValue = Nothing
        Me.CustomComboBox36.PrintDescription = ""
        Me.CustomComboBox36.SelectedIndexRefreshed = True
        Me.CustomComboBox36.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox36.Tag = "SPT,2"
        Me.ToolTip1.SetToolTip(Me.CustomComboBox36, resources.GetString("CustomComboBox36.ToolTip"))
        '
        'SettingsAdjustForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = False
        Me.Name = "SettingsAdjustForm"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.tabStartUp.ResumeLayout(False)
        Me.tabStartUp.PerformLayout()
        Me.tabSoftStartParams.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabVar_PF.ResumeLayout(False)
        Me.tabVar_PF.PerformLayout()
        Me.tabAVR_FCR.ResumeLayout(False)
        Me.tabAVR_FCR.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
