' Stand-in for the DevExpress WinForms editor settings (XtraEditors.Repository and
' XtraEditors.Controls): the Properties objects of the editors and the ColumnEdit items of grid
' columns, built on System.Windows.Forms. Settings that change what a user sees raise Changed,
' which the owning editor applies; formats, masks and the like are only kept.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum StyleIndeterminate
        Inactive
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button of a ButtonEdit; the designer's long constructor is taken whole.</summary>
    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Property Caption As String
        Public Property Width As Integer
        Public Property Enabled As Boolean
        Public Property Visible As Boolean
        Public Property IsLeft As Boolean
        Public Property ImageOptions As EditorButtonImageOptions

        Public Sub New(Optional kind As ButtonPredefines = ButtonPredefines.Ellipsis, Optional caption As String = "",
                       Optional width As Integer = -1, Optional enabled As Boolean = True, Optional visible As Boolean = True,
                       Optional isLeft As Boolean = False, Optional imageOptions As EditorButtonImageOptions = Nothing,
                       Optional shortcut As KeyShortcut = Nothing, Optional appearance As AppearanceObject = Nothing,
                       Optional appearanceHovered As AppearanceObject = Nothing, Optional appearancePressed As AppearanceObject = Nothing,
                       Optional appearanceDisabled As AppearanceObject = Nothing, Optional toolTip As String = "",
                       Optional tag As Object = Nothing, Optional superTip As Object = Nothing,
                       Optional toolTipAnchor As ToolTipAnchor = ToolTipAnchor.Default)
            ' Only kind, caption, width, enabled, visible, isLeft and imageOptions are kept. The
            ' shortcut, the four appearances, the tooltip, the tag, the super tip and the tooltip
            ' anchor are accepted but dropped, while DevExpress stores each of them on the button.
            Me.Kind = kind : Me.Caption = caption : Me.Width = width : Me.Enabled = enabled : Me.Visible = visible
            Me.IsLeft = isLeft : Me.ImageOptions = If(imageOptions, New EditorButtonImageOptions())
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    ''' <summary>A column of a lookup's drop-down list; kept only.</summary>
    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Caption As String

        Public Sub New(Optional fieldName As String = "", Optional caption As String = "", Optional width As Integer = 20,
                       Optional formatType As FormatType = FormatType.None, Optional formatString As String = "",
                       Optional visible As Boolean = True, Optional alignment As HorzAlignment = HorzAlignment.Default,
                       Optional sortOrder As DevExpress.Data.ColumnSortOrder = DevExpress.Data.ColumnSortOrder.None,
                       Optional allowSort As DefaultBoolean = DefaultBoolean.Default)
            ' Width, format type, format string, visibility, alignment, sort order and allowSort
            ' are accepted but dropped. DevExpress keeps them as properties of the lookup column.
            Me.FieldName = fieldName : Me.Caption = caption
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String
        Public Property Enabled As Boolean

        Public Sub New(Optional value As Object = Nothing, Optional description As String = "",
                       Optional enabled As Boolean = True, Optional tag As Object = Nothing, Optional toolTip As String = Nothing)
            ' The tag and the tooltip are accepted but dropped, while DevExpress keeps both on the
            ' radio group item.
            Me.Value = value : Me.Description = description : Me.Enabled = enabled
        End Sub
    End Class

    Public Class ImageChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum TimeEditStyle
        SpinButtons
        TouchUI
    End Enum

    Public Class MaskProperties
        Public Property BeepOnError As Boolean
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    ''' <summary>Mask settings are stored by name; masks are not applied.</summary>
    Public Class MaskSettings
        Public ReadOnly Property Values As New Dictionary(Of String, Object)
        Public Sub [Set](name As String, value As Object)
            Values(name) = value
        End Sub
    End Class

    ''' <summary>Settings of an editor, or the editor of a grid column.</summary>
    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Private _readOnly As Boolean
        Private _nullText As String = ""
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        ''' <summary>Raised when something the editor shows has changed.</summary>
        Public Event Changed As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnChanged()
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : OnChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = value : OnChanged()
            End Set
        End Property

        Protected Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Makes a notifying list whose changes count as changes of these settings.</summary>
        Protected Function NewList(Of T)() As ItemList(Of T)
            Return New ItemList(Of T) With {.Changed = AddressOf OnChanged}
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public Property MaxLength As Integer
        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property MaskSettings As New MaskSettings
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As TextEditStyles
        Public ReadOnly Property Buttons As ItemList(Of EditorButton) = NewList(Of EditorButton)()

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value : OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As ItemList(Of Object) = NewList(Of Object)()

        ''' <summary>Index of the listed item matching the value loosely, or -1.</summary>
        Friend Function IndexOf(value As Object) As Integer
            If IsEmpty(value) Then Return -1
            For i = 0 To Items.Count - 1
                If Same(Items(i), value) Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Public Property TimeEditStyle As TimeEditStyle
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public Property CalendarTimeEditing As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
    End Class

    ''' <summary>Lookup settings: keys in ValueMember, shown texts in DisplayMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit
        Private _source As Object
        Private _display As String = ""
        Private _value As String = ""
        Public Property PopupSizeable As Boolean = True
        Public ReadOnly Property Columns As New ItemList(Of LookUpColumnInfo)

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value : OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = If(value, "") : OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = If(value, "") : OnChanged()
            End Set
        End Property

        ''' <summary>The rows of the data source (a DataTable or DataView), or none.</summary>
        Friend Function Rows() As List(Of DataRowView)
            ' Only a DataTable or a DataView gives rows here; a list or any other source gives an
            ' empty list, so its keys show as "". DevExpress lookups also bind to plain lists and
            ' other bindable sources.
            Dim view As DataView = If(TryCast(_source, DataView), TryCast(_source, DataTable)?.DefaultView)
            Dim list As New List(Of DataRowView)
            If view IsNot Nothing Then list.AddRange(view.Cast(Of DataRowView)())
            Return list
        End Function

        Friend Function KeyOf(row As DataRowView) As Object
            Dim member = If(_value <> "", _value, _display)
            Return If(member <> "" AndAlso row.Row.Table.Columns.Contains(member), row(member), Nothing)
        End Function

        Friend Function TextOf(row As DataRowView) As String
            Dim member = If(_display <> "", _display, _value)
            Return If(member <> "" AndAlso row.Row.Table.Columns.Contains(member), row(member).ToString(), "")
        End Function

        ''' <summary>Index of the row whose key matches loosely, or -1.</summary>
        Friend Function IndexOfKey(key As Object) As Integer
            If IsEmpty(key) Then Return -1
            Dim rows = Me.Rows()
            For i = 0 To rows.Count - 1
                If Same(KeyOf(rows(i)), key) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>The display text of a key, or "" when the key is not listed.</summary>
        Public Function GetDisplayText(key As Object) As String
            Dim i = IndexOfKey(key)
            Return If(i < 0, "", TextOf(Rows()(i)))
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""
        Public Property GlyphAlignment As HorzAlignment
        Public Property NullStyle As StyleIndeterminate

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public Property Columns As Integer
        Public ReadOnly Property Items As ItemList(Of RadioGroupItem) = NewList(Of RadioGroupItem)()
    End Class

End Namespace
