Imports Business

''' <summary>
''' Pick-list dialog whose result, on OK, is the chosen row's "Id" value, held in codigo.
''' </summary>
Public Class PesquisaContasEntidadeForm
    ''' <summary>
    ''' Despite its name, this is filled from the "Id" column, not from a "Codigo" column.
    ''' </summary>
    Public codigo As String

    Private Sub PesquisaContasEntidadeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        consultaGridControl.DataSource = New ContasEntidadeBusiness().List()
        consultaGridControl.Refresh()
        consultaGridView.Focus()
        ' Opens on the auto-filter row under the second column, ready to type a search.
        consultaGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        consultaGridView.FocusedColumn = consultaGridView.VisibleColumns(1)
        ' Runs after the focused row and column are set, so the editor opens on the filter cell of
        ' the second column.
        consultaGridView.ShowEditor()
    End Sub

    ''' <summary>Takes the focused data row (not the filter row) and closes with OK.</summary>
    Private Sub Selecionar()
        If consultaGridView.FocusedRowHandle < 0 Then Exit Sub
        ' GetFocusedRowCellValue returns Object, and assigning it to the String field relies on
        ' implicit conversion.
        codigo = consultaGridView.GetFocusedRowCellValue("Id")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub consultaGridControl_DoubleClick(sender As Object, e As EventArgs) Handles consultaGridControl.DoubleClick
        Selecionar()
    End Sub

    Private Sub consultaGridControl_KeyDown(sender As Object, e As KeyEventArgs) Handles consultaGridControl.KeyDown
        ' Escape leaves codigo untouched and DialogResult unset, which a form shown with
        ' ShowDialog reports as Cancel.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub consultaGridControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles consultaGridControl.KeyPress
        If Asc(e.KeyChar) = 13 Then Selecionar()
    End Sub
End Class
