Imports CalnoVex
Imports DECSLibrary
Imports ZedGraph


''' <summary>
''' Integration class for Protection.vb (Partial)
''' </summary>
''' <remarks>
''' This window handles everything related to the Protection screen.
''' </remarks>
Partial Public Class Protection
    Inherits System.Windows.Forms.Form

#Region "Private Code"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Protection))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabProtect1 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.CustomComboBox5 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox4 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox7 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox6 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox3 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox = New CalnoVex.CustomComboBox()
        Me.CustomComboBox1 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox2 = New CalnoVex.CustomComboBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.tabSecondary = New System.Windows.Forms.TabPage()
        Me.CustomComboBox31 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox30 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox29 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox28 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox27 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox26 = New CalnoVex.CustomComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.tab24VoltsPerHz = New System.Windows.Forms.TabPage()
        Me.CustomComboBox25 = New CalnoVex.CustomComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CustomComboBox12 = New CalnoVex.CustomComboBox()
        Me.tabLOS = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CustomComboBox9 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox8 = New CalnoVex.CustomComboBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.uiEDMGroupBox = New System.Windows.Forms.GroupBox()
        Me.uiCalculator = New System.Windows.Forms.Button()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.uiPoleRatioEdit = New System.Windows.Forms.TextBox()
        Me.CustomComboBox11 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox10 = New CalnoVex.CustomComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tabRelaySetup = New System.Windows.Forms.TabPage()
        Me.CustomComboBox24 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox23 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox22 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox21 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox20 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox19 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox18 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox17 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox16 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox15 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox14 = New CalnoVex.CustomComboBox()
        Me.CustomComboBox13 = New CalnoVex.CustomComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tabProtect1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tabSecondary.SuspendLayout()
        Me.tab24VoltsPerHz.SuspendLayout()
        Me.tabLOS.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.uiEDMGroupBox.SuspendLayout()
        Me.tabRelaySetup.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.Controls.Add(Me.tabProtect1)
        Me.tabMain.Controls.Add(Me.tab24VoltsPerHz)
        Me.tabMain.Controls.Add(Me.tabLOS)
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Controls.Add(Me.tabRelaySetup)
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.ToolTip.SetToolTip(Me.tabMain, resources.GetString("tabMain.ToolTip"))
        '
        'tabProtect1
        '
        resources.ApplyResources(Me.tabProtect1, "tabProtect1")
        Me.tabProtect1.Controls.Add(Me.TabControl1)
        Me.tabProtect1.Name = "tabProtect1"
        Me.ToolTip.SetToolTip(Me.tabProtect1, resources.GetString("tabProtect1.ToolTip"))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tabPrimary)
        Me.TabControl1.Controls.Add(Me.tabSecondary)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.ToolTip.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'tabPrimary
        '
        resources.ApplyResources(Me.tabPrimary, "tabPrimary")
        Me.tabPrimary.Controls.Add(Me.LinkLabel18)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox5)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox4)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox7)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox6)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox3)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox1)
        Me.tabPrimary.Controls.Add(Me.CustomComboBox2)
        Me.tabPrimary.Controls.Add(Me.TextBox42)
        Me.tabPrimary.Controls.Add(Me.Label31)
        Me.tabPrimary.Controls.Add(Me.LinkLabel26)
        Me.tabPrimary.Controls.Add(Me.Label16)
        Me.tabPrimary.Controls.Add(Me.Label17)
        Me.tabPrimary.Controls.Add(Me.Label18)
        Me.tabPrimary.Controls.Add(Me.Label19)
        Me.tabPrimary.Controls.Add(Me.TextBox15)
        Me.tabPrimary.Controls.Add(Me.Label26)
        Me.tabPrimary.Controls.Add(Me.LinkLabel7)
        Me.tabPrimary.Controls.Add(Me.TextBox16)
        Me.tabPrimary.Controls.Add(Me.TextBox17)
        Me.tabPrimary.Controls.Add(Me.Label28)
        Me.tabPrimary.Controls.Add(Me.LinkLabel8)
        Me.tabPrimary.Controls.Add(Me.TextBox18)
        Me.tabPrimary.Controls.Add(Me.TextBox19)
        Me.tabPrimary.Controls.Add(Me.Label30)
        Me.tabPrimary.Controls.Add(Me.LinkLabel9)
        Me.tabPrimary.Controls.Add(Me.TextBox20)
        Me.tabPrimary.Controls.Add(Me.TextBox21)
        Me.tabPrimary.Controls.Add(Me.Label32)
        Me.tabPrimary.Controls.Add(Me.LinkLabel10)
        Me.tabPrimary.Controls.Add(Me.TextBox40)
        Me.tabPrimary.Controls.Add(Me.Label5)
        Me.tabPrimary.Controls.Add(Me.Label4)
        Me.tabPrimary.Controls.Add(Me.TextBox2)
        Me.tabPrimary.Controls.Add(Me.Label2)
        Me.tabPrimary.Controls.Add(Me.LinkLabel4)
        Me.tabPrimary.Controls.Add(Me.TextBox3)
        Me.tabPrimary.Controls.Add(Me.TextBox1)
        Me.tabPrimary.Controls.Add(Me.Label1)
        Me.tabPrimary.Controls.Add(Me.LinkLabel2)
        Me.tabPrimary.Controls.Add(Me.TextBox5)
        Me.tabPrimary.Name = "tabPrimary"
        Me.ToolTip.SetToolTip(Me.tabPrimary, resources.GetString("tabPrimary.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel18, resources.GetString("LinkLabel18.ToolTip"))
        Me.LinkLabel18.UseCompatibleTextRendering = True
        Me.LinkLabel18.VisitedLinkColor = System.Drawing.Color.White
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
        Me.CustomComboBox5.Tag = "PRT,8"
        Me.ToolTip.SetToolTip(Me.CustomComboBox5, resources.GetString("CustomComboBox5.ToolTip"))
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
        Me.CustomComboBox4.Tag = "PRT,2"
        Me.ToolTip.SetToolTip(Me.CustomComboBox4, resources.GetString("CustomComboBox4.ToolTip"))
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
        Me.CustomComboBox7.Tag = "PRT,5"
        Me.ToolTip.SetToolTip(Me.CustomComboBox7, resources.GetString("CustomComboBox7.ToolTip"))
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
        Me.CustomComboBox6.Tag = "PRT,6"
        Me.ToolTip.SetToolTip(Me.CustomComboBox6, resources.GetString("CustomComboBox6.ToolTip"))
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
        Me.CustomComboBox3.Tag = "PRT,3"
        Me.ToolTip.SetToolTip(Me.CustomComboBox3, resources.GetString("CustomComboBox3.ToolTip"))
        '
        'CustomComboBox
        '
        resources.ApplyResources(Me.CustomComboBox, "CustomComboBox")
        Me.CustomComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox.Items.AddRange(New Object() {resources.GetString("CustomComboBox.Items"), resources.GetString("CustomComboBox.Items1")})
        Me.CustomComboBox.Name = "CustomComboBox"
        Me.CustomComboBox.PreviousValue = Nothing
        Me.CustomComboBox.PrintDescription = ""
        Me.CustomComboBox.SelectedIndexRefreshed = False
        Me.CustomComboBox.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox.Tag = "PRT,4"
        Me.ToolTip.SetToolTip(Me.CustomComboBox, resources.GetString("CustomComboBox.ToolTip"))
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
        Me.CustomComboBox1.Tag = "PRT,1"
        Me.ToolTip.SetToolTip(Me.CustomComboBox1, resources.GetString("CustomComboBox1.ToolTip"))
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
        Me.CustomComboBox2.Tag = "PRT,7"
        Me.ToolTip.SetToolTip(Me.CustomComboBox2, resources.GetString("CustomComboBox2.ToolTip"))
        '
        'TextBox42
        '
        resources.ApplyResources(Me.TextBox42, "TextBox42")
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Tag = "PRT,39"
        Me.ToolTip.SetToolTip(Me.TextBox42, resources.GetString("TextBox42.ToolTip"))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label31.Name = "Label31"
        Me.ToolTip.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel26, resources.GetString("LinkLabel26.ToolTip"))
        Me.LinkLabel26.UseCompatibleTextRendering = True
        Me.LinkLabel26.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Name = "Label16"
        Me.ToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Name = "Label17"
        Me.ToolTip.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Name = "Label18"
        Me.ToolTip.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Name = "Label19"
        Me.ToolTip.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "PRT,37"
        Me.ToolTip.SetToolTip(Me.TextBox15, resources.GetString("TextBox15.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Name = "Label26"
        Me.ToolTip.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel7, resources.GetString("LinkLabel7.ToolTip"))
        Me.LinkLabel7.UseCompatibleTextRendering = True
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox16
        '
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "PRT,36"
        Me.ToolTip.SetToolTip(Me.TextBox16, resources.GetString("TextBox16.ToolTip"))
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "PRT,35"
        Me.ToolTip.SetToolTip(Me.TextBox17, resources.GetString("TextBox17.ToolTip"))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Name = "Label28"
        Me.ToolTip.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel8, resources.GetString("LinkLabel8.ToolTip"))
        Me.LinkLabel8.UseCompatibleTextRendering = True
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "PRT,34"
        Me.ToolTip.SetToolTip(Me.TextBox18, resources.GetString("TextBox18.ToolTip"))
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "PRT,31"
        Me.ToolTip.SetToolTip(Me.TextBox19, resources.GetString("TextBox19.ToolTip"))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label30.Name = "Label30"
        Me.ToolTip.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel9, resources.GetString("LinkLabel9.ToolTip"))
        Me.LinkLabel9.UseCompatibleTextRendering = True
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox20
        '
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "PRT,27"
        Me.ToolTip.SetToolTip(Me.TextBox20, resources.GetString("TextBox20.ToolTip"))
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "PRT,30"
        Me.ToolTip.SetToolTip(Me.TextBox21, resources.GetString("TextBox21.ToolTip"))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label32.Name = "Label32"
        Me.ToolTip.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel10, resources.GetString("LinkLabel10.ToolTip"))
        Me.LinkLabel10.UseCompatibleTextRendering = True
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox40
        '
        resources.ApplyResources(Me.TextBox40, "TextBox40")
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Tag = "PRT,26"
        Me.ToolTip.SetToolTip(Me.TextBox40, resources.GetString("TextBox40.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Name = "Label5"
        Me.ToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Name = "Label4"
        Me.ToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "PRT,32"
        Me.ToolTip.SetToolTip(Me.TextBox2, resources.GetString("TextBox2.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Name = "Label2"
        Me.ToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel4, resources.GetString("LinkLabel4.ToolTip"))
        Me.LinkLabel4.UseCompatibleTextRendering = True
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "PRT,28"
        Me.ToolTip.SetToolTip(Me.TextBox3, resources.GetString("TextBox3.ToolTip"))
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "PRT,33"
        Me.ToolTip.SetToolTip(Me.TextBox1, resources.GetString("TextBox1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Name = "Label1"
        Me.ToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel2, resources.GetString("LinkLabel2.ToolTip"))
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "PRT,29"
        Me.ToolTip.SetToolTip(Me.TextBox5, resources.GetString("TextBox5.ToolTip"))
        '
        'tabSecondary
        '
        resources.ApplyResources(Me.tabSecondary, "tabSecondary")
        Me.tabSecondary.Controls.Add(Me.CustomComboBox31)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox30)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox29)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox28)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox27)
        Me.tabSecondary.Controls.Add(Me.CustomComboBox26)
        Me.tabSecondary.Controls.Add(Me.Label54)
        Me.tabSecondary.Controls.Add(Me.TextBox33)
        Me.tabSecondary.Controls.Add(Me.Label58)
        Me.tabSecondary.Controls.Add(Me.LinkLabel21)
        Me.tabSecondary.Controls.Add(Me.TextBox34)
        Me.tabSecondary.Controls.Add(Me.Label67)
        Me.tabSecondary.Controls.Add(Me.Label63)
        Me.tabSecondary.Controls.Add(Me.Label60)
        Me.tabSecondary.Controls.Add(Me.TextBox35)
        Me.tabSecondary.Controls.Add(Me.Label61)
        Me.tabSecondary.Controls.Add(Me.LinkLabel22)
        Me.tabSecondary.Controls.Add(Me.TextBox36)
        Me.tabSecondary.Controls.Add(Me.TextBox37)
        Me.tabSecondary.Controls.Add(Me.Label65)
        Me.tabSecondary.Controls.Add(Me.LinkLabel23)
        Me.tabSecondary.Controls.Add(Me.TextBox38)
        Me.tabSecondary.Controls.Add(Me.TextBox39)
        Me.tabSecondary.Controls.Add(Me.Label68)
        Me.tabSecondary.Controls.Add(Me.LinkLabel24)
        Me.tabSecondary.Controls.Add(Me.TextBox41)
        Me.tabSecondary.Controls.Add(Me.Label73)
        Me.tabSecondary.Controls.Add(Me.Label72)
        Me.tabSecondary.Controls.Add(Me.TextBox55)
        Me.tabSecondary.Controls.Add(Me.Label64)
        Me.tabSecondary.Controls.Add(Me.LinkLabel19)
        Me.tabSecondary.Controls.Add(Me.TextBox56)
        Me.tabSecondary.Controls.Add(Me.TextBox57)
        Me.tabSecondary.Controls.Add(Me.Label90)
        Me.tabSecondary.Controls.Add(Me.LinkLabel20)
        Me.tabSecondary.Controls.Add(Me.TextBox58)
        Me.tabSecondary.Name = "tabSecondary"
        Me.ToolTip.SetToolTip(Me.tabSecondary, resources.GetString("tabSecondary.ToolTip"))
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
        Me.CustomComboBox31.Tag = "PRT,80"
        Me.ToolTip.SetToolTip(Me.CustomComboBox31, resources.GetString("CustomComboBox31.ToolTip"))
        '
        'CustomComboBox30
        '
        resources.ApplyResources(Me.CustomComboBox30, "CustomComboBox30")
        Me.CustomComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox30.Items.AddRange(New Object() {resources.GetString("CustomComboBox30.Items"), resources.GetString("CustomComboBox30.Items1")})
        Me.CustomComboBox30.Name = "CustomComboBox30"
        Me.CustomComboBox30.PreviousValue = Nothing
        Me.CustomComboBox30.PrintDescription = ""
        Me.CustomComboBox30.SelectedIndexRefreshed = False
        Me.CustomComboBox30.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox30.Tag = "PRT,81"
        Me.ToolTip.SetToolTip(Me.CustomComboBox30, resources.GetString("CustomComboBox30.ToolTip"))
        '
        'CustomComboBox29
        '
        resources.ApplyResources(Me.CustomComboBox29, "CustomComboBox29")
        Me.CustomComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox29.Items.AddRange(New Object() {resources.GetString("CustomComboBox29.Items"), resources.GetString("CustomComboBox29.Items1")})
        Me.CustomComboBox29.Name = "CustomComboBox29"
        Me.CustomComboBox29.PreviousValue = Nothing
        Me.CustomComboBox29.PrintDescription = ""
        Me.CustomComboBox29.SelectedIndexRefreshed = False
        Me.CustomComboBox29.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox29.Tag = "PRT,77"
        Me.ToolTip.SetToolTip(Me.CustomComboBox29, resources.GetString("CustomComboBox29.ToolTip"))
        '
        'CustomComboBox28
        '
        resources.ApplyResources(Me.CustomComboBox28, "CustomComboBox28")
        Me.CustomComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox28.Items.AddRange(New Object() {resources.GetString("CustomComboBox28.Items"), resources.GetString("CustomComboBox28.Items1")})
        Me.CustomComboBox28.Name = "CustomComboBox28"
        Me.CustomComboBox28.PreviousValue = Nothing
        Me.CustomComboBox28.PrintDescription = ""
        Me.CustomComboBox28.SelectedIndexRefreshed = False
        Me.CustomComboBox28.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox28.Tag = "PRT,78"
        Me.ToolTip.SetToolTip(Me.CustomComboBox28, resources.GetString("CustomComboBox28.ToolTip"))
        '
        'CustomComboBox27
        '
        resources.ApplyResources(Me.CustomComboBox27, "CustomComboBox27")
        Me.CustomComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox27.Items.AddRange(New Object() {resources.GetString("CustomComboBox27.Items"), resources.GetString("CustomComboBox27.Items1")})
        Me.CustomComboBox27.Name = "CustomComboBox27"
        Me.CustomComboBox27.PreviousValue = Nothing
        Me.CustomComboBox27.PrintDescription = ""
        Me.CustomComboBox27.SelectedIndexRefreshed = False
        Me.CustomComboBox27.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox27.Tag = "PRT,76"
        Me.ToolTip.SetToolTip(Me.CustomComboBox27, resources.GetString("CustomComboBox27.ToolTip"))
        '
        'CustomComboBox26
        '
        resources.ApplyResources(Me.CustomComboBox26, "CustomComboBox26")
        Me.CustomComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox26.Items.AddRange(New Object() {resources.GetString("CustomComboBox26.Items"), resources.GetString("CustomComboBox26.Items1")})
        Me.CustomComboBox26.Name = "CustomComboBox26"
        Me.CustomComboBox26.PreviousValue = Nothing
        Me.CustomComboBox26.PrintDescription = ""
        Me.CustomComboBox26.SelectedIndexRefreshed = False
        Me.CustomComboBox26.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox26.Tag = "PRT,79"
        Me.ToolTip.SetToolTip(Me.CustomComboBox26, resources.GetString("CustomComboBox26.ToolTip"))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label54.Name = "Label54"
        Me.ToolTip.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        '
        'TextBox33
        '
        resources.ApplyResources(Me.TextBox33, "TextBox33")
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Tag = "PRT,112"
        Me.ToolTip.SetToolTip(Me.TextBox33, resources.GetString("TextBox33.ToolTip"))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label58.Name = "Label58"
        Me.ToolTip.SetToolTip(Me.Label58, resources.GetString("Label58.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel21, resources.GetString("LinkLabel21.ToolTip"))
        Me.LinkLabel21.UseCompatibleTextRendering = True
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox34
        '
        resources.ApplyResources(Me.TextBox34, "TextBox34")
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Tag = "PRT,111"
        Me.ToolTip.SetToolTip(Me.TextBox34, resources.GetString("TextBox34.ToolTip"))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label67.Name = "Label67"
        Me.ToolTip.SetToolTip(Me.Label67, resources.GetString("Label67.ToolTip"))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label63.Name = "Label63"
        Me.ToolTip.SetToolTip(Me.Label63, resources.GetString("Label63.ToolTip"))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label60.Name = "Label60"
        Me.ToolTip.SetToolTip(Me.Label60, resources.GetString("Label60.ToolTip"))
        '
        'TextBox35
        '
        resources.ApplyResources(Me.TextBox35, "TextBox35")
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Tag = "PRT,110"
        Me.ToolTip.SetToolTip(Me.TextBox35, resources.GetString("TextBox35.ToolTip"))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label61.Name = "Label61"
        Me.ToolTip.SetToolTip(Me.Label61, resources.GetString("Label61.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel22, resources.GetString("LinkLabel22.ToolTip"))
        Me.LinkLabel22.UseCompatibleTextRendering = True
        Me.LinkLabel22.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox36
        '
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "PRT,109"
        Me.ToolTip.SetToolTip(Me.TextBox36, resources.GetString("TextBox36.ToolTip"))
        '
        'TextBox37
        '
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "PRT,106"
        Me.ToolTip.SetToolTip(Me.TextBox37, resources.GetString("TextBox37.ToolTip"))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label65.Name = "Label65"
        Me.ToolTip.SetToolTip(Me.Label65, resources.GetString("Label65.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel23, resources.GetString("LinkLabel23.ToolTip"))
        Me.LinkLabel23.UseCompatibleTextRendering = True
        Me.LinkLabel23.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox38
        '
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "PRT,102"
        Me.ToolTip.SetToolTip(Me.TextBox38, resources.GetString("TextBox38.ToolTip"))
        '
        'TextBox39
        '
        resources.ApplyResources(Me.TextBox39, "TextBox39")
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Tag = "PRT,105"
        Me.ToolTip.SetToolTip(Me.TextBox39, resources.GetString("TextBox39.ToolTip"))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label68.Name = "Label68"
        Me.ToolTip.SetToolTip(Me.Label68, resources.GetString("Label68.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel24, resources.GetString("LinkLabel24.ToolTip"))
        Me.LinkLabel24.UseCompatibleTextRendering = True
        Me.LinkLabel24.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox41
        '
        resources.ApplyResources(Me.TextBox41, "TextBox41")
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Tag = "PRT,101"
        Me.ToolTip.SetToolTip(Me.TextBox41, resources.GetString("TextBox41.ToolTip"))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label73.Name = "Label73"
        Me.ToolTip.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label72.Name = "Label72"
        Me.ToolTip.SetToolTip(Me.Label72, resources.GetString("Label72.ToolTip"))
        '
        'TextBox55
        '
        resources.ApplyResources(Me.TextBox55, "TextBox55")
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Tag = "PRT,107"
        Me.ToolTip.SetToolTip(Me.TextBox55, resources.GetString("TextBox55.ToolTip"))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label64.Name = "Label64"
        Me.ToolTip.SetToolTip(Me.Label64, resources.GetString("Label64.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel19, resources.GetString("LinkLabel19.ToolTip"))
        Me.LinkLabel19.UseCompatibleTextRendering = True
        Me.LinkLabel19.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox56
        '
        resources.ApplyResources(Me.TextBox56, "TextBox56")
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Tag = "PRT,103"
        Me.ToolTip.SetToolTip(Me.TextBox56, resources.GetString("TextBox56.ToolTip"))
        '
        'TextBox57
        '
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "PRT,108"
        Me.ToolTip.SetToolTip(Me.TextBox57, resources.GetString("TextBox57.ToolTip"))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label90.Name = "Label90"
        Me.ToolTip.SetToolTip(Me.Label90, resources.GetString("Label90.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel20, resources.GetString("LinkLabel20.ToolTip"))
        Me.LinkLabel20.UseCompatibleTextRendering = True
        Me.LinkLabel20.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox58
        '
        resources.ApplyResources(Me.TextBox58, "TextBox58")
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Tag = "PRT,104"
        Me.ToolTip.SetToolTip(Me.TextBox58, resources.GetString("TextBox58.ToolTip"))
        '
        'tab24VoltsPerHz
        '
        resources.ApplyResources(Me.tab24VoltsPerHz, "tab24VoltsPerHz")
        Me.tab24VoltsPerHz.Controls.Add(Me.CustomComboBox25)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label29)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox53)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label87)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox52)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label86)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox51)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label85)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox50)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label84)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox49)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label83)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox8)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label12)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label13)
        Me.tab24VoltsPerHz.Controls.Add(Me.LinkLabel6)
        Me.tab24VoltsPerHz.Controls.Add(Me.TextBox9)
        Me.tab24VoltsPerHz.Controls.Add(Me.Label14)
        Me.tab24VoltsPerHz.Controls.Add(Me.CustomComboBox12)
        Me.tab24VoltsPerHz.Name = "tab24VoltsPerHz"
        Me.ToolTip.SetToolTip(Me.tab24VoltsPerHz, resources.GetString("tab24VoltsPerHz.ToolTip"))
        '
        'CustomComboBox25
        '
        resources.ApplyResources(Me.CustomComboBox25, "CustomComboBox25")
        Me.CustomComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox25.Items.AddRange(New Object() {resources.GetString("CustomComboBox25.Items"), resources.GetString("CustomComboBox25.Items1"), resources.GetString("CustomComboBox25.Items2")})
        Me.CustomComboBox25.Name = "CustomComboBox25"
        Me.CustomComboBox25.PreviousValue = Nothing
        Me.CustomComboBox25.PrintDescription = ""
        Me.CustomComboBox25.SelectedIndexRefreshed = False
        Me.CustomComboBox25.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox25.Tag = "PRT,13"
        Me.ToolTip.SetToolTip(Me.CustomComboBox25, resources.GetString("CustomComboBox25.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label29.Name = "Label29"
        Me.ToolTip.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'TextBox53
        '
        resources.ApplyResources(Me.TextBox53, "TextBox53")
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Tag = "PRT,48"
        Me.ToolTip.SetToolTip(Me.TextBox53, resources.GetString("TextBox53.ToolTip"))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label87.Name = "Label87"
        Me.ToolTip.SetToolTip(Me.Label87, resources.GetString("Label87.ToolTip"))
        '
        'TextBox52
        '
        resources.ApplyResources(Me.TextBox52, "TextBox52")
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Tag = "PRT,47"
        Me.ToolTip.SetToolTip(Me.TextBox52, resources.GetString("TextBox52.ToolTip"))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label86.Name = "Label86"
        Me.ToolTip.SetToolTip(Me.Label86, resources.GetString("Label86.ToolTip"))
        '
        'TextBox51
        '
        resources.ApplyResources(Me.TextBox51, "TextBox51")
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Tag = "PRT,46"
        Me.ToolTip.SetToolTip(Me.TextBox51, resources.GetString("TextBox51.ToolTip"))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label85.Name = "Label85"
        Me.ToolTip.SetToolTip(Me.Label85, resources.GetString("Label85.ToolTip"))
        '
        'TextBox50
        '
        resources.ApplyResources(Me.TextBox50, "TextBox50")
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Tag = "PRT,45"
        Me.ToolTip.SetToolTip(Me.TextBox50, resources.GetString("TextBox50.ToolTip"))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label84.Name = "Label84"
        Me.ToolTip.SetToolTip(Me.Label84, resources.GetString("Label84.ToolTip"))
        '
        'TextBox49
        '
        resources.ApplyResources(Me.TextBox49, "TextBox49")
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Tag = "PRT,44"
        Me.ToolTip.SetToolTip(Me.TextBox49, resources.GetString("TextBox49.ToolTip"))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label83.Name = "Label83"
        Me.ToolTip.SetToolTip(Me.Label83, resources.GetString("Label83.ToolTip"))
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "PRT,43"
        Me.ToolTip.SetToolTip(Me.TextBox8, resources.GetString("TextBox8.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Name = "Label12"
        Me.ToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Name = "Label13"
        Me.ToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel6, resources.GetString("LinkLabel6.ToolTip"))
        Me.LinkLabel6.UseCompatibleTextRendering = True
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "PRT,42"
        Me.ToolTip.SetToolTip(Me.TextBox9, resources.GetString("TextBox9.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Name = "Label14"
        Me.ToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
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
        Me.CustomComboBox12.Tag = "PRT,9"
        Me.ToolTip.SetToolTip(Me.CustomComboBox12, resources.GetString("CustomComboBox12.ToolTip"))
        '
        'tabLOS
        '
        resources.ApplyResources(Me.tabLOS, "tabLOS")
        Me.tabLOS.Controls.Add(Me.Label3)
        Me.tabLOS.Controls.Add(Me.Label11)
        Me.tabLOS.Controls.Add(Me.TextBox7)
        Me.tabLOS.Controls.Add(Me.Label10)
        Me.tabLOS.Controls.Add(Me.TextBox4)
        Me.tabLOS.Controls.Add(Me.Label7)
        Me.tabLOS.Controls.Add(Me.Label8)
        Me.tabLOS.Controls.Add(Me.LinkLabel5)
        Me.tabLOS.Controls.Add(Me.TextBox6)
        Me.tabLOS.Controls.Add(Me.Label9)
        Me.tabLOS.Controls.Add(Me.CustomComboBox9)
        Me.tabLOS.Controls.Add(Me.CustomComboBox8)
        Me.tabLOS.Name = "tabLOS"
        Me.ToolTip.SetToolTip(Me.tabLOS, resources.GetString("tabLOS.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Name = "Label3"
        Me.ToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Name = "Label11"
        Me.ToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "STP,32"
        Me.ToolTip.SetToolTip(Me.TextBox7, resources.GetString("TextBox7.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Name = "Label10"
        Me.ToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "STP,31"
        Me.ToolTip.SetToolTip(Me.TextBox4, resources.GetString("TextBox4.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Name = "Label7"
        Me.ToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Name = "Label8"
        Me.ToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel5, resources.GetString("LinkLabel5.ToolTip"))
        Me.LinkLabel5.UseCompatibleTextRendering = True
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "STP,30"
        Me.ToolTip.SetToolTip(Me.TextBox6, resources.GetString("TextBox6.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Name = "Label9"
        Me.ToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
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
        Me.CustomComboBox9.Tag = "OPG,20"
        Me.ToolTip.SetToolTip(Me.CustomComboBox9, resources.GetString("CustomComboBox9.ToolTip"))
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
        Me.CustomComboBox8.Tag = "OPG,19"
        Me.ToolTip.SetToolTip(Me.CustomComboBox8, resources.GetString("CustomComboBox8.ToolTip"))
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.uiEDMGroupBox)
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        '
        'uiEDMGroupBox
        '
        resources.ApplyResources(Me.uiEDMGroupBox, "uiEDMGroupBox")
        Me.uiEDMGroupBox.Controls.Add(Me.uiCalculator)
        Me.uiEDMGroupBox.Controls.Add(Me.LinkLabel17)
        Me.uiEDMGroupBox.Controls.Add(Me.uiPoleRatioEdit)
        Me.uiEDMGroupBox.Controls.Add(Me.CustomComboBox11)
        Me.uiEDMGroupBox.Controls.Add(Me.CustomComboBox10)
        Me.uiEDMGroupBox.Controls.Add(Me.Label15)
        Me.uiEDMGroupBox.Controls.Add(Me.TextBox10)
        Me.uiEDMGroupBox.Controls.Add(Me.Label20)
        Me.uiEDMGroupBox.Controls.Add(Me.TextBox11)
        Me.uiEDMGroupBox.Controls.Add(Me.Label21)
        Me.uiEDMGroupBox.Controls.Add(Me.Label22)
        Me.uiEDMGroupBox.Controls.Add(Me.LinkLabel1)
        Me.uiEDMGroupBox.Controls.Add(Me.TextBox12)
        Me.uiEDMGroupBox.Controls.Add(Me.TextBox13)
        Me.uiEDMGroupBox.Controls.Add(Me.Label23)
        Me.uiEDMGroupBox.Controls.Add(Me.Label24)
        Me.uiEDMGroupBox.Controls.Add(Me.LinkLabel3)
        Me.uiEDMGroupBox.Controls.Add(Me.TextBox14)
        Me.uiEDMGroupBox.Controls.Add(Me.Label25)
        Me.uiEDMGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiEDMGroupBox.Name = "uiEDMGroupBox"
        Me.uiEDMGroupBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiEDMGroupBox, resources.GetString("uiEDMGroupBox.ToolTip"))
        '
        'uiCalculator
        '
        resources.ApplyResources(Me.uiCalculator, "uiCalculator")
        Me.uiCalculator.Name = "uiCalculator"
        Me.ToolTip.SetToolTip(Me.uiCalculator, resources.GetString("uiCalculator.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel17, resources.GetString("LinkLabel17.ToolTip"))
        Me.LinkLabel17.UseCompatibleTextRendering = True
        Me.LinkLabel17.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'uiPoleRatioEdit
        '
        resources.ApplyResources(Me.uiPoleRatioEdit, "uiPoleRatioEdit")
        Me.uiPoleRatioEdit.Name = "uiPoleRatioEdit"
        Me.uiPoleRatioEdit.Tag = "EDM,31"
        Me.ToolTip.SetToolTip(Me.uiPoleRatioEdit, resources.GetString("uiPoleRatioEdit.ToolTip"))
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
        Me.CustomComboBox11.Tag = "EDM,4"
        Me.ToolTip.SetToolTip(Me.CustomComboBox11, resources.GetString("CustomComboBox11.ToolTip"))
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
        Me.CustomComboBox10.Tag = "EDM,3"
        Me.ToolTip.SetToolTip(Me.CustomComboBox10, resources.GetString("CustomComboBox10.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Name = "Label15"
        Me.ToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "EDM,28"
        Me.ToolTip.SetToolTip(Me.TextBox10, resources.GetString("TextBox10.ToolTip"))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Name = "Label20"
        Me.ToolTip.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "EDM,30"
        Me.ToolTip.SetToolTip(Me.TextBox11, resources.GetString("TextBox11.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Name = "Label21"
        Me.ToolTip.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Name = "Label22"
        Me.ToolTip.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "EDM,27"
        Me.ToolTip.SetToolTip(Me.TextBox12, resources.GetString("TextBox12.ToolTip"))
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "EDM,29"
        Me.ToolTip.SetToolTip(Me.TextBox13, resources.GetString("TextBox13.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Name = "Label23"
        Me.ToolTip.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Name = "Label24"
        Me.ToolTip.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel3, resources.GetString("LinkLabel3.ToolTip"))
        Me.LinkLabel3.UseCompatibleTextRendering = True
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "EDM,26"
        Me.ToolTip.SetToolTip(Me.TextBox14, resources.GetString("TextBox14.ToolTip"))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Name = "Label25"
        Me.ToolTip.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'tabRelaySetup
        '
        resources.ApplyResources(Me.tabRelaySetup, "tabRelaySetup")
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox24)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox23)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox22)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox21)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox20)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox19)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox18)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox17)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox16)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox15)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox14)
        Me.tabRelaySetup.Controls.Add(Me.CustomComboBox13)
        Me.tabRelaySetup.Controls.Add(Me.Label48)
        Me.tabRelaySetup.Controls.Add(Me.TextBox27)
        Me.tabRelaySetup.Controls.Add(Me.Label49)
        Me.tabRelaySetup.Controls.Add(Me.Label50)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel16)
        Me.tabRelaySetup.Controls.Add(Me.Label45)
        Me.tabRelaySetup.Controls.Add(Me.TextBox26)
        Me.tabRelaySetup.Controls.Add(Me.Label46)
        Me.tabRelaySetup.Controls.Add(Me.Label47)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel15)
        Me.tabRelaySetup.Controls.Add(Me.Label42)
        Me.tabRelaySetup.Controls.Add(Me.TextBox25)
        Me.tabRelaySetup.Controls.Add(Me.Label43)
        Me.tabRelaySetup.Controls.Add(Me.Label44)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel14)
        Me.tabRelaySetup.Controls.Add(Me.Label39)
        Me.tabRelaySetup.Controls.Add(Me.TextBox24)
        Me.tabRelaySetup.Controls.Add(Me.Label40)
        Me.tabRelaySetup.Controls.Add(Me.Label41)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel13)
        Me.tabRelaySetup.Controls.Add(Me.Label36)
        Me.tabRelaySetup.Controls.Add(Me.TextBox23)
        Me.tabRelaySetup.Controls.Add(Me.Label37)
        Me.tabRelaySetup.Controls.Add(Me.Label38)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel12)
        Me.tabRelaySetup.Controls.Add(Me.Label35)
        Me.tabRelaySetup.Controls.Add(Me.TextBox22)
        Me.tabRelaySetup.Controls.Add(Me.Label33)
        Me.tabRelaySetup.Controls.Add(Me.Label34)
        Me.tabRelaySetup.Controls.Add(Me.LinkLabel11)
        Me.tabRelaySetup.Name = "tabRelaySetup"
        Me.ToolTip.SetToolTip(Me.tabRelaySetup, resources.GetString("tabRelaySetup.ToolTip"))
        '
        'CustomComboBox24
        '
        resources.ApplyResources(Me.CustomComboBox24, "CustomComboBox24")
        Me.CustomComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox24.Items.AddRange(New Object() {resources.GetString("CustomComboBox24.Items"), resources.GetString("CustomComboBox24.Items1"), resources.GetString("CustomComboBox24.Items2")})
        Me.CustomComboBox24.Name = "CustomComboBox24"
        Me.CustomComboBox24.PreviousValue = Nothing
        Me.CustomComboBox24.PrintDescription = ""
        Me.CustomComboBox24.SelectedIndexRefreshed = False
        Me.CustomComboBox24.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox24.Tag = "RLY,252"
        Me.ToolTip.SetToolTip(Me.CustomComboBox24, resources.GetString("CustomComboBox24.ToolTip"))
        '
        'CustomComboBox23
        '
        resources.ApplyResources(Me.CustomComboBox23, "CustomComboBox23")
        Me.CustomComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox23.Items.AddRange(New Object() {resources.GetString("CustomComboBox23.Items"), resources.GetString("CustomComboBox23.Items1"), resources.GetString("CustomComboBox23.Items2")})
        Me.CustomComboBox23.Name = "CustomComboBox23"
        Me.CustomComboBox23.PreviousValue = Nothing
        Me.CustomComboBox23.PrintDescription = ""
        Me.CustomComboBox23.SelectedIndexRefreshed = False
        Me.CustomComboBox23.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox23.Tag = "RLY,202"
        Me.ToolTip.SetToolTip(Me.CustomComboBox23, resources.GetString("CustomComboBox23.ToolTip"))
        '
        'CustomComboBox22
        '
        resources.ApplyResources(Me.CustomComboBox22, "CustomComboBox22")
        Me.CustomComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox22.Items.AddRange(New Object() {resources.GetString("CustomComboBox22.Items"), resources.GetString("CustomComboBox22.Items1"), resources.GetString("CustomComboBox22.Items2")})
        Me.CustomComboBox22.Name = "CustomComboBox22"
        Me.CustomComboBox22.PreviousValue = Nothing
        Me.CustomComboBox22.PrintDescription = ""
        Me.CustomComboBox22.SelectedIndexRefreshed = False
        Me.CustomComboBox22.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox22.Tag = "RLY,152"
        Me.ToolTip.SetToolTip(Me.CustomComboBox22, resources.GetString("CustomComboBox22.ToolTip"))
        '
        'CustomComboBox21
        '
        resources.ApplyResources(Me.CustomComboBox21, "CustomComboBox21")
        Me.CustomComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox21.Items.AddRange(New Object() {resources.GetString("CustomComboBox21.Items"), resources.GetString("CustomComboBox21.Items1"), resources.GetString("CustomComboBox21.Items2")})
        Me.CustomComboBox21.Name = "CustomComboBox21"
        Me.CustomComboBox21.PreviousValue = Nothing
        Me.CustomComboBox21.PrintDescription = ""
        Me.CustomComboBox21.SelectedIndexRefreshed = False
        Me.CustomComboBox21.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox21.Tag = "RLY,102"
        Me.ToolTip.SetToolTip(Me.CustomComboBox21, resources.GetString("CustomComboBox21.ToolTip"))
        '
        'CustomComboBox20
        '
        resources.ApplyResources(Me.CustomComboBox20, "CustomComboBox20")
        Me.CustomComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox20.Items.AddRange(New Object() {resources.GetString("CustomComboBox20.Items"), resources.GetString("CustomComboBox20.Items1"), resources.GetString("CustomComboBox20.Items2")})
        Me.CustomComboBox20.Name = "CustomComboBox20"
        Me.CustomComboBox20.PreviousValue = Nothing
        Me.CustomComboBox20.PrintDescription = ""
        Me.CustomComboBox20.SelectedIndexRefreshed = False
        Me.CustomComboBox20.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox20.Tag = "RLY,52"
        Me.ToolTip.SetToolTip(Me.CustomComboBox20, resources.GetString("CustomComboBox20.ToolTip"))
        '
        'CustomComboBox19
        '
        resources.ApplyResources(Me.CustomComboBox19, "CustomComboBox19")
        Me.CustomComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox19.Items.AddRange(New Object() {resources.GetString("CustomComboBox19.Items"), resources.GetString("CustomComboBox19.Items1"), resources.GetString("CustomComboBox19.Items2")})
        Me.CustomComboBox19.Name = "CustomComboBox19"
        Me.CustomComboBox19.PreviousValue = Nothing
        Me.CustomComboBox19.PrintDescription = ""
        Me.CustomComboBox19.SelectedIndexRefreshed = False
        Me.CustomComboBox19.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox19.Tag = "RLY,2"
        Me.ToolTip.SetToolTip(Me.CustomComboBox19, resources.GetString("CustomComboBox19.ToolTip"))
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
        Me.CustomComboBox18.Tag = "RLY,253"
        Me.ToolTip.SetToolTip(Me.CustomComboBox18, resources.GetString("CustomComboBox18.ToolTip"))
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
        Me.CustomComboBox17.Tag = "RLY,203"
        Me.ToolTip.SetToolTip(Me.CustomComboBox17, resources.GetString("CustomComboBox17.ToolTip"))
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
        Me.CustomComboBox16.Tag = "RLY,153"
        Me.ToolTip.SetToolTip(Me.CustomComboBox16, resources.GetString("CustomComboBox16.ToolTip"))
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
        Me.CustomComboBox15.Tag = "RLY,103"
        Me.ToolTip.SetToolTip(Me.CustomComboBox15, resources.GetString("CustomComboBox15.ToolTip"))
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
        Me.CustomComboBox14.Tag = "RLY,53"
        Me.ToolTip.SetToolTip(Me.CustomComboBox14, resources.GetString("CustomComboBox14.ToolTip"))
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
        Me.CustomComboBox13.Tag = "RLY,3"
        Me.ToolTip.SetToolTip(Me.CustomComboBox13, resources.GetString("CustomComboBox13.ToolTip"))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label48.Name = "Label48"
        Me.ToolTip.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        '
        'TextBox27
        '
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Tag = "RLY,254"
        Me.ToolTip.SetToolTip(Me.TextBox27, resources.GetString("TextBox27.ToolTip"))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label49.Name = "Label49"
        Me.ToolTip.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label50.Name = "Label50"
        Me.ToolTip.SetToolTip(Me.Label50, resources.GetString("Label50.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel16, resources.GetString("LinkLabel16.ToolTip"))
        Me.LinkLabel16.UseCompatibleTextRendering = True
        Me.LinkLabel16.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label45.Name = "Label45"
        Me.ToolTip.SetToolTip(Me.Label45, resources.GetString("Label45.ToolTip"))
        '
        'TextBox26
        '
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "RLY,204"
        Me.ToolTip.SetToolTip(Me.TextBox26, resources.GetString("TextBox26.ToolTip"))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label46.Name = "Label46"
        Me.ToolTip.SetToolTip(Me.Label46, resources.GetString("Label46.ToolTip"))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label47.Name = "Label47"
        Me.ToolTip.SetToolTip(Me.Label47, resources.GetString("Label47.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel15, resources.GetString("LinkLabel15.ToolTip"))
        Me.LinkLabel15.UseCompatibleTextRendering = True
        Me.LinkLabel15.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label42.Name = "Label42"
        Me.ToolTip.SetToolTip(Me.Label42, resources.GetString("Label42.ToolTip"))
        '
        'TextBox25
        '
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Tag = "RLY,154"
        Me.ToolTip.SetToolTip(Me.TextBox25, resources.GetString("TextBox25.ToolTip"))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label43.Name = "Label43"
        Me.ToolTip.SetToolTip(Me.Label43, resources.GetString("Label43.ToolTip"))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label44.Name = "Label44"
        Me.ToolTip.SetToolTip(Me.Label44, resources.GetString("Label44.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel14, resources.GetString("LinkLabel14.ToolTip"))
        Me.LinkLabel14.UseCompatibleTextRendering = True
        Me.LinkLabel14.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label39.Name = "Label39"
        Me.ToolTip.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Tag = "RLY,104"
        Me.ToolTip.SetToolTip(Me.TextBox24, resources.GetString("TextBox24.ToolTip"))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label40.Name = "Label40"
        Me.ToolTip.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label41.Name = "Label41"
        Me.ToolTip.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel13, resources.GetString("LinkLabel13.ToolTip"))
        Me.LinkLabel13.UseCompatibleTextRendering = True
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label36.Name = "Label36"
        Me.ToolTip.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Tag = "RLY,54"
        Me.ToolTip.SetToolTip(Me.TextBox23, resources.GetString("TextBox23.ToolTip"))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label37.Name = "Label37"
        Me.ToolTip.SetToolTip(Me.Label37, resources.GetString("Label37.ToolTip"))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label38.Name = "Label38"
        Me.ToolTip.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel12, resources.GetString("LinkLabel12.ToolTip"))
        Me.LinkLabel12.UseCompatibleTextRendering = True
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.White
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label35.Name = "Label35"
        Me.ToolTip.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "RLY,4"
        Me.ToolTip.SetToolTip(Me.TextBox22, resources.GetString("TextBox22.ToolTip"))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label33.Name = "Label33"
        Me.ToolTip.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label34.Name = "Label34"
        Me.ToolTip.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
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
        Me.ToolTip.SetToolTip(Me.LinkLabel11, resources.GetString("LinkLabel11.ToolTip"))
        Me.LinkLabel11.UseCompatibleTextRendering = True
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.White
        '
        'Protection
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = False
        Me.Name = "Protection"
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.tabMain.ResumeLayout(False)
        Me.tabProtect1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabPrimary.ResumeLayout(False)
        Me.tabPrimary.PerformLayout()
        Me.tabSecondary.ResumeLayout(False)
        Me.tabSecondary.PerformLayout()
        Me.tab24VoltsPerHz.ResumeLayout(False)
        Me.tab24VoltsPerHz.PerformLayout()
        Me.tabLOS.ResumeLayout(False)
        Me.tabLOS.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.uiEDMGroupBox.ResumeLayout(False)
        Me.uiEDMGroupBox.PerformLayout()
        Me.tabRelaySetup.ResumeLayout(False)
        Me.tabRelaySetup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
