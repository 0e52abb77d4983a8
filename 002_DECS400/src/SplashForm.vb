''' <summary>
''' Shows product identification and a formatted version on the splash screen when it loads, and
''' keeps the window title localized by subscribing to the language-change event in the constructor
''' and unsubscribing when the form is disposed.
''' </summary>
Public Class SplashForm

    Public Sub New()
        InitializeComponent()
        ' Keeps the title in step with the selected language each time it changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub SplashForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picBaslerIcon.Image = Basler.Utilities.ResourceUtilities.GetEmbeddedImage("BElogoVERTICAL_white.gif")
        InitProductIdentification()
    End Sub

    Private Sub InitProductIdentification()

        lblCompanyName.Text = Application.CompanyName
        lblProductDesc.Text = "Digital Excitation Control System"
        lblBESTCOMSName.Text = "BESTCOMS-DECS400"
        lblCopyRight.Text = "Copyright © 2004 - 2017, Basler Electric"

        Dim delimiter() As Char = {"."c}
        Dim version() As String

        version = Application.ProductVersion.Split(delimiter)
        lblPCVersion.Text = MLString.ml_string(1736, "Version:  ") & _
            Format(CInt(version(0)), "#0") & delimiter(0) & _
            Format(CInt(version(1)), "00") & delimiter(0) & _
            Format(CInt(version(2)), "00")
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(717, "BESTCOMS Initializing...")
    End Sub

    Private Sub SplashForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Detaching from the shared event stops it calling into a disposed form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
