''' <summary>
''' Form that lets the user pick one of five predefined logic scheme files (.de4) and open it. Each
''' button builds a path to its file, passes it to the main MDI window's OpenFile with False, then
''' closes this form. A path is first tried in a LogicDefaults folder beside the executable, then
''' under the common application data folder. The constructor subscribes to a shared
''' language-changed event so captions can be refreshed, and the Disposed handler removes that same
''' subscription.
''' </summary>
Public Class LogicDefaults

#Region "Form Events"

    ''' <summary>
    ''' The shared LanguageChanged event holds a reference to this form once subscribed, so the
    ''' AddHandler here must stay paired with the RemoveHandler in the Disposed handler.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub LogicDefaults_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Without this, the shared event would keep this form alive and keep calling
        ' ml_UpdateControls on a disposed form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#End Region

#Region "Control Events"
    Private Sub uiCancel_Click(sender As Object, e As EventArgs) Handles uiCancel.Click
        Me.Close()
    End Sub

    Private Sub uiOpenOriginal_Click(sender As Object, e As EventArgs) Handles uiOpenOriginal.Click
        ' The folder beside the running executable is checked first.
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "LogicDefaults\OriginalDefaults.de4")
        ' The fallback path is not checked for existence, so if neither file exists, OpenFile
        ' receives this second path.
        If Not IO.File.Exists(path) Then path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", "LogicDefaults\OriginalDefaults.de4")
        ' The form closes after OpenFile returns, whatever the outcome of opening.
        AppObjects.AppScreens.MainMDI.OpenFile(path, False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same lookup-open-close pattern as the other buttons; only the file name differs.
    ''' </summary>
    Private Sub uiOpenSingleWithoutPSS_Click(sender As Object, e As EventArgs) Handles uiOpenSingleWithoutPSS.Click
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "LogicDefaults\Single DECS-400 without PSS.de4")
        If Not IO.File.Exists(path) Then path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", "LogicDefaults\Single DECS-400 without PSS.de4")
        AppObjects.AppScreens.MainMDI.OpenFile(path, False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern, using the single-unit with-PSS file.
    ''' </summary>
    Private Sub uiOpenSingleWithPss_Click(sender As Object, e As EventArgs) Handles uiOpenSingleWithPss.Click
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "LogicDefaults\Single DECS-400 with PSS.de4")
        If Not IO.File.Exists(path) Then path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", "LogicDefaults\Single DECS-400 with PSS.de4")
        AppObjects.AppScreens.MainMDI.OpenFile(path, False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern, using the dual-unit without-PSS file.
    ''' </summary>
    Private Sub uiOpenDualWithoutPss_Click(sender As Object, e As EventArgs) Handles uiOpenDualWithoutPss.Click
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "LogicDefaults\Dual DECS-400 without PSS.de4")
        If Not IO.File.Exists(path) Then path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", "LogicDefaults\Dual DECS-400 without PSS.de4")
        AppObjects.AppScreens.MainMDI.OpenFile(path, False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern, using the dual-unit with-PSS file.
    ''' </summary>
    Private Sub uiOpenDualWithPss_Click(sender As Object, e As EventArgs) Handles uiOpenDualWithPss.Click
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "LogicDefaults\Dual DECS-400 with PSS.de4")
        If Not IO.File.Exists(path) Then path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", "LogicDefaults\Dual DECS-400 with PSS.de4")
        AppObjects.AppScreens.MainMDI.OpenFile(path, False)
        Me.Close()
    End Sub

#End Region

#Region "Multilingual Support"

    ''' <summary>
    ''' Runs on each LanguageChanged event. Each caption is looked up by numeric id, with the
    ''' English text as the second argument to ml_string.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = MLString.ml_string(239, "Open Default Logic Scheme")
        Me.uiCancel.Text = MLString.ml_string(1025, "Cancel")

        ' Ids 240 to 244 cover the five scheme buttons, though they are assigned here in a
        ' different order than the ids.
        Me.uiOpenDualWithoutPss.Text = MLString.ml_string(242, "Dual DECS400 Without PSS")
        Me.uiOpenDualWithPss.Text = MLString.ml_string(243, "Dual DECS400 With PSS")
        Me.uiOpenOriginal.Text = MLString.ml_string(244, "Original DECS400 Defaults")
        Me.uiOpenSingleWithoutPSS.Text = MLString.ml_string(240, "Single DECS400 Without PSS")
        Me.uiOpenSingleWithPss.Text = MLString.ml_string(241, "Single DECS400 With PSS")

    End Sub


#End Region


End Class
