''' <summary>
''' Help > About: the program's name, description, version, copyright and contact details, from
''' the constants of AppUtilities.
''' </summary>
Public Class AboutForm

    Public Sub New()
        InitializeComponent()
        ' Subscribes to the shared LanguageChanged event so the OK caption follows a language
        ' switch; the Disposed handler removes it again, so a disposed form gets no more calls.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub AboutForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim version() As String = Application.ProductVersion.Split("."c)

        lblAppName.Text = AppUtilities.APP_NAME
        lblProductDesc.Text = AppUtilities.UNIT_NAME & "  " & AppUtilities.PROD_DESC
        lblVersion.Text = MLString.ml_string(1736, "Version:  ") &
            Format(CInt(version(0)), "#0") & "." & Format(CInt(version(1)), "00") & "." & Format(CInt(version(2)), "00")
        lblCopyright.Text = AppUtilities.COPYRIGHT
        txtContact.Text = Application.CompanyName & vbCrLf & AppUtilities.COMPANY_ADDR & vbCrLf & vbCrLf &
            "Phone:  " & AppUtilities.COMPANY_PHONE & vbCrLf &
            "Fax:  " & AppUtilities.COMPANY_FAX & vbCrLf &
            "Catalog:  " & AppUtilities.CATALOG_NUM
    End Sub

    ''' <summary>
    ''' Runs on each LanguageChanged and re-reads only the OK caption; the labels filled in Load
    ''' keep their text until the form loads again.
    ''' </summary>
    Private Sub ml_UpdateControls()
        btnOK.Text = MLString.ml_string(1, "OK")
    End Sub

End Class
