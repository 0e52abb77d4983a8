Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.IO
Imports System.Resources
Imports System.Windows.Forms
Imports System.Globalization
Imports System.Data
Imports System.Threading
Imports System.Reflection

''' <summary>
''' Wraps the save and open dialogs around binary or SOAP serialization of a PLCCommandClass. It
''' remembers the path of the last file saved or opened successfully, and a failed save or open
''' clears that path. When constructed, it also loads the input and output name strings from the
''' DECSLogic assembly.
''' </summary>
Public Class AppFileIO
    Inherits DECSLibrary.FileIO


    ''' <summary>
    ''' DeserializeAllData raises this after a file reads successfully, passing the caller's current
    ''' data as oldData and the freshly read object as newData. DeserializeAllData never assigns its
    ''' own data parameter, so taking up the loaded logic is left to handlers.
    ''' </summary>
    Public Event LogicFileOpened(ByRef oldData As PLCCommandClass, ByRef newData As PLCCommandClass, fileName As String)

    'The name of the underlying assembly that provides resources for strings.
    Public Const RESOURCE_ASSEMBLY_NAME As String = "DECSLogic"
    ''' <summary>
    ''' Joined with RESOURCE_ASSEMBLY_NAME to form the resource base name "DECSLogic.ionames".
    ''' </summary>
    Public Const RESOURCE_FILE_NAME As String = "ionames"
    Public Const SAVE_RESULTS_SUCCESSFUL As String = "Successfully Saved"

    Public Enum FileCompareResults
        IsEqual
        IsOlder
        IsNewer
    End Enum

    Private _myOtherAssembly As [Assembly]
    Private _myManager As ResourceManager
    Private _cultureInfo As CultureInfo
    Private _currentFileName As String
    Public Sub New()

        InitLogicResources()
    End Sub
    ''' <summary>
    ''' Runs once, from the constructor. On failure it only shows a message box, so the manager and
    ''' culture fields stay unset.
    ''' </summary>
    Private Sub InitLogicResources()
        Try
            _myOtherAssembly = [Assembly].Load(RESOURCE_ASSEMBLY_NAME)
            _myManager = New ResourceManager(String.Format("{0}.{1}", RESOURCE_ASSEMBLY_NAME, RESOURCE_FILE_NAME), _myOtherAssembly)
            ' The UI culture is captured once here, so a later change to the thread's culture does
            ' not affect GetResourceString lookups.
            _cultureInfo = Thread.CurrentThread.CurrentUICulture
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, ml_string(67, "Error Loading ") & _myManager.BaseName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Gets the resource manager used by this object.
    ''' </summary>
    ''' <returns>System.Resources.ResourceManager</returns>
    Public ReadOnly Property LogicResources() As ResourceManager
        Get
            Return _myManager
        End Get
    End Property

    Public ReadOnly Property CurrentCulture As Globalization.CultureInfo
        Get
            Return _cultureInfo
        End Get
    End Property

    ''' <summary>
    ''' Returns only the name part, e.g. "logic.dat" for a path ending in "\logic.dat". Under VB
    ''' string comparison, Nothing and "" both count as empty, so it returns "" before any file is
    ''' saved or opened.
    ''' </summary>
    Public ReadOnly Property CurrentFileName As String
        Get

            If _currentFileName = "" Then Return ""

            Return Path.GetFileName(_currentFileName)

        End Get

    End Property

    Public ReadOnly Property CurrentFileNameAndPath As String
        Get

            Return _currentFileName

        End Get

    End Property

    ''' <summary>
    ''' Builds a shorter display path from the root, "...\", the text of the directory's parent and
    ''' the file name. A file directly under a drive root has no parent directory above its folder,
    ''' so its full path is returned unchanged.
    ''' </summary>
    Public ReadOnly Property CurrentShortFileNameAndPath As String
        Get
            If _currentFileName = "" Then Return ""

            Dim fileName As String = Path.GetFileName(_currentFileName)
            Dim fi As New IO.FileInfo(_currentFileName)

            If fi.Directory.Parent Is Nothing Then Return _currentFileName

            fileName = Path.GetPathRoot(_currentFileName) & "...\" & fi.Directory.Parent.ToString() & "\" & fileName

            Return fileName

        End Get

    End Property
    ''' <summary>
    ''' Returns a message resource string at the specified resource name.
    ''' </summary>
    ''' <param name="resourceName">The name of the resource.</param>
    ''' <returns>The resource string.</returns>
    Public Function GetResourceString(ByVal resourceName As String) As String
        ' ResourceManager.GetString returns Nothing for an absent name, and callers in AppPrinting
        ' compare the result against "" to fall back to numbers.
        Return _myManager.GetString(resourceName, _cultureInfo)
    End Function 'GetResourceString


    ''' <summary>
    ''' Save as ...
    ''' </summary>
    Public Function SaveFile(ByRef owner As Form, ByRef data As PLCCommandClass, Optional filter As String = "", Optional saveToCurrentFile As Boolean = False) As String

        Dim resultString As String = ""

        'save to the current file?
        If saveToCurrentFile Then

            resultString = SerializeAllData(owner, _currentFileName, data)

        Else 'get file from user

            Dim SaveFileDialog As New System.Windows.Forms.SaveFileDialog()

            'set the filter
            If filter <> "" Then

                SaveFileDialog.Filter = filter

            End If

            SaveFileDialog.FilterIndex = 1
            SaveFileDialog.RestoreDirectory = True
            SaveFileDialog.Title = ml_string(29, "Save File As...")

            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                resultString = SerializeAllData(owner, SaveFileDialog.FileName, data)

            End If


        End If

        Return resultString


    End Function

    ''' <summary>
    ''' Write command data to file.
    ''' </summary>
    Public Function SerializeAllData(ByRef owner As Form, ByVal filePathAndName As String, ByRef data As PLCCommandClass) As String

        Dim formatter As New BinaryFormatter()
        Dim xt As String
        Dim resultString As String = ""

        'Create the FileStream and BinaryFormatter objects.
        Dim writeStrm As New System.IO.FileStream(filePathAndName, System.IO.FileMode.Create)

        'Save file in XML format
        Dim SoapFormatter As New SoapFormatter()

        xt = filePathAndName.Substring(filePathAndName.Length - 4)
        Try
            ' The comparison is case-sensitive, so a name ending in ".XML" is written in binary.
            If xt = ".xml" Then
                SoapFormatter.Serialize(writeStrm, data)
            ElseIf xt = ".txt" Then
                writeStrm.Close()
            Else
                formatter.Serialize(writeStrm, data)
            End If

            ' Set for every extension that gets here without an exception, ".txt" included.
            _currentFileName = filePathAndName

            resultString = "Successfully Saved:  " & filePathAndName

        Catch se As SystemException

            MessageBox.Show(se.StackTrace, se.Message)

            _currentFileName = ""

            resultString = "Failed to serialize. Reason: " & se.Message

        Finally

            ' The ".txt" branch has already closed the stream; calling Close again on a FileStream
            ' has no further effect.
            writeStrm.Close()

        End Try
        Return resultString

    End Function

    ''' <summary>
    ''' Open ... 
    ''' </summary>
    Public Function OpenFile(ByRef owner As Form, ByRef data As PLCCommandClass, Optional filter As String = "") As String

        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog()
        Dim resultString As String = ""
        Dim result As DialogResult
        'set the filter
        If filter <> "" Then

            OpenFileDialog1.Filter = filter

        End If

        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.Title = ml_string(30, "Open File...")

        result = OpenFileDialog1.ShowDialog()
        ' If the result is ok try to open the file
        If result = DialogResult.OK Then
            resultString = DeserializeAllData(owner, OpenFileDialog1.FileName, data)
        Else
            resultString = "RESULT NOT OK; " & result.ToString
        End If

        Return resultString

    End Function

    ''' <summary>
    ''' Read command data from file.  Returns a message describing the result.
    ''' </summary>
    Public Function DeserializeAllData(ByRef owner As Form, ByVal filePathAndName As String, ByRef data As PLCCommandClass) As String

        Dim holdData As New PLCCommandClass
        Dim resultString As String = ""

        Dim readStrm As New System.IO.FileStream(filePathAndName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim formatter As System.Runtime.Serialization.IFormatter = New BinaryFormatter()
        ' Paths ending exactly in ".xml" are read with SOAP and all others with BinaryFormatter,
        ' matching how SerializeAllData writes them.
        If filePathAndName.EndsWith(".xml", StringComparison.Ordinal) Then formatter = New SoapFormatter()
        ' The binder is installed whichever formatter was chosen, so type resolution during
        ' reading goes through it.
        formatter.Binder = New DECSLibrary.AppSerializationBinder()

        Try

            ' Use the formatter to deserialize the data from the stream.
            owner.Cursor = Cursors.WaitCursor
            ' If the stream holds another type, the cast throws InvalidCastException. That is a
            ' SystemException, so it reaches the Catch like a format error.
            holdData = CType(formatter.Deserialize(readStrm), PLCCommandClass)
            ' The event fires before _currentFileName changes, so handlers still see the previous
            ' file through CurrentFileNameAndPath.
            RaiseEvent LogicFileOpened(data, holdData, filePathAndName)
            _currentFileName = filePathAndName

            resultString = "Attempt to deserialize successful:  " & filePathAndName

        Catch se As SystemException

            ' Any failure forgets the current file, so a later SaveFile with saveToCurrentFile has
            ' no stored path to reuse.
            _currentFileName = ""

            resultString = "Failed to deserialize. Reason: " & se.Message

        Finally

            readStrm.Close()
            ' Restores the default cursor on success and on failure alike.
            owner.Cursor = Cursors.Default

        End Try

        Return resultString

    End Function


End Class
