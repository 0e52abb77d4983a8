' Downloads a trending log from the DECS device into a user-chosen .log file over XModem, and
' shows live progress while it runs. Loading the form turns automatic metering off so polling does
' not collide with the download, and closing the form turns it back on. The Download File button
' leads to a save dialog and then to DownloadFile. DownloadFile sends the rt.log command, waits
' for the start response, and receives the file through the _transfer object. That object is
' shared with the Cancel button and with the transfer event handlers, which update the status
' controls on the UI thread.
Option Strict On
Option Explicit On

Imports Communications
Imports Communications.DECS
Imports Communications.XModem
Imports DECSLibrary
Imports System.Windows.Forms
Imports System.IO


Public Class TrendingDownload

    'CONSTANTS
    Private Const _LOG_FILE_FILTER As String = "Log Files (*.log)|*.log"

    '-----------------------------------------------------------------------------
    '   NOTE: Location for variable and constant declarations.
    '-----------------------------------------------------------------------------


    ' module level variable
    Private WithEvents _print As New Printing


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Paired with the RemoveHandler in TrendingDownload_Disposed, so the form stops receiving
        ' language changes once it is disposed.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls

    End Sub

    Private Sub TrendingDownload_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
    End Sub


    Public Sub New(ByRef decsDataHandler As IDecsDataHandler, _
                   xModemPort As IXModemPort)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Event Handlers "

    Private Sub TrendingDownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' Sets the cursor on the owning form, so the form must be shown with an Owner.
            Me.Owner.Cursor = Cursors.WaitCursor

            ' Disable automatic metering so it does not conflict with data log download.
            AppUtils.Comm.MeteringDisabled = True
            ' Both flags are cleared again in TrendingDownload_Closing, in the reverse order.
            AppUtils.Comm.MasterStopMetering = True

            ' Starts in the idle state: Download enabled, Cancel disabled, status fields empty and
            ' progress bar hidden.
            ClearTransferStatus(True)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message() & ControlChars.NewLine & ex.StackTrace, "")
            Me.Close()

        Finally
            Me.Owner.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub TrendingDownload_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        AppUtils.Comm.MasterStopMetering = False
        AppUtils.Comm.MeteringDisabled = False

    End Sub

#End Region

