Imports System.Globalization
Imports Basler.Utilities

''' <summary>
''' Chooses the user-interface language among MLString.SupportedCultures. At start the saved choice
''' is applied without showing anything; from Tools > Change Language the dialog offers the
''' languages, saves the choice and switches to it, which raises MlRuntime's LanguageChanged so the
''' open windows re-read their texts.
''' </summary>
Public Class SelectLanguage

    Private _settings As New UserSettings.LanguageSettings

    Public Sub New()
        InitializeComponent()
        For Each name As String In MLString.SupportedCultures
            Dim nativeName As String = CultureInfo.GetCultureInfo(name).NativeName
            cboLanguage.Items.Add(Char.ToUpper(nativeName(0)) & nativeName.Substring(1))
        Next
    End Sub

    ''' <summary>
    ''' Applies the saved language; with showDialog, first lets the user choose one and saves it.
    ''' Nothing saved and nothing chosen leaves the culture the program started with.
    ''' </summary>
    Public Sub LoadSettingsAndShow(ByVal showDialog As Boolean)
        Dim restored As UserSettings.LanguageSettings = Nothing
        Try
            restored = CType(_settings.Restore(), UserSettings.LanguageSettings)
        Catch ex As vbUserSettings.UserSettingsException
            ' An unreadable store counts as nothing saved.
        End Try
        If restored IsNot Nothing Then _settings = restored

        If showDialog Then
            Dim current As String = SelectedLanguage.SelectedCulture.TwoLetterISOLanguageName
            cboLanguage.SelectedIndex = Math.Max(0, Array.IndexOf(MLString.SupportedCultures, current))
            If Me.ShowDialog() <> DialogResult.OK Then Exit Sub
            _settings.CultureName = MLString.SupportedCultures(cboLanguage.SelectedIndex)
            Try
                _settings.Save()
            Catch ex As vbUserSettings.UserSettingsException
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

        If Array.IndexOf(MLString.SupportedCultures, _settings.CultureName) >= 0 Then
            SelectedLanguage.SelectedCulture = CultureInfo.GetCultureInfo(_settings.CultureName)
        End If
    End Sub

End Class
