Imports System.Reflection
Imports System.Runtime.Serialization

''' <summary>
''' The surrogate selector Persistence falls back on to load a file saved by another version of the
''' program. For each serializable class of the given assembly, the fields stored in the file are
''' copied into the fields of the same name; a field the file lacks keeps its default, and a stored
''' field the class no longer has is dropped. Classes that serialize themselves (ISerializable) are
''' left to do so.
''' </summary>
Public Class AppSerializationSurrogate
    Implements ISurrogateSelector, ISerializationSurrogate

    Private Const _FIELD_FLAGS As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
    Private ReadOnly _assembly As [Assembly]
    Private _nextSelector As ISurrogateSelector

    Public Sub New(ByVal asm As [Assembly])
        _assembly = asm
    End Sub

    Public Sub ChainSelector(ByVal selector As ISurrogateSelector) Implements ISurrogateSelector.ChainSelector
        _nextSelector = selector
    End Sub

    Public Function GetNextSelector() As ISurrogateSelector Implements ISurrogateSelector.GetNextSelector
        Return _nextSelector
    End Function

    Public Function GetSurrogate(ByVal type As Type, ByVal context As StreamingContext, ByRef selector As ISurrogateSelector) As ISerializationSurrogate Implements ISurrogateSelector.GetSurrogate
        If type.Assembly Is _assembly AndAlso type.IsSerializable AndAlso Not type.IsEnum AndAlso _
           Not GetType(ISerializable).IsAssignableFrom(type) Then
            selector = Me
            Return Me
        End If
        If _nextSelector IsNot Nothing Then
            Return _nextSelector.GetSurrogate(type, context, selector)
        End If
        selector = Nothing
        Return Nothing
    End Function

    ''' <summary>Stores the fields under the names the formatter gives them (Base+field for inherited ones).</summary>
    Public Sub GetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializationSurrogate.GetObjectData
        Dim t As Type = obj.GetType()
        Do While t IsNot Nothing AndAlso t IsNot GetType(Object)
            For Each fi As FieldInfo In t.GetFields(_FIELD_FLAGS)
                If Not fi.IsNotSerialized Then
                    info.AddValue(If(t Is obj.GetType(), fi.Name, t.Name & "+" & fi.Name), fi.GetValue(obj), fi.FieldType)
                End If
            Next
            t = t.BaseType
        Loop
    End Sub

    Public Function SetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext, ByVal selector As ISurrogateSelector) As Object Implements ISerializationSurrogate.SetObjectData
        For Each entry As SerializationEntry In info
            Dim fi As FieldInfo = FindField(obj.GetType(), entry.Name)
            If fi Is Nothing OrElse fi.IsNotSerialized Then Continue For
            Dim value As Object = entry.Value
            If value IsNot Nothing AndAlso Not fi.FieldType.IsInstanceOfType(value) Then
                Try
                    value = Convert.ChangeType(value, fi.FieldType)
                Catch ex As Exception
                    Continue For
                End Try
            End If
            fi.SetValue(obj, value)
        Next
        Return obj
    End Function

    ''' <summary>Finds "field" in the class or its bases, or "Base+field" in the base class named Base.</summary>
    Private Shared Function FindField(ByVal type As Type, ByVal name As String) As FieldInfo
        Dim owner As String = Nothing
        Dim plus As Integer = name.LastIndexOf("+"c)
        If plus >= 0 Then
            owner = name.Substring(0, plus)
            name = name.Substring(plus + 1)
        End If
        Dim t As Type = type
        Do While t IsNot Nothing AndAlso t IsNot GetType(Object)
            If owner Is Nothing OrElse t.Name = owner Then
                Dim fi As FieldInfo = t.GetField(name, _FIELD_FLAGS)
                If fi IsNot Nothing Then Return fi
            End If
            t = t.BaseType
        Loop
        Return Nothing
    End Function
End Class
