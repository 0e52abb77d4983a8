' Sets up and refreshes the real-time monitoring charts on this form. The checked graph buttons
' decide which chart panels are shown and how they share the height. The Y-range text boxes set
' each chart's axis scales. Raw samples in _CollectedGraphPoints are filtered and copied into the
' plotted lists in _GraphPoints. _GraphDataInfo supplies the chart width in points, and its
' previous values are reset before each full re-filter. The scroll setup reads the first collected
' trace to give the x-axis form its range and window width.
#Region "Imports"

Imports AppObjects.AppUtils.FileIO
Imports DECSProgrammingLogic.ProgrammingDECS
Imports DECSProgrammingLogic.ProgrammingDEGOV
Imports AppObjects.ApplicationObjects
Imports ZedGraph
Imports System.Drawing
Imports DevExpress.XtraBars
Imports System.Threading.Thread

#End Region

Partial Public Class RTMForm
    Inherits System.Windows.Forms.Form

#Region "RTM"

    '*********************************************************************************************
    '   Graph Point Collections
    '*********************************************************************************************
#End Region

#Region "RTM Graph Forms"

    ''' <summary>
    ''' At startup it checks the first two graph buttons and disables and hides the third and
    ''' fourth, so only charts 1 and 2 can be chosen. On later calls it only re-enables the first
    ''' two buttons and leaves their checked state alone.
    ''' </summary>
    Private Sub SetupGraphButtons(Optional p_bInitialStartup As Boolean = False)
        Dim l_iX As Integer
        Dim l_bGraphSelected(3) As Boolean
        Dim l_iMaxAllowedGraphs As Integer
        Dim l_iTotalGraphsSelected As Integer

        l_iMaxAllowedGraphs = 2
        If l_iMaxAllowedGraphs > 2 Then l_iMaxAllowedGraphs = 2
        If l_iMaxAllowedGraphs = 0 Then
            l_iMaxAllowedGraphs = 1
        End If

        l_iTotalGraphsSelected = 0
        If btnGraph1.Checked Then
            l_bGraphSelected(0) = True
            l_iTotalGraphsSelected = l_iTotalGraphsSelected + 1
        End If
        If btnGraph2.Checked Then
            l_bGraphSelected(1) = True
            l_iTotalGraphsSelected = l_iTotalGraphsSelected + 1
        End If
        If l_iTotalGraphsSelected > l_iMaxAllowedGraphs Then
        End If
        If p_bInitialStartup Then
            btnGraph1.Checked = True
            btnGraph2.Checked = True
            btnGraph3.Enabled = False
            btnGraph3.Visibility = BarItemVisibility.Never
            btnGraph4.Enabled = False
            btnGraph4.Visibility = BarItemVisibility.Never

        Else
            For l_iX = 0 To 0

            Next l_iX
            btnGraph1.Enabled = True
            btnGraph2.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Gives every chart an x range of 0 to DataPointsInChart and a y range from its min and max
    ''' text boxes. An exception is logged and ends the loop, so charts already handled keep their
    ''' new scale and the rest keep the old one. For example, if uiGraph2YMin holds "abc", chart 1
    ''' is rescaled and then CDbl throws for chart 2.
    ''' </summary>
    Private Sub SetGraphsMinMax()
        Dim l_iX As Integer
        Dim l_objGraphControl As ZedGraphControl
        Dim l_sngYScaleMax, l_sngYScaleMin As Double

        Try
            ' An empty maximum for chart 1 or 2 means the ranges have not been filled in yet (the
            ' start fills chart 1 before chart 2), so every chart keeps its current scale.
            If uiGraph1YMax.Text = "" Or uiGraph2YMax.Text = "" Then
                Exit Sub
            End If
            'Reset the Axis Min and Max ranges for all of the chart afters

            For l_iX = 1 To 4
                Select Case l_iX
                    Case 1
                        l_objGraphControl = uiGraph1
                        l_sngYScaleMin = CDbl(uiGraph1YMin.Text)
                        l_sngYScaleMax = CDbl(uiGraph1YMax.Text)

                    Case 2
                        l_objGraphControl = uiGraph2
                        l_sngYScaleMin = CDbl(uiGraph2YMin.Text)
                        l_sngYScaleMax = CDbl(uiGraph2YMax.Text)

                    Case 3
                        l_objGraphControl = uiGraph3
                        l_sngYScaleMin = uiGraph3YMin.Text = "1"
                        l_sngYScaleMax = uiGraph3YMax.Text = "2"

                    Case 4
                        l_objGraphControl = uiGraph4
                        l_sngYScaleMin = uiGraph4YMin.Text = "1"
                        l_sngYScaleMax = uiGraph4YMax.Text = "2"

                    Case Else
                        l_objGraphControl = Nothing
                End Select

                If Not l_objGraphControl Is Nothing Then
                    l_objGraphControl.GraphPane.XAxis.Scale.Min = 0
                    ' The x window is fixed at the chart width, not at the sample positions, so a
                    ' width of 600 always shows 0 to 600.
                    l_objGraphControl.GraphPane.XAxis.Scale.Max = _GraphDataInfo.DataPointsInChart
                    l_objGraphControl.GraphPane.YAxis.Scale.Min = l_sngYScaleMin
                    l_objGraphControl.GraphPane.YAxis.Scale.Max = l_sngYScaleMax
                    ' AxisChange recomputes the axes from the new scale values before Invalidate
                    ' asks for the repaint, so the redraw uses the new ranges.
                    l_objGraphControl.AxisChange()
                    l_objGraphControl.Invalidate()
                End If
            Next l_iX

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the scroll range from trace 0: it starts at the X of its first point and ends at that
    ''' X plus the point count. For example, a first X of 100 and 500 points give a range of 100 to
    ''' 600. The current left edge is carried over, clamped to the range, and passed along with the
    ''' chart width.
    ''' </summary>
    Private Sub SetupScrollingForm()

        Dim l_iCurrentLeftPoint As Integer
        Dim l_iMaxPoints As Integer
        Dim l_iMinPoints As Integer

        Try
            ' Indexing the first point throws when trace 0 is empty or missing, so both bounds
            ' fall back to 0 in that case.
            l_iMinPoints = CInt(_CollectedGraphPoints(0)(0).X)
        Catch ex As Exception
            l_iMinPoints = 0
        End Try

        Try
            l_iMaxPoints = CInt(_CollectedGraphPoints(0).Count + _CollectedGraphPoints(0)(0).X)
        Catch ex As Exception
            l_iMaxPoints = 0
        End Try

        If Not XAxisForm Is Nothing Then
            ' Keeps the left edge inside the range when the data has shrunk, so a left edge of 700
            ' with a maximum of 600 becomes 600.
            If XAxisForm.CurrentLeftPoint > l_iMaxPoints Then
                l_iCurrentLeftPoint = l_iMaxPoints
            Else
                l_iCurrentLeftPoint = XAxisForm.CurrentLeftPoint
            End If
        Else
            l_iCurrentLeftPoint = 0
        End If

        ' Keeps the minimum no larger than the maximum, so a minimum of 100 with a fallback
        ' maximum of 0 becomes 0 to 0.
        If l_iMinPoints > l_iMaxPoints Then
            l_iMinPoints = l_iMaxPoints
        End If

        XAxisForm.SetupScrolling(l_iMinPoints, l_iMaxPoints, _GraphDataInfo.DataPointsInChart, l_iCurrentLeftPoint)

    End Sub

    Private Sub SetupTestModeItems()


    End Sub


    ''' <summary>
    ''' Lays out the chart panels from the first two graph buttons. If neither is checked, graph 1
    ''' is forced on so at least one chart is shown. The last selected panel fills the remaining
    ''' space and hides its splitter. An earlier selected panel docks to the top at a fixed height
    ''' with its splitter shown. Unselected panels are hidden and undocked.
    ''' </summary>
    Private Sub SetupVisibleGraphs()
        Dim l_iGraphCount As Integer
        Dim l_bGraphSelected(3) As Boolean
        Dim l_iTotalGraphsSelected As Integer
        Dim l_iPanelHeight As Integer
        Dim l_iX As Integer
        Dim l_objPanel As Panel
        Dim l_objSplitter As Splitter

        l_iGraphCount = 0
        l_iTotalGraphsSelected = 0
        If btnGraph1.Checked Then
            l_bGraphSelected(0) = True
            l_iTotalGraphsSelected = l_iTotalGraphsSelected + 1
        End If
        If btnGraph2.Checked Then
            l_bGraphSelected(1) = True
            l_iTotalGraphsSelected = l_iTotalGraphsSelected + 1
        End If
        If l_iTotalGraphsSelected = 0 Then
            l_iTotalGraphsSelected = 1
            btnGraph1.Checked = True
            l_bGraphSelected(0) = True
        End If

        ' With both charts selected, the top panel gets 492 / 2 = 246 pixels and the second fills
        ' the rest. A single selected chart is always the last one, so it is docked with Fill
        ' instead.
        l_iPanelHeight = 3
        If btnGraph1.Checked And Not btnGraph2.Checked Then
            l_iPanelHeight = 492
        ElseIf btnGraph2.Checked And Not btnGraph1.Checked Then
            l_iPanelHeight = 492
        Else
            l_iPanelHeight = 492 / 2
        End If

        For l_iX = 1 To 4
            'Handle - Select, Move Panels and set Panel and Splitter visibility (for Panel Height)
            Select Case l_iX
                Case 1
                    l_objPanel = uiGraph1Panel
                    l_objSplitter = uiSplitter1
                Case 2
                    l_objPanel = uiGraph2Panel
                    l_objSplitter = uiSplitter2
                Case 3
                    l_objPanel = uiGraph3Panel
                    l_objSplitter = uiSplitter3
                Case 4
                    l_objPanel = uiGraph4Panel
                    l_objSplitter = Nothing
                Case Else
                    l_objPanel = Nothing
                    l_objSplitter = Nothing
            End Select
            If Not l_objPanel Is Nothing Then
                ' Only entries 0 and 1 of l_bGraphSelected are ever set, so panels 3 and 4 always
                ' take the hidden branch.
                If l_bGraphSelected(l_iX - 1) Then
                    l_iGraphCount = l_iGraphCount + 1
                    l_objPanel.Visible = True
                    If l_iGraphCount = l_iTotalGraphsSelected Then
                        l_objPanel.Dock = DockStyle.Fill
                        If Not l_objSplitter Is Nothing Then l_objSplitter.Visible = False
                    Else
                        l_objPanel.Height = l_iPanelHeight
                        l_objPanel.Dock = DockStyle.Top
                        l_objSplitter.Visible = True
                    End If
                Else
                    l_objPanel.Visible = False
                    l_objPanel.Dock = DockStyle.None
                    If Not l_objSplitter Is Nothing Then l_objSplitter.Visible = False
                End If
            End If
        Next l_iX

    End Sub

    ''' <summary>
    ''' Rebuilds charts 1 and 2 from the collected data. It clears their curves and all four point
    ''' lists and resets the previous values, then runs each collected Y through ApplyFilterTC for
    ''' trace 1 or 2. Each filtered value is stored with its original X, and one blue curve is added
    ''' per chart.
    ''' </summary>
    Private Sub UpdateGraph()

        Dim l_sngY1, l_sngY2 As Single
        Dim l_iX As Integer
        Dim l_iDataTraceIndex As Integer

        uiGraph1.GraphPane.CurveList.Clear()
        uiGraph2.GraphPane.CurveList.Clear()
        For l_iDataTraceIndex = 0 To 3
            _GraphPoints(l_iDataTraceIndex).Clear()
        Next l_iDataTraceIndex
        _GraphDataInfo.ResetPrevValues()

        Try

            ' Caps the last index at 1800, so 2500 collected points plot indices 0 to 1800 (1801
            ' points). 100 points give a last index of 99, and an empty trace gives -1, so the
            ' loop is skipped.
            If _CollectedGraphPoints(0).Count > 1800 Then
                l_iX = 1800
            Else
                l_iX = _CollectedGraphPoints(0).Count - 1
            End If

            For l_iDataTraceIndex = 0 To l_iX
                l_sngY1 = ApplyFilterTC(_CollectedGraphPoints(0)(l_iDataTraceIndex).Y, 1)
                ' Trace 1 is read at the same index as trace 0. If trace 1 is shorter, the
                ' exception is swallowed before any curve is added, so both charts are left with
                ' no curves.
                l_sngY2 = ApplyFilterTC(_CollectedGraphPoints(1)(l_iDataTraceIndex).Y, 2)

                _GraphPoints(0).Add(_CollectedGraphPoints(0)(l_iDataTraceIndex).X, l_sngY1)

                _GraphPoints(1).Add(_CollectedGraphPoints(1)(l_iDataTraceIndex).X, l_sngY2)
            Next l_iDataTraceIndex

            uiGraph1.GraphPane.CurveList.Clear()
            uiGraph2.GraphPane.CurveList.Clear()
            uiGraph1.AxisChange()
            uiGraph2.AxisChange()

            uiGraph1.GraphPane.AddCurve("", _GraphPoints(0), Color.Blue, SymbolType.Default)
            uiGraph2.GraphPane.AddCurve("", _GraphPoints(1), Color.Blue, SymbolType.Default)

            uiGraph1.Invalidate()
            uiGraph2.Invalidate()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub uiGraph3YMax_TextChanged(sender As Object, e As System.EventArgs) Handles uiGraph3YMax.TextChanged

    End Sub

    Private Sub FRTestTimer_Disposed(sender As Object, e As System.EventArgs) Handles FRTestTimer.Disposed

    End Sub

    ''' <summary>
    ''' Only raises the _RTMTimeout flag; nothing here stops the timer or clears the flag again.
    ''' </summary>
    Private Sub RTMTimeOutTimer_Tick(sender As Object, e As System.EventArgs) Handles RTMTimeOutTimer.Tick
        _RTMTimeout = True
    End Sub

#End Region

#Region "Callback Deligate Functions"



#End Region

End Class
