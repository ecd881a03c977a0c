' Stand-in for DevExpress XtraGrid views and columns (BaseView, ColumnView, GridView, GridColumn),
' built on Windows Forms. A view keeps the rows of its GridControl's DataSource (sorted by SortInfo),
' knows and moves its focused row, reads and writes cell values and raises the events the screens handle.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum

    Public Class BaseView
        Inherits Component
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property Name As String
        Public Property ViewCaption As String
        Public Overridable Property GridControl As GridControl
    End Class

    Public Class ColumnView
        Inherits BaseView

        Private _list As IList = New List(Of Object)
        Private _props As PropertyDescriptorCollection
        Private _order As New List(Of Integer)
        Private Const NoRow As Integer = Integer.MinValue
        Private _focused As Integer = NoRow
        Private ReadOnly _unbound As New Dictionary(Of Object, Dictionary(Of String, Object))

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As GridColumnSortInfoCollection
        Public ReadOnly Property FormatRules As New GridFormatRuleCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsFind As New GridOptionsFind
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property ChildGridLevelName As String
        Public Property FocusedColumn As GridColumn

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event RowCellClick(sender As Object, e As RowCellClickEventArgs)
        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs)
        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)
        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs)
        Public Event CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        Public Event DataSourceChanged As EventHandler
        Public Event MasterRowExpanded(sender As Object, e As CustomMasterRowEventArgs)
        Public Event MasterRowCollapsed(sender As Object, e As CustomMasterRowEventArgs)

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            SortInfo = New GridColumnSortInfoCollection(Me)
        End Sub

        Private ReadOnly Property IsMain As Boolean
            Get
                Return GridControl IsNot Nothing AndAlso GridControl.MainView Is Me
            End Get
        End Property

        ' ---- rows ----

        ''' <summary>Reads the rows again from the grid's DataSource; a new source focuses its first row.</summary>
        Friend Sub DataChanged(sourceChanged As Boolean)
            Dim keep = GetFocusedRow()
            Dim src = If(IsMain, GridControl.DataSource, Nothing)
            _list = ToList(src)
            _props = Nothing
            Try
                If src IsNot Nothing Then _props = ListBindingHelper.GetListItemProperties(src)
            Catch ex As Exception
            End Try
            If (_props Is Nothing OrElse _props.Count = 0) AndAlso _list.Count > 0 AndAlso _list(0) IsNot Nothing Then _props = TypeDescriptor.GetProperties(_list(0))
            SortRows()
            If sourceChanged Then RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
            Dim h = If(RowCount = 0, NoRow, 0)
            If Not sourceChanged AndAlso RowCount > 0 Then
                Dim i = If(keep Is Nothing, -1, _order.FindIndex(Function(x) _list(x) Is keep))
                h = If(i >= 0, i, Math.Max(0, Math.Min(_focused, RowCount - 1)))
            End If
            If sourceChanged Then _focused = NoRow
            If IsMain Then GridControl.SyncGrid()
            SetFocus(h, True, True)
        End Sub

        Private Shared Function ToList(src As Object) As IList
            If src Is Nothing Then Return New List(Of Object)
            If TypeOf src Is BindingSource Then Return DirectCast(src, BindingSource).List
            If TypeOf src Is DataTable Then Return DirectCast(src, DataTable).DefaultView
            If TypeOf src Is IListSource Then Return DirectCast(src, IListSource).GetList()
            If TypeOf src Is IList Then Return DirectCast(src, IList)
            If TypeOf src Is IEnumerable AndAlso Not TypeOf src Is String Then Return DirectCast(src, IEnumerable).Cast(Of Object).ToList()
            Return New List(Of Object) From {src}
        End Function

        Private ReadOnly _filters As New Dictionary(Of GridColumn, String)

        Friend Function FilterText(c As GridColumn) As String
            Dim t As String = Nothing
            Return If(_filters.TryGetValue(c, t), t, "")
        End Function

        Friend Sub SetFilter(c As GridColumn, text As String)
            If String.IsNullOrEmpty(text) Then _filters.Remove(c) Else _filters(c) = text
            DataChanged(False)
        End Sub

        Private Function PassesFilter(item As Object) As Boolean
            For Each f In _filters
                If IndexOfText(f.Key.DisplayFormat.Format(GetValue(item, f.Key.FieldName)), f.Value) < 0 Then Return False
            Next
            Return True
        End Function

        Private Shared Function IndexOfText(text As String, part As String) As Integer
            Return Globalization.CultureInfo.CurrentCulture.CompareInfo.IndexOf(text, part, Globalization.CompareOptions.IgnoreCase Or Globalization.CompareOptions.IgnoreNonSpace)
        End Function

        Private Sub SortRows()
            Dim idx = Enumerable.Range(0, _list.Count).Where(Function(i) _filters.Count = 0 OrElse PassesFilter(_list(i)))
            Dim sorted As IOrderedEnumerable(Of Integer) = Nothing
            Dim cmp As New ValueComparer
            For Each s In SortInfo
                Dim field = s.Column?.FieldName
                Dim key As Func(Of Integer, Object) = Function(i) GetValue(_list(i), field)
                Dim desc = s.SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                If sorted Is Nothing Then
                    sorted = If(desc, idx.OrderByDescending(key, cmp), idx.OrderBy(key, cmp))
                Else
                    sorted = If(desc, sorted.ThenByDescending(key, cmp), sorted.ThenBy(key, cmp))
                End If
            Next
            _order = If(sorted Is Nothing, idx.ToList(), sorted.ToList())
        End Sub

        Private Class ValueComparer
            Implements IComparer(Of Object)
            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
                Dim nx = x Is Nothing OrElse IsDBNull(x), ny = y Is Nothing OrElse IsDBNull(y)
                If nx OrElse ny Then Return If(nx, If(ny, 0, -1), 1)
                If x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then Return DirectCast(x, IComparable).CompareTo(y)
                Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
            End Function
        End Class

        Public ReadOnly Property RowCount As Integer
            Get
                Return _order.Count
            End Get
        End Property

        ''' <summary>
        ''' Gives the same count as RowCount because this stub builds no group rows, whereas in
        ''' DevExpress RowCount also counts group rows and DataRowCount counts only data rows.
        ''' </summary>
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return _order.Count
            End Get
        End Property

        Public Function GetRow(rowHandle As Integer) As Object
            ' The bound list may have shrunk since the rows were last read (a row removed before RefreshData).
            Return If(rowHandle >= 0 AndAlso rowHandle < _order.Count AndAlso _order(rowHandle) < _list.Count, _list(_order(rowHandle)), Nothing)
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(_focused)
        End Function

        Private Function FindProp(item As Object, field As String) As PropertyDescriptor
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
            If _props IsNot Nothing Then
                Dim p = _props.Find(field, True)
                If p IsNot Nothing AndAlso (TypeOf item Is ICustomTypeDescriptor OrElse p.ComponentType.IsInstanceOfType(item)) Then Return p
            End If
            Return TypeDescriptor.GetProperties(item).Find(field, True)
        End Function

        Private Function GetValue(item As Object, field As String) As Object
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
            Dim p = FindProp(item, field)
            If p IsNot Nothing Then Return p.GetValue(item)
            Dim d As Dictionary(Of String, Object) = Nothing, v As Object = Nothing
            If _unbound.TryGetValue(item, d) AndAlso d.TryGetValue(field, v) Then Return v
            Return Nothing
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Return GetValue(GetRow(rowHandle), fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetValue(GetRow(rowHandle), column.FieldName))
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(_focused, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(_focused, column)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            Return If(column Is Nothing, "", DisplayText(rowHandle, column, GetRowCellValue(rowHandle, column)))
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            SetValue(rowHandle, Columns.ColumnByFieldName(fieldName), fieldName, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column IsNot Nothing Then SetValue(rowHandle, column, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(_focused, fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(_focused, column, value)
        End Sub

        Private Sub SetValue(rowHandle As Integer, column As GridColumn, field As String, value As Object)
            Dim item = GetRow(rowHandle)
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Return
            Dim p = FindProp(item, field)
            If p Is Nothing Then
                If Not _unbound.ContainsKey(item) Then _unbound(item) = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                _unbound(item)(field) = value
            ElseIf Not p.IsReadOnly Then
                p.SetValue(item, ConvertTo(value, p.PropertyType))
            End If
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
            If IsMain Then GridControl.Grid.InvalidateRow(rowHandle)
        End Sub

        Private Shared Function ConvertTo(value As Object, t As Type) As Object
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso u IsNot GetType(String)) Then Return Nothing
            If u.IsInstanceOfType(value) Then Return value
            Try
                If u.IsEnum Then Return [Enum].ToObject(u, Convert.ToInt32(value))
                Return Convert.ChangeType(value, u, Globalization.CultureInfo.CurrentCulture)
            Catch ex As Exception
                Return value
            End Try
        End Function

        Friend Shared Function ToBool(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            If TypeOf v Is String Then Return "S|SIM|TRUE|1|Y".Split("|"c).Contains(CStr(v).Trim().ToUpperInvariant())
            Try
                Return Convert.ToDecimal(v) <> 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        ' ---- focus and selection ----

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                SetFocus(value, True, False)
            End Set
        End Property

        Friend Sub SetFocus(h As Integer, moveGrid As Boolean, force As Boolean)
            If h >= RowCount Then h = If(RowCount > 0, RowCount - 1, NoRow)
            If h = _focused AndAlso Not force Then Return
            Dim prev = _focused
            _focused = h
            If IsMain Then
                If moveGrid Then GridControl.Grid.ShowFocus()
                Dim bs = TryCast(GridControl.DataSource, BindingSource)
                If bs IsNot Nothing AndAlso h >= 0 AndAlso _order(h) < bs.Count Then bs.Position = _order(h)
            End If
            If h <> prev Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, h))
        End Sub

        Public Sub SelectRow(rowHandle As Integer)
            FocusedRowHandle = rowHandle
        End Sub

        ''' <summary>
        ''' Returns at most the focused row, unlike DevExpress, which returns every selected row
        ''' when multiple selection is enabled.
        ''' </summary>
        Public Function GetSelectedRows() As Integer()
            Return If(_focused >= 0, {_focused}, New Integer() {})
        End Function

        Public Function Focus() As Boolean
            If GridControl Is Nothing Then Return False
            Return GridControl.Grid.Focus()
        End Function

        Public Sub ShowEditor()
            If Not IsMain Then Return
            If _focused = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                GridControl.EditFilter(If(FocusedColumn, ShownColumns().FirstOrDefault()))
                Return
            End If
            Dim g = GridControl.Grid
            g.ShowFocus()
            If g.CurrentCell IsNot Nothing AndAlso Not g.CurrentCell.ReadOnly Then g.BeginEdit(True)
        End Sub

        ''' <summary>Reads the rows again (after the list behind the grid changed).</summary>
        Public Sub RefreshData()
            DataChanged(False)
        End Sub

        Public Sub BestFitColumns()
            If IsMain Then GridControl.Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        Public Sub ClearSorting()
            SortInfo.Clear()
        End Sub

        ''' <summary>
        ''' Always returns Nothing, unlike DevExpress, which returns the detail view of an expanded
        ''' master row.
        ''' </summary>
        Public Function GetDetailView(rowHandle As Integer, relationIndex As Integer) As BaseView
            Return Nothing
        End Function

        ' ---- columns ----

        Public ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return ShownColumns()
            End Get
        End Property

        Friend Function ShownColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex)).ToList()
        End Function

        ''' <summary>Makes one visible column per property of the rows (a view without columns).</summary>
        Friend Sub PopulateColumns()
            If _props Is Nothing Then Return
            Dim i = 0
            For Each p As PropertyDescriptor In _props
                If Not p.IsBrowsable Then Continue For
                Columns.Add(New GridColumn With {.FieldName = p.Name, .Caption = p.DisplayName, .Name = "col" & p.Name, .VisibleIndex = i})
                i += 1
            Next
        End Sub

        Friend Sub ColumnChanged()
            If IsMain Then GridControl.RequestSync()
        End Sub

        Friend Sub SortChanged()
            If IsMain Then DataChanged(False)
        End Sub

        Friend Sub SortByClick(c As GridColumn)
            If c Is Nothing OrElse Not OptionsCustomization.AllowSort OrElse c.OptionsColumn.AllowSort = DefaultBoolean.False Then Return
            Dim old = SortInfo.FirstOrDefault(Function(s) s.Column Is c)
            Dim order = If(old IsNot Nothing AndAlso old.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending)
            SortInfo.Clear()
            SortInfo.Add(New GridColumnSortInfo(c, order))
        End Sub

        Friend Function IsCheck(c As GridColumn) As Boolean
            If c.ColumnEdit IsNot Nothing Then Return TypeOf c.ColumnEdit Is RepositoryItemCheckEdit
            Dim p = If(_props Is Nothing OrElse String.IsNullOrEmpty(c.FieldName), Nothing, _props.Find(c.FieldName, True))
            Return p IsNot Nothing AndAlso (p.PropertyType Is GetType(Boolean) OrElse p.PropertyType Is GetType(Boolean?))
        End Function

        Friend Function CanEdit(c As GridColumn) As Boolean
            Return OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly
        End Function

        ' ---- drawing: text and appearance of a cell ----

        Friend Function DisplayText(rowHandle As Integer, c As GridColumn, raw As Object) As String
            Dim text As String
            If TypeOf raw Is Date AndAlso String.IsNullOrEmpty(c.DisplayFormat.FormatString) Then
                text = CDate(raw).ToString("d")
            Else
                text = c.DisplayFormat.Format(raw)
            End If
            Dim e As New CustomColumnDisplayTextEventArgs(c, raw, text, If(rowHandle >= 0 AndAlso rowHandle < _order.Count, _order(rowHandle), Integer.MinValue))
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return e.DisplayText
        End Function

        Friend Sub StyleCell(rowHandle As Integer, c As GridColumn, raw As Object, style As DataGridViewCellStyle)
            Dim ap As New AppearanceObject
            ap.MergeFrom(c.AppearanceCell)
            If OptionsView.EnableAppearanceEvenRow AndAlso rowHandle Mod 2 = 1 Then ap.MergeFrom(Appearance.EvenRow)
            For Each r In FormatRules
                If r.Matches(Me, rowHandle, c) Then ap.MergeFrom(r.Rule.Appearance)
            Next
            RaiseEvent RowStyle(Me, New RowStyleEventArgs(rowHandle, ap))
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(rowHandle, c, raw, ap))
            RaiseEvent CustomDrawCell(Me, New RowCellCustomDrawEventArgs(rowHandle, c, raw, ap))
            ap.ApplyTo(style)
        End Sub

        Friend Sub RaiseClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
        Friend Sub RaiseDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub
        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub
        Friend Sub RaiseRowCellClick(e As RowCellClickEventArgs)
            RaiseEvent RowCellClick(Me, e)
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prev As Integer, focused As Integer)
            PrevFocusedRowHandle = prev
            FocusedRowHandle = focused
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
        ''' <summary>Index of the row in the data source; Integer.MinValue when there is none.</summary>
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public Sub New(column As GridColumn, value As Object, displayText As String, listSourceRowIndex As Integer)
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
            Me.ListSourceRowIndex = listSourceRowIndex
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle
        CellFocus
        None
    End Enum
    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
    End Enum

    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
        Public Sub New()
        End Sub
        Public Sub New(grid As GridControl)
            GridControl = grid
        End Sub
    End Class

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property AllowHtmlDrawHeaders As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property ShowFooter As Boolean
    End Class
    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property KeepGroupExpandedOnSorting As Boolean = True
    End Class
    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class
    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class
    Public Class GridOptionsFind
        Public Property FindNullPrompt As String
    End Class
    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class
    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
    End Class
    Public Class GridViewAppearances
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    Public Class RowCellClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public Sub New(button As MouseButtons, clicks As Integer, x As Integer, y As Integer, rowHandle As Integer, column As GridColumn)
            MyBase.New(button, clicks, x, y, 0)
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' Handlers can set this, but StyleCell never reads it, unlike DevExpress, where True lets
        ''' the row appearance override cell appearances. Here RowStyle and RowCellStyle share one
        ''' AppearanceObject, so the handler that writes last wins.
        ''' </summary>
        Public Property HighPriority As Boolean
        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.Appearance = appearance
        End Sub
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits RowCellStyleEventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            MyBase.New(rowHandle, column, cellValue, appearance)
        End Sub
    End Class

    Public Class CustomMasterRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property RelationIndex As Integer
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowIncrementalSearch As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowShowHide As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowFilterModeChanging As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>A column of a view: FieldName picks the value, Visible/VisibleIndex/Caption/Width decide how it is shown.</summary>
    Public Class GridColumn
        Inherits Component
        Friend View As DevExpress.XtraGrid.Views.Base.ColumnView
        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _edit As RepositoryItem

        Public Property Name As String = ""
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property Summary As New DevExpress.XtraGrid.GridColumnSummaryItemCollection

        Private Sub Changed()
            View?.ColumnChanged()
        End Sub

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "") : Changed()
            End Set
        End Property
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "") : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Not value Then _visibleIndex = -1
                Changed()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value : _visible = value >= 0 : Changed()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Changed()
            End Set
        End Property
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value : Changed()
            End Set
        End Property

        Friend ReadOnly Property Key As String
            Get
                Return String.Join(",", FieldName, Caption, Name, Width, VisibleIndex, If(_edit Is Nothing, "", _edit.GetType().Name), View?.CanEdit(Me), View?.IsCheck(Me))
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(Caption <> "", Caption, FieldName)
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Private ReadOnly _view As DevExpress.XtraGrid.Views.Base.ColumnView
        Friend Sub New(view As DevExpress.XtraGrid.Views.Base.ColumnView)
            _view = view
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
            _view.ColumnChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _view.ColumnChanged()
        End Sub
        ''' <summary>The column with this FieldName (or, failing that, this Name).</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(ColumnByFieldName(fieldName), ColumnByName(fieldName))
            End Get
        End Property
        Public Sub AddRange(columns As GridColumn())
            For Each c In columns : Add(c) : Next
        End Sub
        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function ColumnByName(columnName As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, columnName, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
        Public Sub New(column As GridColumn, sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)
        Private ReadOnly _view As DevExpress.XtraGrid.Views.Base.ColumnView
        Friend Sub New(view As DevExpress.XtraGrid.Views.Base.ColumnView)
            _view = view
        End Sub
        Public Sub AddRange(sorts As GridColumnSortInfo())
            For Each s In sorts : Items.Add(s) : Next
            _view.SortChanged()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSortInfo)
            MyBase.InsertItem(index, item)
            _view.SortChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _view.SortChanged()
        End Sub
    End Class
End Namespace
