Namespace Basler.Utilities

    ''' <summary>
    ''' Shows the application's message boxes.
    ''' </summary>
    Public NotInheritable Class CustomMessageBoxController

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Shows a message. The header, where it differs from the caption and the message, is shown
        ''' above the message. topMost keeps the box above the other windows; playSound plays the
        ''' system sound that belongs to the icon.
        ''' </summary>
        Public Shared Function ShowMessage(ByVal caption As String, ByVal message As String, ByVal header As String, _
                                           ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, _
                                           ByVal topMost As Boolean, ByVal playSound As Boolean) As DialogResult
            Dim text As String = message
            If Not String.IsNullOrEmpty(header) AndAlso header <> caption AndAlso header <> message Then
                text = header & Environment.NewLine & Environment.NewLine & message
            End If
            If playSound Then
                Select Case icon
                    Case MessageBoxIcon.Error : System.Media.SystemSounds.Hand.Play()
                    Case MessageBoxIcon.Exclamation : System.Media.SystemSounds.Exclamation.Play()
                    Case MessageBoxIcon.Question : System.Media.SystemSounds.Question.Play()
                    Case Else : System.Media.SystemSounds.Asterisk.Play()
                End Select
            End If
            If topMost Then
                Using owner As New Form()
                    owner.TopMost = True
                    owner.ShowInTaskbar = False
                    Return MessageBox.Show(owner, text, caption, buttons, icon)
                End Using
            End If
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

    End Class

End Namespace
