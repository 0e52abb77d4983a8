Namespace XModem
    ''' <summary>
    ''' The CRC the XModem CRC and 1K blocks carry in their two-byte trailer (high byte first):
    ''' CRC-16/XMODEM, polynomial &amp;H1021, start value 0, no reflection, no final XOR.
    ''' </summary>
    Public NotInheritable Class CRC16

        Private Sub New()
        End Sub

        ''' <summary>The CRC of buffer(index) to buffer(index + size - 1).</summary>
        Public Shared Function CRC16_ccitt(ByVal buffer() As Byte, ByVal index As Integer, ByVal size As Integer) As UShort
            Dim crc As Integer = 0
            For i As Integer = index To index + size - 1
                crc = crc Xor (CInt(buffer(i)) << 8)
                For bit As Integer = 0 To 7
                    If (crc And &H8000) <> 0 Then
                        crc = ((crc << 1) Xor &H1021) And &HFFFF
                    Else
                        crc = (crc << 1) And &HFFFF
                    End If
                Next
            Next
            Return CUShort(crc)
        End Function

    End Class
End Namespace
