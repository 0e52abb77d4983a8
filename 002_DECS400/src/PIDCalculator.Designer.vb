<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PIDCalculator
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

    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPTSecondary As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uiRecordListTitle As System.Windows.Forms.Label
    Friend WithEvents uiRecordList As System.Windows.Forms.ListBox
    Friend WithEvents uiAddRecord As System.Windows.Forms.Button
    Friend WithEvents uiRemoveRecord As System.Windows.Forms.Button
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents uiApply As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents uiGenInfo As System.Windows.Forms.TextBox
    Friend WithEvents uiTd As System.Windows.Forms.TextBox
    Friend WithEvents uiKp As System.Windows.Forms.Label
    Friend WithEvents uiKi As System.Windows.Forms.Label
    Friend WithEvents uiKd As System.Windows.Forms.Label
    Friend WithEvents uiKg As System.Windows.Forms.TextBox
    Friend WithEvents uiTdo As System.Windows.Forms.ComboBox
    Friend WithEvents uiTe As System.Windows.Forms.ComboBox
    Friend WithEvents uiUseDefaultTe As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PIDCalculator))
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiGenInfo = New System.Windows.Forms.TextBox()
        Me.lblPTSecondary = New System.Windows.Forms.Label()
        Me.uiTd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uiKp = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uiKi = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uiKd = New System.Windows.Forms.Label()
        Me.uiKg = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.uiRecordListTitle = New System.Windows.Forms.Label()
        Me.uiRecordList = New System.Windows.Forms.ListBox()
        Me.uiAddRecord = New System.Windows.Forms.Button()
        Me.uiRemoveRecord = New System.Windows.Forms.Button()
        Me.uiClose = New System.Windows.Forms.Button()
        Me.uiApply = New System.Windows.Forms.Button()
        Me.uiTdo = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.uiTe = New System.Windows.Forms.ComboBox()
        Me.uiUseDefaultTe = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        Me.ToolTip.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.ToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'uiGenInfo
        '
        resources.ApplyResources(Me.uiGenInfo, "uiGenInfo")
        Me.uiGenInfo.Name = "uiGenInfo"
        Me.uiGenInfo.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiGenInfo, resources.GetString("uiGenInfo.ToolTip"))
        '
        'lblPTSecondary
        '
        resources.ApplyResources(Me.lblPTSecondary, "lblPTSecondary")
        Me.lblPTSecondary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPTSecondary.Name = "lblPTSecondary"
        Me.ToolTip.SetToolTip(Me.lblPTSecondary, resources.GetString("lblPTSecondary.ToolTip"))
        '
        'uiTd
        '
        resources.ApplyResources(Me.uiTd, "uiTd")
        Me.uiTd.Name = "uiTd"
        Me.uiTd.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTd, resources.GetString("uiTd.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Name = "Label2"
        Me.ToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'uiKp
        '
        resources.ApplyResources(Me.uiKp, "uiKp")
        Me.uiKp.AllowDrop = True
        Me.uiKp.BackColor = System.Drawing.Color.Black
        Me.uiKp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiKp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiKp.ForeColor = System.Drawing.Color.Yellow
        Me.uiKp.Name = "uiKp"
        Me.uiKp.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiKp, resources.GetString("uiKp.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Name = "Label3"
        Me.ToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Name = "Label4"
        Me.ToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'uiKi
        '
        resources.ApplyResources(Me.uiKi, "uiKi")
        Me.uiKi.AllowDrop = True
        Me.uiKi.BackColor = System.Drawing.Color.Black
        Me.uiKi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiKi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiKi.ForeColor = System.Drawing.Color.Yellow
        Me.uiKi.Name = "uiKi"
        Me.uiKi.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiKi, resources.GetString("uiKi.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Name = "Label6"
        Me.ToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'uiKd
        '
        resources.ApplyResources(Me.uiKd, "uiKd")
        Me.uiKd.AllowDrop = True
        Me.uiKd.BackColor = System.Drawing.Color.Black
        Me.uiKd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiKd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiKd.ForeColor = System.Drawing.Color.Yellow
        Me.uiKd.Name = "uiKd"
        Me.uiKd.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiKd, resources.GetString("uiKd.ToolTip"))
        '
        'uiKg
        '
        resources.ApplyResources(Me.uiKg, "uiKg")
        Me.uiKg.Name = "uiKg"
        Me.uiKg.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiKg, resources.GetString("uiKg.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Name = "Label8"
        Me.ToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.ToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'uiRecordListTitle
        '
        resources.ApplyResources(Me.uiRecordListTitle, "uiRecordListTitle")
        Me.uiRecordListTitle.BackColor = System.Drawing.SystemColors.Control
        Me.uiRecordListTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiRecordListTitle.Name = "uiRecordListTitle"
        Me.ToolTip.SetToolTip(Me.uiRecordListTitle, resources.GetString("uiRecordListTitle.ToolTip"))
        '
        'uiRecordList
        '
        resources.ApplyResources(Me.uiRecordList, "uiRecordList")
        Me.uiRecordList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiRecordList.Name = "uiRecordList"
        Me.ToolTip.SetToolTip(Me.uiRecordList, resources.GetString("uiRecordList.ToolTip"))
        '
        'uiAddRecord
        '
        resources.ApplyResources(Me.uiAddRecord, "uiAddRecord")
        Me.uiAddRecord.Name = "uiAddRecord"
        Me.ToolTip.SetToolTip(Me.uiAddRecord, resources.GetString("uiAddRecord.ToolTip"))
        '
        'uiRemoveRecord
        '
        resources.ApplyResources(Me.uiRemoveRecord, "uiRemoveRecord")
        Me.uiRemoveRecord.Name = "uiRemoveRecord"
        Me.ToolTip.SetToolTip(Me.uiRemoveRecord, resources.GetString("uiRemoveRecord.ToolTip"))
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        Me.ToolTip.SetToolTip(Me.uiClose, resources.GetString("uiClose.ToolTip"))
        '
        'uiApply
        '
        resources.ApplyResources(Me.uiApply, "uiApply")
        Me.uiApply.BackColor = System.Drawing.SystemColors.Control
        Me.uiApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiApply.Name = "uiApply"
        Me.ToolTip.SetToolTip(Me.uiApply, resources.GetString("uiApply.ToolTip"))
        Me.uiApply.UseVisualStyleBackColor = False
        '
        'uiTdo
        '
        resources.ApplyResources(Me.uiTdo, "uiTdo")
        Me.uiTdo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiTdo.Name = "uiTdo"
        Me.uiTdo.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTdo, resources.GetString("uiTdo.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Name = "Label10"
        Me.ToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Name = "Label11"
        Me.ToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'uiTe
        '
        resources.ApplyResources(Me.uiTe, "uiTe")
        Me.uiTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiTe.Name = "uiTe"
        Me.uiTe.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiTe, resources.GetString("uiTe.ToolTip"))
        '
        'uiUseDefaultTe
        '
        resources.ApplyResources(Me.uiUseDefaultTe, "uiUseDefaultTe")
        Me.uiUseDefaultTe.Name = "uiUseDefaultTe"
        Me.ToolTip.SetToolTip(Me.uiUseDefaultTe, resources.GetString("uiUseDefaultTe.ToolTip"))
        '
        'PIDCalculator
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.uiUseDefaultTe)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.uiTe)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.uiTdo)
        Me.Controls.Add(Me.uiApply)
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.uiRemoveRecord)
        Me.Controls.Add(Me.uiAddRecord)
        Me.Controls.Add(Me.uiRecordListTitle)
        Me.Controls.Add(Me.uiRecordList)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.uiKg)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.uiKd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uiKi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uiKp)
        Me.Controls.Add(Me.uiTd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uiGenInfo)
        Me.Controls.Add(Me.lblPTSecondary)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label49)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PIDCalculator"
        Me.ShowInTaskbar = False
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
