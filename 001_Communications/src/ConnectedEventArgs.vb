''' <summary>
'''   Contains the information sent to the calling application when a change in connection status occurs.
''' </summary>
''' <remarks></remarks>
Public Class ConnectedEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Until set, Description is Nothing, while StatusCode and ConnectionID are 0. Nothing here
    ''' checks the values given.
    ''' </summary>
    Private _description As String
    Public Property Description() As String
        Set(ByVal value As String)
            _description = value

        End Set
        Get
            Return _description
        End Get
    End Property

    Private _statusCode As Integer
    Public Property StatusCode() As Integer
        Set(ByVal value As Integer)
            _statusCode = value

        End Set
        Get
            Return _statusCode
        End Get
    End Property

    Private _connectionID As Integer
    Public Property ConnectionID() As Integer
        Set(ByVal value As Integer)
            _connectionID = value

        End Set
        Get
            Return _connectionID
        End Get
    End Property

End Class
