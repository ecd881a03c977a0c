''' <summary>
''' Lookup dialog that lists lotação history rows in a DevExpress grid and hands the chosen row's
''' Chapa back through codigo. On load it fetches the list, optionally narrowed to the logged user,
''' and puts the cursor in the grid's auto-filter row so typing filters at once. Enter or
''' double-click stores Chapa and closes the form, while Escape closes it and leaves codigo as it
''' was.
''' </summary>
Public Class PesquisaLotacaoForm
    Public codigo As String
    ' Set by the caller to list only the lotações recorded by the logged user ([Shared].Usuario).
    Public ConsultaLimitada As Boolean

    Private Sub PesquisaLotacaoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim filtro As String = ""
        ' Quotes in the user name are doubled so it stays inside the literal; with
        ' ConsultaLimitada off, the filter stays empty.
        If ConsultaLimitada Then filtro &= " AND AP.USUARIO = '" & Replace(Usuario, "'", "''") & "'"

        Me.lotacaoGridControl.DataSource = New LotacaoHistoricoBusiness().List(filtro)
        Me.lotacaoGridControl.Refresh()
        Me.lotacaoGridView.Focus()
        ' Int32.MinValue + 2 is the DevExpress auto-filter row handle.
        Me.lotacaoGridView.FocusedRowHandle = Int32.MinValue + 2
        Me.lotacaoGridView.FocusedColumn = lotacaoGridView.VisibleColumns(1)
        Me.lotacaoGridView.ShowEditor()
    End Sub
    Private Sub lotacaoGridControl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lotacaoGridControl.DoubleClick
        codigo = Me.lotacaoGridView.GetFocusedRowCellValue("Chapa")
        Me.Close()
    End Sub

    Private Sub lotacaoGridControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lotacaoGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub lotacaoGridControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lotacaoGridControl.KeyPress
        If Asc(e.KeyChar) = 13 Then
            codigo = Me.lotacaoGridView.GetFocusedRowCellValue("Chapa")
            Me.Close()
        End If
    End Sub

    Private Sub lotacaoGridView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles lotacaoGridView.FocusedRowChanged
        ' Only the filter row has no Chapa, so the focused cell is highlighted there and the whole
        ' row elsewhere.
        If Me.lotacaoGridView.GetFocusedRowCellValue("Chapa") = Nothing Then
            lotacaoGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            lotacaoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub

    Private Sub lotacaoGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lotacaoGridView.KeyDown
        ' Pressing Up on the first data row (handle 0) returns focus to the filter row.
        If e.KeyCode = Keys.Up And Me.lotacaoGridView.FocusedRowHandle = 0 Then
            Me.lotacaoGridView.FocusedRowHandle = System.Int32.MinValue + 2
            Me.lotacaoGridView.FocusedColumn = lotacaoGridView.VisibleColumns(0)
            lotacaoGridView.ShowEditor()
        End If
    End Sub

End Class
