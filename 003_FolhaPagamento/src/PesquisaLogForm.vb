' Lists the log entries for a year and month in a grid and returns the Chapa of the row the user
' picks through codigo. Double-click or Enter sets codigo and closes the form; Escape closes it
' without setting codigo.
Imports DevExpress.XtraGrid.Views.Base

Public Class PesquisaLogForm

    ''' <summary>
    ''' Ano and Mes must be set before Load, which passes them to List.
    ''' </summary>
    Public codigo, Mes, Ano As String
    Private Sub PesquisaLogForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim logBusiness As New Business.LogBusiness
        logGridControl.DataSource = logBusiness.List(Ano, Mes)
        logGridControl.Refresh()
        logGridView.Focus()
        ' Focuses this special row handle rather than a data row, and opens its editor on the
        ' second visible column so that typing starts there.
        logGridView.FocusedRowHandle = -2147483646
        logGridView.FocusedColumn = logGridView.VisibleColumns(1)
        logGridView.ShowEditor()
    End Sub

    Private Sub logGridControl_DoubleClick(sender As System.Object, e As System.EventArgs) Handles logGridControl.DoubleClick
        codigo = logGridView.GetFocusedRowCellValue("Chapa")
        Me.Close()
    End Sub

    Private Sub logGridControl_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles logGridControl.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub logGridControl_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles logGridControl.KeyPress
        If Asc(e.KeyChar) = 13 Then ' Se o usuário digitar "Enter".
            codigo = logGridView.GetFocusedRowCellValue("Chapa")
            Me.Close()
        End If
    End Sub

    Private Sub logGridView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles logGridView.FocusedRowChanged
        ' A row with no Chapa value shows the focused-cell highlight; a row that has one turns the
        ' highlight off.
        If logGridView.GetFocusedRowCellValue("Chapa") = Nothing Then
            logGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            logGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub

    Private Sub logGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles logGridView.KeyDown
        ' Pressing Up on the first data row returns focus to the row handle that Load uses,
        ' editing its first visible column this time.
        If e.KeyCode = Keys.Up And logGridView.FocusedRowHandle = 0 Then
            logGridView.FocusedRowHandle = -2147483646
            logGridView.FocusedColumn = logGridView.VisibleColumns(0)
            logGridView.ShowEditor()
        End If
    End Sub

End Class
