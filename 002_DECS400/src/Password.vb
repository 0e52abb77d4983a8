''' <summary>
''' Modal dialog that takes a password, refuses blank input and passes the trimmed text to
''' Comm.LoginToUnit along with its owner form. Load empties and focuses the box each time the
''' dialog is shown. Caption texts are reapplied through the shared LanguageChanged event, and the
''' Disposed handler removes that subscription.
''' </summary>
Public Class Password 
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Whitespace-only input counts as blank. The button chosen in the message box is not read,
        ' and the dialog stays open for another try.
        If txtPassword.Text.Trim = "" Then
            MessageBox.Show(ml_string(1395, "Please type in a Password."), "DECS-400 - " & ml_string(1792, "Password Blank"), MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            ' The dialog has to be shown with an owner, because Owner supplies both the cursor and
            ' the login's parent form.
            Me.Owner.Cursor = Cursors.WaitCursor
            AppObjects.AppUtils.Comm.LoginToUnit(Me.Owner, txtPassword.Text.Trim)
        Catch ex As Exception
            ' The error is shown to the user and also written to the log.
            MessageBox.Show(ex.StackTrace & vbNewLine & "   ==> " & ex.Message, "BESTCOMS-DECS400 Comm Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        Finally
            Me.Owner.Cursor = Cursors.Default
            ' This runs after success and after failure alike, so the dialog always closes with OK
            ' once a non-blank password was tried.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End Try

    End Sub

    Private Sub Password_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtPassword.Text = ""
        Me.ActiveControl = txtPassword
    End Sub

    Private Sub Password_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region " Send Message to Change Control Text "
    ''' <summary>
    ''' Sets each caption from its ml_string id, with the text passed in as the default.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(455, "Password")
        Me.btnCancel.Text = ml_string(1091, "&Cancel")
        Me.btnOK.Text = ml_string(456, "&OK")
        Me.Label1.Text = ml_string(457, "Type your access Password and then press <Enter>")
    End Sub
#End Region

End Class
