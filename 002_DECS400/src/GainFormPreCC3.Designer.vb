<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GainFormPreCC3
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GainFormPreCC3))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabAVR_FCR = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.cboPIDPreSettings = New CalnoVex.CustomComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnCalcPID = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uiAvrTd1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uiAvrFcrKd1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uiAvrFcrKi1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.uiAvrFcrKp1 = New System.Windows.Forms.TextBox()
        Me.lblPTSecondary = New System.Windows.Forms.Label()
        Me.tabSecondary = New System.Windows.Forms.TabPage()
        Me.cboPIDPreSettings2 = New CalnoVex.CustomComboBox()
        Me.btnCalcPID2 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uiAvrTd2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uiAvrFcrKd2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uiAvrFcrKi2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.uiAvrFcrKp2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tabOther = New System.Windows.Forms.TabPage()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.tabMain.SuspendLayout()
        Me.tabAVR_FCR.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tabSecondary.SuspendLayout()
        Me.tabOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.Controls.Add(Me.tabAVR_FCR)
        Me.tabMain.Controls.Add(Me.tabOther)
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.ToolTip.SetToolTip(Me.tabMain, resources.GetString("tabMain.ToolTip"))
        '
        'tabAVR_FCR
        '
        resources.ApplyResources(Me.tabAVR_FCR, "tabAVR_FCR")
        Me.tabAVR_FCR.Controls.Add(Me.TabControl1)
        Me.tabAVR_FCR.Name = "tabAVR_FCR"
        Me.ToolTip.SetToolTip(Me.tabAVR_FCR, resources.GetString("tabAVR_FCR.ToolTip"))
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
        Me.tabPrimary.Controls.Add(Me.cboPIDPreSettings)
        Me.tabPrimary.Controls.Add(Me.Label35)
        Me.tabPrimary.Controls.Add(Me.TextBox11)
        Me.tabPrimary.Controls.Add(Me.Label11)
        Me.tabPrimary.Controls.Add(Me.btnCalcPID)
        Me.tabPrimary.Controls.Add(Me.Label10)
        Me.tabPrimary.Controls.Add(Me.LinkLabel10)
        Me.tabPrimary.Controls.Add(Me.Label33)
        Me.tabPrimary.Controls.Add(Me.TextBox4)
        Me.tabPrimary.Controls.Add(Me.Label4)
        Me.tabPrimary.Controls.Add(Me.uiAvrTd1)
        Me.tabPrimary.Controls.Add(Me.Label3)
        Me.tabPrimary.Controls.Add(Me.uiAvrFcrKd1)
        Me.tabPrimary.Controls.Add(Me.Label2)
        Me.tabPrimary.Controls.Add(Me.uiAvrFcrKi1)
        Me.tabPrimary.Controls.Add(Me.Label1)
        Me.tabPrimary.Controls.Add(Me.Label49)
        Me.tabPrimary.Controls.Add(Me.LinkLabel1)
        Me.tabPrimary.Controls.Add(Me.uiAvrFcrKp1)
        Me.tabPrimary.Controls.Add(Me.lblPTSecondary)
        Me.tabPrimary.Name = "tabPrimary"
        Me.ToolTip.SetToolTip(Me.tabPrimary, resources.GetString("tabPrimary.ToolTip"))
        '
        'cboPIDPreSettings
        '
        resources.ApplyResources(Me.cboPIDPreSettings, "cboPIDPreSettings")
        Me.cboPIDPreSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIDPreSettings.Items.AddRange(New Object() {resources.GetString("cboPIDPreSettings.Items"), resources.GetString("cboPIDPreSettings.Items1"), resources.GetString("cboPIDPreSettings.Items2"), resources.GetString("cboPIDPreSettings.Items3"), resources.GetString("cboPIDPreSettings.Items4"), resources.GetString("cboPIDPreSettings.Items5"), resources.GetString("cboPIDPreSettings.Items6"), resources.GetString("cboPIDPreSettings.Items7"), resources.GetString("cboPIDPreSettings.Items8"), resources.GetString("cboPIDPreSettings.Items9"), resources.GetString("cboPIDPreSettings.Items10"), resources.GetString("cboPIDPreSettings.Items11"), resources.GetString("cboPIDPreSettings.Items12"), resources.GetString("cboPIDPreSettings.Items13"), resources.GetString("cboPIDPreSettings.Items14"), resources.GetString("cboPIDPreSettings.Items15"), resources.GetString("cboPIDPreSettings.Items16"), resources.GetString("cboPIDPreSettings.Items17"), resources.GetString("cboPIDPreSettings.Items18"), resources.GetString("cboPIDPreSettings.Items19"), resources.GetString("cboPIDPreSettings.Items20")})
        Me.cboPIDPreSettings.Name = "cboPIDPreSettings"
        Me.cboPIDPreSettings.PreviousValue = Nothing
        Me.cboPIDPreSettings.PrintDescription = ""
        Me.cboPIDPreSettings.SelectedIndexRefreshed = False
        Me.cboPIDPreSettings.SelectedIndexRefreshedEnable = True
        Me.cboPIDPreSettings.Tag = "GNS,26"
        Me.ToolTip.SetToolTip(Me.cboPIDPreSettings, resources.GetString("cboPIDPreSettings.ToolTip"))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.ToolTip.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "GNS,34"
        Me.ToolTip.SetToolTip(Me.TextBox11, resources.GetString("TextBox11.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Name = "Label11"
        Me.ToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'btnCalcPID
        '
        resources.ApplyResources(Me.btnCalcPID, "btnCalcPID")
        Me.btnCalcPID.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnCalcPID.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCalcPID.Name = "btnCalcPID"
        Me.ToolTip.SetToolTip(Me.btnCalcPID, resources.GetString("btnCalcPID.ToolTip"))
        Me.btnCalcPID.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Name = "Label10"
        Me.ToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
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
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.ToolTip.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "GNS,35"
        Me.ToolTip.SetToolTip(Me.TextBox4, resources.GetString("TextBox4.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Name = "Label4"
        Me.ToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'uiAvrTd1
        '
        resources.ApplyResources(Me.uiAvrTd1, "uiAvrTd1")
        Me.uiAvrTd1.Name = "uiAvrTd1"
        Me.uiAvrTd1.Tag = "GNS,48"
        Me.ToolTip.SetToolTip(Me.uiAvrTd1, resources.GetString("uiAvrTd1.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Name = "Label3"
        Me.ToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'uiAvrFcrKd1
        '
        resources.ApplyResources(Me.uiAvrFcrKd1, "uiAvrFcrKd1")
        Me.uiAvrFcrKd1.Name = "uiAvrFcrKd1"
        Me.uiAvrFcrKd1.Tag = "GNS,29"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKd1, resources.GetString("uiAvrFcrKd1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Name = "Label2"
        Me.ToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'uiAvrFcrKi1
        '
        resources.ApplyResources(Me.uiAvrFcrKi1, "uiAvrFcrKi1")
        Me.uiAvrFcrKi1.Name = "uiAvrFcrKi1"
        Me.uiAvrFcrKi1.Tag = "GNS,28"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKi1, resources.GetString("uiAvrFcrKi1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Name = "Label1"
        Me.ToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        Me.ToolTip.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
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
        'uiAvrFcrKp1
        '
        resources.ApplyResources(Me.uiAvrFcrKp1, "uiAvrFcrKp1")
        Me.uiAvrFcrKp1.Name = "uiAvrFcrKp1"
        Me.uiAvrFcrKp1.Tag = "GNS,27"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKp1, resources.GetString("uiAvrFcrKp1.ToolTip"))
        '
        'lblPTSecondary
        '
        resources.ApplyResources(Me.lblPTSecondary, "lblPTSecondary")
        Me.lblPTSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPTSecondary.Name = "lblPTSecondary"
        Me.ToolTip.SetToolTip(Me.lblPTSecondary, resources.GetString("lblPTSecondary.ToolTip"))
        '
        'tabSecondary
        '
        resources.ApplyResources(Me.tabSecondary, "tabSecondary")
        Me.tabSecondary.Controls.Add(Me.cboPIDPreSettings2)
        Me.tabSecondary.Controls.Add(Me.btnCalcPID2)
        Me.tabSecondary.Controls.Add(Me.Label24)
        Me.tabSecondary.Controls.Add(Me.LinkLabel11)
        Me.tabSecondary.Controls.Add(Me.Label34)
        Me.tabSecondary.Controls.Add(Me.Label12)
        Me.tabSecondary.Controls.Add(Me.TextBox5)
        Me.tabSecondary.Controls.Add(Me.Label5)
        Me.tabSecondary.Controls.Add(Me.uiAvrTd2)
        Me.tabSecondary.Controls.Add(Me.Label6)
        Me.tabSecondary.Controls.Add(Me.uiAvrFcrKd2)
        Me.tabSecondary.Controls.Add(Me.Label7)
        Me.tabSecondary.Controls.Add(Me.uiAvrFcrKi2)
        Me.tabSecondary.Controls.Add(Me.Label8)
        Me.tabSecondary.Controls.Add(Me.LinkLabel2)
        Me.tabSecondary.Controls.Add(Me.uiAvrFcrKp2)
        Me.tabSecondary.Controls.Add(Me.Label9)
        Me.tabSecondary.Name = "tabSecondary"
        Me.ToolTip.SetToolTip(Me.tabSecondary, resources.GetString("tabSecondary.ToolTip"))
        '
        'cboPIDPreSettings2
        '
        resources.ApplyResources(Me.cboPIDPreSettings2, "cboPIDPreSettings2")
        Me.cboPIDPreSettings2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIDPreSettings2.Items.AddRange(New Object() {resources.GetString("cboPIDPreSettings2.Items"), resources.GetString("cboPIDPreSettings2.Items1"), resources.GetString("cboPIDPreSettings2.Items2"), resources.GetString("cboPIDPreSettings2.Items3"), resources.GetString("cboPIDPreSettings2.Items4"), resources.GetString("cboPIDPreSettings2.Items5"), resources.GetString("cboPIDPreSettings2.Items6"), resources.GetString("cboPIDPreSettings2.Items7"), resources.GetString("cboPIDPreSettings2.Items8"), resources.GetString("cboPIDPreSettings2.Items9"), resources.GetString("cboPIDPreSettings2.Items10"), resources.GetString("cboPIDPreSettings2.Items11"), resources.GetString("cboPIDPreSettings2.Items12"), resources.GetString("cboPIDPreSettings2.Items13"), resources.GetString("cboPIDPreSettings2.Items14"), resources.GetString("cboPIDPreSettings2.Items15"), resources.GetString("cboPIDPreSettings2.Items16"), resources.GetString("cboPIDPreSettings2.Items17"), resources.GetString("cboPIDPreSettings2.Items18"), resources.GetString("cboPIDPreSettings2.Items19"), resources.GetString("cboPIDPreSettings2.Items20")})
        Me.cboPIDPreSettings2.Name = "cboPIDPreSettings2"
        Me.cboPIDPreSettings2.PreviousValue = Nothing
        Me.cboPIDPreSettings2.PrintDescription = ""
        Me.cboPIDPreSettings2.SelectedIndexRefreshed = False
        Me.cboPIDPreSettings2.SelectedIndexRefreshedEnable = True
        Me.cboPIDPreSettings2.Tag = "GNS,126"
        Me.ToolTip.SetToolTip(Me.cboPIDPreSettings2, resources.GetString("cboPIDPreSettings2.ToolTip"))
        '
        'btnCalcPID2
        '
        resources.ApplyResources(Me.btnCalcPID2, "btnCalcPID2")
        Me.btnCalcPID2.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnCalcPID2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCalcPID2.Name = "btnCalcPID2"
        Me.ToolTip.SetToolTip(Me.btnCalcPID2, resources.GetString("btnCalcPID2.ToolTip"))
        Me.btnCalcPID2.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Name = "Label24"
        Me.ToolTip.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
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
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.ToolTip.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.ToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "GNS,130"
        Me.ToolTip.SetToolTip(Me.TextBox5, resources.GetString("TextBox5.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Name = "Label5"
        Me.ToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'uiAvrTd2
        '
        resources.ApplyResources(Me.uiAvrTd2, "uiAvrTd2")
        Me.uiAvrTd2.Name = "uiAvrTd2"
        Me.uiAvrTd2.Tag = "GNS,131"
        Me.ToolTip.SetToolTip(Me.uiAvrTd2, resources.GetString("uiAvrTd2.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Name = "Label6"
        Me.ToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'uiAvrFcrKd2
        '
        resources.ApplyResources(Me.uiAvrFcrKd2, "uiAvrFcrKd2")
        Me.uiAvrFcrKd2.Name = "uiAvrFcrKd2"
        Me.uiAvrFcrKd2.Tag = "GNS,129"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKd2, resources.GetString("uiAvrFcrKd2.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Name = "Label7"
        Me.ToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'uiAvrFcrKi2
        '
        resources.ApplyResources(Me.uiAvrFcrKi2, "uiAvrFcrKi2")
        Me.uiAvrFcrKi2.Name = "uiAvrFcrKi2"
        Me.uiAvrFcrKi2.Tag = "GNS,128"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKi2, resources.GetString("uiAvrFcrKi2.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Name = "Label8"
        Me.ToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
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
        'uiAvrFcrKp2
        '
        resources.ApplyResources(Me.uiAvrFcrKp2, "uiAvrFcrKp2")
        Me.uiAvrFcrKp2.Name = "uiAvrFcrKp2"
        Me.uiAvrFcrKp2.Tag = "GNS,127"
        Me.ToolTip.SetToolTip(Me.uiAvrFcrKp2, resources.GetString("uiAvrFcrKp2.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Name = "Label9"
        Me.ToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'tabOther
        '
        resources.ApplyResources(Me.tabOther, "tabOther")
        Me.tabOther.Controls.Add(Me.TextBox22)
        Me.tabOther.Controls.Add(Me.Label23)
        Me.tabOther.Controls.Add(Me.LinkLabel9)
        Me.tabOther.Controls.Add(Me.TextBox20)
        Me.tabOther.Controls.Add(Me.Label21)
        Me.tabOther.Controls.Add(Me.TextBox21)
        Me.tabOther.Controls.Add(Me.Label22)
        Me.tabOther.Controls.Add(Me.LinkLabel8)
        Me.tabOther.Controls.Add(Me.TextBox18)
        Me.tabOther.Controls.Add(Me.Label19)
        Me.tabOther.Controls.Add(Me.TextBox19)
        Me.tabOther.Controls.Add(Me.Label20)
        Me.tabOther.Controls.Add(Me.LinkLabel7)
        Me.tabOther.Controls.Add(Me.TextBox16)
        Me.tabOther.Controls.Add(Me.Label17)
        Me.tabOther.Controls.Add(Me.TextBox17)
        Me.tabOther.Controls.Add(Me.Label18)
        Me.tabOther.Controls.Add(Me.LinkLabel6)
        Me.tabOther.Controls.Add(Me.TextBox12)
        Me.tabOther.Controls.Add(Me.Label13)
        Me.tabOther.Controls.Add(Me.TextBox13)
        Me.tabOther.Controls.Add(Me.Label14)
        Me.tabOther.Controls.Add(Me.LinkLabel5)
        Me.tabOther.Controls.Add(Me.TextBox14)
        Me.tabOther.Controls.Add(Me.Label15)
        Me.tabOther.Controls.Add(Me.TextBox15)
        Me.tabOther.Controls.Add(Me.Label16)
        Me.tabOther.Controls.Add(Me.LinkLabel4)
        Me.tabOther.Name = "tabOther"
        Me.ToolTip.SetToolTip(Me.tabOther, resources.GetString("tabOther.ToolTip"))
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Tag = "GNS,40"
        Me.ToolTip.SetToolTip(Me.TextBox22, resources.GetString("TextBox22.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Name = "Label23"
        Me.ToolTip.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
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
        Me.TextBox20.Tag = "GNS,39"
        Me.ToolTip.SetToolTip(Me.TextBox20, resources.GetString("TextBox20.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Name = "Label21"
        Me.ToolTip.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "GNS,47"
        Me.ToolTip.SetToolTip(Me.TextBox21, resources.GetString("TextBox21.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Name = "Label22"
        Me.ToolTip.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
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
        Me.TextBox18.Tag = "GNS,38"
        Me.ToolTip.SetToolTip(Me.TextBox18, resources.GetString("TextBox18.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Name = "Label19"
        Me.ToolTip.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "GNS,31"
        Me.ToolTip.SetToolTip(Me.TextBox19, resources.GetString("TextBox19.ToolTip"))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Name = "Label20"
        Me.ToolTip.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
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
        Me.TextBox16.Tag = "GNS,49"
        Me.ToolTip.SetToolTip(Me.TextBox16, resources.GetString("TextBox16.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Name = "Label17"
        Me.ToolTip.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "GNS,51"
        Me.ToolTip.SetToolTip(Me.TextBox17, resources.GetString("TextBox17.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Name = "Label18"
        Me.ToolTip.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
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
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "GNS,37"
        Me.ToolTip.SetToolTip(Me.TextBox12, resources.GetString("TextBox12.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Name = "Label13"
        Me.ToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "GNS,32"
        Me.ToolTip.SetToolTip(Me.TextBox13, resources.GetString("TextBox13.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Name = "Label14"
        Me.ToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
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
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "GNS,36"
        Me.ToolTip.SetToolTip(Me.TextBox14, resources.GetString("TextBox14.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Name = "Label15"
        Me.ToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "GNS,33"
        Me.ToolTip.SetToolTip(Me.TextBox15, resources.GetString("TextBox15.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Name = "Label16"
        Me.ToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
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
        'GainFormPreCC3
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = False
        Me.Name = "GainFormPreCC3"
        Me.Tag = "Gain Settings"
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.tabMain.ResumeLayout(False)
        Me.tabAVR_FCR.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabPrimary.ResumeLayout(False)
        Me.tabPrimary.PerformLayout()
        Me.tabSecondary.ResumeLayout(False)
        Me.tabSecondary.PerformLayout()
        Me.tabOther.ResumeLayout(False)
        Me.tabOther.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabAVR_FCR As System.Windows.Forms.TabPage
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
    Public WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPrimary As System.Windows.Forms.TabPage
    Friend WithEvents tabSecondary As System.Windows.Forms.TabPage
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPTSecondary As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnCalcPID As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnCalcPID2 As System.Windows.Forms.Button
    Friend WithEvents uiAvrFcrKd1 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrFcrKi1 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrFcrKp1 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrFcrKd2 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrFcrKi2 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrFcrKp2 As System.Windows.Forms.TextBox
    Friend WithEvents cboPIDPreSettings As CalnoVex.CustomComboBox
    Friend WithEvents cboPIDPreSettings2 As CalnoVex.CustomComboBox
    Friend WithEvents uiAvrTd1 As System.Windows.Forms.TextBox
    Friend WithEvents uiAvrTd2 As System.Windows.Forms.TextBox
End Class
