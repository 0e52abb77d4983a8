Imports System
Imports System.Resources
Imports System.Reflection
Imports System.IO


''' <summary>
''' Looks up localized strings by numeric ID from the assembly's MultiLang resources.
''' </summary>
Module MLString

    'Resource Manager used to get the resources from the localized resource file
    Public ResMgr As New System.Resources.ResourceManager(ml_resource_name, System.Reflection.Assembly.GetExecutingAssembly)

    'Array containing the supported cultures.
    Public SupportedCultures() As String = { _
    "en", _
    "fr", _
    "ru" _
    }

    'Root namespace of the application
    Private RootNamespace As String = "DECS400"

    'Returns the general form of the resource file name (which names only the application name, not the language)
    Private Function ml_resource_name() As String

        Dim ThisAssembly As System.Reflection.Assembly
        Dim ThisAssemblyName As String
        Dim ThisResourceName As String

        ThisAssembly = Assembly.GetExecutingAssembly
        ThisAssemblyName = ThisAssembly.GetName.Name
        ' Example: an assembly named "My App" gives the base name "My_App.MultiLang".
        ThisResourceName = ThisAssemblyName.Replace(" "c, "_"c) & ".MultiLang"
        Return ThisResourceName

    End Function

    'This function should be used in the main project instead of the intrinsic GetString() method
    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String

        Dim ResourceTag As String

        ' Example: ID 1411 becomes the key "_1411". The key format must match the resource entries
        ' exactly.
        ResourceTag = "_" & StringID.ToString
        ' Resolved for the current UI culture; a key that is absent returns Nothing.
        Return ResMgr.GetString(ResourceTag)

    End Function

    'This function should be used in the MultiLang assembly instead of the intrinsic GetString() method
    Public Function ml_resource(ByVal StringID As Integer) As String

        Dim ResourceTag As String

        ResourceTag = "_" & StringID.ToString
        Return ResMgr.GetString(ResourceTag)

    End Function


End Module
