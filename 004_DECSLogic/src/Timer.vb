' Entry form for a timer mode and two durations, T1 and T2. Both text boxes share one Validating
' handler, which holds focus and shows an error icon until ValidateTimer accepts the value. Labels
' and default texts are reloaded from the language runtime whenever the language changes.
Imports MlRuntime

Public Class Timer

    Private TimerErrorProvider As New ErrorProvider
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
        ' Detached again in Timer_Disposed, so the runtime's LanguageChanged event stops calling
        ' this instance once it is disposed.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub 

    Private Sub Timer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Public Sub Init()

        ' An index of -1 clears any selection so the placeholder text can be shown in the combo
        ' box.
        cboMode.SelectedIndex = -1
        cboMode.Text = ml_string(130, "Select..")
        txtT1.Text = "0"
        txtT2.Text = "0"
    End Sub

    ''' <summary>
    ''' Validates the timer value
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtT1.Validating, txtT2.Validating
        Dim errorMsg As String = ""

        ' ValidateTimer returns True when the value is invalid, so this branch is the failure
        ' path; cancelling and selecting the text keeps the user in the box until it is corrected.
        If ValidateTimer(sender.text, errorMsg ) Then
            sender.Select(0, sender.Text.Length)
            e.Cancel = True
            TimerErrorProvider.SetError(sender, errorMsg)
        Else
            TimerErrorProvider.SetError(sender, "")
        End If
    End Sub

    ''' <summary>
    ''' Handles get focus events for timer textBox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtT2.GotFocus, txtT1.GotFocus
        CType(sender, TextBox).SelectAll()

    End Sub

    Private Function ValidateTimer(ByVal Timer As String, ByRef errorMsg As String) As Boolean
        ValidateTimer = False
        ' Accepted range is 0 up to, but not including, 999000: 998950 passes, 999000 fails.
        If Val(Timer) < 0 Or Val(Timer) >= 999000 Then
            errorMsg = ml_string(131, "Timer out of range (0-999000 msec).")
            Return True
        End If
        ' validate in units of 50 msec
        If Val(Timer) Mod 50 Then
            ' Reached when the remainder is nonzero: 125 Mod 50 leaves 25 and fails, 150 leaves 0
            ' and passes.
            errorMsg = ml_string(132, "Timer resolution must be in 50 msec increments.")
            Return True
        End If
        errorMsg = ""
    End Function

    Private Sub cboMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMode.SelectedIndexChanged

    End Sub

    Private Sub txtT2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtT2.TextChanged

    End Sub

    Private Sub ml_UpdateControls()
        lblMode.Text = ml_string(26, "Timer Mode")
        lblT1.Text = ml_string(27, "T1")
        lblT2.Text = ml_string(28, "T2")
        ' A language change also resets both timer boxes to the localized zero, replacing any
        ' value already entered.
        txtT1.Text = ml_string(25, "0")
        txtT1.Lines(0) = ml_string(25, "0")
        txtT2.Text = ml_string(25, "0")
        txtT2.Lines(0) = ml_string(25, "0")
    End Sub
End Class
