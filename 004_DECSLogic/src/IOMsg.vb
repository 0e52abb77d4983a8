''' <summary>
''' Builds localized status text: a fixed success message, or an error message ending with the given
''' command.
''' </summary>
Public Class IOMsg
    Public Function Good() As String
        Good = ml_string(90, "All Logic Processed Successfully")
    End Function

    Public Function Bad(Optional ByVal command As String = "") As String
        Bad = ml_string(91, "Error with Command:  ") + command
    End Function
End Class
