' Dialog form where the user enters an IPv4 address in four text boxes, saves it to the shared
' communication settings and connects over Ethernet. On load the boxes are first reset to zeros
' and the port box shows a fixed, read-only port. Then the saved address is split on dots to
' refill them. OK joins the boxes back into one address, saves it and connects. The dialog closes
' only if no exception occurred. Discovery closes the form once the shared comm object reports a
' connection.
Partial Public Class CommEthernet
    Private _ipAddress As String
    Public Const DEFAULT_CONNECTION_IPPORT As String = "2101"
    Public Const DEFAULT_IP As String = "10.0.1.22"

    Private _ethernet_flag As Boolean
    Public Property IPAddress() As String
        Get
            Return Me._ipAddress
        End Get
        Set(ByVal value As String)
            Me._ipAddress = value
        End Set
    End Property

    Public Property EthernetFlag() As Boolean
        Get
            Return Me._ethernet_flag
        End Get
        Set(ByVal value As Boolean)
            Me._ethernet_flag = value
        End Set
    End Property

    Private Function ValidIpAddress() As Boolean
        ' Joins the four boxes into a dotted address and copies it into both the property and the
        ' shared settings. Nothing is checked, so this always returns True.
        IPAddress = uiIPAddress1.Text + "." + uiIPAddress2.Text + "." + uiIPAddress3.Text + "." + uiIPAddress4.Text
        AppObjects.AppUtils.Comm.CommSettings.IPAddress = IPAddress

        Return True

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim success As Boolean = True

        'validate user input
        Try
            If Not ValidIpAddress() Then
                success = False
            Else
                ' Save runs before Connect, so the address is persisted even when the connection
                ' attempt throws.
                AppObjects.AppUtils.Comm.CommSettings.Save()

                ' try to connect now
                AppObjects.AppUtils.Comm.Connect(Global.Communications.ICommunicationPort.ConnectionMethod.Ethernet, IPAddress, "COM1", 9600)
            End If

        Catch ex As Exception
            ' Any exception from building, saving or connecting is logged with its stack trace and
            ' turns the result into a failure.
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace(), "")
            success = False
        End Try

        If success = True Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' DialogResult None keeps the modal dialog open after a failure, so the user can
            ' correct the address and retry.
            Me.DialogResult = DialogResult.None
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub CommEthernet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Defaults are written before restoring, so the boxes still show zeros when the saved
            ' address cannot be split into four parts.
            InitControls()
            SetViewDefaultUserValues()
            RestoreCommSettings()

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace(), "")
            '  eatit error - not much can be done here
        End Try
    End Sub
    '
    ' Load persisted values
    '
    Private Sub RestoreCommSettings()
        Try
            LoadIpaddress()
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace(), "")
            '  eatit error - not much can be done here
        End Try
    End Sub
    '
    ' Setup default values
    '
    Private Sub SetViewDefaultUserValues()
        uiIPAddress1.Text = "0"
        uiIPAddress2.Text = "0"
        uiIPAddress3.Text = "0"
        uiIPAddress4.Text = "0"

        uiIPPort.Text = DEFAULT_CONNECTION_IPPORT
        uiIPPort.ReadOnly = True
    End Sub

    Private Sub LoadIpaddress()
        ' Reads the persisted address into the property before it is shown in the view.
        IPAddress = AppObjects.AppUtils.Comm.CommSettings.IPAddress
        ' need to set the view as well
        SetIPValues(IPAddress)
    End Sub
    Private Sub SetIPValues(ipValue As String)
        ' parse the IPAddress - fragile
        Dim o As Char = "."c
        Dim entry = ipValue
        Dim fields = entry.Split(o)
        If fields.Length = 4 Then
            uiIPAddress1.Text = fields(0)
            uiIPAddress2.Text = fields(1)
            uiIPAddress3.Text = fields(2)
            uiIPAddress4.Text = fields(3)
        End If
    End Sub
    Private Sub InitControls()
        AppUtils.Control.InitControlEventHandlers(uiIPAddress1)
        AppUtils.Control.InitControlEventHandlers(uiIPAddress2)
        AppUtils.Control.InitControlEventHandlers(uiIPAddress3)
        AppUtils.Control.InitControlEventHandlers(uiIPAddress4)
    End Sub

    Private Sub Discovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDiscovery.Click
        AppObjects.AppUtils.Comm.ActivateDiscovery()
        ' Closes only when discovery has left a live connection; otherwise the form stays open for
        ' manual entry.
        If AppObjects.AppUtils.Comm.IsConnected Then ' are we connected. ?
            Me.Close()
        End If
    End Sub
End Class
