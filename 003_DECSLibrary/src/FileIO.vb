' Collects application log messages, keeps them in memory and appends them to a shared log file,
' and offers text-file open and write helpers for a Windows Forms host. UpdateLog is the hub: it
' builds a timestamped LogEntry, raises UpdateTestWindow so a form can show it, stores it in the
' LogEntries dictionary under a count-based key, then appends a line to EventLog.log in
' Application.CommonAppDataPath. ClearLog truncates that file and empties the dictionary before
' logging a marker; InitLog logs a start marker. File errors surface as UpdateTestWindow messages
' or message boxes, except failures to create the file in CreateTextFile and ClearLog, which reach
' the caller.
Imports System.Windows.Forms
Imports System.IO

Public Class FileIO

#Region " Constants "
    'the filename for the system event log data 
    Private Const _EVENTLOG_FILENAME As String = "\EventLog.log"
    Public Const XML_FILE_EXT As String = ".xml"
    Public Const TEXT_FILE_EXT As String = ".txt"
    Public Const DIALOG_RESULT_NOT_OK As String = "RESULT NOT OK; "
#End Region

#Region " Deklarations and members "
    ''' <summary>
    ''' The single in-memory log store; UpdateLog locks on this instance while taking a key and
    ''' adding an entry.
    ''' </summary>
    Private _logCue As New LogEntries

    ''' <summary>
    ''' Raised for every logged entry and for file errors; handlers run synchronously on whichever
    ''' thread is logging.
    ''' </summary>
    Public Event UpdateTestWindow(ByVal Message As String)
    ''' <summary>
    ''' Carries the full file text and its path after OpenTextFile has read a file.
    ''' </summary>
    Public Event OpenNotepad(ByVal Text As String, ByVal FileName As String)
#End Region

#Region " Structures "
    ''' <summary>
    ''' Record of one log line; date and time are kept as strings already formatted in the current
    ''' culture, not as a Date.
    ''' </summary>
    Public Class LogEntry
        Private _message As String
        Private _testWinMessage As String
        Private _date As String
        Private _time As String

        Public Property Message() As String
            Get
                Return _message
            End Get
            Set(ByVal Value As String)
                _message = Value
            End Set
        End Property

        Public Property TestWinMessage() As String
            Get
                Return _testWinMessage
            End Get
            Set(ByVal Value As String)
                _testWinMessage = Value
            End Set
        End Property

        Public Property DateStamp() As String
            Get
                Return _date
            End Get
            Set(ByVal Value As String)
                _date = Value
            End Set
        End Property

        Public Property TimeStamp() As String
            Get
                Return _time
            End Get
            Set(ByVal Value As String)
                _time = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' String-keyed collection over DictionaryBase's Hashtable: Add throws on a duplicate key, the
    ''' indexer returns Nothing for an unknown key, and Keys and Values do not come back in the
    ''' order entries were added.
    ''' </summary>
    Public Class LogEntries
        Inherits System.Collections.DictionaryBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub Add(ByVal key As [String], ByVal item As LogEntry)
            Dictionary.Add(key, item)
        End Sub

        Public Sub Remove(ByVal key As [String])
            Dictionary.Remove(key)
        End Sub

        Public Default Property Item(ByVal key As [String]) As LogEntry
            Get
                Return DirectCast(Dictionary(key), LogEntry)
            End Get
            Set(ByVal Value As LogEntry)
                Dictionary(key) = Value
            End Set
        End Property

        Public ReadOnly Property Keys() As Collections.ICollection
            Get
                Return Dictionary.Keys
            End Get
        End Property

        Public ReadOnly Property Values() As Collections.ICollection
            Get
                Return Dictionary.Values
            End Get
        End Property
    End Class
#End Region

#Region " Properties "
    ''' <summary>
    ''' Returns the live collection rather than a copy, so callers see later entries and the reset
    ''' done by ClearLog.
    ''' </summary>
    Public ReadOnly Property EventLog() As LogEntries
        Get
            EventLog = _logCue
        End Get
    End Property
#End Region

