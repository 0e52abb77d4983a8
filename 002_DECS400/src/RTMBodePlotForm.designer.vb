Partial Class RTMBodePlotForm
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RTMBodePlotForm))
		Me.uiMagnitudeGraph = New ZedGraph.ZedGraphControl()
		Me.uiPhaseGraph = New ZedGraph.ZedGraphControl()
		Me.uiSave = New System.Windows.Forms.Button()
		Me.uiClose = New System.Windows.Forms.Button()
		Me.uiPrint = New System.Windows.Forms.Button()
		Me.uiT1Phase = New System.Windows.Forms.TextBox()
		Me.lblT1 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.uiT2Phase = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.uiT7Phase = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.uiT5Phase = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.uiT8Phase = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.uiT6Phase = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.uiT4Phase = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.uiT3Phase = New System.Windows.Forms.TextBox()
		Me.btnPhaseCalculation = New System.Windows.Forms.Button()
		Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
		Me.uiOpen = New System.Windows.Forms.Button()
		Me.uiApplyPhase = New System.Windows.Forms.Button()
		Me.uiOpenPhase = New System.Windows.Forms.Button()
		Me.uiSavePhase = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'uiMagnitudeGraph
		'
		resources.ApplyResources(Me.uiMagnitudeGraph, "uiMagnitudeGraph")
		Me.uiMagnitudeGraph.Name = "uiMagnitudeGraph"
		Me.uiMagnitudeGraph.ScrollGrace = 0.0R
		Me.uiMagnitudeGraph.ScrollMaxX = 0.0R
		Me.uiMagnitudeGraph.ScrollMaxY = 0.0R
		Me.uiMagnitudeGraph.ScrollMaxY2 = 0.0R
		Me.uiMagnitudeGraph.ScrollMinX = 0.0R
		Me.uiMagnitudeGraph.ScrollMinY = 0.0R
		Me.uiMagnitudeGraph.ScrollMinY2 = 0.0R
		'
		'uiPhaseGraph
		'
		resources.ApplyResources(Me.uiPhaseGraph, "uiPhaseGraph")
		Me.uiPhaseGraph.Name = "uiPhaseGraph"
		Me.uiPhaseGraph.ScrollGrace = 0.0R
		Me.uiPhaseGraph.ScrollMaxX = 0.0R
		Me.uiPhaseGraph.ScrollMaxY = 0.0R
		Me.uiPhaseGraph.ScrollMaxY2 = 0.0R
		Me.uiPhaseGraph.ScrollMinX = 0.0R
		Me.uiPhaseGraph.ScrollMinY = 0.0R
		Me.uiPhaseGraph.ScrollMinY2 = 0.0R
		'
		'uiSave
		'
		resources.ApplyResources(Me.uiSave, "uiSave")
		Me.uiSave.Name = "uiSave"
		'
		'uiClose
		'
		resources.ApplyResources(Me.uiClose, "uiClose")
		Me.uiClose.Name = "uiClose"
		'
		'uiPrint
		'
		resources.ApplyResources(Me.uiPrint, "uiPrint")
		Me.uiPrint.Name = "uiPrint"
		'
		'uiT1Phase
		'
		resources.ApplyResources(Me.uiT1Phase, "uiT1Phase")
		Me.uiT1Phase.Name = "uiT1Phase"
		Me.uiT1Phase.Tag = "PSS,55"
		'
		'lblT1
		'
		resources.ApplyResources(Me.lblT1, "lblT1")
		Me.lblT1.Name = "lblT1"
		'
		'Label6
		'
		resources.ApplyResources(Me.Label6, "Label6")
		Me.Label6.Name = "Label6"
		'
		'uiT2Phase
		'
		resources.ApplyResources(Me.uiT2Phase, "uiT2Phase")
		Me.uiT2Phase.Name = "uiT2Phase"
		Me.uiT2Phase.Tag = "PSS,56"
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'uiT7Phase
		'
		resources.ApplyResources(Me.uiT7Phase, "uiT7Phase")
		Me.uiT7Phase.Name = "uiT7Phase"
		Me.uiT7Phase.Tag = "PSS,61"
		'
		'Label2
		'
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'uiT5Phase
		'
		resources.ApplyResources(Me.uiT5Phase, "uiT5Phase")
		Me.uiT5Phase.Name = "uiT5Phase"
		Me.uiT5Phase.Tag = "PSS,59"
		'
		'Label3
		'
		resources.ApplyResources(Me.Label3, "Label3")
		Me.Label3.Name = "Label3"
		'
		'uiT8Phase
		'
		resources.ApplyResources(Me.uiT8Phase, "uiT8Phase")
		Me.uiT8Phase.Name = "uiT8Phase"
		Me.uiT8Phase.Tag = "PSS,62"
		'
		'Label4
		'
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.Name = "Label4"
		'
		'uiT6Phase
		'
		resources.ApplyResources(Me.uiT6Phase, "uiT6Phase")
		Me.uiT6Phase.Name = "uiT6Phase"
		Me.uiT6Phase.Tag = "PSS,60"
		'
		'Label5
		'
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.Name = "Label5"
		'
		'uiT4Phase
		'
		resources.ApplyResources(Me.uiT4Phase, "uiT4Phase")
		Me.uiT4Phase.Name = "uiT4Phase"
		Me.uiT4Phase.Tag = "PSS,58"
		'
		'Label7
		'
		resources.ApplyResources(Me.Label7, "Label7")
		Me.Label7.Name = "Label7"
		'
		'uiT3Phase
		'
		resources.ApplyResources(Me.uiT3Phase, "uiT3Phase")
		Me.uiT3Phase.Name = "uiT3Phase"
		Me.uiT3Phase.Tag = "PSS,57"
		'
		'btnPhaseCalculation
		'
		resources.ApplyResources(Me.btnPhaseCalculation, "btnPhaseCalculation")
		Me.btnPhaseCalculation.Name = "btnPhaseCalculation"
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
		'uiOpen
		'
		resources.ApplyResources(Me.uiOpen, "uiOpen")
		Me.uiOpen.Name = "uiOpen"
		'
		'uiApplyPhase
		'
		resources.ApplyResources(Me.uiApplyPhase, "uiApplyPhase")
		Me.uiApplyPhase.Name = "uiApplyPhase"
		'
		'uiOpenPhase
		'
		resources.ApplyResources(Me.uiOpenPhase, "uiOpenPhase")
		Me.uiOpenPhase.Name = "uiOpenPhase"
		'
		'uiSavePhase
		'
		resources.ApplyResources(Me.uiSavePhase, "uiSavePhase")
		Me.uiSavePhase.Name = "uiSavePhase"
		'
		'RTMBodePlotForm
		'
		resources.ApplyResources(Me, "$this")
		Me.ControlBox = False
		Me.Controls.Add(Me.uiSavePhase)
		Me.Controls.Add(Me.uiOpenPhase)
		Me.Controls.Add(Me.uiApplyPhase)
		Me.Controls.Add(Me.uiOpen)
		Me.Controls.Add(Me.LinkLabel8)
		Me.Controls.Add(Me.btnPhaseCalculation)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.uiT4Phase)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.uiT3Phase)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.uiT8Phase)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.uiT6Phase)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.uiT7Phase)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.uiT5Phase)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.uiT2Phase)
		Me.Controls.Add(Me.lblT1)
		Me.Controls.Add(Me.uiT1Phase)
		Me.Controls.Add(Me.uiPrint)
		Me.Controls.Add(Me.uiClose)
		Me.Controls.Add(Me.uiSave)
		Me.Controls.Add(Me.uiPhaseGraph)
		Me.Controls.Add(Me.uiMagnitudeGraph)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "RTMBodePlotForm"
		Me.ShowInTaskbar = False
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents uiMagnitudeGraph As ZedGraph.ZedGraphControl
	Friend WithEvents uiPhaseGraph As ZedGraph.ZedGraphControl
	Friend WithEvents uiClose As System.Windows.Forms.Button
	Friend WithEvents uiSave As System.Windows.Forms.Button
	Friend WithEvents uiT1Phase As System.Windows.Forms.TextBox
	Friend WithEvents lblT1 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents uiT2Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents uiT7Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents uiT5Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents uiT8Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents uiT6Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents uiT4Phase As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents uiT3Phase As System.Windows.Forms.TextBox
	Friend WithEvents btnPhaseCalculation As System.Windows.Forms.Button
	Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
	Friend WithEvents uiOpen As System.Windows.Forms.Button
	Friend WithEvents uiApplyPhase As System.Windows.Forms.Button
	Friend WithEvents uiOpenPhase As System.Windows.Forms.Button
	Friend WithEvents uiSavePhase As System.Windows.Forms.Button
	Friend WithEvents uiPrint As System.Windows.Forms.Button
End Class
