''' <summary>
''' Control characters sent to the device over its ASCII protocol.
''' </summary>
Public Class AppChars

    ''' <summary>Escape: leaves the real-time monitor mode.</summary>
    Public Const ESC As String = ChrW(27)

End Class
