Imports Business

Public Class PesquisaFuncionarioForm
    ''' <summary>
    ''' TipoCalc lists the employees with a calculation of that type in Ano/Mes (movement Movto, or the
    ''' current one); gbtela picks the screen's selection list; otherwise every employee of the period.
    ''' </summary>
    Public codigo, Ano, Mes, TipoCalc, Movto, gbtela As String

    Private Sub PesquisaFuncionarioForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Trim(TipoCalc) <> "" Then
            If Trim(Ano) = "" Then Ano = [Shared].Ano
            If Trim(Mes) = "" Then Mes = [Shared].Mes
            ' The calculation list reads the movement from [Shared], so Movto stands in for it while it loads.
            Dim movimentoAtual As Integer = [Shared].Movimento
            If Trim(Movto) <> "" Then [Shared].Movimento = Val(Movto)
            Try
                consultaGridControl.DataSource = New ConsultaCalculoBusiness().ListTipoCalculo(Ano, Mes, TipoCalc)
            Finally
                [Shared].Movimento = movimentoAtual
            End Try
        ElseIf Trim(gbtela) <> "" Then
            consultaGridControl.DataSource = New FuncionarioBusiness().ListFuncionarioSelecao(gbtela)
        Else
            consultaGridControl.DataSource = New FuncionarioBusiness().List(True)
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
        codigo = consultaGridView.GetFocusedRowCellValue("Codigo")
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
