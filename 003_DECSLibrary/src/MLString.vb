' Looks up localized strings by integer ID and fills numbered placeholders. ResMgr is built once
' when the module loads, named from the executing assembly with spaces turned into underscores
' plus .MultiLang, and both lookups use the ID's decimal text as the key.
Imports System.Resources
Imports System.Reflection

Module MLString

    Public ResMgr As ResourceManager = New ResourceManager(ml_resource_name(), System.Reflection.Assembly.GetExecutingAssembly())

    Private Function ml_resource_name() As String
        Dim ass As Assembly
        Dim name As String
        ass = Assembly.GetExecutingAssembly()
        name = ass.GetName.Name()
        Return name.Replace(" "c, "_"c) & ".MultiLang"
    End Function

    ' return a string based on language and assembly name
    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        ml_string = ResMgr.GetString(StringID.ToString)
    End Function

    Public Function ml_resource(ByVal StringID As Integer) As String
        ml_resource = ResMgr.GetString(StringID.ToString)
    End Function

    ''' <summary>
    ''' Substitute("%0 of %1", "3", "5") gives "3 of 5"; with no parameters the loop never runs and
    ''' the string returns unchanged.
    ''' </summary>
    Public Function Substitute(ByVal FormatString As String, ByVal ParamArray Params() As String) As String
        Dim N As Integer
        For N = LBound(Params) To UBound(Params)
            FormatString = Replace(FormatString, "%" & CStr(N), Params(N))
        Next
        Substitute = FormatString
    End Function

End Module
