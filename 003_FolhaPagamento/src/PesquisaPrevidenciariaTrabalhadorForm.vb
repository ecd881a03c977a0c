' A lookup dialog that lists the records from PrevidenciariaTrabalhadorBusiness in a grid and
' opens with the cursor in the auto-filter row. Double-click or Enter stores the focused row's
' Codigo in codigo and closes the form, while Escape closes it without setting codigo.
Imports Business
Imports DevExpress.XtraGrid.Views.Base

Public Class PesquisaPrevidenciariaTrabalhadorForm
    ''' <summary>
    ''' Stays Nothing unless a row is picked, so the caller should check it after the dialog closes.
    ''' </summary>
    Public codigo As String

    Private Sub PesquisaPrevidenciariaTrabalhadorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        trabalhadorGridControl.DataSource = New PrevidenciariaTrabalhadorBusiness().List
        trabalhadorGridControl.Refresh()
        trabalhadorGridView.Focus()
        ' Focus goes to the filter row's second visible column with its editor open, so typing
        ' filters at once; this needs at least two visible columns.
        trabalhadorGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        trabalhadorGridView.FocusedColumn = trabalhadorGridView.VisibleColumns(1)
        trabalhadorGridView.ShowEditor()
    End Sub

    Private Sub trabalhadorGridControl_DoubleClick(sender As Object, e As EventArgs) Handles trabalhadorGridControl.DoubleClick
        codigo = trabalhadorGridView.GetFocusedRowCellValue("Codigo")
        Me.Close()
    End Sub

    Private Sub trabalhadorGridControl_KeyDown(sender As Object, e As KeyEventArgs) Handles trabalhadorGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub trabalhadorGridControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles trabalhadorGridControl.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                ' Character code 13 is Enter, which picks the row the same way a double-click
                ' does.
                codigo = trabalhadorGridView.GetFocusedRowCellValue("Codigo")
                Me.Close()
        End Select
    End Sub

    Private Sub trabalhadorGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles trabalhadorGridView.FocusedRowChanged
        ' Only the filter row lacks a Codigo, so the focused cell is highlighted there and not on
        ' data rows.
        If trabalhadorGridView.GetFocusedRowCellValue("Codigo") = Nothing Then
            trabalhadorGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            trabalhadorGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub
    Private Sub trabalhadorGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trabalhadorGridView.KeyDown
        ' Pressing Up on the first data row (handle 0) returns focus to the filter row's first
        ' column and opens its editor.
        If e.KeyCode = Keys.Up And trabalhadorGridView.FocusedRowHandle = 0 Then
            trabalhadorGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
            trabalhadorGridView.FocusedColumn = trabalhadorGridView.VisibleColumns(0)
            trabalhadorGridView.ShowEditor()
        End If
    End Sub

End Class
