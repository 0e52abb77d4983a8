' Shows an on/off state by copying one of two colour pairs into the inherited gradient settings.
' Setting Value stores the state and then picks the on pair for True or the off pair for False.
' The four colour properties only store colours, so a colour change reaches the gradient only when
' Value is next assigned.
Imports System.Windows.Forms

Public Class LED
    Inherits WindowsExtendedControls.ShapeEx

    Private _Value As Boolean
    ''' <summary>
    ''' Each of these four colours is Color.Empty until it is assigned.
    ''' </summary>
    Private _OffGradiantStartColor As Color
    Private _OffGradiantEndColor As Color
    Private _OnGradiantStartColor As Color
    Private _OnGradiantEndColor As Color

    Public Property OffGradiantStartColor() As Color
        Get
            Return _OffGradiantStartColor
        End Get
        Set(ByVal value As Color)
            _OffGradiantStartColor = value
        End Set
    End Property

    Public Property OffGradiantEndColor() As Color
        Get
            Return _OffGradiantEndColor
        End Get
        Set(ByVal value As Color)
            _OffGradiantEndColor = value
        End Set
    End Property

    Public Property OnGradiantStartColor() As Color
        Get
            Return _OnGradiantStartColor
        End Get
        Set(ByVal value As Color)
            _OnGradiantStartColor = value
        End Set
    End Property

    Public Property OnGradiantEndColor() As Color
        Get
            Return _OnGradiantEndColor
        End Get
        Set(ByVal value As Color)
            _OnGradiantEndColor = value
        End Set
    End Property

    Public Property Value() As Boolean
        Get
            Return _Value
        End Get
        Set(ByVal value As Boolean)
            _Value = value
            ' This runs on every assignment, even when the state is unchanged, so reassigning the
            ' same value reapplies the current colours.
            RefreshLED()
        End Set
    End Property

    Private Sub RefreshLED()
        If _Value = True Then
            Me.GradiantOptions.StartColor = _OnGradiantStartColor
            Me.GradiantOptions.EndColor = _OnGradiantEndColor
        Else
            Me.GradiantOptions.StartColor = _OffGradiantStartColor
            Me.GradiantOptions.EndColor = _OffGradiantEndColor
        End If
    End Sub
End Class
