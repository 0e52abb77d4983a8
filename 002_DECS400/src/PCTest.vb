' Gives a console-style test window for the connected unit: a line typed into the output box and
' ended with Enter is sent through the shared Comm object, and the reply is written back. KeyDown
' and KeyUp act as a pair on one Enter press: KeyDown keeps the newline out, then KeyUp reads the
' last line and sends it. Closing only hides the form, so the instance held in AppScreens keeps
' its text between showings.
Option Explicit On
Option Strict On

Public Class PCTest 

    ''' <summary>
    ''' Set to each non-empty command after it has been sent.
    ''' </summary>
    Private _PreviousCommand As String
    ''' <summary>
    ''' LanguageChanged is a shared event, so the Disposed handler must remove this subscription or
    ''' the event would keep holding this form.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub PCTest_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub


    ''' <summary>
    ''' Hiding instead of closing keeps the form from being destroyed, so the same instance can be
    ''' shown again.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H10 Then 'WM_CLOSE = 0X10
            Me.Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        txtOutput.Text = ""
        UpdateTestWindow("", "")
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Visible = False
    End Sub

    Private Sub SendTestCommand(ByVal p_Command As String)
        Dim ReceiveData As String

        Try
            AppObjects.AppScreens.MainMDI.Cursor = Cursors.WaitCursor

            ' An empty command leaves here, but Finally still clears the status bar and restores
            ' the cursor.
            If p_Command = "" Then Exit Sub

            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, ml_string(1793, "Sending Command") & ": " & p_Command & " (" & ml_string(1794, "Please Wait") & "...)")

            ReceiveData = ""
            ' The reply is read from ReceiveData afterwards, and every ">" in it is stripped
            ' before display.
            AppObjects.AppUtils.Comm.SendCommandGetResponse(p_Command, ReceiveData, ">", False, 0, -1, False, True)
            UpdateTestWindow(ReceiveData.Replace(">", "").Trim, "")
        Catch ex As Exception
            ' Failures are only logged here, and the window shows nothing for them.
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        Finally
            AppObjects.AppScreens.MainMDI.ClearStatusBar()
            AppObjects.AppScreens.MainMDI.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' This handler only handles Enter, and the send happens in KeyUp.
    ''' </summary>
    Private Sub txtOutput_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtOutput.KeyDown
        Try
            If e.KeyCode <> Keys.Enter Then Exit Sub
            ' No newline goes into the box: KeyUp reads the typed line as the last one.
            e.SuppressKeyPress = True
        Catch ex As Exception
            UpdateTestWindow(ex.Message, "")
        End Try
    End Sub


    Private Sub txtOutput_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtOutput.KeyUp
        'trap CR-LF to read text in between
        Dim CurrentLine As String

        Try
            If e.KeyCode <> Keys.Enter Then Exit Sub

            CurrentLine = txtOutput.Lines(txtOutput.Lines.Length - 1)
            ' Removes every ">", not just a leading prompt: "> ver " becomes "ver".
            CurrentLine = CurrentLine.Replace(">", "").Trim() 'remove prompt, if any, and spaces

            'keep the output window from growing without limit
            If Me.txtOutput.Text.Length > 30000 Then Me.txtOutput.Text = "> "

            If CurrentLine <> "" Then
                SendTestCommand(CurrentLine)
                _PreviousCommand = CurrentLine
            Else
                ' A blank line just adds a new prompt.
                AppObjects.AppScreens.PCTestForm.txtOutput.AppendText(vbCrLf & "> ")
            End If

        Catch ex As Exception
            UpdateTestWindow(ex.Message, "")
        End Try
    End Sub


    Private Sub chkMetering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMetering.Click
        ' The two Comm flags always move together: checked clears both, unchecked sets both.
        If chkMetering.Checked = True Then
            AppObjects.AppUtils.Comm.MasterStopMetering = False
            AppObjects.AppUtils.Comm.MeteringDisabled = False
        Else
            AppObjects.AppUtils.Comm.MeteringDisabled = True
            AppObjects.AppUtils.Comm.MasterStopMetering = True
        End If

    End Sub

    Private Sub btnViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLog.Click
        Dim PCTestWin As EventLog

        ' A new log window opens, without blocking, on each click.
        PCTestWin = New EventLog
        PCTestWin.Show()
    End Sub

    Private Sub btnReadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadAll.Click

        If AppObjects.AppUtils.Comm.IsConnected Then
            ' Metering is off for the read, as for the logic editor's: each read would otherwise wait
            ' behind a whole meter cycle. With the Metering box cleared it stays off after.
            AppObjects.AppUtils.Comm.MeteringDisabled = True
            AppObjects.AppUtils.Comm.ReadAllSettings(AppObjects.AppScreens.MainMDI)
            AppObjects.AppUtils.Comm.MeteringDisabled = False
        End If

    End Sub

    Private Sub uiRefreshAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRefreshAll.Click
        AppObjects.AppUtils.RefreshScreen(-1)
    End Sub

    Private Sub btnTEST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTEST.Click
        ' Using disposes the test-mode dialog once the modal call returns.
        Using DECSTestModeWin As New TestModeOptions
            DECSTestModeWin.ShowDialog(Me)
        End Using
    End Sub

#Region " Send Message to Change Control Text "
    Private Sub ml_UpdateControls()
    End Sub
#End Region

    Private Sub chkMetering_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMetering.CheckedChanged

    End Sub

End Class
