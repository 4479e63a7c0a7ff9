' Stand-in for the DevExpress WinForms grid (XtraGrid): a GridControl that shows its GridView's
' columns over a DataTable in a DataGridView, built on System.Windows.Forms. Row handles are row
' indexes in the bound table's view. The view reads and edits cells, adds rows, numbers rows
' through CustomDrawRowIndicator, saves and restores its column layout and exports to CSV.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Friend ReadOnly grid As New DataGridView With {
            .Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .MultiSelect = False, .RowHeadersWidth = 46,
            .BackgroundColor = SystemColors.Window}
        Private _source As Object
        Private _view As BaseView
        Public ReadOnly Property ViewCollection As New ItemList(Of BaseView)
        Public ReadOnly Property RepositoryItems As New ItemList(Of RepositoryItem)

        Public Sub New()
            Controls.Add(grid)
            AddHandler grid.DoubleClick, Sub() OnDoubleClick(EventArgs.Empty)
            AddHandler grid.KeyDown, Sub(sender, e) OnKeyDown(e)
            AddHandler grid.CellFormatting, AddressOf FormatCell
            AddHandler grid.CellClick, AddressOf OfferItems
            AddHandler grid.RowPostPaint, AddressOf PaintIndicator
            AddHandler grid.CellBeginEdit, Sub(s, e) e.Cancel = View Is Nothing OrElse Not View.IsEditable
            AddHandler grid.DataError, Sub(s, e) e.ThrowException = False
            ' The view keeps the focused row: the user's clicks and keys move it, and the grid
            ' shows it again when it becomes visible or is bound anew.
            AddHandler grid.CellMouseDown, Sub(s, e) If e.RowIndex >= 0 Then View?.SetFocused(e.RowIndex)
            AddHandler grid.CurrentCellChanged, Sub() If grid.ContainsFocus AndAlso grid.CurrentCell IsNot Nothing Then View?.SetFocused(grid.CurrentCell.RowIndex)
            AddHandler grid.VisibleChanged, AddressOf ShowFocusedLater
            AddHandler grid.DataBindingComplete, AddressOf ShowFocusedLater
            RepositoryItems.Added = Sub(r) AddHandler r.Changed, Sub() RebuildColumns()
        End Sub

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                _view = value
                value?.SetGrid(Me)
                Rebind()
            End Set
        End Property

        Private ReadOnly Property View As GridView
            Get
                Return TryCast(_view, GridView)
            End Get
        End Property

        ''' <summary>A DataTable, DataView or list; anything else (such as "") shows no rows.</summary>
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                Rebind()
            End Set
        End Property

        ''' <summary>Test helper: does what a user's double-click on the focused row does.</summary>
        Public Sub RaiseDoubleClick()
            OnDoubleClick(EventArgs.Empty)
        End Sub

        ''' <summary>The rows shown, in shown order, or Nothing without a table.</summary>
        Friend ReadOnly Property Rows As DataView
            Get
                Return If(TryCast(_source, DataView), TryCast(_source, DataTable)?.DefaultView)
            End Get
        End Property

        Private Sub Rebind()
            If View IsNot Nothing AndAlso View.Columns.Count = 0 AndAlso Rows IsNot Nothing Then View.PopulateColumns(Rows.Table)
            RebuildColumns()
            grid.DataSource = If(TypeOf _source Is IList OrElse TypeOf _source Is IListSource, _source, Nothing)
            View?.SetFocused(0)
        End Sub

        Private Sub ShowFocusedLater(sender As Object, e As EventArgs)
            If grid.Visible AndAlso grid.IsHandleCreated Then grid.BeginInvoke(New Action(Sub() View?.ShowFocused()))
        End Sub

        ''' <summary>Makes the grid's columns from the view's visible columns.</summary>
        Friend Sub RebuildColumns()
            ' Mono's DataGridView fails to clear its columns while a cell is current (it moves the
            ' current cell onto rows it has already removed), so the current cell is let go first.
            grid.CurrentCell = Nothing
            grid.Columns.Clear()
            If View Is Nothing Then Return
            Dim editable = View.IsEditable
            grid.ReadOnly = Not editable
            grid.SelectionMode = If(editable, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            grid.EditMode = If(editable, DataGridViewEditMode.EditOnEnter, DataGridViewEditMode.EditOnKeystrokeOrF2)
            grid.RowHeadersVisible = View.OptionsView.ShowIndicator
            grid.AutoSizeColumnsMode = If(View.OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            For Each c In View.VisibleColumns()
                Dim dc As DataGridViewColumn = If(TypeOf c.ColumnEdit Is RepositoryItemCheckEdit,
                    New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                dc.DataPropertyName = c.FieldName
                dc.HeaderText = c.GetCaption()
                dc.Width = c.Width
                dc.FillWeight = Math.Max(1, c.Width)
                dc.Tag = c
                ' Lookup columns are made read-only here, so a lookup cell cannot be changed in
                ' the grid; DevExpress instead opens a drop-down list of the lookup's rows for the
                ' user to pick from.
                dc.ReadOnly = TypeOf c.ColumnEdit Is RepositoryItemLookUpEdit
                grid.Columns.Add(dc)
            Next
        End Sub

        ''' <summary>A click on an editable cell whose ColumnEdit is a combo box offers its Items.</summary>
        Private Sub OfferItems(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse grid.ReadOnly OrElse grid.Columns(e.ColumnIndex).ReadOnly Then Return
            Dim c = TryCast(grid.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim combo = TryCast(c?.ColumnEdit, RepositoryItemComboBox)
            If combo Is Nothing OrElse combo.Items.Count = 0 Then Return
            ' A combo-box cell offers its items in a context menu opened under the clicked cell,
            ' and the choice is written straight to the row; DevExpress instead opens an in-place
            ' combo editor with its own drop-down list and text box.
            Dim menu As New ContextMenuStrip()
            For Each item In combo.Items
                Dim value = item
                menu.Items.Add(item.ToString(), Nothing, Sub()
                                                             grid.CancelEdit()
                                                             grid.EndEdit()
                                                             View.SetRowCellValue(e.RowIndex, c.FieldName, value)
                                                         End Sub)
            Next
            Dim cell = grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            menu.Show(grid, New Point(cell.Left, cell.Bottom))
        End Sub

        Private Sub FormatCell(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim c = TryCast(grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing OrElse Not TypeOf grid.Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then Return
            e.Value = c.DisplayText(e.Value)
            e.FormattingApplied = True
        End Sub

        ''' <summary>Raises CustomDrawRowIndicator for each row header and draws its DisplayText.</summary>
        Private Sub PaintIndicator(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            If View Is Nothing OrElse Not grid.RowHeadersVisible Then Return
            Dim args As New RowIndicatorCustomDrawEventArgs(e.RowIndex)
            View.OnCustomDrawRowIndicator(args)
            If String.IsNullOrEmpty(args.Info.DisplayText) Then Return
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.Right
            Dim bounds As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, grid.RowHeadersWidth - 4, e.RowBounds.Height)
            Select Case args.Appearance.TextOptions.HAlignment
                Case HorzAlignment.Near ' right of the current-row arrow
                    flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.Left
                    bounds = New Rectangle(bounds.X + 14, bounds.Y, bounds.Width - 14, bounds.Height)
                Case HorzAlignment.Center
                    flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter
            End Select
            TextRenderer.DrawText(e.Graphics, args.Info.DisplayText, grid.Font, bounds, SystemColors.ControlText, flags)
        End Sub

        ''' <summary>
        ''' BeginInit does nothing here, so each setting made during designer initialization takes
        ''' effect, and rebinds or rebuilds columns, at once; only EndInit rebinds again. DevExpress
        ''' defers such updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebind()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _grid As GridControl
        Public Property Name As String = ""

        ''' <summary>The grid this view belongs to.</summary>
        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
            End Set
        End Property

        Friend Sub SetGrid(grid As GridControl)
            _grid = grid
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class RowIndicatorInfo
        Public Property IsRowIndicator As Boolean = True
        Public Property DisplayText As String = ""
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New RowIndicatorInfo
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    ''' <summary>Columns, options and the row API of a grid. Row handles index the grid's rows.</summary>
    Public Class GridView
        Inherits BaseView
        ''' <summary>
        ''' Row handles here are plain indexes into the bound DataView, so handle 0 is always the
        ''' first shown data row. In DevExpress, handles of data rows are positions in the grid's
        ''' own sorted and grouped row list, and group rows and the new-item row get negative
        ''' handles. Nothing in this stub produces those negative handles.
        ''' </summary>
        Private Const NoRow As Integer = Integer.MinValue
        Private _focused As Integer = NoRow
        Public ReadOnly Property Columns As New ItemList(Of GridColumn)
        Public ReadOnly Property OptionsBehavior As New Options
        Public ReadOnly Property OptionsView As New Options
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property LevelIndent As Integer
        Public Property PreviewIndent As Integer
        Public Property CustomizationFormBounds As Rectangle
        Public Event CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)

        Public Sub New()
            Columns.Added = Sub(c) c.View = Me
            Columns.Changed = AddressOf ColumnsChanged
        End Sub

        Friend Sub ColumnsChanged()
            GridControl?.RebuildColumns()
        End Sub

        Friend ReadOnly Property IsEditable As Boolean
            Get
                Return OptionsBehavior.Editable
            End Get
        End Property

        Private ReadOnly Property Rows As DataView
            Get
                Return GridControl?.Rows
            End Get
        End Property

        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.grid
            End Get
        End Property

        Friend Function VisibleColumns() As IEnumerable(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex))
        End Function

        Friend Sub PopulateColumns(table As DataTable)
            For Each dc As DataColumn In table.Columns
                Columns.Add(New GridColumn With {.FieldName = dc.ColumnName, .Name = "col" & dc.ColumnName, .Visible = True})
            Next
        End Sub

        Friend Sub OnCustomDrawRowIndicator(e As RowIndicatorCustomDrawEventArgs)
            RaiseEvent CustomDrawRowIndicator(Me, e)
        End Sub

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return If(Rows?.Count, 0)
            End Get
        End Property

        ''' <summary>The focused row, negative when no row is focused.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Return If(_focused < DataRowCount, _focused, NoRow)
            End Get
            Set(value As Integer)
                SetFocused(value)
                ShowFocused()
            End Set
        End Property

        Friend Sub SetFocused(rowHandle As Integer)
            _focused = If(rowHandle >= 0 AndAlso rowHandle < DataRowCount, rowHandle, NoRow)
        End Sub

        ''' <summary>Moves the grid's current cell to the focused row.</summary>
        Friend Sub ShowFocused()
            Dim g = Grid
            If g Is Nothing OrElse _focused < 0 OrElse _focused >= g.Rows.Count Then Return
            Dim first = g.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
            If first IsNot Nothing AndAlso (g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> _focused) Then g.CurrentCell = g.Rows(_focused).Cells(first.Index)
        End Sub

        ''' <summary>Ends a cell edit in progress, so the typed value is in the row.</summary>
        Private Sub CommitEdit()
            If Grid IsNot Nothing AndAlso Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
        End Sub

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            CommitEdit()
            Dim v = Rows
            If v Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= v.Count OrElse Not v.Table.Columns.Contains(fieldName) Then Return Nothing
            Return v(rowHandle)(fieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        ''' <summary>Puts a value in a cell, as typing it in the cell does.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            CommitEdit()
            Rows(rowHandle)(fieldName) = If(value, DBNull.Value)
        End Sub

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim v = Rows
            Return If(v IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < v.Count, v(rowHandle).Row, Nothing)
        End Function

        ''' <summary>Adds a blank row to the bound table and focuses it.</summary>
        Public Sub AddNewRow()
            CommitEdit()
            Dim v = Rows
            If v Is Nothing Then Return
            ' The blank row goes straight into the bound table's Rows and counts at once in
            ' DataRowCount. DevExpress's AddNewRow instead starts a new-item row that reaches the
            ' data source only when it is committed, and focuses that row's special handle rather
            ' than the last data row.
            v.Table.Rows.Add(v.Table.NewRow())
            FocusedRowHandle = v.Count - 1
        End Sub

        Public Sub Focus()
            Grid?.Focus()
        End Sub

        ''' <summary>Reads the column widths and order the user set in the grid.</summary>
        Private Sub SyncFromGrid()
            If Grid Is Nothing Then Return
            For Each dc As DataGridViewColumn In Grid.Columns
                Dim c = TryCast(dc.Tag, GridColumn)
                Dim fill = Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                If c IsNot Nothing Then c.SetLayout(True, dc.DisplayIndex, If(fill, CInt(dc.FillWeight), dc.Width))
            Next
        End Sub

        ''' <summary>Writes each column's name, field, visibility, position and width.</summary>
        Public Sub SaveLayoutToXml(path As String)
            SyncFromGrid()
            Dim doc As New XmlDocument()
            Dim root = doc.AppendChild(doc.CreateElement("GridLayout"))
            For Each c In Columns
                Dim el = doc.CreateElement("Column")
                el.SetAttribute("Name", c.Name)
                el.SetAttribute("FieldName", c.FieldName)
                el.SetAttribute("Visible", c.Visible.ToString())
                el.SetAttribute("VisibleIndex", c.VisibleIndex.ToString())
                el.SetAttribute("Width", c.Width.ToString())
                root.AppendChild(el)
            Next
            doc.Save(path)
        End Sub

        Public Sub RestoreLayoutFromXml(path As String)
            Dim doc As New XmlDocument()
            doc.Load(path)
            For Each el As XmlElement In doc.SelectNodes("/GridLayout/Column")
                Dim name = el.GetAttribute("Name"), field = el.GetAttribute("FieldName")
                Dim c = Columns.FirstOrDefault(Function(x) If(name <> "", x.Name = name, x.FieldName = field))
                If c IsNot Nothing Then c.SetLayout(Boolean.Parse(el.GetAttribute("Visible")), Integer.Parse(el.GetAttribute("VisibleIndex")), Integer.Parse(el.GetAttribute("Width")))
            Next
            ColumnsChanged()
        End Sub

        ''' <summary>
        ''' Writes the visible columns' captions, then each row's shown texts, separated by ";",
        ''' quoted where needed, in UTF-8 with a byte order mark.
        ''' </summary>
        Public Sub ExportToCsv(path As String)
            SyncFromGrid()
            Dim cols = VisibleColumns().ToList()
            Dim sb As New StringBuilder()
            sb.Append(String.Join(";", cols.Select(Function(c) Csv(c.GetCaption()))) & vbCrLf)
            Dim v = Rows
            For i = 0 To DataRowCount - 1
                Dim row = v(i)
                sb.Append(String.Join(";", cols.Select(Function(c) Csv(c.DisplayText(If(v.Table.Columns.Contains(c.FieldName), row(c.FieldName), Nothing))))) & vbCrLf)
            Next
            File.WriteAllText(path, sb.ToString(), New UTF8Encoding(True))
        End Sub

        Private Shared Function Csv(text As String) As String
            If text.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
            Return """" & text.Replace("""", """""") & """"
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    ''' <summary>A grid column: FieldName, Caption, Visible, VisibleIndex, Width and ColumnEdit decide what shows.</summary>
    Public Class GridColumn
        Inherits Component
        Private _field As String = ""
        Private _caption As String = ""
        Private _visible As Boolean
        Private _index As Integer = -1
        Private _width As Integer = 75
        Private _edit As RepositoryItem
        Friend View As GridView
        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = If(value, "") : View?.ColumnsChanged()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "") : View?.ColumnsChanged()
            End Set
        End Property

        ''' <summary>True puts the column last unless VisibleIndex is set; False sets VisibleIndex to -1.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value AndAlso _index < 0 Then _index = If(View?.VisibleColumns().Count(), 0)
                If Not value Then _index = -1
                _visible = value : View?.ColumnsChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value : _visible = value >= 0 : View?.ColumnsChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : View?.ColumnsChanged()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value : View?.ColumnsChanged()
            End Set
        End Property

        Friend Sub SetLayout(visible As Boolean, visibleIndex As Integer, width As Integer)
            _visible = visible : _index = If(visible, visibleIndex, -1) : _width = width
        End Sub

        Friend Function GetCaption() As String
            Return If(_caption <> "", _caption, _field)
        End Function

        ''' <summary>The text shown for a cell value: a lookup's display text, a formatted value, or the value.</summary>
        Friend Function DisplayText(value As Object) As String
            If IsEmpty(value) Then Return ""
            Dim lookup = TryCast(_edit, RepositoryItemLookUpEdit)
            If lookup IsNot Nothing Then Return lookup.GetDisplayText(value)
            Dim formatted = DisplayFormat.Format(value)
            If formatted IsNot Nothing Then Return formatted
            ' Dates in a date-edit column always show as day.month.year, whatever the culture,
            ' unless DisplayFormat gives a text first. DevExpress formats them with the current
            ' culture's short date pattern by default.
            If TypeOf _edit Is RepositoryItemDateEdit AndAlso TypeOf value Is Date Then Return CDate(value).ToString("dd.MM.yyyy")
            Return value.ToString()
        End Function
    End Class

End Namespace
