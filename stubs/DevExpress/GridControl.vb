' Stand-in for DevExpress XtraGrid (GridControl and its collections), built on Windows Forms:
' the grid control hosts a DataGridView in virtual mode that shows the rows of DataSource
' through the visible columns of its MainView (see Views.vb for the view and its columns).

Imports System.Collections.ObjectModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2
        Friend ReadOnly Grid As GridGrid
        Private _dataSource As Object
        Private _mainView As BaseView
        Private WithEvents Bs As BindingSource
        Private _pending As Boolean

        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        ''' <summary>
        ''' LevelTree and ViewCollection are only kept. The grid draws MainView alone, with no
        ''' detail levels, unlike DevExpress master-detail grids.
        ''' </summary>
        Public ReadOnly Property LevelTree As New GridLevelTree
        ''' <summary>
        ''' Neither event is ever raised here, whereas DevExpress raises them as views are
        ''' registered and removed.
        ''' </summary>
        Public Event ViewRegistered(sender As Object, e As ViewOperationEventArgs)
        Public Event ViewRemoved(sender As Object, e As ViewOperationEventArgs)

        ' The auto-filter row: a text box above the rows that keeps only rows whose value in one column contains the text.
        Private ReadOnly FilterPanel As New Panel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Private ReadOnly FilterLabel As New Label With {.Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
        Private WithEvents FilterBox As New TextBox With {.Dock = DockStyle.Fill}
        Private _filterColumn As GridColumn

        Public Sub New()
            Grid = New GridGrid(Me) With {.Dock = DockStyle.Fill}
            Controls.Add(Grid)
            FilterPanel.Controls.Add(FilterBox)
            FilterPanel.Controls.Add(FilterLabel)
            Controls.Add(FilterPanel)
        End Sub

        Friend Sub ShowFilterRow(visible As Boolean)
            FilterPanel.Visible = visible
        End Sub

        ''' <summary>Puts the cursor in the auto-filter box for this column.</summary>
        Friend Sub EditFilter(col As GridColumn)
            ' The box filters one column at a time. On entering the box, that column is the view's
            ' focused column or else the first shown column. DevExpress instead gives each column
            ' its own filter cell.
            If col Is Nothing OrElse View Is Nothing OrElse Not View.OptionsView.ShowAutoFilterRow Then Return
            _filterColumn = col
            FilterPanel.Visible = True
            FilterLabel.Text = col.ToString() & ":"
            FilterBox.Text = View.FilterText(col)
            FilterBox.SelectAll()
            If Not FilterBox.Focus() Then
                Try
                    FindForm().ActiveControl = FilterBox
                Catch ex As Exception
                End Try
            End If
        End Sub

        Private Sub FilterBox_Enter(sender As Object, e As EventArgs) Handles FilterBox.Enter
            Dim c = If(View?.FocusedColumn, View?.ShownColumns().FirstOrDefault())
            If c IsNot _filterColumn Then EditFilter(c)
        End Sub

        Private Sub FilterBox_TextChanged(sender As Object, e As EventArgs) Handles FilterBox.TextChanged
            If _filterColumn IsNot Nothing Then View?.SetFilter(_filterColumn, FilterBox.Text)
        End Sub

        Private Sub FilterBox_KeyDown(sender As Object, e As KeyEventArgs) Handles FilterBox.KeyDown
            If e.KeyCode = Keys.Down Then
                Grid.Focus()
                e.Handled = True
            Else
                DoKeyDown(e)
            End If
        End Sub

        Private Sub FilterBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FilterBox.KeyPress
            DoKeyPress(e)
            If e.KeyChar = ChrW(13) Then e.Handled = True
        End Sub

        ''' <summary>A list of objects, a BindingSource, a DataTable/DataView, any IEnumerable, or Nothing.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                ' Only a BindingSource is watched for list changes. A DataTable, DataView or other
                ' binding list given directly is not, so rows added, removed or changed there show
                ' only after RefreshDataSource, unlike DevExpress, which follows IBindingList
                ' changes.
                Bs = TryCast(value, BindingSource)
                View?.DataChanged(True)
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                If value IsNot Nothing Then
                    value.GridControl = Me
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                End If
                View?.DataChanged(True)
            End Set
        End Property

        Friend ReadOnly Property View As ColumnView
            Get
                Return TryCast(_mainView, ColumnView)
            End Get
        End Property

        ''' <summary>Reads the data source again and shows its current rows.</summary>
        Public Sub RefreshDataSource()
            View?.DataChanged(False)
        End Sub

        Private Sub Bs_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles Bs.ListChanged
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemChanged Then Grid.Invalidate() Else View?.DataChanged(e.ListChangedType = System.ComponentModel.ListChangedType.Reset)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            SyncGrid()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Grid.Focus()
        End Sub

        ''' <summary>Asks for the shown columns to be rebuilt once the current work on the UI thread is done.</summary>
        Friend Sub RequestSync()
            If _pending OrElse Not IsHandleCreated Then Return
            _pending = True
            BeginInvoke(New MethodInvoker(AddressOf SyncGrid))
        End Sub

        Friend Sub SyncGrid()
            _pending = False
            If IsHandleCreated Then Grid.Sync()
        End Sub

        Friend Sub DoClick(e As EventArgs)
            OnClick(e)
        End Sub
        Friend Sub DoDoubleClick(e As EventArgs)
            OnDoubleClick(e)
        End Sub
        Friend Sub DoKeyDown(e As KeyEventArgs)
            View?.RaiseKeyDown(e)
            If Not e.Handled Then OnKeyDown(e)
        End Sub
        Friend Sub DoKeyPress(e As KeyPressEventArgs)
            OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>The DataGridView that draws the main view of a GridControl (virtual mode: values come from the view).</summary>
    Friend Class GridGrid
        Inherits DataGridView
        Private ReadOnly _owner As GridControl
        Private _key As String = ""
        Friend Syncing As Boolean

        Friend Sub New(owner As GridControl)
            _owner = owner
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AutoGenerateColumns = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Selection here is always a single full row, while DevExpress can be set to select
            ' several rows or single cells.
            MultiSelect = False
            RowHeadersWidth = 24
            BackgroundColor = SystemColors.Window
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End Sub

        Private ReadOnly Property V As ColumnView
            Get
                Return _owner.View
            End Get
        End Property

        Private Function ColOf(index As Integer) As GridColumn
            Return If(index >= 0 AndAlso index < ColumnCount, TryCast(Columns(index).Tag, GridColumn), Nothing)
        End Function

        ''' <summary>Rebuilds the columns (when they changed) and the rows from the main view.</summary>
        Friend Sub Sync()
            Dim view = V
            Syncing = True
            Try
                If IsCurrentCellInEditMode Then CancelEdit()
                RowCount = 0
                If view IsNot Nothing AndAlso view.Columns.Count = 0 Then view.PopulateColumns()
                Dim cols = If(view Is Nothing, New List(Of GridColumn), view.ShownColumns())
                Dim key = If(view Is Nothing, "", view.OptionsView.ColumnAutoWidth & "|" & String.Join("|", cols.Select(Function(c) c.Key)))
                If key <> _key Then
                    _key = key
                    Columns.Clear()
                    For Each c In cols
                        Columns.Add(MakeColumn(view, c))
                    Next
                End If
                _owner.ShowFilterRow(view IsNot Nothing AndAlso view.OptionsView.ShowAutoFilterRow)
                If view IsNot Nothing Then
                    RowHeadersVisible = view.OptionsView.ShowIndicator
                    If view.ColumnPanelRowHeight > 0 Then ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing : ColumnHeadersHeight = view.ColumnPanelRowHeight
                    For Each col As DataGridViewColumn In Columns
                        Dim s = view.SortInfo.FirstOrDefault(Function(x) x.Column Is col.Tag)
                        col.HeaderCell.SortGlyphDirection = If(s Is Nothing, SortOrder.None, If(s.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.Ascending))
                    Next
                    If ColumnCount > 0 Then RowCount = view.RowCount
                End If
            Finally
                Syncing = False
            End Try
            ShowFocus()
            Invalidate()
        End Sub

        Private Shared Function MakeColumn(view As ColumnView, c As GridColumn) As DataGridViewColumn
            Dim col As DataGridViewColumn
            If view.IsCheck(c) Then
                col = New DataGridViewCheckBoxColumn()
            ElseIf TypeOf c.ColumnEdit Is RepositoryItemPictureEdit Then
                col = New DataGridViewImageColumn()
                col.DefaultCellStyle.NullValue = Nothing
            Else
                ' Every other editor, including button, checked-combo and progress items, becomes
                ' a plain text cell, whereas DevExpress paints and opens the item's own editor.
                col = New DataGridViewTextBoxColumn()
            End If
            col.Tag = c
            col.Name = c.Name
            col.HeaderText = If(String.IsNullOrEmpty(c.Caption), c.FieldName, c.Caption)
            col.Width = Math.Max(c.Width, 5)
            col.ReadOnly = TypeOf col Is DataGridViewCheckBoxColumn OrElse Not view.CanEdit(c)
            col.SortMode = DataGridViewColumnSortMode.Programmatic
            col.DefaultCellStyle.Alignment = Align(c.AppearanceCell.TextOptions.HAlignment)
            col.HeaderCell.Style.Alignment = Align(c.AppearanceHeader.TextOptions.HAlignment)
            If c.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap Then col.HeaderCell.Style.WrapMode = DataGridViewTriState.True
            If view.OptionsView.ColumnAutoWidth Then
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                col.FillWeight = Math.Max(Math.Min(c.Width, 1000), 1)
            End If
            Return col
        End Function

        Private Shared Function Align(h As DevExpress.Utils.HorzAlignment) As DataGridViewContentAlignment
            Select Case h
                Case DevExpress.Utils.HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case DevExpress.Utils.HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
                Case Else : Return DataGridViewContentAlignment.MiddleLeft
            End Select
        End Function

        ''' <summary>Moves the current cell to the view's focused row (and column).</summary>
        Friend Sub ShowFocus()
            Dim view = V
            If view Is Nothing OrElse ColumnCount = 0 Then Return
            Syncing = True
            Try
                Dim h = view.FocusedRowHandle
                If h >= 0 AndAlso h < RowCount Then
                    Dim ci = 0
                    For i = 0 To ColumnCount - 1
                        If Columns(i).Tag Is view.FocusedColumn Then ci = i
                    Next
                    CurrentCell = Rows(h).Cells(ci)
                ElseIf CurrentCell IsNot Nothing Then
                    CurrentCell = Nothing
                End If
            Catch ex As InvalidOperationException
            Finally
                Syncing = False
            End Try
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            Dim c = ColOf(e.ColumnIndex)
            If V Is Nothing OrElse c Is Nothing Then Return
            Dim val = V.GetRowCellValue(e.RowIndex, c)
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.Value = ColumnView.ToBool(val)
            ElseIf TypeOf Columns(e.ColumnIndex) Is DataGridViewImageColumn Then
                Dim pic = TryCast(c.ColumnEdit, RepositoryItemPictureEdit)
                e.Value = If(TryCast(val, Image), If(pic.InitialImage, pic.Appearance.Image))
            Else
                e.Value = val
            End If
        End Sub

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            Dim c = ColOf(e.ColumnIndex)
            If V IsNot Nothing AndAlso c IsNot Nothing Then V.SetRowCellValue(e.RowIndex, c, e.Value)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim c = ColOf(e.ColumnIndex)
            If V Is Nothing OrElse c Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim raw = V.GetRowCellValue(e.RowIndex, c)
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then
                e.Value = V.DisplayText(e.RowIndex, c, raw)
                e.FormattingApplied = True
            End If
            V.StyleCell(e.RowIndex, c, raw, e.CellStyle)
        End Sub

        ' A click (or Space) on an editable check cell flips the value in the row.
        Private Sub ToggleCheck(rowIndex As Integer, colIndex As Integer)
            Dim c = ColOf(colIndex)
            If V Is Nothing OrElse c Is Nothing OrElse rowIndex < 0 OrElse Not TypeOf Columns(colIndex) Is DataGridViewCheckBoxColumn OrElse Not V.CanEdit(c) Then Return
            V.SetRowCellValue(rowIndex, c, Not ColumnView.ToBool(V.GetRowCellValue(rowIndex, c)))
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Syncing OrElse V Is Nothing OrElse CurrentCell Is Nothing Then Return
            V.FocusedColumn = ColOf(CurrentCell.ColumnIndex)
            V.SetFocus(CurrentCell.RowIndex, False, False)
        End Sub

        Protected Overrides Sub OnCellMouseUp(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseUp(e)
            If V IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                If e.Button = MouseButtons.Left Then ToggleCheck(e.RowIndex, e.ColumnIndex)
                V.RaiseRowCellClick(New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs(e.Button, e.Clicks, e.X, e.Y, e.RowIndex, ColOf(e.ColumnIndex)))
            End If
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If V IsNot Nothing AndAlso e.Button = MouseButtons.Left Then V.SortByClick(ColOf(e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            V?.RaiseClick(e)
            _owner.DoClick(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            V?.RaiseDoubleClick(e)
            _owner.DoDoubleClick(e)
        End Sub

        ' Enter and Escape go to the screen's handlers (the grid does not move on Enter).
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim k = keyData And Keys.KeyCode
            If (k = Keys.Enter OrElse k = Keys.Escape) AndAlso Not IsCurrentCellInEditMode Then
                Dim e As New KeyEventArgs(keyData)
                _owner.DoKeyDown(e)
                If k = Keys.Enter AndAlso Not e.Handled Then _owner.DoKeyPress(New KeyPressEventArgs(ChrW(13)))
                If e.Handled OrElse k = Keys.Enter Then Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            _owner.DoKeyDown(e)
            If Not e.Handled AndAlso e.KeyCode = Keys.Space AndAlso CurrentCell IsNot Nothing Then ToggleCheck(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
            If Not e.Handled AndAlso e.KeyCode <> Keys.Enter Then MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            _owner.DoKeyPress(e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Class

    Public Class ViewOperationEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As BaseView
        Public Sub New(view As BaseView)
            Me.View = view
        End Sub
    End Class

    Public Class ViewRepositoryCollection
        Inherits Collection(Of BaseView)
        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

    Public Class GridLevelNode
        Public Property RelationName As String
        Public Property LevelTemplate As BaseView
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNodeCollection
        Inherits Collection(Of GridLevelNode)
        Public Overloads Function Add(relationName As String, template As BaseView) As GridLevelNode
            Dim n As New GridLevelNode With {.RelationName = relationName, .LevelTemplate = template}
            Add(n)
            Return n
        End Function
        Public Sub AddRange(nodes As GridLevelNode())
            For Each n In nodes : Add(n) : Next
        End Sub
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    ''' <summary>A conditional format: rows whose Column value equals the rule's Value1 get its appearance.</summary>
    Public Class GridFormatRule
        Public Property Name As String
        Public Property Column As GridColumn
        Public Property ApplyToRow As Boolean
        Public Property Rule As DevExpress.XtraEditors.FormatConditionRuleValue

        Friend Function Matches(view As ColumnView, rowHandle As Integer, col As GridColumn) As Boolean
            ' Only rules with the Equal condition can match, while DevExpress also evaluates other
            ' conditions. Values compare by Equals or by equal ToString text, so a cell holding 5
            ' matches a Value1 of "5". With ApplyToRow, every cell of a matching row matches;
            ' otherwise only the cell in Column does.
            If Rule Is Nothing OrElse Column Is Nothing OrElse Rule.Condition <> DevExpress.XtraEditors.FormatCondition.Equal Then Return False
            If Not ApplyToRow AndAlso Column IsNot col Then Return False
            Dim v = view.GetRowCellValue(rowHandle, Column)
            Return Equals(v, Rule.Value1) OrElse (v IsNot Nothing AndAlso Rule.Value1 IsNot Nothing AndAlso v.ToString() = Rule.Value1.ToString())
        End Function
    End Class

    Public Class GridFormatRuleCollection
        Inherits Collection(Of GridFormatRule)
    End Class

    Public Class GridSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String
        Public Property DisplayFormat As String
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits Collection(Of GridSummaryItem)
        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items : Add(i) : Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum FormatCondition
        None
        Equal
    End Enum

    Public Class FormatConditionRuleValue
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property Condition As FormatCondition
        Public Property Value1 As Object
    End Class
End Namespace
