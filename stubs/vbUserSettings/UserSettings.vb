' Stand-in for the outside user-settings store vbUserSettings, which no package registry serves.
' Each settings class (a subclass of UserSettingsBase with public fields and properties of simple
' types) is saved as XML in a file of its own, named after the class, in the user's application-data
' folder (PerUser) or in the application-data folder common to all users (Application).
Imports System.IO
Imports System.Xml.Serialization

Namespace vbUserSettings

    Public Enum UserStorageOption
        Application = 0
        PerUser = 1
    End Enum

    ''' <summary>Raised when a saved store can't be read or written.</summary>
    Public Class UserSettingsException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class

    Public Class UserSettingsBase
        Private _storageOption As UserStorageOption

        ''' <summary>Settings kept per user.</summary>
        Public Sub New()
            Me.New(UserStorageOption.PerUser)
        End Sub

        Public Sub New(ByVal storageOption As UserStorageOption)
            _storageOption = storageOption
        End Sub

        ''' <summary>The file this class's settings go to for the storage option.</summary>
        Private Function StorePath() As String
            Dim folder As Environment.SpecialFolder = If(_storageOption = UserStorageOption.PerUser,
                Environment.SpecialFolder.ApplicationData, Environment.SpecialFolder.CommonApplicationData)
            Dim company As String = Clean(System.Windows.Forms.Application.CompanyName)
            Dim product As String = Clean(System.Windows.Forms.Application.ProductName)
            Return Path.Combine(Environment.GetFolderPath(folder), company, product, Clean(Me.GetType().FullName) & ".xml")
        End Function

        Private Shared Function Clean(ByVal name As String) As String
            If String.IsNullOrEmpty(name) Then Return "vbUserSettings"
            For Each c As Char In Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            Return name.Replace("+"c, "."c)
        End Function

        ''' <summary>Writes the public fields and properties of this object to its store.</summary>
        Public Sub Save()
            Dim file As String = StorePath()
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                Dim serializer As New XmlSerializer(Me.GetType())
                Using stream As New FileStream(file, FileMode.Create, FileAccess.Write)
                    serializer.Serialize(stream, Me)
                End Using
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is InvalidOperationException
                Throw New UserSettingsException("The settings " & Me.GetType().Name & " could not be saved to " & file & ": " & ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' A new object of this class read from what Save wrote last, with this object's storage
        ''' option; Nothing when the store holds nothing. A store that was never written can't be
        ''' read: ComtradeDownload and PIDCalculator fall back to their defaults on that exception.
        ''' </summary>
        Public Function Restore() As UserSettingsBase
            Dim file As String = StorePath()
            If Not System.IO.File.Exists(file) Then Throw New UserSettingsException("No settings " & Me.GetType().Name & " were saved to " & file & ".")
            If New FileInfo(file).Length = 0 Then Return Nothing
            Try
                Dim serializer As New XmlSerializer(Me.GetType())
                Dim restored As UserSettingsBase
                Using stream As New FileStream(file, FileMode.Open, FileAccess.Read)
                    restored = DirectCast(serializer.Deserialize(stream), UserSettingsBase)
                End Using
                restored._storageOption = _storageOption
                Return restored
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is InvalidOperationException
                Throw New UserSettingsException("The settings " & Me.GetType().Name & " could not be read from " & file & ": " & ex.Message, ex)
            End Try
        End Function
    End Class

End Namespace
