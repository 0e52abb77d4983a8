Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' The job of this class is to store user setting configurations...
''' This is a DEV EXPRESS Settings Replacement
''' </summary>
''' <remarks></remarks>
Public Class UserConfiguration
    ''' <summary>
    ''' The number of recent files kept; Settings.filenameList has five slots, so the two must stay
    ''' in step.
    ''' </summary>
    Private Const QUEUE_SIZE As Integer = 5
    Private Const _USER_CONFIG_FILENAME As String = "\Decs400 UserConfigSettings.xml"

    ''' <summary>
    ''' Entries are held oldest first; the getters reverse them so index 0 is the most recent.
    ''' </summary>
    Private _filenameQueue As Queue = New Queue(QUEUE_SIZE, 1.0F)
    Private _configFilename As String = Application.LocalUserAppDataPath + _USER_CONFIG_FILENAME
    Private _settings As Settings = New Settings

    Public Sub New()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Gets the recently saved submittal layouts.
    ''' </summary>
    ''' <returns>Array of file names.</returns>
    ''' <remarks></remarks>
    Public Function GetRecentFileList() As Array
        Dim items() As Object
        If _filenameQueue.Count > 0 Then
            items = _filenameQueue.ToArray()    ' Copy items from queue to an array so it is indexable.
            Array.Reverse(items)                ' Reverse the array so that most recent item appears at top
            Return items
        Else
            ' Returns Nothing rather than an empty array, so callers must check for it.
            Return Nothing
        End If
    End Function

    Public Function GetSelectedFilename(ByVal Selected As Integer) As String
        Dim items() As Object
        If _filenameQueue.Count > 0 Then
            items = _filenameQueue.ToArray()
            Array.Reverse(items)
            ' Selected 0 is the most recent file; an index outside the list raises
            ' IndexOutOfRangeException.
            Return items(Selected)
        Else
            Return Nothing
        End If
    End Function

    Public Sub AddFileToList(ByVal filename As String)
        ' A file that is already listed moves to the newest position instead of appearing twice.
        If _filenameQueue.Contains(filename) Then RemoveFilenameFromQ(filename)
        ' Drops the oldest entry so the list never exceeds five.
        If _filenameQueue.Count >= QUEUE_SIZE Then _filenameQueue.Dequeue()
        _filenameQueue.Enqueue(filename)
    End Sub

    Private Sub RemoveFilenameFromQ(ByVal filename As String)
        Dim loopVariable As Integer = 0
        Dim items() As Object = _filenameQueue.ToArray
        ' IndexOf finds the first match, so exactly one entry is removed and the others keep their
        ' order.
        Dim indexOfItem As Integer = Array.IndexOf(items, filename)
        _filenameQueue.Clear()
        Do While loopVariable < items.Length
            If loopVariable <> indexOfItem Then
                _filenameQueue.Enqueue(items(loopVariable))
            End If
            loopVariable += 1
        Loop
    End Sub

    Public Sub SaveSettings()
        ' Copy the fileNames from the queue to the settings object..
        For count As Integer = 0 To _filenameQueue.Count - 1
            ' Slot 0 of the saved file holds the oldest entry.
            _settings.filenameList(count) = _filenameQueue.ToArray()(count)
        Next
        Dim ser As XmlSerializer = New XmlSerializer(GetType(Settings))
        ' FileMode.Create overwrites any existing file, and errors here are not caught.
        Dim stream As Stream = File.Open(_configFilename, FileMode.Create, FileAccess.Write)
        ser.Serialize(stream, _settings)
        stream.Close()
    End Sub

    Public Sub LoadSettings()
        Dim ser As XmlSerializer = New XmlSerializer(GetType(Settings))
        Dim stream As Stream
        Dim fileNameIndex As Integer
        Dim fileIO As New AppFileIO()
        Try
            stream = File.Open(_configFilename, FileMode.Open, FileAccess.Read)
        Catch
            ' A missing or unreadable file leaves the current settings and queue unchanged.
            Exit Sub
        End Try
        Try
            Dim readerSettings As New XmlReaderSettings()
            ' Files that contain a DTD fail to load and are logged below.
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            readerSettings.XmlResolver = Nothing
            _settings = DirectCast(ser.Deserialize(XmlReader.Create(stream, readerSettings)), Settings)
        Catch ex As Exception
            fileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            stream.Close()
            Exit Sub
        End Try

        ' find out how many files in list to add to file name queue.
        fileNameIndex = 0
        _filenameQueue.Clear()
        Do While fileNameIndex < QUEUE_SIZE
            ' Loading stops at the first empty slot, so any entries after a gap are ignored.
            If _settings.filenameList(fileNameIndex) <> "" Then
                _filenameQueue.Enqueue(_settings.filenameList(fileNameIndex))
                fileNameIndex += 1
            Else
                ' exit loop if no more files.
                Exit Do
            End If
        Loop
        stream.Close()
    End Sub

    ''' <summary>
    ''' Settings to store.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Settings
        Public filenameList(4) As String
    End Class

End Class
