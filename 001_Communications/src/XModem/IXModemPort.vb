' Minimal byte-level port that XModem reads from, writes to and flushes.
Namespace XModem
    Public Interface IXModemPort
        Function ReadByte(Optional ByVal timeout As Int32 = 10000) As Byte
        Sub WriteByte(ByVal value As Byte)
        Sub FlushInput()
    End Interface
End Namespace
