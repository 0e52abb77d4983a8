' Runs an XModem download on a BackgroundWorker and saves the received bytes to a file while the
' calling thread waits. Download starts the worker, whose DoWork calls XModem.Download and then
' CreateFile, and returns Status once the worker stops. XModem's transfer events are re-raised
' unchanged and its diagnostic messages go to the events list. Because XModem.Download runs inside
' DoWork, these events arrive on the worker thread. An exception from DoWork is stored by
' RunWorkerCompleted and makes Status report Failed.
Imports Basler.Utilities
Imports System.Windows.Forms
Imports System.Threading
Imports System.ComponentModel
Imports System.IO

Namespace XModem
    Public Class XModemFileTransfer : Implements IEventExecutor


        Public Delegate Sub BeginTransferEventHandler(ByVal e As TransferStatus)
        Public Event BeginTransfer As BeginTransferEventHandler

        Public Delegate Sub DataPacketTransferredEventHandler(ByVal numOfTotalBytes As Int64, ByVal timeElapsed As TimeSpan)
        Public Event DataPacketTransferred As DataPacketTransferredEventHandler

        Public Delegate Sub EndTransferEventHandler(ByVal e As TransferStatus, ByVal timeElapsed As TimeSpan)
        Public Event EndTransfer As EndTransferEventHandler

        Public Event AddEventToEventsList As IEventExecutor.AddEventToEventsListEventHandler Implements IEventExecutor.AddEventToEventsList

        Public Event AddEventToLog As IEventExecutor.AddEventToLogEventHandler Implements IEventExecutor.AddEventToLog

        Public Event AddExceptionToLog As IEventExecutor.AddExceptionToLogEventHandler Implements IEventExecutor.AddExceptionToLog


        Public Enum TransferStatus
            NotStarted
            CanceledByLocal
            CanceledByRemote
            Completed
            Downloading
            Uploading
            Failed
        End Enum


        Private WithEvents _xModem As XModem = Nothing


        Private WithEvents _worker As BackgroundWorker

        Private _fileNameAndPath As String = String.Empty

        Private _workerError As Exception = Nothing


        ''' <summary>
        ''' A stored worker exception outranks XModem's own status, so a transfer that reached
        ''' Completed but whose file could not be written reports Failed.
        ''' </summary>
        Public ReadOnly Property Status() As TransferStatus
            Get
                If _workerError IsNot Nothing Then Return TransferStatus.Failed
                Return _xModem.Status
            End Get
        End Property


        Public ReadOnly Property FileNameAndPath() As String
            Get
                Return _fileNameAndPath
            End Get
        End Property


        Sub New(ByVal protocol As XModemProtocol, ByVal port As IXModemPort)
            _xModem = New XModem(protocol, port)
            _worker = New BackgroundWorker()
        End Sub


        ''' <summary>
        ''' Assigning Nothing to the WithEvents fields detaches the Handles methods from them;
        ''' Download, CancelDownload and Status all need these fields, so call this only after the
        ''' last transfer.
        ''' </summary>
        Public Sub Destroy()
            _worker = Nothing
            _xModem = Nothing
        End Sub


        Public Function Download(ByVal fileNameAndPath As String) As TransferStatus
            Me._fileNameAndPath = fileNameAndPath
            ' Cleared so that an exception from an earlier run does not make this run report
            ' Failed.
            _workerError = Nothing
            ' download the file
            _worker.RunWorkerAsync()

            ' Waiting the thread ends. DoWork() ends.      
            While _worker.IsBusy = True
                ' let form thread to run
                Thread.Sleep(100)
                Application.DoEvents()
            End While
            ' BackgroundWorker captures exceptions from DoWork, including one from CreateFile, and
            ' does not rethrow them here; RunWorkerCompleted records them so they are reported as Failed.
            Return Status
        End Function


        ' Abort the download
        Public Sub CancelDownload()
            ' Only acts while a transfer runs. XModem sends three CAN bytes and marks the cancel,
            ' so if the sender still ends with EOT the status becomes CanceledByLocal rather than
            ' Completed.
            If _worker.IsBusy Then
                _xModem.CancelDownload()
            End If
        End Sub


        ''' <summary>
        ''' Raised on the worker thread, since XModem.Download runs in DoWork; handlers that update
        ''' controls need to marshal to the UI thread.
        ''' </summary>
        Private Sub _xModem_BeginTransfer(ByVal e As TransferStatus) Handles _xModem.BeginTransfer
            RaiseEvent BeginTransfer(e)
        End Sub


        Private Sub _xModem_DataPacketTransferred(ByVal numOfTotalBytes As Long, ByVal timeElapsed As TimeSpan) Handles _xModem.DataPacketTransferred
            RaiseEvent DataPacketTransferred(numOfTotalBytes, timeElapsed)
        End Sub


        Private Sub _xModem_EndTransfer(ByVal e As TransferStatus, ByVal timeElapsed As TimeSpan) Handles _xModem.EndTransfer
            RaiseEvent EndTransfer(e, timeElapsed)
        End Sub


        ''' <summary>
        ''' XModem's diagnostic messages, such as CAN, EOT and CRC errors, go to the events list
        ''' rather than the log.
        ''' </summary>
        Private Sub _xModem_EventForTesting(ByVal message As String) Handles _xModem.EventForTesting
            RaiseEvent AddEventToEventsList(message)
        End Sub


        ' Download the file of the _folder.fileNameAndPath
        Private Sub _worker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles _worker.DoWork

            ' Nothing comes back on a remote cancel or after 16 reads in a row with no recognised
            ' header, and a byte array comes back on EOT. Whole packets are kept, so 1500 bytes
            ' sent as 1024-byte packets arrive as two packets and are saved as 2048 bytes.
            Dim result As Byte() = Nothing
            result = _xModem.Download()
            Dim cont As String = ""

            ' An empty array, from an EOT before any packet, writes no file.
            If result IsNot Nothing AndAlso result.Length > 0 Then
                ' Saves the file
                CreateFile(result, Me.FileNameAndPath)
            Else
                RaiseEvent AddEventToLog("XModemFileTransfer.Download() returned empty data.")
            End If

        End Sub


        Private Sub _worker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles _worker.ProgressChanged

        End Sub


        ''' <summary>
        ''' Runs once DoWork ends. e.Error holds an exception thrown there, such as the one
        ''' XModem.Download throws when its port is Nothing.
        ''' </summary>
        Private Sub _worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles _worker.RunWorkerCompleted
            If e.Error IsNot Nothing Then
                _workerError = e.Error
                RaiseEvent AddEventToLog("XModemFileTransfer.Download() failed: " & e.Error.Message)
            End If
        End Sub


        Public Shared Sub CreateFile(ByVal data() As Byte, ByVal fileNameAndPath As String)
            Dim fStream As FileStream = Nothing


            Try
                ' Creates and opens a file for writing 
                Dim newData = BinaryUtils.ByteArrayToAscii(data)


                ' FileMode.Create replaces an existing file of the same name.
                fStream = New FileStream(fileNameAndPath, FileMode.Create, FileAccess.ReadWrite)
                ' Writes the text to the file
                fStream.Write(data, 0, data.Length)
                ' The stream is closed before the timestamps are set, so no later flush from it
                ' follows them.
                DisposeFileStream(fStream)
                ' Set modified time immediately after write (to ensure later comparision)
                File.SetLastWriteTime(fileNameAndPath, DateTime.Now)
                ' Set Last Accessed Time to modified time also
                File.SetLastAccessTime(fileNameAndPath, DateTime.Now)

            Catch ex As Exception
                ' Does nothing if the FileStream constructor itself failed and fStream is still
                ' Nothing.
                DisposeFileStream(fStream)
                MessageBox.Show(ex.Message, String.Format(MLString.ml_string(68, "Error Writing Data To File:  {0}"), fileNameAndPath), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Rethrown after the message box so the worker records the error and Status
                ' reports Failed.
                Throw
            End Try
        End Sub


        ''' <summary>
        ''' Accepts Nothing and flushes buffered bytes before closing.
        ''' </summary>
        Public Shared Sub DisposeFileStream(ByVal fStream As FileStream)
            If Not fStream Is Nothing Then
                fStream.Flush()
                fStream.Close()
                fStream.Dispose()
                fStream = Nothing
            End If
        End Sub


    End Class
End Namespace
