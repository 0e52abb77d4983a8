' Stand-in for the outside multi-language runtime MlRuntime, which no package registry serves.
' Only the members the project uses: the LanguageChanged event that the forms handle to re-read
' their texts, a way to switch the user-interface culture that raises it, and MLString.ml_string,
' which reads a string from the calling assembly's "<Assembly>.MultiLang" resources.
Imports System.Globalization
Imports System.Threading

Namespace MlRuntime

    Public NotInheritable Class MlRuntime

        Private Shared _currentCulture As CultureInfo

        Private Sub New()
        End Sub

        ''' <summary>Raised after the user-interface culture was switched.</summary>
        Public Shared Event LanguageChanged()

        ''' <summary>
        ''' The culture last switched to; before any switch, the UI culture of the calling thread.
        ''' </summary>
        Public Shared ReadOnly Property CurrentCulture() As CultureInfo
            Get
                Return If(_currentCulture, Thread.CurrentThread.CurrentUICulture)
            End Get
        End Property

        ''' <summary>
        ''' Switches the user interface of the calling thread (the UI thread) to the culture, and
        ''' the threads started later through CultureInfo.DefaultThreadCurrentUICulture, then raises
        ''' LanguageChanged so the open windows re-read their texts.
        ''' </summary>
        Public Shared Sub ChangeLanguage(ByVal culture As CultureInfo)
            _currentCulture = culture
            Thread.CurrentThread.CurrentUICulture = culture
            CultureInfo.DefaultThreadCurrentUICulture = culture
            RaiseEvent LanguageChanged()
        End Sub

        ''' <summary>Switches to the culture of that name, e.g. "fr".</summary>
        Public Shared Sub ChangeLanguage(ByVal cultureName As String)
            ChangeLanguage(CultureInfo.GetCultureInfo(cultureName))
        End Sub

    End Class

End Namespace
