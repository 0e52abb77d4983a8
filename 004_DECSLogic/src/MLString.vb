' IMPORTANT! Do not rename this to MultiLang.vb! The file name impacts the resource 
' names for MlResourceWriter.
'
Friend Module MLString

#Region "Multilanguage Public Membership"

    ''' <summary>
    ''' Neutral culture names of the supported translations.
    ''' </summary>
    Public SupportedCultures As String() = {"en", "fr", "ru"}

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieve the name of the .resources file.  This ensures that the proper resx
    ''' file is read based on setting in the application's project properties.
    ''' </summary>
    ''' <remarks>
    ''' The value MUST end with the extension ".MultiLang".
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Private Function ml_resource_name() As String

        ' We can't use My.Application.Info.AssemblyName because it is most probably different 
        ' than namespace name for the current assembly.
        Dim executing_assembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly

        Dim assembly_name As String = executing_assembly.GetName.Name
        ' Spaces become underscores, e.g. assembly "DECS Logic" gives "DECS_Logic.MultiLang".
        Dim assem_name As String = assembly_name.Replace(Chr(32), Chr(95))

        Return assem_name & ".MultiLang"

    End Function

    ' This holds the reference to the actual resgen file (cannot use name My.Resources because it is
    ' already a Namespace in VB).  
    Public ResMgr As New Resources.ResourceManager(ml_resource_name(), System.Reflection.Assembly.GetExecutingAssembly)

    Private RootNamespace As String = "DECSLogic"

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Looks up a localized string similar to _1, where 1 is an integer value specifying 
    ''' the string ID.  Since digits are not allowed as first character in Visual Basic 
    ''' variable names, the underscore is added.  Therefore the underscore must be 
    ''' specified in the string ID contained in the resx file.
    ''' </summary>
    ''' <param name="StringID">The string ID as an integer value.</param>
    ''' <param name="Text">The default text.</param>
    ''' <returns>The current translation or the default if no translation is found.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ml_string(ByVal StringID As Integer, _
                              Optional ByVal Text As String = "") As String

        ' No culture is passed, so the lookup uses the thread's CurrentUICulture with its usual
        ' fallback. ID 15 becomes key "_15".
        Dim result As String = ResMgr.GetString("_" & StringID.ToString)
        ' Only a missing key takes the default; a translation stored as an empty string is
        ' returned unchanged.
        If result Is Nothing Then
            result = Text
        End If
        Return result

    End Function

    Public Function ml_resource(ByVal StringID As Integer) As String

        ' Unlike ml_string there is no default: a key missing from every culture returns Nothing,
        ' which callers must handle.
        Return ResMgr.GetString("_" & StringID.ToString)

    End Function

#End Region

End Module
