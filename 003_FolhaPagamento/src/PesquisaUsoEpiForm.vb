Imports Business

Public Class PesquisaUsoEpiForm
    ''' <summary>
    ''' Tipo (1 employee, 2 secretaria, 3 section, 4 position, 5 workplace) and Codigo narrow the list;
    ''' choosing confirms the whole list, handed back in ListUsoEpi (Nothing when left with Esc).
    ''' </summary>
    Public Tipo As Integer
    Public Codigo As Integer?
    Public ListUsoEpi As List(Of PesquisaUsoEpi)
    Private lista As List(Of PesquisaUsoEpi)

    Private Sub PesquisaUsoEpiForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no type chosen (0) there is nothing to list.
        If Tipo > 0 Then lista = New PesquisaUsoEpiBusiness().Listar(Tipo, Codigo)
        consultaGridControl.DataSource = lista
        consultaGridControl.Refresh()
        consultaGridView.Focus()
        ' Opens on the auto-filter row under the second column, ready to type a search.
        consultaGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        consultaGridView.FocusedColumn = consultaGridView.VisibleColumns(1)
        consultaGridView.ShowEditor()
    End Sub

    ''' <summary>Takes the focused data row (not the filter row) and closes with OK.</summary>
    Private Sub Selecionar()
        If consultaGridView.FocusedRowHandle < 0 Then Exit Sub
        ListUsoEpi = lista
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub consultaGridControl_DoubleClick(sender As Object, e As EventArgs) Handles consultaGridControl.DoubleClick
        Selecionar()
    End Sub

    Private Sub consultaGridControl_KeyDown(sender As Object, e As KeyEventArgs) Handles consultaGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub consultaGridControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles consultaGridControl.KeyPress
        If Asc(e.KeyChar) = 13 Then Selecionar()
    End Sub
End Class