#Region " Methods and functions "
    Public Sub OpenTextFile(ByRef mainMDI As Form)
        Dim fs As FileStream = Nothing
        Try
            Dim openDialog As OpenFileDialog = New OpenFileDialog
            openDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            ' FilterIndex is 1-based, so 2 preselects "All Files (*.*)".
            openDialog.FilterIndex = 2
            openDialog.RestoreDirectory = True
            openDialog.Title = "Open File as Text..."
            If openDialog.ShowDialog() = DialogResult.OK Then
                ' The whole file is read into memory before the event is raised; the Using block
                ' disposes the reader even though it is also closed explicitly.
                Using Reader As StreamReader = File.OpenText(openDialog.FileName)
                    If Reader IsNot Nothing Then
                        Dim text As String = Reader.ReadToEnd
                        Reader.Close()
                        RaiseEvent OpenNotepad(text, openDialog.FileName)
                    End If
                End Using
            End If
        Catch ex As Exception
            ' Any failure, such as a locked or unreadable file, ends here: the stack trace becomes
            ' the message body and the exception message the caption.
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
        fs = Nothing
    End Sub

    Public Sub InitLog()
        ' Goes through UpdateLog, so the marker reaches the test window, the dictionary and the
        ' file.
        UpdateLog("====================== Initializing... ==========================")
    End Sub

    Public Sub UpdateLog(ByVal message As String, _
                         Optional ByVal testWindowMessage As String = "")
        Dim entry As New LogEntry
        entry.Message = message
        entry.TestWinMessage = testWindowMessage
        entry.DateStamp = Date.Now.ToShortDateString
        entry.TimeStamp = Date.Now.ToLongTimeString
        ' The test window gets the override text when one is given; the dictionary and the file
        ' always keep Message.
        If entry.TestWinMessage = "" Then
            RaiseEvent UpdateTestWindow(entry.Message)
        Else
            RaiseEvent UpdateTestWindow(entry.TestWinMessage)
        End If
        ' The key is the count before adding, so with three entries the next key is "3"; after
        ' ClearLog numbering restarts at "0". The meter and refresh threads log too: one entry
        ' at a time takes its key.
        SyncLock _logCue
            Dim key As String = _logCue.Count.ToString
            _logCue.Add(key, entry)
        End SyncLock
        ' Runs after the key is taken; errors while writing are turned into an UpdateTestWindow
        ' message rather than passed to the caller.
        WriteLogEntryToLogFile(entry)
    End Sub

    Private Sub WriteLogEntryToLogFile(ByVal entry As LogEntry)
        Try
            ' Only Message is written, as "<short date> <long time> : message"; TestWinMessage
            ' never reaches the file.
            Dim line As String = String.Format("{0} {1} : {2}", _
                                               entry.DateStamp, _
                                               entry.TimeStamp, _
                                               entry.Message)
            AppendLineToFile(line, Application.CommonAppDataPath & _EVENTLOG_FILENAME)
        Catch ex As Exception
            RaiseEvent UpdateTestWindow(ex.Message)
        End Try
    End Sub

    Private Sub AppendLineToFile(ByVal line As String, _
                                 ByVal fileNameAndPath As String)
        ' AppendText creates the file when it is missing; an exception here lies outside the Try
        ' and is caught by WriteLogEntryToLogFile.
        Dim sw As StreamWriter = File.AppendText(fileNameAndPath)
        Try
            sw.WriteLine(line)
            sw.Flush()
            sw.Close()
            ' Update the last write time and the last access time.
            File.SetLastWriteTime(fileNameAndPath, DateTime.Now)
            File.SetLastAccessTime(fileNameAndPath, DateTime.Now)
        Catch ex As Exception
            RaiseEvent UpdateTestWindow(ex.Message)
        Finally
            ' Close is repeated so the file handle is released when WriteLine or Flush throws;
            ' closing an already-closed writer has no effect.
            sw.Close()
        End Try
    End Sub

    Public Sub CreateTextFile(ByVal text As String, _
                              ByVal fileNameAndPath As String)
        ' CreateText overwrites any existing file; if it fails, for example on a bad path or
        ' denied access, the exception reaches the caller because the Try starts after it.
        Dim sw As StreamWriter = File.CreateText(fileNameAndPath)
        Try
            sw.Write(text)
            sw.Flush()
            sw.Close()
            ' Update the last write time and the last access time.
            File.SetLastWriteTime(fileNameAndPath, DateTime.Now)
            File.SetLastAccessTime(fileNameAndPath, DateTime.Now)
        Catch ex As Exception
            ' Write errors are both shown in a dialog and sent to the test window.
            MessageBox.Show(ex.Message, _
                            "Error Writing Text To File:  " & fileNameAndPath, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            RaiseEvent UpdateTestWindow(ex.Message)
        Finally
            ' The inner Try keeps a failing Close from escaping the Finally and replacing the
            ' original error.
            Try
                sw.Close()
            Catch
            End Try
        End Try
    End Sub

    Public Sub ClearLog()
        ' File.Create truncates the log file to zero length or creates it; the stream is closed at
        ' once so later appends can open the file.
        Dim f As FileStream = File.Create(Application.CommonAppDataPath & _EVENTLOG_FILENAME)
        f.Close()
        ' Emptying the dictionary resets the count-based keys, so the marker logged next is stored
        ' under "0" and becomes the file's first line.
        _logCue.Clear()
        UpdateLog("====================== Log Cleared! ==========================")
    End Sub
#End Region

End Class
