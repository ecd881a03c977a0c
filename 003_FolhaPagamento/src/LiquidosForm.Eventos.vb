Imports Business

''' <summary>
''' The net-pay report: Imprimir builds the filter from the screen, gathers the nets through Gera
''' and hands them to the report; the options choose what the report shows.
''' </summary>
Partial Public Class LiquidosForm

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Gera builds its calculation-type filter from the checked items, so at least one must be
        ' checked before anything else runs.
        If tipoCalculoCheckedListBoxControl.CheckedItems.Count = 0 Then
            MsgBox("Selecione ao menos um tipo de cálculo!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Each pair of bounds must be both filled or both empty. Each comparison is True only when
        ' exactly one side is blank, so an employee range starting at 5 with no end is refused.
        If (funcionarioInicialTextBox.Text = "") <> (funcionarioFinalTextBox.Text = "") Or (secaoInicialTextBox.Text = "") <> (secaoFinalTextBox.Text = "") Or (agenciaInicialTextBox.Text = "") <> (agenciaFinalTextBox.Text = "") Then
            MsgBox("Escolha um intervalo válido.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Sql is a form field and is reset on each click. Each filled filter adds an " AND"
        ' clause, and Val turns the typed text into a number: "12a" gives 12.
        Sql = ""
        If vinculoTextBox.Text <> "" Then Sql &= " AND A7.VINCRAIS = " & Val(vinculoTextBox.Text)
        ' Only the initial box is tested, because the check above already makes sure the final one
        ' is filled too. For example, 100 to 200 gives " AND A12.CHAPA >= 100 AND A12.CHAPA <=
        ' 200".
        If funcionarioInicialTextBox.Text <> "" Then Sql &= " AND A12.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & " AND A12.CHAPA <= " & Val(funcionarioFinalTextBox.Text)
        If secaoInicialTextBox.Text <> "" Then Sql &= " AND A7.SECAO >= " & Val(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & Val(secaoFinalTextBox.Text)
        If agenciaInicialTextBox.Text <> "" Then Sql &= " AND A7.BCOPAGTO >= " & Val(agenciaInicialTextBox.Text) & " AND A7.BCOPAGTO <= " & Val(agenciaFinalTextBox.Text)

        ' The form stays disabled while Gera runs. Gera's own early exits re-enable it, and the
        ' lines after the call restore it on a normal return.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Gera returns Nothing after any stop or error it has already reported, so the click then
        ' ends without a further message.
        Dim lista As List(Of Liquidos) = TryCast(Gera(Sql), List(Of Liquidos))
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        If lista Is Nothing Then Exit Sub
        ' Court-ordered pensions alone, or with the employees; otherwise the employees alone.
        If pensaoJudicialCheckBox.Checked Then
            lista = lista.Where(Function(x) x.PensaoJudicial = "S").ToList
        ElseIf Not pensaoJudFuncCheckBox.Checked Then
            lista = lista.Where(Function(x) x.PensaoJudicial <> "S").ToList
        End If
        ' This is tested after the pension filter, so a run whose rows are all filtered out still
        ' reports that nothing was found.
        If lista.Count = 0 Then
            MsgBox("Nenhum registro encontrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If alfabeticaRadioButton.Checked Then
            lista = lista.OrderBy(Function(x) x.Nome).ToList
        Else
            lista = lista.OrderBy(Function(x) x.Codigo).ToList
        End If

        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Liquidos.mrt")
        ' The template's own connections are cleared, leaving only the Firma and Liquidos data
        ' registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("MostrarCPF").Value = mostrarCPFCheckBox.Checked
        report.Dictionary.Variables("DataNascimento").Value = dataNascimentoCheckBox.Checked
        report.Dictionary.Variables("LocalAssinatura").Value = localAssinaturaCheckBox.Checked
        ' An empty string tells the report not to group. The same holds for Quebra and its page
        ' break.
        report.Dictionary.Variables("Agrupamento").Value = If(convenioSecaoRadioButton.Checked, "Convênio/Seção", If(convenioRadioButton.Checked, "Convênio", ""))
        report.Dictionary.Variables("Quebra").Value = If(secaoRadioButton.Checked, "Seção", If(agenciaRadioButton.Checked, "Agência", ""))
        report.Dictionary.Variables("Percentual").Value = percentualTextBox.Text
        report.Dictionary.Variables("ValorPagar").Value = valorPagarTextBox.Text
        report.RegData("Firma", (New FirmaBusiness).GetFirma())
        report.RegData("Liquidos", lista)
        ' The variables and data must be set before Compile, and Compile must come before Show.
        report.Compile()
        report.Show()
    End Sub

    Private Sub Opcoes_CheckedChanged(sender As Object, e As EventArgs) Handles pensaoJudicialCheckBox.CheckedChanged, pensaoJudFuncCheckBox.CheckedChanged, mostrarCPFCheckBox.CheckedChanged, dataNascimentoCheckBox.CheckedChanged, localAssinaturaCheckBox.CheckedChanged
        ' Only checking a box clears its partners. Clearing a partner raises this handler again,
        ' and it stops here because that box is now unchecked.
        If Not CType(sender, CheckBox).Checked Then Exit Sub
        ' The pension options exclude each other; so do the two columns the report has room for
        ' beside the name, and the signature line takes the place of both.
        Dim pares As CheckBox()() = {New CheckBox() {pensaoJudicialCheckBox, pensaoJudFuncCheckBox}, New CheckBox() {mostrarCPFCheckBox, localAssinaturaCheckBox}, New CheckBox() {dataNascimentoCheckBox, localAssinaturaCheckBox}}
        For Each par In pares
            ' localAssinaturaCheckBox is in two pairs, so checking it clears both the CPF and the
            ' birth date options.
            If par(0) Is sender Then par(1).Checked = False
            If par(1) Is sender Then par(0).Checked = False
        Next
    End Sub

    Private Sub Valores_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles percentualTextBox.Validating, valorPagarTextBox.Validating
        Dim caixa As TextBox = CType(sender, TextBox)
        ' OrElse makes sure CDec only runs on numeric text. The percentage must be between 0 and
        ' 100, so "150" is refused, while the value to pay only has to be non-negative.
        If Not IsNumeric(caixa.Text) OrElse CDec(caixa.Text) < 0 OrElse (caixa Is percentualTextBox AndAlso CDec(caixa.Text) > 100) Then
            MsgBox("Valor inválido!", MsgBoxStyle.Information)
            ' Cancelling keeps focus in the box until a valid value is entered.
            e.Cancel = True
            Exit Sub
        End If
        caixa.Text = FormatDecimal(caixa.Text, 2)
    End Sub

End Class
