Partial Class Form2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.uiUelStyle = New CalnoVex.CustomComboBox()
        Me.uiOelStyle = New CalnoVex.CustomComboBox()
        Me.chkSCL = New CalnoVex.CustomCheckBox()
        Me.chkUEL = New CalnoVex.CustomCheckBox()
        Me.chkOEL = New CalnoVex.CustomCheckBox()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CustomComboBox1 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox2 = New CalnoVex.CustomComboBox()
        Me.CustomCheckBox1 = New CalnoVex.CustomCheckBox()
        Me.CustomCheckBox2 = New CalnoVex.CustomCheckBox()
        Me.CustomCheckBox3 = New CalnoVex.CustomCheckBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CustomComboBox3 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox4 = New CalnoVex.CustomComboBox()
        Me.CustomCheckBox4 = New CalnoVex.CustomCheckBox()
        Me.CustomCheckBox5 = New CalnoVex.CustomCheckBox()
        Me.CustomCheckBox6 = New CalnoVex.CustomCheckBox()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.tabSummingPointOEL = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.tabSecondary = New System.Windows.Forms.TabPage()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.tabUEL = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ZedGraphControl1 = New ZedGraph.ZedGraphControl()
        Me.ui5PointCurve1 = New System.Windows.Forms.RadioButton()
        Me.ui3PointCurve1 = New System.Windows.Forms.RadioButton()
        Me.uiCurveSelection1 = New CalnoVex.CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.uiKVar5_1 = New System.Windows.Forms.TextBox()
        Me.lblKVAR5_1 = New System.Windows.Forms.Label()
        Me.uiKw5_1 = New System.Windows.Forms.TextBox()
        Me.lblKW5_1 = New System.Windows.Forms.Label()
        Me.uiKVar4_1 = New System.Windows.Forms.TextBox()
        Me.lblKVAR4_1 = New System.Windows.Forms.Label()
        Me.uiKw4_1 = New System.Windows.Forms.TextBox()
        Me.lblKW4_1 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.uiKVar3_1 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.uiKw3_1 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.uiKVar2_1 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.uiKVar1_1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.uiKw2_1 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.uiKw1_1 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ui5PointCurve2 = New System.Windows.Forms.RadioButton()
        Me.ui3PointCurve2 = New System.Windows.Forms.RadioButton()
        Me.uiCurveSelection2 = New CalnoVex.CustomComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.uiKVar5_2 = New System.Windows.Forms.TextBox()
        Me.lblKVAR5_2 = New System.Windows.Forms.Label()
        Me.uiKw5_2 = New System.Windows.Forms.TextBox()
        Me.lblKW5_2 = New System.Windows.Forms.Label()
        Me.uiKVar4_2 = New System.Windows.Forms.TextBox()
        Me.lblKVAR4_2 = New System.Windows.Forms.Label()
        Me.uiKw4_2 = New System.Windows.Forms.TextBox()
        Me.lblKW4_2 = New System.Windows.Forms.Label()
        Me.uiKVar3_2 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.uiKw3_2 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.uiKVar2_2 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.uiKVar1_2 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.uiKw2_2 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.uiKw1_2 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.tabTakeOverOEL = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnTakeoverOELResetZoom1 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkOnline = New System.Windows.Forms.CheckBox()
        Me.chkOffline = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtOnlineITime = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtOfflineITime = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtOnlineIMin = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtOnlineIMax = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtOfflineIMin = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtOfflineIMax = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkTakeoverOELZoomEnable2 = New System.Windows.Forms.CheckBox()
        Me.btnTakeoverOELResetZoom2 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkOnline2 = New System.Windows.Forms.CheckBox()
        Me.chkOffline2 = New System.Windows.Forms.CheckBox()
        Me.txtOnlineITime2 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtOnlineIMin2 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtOnlineIMax2 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtOfflineITime2 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtOfflineIMin2 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtOfflineIMax2 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.tabSCL = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.uiSclScaling = New System.Windows.Forms.GroupBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.uiTakeoverOelScaling = New System.Windows.Forms.GroupBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel()
        Me.uiSclScalingEnable = New CalnoVex.CustomCheckBox()
        Me.uiOelScalingEnable = New CalnoVex.CustomCheckBox()
        Me.uiSummingPointOelScaling = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.tabSummingPointOEL.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tabSecondary.SuspendLayout()
        Me.tabUEL.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tabTakeOverOEL.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabSCL.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.uiSclScaling.SuspendLayout()
        Me.uiTakeoverOelScaling.SuspendLayout()
        Me.uiSummingPointOelScaling.SuspendLayout()
        Me.SuspendLayout()
        'LinkLabel10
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
        'Label34
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        'Label15
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        'LinkLabel12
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
        'TextBox2
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "LMT,57"
        'Label35
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        'TextBox1
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "LMT,58"
        'Label14
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        'uiUelStyle
        Me.uiUelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiUelStyle, "uiUelStyle")
        Me.uiUelStyle.Items.AddRange(New Object() {resources.GetString("uiUelStyle.Items"), resources.GetString("uiUelStyle.Items1")})
        Me.uiUelStyle.Name = "uiUelStyle"
        Me.uiUelStyle.PreviousValue = Nothing
        Me.uiUelStyle.PrintDescription = ""
        Me.uiUelStyle.SelectedIndexRefreshed = False
        Me.uiUelStyle.SelectedIndexRefreshedEnable = True
        Me.uiUelStyle.Tag = "OPG,41"
        'uiOelStyle
        Me.uiOelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiOelStyle, "uiOelStyle")
        Me.uiOelStyle.Items.AddRange(New Object() {resources.GetString("uiOelStyle.Items"), resources.GetString("uiOelStyle.Items1")})
        Me.uiOelStyle.Name = "uiOelStyle"
        Me.uiOelStyle.PreviousValue = Nothing
        Me.uiOelStyle.PrintDescription = ""
        Me.uiOelStyle.SelectedIndexRefreshed = False
        Me.uiOelStyle.SelectedIndexRefreshedEnable = True
        Me.uiOelStyle.Tag = "OPG,36"
        'chkSCL
        Me.chkSCL.CheckedValueRefreshed = False
        Me.chkSCL.CheckedValueRefreshedEnable = True
        resources.ApplyResources(Me.chkSCL, "chkSCL")
        Me.chkSCL.Name = "chkSCL"
        Me.chkSCL.PrintDescription = ""
        Me.chkSCL.Tag = "OPG,45"
        'chkUEL
        Me.chkUEL.Checked = True
        Me.chkUEL.CheckedValueRefreshed = False
        Me.chkUEL.CheckedValueRefreshedEnable = True
        Me.chkUEL.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkUEL, "chkUEL")
        Me.chkUEL.Name = "chkUEL"
        Me.chkUEL.PrintDescription = ""
        Me.chkUEL.Tag = "OPG,44"
        'chkOEL
        Me.chkOEL.Checked = True
        Me.chkOEL.CheckedValueRefreshed = False
        Me.chkOEL.CheckedValueRefreshedEnable = True
        Me.chkOEL.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkOEL, "chkOEL")
        Me.chkOEL.Name = "chkOEL"
        Me.chkOEL.PrintDescription = ""
        Me.chkOEL.Tag = "OPG,43"
        'LinkLabel11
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
        'LinkLabel1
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
        'Label1
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        'Label2
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        'LinkLabel2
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
        'TextBox3
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "LMT,57"
        'Label3
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        'TextBox4
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "LMT,58"
        'Label4
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        'CustomComboBox1
        Me.CustomComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox1, "CustomComboBox1")
        Me.CustomComboBox1.Items.AddRange(New Object() {resources.GetString("CustomComboBox1.Items"), resources.GetString("CustomComboBox1.Items1")})
        Me.CustomComboBox1.Name = "CustomComboBox1"
        Me.CustomComboBox1.PreviousValue = Nothing
        Me.CustomComboBox1.PrintDescription = ""
        Me.CustomComboBox1.SelectedIndexRefreshed = False
        Me.CustomComboBox1.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox1.Tag = "OPG,41"
        'CustomComboBox2
        Me.CustomComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox2, "CustomComboBox2")
        Me.CustomComboBox2.Items.AddRange(New Object() {resources.GetString("CustomComboBox2.Items"), resources.GetString("CustomComboBox2.Items1")})
        Me.CustomComboBox2.Name = "CustomComboBox2"
        Me.CustomComboBox2.PreviousValue = Nothing
        Me.CustomComboBox2.PrintDescription = ""
        Me.CustomComboBox2.SelectedIndexRefreshed = False
        Me.CustomComboBox2.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox2.Tag = "OPG,36"
        'CustomCheckBox1
        Me.CustomCheckBox1.CheckedValueRefreshed = False
        Me.CustomCheckBox1.CheckedValueRefreshedEnable = True
        resources.ApplyResources(Me.CustomCheckBox1, "CustomCheckBox1")
        Me.CustomCheckBox1.Name = "CustomCheckBox1"
        Me.CustomCheckBox1.PrintDescription = ""
        Me.CustomCheckBox1.Tag = "OPG,45"
        'CustomCheckBox2
        Me.CustomCheckBox2.Checked = True
        Me.CustomCheckBox2.CheckedValueRefreshed = False
        Me.CustomCheckBox2.CheckedValueRefreshedEnable = True
        Me.CustomCheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CustomCheckBox2, "CustomCheckBox2")
        Me.CustomCheckBox2.Name = "CustomCheckBox2"
        Me.CustomCheckBox2.PrintDescription = ""
        Me.CustomCheckBox2.Tag = "OPG,44"
        'CustomCheckBox3
        Me.CustomCheckBox3.Checked = True
        Me.CustomCheckBox3.CheckedValueRefreshed = False
        Me.CustomCheckBox3.CheckedValueRefreshedEnable = True
        Me.CustomCheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CustomCheckBox3, "CustomCheckBox3")
        Me.CustomCheckBox3.Name = "CustomCheckBox3"
        Me.CustomCheckBox3.PrintDescription = ""
        Me.CustomCheckBox3.Tag = "OPG,43"
        'LinkLabel3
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
        'tabMain
        Me.tabMain.Controls.Add(Me.TabPage7)
        Me.tabMain.Controls.Add(Me.tabSummingPointOEL)
        Me.tabMain.Controls.Add(Me.tabUEL)
        Me.tabMain.Controls.Add(Me.tabTakeOverOEL)
        Me.tabMain.Controls.Add(Me.tabSCL)
        Me.tabMain.Controls.Add(Me.TabPage8)
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        'TabPage7
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Controls.Add(Me.LinkLabel4)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.LinkLabel5)
        Me.TabPage7.Controls.Add(Me.TextBox5)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.TextBox6)
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.CustomComboBox3)
        Me.TabPage7.Controls.Add(Me.CustomComboBox4)
        Me.TabPage7.Controls.Add(Me.CustomCheckBox4)
        Me.TabPage7.Controls.Add(Me.CustomCheckBox5)
        Me.TabPage7.Controls.Add(Me.CustomCheckBox6)
        Me.TabPage7.Controls.Add(Me.LinkLabel6)
        Me.TabPage7.Name = "TabPage7"
        'LinkLabel4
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
        'Label5
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        'Label6
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        'LinkLabel5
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
        'TextBox5
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "LMT,57"
        'Label7
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        'TextBox6
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "LMT,58"
        'Label8
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        'CustomComboBox3
        Me.CustomComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox3, "CustomComboBox3")
        Me.CustomComboBox3.Items.AddRange(New Object() {resources.GetString("CustomComboBox3.Items"), resources.GetString("CustomComboBox3.Items1")})
        Me.CustomComboBox3.Name = "CustomComboBox3"
        Me.CustomComboBox3.PreviousValue = Nothing
        Me.CustomComboBox3.PrintDescription = ""
        Me.CustomComboBox3.SelectedIndexRefreshed = False
        Me.CustomComboBox3.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox3.Tag = "OPG,41"
        'CustomComboBox4
        Me.CustomComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox4, "CustomComboBox4")
        Me.CustomComboBox4.Items.AddRange(New Object() {resources.GetString("CustomComboBox4.Items"), resources.GetString("CustomComboBox4.Items1")})
        Me.CustomComboBox4.Name = "CustomComboBox4"
        Me.CustomComboBox4.PreviousValue = Nothing
        Me.CustomComboBox4.PrintDescription = ""
        Me.CustomComboBox4.SelectedIndexRefreshed = False
        Me.CustomComboBox4.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox4.Tag = "OPG,36"
        'CustomCheckBox4
        Me.CustomCheckBox4.CheckedValueRefreshed = False
        Me.CustomCheckBox4.CheckedValueRefreshedEnable = True
        resources.ApplyResources(Me.CustomCheckBox4, "CustomCheckBox4")
        Me.CustomCheckBox4.Name = "CustomCheckBox4"
        Me.CustomCheckBox4.PrintDescription = ""
        Me.CustomCheckBox4.Tag = "OPG,45"
        'CustomCheckBox5
        Me.CustomCheckBox5.Checked = True
        Me.CustomCheckBox5.CheckedValueRefreshed = False
        Me.CustomCheckBox5.CheckedValueRefreshedEnable = True
        Me.CustomCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CustomCheckBox5, "CustomCheckBox5")
        Me.CustomCheckBox5.Name = "CustomCheckBox5"
        Me.CustomCheckBox5.PrintDescription = ""
        Me.CustomCheckBox5.Tag = "OPG,44"
        'CustomCheckBox6
        Me.CustomCheckBox6.Checked = True
        Me.CustomCheckBox6.CheckedValueRefreshed = False
        Me.CustomCheckBox6.CheckedValueRefreshedEnable = True
        Me.CustomCheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CustomCheckBox6, "CustomCheckBox6")
        Me.CustomCheckBox6.Name = "CustomCheckBox6"
        Me.CustomCheckBox6.PrintDescription = ""
        Me.CustomCheckBox6.Tag = "OPG,43"
        'LinkLabel6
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
        'tabSummingPointOEL
        resources.ApplyResources(Me.tabSummingPointOEL, "tabSummingPointOEL")
        Me.tabSummingPointOEL.Controls.Add(Me.TabControl1)
        Me.tabSummingPointOEL.Name = "tabSummingPointOEL"
        'TabControl1
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tabPrimary)
        Me.TabControl1.Controls.Add(Me.tabSecondary)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        'tabPrimary
        resources.ApplyResources(Me.tabPrimary, "tabPrimary")
        Me.tabPrimary.Controls.Add(Me.Label50)
        Me.tabPrimary.Controls.Add(Me.Label49)
        Me.tabPrimary.Controls.Add(Me.TextBox39)
        Me.tabPrimary.Controls.Add(Me.Label48)
        Me.tabPrimary.Controls.Add(Me.TextBox37)
        Me.tabPrimary.Controls.Add(Me.Label46)
        Me.tabPrimary.Controls.Add(Me.TextBox38)
        Me.tabPrimary.Controls.Add(Me.Label47)
        Me.tabPrimary.Controls.Add(Me.TextBox36)
        Me.tabPrimary.Controls.Add(Me.Label45)
        Me.tabPrimary.Controls.Add(Me.TextBox34)
        Me.tabPrimary.Controls.Add(Me.Label43)
        Me.tabPrimary.Controls.Add(Me.TextBox35)
        Me.tabPrimary.Controls.Add(Me.Label44)
        Me.tabPrimary.Controls.Add(Me.TextBox32)
        Me.tabPrimary.Controls.Add(Me.Label42)
        Me.tabPrimary.Controls.Add(Me.TextBox33)
        Me.tabPrimary.Controls.Add(Me.Label41)
        Me.tabPrimary.Controls.Add(Me.LinkLabel16)
        Me.tabPrimary.Name = "tabPrimary"
        'Label50
        Me.Label50.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Name = "Label50"
        'Label49
        Me.Label49.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        'TextBox39
        resources.ApplyResources(Me.TextBox39, "TextBox39")
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Tag = "LMT,15"
        'Label48
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        'TextBox37
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "LMT,14"
        'Label46
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        'TextBox38
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "LMT,13"
        'Label47
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        'TextBox36
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "LMT,17"
        'Label45
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        'TextBox34
        resources.ApplyResources(Me.TextBox34, "TextBox34")
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Tag = "LMT,12"
        'Label43
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        'TextBox35
        resources.ApplyResources(Me.TextBox35, "TextBox35")
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Tag = "LMT,11"
        'Label44
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        'TextBox32
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Tag = "LMT,18"
        'Label42
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        'TextBox33
        resources.ApplyResources(Me.TextBox33, "TextBox33")
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Tag = "LMT,16"
        'Label41
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        'LinkLabel16
        Me.LinkLabel16.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel16.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel16, "LinkLabel16")
        Me.LinkLabel16.ForeColor = System.Drawing.Color.White
        Me.LinkLabel16.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel16.LinkColor = System.Drawing.Color.White
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.LinkLabel16.TabStop = True
        Me.LinkLabel16.UseCompatibleTextRendering = True
        Me.LinkLabel16.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        'tabSecondary
        resources.ApplyResources(Me.tabSecondary, "tabSecondary")
        Me.tabSecondary.Controls.Add(Me.LinkLabel7)
        Me.tabSecondary.Controls.Add(Me.Label88)
        Me.tabSecondary.Controls.Add(Me.Label89)
        Me.tabSecondary.Controls.Add(Me.TextBox68)
        Me.tabSecondary.Controls.Add(Me.Label90)
        Me.tabSecondary.Controls.Add(Me.TextBox69)
        Me.tabSecondary.Controls.Add(Me.Label91)
        Me.tabSecondary.Controls.Add(Me.TextBox70)
        Me.tabSecondary.Controls.Add(Me.Label92)
        Me.tabSecondary.Controls.Add(Me.TextBox71)
        Me.tabSecondary.Controls.Add(Me.Label93)
        Me.tabSecondary.Controls.Add(Me.TextBox72)
        Me.tabSecondary.Controls.Add(Me.Label94)
        Me.tabSecondary.Controls.Add(Me.TextBox73)
        Me.tabSecondary.Controls.Add(Me.Label95)
        Me.tabSecondary.Controls.Add(Me.TextBox74)
        Me.tabSecondary.Controls.Add(Me.Label96)
        Me.tabSecondary.Controls.Add(Me.TextBox75)
        Me.tabSecondary.Controls.Add(Me.Label97)
        Me.tabSecondary.Name = "tabSecondary"
        'LinkLabel7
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
        'Label88
        Me.Label88.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Name = "Label88"
        'Label89
        Me.Label89.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Name = "Label89"
        'TextBox68
        resources.ApplyResources(Me.TextBox68, "TextBox68")
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Tag = "LMT,225"
        'Label90
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        'TextBox69
        resources.ApplyResources(Me.TextBox69, "TextBox69")
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Tag = "LMT,224"
        'Label91
        Me.Label91.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        'TextBox70
        resources.ApplyResources(Me.TextBox70, "TextBox70")
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Tag = "LMT,223"
        'Label92
        Me.Label92.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        'TextBox71
        resources.ApplyResources(Me.TextBox71, "TextBox71")
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Tag = "LMT,227"
        'Label93
        Me.Label93.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        'TextBox72
        resources.ApplyResources(Me.TextBox72, "TextBox72")
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Tag = "LMT,222"
        'Label94
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        'TextBox73
        resources.ApplyResources(Me.TextBox73, "TextBox73")
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Tag = "LMT,221"
        'Label95
        Me.Label95.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        'TextBox74
        resources.ApplyResources(Me.TextBox74, "TextBox74")
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Tag = "LMT,228"
        'Label96
        Me.Label96.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        'TextBox75
        resources.ApplyResources(Me.TextBox75, "TextBox75")
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Tag = "LMT,226"
        'Label97
        Me.Label97.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        'tabUEL
        resources.ApplyResources(Me.tabUEL, "tabUEL")
        Me.tabUEL.Controls.Add(Me.TabControl3)
        Me.tabUEL.Name = "tabUEL"
        'TabControl3
        resources.ApplyResources(Me.TabControl3, "TabControl3")
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.HotTrack = True
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        'TabPage3
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Controls.Add(Me.ZedGraphControl1)
        Me.TabPage3.Controls.Add(Me.ui5PointCurve1)
        Me.TabPage3.Controls.Add(Me.ui3PointCurve1)
        Me.TabPage3.Controls.Add(Me.uiCurveSelection1)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.uiKVar5_1)
        Me.TabPage3.Controls.Add(Me.lblKVAR5_1)
        Me.TabPage3.Controls.Add(Me.uiKw5_1)
        Me.TabPage3.Controls.Add(Me.lblKW5_1)
        Me.TabPage3.Controls.Add(Me.uiKVar4_1)
        Me.TabPage3.Controls.Add(Me.lblKVAR4_1)
        Me.TabPage3.Controls.Add(Me.uiKw4_1)
        Me.TabPage3.Controls.Add(Me.lblKW4_1)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.uiKVar3_1)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.uiKw3_1)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.uiKVar2_1)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.uiKVar1_1)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.uiKw2_1)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.uiKw1_1)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.LinkLabel8)
        Me.TabPage3.Name = "TabPage3"
        'ZedGraphControl1
        resources.ApplyResources(Me.ZedGraphControl1, "ZedGraphControl1")
        Me.ZedGraphControl1.Name = "ZedGraphControl1"
        Me.ZedGraphControl1.ScrollGrace = 0R
        Me.ZedGraphControl1.ScrollMaxX = 0R
        Me.ZedGraphControl1.ScrollMaxY = 0R
        Me.ZedGraphControl1.ScrollMaxY2 = 0R
        Me.ZedGraphControl1.ScrollMinX = 0R
        Me.ZedGraphControl1.ScrollMinY = 0R
        Me.ZedGraphControl1.ScrollMinY2 = 0R
        'ui5PointCurve1
        resources.ApplyResources(Me.ui5PointCurve1, "ui5PointCurve1")
        Me.ui5PointCurve1.Name = "ui5PointCurve1"
        'ui3PointCurve1
        Me.ui3PointCurve1.Checked = True
        resources.ApplyResources(Me.ui3PointCurve1, "ui3PointCurve1")
        Me.ui3PointCurve1.Name = "ui3PointCurve1"
        Me.ui3PointCurve1.TabStop = True
        'uiCurveSelection1
        Me.uiCurveSelection1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiCurveSelection1, "uiCurveSelection1")
        Me.uiCurveSelection1.Items.AddRange(New Object() {resources.GetString("uiCurveSelection1.Items"), resources.GetString("uiCurveSelection1.Items1")})
        Me.uiCurveSelection1.Name = "uiCurveSelection1"
        Me.uiCurveSelection1.PreviousValue = Nothing
        Me.uiCurveSelection1.PrintDescription = ""
        Me.uiCurveSelection1.SelectedIndexRefreshed = False
        Me.uiCurveSelection1.SelectedIndexRefreshedEnable = True
        Me.uiCurveSelection1.Tag = "LMT,56"
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        'Label72
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        'uiKVar5_1
        resources.ApplyResources(Me.uiKVar5_1, "uiKVar5_1")
        Me.uiKVar5_1.Name = "uiKVar5_1"
        Me.uiKVar5_1.Tag = "LMT,55"
        'lblKVAR5_1
        Me.lblKVAR5_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR5_1, "lblKVAR5_1")
        Me.lblKVAR5_1.Name = "lblKVAR5_1"
        'uiKw5_1
        resources.ApplyResources(Me.uiKw5_1, "uiKw5_1")
        Me.uiKw5_1.Name = "uiKw5_1"
        Me.uiKw5_1.Tag = "LMT,50"
        'lblKW5_1
        Me.lblKW5_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW5_1, "lblKW5_1")
        Me.lblKW5_1.Name = "lblKW5_1"
        'uiKVar4_1
        resources.ApplyResources(Me.uiKVar4_1, "uiKVar4_1")
        Me.uiKVar4_1.Name = "uiKVar4_1"
        Me.uiKVar4_1.Tag = "LMT,54"
        'lblKVAR4_1
        Me.lblKVAR4_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR4_1, "lblKVAR4_1")
        Me.lblKVAR4_1.Name = "lblKVAR4_1"
        'uiKw4_1
        resources.ApplyResources(Me.uiKw4_1, "uiKw4_1")
        Me.uiKw4_1.Name = "uiKw4_1"
        Me.uiKw4_1.Tag = "LMT,49"
        'lblKW4_1
        Me.lblKW4_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW4_1, "lblKW4_1")
        Me.lblKW4_1.Name = "lblKW4_1"
        'Label53
        Me.Label53.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        'Label54
        Me.Label54.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Name = "Label54"
        'uiKVar3_1
        resources.ApplyResources(Me.uiKVar3_1, "uiKVar3_1")
        Me.uiKVar3_1.Name = "uiKVar3_1"
        Me.uiKVar3_1.Tag = "LMT,53"
        'Label62
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        'uiKw3_1
        resources.ApplyResources(Me.uiKw3_1, "uiKw3_1")
        Me.uiKw3_1.Name = "uiKw3_1"
        Me.uiKw3_1.Tag = "LMT,48"
        'Label63
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        'uiKVar2_1
        resources.ApplyResources(Me.uiKVar2_1, "uiKVar2_1")
        Me.uiKVar2_1.Name = "uiKVar2_1"
        Me.uiKVar2_1.Tag = "LMT,52"
        'Label64
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        'uiKVar1_1
        resources.ApplyResources(Me.uiKVar1_1, "uiKVar1_1")
        Me.uiKVar1_1.Name = "uiKVar1_1"
        Me.uiKVar1_1.Tag = "LMT,51"
        'Label65
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        'uiKw2_1
        resources.ApplyResources(Me.uiKw2_1, "uiKw2_1")
        Me.uiKw2_1.Name = "uiKw2_1"
        Me.uiKw2_1.Tag = "LMT,47"
        'Label66
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        'uiKw1_1
        resources.ApplyResources(Me.uiKw1_1, "uiKw1_1")
        Me.uiKw1_1.Name = "uiKw1_1"
        Me.uiKw1_1.Tag = "LMT,46"
        'Label67
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        'LinkLabel8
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
        'TabPage4
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Controls.Add(Me.ui5PointCurve2)
        Me.TabPage4.Controls.Add(Me.ui3PointCurve2)
        Me.TabPage4.Controls.Add(Me.uiCurveSelection2)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label99)
        Me.TabPage4.Controls.Add(Me.uiKVar5_2)
        Me.TabPage4.Controls.Add(Me.lblKVAR5_2)
        Me.TabPage4.Controls.Add(Me.uiKw5_2)
        Me.TabPage4.Controls.Add(Me.lblKW5_2)
        Me.TabPage4.Controls.Add(Me.uiKVar4_2)
        Me.TabPage4.Controls.Add(Me.lblKVAR4_2)
        Me.TabPage4.Controls.Add(Me.uiKw4_2)
        Me.TabPage4.Controls.Add(Me.lblKW4_2)
        Me.TabPage4.Controls.Add(Me.uiKVar3_2)
        Me.TabPage4.Controls.Add(Me.Label106)
        Me.TabPage4.Controls.Add(Me.uiKw3_2)
        Me.TabPage4.Controls.Add(Me.Label107)
        Me.TabPage4.Controls.Add(Me.uiKVar2_2)
        Me.TabPage4.Controls.Add(Me.Label108)
        Me.TabPage4.Controls.Add(Me.uiKVar1_2)
        Me.TabPage4.Controls.Add(Me.Label109)
        Me.TabPage4.Controls.Add(Me.uiKw2_2)
        Me.TabPage4.Controls.Add(Me.Label110)
        Me.TabPage4.Controls.Add(Me.uiKw1_2)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Controls.Add(Me.LinkLabel9)
        Me.TabPage4.Name = "TabPage4"
        'ui5PointCurve2
        resources.ApplyResources(Me.ui5PointCurve2, "ui5PointCurve2")
        Me.ui5PointCurve2.Name = "ui5PointCurve2"
        'ui3PointCurve2
        Me.ui3PointCurve2.Checked = True
        resources.ApplyResources(Me.ui3PointCurve2, "ui3PointCurve2")
        Me.ui3PointCurve2.Name = "ui3PointCurve2"
        Me.ui3PointCurve2.TabStop = True
        'uiCurveSelection2
        Me.uiCurveSelection2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiCurveSelection2, "uiCurveSelection2")
        Me.uiCurveSelection2.Items.AddRange(New Object() {resources.GetString("uiCurveSelection2.Items"), resources.GetString("uiCurveSelection2.Items1")})
        Me.uiCurveSelection2.Name = "uiCurveSelection2"
        Me.uiCurveSelection2.PreviousValue = Nothing
        Me.uiCurveSelection2.PrintDescription = ""
        Me.uiCurveSelection2.SelectedIndexRefreshed = False
        Me.uiCurveSelection2.SelectedIndexRefreshedEnable = True
        Me.uiCurveSelection2.Tag = "LMT,266"
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        'Label99
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        'uiKVar5_2
        resources.ApplyResources(Me.uiKVar5_2, "uiKVar5_2")
        Me.uiKVar5_2.Name = "uiKVar5_2"
        Me.uiKVar5_2.Tag = "LMT,265"
        'lblKVAR5_2
        Me.lblKVAR5_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR5_2, "lblKVAR5_2")
        Me.lblKVAR5_2.Name = "lblKVAR5_2"
        'uiKw5_2
        resources.ApplyResources(Me.uiKw5_2, "uiKw5_2")
        Me.uiKw5_2.Name = "uiKw5_2"
        Me.uiKw5_2.Tag = "LMT,260"
        'lblKW5_2
        Me.lblKW5_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW5_2, "lblKW5_2")
        Me.lblKW5_2.Name = "lblKW5_2"
        'uiKVar4_2
        resources.ApplyResources(Me.uiKVar4_2, "uiKVar4_2")
        Me.uiKVar4_2.Name = "uiKVar4_2"
        Me.uiKVar4_2.Tag = "LMT,264"
        'lblKVAR4_2
        Me.lblKVAR4_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR4_2, "lblKVAR4_2")
        Me.lblKVAR4_2.Name = "lblKVAR4_2"
        'uiKw4_2
        resources.ApplyResources(Me.uiKw4_2, "uiKw4_2")
        Me.uiKw4_2.Name = "uiKw4_2"
        Me.uiKw4_2.Tag = "LMT,259"
        'lblKW4_2
        Me.lblKW4_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW4_2, "lblKW4_2")
        Me.lblKW4_2.Name = "lblKW4_2"
        'uiKVar3_2
        resources.ApplyResources(Me.uiKVar3_2, "uiKVar3_2")
        Me.uiKVar3_2.Name = "uiKVar3_2"
        Me.uiKVar3_2.Tag = "LMT,263"
        'Label106
        Me.Label106.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        'uiKw3_2
        resources.ApplyResources(Me.uiKw3_2, "uiKw3_2")
        Me.uiKw3_2.Name = "uiKw3_2"
        Me.uiKw3_2.Tag = "LMT,258"
        'Label107
        Me.Label107.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        'uiKVar2_2
        resources.ApplyResources(Me.uiKVar2_2, "uiKVar2_2")
        Me.uiKVar2_2.Name = "uiKVar2_2"
        Me.uiKVar2_2.Tag = "LMT,262"
        'Label108
        Me.Label108.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"
        'uiKVar1_2
        resources.ApplyResources(Me.uiKVar1_2, "uiKVar1_2")
        Me.uiKVar1_2.Name = "uiKVar1_2"
        Me.uiKVar1_2.Tag = "LMT,261"
        'Label109
        Me.Label109.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        'uiKw2_2
        resources.ApplyResources(Me.uiKw2_2, "uiKw2_2")
        Me.uiKw2_2.Name = "uiKw2_2"
        Me.uiKw2_2.Tag = "LMT,257"
        'Label110
        Me.Label110.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        'uiKw1_2
        resources.ApplyResources(Me.uiKw1_2, "uiKw1_2")
        Me.uiKw1_2.Name = "uiKw1_2"
        Me.uiKw1_2.Tag = "LMT,256"
        'Label111
        Me.Label111.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        'LinkLabel9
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
        'tabTakeOverOEL
        resources.ApplyResources(Me.tabTakeOverOEL, "tabTakeOverOEL")
        Me.tabTakeOverOEL.Controls.Add(Me.TabControl2)
        Me.tabTakeOverOEL.Name = "tabTakeOverOEL"
        'TabControl2
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.HotTrack = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        'TabPage1
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnTakeoverOELResetZoom1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.chkOnline)
        Me.TabPage1.Controls.Add(Me.chkOffline)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.txtOnlineITime)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.txtOfflineITime)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.txtOnlineIMin)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.txtOnlineIMax)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.txtOfflineIMin)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.txtOfflineIMax)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.LinkLabel17)
        Me.TabPage1.Name = "TabPage1"
        'btnTakeoverOELResetZoom1
        resources.ApplyResources(Me.btnTakeoverOELResetZoom1, "btnTakeoverOELResetZoom1")
        Me.btnTakeoverOELResetZoom1.Name = "btnTakeoverOELResetZoom1"
        'Label17
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.LimeGreen
        Me.Label17.Name = "Label17"
        'Label18
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Blue
        Me.Label18.Name = "Label18"
        'chkOnline
        resources.ApplyResources(Me.chkOnline, "chkOnline")
        Me.chkOnline.BackColor = System.Drawing.SystemColors.Control
        Me.chkOnline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnline.Name = "chkOnline"
        Me.chkOnline.UseVisualStyleBackColor = False
        'chkOffline
        resources.ApplyResources(Me.chkOffline, "chkOffline")
        Me.chkOffline.BackColor = System.Drawing.SystemColors.Control
        Me.chkOffline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOffline.Name = "chkOffline"
        Me.chkOffline.UseVisualStyleBackColor = False
        'Label51
        Me.Label51.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Name = "Label51"
        'Label52
        Me.Label52.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Name = "Label52"
        'txtOnlineITime
        resources.ApplyResources(Me.txtOnlineITime, "txtOnlineITime")
        Me.txtOnlineITime.Name = "txtOnlineITime"
        Me.txtOnlineITime.Tag = "LMT,24"
        'Label55
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        'txtOfflineITime
        resources.ApplyResources(Me.txtOfflineITime, "txtOfflineITime")
        Me.txtOfflineITime.Name = "txtOfflineITime"
        Me.txtOfflineITime.Tag = "LMT,21"
        'Label56
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        'txtOnlineIMin
        resources.ApplyResources(Me.txtOnlineIMin, "txtOnlineIMin")
        Me.txtOnlineIMin.Name = "txtOnlineIMin"
        Me.txtOnlineIMin.Tag = "LMT,23"
        'Label57
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        'txtOnlineIMax
        resources.ApplyResources(Me.txtOnlineIMax, "txtOnlineIMax")
        Me.txtOnlineIMax.Name = "txtOnlineIMax"
        Me.txtOnlineIMax.Tag = "LMT,22"
        'Label58
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        'txtOfflineIMin
        resources.ApplyResources(Me.txtOfflineIMin, "txtOfflineIMin")
        Me.txtOfflineIMin.Name = "txtOfflineIMin"
        Me.txtOfflineIMin.Tag = "LMT,20"
        'Label59
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        'txtOfflineIMax
        resources.ApplyResources(Me.txtOfflineIMax, "txtOfflineIMax")
        Me.txtOfflineIMax.Name = "txtOfflineIMax"
        Me.txtOfflineIMax.Tag = "LMT,19"
        'Label60
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        'LinkLabel17
        Me.LinkLabel17.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel17, "LinkLabel17")
        Me.LinkLabel17.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel17.ForeColor = System.Drawing.Color.White
        Me.LinkLabel17.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel17.LinkColor = System.Drawing.Color.White
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.TabStop = True
        Me.LinkLabel17.UseCompatibleTextRendering = True
        Me.LinkLabel17.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        'TabPage2
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.chkTakeoverOELZoomEnable2)
        Me.TabPage2.Controls.Add(Me.btnTakeoverOELResetZoom2)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.chkOnline2)
        Me.TabPage2.Controls.Add(Me.chkOffline2)
        Me.TabPage2.Controls.Add(Me.txtOnlineITime2)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.txtOnlineIMin2)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.txtOnlineIMax2)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.txtOfflineITime2)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.txtOfflineIMin2)
        Me.TabPage2.Controls.Add(Me.Label86)
        Me.TabPage2.Controls.Add(Me.txtOfflineIMax2)
        Me.TabPage2.Controls.Add(Me.Label87)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.LinkLabel13)
        Me.TabPage2.Name = "TabPage2"
        'Label19
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        'chkTakeoverOELZoomEnable2
        resources.ApplyResources(Me.chkTakeoverOELZoomEnable2, "chkTakeoverOELZoomEnable2")
        Me.chkTakeoverOELZoomEnable2.BackColor = System.Drawing.SystemColors.Control
        Me.chkTakeoverOELZoomEnable2.Checked = True
        Me.chkTakeoverOELZoomEnable2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTakeoverOELZoomEnable2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTakeoverOELZoomEnable2.Name = "chkTakeoverOELZoomEnable2"
        Me.chkTakeoverOELZoomEnable2.UseVisualStyleBackColor = False
        'btnTakeoverOELResetZoom2
        resources.ApplyResources(Me.btnTakeoverOELResetZoom2, "btnTakeoverOELResetZoom2")
        Me.btnTakeoverOELResetZoom2.Name = "btnTakeoverOELResetZoom2"
        'Label20
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.LimeGreen
        Me.Label20.Name = "Label20"
        'Label21
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Blue
        Me.Label21.Name = "Label21"
        'chkOnline2
        resources.ApplyResources(Me.chkOnline2, "chkOnline2")
        Me.chkOnline2.BackColor = System.Drawing.SystemColors.Control
        Me.chkOnline2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnline2.Name = "chkOnline2"
        Me.chkOnline2.UseVisualStyleBackColor = False
        'chkOffline2
        resources.ApplyResources(Me.chkOffline2, "chkOffline2")
        Me.chkOffline2.BackColor = System.Drawing.SystemColors.Control
        Me.chkOffline2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOffline2.Name = "chkOffline2"
        Me.chkOffline2.UseVisualStyleBackColor = False
        'txtOnlineITime2
        resources.ApplyResources(Me.txtOnlineITime2, "txtOnlineITime2")
        Me.txtOnlineITime2.Name = "txtOnlineITime2"
        Me.txtOnlineITime2.Tag = "LMT,234"
        'Label82
        Me.Label82.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        'txtOnlineIMin2
        resources.ApplyResources(Me.txtOnlineIMin2, "txtOnlineIMin2")
        Me.txtOnlineIMin2.Name = "txtOnlineIMin2"
        Me.txtOnlineIMin2.Tag = "LMT,233"
        'Label84
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        'txtOnlineIMax2
        resources.ApplyResources(Me.txtOnlineIMax2, "txtOnlineIMax2")
        Me.txtOnlineIMax2.Name = "txtOnlineIMax2"
        Me.txtOnlineIMax2.Tag = "LMT,232"
        'Label85
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        'txtOfflineITime2
        resources.ApplyResources(Me.txtOfflineITime2, "txtOfflineITime2")
        Me.txtOfflineITime2.Name = "txtOfflineITime2"
        Me.txtOfflineITime2.Tag = "LMT,231"
        'Label83
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        'txtOfflineIMin2
        resources.ApplyResources(Me.txtOfflineIMin2, "txtOfflineIMin2")
        Me.txtOfflineIMin2.Name = "txtOfflineIMin2"
        Me.txtOfflineIMin2.Tag = "LMT,230"
        'Label86
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        'txtOfflineIMax2
        resources.ApplyResources(Me.txtOfflineIMax2, "txtOfflineIMax2")
        Me.txtOfflineIMax2.Name = "txtOfflineIMax2"
        Me.txtOfflineIMax2.Tag = "LMT,229"
        'Label87
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        'LinkLabel13
        Me.LinkLabel13.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel13, "LinkLabel13")
        Me.LinkLabel13.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel13.ForeColor = System.Drawing.Color.White
        Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel13.LinkColor = System.Drawing.Color.White
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.UseCompatibleTextRendering = True
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        'tabSCL
        resources.ApplyResources(Me.tabSCL, "tabSCL")
        Me.tabSCL.Controls.Add(Me.TabControl4)
        Me.tabSCL.Name = "tabSCL"
        'TabControl4
        resources.ApplyResources(Me.TabControl4, "TabControl4")
        Me.TabControl4.Controls.Add(Me.TabPage5)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.HotTrack = True
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        'TabPage5
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Controls.Add(Me.TextBox21)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.TextBox58)
        Me.TabPage5.Controls.Add(Me.Label75)
        Me.TabPage5.Controls.Add(Me.TextBox56)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.TextBox57)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.LinkLabel14)
        Me.TabPage5.Name = "TabPage5"
        'TextBox21
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "LMT,86"
        'Label36
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        'TextBox58
        resources.ApplyResources(Me.TextBox58, "TextBox58")
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Tag = "LMT,85"
        'Label75
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        'TextBox56
        resources.ApplyResources(Me.TextBox56, "TextBox56")
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Tag = "LMT,82"
        'Label73
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        'TextBox57
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "LMT,81"
        'Label74
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        'LinkLabel14
        Me.LinkLabel14.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel14.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel14, "LinkLabel14")
        Me.LinkLabel14.ForeColor = System.Drawing.Color.White
        Me.LinkLabel14.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel14.LinkColor = System.Drawing.Color.White
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.TabStop = True
        Me.LinkLabel14.UseCompatibleTextRendering = True
        Me.LinkLabel14.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        'TabPage6
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Controls.Add(Me.TextBox22)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.TextBox59)
        Me.TabPage6.Controls.Add(Me.Label76)
        Me.TabPage6.Controls.Add(Me.TextBox60)
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.TabPage6.Controls.Add(Me.TextBox61)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.LinkLabel15)
        Me.TabPage6.Name = "TabPage6"
        'TextBox22
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "LMT,296"
        'Label37
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        'TextBox59
        resources.ApplyResources(Me.TextBox59, "TextBox59")
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Tag = "LMT,295"
        'Label76
        Me.Label76.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        'TextBox60
        resources.ApplyResources(Me.TextBox60, "TextBox60")
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Tag = "LMT,292"
        'Label77
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        'TextBox61
        resources.ApplyResources(Me.TextBox61, "TextBox61")
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Tag = "LMT,291"
        'Label78
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        'LinkLabel15
        Me.LinkLabel15.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel15.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel15, "LinkLabel15")
        Me.LinkLabel15.ForeColor = System.Drawing.Color.White
        Me.LinkLabel15.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel15.LinkColor = System.Drawing.Color.White
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.LinkLabel15.TabStop = True
        Me.LinkLabel15.UseCompatibleTextRendering = True
        Me.LinkLabel15.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        'TabPage8
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.Controls.Add(Me.uiSclScaling)
        Me.TabPage8.Controls.Add(Me.uiTakeoverOelScaling)
        Me.TabPage8.Controls.Add(Me.LinkLabel20)
        Me.TabPage8.Controls.Add(Me.uiSclScalingEnable)
        Me.TabPage8.Controls.Add(Me.uiOelScalingEnable)
        Me.TabPage8.Controls.Add(Me.uiSummingPointOelScaling)
        Me.TabPage8.Name = "TabPage8"
        'uiSclScaling
        Me.uiSclScaling.Controls.Add(Me.TextBox15)
        Me.uiSclScaling.Controls.Add(Me.Label28)
        Me.uiSclScaling.Controls.Add(Me.TextBox16)
        Me.uiSclScaling.Controls.Add(Me.Label29)
        Me.uiSclScaling.Controls.Add(Me.TextBox17)
        Me.uiSclScaling.Controls.Add(Me.Label30)
        Me.uiSclScaling.Controls.Add(Me.TextBox18)
        Me.uiSclScaling.Controls.Add(Me.Label31)
        Me.uiSclScaling.Controls.Add(Me.TextBox19)
        Me.uiSclScaling.Controls.Add(Me.Label32)
        Me.uiSclScaling.Controls.Add(Me.LinkLabel18)
        Me.uiSclScaling.Controls.Add(Me.TextBox20)
        Me.uiSclScaling.Controls.Add(Me.Label33)
        Me.uiSclScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiSclScaling, "uiSclScaling")
        Me.uiSclScaling.Name = "uiSclScaling"
        Me.uiSclScaling.TabStop = False
        'TextBox15
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "LMT,137"
        'Label28
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        'TextBox16
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "LMT,136"
        'Label29
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        'TextBox17
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "LMT,135"
        'Label30
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        'TextBox18
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "LMT,134"
        'Label31
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        'TextBox19
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "LMT,133"
        'Label32
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        'LinkLabel18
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
        'TextBox20
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "LMT,132"
        'Label33
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        'uiTakeoverOelScaling
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox7)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label24)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox8)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label25)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox9)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label26)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox10)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label27)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox13)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label38)
        Me.uiTakeoverOelScaling.Controls.Add(Me.LinkLabel19)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox14)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label39)
        Me.uiTakeoverOelScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiTakeoverOelScaling, "uiTakeoverOelScaling")
        Me.uiTakeoverOelScaling.Name = "uiTakeoverOelScaling"
        Me.uiTakeoverOelScaling.TabStop = False
        'TextBox7
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "LMT,129"
        'Label24
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        'TextBox8
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "LMT,128"
        'Label25
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        'TextBox9
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "LMT,127"
        'Label26
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        'TextBox10
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "LMT,126"
        'Label27
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        'TextBox13
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "LMT,125"
        'Label38
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        'LinkLabel19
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
        'TextBox14
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "LMT,124"
        'Label39
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        'LinkLabel20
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
        'uiSclScalingEnable
        Me.uiSclScalingEnable.Checked = True
        Me.uiSclScalingEnable.CheckedValueRefreshed = False
        Me.uiSclScalingEnable.CheckedValueRefreshedEnable = True
        Me.uiSclScalingEnable.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.uiSclScalingEnable, "uiSclScalingEnable")
        Me.uiSclScalingEnable.Name = "uiSclScalingEnable"
        Me.uiSclScalingEnable.PrintDescription = ""
        Me.uiSclScalingEnable.Tag = "LMT,107"
        'uiOelScalingEnable
        Me.uiOelScalingEnable.Checked = True
        Me.uiOelScalingEnable.CheckedValueRefreshed = False
        Me.uiOelScalingEnable.CheckedValueRefreshedEnable = True
        Me.uiOelScalingEnable.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.uiOelScalingEnable, "uiOelScalingEnable")
        Me.uiOelScalingEnable.Name = "uiOelScalingEnable"
        Me.uiOelScalingEnable.PrintDescription = ""
        Me.uiOelScalingEnable.Tag = "LMT,106"
        'uiSummingPointOelScaling
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox11)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label40)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox12)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label61)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox23)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label68)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox24)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label69)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox25)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label70)
        Me.uiSummingPointOelScaling.Controls.Add(Me.LinkLabel21)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox26)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label71)
        Me.uiSummingPointOelScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiSummingPointOelScaling, "uiSummingPointOelScaling")
        Me.uiSummingPointOelScaling.Name = "uiSummingPointOelScaling"
        Me.uiSummingPointOelScaling.TabStop = False
        'TextBox11
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "LMT,121"
        'Label40
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        'TextBox12
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "LMT,120"
        'Label61
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        'TextBox23
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Tag = "LMT,119"
        'Label68
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        'TextBox24
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Tag = "LMT,118"
        'Label69
        Me.Label69.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        'TextBox25
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Tag = "LMT,117"
        'Label70
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        'LinkLabel21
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
        'TextBox26
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "LMT,116"
        'Label71
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        'Form2
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabMain)
        Me.Name = "Form2"
        Me.tabMain.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tabSummingPointOEL.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabPrimary.ResumeLayout(False)
        Me.tabPrimary.PerformLayout()
        Me.tabSecondary.ResumeLayout(False)
        Me.tabSecondary.PerformLayout()
        Me.tabUEL.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tabTakeOverOEL.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabSCL.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.uiSclScaling.ResumeLayout(False)
        Me.uiSclScaling.PerformLayout()
        Me.uiTakeoverOelScaling.ResumeLayout(False)
        Me.uiTakeoverOelScaling.PerformLayout()
        Me.uiSummingPointOelScaling.ResumeLayout(False)
        Me.uiSummingPointOelScaling.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
