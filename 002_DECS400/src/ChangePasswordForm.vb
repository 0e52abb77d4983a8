' Collects a new password of at most six characters, entered twice, and sends it to the connected
' unit through the shared AppObjects.AppUtils.Comm object, with an access level picked by the
' Global radio button. The fields unlock in order: typing a new password enables the retype field,
' and typing there enables Save and makes it the Enter-key button. Save checks that the two
' entries match, sets Comm.DesiredAccessLevel before sending, then reads Comm.PasswordChanged,
' which Load resets to False, to decide success. The result is shown and logged. The
' language-change handler is attached in the constructor and detached in Disposed.
Imports Communications

Public Class ChangePasswordForm
    ''' <summary>
    ''' Both text boxes enforce this limit by cutting their text to this length and warning the
    ''' user.
    ''' </summary>
    Private Const _MAX_CHARS As Integer = 6

    Private Const _INVALID_PASSWORD As String = "Invalid Password"
    Private Const _CONFIRM_PASSWORD_ERROR As String = "Password Confirmation Error"
    Private Const _PASSWORD_CHANGED As String = "Password Changed"
    Private Const _PASSWORD_NOT_CHANGED As String = "Password Not Changed"

    ''' <summary>
    ''' Starts as Global and is changed only by the Global radio button's CheckedChanged handler. It
    ''' is read when sending and when logging.
    ''' </summary>
    Private _accessLevel As Communications.PasswordAccessLevel = Communications.PasswordAccessLevel.Global

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This is paired with the RemoveHandler in Disposed, so the event stops calling back into
        ' a disposed form.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub uiNewPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiNewPassword.TextChanged
        ' Emptying the new password also empties and disables the retype field and disables Save,
        ' so a stale confirmation can't be submitted.
        If (Me.uiNewPassword.Text <> "") Then
            Me.uiRetypePasswordLabel.Enabled = True
            Me.uiRetypedNewPassword.Enabled = True
        Else
            Me.uiRetypePasswordLabel.Enabled = False
            Me.uiRetypedNewPassword.Enabled = False
            Me.uiRetypedNewPassword.Text = ""
            Me.uiSave.Enabled = False
        End If
        ' Assigning the cut text raises TextChanged again. That second pass sees exactly six
        ' characters and skips the warning, so typing "1234567" leaves "123456" with one beep and
        ' one message.
        If Me.uiNewPassword.Text.Length > _MAX_CHARS Then 'Verify that no more than 6 characters were entered
            Beep()
            'Inform user of error
            Me.uiNewPassword.Text = Me.uiNewPassword.Text.Substring(0, _MAX_CHARS)
            ' The %0 placeholder is filled from the array holding _MAX_CHARS.
            Dim errorMsg As String = AppObjects.AppUtils.Substitute(MLString.ml_string(1323, "Maximum of %0 characters allowed for passwords."), New Object() {_MAX_CHARS})
            MessageBox.Show(errorMsg, _INVALID_PASSWORD, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub uiCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancel.Click
        Me.Close()
    End Sub

    Private Sub uiSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSave.Click
        'Send the message to save the password
        If (Me.uiNewPassword.Text <> Me.uiRetypedNewPassword.Text) Then
            ' The texts are compared untrimmed. On a mismatch nothing is sent: both fields are
            ' cleared and focus returns to the new password.
            Dim errorMsg As String = MLString.ml_string(1324, "The new password does not match the re-typed password!") + vbNewLine + MLString.ml_string(1325, "Please try again.")
            MessageBox.Show(errorMsg, _CONFIRM_PASSWORD_ERROR, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.ClearPasswords()
        Else
            ' Success is judged only by the Comm.PasswordChanged flag after the send. Load clears
            ' it, so a success from an earlier opening can't be read as this one.
            SendNewPasswordToUnit()
            If AppObjects.AppUtils.Comm.PasswordChanged Then
                Dim errorMsg As String = MLString.ml_string(1326, "The password has been successfully changed.")
                MessageBox.Show(errorMsg, _PASSWORD_CHANGED, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The log text is the access level name plus the localized suffix, for example
                ' "Global Password Successfully Changed."
                AppObjects.AppUtils.FileIO.UpdateLog(Me._accessLevel.ToString + MLString.ml_string(1327, " Password Successfully Changed."), "")
                Me.Close()
            Else
                Dim errorMsg As String = MLString.ml_string(1328, "The password was not successfully changed!") + vbNewLine + MLString.ml_string(1325, "Please try again.")
                MessageBox.Show(errorMsg, _PASSWORD_NOT_CHANGED, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.ClearPasswords()
                AppObjects.AppUtils.FileIO.UpdateLog("ERROR Changing " & Me._accessLevel.ToString & " Password.", "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The mismatch and failure paths both call this. Clearing the new password fires its
    ''' TextChanged handler, which disables the retype field and Save.
    ''' </summary>
    Private Sub ClearPasswords()
        Me.uiNewPassword.Text = ""
        Me.uiRetypedNewPassword.Text = ""
        Me.uiNewPassword.Focus()
    End Sub

    Private Sub SendNewPasswordToUnit()
        ' SendPasswordChange receives only the password text, so the access level must be set on
        ' Comm first.
        AppObjects.AppUtils.Comm.DesiredAccessLevel = Me._accessLevel
        ' The retyped text is sent trimmed. Save has already checked that it equals the new
        ' password.
        AppObjects.AppUtils.Comm.SendPasswordChange(Me.uiRetypedNewPassword.Text.Trim)
    End Sub

    Private Sub ChangePasswordForm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Do nothing
    End Sub

    Private Sub ChangePasswordForm_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ChangePasswordForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing the flag here lets Save tell whether this session's send succeeded.
        AppObjects.AppUtils.Comm.PasswordChanged = False
        Me.uiNewPassword.Focus()
    End Sub

    Private Sub uiRetypedNewPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRetypedNewPassword.TextChanged
        'When a letter is typed in the re-typed password field, activate the Save button
        If (Me.uiRetypedNewPassword.Text <> "") Then
            Me.uiSave.Enabled = True
        Else
            Me.uiSave.Enabled = False
        End If
        ' Enter saves only while Save is enabled. Otherwise Enter cancels and closes the form.
        If Me.uiSave.Enabled = True Then 'Change the accept button so that when the user hits the Enter key, the password will be saved
            Me.AcceptButton = Me.uiSave
        Else
            Me.AcceptButton = Me.uiCancel
        End If
        ' The same truncation and single warning apply as for the new password field.
        If Me.uiRetypedNewPassword.Text.Length > _MAX_CHARS Then 'Verify that no more than 6 characters were entered
            Beep()
            'Inform user of error
            Me.uiRetypedNewPassword.Text = Me.uiRetypedNewPassword.Text.Substring(0, _MAX_CHARS)
            Dim errorMsg As String = AppObjects.AppUtils.Substitute(MLString.ml_string(1323, "Maximum of %0 characters allowed for passwords."), New Object() {_MAX_CHARS})
            MessageBox.Show(errorMsg, _INVALID_PASSWORD, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub uiAccessLevelGlobal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiAccessLevelGlobal.CheckedChanged
        ' Unchecking Global, for example by selecting the Settings button, switches the level to
        ' Settings.
        If uiAccessLevelGlobal.Checked Then
            Me._accessLevel = Communications.PasswordAccessLevel.Global
        Else
            Me._accessLevel = Communications.PasswordAccessLevel.Settings
        End If
    End Sub
    ''' <summary>
    ''' Runs each time LanguageChanged is raised and refreshes the captions from MLString by message
    ''' ID.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(5, "Change Password")

        Me.GroupBox1.Text = MLString.ml_string(10, "Access Level")
        Me.Label1.Text = MLString.ml_string(6, "Type your NEW Password")
        Me.uiAccessLevelGlobal.Text = MLString.ml_string(12, "Global")
        Me.uiAccessLevelSettings.Text = MLString.ml_string(802, "Settings")
        Me.uiCancel.Text = MLString.ml_string(803, "&Cancel")
        Me.uiRetypePasswordLabel.Text = MLString.ml_string(9, "Re-type your NEW Password")
        Me.uiSave.Text = MLString.ml_string(804, "&Save")

    End Sub

End Class
