' Pairs a System.Drawing Image with a text description as two plain read-write properties;
' ImageDocument holds arrays of these, and no value is copied or checked.
Imports System.Drawing

Public Class CustomImage
    Private _pic As Image
    Private _description As String

    Public Property Image() As Image
        Get
            Return _pic
        End Get
        Set(ByVal Value As Image)
            _pic = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property

End Class
