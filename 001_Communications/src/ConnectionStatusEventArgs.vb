''' <summary>
'''   Contains the information sent to the calling application when a comm status event occurs.
''' </summary>
''' <remarks></remarks>
Public Class ConnectionStatusEventArgs
    Inherits ConnectedEventArgs
    ''' <summary>
    ''' Adds ConnectionEvent to the inherited fields. It is Nothing until set.
    ''' </summary>
    Private _connectionEvent As String

    Public Property ConnectionEvent() As String
        Set(ByVal value As String)
            _connectionEvent = value
        End Set
        Get
            Return _connectionEvent
        End Get
    End Property
End Class
