' Stand-in for DevExpress.Utils, DevExpress.LookAndFeel and DevExpress.Data: appearance, format,
' image and option holders, enums and a small notifying list, built on System.Windows.Forms.
' Most of what is here is only kept (designer files set it); AppearanceObject colours and fonts
' are applied by the controls that own them.
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
        AfterText
    End Enum

    ''' <summary>A list that tells its owner when items are added, removed or replaced.</summary>
    Public Class ItemList(Of T)
        Inherits Collection(Of T)
        Friend Changed As Action
        Friend Added As Action(Of T)

        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If Added IsNot Nothing Then Added(item)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    ''' <summary>
    ''' One holder for the option flags set on appearances (Options), bars (OptionsBar) and grid
    ''' views (OptionsBehavior, OptionsView). The grid reads Editable, ShowIndicator and
    ''' ColumnAutoWidth; the rest are kept.
    ''' </summary>
    Public Class Options
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseWholeRow As Boolean
        Public Property MinHeight As Integer
        Public Property DrawDragBorder As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property ExpandAnimationDuration As Integer
        Public Property Editable As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Colours, font and text options. Owners listen to Changed and apply them.</summary>
    Public Class AppearanceObject
        Private _back, _fore As Color
        Private _font As Font
        Public ReadOnly Property Options As New Options
        Public ReadOnly Property TextOptions As New TextOptions
        Public Event Changed As EventHandler

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Options.UseBackColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Options.UseForeColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Options.UseFont = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Puts the set colours and font on a control.</summary>
        Friend Sub ApplyTo(c As Control)
            If Not _back.IsEmpty Then c.BackColor = _back
            If Not _fore.IsEmpty Then c.ForeColor = _fore
            If _font IsNot Nothing Then c.Font = _font
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>Image, large image and icon of an item, button, page or form.</summary>
    Public Class ImageOptions
        Private _image, _large As Image
        Public Property Icon As Icon
        Public Event Changed As EventHandler

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _large
            End Get
            Set(value As Image)
                _large = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType

        ''' <summary>The value formatted with FormatString, or Nothing when no format applies.</summary>
        Friend Function Format(value As Object) As String
            If String.IsNullOrEmpty(FormatString) OrElse Not TypeOf value Is IFormattable Then Return Nothing
            If FormatString.Contains("{0") Then Return String.Format(FormatString, value)
            Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
        End Function
    End Class

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Friend Module Loose
        ''' <summary>Equal as objects, or equal as text ("12" matches 12).</summary>
        Function Same(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse IsDBNull(a) OrElse IsDBNull(b) Then
                Return (a Is Nothing OrElse IsDBNull(a)) AndAlso (b Is Nothing OrElse IsDBNull(b))
            End If
            Return a.Equals(b) OrElse String.Equals(a.ToString(), b.ToString(), StringComparison.Ordinal)
        End Function

        Function IsEmpty(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function
    End Module

End Namespace

Namespace DevExpress.Utils.Drawing
    Public Enum ImageLayoutMode
        [Default]
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    ''' <summary>Skin colours used for the vehicle status.</summary>
    Public NotInheritable Class DXSkinColors
        Public NotInheritable Class ForeColors
            Public Shared ReadOnly Property Information As Color = Color.FromArgb(0, 114, 198)
        End Class

        Public NotInheritable Class FillColors
            Public Shared ReadOnly Property Warning As Color = Color.FromArgb(235, 160, 20)
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(220, 60, 60)
        End Class
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
    End Enum
End Namespace

Namespace DevExpress.Data.Mask
    ''' <summary>Only named by mask settings (GetType); masks are not applied.</summary>
    Public Class NumericMaskManager
    End Class

    Public Class RegularMaskManager
    End Class
End Namespace
