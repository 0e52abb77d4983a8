' Holds the trend chart settings for one chart as a nested class of the partial UserSettings
' container. Its three format strings are public fields, and the chart values are private fields
' behind plain properties. Each setter stores its value with no checks or side effects.
Partial Public Class UserSettings
    ''' <summary>
    ''' Trend Control Settings 
    ''' </summary>
    ''' <remarks></remarks>
    Public Class RTMSettings
        Inherits vbUserSettings.UserSettingsBase

        ''' <summary>
        ''' The "#0.00" pattern always prints at least one integer digit and exactly two decimals,
        ''' so a bias of 0.5 is shown as "0.50" and 3 as "3.00".
        ''' </summary>
        Public BIAS_FORMAT As String = "#0.00"
        Public YAXISMIN_FORMAT As String = "#0.00"
        Public YAXISMAX_FORMAT As String = "#0.00"

        ''' <summary>
        ''' Calls the base constructor with no argument, so the storage choice is left to the base
        ''' class.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Passes the caller's storage option straight to the base class without change.
        ''' </summary>
        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' Holds 0 until it is assigned, like every numeric field in this class.
        ''' </summary>
        Private _tag As Integer
        Public Property Tag() As Integer
            Get
                Return _tag
            End Get
            Set(ByVal value As Integer)
                _tag = value
            End Set
        End Property

        Private _hideGraph As Boolean
        Public Property HideGraph() As Boolean
            Get
                Return _hideGraph
            End Get
            Set(ByVal value As Boolean)
                _hideGraph = value
            End Set
        End Property

        Private _parameter As Integer
        Public Property Parameter() As Integer
            Get
                Return _parameter
            End Get
            Set(ByVal value As Integer)
                _parameter = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts any value, and nothing in this class keeps YAxisMin below YAxisMax.
        ''' Code that draws the axis must order the two limits itself.
        ''' </summary>
        Private _yAxisMin As Double
        Public Property YAxisMin() As Double
            Get
                Return _yAxisMin
            End Get
            Set(ByVal value As Double)
                _yAxisMin = value
            End Set
        End Property

        Private _yAxisMax As Double
        Public Property YAxisMax() As Double
            Get
                Return _yAxisMax
            End Get
            Set(ByVal value As Double)
                _yAxisMax = value
            End Set
        End Property

        Private _bias As Double
        Public Property Bias() As Double
            Get
                Return _bias
            End Get
            Set(ByVal value As Double)
                _bias = value
            End Set
        End Property

        Private _timeDiv As Integer
        Public Property TimeDiv() As Integer
            Get
                Return _timeDiv
            End Get
            Set(ByVal value As Integer)
                _timeDiv = value
            End Set
        End Property

    End Class
End Class
