' Reads four identification strings (device name, station name and two user names) from the
' connected device, shows them in text boxes and writes edited values back. On load the boxes are
' cleared. With no connection they are disabled; otherwise the device is queried with the SG-ID
' command and the reply is split into the four private fields, which are then copied into the
' boxes. Each TextChanged handler copies its box back into its field, so the fields follow what
' the user types. Sending checks the access level, then issues four SG-IDn= commands in a fixed
' order and stops at the first one whose echo is missing.
#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports Statements "

Imports AppObjects
Imports Communications

#End Region

Public Class DeviceIDSetupForm

#Region " Constants "

    ''' <summary>
    ''' Read command; finding this text echoed in the reply is the only test GetIDInfoFromDevice
    ''' uses to tell a good read from a failed one.
    ''' </summary>
    Public Const SG_ID_COMMAND As String = "SG-ID"

#End Region

#Region " Screen Form Member Variables "

    ''' <summary>
    ''' These fields, not the text boxes, are what the Send methods put on the wire; the TextChanged
    ''' handlers keep them in step with the boxes.
    ''' </summary>
    Dim _deviceID As String
    Dim _stationID As String
    Dim _userID1 As String
    Dim _userID2 As String

#End Region

#Region " User Initiated Methods "

#Region " Buttons and Menu Click Handlers "

    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click

        Close()

    End Sub

#End Region

