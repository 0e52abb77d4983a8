Imports System.IO
Imports System.Reflection

Namespace Basler.Utilities

    ''' <summary>
    ''' The maker's icons and logos, embedded in this library under their file names
    ''' (Resources/ folder).
    ''' </summary>
    Public NotInheritable Class ResourceUtilities

        Private Sub New()
        End Sub

        ''' <summary>The embedded icon of that file name, e.g. "BaslerIcon_2013.ico".</summary>
        Public Shared Function GetEmbeddedIcon(ByVal name As String) As Icon
            Using stream As Stream = OpenEmbedded(name)
                Return New Icon(stream)
            End Using
        End Function

        ''' <summary>The embedded image of that file name, e.g. "BElogoVERTICAL_white.gif".</summary>
        Public Shared Function GetEmbeddedImage(ByVal name As String) As Image
            Using stream As Stream = OpenEmbedded(name)
                ' Copied, so the image does not depend on the stream after it is closed.
                Using img As Image = Image.FromStream(stream)
                    Return New Bitmap(img)
                End Using
            End Using
        End Function

        Private Shared Function OpenEmbedded(ByVal name As String) As Stream
            Dim asm As Assembly = GetType(ResourceUtilities).Assembly
            Dim stream As Stream = asm.GetManifestResourceStream(name)
            If stream Is Nothing Then
                Throw New ArgumentException("No embedded resource named " & name, "name")
            End If
            Return stream
        End Function

    End Class

End Namespace
