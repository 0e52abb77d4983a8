Imports Communications.DECS
Imports Communications.DECS.DECS
Imports Communications.XModem
Imports Basler.Utilities

Public Class ComtradeDownload

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   Data
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Const _LOG_FILE_FILTER As String = "Log Files (*.log)|*.log"
	Private Const _COMTRADE_FILE_FILTER As String = "COMTRADE Files (*.cfg)|*.cfg"
	Private Const _SAVE_FILE_TITLE As String = "Save Downloaded File As..."
	Private Const _SAVE_FILES_TITLE As String = "Save Downloaded Files As..."

	''' <summary>
	''' Starts as default options in application storage and is replaced by whatever Restore returns
	''' when the form loads.
	''' </summary>
	Private _option As UserSettings.DownloadOptions = New UserSettings.DownloadOptions(vbUserSettings.UserStorageOption.Application)
	''' <summary>
	''' Set through RecordInfo before the form loads and shown only once, in Load.
	''' </summary>
	Private _recordInfo As String
	Public filename2 As String
	Public filenameflag As Boolean
	''' <summary>
	''' Each DownloadFile call puts a new transfer object here, so the WithEvents handlers below
	''' follow the newest transfer. It is Nothing until the first download.
	''' </summary>
	Private WithEvents _transfer As XModemFileTransfer = Nothing

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   Methods
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Public Sub New()
		'
		' Use this constructor for testing
		'
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call
		AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
	End Sub

	''' <summary>
	''' Unhooks the shared language-change event so it no longer refers to this form after disposal.
	''' </summary>
	Private Sub ComtradeDownload_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
		RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
	End Sub

	Public Sub New(ByRef decsDataHandler As Global.Communications.DECS.IDecsDataHandler, ByVal xModemPort As Global.Communications.XModem.IXModemPort)
		'
		' Use this constructor for production
		'
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call
	End Sub

	Private Sub ComtradeDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

		'----------------------------------------
		'   Disable DECS metering on the comm port
		'----------------------------------------
		' Stop metering data from DECS.  Comtrade data overflows the input buffer 
		' and prevents the receipt of any other command responses
		AppUtils.Comm.MeteringDisabled = True

		' Must run before the radio buttons are set. Setting Checked fires the matching
		' CheckedChanged handler, which saves _option, so the restored value is saved again.
		RestoreDownloadOptions()

		' Set download option radio buttons
		Select Case (_option.FileTypeSelected)

			Case UserSettings.DownloadOptions.FileType.BinaryComtrade
				uiOptionBinary.Checked = True

			Case UserSettings.DownloadOptions.FileType.AsciiComtrade
				uiOptionAscii.Checked = True

			Case UserSettings.DownloadOptions.FileType.AsciiLog
				uiOptionAsciiLog.Checked = True

		End Select

		uiRecordListTitle.Text = AppUtils.DataLog.RECORD_LIST_TITLE
		uiSelectedRecord.Text = _recordInfo

		' Uses the default argument, which hides the status box and enables Download and Close.
		ClearTransferStatus()

	End Sub

	Private Sub RestoreDownloadOptions()
		' This routine restores the download file format options.

		Dim restoreFailed As Boolean = False

		Try
			' A UserSettingsException is logged and handled below. Any other exception, including
			' a failed DirectCast, is not caught here.
			_option = DirectCast(_option.Restore(), UserSettings.DownloadOptions)
		Catch ex As vbUserSettings.UserSettingsException
			restoreFailed = True
			AppUtils.FileIO.UpdateLog(ex.Message, "")
		End Try

		' On failure the existing _option object is kept and only its file type is forced to
		' BinaryComtrade.
		If restoreFailed Then
			' Set to default
			_option.FileTypeSelected = UserSettings.DownloadOptions.FileType.BinaryComtrade

			' Inform user & log
			AppUtils.FileIO.UpdateLog("No PID Record List found.  Default list created.", "")
		End If

	End Sub

	''' <summary>
	''' Load reads this value only once, so changing it after the form is shown does not update the
	''' label.
	''' </summary>
	Public Property RecordInfo() As String
		Get
			RecordInfo = _recordInfo
		End Get
		Set(ByVal Value As String)
			_recordInfo = Value
		End Set
	End Property

	Private Sub uiDownloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDownloadFile.Click

		Dim sFd As New SaveFileDialog()
		Dim selFileName As String
		Dim selFileName2 As String
		Dim selFile As IO.FileInfo

		'----------------------------------------
		'   Select File Type
		'----------------------------------------
		sFd.FilterIndex = 1
		' The filter only narrows the list the dialog shows, and the user can still type any
		' extension. That is why the extension is checked again after the dialog.
		Select Case (_option.FileTypeSelected)

			Case UserSettings.DownloadOptions.FileType.AsciiLog
				sFd.Filter = _LOG_FILE_FILTER
				sFd.Title = _SAVE_FILE_TITLE

			Case UserSettings.DownloadOptions.FileType.BinaryComtrade, _
				 UserSettings.DownloadOptions.FileType.AsciiComtrade

				sFd.Filter = _COMTRADE_FILE_FILTER
				sFd.Title = _SAVE_FILES_TITLE

		End Select

		'----------------------------------------
		'   Get Save File Name
		'----------------------------------------
		If (sFd.ShowDialog() <> Windows.Forms.DialogResult.OK) Then
			' Cancelling the dialog leaves the form unchanged and sends nothing to the DECS.
			Return
		End If
		selFileName = sFd.FileName

		'----------------------------------------
		'   Download File(s)
		'----------------------------------------
		Const datFileExt As String = ".dat"
		Const cfgFileExt As String = ".cfg"

		selFileName2 = ""

		' Assume failure
		Dim downloadOk As Boolean = False

		' Determine selected file properties
		selFile = New IO.FileInfo(selFileName)

		Select Case (_option.FileTypeSelected)

			' The extension is appended, not replaced. For example, "rec.txt" becomes
			' "rec.txt.log".
			Case UserSettings.DownloadOptions.FileType.AsciiLog

				' Log file only
				If (selFile.Extension.ToLower() <> ".log") Then selFileName &= ".log"

				' Download file
				downloadOk = DownloadFile(selFileName)

			Case UserSettings.DownloadOptions.FileType.BinaryComtrade, _
				 UserSettings.DownloadOptions.FileType.AsciiComtrade

				' .cfg file
				If (selFile.Extension.ToLower() <> ".cfg") Then selFileName &= ".cfg"
				' The .cfg file is always downloaded first. The .dat download is tried only if the
				' .cfg download succeeds.
				downloadOk = DownloadFile(selFileName)

				'-----------------------
				'  For Comtrade files, download the .CFG and then the .DAT file.
				'  This is necessary in order to use the Acknowledge data during the .DAT file.
				'------------------------
				If downloadOk Then
					filenameflag = True

					'This delay is necessary to prevent the error from being missed by testing software.
					AppUtils.DoDelay(AppScreens.MainMDI, 2000)

					' .dat file
					Dim cfgExtLength As Integer = cfgFileExt.Length
					' The name is certain to end in a four-character .cfg extension here, in any
					' case. For example, "C:\R1.CFG" has length 9, 9 - 4 = 5, and removing 4
					' characters from index 5 gives "C:\R1", which becomes "C:\R1.dat".
					Dim stringLengthToRemove As Integer = selFileName.Length - cfgExtLength
					selFileName2 = selFileName.Remove(stringLengthToRemove, cfgExtLength)
					selFileName2 += datFileExt
					' From here downloadOk holds the .dat result, so the message reports failure
					' if either file failed.
					downloadOk = DownloadFile(selFileName2, True)

				End If
		End Select

		If downloadOk Then
			' For a log file selFileName2 is still empty, so the second tabbed line in the message
			' is blank.
			MessageBox.Show( _
				MLString.ml_string(1329, "The following file(s) was downloaded successfully:") & _
				vbCrLf & vbCrLf & vbTab & selFileName & vbCrLf & vbTab & selFileName2, _
				MLString.ml_string(1330, "File Download Complete!"), _
				MessageBoxButtons.OK, MessageBoxIcon.Information)

			ClearTransferStatus()
		Else
			MessageBox.Show( _
				MLString.ml_string(1331, "The following file(s) was not downloaded successfully:") & _
				vbCrLf & vbCrLf & vbTab & selFileName & vbCrLf & vbTab & selFileName2, _
				MLString.ml_string(1332, "File Download Incomplete!"), _
				MessageBoxButtons.OK, MessageBoxIcon.Error)

			' Passing False re-enables the buttons but leaves the status box and its final state
			' visible after a failure.
			ClearTransferStatus(False)
		End If


	End Sub

	''' <summary>
	''' Builds the suffix of the read command from the saved file type. The log type ignores
	''' downloadingDataFile. For example, binary COMTRADE with a data file gives "B.dat".
	''' </summary>
	Private Function GetDownloadOptionCommand(Optional ByVal downloadingDataFile As Boolean = False) As String

		Dim downloadCmd As String = ""

		Select Case (_option.FileTypeSelected)

			Case UserSettings.DownloadOptions.FileType.BinaryComtrade
				If downloadingDataFile Then
					downloadCmd = "B.dat"
				Else
					downloadCmd = "B.cfg"
				End If

			Case UserSettings.DownloadOptions.FileType.AsciiComtrade
				If downloadingDataFile Then
					downloadCmd = "A.dat"
				Else
					downloadCmd = "A.cfg"
				End If

			Case UserSettings.DownloadOptions.FileType.AsciiLog
				downloadCmd = ".log"

		End Select

		Return downloadCmd

	End Function

	Private Function DownloadFile(ByVal fileName As String, Optional ByVal downloadingDataFile As Boolean = False) As Boolean

		'----------------------------------------
		'   Begin Download
		'----------------------------------------
		Dim fileOk As Boolean = False
		Dim cmdOk As Boolean
		Dim decsResponse As String

		' For record 3 this gives "ro-3B.cfg" or "ro-3B.dat". The command is kept in
		' DataLog.Command because GetFileSize looks for ".cfg" or ".dat" in it when the transfer
		' begins.
		AppUtils.DataLog.Command = "ro-" & AppUtils.DataLog.SelRecord.ToString() & GetDownloadOptionCommand(downloadingDataFile)

		'----------------------------------------
		'   Send download file command to DECS.
		'   User notification and command check is handled in 
		'   Send Command
		'----------------------------------------
		cmdOk = False

		' StartTransferStatus runs before the command is sent, so Download and Close stay disabled
		' for the whole exchange.
		Cursor = Cursors.WaitCursor

		' Setup file transfer status receivers
		StartTransferStatus()

		' Send download command
		decsResponse = String.Empty

		' Only a SendOK status with the DOWNLOAD_START response counts as success. Any other
		' status ends the download before XModem starts.
		If AppUtils.Comm.SendCommandGetResponse( _
			AppUtils.DataLog.Command, _
			decsResponse, _
			AppUtils.DataLog.Responses.DOWNLOAD_START, _
			True, _
			3000, _
			5000, _
			False, _
			True _
			) = Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then

			' Command got through.  Prepare to download data.
			cmdOk = True

		Else
			' Command failed -- cleanup
			uiTransferState.Text = XModemFileTransfer.TransferStatus.Failed.ToString()
			' Passing False keeps the "Failed" text just written visible to the user.
			ClearTransferStatus(False)
			Cursor = Cursors.Default
			Return False
		End If


		Try

			' Setup download 
			uiFileName.Text = fileName

			' The transfer uses XModem-1K over the port supplied by the comm object. Assigning the
			' field rebinds the BeginTransfer, DataPacketTransferred and EndTransfer handlers to
			' this new object.
			_transfer = New XModemFileTransfer(Global.Communications.XModem.XModemProtocol.XModem1K, AppUtils.Comm.GetXModemPort())

			' A file counts as good only when XModem reports Completed and the DECS then answers
			' with TRANSMIT_SUCCESS.
			If _transfer.Download(fileName) = XModemFileTransfer.TransferStatus.Completed Then
				If AppUtils.Comm.GetResponse(True, decsResponse, AppUtils.DataLog.Responses.TRANSMIT_SUCCESS, 500, 5000, False, "<UNKNOWN>") = _
				Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
					fileOk = True
				End If
			End If

		Catch ex As IO.IOException
			' File error.  Display msg & continue
			MsgBox(ex.Message)
			' Exceptions are shown to the user and turned into a False result, not rethrown. The
			' caller then shows its own summary.
			fileOk = False

		Catch ex As Exception
			MsgBox(ex.Message)
			fileOk = False

		Finally
			Cursor = Cursors.Default
			' Shows the final transfer status, such as Completed or Failed, whatever the outcome.
			If _transfer IsNot Nothing Then uiTransferState.Text = _transfer.Status.ToString()

		End Try

		Return fileOk

	End Function

	''' <summary>
	''' Asks the transfer held in _transfer to stop.
	''' </summary>
	Private Sub uiCancelDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancelDownload.Click

		' Try to cancel download
		_transfer.CancelDownload()

	End Sub

	Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click
		'
		' Close window
		'
		Me.Close()
	End Sub

	''' <summary>
	''' Locks the form for a transfer: only Cancel stays usable, and the status box is shown.
	''' </summary>
	Private Sub StartTransferStatus()
		' Set button and status box for download start

		' Buttons
		uiCancelDownload.Enabled = True
		uiDownloadFile.Enabled = False

		' File Status
		uiTransferStatusBox.Visible = True
		uiClose.Enabled = False
	End Sub

	''' <summary>
	''' Always unlocks the buttons. The status fields are cleared only when clearTransferInfo is
	''' True.
	''' </summary>
	Private Sub ClearTransferStatus(Optional ByVal clearTransferInfo As Boolean = True)
		' Reset buttons and status box to zero

		' Buttons
		uiCancelDownload.Enabled = False
		uiDownloadFile.Enabled = True
		uiClose.Enabled = True

		If (clearTransferInfo) Then
			' File Status
			uiFileName.Text = ""
			uiCurrentBlock.Text = ""
			uiTime.Text = ""
			uiTransferState.Text = ""
			uiTransferStatusBox.Visible = False

			uiProgressBar.Minimum = 0
			' Setting Maximum to 0 empties the bar. BeginTransfer sets a real maximum for the next
			' file.
			uiProgressBar.Maximum = 0
		End If

	End Sub

	''' <summary>
	''' Each option is saved as soon as it is picked. The handler of the button being unchecked also
	''' fires but sees Checked as False and does nothing.
	''' </summary>
	Private Sub uiOptionAscii_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOptionAscii.CheckedChanged

		If uiOptionAscii.Checked Then
			_option.FileTypeSelected = UserSettings.DownloadOptions.FileType.AsciiComtrade
			_option.Save()
		End If

	End Sub

	Private Sub uiOptionAsciiLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOptionAsciiLog.CheckedChanged

		If uiOptionAsciiLog.Checked Then
			_option.FileTypeSelected = UserSettings.DownloadOptions.FileType.AsciiLog
			_option.Save()
		End If

	End Sub

	''' <summary>
	''' Looks up each caption by its string id, with the English text as the fallback. It runs
	''' whenever the shared language-change event fires.
	''' </summary>
	Private Sub ml_UpdateControls()
		' Text
		Me.Text = MLString.ml_string(17, "COMTRADE/Log File Download")
		' Label1
		Me.Label1.Text = MLString.ml_string(806, "Transfer State")
		' Label2
		Me.Label2.Text = MLString.ml_string(19, "Selected Record for Download")
		' uiCancelDownload
		Me.uiCancelDownload.Text = MLString.ml_string(807, "Cancel")
		' uiClose
		Me.uiClose.Text = MLString.ml_string(808, "Close")
		' uiDownloadFile
		Me.uiDownloadFile.Text = MLString.ml_string(810, "Download File")
		' uiDownloadOptionsBox
		Me.uiDownloadOptionsBox.Text = MLString.ml_string(30, "Download Options")
		' uiFileNameTitle
		Me.uiFileNameTitle.Text = MLString.ml_string(812, "File Name")
		' uiOptionAscii
		Me.uiOptionAscii.Text = MLString.ml_string(32, "ASCII COMTRADE Files (*.cfg and *.dat)")
		' uiOptionAsciiLog
		Me.uiOptionAsciiLog.Text = MLString.ml_string(31, "ASCII Log File")
		' uiOptionBinary
		Me.uiOptionBinary.Text = MLString.ml_string(33, "Binary COMTRADE Files (*.cfg and *.dat)")
		' uiTransferStatusBox
		Me.uiTransferStatusBox.Text = MLString.ml_string(816, "Transfer Status")
	End Sub

	''' <summary>
	''' Pairs with Load: metering stays off for as long as this form is open.
	''' </summary>
	Private Sub ComtradeDownload_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		'Start metering on the comm port
		AppUtils.Comm.MeteringDisabled = False
	End Sub

#Region " XModem Transfer "
	Private Delegate Sub BeginTransferDelegate(ByVal e As XModemFileTransfer.TransferStatus)
	''' <summary>
	''' The transfer may raise its events on another thread. If so, the handler calls itself again
	''' on the UI thread through Invoke, which waits until the update is done.
	''' </summary>
	Private Sub _transfer_BeginTransfer(ByVal e As XModemFileTransfer.TransferStatus) Handles _transfer.BeginTransfer
		If Me.InvokeRequired Then
			Me.Invoke(New BeginTransferDelegate(AddressOf _transfer_BeginTransfer), e)
		Else
			uiTransferState.Text = _transfer.Status.ToString()
			' The maximum is an estimate from GetFileSize, which depends on DataLog.Command
			' already holding the current command.
			uiProgressBar.Maximum = CInt(GetFileSize())
			uiProgressBar.Value = 0
		End If
	End Sub

	Private Delegate Sub DataPacketTransferredDelegate(ByVal numOfTotalBytes As Long, ByVal timeElapsed As TimeSpan)
	Private Sub _transfer_DataPacketTransferred(ByVal numOfTotalBytes As Long, ByVal timeElapsed As System.TimeSpan) Handles _transfer.DataPacketTransferred
		If Me.InvokeRequired Then
			Me.Invoke(New DataPacketTransferredDelegate(AddressOf _transfer_DataPacketTransferred), numOfTotalBytes, timeElapsed)
		Else
			' Uses only the hours, minutes and seconds parts. For example, 75 seconds gives
			' "00:01:15 (hh:mm:ss)".
			uiTime.Text = String.Format("{0}:{1}:{2} (hh:mm:ss)", GetFormatedTime(timeElapsed.Hours), GetFormatedTime(timeElapsed.Minutes), GetFormatedTime(timeElapsed.Seconds))
			uiTransferState.Text = _transfer.Status.ToString()
			uiCurrentBlock.Text = String.Format("Downloaded:  {0} KB", GetFormatedKBytes(numOfTotalBytes))
			' The estimate can be lower than the bytes actually received. Setting Value above
			' Maximum would throw, so the bar stops moving instead.
			If numOfTotalBytes <= uiProgressBar.Maximum Then uiProgressBar.Value = CInt(numOfTotalBytes)
		End If
	End Sub

	Private Delegate Sub EndTransferDelegate(ByVal e As XModemFileTransfer.TransferStatus, ByVal timeElapsed As TimeSpan)
	Private Sub _transfer_EndTransfer(ByVal e As XModemFileTransfer.TransferStatus, ByVal timeElapsed As System.TimeSpan) Handles _transfer.EndTransfer
		If Me.InvokeRequired Then
			Me.Invoke(New EndTransferDelegate(AddressOf _transfer_EndTransfer), e, timeElapsed)
		Else
			uiTransferState.Text = _transfer.Status.ToString()
		End If
	End Sub

	Private Shared Function GetFormatedTime(ByVal timeValue As Double) As String
		' Pads to two digits, so 5 becomes "05".
		Return Format(timeValue, "00")
	End Function

	Private Shared Function GetFormatedKBytes(ByVal numOfBytes As Long) As String
		' Shows kilobytes with one decimal place, so 1536 bytes becomes "1.5".
		Return Format(numOfBytes / 1024, "#0.0")
	End Function

	''' <summary>
	''' Estimates the byte size of the file being transferred from the record's channel and sample
	''' counts, the file type and whether the current command is for .cfg or .dat. It returns 0 when
	''' no case matches.
	''' </summary>
	Private Function GetFileSize() As Long
		Dim size_of_record As Long = 0
		Dim numChannels As Integer = CInt(AppUtils.DataLog.SelRecordNumOfParams)
		Dim numsamples As Integer = CInt(AppUtils.DataLog.SelRecordTotalPoints)

		Select Case _option.FileTypeSelected

			Case UserSettings.DownloadOptions.FileType.AsciiLog
				' For example, 1000 samples give CLng(1000 * 1.01 * 84) = 84840.
				size_of_record = CLng(numsamples * 1.01 * 84)
				Exit Select

			Case UserSettings.DownloadOptions.FileType.AsciiComtrade, UserSettings.DownloadOptions.FileType.BinaryComtrade
				If (InStr(AppUtils.DataLog.Command, ".cfg") <> 0) Then
					' Channel counts above 6 match no case and leave the size at 0.
					Select Case numChannels
						Case 0
							size_of_record = 128
						Case 1, 2
							size_of_record = 256
						Case 3, 4
							size_of_record = 384
						Case 5
							size_of_record = 512
						Case 6
							size_of_record = 640
					End Select
				ElseIf (InStr(AppUtils.DataLog.Command, ".dat") <> 0) Then

					If _option.FileTypeSelected = UserSettings.DownloadOptions.FileType.BinaryComtrade Then
						' For example, 1000 samples with 4 channels give 1000 * 8 * 2 = 16000.
						' Because / is floating-point division, dividing by 128 and multiplying by
						' 128 leaves 16000.
						size_of_record = CLng(numsamples * (numChannels + 4) * 2 / 128 * 128)
					ElseIf _option.FileTypeSelected = UserSettings.DownloadOptions.FileType.AsciiComtrade Then
						' For example, 1000 samples with 4 channels give 1000 * 7.25 * 7.05 =
						' 51112.5, plus 500 is 51612.5. CLng rounds half to even, so the result is
						' 51612.
						size_of_record = CLng(((numsamples * (numChannels + 3.25) * 7.05) + 500) / 128 * 128)
					End If

				End If

				Exit Select
		End Select

		Return size_of_record

	End Function
#End Region

	''' <summary>
	''' Saving here also happens in Load when the restored type is binary, because setting Checked
	''' fires this handler.
	''' </summary>
	Private Sub uiOptionBinary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOptionBinary.CheckedChanged

		If uiOptionBinary.Checked Then
			_option.FileTypeSelected = UserSettings.DownloadOptions.FileType.BinaryComtrade
			_option.Save()
		End If

	End Sub

End Class
