' Stand-in for the DevExpress utilities (DevExpress.Utils), which no package registry serves. Only
' the members the project calls, on Windows Forms and System.Drawing: the appearance settings of a
' control (a colour, a second colour for a gradient, a font, a text colour, each used when its
' option is on), the tip shown over a bar item, and the tool-tip component.
' (HorzAlignment belongs with the printing stand-in, XtraPrinting.vb.)
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.Utils

    ''' <summary>Which settings of an AppearanceObject are used.</summary>
    Public Class AppearanceOptions
        Private ReadOnly _owner As AppearanceObject
        Private _useBackColor As Boolean
        Private _useFont As Boolean
        Private _useForeColor As Boolean

        Friend Sub New(ByVal owner As AppearanceObject)
            _owner = owner
        End Sub

        Public Property UseBackColor() As Boolean
            Get
                Return _useBackColor
            End Get
            Set(ByVal value As Boolean)
                _useBackColor = value
                _owner.OnChanged()
            End Set
        End Property

        Public Property UseFont() As Boolean
            Get
                Return _useFont
            End Get
            Set(ByVal value As Boolean)
                _useFont = value
                _owner.OnChanged()
            End Set
        End Property

        Public Property UseForeColor() As Boolean
            Get
                Return _useForeColor
            End Get
            Set(ByVal value As Boolean)
                _useForeColor = value
                _owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Colours and font of a control; raises Changed on every change so the control repaints.</summary>
    Public Class AppearanceObject
        Private _backColor As Color = Color.Empty
        Private _backColor2 As Color = Color.Empty
        Private _borderColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _font As Font
        Private ReadOnly _options As AppearanceOptions

        Public Event Changed As EventHandler

        Public Sub New()
            _options = New AppearanceOptions(Me)
        End Sub

        Public Property BackColor() As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The end colour of a vertical gradient that starts with BackColor.</summary>
        Public Property BackColor2() As Color
            Get
                Return _backColor2
            End Get
            Set(ByVal value As Color)
                _backColor2 = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The colour of a flat border; Empty or Transparent keeps the border style's own.</summary>
        Public Property BorderColor() As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return _foreColor
            End Get
            Set(ByVal value As Color)
                _foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property Options() As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>One line of a SuperToolTip.</summary>
    Public Class ToolTipItem
        Public Property Text() As String
    End Class

    Public Class ToolTipItemCollection
        Inherits Collection(Of ToolTipItem)

        Private ReadOnly _owner As SuperToolTip

        Friend Sub New(ByVal owner As SuperToolTip)
            _owner = owner
        End Sub

        Public Overloads Function Add(ByVal text As String) As ToolTipItem
            Dim item As New ToolTipItem()
            item.Text = text
            Add(item)
            Return item
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ToolTipItem)
            MyBase.InsertItem(index, item)
            _owner.OnChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _owner.OnChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As ToolTipItem)
            MyBase.SetItem(index, item)
            _owner.OnChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.OnChanged()
        End Sub
    End Class

    ''' <summary>The tip of a bar item: its lines, shown as the tool strip item's tool tip.</summary>
    Public Class SuperToolTip
        Private ReadOnly _items As ToolTipItemCollection

        Public Event Changed As EventHandler

        Public Sub New()
            _items = New ToolTipItemCollection(Me)
        End Sub

        Public ReadOnly Property Items() As ToolTipItemCollection
            Get
                Return _items
            End Get
        End Property

        Friend ReadOnly Property Text() As String
            Get
                Dim lines As New List(Of String)
                For Each item As ToolTipItem In _items
                    lines.Add(item.Text)
                Next
                Return String.Join(Environment.NewLine, lines)
            End Get
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The tool-tip component of a form; the project only creates it.</summary>
    Public Class ToolTipController
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
