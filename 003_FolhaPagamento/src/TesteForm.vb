Imports Business

''' <summary>
''' The employees of the period (all but those with ATIVID 1) and their dependents: the dependents
''' of the selected employee, or those of every employee.
''' </summary>
Public Class TesteForm

    Private Sub TesteForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' A null result becomes an empty list, so the grid is always bound to a list.
        Dim funcionarios As List(Of FuncionarioDepend) = (New TesteBusiness).GetLast
        funcionariosDataGridView.DataSource = If(funcionarios, New List(Of FuncionarioDepend))
        CarregarDependentes()
    End Sub

    Private Sub CarregarDependentes()
        Dim dependentes As List(Of DetalheDepend)
        ' Three cases: the checkbox shows every dependent; otherwise the dependents of the current
        ' employee row are shown; with no current row the grid is empty.
        If todosCheckBox.Checked Then
            dependentes = (New TesteBusiness).ListDependente
        ElseIf funcionariosDataGridView.CurrentRow IsNot Nothing Then
            dependentes = (New TesteBusiness).List(CType(funcionariosDataGridView.CurrentRow.DataBoundItem, FuncionarioDepend).CODIGO)
        Else
            dependentes = Nothing
        End If
        dependentesDataGridView.DataSource = If(dependentes, New List(Of DetalheDepend))
        ' The counts come from the grids' row counts after binding, so they match what is
        ' displayed.
        situacaoLabel.Text = funcionariosDataGridView.RowCount & " funcionário(s), " & dependentesDataGridView.RowCount & " dependente(s)"
    End Sub

    Private Sub funcionariosDataGridView_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionariosDataGridView.CurrentCellChanged
        ' While all dependents are shown, moving between employees does not reload.
        If Not todosCheckBox.Checked Then CarregarDependentes()
    End Sub

    Private Sub todosCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles todosCheckBox.CheckedChanged
        CarregarDependentes()
    End Sub

    ''' <summary>
    ''' Returns True when any TesteForm is already open.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TesteForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
