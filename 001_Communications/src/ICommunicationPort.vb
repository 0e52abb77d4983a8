''' <summary>
''' Common contract for every connection kind in ConnectionMethod. Connect, Disconnect and Flush
''' return no value, so their outcome can only reach callers through the events below.
''' </summary>
Public Interface ICommunicationPort
    ''' <summary>
    ''' Each value other than Unknown is a distinct bit (1, 2, 4, 8, 16), so several methods can
    ''' be held together in one integer.
    ''' </summary>
    Enum ConnectionMethod
        ''' <summary>
        ''' Unknown is zero and sets no bit, so it is never part of a combination.
        ''' </summary>
        Unknown = 0
        Ethernet = 1
        USB = 2
        SerialRS232 = 4
        Modem = 8
        Telnet = 16
    End Enum
    ''' <summary>
    ''' These events are the only declared way for the connection and its failures to be
    ''' reported back to the owner.
    ''' </summary>
    Event OnConnected(ByVal e As ConnectedEventArgs)
    Event OnDisconnected(ByVal e As DisconnectedEventArgs)
    Event OnError(ByVal e As ErrorEventArgs)
    Event AddEventForTesting(ByVal message As String)
    ''' <summary>
    ''' This event carries no arguments, so handlers must get any timing details from the port
    ''' itself.
    ''' </summary>
    Event StartConnectionTimer()

    ReadOnly Property Connected() As Boolean
    ReadOnly Property Available() As Integer
    ReadOnly Property BaudRate() As Integer
    ReadOnly Property ActiveIP() As String
    ReadOnly Property Method() As ConnectionMethod

    ''' <summary>
    ''' Sends out the unique call sign of the device
    ''' </summary>
    ''' <remarks>
    ''' For Ethernet - TCP transmit socket is opened to the destination port
    ''' For Serial port, Modem, or USB - the port is open by building the serial port object
    ''' </remarks>
    Sub Connect()

    ''' <summary>
    ''' Disconnects from meter
    ''' </summary>
    ''' <remarks>
    ''' For Ethernet - the TCP transmit socket is closed, and the synchronized collection is cleared, and the timer is stopped
    ''' For Serial port, Modem, or USB - the serial port is extracted from the serial port list and the communication thread terminates
    ''' </remarks>
    Sub Disconnect()

    ''' <summary>
    ''' Flushes the communication port to prevent over-run of the serial port buffer
    ''' </summary>
    Sub Flush()

    ''' <summary>
    ''' Receives data from the communication port.
    ''' </summary>
    ''' <param name="data">Data being received</param>
    ''' <param name="offset">Number of bytes being skipped before reading the data</param>
    ''' <param name="size">Number of bytes being received</param>
    ''' <param name="timeout">Time until operation times out (default 10s)</param>
    ''' <returns>Number of bytes read</returns>
    Function Read(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer, Optional ByVal timeout As Integer = 10000) As Integer

    ''' <summary>
    ''' Reads all available bytes from the serial port
    ''' </summary>
    ''' <param name="buffer">Buffer to fill with available bytes</param>
    ''' <returns>Number of bytes read</returns>
    Function ReadAvailableBytes(ByRef buffer() As Byte) As Integer

    ''' <summary>
    ''' Transmits data through the communication port.
    ''' </summary>
    ''' <param name="data">Data to be transmitted</param>
    ''' <param name="offset">Byte number for data to start being transmitted</param>
    ''' <param name="size">Total number of bytes to be transmitted</param>
    ''' <returns>Number of bytes transmitted</returns>
    Function Write(ByRef data() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer
End Interface
