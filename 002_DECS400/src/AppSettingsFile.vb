''' <summary>
''' Serializable together with its Settings and Logic fields, so both field types must be
''' serializable as well.
''' </summary>
<System.Serializable()> _
Public Class AppSettingsFile
    Public Settings As DECSLibrary.Settings_Collection = Nothing
    Public Logic As DECSLogic.PLCCommandClass = Nothing

    'constructor
    Public Sub New(ByVal version As String)
        'initialize version property that lets software determine if contents of
        'settings file are compatible with its version
        _version = version
    End Sub

    Public Sub New()
        '3_0_0_0 floats ---- 3_0_0_250 floats and doubles
        '   AppSettingsFile doesn't have a version #
        '3_0_0_251 floats and doubles
        '   AppSettingsFile has a version # that is unused since data is simply stored in settings_collection
    End Sub

    ''' <summary>
    ''' Stays "" unless set by the version constructor or the property.
    ''' </summary>
    Private _version As String = ""
    Public Property Version() As String
        Get
            Return _version
        End Get
        Set(ByVal value As String)
            _version = value
        End Set
    End Property

End Class
