' Handles the lotação grid's events: a cell click copies the focused row's ID, function code,
' record type and dates into form fields, then calls limpar and Ler(ID); row styling colours rows
' by record type.
Imports DevExpress.XtraEditors
Imports Business
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    Private Sub lotacaoGridView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles lotacaoGridView.RowCellClick

        ID = lotacaoGridView.GetFocusedRowCellValue("ID")

        ' A zero ID stops here, leaving the other fields unchanged.
        If ID = 0 Then Exit Sub

        Dim FUN As String() = Split(lotacaoGridView.GetFocusedRowCellValue("Funcao"), "-")

        ' CODFUN takes the text before the first "-" when it is numeric; otherwise it is set to 0.
        If IsNumeric(FUN(0)) Then
            CODFUN = CInt(FUN(0))
        Else
            CODFUN = 0
        End If

        ' Only the first character is kept, so "1 - Lotação" gives "1".
        TPREGISTRO = Mid(lotacaoGridView.GetFocusedRowCellValue("TipoRegistro"), 1, 1)

        DtExercicio = lotacaoGridView.GetFocusedRowCellValue("DataExercicio")
        DtLotacao = lotacaoGridView.GetFocusedRowCellValue("DataLotacao")

        limpar()
        Ler(ID)

    End Sub

    Private Sub lotacaoGridView_RowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs) Handles lotacaoGridView.RowStyle

        Dim View As GridView = sender

        ' Negative handles are not data rows, so they keep default styling.
        If e.RowHandle < 0 Then Exit Sub

        Dim category As String = View.GetRowCellDisplayText(e.RowHandle, View.Columns("TipoRegistro"))

        ' Matches the whole display text exactly; HighPriority lets this colour override other row
        ' appearances.
        If category = "1 - Lotação" Then
            e.Appearance.BackColor = Color.LightSalmon
            e.HighPriority = True
        End If

        If category = "2 - Histórico" Then
            e.Appearance.BackColor = Color.LightSkyBlue
            e.HighPriority = True
        End If

    End Sub
End Class
