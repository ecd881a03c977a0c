Imports Business

Public Class PesquisaItemForm
    ''' <summary>gbtela "CalculoForm" lists the advance items, "IntegracaoConsigNet" the discount items.</summary>
    Public gbtela As String
    Public Codigo As String

    Private Sub PesquisaItemForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If gbtela = "CalculoForm" Or gbtela = "IntegracaoConsigNet" Then
            colDescricao.FieldName = "CodigoDescricao"
            If gbtela = "CalculoForm" Then
                consultaGridControl.DataSource = New ItemBusiness().ListItemAdiantamento()
            Else
                consultaGridControl.DataSource = New ItemBusiness().ListItemDesconto()
            End If
        Else
            consultaGridControl.DataSource = New ItemBusiness().List()
        End If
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
        Codigo = consultaGridView.GetFocusedRowCellValue("Codigo")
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
