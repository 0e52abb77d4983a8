' Stand-in for the DevExpress bars library (DevExpress.XtraBars), which no package registry serves.
' Only the members the project calls, done on Windows Forms: a BarManager puts each of its bars on
' its form as a ToolStrip inside the BarDockControl docked where the bar says; each item shows as a
' tool strip item whose text follows its Caption, and a click raises the item's ItemClick (a
' BarCheckItem toggles and raises CheckedChanged first). A BarSubItem shows its links as a drop-down.
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    ''' <summary>Which of a link's own settings override its item's (flags).</summary>
    <Flags()>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
    End Enum

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly _item As BarItem

        Public Sub New(ByVal item As BarItem)
            _item = item
        End Sub

        Public ReadOnly Property Item() As BarItem
            Get
                Return _item
            End Get
        End Property
    End Class

    ''' <summary>One place an item shows on a bar or in a sub-menu, with the settings the link overrides.</summary>
    Public Class LinkPersistInfo
        Public ReadOnly Item As BarItem
        Public ReadOnly BeginGroup As Boolean
        Public ReadOnly UserDefine As BarLinkUserDefines
        Public ReadOnly Caption As String
        Public ReadOnly Glyph As Image
        Public ReadOnly PaintStyle As BarItemPaintStyle
        Public ReadOnly Visible As Boolean = True
        Public ReadOnly Width As Integer

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefine = userDefine
            Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>
        ''' The mostRecentlyUsed argument is dropped in this stub, so every link is treated the
        ''' same. DevExpress keeps it on the link for its menus that hide rarely used items.
        ''' </summary>
        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean,
                       ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer, ByVal glyph As Image,
                       ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefine = userDefine
            Me.Caption = caption
            Me.BeginGroup = beginGroup
            Me.Visible = visible
            Me.Width = width
            Me.Glyph = glyph
            Me.PaintStyle = paintStyle
        End Sub

        Friend Function Defines(ByVal what As BarLinkUserDefines) As Boolean
            Return (UserDefine And what) = what
        End Function

        ''' <summary>Adds the tool strip items of the links to a tool strip or a drop-down, with a separator before each group.</summary>
        Friend Shared Sub AddViews(ByVal links As List(Of LinkPersistInfo), ByVal target As ToolStripItemCollection, ByVal inMenu As Boolean)
            For Each link As LinkPersistInfo In links
                If link.Item Is Nothing OrElse Not link.Visible Then Continue For
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(link.Item.CreateView(link, inMenu))
            Next
        End Sub
    End Class

    ''' <summary>Options of a bar: the drag border shows as the tool strip's grip.</summary>
    Public Class BarOptions
        Private ReadOnly _owner As Bar
        Private _drawDragBorder As Boolean = True

        Friend Sub New(ByVal owner As Bar)
            _owner = owner
        End Sub

        ''' <summary>
        ''' This option is stored only: no quick-customization button is ever added to the tool
        ''' strip. In DevExpress, true shows that button at the end of the bar.
        ''' </summary>
        Public Property AllowQuickCustomization() As Boolean = True
        ''' <summary>
        ''' This option is stored only. Because Build docks each bar's tool strip to a side of its
        ''' dock control, every bar in this stub already spans its whole row or column. In
        ''' DevExpress, a bar with this false is only as long as its items.
        ''' </summary>
        Public Property UseWholeRow() As Boolean

        Public Property DrawDragBorder() As Boolean
            Get
                Return _drawDragBorder
            End Get
            Set(ByVal value As Boolean)
                _drawDragBorder = value
                _owner.ToolStrip.GripStyle = If(value, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
            End Set
        End Property
    End Class

    ''' <summary>A tool bar: shown as a ToolStrip in its manager's dock control of the same side.</summary>
    Public Class Bar
        Inherits Component

        Friend ReadOnly ToolStrip As New ToolStrip()
        Private ReadOnly _links As New List(Of LinkPersistInfo)
        Private _options As BarOptions

        Public Sub New()
            ToolStrip.GripStyle = ToolStripGripStyle.Visible
        End Sub

        Public Property BarName() As String
        Public Property DockCol() As Integer
        Public Property DockRow() As Integer
        Public Property DockStyle() As BarDockStyle = BarDockStyle.Top

        Public Property Text() As String
            Get
                Return ToolStrip.Text
            End Get
            Set(ByVal value As String)
                ToolStrip.Text = value
            End Set
        End Property

        Public ReadOnly Property LinksPersistInfo() As List(Of LinkPersistInfo)
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property OptionsBar() As BarOptions
            Get
                If _options Is Nothing Then _options = New BarOptions(Me)
                Return _options
            End Get
        End Property

        ''' <summary>Fills the tool strip from the links, laid out for the side it docks on.</summary>
        Friend Sub Build()
            ToolStrip.SuspendLayout()
            For Each old As ToolStripItem In New ArrayList(ToolStrip.Items)
                old.Dispose()
            Next
            ToolStrip.Items.Clear()
            LinkPersistInfo.AddViews(_links, ToolStrip.Items, False)
            Select Case DockStyle
                Case BarDockStyle.Left, BarDockStyle.Right
                    ToolStrip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                    ToolStrip.Dock = System.Windows.Forms.DockStyle.Left
                Case Else
                    ToolStrip.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
                    ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
            End Select
            ToolStrip.ResumeLayout(True)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then ToolStrip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The strip along one side of the form that holds the bars docked there; as thick as its bars.</summary>
    Public Class BarDockControl
        Inherits Control

        Private _appearance As DevExpress.Utils.AppearanceObject

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        Public ReadOnly Property Appearance() As DevExpress.Utils.AppearanceObject
            Get
                If _appearance Is Nothing Then
                    _appearance = New DevExpress.Utils.AppearanceObject()
                    AddHandler _appearance.Changed, AddressOf AppearanceChanged
                End If
                Return _appearance
            End Get
        End Property

        Private Sub AppearanceChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _appearance.Options.UseBackColor AndAlso Not _appearance.BackColor.IsEmpty Then
                BackColor = _appearance.BackColor
            Else
                ResetBackColor()
            End If
        End Sub

        Friend ReadOnly Property BarDock() As BarDockStyle
            Get
                Select Case Dock
                    Case DockStyle.Top : Return BarDockStyle.Top
                    Case DockStyle.Bottom : Return BarDockStyle.Bottom
                    Case DockStyle.Left : Return BarDockStyle.Left
                    Case DockStyle.Right : Return BarDockStyle.Right
                    Case Else : Return BarDockStyle.None
                End Select
            End Get
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.SizeChanged, AddressOf ChildSizeChanged
            FitToBars()
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            RemoveHandler e.Control.SizeChanged, AddressOf ChildSizeChanged
            FitToBars()
        End Sub

        Private Sub ChildSizeChanged(ByVal sender As Object, ByVal e As EventArgs)
            FitToBars()
        End Sub

        ''' <summary>Makes the strip as high (or, on the left and right, as wide) as the bars it holds; hidden when empty.</summary>
        Friend Sub FitToBars()
            Dim total As Integer = 0
            Dim vertical As Boolean = (Dock = DockStyle.Left OrElse Dock = DockStyle.Right)
            For Each c As Control In Controls
                total += If(vertical, c.Width, c.Height)
            Next
            Visible = (Controls.Count > 0)
            If vertical Then
                If Width <> total Then Width = total
            ElseIf Height <> total Then
                Height = total
            End If
        End Sub
    End Class

    ''' <summary>Owns the bars and items of a form and puts the bars in its dock controls.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _bars As New List(Of Bar)
        Private ReadOnly _items As New List(Of BarItem)
        Private ReadOnly _dockControls As New List(Of BarDockControl)
        Private ReadOnly _repositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Private _form As Control
        Private _initializing As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars() As List(Of Bar)
            Get
                Return _bars
            End Get
        End Property

        Public ReadOnly Property Items() As List(Of BarItem)
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property DockControls() As List(Of BarDockControl)
            Get
                Return _dockControls
            End Get
        End Property

        Public ReadOnly Property RepositoryItems() As List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
            Get
                Return _repositoryItems
            End Get
        End Property

        Public Property MaxItemId() As Integer

        ''' <summary>The form (or control) the bars show on.</summary>
        Public Property Form() As Control
            Get
                Return _form
            End Get
            Set(ByVal value As Control)
                _form = value
                If Not _initializing Then LayoutBars()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            LayoutBars()
        End Sub

        ''' <summary>
        ''' Builds every bar's tool strip and puts it in the dock control of its side. Dock controls
        ''' that no layout has docked take the designer's order: top, bottom, left, right.
        ''' </summary>
        Private Sub LayoutBars()
            If _form Is Nothing Then Return
            Dim sides() As DockStyle = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i As Integer = 0 To _dockControls.Count - 1
                Dim dc As BarDockControl = _dockControls(i)
                If dc.Dock = DockStyle.None Then dc.Dock = sides(i Mod 4)
                If dc.Parent Is Nothing Then _form.Controls.Add(dc)
            Next
            For Each item As BarItem In _items
                item.Manager = Me
            Next
            Dim ordered As New List(Of Bar)(_bars)
            ordered.Sort(Function(a, b) If(a.DockRow <> b.DockRow, a.DockRow.CompareTo(b.DockRow), a.DockCol.CompareTo(b.DockCol)))
            For Each dc As BarDockControl In _dockControls
                dc.SuspendLayout()
            Next
            ' Docked controls stack from the last one in Controls, so add the rows in reverse.
            For i As Integer = ordered.Count - 1 To 0 Step -1
                Dim b As Bar = ordered(i)
                b.Build()
                Dim target As BarDockControl = _dockControls.Find(Function(dc) dc.BarDock = b.DockStyle)
                ' A bar docked None or Standalone finds no dock control here, because BarDock
                ' never returns either value, so the bar is taken off the form and not shown. In
                ' DevExpress, None makes the bar float in its own window and Standalone puts it in
                ' a standalone dock control.
                If target Is Nothing Then
                    If b.ToolStrip.Parent IsNot Nothing Then b.ToolStrip.Parent.Controls.Remove(b.ToolStrip)
                ElseIf b.ToolStrip.Parent IsNot target Then
                    target.Controls.Add(b.ToolStrip)
                End If
            Next
            For Each dc As BarDockControl In _dockControls
                dc.ResumeLayout(True)
                dc.FitToBars()
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each b As Bar In _bars
                    b.Dispose()
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' A command of a bar manager. Each link to it shows as a tool strip item; changing the
    ''' item's Caption, Glyph, Enabled, Visibility or SuperTip changes all of them.
    ''' </summary>
    Public MustInherit Class BarItem
        Inherits Component

        Private ReadOnly _views As New List(Of KeyValuePair(Of ToolStripItem, LinkPersistInfo))
        Private _caption As String = ""
        Private _glyph As Image
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _superTip As DevExpress.Utils.SuperToolTip

        Public Event ItemClick As ItemClickEventHandler

        Public Property Name() As String
        Public Property Id() As Integer
        Public Property Manager() As BarManager
        ''' <summary>
        ''' Border is stored but never applied to any tool strip item in this stub, so it changes
        ''' nothing on screen.
        ''' </summary>
        Public Property Border() As DevExpress.XtraEditors.Controls.BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles.Default

        Public Property Caption() As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = If(value, "")
                RefreshViews()
            End Set
        End Property

        Public Property Glyph() As Image
            Get
                Return _glyph
            End Get
            Set(ByVal value As Image)
                _glyph = value
                RefreshViews()
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                RefreshViews()
            End Set
        End Property

        Public Property Visibility() As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(ByVal value As BarItemVisibility)
                _visibility = value
                RefreshViews()
            End Set
        End Property

        ''' <summary>The tip shown over the item: the text of its items, one a line.</summary>
        Public ReadOnly Property SuperTip() As DevExpress.Utils.SuperToolTip
            Get
                If _superTip Is Nothing Then
                    _superTip = New DevExpress.Utils.SuperToolTip()
                    AddHandler _superTip.Changed, Sub(s, e) RefreshViews()
                End If
                Return _superTip
            End Get
        End Property

        ''' <summary>Acts as if the user clicked the item.</summary>
        Public Sub PerformClick()
            If _enabled Then OnClick()
        End Sub

        Friend Overridable Sub OnClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>The tool strip item of one link; in a menu or on a bar.</summary>
        Protected MustOverride Function NewView(ByVal inMenu As Boolean) As ToolStripItem

        Friend Function CreateView(ByVal link As LinkPersistInfo, ByVal inMenu As Boolean) As ToolStripItem
            Dim view As ToolStripItem = NewView(inMenu)
            AddHandler view.Click, AddressOf ViewClick
            AddHandler view.Disposed, AddressOf ViewDisposed
            _views.Add(New KeyValuePair(Of ToolStripItem, LinkPersistInfo)(view, link))
            ApplyTo(view, link, inMenu)
            Return view
        End Function

        Private Sub ViewClick(ByVal sender As Object, ByVal e As EventArgs)
            If _enabled Then OnClick()
        End Sub

        Private Sub ViewDisposed(ByVal sender As Object, ByVal e As EventArgs)
            _views.RemoveAll(Function(v) v.Key Is sender)
        End Sub

        Protected Sub RefreshViews()
            For Each v As KeyValuePair(Of ToolStripItem, LinkPersistInfo) In _views
                ApplyTo(v.Key, v.Value, TypeOf v.Key.Owner Is ToolStripDropDown)
            Next
        End Sub

        Protected Overridable Sub ApplyTo(ByVal view As ToolStripItem, ByVal link As LinkPersistInfo, ByVal inMenu As Boolean)
            Dim text As String = If(link IsNot Nothing AndAlso link.Defines(BarLinkUserDefines.Caption), link.Caption, _caption)
            Dim image As Image = If(link IsNot Nothing AndAlso link.Defines(BarLinkUserDefines.Glyph), link.Glyph, _glyph)
            Dim style As BarItemPaintStyle = If(link IsNot Nothing AndAlso link.Defines(BarLinkUserDefines.PaintStyle), link.PaintStyle, BarItemPaintStyle.Standard)
            view.Text = text
            view.Image = image
            If inMenu Then
                view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                Select Case style
                    Case BarItemPaintStyle.Caption
                        view.DisplayStyle = ToolStripItemDisplayStyle.Text
                    Case BarItemPaintStyle.CaptionGlyph
                        view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    Case Else
                        view.DisplayStyle = If(image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.Image)
                End Select
                If link IsNot Nothing AndAlso link.Defines(BarLinkUserDefines.Width) AndAlso link.Width > 0 Then
                    view.AutoSize = False
                    view.Width = link.Width
                End If
            End If
            view.Enabled = _enabled
            ' This stub has no customization mode, so OnlyInCustomizing and Never both hide the
            ' item. Always and OnlyInRuntime both show it.
            view.Visible = (_visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime)
            view.ToolTipText = If(_superTip Is Nothing OrElse _superTip.Items.Count = 0, text, _superTip.Text)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Protected Overrides Function NewView(ByVal inMenu As Boolean) As ToolStripItem
            If inMenu Then Return New ToolStripMenuItem()
            Return New ToolStripButton()
        End Function
    End Class

    ''' <summary>A two-state button: a click toggles Checked; every change of Checked raises CheckedChanged.</summary>
    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        Public Property Checked() As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                If value = _checked Then Return
                _checked = value
                RefreshViews()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Friend Overrides Sub OnClick()
            Checked = Not _checked
            MyBase.OnClick()
        End Sub

        Protected Overrides Function NewView(ByVal inMenu As Boolean) As ToolStripItem
            If inMenu Then Return New ToolStripMenuItem()
            Return New ToolStripButton()
        End Function

        Protected Overrides Sub ApplyTo(ByVal view As ToolStripItem, ByVal link As LinkPersistInfo, ByVal inMenu As Boolean)
            MyBase.ApplyTo(view, link, inMenu)
            If TypeOf view Is ToolStripButton Then
                DirectCast(view, ToolStripButton).Checked = _checked
            ElseIf TypeOf view Is ToolStripMenuItem Then
                DirectCast(view, ToolStripMenuItem).Checked = _checked
            End If
        End Sub
    End Class

    ''' <summary>A text on a bar.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment() As StringAlignment = StringAlignment.Near

        ''' <summary>
        ''' The inMenu argument is ignored, so a static item shows as a plain label even inside a
        ''' drop-down menu.
        ''' </summary>
        Protected Overrides Function NewView(ByVal inMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel()
        End Function

        Protected Overrides Sub ApplyTo(ByVal view As ToolStripItem, ByVal link As LinkPersistInfo, ByVal inMenu As Boolean)
            MyBase.ApplyTo(view, link, inMenu)
            Select Case TextAlignment
                Case StringAlignment.Center : view.TextAlign = ContentAlignment.MiddleCenter
                Case StringAlignment.Far : view.TextAlign = ContentAlignment.MiddleRight
                Case Else : view.TextAlign = ContentAlignment.MiddleLeft
            End Select
        End Sub
    End Class

    ''' <summary>A menu: on a bar a drop-down button, in a menu a sub-menu, holding its own links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly _links As New List(Of LinkPersistInfo)

        Public ReadOnly Property LinksPersistInfo() As List(Of LinkPersistInfo)
            Get
                Return _links
            End Get
        End Property

        Protected Overrides Function NewView(ByVal inMenu As Boolean) As ToolStripItem
            Dim view As ToolStripDropDownItem
            If inMenu Then
                view = New ToolStripMenuItem()
            Else
                view = New ToolStripDropDownButton()
            End If
            LinkPersistInfo.AddViews(_links, view.DropDownItems, True)
            Return view
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraBars.Alerter

    ''' <summary>The alert-window component; the project only creates it with its form's components.</summary>
    Public Class AlertControl
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
