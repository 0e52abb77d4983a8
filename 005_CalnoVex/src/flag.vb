''' <summary>
''' Holds one public Boolean field, a, which starts as False.
''' </summary>
Public Class flag
    Public a As Boolean
End Class