#Region " Update Report "


    ''' <summary>
    ''' Clears the trending DownloadComplete flag and sends the rt data-log command, with Close
    ''' disabled while the command is sent. Errors go to the log file rather than to the user.
    ''' </summary>
    Private Sub UpdateReport()

        Try
            Me.Cursor = Cursors.WaitCursor


            ' Setup trending parameters.
            With AppUtils.DataLog.Trending
                .DownloadComplete = False
            End With

            ' Disable close button so it does not get clicked until download has completed.
            uiClose.Enabled = False

            ' Send request for DECS data.
            AppUtils.DataLog.SendDataLogCommand("rt")

            uiClose.Enabled = True

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message() & ControlChars.NewLine & ex.StackTrace, "")

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region " Download File Methods & Event Handlers "

    Private Sub uiDownloadFile_Click(sender As Object, e As EventArgs) Handles uiDownloadFile.Click

        Dim fileSaveDialog As New SaveFileDialog()
        Dim fileInfo As FileInfo
        Dim sFileName As String
        Dim downloadSuccess As Boolean = False

        fileSaveDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        fileSaveDialog.FilterIndex = 1
        fileSaveDialog.RestoreDirectory = True
        fileSaveDialog.Filter = Me._LOG_FILE_FILTER

        ' A cancelled dialog returns before any command reaches the device.
        If fileSaveDialog.ShowDialog() <> DialogResult.OK Then
            Return
        End If

        sFileName = fileSaveDialog.FileName()

        downloadSuccess = False
        fileInfo = New FileInfo(sFileName)

        ' Appends the extension when the chosen name lacks it, comparing case-insensitively:
        ' "data.txt" becomes "data.txt.log", while "DATA.LOG" is kept as is.
        If fileInfo.Extension.ToLower() <> ".log" Then
            sFileName &= ".log"
        End If

        ' DownloadFile leaves the buttons in the transfer state on success; the
        ' ClearTransferStatus calls below restore them.
        downloadSuccess = DownloadFile(sFileName)

        If downloadSuccess Then
            ' ml_string looks up only the numeric resource ID; the English text passed with it is
            ' not used by that function.
            MessageBox.Show(MLString.ml_string(1411, "The following file was downloaded successfully:") & vbNewLine & vbNewLine & vbTab & sFileName, MLString.ml_string(1330, "File Download Complete!"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearTransferStatus(True)
        Else
            MessageBox.Show(MLString.ml_string(1410, "The following file was not downloaded successfully:") & vbNewLine & vbNewLine & vbTab & sFileName, MLString.ml_string(1332, "File Download Incomplete!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Passes False so the file name, the final transfer state and the progress stay
            ' visible after a failure.
            ClearTransferStatus(False)
        End If

    End Sub

    Private Function DownloadFile(fileName As String) As Boolean

        Dim _commandSent As Boolean
        Dim _response As String
        Dim _downloadSuccess As Boolean = False

        ' Command is set first because it is also the text passed to SendCommandGetResponse.
        AppUtils.DataLog.Command = "rt.log"
        _commandSent = False

        Me.Cursor = Cursors.WaitCursor
        StartTransferStatus()

        _response = String.Empty

        '--> Wait for the rt.log command.
        If AppUtils.Comm.SendCommandGetResponse(AppUtils.DataLog.Command, _response, AppUtils.DataLog.Responses.DOWNLOAD_START, True, 3000, 5000, False, True) = DecsASCIIProtocol.SendStatus.SendOK Then
            _commandSent = True
        Else
            ' Shows Failed, then re-enables the buttons while keeping that text visible, because
            ' ClearTransferStatus(False) leaves the status fields alone.
            Me.uiTransferState.Text = XModemFileTransfer.TransferStatus.Failed.ToString()
            Me.ClearTransferStatus(False)
            Me.Cursor = Cursors.Default
            Return False
        End If


        '-----------------------------------------------------------------
        '   BEGIN Receiving XModem File
        '-----------------------------------------------------------------
        Try
            Me.uiFileName.Text = fileName
            '--> Setup transfer related actions only to gather information  
            '   for the transfer status group.
            _transfer = New XModemFileTransfer(XModemProtocol.Xmodem1k, AppUtils.Comm.GetXModemPort())

            '--> Receive file.
            If _transfer.Download(fileName) = XModemFileTransfer.TransferStatus.Completed Then
                '--> Successful file transfer.
                If AppUtils.Comm.GetResponse(True, _response, AppUtils.DataLog.Responses.TRANSMIT_SUCCESS, 500, 5000, False, "<UNKNOWN>") = DecsASCIIProtocol.SendStatus.SendOK Then
                    ' Success needs both a Completed XModem status and the device's
                    ' TRANSMIT_SUCCESS response afterwards.
                    _downloadSuccess = True
                End If

            End If

        Catch ex As IOException
            MsgBox(ex.Message())
            _downloadSuccess = False

        Catch ex As Exception
            MsgBox(ex.Message())
            _downloadSuccess = False

        Finally
            Me.Cursor = Cursors.Default
            ' _transfer is still Nothing if the constructor threw before any earlier download had
            ' assigned it.
            If _transfer IsNot Nothing Then Me.uiTransferState.Text = _transfer.Status.ToString()
        End Try

        '-----------------------------------------------------------------
        '   END Receiving XModem File
        '-----------------------------------------------------------------

        Return _downloadSuccess

    End Function

    Private WithEvents _transfer As XModemFileTransfer = Nothing

    Private Sub uiCancelDownload_Click(sender As Object, e As EventArgs) Handles uiCancelDownload.Click

        ' The Cancel button is enabled only by StartTransferStatus and disabled again by
        ' ClearTransferStatus.
        _transfer.CancelDownload()

    End Sub

    ''' <summary>
    ''' Puts the buttons into the in-transfer state, so only Cancel can be clicked until
    ''' ClearTransferStatus runs.
    ''' </summary>
    Private Sub StartTransferStatus()

        uiCancelDownload.Enabled = True
        uiDownloadFile.Enabled = False
        uiProgressBar.Visible = True
        uiClose.Enabled = False

    End Sub

    Private Sub ClearTransferStatus(Optional clearTransferInfo As Boolean = True)

        uiCancelDownload.Enabled = False
        uiDownloadFile.Enabled = True
        uiClose.Enabled = True
        If clearTransferInfo Then
            ' Clear transfer status controls.
            uiFileName.Text = ""
            uiCurrentBlock.Text = ""
            uiTime.Text = ""
            uiTransferState.Text = ""
            ' Maximum is reset to 0 here and set again when the next transfer begins.
            uiProgressBar.Minimum = 0
            uiProgressBar.Maximum = 0
            uiProgressBar.Visible = False
        End If

    End Sub

#End Region

#Region " Print or Save Report "

    ''' <summary>
    ''' Builds a heading such as "DECS-400 Trending REPORT" from resource 99 and the enum name.
    ''' Inside this method the Boolean parameter _print hides the Printing field, so Me._print is
    ''' needed to reach the field.
    ''' </summary>
    Private Sub PrintOrSaveReport(Optional ByVal _print As Boolean = True)

        Dim type As AppDataLog.PrintOptions = AppDataLog.PrintOptions.REPORT
        Dim typeStr As String = type.ToString()
        Dim data() As String = AppUtils.DataLog.GetTrendingText(type)
        Dim header As String
        Dim title As String

        ' Setup the print head.
        header = ("DECS-400 " & MLString.ml_string(99, "Trending")) & " " & typeStr

        If _print = False Then

            title = header & MLString.ml_string(1336, " Print To File...")

        ElseIf _print = True Then

            title = header & MLString.ml_string(1335, " Print Preview...")
            Me._print.PrintPreview(Owner, data, header, "Print Preview")
        End If

    End Sub

#End Region

#Region " User Interface Event Handlers "

    Private Sub uiClose_Click(sender As Object, e As EventArgs) Handles uiClose.Click

        Me.Close()

    End Sub

    Private Sub uiDownloadReport_Click(sender As System.Object, e As System.EventArgs)

        UpdateReport()

    End Sub

#End Region

#Region " Multi Language Functions "

    ''' <summary>
    ''' Reloads every caption from the resource file by numeric ID whenever the runtime language
    ''' changes.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Text = MLString.ml_string(792, "Trending File Download")

        Label1.Text = MLString.ml_string(27, "Transfer State")
        uiCancelDownload.Text = MLString.ml_string(15, "Cancel")
        uiClose.Text = MLString.ml_string(35, "&Close")
        uiDownloadFile.Text = MLString.ml_string(21, "Download File")
        uiFileNameTitle.Text = MLString.ml_string(29, "File Name")
        uiTransferStatusBox.Text = MLString.ml_string(23, "Transfer Status")

    End Sub

#End Region

#Region " Transfer Monitoring Events and Delegates "

    ''' <summary>
    ''' These delegates match the event signatures, so each handler can re-invoke itself through
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub BeginTransferDelegate(e As XModemFileTransfer.TransferStatus)
    Private Delegate Sub DataPacketTransferredDelegate(numOfTotalBytes As Long, timeElapsed As TimeSpan)
    Private Delegate Sub EndTransferDelegate(e As XModemFileTransfer.TransferStatus, timeElapsed As TimeSpan)

    Private Sub _transfer_BeginTransfer(e As XModemFileTransfer.TransferStatus) _
                        Handles _transfer.BeginTransfer

        ' When the event arrives off the UI thread, the handler re-runs itself on the form's
        ' thread, because controls may only be touched from the thread that created them.
        If Me.InvokeRequired Then
            Me.Invoke(New BeginTransferDelegate(AddressOf _transfer_BeginTransfer), e)
        Else
            uiTransferState.Text = _transfer.Status.ToString()
            ' The progress scale is in bytes, the same unit as numOfTotalBytes in
            ' DataPacketTransferred.
            uiProgressBar.Maximum = 96354
            uiProgressBar.Value = 0
        End If

    End Sub

    Private Sub _transfer_DataPacketTransferred(numOfTotalBytes As Long, timeElapsed As TimeSpan) _
        Handles _transfer.DataPacketTransferred

        If Me.InvokeRequired Then
            Me.Invoke(New DataPacketTransferredDelegate(AddressOf _transfer_DataPacketTransferred), numOfTotalBytes, timeElapsed)
        Else
            ' For example, 1 h 5 min 9 s displays as "01:05:09 (hh:mm:ss)".
            uiTime.Text = String.Format("{0}:{1}:{2} (hh:mm:ss)", GetFormatedTime(timeElapsed.Hours), GetFormatedTime(timeElapsed.Minutes), GetFormatedTime(timeElapsed.Seconds))
            uiTransferState.Text = _transfer.Status.ToString()
            ' For example, 96354 bytes gives 94.0957 KB, which is shown as "94.1 KB".
            uiCurrentBlock.Text = String.Format("Downloaded:  {0} KB", GetFormatedKBytes(numOfTotalBytes))

            ' Setting Value above Maximum would throw ArgumentOutOfRangeException. This check also
            ' keeps the Int32 conversion in range, so beyond the maximum the bar simply stays
            ' where it was last set.
            If numOfTotalBytes <= uiProgressBar.Maximum Then
                uiProgressBar.Value = CType(numOfTotalBytes, Int32)
            End If
        End If

    End Sub

    Private Sub _transfer_EndTransfer(e As XModemFileTransfer.TransferStatus, timeElapsed As TimeSpan) _
        Handles _transfer.EndTransfer

        If Me.InvokeRequired Then
            Me.Invoke(New EndTransferDelegate(AddressOf _transfer_EndTransfer), e, timeElapsed)
        Else
            uiTransferState.Text = _transfer.Status.ToString()
        End If

    End Sub

    ''' <summary>
    ''' The "00" format pads to at least two digits: 7 becomes "07", while 125 stays "125".
    ''' </summary>
    Private Shared Function GetFormatedTime(timeValue As Double) As String

        Return Format(timeValue, "00")

    End Function

    ''' <summary>
    ''' Floating-point division with one decimal place: 512 bytes gives "0.5", and 1536 bytes gives
    ''' "1.5".
    ''' </summary>
    Private Shared Function GetFormatedKBytes(numOfBytes As Long) As String

        Return Format(numOfBytes / 1024, "#0.0")

    End Function

#End Region

End Class
