''' <summary>
'''   Contains the information sent to the calling application when data is available on the port.
''' </summary>
''' <remarks>
''' If a port is opened using the DataOnly settings for a TCP port, ConnectionId must be used
''' by the calling application when sending data with the DataOnly setting. It is used internally 
''' so the library makes sure the data is sent to the correct IP address and port since a 
''' TCP port lets you talk to multiple IP addresses at the same port number at the same time.
''' <para></para><para></para>
''' ConnectionID is ignored when the port is opened using the HighLevel setting or any setting
''' using a serial or modem port.
''' </remarks>
Public Class DataInEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' DataReceived is Nothing until set. AsciiDataReceived starts non-null. ConnectionID
    ''' defaults to 0, and CommThreads sets it to -1.
    ''' </summary>
    Public Property DataReceived() As Byte()

    Public Property AsciiDataReceived() As String = ""

    Public Property TimeReceived() As DateTime

    Public Property ConnectionID() As Integer

End Class
