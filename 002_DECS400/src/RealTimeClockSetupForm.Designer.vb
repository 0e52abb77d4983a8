<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RealTimeClockSetupForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RealTimeClockSetupForm))
        Me.uiDateGroup = New System.Windows.Forms.GroupBox()
        Me.uiDateFormatGroup = New System.Windows.Forms.GroupBox()
        Me.uiDateFormat_d_M_y = New System.Windows.Forms.RadioButton()
        Me.uiDateFormat_M_d_y = New System.Windows.Forms.RadioButton()
        Me.uiDate = New System.Windows.Forms.DateTimePicker()
        Me.uiTimeGroup = New System.Windows.Forms.GroupBox()
        Me.uiDaylightSavingsTime = New System.Windows.Forms.CheckBox()
        Me.uiTimeFormatGroup = New System.Windows.Forms.GroupBox()
        Me.uiTimeFormat_24 = New System.Windows.Forms.RadioButton()
        Me.uiTimeFormat_12 = New System.Windows.Forms.RadioButton()
        Me.uiTime = New System.Windows.Forms.DateTimePicker()
        Me.uiClose = New System.Windows.Forms.Button()
        Me.uiSendToDevice = New System.Windows.Forms.Button()
        Me.uiDisplayGroup = New System.Windows.Forms.GroupBox()
        Me.uiDisplayDevice = New System.Windows.Forms.RadioButton()
        Me.uiDisplayPC = New System.Windows.Forms.RadioButton()
        Me.ShapeEx1 = New WindowsExtendedControls.ShapeEx()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.uiDateGroup.SuspendLayout()
        Me.uiDateFormatGroup.SuspendLayout()
        Me.uiTimeGroup.SuspendLayout()
        Me.uiTimeFormatGroup.SuspendLayout()
        Me.uiDisplayGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiDateGroup
        '
        Me.uiDateGroup.Controls.Add(Me.uiDateFormatGroup)
        Me.uiDateGroup.Controls.Add(Me.uiDate)
        Me.uiDateGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiDateGroup, "uiDateGroup")
        Me.uiDateGroup.Name = "uiDateGroup"
        Me.uiDateGroup.TabStop = False
        '
        'uiDateFormatGroup
        '
        Me.uiDateFormatGroup.Controls.Add(Me.uiDateFormat_d_M_y)
        Me.uiDateFormatGroup.Controls.Add(Me.uiDateFormat_M_d_y)
        resources.ApplyResources(Me.uiDateFormatGroup, "uiDateFormatGroup")
        Me.uiDateFormatGroup.Name = "uiDateFormatGroup"
        Me.uiDateFormatGroup.TabStop = False
        '
        'uiDateFormat_d_M_y
        '
        resources.ApplyResources(Me.uiDateFormat_d_M_y, "uiDateFormat_d_M_y")
        Me.uiDateFormat_d_M_y.Name = "uiDateFormat_d_M_y"
        '
        'uiDateFormat_M_d_y
        '
        resources.ApplyResources(Me.uiDateFormat_M_d_y, "uiDateFormat_M_d_y")
        Me.uiDateFormat_M_d_y.Name = "uiDateFormat_M_d_y"
        '
        'uiDate
        '
        resources.ApplyResources(Me.uiDate, "uiDate")
        Me.uiDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uiDate.Name = "uiDate"
        '
        'uiTimeGroup
        '
        Me.uiTimeGroup.Controls.Add(Me.uiDaylightSavingsTime)
        Me.uiTimeGroup.Controls.Add(Me.uiTimeFormatGroup)
        Me.uiTimeGroup.Controls.Add(Me.uiTime)
        Me.uiTimeGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiTimeGroup, "uiTimeGroup")
        Me.uiTimeGroup.Name = "uiTimeGroup"
        Me.uiTimeGroup.TabStop = False
        '
        'uiDaylightSavingsTime
        '
        resources.ApplyResources(Me.uiDaylightSavingsTime, "uiDaylightSavingsTime")
        Me.uiDaylightSavingsTime.Name = "uiDaylightSavingsTime"
        '
        'uiTimeFormatGroup
        '
        Me.uiTimeFormatGroup.Controls.Add(Me.uiTimeFormat_24)
        Me.uiTimeFormatGroup.Controls.Add(Me.uiTimeFormat_12)
        resources.ApplyResources(Me.uiTimeFormatGroup, "uiTimeFormatGroup")
        Me.uiTimeFormatGroup.Name = "uiTimeFormatGroup"
        Me.uiTimeFormatGroup.TabStop = False
        '
        'uiTimeFormat_24
        '
        resources.ApplyResources(Me.uiTimeFormat_24, "uiTimeFormat_24")
        Me.uiTimeFormat_24.Name = "uiTimeFormat_24"
        '
        'uiTimeFormat_12
        '
        resources.ApplyResources(Me.uiTimeFormat_12, "uiTimeFormat_12")
        Me.uiTimeFormat_12.Name = "uiTimeFormat_12"
        '
        'uiTime
        '
        resources.ApplyResources(Me.uiTime, "uiTime")
        Me.uiTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uiTime.Name = "uiTime"
        Me.uiTime.ShowUpDown = True
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        '
        'uiSendToDevice
        '
        Me.uiSendToDevice.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.uiSendToDevice, "uiSendToDevice")
        Me.uiSendToDevice.Name = "uiSendToDevice"
        Me.uiSendToDevice.UseVisualStyleBackColor = False
        '
        'uiDisplayGroup
        '
        Me.uiDisplayGroup.BackColor = System.Drawing.SystemColors.Control
        Me.uiDisplayGroup.Controls.Add(Me.uiDisplayDevice)
        Me.uiDisplayGroup.Controls.Add(Me.uiDisplayPC)
        Me.uiDisplayGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiDisplayGroup, "uiDisplayGroup")
        Me.uiDisplayGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiDisplayGroup.Name = "uiDisplayGroup"
        Me.uiDisplayGroup.TabStop = False
        '
        'uiDisplayDevice
        '
        resources.ApplyResources(Me.uiDisplayDevice, "uiDisplayDevice")
        Me.uiDisplayDevice.Name = "uiDisplayDevice"
        '
        'uiDisplayPC
        '
        resources.ApplyResources(Me.uiDisplayPC, "uiDisplayPC")
        Me.uiDisplayPC.Name = "uiDisplayPC"
        '
        'ShapeEx1
        '
        Me.ShapeEx1.AlphaBlend = CType(255, Byte)
        Me.ShapeEx1.BackColor = System.Drawing.Color.Transparent
        Me.ShapeEx1.BackgroundTexture = Nothing
        Me.ShapeEx1.BorderOptions = New WindowsExtendedControls.BorderProperties(CType(0, Short), System.Drawing.Color.Black, False, System.Drawing.Drawing2D.DashStyle.Solid, System.Windows.Forms.Border3DStyle.Flat, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.ShapeEx1.FillColor = System.Drawing.SystemColors.Control
        Me.ShapeEx1.ForeColor = System.Drawing.Color.Black
        Me.ShapeEx1.GradiantOptions = New WindowsExtendedControls.GradiantProperties(System.Drawing.Color.RoyalBlue, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.ShapeEx1.HatchOptions = New WindowsExtendedControls.HatchProperties(System.Drawing.Color.Empty, System.Drawing.Color.Transparent, System.Drawing.Drawing2D.HatchStyle.Horizontal)
        resources.ApplyResources(Me.ShapeEx1, "ShapeEx1")
        Me.ShapeEx1.Name = "ShapeEx1"
        Me.ShapeEx1.ShadowOptions = New WindowsExtendedControls.ShadowProperties(System.Drawing.Color.DarkGray, CType(2, WindowsExtendedControls.Shadowpositions), CType(6, Short))
        Me.ShapeEx1.TextOptions = New WindowsExtendedControls.TextProperties("", New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.TopCenter)
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 1000
        '
        'RealTimeClockSetupForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiSendToDevice)
        Me.Controls.Add(Me.uiDisplayGroup)
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.uiTimeGroup)
        Me.Controls.Add(Me.uiDateGroup)
        Me.Controls.Add(Me.ShapeEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RealTimeClockSetupForm"
        Me.uiDateGroup.ResumeLayout(False)
        Me.uiDateFormatGroup.ResumeLayout(False)
        Me.uiTimeGroup.ResumeLayout(False)
        Me.uiTimeFormatGroup.ResumeLayout(False)
        Me.uiDisplayGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiDateGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents uiTimeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents uiDateFormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiDateFormat_M_d_y As System.Windows.Forms.RadioButton
    Friend WithEvents uiDateFormat_d_M_y As System.Windows.Forms.RadioButton
    Friend WithEvents uiTimeFormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiTimeFormat_24 As System.Windows.Forms.RadioButton
    Friend WithEvents uiTimeFormat_12 As System.Windows.Forms.RadioButton
    Friend WithEvents uiDaylightSavingsTime As System.Windows.Forms.CheckBox
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents uiSendToDevice As System.Windows.Forms.Button
    Friend WithEvents uiDisplayGroup As System.Windows.Forms.GroupBox
    Friend WithEvents uiDisplayDevice As System.Windows.Forms.RadioButton
    Friend WithEvents uiDisplayPC As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeEx1 As WindowsExtendedControls.ShapeEx
    Friend WithEvents Timer As System.Windows.Forms.Timer

End Class
