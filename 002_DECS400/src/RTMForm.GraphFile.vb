Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports ZedGraph

Partial Public Class RTMForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whether PlotDataRoutine redraws the curves on this pass. While the chart holds at least
    ''' _THREAD_REFRESH_RATE points it flips on every pass, so the curves are redrawn every other
    ''' pass.
    ''' </summary>
    Private DrawCurves As Boolean

    ''' <summary>
    ''' Saves graphs 1 and 2 to a graph file (*.dg4) that OpenGraphFile reads back: for each graph
    ''' its collected (unfiltered) points and its parameter, Y limits and filter settings.
    ''' </summary>
    Private Sub SaveGraphFile()
        Dim GraphFile As New SaveFileDialog()
        GraphFile.Filter = MLString.ml_string(1667, "DECS400 Graph Files (*.dg4)|*.dg4")
        GraphFile.FilterIndex = 1
        GraphFile.RestoreDirectory = True
        GraphFile.Title = MLString.ml_string(1745, "Save Graph File")
        If GraphFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim GC As New RTMGraphCollection()
        GC.Add(GetGraph(_CollectedGraphPoints(0), uiGraph1Parameter, uiGraph1YMax, uiGraph1YMin, uiGraph1Filter))
        GC.Add(GetGraph(_CollectedGraphPoints(1), uiGraph2Parameter, uiGraph2YMax, uiGraph2YMin, uiGraph2Filter))

        Try
            Using FS As New FileStream(GraphFile.FileName, FileMode.Create)
                Dim bf As New BinaryFormatter()
                bf.Serialize(FS, GC)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, MLString.ml_string(1669, "Graph File Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetGraph(ByVal points As PointPairList, ByVal parameter As Control, ByVal yMax As Control, ByVal yMin As Control, ByVal filter As Control) As RTMGraph
        Dim graph As New RTMGraph()
        If points IsNot Nothing Then
            For Each point As PointPair In points
                Dim pair As New RTMGraphPointPairs()
                pair.GraphXPoint = point.X
                pair.GraphYPoint = point.Y
                graph.Points.Add(pair)
            Next
        End If
        With AppObjects.AppUtils.AppSettingsUtils
            graph.Parameter = .GetCurrent(parameter)
            graph.Ymax = .GetCurrent(yMax)
            graph.Ymin = .GetCurrent(yMin)
            graph.Filter = .GetCurrent(filter)
        End With
        Return graph
    End Function

End Class
