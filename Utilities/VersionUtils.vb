Namespace Basler.Utilities

    ''' <summary>
    ''' Formats the version numbers the devices report.
    ''' </summary>
    Public NotInheritable Class VersionUtils

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Formats a dotted version as the maker shows it: the major number as it is, every further
        ''' part with at least two digits ("1.2.3" gives "1.02.03"). The fourth (build) part is kept
        ''' only with includeBuild. Text that is not a dotted number is returned trimmed, unchanged.
        ''' </summary>
        Public Shared Function FormatVerForBasler(ByVal version As String, ByVal includeBuild As Boolean) As String
            If version Is Nothing Then Return ""
            Dim parts() As String = version.Trim().Split("."c)
            Dim count As Integer = parts.Length
            If Not includeBuild AndAlso count > 3 Then count = 3
            Dim result As New List(Of String)
            For i As Integer = 0 To count - 1
                Dim n As Integer
                If Not Integer.TryParse(parts(i).Trim(), n) Then Return version.Trim()
                result.Add(If(i = 0, n.ToString(), n.ToString("00")))
            Next
            Return String.Join(".", result.ToArray())
        End Function

    End Class

End Namespace
