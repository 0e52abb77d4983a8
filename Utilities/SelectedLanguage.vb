Imports System.Globalization

Namespace Basler.Utilities

    ''' <summary>
    ''' The language the user chose. Setting SelectedCulture switches the user interface to it
    ''' (through the multi-language runtime, which raises LanguageChanged); threads the program
    ''' starts take it as their CurrentUICulture.
    ''' </summary>
    Public NotInheritable Class SelectedLanguage

        Private Sub New()
        End Sub

        Public Shared Property SelectedCulture() As CultureInfo
            Get
                Return Global.MlRuntime.MlRuntime.CurrentCulture
            End Get
            Set(ByVal value As CultureInfo)
                Global.MlRuntime.MlRuntime.ChangeLanguage(value)
            End Set
        End Property

    End Class

End Namespace
