Partial Class DataLogForm
    Inherits System.Windows.Forms.Form
    Friend WithEvents CustomComboBox13 As CalnoVex.CustomComboBox
    Friend WithEvents LinkLabel31 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents CustomComboBox19 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox18 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox17 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox16 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox15 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox14 As CalnoVex.CustomComboBox
    Friend WithEvents LinkLabel37 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel36 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel35 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel34 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel33 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel32 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlTrendingControls As System.Windows.Forms.Panel
    Friend WithEvents CustomComboBox25 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox24 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox23 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox22 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox21 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox20 As CalnoVex.CustomComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label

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

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPostTrigPoints As System.Windows.Forms.Label
    Friend WithEvents lblPreTrigDuration As System.Windows.Forms.Label
    Friend WithEvents lblPostTrigDuration As System.Windows.Forms.Label
    Friend WithEvents lblTotalDuration As System.Windows.Forms.Label
    Public WithEvents txtPreTrigPoints As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel15 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel16 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel17 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox50 As System.Windows.Forms.ComboBox
    Friend WithEvents btnSOE As System.Windows.Forms.Button
    Friend WithEvents btnDataLog As System.Windows.Forms.Button
    Friend WithEvents pnlTitles As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlLevelTrigControls As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel18 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel19 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel20 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel22 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel23 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel24 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel25 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel26 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel27 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel28 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel29 As System.Windows.Forms.LinkLabel
    Friend WithEvents TrendEnablechk As System.Windows.Forms.CheckBox
    Friend WithEvents uiTrendDays As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uiTrendHours As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents uiTrendMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents uiViewTrending2 As System.Windows.Forms.Button
    Friend WithEvents uiViewTrending1 As System.Windows.Forms.Button
    Friend WithEvents uiTrendSeconds As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel30 As System.Windows.Forms.LinkLabel
    Friend WithEvents CustomCheckBox1 As CalnoVex.CustomCheckBox
    Friend WithEvents cboSampleInterval As CalnoVex.CustomComboBox
    Friend WithEvents uiLogSelectionsRemaining As System.Windows.Forms.Label
    Friend WithEvents uiTrendSelectionsRemaining As System.Windows.Forms.Label
    Friend WithEvents CustomComboBox As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox1 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox2 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox3 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox4 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox5 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox6 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox7 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox8 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox9 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox10 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox11 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox12 As CalnoVex.CustomComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uiTrendSampleRateDisplay As CalnoVex.CustomLabel
    Friend WithEvents lstContactInputs As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstRelayOutputs As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstAlarmStates As System.Windows.Forms.CheckedListBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataLogForm))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cboSampleInterval = New CalnoVex.CustomComboBox
        Me.CustomCheckBox1 = New CalnoVex.CustomCheckBox
        Me.uiViewTrending1 = New System.Windows.Forms.Button
        Me.btnDataLog = New System.Windows.Forms.Button
        Me.btnSOE = New System.Windows.Forms.Button
        Me.lblPostTrigPoints = New System.Windows.Forms.Label
        Me.lblPreTrigDuration = New System.Windows.Forms.Label
        Me.lblPostTrigDuration = New System.Windows.Forms.Label
        Me.lblTotalDuration = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPreTrigPoints = New System.Windows.Forms.TextBox
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CustomComboBox13 = New CalnoVex.CustomComboBox
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.LinkLabel27 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel25 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel
        Me.ComboBox50 = New System.Windows.Forms.ComboBox
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.CustomComboBox12 = New CalnoVex.CustomComboBox
        Me.CustomComboBox11 = New CalnoVex.CustomComboBox
        Me.CustomComboBox10 = New CalnoVex.CustomComboBox
        Me.CustomComboBox9 = New CalnoVex.CustomComboBox
        Me.CustomComboBox8 = New CalnoVex.CustomComboBox
        Me.CustomComboBox7 = New CalnoVex.CustomComboBox
        Me.CustomComboBox6 = New CalnoVex.CustomComboBox
        Me.CustomComboBox5 = New CalnoVex.CustomComboBox
        Me.CustomComboBox4 = New CalnoVex.CustomComboBox
        Me.CustomComboBox3 = New CalnoVex.CustomComboBox
        Me.CustomComboBox2 = New CalnoVex.CustomComboBox
        Me.CustomComboBox1 = New CalnoVex.CustomComboBox
        Me.CustomComboBox = New CalnoVex.CustomComboBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.LinkLabel37 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel36 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel35 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel34 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel33 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel32 = New System.Windows.Forms.LinkLabel
        Me.CustomComboBox19 = New CalnoVex.CustomComboBox
        Me.CustomComboBox18 = New CalnoVex.CustomComboBox
        Me.CustomComboBox17 = New CalnoVex.CustomComboBox
        Me.CustomComboBox16 = New CalnoVex.CustomComboBox
        Me.CustomComboBox15 = New CalnoVex.CustomComboBox
        Me.CustomComboBox14 = New CalnoVex.CustomComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.pnlLevelTrigControls = New System.Windows.Forms.Panel
        Me.pnlTitles = New System.Windows.Forms.Panel
        Me.uiLogSelectionsRemaining = New System.Windows.Forms.Label
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lstAlarmStates = New System.Windows.Forms.CheckedListBox
        Me.lstRelayOutputs = New System.Windows.Forms.CheckedListBox
        Me.lstContactInputs = New System.Windows.Forms.CheckedListBox
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.pnlTrendingControls = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.CustomComboBox25 = New CalnoVex.CustomComboBox
        Me.CustomComboBox24 = New CalnoVex.CustomComboBox
        Me.CustomComboBox23 = New CalnoVex.CustomComboBox
        Me.CustomComboBox22 = New CalnoVex.CustomComboBox
        Me.CustomComboBox21 = New CalnoVex.CustomComboBox
        Me.CustomComboBox20 = New CalnoVex.CustomComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uiTrendSampleRateDisplay = New CalnoVex.CustomLabel
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.uiTrendSeconds = New System.Windows.Forms.ComboBox
        Me.uiViewTrending2 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.uiTrendMinutes = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.uiTrendHours = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.uiTrendDays = New System.Windows.Forms.ComboBox
        Me.TrendEnablechk = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.uiTrendSelectionsRemaining = New System.Windows.Forms.Label
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnlTitles.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.pnlTrendingControls.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Controls.Add(Me.TabPage4)
        Me.tabMain.Controls.Add(Me.TabPage6)
        Me.tabMain.Controls.Add(Me.TabPage3)
        Me.tabMain.Controls.Add(Me.TabPage2)
        Me.tabMain.Controls.Add(Me.TabPage5)
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.HotTrack = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cboSampleInterval)
        Me.TabPage1.Controls.Add(Me.CustomCheckBox1)
        Me.TabPage1.Controls.Add(Me.uiViewTrending1)
        Me.TabPage1.Controls.Add(Me.btnDataLog)
        Me.TabPage1.Controls.Add(Me.btnSOE)
        Me.TabPage1.Controls.Add(Me.lblPostTrigPoints)
        Me.TabPage1.Controls.Add(Me.lblPreTrigDuration)
        Me.TabPage1.Controls.Add(Me.lblPostTrigDuration)
        Me.TabPage1.Controls.Add(Me.lblTotalDuration)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtPreTrigPoints)
        Me.TabPage1.Controls.Add(Me.LinkLabel6)
        Me.TabPage1.Name = "TabPage1"
        '
        'cboSampleInterval
        '
        Me.cboSampleInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboSampleInterval, "cboSampleInterval")
        Me.cboSampleInterval.Name = "cboSampleInterval"
        Me.cboSampleInterval.PreviousValue = Nothing
        Me.cboSampleInterval.PrintDescription = ""
        Me.cboSampleInterval.SelectedIndexRefreshed = False
        Me.cboSampleInterval.SelectedIndexRefreshedEnable = False
        Me.cboSampleInterval.Tag = "DLG,8"
        '
        'CustomCheckBox1
        '
        Me.CustomCheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomCheckBox1.CheckedValueRefreshed = False
        Me.CustomCheckBox1.CheckedValueRefreshedEnable = True
        resources.ApplyResources(Me.CustomCheckBox1, "CustomCheckBox1")
        Me.CustomCheckBox1.Name = "CustomCheckBox1"
        Me.CustomCheckBox1.PrintDescription = ""
        Me.CustomCheckBox1.Tag = "DLG,1"
        Me.CustomCheckBox1.UseVisualStyleBackColor = False
        '
        'uiViewTrending1
        '
        resources.ApplyResources(Me.uiViewTrending1, "uiViewTrending1")
        Me.uiViewTrending1.Name = "uiViewTrending1"
        '
        'btnDataLog
        '
        resources.ApplyResources(Me.btnDataLog, "btnDataLog")
        Me.btnDataLog.Name = "btnDataLog"
        '
        'btnSOE
        '
        resources.ApplyResources(Me.btnSOE, "btnSOE")
        Me.btnSOE.Name = "btnSOE"
        '
        'lblPostTrigPoints
        '
        Me.lblPostTrigPoints.AllowDrop = True
        Me.lblPostTrigPoints.BackColor = System.Drawing.Color.Black
        Me.lblPostTrigPoints.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostTrigPoints.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblPostTrigPoints, "lblPostTrigPoints")
        Me.lblPostTrigPoints.ForeColor = System.Drawing.Color.Yellow
        Me.lblPostTrigPoints.Name = "lblPostTrigPoints"
        Me.lblPostTrigPoints.Tag = ""
        '
        'lblPreTrigDuration
        '
        Me.lblPreTrigDuration.AllowDrop = True
        Me.lblPreTrigDuration.BackColor = System.Drawing.Color.Black
        Me.lblPreTrigDuration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPreTrigDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblPreTrigDuration, "lblPreTrigDuration")
        Me.lblPreTrigDuration.ForeColor = System.Drawing.Color.Yellow
        Me.lblPreTrigDuration.Name = "lblPreTrigDuration"
        Me.lblPreTrigDuration.Tag = ""
        '
        'lblPostTrigDuration
        '
        Me.lblPostTrigDuration.AllowDrop = True
        Me.lblPostTrigDuration.BackColor = System.Drawing.Color.Black
        Me.lblPostTrigDuration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostTrigDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblPostTrigDuration, "lblPostTrigDuration")
        Me.lblPostTrigDuration.ForeColor = System.Drawing.Color.Yellow
        Me.lblPostTrigDuration.Name = "lblPostTrigDuration"
        Me.lblPostTrigDuration.Tag = ""
        '
        'lblTotalDuration
        '
        Me.lblTotalDuration.AllowDrop = True
        Me.lblTotalDuration.BackColor = System.Drawing.Color.Black
        Me.lblTotalDuration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblTotalDuration, "lblTotalDuration")
        Me.lblTotalDuration.ForeColor = System.Drawing.Color.Yellow
        Me.lblTotalDuration.Name = "lblTotalDuration"
        Me.lblTotalDuration.Tag = ""
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'txtPreTrigPoints
        '
        Me.txtPreTrigPoints.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtPreTrigPoints, "txtPreTrigPoints")
        Me.txtPreTrigPoints.Name = "txtPreTrigPoints"
        Me.txtPreTrigPoints.Tag = "DLG,10"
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
        'TabPage4
        '
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.CustomComboBox13)
        Me.TabPage4.Controls.Add(Me.LinkLabel31)
        Me.TabPage4.Controls.Add(Me.ComboBox5)
        Me.TabPage4.Controls.Add(Me.LinkLabel27)
        Me.TabPage4.Controls.Add(Me.LinkLabel26)
        Me.TabPage4.Controls.Add(Me.LinkLabel25)
        Me.TabPage4.Controls.Add(Me.LinkLabel24)
        Me.TabPage4.Controls.Add(Me.LinkLabel23)
        Me.TabPage4.Controls.Add(Me.LinkLabel22)
        Me.TabPage4.Controls.Add(Me.ComboBox4)
        Me.TabPage4.Controls.Add(Me.LinkLabel21)
        Me.TabPage4.Controls.Add(Me.ComboBox3)
        Me.TabPage4.Controls.Add(Me.LinkLabel20)
        Me.TabPage4.Controls.Add(Me.ComboBox2)
        Me.TabPage4.Controls.Add(Me.LinkLabel19)
        Me.TabPage4.Controls.Add(Me.ComboBox1)
        Me.TabPage4.Controls.Add(Me.LinkLabel18)
        Me.TabPage4.Controls.Add(Me.ComboBox50)
        Me.TabPage4.Controls.Add(Me.LinkLabel17)
        Me.TabPage4.Controls.Add(Me.LinkLabel16)
        Me.TabPage4.Controls.Add(Me.LinkLabel15)
        Me.TabPage4.Controls.Add(Me.LinkLabel14)
        Me.TabPage4.Controls.Add(Me.LinkLabel13)
        Me.TabPage4.Controls.Add(Me.LinkLabel12)
        Me.TabPage4.Controls.Add(Me.LinkLabel11)
        Me.TabPage4.Controls.Add(Me.LinkLabel10)
        Me.TabPage4.Controls.Add(Me.LinkLabel9)
        Me.TabPage4.Controls.Add(Me.CustomComboBox12)
        Me.TabPage4.Controls.Add(Me.CustomComboBox11)
        Me.TabPage4.Controls.Add(Me.CustomComboBox10)
        Me.TabPage4.Controls.Add(Me.CustomComboBox9)
        Me.TabPage4.Controls.Add(Me.CustomComboBox8)
        Me.TabPage4.Controls.Add(Me.CustomComboBox7)
        Me.TabPage4.Controls.Add(Me.CustomComboBox6)
        Me.TabPage4.Controls.Add(Me.CustomComboBox5)
        Me.TabPage4.Controls.Add(Me.CustomComboBox4)
        Me.TabPage4.Controls.Add(Me.CustomComboBox3)
        Me.TabPage4.Controls.Add(Me.CustomComboBox2)
        Me.TabPage4.Controls.Add(Me.CustomComboBox1)
        Me.TabPage4.Controls.Add(Me.CustomComboBox)
        Me.TabPage4.Name = "TabPage4"
        '
        'CustomComboBox13
        '
        Me.CustomComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox13, "CustomComboBox13")
        Me.CustomComboBox13.Name = "CustomComboBox13"
        Me.CustomComboBox13.PreviousValue = Nothing
        Me.CustomComboBox13.PrintDescription = ""
        Me.CustomComboBox13.SelectedIndexRefreshed = False
        Me.CustomComboBox13.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox13.Tag = "SystemModeTriggers|LGT,28"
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
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Tag = "SystemModeTriggers|LGT,18"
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
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Tag = "SystemModeTriggers|LGT,17"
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
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Tag = "SystemModeTriggers|LGT,16"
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
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Tag = "SystemModeTriggers|LGT,15"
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
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Tag = "SystemModeTriggers|LGT,14"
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
        'ComboBox50
        '
        Me.ComboBox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox50, "ComboBox50")
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Tag = "SystemModeTriggers|LGT,10"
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
        'CustomComboBox12
        '
        Me.CustomComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox12, "CustomComboBox12")
        Me.CustomComboBox12.Name = "CustomComboBox12"
        Me.CustomComboBox12.PreviousValue = Nothing
        Me.CustomComboBox12.PrintDescription = ""
        Me.CustomComboBox12.SelectedIndexRefreshed = False
        Me.CustomComboBox12.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox12.Tag = "SystemModeTriggers|LGT,23"
        '
        'CustomComboBox11
        '
        Me.CustomComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox11, "CustomComboBox11")
        Me.CustomComboBox11.Name = "CustomComboBox11"
        Me.CustomComboBox11.PreviousValue = Nothing
        Me.CustomComboBox11.PrintDescription = ""
        Me.CustomComboBox11.SelectedIndexRefreshed = False
        Me.CustomComboBox11.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox11.Tag = "SystemModeTriggers|LGT,21"
        '
        'CustomComboBox10
        '
        Me.CustomComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox10, "CustomComboBox10")
        Me.CustomComboBox10.Name = "CustomComboBox10"
        Me.CustomComboBox10.PreviousValue = Nothing
        Me.CustomComboBox10.PrintDescription = ""
        Me.CustomComboBox10.SelectedIndexRefreshed = False
        Me.CustomComboBox10.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox10.Tag = "SystemModeTriggers|LGT,20"
        '
        'CustomComboBox9
        '
        Me.CustomComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox9, "CustomComboBox9")
        Me.CustomComboBox9.Name = "CustomComboBox9"
        Me.CustomComboBox9.PreviousValue = Nothing
        Me.CustomComboBox9.PrintDescription = ""
        Me.CustomComboBox9.SelectedIndexRefreshed = False
        Me.CustomComboBox9.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox9.Tag = "SystemModeTriggers|LGT,19"
        '
        'CustomComboBox8
        '
        Me.CustomComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox8, "CustomComboBox8")
        Me.CustomComboBox8.Name = "CustomComboBox8"
        Me.CustomComboBox8.PreviousValue = Nothing
        Me.CustomComboBox8.PrintDescription = ""
        Me.CustomComboBox8.SelectedIndexRefreshed = False
        Me.CustomComboBox8.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox8.Tag = "SystemModeTriggers|LGT,22"
        '
        'CustomComboBox7
        '
        Me.CustomComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox7, "CustomComboBox7")
        Me.CustomComboBox7.Name = "CustomComboBox7"
        Me.CustomComboBox7.PreviousValue = Nothing
        Me.CustomComboBox7.PrintDescription = ""
        Me.CustomComboBox7.SelectedIndexRefreshed = False
        Me.CustomComboBox7.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox7.Tag = "SystemModeTriggers|LGT,13"
        '
        'CustomComboBox6
        '
        Me.CustomComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox6, "CustomComboBox6")
        Me.CustomComboBox6.Name = "CustomComboBox6"
        Me.CustomComboBox6.PreviousValue = Nothing
        Me.CustomComboBox6.PrintDescription = ""
        Me.CustomComboBox6.SelectedIndexRefreshed = False
        Me.CustomComboBox6.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox6.Tag = "SystemModeTriggers|LGT,12"
        '
        'CustomComboBox5
        '
        Me.CustomComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox5, "CustomComboBox5")
        Me.CustomComboBox5.Name = "CustomComboBox5"
        Me.CustomComboBox5.PreviousValue = Nothing
        Me.CustomComboBox5.PrintDescription = ""
        Me.CustomComboBox5.SelectedIndexRefreshed = False
        Me.CustomComboBox5.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox5.Tag = "SystemModeTriggers|LGT,11"
        '
        'CustomComboBox4
        '
        Me.CustomComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox4, "CustomComboBox4")
        Me.CustomComboBox4.Name = "CustomComboBox4"
        Me.CustomComboBox4.PreviousValue = Nothing
        Me.CustomComboBox4.PrintDescription = ""
        Me.CustomComboBox4.SelectedIndexRefreshed = False
        Me.CustomComboBox4.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox4.Tag = "SystemModeTriggers|LGT,9"
        '
        'CustomComboBox3
        '
        Me.CustomComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox3, "CustomComboBox3")
        Me.CustomComboBox3.Name = "CustomComboBox3"
        Me.CustomComboBox3.PreviousValue = Nothing
        Me.CustomComboBox3.PrintDescription = ""
        Me.CustomComboBox3.SelectedIndexRefreshed = False
        Me.CustomComboBox3.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox3.Tag = "SystemModeTriggers|LGT,8"
        '
        'CustomComboBox2
        '
        Me.CustomComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox2, "CustomComboBox2")
        Me.CustomComboBox2.Name = "CustomComboBox2"
        Me.CustomComboBox2.PreviousValue = Nothing
        Me.CustomComboBox2.PrintDescription = ""
        Me.CustomComboBox2.SelectedIndexRefreshed = False
        Me.CustomComboBox2.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox2.Tag = "SystemModeTriggers|LGT,7"
        '
        'CustomComboBox1
        '
        Me.CustomComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox1, "CustomComboBox1")
        Me.CustomComboBox1.Name = "CustomComboBox1"
        Me.CustomComboBox1.PreviousValue = Nothing
        Me.CustomComboBox1.PrintDescription = ""
        Me.CustomComboBox1.SelectedIndexRefreshed = False
        Me.CustomComboBox1.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox1.Tag = "SystemModeTriggers|LGT,6"
        '
        'CustomComboBox
        '
        Me.CustomComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CustomComboBox, "CustomComboBox")
        Me.CustomComboBox.Name = "CustomComboBox"
        Me.CustomComboBox.PreviousValue = Nothing
        Me.CustomComboBox.PrintDescription = ""
        Me.CustomComboBox.SelectedIndexRefreshed = False
        Me.CustomComboBox.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox.Tag = "SystemModeTriggers|LGT,5"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.LinkLabel37)
        Me.TabPage6.Controls.Add(Me.LinkLabel36)
        Me.TabPage6.Controls.Add(Me.LinkLabel35)
        Me.TabPage6.Controls.Add(Me.LinkLabel34)
        Me.TabPage6.Controls.Add(Me.LinkLabel33)
        Me.TabPage6.Controls.Add(Me.LinkLabel32)
        Me.TabPage6.Controls.Add(Me.CustomComboBox19)
        Me.TabPage6.Controls.Add(Me.CustomComboBox18)
        Me.TabPage6.Controls.Add(Me.CustomComboBox17)
        Me.TabPage6.Controls.Add(Me.CustomComboBox16)
        Me.TabPage6.Controls.Add(Me.CustomComboBox15)
        Me.TabPage6.Controls.Add(Me.CustomComboBox14)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'LinkLabel37
        '
        Me.LinkLabel37.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel37.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel37, "LinkLabel37")
        Me.LinkLabel37.ForeColor = System.Drawing.Color.White
        Me.LinkLabel37.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel37.LinkColor = System.Drawing.Color.White
        Me.LinkLabel37.Name = "LinkLabel37"
        Me.LinkLabel37.TabStop = True
        Me.LinkLabel37.UseCompatibleTextRendering = True
        Me.LinkLabel37.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel36
        '
        Me.LinkLabel36.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel36.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel36, "LinkLabel36")
        Me.LinkLabel36.ForeColor = System.Drawing.Color.White
        Me.LinkLabel36.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel36.LinkColor = System.Drawing.Color.White
        Me.LinkLabel36.Name = "LinkLabel36"
        Me.LinkLabel36.TabStop = True
        Me.LinkLabel36.UseCompatibleTextRendering = True
        Me.LinkLabel36.VisitedLinkColor = System.Drawing.Color.White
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
        Me.LinkLabel35.VisitedLinkColor = System.Drawing.Color.White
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
        Me.LinkLabel34.VisitedLinkColor = System.Drawing.Color.White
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
        Me.LinkLabel32.VisitedLinkColor = System.Drawing.Color.White
        '
        'CustomComboBox19
        '
        Me.CustomComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox19.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox19, "CustomComboBox19")
        Me.CustomComboBox19.Name = "CustomComboBox19"
        Me.CustomComboBox19.PreviousValue = Nothing
        Me.CustomComboBox19.PrintDescription = ""
        Me.CustomComboBox19.SelectedIndexRefreshed = False
        Me.CustomComboBox19.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox19.Tag = "DLG,7"
        '
        'CustomComboBox18
        '
        Me.CustomComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox18.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox18, "CustomComboBox18")
        Me.CustomComboBox18.Name = "CustomComboBox18"
        Me.CustomComboBox18.PreviousValue = Nothing
        Me.CustomComboBox18.PrintDescription = ""
        Me.CustomComboBox18.SelectedIndexRefreshed = False
        Me.CustomComboBox18.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox18.Tag = "DLG,6"
        '
        'CustomComboBox17
        '
        Me.CustomComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox17.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox17, "CustomComboBox17")
        Me.CustomComboBox17.Name = "CustomComboBox17"
        Me.CustomComboBox17.PreviousValue = Nothing
        Me.CustomComboBox17.PrintDescription = ""
        Me.CustomComboBox17.SelectedIndexRefreshed = False
        Me.CustomComboBox17.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox17.Tag = "DLG,5"
        '
        'CustomComboBox16
        '
        Me.CustomComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox16.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox16, "CustomComboBox16")
        Me.CustomComboBox16.Name = "CustomComboBox16"
        Me.CustomComboBox16.PreviousValue = Nothing
        Me.CustomComboBox16.PrintDescription = ""
        Me.CustomComboBox16.SelectedIndexRefreshed = False
        Me.CustomComboBox16.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox16.Tag = "DLG,4"
        '
        'CustomComboBox15
        '
        Me.CustomComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox15.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox15, "CustomComboBox15")
        Me.CustomComboBox15.Name = "CustomComboBox15"
        Me.CustomComboBox15.PreviousValue = Nothing
        Me.CustomComboBox15.PrintDescription = ""
        Me.CustomComboBox15.SelectedIndexRefreshed = False
        Me.CustomComboBox15.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox15.Tag = "DLG,3"
        '
        'CustomComboBox14
        '
        Me.CustomComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox14.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox14, "CustomComboBox14")
        Me.CustomComboBox14.Name = "CustomComboBox14"
        Me.CustomComboBox14.PreviousValue = Nothing
        Me.CustomComboBox14.PrintDescription = ""
        Me.CustomComboBox14.SelectedIndexRefreshed = False
        Me.CustomComboBox14.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox14.Tag = "DLG,2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnlLevelTrigControls)
        Me.TabPage3.Controls.Add(Me.pnlTitles)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnlLevelTrigControls
        '
        resources.ApplyResources(Me.pnlLevelTrigControls, "pnlLevelTrigControls")
        Me.pnlLevelTrigControls.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLevelTrigControls.Name = "pnlLevelTrigControls"
        '
        'pnlTitles
        '
        Me.pnlTitles.BackColor = System.Drawing.SystemColors.Control
        Me.pnlTitles.Controls.Add(Me.uiLogSelectionsRemaining)
        Me.pnlTitles.Controls.Add(Me.LinkLabel5)
        Me.pnlTitles.Controls.Add(Me.LinkLabel4)
        Me.pnlTitles.Controls.Add(Me.LinkLabel3)
        Me.pnlTitles.Controls.Add(Me.LinkLabel2)
        resources.ApplyResources(Me.pnlTitles, "pnlTitles")
        Me.pnlTitles.Name = "pnlTitles"
        '
        'uiLogSelectionsRemaining
        '
        Me.uiLogSelectionsRemaining.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.uiLogSelectionsRemaining, "uiLogSelectionsRemaining")
        Me.uiLogSelectionsRemaining.ForeColor = System.Drawing.Color.White
        Me.uiLogSelectionsRemaining.Name = "uiLogSelectionsRemaining"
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
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.lstAlarmStates)
        Me.TabPage2.Controls.Add(Me.lstRelayOutputs)
        Me.TabPage2.Controls.Add(Me.lstContactInputs)
        Me.TabPage2.Controls.Add(Me.LinkLabel8)
        Me.TabPage2.Controls.Add(Me.LinkLabel7)
        Me.TabPage2.Controls.Add(Me.LinkLabel1)
        Me.TabPage2.Name = "TabPage2"
        '
        'lstAlarmStates
        '
        resources.ApplyResources(Me.lstAlarmStates, "lstAlarmStates")
        Me.lstAlarmStates.BackColor = System.Drawing.SystemColors.Window
        Me.lstAlarmStates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstAlarmStates.CheckOnClick = True
        Me.lstAlarmStates.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAlarmStates.Name = "lstAlarmStates"
        Me.lstAlarmStates.Tag = "LGT,4"
        '
        'lstRelayOutputs
        '
        Me.lstRelayOutputs.BackColor = System.Drawing.SystemColors.Window
        Me.lstRelayOutputs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstRelayOutputs.CheckOnClick = True
        resources.ApplyResources(Me.lstRelayOutputs, "lstRelayOutputs")
        Me.lstRelayOutputs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstRelayOutputs.Name = "lstRelayOutputs"
        Me.lstRelayOutputs.Tag = "LGT,3"
        '
        'lstContactInputs
        '
        resources.ApplyResources(Me.lstContactInputs, "lstContactInputs")
        Me.lstContactInputs.BackColor = System.Drawing.SystemColors.Window
        Me.lstContactInputs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstContactInputs.CheckOnClick = True
        Me.lstContactInputs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstContactInputs.Name = "lstContactInputs"
        Me.lstContactInputs.Tag = "LGT,2"
        Me.ToolTip.SetToolTip(Me.lstContactInputs, resources.GetString("lstContactInputs.ToolTip"))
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
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.pnlTrendingControls)
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Controls.Add(Me.LinkLabel30)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.uiTrendSeconds)
        Me.TabPage5.Controls.Add(Me.uiViewTrending2)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.uiTrendMinutes)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.uiTrendHours)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.uiTrendDays)
        Me.TabPage5.Controls.Add(Me.TrendEnablechk)
        Me.TabPage5.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'pnlTrendingControls
        '
        resources.ApplyResources(Me.pnlTrendingControls, "pnlTrendingControls")
        Me.pnlTrendingControls.BackColor = System.Drawing.SystemColors.Control
        Me.pnlTrendingControls.Controls.Add(Me.Label18)
        Me.pnlTrendingControls.Controls.Add(Me.Label17)
        Me.pnlTrendingControls.Controls.Add(Me.Label16)
        Me.pnlTrendingControls.Controls.Add(Me.Label15)
        Me.pnlTrendingControls.Controls.Add(Me.Label14)
        Me.pnlTrendingControls.Controls.Add(Me.label8)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox25)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox24)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox23)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox22)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox21)
        Me.pnlTrendingControls.Controls.Add(Me.CustomComboBox20)
        Me.pnlTrendingControls.Name = "pnlTrendingControls"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'label8
        '
        resources.ApplyResources(Me.label8, "label8")
        Me.label8.Name = "label8"
        '
        'CustomComboBox25
        '
        Me.CustomComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox25.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox25, "CustomComboBox25")
        Me.CustomComboBox25.Name = "CustomComboBox25"
        Me.CustomComboBox25.PreviousValue = Nothing
        Me.CustomComboBox25.PrintDescription = ""
        Me.CustomComboBox25.SelectedIndexRefreshed = False
        Me.CustomComboBox25.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox25.Tag = "DLG,19"
        '
        'CustomComboBox24
        '
        Me.CustomComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox24.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox24, "CustomComboBox24")
        Me.CustomComboBox24.Name = "CustomComboBox24"
        Me.CustomComboBox24.PreviousValue = Nothing
        Me.CustomComboBox24.PrintDescription = ""
        Me.CustomComboBox24.SelectedIndexRefreshed = False
        Me.CustomComboBox24.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox24.Tag = "DLG,18"
        '
        'CustomComboBox23
        '
        Me.CustomComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox23.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox23, "CustomComboBox23")
        Me.CustomComboBox23.Name = "CustomComboBox23"
        Me.CustomComboBox23.PreviousValue = Nothing
        Me.CustomComboBox23.PrintDescription = ""
        Me.CustomComboBox23.SelectedIndexRefreshed = False
        Me.CustomComboBox23.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox23.Tag = "DLG,17"
        '
        'CustomComboBox22
        '
        Me.CustomComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox22.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox22, "CustomComboBox22")
        Me.CustomComboBox22.Name = "CustomComboBox22"
        Me.CustomComboBox22.PreviousValue = Nothing
        Me.CustomComboBox22.PrintDescription = ""
        Me.CustomComboBox22.SelectedIndexRefreshed = False
        Me.CustomComboBox22.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox22.Tag = "DLG,16"
        '
        'CustomComboBox21
        '
        Me.CustomComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox21.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox21, "CustomComboBox21")
        Me.CustomComboBox21.Name = "CustomComboBox21"
        Me.CustomComboBox21.PreviousValue = Nothing
        Me.CustomComboBox21.PrintDescription = ""
        Me.CustomComboBox21.SelectedIndexRefreshed = False
        Me.CustomComboBox21.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox21.Tag = "DLG,15"
        '
        'CustomComboBox20
        '
        Me.CustomComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomComboBox20.DropDownWidth = 324
        resources.ApplyResources(Me.CustomComboBox20, "CustomComboBox20")
        Me.CustomComboBox20.Name = "CustomComboBox20"
        Me.CustomComboBox20.PreviousValue = Nothing
        Me.CustomComboBox20.PrintDescription = ""
        Me.CustomComboBox20.SelectedIndexRefreshed = False
        Me.CustomComboBox20.SelectedIndexRefreshedEnable = True
        Me.CustomComboBox20.Tag = "DLG,14"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uiTrendSampleRateDisplay)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'uiTrendSampleRateDisplay
        '
        Me.uiTrendSampleRateDisplay.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.uiTrendSampleRateDisplay, "uiTrendSampleRateDisplay")
        Me.uiTrendSampleRateDisplay.ForeColor = System.Drawing.Color.Yellow
        Me.uiTrendSampleRateDisplay.Name = "uiTrendSampleRateDisplay"
        Me.uiTrendSampleRateDisplay.PrintDescription = "Trend Duration"
        Me.uiTrendSampleRateDisplay.Tag = "PRINT_VALUE"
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
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'uiTrendSeconds
        '
        Me.uiTrendSeconds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiTrendSeconds, "uiTrendSeconds")
        Me.uiTrendSeconds.Name = "uiTrendSeconds"
        Me.uiTrendSeconds.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTrendSeconds, resources.GetString("uiTrendSeconds.ToolTip"))
        '
        'uiViewTrending2
        '
        resources.ApplyResources(Me.uiViewTrending2, "uiViewTrending2")
        Me.uiViewTrending2.Name = "uiViewTrending2"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'uiTrendMinutes
        '
        Me.uiTrendMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiTrendMinutes, "uiTrendMinutes")
        Me.uiTrendMinutes.Name = "uiTrendMinutes"
        Me.uiTrendMinutes.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTrendMinutes, resources.GetString("uiTrendMinutes.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'uiTrendHours
        '
        Me.uiTrendHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiTrendHours, "uiTrendHours")
        Me.uiTrendHours.Name = "uiTrendHours"
        Me.uiTrendHours.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTrendHours, resources.GetString("uiTrendHours.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'uiTrendDays
        '
        Me.uiTrendDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiTrendDays, "uiTrendDays")
        Me.uiTrendDays.Name = "uiTrendDays"
        Me.uiTrendDays.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTrendDays, resources.GetString("uiTrendDays.ToolTip"))
        '
        'TrendEnablechk
        '
        Me.TrendEnablechk.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.TrendEnablechk, "TrendEnablechk")
        Me.TrendEnablechk.Name = "TrendEnablechk"
        Me.TrendEnablechk.Tag = "DLG,13"
        Me.TrendEnablechk.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.uiTrendSelectionsRemaining)
        Me.Panel1.Controls.Add(Me.LinkLabel29)
        Me.Panel1.Controls.Add(Me.LinkLabel28)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'uiTrendSelectionsRemaining
        '
        Me.uiTrendSelectionsRemaining.BackColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.uiTrendSelectionsRemaining, "uiTrendSelectionsRemaining")
        Me.uiTrendSelectionsRemaining.ForeColor = System.Drawing.Color.White
        Me.uiTrendSelectionsRemaining.Name = "uiTrendSelectionsRemaining"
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
        'DataLogForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabMain)
        Me.MinimizeBox = False
        Me.Name = "DataLogForm"
        Me.tabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.pnlTitles.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.pnlTrendingControls.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
