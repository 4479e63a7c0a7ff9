' Stand-in for the DevExpress WinForms bars (XtraBars): the bar manager, bars, bar items and the
' dock controls that show the bars' item links as buttons, built on System.Windows.Forms.
' A click on a button raises the item's ItemClick; Caption, Enabled and Visible show live.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarCanDockStyle
        All
        Top
        Bottom
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

    Public Class BarShortcut
        Inherits KeyShortcut
        Public Sub New(key As Keys)
            MyBase.New(key)
        End Sub
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    ''' <summary>
    ''' A command shown as a button wherever it is linked (bars, ribbon groups). The buttons follow
    ''' Caption, Enabled, Visible and the images live.
    ''' </summary>
    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        ''' <summary>The controls showing this item; disposed ones are dropped.</summary>
        Friend ReadOnly views As New List(Of Control)
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property PaintStyle As BarItemPaintStyle
        ''' <summary>
        ''' ItemShortcut and PaintStyle are only stored in this stub: no key press raises ItemClick
        ''' and every button shows both image and caption. In DevExpress the shortcut invokes the
        ''' item and PaintStyle picks what is drawn.
        ''' </summary>
        Public Property ItemShortcut As BarShortcut
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() UpdateViews()
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "") : UpdateViews()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : UpdateViews()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : UpdateViews()
            End Set
        End Property

        ''' <summary>Raises ItemClick as a click on the item's button does (when enabled).</summary>
        Public Sub PerformClick()
            If _enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>A new control showing this item; large puts a large image above the caption.</summary>
        Friend Overridable Function CreateView(large As Boolean) As Control
            Dim b As New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Tag = large,
                                      .Margin = New Padding(2), .UseVisualStyleBackColor = True}
            AddHandler b.Click, Sub() PerformClick()
            Return AddView(b)
        End Function

        Friend Function AddView(view As Control) As Control
            views.Add(view)
            UpdateView(view)
            Return view
        End Function

        Friend Overridable Sub UpdateView(view As Control)
            view.Text = _caption
            view.Enabled = _enabled
            view.Visible = _visible
            Dim b = TryCast(view, Button)
            If b Is Nothing Then Return
            Dim large = CBool(b.Tag)
            b.Image = If(large, If(ImageOptions.LargeImage, ImageOptions.Image), ImageOptions.Image)
            b.TextImageRelation = If(large, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText)
        End Sub

        Protected Sub UpdateViews()
            views.RemoveAll(Function(v) v.IsDisposed)
            For Each v In views
                UpdateView(v)
            Next
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarLargeButtonItem
        Inherits BarButtonItem

        Friend Overrides Function CreateView(large As Boolean) As Control
            Return MyBase.CreateView(True)
        End Function
    End Class

    ''' <summary>A caption shown as text.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Friend Overrides Function CreateView(large As Boolean) As Control
            Return AddView(New Label With {.AutoSize = True, .Padding = New Padding(4, 8, 4, 0)})
        End Function
    End Class

    ''' <summary>Shows its caption and EditValue as text.</summary>
    Public Class BarEditItem
        Inherits BarItem
        Private _value As Object
        ''' <summary>
        ''' Edit is ignored here, and the value is shown as read-only text, whereas a DevExpress
        ''' BarEditItem hosts an editor built from its repository item.
        ''' </summary>
        Public Property Edit As RepositoryItem

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value : UpdateViews()
            End Set
        End Property

        Friend Overrides Function CreateView(large As Boolean) As Control
            Return AddView(New Label With {.AutoSize = True, .Padding = New Padding(4, 8, 4, 0)})
        End Function

        Friend Overrides Sub UpdateView(view As Control)
            MyBase.UpdateView(view)
            view.Text = Caption & " " & Convert.ToString(_value)
        End Sub
    End Class

    ''' <summary>A link from a bar or a ribbon group to an item.</summary>
    Public Class LinkPersistInfo
        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property Visible As Boolean = True
        Public Property PaintStyle As BarItemPaintStyle

        Public Sub New(item As BarItem, Optional beginGroup As Boolean = False)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item : Me.PaintStyle = paintStyle
        End Sub

        ''' <summary>The designer's long form; only the item and the paint style are kept.</summary>
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean,
                       mostRecentlyUsed As Boolean, visible As Boolean, width As Integer, image As Object,
                       paintStyle As BarItemPaintStyle)
            Me.Item = item : Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class BarItemLinkCollection
        Inherits ItemList(Of LinkPersistInfo)

        Public Overloads Function Add(item As BarItem, Optional beginGroup As Boolean = False) As LinkPersistInfo
            Dim link As New LinkPersistInfo(item, beginGroup)
            Add(link)
            Return link
        End Function
    End Class

    ''' <summary>A toolbar: its links show in the dock control matching DockStyle, or in its StandaloneBarDockControl.</summary>
    Public Class Bar
        Inherits Component
        Private _dock As BarDockStyle = BarDockStyle.Top
        Private _standalone As StandaloneBarDockControl
        Friend Manager As BarManager
        Public Property BarName As String = ""
        Public Property Text As String = ""
        ''' <summary>
        ''' DockRow, DockCol, FloatLocation and CanDockStyle are only stored. This stub gives each
        ''' bar its own row in collection order and never floats a bar, unlike DevExpress, which
        ''' lays bars out by these values.
        ''' </summary>
        Public Property DockRow As Integer
        Public Property DockCol As Integer
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatLocation As Point
        Public ReadOnly Property OptionsBar As New Options
        Public ReadOnly Property LinksPersistInfo As New ItemList(Of LinkPersistInfo)

        Public Sub New()
            LinksPersistInfo.Changed = Sub() Manager?.Refresh()
        End Sub

        Public Property DockStyle As BarDockStyle
            Get
                Return _dock
            End Get
            Set(value As BarDockStyle)
                _dock = value : Manager?.Refresh()
            End Set
        End Property

        Public Property StandaloneBarDockControl As StandaloneBarDockControl
            Get
                Return _standalone
            End Get
            Set(value As StandaloneBarDockControl)
                _standalone = value : Manager?.Refresh()
            End Set
        End Property
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Bars As New ItemList(Of Bar)
        Public ReadOnly Property Items As New ItemList(Of BarItem)
        Public ReadOnly Property DockControls As New ItemList(Of BarDockControl)
        Public Property Form As Control
        Public Property MaxItemId As Integer

        Public Sub New()
            Bars.Added = Sub(b) b.Manager = Me
            Bars.Changed = AddressOf Refresh
            DockControls.Added = Sub(d) d.Manager = Me
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        ''' <summary>Shows every bar in its dock control again.</summary>
        Friend Sub Refresh()
            Dim targets As New List(Of BarDockControl)(DockControls)
            For Each b In Bars
                If b.StandaloneBarDockControl IsNot Nothing AndAlso Not targets.Contains(b.StandaloneBarDockControl) Then targets.Add(b.StandaloneBarDockControl)
            Next
            For Each d In targets
                Dim shown = d
                d.ShowLinks(Bars.Where(Function(b) shown.Shows(b)).Select(Function(b) DirectCast(b.LinksPersistInfo, IEnumerable(Of LinkPersistInfo))))
            Next
        End Sub

        ''' <summary>
        ''' BeginInit does nothing in this stub, so each designer change before EndInit already
        ''' rebuilds the dock controls, whereas DevExpress defers such updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Refresh()
        End Sub
    End Class

    ''' <summary>
    ''' The form edge where bars dock; it shows the links of its manager's bars docked on its side,
    ''' one row per bar, and sizes itself to them (0 when there are none).
    ''' </summary>
    Public Class BarDockControl
        Inherits FlowLayoutPanel
        Private _manager As BarManager
        Private fitting As Boolean

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value Is Nothing Then Return
                If value.DockControls.Contains(Me) Then value.Refresh() Else value.DockControls.Add(Me)
            End Set
        End Property

        Friend Overridable Function Shows(b As Bar) As Boolean
            ' Top, Bottom, Left and Right are named alike in both enums.
            Return b.StandaloneBarDockControl Is Nothing AndAlso b.DockStyle.ToString() = Dock.ToString()
        End Function

        ''' <summary>Shows the links as buttons, one row of links per group.</summary>
        Friend Sub ShowLinks(rows As IEnumerable(Of IEnumerable(Of LinkPersistInfo)))
            SuspendLayout()
            For Each c In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            For Each row In rows
                Dim last As Control = Nothing
                For Each link In row
                    If link.Item Is Nothing OrElse Not link.Visible Then Continue For
                    If link.BeginGroup AndAlso last IsNot Nothing Then Controls.Add(Separator())
                    last = link.Item.CreateView(False)
                    Controls.Add(last)
                Next
                If last IsNot Nothing Then SetFlowBreak(last, True)
            Next
            ResumeLayout()
            FitToContent()
        End Sub

        Friend Shared Function Separator() As Control
            Return New Label With {.AutoSize = False, .Size = New Size(1, 26), .BackColor = SystemColors.ControlDark, .Margin = New Padding(4, 4, 4, 0)}
        End Function

        Protected Overrides Sub OnDockChanged(e As EventArgs)
            MyBase.OnDockChanged(e)
            FlowDirection = If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, FlowDirection.TopDown, FlowDirection.LeftToRight)
            _manager?.Refresh()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            FitToContent()
        End Sub

        ''' <summary>Height (width when docked left or right) to fit the buttons; 0 when empty.</summary>
        Friend Sub FitToContent()
            If fitting OrElse Dock = DockStyle.Fill Then Return
            fitting = True
            Dim empty = Controls.Count = 0
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then
                Width = If(empty, 0, GetPreferredSize(New Size(0, Height)).Width)
            Else
                Height = If(empty, 0, GetPreferredSize(New Size(Width, 0)).Height)
            End If
            fitting = False
        End Sub
    End Class

    ''' <summary>A dock control placed anywhere; it shows the bars whose StandaloneBarDockControl it is.</summary>
    Public Class StandaloneBarDockControl
        Inherits BarDockControl

        Friend Overrides Function Shows(b As Bar) As Boolean
            Return b.StandaloneBarDockControl Is Me
        End Function
    End Class

End Namespace
