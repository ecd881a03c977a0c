' Lets the user pick a CNAE from a grid. On load the grid is filled from CNAEBusiness.List and
' focus goes into a cell editor. Double-click or Enter copies the focused row's CodigoCNAE into
' the public codigo field and closes the form, while Escape closes without touching it, so callers
' read codigo after the form closes.
Imports Business
Public Class PesquisaCNAEForm
    Public codigo As String

    Private Sub PesquisaCNAEForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim list As List(Of CNAE) = (New CNAEBusiness()).List()
        consultaGridControl.DataSource = list
        consultaGridControl.Refresh()

        consultaGridView.Focus()
        consultaGridView.FocusedRowHandle = -2147483646
        ' Needs at least two visible columns, or VisibleColumns(1) throws.
        consultaGridView.FocusedColumn = consultaGridView.VisibleColumns(1)
        consultaGridView.ShowEditor()
    End Sub

    Private Sub consultaGridControl_DoubleClick(sender As Object, e As EventArgs) Handles consultaGridControl.DoubleClick
        codigo = consultaGridView.GetFocusedRowCellValue("CodigoCNAE")
        Me.Close()
    End Sub

    Private Sub consultaGridControl_KeyDown(sender As Object, e As KeyEventArgs) Handles consultaGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub consultaGridControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles consultaGridControl.KeyPress
        ' Character 13 is the carriage return that Enter produces.
        If Asc(e.KeyChar) = 13 Then
            codigo = consultaGridView.GetFocusedRowCellValue("CodigoCNAE")
            Me.Close()
        End If
    End Sub

    Private Sub consultaGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles consultaGridView.FocusedRowChanged
        ' Rows without a CodigoCNAE value show the focused cell highlight, and data rows hide it.
        If consultaGridView.GetFocusedRowCellValue("CodigoCNAE") = Nothing Then
            consultaGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            consultaGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub

    Private Sub consultaGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles consultaGridView.KeyDown
        ' Up on the first data row (handle 0) returns focus to the handle set at load, now in the
        ' first column.
        If e.KeyCode = Keys.Up And consultaGridView.FocusedRowHandle = 0 Then
            consultaGridView.FocusedRowHandle = -2147483646
            consultaGridView.FocusedColumn = consultaGridView.VisibleColumns(0)
            consultaGridView.ShowEditor()

        End If
    End Sub
End Class
