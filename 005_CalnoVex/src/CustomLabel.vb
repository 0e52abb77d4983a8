' A label that carries an extra text value, PrintDescription, which starts as an empty string and
' is stored and returned unchanged.
Imports System.Windows.Forms

Public Class CustomLabel
    Inherits Label

    Private _printDescription As String = ""

    Public Property PrintDescription As String
        Get
            Return _printDescription
        End Get
        Set(ByVal value As String)
            _printDescription = value
        End Set
    End Property
End Class
