''' <summary>
''' Dialog that asks for a serial number and closes with OK only when the typed text equals the
''' stored firmware serial setting, otherwise Cancel.
''' </summary>
Public Class SerialNumberMessage

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If uiSerialNumber.Text = AppObjects.AppUtils.Settings("FIRMWARE")(FirmwareIndex.SERIAL).Current Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub SerialNumberMessage_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Starts the field empty so the user has to type the serial.
        uiSerialNumber.Text = ""
    End Sub
End Class
