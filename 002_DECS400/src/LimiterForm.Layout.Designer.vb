Partial Class LimiterForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LimiterForm))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.chkVARL = New System.Windows.Forms.CheckBox()
        Me.chkSCL = New System.Windows.Forms.CheckBox()
        Me.chkUEL = New System.Windows.Forms.CheckBox()
        Me.chkOEL = New System.Windows.Forms.CheckBox()
        Me.chkdvdt = New System.Windows.Forms.CheckBox()
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.uidvdtLevel = New System.Windows.Forms.TextBox()
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.uiUelStyle = New CalnoVex.CustomComboBox()
        Me.uiOelStyle = New CalnoVex.CustomComboBox()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.tabSummingPointOEL = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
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
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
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
        Me.uiUELChart1 = New ZedGraph.ZedGraphControl()
        Me.ui5PointCurve1 = New System.Windows.Forms.RadioButton()
        Me.ui3PointCurve1 = New System.Windows.Forms.RadioButton()
        Me.uiCurveSelection1 = New CalnoVex.CustomComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uiUELChart2 = New ZedGraph.ZedGraphControl()
        Me.ui5PointCurve2 = New System.Windows.Forms.RadioButton()
        Me.ui3PointCurve2 = New System.Windows.Forms.RadioButton()
        Me.uiCurveSelection2 = New CalnoVex.CustomComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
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
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.tabTakeOverOEL = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TakeoverOEL1 = New ZedGraph.ZedGraphControl()
        Me.btnTakeoverOELResetZoom1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.TakeoverOEL2 = New ZedGraph.ZedGraphControl()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkTakeoverOELZoomEnable2 = New System.Windows.Forms.CheckBox()
        Me.btnTakeoverOELResetZoom2 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.tabSCL = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.tabVAR = New System.Windows.Forms.TabPage()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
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
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.uiTakeoverOelScaling = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.uiSummingPointOelScaling = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.uiSclScalingEnable = New CalnoVex.CustomCheckBox()
        Me.uiOelScalingEnable = New CalnoVex.CustomCheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip()
        Me.tabMain.SuspendLayout
        Me.TabPage7.SuspendLayout
        Me.tabSummingPointOEL.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.tabPrimary.SuspendLayout
        Me.tabSecondary.SuspendLayout
        Me.tabUEL.SuspendLayout
        Me.TabControl3.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.TabPage4.SuspendLayout
        Me.tabTakeOverOEL.SuspendLayout
        Me.TabControl2.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.tabSCL.SuspendLayout
        Me.TabControl4.SuspendLayout
        Me.TabPage5.SuspendLayout
        Me.TabPage6.SuspendLayout
        Me.tabVAR.SuspendLayout
        Me.TabControl5.SuspendLayout
        Me.TabPage9.SuspendLayout
        Me.TabPage10.SuspendLayout
        Me.TabPage8.SuspendLayout
        Me.uiSclScaling.SuspendLayout
        Me.uiTakeoverOelScaling.SuspendLayout
        Me.uiSummingPointOelScaling.SuspendLayout
        Me.SuspendLayout
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.TabPage7)
        Me.tabMain.Controls.Add(Me.tabSummingPointOEL)
        Me.tabMain.Controls.Add(Me.tabUEL)
        Me.tabMain.Controls.Add(Me.tabTakeOverOEL)
        Me.tabMain.Controls.Add(Me.tabSCL)
        Me.tabMain.Controls.Add(Me.tabVAR)
        Me.tabMain.Controls.Add(Me.TabPage8)
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.HotTrack = true
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        '
        'TabPage7
        '
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.chkVARL)
        Me.TabPage7.Controls.Add(Me.chkSCL)
        Me.TabPage7.Controls.Add(Me.chkUEL)
        Me.TabPage7.Controls.Add(Me.chkOEL)
        Me.TabPage7.Controls.Add(Me.chkdvdt)
        Me.TabPage7.Controls.Add(Me.LinkLabel30)
        Me.TabPage7.Controls.Add(Me.Label70)
        Me.TabPage7.Controls.Add(Me.LinkLabel23)
        Me.TabPage7.Controls.Add(Me.Label71)
        Me.TabPage7.Controls.Add(Me.uidvdtLevel)
        Me.TabPage7.Controls.Add(Me.LinkLabel22)
        Me.TabPage7.Controls.Add(Me.Label80)
        Me.TabPage7.Controls.Add(Me.LinkLabel10)
        Me.TabPage7.Controls.Add(Me.TextBox2)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.TextBox1)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.uiUelStyle)
        Me.TabPage7.Controls.Add(Me.uiOelStyle)
        Me.TabPage7.Controls.Add(Me.LinkLabel11)
        Me.TabPage7.Name = "TabPage7"
        '
        'chkVARL
        '
        resources.ApplyResources(Me.chkVARL, "chkVARL")
        Me.chkVARL.Name = "chkVARL"
        Me.chkVARL.Tag = "OPG,76"
        Me.chkVARL.UseVisualStyleBackColor = true
        '
        'chkSCL
        '
        resources.ApplyResources(Me.chkSCL, "chkSCL")
        Me.chkSCL.Name = "chkSCL"
        Me.chkSCL.Tag = "OPG,45"
        Me.chkSCL.UseVisualStyleBackColor = true
        '
        'chkUEL
        '
        resources.ApplyResources(Me.chkUEL, "chkUEL")
        Me.chkUEL.Checked = true
        Me.chkUEL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUEL.Name = "chkUEL"
        Me.chkUEL.Tag = "OPG,44"
        Me.chkUEL.UseVisualStyleBackColor = true
        '
        'chkOEL
        '
        resources.ApplyResources(Me.chkOEL, "chkOEL")
        Me.chkOEL.Checked = true
        Me.chkOEL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOEL.Name = "chkOEL"
        Me.chkOEL.Tag = "OPG,43"
        Me.chkOEL.UseVisualStyleBackColor = true
        '
        'chkdvdt
        '
        resources.ApplyResources(Me.chkdvdt, "chkdvdt")
        Me.chkdvdt.Checked = true
        Me.chkdvdt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkdvdt.Name = "chkdvdt"
        Me.chkdvdt.Tag = "LMT,139"
        Me.chkdvdt.UseVisualStyleBackColor = true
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
        Me.LinkLabel30.TabStop = true
        Me.LinkLabel30.UseCompatibleTextRendering = true
        Me.LinkLabel30.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label70
        '
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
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
        Me.LinkLabel23.TabStop = true
        Me.LinkLabel23.UseCompatibleTextRendering = true
        Me.LinkLabel23.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label71
        '
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        '
        'uidvdtLevel
        '
        resources.ApplyResources(Me.uidvdtLevel, "uidvdtLevel")
        Me.uidvdtLevel.Name = "uidvdtLevel"
        Me.uidvdtLevel.Tag = "LMT,59"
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
        Me.LinkLabel22.TabStop = true
        Me.LinkLabel22.UseCompatibleTextRendering = true
        Me.LinkLabel22.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label80
        '
        Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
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
        Me.LinkLabel10.TabStop = true
        Me.LinkLabel10.UseCompatibleTextRendering = true
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "LMT,57"
        '
        'Label35
        '
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "LMT,58"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'uiUelStyle
        '
        Me.uiUelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiUelStyle, "uiUelStyle")
        Me.uiUelStyle.Items.AddRange(New Object() {resources.GetString("uiUelStyle.Items"), resources.GetString("uiUelStyle.Items1")})
        Me.uiUelStyle.Name = "uiUelStyle"
        Me.uiUelStyle.PreviousValue = Nothing
        Me.uiUelStyle.PrintDescription = ""
        Me.uiUelStyle.SelectedIndexRefreshed = false
        Me.uiUelStyle.SelectedIndexRefreshedEnable = true
        Me.uiUelStyle.Tag = "OPG,41"
        '
        'uiOelStyle
        '
        Me.uiOelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiOelStyle, "uiOelStyle")
        Me.uiOelStyle.Items.AddRange(New Object() {resources.GetString("uiOelStyle.Items"), resources.GetString("uiOelStyle.Items1")})
        Me.uiOelStyle.Name = "uiOelStyle"
        Me.uiOelStyle.PreviousValue = Nothing
        Me.uiOelStyle.PrintDescription = ""
        Me.uiOelStyle.SelectedIndexRefreshed = false
        Me.uiOelStyle.SelectedIndexRefreshedEnable = true
        Me.uiOelStyle.Tag = "OPG,36"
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
        Me.LinkLabel11.TabStop = true
        Me.LinkLabel11.UseCompatibleTextRendering = true
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.White
        '
        'tabSummingPointOEL
        '
        resources.ApplyResources(Me.tabSummingPointOEL, "tabSummingPointOEL")
        Me.tabSummingPointOEL.Controls.Add(Me.TabControl1)
        Me.tabSummingPointOEL.Name = "tabSummingPointOEL"
        Me.tabSummingPointOEL.UseVisualStyleBackColor = true
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tabPrimary)
        Me.TabControl1.Controls.Add(Me.tabSecondary)
        Me.TabControl1.HotTrack = true
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tabPrimary
        '
        resources.ApplyResources(Me.tabPrimary, "tabPrimary")
        Me.tabPrimary.Controls.Add(Me.TextBox29)
        Me.tabPrimary.Controls.Add(Me.TextBox28)
        Me.tabPrimary.Controls.Add(Me.TextBox27)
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
        '
        'TextBox29
        '
        resources.ApplyResources(Me.TextBox29, "TextBox29")
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Tag = "LMT,8"
        '
        'TextBox28
        '
        resources.ApplyResources(Me.TextBox28, "TextBox28")
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Tag = "LMT,9"
        '
        'TextBox27
        '
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Tag = "LMT,10"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Name = "Label50"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        '
        'TextBox39
        '
        resources.ApplyResources(Me.TextBox39, "TextBox39")
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Tag = "LMT,15"
        '
        'Label48
        '
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'TextBox37
        '
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "LMT,14"
        '
        'Label46
        '
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'TextBox38
        '
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "LMT,13"
        '
        'Label47
        '
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'TextBox36
        '
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "LMT,17"
        '
        'Label45
        '
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'TextBox34
        '
        resources.ApplyResources(Me.TextBox34, "TextBox34")
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Tag = "LMT,12"
        '
        'Label43
        '
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'TextBox35
        '
        resources.ApplyResources(Me.TextBox35, "TextBox35")
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Tag = "LMT,11"
        '
        'Label44
        '
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'TextBox32
        '
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Tag = "LMT,18"
        '
        'Label42
        '
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'TextBox33
        '
        resources.ApplyResources(Me.TextBox33, "TextBox33")
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Tag = "LMT,16"
        '
        'Label41
        '
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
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
        Me.LinkLabel16.TabStop = true
        Me.LinkLabel16.UseCompatibleTextRendering = true
        Me.LinkLabel16.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'tabSecondary
        '
        resources.ApplyResources(Me.tabSecondary, "tabSecondary")
        Me.tabSecondary.Controls.Add(Me.TextBox25)
        Me.tabSecondary.Controls.Add(Me.TextBox24)
        Me.tabSecondary.Controls.Add(Me.TextBox23)
        Me.tabSecondary.Controls.Add(Me.LinkLabel1)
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
        '
        'TextBox25
        '
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Tag = "LMT,217"
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Tag = "LMT,218"
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Tag = "LMT,219"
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
        Me.LinkLabel1.TabStop = true
        Me.LinkLabel1.UseCompatibleTextRendering = true
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Name = "Label88"
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Name = "Label89"
        '
        'TextBox68
        '
        resources.ApplyResources(Me.TextBox68, "TextBox68")
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Tag = "LMT,225"
        '
        'Label90
        '
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        '
        'TextBox69
        '
        resources.ApplyResources(Me.TextBox69, "TextBox69")
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Tag = "LMT,224"
        '
        'Label91
        '
        Me.Label91.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        '
        'TextBox70
        '
        resources.ApplyResources(Me.TextBox70, "TextBox70")
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Tag = "LMT,223"
        '
        'Label92
        '
        Me.Label92.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        '
        'TextBox71
        '
        resources.ApplyResources(Me.TextBox71, "TextBox71")
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Tag = "LMT,227"
        '
        'Label93
        '
        Me.Label93.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        '
        'TextBox72
        '
        resources.ApplyResources(Me.TextBox72, "TextBox72")
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Tag = "LMT,222"
        '
        'Label94
        '
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        '
        'TextBox73
        '
        resources.ApplyResources(Me.TextBox73, "TextBox73")
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Tag = "LMT,221"
        '
        'Label95
        '
        Me.Label95.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        '
        'TextBox74
        '
        resources.ApplyResources(Me.TextBox74, "TextBox74")
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Tag = "LMT,228"
        '
        'Label96
        '
        Me.Label96.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        '
        'TextBox75
        '
        resources.ApplyResources(Me.TextBox75, "TextBox75")
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Tag = "LMT,226"
        '
        'Label97
        '
        Me.Label97.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        '
        'tabUEL
        '
        resources.ApplyResources(Me.tabUEL, "tabUEL")
        Me.tabUEL.Controls.Add(Me.TabControl3)
        Me.tabUEL.Name = "tabUEL"
        Me.tabUEL.UseVisualStyleBackColor = true
        '
        'TabControl3
        '
        resources.ApplyResources(Me.TabControl3, "TabControl3")
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.HotTrack = true
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        '
        'TabPage3
        '
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Controls.Add(Me.uiUELChart1)
        Me.TabPage3.Controls.Add(Me.ui5PointCurve1)
        Me.TabPage3.Controls.Add(Me.ui3PointCurve1)
        Me.TabPage3.Controls.Add(Me.uiCurveSelection1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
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
        Me.TabPage3.Controls.Add(Me.LinkLabel3)
        Me.TabPage3.Name = "TabPage3"
        '
        'uiUELChart1
        '
        resources.ApplyResources(Me.uiUELChart1, "uiUELChart1")
        Me.uiUELChart1.Name = "uiUELChart1"
        Me.uiUELChart1.ScrollGrace = 0R
        Me.uiUELChart1.ScrollMaxX = 0R
        Me.uiUELChart1.ScrollMaxY = 0R
        Me.uiUELChart1.ScrollMaxY2 = 0R
        Me.uiUELChart1.ScrollMinX = 0R
        Me.uiUELChart1.ScrollMinY = 0R
        Me.uiUELChart1.ScrollMinY2 = 0R
        '
        'ui5PointCurve1
        '
        resources.ApplyResources(Me.ui5PointCurve1, "ui5PointCurve1")
        Me.ui5PointCurve1.Name = "ui5PointCurve1"
        '
        'ui3PointCurve1
        '
        Me.ui3PointCurve1.Checked = true
        resources.ApplyResources(Me.ui3PointCurve1, "ui3PointCurve1")
        Me.ui3PointCurve1.Name = "ui3PointCurve1"
        Me.ui3PointCurve1.TabStop = true
        '
        'uiCurveSelection1
        '
        Me.uiCurveSelection1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiCurveSelection1, "uiCurveSelection1")
        Me.uiCurveSelection1.Items.AddRange(New Object() {resources.GetString("uiCurveSelection1.Items"), resources.GetString("uiCurveSelection1.Items1")})
        Me.uiCurveSelection1.Name = "uiCurveSelection1"
        Me.uiCurveSelection1.PreviousValue = Nothing
        Me.uiCurveSelection1.PrintDescription = ""
        Me.uiCurveSelection1.SelectedIndexRefreshed = false
        Me.uiCurveSelection1.SelectedIndexRefreshedEnable = true
        Me.uiCurveSelection1.Tag = "LMT,56"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Label72
        '
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        '
        'uiKVar5_1
        '
        resources.ApplyResources(Me.uiKVar5_1, "uiKVar5_1")
        Me.uiKVar5_1.Name = "uiKVar5_1"
        Me.uiKVar5_1.Tag = "LMT,55"
        '
        'lblKVAR5_1
        '
        Me.lblKVAR5_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR5_1, "lblKVAR5_1")
        Me.lblKVAR5_1.Name = "lblKVAR5_1"
        '
        'uiKw5_1
        '
        resources.ApplyResources(Me.uiKw5_1, "uiKw5_1")
        Me.uiKw5_1.Name = "uiKw5_1"
        Me.uiKw5_1.Tag = "LMT,50"
        '
        'lblKW5_1
        '
        Me.lblKW5_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW5_1, "lblKW5_1")
        Me.lblKW5_1.Name = "lblKW5_1"
        '
        'uiKVar4_1
        '
        resources.ApplyResources(Me.uiKVar4_1, "uiKVar4_1")
        Me.uiKVar4_1.Name = "uiKVar4_1"
        Me.uiKVar4_1.Tag = "LMT,54"
        '
        'lblKVAR4_1
        '
        Me.lblKVAR4_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR4_1, "lblKVAR4_1")
        Me.lblKVAR4_1.Name = "lblKVAR4_1"
        '
        'uiKw4_1
        '
        resources.ApplyResources(Me.uiKw4_1, "uiKw4_1")
        Me.uiKw4_1.Name = "uiKw4_1"
        Me.uiKw4_1.Tag = "LMT,49"
        '
        'lblKW4_1
        '
        Me.lblKW4_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW4_1, "lblKW4_1")
        Me.lblKW4_1.Name = "lblKW4_1"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Name = "Label54"
        '
        'uiKVar3_1
        '
        resources.ApplyResources(Me.uiKVar3_1, "uiKVar3_1")
        Me.uiKVar3_1.Name = "uiKVar3_1"
        Me.uiKVar3_1.Tag = "LMT,53"
        '
        'Label62
        '
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        '
        'uiKw3_1
        '
        resources.ApplyResources(Me.uiKw3_1, "uiKw3_1")
        Me.uiKw3_1.Name = "uiKw3_1"
        Me.uiKw3_1.Tag = "LMT,48"
        '
        'Label63
        '
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        '
        'uiKVar2_1
        '
        resources.ApplyResources(Me.uiKVar2_1, "uiKVar2_1")
        Me.uiKVar2_1.Name = "uiKVar2_1"
        Me.uiKVar2_1.Tag = "LMT,52"
        '
        'Label64
        '
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        '
        'uiKVar1_1
        '
        resources.ApplyResources(Me.uiKVar1_1, "uiKVar1_1")
        Me.uiKVar1_1.Name = "uiKVar1_1"
        Me.uiKVar1_1.Tag = "LMT,51"
        '
        'Label65
        '
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        '
        'uiKw2_1
        '
        resources.ApplyResources(Me.uiKw2_1, "uiKw2_1")
        Me.uiKw2_1.Name = "uiKw2_1"
        Me.uiKw2_1.Tag = "LMT,47"
        '
        'Label66
        '
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        '
        'uiKw1_1
        '
        resources.ApplyResources(Me.uiKw1_1, "uiKw1_1")
        Me.uiKw1_1.Name = "uiKw1_1"
        Me.uiKw1_1.Tag = "LMT,46"
        '
        'Label67
        '
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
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
        Me.LinkLabel3.TabStop = true
        Me.LinkLabel3.UseCompatibleTextRendering = true
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'TabPage4
        '
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.uiUELChart2)
        Me.TabPage4.Controls.Add(Me.ui5PointCurve2)
        Me.TabPage4.Controls.Add(Me.ui3PointCurve2)
        Me.TabPage4.Controls.Add(Me.uiCurveSelection2)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label8)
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
        Me.TabPage4.Controls.Add(Me.LinkLabel4)
        Me.TabPage4.Name = "TabPage4"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'uiUELChart2
        '
        resources.ApplyResources(Me.uiUELChart2, "uiUELChart2")
        Me.uiUELChart2.Name = "uiUELChart2"
        Me.uiUELChart2.ScrollGrace = 0R
        Me.uiUELChart2.ScrollMaxX = 0R
        Me.uiUELChart2.ScrollMaxY = 0R
        Me.uiUELChart2.ScrollMaxY2 = 0R
        Me.uiUELChart2.ScrollMinX = 0R
        Me.uiUELChart2.ScrollMinY = 0R
        Me.uiUELChart2.ScrollMinY2 = 0R
        '
        'ui5PointCurve2
        '
        resources.ApplyResources(Me.ui5PointCurve2, "ui5PointCurve2")
        Me.ui5PointCurve2.Name = "ui5PointCurve2"
        '
        'ui3PointCurve2
        '
        Me.ui3PointCurve2.Checked = true
        resources.ApplyResources(Me.ui3PointCurve2, "ui3PointCurve2")
        Me.ui3PointCurve2.Name = "ui3PointCurve2"
        Me.ui3PointCurve2.TabStop = true
        '
        'uiCurveSelection2
        '
        Me.uiCurveSelection2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiCurveSelection2, "uiCurveSelection2")
        Me.uiCurveSelection2.Items.AddRange(New Object() {resources.GetString("uiCurveSelection2.Items"), resources.GetString("uiCurveSelection2.Items1")})
        Me.uiCurveSelection2.Name = "uiCurveSelection2"
        Me.uiCurveSelection2.PreviousValue = Nothing
        Me.uiCurveSelection2.PrintDescription = ""
        Me.uiCurveSelection2.SelectedIndexRefreshed = false
        Me.uiCurveSelection2.SelectedIndexRefreshedEnable = true
        Me.uiCurveSelection2.Tag = "LMT,266"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'Label99
        '
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        '
        'uiKVar5_2
        '
        resources.ApplyResources(Me.uiKVar5_2, "uiKVar5_2")
        Me.uiKVar5_2.Name = "uiKVar5_2"
        Me.uiKVar5_2.Tag = "LMT,265"
        '
        'lblKVAR5_2
        '
        Me.lblKVAR5_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR5_2, "lblKVAR5_2")
        Me.lblKVAR5_2.Name = "lblKVAR5_2"
        '
        'uiKw5_2
        '
        resources.ApplyResources(Me.uiKw5_2, "uiKw5_2")
        Me.uiKw5_2.Name = "uiKw5_2"
        Me.uiKw5_2.Tag = "LMT,260"
        '
        'lblKW5_2
        '
        Me.lblKW5_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW5_2, "lblKW5_2")
        Me.lblKW5_2.Name = "lblKW5_2"
        '
        'uiKVar4_2
        '
        resources.ApplyResources(Me.uiKVar4_2, "uiKVar4_2")
        Me.uiKVar4_2.Name = "uiKVar4_2"
        Me.uiKVar4_2.Tag = "LMT,264"
        '
        'lblKVAR4_2
        '
        Me.lblKVAR4_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKVAR4_2, "lblKVAR4_2")
        Me.lblKVAR4_2.Name = "lblKVAR4_2"
        '
        'uiKw4_2
        '
        resources.ApplyResources(Me.uiKw4_2, "uiKw4_2")
        Me.uiKw4_2.Name = "uiKw4_2"
        Me.uiKw4_2.Tag = "LMT,259"
        '
        'lblKW4_2
        '
        Me.lblKW4_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblKW4_2, "lblKW4_2")
        Me.lblKW4_2.Name = "lblKW4_2"
        '
        'uiKVar3_2
        '
        resources.ApplyResources(Me.uiKVar3_2, "uiKVar3_2")
        Me.uiKVar3_2.Name = "uiKVar3_2"
        Me.uiKVar3_2.Tag = "LMT,263"
        '
        'Label106
        '
        Me.Label106.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        '
        'uiKw3_2
        '
        resources.ApplyResources(Me.uiKw3_2, "uiKw3_2")
        Me.uiKw3_2.Name = "uiKw3_2"
        Me.uiKw3_2.Tag = "LMT,258"
        '
        'Label107
        '
        Me.Label107.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        '
        'uiKVar2_2
        '
        resources.ApplyResources(Me.uiKVar2_2, "uiKVar2_2")
        Me.uiKVar2_2.Name = "uiKVar2_2"
        Me.uiKVar2_2.Tag = "LMT,262"
        '
        'Label108
        '
        Me.Label108.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"
        '
        'uiKVar1_2
        '
        resources.ApplyResources(Me.uiKVar1_2, "uiKVar1_2")
        Me.uiKVar1_2.Name = "uiKVar1_2"
        Me.uiKVar1_2.Tag = "LMT,261"
        '
        'Label109
        '
        Me.Label109.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        '
        'uiKw2_2
        '
        resources.ApplyResources(Me.uiKw2_2, "uiKw2_2")
        Me.uiKw2_2.Name = "uiKw2_2"
        Me.uiKw2_2.Tag = "LMT,257"
        '
        'Label110
        '
        Me.Label110.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        '
        'uiKw1_2
        '
        resources.ApplyResources(Me.uiKw1_2, "uiKw1_2")
        Me.uiKw1_2.Name = "uiKw1_2"
        Me.uiKw1_2.Tag = "LMT,256"
        '
        'Label111
        '
        Me.Label111.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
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
        Me.LinkLabel4.TabStop = true
        Me.LinkLabel4.UseCompatibleTextRendering = true
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'tabTakeOverOEL
        '
        resources.ApplyResources(Me.tabTakeOverOEL, "tabTakeOverOEL")
        Me.tabTakeOverOEL.Controls.Add(Me.TabControl2)
        Me.tabTakeOverOEL.Name = "tabTakeOverOEL"
        Me.tabTakeOverOEL.UseVisualStyleBackColor = true
        '
        'TabControl2
        '
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.HotTrack = true
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TakeoverOEL1)
        Me.TabPage1.Controls.Add(Me.btnTakeoverOELResetZoom1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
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
        '
        'TakeoverOEL1
        '
        resources.ApplyResources(Me.TakeoverOEL1, "TakeoverOEL1")
        Me.TakeoverOEL1.Name = "TakeoverOEL1"
        Me.TakeoverOEL1.ScrollGrace = 0R
        Me.TakeoverOEL1.ScrollMaxX = 0R
        Me.TakeoverOEL1.ScrollMaxY = 0R
        Me.TakeoverOEL1.ScrollMaxY2 = 0R
        Me.TakeoverOEL1.ScrollMinX = 0R
        Me.TakeoverOEL1.ScrollMinY = 0R
        Me.TakeoverOEL1.ScrollMinY2 = 0R
        '
        'btnTakeoverOELResetZoom1
        '
        resources.ApplyResources(Me.btnTakeoverOELResetZoom1, "btnTakeoverOELResetZoom1")
        Me.btnTakeoverOELResetZoom1.Name = "btnTakeoverOELResetZoom1"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.LimeGreen
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.Name = "Label9"
        '
        'chkOnline
        '
        resources.ApplyResources(Me.chkOnline, "chkOnline")
        Me.chkOnline.BackColor = System.Drawing.SystemColors.Control
        Me.chkOnline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnline.Name = "chkOnline"
        Me.chkOnline.UseVisualStyleBackColor = false
        '
        'chkOffline
        '
        resources.ApplyResources(Me.chkOffline, "chkOffline")
        Me.chkOffline.BackColor = System.Drawing.SystemColors.Control
        Me.chkOffline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOffline.Name = "chkOffline"
        Me.chkOffline.UseVisualStyleBackColor = false
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Name = "Label51"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Name = "Label52"
        '
        'txtOnlineITime
        '
        resources.ApplyResources(Me.txtOnlineITime, "txtOnlineITime")
        Me.txtOnlineITime.Name = "txtOnlineITime"
        Me.txtOnlineITime.Tag = "LMT,24"
        '
        'Label55
        '
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'txtOfflineITime
        '
        resources.ApplyResources(Me.txtOfflineITime, "txtOfflineITime")
        Me.txtOfflineITime.Name = "txtOfflineITime"
        Me.txtOfflineITime.Tag = "LMT,21"
        '
        'Label56
        '
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'txtOnlineIMin
        '
        resources.ApplyResources(Me.txtOnlineIMin, "txtOnlineIMin")
        Me.txtOnlineIMin.Name = "txtOnlineIMin"
        Me.txtOnlineIMin.Tag = "LMT,23"
        '
        'Label57
        '
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'txtOnlineIMax
        '
        resources.ApplyResources(Me.txtOnlineIMax, "txtOnlineIMax")
        Me.txtOnlineIMax.Name = "txtOnlineIMax"
        Me.txtOnlineIMax.Tag = "LMT,22"
        '
        'Label58
        '
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'txtOfflineIMin
        '
        resources.ApplyResources(Me.txtOfflineIMin, "txtOfflineIMin")
        Me.txtOfflineIMin.Name = "txtOfflineIMin"
        Me.txtOfflineIMin.Tag = "LMT,20"
        '
        'Label59
        '
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        '
        'txtOfflineIMax
        '
        resources.ApplyResources(Me.txtOfflineIMax, "txtOfflineIMax")
        Me.txtOfflineIMax.Name = "txtOfflineIMax"
        Me.txtOfflineIMax.Tag = "LMT,19"
        '
        'Label60
        '
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'LinkLabel17
        '
        Me.LinkLabel17.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel17, "LinkLabel17")
        Me.LinkLabel17.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel17.ForeColor = System.Drawing.Color.White
        Me.LinkLabel17.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel17.LinkColor = System.Drawing.Color.White
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.TabStop = true
        Me.LinkLabel17.UseCompatibleTextRendering = true
        Me.LinkLabel17.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.TakeoverOEL2)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.chkTakeoverOELZoomEnable2)
        Me.TabPage2.Controls.Add(Me.btnTakeoverOELResetZoom2)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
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
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.LinkLabel2)
        Me.TabPage2.Name = "TabPage2"
        '
        'TakeoverOEL2
        '
        resources.ApplyResources(Me.TakeoverOEL2, "TakeoverOEL2")
        Me.TakeoverOEL2.Name = "TakeoverOEL2"
        Me.TakeoverOEL2.ScrollGrace = 0R
        Me.TakeoverOEL2.ScrollMaxX = 0R
        Me.TakeoverOEL2.ScrollMaxY = 0R
        Me.TakeoverOEL2.ScrollMaxY2 = 0R
        Me.TakeoverOEL2.ScrollMinX = 0R
        Me.TakeoverOEL2.ScrollMinY = 0R
        Me.TakeoverOEL2.ScrollMinY2 = 0R
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'chkTakeoverOELZoomEnable2
        '
        resources.ApplyResources(Me.chkTakeoverOELZoomEnable2, "chkTakeoverOELZoomEnable2")
        Me.chkTakeoverOELZoomEnable2.BackColor = System.Drawing.SystemColors.Control
        Me.chkTakeoverOELZoomEnable2.Checked = true
        Me.chkTakeoverOELZoomEnable2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTakeoverOELZoomEnable2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTakeoverOELZoomEnable2.Name = "chkTakeoverOELZoomEnable2"
        Me.chkTakeoverOELZoomEnable2.UseVisualStyleBackColor = false
        '
        'btnTakeoverOELResetZoom2
        '
        resources.ApplyResources(Me.btnTakeoverOELResetZoom2, "btnTakeoverOELResetZoom2")
        Me.btnTakeoverOELResetZoom2.Name = "btnTakeoverOELResetZoom2"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.LimeGreen
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Blue
        Me.Label12.Name = "Label12"
        '
        'chkOnline2
        '
        resources.ApplyResources(Me.chkOnline2, "chkOnline2")
        Me.chkOnline2.BackColor = System.Drawing.SystemColors.Control
        Me.chkOnline2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnline2.Name = "chkOnline2"
        Me.chkOnline2.UseVisualStyleBackColor = false
        '
        'chkOffline2
        '
        resources.ApplyResources(Me.chkOffline2, "chkOffline2")
        Me.chkOffline2.BackColor = System.Drawing.SystemColors.Control
        Me.chkOffline2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOffline2.Name = "chkOffline2"
        Me.chkOffline2.UseVisualStyleBackColor = false
        '
        'txtOnlineITime2
        '
        resources.ApplyResources(Me.txtOnlineITime2, "txtOnlineITime2")
        Me.txtOnlineITime2.Name = "txtOnlineITime2"
        Me.txtOnlineITime2.Tag = "LMT,234"
        '
        'Label82
        '
        Me.Label82.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'txtOnlineIMin2
        '
        resources.ApplyResources(Me.txtOnlineIMin2, "txtOnlineIMin2")
        Me.txtOnlineIMin2.Name = "txtOnlineIMin2"
        Me.txtOnlineIMin2.Tag = "LMT,233"
        '
        'Label84
        '
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        '
        'txtOnlineIMax2
        '
        resources.ApplyResources(Me.txtOnlineIMax2, "txtOnlineIMax2")
        Me.txtOnlineIMax2.Name = "txtOnlineIMax2"
        Me.txtOnlineIMax2.Tag = "LMT,232"
        '
        'Label85
        '
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        '
        'txtOfflineITime2
        '
        resources.ApplyResources(Me.txtOfflineITime2, "txtOfflineITime2")
        Me.txtOfflineITime2.Name = "txtOfflineITime2"
        Me.txtOfflineITime2.Tag = "LMT,231"
        '
        'Label83
        '
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        '
        'txtOfflineIMin2
        '
        resources.ApplyResources(Me.txtOfflineIMin2, "txtOfflineIMin2")
        Me.txtOfflineIMin2.Name = "txtOfflineIMin2"
        Me.txtOfflineIMin2.Tag = "LMT,230"
        '
        'Label86
        '
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        '
        'txtOfflineIMax2
        '
        resources.ApplyResources(Me.txtOfflineIMax2, "txtOfflineIMax2")
        Me.txtOfflineIMax2.Name = "txtOfflineIMax2"
        Me.txtOfflineIMax2.Tag = "LMT,229"
        '
        'Label87
        '
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel2.ForeColor = System.Drawing.Color.White
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = true
        Me.LinkLabel2.UseCompatibleTextRendering = true
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'tabSCL
        '
        resources.ApplyResources(Me.tabSCL, "tabSCL")
        Me.tabSCL.Controls.Add(Me.TabControl4)
        Me.tabSCL.Name = "tabSCL"
        Me.tabSCL.UseVisualStyleBackColor = true
        '
        'TabControl4
        '
        resources.ApplyResources(Me.TabControl4, "TabControl4")
        Me.TabControl4.Controls.Add(Me.TabPage5)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.HotTrack = true
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        '
        'TabPage5
        '
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Controls.Add(Me.TextBox26)
        Me.TabPage5.Controls.Add(Me.TextBox21)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.TextBox58)
        Me.TabPage5.Controls.Add(Me.Label75)
        Me.TabPage5.Controls.Add(Me.TextBox56)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.TextBox57)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.LinkLabel5)
        Me.TabPage5.Name = "TabPage5"
        '
        'TextBox26
        '
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "LMT,92"
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "LMT,86"
        '
        'Label36
        '
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'TextBox58
        '
        resources.ApplyResources(Me.TextBox58, "TextBox58")
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Tag = "LMT,85"
        '
        'Label75
        '
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        '
        'TextBox56
        '
        resources.ApplyResources(Me.TextBox56, "TextBox56")
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Tag = "LMT,82"
        '
        'Label73
        '
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        '
        'TextBox57
        '
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "LMT,81"
        '
        'Label74
        '
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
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
        Me.LinkLabel5.TabStop = true
        Me.LinkLabel5.UseCompatibleTextRendering = true
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'TabPage6
        '
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Controls.Add(Me.TextBox30)
        Me.TabPage6.Controls.Add(Me.TextBox22)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.TextBox59)
        Me.TabPage6.Controls.Add(Me.Label76)
        Me.TabPage6.Controls.Add(Me.TextBox60)
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.TabPage6.Controls.Add(Me.TextBox61)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.LinkLabel6)
        Me.TabPage6.Name = "TabPage6"
        '
        'TextBox30
        '
        resources.ApplyResources(Me.TextBox30, "TextBox30")
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Tag = "LMT,282"
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "LMT,296"
        '
        'Label37
        '
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'TextBox59
        '
        resources.ApplyResources(Me.TextBox59, "TextBox59")
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Tag = "LMT,295"
        '
        'Label76
        '
        Me.Label76.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        '
        'TextBox60
        '
        resources.ApplyResources(Me.TextBox60, "TextBox60")
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Tag = "LMT,292"
        '
        'Label77
        '
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        '
        'TextBox61
        '
        resources.ApplyResources(Me.TextBox61, "TextBox61")
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Tag = "LMT,291"
        '
        'Label78
        '
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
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
        Me.LinkLabel6.TabStop = true
        Me.LinkLabel6.UseCompatibleTextRendering = true
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'tabVAR
        '
        Me.tabVAR.BackColor = System.Drawing.SystemColors.Control
        Me.tabVAR.Controls.Add(Me.TabControl5)
        resources.ApplyResources(Me.tabVAR, "tabVAR")
        Me.tabVAR.Name = "tabVAR"
        '
        'TabControl5
        '
        resources.ApplyResources(Me.TabControl5, "TabControl5")
        Me.TabControl5.Controls.Add(Me.TabPage9)
        Me.TabControl5.Controls.Add(Me.TabPage10)
        Me.TabControl5.HotTrack = true
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        '
        'TabPage9
        '
        resources.ApplyResources(Me.TabPage9, "TabPage9")
        Me.TabPage9.Controls.Add(Me.Label39)
        Me.TabPage9.Controls.Add(Me.Label38)
        Me.TabPage9.Controls.Add(Me.TextBox31)
        Me.TabPage9.Controls.Add(Me.TextBox40)
        Me.TabPage9.Controls.Add(Me.LinkLabel12)
        Me.TabPage9.Name = "TabPage9"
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
        'TextBox31
        '
        resources.ApplyResources(Me.TextBox31, "TextBox31")
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Tag = "LMT,185"
        '
        'TextBox40
        '
        resources.ApplyResources(Me.TextBox40, "TextBox40")
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Tag = "LMT,184"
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
        Me.LinkLabel12.TabStop = true
        Me.LinkLabel12.UseCompatibleTextRendering = true
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'TabPage10
        '
        resources.ApplyResources(Me.TabPage10, "TabPage10")
        Me.TabPage10.Controls.Add(Me.Label34)
        Me.TabPage10.Controls.Add(Me.Label15)
        Me.TabPage10.Controls.Add(Me.TextBox44)
        Me.TabPage10.Controls.Add(Me.TextBox47)
        Me.TabPage10.Controls.Add(Me.LinkLabel14)
        Me.TabPage10.Name = "TabPage10"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'TextBox44
        '
        resources.ApplyResources(Me.TextBox44, "TextBox44")
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Tag = "LMT,298"
        '
        'TextBox47
        '
        resources.ApplyResources(Me.TextBox47, "TextBox47")
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Tag = "LMT,297"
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
        Me.LinkLabel14.TabStop = true
        Me.LinkLabel14.UseCompatibleTextRendering = true
        Me.LinkLabel14.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'TabPage8
        '
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.uiSclScaling)
        Me.TabPage8.Controls.Add(Me.uiTakeoverOelScaling)
        Me.TabPage8.Controls.Add(Me.LinkLabel13)
        Me.TabPage8.Controls.Add(Me.uiSummingPointOelScaling)
        Me.TabPage8.Controls.Add(Me.uiSclScalingEnable)
        Me.TabPage8.Controls.Add(Me.uiOelScalingEnable)
        Me.TabPage8.Name = "TabPage8"
        '
        'uiSclScaling
        '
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
        Me.uiSclScaling.Controls.Add(Me.LinkLabel9)
        Me.uiSclScaling.Controls.Add(Me.TextBox20)
        Me.uiSclScaling.Controls.Add(Me.Label33)
        Me.uiSclScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiSclScaling, "uiSclScaling")
        Me.uiSclScaling.Name = "uiSclScaling"
        Me.uiSclScaling.TabStop = false
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "LMT,137"
        '
        'Label28
        '
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'TextBox16
        '
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "LMT,136"
        '
        'Label29
        '
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "LMT,135"
        '
        'Label30
        '
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "LMT,134"
        '
        'Label31
        '
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "LMT,133"
        '
        'Label32
        '
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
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
        Me.LinkLabel9.TabStop = true
        Me.ToolTip.SetToolTip(Me.LinkLabel9, resources.GetString("LinkLabel9.ToolTip"))
        Me.LinkLabel9.UseCompatibleTextRendering = true
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox20
        '
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "LMT,132"
        '
        'Label33
        '
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'uiTakeoverOelScaling
        '
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox5)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label22)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox6)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label23)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox7)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label24)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox8)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label25)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox13)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label26)
        Me.uiTakeoverOelScaling.Controls.Add(Me.LinkLabel8)
        Me.uiTakeoverOelScaling.Controls.Add(Me.TextBox14)
        Me.uiTakeoverOelScaling.Controls.Add(Me.Label27)
        Me.uiTakeoverOelScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiTakeoverOelScaling, "uiTakeoverOelScaling")
        Me.uiTakeoverOelScaling.Name = "uiTakeoverOelScaling"
        Me.uiTakeoverOelScaling.TabStop = false
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "LMT,129"
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "LMT,128"
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "LMT,127"
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "LMT,126"
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "LMT,125"
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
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
        Me.LinkLabel8.TabStop = true
        Me.ToolTip.SetToolTip(Me.LinkLabel8, resources.GetString("LinkLabel8.ToolTip"))
        Me.LinkLabel8.UseCompatibleTextRendering = true
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "LMT,124"
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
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
        Me.LinkLabel13.TabStop = true
        Me.LinkLabel13.UseCompatibleTextRendering = true
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.White
        '
        'uiSummingPointOelScaling
        '
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox11)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label20)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox12)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label21)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox9)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label18)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox10)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label19)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox4)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label17)
        Me.uiSummingPointOelScaling.Controls.Add(Me.LinkLabel7)
        Me.uiSummingPointOelScaling.Controls.Add(Me.TextBox3)
        Me.uiSummingPointOelScaling.Controls.Add(Me.Label16)
        Me.uiSummingPointOelScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiSummingPointOelScaling, "uiSummingPointOelScaling")
        Me.uiSummingPointOelScaling.Name = "uiSummingPointOelScaling"
        Me.uiSummingPointOelScaling.TabStop = false
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "LMT,121"
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "LMT,120"
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "LMT,119"
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "LMT,118"
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "LMT,117"
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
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
        Me.LinkLabel7.TabStop = true
        Me.ToolTip.SetToolTip(Me.LinkLabel7, resources.GetString("LinkLabel7.ToolTip"))
        Me.LinkLabel7.UseCompatibleTextRendering = true
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "LMT,116"
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'uiSclScalingEnable
        '
        Me.uiSclScalingEnable.Checked = true
        Me.uiSclScalingEnable.CheckedValueRefreshed = false
        Me.uiSclScalingEnable.CheckedValueRefreshedEnable = true
        Me.uiSclScalingEnable.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.uiSclScalingEnable, "uiSclScalingEnable")
        Me.uiSclScalingEnable.Name = "uiSclScalingEnable"
        Me.uiSclScalingEnable.PrintDescription = ""
        Me.uiSclScalingEnable.Tag = "LMT,107"
        '
        'uiOelScalingEnable
        '
        Me.uiOelScalingEnable.Checked = true
        Me.uiOelScalingEnable.CheckedValueRefreshed = false
        Me.uiOelScalingEnable.CheckedValueRefreshedEnable = true
        Me.uiOelScalingEnable.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.uiOelScalingEnable, "uiOelScalingEnable")
        Me.uiOelScalingEnable.Name = "uiOelScalingEnable"
        Me.uiOelScalingEnable.PrintDescription = ""
        Me.uiOelScalingEnable.Tag = "LMT,106"
        '
        'LimiterForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = false
        Me.Name = "LimiterForm"
        Me.Tag = "Limiters"
        Me.tabMain.ResumeLayout(false)
        Me.TabPage7.ResumeLayout(false)
        Me.TabPage7.PerformLayout
        Me.tabSummingPointOEL.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.tabPrimary.ResumeLayout(false)
        Me.tabPrimary.PerformLayout
        Me.tabSecondary.ResumeLayout(false)
        Me.tabSecondary.PerformLayout
        Me.tabUEL.ResumeLayout(false)
        Me.TabControl3.ResumeLayout(false)
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.TabPage4.ResumeLayout(false)
        Me.TabPage4.PerformLayout
        Me.tabTakeOverOEL.ResumeLayout(false)
        Me.TabControl2.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.tabSCL.ResumeLayout(false)
        Me.TabControl4.ResumeLayout(false)
        Me.TabPage5.ResumeLayout(false)
        Me.TabPage5.PerformLayout
        Me.TabPage6.ResumeLayout(false)
        Me.TabPage6.PerformLayout
        Me.tabVAR.ResumeLayout(false)
        Me.TabControl5.ResumeLayout(false)
        Me.TabPage9.ResumeLayout(false)
        Me.TabPage9.PerformLayout
        Me.TabPage10.ResumeLayout(false)
        Me.TabPage10.PerformLayout
        Me.TabPage8.ResumeLayout(false)
        Me.uiSclScaling.ResumeLayout(false)
        Me.uiSclScaling.PerformLayout
        Me.uiTakeoverOelScaling.ResumeLayout(false)
        Me.uiTakeoverOelScaling.PerformLayout
        Me.uiSummingPointOelScaling.ResumeLayout(false)
        Me.uiSummingPointOelScaling.PerformLayout
        Me.ResumeLayout(false)

End Sub
End Class
