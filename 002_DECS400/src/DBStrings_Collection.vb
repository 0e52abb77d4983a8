''' <summary>
''' Wraps a DictionaryBase as a string-to-string table; every member forwards to its inner
''' Dictionary. Add throws on a duplicate key, while setting Item adds or replaces. Reading a
''' missing key returns Nothing.
''' </summary>
Public Class DBStrings_Collection
    Inherits DictionaryBase

    Public Sub Add(ByVal key As String, ByVal item As String)
        Dictionary.Add(key, item)
    End Sub

    Public Sub Remove(ByVal key As String)
        Dictionary.Remove(key)
    End Sub

    Default Public Property Item(ByVal key As String) As String
        Get
            Return Dictionary.Item(key)
        End Get
        Set(ByVal value As String)
            Dictionary.Item(key) = value
        End Set
    End Property

    'the ICollection interface returns a list of objects within the object
    Public ReadOnly Property Keys() As System.Collections.ICollection
        Get
            Return Dictionary.Keys
        End Get
    End Property

    Public ReadOnly Property Values() As System.Collections.ICollection
        Get
            Return Dictionary.Values
        End Get
    End Property
End Class
