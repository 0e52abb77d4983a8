''' <summary>
''' Prompts for a phone number: Send is enabled only while the text box is non-empty, stores the
''' trimmed text and closes with OK, and Cancel closes with Cancel. Captions come from MLString
''' lookups, refreshed through a LanguageChanged subscription that is made in the constructor,
''' renewed on each show and dropped on close.
''' </summary>
Public Class ModemDialUpRequest

    Private _phoneNumber As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
    ''' <summary>
    ''' Stays empty unless Send was clicked, so read it only after an OK result.
    ''' </summary>
    ReadOnly Property PhoneNumber() As String
        Get
            Return _phoneNumber
        End Get
    End Property


    Private Sub uiSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSend.Click
        ' Trimming happens after the enabled check, so input of only spaces gives OK with an empty
        ' PhoneNumber.
        _phoneNumber = uiPhoneNumber.Text.Trim
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ModemDialUpRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.uiPhoneNumber.Focus()
    End Sub

    Private Sub ModemDialUpRequest_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Removing before adding leaves a single subscription when a closed form is shown
            ' again.
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
            AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        End If
    End Sub

    Private Sub ModemDialUpRequest_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub uiCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub uiPhoneNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPhoneNumber.TextChanged
        If Me.uiPhoneNumber.Text <> "" Then
            Me.uiSend.Enabled = True
        Else
            Me.uiSend.Enabled = False
        End If
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(452, "Modem Dial-Up Request")
        Label1.Text = MLString.ml_string(453, "Enter Phone Number, etc.")
        uiCancel.Text = MLString.ml_string(1090, "&Cancel")
        uiSend.Text = MLString.ml_string(454, "&Send")
    End Sub

End Class
