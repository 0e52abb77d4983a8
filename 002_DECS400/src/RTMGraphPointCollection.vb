' Serializable holders for graph data. RTMGraphPointPairs holds one X/Y point, and
' RTMGraphPointCollection is a typed list of those points built on CollectionBase. RTMGraph
' bundles a point collection with a parameter name and Y limits and a filter kept as text, and
' RTMGraphCollection is a typed list of RTMGraph. Typed reads go through each list's default Item
' property, which casts the stored object back.
Option Explicit On

<Serializable()> _
Public Class RTMGraphPointPairs


#Region " Class Member Declarations"

    Private _graphXPoint As Double
    Private _graphYPoint As Double

#End Region

#Region " Properties"

    Public Property GraphXPoint() As Double
        Get
            Return _graphXPoint
        End Get
        Set(ByVal Value As Double)
            _graphXPoint = Value
        End Set
    End Property
    Public Property GraphYPoint() As Double
        Get
            Return _graphYPoint
        End Get
        Set(ByVal Value As Double)
            _graphYPoint = Value
        End Set
    End Property

#End Region

End Class
<Serializable()> _
Public Class RTMGraphPointCollection
    Inherits CollectionBase

#Region " Default Property"

    ''' <summary>
    ''' Zero-based index into the inner ArrayList; an out-of-range index throws
    ''' ArgumentOutOfRangeException. The setter writes straight to InnerList, so CollectionBase's
    ''' OnSet and OnValidate hooks are not called.
    ''' </summary>
    Default Public Property Item(ByVal Index As Integer) As RTMGraphPointPairs
        Get
            Return CType(InnerList.Item(Index), RTMGraphPointPairs)
        End Get
        Set(ByVal Value As RTMGraphPointPairs)
            InnerList.Item(Index) = Value
        End Set
    End Property

#End Region


#Region " Add Methods"

    Public Sub Add(ByVal GraphPoints As RTMGraphPointPairs)
        InnerList.Add(GraphPoints)
    End Sub
    ''' <summary>
    ''' The Single arguments widen to Double, so 0.1F is stored as 0.10000000149011612, not 0.1.
    ''' </summary>
    Public Sub Add(ByVal GraphXPoint As Single, ByVal GraphYpoint As Single)
        Dim graphPoints As New RTMGraphPointPairs
        graphPoints.GraphXPoint = GraphXPoint
        graphPoints.GraphYPoint = GraphYpoint
        Add(graphPoints)
        graphPoints = Nothing
    End Sub

#End Region

End Class
''' <summary>
''' Points live in a separate RTMGraphPointCollection that starts empty for each instance. Ymax,
''' Ymin and Filter are plain strings, so parsing them into numbers is up to callers.
''' </summary>
<Serializable()> _
Public Class RTMGraph
    Inherits CollectionBase

#Region "Member Declarations"

    Private _points As New RTMGraphPointCollection

    Private _parameter As String
    Private _ymax As String
    Private _ymin As String
    Private _filter As String

#End Region

#Region "Properties"

    Public Property Points() As RTMGraphPointCollection
        Get
            ' Returns the value by assigning to the property name, which acts as the return value
            ' in Visual Basic.
            Points = _points
        End Get
        Set(ByVal Value As RTMGraphPointCollection)
            ' Stores the given collection object itself, so later changes through the caller's
            ' reference show up here.
            _points = Value
        End Set
    End Property
    Public Property Parameter() As String
        Get
            Return _parameter
        End Get
        Set(ByVal Value As String)
            _parameter = Value
        End Set
    End Property
    Public Property Ymax() As String
        Get
            Return _ymax
        End Get
        Set(ByVal Value As String)
            _ymax = Value
        End Set
    End Property
    Public Property Ymin() As String
        Get
            Return _ymin
        End Get
        Set(ByVal Value As String)
            _ymin = Value
        End Set
    End Property
    Public Property Filter() As String
        Get
            Return _filter
        End Get
        Set(ByVal Value As String)
            _filter = Value
        End Set
    End Property

#End Region

End Class
<Serializable()> _
Public Class RTMGraphCollection
    Inherits CollectionBase

#Region " Default Property"

    Default Public Property Item(ByVal Index As Integer) As RTMGraph
        Get
            Return CType(InnerList.Item(Index), RTMGraph)
        End Get
        Set(ByVal Value As RTMGraph)
            InnerList.Item(Index) = Value
        End Set
    End Property

#End Region

#Region " Add Method"

    ''' <summary>
    ''' Nothing is not rejected; the ArrayList accepts it and Item later returns Nothing for that
    ''' slot.
    ''' </summary>
    Public Sub Add(ByVal Graph As RTMGraph)
        InnerList.Add(Graph)
    End Sub

#End Region

End Class
