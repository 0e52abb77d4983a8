Partial Class UserSettings
    ''' <summary>
    ''' The user-interface language chosen in the language dialog
    ''' </summary>
    ''' <remarks></remarks>
    Public Class LanguageSettings
        Inherits vbUserSettings.UserSettingsBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' A name of MLString.SupportedCultures, e.g. "fr"; empty until a language is chosen.
        ''' </summary>
        Public CultureName As String = ""
    End Class
End Class
