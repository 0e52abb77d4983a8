Imports System.Configuration
Imports System.Collections.Specialized
Imports System.Xml
Imports System.IO

'-------------------------------------------------------------------------------------------------
Public Class AppConfigSectionData

    Private _GroupName As String
    ''' <summary>
    ''' Holds each child element's name mapped to its inner text. LoadXML replaces the whole
    ''' collection on every load, so old keys never linger after a reload.
    ''' </summary>
    Private _Data As NameValueCollection = New NameValueCollection
    ''' <summary>
    ''' Set by LoadXML and cleared by the watcher's Changed handler. While it is False, the next
    ''' read of GroupName or Setting reloads the section from disk first.
    ''' </summary>
    Private _IsDataValid As Boolean
    ''' <summary>
    ''' Element name of the section, taken from the node passed to the constructor. LoadConfig uses
    ''' it to find the same section again when the config file is reread.
    ''' </summary>
    Private _RootName As String
    Private WithEvents _Watcher As FileSystemWatcher '-- to watch if file changes

    Public ReadOnly Property GroupName As String
        Get
            ' Reload happens lazily on read rather than in the watcher callback, so a change to
            ' the file costs nothing until a value is actually needed.
            If (Not _IsDataValid) Then LoadConfig()
            Return _GroupName
        End Get
    End Property

    Default Public ReadOnly Property Setting( _
    ByVal Name As String) As String
        Get
            If (Not _IsDataValid) Then LoadConfig()
            ' NameValueCollection returns Nothing for a name that is not present. If two child
            ' elements share a name, their texts come back joined with a comma.
            Return _Data.Item(Name)
        End Get
    End Property

    ''' <summary>
    ''' LoadXML runs first so that _RootName is already known before any change notification can
    ''' force LoadConfig to look the section up by name.
    ''' </summary>
    Public Sub New(ByVal Section As XmlNode)

        'Set data 
        LoadXML(Section)

        'Monitor file changes
        Call SetupFileWatcher()

    End Sub
    Private Sub LoadConfig()

        Dim doc As XmlDocument = New XmlDocument
        Dim configpath As String
        Dim Nodes As XmlNodeList

        'Get path to config file
        configpath = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile

        'Load xml doc
        doc.Load(configpath)

        'Find node
        Nodes = doc.GetElementsByTagName(_RootName)

        ' GetElementsByTagName searches the whole document, so only the first element with the
        ' section's name anywhere in the file is used.
        If (Nodes.Count > 0) Then
            LoadXML(Nodes.Item(0))
        Else
            Throw New ConfigurationErrorsException( _
                MLString.Substitute("Configuration section %0 not found", _RootName))
        End If

    End Sub
    Private Sub LoadXML(ByVal Section As XmlNode)
        Dim Element As XmlElement
        Dim Node As XmlNode
        '-- clean old data first and reload
        _Data = New NameValueCollection
        ' The assignment converts the node to XmlElement, so a section node that is not an element
        ' fails here with a cast error.
        Element = Section
        _RootName = Element.Name
        _GroupName = Element.GetAttribute("GroupName")

        ' ChildNodes includes comment and text nodes, which are stored under names such as
        ' "#comment" alongside the real settings.
        For Each Node In Element.ChildNodes
            _Data.Add(Node.Name, Node.InnerText)
        Next Node
        _IsDataValid = True
    End Sub
    Private Sub SetupFileWatcher()

        Dim ConfigPath As String
        Dim ConfigFile As String
        Dim FileInfo As IO.FileInfo

        'Get path of executable
        FileInfo = New FileInfo(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)

        ConfigPath = FileInfo.DirectoryName
        ConfigFile = FileInfo.Name

        Try

            _Watcher = New FileSystemWatcher(ConfigPath)
            _Watcher.Filter = ConfigFile
            ' Only last-write changes invalidate the data. Renaming or deleting the config file
            ' leaves the cached values in place.
            _Watcher.NotifyFilter = NotifyFilters.LastWrite
            _Watcher.EnableRaisingEvents = True

        Catch ex As Exception

            Throw New ConfigurationErrorsException("Unable to initialize FileSystemWatcher for configuration file", ex)

        End Try

    End Sub
    Private Sub _Watcher_Changed( _
    ByVal sender As Object, _
    ByVal e As FileSystemEventArgs) Handles _Watcher.Changed
        ' Runs on the watcher's own thread and only clears the flag; the actual reread happens on
        ' the caller's thread at the next property read.
        _IsDataValid = False
    End Sub

End Class
'-------------------------------------------------------------------------------------------------
Public Class AppConfigSectionHandler
    Implements System.Configuration.IConfigurationSectionHandler

    Public Function Create(ByVal parent As Object, ByVal configContext As Object, _
                ByVal section As System.Xml.XmlNode) As Object _
                Implements System.Configuration.IConfigurationSectionHandler.Create

        Return New AppConfigSectionData(section)

    End Function

End Class
'-------------------------------------------------------------------------------------------------
