''' <summary>
''' Carries two flags on top of the inherited connection event data: whether the disconnect was
''' requested, and whether a message should be shown. The parameterless constructor keeps the
''' defaults of not requested and show message. The two-argument constructor sets both flags, and
''' both stay writable through their properties afterwards.
''' </summary>
Public Class DisconnectedEventArgs
    Inherits ConnectedEventArgs

#Region " Attributes "

    Private _requested As Boolean = False
    Private _showMessage As Boolean = True

#End Region

#Region " Properties "

    Public Property Requested() As Boolean
        Get
            Return _requested
        End Get

        Set(ByVal value As Boolean)
            _requested = value
        End Set
    End Property

    Public Property ShowMessage() As Boolean
        Get
            Return _showMessage
        End Get

        Set(ByVal value As Boolean)
            _showMessage = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constructor used with information.
    ''' </summary>
    Public Sub New(ByVal requested As Boolean, ByVal showMessage As Boolean)
        MyBase.New()

        _requested = requested
        _showMessage = showMessage
    End Sub

#End Region

End Class
