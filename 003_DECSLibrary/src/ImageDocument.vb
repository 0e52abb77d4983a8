' Extends PrintDocument with print content held as plain read-write properties: an array of
' CustomImage pictures, an array of text lines, header, footer and file name strings, and integer
' PageNumber and Offset values. The two constructors differ only in whether the text lines are
' supplied.
Imports System.Drawing.Printing

Public Class ImageDocument
    Inherits PrintDocument

    'members
    Private _fileName As String
    Private _header As String
    Private _footer As String
    Private _text As String()
    ''' <summary>
    ''' Neither value is read or changed inside this class; both start at 0 until a caller sets
    ''' them.
    ''' </summary>
    Private _pageNumber As Integer
    Private _offset As Integer
    Private _pics As CustomImage()

    'properties
    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal Value As String)
            _fileName = Value
        End Set
    End Property

    Public Property Header() As String
        Get
            Return _header
        End Get
        Set(ByVal Value As String)
            _header = Value
        End Set
    End Property

    Public Property Footer() As String
        Get
            Return _footer
        End Get
        Set(ByVal Value As String)
            _footer = Value
        End Set
    End Property

    Public Property Text() As String()
        Get
            Return _text
        End Get
        Set(ByVal Value As String())
            _text = Value
        End Set
    End Property

    Public Property Images() As CustomImage()
        Get
            Return _pics
        End Get
        Set(ByVal Value As CustomImage())
            _pics = Value
        End Set
    End Property

    Public Property PageNumber() As Integer
        Get
            Return _pageNumber
        End Get
        Set(ByVal Value As Integer)
            _pageNumber = Value
        End Set
    End Property

    Public Property Offset() As Integer
        Get
            Return _offset
        End Get
        Set(ByVal Value As Integer)
            _offset = Value
        End Set
    End Property

    'constructors
    Public Sub New(ByVal pics As CustomImage())
        MyBase.new()
        _pics = pics
        ' The images-only constructor stores an empty array rather than Nothing, so code reading
        ' Text can take its Length without a null check.
        Dim s As String() = {}
        _text = s
    End Sub

    Public Sub New(ByVal pics As CustomImage(), ByVal text As String())
        MyBase.new()
        ' Both arrays are stored as given, so a Nothing text argument leaves Text as Nothing, and
        ' later changes to the caller's arrays show through.
        _pics = pics
        _text = text
    End Sub

End Class
