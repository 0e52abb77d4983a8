''' <summary>
''' Holds the connection details of one device. Discovery fills only IPAddress, IPPort, Model,
''' Description and DefaultConnectMethod. Every other field stays Nothing until something sets it.
''' </summary>
Public Class DeviceDirectory

#Region " Attributes "

    ''' <summary>
    ''' Each field backs exactly one property with no validation or conversion, so any string a
    ''' caller sets, including Nothing or an empty string, is returned unchanged by the getter.
    ''' </summary>
    Private _description As String
    Private _ipAddress As String
    ''' <summary>
    ''' The port is kept as text rather than a number, and nothing here checks that it parses, so
    ''' any conversion falls to whoever reads IPPort.
    ''' </summary>
    Private _ipPort As String
    Private _comPort As String
    Private _phoneNum As String
    ''' <summary>
    ''' This field backs the Model property; no property of its own name exists, so it is only
    ''' reachable through Model.
    ''' </summary>
    Private _deviceType As String
    Private _serialNum As String
    Private _subStation As String
    Private _macAddress As String
    ''' <summary>
    ''' Stays Unknown unless a caller assigns a method. Discovery assigns the method it was
    ''' initialized with.
    ''' </summary>
    Private _defaultConnectMethod As ICommunicationPort.ConnectionMethod = ICommunicationPort.ConnectionMethod.Unknown

#End Region

#Region " Properties "

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

    Public Property IPAddress() As String
        Get
            Return _ipAddress
        End Get
        Set(ByVal value As String)
            _ipAddress = value
        End Set
    End Property

    Public Property IPPort() As String
        Get
            Return _ipPort
        End Get
        Set(ByVal value As String)
            _ipPort = value
        End Set
    End Property

    Public Property ComPort() As String
        Get
            Return _comPort
        End Get
        Set(ByVal value As String)
            _comPort = value
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return _phoneNum
        End Get
        Set(ByVal value As String)
            _phoneNum = value
        End Set
    End Property

    ''' <summary>
    ''' Model reads and writes _deviceType, so a change to how models are stored must be made on
    ''' that field.
    ''' </summary>
    Public Property Model() As String
        Get
            Return _deviceType
        End Get
        Set(ByVal value As String)
            _deviceType = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return _serialNum
        End Get
        Set(ByVal value As String)
            _serialNum = value
        End Set
    End Property

    Public Property SubStation() As String
        Get
            Return _subStation
        End Get
        Set(ByVal value As String)
            _subStation = value
        End Set
    End Property

    Public Property MacAddress() As String
        Get
            Return _macAddress
        End Get
        Set(ByVal value As String)
            _macAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The setter also accepts Unknown, and the getter cannot tell an explicit Unknown from the
    ''' initial default.
    ''' </summary>
    Public Property DefaultConnectMethod() As ICommunicationPort.ConnectionMethod
        Get
            Return _defaultConnectMethod
        End Get
        Set(ByVal value As ICommunicationPort.ConnectionMethod)
            _defaultConnectMethod = value
        End Set
    End Property

#End Region

End Class
