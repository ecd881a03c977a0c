Imports Business

''' <summary>
''' The consultation's period combos, its browsing of the calculated employees (by badge, or by
''' name once Alfabetica is on), the comparison and receipt screens, and the grid's total line.
''' </summary>
Partial Public Class ConsultaCalculoForm

    ' Keeps the chosen calculation type for the caller, as the other calculation screens do.
    Private Sub ConsultaCalculoForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        IDTipoCalculo = Val(Split(Convert.ToString(tipoCalculoComboBox.SelectedValue) & "-", "-")(0))
    End Sub

    ' The period combos rebuild what hangs on them only once the user has clicked them (Click),
    ' not while Load fills and positions them.
    Private Sub periodoComboBox_Click(sender As Object, e As EventArgs) Handles exercicioComboBox.Click, mesComboBox.Click
        Click = 1
    End Sub

    Private Sub exercicioComboBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles exercicioComboBox.SelectedValueChanged
        If Click = 0 Then Exit Sub
        Try
            alimentacompetenciaAtualizada(exercicioComboBox.SelectedValue)
            AlimentaTipocalculo()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mesComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mesComboBox.SelectedIndexChanged
        If Click = 0 Or mesComboBox.SelectedIndex < 0 Then Exit Sub
        AlimentaTipocalculo()
    End Sub

    Private Sub exercicioComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles exercicioComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then mesComboBox.Focus()
    End Sub

    ' Another movement of the period shows the employee's calculation in it.
    Private Sub movimentoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles movimentoComboBox.SelectedIndexChanged
        If codigoTextBox.Text <> "" Then BuscaNome()
    End Sub

    ' TipoCalc of the chosen calculation type, as BuscaNome maps it.
    Private Sub DefineTipoCalc()
        Select Case Val(Mid(tipoCalculoComboBox.Text, 1, 2))
            Case 10, 11, 12, 13, 40 : TipoCalc = "M"
            Case 20, 21, 22 : TipoCalc = "D"
            Case 30, 31 : TipoCalc = "REC"
        End Select
    End Sub

    ' Shows the employee the browse found; at either end nothing changes.
    Private Sub Mostrar(registro As ConsultaCalculo)
        If registro Is Nothing Then Exit Sub
        codigoTextBox.Text = registro.Codigo
        BuscaNome()
    End Sub

    Private Sub alfabericaButton_Click(sender As Object, e As EventArgs) Handles alfabericaButton.Click
        alfabericaButton.Checked = Not alfabericaButton.Checked
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        DefineTipoCalc()
        Mostrar(If(alfabericaButton.Checked, New ConsultaCalculoBusiness().GetFirstAlfabetica(TipoCalc, Ano, Mes), New ConsultaCalculoBusiness().GetFirst(TipoCalc, Ano, Mes)))
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        DefineTipoCalc()
        Mostrar(If(alfabericaButton.Checked, New ConsultaCalculoBusiness().GetlastAlfabetica(TipoCalc, Ano, Mes), New ConsultaCalculoBusiness().Getlast(TipoCalc, Ano, Mes)))
    End Sub

    ' By name the browse steps from the name shown, by badge from the code.
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        DefineTipoCalc()
        Mostrar(If(alfabericaButton.Checked, New ConsultaCalculoBusiness().GetPreviousAlfabetica(descricaoTextBox.Text, TipoCalc, Ano, Mes), New ConsultaCalculoBusiness().GetPrevious(codigoTextBox.Text, TipoCalc, Ano, Mes)))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        DefineTipoCalc()
        Mostrar(If(alfabericaButton.Checked, New ConsultaCalculoBusiness().GetNextAlfabetica(descricaoTextBox.Text, TipoCalc, Ano, Mes), New ConsultaCalculoBusiness().GetNext(codigoTextBox.Text, TipoCalc, Ano, Mes)))
    End Sub

    Private Sub comparaMesesButton_Click(sender As Object, e As EventArgs) Handles comparaMesesButton.Click
        DefineTipoCalc()
        Dim compara As New ComparaMesesForm With {.IdTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2), .TipoCalc = TipoCalc, .CodigoFuncionario = codigoTextBox.Text, .Ano = Ano, .Mes = Mes}
        compara.Show()
    End Sub

    ' The receipt of the calculation consulted.
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        DefineTipoCalc()
        Dim recibo As New ReciboPagamentoForm With {.TipoCalc = TipoCalc, .IDTipoCalculo = Val(Mid(tipoCalculoComboBox.Text, 1, 2)), .CodigoFuncionario = codigoTextBox.Text, .Ano = Ano, .Mes = Mes, .gbtela = Me.Name}
        recibo.ShowDialog()
    End Sub

    ' The item's calculation base: which bases (INSS, RPPS, IRRF, FGTS) it enters.
    Private Sub consultaGridView_DoubleClick(sender As Object, e As EventArgs) Handles consultaGridView.DoubleClick
        Dim linha = TryCast(consultaGridView.GetFocusedRow(), ConsultaCalculo)
        If linha Is Nothing OrElse Val(linha.Item) = 0 Then Exit Sub
        Dim itemBase = itemList.Where(Function(x) x.Codigo = Val(linha.Item)).FirstOrDefault
        If itemBase Is Nothing Then Exit Sub
        MsgBox(linha.Descricao & vbCrLf & "Incide INSS: " & itemBase.IncideINSS & vbCrLf & "Incide RPPS: " & itemBase.IncideRPPS & vbCrLf &
               "Incide IRRF: " & itemBase.IncideIRRF & vbCrLf & "Incide FGTS: " & itemBase.IncideFGTS, MsgBoxStyle.Information, "Base de Cálculo")
    End Sub

    ' The total line stands out in bold.
    Private Sub consultaGridView_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles consultaGridView.RowCellStyle
        If e.RowHandle < 0 Then Exit Sub
        If Convert.ToString(consultaGridView.GetRowCellValue(e.RowHandle, "Descricao")) = "TOTAL" Then e.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
    End Sub

End Class
