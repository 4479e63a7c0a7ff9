' Stand-in for the DevExpress WinForms controls (XtraEditors): the form, the editors, labels,
' buttons, panels, group boxes, splitters and the image slider, built on System.Windows.Forms.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraBars.Docking2010

Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property IconOptions As New ImageOptions

        Protected Overrides Sub OnLoad(e As EventArgs)
            If IconOptions.Icon IsNot Nothing Then Icon = IconOptions.Icon
            MyBase.OnLoad(e)
        End Sub
    End Class

    ''' <summary>
    ''' Base of the editors: a box (TextBox, ComboBox, CheckBox...) fills the control and shows
    ''' EditValue. Text is EditValue as shown. Setting EditValue or Text updates the box; typing or
    ''' picking in the box sets EditValue. TextChanged is raised when Text changes, EditValueChanged
    ''' when EditValue changes.
    ''' </summary>
    Public Class BaseEdit
        Inherits UserControl
        Private Shared ReadOnly tips As New ToolTip()
        Private _value As Object
        Private _tip As String = ""
        Protected ReadOnly props As RepositoryItem
        Protected ReadOnly box As Control
        ''' <summary>True while the box is being updated from EditValue.</summary>
        Protected syncing As Boolean
        ''' <summary>
        ''' This stub only stores the value and nothing reads it, so Enter never moves focus here,
        ''' unlike DevExpress, where a true value sends focus to the next control when Enter is
        ''' pressed.
        ''' </summary>
        Public Property EnterMoveNextControl As Boolean
        Public Property MenuManager As Object
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            props = CreateProperties()
            box = CreateBox()
            box.Dock = DockStyle.Fill
            Controls.Add(box)
            AddHandler props.Changed, Sub() ApplyProperties()
            AddHandler box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler box.TextChanged, Sub() If Not syncing Then SetValue(ParseInput(), True)
            Dim combo = TryCast(box, ComboBox)
            If combo IsNot Nothing Then AddHandler combo.SelectedIndexChanged, Sub() If Not syncing Then SetValue(ParseInput(), True)
            Size = New Size(100, 20)
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        Protected Overridable Function CreateBox() As Control
            Return New TextBox()
        End Function

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetValue(NormalizeValue(value), False)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(box Is Nothing, "", FormatText(_value))
            End Get
            Set(value As String)
                If box IsNot Nothing Then SetValue(ParseText(value), False)
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = value : tips.SetToolTip(box, value)
            End Set
        End Property

        ''' <summary>Stores a value; fromUser means the box already shows it (typed or picked).</summary>
        Protected Sub SetValue(value As Object, fromUser As Boolean)
            Dim oldText = Text
            Dim changed = Not Object.Equals(value, _value)
            _value = value
            If Not fromUser Then ShowValue()
            If oldText <> Text Then OnTextChanged(EventArgs.Empty)
            If changed Then OnEditValueChanged(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        ''' <summary>What EditValue keeps when given a value (DBNull becomes Nothing).</summary>
        Protected Overridable Function NormalizeValue(value As Object) As Object
            Return If(IsDBNull(value), Nothing, value)
        End Function

        ''' <summary>The text shown for a value.</summary>
        Protected Overridable Function FormatText(value As Object) As String
            If IsEmpty(value) Then Return ""
            Return If(props.DisplayFormat.Format(value), value.ToString())
        End Function

        ''' <summary>The value for a text set from code.</summary>
        Protected Overridable Function ParseText(text As String) As Object
            Return text
        End Function

        ''' <summary>The value for what the user typed or picked in the box.</summary>
        Protected Overridable Function ParseInput() As Object
            Return ParseText(box.Text)
        End Function

        ''' <summary>Shows EditValue in the box.</summary>
        Protected Overridable Sub ShowValue()
            syncing = True
            Dim t = FormatText(_value)
            If box.Text <> t Then box.Text = t
            syncing = False
        End Sub

        ''' <summary>Applies the Properties that show: read-only, length, colours, font.</summary>
        Protected Overridable Sub ApplyProperties()
            Dim tb = TryCast(box, TextBox)
            If tb IsNot Nothing Then tb.ReadOnly = props.ReadOnly Else box.Enabled = Not props.ReadOnly
            Dim te = TryCast(props, RepositoryItemTextEdit)
            If tb IsNot Nothing AndAlso te IsNot Nothing Then tb.MaxLength = If(te.MaxLength > 0, te.MaxLength, 32767)
            Dim app = props.Appearance
            If app.BackColor.IsEmpty Then box.ResetBackColor() Else box.BackColor = app.BackColor
            If app.ForeColor.IsEmpty Then box.ResetForeColor() Else box.ForeColor = app.ForeColor
            If app.Font IsNot Nothing Then box.Font = app.Font
            ShowValue()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyProperties()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ShowValue()
        End Sub

        ''' <summary>Test helper: raises KeyDown as pressing the key in the editor does.</summary>
        Public Sub PerformKeyDown(key As Keys)
            OnKeyDown(New KeyEventArgs(key))
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(props, RepositoryItemTextEdit)
            End Get
        End Property

        Public Sub SelectAll()
            TryCast(box, TextBoxBase)?.SelectAll()
        End Sub

        Public Sub Copy()
            TryCast(box, TextBoxBase)?.Copy()
        End Sub

        Public Sub Cut()
            TryCast(box, TextBoxBase)?.Cut()
        End Sub

        Public Sub Paste()
            TryCast(box, TextBoxBase)?.Paste()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(props, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit()
        End Function

        Protected Overrides Function CreateBox() As Control
            Return New TextBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical}
        End Function
    End Class

    ''' <summary>A text box with the buttons of Properties.Buttons; a click raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Protected ReadOnly buttons As New List(Of Button)
        Public Event ButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(props, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Protected Overrides Sub ApplyProperties()
            BuildButtons()
            MyBase.ApplyProperties()
        End Sub

        Protected Overridable Sub BuildButtons()
            For Each b In buttons
                b.Dispose()
            Next
            buttons.Clear()
            For Each eb In Properties.Buttons
                If Not eb.Visible Then Continue For
                Dim pressed = eb
                Dim b = AddButton(If(eb.Caption <> "", eb.Caption, If(eb.Kind = ButtonPredefines.Combo, "▼", "…")), eb.Width, eb.IsLeft)
                b.Enabled = eb.Enabled
                AddHandler b.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(pressed))
            Next
        End Sub

        Protected Function AddButton(caption As String, width As Integer, left As Boolean) As Button
            Dim b As New Button With {.Text = caption, .Width = If(width > 0, width, 22), .TabStop = False,
                                      .Dock = If(left, DockStyle.Left, DockStyle.Right)}
            Controls.Add(b)
            buttons.Add(b)
            Return b
        End Function
    End Class

    ''' <summary>
    ''' EditValue is a Date or Nothing; Text is dd.MM.yyyy, with HH:mm when the mask is "g" (date and
    ''' time; other masks take the date alone); the button opens a calendar.
    ''' </summary>
    Public Class DateEdit
        Inherits ButtonEdit

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(props, RepositoryItemDateEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit()
        End Function

        Protected Overrides Function NormalizeValue(value As Object) As Object
            If IsEmpty(value) Then Return Nothing
            If TypeOf value Is Date Then Return value
            Return ParseDate(value.ToString())
        End Function

        Protected Overrides Function FormatText(value As Object) As String
            If Not TypeOf value Is Date Then Return ""
            ' The pattern is fixed and ignores both the current culture and
            ' Properties.DisplayFormat, unlike DevExpress, whose DateEdit shows the culture's
            ' short date pattern unless a display format or mask says otherwise; for example, 5
            ' March 2024 shows as 05.03.2024 under any culture.
            Return CDate(value).ToString(If(TakesTime(), "dd.MM.yyyy HH:mm", "dd.MM.yyyy"))
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Dim d = ParseDate(text)
            Return If(d Is Nothing OrElse TakesTime(), d, CDate(d).Date)
        End Function

        Private Function TakesTime() As Boolean
            Dim mask As Object = Nothing
            Return Properties.MaskSettings.Values.TryGetValue("mask", mask) AndAlso CStr(mask) = "g"
        End Function

        Private Shared Function ParseDate(text As String) As Object
            text = If(text, "").Trim()
            Dim d As Date
            If text = "" Then Return Nothing
            If Date.TryParseExact(text, {"dd.MM.yyyy", "d.M.yyyy", "dd.MM.yyyy HH:mm", "dd.MM.yyyy HH:mm:ss"},
                                  CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse Date.TryParse(text, d) Then Return d
            Return Nothing
        End Function

        Protected Overrides Sub BuildButtons()
            If buttons.Count = 0 Then AddHandler AddButton("▼", 0, False).Click, AddressOf ShowCalendar
        End Sub

        Private Sub ShowCalendar(sender As Object, e As EventArgs)
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If TypeOf EditValue Is Date Then cal.SetDate(CDate(EditValue))
            Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
            drop.Items.Add(New ToolStripControlHost(cal) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
            AddHandler cal.DateSelected, Sub(s, a)
                                             drop.Close()
                                             SetValue(a.Start.Date, False)
                                         End Sub
            drop.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>EditValue is a DateTime whose TimeOfDay is the time; Text is HH:mm.</summary>
    Public Class TimeEdit
        Inherits ButtonEdit

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(props, RepositoryItemTimeEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTimeEdit()
        End Function

        ''' <summary>
        ''' The empty body leaves TimeEdit with no buttons at all and ignores Properties.Buttons,
        ''' unlike DevExpress, whose TimeEdit shows spin buttons that step the time.
        ''' </summary>
        Protected Overrides Sub BuildButtons()
        End Sub

        Protected Overrides Function NormalizeValue(value As Object) As Object
            If IsEmpty(value) Then Return Nothing
            If TypeOf value Is Date Then Return value
            If TypeOf value Is TimeSpan Then Return Day().Add(CType(value, TimeSpan))
            Return ParseText(value.ToString())
        End Function

        Protected Overrides Function FormatText(value As Object) As String
            Return If(TypeOf value Is Date, CDate(value).ToString("HH:mm"), "")
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            text = If(text, "").Trim()
            Dim t As TimeSpan, d As Date
            If text.Contains(":") AndAlso TimeSpan.TryParse(text, t) AndAlso t.Days = 0 Then Return Day().Add(t)
            If text <> "" AndAlso Date.TryParse(text, d) Then Return d
            Return Nothing
        End Function

        ''' <summary>The date part kept for a new time: the current value's, or today.</summary>
        Private Function Day() As Date
            Return If(TypeOf EditValue Is Date, CDate(EditValue).Date, Date.Today)
        End Function
    End Class

    ''' <summary>
    ''' A combo box over Properties.Items. EditValue is the chosen item (or free text unless
    ''' TextEditStyle is DisableTextEditor, which makes it a pick-list).
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits ButtonEdit

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(props, RepositoryItemComboBox)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemComboBox()
        End Function

        Protected Overrides Function CreateBox() As Control
            Return New ComboBox()
        End Function

        ''' <summary>
        ''' The empty body means entries in Properties.Buttons never show, and only the drop-down
        ''' arrow of the WinForms ComboBox appears, unlike DevExpress, where the combo's buttons
        ''' come from Properties.Buttons.
        ''' </summary>
        Protected Overrides Sub BuildButtons()
        End Sub

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(box, ComboBox)
            End Get
        End Property

        Private ReadOnly Property PickList As Boolean
            Get
                Return Properties.TextEditStyle <> TextEditStyles.Standard
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Properties.IndexOf(EditValue)
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value), Nothing)
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, Properties.Items(i), Nothing)
            End Get
            Set(value As Object)
                EditValue = Pick(value)
            End Set
        End Property

        ''' <summary>The listed item matching a value, else the value itself (Nothing for a pick-list).</summary>
        Private Function Pick(value As Object) As Object
            Dim i = Properties.IndexOf(value)
            If i >= 0 Then Return Properties.Items(i)
            Return If(PickList OrElse IsEmpty(value) OrElse value.ToString() = "", Nothing, value)
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Return Pick(text)
        End Function

        Protected Overrides Function ParseInput() As Object
            Dim i = Combo.SelectedIndex
            If i >= 0 AndAlso i < Properties.Items.Count AndAlso Combo.Text = Properties.Items(i).ToString() Then Return Properties.Items(i)
            Return Pick(Combo.Text)
        End Function

        Protected Overrides Function FormatText(value As Object) As String
            If IsEmpty(value) Then Return ""
            Dim i = Properties.IndexOf(value)
            Return If(i >= 0, Properties.Items(i).ToString(), If(PickList, "", value.ToString()))
        End Function

        Protected Overrides Sub ShowValue()
            syncing = True
            Dim i = Properties.IndexOf(EditValue)
            If i >= Combo.Items.Count Then i = -1
            If Combo.SelectedIndex <> i Then Combo.SelectedIndex = i
            Dim t = FormatText(EditValue)
            If Combo.DropDownStyle = ComboBoxStyle.DropDown AndAlso Combo.Text <> t Then Combo.Text = t
            syncing = False
        End Sub

        Protected Overrides Sub ApplyProperties()
            syncing = True
            Combo.DropDownStyle = If(PickList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            Combo.Items.Clear()
            Combo.Items.AddRange(Properties.Items.ToArray())
            syncing = False
            MyBase.ApplyProperties()
        End Sub
    End Class

    ''' <summary>
    ''' A lookup over Properties.DataSource: EditValue is the key (ValueMember), Text the display
    ''' text of that key ("" when none, NullText is shown). Keys match loosely (12 = "12").
    ''' </summary>
    Public Class LookUpEdit
        Inherits ButtonEdit
        Private rows As New List(Of DataRowView)

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(props, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit()
        End Function

        Protected Overrides Function CreateBox() As Control
            Return New ComboBox()
        End Function

        Protected Overrides Sub BuildButtons()
        End Sub

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(box, ComboBox)
            End Get
        End Property

        Protected Overrides Function FormatText(value As Object) As String
            Return Properties.GetDisplayText(value)
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            For Each r In Properties.Rows()
                If text <> "" AndAlso Properties.TextOf(r) = text Then Return Properties.KeyOf(r)
            Next
            Return Nothing
        End Function

        Protected Overrides Function ParseInput() As Object
            Dim i = Combo.SelectedIndex
            If i >= 0 AndAlso i < rows.Count AndAlso Combo.Text = Properties.TextOf(rows(i)) Then Return Properties.KeyOf(rows(i))
            Return ParseText(Combo.Text)
        End Function

        Protected Overrides Sub ShowValue()
            syncing = True
            Dim i = Properties.IndexOfKey(EditValue)
            If i >= Combo.Items.Count Then i = -1
            If Combo.SelectedIndex <> i Then Combo.SelectedIndex = i
            If i < 0 AndAlso Combo.Text <> Properties.NullText Then Combo.Text = Properties.NullText
            syncing = False
        End Sub

        Protected Overrides Sub ApplyProperties()
            syncing = True
            rows = Properties.Rows()
            Combo.Items.Clear()
            For Each r In rows
                Combo.Items.Add(Properties.TextOf(r))
            Next
            syncing = False
            MyBase.ApplyProperties()
        End Sub
    End Class

    ''' <summary>A check box; EditValue is Checked; Properties.Caption is its text.</summary>
    Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler

        Public Sub New()
            AddHandler DirectCast(box, CheckBox).CheckedChanged,
                Sub() If Not syncing Then SetValue(DirectCast(box, CheckBox).Checked, True)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(props, RepositoryItemCheckEdit)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckEdit()
        End Function

        Protected Overrides Function CreateBox() As Control
            Return New CheckBox()
        End Function

        Public Property Checked As Boolean
            Get
                Return Object.Equals(EditValue, True)
            End Get
            Set(value As Boolean)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function NormalizeValue(value As Object) As Object
            Try
                Return Not IsEmpty(value) AndAlso CBool(value)
            Catch ex As InvalidCastException
                Return False
            End Try
        End Function

        Protected Overrides Function FormatText(value As Object) As String
            Return Properties.Caption
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Return EditValue
        End Function

        Protected Overrides Sub ShowValue()
            syncing = True
            Dim cb = DirectCast(box, CheckBox)
            cb.Checked = Checked
            cb.Text = Properties.Caption
            syncing = False
        End Sub

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent CheckedChanged(Me, e)
        End Sub
    End Class

    ''' <summary>Radio buttons for Properties.Items; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit
        Private ReadOnly radios As New List(Of RadioButton)

        Public Sub New()
            AddHandler box.Resize, Sub() ArrangeRadios()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(props, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup()
        End Function

        Protected Overrides Function CreateBox() As Control
            Return New Panel()
        End Function

        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Properties.Items.Count - 1
                    If Not IsEmpty(EditValue) AndAlso Same(Properties.Items(i).Value, EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value).Value, Nothing)
            End Set
        End Property

        Protected Overrides Function FormatText(value As Object) As String
            Dim i = SelectedIndex
            Return If(i >= 0, Properties.Items(i).Description, "")
        End Function

        Protected Overrides Sub ShowValue()
            syncing = True
            Dim i = SelectedIndex
            For n = 0 To radios.Count - 1
                radios(n).Checked = (n = i)
            Next
            syncing = False
        End Sub

        Protected Overrides Sub ApplyProperties()
            For Each r In radios
                r.Dispose()
            Next
            radios.Clear()
            For Each item In Properties.Items
                Dim rb As New RadioButton With {.Text = item.Description, .Enabled = item.Enabled}
                Dim chosen = item
                AddHandler rb.CheckedChanged, Sub() If rb.Checked AndAlso Not syncing Then SetValue(chosen.Value, True)
                radios.Add(rb)
                box.Controls.Add(rb)
            Next
            ArrangeRadios()
            MyBase.ApplyProperties()
        End Sub

        Private Sub ArrangeRadios()
            Dim cols = If(Properties.Columns > 0, Properties.Columns, Math.Max(1, radios.Count))
            Dim w = Math.Max(1, box.ClientSize.Width \ cols)
            For n = 0 To radios.Count - 1
                radios(n).Bounds = New Rectangle((n Mod cols) * w + 2, (n \ cols) * 22, w - 4, 22)
            Next
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property ImageOptions As New ImageOptions

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub()
                                                 Image = ImageOptions.Image
                                                 TextImageRelation = TextImageRelation.ImageBeforeText
                                             End Sub
        End Sub

        ''' <summary>Raises Click when enabled, also on a form that is not shown.</summary>
        Public Shadows Sub PerformClick()
            ' This skips the validation of the active control that WinForms Button.PerformClick
            ' runs before raising Click, so Validating handlers elsewhere on the form neither run
            ' nor can cancel the click here.
            If Enabled Then OnClick(EventArgs.Empty)
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox

        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                ' Every style other than NoBorder maps to FixedSingle, so reading back any such
                ' style gives Default, unlike DevExpress, which keeps the style that was set
                ' (Simple, Style3D and so on).
                Return If(MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Default)
            End Get
            Set(value As BorderStyles)
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A panel with a caption header. Its Controls are exactly the controls added to it. Custom
    ''' header buttons are drawn at the right of the header; a click raises CustomButtonClick.
    ''' </summary>
    Public Class GroupControl
        Inherits PanelControl
        Private Const HeaderHeight As Integer = 21
        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property CustomHeaderButtons As New ItemList(Of IBaseButton)
        ''' <summary>
        ''' The stub stores this value but never reads it, so buttons are always laid out from the
        ''' right edge of the header, unlike DevExpress, where this setting chooses where the header
        ''' buttons go.
        ''' </summary>
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        Public Event CustomButtonClick(sender As Object, e As BaseButtonEventArgs)

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
            Padding = New Padding(2, HeaderHeight + 1, 2, 2)
            DoubleBuffered = True
            ResizeRedraw = True
            CustomHeaderButtons.Changed = AddressOf Invalidate
        End Sub

        ''' <summary>Test helper: does what clicking the header button at index does.</summary>
        Public Sub PerformCustomButtonClick(Optional index As Integer = 0)
            RaiseEvent CustomButtonClick(Me, New BaseButtonEventArgs(CustomHeaderButtons(index)))
        End Sub

        Private Function ButtonBounds() As List(Of Rectangle)
            Dim list As New List(Of Rectangle)
            Dim x = Width - 4
            For Each b In CustomHeaderButtons
                Dim w = TextRenderer.MeasureText(b.Caption, Font).Width + 12
                x -= w
                list.Add(New Rectangle(x, 2, w, HeaderHeight - 4))
                x -= 4
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim header As New Rectangle(0, 0, Width - 1, HeaderHeight)
            Using fill As New SolidBrush(SystemColors.ControlLight)
                g.FillRectangle(fill, header)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight, Width - 1, HeaderHeight)
            Dim x = 4
            If CaptionImageOptions.Image IsNot Nothing Then
                g.DrawImage(CaptionImageOptions.Image, New Rectangle(x, 2, 16, 16)) : x += 20
            End If
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, Text, bold, New Rectangle(x, 0, Width - x, HeaderHeight),
                                      ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End Using
            Dim rects = ButtonBounds()
            For i = 0 To rects.Count - 1
                ControlPaint.DrawButton(g, rects(i), ButtonState.Normal)
                TextRenderer.DrawText(g, CustomHeaderButtons(i).Caption, Font, rects(i), ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim rects = ButtonBounds()
            For i = 0 To rects.Count - 1
                If rects(i).Contains(e.Location) Then PerformCustomButtonClick(i)
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Panel1 and Panel2 with a splitter between; Horizontal puts them side by side.</summary>
    Public Class SplitContainerControl
        Inherits SplitGroupPanel
        Private ReadOnly bar As New Splitter()
        Private _horizontal As Boolean = True
        Private _position As Integer = 100
        Public ReadOnly Property Panel1 As New SplitGroupPanel
        Public ReadOnly Property Panel2 As New SplitGroupPanel

        Public Sub New()
            Panel2.Dock = DockStyle.Fill
            Controls.Add(Panel2)
            Controls.Add(bar)
            Controls.Add(Panel1)
            AddHandler bar.SplitterMoved, Sub() _position = If(_horizontal, Panel1.Width, Panel1.Height)
            Arrange()
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value : Arrange()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = value : Arrange()
            End Set
        End Property

        Private Sub Arrange()
            Panel1.Dock = If(_horizontal, DockStyle.Left, DockStyle.Top)
            bar.Dock = Panel1.Dock
            If _horizontal Then Panel1.Width = _position Else Panel1.Height = _position
        End Sub
    End Class

    Public Class SplitterControl
        Inherits Splitter
    End Class

    Public Class VScrollBar
        Inherits System.Windows.Forms.VScrollBar
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' Shows Images(CurrentImageIndex) with previous and next buttons. ImageChanged is raised when
    ''' the images or the current image change.
    ''' </summary>
    Public Class ImageSlider
        Inherits UserControl
        Implements ISupportInitialize
        Private ReadOnly pic As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
        Private ReadOnly prev As New Button With {.Text = "<", .Dock = DockStyle.Left, .Width = 28}
        Private ReadOnly nxt As New Button With {.Text = ">", .Dock = DockStyle.Right, .Width = 28}
        Private _index As Integer = -1
        Public ReadOnly Property Images As New ItemList(Of Image)
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' The stub ignores this value because the picture box is always set to Zoom, unlike
        ''' DevExpress, where LayoutMode decides how the image is fitted or stretched.
        ''' </summary>
        Public Property LayoutMode As Global.DevExpress.Utils.Drawing.ImageLayoutMode
        Public Event ImageChanged(sender As Object, e As ImageChangedEventArgs)

        Public Sub New()
            Controls.Add(pic)
            Controls.Add(prev)
            Controls.Add(nxt)
            Images.Changed = AddressOf ImagesChanged
            AddHandler prev.Click, Sub() SlidePrev()
            AddHandler nxt.Click, Sub() SlideNext()
            AddHandler pic.DoubleClick, Sub() OnDoubleClick(EventArgs.Empty)
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(pic)
            ShowCurrent()
        End Sub

        Public Property CurrentImageIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                value = Math.Max(If(Images.Count > 0, 0, -1), Math.Min(value, Images.Count - 1))
                If value = _index Then Return
                _index = value
                ShowCurrent()
                RaiseEvent ImageChanged(Me, New ImageChangedEventArgs())
            End Set
        End Property

        ''' <summary>Shows the previous image, as the previous button does.</summary>
        Public Sub SlidePrev()
            If _index > 0 Then CurrentImageIndex = _index - 1
        End Sub

        ''' <summary>Shows the next image, as the next button does.</summary>
        Public Sub SlideNext()
            If _index < Images.Count - 1 Then CurrentImageIndex = _index + 1
        End Sub

        Private Sub ImagesChanged()
            _index = If(Images.Count = 0, -1, Math.Max(0, Math.Min(_index, Images.Count - 1)))
            ShowCurrent()
            RaiseEvent ImageChanged(Me, New ImageChangedEventArgs())
        End Sub

        Private Sub ShowCurrent()
            pic.Image = If(_index >= 0, Images(_index), Nothing)
            prev.Enabled = _index > 0
            nxt.Enabled = _index < Images.Count - 1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel
    Public Interface IBaseButton
        ReadOnly Property Caption As String
    End Interface
End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
    Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A GroupControl header button; the designer's 13-argument constructor is taken whole.</summary>
    Public Class GroupBoxButton
        Implements IBaseButton
        Public ReadOnly Property Caption As String Implements IBaseButton.Caption
        Public Property ImageOptions As ButtonImageOptions

        Public Sub New(caption As String, Optional useCaption As Boolean = True, Optional imageOptions As ButtonImageOptions = Nothing,
                       Optional style As ButtonStyle = ButtonStyle.PushButton, Optional toolTip As String = "",
                       Optional width As Integer = -1, Optional enabled As Boolean = True, Optional superTip As Object = Nothing,
                       Optional visible As Boolean = True, Optional checked As Boolean = False, Optional useImage As Boolean = True,
                       Optional tag As Object = Nothing, Optional groupIndex As Integer = -1)
            ' Only the caption and image options are kept; width, enabled, visible, checked and
            ' tool tip are dropped, so every header button is drawn and clickable, unlike
            ' DevExpress, which honours these arguments.
            Me.Caption = caption : Me.ImageOptions = imageOptions
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010
    Public Enum ButtonStyle
        PushButton
        CheckButton
    End Enum

    Public Class BaseButtonEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As IBaseButton
        Public Sub New(button As IBaseButton)
            Me.Button = button
        End Sub
    End Class

    Public Class WindowsUIButtonPanel
        Inherits Panel
    End Class
End Namespace
