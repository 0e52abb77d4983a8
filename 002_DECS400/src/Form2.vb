' A Windows Forms window that exposes eight text boxes as public WithEvents fields, so other code
' can read them and attach Handles clauses; its constructor runs InitializeComponent, and its Load
' handler does nothing.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents TextBox23 As System.Windows.Forms.TextBox
    Public WithEvents TextBox24 As System.Windows.Forms.TextBox
    Public WithEvents TextBox25 As System.Windows.Forms.TextBox
    Public WithEvents TextBox26 As System.Windows.Forms.TextBox

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
