' Stand-in for the outside multi-language runtime MlRuntime (see MlRuntime.vb): its string lookup.
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.CompilerServices

Namespace MlRuntime

    Public Module MLString

        Private ReadOnly _managers As New Dictionary(Of Assembly, ResourceManager)

        ''' <summary>
        ''' The string "_&lt;id&gt;" of the calling assembly's "&lt;Assembly&gt;.MultiLang" resources
        ''' (spaces in the assembly name become underscores) in the current UI culture; text where
        ''' the assembly has no such resources or no such key.
        ''' </summary>
        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
            Dim manager As ResourceManager = ManagerFor(Assembly.GetCallingAssembly())
            Dim result As String = Nothing
            Try
                result = manager.GetString("_" & StringID.ToString())
            Catch ex As MissingManifestResourceException
                result = Nothing
            End Try
            Return If(result, Text)
        End Function

        Private Function ManagerFor(ByVal asm As Assembly) As ResourceManager
            SyncLock _managers
                Dim manager As ResourceManager = Nothing
                If Not _managers.TryGetValue(asm, manager) Then
                    manager = New ResourceManager(asm.GetName().Name.Replace(" "c, "_"c) & ".MultiLang", asm)
                    _managers.Add(asm, manager)
                End If
                Return manager
            End SyncLock
        End Function

    End Module

End Namespace
