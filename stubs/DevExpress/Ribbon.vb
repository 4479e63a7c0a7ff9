' Stand-in for the DevExpress WinForms ribbon (XtraBars.Ribbon): the ribbon form, the ribbon
' control with its pages and groups, built on System.Windows.Forms. The
' selected page's groups show as labelled boxes of buttons (page tabs above when there are more
' pages than one); the buttons are the bar items' and raise their ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        ''' <summary>
        ''' Setting Ribbon or StatusBar here only stores the control, and nothing places it on the
        ''' form; DevExpress's RibbonForm also draws the ribbon into its title bar.
        ''' </summary>
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

    Public Class RibbonPage
        Inherits Component
        Private _text As String = ""
        Friend Owner As RibbonControl
        Public Property Name As String = ""
        Public ReadOnly Property Groups As New ItemList(Of RibbonPageGroup)

        Public Sub New()
            Groups.Added = Sub(g) g.Page = Me
            Groups.Changed = Sub() Owner?.Rebuild()
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value : Owner?.Rebuild()
            End Set
        End Property
    End Class

    Public Class RibbonPageGroup
        Inherits Component
        Private _text As String = ""
        Friend Page As RibbonPage
        Public Property Name As String = ""
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Sub New()
            ItemLinks.Changed = Sub() Page?.Owner?.Rebuild()
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value : Page?.Owner?.Rebuild()
            End Set
        End Property
    End Class

    Public Class RibbonControl
        Inherits FlowLayoutPanel
        Implements ISupportInitialize
        Private _selected As RibbonPage
        Private fitting As Boolean
        Public ReadOnly Property Items As New ItemList(Of BarItem)
        Public ReadOnly Property Pages As New ItemList(Of RibbonPage)
        Public Property MaxItemId As Integer

        Public Sub New()
            Dock = DockStyle.Top
            BackColor = SystemColors.ControlLightLight
            Pages.Added = Sub(p) p.Owner = Me
            Pages.Changed = AddressOf Rebuild
        End Sub

        ''' <summary>The page whose groups are shown (the first page unless another was chosen).</summary>
        Public Property SelectedPage As RibbonPage
            Get
                Return If(Pages.Contains(_selected), _selected, Pages.FirstOrDefault())
            End Get
            Set(value As RibbonPage)
                _selected = value : Rebuild()
            End Set
        End Property

        Friend Sub Rebuild()
            SuspendLayout()
            For Each c In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Dim page = SelectedPage
            If Pages.Count > 1 Then
                Dim tab As RadioButton = Nothing
                For Each p In Pages
                    Dim target = p
                    tab = New RadioButton With {.Text = p.Text, .Appearance = Appearance.Button, .AutoSize = True, .Checked = p Is page}
                    AddHandler tab.Click, Sub() BeginInvoke(New Action(Sub() SelectedPage = target))
                    Controls.Add(tab)
                Next
                SetFlowBreak(tab, True)
            End If
            If page IsNot Nothing Then
                For Each g In page.Groups
                    Controls.Add(MakeGroup(g))
                Next
            End If
            ResumeLayout()
            FitToContent()
        End Sub

        Private Shared Function MakeGroup(g As RibbonPageGroup) As Control
            Dim flow As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Location = New Point(4, 16)}
            For Each link In g.ItemLinks
                If link.Item Is Nothing OrElse Not link.Visible Then Continue For
                If link.BeginGroup AndAlso flow.Controls.Count > 0 Then flow.Controls.Add(BarDockControl.Separator())
                flow.Controls.Add(link.Item.CreateView(True))
            Next
            Dim box As New GroupBox With {.Text = g.Text}
            box.Controls.Add(flow)
            box.Size = flow.PreferredSize + New Size(10, 24)
            AddHandler flow.SizeChanged, Sub() box.Size = flow.PreferredSize + New Size(10, 24)
            Return box
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            FitToContent()
        End Sub

        Private Sub FitToContent()
            If fitting OrElse Dock <> DockStyle.Top Then Return
            fitting = True
            Height = If(Controls.Count = 0, 0, GetPreferredSize(New Size(Width, 0)).Height)
            fitting = False
        End Sub

        ''' <summary>
        ''' This does nothing here, so while a designer file fills the ribbon, each added page,
        ''' group or link rebuilds every control at once, and EndInit rebuilds them once more.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub
    End Class

    ''' <summary>Only declared by the forms; it shows nothing.</summary>
    Public Class RibbonStatusBar
        Inherits Panel
        Public Property Ribbon As RibbonControl
    End Class

End Namespace
