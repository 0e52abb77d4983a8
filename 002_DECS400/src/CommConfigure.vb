' Lets the user pick a serial port name and reconnect the shared Comm object over RS-232 with it.
' On Load the list is filled with COM1 to COM100 and the saved port is selected. Each selection is
' written straight into Comm.CommSettings.PortName, and OK saves those settings, reconnects with
' their port and BAUD, and closes. Exceptions during load or OK are only logged, so after a failed
' OK the form stays open.
Imports Communications

Public Class CommConfigure

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub CommConfigure_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub CommConfigure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The list must be filled before RestoreCommSettings tries to select the saved port
            ' name in it.
            Call InitCommPortNameList()
            Call RestoreCommSettings()
        Catch ex As Exception
            Call AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Save runs before Connect, so the stored settings match the connection being made. If
        ' either call throws, Close is skipped and the error goes only to the log.
        Try
            ' save the comm configuration
            AppObjects.AppUtils.Comm.CommSettings.Save()
            ' reinitialize the communications object
            AppObjects.AppUtils.Comm.Connect(ICommunicationPort.ConnectionMethod.SerialRS232, "", AppObjects.AppUtils.Comm.CommSettings.PortName, CInt(AppObjects.AppUtils.Comm.CommSettings.BAUD))
            ' close the settings window
            Close()
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace), "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub InitCommPortNameList()
        cboPortName.Items.Clear()
        ' Adds 100 entries named "COM1" through "COM100".
        For Ndx As Integer = 1 To 100
            Call cboPortName.Items.Add(String.Concat("COM", Ndx.ToString))
        Next
    End Sub

    Private Sub RestoreCommSettings()
        Try
            ' Selecting an item raises SelectedIndexChanged, which writes the same name back into
            ' the settings.
            cboPortName.SelectedItem = AppObjects.AppUtils.Comm.CommSettings.PortName
        Catch ex As Exception
            Call AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    Private Sub cboPortName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPortName.SelectedIndexChanged
        ' The shared settings change as soon as an entry is picked. They are saved to storage only
        ' by OK.
        AppObjects.AppUtils.Comm.CommSettings.PortName = cboPortName.SelectedItem.ToString
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(13, "Communications Configuration")

        Me.btnCancel.Text = MLString.ml_string(805, "Cancel")
        Me.btnOK.Text = MLString.ml_string(14, "Connect")
        ' Replaces the first four of the entries Load added, so the list must already hold at
        ' least four items when this runs.
        Me.cboPortName.Items(0) = MLString.ml_string(1999, "COM1")
        Me.cboPortName.Items(1) = MLString.ml_string(2000, "COM2")
        Me.cboPortName.Items(2) = MLString.ml_string(2001, "COM3")
        Me.cboPortName.Items(3) = MLString.ml_string(2002, "COM4")
        Me.LinkLabel21.Text = MLString.ml_string(16, "Comm Port")

    End Sub
End Class
