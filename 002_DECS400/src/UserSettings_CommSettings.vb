' Holds serial port and network parameters as public String fields, with constructors that forward
' an optional storage option to the base class.
Partial Class UserSettings
    ''' <summary>
    ''' Current Communications and Network Settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CommSettings
        Inherits vbUserSettings.UserSettingsBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub
        ''' <summary>
        ''' Every field is a String, including numeric ones such as BAUD and DataBits, so callers
        ''' must convert them. Each field is Nothing until it is assigned.
        ''' </summary>
        Public PortName As String
        Public BAUD As String
        Public Parity As String
        Public DataBits As String
        Public StopBits As String
        Public PortNum As String
        Public IPAddress As String
        Public NetmaskAddress As String
        Public GatewayAddress As String
        Public NTPAddress As String
    End Class
End Class
