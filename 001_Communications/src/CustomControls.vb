Imports System.ComponentModel

Namespace CustomControls

    ''' <summary>
    ''' A button that can ask before it acts: with PromptOnClick it shows PromptMessage and raises
    ''' Click only when the answer is PromptAcceptResult. A button whose function the connected
    ''' device does not support (IsCompatible False) raises no Click, and tells so with
    ''' FailureMessage when ShowFailureMessage is set.
    ''' </summary>
    Public Class BaslerButton
        Inherits Button

        <DefaultValue(False)> Public Property PromptOnClick As Boolean
        <DefaultValue(GetType(MessageBoxButtons), "YesNo")> Public Property PromptButtons As MessageBoxButtons = MessageBoxButtons.YesNo
        <DefaultValue(GetType(DialogResult), "Yes")> Public Property PromptAcceptResult As DialogResult = DialogResult.Yes
        Public Property PromptCaption As String = ""
        Public Property PromptMessage As String = ""
        Public Property FailureCaption As String = ""
        Public Property FailureMessage As String = ""
        <DefaultValue(False)> Public Property ShowFailureMessage As Boolean
        <DefaultValue(True)> Public Property IsCompatible As Boolean = True

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Not IsCompatible Then
                If ShowFailureMessage Then
                    MessageBox.Show(FailureMessage, FailureCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Return
            End If
            If PromptOnClick AndAlso MessageBox.Show(PromptMessage, PromptCaption, PromptButtons, MessageBoxIcon.Question) <> PromptAcceptResult Then
                Return
            End If
            MyBase.OnClick(e)
        End Sub

    End Class

    ''' <summary>
    ''' A text box that shows a value of the device: DeviceData holds the value as the device gave
    ''' it, IsValidObject tells whether it was read, IsCompatible whether the device has it (else
    ''' the box is disabled).
    ''' </summary>
    Public Class BaslerTextBox
        Inherits TextBox

        Private _isCompatible As Boolean = True

        Public Property DeviceData As String = ""
        <DefaultValue(False)> Public Property IsValidObject As Boolean

        <DefaultValue(True)> Public Property IsCompatible As Boolean
            Get
                Return _isCompatible
            End Get
            Set(ByVal value As Boolean)
                _isCompatible = value
                If Not value Then Enabled = False
            End Set
        End Property

    End Class

    ''' <summary>A label of the device dialogs.</summary>
    Public Class BaslerLabel
        Inherits Label
    End Class

End Namespace
