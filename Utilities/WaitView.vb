Namespace Basler.Utilities

    ''' <summary>
    ''' A small window that shows what the program is waiting for, with an optional progress bar.
    ''' Initialize sets it up, Show shows it, PerformProgressStep moves the bar, Close ends it.
    ''' </summary>
    Public Class WaitView
        Inherits Form

        ''' <summary>Passed as the detail text where no detail line is shown.</summary>
        Public Const EmptyText As String = "*EMPTY*"

        Private ReadOnly _description As New Label()
        Private ReadOnly _detail As New Label()
        Private ReadOnly _progress As New ProgressBar()
        Private ReadOnly _cancel As New Button()
        Private _cancelled As Boolean

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ControlBox = False
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(360, 110)
            _description.SetBounds(12, 10, 336, 20)
            _detail.SetBounds(12, 32, 336, 18)
            _progress.SetBounds(12, 54, 336, 18)
            _cancel.SetBounds(273, 78, 75, 24)
            _cancel.Text = "Cancel"
            _cancel.Visible = False
            AddHandler _cancel.Click, Sub() _cancelled = True
            Controls.AddRange(New Control() {_description, _detail, _progress, _cancel})
        End Sub

        ''' <summary>
        ''' Sets the window up. detail "*EMPTY*" (or empty) hides the detail line; maximum and
        ''' stepSize set the progress bar; owner and icon may be Nothing; allowCancel shows a Cancel
        ''' button whose press IsCancelled reports.
        ''' </summary>
        Public Sub Initialize(ByVal title As String, ByVal description As String, ByVal detail As String, _
                              ByVal showProgress As Boolean, ByVal maximum As Integer, ByVal stepSize As Integer, _
                              ByVal topMost As Boolean, ByVal owner As Form, ByVal icon As Icon, ByVal allowCancel As Boolean)
            Text = title
            _description.Text = description
            _detail.Visible = Not (String.IsNullOrEmpty(detail) OrElse detail = EmptyText)
            _detail.Text = If(_detail.Visible, detail, "")
            _progress.Visible = showProgress
            _progress.Minimum = 0
            _progress.Maximum = Math.Max(1, maximum)
            _progress.Value = 0
            _progress.Step = Math.Max(1, stepSize)
            Me.TopMost = topMost
            Me.Owner = owner
            If icon IsNot Nothing Then Me.Icon = icon
            ShowIcon = icon IsNot Nothing
            _cancel.Visible = allowCancel
            _cancelled = False
        End Sub

        ''' <summary>True once the user has pressed Cancel.</summary>
        Public ReadOnly Property IsCancelled() As Boolean
            Get
                Return _cancelled
            End Get
        End Property

        ''' <summary>
        ''' Moves the bar on by steps (a negative count moves it by the step size set in
        ''' Initialize); past the maximum it starts again from the beginning.
        ''' </summary>
        Public Sub PerformProgressStep(ByVal steps As Integer)
            Dim amount As Integer = If(steps < 0, _progress.Step, steps)
            Dim value As Integer = _progress.Value + amount
            If value > _progress.Maximum Then value = 0
            _progress.Value = value
            If Visible Then Refresh()
        End Sub

    End Class

End Namespace
