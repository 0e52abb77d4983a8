Namespace My

    ''' <summary>
    ''' The part's application settings (My.Settings); it keeps no settings of its own yet.
    ''' </summary>
    Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared ReadOnly _default As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return _default
            End Get
        End Property

    End Class

End Namespace
