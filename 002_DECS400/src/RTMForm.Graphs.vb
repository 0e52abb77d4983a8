Imports System.Threading
Imports DECSLibrary
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports DevExpress.XtraBars
Imports ZedGraph

Partial Public Class RTMForm
    Inherits System.Windows.Forms.Form

#Region "Queries and Control Procedures"

    ''' <summary>
    ''' Parses a frequency-response reply into one result. Spaces are removed, line breaks become
    ''' ';' and the first character is dropped before splitting on ';'. Fields 0-9 are read as
    ''' magnitudes and fields 10-19 as phases, so the reply must split into at least 20 fields. An
    ''' empty reply, or one with fewer fields, throws here.
    ''' </summary>
    Private Function GetFRTestResult(ByVal Response As String) As FRTestResultType

        Dim i As Long
        Dim NumCnt As Integer
        Dim SplitArr() As String

        Dim Sep(0) As Char
        GetFRTestResult = New FRTestResultType
        Sep(0) = ";"c

        'Trim up the response
        Response = Response.Replace(" ", "")
        ' Turns each CR/LF pair into a separator, so values on separate lines split the same way
        ' as ';'-separated ones.
        Response = Response.Replace(Chr(13) & Chr(10), ";")
        ' Drops the reply's leading character before splitting. Substring(1) throws on an empty
        ' string.
        Response = Response.Substring(1)

        ' Yields one field per ';'. Two adjacent separators give an empty field, which fails
        ' IsNumeric below and is skipped.
        SplitArr = CType(Response.Split(Sep), String())

        'Check to see if european style
        If Format(0.5, "0.0").IndexOf(".") <> 1 Then
            'Convert decimals to commas if needed
            For i = 0 To 19
                ' Reached only when Format shows that the current culture does not write "0.5"
                ' with '.' at index 1. Only the first 20 fields are passed through DecToComma.
                SplitArr(i) = DecToComma(SplitArr(i))
            Next
        End If

        'Get Avg Magnitude
        Dim Avg As Single = 0
        ' Sums only the numeric magnitude fields, but the total is always divided by 10. A
        ' non-numeric field therefore counts as zero, not as a missing value.
        For i = 0 To 9
            If IsNumeric(SplitArr(i)) Then
                Avg += CType(SplitArr(i), Single)
            End If
        Next

        'The magnitude is in db.  Need to convert.
        Avg /= 10
        ' Only a positive average becomes decibels: an average of 0.5 gives 20*log10(0.5) = -6.02.
        ' Zero or negative averages are kept as raw values, because Log10 is undefined there.
        If Avg > 0 Then
            Avg = CType(20 * Math.Log10(Avg), Single)
        End If
        ' Rounded to two decimals through Format, e.g. -6.0206 becomes "-6.02".
        GetFRTestResult.Magnitude = Format(Avg, "###0.00")

        'Get Avg phase
        Avg = 0
        ' NumCnt counts the numeric phases farther than 160 degrees from zero. Its value decides
        ' below whether positive phases are unwrapped.
        NumCnt = 0

        'Determine # OF Counts
        For i = 0 To 9
            ' IsNumeric is tested first with AndAlso, so CDbl never sees a non-numeric field. Or
            ' evaluates both comparisons, which is harmless here.
            If (IsNumeric(SplitArr(i + 10))) AndAlso ((CDbl(SplitArr(i + 10)) < -160) Or (CDbl(SplitArr(i + 10)) > 160)) Then
                NumCnt += 1
            End If
        Next

        ' Sums the ten phases. As with magnitude, non-numeric fields add nothing but the divisor
        ' stays 10.
        For i = 0 To 9
            If (IsNumeric(SplitArr(i + 10))) Then
                Avg += CType(SplitArr(i + 10), Single)

                'WildCount=10 means ALL values are >+160 or <-160
                If (NumCnt = 10) And (CType(SplitArr(i + 10), Single) > 0) Then
                    ' When all ten phases lie beyond ±160, positive ones are shifted down by 360
                    ' so readings on both sides of ±180 average together. Five at 170 and five at
                    ' -170 give 5*(-190) + 5*(-170) = -1800, so the average is -180 instead of 0.
                    Avg -= 360
                End If

            End If
        Next

        ' Divides by a fixed 10 regardless of how many fields were numeric.
        GetFRTestResult.Phase = Format(Avg / 10, "###0.00")

        ' A positive average phase is wrapped by subtracting 360, so the stored phase is never
        ' positive. For example, 20 becomes -340.
        If (GetFRTestResult.Phase > 0) Then GetFRTestResult.Phase = (GetFRTestResult.Phase - 360)

        ' The frequency is taken from _currentTestFreq at parse time, not from the reply. It must
        ' still hold the frequency of the test this reply belongs to.
        GetFRTestResult.TestFrequency = _currentTestFreq
    End Function
    ''' <summary>
    ''' Writes only the text of graph 1's Y maximum box. Nothing in this method applies the value to
    ''' the axis scale.
    ''' </summary>
    Public Sub SetYMax(ByVal y As String)
        uiGraph1YMax.Text = y
    End Sub
