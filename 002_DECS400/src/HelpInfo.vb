''' <summary>
''' Shows a rich-text help file in a window whose title follows the current language, and the caller
''' must set HelpFileName before the form loads.
''' </summary>
Public Class HelpInfo

    Dim richTextFileName As String

    Sub New()

        InitializeComponent()
        ' The shared event holds this form until Disposed removes the handler.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub frmHelpInfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub frmHelpInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs at Load, so HelpFileName must already be set.
        txtInfo.LoadFile(richTextFileName, RichTextBoxStreamType.RichText)

    End Sub

    Public Property HelpFileName() As String
        Get
            Return richTextFileName
        End Get
        Set(ByVal Value As String)
            richTextFileName = Value
        End Set
    End Property

    'Multi-lang
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(160, "Help Window") 'Help Window
    End Sub

End Class
