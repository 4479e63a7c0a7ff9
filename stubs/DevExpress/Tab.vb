' Stand-in for the DevExpress WinForms tabs (XtraTab): a tab control whose pages can be hidden
' (PageVisible = False removes the tab; the page stays on the form, in a hidden holder) and shown
' again in their first order, built on System.Windows.Forms.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        ''' <summary>Every page added, in its first order, hidden ones included.</summary>
        Private ReadOnly allPages As New List(Of XtraTabPage)
        Private ReadOnly holder As New Panel With {.Visible = False}

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page = TryCast(e.Control, XtraTabPage)
            If page Is Nothing OrElse allPages.Contains(page) Then Return
            allPages.Add(page)
            page.Owner = Me
        End Sub

        Friend Sub ShowPage(page As XtraTabPage, visible As Boolean)
            If Not visible Then
                Hide(page)
            ElseIf Not TabPages.Contains(page) Then
                TabPages.Insert(allPages.TakeWhile(Function(p) p IsNot page).Count(Function(p) TabPages.Contains(p)), page)
            End If
        End Sub

        ''' <summary>Pages hidden before they were added are taken out when the control is first shown.</summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            For Each page In allPages
                If Not page.PageVisible Then Hide(page)
            Next
        End Sub

        Private Sub Hide(page As XtraTabPage)
            TabPages.Remove(page)
            If Parent Is Nothing Then Return
            If holder.Parent Is Nothing Then Parent.Controls.Add(holder)
            holder.Controls.Add(page)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Private _visible As Boolean = True
        Friend Owner As XtraTabControl
        Public ReadOnly Property ImageOptions As New ImageOptions

        ''' <summary>False removes the page's tab; True puts it back where it was.</summary>
        Public Property PageVisible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.ShowPage(Me, value)
            End Set
        End Property
    End Class

End Namespace
