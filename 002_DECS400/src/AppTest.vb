' Routes diagnostic text to the test form's output box, and runs a trial print preview with
' images. UpdateTestWindow is the entry point for text. It reads and writes the TextBox only
' through GetTextLength, SetText, AppendText and ScrollToCaret. Each of these calls itself again
' on the control's UI thread when it is called from another thread. A module-level AppPrinting
' instance supplies the print preview, and its UpdateLog events go to the file log.
Imports DECSLibrary

Module AppTest
    Public Const MaxOutputLength As Integer = 30000
    ''' <summary>
    ''' While this is False, UpdateTestWindow drops the text it is given.
    ''' </summary>
    Public TestMode As Boolean = False
    ''' <summary>
    ''' These delegates match the helper signatures, so Control.Invoke can call the helpers back on
    ''' the UI thread.
    ''' </summary>
    Delegate Sub SetTextCallBack(ByRef ctl As TextBox, ByVal text As String)
    Delegate Sub AppendTextCallBack(ByRef ctl As TextBox, ByVal text As String)
    Delegate Sub ScrollToCaretCallBack(ByRef ctl As TextBox)
    Delegate Function GetTextLengthCallBack(ByRef ctl As TextBox) As Integer
    Private WithEvents _print As New AppPrinting

    Public Sub UpdateTestWindow(ByVal p_Text As String, Optional ByVal p_Command As String = "")
        Try
            If (TestMode And AppObjects.AppScreens IsNot Nothing) = True Then
                Dim p_TestForm As PCTest = AppObjects.AppScreens.PCTestForm

                If p_Command = "pcmt" Then
                Else
                    With p_TestForm
                        ' Past MaxOutputLength (for example, at 30001 characters) the box is reset
                        ' to a bare "> " prompt before the new text is added, so old output is
                        ' discarded instead of piling up.
                        If GetTextLength(.txtOutput) > MaxOutputLength Then
                            SetText(.txtOutput, "> ")
                        End If
                        ' The text is trimmed and put on a new line, followed by a fresh prompt,
                        ' and then the box scrolls so the latest line stays visible.
                        AppendText(.txtOutput, ControlChars.NewLine & p_Text.Trim)
                        AppendText(.txtOutput, ControlChars.NewLine & "> ")
                        ScrollToCaret(.txtOutput)
                    End With
                End If

                p_TestForm = Nothing
            End If
        Catch ex As Exception
            ' Failures are not passed on: a message box shows the stack trace as its text and the
            ' message as its caption.
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
    End Sub

    Public Function GetTextLength(ByRef ctl As System.Windows.Forms.TextBox) As Integer
        ' Off the UI thread, the method wraps itself in a delegate and calls Invoke. That runs
        ' this same method on the control's thread, where InvokeRequired is False, and the boxed
        ' result comes back through CInt.
        If ctl.InvokeRequired Then
            Dim d As New GetTextLengthCallBack(AddressOf GetTextLength)
            Dim params(0) As Object
            params(0) = ctl
            Return CInt(ctl.Invoke(d, params))
        Else
            Return ctl.TextLength
        End If
    End Function

    Public Sub SetText(ByRef ctl As System.Windows.Forms.TextBox, ByVal txt As String)
        ' Same marshalling pattern as GetTextLength, with the text passed as the second Invoke
        ' argument.
        If ctl.InvokeRequired Then
            Dim d As New SetTextCallBack(AddressOf SetText)
            Dim params(1) As Object
            params(0) = ctl
            params(1) = txt
            ctl.Invoke(d, params)
        Else
            ctl.Text = txt
        End If
    End Sub

    Public Sub ScrollToCaret(ByRef ctl As System.Windows.Forms.TextBox)
        If ctl.InvokeRequired Then
            Dim d As New ScrollToCaretCallBack(AddressOf ScrollToCaret)
            Dim params(0) As Object
            params(0) = ctl
            ctl.Invoke(d, params)
        Else
            ctl.ScrollToCaret()
        End If
    End Sub

    Public Sub AppendText(ByRef ctl As System.Windows.Forms.TextBox, ByVal txt As String)
        If ctl.InvokeRequired Then
            ' SetTextCallBack has the same signature as AppendText, so it serves as the delegate
            ' type here.
            Dim d As New SetTextCallBack(AddressOf AppendText)
            Dim params(1) As Object
            params(0) = ctl
            params(1) = txt
            ctl.Invoke(d, params)
        Else
            ctl.AppendText(txt)
        End If
    End Sub

    ''' <summary>
    ''' Forwards each UpdateLog event raised by the AppPrinting instance to the application's file
    ''' log.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal message As String) Handles _print.UpdateLog
        AppObjects.AppUtils.FileIO.UpdateLog(message)
    End Sub

    Public Sub PrintPreviewWithImages(ByRef owner As Form)
        'This is a TEST for printing images
        MessageBox.Show("This is a TEST for printing images...", "TESTING ONLY!!!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' The array has four slots, but only indices 0 to 2 are filled, so index 3 is still
        ' Nothing when the array reaches the preview.
        Dim p_Pics(3) As CustomImage

        Dim m_TestPic1 As New CustomImage
        Dim m_TestPic2 As New CustomImage
        Dim m_TestPic3 As New CustomImage
        Dim m_TestPic4 As New CustomImage
        Dim m_TestPic5 As New CustomImage

        m_TestPic1.Description = "C:\Documents and Settings\jdoe.EXAMPLEDOM\My Documents\Test.png"
        ' Image.FromFile throws if a file is missing or is not a valid image; nothing here catches
        ' it, so the exception reaches the caller.
        m_TestPic1.Image = Image.FromFile(m_TestPic1.Description)

        m_TestPic2.Description = "C:\Documents and Settings\jdoe.EXAMPLEDOM\My Documents\My Stuff\My Files\Mars Exploration Rover-2003_files\cert3b2.gif"
        m_TestPic2.Image = Image.FromFile(m_TestPic2.Description)

        m_TestPic3.Description = "C:\Documents and Settings\jdoe.EXAMPLEDOM\My Documents\My Stuff\My Files\Mars Exploration Rover-2003_files\cert3b.gif"
        m_TestPic3.Image = Image.FromFile(m_TestPic3.Description)

        m_TestPic4.Description = "C:\vbrkit\Download Image\Application\rapideval\vbwin\Screenshot\Anchor.jpg"
        m_TestPic4.Image = Image.FromFile(m_TestPic4.Description)

        m_TestPic5.Description = "C:\Documents and Settings\jdoe.EXAMPLEDOM\My Documents\Test.gif"
        m_TestPic5.Image = Image.FromFile(m_TestPic5.Description)

        p_Pics(0) = m_TestPic1
        p_Pics(1) = m_TestPic2
        p_Pics(2) = m_TestPic3

        ' Clearing these locals leaves the first three images held by p_Pics; only the fourth and
        ' fifth images are disposed.
        m_TestPic1 = Nothing
        m_TestPic2 = Nothing
        m_TestPic3 = Nothing
        m_TestPic4.Image.Dispose()
        m_TestPic4 = Nothing
        m_TestPic5.Image.Dispose()
        m_TestPic5 = Nothing

        _print.PrintPreviewForImages(owner, p_Pics, "DECS-400 Test Header", "DECS-400 Test Print Preview of Images")

        p_Pics = Nothing
    End Sub
End Module