#End Region

#Region "Plotting Procedures"
    ''' <summary>Returns the number of Points to scroll in the chart</summary>
    ''' <returns>number of points to plot</returns>    
    Private Function GetNumberOfPointsInChart() As Integer
        ' Maps the time-per-division choice to a window width in points; index 3 gives 125 points.
        ' Any index outside 0-7, such as -1 when nothing is selected, falls through the Select and
        ' returns 0.
        Select Case uiTimePerDiv.SelectedIndex
            Case 0
                Return 12
            Case 1
                Return PTESTNDX
            Case 2
                Return 62
            Case 3
                Return 125
            Case 4
                Return 250
            Case 5
                Return 500
            Case 6
                Return _THREAD_REFRESH_RATE
            Case 7
                Return 2000
        End Select
    End Function

    ''' <summary>
    ''' Decodes four bytes as a single-precision IEEE 754 value, with byte 0 holding the sign and
    ''' the high exponent bits. For 3F 80 00 00, the exponent is 0x3F*2+1 = 127 and the fraction is
    ''' 0, giving 2^0*(1+0) = 1.0. For 40 20 00 00, the exponent is 128 and the fraction is 0.25,
    ''' giving 2*1.25 = 2.5.
    ''' </summary>
    Private Function IEEEToSingle(ByVal bytArr() As Byte) As Single
        Dim exp, mant As Integer
        Dim negval As Integer
        Dim sng As Single

        Const fact As Integer = &H80     '10000000

        ' Masking with &H80 and integer-dividing by &H80 reduces the top bit to 0 or 1.
        negval = CInt(bytArr(0) And &H80) \ fact
        ' The low seven bits of byte 0 are the top seven exponent bits, so they are doubled to
        ' make room for the exponent's lowest bit.
        exp = CInt(bytArr(0) And &H7F) * 2
        exp += CInt(bytArr(1) And &H80) \ fact
        ' The low seven bits of byte 1 are the top of the 23-bit fraction. The most significant
        ' bit of the fraction carries weight 2^-1.
        mant = bytArr(1) And &H7F
        For bit As Integer = 6 To 0 Step -1
            ' Bit 6 adds 2^(6-7) = 0.5 and bit 0 adds 2^-7. The fraction is built directly as a
            ' value below 1, without the implicit leading 1.
            If mant And 2 ^ bit Then sng += 2 ^ (bit - 7)
        Next
        ' Byte 2 continues the fraction with weights 2^-8 through 2^-15.
        mant = bytArr(2)
        For bit As Integer = 7 To 0 Step -1
            ' Bit 7 here adds 2^(7-15) = 2^-8, continuing directly below byte 1's last weight.
            If mant And 2 ^ bit Then sng += 2 ^ (bit - 15)
        Next
        ' Byte 3 holds the last eight fraction bits, with weights 2^-16 through 2^-23.
        mant = bytArr(3)
        For bit As Integer = 7 To 0 Step -1
            If mant And 2 ^ bit Then sng += 2 ^ (bit - 23)
        Next

        'Wow, we got to convert this.

        If (exp = 255) And (sng <> 0) Then
            'NaN (Not a Number)
            Return 0.0

        ElseIf (exp = 255) And (negval = 0) And (sng = 0) Then
            'infinity

            Return 3.402823E+38
        ElseIf (exp = 255) And (negval = 1) And (sng = 0) Then
            'infinity

            Return -3.402823E+38
        ElseIf (negval = 0) And (exp = 0) And (sng = 0) Then
            'zero
            Return 0.0

        ElseIf (negval = 1) And (exp = 0) And (sng = 0) Then
            'zero
            Return 0.0

        ElseIf (exp = 0) And (sng <> 0) Then
            'denormal
            Return CType((-1) ^ negval * 1.1754943508222875E-38 * sng, Single)

        End If
        'Normal
        Return CType((-1) ^ negval * 2 ^ (exp - 127) * (1 + sng), Single)

    End Function
    ''' <summary>
    ''' Gives all four charts the same pane gap, no border, and fixed 12-point axis fonts.
    ''' IsFontsScaled = False keeps those sizes when a pane is resized. Graphs 1 and 2 get an X-axis
    ''' title, while graphs 3 and 4 hide both axis titles.
    ''' </summary>
    Private Sub InitializeGraphs()

        uiGraph1.MasterPane.InnerPaneGap = 10
        uiGraph2.MasterPane.InnerPaneGap = 10
        uiGraph3.MasterPane.InnerPaneGap = 10
        uiGraph4.MasterPane.InnerPaneGap = 10

        uiGraph1.GraphPane.Border.IsVisible = False
        uiGraph2.GraphPane.Border.IsVisible = False
        uiGraph3.GraphPane.Border.IsVisible = False
        uiGraph4.GraphPane.Border.IsVisible = False

        uiGraph1.GraphPane.IsFontsScaled = False
        uiGraph1.GraphPane.XAxis.Scale.FontSpec.Size = 12
        uiGraph1.GraphPane.YAxis.Scale.FontSpec.Size = 12
        uiGraph1.GraphPane.XAxis.Title.FontSpec.Size = 12
        uiGraph1.GraphPane.XAxis.Title.FontSpec.IsBold = False

        uiGraph2.GraphPane.IsFontsScaled = False
        uiGraph2.GraphPane.XAxis.Scale.FontSpec.Size = 12
        uiGraph2.GraphPane.YAxis.Scale.FontSpec.Size = 12
        uiGraph2.GraphPane.XAxis.Title.FontSpec.Size = 12
        uiGraph2.GraphPane.XAxis.Title.FontSpec.IsBold = False

        uiGraph3.GraphPane.IsFontsScaled = False
        uiGraph3.GraphPane.XAxis.Scale.FontSpec.Size = 12
        uiGraph3.GraphPane.YAxis.Scale.FontSpec.Size = 12
        uiGraph3.GraphPane.XAxis.Title.FontSpec.Size = 12
        uiGraph3.GraphPane.XAxis.Title.FontSpec.IsBold = False

        uiGraph4.GraphPane.IsFontsScaled = False
        uiGraph4.GraphPane.XAxis.Scale.FontSpec.Size = 12
        uiGraph4.GraphPane.YAxis.Scale.FontSpec.Size = 12
        uiGraph4.GraphPane.XAxis.Title.FontSpec.Size = 12
        uiGraph4.GraphPane.XAxis.Title.FontSpec.IsBold = False


        ' Set the titles and axis labels
        uiGraph1.GraphPane.Title.IsVisible = False
        uiGraph1.GraphPane.XAxis.Title.Text = MLString.ml_string(1666, "Points (16.667ms between points)")
        uiGraph1.GraphPane.YAxis.Title.IsVisible = False

        ' Show the x axis grid
        uiGraph1.GraphPane.XAxis.MajorGrid.IsVisible = True
        uiGraph1.GraphPane.YAxis.MajorGrid.IsVisible = True
        ' A minor tic size of 0 hides the minor X ticks, leaving only the major grid lines.
        uiGraph1.GraphPane.XAxis.MinorTic.Size = 0

        ' Set the titles and axis labels
        uiGraph2.GraphPane.Title.IsVisible = False
        uiGraph2.GraphPane.XAxis.Title.Text = MLString.ml_string(1666, "Points (16.667ms between points)")
        uiGraph2.GraphPane.YAxis.Title.IsVisible = False
        ' Show the x axis grid
        uiGraph2.GraphPane.XAxis.MajorGrid.IsVisible = True
        uiGraph2.GraphPane.YAxis.MajorGrid.IsVisible = True
        uiGraph2.GraphPane.XAxis.MinorTic.Size = 0

        ' Set the titles and axis labels
        uiGraph3.GraphPane.Title.IsVisible = False
        uiGraph3.GraphPane.XAxis.Title.IsVisible = False
        uiGraph3.GraphPane.YAxis.Title.IsVisible = False
        ' Show the x axis grid
        uiGraph3.GraphPane.XAxis.MajorGrid.IsVisible = True
        uiGraph3.GraphPane.YAxis.MajorGrid.IsVisible = True
        uiGraph3.GraphPane.XAxis.MinorTic.Size = 0

        ' Set the titles and axis labels
        uiGraph4.GraphPane.Title.IsVisible = False
        uiGraph4.GraphPane.XAxis.Title.IsVisible = False
        uiGraph4.GraphPane.YAxis.Title.IsVisible = False
        ' Show the x axis grid
        uiGraph4.GraphPane.XAxis.MajorGrid.IsVisible = True
        uiGraph4.GraphPane.YAxis.MajorGrid.IsVisible = True
        uiGraph4.GraphPane.XAxis.MinorTic.Size = 0

    End Sub
    ''' <summary>
    ''' Loads a file written by SaveGraphFile into graphs 1 and 2. Any failure while opening,
    ''' deserializing or casting shows one "not a valid file" message, and no chart state changes.
    ''' The formatter consults AppSerializationBinder for the types named in the stream.
    ''' </summary>
    Private Sub OpenGraphFile()
        Dim GraphFile As OpenFileDialog
        Dim bf As BinaryFormatter
        Dim FS As FileStream
        Dim Ok As Boolean
        Dim Obj As Object
        Dim GC As RTMGraphCollection
        Dim ex As Exception
        Dim CurGraph As RTMGraph
        Dim gp, gp2 As ZedGraph.PointPair
        Dim i As Integer

        GraphFile = New OpenFileDialog()
        GC = New RTMGraphCollection()
        GraphFile.Filter = MLString.ml_string(1667, "DECS400 Graph Files (*.dg4)|*.dg4")
        GraphFile.FilterIndex = 1
        GraphFile.RestoreDirectory = True
        GraphFile.Title = MLString.ml_string(1668, "Open Graph File...")

        Select Case GraphFile.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                Ok = True
                Try

                    ' The binder must be set before Deserialize, because the formatter asks it to
                    ' resolve each type as it reads the stream.
                    bf = New BinaryFormatter() With {.Binder = New AppSerializationBinder()}
                    FS = New FileStream(GraphFile.FileName, FileMode.Open, FileAccess.Read)
                    Obj = bf.Deserialize(FS)
                    ' A file holding any other root type fails this cast. It is caught below like
                    ' a corrupt file.
                    GC = CType(Obj, RTMGraphCollection)

                    Ok = True

                Catch ex
                    Ok = False
                    MessageBox.Show(AppObjects.AppUtils.Substitute(MLString.ml_string(1897, "%0 is not a valid Decs 400 Analysis Graph File."), GraphFile.FileName), MLString.ml_string(1669, "Graph File Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    bf = Nothing
                    ' FS is still Nothing when the FileStream constructor itself threw, so Close
                    ' is guarded.
                    If FS IsNot Nothing Then FS.Close()
                    FS = Nothing
                End Try

                ' Runs only after a successful load. It reads entries 0 and 1 of the collection,
                ' so the file must contain at least two graphs, as SaveGraphFile writes.
                If Ok Then

                    'Clear points
                    For i = 0 To 3
                        ' All four display and collected lists are emptied before loading. Graphs
                        ' 3 and 4 therefore end up empty, and no earlier run's points mix with the
                        ' file's points.
                        _GraphPoints(i).Clear()
                        _CollectedGraphPoints(i).Clear()
                    Next

                    'Graph 1
                    CurGraph = GC(0)
                    ' The loaded points go only into the collected (unfiltered) list. The display
                    ' list for graph 1 stays empty in this method.
                    For i = 0 To CurGraph.Points.Count - 1
                        gp = New ZedGraph.PointPair
                        gp.X = CurGraph.Points(i).GraphXPoint
                        gp.Y = CurGraph.Points(i).GraphYPoint
                        _CollectedGraphPoints(0).Add(gp)
                    Next

                    'Go through all of these since this is an Options Dialog
                    With AppObjects.AppUtils.AppSettingsUtils
                        ' Writes the saved parameter, Y limits and filter back into graph 1's
                        ' controls, in the reverse of GetGraph.
                        .SetCurrent(uiGraph1Parameter, CurGraph.Parameter)
                        .SetCurrent(uiGraph1YMax, CurGraph.Ymax)
                        .SetCurrent(uiGraph1YMin, CurGraph.Ymin)
                        .SetCurrent(uiGraph1Filter, CurGraph.Filter)
                    End With

                    'Graph 2
                    CurGraph = GC(1)
                    For i = 0 To CurGraph.Points.Count - 1
                        gp2 = New ZedGraph.PointPair
                        gp2.X = CurGraph.Points(i).GraphXPoint
                        gp2.Y = CurGraph.Points(i).GraphYPoint
                        _CollectedGraphPoints(1).Add(gp2)
                    Next
                    'Go through all of these since this is an Options Dialog
                    With AppObjects.AppUtils.AppSettingsUtils
                        .SetCurrent(uiGraph2Parameter, CurGraph.Parameter)
                        .SetCurrent(uiGraph2YMax, CurGraph.Ymax)
                        .SetCurrent(uiGraph2YMin, CurGraph.Ymin)
                        .SetCurrent(uiGraph2Filter, CurGraph.Filter)
                    End With


                    ' The refresh task's pause flag is cleared before UpdateGraph redraws from the
                    ' loaded data.
                    _RefreshThread.PauseTask = False
                    UpdateGraph()

                End If
        End Select

        GC = Nothing

    End Sub
    ''' <summary>
    ''' Consumes one batch of twelve values: even indices feed graph 1 and odd indices feed graph 2,
    ''' so each call adds six samples to each graph. The raw value goes to the collected list, and
    ''' the ApplyFilterTC result goes to the display list at the same _PointIndex. The display lists
    ''' are then trimmed to the window, the X axis is scrolled and the curves are redrawn. Any
    ''' exception ends the pass silently.
    ''' </summary>
    Private Sub PlotDataRoutine(ByVal Parameters() As Single)
        Dim Input, Input2 As Single
        Dim Index As Integer
        Dim NumPoints As Integer

        Dim Min, Max As String
        Dim i, j, x, y As Integer


        'This is the actual screen write thread. 
        'Start monitor will poll the monitor continuosly.
        If _PointIndex = 0 Then _GraphDataInfo.ResetPrevValues()
        ' The empty Catch means a short Parameters array or an empty display list only skips the
        ' rest of this pass.
        Try

            'Check for a time change by the operator.  If so then dump all points
            'Otherwise there will be gaps in the chart

            If _TimeDivChange Then

                'Get the number of points in the chart
                _GraphDataInfo.DataPointsInChart = GetNumberOfPointsInChart()

                'Clear the queues
                For j = 0 To 3
                    ' Only the display lists are cleared on a time-division change. The collected
                    ' lists keep every sample, so a saved file still holds the whole run.
                    _GraphPoints(j).Clear()
                Next

                ' Clearing the flag makes the window size and list clearing happen only on the
                ' first pass after a change.
                _TimeDivChange = False

            End If

            'Don't exceed 1800 points.  Use it to set the min-max when scrolling.
            'Keep error trapping from exceeding the capacity of the graph array
            If _GraphDataInfo.DataPointsInChart <= 1800 Then
                ' The display lists are capped at 1800 points. For example, a 2000-point window
                ' still keeps only the latest 1800.
                NumPoints = _GraphDataInfo.DataPointsInChart
            Else
                NumPoints = 1800
            End If

            ' With a window of at least _THREAD_REFRESH_RATE points, DrawCurves alternates, so
            ' curves are rebuilt on every other pass. Smaller windows redraw on every pass.
            If _GraphDataInfo.DataPointsInChart >= _THREAD_REFRESH_RATE Then
                DrawCurves = Not DrawCurves
            Else
                DrawCurves = True
            End If

            'Check data
            x = 0
            ' The zero counters restart on each call, so the _NoSpike flags consider only zeros
            ' within this batch of six samples. A batch with no zero leaves a flag at its previous
            ' value.
            y = 0

            'Add the points (AC2 and AC4) to the array then plot
            For Index = 0 To 5

                If Parameters(Index * 2) = 0 Then
                    ' A flag turns true only on the third zero in the batch. For samples 0, 5, 0,
                    ' 0, x reaches 3 at the fourth sample and _NoSpike1 becomes True. The first
                    ' and second zeros set it back to False.
                    x += 1
                    If x >= 3 Then
                        _NoSpike1 = True
                    Else
                        _NoSpike1 = False
                    End If
                End If

                If Parameters((Index * 2) + 1) = 0 Then
                    y += 1
                    If y >= 3 Then
                        _NoSpike2 = True
                    Else
                        _NoSpike2 = False
                    End If
                End If

                ' The second argument selects which graph's filter state ApplyFilterTC uses: 1 for
                ' graph 1 and 2 for graph 2.
                Input = ApplyFilterTC(Parameters(Index * 2), 1)
                Input2 = ApplyFilterTC(Parameters((Index * 2) + 1), 2)

                'Save the actual values for the Save File function
                'Store Slip, Terminal Voltage, and/or field voltage to _collectedgraphpoints queue
                _CollectedGraphPoints(0).Add(_PointIndex, Parameters(Index * 2))
                ' The unfiltered value is stored here, so a saved file never contains the display
                ' filter's output.
                _CollectedGraphPoints(1).Add(_PointIndex, Parameters((Index * 2) + 1))


                'Store Slip, Terminal Voltage, and/or field voltage to _GraphPoints 
                _GraphPoints(0).Add(_PointIndex, Input)
                _GraphPoints(1).Add(_PointIndex, Input2)

                ' One index step per sample keeps graphs 1 and 2 aligned on the same X values.
                _PointIndex += 1

            Next

            ' SetText is used because this routine may run off the UI thread.
            SetText(lblCount, _PointIndex.ToString())
            SetText(lblError, _GraphDataInfo.DataErrors.ToString())

            'If this is a time div change then dump all existing points.  We want a clean baseline to work with.
            'Therefore trim the array here as the operator scrolls by the visible points in the chart.
            'We only have a window of _GraphDataInfo.DataPointsInChart.
            'NumPoints can get trimmed from the TimeDivisions
            If _GraphPoints(0).Count > NumPoints Then

                ' Removes points from the front, dropping the oldest first. Both lists are trimmed
                ' by graph 1's count, which stays equal to graph 2's because each sample adds one
                ' point to each.
                While _GraphPoints(0).Count > NumPoints

                    'Trim the queues
                    _GraphPoints(0).RemoveAt(0)
                    _GraphPoints(1).RemoveAt(0)

                End While

            End If

            ' Once more points exist than the window holds, the axis shows the latest window. At
            ' _PointIndex 1000 with a 250-point window, X spans 750 to 1000.
            If (_PointIndex - _GraphDataInfo.DataPointsInChart) > 0 Then
                uiGraph1.GraphPane.XAxis.Scale.Min = _PointIndex - _GraphDataInfo.DataPointsInChart
                uiGraph1.GraphPane.XAxis.Scale.Max = _PointIndex

                uiGraph2.GraphPane.XAxis.Scale.Min = _PointIndex - _GraphDataInfo.DataPointsInChart
                uiGraph2.GraphPane.XAxis.Scale.Max = _PointIndex

            Else
                ' Until the window fills, the axis is fixed from 0 to the window width, so points
                ' grow from the left edge.
                uiGraph1.GraphPane.XAxis.Scale.Min = 0
                uiGraph1.GraphPane.XAxis.Scale.Max = _GraphDataInfo.DataPointsInChart
                uiGraph2.GraphPane.XAxis.Scale.Min = 0
                uiGraph2.GraphPane.XAxis.Scale.Max = _GraphDataInfo.DataPointsInChart
            End If

            'Plot every Xtrenedpoints or so!
            If DrawCurves Then

                ' The curves are rebuilt from the current display lists each time, rather than
                ' appended to.
                uiGraph1.GraphPane.CurveList.Clear()
                uiGraph2.GraphPane.CurveList.Clear()

                uiGraph1.AxisChange()
                uiGraph2.AxisChange()

                uiGraph1.GraphPane.AddCurve("", _GraphPoints(0), Color.Blue, SymbolType.Default)
                uiGraph2.GraphPane.AddCurve("", _GraphPoints(1), Color.Blue, SymbolType.Default)

                ' Min holds the newest filtered value of graph 1, and Max the newest of graph 2.
                ' The index for graph 2 uses graph 1's count, which is valid because the counts
                ' match.
                Min = Format(_GraphPoints(0)(_GraphPoints(0).Count - 1).Y, "0.000")
                Max = Format(_GraphPoints(1)(_GraphPoints(0).Count - 1).Y, "0.000")
                ' Write to the screen
                SetText(uiGraph1Yvalue, Min)
                SetText(uiGraph2Yvalue, Max)

                ' Invalidate only schedules a repaint of each chart.
                uiGraph1.Invalidate()
                uiGraph2.Invalidate()

            End If


        Catch Ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' When called from a thread other than the label's creator, it re-runs itself on the UI thread
    ''' through Invoke. Invoke blocks until the label has been updated.
    ''' </summary>
    Public Sub SetText(ByRef ctl As System.Windows.Forms.Label, ByVal txt As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.

        If ctl.InvokeRequired Then

            Dim d As New SetTextCallback(AddressOf SetText)
            ctl.Invoke(d, New Object() {ctl, txt})

        Else
            ctl.Text = txt
        End If
    End Sub

    ''' <summary>
    ''' Chooses the chart from the sender's name ("Graph1" to "Graph4"). A name with none of these
    ''' leaves GraphNdx at 0, which the Case Else sends to graph 4. A name containing "Min" edits
    ''' the minimum, and any other name edits the maximum.
    ''' </summary>
    Private Sub ProcessGraphMinMax(ByVal Sender As TextBox)
        Dim GraphNdx As Integer
        Dim i As Integer
        Dim Temp As Single

        If InStr(Sender.Name, "Graph1") Then GraphNdx = 1
        If InStr(Sender.Name, "Graph2") Then GraphNdx = 2
        If InStr(Sender.Name, "Graph3") Then GraphNdx = 3
        If InStr(Sender.Name, "Graph4") Then GraphNdx = 4


        Dim Min, Max As Single
        Dim GraphMaxTextBox As TextBox
        Dim GraphMinTextBox As TextBox
        Dim Result As String
        Dim GraphControl As ZedGraph.ZedGraphControl

        If InStr(Sender.Name, "Min") Then Result = "MIN" Else Result = "MAX"

        'Get the appropriate grid
        Select Case GraphNdx
            Case 1
                GraphControl = uiGraph1
                GraphMinTextBox = uiGraph1YMin
                GraphMaxTextBox = uiGraph1YMax
            Case 2
                GraphControl = uiGraph2
                GraphMinTextBox = uiGraph2YMin
                GraphMaxTextBox = uiGraph2YMax
            Case 3
                GraphControl = uiGraph3
                GraphMinTextBox = uiGraph3YMin
                GraphMaxTextBox = uiGraph3YMax
            Case Else
                GraphControl = uiGraph4
                GraphMinTextBox = uiGraph4YMin
                GraphMaxTextBox = uiGraph4YMax
        End Select

        'Try and set the min/max of the graph
        If Not IsNumeric(GraphMinTextBox.Text) Then GraphMinTextBox.Text = "0"
        ' A non-numeric entry in either box is reset to "0" before parsing, so CType below always
        ' receives a number.
        If Not IsNumeric(GraphMaxTextBox.Text) Then GraphMaxTextBox.Text = "0"

        Min = CType(GraphMinTextBox.Text, Single)
        Max = CType(GraphMaxTextBox.Text, Single)

        'Set the Yaxis scale
        If Min < Max Then
            ' Only the edited bound is applied, and only when min is strictly less than max.
            ' Entering 5 in both boxes shows the error, and a box reset to 0 can also trigger it.
            If Result = "MIN" Then
                GraphControl.GraphPane.YAxis.Scale.Min = Min
            Else
                GraphControl.GraphPane.YAxis.Scale.Max = Max
            End If
        Else
            'Error
            Sender.SelectAll()
            ' The invalid entry is selected and refocused, so the operator can retype it at once.
            Sender.Focus()
            If Result = "MIN" Then
                MsgBox(MLString.ml_string(1678, "The Minimum Graph value must be less than the Maximum Graph value."), MsgBoxStyle.Exclamation, MLString.ml_string(1679, "Minimum Value Error"))
            Else
                MsgBox(MLString.ml_string(1680, "The Maximum Graph value must be greater than the Minimum Graph value."), MsgBoxStyle.Exclamation, MLString.ml_string(1681, "Maximum Value Error"))
            End If
        End If

        ' Runs whether or not the new value was accepted, so the chart always repaints.
        GraphControl.AxisChange()
        GraphControl.Invalidate()

    End Sub

    ''' <summary>
    ''' Turns a time constant of 0 to 30 into the graph's two filter coefficients. Values outside
    ''' that range leave the coefficients unchanged, although the text box keeps the entered value.
    ''' </summary>
    Private Sub ProcessGraphFilter(ByVal Sender As TextBox)
        Dim GraphNdx As Integer
        Dim xTau As Single

        If InStr(Sender.Name, "Graph1") Then GraphNdx = 1
        If InStr(Sender.Name, "Graph2") Then GraphNdx = 2
        If InStr(Sender.Name, "Graph3") Then GraphNdx = 3
        If InStr(Sender.Name, "Graph4") Then GraphNdx = 4

        If Not IsNumeric(Sender.Text.ToString()) Then Sender.Text = "0"

        xTau = CType(Sender.Text.ToString(), Single)
        If xTau >= 0 And xTau <= 30 Then
            If xTau = 0 Then
                ' A zero time constant sets the coefficients to 1 and 0.
                _GraphDataInfo.FilterTimeConstants2(GraphNdx - 1) = 1.0
                _GraphDataInfo.FilterTimeConstants1(GraphNdx - 1) = 0
            Else
                ' The second coefficient is 1/(2π*xTau) and the first is one minus it. xTau = 1
                ' gives about 0.159 and 0.841.
                _GraphDataInfo.FilterTimeConstants2(GraphNdx - 1) = CType(1.0 / (xTau) / (2.0 * Math.PI), Single)
                _GraphDataInfo.FilterTimeConstants1(GraphNdx - 1) = CType(1 - _GraphDataInfo.FilterTimeConstants2(GraphNdx - 1), Single)
            End If
        End If

    End Sub

    ''' <summary>
    ''' StartTest resets the charts and sends the device commands for whichever of TRForm or FRForm
    ''' is open. It then switches to monitor mode unless a frequency-response test is running. Any
    ''' other status leaves monitor mode, escapes and resets the device, and redraws the final
    ''' display points.
    ''' </summary>
    Private Sub ProcessStartButton(ByVal Status As RTMTestStatusEnum)
        Dim strResponse As String = ""

        If Status = RTMTestStatusEnum.StartTest Then
            btnStart.Caption = MLString.ml_string(1659, "Stop")
            btnScrollGraph.Enabled = False
            'Stop all other stuff:
            If XAxisForm IsNot Nothing Then XAxisForm.Visible = False

            'Clear the arrays.. new start.
            ClearGraphs()
            uiTimePerDiv.Focus()

            ' Select Case True takes the first matching branch, so TRForm wins when both forms
            ' exist.
            Select Case True
                Case TRForm IsNot Nothing
                    TRForm.StartButtonText = MLString.ml_string(1659, "Stop")
                    strResponse = _Communications.SendCommand("edit systest 2=100")
                    Thread.Sleep(100)
                    strResponse = _Communications.SendCommand("edit systest 1=100")
                    Thread.Sleep(100)
                Case FRForm IsNot Nothing
                    FRForm.StartButtonText = MLString.ml_string(1659, "Stop")
                    _Communications.SendCommand("edit systest 59=0")
                    strResponse = _Communications.SendCommand("edit systest 2=200")
                    Thread.Sleep(100)  'Need to wait for the DECS to clear the SYSTTEST response
                    ' The test number is set to -999 just before DoFrequencyResponseTest is
                    ' called.
                    _CurrentFRTestNumber = -999
                    DoFrequencyResponseTest()
                Case Else
                    strResponse = _Communications.SendCommand("edit systest 2=0")
            End Select

            If FRForm Is Nothing Then
                _Communications.CommMode = RTMComms.RTMCommMode.RTMMonitor
                ' Monitor mode and the "R-A=EN" request are skipped for frequency-response tests.
                AppObjects.AppUtils.Comm.SendCommandGetResponse("R-A=EN", strResponse, ">", False, 0, -1, False, True)
            End If

        Else
            ' The stop sequence sleeps for more than 800 ms in total, so the wait cursor covers
            ' the blocked period.
            Me.Cursor = Cursors.WaitCursor

            _Communications.CommMode = RTMComms.RTMCommMode.Standard
            If TRForm IsNot Nothing Then
                btnStart.Caption = MLString.ml_string(2205, "Start")
                TRForm.StartButtonText = MLString.ml_string(2206, "Start")
            ElseIf FRForm IsNot Nothing Then
                btnStart.Caption = MLString.ml_string(2205, "Start")
                FRForm.StartButtonText = MLString.ml_string(2207, "Start")
                ' The frequency-response timer is stopped only when FRForm is open.
                FRTestTimer.Enabled = False
            Else
                btnStart.Caption = MLString.ml_string(2205, "Start")
            End If

            ' Sends ESC (&H1B) twice, each time waiting for a '>' prompt, before the pause and the
            ' test-reset commands.
            AppObjects.AppUtils.Comm.SendCommandGetResponse(Chr(&H1B), strResponse, ">", False, 0, -1, False, True)
            AppObjects.AppUtils.Comm.SendCommandGetResponse(Chr(&H1B), strResponse, ">", False, 0, -1, False, True)
            Thread.Sleep(500)

            'Uncorrected.
            strResponse = _Communications.SendCommand(vbCrLf)
            Thread.Sleep(100)
            ' Resets both systest settings in turn, with a 100 ms pause after each command.
            strResponse = _Communications.SendCommand("edit systest 2=0")
            Thread.Sleep(100)
            strResponse = _Communications.SendCommand("edit systest 1=0")
            Thread.Sleep(100)

            'Redraw
            'Without clearing out the original collected points, this prevents us from doing more than 
            'one UFR test.
            Dim XaxisMin As Double = uiGraph1.GraphPane.XAxis.Scale.Min 'Save the x axis.
            uiGraph1.GraphPane.CurveList.Clear()
            uiGraph2.GraphPane.CurveList.Clear()

            ' Both charts get graph 1's X minimum, read before the curves were cleared.
            uiGraph1.GraphPane.XAxis.Scale.Min = XaxisMin
            uiGraph2.GraphPane.XAxis.Scale.Min = XaxisMin
            uiGraph1.AxisChange()
            uiGraph2.AxisChange()

            ' The curves are rebuilt from the trimmed, filtered display lists, not from the
            ' collected points.
            uiGraph1.GraphPane.AddCurve("", _GraphPoints(0), Color.Blue, SymbolType.Default)
            uiGraph2.GraphPane.AddCurve("", _GraphPoints(1), Color.Blue, SymbolType.Default)


            uiGraph1.Invalidate()
            uiGraph2.Invalidate()
            btnScrollGraph.Enabled = True


            ' Assumes XAxisForm exists whenever the scroll button is checked. The scrolling form
            ' is shown only after the graph has been redrawn and scrolling re-enabled.
            If btnScrollGraph.Checked Then
                XAxisForm.Visible = True
                SetupScrollingForm()
            End If

            Me.Cursor = Cursors.Default

        End If

    End Sub
#End Region


End Class
