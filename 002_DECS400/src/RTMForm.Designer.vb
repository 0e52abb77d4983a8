Partial Class RTMForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RTMForm))
        Me.lblTimePerDiv = New System.Windows.Forms.Label
        Me.uiTimePerDiv = New System.Windows.Forms.ComboBox
        Me.uiTestQuantity = New System.Windows.Forms.TextBox
        Me.uiGraph1Panel = New System.Windows.Forms.Panel
        Me.uiGraph1Yvalue = New System.Windows.Forms.Label
        Me.lblYvalue1 = New System.Windows.Forms.Label
        Me.uiGraph1Parameter = New CalnoVex.CustomComboBox
        Me.uiGraph1 = New ZedGraph.ZedGraphControl
        Me.uiGraph1Filter = New System.Windows.Forms.TextBox
        Me.lblGraph1FilterTC = New System.Windows.Forms.Label
        Me.uiGraph1YMin = New System.Windows.Forms.TextBox
        Me.lblGraph1YMin = New System.Windows.Forms.Label
        Me.lblParameter1 = New System.Windows.Forms.Label
        Me.lblGraph1 = New System.Windows.Forms.Label
        Me.uiGraph1YMax = New System.Windows.Forms.TextBox
        Me.lblGraph1YMax = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.uiSplitter1 = New System.Windows.Forms.Splitter
        Me.uiGraph2Panel = New System.Windows.Forms.Panel
        Me.uiGraph2Yvalue = New System.Windows.Forms.Label
        Me.lblYvalue2 = New System.Windows.Forms.Label
        Me.uiGraph2Parameter = New CalnoVex.CustomComboBox
        Me.lblError = New System.Windows.Forms.Label
        Me.uiGraph2 = New ZedGraph.ZedGraphControl
        Me.uiGraph2Filter = New System.Windows.Forms.TextBox
        Me.lblGraph2FilterTC = New System.Windows.Forms.Label
        Me.uiGraph2YMin = New System.Windows.Forms.TextBox
        Me.lblGraph2YMin = New System.Windows.Forms.Label
        Me.lblParameter2 = New System.Windows.Forms.Label
        Me.lblGraph2 = New System.Windows.Forms.Label
        Me.uiGraph2YMax = New System.Windows.Forms.TextBox
        Me.lblGraph2YMax = New System.Windows.Forms.Label
        Me.uiSplitter2 = New System.Windows.Forms.Splitter
        Me.uiGraph3Panel = New System.Windows.Forms.Panel
        Me.uiGraph3 = New ZedGraph.ZedGraphControl
        Me.uiGraph3Filter = New System.Windows.Forms.TextBox
        Me.lblGraph3FilterTC = New System.Windows.Forms.Label
        Me.uiGraph3YMin = New System.Windows.Forms.TextBox
        Me.lblGraph3YMin = New System.Windows.Forms.Label
        Me.uiGraph3Parameter = New System.Windows.Forms.ComboBox
        Me.lblParameter3 = New System.Windows.Forms.Label
        Me.lblGraph3 = New System.Windows.Forms.Label
        Me.uiGraph3YMax = New System.Windows.Forms.TextBox
        Me.lblGraph3YMax = New System.Windows.Forms.Label
        Me.uiSplitter3 = New System.Windows.Forms.Splitter
        Me.uiGraph4Panel = New System.Windows.Forms.Panel
        Me.uiGraph4 = New ZedGraph.ZedGraphControl
        Me.uiGraph4Filter = New System.Windows.Forms.TextBox
        Me.lblGraph4FilterTC = New System.Windows.Forms.Label
        Me.uiGraph4YMin = New System.Windows.Forms.TextBox
        Me.lblGraph4YMin = New System.Windows.Forms.Label
        Me.uiGraph4Parameter = New System.Windows.Forms.ComboBox
        Me.lblParameter4 = New System.Windows.Forms.Label
        Me.lblGraph4 = New System.Windows.Forms.Label
        Me.uiGraph4YMax = New System.Windows.Forms.TextBox
        Me.lblGraph4YMax = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl5 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl6 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl7 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl8 = New DevExpress.XtraBars.BarDockControl
        Me.uiTest = New System.Windows.Forms.TextBox
        Me.FRTestTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RTMTimeOutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.btnStart = New DevExpress.XtraBars.BarButtonItem
        Me.btnClear = New DevExpress.XtraBars.BarButtonItem
        Me.lblTimePer = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.btnScrollGraph = New DevExpress.XtraBars.BarCheckItem
        Me.btnMaximize = New DevExpress.XtraBars.BarCheckItem
        Me.btnGraphHelp = New DevExpress.XtraBars.BarCheckItem
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem
        Me.btnStartTest = New DevExpress.XtraBars.BarCheckItem
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarManager3 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem
        Me.btnGraph1 = New DevExpress.XtraBars.BarCheckItem
        Me.btnGraph2 = New DevExpress.XtraBars.BarCheckItem
        Me.btnGraph3 = New DevExpress.XtraBars.BarCheckItem
        Me.btnGraph4 = New DevExpress.XtraBars.BarCheckItem
        Me.btnFreqResponse = New DevExpress.XtraBars.BarCheckItem
        Me.btnTimeResponse = New DevExpress.XtraBars.BarCheckItem
        Me.btnStepResponse = New DevExpress.XtraBars.BarCheckItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.uiGraph1Panel.SuspendLayout()
        Me.uiGraph2Panel.SuspendLayout()
        Me.uiGraph3Panel.SuspendLayout()
        Me.uiGraph4Panel.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTimePerDiv
        '
        resources.ApplyResources(Me.lblTimePerDiv, "lblTimePerDiv")
        Me.lblTimePerDiv.Name = "lblTimePerDiv"
        '
        'uiTimePerDiv
        '
        Me.uiTimePerDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.uiTimePerDiv, "uiTimePerDiv")
        Me.uiTimePerDiv.Name = "uiTimePerDiv"
        Me.uiTimePerDiv.TabStop = False
        Me.uiTimePerDiv.Tag = "TST,112"
        '
        'uiTestQuantity
        '
        resources.ApplyResources(Me.uiTestQuantity, "uiTestQuantity")
        Me.uiTestQuantity.Name = "uiTestQuantity"
        Me.uiTestQuantity.TabStop = False
        '
        'uiGraph1Panel
        '
        Me.uiGraph1Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1Yvalue)
        Me.uiGraph1Panel.Controls.Add(Me.lblYvalue1)
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1Parameter)
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1)
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1Filter)
        Me.uiGraph1Panel.Controls.Add(Me.lblGraph1FilterTC)
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1YMin)
        Me.uiGraph1Panel.Controls.Add(Me.lblGraph1YMin)
        Me.uiGraph1Panel.Controls.Add(Me.lblParameter1)
        Me.uiGraph1Panel.Controls.Add(Me.lblGraph1)
        Me.uiGraph1Panel.Controls.Add(Me.uiGraph1YMax)
        Me.uiGraph1Panel.Controls.Add(Me.lblGraph1YMax)
        Me.uiGraph1Panel.Controls.Add(Me.lblCount)
        resources.ApplyResources(Me.uiGraph1Panel, "uiGraph1Panel")
        Me.uiGraph1Panel.Name = "uiGraph1Panel"
        '
        'uiGraph1Yvalue
        '
        Me.uiGraph1Yvalue.BackColor = System.Drawing.SystemColors.Control
        Me.uiGraph1Yvalue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.uiGraph1Yvalue, "uiGraph1Yvalue")
        Me.uiGraph1Yvalue.Name = "uiGraph1Yvalue"
        '
        'lblYvalue1
        '
        resources.ApplyResources(Me.lblYvalue1, "lblYvalue1")
        Me.lblYvalue1.Name = "lblYvalue1"
        '
        'uiGraph1Parameter
        '
        Me.uiGraph1Parameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiGraph1Parameter.DropDownWidth = 294
        Me.uiGraph1Parameter.Items.AddRange(New Object() {resources.GetString("uiGraph1Parameter.Items"), resources.GetString("uiGraph1Parameter.Items1"), resources.GetString("uiGraph1Parameter.Items2"), resources.GetString("uiGraph1Parameter.Items3"), resources.GetString("uiGraph1Parameter.Items4"), resources.GetString("uiGraph1Parameter.Items5"), resources.GetString("uiGraph1Parameter.Items6"), resources.GetString("uiGraph1Parameter.Items7"), resources.GetString("uiGraph1Parameter.Items8"), resources.GetString("uiGraph1Parameter.Items9"), resources.GetString("uiGraph1Parameter.Items10"), resources.GetString("uiGraph1Parameter.Items11"), resources.GetString("uiGraph1Parameter.Items12"), resources.GetString("uiGraph1Parameter.Items13"), resources.GetString("uiGraph1Parameter.Items14"), resources.GetString("uiGraph1Parameter.Items15"), resources.GetString("uiGraph1Parameter.Items16"), resources.GetString("uiGraph1Parameter.Items17"), resources.GetString("uiGraph1Parameter.Items18"), resources.GetString("uiGraph1Parameter.Items19"), resources.GetString("uiGraph1Parameter.Items20"), resources.GetString("uiGraph1Parameter.Items21"), resources.GetString("uiGraph1Parameter.Items22"), resources.GetString("uiGraph1Parameter.Items23"), resources.GetString("uiGraph1Parameter.Items24"), resources.GetString("uiGraph1Parameter.Items25"), resources.GetString("uiGraph1Parameter.Items26"), resources.GetString("uiGraph1Parameter.Items27"), resources.GetString("uiGraph1Parameter.Items28"), resources.GetString("uiGraph1Parameter.Items29"), resources.GetString("uiGraph1Parameter.Items30"), resources.GetString("uiGraph1Parameter.Items31"), resources.GetString("uiGraph1Parameter.Items32"), resources.GetString("uiGraph1Parameter.Items33"), resources.GetString("uiGraph1Parameter.Items34"), resources.GetString("uiGraph1Parameter.Items35"), resources.GetString("uiGraph1Parameter.Items36"), resources.GetString("uiGraph1Parameter.Items37"), resources.GetString("uiGraph1Parameter.Items38"), resources.GetString("uiGraph1Parameter.Items39"), resources.GetString("uiGraph1Parameter.Items40"), resources.GetString("uiGraph1Parameter.Items41"), resources.GetString("uiGraph1Parameter.Items42"), resources.GetString("uiGraph1Parameter.Items43"), resources.GetString("uiGraph1Parameter.Items44"), resources.GetString("uiGraph1Parameter.Items45"), resources.GetString("uiGraph1Parameter.Items46"), resources.GetString("uiGraph1Parameter.Items47"), resources.GetString("uiGraph1Parameter.Items48"), resources.GetString("uiGraph1Parameter.Items49"), resources.GetString("uiGraph1Parameter.Items50"), resources.GetString("uiGraph1Parameter.Items51"), resources.GetString("uiGraph1Parameter.Items52"), resources.GetString("uiGraph1Parameter.Items53"), resources.GetString("uiGraph1Parameter.Items54"), resources.GetString("uiGraph1Parameter.Items55"), resources.GetString("uiGraph1Parameter.Items56"), resources.GetString("uiGraph1Parameter.Items57"), resources.GetString("uiGraph1Parameter.Items58"), resources.GetString("uiGraph1Parameter.Items59"), resources.GetString("uiGraph1Parameter.Items60"), resources.GetString("uiGraph1Parameter.Items61")})
        resources.ApplyResources(Me.uiGraph1Parameter, "uiGraph1Parameter")
        Me.uiGraph1Parameter.Name = "uiGraph1Parameter"
        Me.uiGraph1Parameter.PreviousValue = Nothing
        Me.uiGraph1Parameter.PrintDescription = ""
        Me.uiGraph1Parameter.SelectedIndexRefreshed = False
        Me.uiGraph1Parameter.SelectedIndexRefreshedEnable = True
        Me.uiGraph1Parameter.Tag = "TST,13"
        '
        'uiGraph1
        '
        resources.ApplyResources(Me.uiGraph1, "uiGraph1")
        Me.uiGraph1.Name = "uiGraph1"
        Me.uiGraph1.ScrollGrace = 0
        Me.uiGraph1.ScrollMaxX = 0
        Me.uiGraph1.ScrollMaxY = 0
        Me.uiGraph1.ScrollMaxY2 = 0
        Me.uiGraph1.ScrollMinX = 0
        Me.uiGraph1.ScrollMinY = 0
        Me.uiGraph1.ScrollMinY2 = 0
        Me.uiGraph1.TabStop = False
        '
        'uiGraph1Filter
        '
        resources.ApplyResources(Me.uiGraph1Filter, "uiGraph1Filter")
        Me.uiGraph1Filter.Name = "uiGraph1Filter"
        Me.uiGraph1Filter.Tag = "TST,102"
        '
        'lblGraph1FilterTC
        '
        resources.ApplyResources(Me.lblGraph1FilterTC, "lblGraph1FilterTC")
        Me.lblGraph1FilterTC.Name = "lblGraph1FilterTC"
        '
        'uiGraph1YMin
        '
        resources.ApplyResources(Me.uiGraph1YMin, "uiGraph1YMin")
        Me.uiGraph1YMin.Name = "uiGraph1YMin"
        Me.uiGraph1YMin.Tag = "RTM,3"
        '
        'lblGraph1YMin
        '
        resources.ApplyResources(Me.lblGraph1YMin, "lblGraph1YMin")
        Me.lblGraph1YMin.Name = "lblGraph1YMin"
        '
        'lblParameter1
        '
        resources.ApplyResources(Me.lblParameter1, "lblParameter1")
        Me.lblParameter1.Name = "lblParameter1"
        '
        'lblGraph1
        '
        resources.ApplyResources(Me.lblGraph1, "lblGraph1")
        Me.lblGraph1.Name = "lblGraph1"
        '
        'uiGraph1YMax
        '
        resources.ApplyResources(Me.uiGraph1YMax, "uiGraph1YMax")
        Me.uiGraph1YMax.Name = "uiGraph1YMax"
        Me.uiGraph1YMax.Tag = "RTM,2"
        '
        'lblGraph1YMax
        '
        resources.ApplyResources(Me.lblGraph1YMax, "lblGraph1YMax")
        Me.lblGraph1YMax.Name = "lblGraph1YMax"
        '
        'lblCount
        '
        resources.ApplyResources(Me.lblCount, "lblCount")
        Me.lblCount.Name = "lblCount"
        '
        'uiSplitter1
        '
        Me.uiSplitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        resources.ApplyResources(Me.uiSplitter1, "uiSplitter1")
        Me.uiSplitter1.Name = "uiSplitter1"
        Me.uiSplitter1.TabStop = False
        '
        'uiGraph2Panel
        '
        Me.uiGraph2Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2Yvalue)
        Me.uiGraph2Panel.Controls.Add(Me.lblYvalue2)
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2Parameter)
        Me.uiGraph2Panel.Controls.Add(Me.lblError)
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2)
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2Filter)
        Me.uiGraph2Panel.Controls.Add(Me.lblGraph2FilterTC)
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2YMin)
        Me.uiGraph2Panel.Controls.Add(Me.lblGraph2YMin)
        Me.uiGraph2Panel.Controls.Add(Me.lblParameter2)
        Me.uiGraph2Panel.Controls.Add(Me.lblGraph2)
        Me.uiGraph2Panel.Controls.Add(Me.uiGraph2YMax)
        Me.uiGraph2Panel.Controls.Add(Me.lblGraph2YMax)
        resources.ApplyResources(Me.uiGraph2Panel, "uiGraph2Panel")
        Me.uiGraph2Panel.Name = "uiGraph2Panel"
        '
        'uiGraph2Yvalue
        '
        Me.uiGraph2Yvalue.BackColor = System.Drawing.SystemColors.Control
        Me.uiGraph2Yvalue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.uiGraph2Yvalue, "uiGraph2Yvalue")
        Me.uiGraph2Yvalue.Name = "uiGraph2Yvalue"
        '
        'lblYvalue2
        '
        resources.ApplyResources(Me.lblYvalue2, "lblYvalue2")
        Me.lblYvalue2.Name = "lblYvalue2"
        '
        'uiGraph2Parameter
        '
        Me.uiGraph2Parameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiGraph2Parameter.DropDownWidth = 294
        Me.uiGraph2Parameter.Items.AddRange(New Object() {resources.GetString("uiGraph2Parameter.Items"), resources.GetString("uiGraph2Parameter.Items1"), resources.GetString("uiGraph2Parameter.Items2"), resources.GetString("uiGraph2Parameter.Items3"), resources.GetString("uiGraph2Parameter.Items4"), resources.GetString("uiGraph2Parameter.Items5"), resources.GetString("uiGraph2Parameter.Items6"), resources.GetString("uiGraph2Parameter.Items7"), resources.GetString("uiGraph2Parameter.Items8"), resources.GetString("uiGraph2Parameter.Items9"), resources.GetString("uiGraph2Parameter.Items10"), resources.GetString("uiGraph2Parameter.Items11"), resources.GetString("uiGraph2Parameter.Items12"), resources.GetString("uiGraph2Parameter.Items13"), resources.GetString("uiGraph2Parameter.Items14"), resources.GetString("uiGraph2Parameter.Items15"), resources.GetString("uiGraph2Parameter.Items16"), resources.GetString("uiGraph2Parameter.Items17"), resources.GetString("uiGraph2Parameter.Items18"), resources.GetString("uiGraph2Parameter.Items19"), resources.GetString("uiGraph2Parameter.Items20"), resources.GetString("uiGraph2Parameter.Items21"), resources.GetString("uiGraph2Parameter.Items22"), resources.GetString("uiGraph2Parameter.Items23"), resources.GetString("uiGraph2Parameter.Items24"), resources.GetString("uiGraph2Parameter.Items25"), resources.GetString("uiGraph2Parameter.Items26"), resources.GetString("uiGraph2Parameter.Items27"), resources.GetString("uiGraph2Parameter.Items28"), resources.GetString("uiGraph2Parameter.Items29"), resources.GetString("uiGraph2Parameter.Items30"), resources.GetString("uiGraph2Parameter.Items31"), resources.GetString("uiGraph2Parameter.Items32"), resources.GetString("uiGraph2Parameter.Items33"), resources.GetString("uiGraph2Parameter.Items34"), resources.GetString("uiGraph2Parameter.Items35"), resources.GetString("uiGraph2Parameter.Items36"), resources.GetString("uiGraph2Parameter.Items37"), resources.GetString("uiGraph2Parameter.Items38"), resources.GetString("uiGraph2Parameter.Items39"), resources.GetString("uiGraph2Parameter.Items40"), resources.GetString("uiGraph2Parameter.Items41"), resources.GetString("uiGraph2Parameter.Items42"), resources.GetString("uiGraph2Parameter.Items43"), resources.GetString("uiGraph2Parameter.Items44"), resources.GetString("uiGraph2Parameter.Items45"), resources.GetString("uiGraph2Parameter.Items46"), resources.GetString("uiGraph2Parameter.Items47"), resources.GetString("uiGraph2Parameter.Items48"), resources.GetString("uiGraph2Parameter.Items49"), resources.GetString("uiGraph2Parameter.Items50"), resources.GetString("uiGraph2Parameter.Items51"), resources.GetString("uiGraph2Parameter.Items52"), resources.GetString("uiGraph2Parameter.Items53"), resources.GetString("uiGraph2Parameter.Items54"), resources.GetString("uiGraph2Parameter.Items55"), resources.GetString("uiGraph2Parameter.Items56"), resources.GetString("uiGraph2Parameter.Items57"), resources.GetString("uiGraph2Parameter.Items58"), resources.GetString("uiGraph2Parameter.Items59"), resources.GetString("uiGraph2Parameter.Items60"), resources.GetString("uiGraph2Parameter.Items61")})
        resources.ApplyResources(Me.uiGraph2Parameter, "uiGraph2Parameter")
        Me.uiGraph2Parameter.Name = "uiGraph2Parameter"
        Me.uiGraph2Parameter.PreviousValue = Nothing
        Me.uiGraph2Parameter.PrintDescription = ""
        Me.uiGraph2Parameter.SelectedIndexRefreshed = False
        Me.uiGraph2Parameter.SelectedIndexRefreshedEnable = True
        Me.uiGraph2Parameter.Tag = "TST,14"
        '
        'lblError
        '
        resources.ApplyResources(Me.lblError, "lblError")
        Me.lblError.Name = "lblError"
        '
        'uiGraph2
        '
        resources.ApplyResources(Me.uiGraph2, "uiGraph2")
        Me.uiGraph2.Name = "uiGraph2"
        Me.uiGraph2.ScrollGrace = 0
        Me.uiGraph2.ScrollMaxX = 0
        Me.uiGraph2.ScrollMaxY = 0
        Me.uiGraph2.ScrollMaxY2 = 0
        Me.uiGraph2.ScrollMinX = 0
        Me.uiGraph2.ScrollMinY = 0
        Me.uiGraph2.ScrollMinY2 = 0
        Me.uiGraph2.TabStop = False
        '
        'uiGraph2Filter
        '
        resources.ApplyResources(Me.uiGraph2Filter, "uiGraph2Filter")
        Me.uiGraph2Filter.Name = "uiGraph2Filter"
        Me.uiGraph2Filter.Tag = "TST,105"
        '
        'lblGraph2FilterTC
        '
        resources.ApplyResources(Me.lblGraph2FilterTC, "lblGraph2FilterTC")
        Me.lblGraph2FilterTC.Name = "lblGraph2FilterTC"
        '
        'uiGraph2YMin
        '
        resources.ApplyResources(Me.uiGraph2YMin, "uiGraph2YMin")
        Me.uiGraph2YMin.Name = "uiGraph2YMin"
        Me.uiGraph2YMin.Tag = "RTM,6"
        '
        'lblGraph2YMin
        '
        resources.ApplyResources(Me.lblGraph2YMin, "lblGraph2YMin")
        Me.lblGraph2YMin.Name = "lblGraph2YMin"
        '
        'lblParameter2
        '
        resources.ApplyResources(Me.lblParameter2, "lblParameter2")
        Me.lblParameter2.Name = "lblParameter2"
        '
        'lblGraph2
        '
        resources.ApplyResources(Me.lblGraph2, "lblGraph2")
        Me.lblGraph2.Name = "lblGraph2"
        '
        'uiGraph2YMax
        '
        resources.ApplyResources(Me.uiGraph2YMax, "uiGraph2YMax")
        Me.uiGraph2YMax.Name = "uiGraph2YMax"
        Me.uiGraph2YMax.Tag = "RTM,5"
        '
        'lblGraph2YMax
        '
        resources.ApplyResources(Me.lblGraph2YMax, "lblGraph2YMax")
        Me.lblGraph2YMax.Name = "lblGraph2YMax"
        '
        'uiSplitter2
        '
        resources.ApplyResources(Me.uiSplitter2, "uiSplitter2")
        Me.uiSplitter2.Name = "uiSplitter2"
        Me.uiSplitter2.TabStop = False
        '
        'uiGraph3Panel
        '
        Me.uiGraph3Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiGraph3Panel.Controls.Add(Me.uiGraph3)
        Me.uiGraph3Panel.Controls.Add(Me.uiGraph3Filter)
        Me.uiGraph3Panel.Controls.Add(Me.lblGraph3FilterTC)
        Me.uiGraph3Panel.Controls.Add(Me.uiGraph3YMin)
        Me.uiGraph3Panel.Controls.Add(Me.lblGraph3YMin)
        Me.uiGraph3Panel.Controls.Add(Me.uiGraph3Parameter)
        Me.uiGraph3Panel.Controls.Add(Me.lblParameter3)
        Me.uiGraph3Panel.Controls.Add(Me.lblGraph3)
        Me.uiGraph3Panel.Controls.Add(Me.uiGraph3YMax)
        Me.uiGraph3Panel.Controls.Add(Me.lblGraph3YMax)
        resources.ApplyResources(Me.uiGraph3Panel, "uiGraph3Panel")
        Me.uiGraph3Panel.Name = "uiGraph3Panel"
        '
        'uiGraph3
        '
        resources.ApplyResources(Me.uiGraph3, "uiGraph3")
        Me.uiGraph3.Name = "uiGraph3"
        Me.uiGraph3.ScrollGrace = 0
        Me.uiGraph3.ScrollMaxX = 0
        Me.uiGraph3.ScrollMaxY = 0
        Me.uiGraph3.ScrollMaxY2 = 0
        Me.uiGraph3.ScrollMinX = 0
        Me.uiGraph3.ScrollMinY = 0
        Me.uiGraph3.ScrollMinY2 = 0
        Me.uiGraph3.TabStop = False
        '
        'uiGraph3Filter
        '
        resources.ApplyResources(Me.uiGraph3Filter, "uiGraph3Filter")
        Me.uiGraph3Filter.Name = "uiGraph3Filter"
        Me.uiGraph3Filter.Tag = "TST,108"
        '
        'lblGraph3FilterTC
        '
        resources.ApplyResources(Me.lblGraph3FilterTC, "lblGraph3FilterTC")
        Me.lblGraph3FilterTC.Name = "lblGraph3FilterTC"
        '
        'uiGraph3YMin
        '
        resources.ApplyResources(Me.uiGraph3YMin, "uiGraph3YMin")
        Me.uiGraph3YMin.Name = "uiGraph3YMin"
        Me.uiGraph3YMin.Tag = "TST,107"
        '
        'lblGraph3YMin
        '
        resources.ApplyResources(Me.lblGraph3YMin, "lblGraph3YMin")
        Me.lblGraph3YMin.Name = "lblGraph3YMin"
        '
        'uiGraph3Parameter
        '
        Me.uiGraph3Parameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiGraph3Parameter.DropDownWidth = 180
        resources.ApplyResources(Me.uiGraph3Parameter, "uiGraph3Parameter")
        Me.uiGraph3Parameter.Items.AddRange(New Object() {resources.GetString("uiGraph3Parameter.Items"), resources.GetString("uiGraph3Parameter.Items1"), resources.GetString("uiGraph3Parameter.Items2"), resources.GetString("uiGraph3Parameter.Items3"), resources.GetString("uiGraph3Parameter.Items4"), resources.GetString("uiGraph3Parameter.Items5"), resources.GetString("uiGraph3Parameter.Items6"), resources.GetString("uiGraph3Parameter.Items7"), resources.GetString("uiGraph3Parameter.Items8"), resources.GetString("uiGraph3Parameter.Items9"), resources.GetString("uiGraph3Parameter.Items10"), resources.GetString("uiGraph3Parameter.Items11"), resources.GetString("uiGraph3Parameter.Items12"), resources.GetString("uiGraph3Parameter.Items13"), resources.GetString("uiGraph3Parameter.Items14"), resources.GetString("uiGraph3Parameter.Items15"), resources.GetString("uiGraph3Parameter.Items16"), resources.GetString("uiGraph3Parameter.Items17"), resources.GetString("uiGraph3Parameter.Items18"), resources.GetString("uiGraph3Parameter.Items19"), resources.GetString("uiGraph3Parameter.Items20"), resources.GetString("uiGraph3Parameter.Items21"), resources.GetString("uiGraph3Parameter.Items22"), resources.GetString("uiGraph3Parameter.Items23"), resources.GetString("uiGraph3Parameter.Items24"), resources.GetString("uiGraph3Parameter.Items25"), resources.GetString("uiGraph3Parameter.Items26"), resources.GetString("uiGraph3Parameter.Items27"), resources.GetString("uiGraph3Parameter.Items28"), resources.GetString("uiGraph3Parameter.Items29"), resources.GetString("uiGraph3Parameter.Items30"), resources.GetString("uiGraph3Parameter.Items31"), resources.GetString("uiGraph3Parameter.Items32"), resources.GetString("uiGraph3Parameter.Items33"), resources.GetString("uiGraph3Parameter.Items34"), resources.GetString("uiGraph3Parameter.Items35"), resources.GetString("uiGraph3Parameter.Items36"), resources.GetString("uiGraph3Parameter.Items37"), resources.GetString("uiGraph3Parameter.Items38"), resources.GetString("uiGraph3Parameter.Items39"), resources.GetString("uiGraph3Parameter.Items40"), resources.GetString("uiGraph3Parameter.Items41"), resources.GetString("uiGraph3Parameter.Items42"), resources.GetString("uiGraph3Parameter.Items43"), resources.GetString("uiGraph3Parameter.Items44"), resources.GetString("uiGraph3Parameter.Items45"), resources.GetString("uiGraph3Parameter.Items46"), resources.GetString("uiGraph3Parameter.Items47"), resources.GetString("uiGraph3Parameter.Items48"), resources.GetString("uiGraph3Parameter.Items49"), resources.GetString("uiGraph3Parameter.Items50"), resources.GetString("uiGraph3Parameter.Items51"), resources.GetString("uiGraph3Parameter.Items52"), resources.GetString("uiGraph3Parameter.Items53"), resources.GetString("uiGraph3Parameter.Items54"), resources.GetString("uiGraph3Parameter.Items55"), resources.GetString("uiGraph3Parameter.Items56"), resources.GetString("uiGraph3Parameter.Items57"), resources.GetString("uiGraph3Parameter.Items58"), resources.GetString("uiGraph3Parameter.Items59"), resources.GetString("uiGraph3Parameter.Items60"), resources.GetString("uiGraph3Parameter.Items61")})
        Me.uiGraph3Parameter.Name = "uiGraph3Parameter"
        Me.uiGraph3Parameter.Tag = "TST,15"
        '
        'lblParameter3
        '
        resources.ApplyResources(Me.lblParameter3, "lblParameter3")
        Me.lblParameter3.Name = "lblParameter3"
        '
        'lblGraph3
        '
        resources.ApplyResources(Me.lblGraph3, "lblGraph3")
        Me.lblGraph3.Name = "lblGraph3"
        '
        'uiGraph3YMax
        '
        resources.ApplyResources(Me.uiGraph3YMax, "uiGraph3YMax")
        Me.uiGraph3YMax.Name = "uiGraph3YMax"
        Me.uiGraph3YMax.Tag = "TST,106"
        '
        'lblGraph3YMax
        '
        resources.ApplyResources(Me.lblGraph3YMax, "lblGraph3YMax")
        Me.lblGraph3YMax.Name = "lblGraph3YMax"
        '
        'uiSplitter3
        '
        Me.uiSplitter3.Cursor = System.Windows.Forms.Cursors.HSplit
        resources.ApplyResources(Me.uiSplitter3, "uiSplitter3")
        Me.uiSplitter3.Name = "uiSplitter3"
        Me.uiSplitter3.TabStop = False
        '
        'uiGraph4Panel
        '
        Me.uiGraph4Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiGraph4Panel.Controls.Add(Me.uiGraph4)
        Me.uiGraph4Panel.Controls.Add(Me.uiGraph4Filter)
        Me.uiGraph4Panel.Controls.Add(Me.lblGraph4FilterTC)
        Me.uiGraph4Panel.Controls.Add(Me.uiGraph4YMin)
        Me.uiGraph4Panel.Controls.Add(Me.lblGraph4YMin)
        Me.uiGraph4Panel.Controls.Add(Me.uiGraph4Parameter)
        Me.uiGraph4Panel.Controls.Add(Me.lblParameter4)
        Me.uiGraph4Panel.Controls.Add(Me.lblGraph4)
        Me.uiGraph4Panel.Controls.Add(Me.uiGraph4YMax)
        Me.uiGraph4Panel.Controls.Add(Me.lblGraph4YMax)
        resources.ApplyResources(Me.uiGraph4Panel, "uiGraph4Panel")
        Me.uiGraph4Panel.Name = "uiGraph4Panel"
        '
        'uiGraph4
        '
        resources.ApplyResources(Me.uiGraph4, "uiGraph4")
        Me.uiGraph4.Name = "uiGraph4"
        Me.uiGraph4.ScrollGrace = 0
        Me.uiGraph4.ScrollMaxX = 0
        Me.uiGraph4.ScrollMaxY = 0
        Me.uiGraph4.ScrollMaxY2 = 0
        Me.uiGraph4.ScrollMinX = 0
        Me.uiGraph4.ScrollMinY = 0
        Me.uiGraph4.ScrollMinY2 = 0
        Me.uiGraph4.TabStop = False
        '
        'uiGraph4Filter
        '
        resources.ApplyResources(Me.uiGraph4Filter, "uiGraph4Filter")
        Me.uiGraph4Filter.Name = "uiGraph4Filter"
        Me.uiGraph4Filter.Tag = "TST,111"
        '
        'lblGraph4FilterTC
        '
        resources.ApplyResources(Me.lblGraph4FilterTC, "lblGraph4FilterTC")
        Me.lblGraph4FilterTC.Name = "lblGraph4FilterTC"
        '
        'uiGraph4YMin
        '
        resources.ApplyResources(Me.uiGraph4YMin, "uiGraph4YMin")
        Me.uiGraph4YMin.Name = "uiGraph4YMin"
        Me.uiGraph4YMin.Tag = "TST,110"
        '
        'lblGraph4YMin
        '
        resources.ApplyResources(Me.lblGraph4YMin, "lblGraph4YMin")
        Me.lblGraph4YMin.Name = "lblGraph4YMin"
        '
        'uiGraph4Parameter
        '
        Me.uiGraph4Parameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uiGraph4Parameter.DropDownWidth = 180
        resources.ApplyResources(Me.uiGraph4Parameter, "uiGraph4Parameter")
        Me.uiGraph4Parameter.Items.AddRange(New Object() {resources.GetString("uiGraph4Parameter.Items"), resources.GetString("uiGraph4Parameter.Items1"), resources.GetString("uiGraph4Parameter.Items2"), resources.GetString("uiGraph4Parameter.Items3"), resources.GetString("uiGraph4Parameter.Items4"), resources.GetString("uiGraph4Parameter.Items5"), resources.GetString("uiGraph4Parameter.Items6"), resources.GetString("uiGraph4Parameter.Items7"), resources.GetString("uiGraph4Parameter.Items8"), resources.GetString("uiGraph4Parameter.Items9"), resources.GetString("uiGraph4Parameter.Items10"), resources.GetString("uiGraph4Parameter.Items11"), resources.GetString("uiGraph4Parameter.Items12"), resources.GetString("uiGraph4Parameter.Items13"), resources.GetString("uiGraph4Parameter.Items14"), resources.GetString("uiGraph4Parameter.Items15"), resources.GetString("uiGraph4Parameter.Items16"), resources.GetString("uiGraph4Parameter.Items17"), resources.GetString("uiGraph4Parameter.Items18"), resources.GetString("uiGraph4Parameter.Items19"), resources.GetString("uiGraph4Parameter.Items20"), resources.GetString("uiGraph4Parameter.Items21"), resources.GetString("uiGraph4Parameter.Items22"), resources.GetString("uiGraph4Parameter.Items23"), resources.GetString("uiGraph4Parameter.Items24"), resources.GetString("uiGraph4Parameter.Items25"), resources.GetString("uiGraph4Parameter.Items26"), resources.GetString("uiGraph4Parameter.Items27"), resources.GetString("uiGraph4Parameter.Items28"), resources.GetString("uiGraph4Parameter.Items29"), resources.GetString("uiGraph4Parameter.Items30"), resources.GetString("uiGraph4Parameter.Items31"), resources.GetString("uiGraph4Parameter.Items32"), resources.GetString("uiGraph4Parameter.Items33"), resources.GetString("uiGraph4Parameter.Items34"), resources.GetString("uiGraph4Parameter.Items35"), resources.GetString("uiGraph4Parameter.Items36"), resources.GetString("uiGraph4Parameter.Items37"), resources.GetString("uiGraph4Parameter.Items38"), resources.GetString("uiGraph4Parameter.Items39"), resources.GetString("uiGraph4Parameter.Items40"), resources.GetString("uiGraph4Parameter.Items41"), resources.GetString("uiGraph4Parameter.Items42"), resources.GetString("uiGraph4Parameter.Items43"), resources.GetString("uiGraph4Parameter.Items44"), resources.GetString("uiGraph4Parameter.Items45"), resources.GetString("uiGraph4Parameter.Items46"), resources.GetString("uiGraph4Parameter.Items47"), resources.GetString("uiGraph4Parameter.Items48"), resources.GetString("uiGraph4Parameter.Items49"), resources.GetString("uiGraph4Parameter.Items50"), resources.GetString("uiGraph4Parameter.Items51"), resources.GetString("uiGraph4Parameter.Items52"), resources.GetString("uiGraph4Parameter.Items53"), resources.GetString("uiGraph4Parameter.Items54"), resources.GetString("uiGraph4Parameter.Items55"), resources.GetString("uiGraph4Parameter.Items56"), resources.GetString("uiGraph4Parameter.Items57"), resources.GetString("uiGraph4Parameter.Items58"), resources.GetString("uiGraph4Parameter.Items59"), resources.GetString("uiGraph4Parameter.Items60"), resources.GetString("uiGraph4Parameter.Items61")})
        Me.uiGraph4Parameter.Name = "uiGraph4Parameter"
        Me.uiGraph4Parameter.Tag = "TST,16"
        '
        'lblParameter4
        '
        resources.ApplyResources(Me.lblParameter4, "lblParameter4")
        Me.lblParameter4.Name = "lblParameter4"
        '
        'lblGraph4
        '
        resources.ApplyResources(Me.lblGraph4, "lblGraph4")
        Me.lblGraph4.Name = "lblGraph4"
        '
        'uiGraph4YMax
        '
        resources.ApplyResources(Me.uiGraph4YMax, "uiGraph4YMax")
        Me.uiGraph4YMax.Name = "uiGraph4YMax"
        Me.uiGraph4YMax.Tag = "TST,109"
        '
        'lblGraph4YMax
        '
        resources.ApplyResources(Me.lblGraph4YMax, "lblGraph4YMax")
        Me.lblGraph4YMax.Name = "lblGraph4YMax"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = CType(resources.GetObject("barDockControlTop.Appearance.BackColor"), System.Drawing.Color)
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl1, "BarDockControl1")
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl2, "BarDockControl2")
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl3, "BarDockControl3")
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl4, "BarDockControl4")
        '
        'BarDockControl5
        '
        Me.BarDockControl5.Appearance.BackColor = CType(resources.GetObject("BarDockControl5.Appearance.BackColor"), System.Drawing.Color)
        Me.BarDockControl5.Appearance.Options.UseBackColor = True
        Me.BarDockControl5.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl5, "BarDockControl5")
        '
        'BarDockControl6
        '
        Me.BarDockControl6.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl6, "BarDockControl6")
        '
        'BarDockControl7
        '
        Me.BarDockControl7.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl7, "BarDockControl7")
        '
        'BarDockControl8
        '
        Me.BarDockControl8.CausesValidation = False
        resources.ApplyResources(Me.BarDockControl8, "BarDockControl8")
        '
        'uiTest
        '
        resources.ApplyResources(Me.uiTest, "uiTest")
        Me.uiTest.Name = "uiTest"
        Me.uiTest.TabStop = False
        '
        'RTMTimeOutTimer
        '
        Me.RTMTimeOutTimer.Interval = 10000
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnStart, Me.btnClear, Me.lblTimePer, Me.btnExit, Me.BarStaticItem2, Me.btnScrollGraph, Me.btnMaximize, Me.btnGraphHelp, Me.btnStartTest})
        Me.BarManager1.MaxItemId = 26
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStart, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClear), New DevExpress.XtraBars.LinkPersistInfo(Me.lblTimePer, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScrollGraph, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMaximize, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGraphHelp, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExit, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStartTest, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar1, "Bar1")
        '
        'btnStart
        '
        resources.ApplyResources(Me.btnStart, "btnStart")
        Me.btnStart.Id = 0
        Me.btnStart.Name = "btnStart"
        '
        'btnClear
        '
        resources.ApplyResources(Me.btnClear, "btnClear")
        Me.btnClear.Id = 1
        Me.btnClear.Name = "btnClear"
        '
        'lblTimePer
        '
        Me.lblTimePer.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        resources.ApplyResources(Me.lblTimePer, "lblTimePer")
        Me.lblTimePer.Id = 14
        Me.lblTimePer.Name = "lblTimePer"
        Me.lblTimePer.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        resources.ApplyResources(Me.BarStaticItem2, "BarStaticItem2")
        Me.BarStaticItem2.Id = 17
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'btnScrollGraph
        '
        resources.ApplyResources(Me.btnScrollGraph, "btnScrollGraph")
        Me.btnScrollGraph.Id = 20
        Me.btnScrollGraph.Name = "btnScrollGraph"
        '
        'btnMaximize
        '
        resources.ApplyResources(Me.btnMaximize, "btnMaximize")
        Me.btnMaximize.Id = 21
        Me.btnMaximize.Name = "btnMaximize"
        '
        'btnGraphHelp
        '
        resources.ApplyResources(Me.btnGraphHelp, "btnGraphHelp")
        Me.btnGraphHelp.Id = 22
        Me.btnGraphHelp.Name = "btnGraphHelp"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Id = 16
        Me.btnExit.Name = "btnExit"
        '
        'btnStartTest
        '
        resources.ApplyResources(Me.btnStartTest, "btnStartTest")
        Me.btnStartTest.Id = 25
        Me.btnStartTest.Name = "btnStartTest"
        '
        'BarManager2
        '
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.Form = Me
        Me.BarManager2.MaxItemId = 0
        '
        'BarManager3
        '
        Me.BarManager3.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager3.DockControls.Add(Me.BarDockControl5)
        Me.BarManager3.DockControls.Add(Me.BarDockControl6)
        Me.BarManager3.DockControls.Add(Me.BarDockControl7)
        Me.BarManager3.DockControls.Add(Me.BarDockControl8)
        Me.BarManager3.Form = Me
        Me.BarManager3.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnOpen, Me.btnSave, Me.btnPrint, Me.btnGraph1, Me.btnGraph2, Me.btnGraph3, Me.btnGraph4, Me.btnFreqResponse, Me.btnTimeResponse, Me.btnStepResponse})
        Me.BarManager3.MaxItemId = 20
        '
        'Bar2
        '
        Me.Bar2.BarName = "Tools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGraph1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGraph2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGraph3), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGraph4), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFreqResponse, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTimeResponse, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStepResponse, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar2, "Bar2")
        '
        'btnOpen
        '
        resources.ApplyResources(Me.btnOpen, "btnOpen")
        Me.btnOpen.Glyph = CType(resources.GetObject("btnOpen.Glyph"), System.Drawing.Image)
        Me.btnOpen.Id = 0
        Me.btnOpen.Name = "btnOpen"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Glyph = CType(resources.GetObject("btnSave.Glyph"), System.Drawing.Image)
        Me.btnSave.Id = 1
        Me.btnSave.Name = "btnSave"
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.Glyph = CType(resources.GetObject("btnPrint.Glyph"), System.Drawing.Image)
        Me.btnPrint.Id = 2
        Me.btnPrint.Name = "btnPrint"
        '
        'btnGraph1
        '
        resources.ApplyResources(Me.btnGraph1, "btnGraph1")
        Me.btnGraph1.Id = 12
        Me.btnGraph1.Name = "btnGraph1"
        '
        'btnGraph2
        '
        resources.ApplyResources(Me.btnGraph2, "btnGraph2")
        Me.btnGraph2.Id = 13
        Me.btnGraph2.Name = "btnGraph2"
        '
        'btnGraph3
        '
        resources.ApplyResources(Me.btnGraph3, "btnGraph3")
        Me.btnGraph3.Id = 14
        Me.btnGraph3.Name = "btnGraph3"
        '
        'btnGraph4
        '
        resources.ApplyResources(Me.btnGraph4, "btnGraph4")
        Me.btnGraph4.Id = 15
        Me.btnGraph4.Name = "btnGraph4"
        '
        'btnFreqResponse
        '
        resources.ApplyResources(Me.btnFreqResponse, "btnFreqResponse")
        Me.btnFreqResponse.Id = 16
        Me.btnFreqResponse.Name = "btnFreqResponse"
        '
        'btnTimeResponse
        '
        resources.ApplyResources(Me.btnTimeResponse, "btnTimeResponse")
        Me.btnTimeResponse.Id = 17
        Me.btnTimeResponse.Name = "btnTimeResponse"
        '
        'btnStepResponse
        '
        resources.ApplyResources(Me.btnStepResponse, "btnStepResponse")
        Me.btnStepResponse.Id = 18
        Me.btnStepResponse.Name = "btnStepResponse"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        resources.ApplyResources(Me.BarButtonItem2, "BarButtonItem2")
        Me.BarButtonItem2.Id = 9
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'RTMForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiTest)
        Me.Controls.Add(Me.uiTimePerDiv)
        Me.Controls.Add(Me.uiGraph4Panel)
        Me.Controls.Add(Me.uiSplitter3)
        Me.Controls.Add(Me.uiGraph3Panel)
        Me.Controls.Add(Me.uiSplitter2)
        Me.Controls.Add(Me.uiGraph2Panel)
        Me.Controls.Add(Me.uiSplitter1)
        Me.Controls.Add(Me.uiGraph1Panel)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.BarDockControl7)
        Me.Controls.Add(Me.BarDockControl8)
        Me.Controls.Add(Me.BarDockControl6)
        Me.Controls.Add(Me.BarDockControl5)
        Me.MinimizeBox = False
        Me.Name = "RTMForm"
        Me.ShowInTaskbar = False
        Me.Tag = "NO_PRINT"
        Me.uiGraph1Panel.ResumeLayout(False)
        Me.uiGraph1Panel.PerformLayout()
        Me.uiGraph2Panel.ResumeLayout(False)
        Me.uiGraph2Panel.PerformLayout()
        Me.uiGraph3Panel.ResumeLayout(False)
        Me.uiGraph3Panel.PerformLayout()
        Me.uiGraph4Panel.ResumeLayout(False)
        Me.uiGraph4Panel.PerformLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
