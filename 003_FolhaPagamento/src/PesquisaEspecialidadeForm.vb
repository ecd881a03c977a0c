' Shows the rows from EspecialidadeBusiness.List in a grid so the user can pick one, returning the
' choice through the public funcao and especialidade fields. Double-click or Enter copies the
' focused row's Funcao and Especialidade values into those fields and closes the form. Escape
' closes without setting them, so the caller should read the fields only after the form closes.
Imports Business

Public Class PesquisaEspecialidadeForm
    Public funcao As String
    Public especialidade As String

    Private Sub PesquisaEspecialidadeForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        especialidadeGridControl.DataSource = New Business.EspecialidadeBusiness().List()
        especialidadeGridControl.Refresh()

        especialidadeGridView.Focus()
        ' Focus starts on the auto-filter row with its editor open, so typing filters the list at
        ' once; index 1 requires at least two visible columns.
        especialidadeGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        especialidadeGridView.FocusedColumn = especialidadeGridView.VisibleColumns(1)

        especialidadeGridView.ShowEditor()
    End Sub


    Private Sub especialidadeGridControl_DoubleClick(sender As Object, e As System.EventArgs) Handles especialidadeGridControl.DoubleClick
        Me.funcao = especialidadeGridView.GetFocusedRowCellValue("Funcao")
        Me.especialidade = especialidadeGridView.GetFocusedRowCellValue("Especialidade")

        Me.Close()
    End Sub

    Private Sub especialidadeGridControl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles especialidadeGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub especialidadeGridControl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles especialidadeGridControl.KeyPress
        ' Character 13 is the carriage return sent by Enter.
        If Asc(e.KeyChar) = 13 Then
            Me.funcao = especialidadeGridView.GetFocusedRowCellValue("Funcao")
            Me.especialidade = especialidadeGridView.GetFocusedRowCellValue("Especialidade")
            Me.Close()
        End If
    End Sub

    Private Sub especialidadeGridView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles especialidadeGridView.FocusedRowChanged
        ' The filter row has no Funcao or Especialidade value, so the focused-cell highlight shows
        ' only while that row or another row missing a value is focused.
        If especialidadeGridView.GetFocusedRowCellValue("Funcao") = Nothing Or especialidadeGridView.GetFocusedRowCellValue("Especialidade") = Nothing Then
            Me.especialidadeGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            Me.especialidadeGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub

    Private Sub especialidadeGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles especialidadeGridView.KeyDown
        ' Pressing Up on the first data row (handle 0) moves focus back to the filter row and
        ' reopens its editor, the same state Load sets up.
        If e.KeyCode = Keys.Up And especialidadeGridView.FocusedRowHandle = 0 Then
            especialidadeGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
            especialidadeGridView.FocusedColumn = especialidadeGridView.VisibleColumns(1)

            especialidadeGridView.ShowEditor()
        End If
    End Sub
End Class
