' Stand-in for the outside control library WindowsExtendedControls (ShapeEx and its property
' classes), which no package registry serves. Only the members the project uses: an ellipse filled
' with a gradient (StartColor -> EndColor), else with FillColor, with an optional border and text.

Public Class GradiantProperties
    Friend Owner As Control
    Private _startColor As Color = Color.Empty
    Private _endColor As Color = Color.Empty
    Private _mode As LinearGradientMode = LinearGradientMode.Vertical

    Public Sub New()
    End Sub

    Public Sub New(ByVal startColor As Color, ByVal endColor As Color, ByVal mode As LinearGradientMode)
        _startColor = startColor
        _endColor = endColor
        _mode = mode
    End Sub

    Public Property StartColor() As Color
        Get
            Return _startColor
        End Get
        Set(ByVal value As Color)
            _startColor = value
            Repaint()
        End Set
    End Property

    Public Property EndColor() As Color
        Get
            Return _endColor
        End Get
        Set(ByVal value As Color)
            _endColor = value
            Repaint()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode
        Get
            Return _mode
        End Get
        Set(ByVal value As LinearGradientMode)
            _mode = value
            Repaint()
        End Set
    End Property

    ''' <summary>
    ''' Repaints the owner on its own thread: the LEDs are switched from refresh threads, and under
    ''' Mono an Invalidate from another thread races with the painting and crashes it.
    ''' </summary>
    Private Sub Repaint()
        If Owner Is Nothing Then Return
        If Owner.InvokeRequired Then
            Owner.BeginInvoke(New MethodInvoker(AddressOf Owner.Invalidate))
        Else
            Owner.Invalidate()
        End If
    End Sub
End Class

Public Class BorderProperties
    Public Width As Short
    Public Color As Color
    Public Visible As Boolean
    Public DashStyle As DashStyle
    Public Style3D As Border3DStyle
    Public GradientStartColor As Color
    Public GradientEndColor As Color
    Public GradientMode As LinearGradientMode

    Public Sub New()
    End Sub

    Public Sub New(ByVal width As Short, ByVal color As Color, ByVal visible As Boolean, ByVal dashStyle As DashStyle, ByVal style3D As Border3DStyle,
                   ByVal gradientStartColor As Color, ByVal gradientEndColor As Color, ByVal gradientMode As LinearGradientMode)
        Me.Width = width
        Me.Color = color
        Me.Visible = visible
        Me.DashStyle = dashStyle
        Me.Style3D = style3D
        Me.GradientStartColor = gradientStartColor
        Me.GradientEndColor = gradientEndColor
        Me.GradientMode = gradientMode
    End Sub
End Class

Public Class HatchProperties
    Public ForeColor As Color
    Public BackColor As Color
    Public Style As HatchStyle

    Public Sub New()
    End Sub

    Public Sub New(ByVal foreColor As Color, ByVal backColor As Color, ByVal style As HatchStyle)
        Me.ForeColor = foreColor
        Me.BackColor = backColor
        Me.Style = style
    End Sub
End Class

Public Enum Shadowpositions
    None
    TopLeft
    BottomRight
End Enum

Public Class ShadowProperties
    Public Color As Color
    Public Position As Shadowpositions
    Public Depth As Short

    Public Sub New()
    End Sub

    Public Sub New(ByVal color As Color, ByVal position As Shadowpositions, ByVal depth As Short)
        Me.Color = color
        Me.Position = position
        Me.Depth = depth
    End Sub
End Class

Public Class TextProperties
    Public Text As String = ""
    Public Font As Font
    Public Color As Color = Color.Black
    Public Alignment As ContentAlignment = ContentAlignment.MiddleCenter

    Public Sub New()
    End Sub

    Public Sub New(ByVal text As String, ByVal font As Font, ByVal color As Color, ByVal alignment As ContentAlignment)
        Me.Text = text
        Me.Font = font
        Me.Color = color
        Me.Alignment = alignment
    End Sub
End Class

Public Class ShapeEx
    Inherits Control

    Private _gradiantOptions As New GradiantProperties
    Private _fillColor As Color = SystemColors.Control
    Private _borderOptions As New BorderProperties
    Private _textOptions As New TextProperties

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        _gradiantOptions.Owner = Me
    End Sub

    Public Property AlphaBlend As Byte = 255
    Public Property BackgroundTexture As Image
    Public Property HatchOptions As New HatchProperties
    Public Property ShadowOptions As New ShadowProperties

    Public Property GradiantOptions() As GradiantProperties
        Get
            Return _gradiantOptions
        End Get
        Set(ByVal value As GradiantProperties)
            _gradiantOptions = If(value, New GradiantProperties)
            _gradiantOptions.Owner = Me
            Invalidate()
        End Set
    End Property

    Public Property FillColor() As Color
        Get
            Return _fillColor
        End Get
        Set(ByVal value As Color)
            _fillColor = value
            Invalidate()
        End Set
    End Property

    Public Property BorderOptions() As BorderProperties
        Get
            Return _borderOptions
        End Get
        Set(ByVal value As BorderProperties)
            _borderOptions = If(value, New BorderProperties)
            Invalidate()
        End Set
    End Property

    Public Property TextOptions() As TextProperties
        Get
            Return _textOptions
        End Get
        Set(ByVal value As TextProperties)
            _textOptions = If(value, New TextProperties)
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim bounds As New Rectangle(0, 0, Math.Max(1, Width - 1), Math.Max(1, Height - 1))
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim g As GradiantProperties = _gradiantOptions
        Dim brush As Brush
        If g.StartColor <> Color.Empty AndAlso g.EndColor <> Color.Empty Then
            brush = New LinearGradientBrush(bounds, Color.FromArgb(AlphaBlend, g.StartColor), Color.FromArgb(AlphaBlend, g.EndColor), g.GradientMode)
        Else
            brush = New SolidBrush(Color.FromArgb(AlphaBlend, _fillColor))
        End If
        Using brush
            e.Graphics.FillEllipse(brush, bounds)
        End Using
        If _borderOptions.Visible AndAlso _borderOptions.Width > 0 Then
            Using pen As New Pen(_borderOptions.Color, _borderOptions.Width)
                pen.DashStyle = _borderOptions.DashStyle
                e.Graphics.DrawEllipse(pen, bounds)
            End Using
        End If
        If Not String.IsNullOrEmpty(_textOptions.Text) Then
            TextRenderer.DrawText(e.Graphics, _textOptions.Text, If(_textOptions.Font, Font), bounds, _textOptions.Color,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub
End Class
