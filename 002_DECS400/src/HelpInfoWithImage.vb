''' <summary>
''' A help form that shows an image in uiImageHolder and lets the user resize it from menu items,
''' either to fixed percentages of the size recorded at load or by repeated 1.25 and 0.75 steps.
''' Load must run before any fixed-percentage zoom, because those handlers multiply
''' _actualImageSize, which starts as an empty size. The constructor subscribes ml_UpdateControls to
''' the language-change event and Disposed unsubscribes it, so the caption and menu text follow the
''' current language.
''' </summary>
Public Class HelpInfoWithImage
    Private Const _MAX_WIDTH As Integer = 3000
    Private Const _MAX_HEIGHT As Integer = 3000
    Private _actualImageSize As New Drawing.Size

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call

        'Add a handler for when the language changes
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub HelpInfoWithImage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Unsubscribing stops the event from holding a reference to this form and calling into its
        ' disposed controls.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub mnuZoom200_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZoom200.Click
        Try
            uiImageHolder.Width = _actualImageSize.Width * 2
            uiImageHolder.Height = _actualImageSize.Height * 2
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuZoom100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZoom100.Click
        uiImageHolder.Width = _actualImageSize.Width

        uiImageHolder.Height = _actualImageSize.Height
    End Sub

    Private Sub mnuZoom50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZoom50.Click
        ' Width times 0.5 is a Double that converts back to Integer with banker's rounding, so a
        ' width of 301 gives 150.5, which becomes 150.
        uiImageHolder.Width = _actualImageSize.Width * 0.5

        uiImageHolder.Height = _actualImageSize.Height * 0.5
    End Sub

   
    ''' <summary>
    ''' Whatever size the holder has at load becomes the 100% baseline for the menu zoom levels.
    ''' </summary>
    Private Sub HelpInfoWithImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Get the original size of the image so we can control the zoom percentage
        _actualImageSize.Width = uiImageHolder.Width

        _actualImageSize.Height = uiImageHolder.Height

    End Sub

    Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
        Dim uSizeIn As New Drawing.SizeF(1.25F, 1.25F)

        ' The limit is checked before scaling, so one step can pass it: a width of 2900 becomes
        ' 3625.
        If uiImageHolder.Width < _MAX_WIDTH And uiImageHolder.Height < _MAX_HEIGHT Then
            uiImageHolder.Scale(uSizeIn)
        End If


    End Sub

    ''' <summary>
    ''' Zoom Out has no lower limit, unlike Zoom In.
    ''' </summary>
    Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click
        Dim uSizeOut As New Drawing.SizeF(0.75F, 0.75F)
        uiImageHolder.Scale(uSizeOut)

    End Sub

    Private Sub mnuZoom150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoom150.Click
        uiImageHolder.Width = _actualImageSize.Width * 1.5
        uiImageHolder.Height = _actualImageSize.Height * 1.5
    End Sub

    Private Sub mnuZoom125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoom125.Click
        uiImageHolder.Width = _actualImageSize.Width * 1.25
        uiImageHolder.Height = _actualImageSize.Height * 1.25
    End Sub

    Private Sub mnuZoom75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoom75.Click
        uiImageHolder.Width = _actualImageSize.Width * 0.75
        uiImageHolder.Height = _actualImageSize.Height * 0.75
    End Sub

#Region "Language"
    Private Sub ml_UpdateControls()
        'This form is UI form specific
        Text = MLString.ml_string(161, "HelpInfoWithImage")

        MenuItem1.Text = MLString.ml_string(164, "Zoom")
        mnuZoomIn.Text = MLString.ml_string(162, "Zoom In (+)")
        mnuZoomOut.Text = MLString.ml_string(163, "Zoom Out (-)")

    End Sub
#End Region

End Class
