''' <summary>
''' Hidden rather than destroyed on close, so one instance can be shown again.
''' </summary>
Public Class LogicViewer


#Region " Public Members "

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Constructor.
    ''' </summary>
    ''' -------------------------------------------------------------------------------- 
    Public Sub New()

        InitializeComponent()

        ' Adding this handler makes sure the screen is updated when the language changes 
        ' without being destroyed.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub


#End Region

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Overrides message pump and handles messages before Windows or the control.
    ''' </summary>
    ''' <param name="m">Message.</param>
    ''' <remarks>
    ''' When the close message (WM_CLOSE, 16) arrives, the form is only hidden, so it
    ''' is not destroyed and can be shown again.
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Skipping the base handler means FormClosing never fires and the window handle is kept.
        If (m.Msg = 16) Then
            Me.Visible = False
            Exit Sub
        End If

        MyBase.WndProc(m)

    End Sub


    ''' <summary>
    ''' Sends focus back to Button1, the AcceptButton, so the read-only text never keeps it.
    ''' </summary>
    Private Sub uiLogic_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiLogic.LostFocus
        Button1.Focus()
        Exit Sub
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Updates all of the controls and their strings on this screen.
    ''' </summary>
    ''' -------------------------------------------------------------------------------- 
    Private Sub ml_UpdateControls()

        ' Runs only on LanguageChanged; the initial title comes from the form resources.
        Me.Text = ml_string(15, "DECS Logic Viewer")
        Exit Sub
    End Sub


    Private Sub LogicViewer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Icon = Basler.Utilities.ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")
    End Sub

End Class
