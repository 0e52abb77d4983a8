''' <summary>
''' Serializable containers for settings: Setting is a plain record whose properties each read and
''' write one private field, with Index as an Integer and everything else, including limits,
''' defaults and register values, held as strings, so any parsing is left to callers. Settings maps
''' string keys to Setting objects, and Settings_Collection maps string keys to Settings groups,
''' forming a two-level lookup. Both wrap DictionaryBase, so Add throws on a duplicate or null key,
''' Remove of a missing key does nothing, and Item returns Nothing for a missing key, while its
''' setter adds or replaces.
''' </summary>
<Serializable()> _
Public Class Setting
    Private _index As Integer
    Private _group As String
    Private _address As String
    Private _name As String
    Private _default As String
    Private _min As String
    Private _max As String
    Private _step As String
    Private _scale As String
    Private _unit As String
    Private _bestcomsUnit As String
    Private _ccField As String
    Private _modbusID As String
    Private _modbusRegister As String
    Private _modbusDescription As String
    Private _modbusDataType As String
    Private _modbusRangeCheck As String
    Private _access As String
    Private _format As String
    Private _current As String
    Private _description As String
    Private _printDescription As String
    Private _defaultmin As String
    Private _defaultmax As String

    Public Sub New()
    End Sub
    Public Property Index() As Integer
        Get
            Return _index
        End Get
        Set(ByVal Value As Integer)
            _index = Value
        End Set
    End Property
    Public Property Group() As String
        Get
            Return _group
        End Get
        Set(ByVal Value As String)
            _group = Value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal Value As String)
            _address = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Public Property DefaultVal() As String
        Get
            Return _default
        End Get
        Set(ByVal Value As String)
            _default = Value
        End Set
    End Property
    Public Property Min() As String
        Get
            Return _min
        End Get
        Set(ByVal Value As String)
            _min = Value
        End Set
    End Property
    Public Property Max() As String
        Get
            Return _max
        End Get
        Set(ByVal Value As String)
            _max = Value
        End Set
    End Property
    Public Property StepVal() As String
        Get
            Return _step
        End Get
        Set(ByVal Value As String)
            _step = Value
        End Set
    End Property
    Public Property Scale() As String
        Get
            Return _scale
        End Get
        Set(ByVal Value As String)
            _scale = Value
        End Set
    End Property
    Public Property Unit() As String
        Get
            Return _unit
        End Get
        Set(ByVal Value As String)
            _unit = Value
        End Set
    End Property
    Public Property BestcomsUnit() As String
        Get
            Return _bestcomsUnit
        End Get
        Set(ByVal Value As String)
            _bestcomsUnit = Value
        End Set
    End Property

    Public Property CCField() As String
        Get
            Return _ccField
        End Get
        Set(ByVal Value As String)
            _ccField = Value
        End Set
    End Property

    Public Property ModbusID() As String
        Get
            Return _modbusID
        End Get
        Set(ByVal Value As String)
            _modbusID = Value
        End Set
    End Property
    Public Property ModbusRegister() As String
        Get
            Return _modbusRegister
        End Get
        Set(ByVal Value As String)
            _modbusRegister = Value
        End Set
    End Property
    Public Property ModbusDescription() As String
        Get
            Return _modbusDescription
        End Get
        Set(ByVal Value As String)
            _modbusDescription = Value
        End Set
    End Property
    Public Property ModbusDataType() As String
        Get
            Return _modbusDataType
        End Get
        Set(ByVal Value As String)
            _modbusDataType = Value
        End Set
    End Property

    Public Property ModbusRangeCheck() As String
        Get
            Return _modbusRangeCheck
        End Get
        Set(ByVal Value As String)
            _modbusRangeCheck = Value
        End Set
    End Property

    Public Property Access() As String
        Get
            Return _access
        End Get
        Set(ByVal Value As String)
            _access = Value
        End Set
    End Property
    Public Property Format() As String
        Get
            Return _format
        End Get
        Set(ByVal Value As String)
            _format = Value
        End Set
    End Property
    Public Property Current() As String
        Get
            Return _current
        End Get
        Set(ByVal Value As String)
            _current = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property

    Public Property PrintDescription() As String
        Get
            Return _printDescription
        End Get
        Set(ByVal Value As String)
            _printDescription = Value
        End Set
    End Property
    Public Property Default_Min() As String
        Get
            Return _defaultmin
        End Get
        Set(ByVal Value As String)
            _defaultmin = Value
        End Set
    End Property
    Public Property Default_Max() As String
        Get
            Return _defaultmax
        End Get
        Set(ByVal Value As String)
            _defaultmax = Value
        End Set
    End Property

End Class
<Serializable()> _
Public Class Settings : Inherits DictionaryBase
    Sub New()
        MyBase.new()
    End Sub
    Sub Add(ByVal key As String, ByVal item As Setting)
        Dictionary.Add(key, item)
    End Sub
    Sub Remove(ByVal key As String)
        Dictionary.Remove(key)
    End Sub
    Default Property Item(ByVal key As String) As Setting
        Get
            Return CType(Dictionary.Item(key), Setting)
        End Get
        Set(ByVal Value As Setting)
            Dictionary.Item(key) = Value
        End Set
    End Property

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
<Serializable()> _
Public Class Settings_Collection : Inherits DictionaryBase
    Sub New()
        MyBase.new()
    End Sub
    Sub Add(ByVal key As String, ByVal item As Settings)
        Dictionary.Add(key, item)
    End Sub
    Sub Remove(ByVal key As String)
        Dictionary.Remove(key)
    End Sub
    Default Property Item(ByVal key As String) As Settings
        Get
            Return CType(Dictionary.Item(key), Settings)
        End Get
        Set(ByVal Value As Settings)
            Dictionary.Item(key) = Value
        End Set
    End Property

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
