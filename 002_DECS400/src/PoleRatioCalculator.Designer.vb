Partial Public Class PoleRatioCalculator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents uiCalculate As System.Windows.Forms.Button
    Friend WithEvents uiDivider As System.Windows.Forms.Label
    Friend WithEvents uiEqualsSign As System.Windows.Forms.Label
    Friend WithEvents lblPRGeneratorPoles As System.Windows.Forms.Label
    Friend WithEvents lblPRExciterPoles As System.Windows.Forms.Label
    Friend WithEvents uiPoleRatio As System.Windows.Forms.Label
    Friend WithEvents uiGeneratorPoles As System.Windows.Forms.TextBox
    Friend WithEvents uiExciterPoles As System.Windows.Forms.TextBox
    Friend WithEvents uiOK As System.Windows.Forms.Button
    Friend WithEvents uiCancel As System.Windows.Forms.Button
    Friend WithEvents uiApply As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PoleRatioCalculator))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.uiApply = New System.Windows.Forms.Button()
        Me.uiCalculate = New System.Windows.Forms.Button()
        Me.uiOK = New System.Windows.Forms.Button()
        Me.uiDivider = New System.Windows.Forms.Label()
        Me.uiEqualsSign = New System.Windows.Forms.Label()
        Me.lblPRGeneratorPoles = New System.Windows.Forms.Label()
        Me.lblPRExciterPoles = New System.Windows.Forms.Label()
        Me.uiPoleRatio = New System.Windows.Forms.Label()
        Me.uiGeneratorPoles = New System.Windows.Forms.TextBox()
        Me.uiExciterPoles = New System.Windows.Forms.TextBox()
        Me.uiCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uiApply
        '
        resources.ApplyResources(Me.uiApply, "uiApply")
        Me.uiApply.Name = "uiApply"
        Me.ToolTip.SetToolTip(Me.uiApply, resources.GetString("uiApply.ToolTip"))
        '
        'uiCalculate
        '
        resources.ApplyResources(Me.uiCalculate, "uiCalculate")
        Me.uiCalculate.Name = "uiCalculate"
        Me.ToolTip.SetToolTip(Me.uiCalculate, resources.GetString("uiCalculate.ToolTip"))
        '
        'uiOK
        '
        resources.ApplyResources(Me.uiOK, "uiOK")
        Me.uiOK.Name = "uiOK"
        Me.ToolTip.SetToolTip(Me.uiOK, resources.GetString("uiOK.ToolTip"))
        '
        'uiDivider
        '
        resources.ApplyResources(Me.uiDivider, "uiDivider")
        Me.uiDivider.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.uiDivider.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiDivider.Name = "uiDivider"
        Me.ToolTip.SetToolTip(Me.uiDivider, resources.GetString("uiDivider.ToolTip"))
        '
        'uiEqualsSign
        '
        resources.ApplyResources(Me.uiEqualsSign, "uiEqualsSign")
        Me.uiEqualsSign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiEqualsSign.Name = "uiEqualsSign"
        Me.ToolTip.SetToolTip(Me.uiEqualsSign, resources.GetString("uiEqualsSign.ToolTip"))
        '
        'lblPRGeneratorPoles
        '
        resources.ApplyResources(Me.lblPRGeneratorPoles, "lblPRGeneratorPoles")
        Me.lblPRGeneratorPoles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPRGeneratorPoles.Name = "lblPRGeneratorPoles"
        Me.ToolTip.SetToolTip(Me.lblPRGeneratorPoles, resources.GetString("lblPRGeneratorPoles.ToolTip"))
        '
        'lblPRExciterPoles
        '
        resources.ApplyResources(Me.lblPRExciterPoles, "lblPRExciterPoles")
        Me.lblPRExciterPoles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPRExciterPoles.Name = "lblPRExciterPoles"
        Me.ToolTip.SetToolTip(Me.lblPRExciterPoles, resources.GetString("lblPRExciterPoles.ToolTip"))
        '
        'uiPoleRatio
        '
        resources.ApplyResources(Me.uiPoleRatio, "uiPoleRatio")
        Me.uiPoleRatio.AllowDrop = True
        Me.uiPoleRatio.BackColor = System.Drawing.Color.Black
        Me.uiPoleRatio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uiPoleRatio.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uiPoleRatio.ForeColor = System.Drawing.Color.SkyBlue
        Me.uiPoleRatio.Name = "uiPoleRatio"
        Me.uiPoleRatio.Tag = ""
        Me.ToolTip.SetToolTip(Me.uiPoleRatio, resources.GetString("uiPoleRatio.ToolTip"))
        '
        'uiGeneratorPoles
        '
        resources.ApplyResources(Me.uiGeneratorPoles, "uiGeneratorPoles")
        Me.uiGeneratorPoles.Name = "uiGeneratorPoles"
        Me.uiGeneratorPoles.Tag = "EDM,1"
        Me.ToolTip.SetToolTip(Me.uiGeneratorPoles, resources.GetString("uiGeneratorPoles.ToolTip"))
        '
        'uiExciterPoles
        '
        resources.ApplyResources(Me.uiExciterPoles, "uiExciterPoles")
        Me.uiExciterPoles.Name = "uiExciterPoles"
        Me.uiExciterPoles.Tag = "EDM,2"
        Me.ToolTip.SetToolTip(Me.uiExciterPoles, resources.GetString("uiExciterPoles.ToolTip"))
        '
        'uiCancel
        '
        resources.ApplyResources(Me.uiCancel, "uiCancel")
        Me.uiCancel.Name = "uiCancel"
        Me.ToolTip.SetToolTip(Me.uiCancel, resources.GetString("uiCancel.ToolTip"))
        '
        'PoleRatioCalculator
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiCancel)
        Me.Controls.Add(Me.uiApply)
        Me.Controls.Add(Me.uiCalculate)
        Me.Controls.Add(Me.uiOK)
        Me.Controls.Add(Me.uiDivider)
        Me.Controls.Add(Me.uiEqualsSign)
        Me.Controls.Add(Me.lblPRGeneratorPoles)
        Me.Controls.Add(Me.lblPRExciterPoles)
        Me.Controls.Add(Me.uiPoleRatio)
        Me.Controls.Add(Me.uiGeneratorPoles)
        Me.Controls.Add(Me.uiExciterPoles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PoleRatioCalculator"
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
