Imports System.Reflection
Imports System.Runtime.Serialization

''' <summary>
''' The binder the program's file readers give their formatters (settings, logic and graph files).
''' A file may only build the program's own serializable classes and the collections, comparers
''' and plain values they hold; any other type named in the file stops the read with a
''' SerializationException, before an object of that type is made.
''' </summary>
Public Class AppSerializationBinder
    Inherits SerializationBinder

    Private Shared ReadOnly _programAssemblies As String() = {"DECS400", "DECSLibrary", "DECSLogic"}
    Private Shared ReadOnly _systemTypes As String() = {"System.Collections.Hashtable", "System.Collections.ArrayList", _
                                                        "System.Collections.SortedList", "System.Collections.SortedList+KeyList", _
                                                        "System.Collections.SortedList+ValueList", "System.Collections.Comparer", _
                                                        "System.Globalization.CompareInfo"}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim name As String = New AssemblyName(assemblyName).Name
        If Array.IndexOf(_programAssemblies, name) >= 0 OrElse _
           (name = "mscorlib" AndAlso Array.IndexOf(_systemTypes, typeName) >= 0) Then
            Return Type.GetType(typeName & ", " & assemblyName, True)
        End If
        Throw New SerializationException("The file names a type that it may not hold: " & typeName & ", " & name)
    End Function
End Class