#Region " Form Event Handlers "

    Private Sub DeviceIDSetupForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing the boxes also raises their TextChanged handlers, which empty the four fields,
        ' so a failed or short read leaves nothing stale to send.
        ClearControls()
        If AppUtils.Comm.IsConnected = False Then
            DisableControls()
        Else
            GetIDInfoFromDevice()
        End If

    End Sub


    ''' <summary>
    ''' uiClose is left enabled, so the form can still be dismissed when there is no connection.
    ''' </summary>
    Private Sub DisableControls()

        uiSendIDInfo.Enabled = False
        uiDeviceID.Enabled = False
        uiStationID.Enabled = False
        uiUserID1.Enabled = False
        uiUserID2.Enabled = False

    End Sub

    Private Sub uiSendIDInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSendIDInfo.Click
        SendIDInfoToDevice()
    End Sub

    Private Sub ClearControls()

        uiDeviceID.Text = ""
        uiStationID.Text = ""
        uiUserID1.Text = ""
        uiUserID2.Text = ""

    End Sub

    ''' <summary>
    ''' Setting Text raises the TextChanged handlers, which write the same values back into the
    ''' fields; the round trip changes nothing.
    ''' </summary>
    Private Sub RefreshControls()

        uiDeviceID.Text = _deviceID
        uiStationID.Text = _stationID
        uiUserID1.Text = _userID1
        uiUserID2.Text = _userID2

    End Sub
#End Region

#Region " Device Access Methods "

    Private Sub GetIDInfoFromDevice()

        Dim response As String = ""

        ' The reply is collected into response; if it does not contain the command text, the read
        ' is reported as an error and the boxes stay empty.
        AppUtils.Comm.SendCommandGetResponse(SG_ID_COMMAND, response, "> ", False, 0, -1, False, True)
        If InStr(response, SG_ID_COMMAND) = 0 Then
            Dim msg As String = MLString.ml_string(1356, "There was an error reading device ID information from the device.")
            Dim title As String = MLString.ml_string(1357, "Error Reading Device ID Info")
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The line break that opens the reply is dropped, the CRs are removed, and the text is
            ' split on LF, so vbCrLf & "A" & vbCrLf & "B" & vbCrLf & "C" & vbCrLf & "D" gives {"A",
            ' "B", "C", "D"} for device, station, user 1 and user 2, in that order; an empty name
            ' stays an empty field in its place.
            If response.StartsWith(vbCrLf) Then response = response.Substring(2)
            Dim sitestrings() As String = response.Replace(vbCr, "").Split(CType(vbLf, Char()))

            ' Lines beyond the fourth are ignored. With fewer than four lines the fields keep the
            ' empty values set at load, and RefreshControls still runs.
            If sitestrings.Length >= 4 Then
                _deviceID = sitestrings(0)
                _stationID = sitestrings(1)
                _userID1 = sitestrings(2)
                _userID2 = sitestrings(3)
            End If
            RefreshControls()
        End If

    End Sub

    Private Sub SendIDInfoToDevice()

        ' Global access skips the prompt; any other level needs AskUserForPassword to succeed
        ' before any command is sent.
        Dim accessLevel As Communications.PasswordAccessLevel = AppUtils.Comm.GetDeviceAccessLevel()
        If accessLevel <> Communications.PasswordAccessLevel.Global Then
            If AppUtils.Comm.AskUserForPassword(AppScreens.MainMDI) = False Then

                Dim msg As String = MLString.ml_string(1358, "You do not have permission to update device information.")
                Dim title As String = MLString.ml_string(1359, "Device ID Info Not Updated")

                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ' The four writes run in this order. A failure stops the remaining ones, but the values
        ' already written stay on the device.
        If Not SendDeviceName() Then
            Dim msg As String = MLString.ml_string(1360, "There was an error updating device ID information.")
            Dim title As String = MLString.ml_string(1361, "Device Name Not Updated")
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not SendStationName() Then
            Dim msg As String = MLString.ml_string(1360, "There was an error updating device ID information.")
            Dim title As String = MLString.ml_string(1362, "Station Name Not Updated")
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not SendUserName1() Then
            Dim msg As String = MLString.ml_string(1360, "There was an error updating device ID information.")
            Dim title As String = MLString.ml_string(1363, "User Name 1 Not Updated")
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not SendUserName2() Then
            Dim msg As String = MLString.ml_string(1360, "There was an error updating device ID information.")
            Dim title As String = MLString.ml_string(1364, "User Name 2 Not Updated")
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim msg2 As String = MLString.ml_string(1365, "Device ID information successfully sent to device.")
        Dim title2 As String = MLString.ml_string(1366, "Device ID Info Updated")
        MessageBox.Show(msg2, title2, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Function SendDeviceName() As Boolean

        ' An empty name still sends "SG-ID1=". Success means the command appears in the reply,
        ' ignoring case; for example, "SG-ID1=Pump" matches a reply holding "sg-id1=PUMP".
        Dim cmd As String = "SG-ID1=" & _deviceID
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(cmd, response, "> ", False, 0, -1, False, True)
        If InStr(UCase(response), UCase(cmd)) = 0 Then
            Return False
        End If
        Return True

    End Function

    Private Function SendStationName() As Boolean

        ' Same echo check as SendDeviceName, using the second slot for the station name.
        Dim cmd As String = "SG-ID2=" & _stationID
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(cmd, response, "> ", False, 0, -1, False, True)
        If InStr(UCase(response), UCase(cmd)) = 0 Then
            Return False
        End If
        Return True

    End Function

    Private Function SendUserName1() As Boolean

        ' Same echo check, using the third slot for the first user name.
        Dim cmd As String = "SG-ID3=" & _userID1
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(cmd, response, "> ", False, 0, -1, False, True)
        If InStr(UCase(response), UCase(cmd)) = 0 Then
            Return False
        End If
        Return True

    End Function

    Private Function SendUserName2() As Boolean

        ' Same echo check, using the fourth slot for the second user name.
        Dim cmd As String = "SG-ID4=" & _userID2
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(cmd, response, "> ", False, 0, -1, False, True)
        If InStr(UCase(response), UCase(cmd)) = 0 Then
            Return False
        End If
        Return True

    End Function

#End Region

#Region " User Changed Handlers "

    ''' <summary>
    ''' Runs for typing and for programmatic changes from ClearControls and RefreshControls alike.
    ''' </summary>
    Private Sub uiDeviceID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiDeviceID.TextChanged

        _deviceID = uiDeviceID.Text

    End Sub

    Private Sub uiStationID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiStationID.TextChanged

        _stationID = uiStationID.Text

    End Sub

    Private Sub uiUserID1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiUserID1.TextChanged

        _userID1 = uiUserID1.Text

    End Sub

    Private Sub uiUserID2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiUserID2.TextChanged

        _userID2 = uiUserID2.Text

    End Sub

#End Region

#Region " Multi-Language String Methods "

    ''' <summary>
    ''' Re-reads each caption by its string number, with the English text as the fallback; the form
    ''' runs this whenever LanguageChanged is raised.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Text = MLString.ml_string(122, "Device ID Setup")

        Label1.Text = MLString.ml_string(830, "Device Name")
        Label2.Text = MLString.ml_string(126, "Station Name")
        Label3.Text = MLString.ml_string(127, "User Name 1")
        Label4.Text = MLString.ml_string(128, "User Name 2")

        uiClose.Text = MLString.ml_string(831, "Close")

        uiSendIDInfo.Text = MLString.ml_string(123, "Send ID Information")

    End Sub

#End Region

#End Region

#Region " Event Handlers "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' LanguageChanged is a shared event, so the form's handler stays attached until the
        ' Disposed handler removes it; without that removal the event would keep the disposed form
        ' reachable and keep calling into it.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub DeviceIDSetupForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#End Region

End Class
