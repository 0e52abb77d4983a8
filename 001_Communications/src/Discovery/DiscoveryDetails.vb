Namespace Discovery
''' -----------------------------------------------------------------------------
''' <summary>
''' Details Dialog showing the details of a device found on the network
''' </summary>
''' -----------------------------------------------------------------------------
Public Class DiscoveryDetails
    Inherits System.Windows.Forms.Form

#Region " Windows Form Code "

#Region " Component Code "

    ''' <summary>
    ''' Leaves every box with its resource text.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs after InitializeComponent, so these values replace the resource text in each read-only
    ''' box.
    ''' </summary>
    Public Sub New(ByVal sn As String, ByVal mac As String, ByVal ip As String,
        ByVal port As String, ByVal deviceID As String, ByVal appVer As String,
        ByVal bootCode As String, ByVal modelNum As String, ByVal styleNum As String,
        ByVal network As String)
        InitializeComponent()

        'Populate the details
        uiSN.Text = sn
        uiMac.Text = mac
        uiIP.Text = ip
        uiDeviceID.Text = deviceID
        uiAppVer.Text = appVer
        uiBoot.Text = bootCode
        uiPort.Text = port
        uiModelNum.Text = modelNum
        uiStyleNum.Text = styleNum
        uiNetwork.Text = network
    End Sub

#End Region

#End Region

    Private Sub uiClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiClose.Click
        ' The button is also the CancelButton with DialogResult Cancel, so Escape closes the
        ' dialog too.
        Me.Close()
    End Sub
End Class
End Namespace
