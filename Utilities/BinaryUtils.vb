Imports System.Text

Namespace Basler.Utilities

    ''' <summary>
    ''' Conversions between strings and the bytes sent to and received from the devices.
    ''' </summary>
    Public NotInheritable Class BinaryUtils

        Private Sub New()
        End Sub

        ''' <summary>Each character of the text as one byte (ASCII).</summary>
        Public Shared Function AsciiToByteArray(ByVal text As String) As Byte()
            If text Is Nothing Then Return New Byte() {}
            Return Encoding.ASCII.GetBytes(text)
        End Function

        ''' <summary>Each byte as one character (ASCII).</summary>
        Public Shared Function ByteArrayToAscii(ByVal bytes() As Byte) As String
            If bytes Is Nothing Then Return ""
            Return Encoding.ASCII.GetString(bytes)
        End Function

        ''' <summary>
        ''' Each byte as two upper-case hex digits, e.g. {&amp;H3E} gives "3E". With separate the
        ''' pairs are divided by a space, else they follow each other.
        ''' </summary>
        Public Shared Function ByteArrayToHex(ByVal bytes() As Byte, ByVal separate As Boolean) As String
            If bytes Is Nothing Then Return ""
            Dim sb As New StringBuilder(bytes.Length * 3)
            For i As Integer = 0 To bytes.Length - 1
                If separate AndAlso i > 0 Then sb.Append(" "c)
                sb.Append(bytes(i).ToString("X2"))
            Next
            Return sb.ToString()
        End Function

    End Class

End Namespace
