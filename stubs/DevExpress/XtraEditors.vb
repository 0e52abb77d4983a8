' Stand-in for the DevExpress editors (DevExpress.XtraEditors), which no package registry serves.
' Only the members the project calls, on Windows Forms: SimpleButton is a Button drawn with its
' Appearance (a vertical gradient BackColor -> BackColor2, its font and text colour, each used when
' its option is on) and the border its ButtonStyle names; AllowFocus = False keeps it from taking
' the focus. The repository item of a button editor holds its buttons.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder = 0
        Simple = 1
        Flat = 2
        HotFlat = 3
        UltraFlat = 4
        Style3D = 5
        Office2003 = 6
        [Default] = 7
    End Enum

    ''' <summary>A button of a button editor.</summary>
    Public Class EditorButton
        Public Sub New()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor kept by a bar manager.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name() As String

        ''' <summary>
        ''' Both do nothing in this stub; in DevExpress, BeginInit and EndInit hold back the item's
        ''' change updates until initialization ends.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Private ReadOnly _buttons As New List(Of DevExpress.XtraEditors.Controls.EditorButton)

        ''' <summary>
        ''' This stub returns a plain List, where DevExpress returns its own editor button
        ''' collection type.
        ''' </summary>
        Public ReadOnly Property Buttons() As List(Of DevExpress.XtraEditors.Controls.EditorButton)
            Get
                Return _buttons
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' This stub derives from the Windows Forms Button and paints itself here, unlike DevExpress,
    ''' whose SimpleButton derives from its own base button control and draws through its skins and
    ''' look-and-feel settings.
    ''' </summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As New DevExpress.Utils.AppearanceObject()
        Private _buttonStyle As DevExpress.XtraEditors.Controls.BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Private _allowFocus As Boolean = True
        Private _hot As Boolean
        Private _pressed As Boolean

        Public Sub New()
            AddHandler _appearance.Changed, Sub(s, e) Invalidate()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property Appearance() As DevExpress.Utils.AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property ButtonStyle() As DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return _buttonStyle
            End Get
            Set(ByVal value As DevExpress.XtraEditors.Controls.BorderStyles)
                _buttonStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>False: clicks still work, but the button never takes the focus (nor a tab stop).</summary>
        Public Property AllowFocus() As Boolean
            Get
                Return _allowFocus
            End Get
            Set(ByVal value As Boolean)
                _allowFocus = value
                SetStyle(ControlStyles.Selectable, value)
                TabStop = value
            End Set
        End Property

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            _hot = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            _hot = False
            _pressed = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then _pressed = True : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return

            ' Background: the appearance's gradient when it is used, else the button's own colour.
            Dim c1 As Color = If(_appearance.Options.UseBackColor AndAlso Not _appearance.BackColor.IsEmpty, _appearance.BackColor, BackColor)
            Dim c2 As Color = If(_appearance.Options.UseBackColor AndAlso Not _appearance.BackColor2.IsEmpty, _appearance.BackColor2, c1)
            If _pressed Then
                c1 = ControlPaint.Dark(c1, 0.05F) : c2 = ControlPaint.Dark(c2, 0.05F)
            ElseIf _hot AndAlso Enabled Then
                c1 = ControlPaint.Light(c1, 0.3F) : c2 = ControlPaint.Light(c2, 0.3F)
            End If
            Using brush As New LinearGradientBrush(r, c1, c2, LinearGradientMode.Vertical)
                g.FillRectangle(brush, r)
            End Using

            Select Case _buttonStyle
                Case DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                Case DevExpress.XtraEditors.Controls.BorderStyles.Simple, DevExpress.XtraEditors.Controls.BorderStyles.Flat,
                     DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
                    Dim own As Color = If(_hot, SystemColors.Highlight, SystemColors.ControlDark)
                    ControlPaint.DrawBorder(g, r, If(_appearance.BorderColor.A = 0, own, _appearance.BorderColor), ButtonBorderStyle.Solid)
                Case DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
                    If _hot Then ControlPaint.DrawBorder(g, r, SystemColors.Highlight, ButtonBorderStyle.Solid)
                Case Else
                    ControlPaint.DrawBorder3D(g, r, If(_pressed, Border3DStyle.SunkenOuter, Border3DStyle.RaisedInner))
            End Select

            ' Image and text, centred together; the image left of the text.
            Dim textFont As Font = If(_appearance.Options.UseFont AndAlso _appearance.Font IsNot Nothing, _appearance.Font, Font)
            Dim textColor As Color = If(_appearance.Options.UseForeColor AndAlso Not _appearance.ForeColor.IsEmpty, _appearance.ForeColor, ForeColor)
            If Not Enabled Then textColor = SystemColors.GrayText
            Dim inner As Rectangle = Rectangle.Inflate(r, -3, -3)
            If Image IsNot Nothing Then
                Dim textWidth As Integer = If(Text = "", 0, TextRenderer.MeasureText(g, Text, textFont).Width + 2)
                Dim total As Integer = Math.Min(inner.Width, Image.Width + textWidth)
                Dim imageLeft As Integer = inner.Left + (inner.Width - total) \ 2
                Dim imageRect As New Rectangle(imageLeft, inner.Top + (inner.Height - Image.Height) \ 2, Image.Width, Image.Height)
                If Enabled Then
                    g.DrawImage(Image, imageRect)
                Else
                    ControlPaint.DrawImageDisabled(g, Image, imageRect.X, imageRect.Y, c1)
                End If
                inner = New Rectangle(imageRect.Right + 2, inner.Top, Math.Max(0, inner.Right - imageRect.Right - 2), inner.Height)
                If Text <> "" Then
                    TextRenderer.DrawText(g, Text, textFont, inner, textColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                End If
            ElseIf Text <> "" Then
                TextRenderer.DrawText(g, Text, textFont, inner, textColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            End If

            If Focused AndAlso ShowFocusCues AndAlso _allowFocus Then
                ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -2, -2))
            End If
        End Sub
    End Class

End Namespace
