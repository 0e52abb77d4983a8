' A modal dialog for a print header's title, serial number and comments, whose buttons only set
' DialogResult and close, so the caller reads the result and the field values. Captions are
' refreshed by ml_UpdateControls only when the language changes, so the designer's texts show
' until then.
Imports DECSLogic

Partial Public Class frmPrintHeader

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Language Change Handler
        AddHandler MLRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    ''' <summary>
    ''' Unhooks the LanguageChanged handler so a disposed form is no longer called when the language
    ''' changes.
    ''' </summary>
    Private Sub frmPrintHeader_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MLRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region " Control Actions  "
    Private Sub uiSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSave.Click
        ' Setting DialogResult before Close is what lets a ShowDialog caller tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub uiCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancel.Click
        Dim mdiMainFrm As New MDIMainForm
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region "Multilingual"
    'This gets called when the multi-lingual dll changes the language
    Private Sub ml_UpdateControls()

        Me.Text = MLString.ml_string(483, "Print Header") '"Print Header"


        Me.LinkLabel1.Text = MLString.ml_string(485, "Serial Number") '"Serial Number"
        Me.LinkLabel2.Text = MLString.ml_string(486, "Comments") '"Comments"
        Me.LinkLabel21.Text = MLString.ml_string(484, "Title") '"Title"
        Me.uiCancel.Text = MLString.ml_string(7, "&Cancel")
        Me.uiSave.Text = MLString.ml_string(487, "&Ok")
    End Sub
#End Region


    Private Sub frmPrintHeader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
