<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RTMStepResponseForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RTMStepResponseForm))
        Me.uiTabControl = New System.Windows.Forms.TabControl()
        Me.uiAVRTab = New System.Windows.Forms.TabPage()
        Me.AVROriginalSetpoint = New System.Windows.Forms.TextBox()
        Me.uiAVRRestore = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.uiAVRLowerValue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uiAVRSetPoint = New System.Windows.Forms.TextBox()
        Me.uiAVRRaiseValue = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiAVRLowerPercent = New System.Windows.Forms.TextBox()
        Me.uiAVRRaisePercent = New System.Windows.Forms.TextBox()
        Me.uiAVRSendLower = New System.Windows.Forms.Button()
        Me.uiAVRSendRaise = New System.Windows.Forms.Button()
        Me.uiFCRTab = New System.Windows.Forms.TabPage()
        Me.FCROriginalSetpoint = New System.Windows.Forms.TextBox()
        Me.uiFCRLowerValue = New System.Windows.Forms.TextBox()
        Me.uiFCRRestore = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uiFCRSetPoint = New System.Windows.Forms.TextBox()
        Me.uiFCRRaiseValue = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uiFCRLowerPercent = New System.Windows.Forms.TextBox()
        Me.uiFCRRaisePercent = New System.Windows.Forms.TextBox()
        Me.uiFCRSendLower = New System.Windows.Forms.Button()
        Me.uiFCRSendRaise = New System.Windows.Forms.Button()
        Me.uiFVRTab = New System.Windows.Forms.TabPage()
        Me.uiFVRRestore = New System.Windows.Forms.Button()
        Me.FVROriginalSetpoint = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.uiFVRLowerValue = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.uiFVRLowerPercent = New System.Windows.Forms.TextBox()
        Me.uiFVRSendLower = New System.Windows.Forms.Button()
        Me.uiFVRSendRaise = New System.Windows.Forms.Button()
        Me.uiFVRSetPoint = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.uiFVRRaiseValue = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.uiFVRRaisePercent = New System.Windows.Forms.TextBox()
        Me.uiVARTab = New System.Windows.Forms.TabPage()
        Me.VAROriginalSetpoint = New System.Windows.Forms.TextBox()
        Me.uiVARRestore = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.uiVARPoint2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.uiVARSendPoint2 = New System.Windows.Forms.Button()
        Me.uiVARPoint1 = New System.Windows.Forms.TextBox()
        Me.uiVarSetPoint = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.uiVARSendPoint1 = New System.Windows.Forms.Button()
        Me.uiPFTab = New System.Windows.Forms.TabPage()
        Me.PFOriginalSetpoint = New System.Windows.Forms.TextBox()
        Me.uiPFRestore = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.uiPFPoint2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.uiPFSendPoint2 = New System.Windows.Forms.Button()
        Me.uiPFPoint1 = New System.Windows.Forms.TextBox()
        Me.uiPFSetPoint = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.uiPFSendPoint1 = New System.Windows.Forms.Button()
        Me.uiTriggerDataLog = New System.Windows.Forms.CheckBox()
        Me.uiStatusBar = New System.Windows.Forms.StatusBar()
        Me.uiStatusDescription = New System.Windows.Forms.StatusBarPanel()
        Me.uiMinPanel = New System.Windows.Forms.StatusBarPanel()
        Me.uiMaxPanel = New System.Windows.Forms.StatusBarPanel()
        Me.uiStepPanel = New System.Windows.Forms.StatusBarPanel()
        Me.uiAlarmList = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.uiVfdMeter = New System.Windows.Forms.Label()
        Me.uiPFMeter = New System.Windows.Forms.Label()
        Me.uikVarMeter = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.uiIfdMeter = New System.Windows.Forms.Label()
        Me.uiVavgMeter = New System.Windows.Forms.Label()
        Me.uiExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.uiTabControl.SuspendLayout()
        Me.uiAVRTab.SuspendLayout()
        Me.uiFCRTab.SuspendLayout()
        Me.uiFVRTab.SuspendLayout()
        Me.uiVARTab.SuspendLayout()
        Me.uiPFTab.SuspendLayout()
        CType(Me.uiStatusDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMinPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMaxPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiStepPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiTabControl
        '
        resources.ApplyResources(Me.uiTabControl, "uiTabControl")
        Me.uiTabControl.Controls.Add(Me.uiAVRTab)
        Me.uiTabControl.Controls.Add(Me.uiFCRTab)
        Me.uiTabControl.Controls.Add(Me.uiFVRTab)
        Me.uiTabControl.Controls.Add(Me.uiVARTab)
        Me.uiTabControl.Controls.Add(Me.uiPFTab)
        Me.uiTabControl.Name = "uiTabControl"
        Me.uiTabControl.SelectedIndex = 0
        Me.ToolTip.SetToolTip(Me.uiTabControl, resources.GetString("uiTabControl.ToolTip"))
        '
        'uiAVRTab
        '
        resources.ApplyResources(Me.uiAVRTab, "uiAVRTab")
        Me.uiAVRTab.BackColor = System.Drawing.SystemColors.Control
        Me.uiAVRTab.Controls.Add(Me.AVROriginalSetpoint)
        Me.uiAVRTab.Controls.Add(Me.uiAVRRestore)
        Me.uiAVRTab.Controls.Add(Me.Label14)
        Me.uiAVRTab.Controls.Add(Me.uiAVRLowerValue)
        Me.uiAVRTab.Controls.Add(Me.Label3)
        Me.uiAVRTab.Controls.Add(Me.uiAVRSetPoint)
        Me.uiAVRTab.Controls.Add(Me.uiAVRRaiseValue)
        Me.uiAVRTab.Controls.Add(Me.Label2)
        Me.uiAVRTab.Controls.Add(Me.Label1)
        Me.uiAVRTab.Controls.Add(Me.uiAVRLowerPercent)
        Me.uiAVRTab.Controls.Add(Me.uiAVRRaisePercent)
        Me.uiAVRTab.Controls.Add(Me.uiAVRSendLower)
        Me.uiAVRTab.Controls.Add(Me.uiAVRSendRaise)
        Me.uiAVRTab.Name = "uiAVRTab"
        Me.ToolTip.SetToolTip(Me.uiAVRTab, resources.GetString("uiAVRTab.ToolTip"))
        '
        'AVROriginalSetpoint
        '
        resources.ApplyResources(Me.AVROriginalSetpoint, "AVROriginalSetpoint")
        Me.AVROriginalSetpoint.Name = "AVROriginalSetpoint"
        Me.AVROriginalSetpoint.ReadOnly = True
        Me.AVROriginalSetpoint.TabStop = False
        Me.ToolTip.SetToolTip(Me.AVROriginalSetpoint, resources.GetString("AVROriginalSetpoint.ToolTip"))
        '
        'uiAVRRestore
        '
        resources.ApplyResources(Me.uiAVRRestore, "uiAVRRestore")
        Me.uiAVRRestore.BackColor = System.Drawing.SystemColors.Control
        Me.uiAVRRestore.Name = "uiAVRRestore"
        Me.ToolTip.SetToolTip(Me.uiAVRRestore, resources.GetString("uiAVRRestore.ToolTip"))
        Me.uiAVRRestore.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.ToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'uiAVRLowerValue
        '
        resources.ApplyResources(Me.uiAVRLowerValue, "uiAVRLowerValue")
        Me.uiAVRLowerValue.Name = "uiAVRLowerValue"
        Me.uiAVRLowerValue.ReadOnly = True
        Me.uiAVRLowerValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiAVRLowerValue, resources.GetString("uiAVRLowerValue.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'uiAVRSetPoint
        '
        resources.ApplyResources(Me.uiAVRSetPoint, "uiAVRSetPoint")
        Me.uiAVRSetPoint.Name = "uiAVRSetPoint"
        Me.uiAVRSetPoint.ReadOnly = True
        Me.uiAVRSetPoint.TabStop = False
        Me.uiAVRSetPoint.Tag = "SPT,52"
        Me.ToolTip.SetToolTip(Me.uiAVRSetPoint, resources.GetString("uiAVRSetPoint.ToolTip"))
        '
        'uiAVRRaiseValue
        '
        resources.ApplyResources(Me.uiAVRRaiseValue, "uiAVRRaiseValue")
        Me.uiAVRRaiseValue.Name = "uiAVRRaiseValue"
        Me.uiAVRRaiseValue.ReadOnly = True
        Me.uiAVRRaiseValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiAVRRaiseValue, resources.GetString("uiAVRRaiseValue.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'uiAVRLowerPercent
        '
        resources.ApplyResources(Me.uiAVRLowerPercent, "uiAVRLowerPercent")
        Me.uiAVRLowerPercent.Name = "uiAVRLowerPercent"
        Me.ToolTip.SetToolTip(Me.uiAVRLowerPercent, resources.GetString("uiAVRLowerPercent.ToolTip"))
        '
        'uiAVRRaisePercent
        '
        resources.ApplyResources(Me.uiAVRRaisePercent, "uiAVRRaisePercent")
        Me.uiAVRRaisePercent.Name = "uiAVRRaisePercent"
        Me.ToolTip.SetToolTip(Me.uiAVRRaisePercent, resources.GetString("uiAVRRaisePercent.ToolTip"))
        '
        'uiAVRSendLower
        '
        resources.ApplyResources(Me.uiAVRSendLower, "uiAVRSendLower")
        Me.uiAVRSendLower.BackColor = System.Drawing.SystemColors.Window
        Me.uiAVRSendLower.Name = "uiAVRSendLower"
        Me.uiAVRSendLower.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiAVRSendLower, resources.GetString("uiAVRSendLower.ToolTip"))
        Me.uiAVRSendLower.UseVisualStyleBackColor = False
        '
        'uiAVRSendRaise
        '
        resources.ApplyResources(Me.uiAVRSendRaise, "uiAVRSendRaise")
        Me.uiAVRSendRaise.BackColor = System.Drawing.SystemColors.Window
        Me.uiAVRSendRaise.Name = "uiAVRSendRaise"
        Me.uiAVRSendRaise.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiAVRSendRaise, resources.GetString("uiAVRSendRaise.ToolTip"))
        Me.uiAVRSendRaise.UseVisualStyleBackColor = False
        '
        'uiFCRTab
        '
        resources.ApplyResources(Me.uiFCRTab, "uiFCRTab")
        Me.uiFCRTab.BackColor = System.Drawing.SystemColors.Control
        Me.uiFCRTab.Controls.Add(Me.FCROriginalSetpoint)
        Me.uiFCRTab.Controls.Add(Me.uiFCRLowerValue)
        Me.uiFCRTab.Controls.Add(Me.uiFCRRestore)
        Me.uiFCRTab.Controls.Add(Me.Label10)
        Me.uiFCRTab.Controls.Add(Me.Label4)
        Me.uiFCRTab.Controls.Add(Me.uiFCRSetPoint)
        Me.uiFCRTab.Controls.Add(Me.uiFCRRaiseValue)
        Me.uiFCRTab.Controls.Add(Me.Label5)
        Me.uiFCRTab.Controls.Add(Me.Label6)
        Me.uiFCRTab.Controls.Add(Me.uiFCRLowerPercent)
        Me.uiFCRTab.Controls.Add(Me.uiFCRRaisePercent)
        Me.uiFCRTab.Controls.Add(Me.uiFCRSendLower)
        Me.uiFCRTab.Controls.Add(Me.uiFCRSendRaise)
        Me.uiFCRTab.Name = "uiFCRTab"
        Me.ToolTip.SetToolTip(Me.uiFCRTab, resources.GetString("uiFCRTab.ToolTip"))
        '
        'FCROriginalSetpoint
        '
        resources.ApplyResources(Me.FCROriginalSetpoint, "FCROriginalSetpoint")
        Me.FCROriginalSetpoint.Name = "FCROriginalSetpoint"
        Me.FCROriginalSetpoint.ReadOnly = True
        Me.FCROriginalSetpoint.TabStop = False
        Me.ToolTip.SetToolTip(Me.FCROriginalSetpoint, resources.GetString("FCROriginalSetpoint.ToolTip"))
        '
        'uiFCRLowerValue
        '
        resources.ApplyResources(Me.uiFCRLowerValue, "uiFCRLowerValue")
        Me.uiFCRLowerValue.Name = "uiFCRLowerValue"
        Me.uiFCRLowerValue.ReadOnly = True
        Me.uiFCRLowerValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFCRLowerValue, resources.GetString("uiFCRLowerValue.ToolTip"))
        '
        'uiFCRRestore
        '
        resources.ApplyResources(Me.uiFCRRestore, "uiFCRRestore")
        Me.uiFCRRestore.Name = "uiFCRRestore"
        Me.ToolTip.SetToolTip(Me.uiFCRRestore, resources.GetString("uiFCRRestore.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'uiFCRSetPoint
        '
        resources.ApplyResources(Me.uiFCRSetPoint, "uiFCRSetPoint")
        Me.uiFCRSetPoint.Name = "uiFCRSetPoint"
        Me.uiFCRSetPoint.ReadOnly = True
        Me.uiFCRSetPoint.TabStop = False
        Me.uiFCRSetPoint.Tag = "SPT,51"
        Me.ToolTip.SetToolTip(Me.uiFCRSetPoint, resources.GetString("uiFCRSetPoint.ToolTip"))
        '
        'uiFCRRaiseValue
        '
        resources.ApplyResources(Me.uiFCRRaiseValue, "uiFCRRaiseValue")
        Me.uiFCRRaiseValue.Name = "uiFCRRaiseValue"
        Me.uiFCRRaiseValue.ReadOnly = True
        Me.uiFCRRaiseValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFCRRaiseValue, resources.GetString("uiFCRRaiseValue.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'uiFCRLowerPercent
        '
        resources.ApplyResources(Me.uiFCRLowerPercent, "uiFCRLowerPercent")
        Me.uiFCRLowerPercent.Name = "uiFCRLowerPercent"
        Me.ToolTip.SetToolTip(Me.uiFCRLowerPercent, resources.GetString("uiFCRLowerPercent.ToolTip"))
        '
        'uiFCRRaisePercent
        '
        resources.ApplyResources(Me.uiFCRRaisePercent, "uiFCRRaisePercent")
        Me.uiFCRRaisePercent.Name = "uiFCRRaisePercent"
        Me.ToolTip.SetToolTip(Me.uiFCRRaisePercent, resources.GetString("uiFCRRaisePercent.ToolTip"))
        '
        'uiFCRSendLower
        '
        resources.ApplyResources(Me.uiFCRSendLower, "uiFCRSendLower")
        Me.uiFCRSendLower.BackColor = System.Drawing.SystemColors.Window
        Me.uiFCRSendLower.Name = "uiFCRSendLower"
        Me.uiFCRSendLower.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFCRSendLower, resources.GetString("uiFCRSendLower.ToolTip"))
        Me.uiFCRSendLower.UseVisualStyleBackColor = False
        '
        'uiFCRSendRaise
        '
        resources.ApplyResources(Me.uiFCRSendRaise, "uiFCRSendRaise")
        Me.uiFCRSendRaise.BackColor = System.Drawing.SystemColors.Window
        Me.uiFCRSendRaise.Name = "uiFCRSendRaise"
        Me.uiFCRSendRaise.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFCRSendRaise, resources.GetString("uiFCRSendRaise.ToolTip"))
        Me.uiFCRSendRaise.UseVisualStyleBackColor = False
        '
        'uiFVRTab
        '
        resources.ApplyResources(Me.uiFVRTab, "uiFVRTab")
        Me.uiFVRTab.BackColor = System.Drawing.SystemColors.Control
        Me.uiFVRTab.Controls.Add(Me.uiFVRRestore)
        Me.uiFVRTab.Controls.Add(Me.FVROriginalSetpoint)
        Me.uiFVRTab.Controls.Add(Me.Label28)
        Me.uiFVRTab.Controls.Add(Me.uiFVRLowerValue)
        Me.uiFVRTab.Controls.Add(Me.Label27)
        Me.uiFVRTab.Controls.Add(Me.uiFVRLowerPercent)
        Me.uiFVRTab.Controls.Add(Me.uiFVRSendLower)
        Me.uiFVRTab.Controls.Add(Me.uiFVRSendRaise)
        Me.uiFVRTab.Controls.Add(Me.uiFVRSetPoint)
        Me.uiFVRTab.Controls.Add(Me.Label26)
        Me.uiFVRTab.Controls.Add(Me.uiFVRRaiseValue)
        Me.uiFVRTab.Controls.Add(Me.Label25)
        Me.uiFVRTab.Controls.Add(Me.uiFVRRaisePercent)
        Me.uiFVRTab.Name = "uiFVRTab"
        Me.ToolTip.SetToolTip(Me.uiFVRTab, resources.GetString("uiFVRTab.ToolTip"))
        '
        'uiFVRRestore
        '
        resources.ApplyResources(Me.uiFVRRestore, "uiFVRRestore")
        Me.uiFVRRestore.Name = "uiFVRRestore"
        Me.ToolTip.SetToolTip(Me.uiFVRRestore, resources.GetString("uiFVRRestore.ToolTip"))
        '
        'FVROriginalSetpoint
        '
        resources.ApplyResources(Me.FVROriginalSetpoint, "FVROriginalSetpoint")
        Me.FVROriginalSetpoint.Name = "FVROriginalSetpoint"
        Me.FVROriginalSetpoint.ReadOnly = True
        Me.FVROriginalSetpoint.TabStop = False
        Me.ToolTip.SetToolTip(Me.FVROriginalSetpoint, resources.GetString("FVROriginalSetpoint.ToolTip"))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.ToolTip.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'uiFVRLowerValue
        '
        resources.ApplyResources(Me.uiFVRLowerValue, "uiFVRLowerValue")
        Me.uiFVRLowerValue.Name = "uiFVRLowerValue"
        Me.uiFVRLowerValue.ReadOnly = True
        Me.uiFVRLowerValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFVRLowerValue, resources.GetString("uiFVRLowerValue.ToolTip"))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.ToolTip.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'uiFVRLowerPercent
        '
        resources.ApplyResources(Me.uiFVRLowerPercent, "uiFVRLowerPercent")
        Me.uiFVRLowerPercent.Name = "uiFVRLowerPercent"
        Me.ToolTip.SetToolTip(Me.uiFVRLowerPercent, resources.GetString("uiFVRLowerPercent.ToolTip"))
        '
        'uiFVRSendLower
        '
        resources.ApplyResources(Me.uiFVRSendLower, "uiFVRSendLower")
        Me.uiFVRSendLower.BackColor = System.Drawing.SystemColors.Window
        Me.uiFVRSendLower.Name = "uiFVRSendLower"
        Me.uiFVRSendLower.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFVRSendLower, resources.GetString("uiFVRSendLower.ToolTip"))
        Me.uiFVRSendLower.UseVisualStyleBackColor = False
        '
        'uiFVRSendRaise
        '
        resources.ApplyResources(Me.uiFVRSendRaise, "uiFVRSendRaise")
        Me.uiFVRSendRaise.BackColor = System.Drawing.SystemColors.Window
        Me.uiFVRSendRaise.Name = "uiFVRSendRaise"
        Me.uiFVRSendRaise.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFVRSendRaise, resources.GetString("uiFVRSendRaise.ToolTip"))
        Me.uiFVRSendRaise.UseVisualStyleBackColor = False
        '
        'uiFVRSetPoint
        '
        resources.ApplyResources(Me.uiFVRSetPoint, "uiFVRSetPoint")
        Me.uiFVRSetPoint.Name = "uiFVRSetPoint"
        Me.uiFVRSetPoint.ReadOnly = True
        Me.uiFVRSetPoint.TabStop = False
        Me.uiFVRSetPoint.Tag = "SPT,101"
        Me.ToolTip.SetToolTip(Me.uiFVRSetPoint, resources.GetString("uiFVRSetPoint.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.ToolTip.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'uiFVRRaiseValue
        '
        resources.ApplyResources(Me.uiFVRRaiseValue, "uiFVRRaiseValue")
        Me.uiFVRRaiseValue.Name = "uiFVRRaiseValue"
        Me.uiFVRRaiseValue.ReadOnly = True
        Me.uiFVRRaiseValue.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiFVRRaiseValue, resources.GetString("uiFVRRaiseValue.ToolTip"))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.ToolTip.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'uiFVRRaisePercent
        '
        resources.ApplyResources(Me.uiFVRRaisePercent, "uiFVRRaisePercent")
        Me.uiFVRRaisePercent.Name = "uiFVRRaisePercent"
        Me.ToolTip.SetToolTip(Me.uiFVRRaisePercent, resources.GetString("uiFVRRaisePercent.ToolTip"))
        '
        'uiVARTab
        '
        resources.ApplyResources(Me.uiVARTab, "uiVARTab")
        Me.uiVARTab.BackColor = System.Drawing.SystemColors.Control
        Me.uiVARTab.Controls.Add(Me.VAROriginalSetpoint)
        Me.uiVARTab.Controls.Add(Me.uiVARRestore)
        Me.uiVARTab.Controls.Add(Me.Label11)
        Me.uiVARTab.Controls.Add(Me.uiVARPoint2)
        Me.uiVARTab.Controls.Add(Me.Label12)
        Me.uiVARTab.Controls.Add(Me.uiVARSendPoint2)
        Me.uiVARTab.Controls.Add(Me.uiVARPoint1)
        Me.uiVARTab.Controls.Add(Me.uiVarSetPoint)
        Me.uiVARTab.Controls.Add(Me.Label8)
        Me.uiVARTab.Controls.Add(Me.Label9)
        Me.uiVARTab.Controls.Add(Me.uiVARSendPoint1)
        Me.uiVARTab.Name = "uiVARTab"
        Me.ToolTip.SetToolTip(Me.uiVARTab, resources.GetString("uiVARTab.ToolTip"))
        '
        'VAROriginalSetpoint
        '
        resources.ApplyResources(Me.VAROriginalSetpoint, "VAROriginalSetpoint")
        Me.VAROriginalSetpoint.Name = "VAROriginalSetpoint"
        Me.VAROriginalSetpoint.ReadOnly = True
        Me.VAROriginalSetpoint.TabStop = False
        Me.ToolTip.SetToolTip(Me.VAROriginalSetpoint, resources.GetString("VAROriginalSetpoint.ToolTip"))
        '
        'uiVARRestore
        '
        resources.ApplyResources(Me.uiVARRestore, "uiVARRestore")
        Me.uiVARRestore.Name = "uiVARRestore"
        Me.ToolTip.SetToolTip(Me.uiVARRestore, resources.GetString("uiVARRestore.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.ToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'uiVARPoint2
        '
        resources.ApplyResources(Me.uiVARPoint2, "uiVARPoint2")
        Me.uiVARPoint2.Name = "uiVARPoint2"
        Me.ToolTip.SetToolTip(Me.uiVARPoint2, resources.GetString("uiVARPoint2.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.ToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'uiVARSendPoint2
        '
        resources.ApplyResources(Me.uiVARSendPoint2, "uiVARSendPoint2")
        Me.uiVARSendPoint2.BackColor = System.Drawing.SystemColors.Window
        Me.uiVARSendPoint2.Name = "uiVARSendPoint2"
        Me.uiVARSendPoint2.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiVARSendPoint2, resources.GetString("uiVARSendPoint2.ToolTip"))
        Me.uiVARSendPoint2.UseVisualStyleBackColor = False
        '
        'uiVARPoint1
        '
        resources.ApplyResources(Me.uiVARPoint1, "uiVARPoint1")
        Me.uiVARPoint1.Name = "uiVARPoint1"
        Me.ToolTip.SetToolTip(Me.uiVARPoint1, resources.GetString("uiVARPoint1.ToolTip"))
        '
        'uiVarSetPoint
        '
        resources.ApplyResources(Me.uiVarSetPoint, "uiVarSetPoint")
        Me.uiVarSetPoint.Name = "uiVarSetPoint"
        Me.uiVarSetPoint.ReadOnly = True
        Me.uiVarSetPoint.TabStop = False
        Me.uiVarSetPoint.Tag = "SPT,53"
        Me.ToolTip.SetToolTip(Me.uiVarSetPoint, resources.GetString("uiVarSetPoint.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'uiVARSendPoint1
        '
        resources.ApplyResources(Me.uiVARSendPoint1, "uiVARSendPoint1")
        Me.uiVARSendPoint1.BackColor = System.Drawing.SystemColors.Window
        Me.uiVARSendPoint1.Name = "uiVARSendPoint1"
        Me.uiVARSendPoint1.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiVARSendPoint1, resources.GetString("uiVARSendPoint1.ToolTip"))
        Me.uiVARSendPoint1.UseVisualStyleBackColor = False
        '
        'uiPFTab
        '
        resources.ApplyResources(Me.uiPFTab, "uiPFTab")
        Me.uiPFTab.BackColor = System.Drawing.SystemColors.Control
        Me.uiPFTab.Controls.Add(Me.PFOriginalSetpoint)
        Me.uiPFTab.Controls.Add(Me.uiPFRestore)
        Me.uiPFTab.Controls.Add(Me.Label15)
        Me.uiPFTab.Controls.Add(Me.uiPFPoint2)
        Me.uiPFTab.Controls.Add(Me.Label13)
        Me.uiPFTab.Controls.Add(Me.uiPFSendPoint2)
        Me.uiPFTab.Controls.Add(Me.uiPFPoint1)
        Me.uiPFTab.Controls.Add(Me.uiPFSetPoint)
        Me.uiPFTab.Controls.Add(Me.Label17)
        Me.uiPFTab.Controls.Add(Me.Label18)
        Me.uiPFTab.Controls.Add(Me.uiPFSendPoint1)
        Me.uiPFTab.Name = "uiPFTab"
        Me.ToolTip.SetToolTip(Me.uiPFTab, resources.GetString("uiPFTab.ToolTip"))
        '
        'PFOriginalSetpoint
        '
        resources.ApplyResources(Me.PFOriginalSetpoint, "PFOriginalSetpoint")
        Me.PFOriginalSetpoint.Name = "PFOriginalSetpoint"
        Me.PFOriginalSetpoint.ReadOnly = True
        Me.PFOriginalSetpoint.TabStop = False
        Me.ToolTip.SetToolTip(Me.PFOriginalSetpoint, resources.GetString("PFOriginalSetpoint.ToolTip"))
        '
        'uiPFRestore
        '
        resources.ApplyResources(Me.uiPFRestore, "uiPFRestore")
        Me.uiPFRestore.Name = "uiPFRestore"
        Me.ToolTip.SetToolTip(Me.uiPFRestore, resources.GetString("uiPFRestore.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'uiPFPoint2
        '
        resources.ApplyResources(Me.uiPFPoint2, "uiPFPoint2")
        Me.uiPFPoint2.Name = "uiPFPoint2"
        Me.ToolTip.SetToolTip(Me.uiPFPoint2, resources.GetString("uiPFPoint2.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'uiPFSendPoint2
        '
        resources.ApplyResources(Me.uiPFSendPoint2, "uiPFSendPoint2")
        Me.uiPFSendPoint2.Name = "uiPFSendPoint2"
        Me.uiPFSendPoint2.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiPFSendPoint2, resources.GetString("uiPFSendPoint2.ToolTip"))
        '
        'uiPFPoint1
        '
        resources.ApplyResources(Me.uiPFPoint1, "uiPFPoint1")
        Me.uiPFPoint1.Name = "uiPFPoint1"
        Me.ToolTip.SetToolTip(Me.uiPFPoint1, resources.GetString("uiPFPoint1.ToolTip"))
        '
        'uiPFSetPoint
        '
        resources.ApplyResources(Me.uiPFSetPoint, "uiPFSetPoint")
        Me.uiPFSetPoint.Name = "uiPFSetPoint"
        Me.uiPFSetPoint.ReadOnly = True
        Me.uiPFSetPoint.TabStop = False
        Me.uiPFSetPoint.Tag = "SPT,54"
        Me.ToolTip.SetToolTip(Me.uiPFSetPoint, resources.GetString("uiPFSetPoint.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.ToolTip.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.ToolTip.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'uiPFSendPoint1
        '
        resources.ApplyResources(Me.uiPFSendPoint1, "uiPFSendPoint1")
        Me.uiPFSendPoint1.Name = "uiPFSendPoint1"
        Me.uiPFSendPoint1.TabStop = False
        Me.ToolTip.SetToolTip(Me.uiPFSendPoint1, resources.GetString("uiPFSendPoint1.ToolTip"))
        '
        'uiTriggerDataLog
        '
        resources.ApplyResources(Me.uiTriggerDataLog, "uiTriggerDataLog")
        Me.uiTriggerDataLog.Name = "uiTriggerDataLog"
        Me.ToolTip.SetToolTip(Me.uiTriggerDataLog, resources.GetString("uiTriggerDataLog.ToolTip"))
        '
        'uiStatusBar
        '
        resources.ApplyResources(Me.uiStatusBar, "uiStatusBar")
        Me.uiStatusBar.Name = "uiStatusBar"
        Me.uiStatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.uiStatusDescription, Me.uiMinPanel, Me.uiMaxPanel, Me.uiStepPanel})
        Me.uiStatusBar.ShowPanels = True
        Me.ToolTip.SetToolTip(Me.uiStatusBar, resources.GetString("uiStatusBar.ToolTip"))
        '
        'uiStatusDescription
        '
        resources.ApplyResources(Me.uiStatusDescription, "uiStatusDescription")
        '
        'uiMinPanel
        '
        resources.ApplyResources(Me.uiMinPanel, "uiMinPanel")
        '
        'uiMaxPanel
        '
        resources.ApplyResources(Me.uiMaxPanel, "uiMaxPanel")
        '
        'uiStepPanel
        '
        resources.ApplyResources(Me.uiStepPanel, "uiStepPanel")
        '
        'uiAlarmList
        '
        resources.ApplyResources(Me.uiAlarmList, "uiAlarmList")
        Me.uiAlarmList.Name = "uiAlarmList"
        Me.uiAlarmList.ReadOnly = True
        Me.ToolTip.SetToolTip(Me.uiAlarmList, resources.GetString("uiAlarmList.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.uiVfdMeter)
        Me.GroupBox1.Controls.Add(Me.uiPFMeter)
        Me.GroupBox1.Controls.Add(Me.uikVarMeter)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.uiIfdMeter)
        Me.GroupBox1.Controls.Add(Me.uiVavgMeter)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.ToolTip.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'uiVfdMeter
        '
        resources.ApplyResources(Me.uiVfdMeter, "uiVfdMeter")
        Me.uiVfdMeter.BackColor = System.Drawing.Color.Black
        Me.uiVfdMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiVfdMeter.ForeColor = System.Drawing.Color.Lime
        Me.uiVfdMeter.Name = "uiVfdMeter"
        Me.uiVfdMeter.Tag = "METER,60"
        Me.ToolTip.SetToolTip(Me.uiVfdMeter, resources.GetString("uiVfdMeter.ToolTip"))
        '
        'uiPFMeter
        '
        resources.ApplyResources(Me.uiPFMeter, "uiPFMeter")
        Me.uiPFMeter.BackColor = System.Drawing.Color.Black
        Me.uiPFMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiPFMeter.ForeColor = System.Drawing.Color.Lime
        Me.uiPFMeter.Name = "uiPFMeter"
        Me.uiPFMeter.Tag = "METER,79"
        Me.ToolTip.SetToolTip(Me.uiPFMeter, resources.GetString("uiPFMeter.ToolTip"))
        '
        'uikVarMeter
        '
        resources.ApplyResources(Me.uikVarMeter, "uikVarMeter")
        Me.uikVarMeter.BackColor = System.Drawing.Color.Black
        Me.uikVarMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uikVarMeter.ForeColor = System.Drawing.Color.Lime
        Me.uikVarMeter.Name = "uikVarMeter"
        Me.uikVarMeter.Tag = "METER,77"
        Me.ToolTip.SetToolTip(Me.uikVarMeter, resources.GetString("uikVarMeter.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.ToolTip.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.ToolTip.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.ToolTip.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.ToolTip.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        '
        'uiIfdMeter
        '
        resources.ApplyResources(Me.uiIfdMeter, "uiIfdMeter")
        Me.uiIfdMeter.BackColor = System.Drawing.Color.Black
        Me.uiIfdMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiIfdMeter.ForeColor = System.Drawing.Color.Lime
        Me.uiIfdMeter.Name = "uiIfdMeter"
        Me.uiIfdMeter.Tag = "METER,61"
        Me.ToolTip.SetToolTip(Me.uiIfdMeter, resources.GetString("uiIfdMeter.ToolTip"))
        '
        'uiVavgMeter
        '
        resources.ApplyResources(Me.uiVavgMeter, "uiVavgMeter")
        Me.uiVavgMeter.BackColor = System.Drawing.Color.Black
        Me.uiVavgMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiVavgMeter.ForeColor = System.Drawing.Color.Lime
        Me.uiVavgMeter.Name = "uiVavgMeter"
        Me.uiVavgMeter.Tag = "METER,58"
        Me.ToolTip.SetToolTip(Me.uiVavgMeter, resources.GetString("uiVavgMeter.ToolTip"))
        '
        'uiExit
        '
        resources.ApplyResources(Me.uiExit, "uiExit")
        Me.uiExit.Name = "uiExit"
        Me.ToolTip.SetToolTip(Me.uiExit, resources.GetString("uiExit.ToolTip"))
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TabStop = False
        Me.ToolTip.SetToolTip(Me.TextBox1, resources.GetString("TextBox1.ToolTip"))
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.TabStop = False
        Me.ToolTip.SetToolTip(Me.TextBox2, resources.GetString("TextBox2.ToolTip"))
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.ToolTip.SetToolTip(Me.Button1, resources.GetString("Button1.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.ToolTip.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        Me.TextBox3.Tag = "SPT,51"
        Me.ToolTip.SetToolTip(Me.TextBox3, resources.GetString("TextBox3.ToolTip"))
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TabStop = False
        Me.ToolTip.SetToolTip(Me.TextBox4, resources.GetString("TextBox4.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.ToolTip.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.ToolTip.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.ToolTip.SetToolTip(Me.TextBox5, resources.GetString("TextBox5.ToolTip"))
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.ToolTip.SetToolTip(Me.TextBox6, resources.GetString("TextBox6.ToolTip"))
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.BackColor = System.Drawing.SystemColors.Window
        Me.Button2.Name = "Button2"
        Me.Button2.TabStop = False
        Me.ToolTip.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.BackColor = System.Drawing.SystemColors.Window
        Me.Button3.Name = "Button3"
        Me.Button3.TabStop = False
        Me.ToolTip.SetToolTip(Me.Button3, resources.GetString("Button3.ToolTip"))
        Me.Button3.UseVisualStyleBackColor = False
        '
        'RTMStepResponseForm
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.uiExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.uiAlarmList)
        Me.Controls.Add(Me.uiStatusBar)
        Me.Controls.Add(Me.uiTriggerDataLog)
        Me.Controls.Add(Me.uiTabControl)
        Me.Name = "RTMStepResponseForm"
        Me.ShowInTaskbar = False
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.uiTabControl.ResumeLayout(False)
        Me.uiAVRTab.ResumeLayout(False)
        Me.uiAVRTab.PerformLayout()
        Me.uiFCRTab.ResumeLayout(False)
        Me.uiFCRTab.PerformLayout()
        Me.uiFVRTab.ResumeLayout(False)
        Me.uiFVRTab.PerformLayout()
        Me.uiVARTab.ResumeLayout(False)
        Me.uiVARTab.PerformLayout()
        Me.uiPFTab.ResumeLayout(False)
        Me.uiPFTab.PerformLayout()
        CType(Me.uiStatusDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMinPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMaxPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiStepPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiTabControl As System.Windows.Forms.TabControl
    Friend WithEvents uiAVRTab As System.Windows.Forms.TabPage
    Friend WithEvents uiFCRTab As System.Windows.Forms.TabPage
    Friend WithEvents uiVARTab As System.Windows.Forms.TabPage
    Friend WithEvents uiPFTab As System.Windows.Forms.TabPage
    Friend WithEvents uiAVRSendRaise As System.Windows.Forms.Button
    Friend WithEvents uiAVRSendLower As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uiAVRSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents uiAVRRaiseValue As System.Windows.Forms.TextBox
    Friend WithEvents uiAVRLowerValue As System.Windows.Forms.TextBox
    Friend WithEvents uiAVRLowerPercent As System.Windows.Forms.TextBox
    Friend WithEvents uiAVRRaisePercent As System.Windows.Forms.TextBox
    Friend WithEvents uiFCRLowerValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uiFCRSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents uiFCRRaiseValue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uiFCRLowerPercent As System.Windows.Forms.TextBox
    Friend WithEvents uiFCRRaisePercent As System.Windows.Forms.TextBox
    Friend WithEvents uiFCRSendLower As System.Windows.Forms.Button
    Friend WithEvents uiFCRSendRaise As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uiVARPoint1 As System.Windows.Forms.TextBox
    Friend WithEvents uiVarSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents uiVARSendPoint1 As System.Windows.Forms.Button
    Friend WithEvents uiVARPoint2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents uiVARSendPoint2 As System.Windows.Forms.Button
    Friend WithEvents uiPFPoint2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uiPFPoint1 As System.Windows.Forms.TextBox
    Friend WithEvents uiPFSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents uiTriggerDataLog As System.Windows.Forms.CheckBox
    Friend WithEvents uiPFSendPoint2 As System.Windows.Forms.Button
    Friend WithEvents uiStatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents uiStatusDescription As System.Windows.Forms.StatusBarPanel
    Friend WithEvents uiMinPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents uiMaxPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents uiStepPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents uiAlarmList As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents uiExit As System.Windows.Forms.Button
    Friend WithEvents uiIfdMeter As System.Windows.Forms.Label
    Friend WithEvents uiVavgMeter As System.Windows.Forms.Label
    Friend WithEvents uikVarMeter As System.Windows.Forms.Label
    Friend WithEvents uiPFMeter As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents uiPFSendPoint1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents uiFCRRestore As System.Windows.Forms.Button
    Friend WithEvents FCROriginalSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents uiVARRestore As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VAROriginalSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents uiAVRRestore As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents AVROriginalSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents uiPFRestore As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents uiFVRTab As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents uiFVRRaiseValue As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents uiFVRRaisePercent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents uiFVRLowerValue As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents uiFVRLowerPercent As System.Windows.Forms.TextBox
    Friend WithEvents uiFVRSendLower As System.Windows.Forms.Button
    Friend WithEvents uiFVRSendRaise As System.Windows.Forms.Button
    Friend WithEvents uiFVRSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents uiFVRRestore As System.Windows.Forms.Button
    Friend WithEvents FVROriginalSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents uiVfdMeter As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents PFOriginalSetpoint As System.Windows.Forms.TextBox
End Class
