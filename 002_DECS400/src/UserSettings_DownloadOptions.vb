' Stores which file format waveform downloads use, with the choice kept as a FileType enum value
' behind a plain property.
Partial Class UserSettings
    ''' <summary>
    ''' Waveform Downloads to a File
    ''' </summary>
    ''' <remarks></remarks>
    Public Class DownloadOptions
        Inherits vbUserSettings.UserSettingsBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' The explicit numbers fix each member's integer value, so AsciiLog is always 2 whatever
        ''' order the members are declared in.
        ''' </summary>
        Public Enum FileType
            BinaryComtrade = 0
            AsciiComtrade = 1
            AsciiLog = 2
        End Enum

        ''' <summary>
        ''' A new instance starts at BinaryComtrade, because that member has the value 0.
        ''' </summary>
        Private _fileTypeSelected As FileType
        Public Property FileTypeSelected() As FileType
            Get
                Return _fileTypeSelected
            End Get
            Set(ByVal value As FileType)
                _fileTypeSelected = value
            End Set
        End Property

    End Class
End Class
