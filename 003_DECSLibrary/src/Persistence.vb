Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Xml.Serialization


Public Class Persistence

    ''' <summary>
    ''' Store decides whether to write the file by checking that its results text starts with this
    ''' constant, so every success message has to begin with it.
    ''' </summary>
    Public Const SAVE_SUCCESS As String = "Successfully Saved"

    ''' <summary>
    ''' Returns Nothing when the file does not exist; in that case results keeps the initial failure
    ''' text and schemaChange stays False. Files ending in ".xml" are read with SOAP and all others
    ''' as binary. If the first attempt fails, a second binary attempt uses a surrogate taken from
    ''' the requested type's assembly.
    ''' </summary>
    Public Function Load(ByVal filename As String, _
                         ByVal type As System.Type, _
                         ByRef schemaChange As Boolean, _
                         ByRef results As String) As Object

        Dim fil As FileInfo
        Dim obj As Object = Nothing
        Dim sr As FileStream
        Dim fmt As BinaryFormatter
        schemaChange = False
        results = "Failed to Init Deserialization of File:  " & filename
        fil = New FileInfo((filename))
        If fil.Exists Then
            sr = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Try
                ' first, try deserializing with the current
                ' configured type (no surrogate)
                fmt = CreateFormatter()
                If Path.GetExtension(filename) = ".xml" Then
                    ' The SOAP formatter reuses the binary formatter's binder, so type resolution
                    ' is the same for both formats.
                    obj = New SoapFormatter() With {.Binder = fmt.Binder}.Deserialize(sr)
                Else
                    obj = fmt.Deserialize(sr)
                End If
                results = "Attempt to Deserialize successful:  " & filename
            Catch exSystem As System.SystemException
                Try
                    ' and if that fails, use the surrogate to
                    ' deserialize from the assembly associated with the
                    ' requested type
                    sr.Seek(0, SeekOrigin.Begin)
                    ' The second attempt is always binary, even for ".xml" files.
                    fmt = CreateFormatter(type)
                    obj = fmt.Deserialize(sr)
                    results = "Schema Migration successful:  " & filename
                Catch ex As Exception
                    MessageBox.Show("Failed to Deserialize File:  " & vbCrLf & vbCrLf & filename, _
                                    exSystem.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' On a second failure obj stays Nothing, and the message and stack trace
                    ' reported are those of the first failure.
                    results = "Failed to Deserialize. Reason: " & exSystem.Message & vbCrLf & exSystem.StackTrace
                Finally
                    ' Set whenever the second attempt was tried, whether it succeeded or failed.
                    schemaChange = True
                End Try
            Finally
                sr.Close()
            End Try
        End If
        Return obj
    End Function

    Public Sub Store(ByVal filename As String, ByVal obj As Object, _
                     ByVal type As System.Type, _
                     ByRef results As String)
        results = "Failed to Init Serialization of File:  " & filename
        Dim fmt As BinaryFormatter
        ' Serializes into memory first. This way a failure partway through never touches the
        ' target file.
        Dim sr As New MemoryStream()
        Dim soap As New SoapFormatter

        Dim extension As String = Path.GetExtension(filename)
        fmt = CreateFormatter()
        Try
            ' The extension test is case-sensitive, so ".XML" is written with the binary
            ' formatter.
            If (extension = ".xml") Then
                soap.Serialize(sr, obj)
            Else
                fmt.Serialize(sr, obj)
            End If

            results = "Successfully Saved:  " & filename
        Catch exSystem As System.SystemException

            MessageBox.Show(exSystem.StackTrace, exSystem.Message, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            results = "Failed to serialize. Reason: " & exSystem.Message
        Finally
            ' MemoryStream.ToArray still works after Close, so the buffered bytes are still
            ' available for the write below.
            sr.Close()
        End Try
        ' The file is written only once the whole object has been serialized, so a failure leaves
        ' an existing file as it was; a path that cannot be written throws to the caller.
        If results.StartsWith(SAVE_SUCCESS) Then File.WriteAllBytes(filename, sr.ToArray())
    End Sub

    ''' <summary>
    ''' Builds a formatter whose surrogate selector is tied to the given type's assembly. It uses
    ''' the All streaming context and the same binder as the plain formatter.
    ''' </summary>
    Private Function CreateFormatter(ByVal type As System.Type) As BinaryFormatter
        Dim selector As ISurrogateSelector = New AppSerializationSurrogate(type.Assembly)
        Dim context As StreamingContext = New StreamingContext _
                                          (StreamingContextStates.All)
        Return New BinaryFormatter(selector, context) With {.Binder = New AppSerializationBinder()}
    End Function

    ''' <summary>
    ''' Used by Load for its first attempt and by Store for every save. It sets the Persistence
    ''' streaming context and the same binder as the surrogate variant.
    ''' </summary>
    Private Function CreateFormatter() As BinaryFormatter
        Dim fmt As BinaryFormatter = New BinaryFormatter
        fmt.Context = New StreamingContext(StreamingContextStates.Persistence)
        fmt.Binder = New AppSerializationBinder()
        Return fmt
    End Function

End Class
