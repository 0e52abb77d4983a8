Option Explicit On

''' <summary>
''' This is a small tool window that picks the graph's left-most point and reports it through
''' XAxisChange.
''' </summary>
Public Class GraphXAxisScroll

  Private _currentLeftPoint As Integer
  Public Event FormClosing()
  Public Event XAxisChange(ByVal NewXAxisValue As Integer)

  Public Sub New()
    InitializeComponent()
  End Sub

  Public ReadOnly Property CurrentLeftPoint() As Integer
    Get
      Return _currentLeftPoint
    End Get
  End Property

  Private Sub GraphXAxisScroll_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    RaiseEvent FormClosing()
  End Sub

  ''' <summary>Setup scrolling control where LowPointNumber and HighPointNumber define the range as if all points were permanently recorded
  ''' and NumberOfPointsInGraph defines the number of points in the graph simultaneously (which has up to a max number of points)</summary>
  Public Sub SetupScrolling(ByVal LowPointNumber As Integer, _
            ByVal HighPointNumber As Integer, ByVal NumberOfPointsInGraph As Integer, ByVal CurrentLeftXPoint As Integer)
    ' For example, with points 1 to 2000 and 400 shown, the left point can be 1 to 1600. With 300
    ' points and 400 shown, the top of the range is clamped to 1.
    Dim Temp As Integer
    'Example
    '1-400, 400 pts displayed - left-most point can be anywhere from LowPointNumber to
    'High - NumberOfPointsInGraph

    'Calculate the highest value that the left most point can be displayed
    Temp = HighPointNumber - NumberOfPointsInGraph
    'Make sure that value is not less then the lowest point number
    If Temp < LowPointNumber Then Temp = LowPointNumber
    uiRange.Text = Format(LowPointNumber, "####0") & " - " & Format(Temp, "####0")
    uiXAxisLeftPoint.Minimum = LowPointNumber
    uiXAxisLeftPoint.Maximum = Temp
    If CurrentLeftXPoint < LowPointNumber Then CurrentLeftXPoint = LowPointNumber
    If CurrentLeftXPoint > Temp Then CurrentLeftXPoint = Temp
    uiXAxisLeftPoint.Text = Format(CurrentLeftXPoint, "####0")
    ' The text is converted to Integer on assignment.
    Me._currentLeftPoint = uiXAxisLeftPoint.Text
  End Sub


  Private Sub uiXAxisLeftPoint_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiXAxisLeftPoint.ValueChanged
    ' Value always lies between Minimum and Maximum, which SetupScrolling sets.
    Me._currentLeftPoint = CInt(uiXAxisLeftPoint.Value)
    RaiseEvent XAxisChange(Me._currentLeftPoint)

  End Sub

End Class
