''' <summary>
''' Wraps a single public Boolean field, c, in a class instance.
''' </summary>
Public Class printflag
    Public c As Boolean
End Class
