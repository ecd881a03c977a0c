Imports Business

Partial Public Class ReciboPagamentoForm

    Private Sub ReciboPagamentoForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Dividing by 2 gives a Double, which is converted to Integer for Point; for example, a
        ' 1920-wide working area and an 800-wide form give an X of 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        AlimentaTipocalculo(Ano, Mes) : TipoCalculo()
        ' The competências with parameters, as "MM/yyyy"; both ends start on the screen's own.
        Dim periodos As New List(Of String)
        ' The result is late-bound; if it is Nothing the period lists stay empty. Each row's MES
        ' is zero-padded, so MES 3 and ANO 2024 give "03/2024".
        Dim lista As Object = New ReciboPagamentoBusiness().VerificaPeriodo()
        If lista IsNot Nothing Then
            For Each linha In lista
                periodos.Add(Format(linha.MES, "00") & "/" & linha.ANO)
            Next
        End If
        ' Each combo gets its own ToList copy, because two controls bound to one list in the same
        ' BindingContext share one position, and choosing in one would move the other.
        periodoInicialComboBox.DataSource = periodos.ToList()
        periodoFinalComboBox.DataSource = periodos.ToList()
        periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
        periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano
        ' If(x, "") turns a Nothing result into an empty string.
        TipoRecibo = If(New ReciboPagamentoBusiness().VerificaTipoRecibo(Ano, Mes), "")
        dataAssinaturaTextBox.Text = If(New ReciboPagamentoBusiness().VerificaParametros(Ano, Mes), "")
        mensagemAniversarioTextBox.Text = If(New ReciboPagamentoBusiness().VerificaMensagemAniversario(), "")
        ' Each installed printer is listed through the VB6 compatibility Printers collection, and
        ' the first one is preselected when there is any.
        For Each impressora In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers
            impressoraComboBox.Items.Add(impressora.DeviceName)
        Next
        If impressoraComboBox.Items.Count > 0 Then impressoraComboBox.SelectedIndex = 0
        ' Checking this raises ordemRadioButton_CheckedChanged, which leaves GroupBox10 disabled
        ' because the section order is unchecked.
        numericaOrdemRadioButton.Checked = True
        ' Opened for one employee (the consultation's Imprimir), both ends of the range are his.
        funcionarioInicialTextBox.Text = CodigoFuncionario : funcionarioFinalTextBox.Text = CodigoFuncionario
    End Sub

    Private Sub tipoCalculoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tipoCalculoComboBox.SelectedIndexChanged
        TipoCalculo()
    End Sub

    ' Ordering by section opens its own numeric/alphabetic choice.
    Private Sub ordemRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles alfabeticaOrdemRadioButton.CheckedChanged, numericaOrdemRadioButton.CheckedChanged, secaoRadioButton.CheckedChanged
        GroupBox10.Enabled = secaoRadioButton.Checked
    End Sub

    ' Receipts take the signature date and the payment data; the dot-matrix holerith takes the printer.
    Private Sub tipoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles reciboRadioButton.CheckedChanged, holerithRadioButton.CheckedChanged, arquivoTXTRadioButton.CheckedChanged
        GroupBox1.Enabled = reciboRadioButton.Checked
        GroupBox9.Enabled = holerithRadioButton.Checked
    End Sub

    ' The trainee receipt is a report of its own: no holerith, no pension or department lines.
    Private Sub estagiarioCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles estagiarioCheckBox.CheckedChanged
        If estagiarioCheckBox.Checked Then reciboRadioButton.Checked = True
        holerithRadioButton.Enabled = Not estagiarioCheckBox.Checked
        pensaoCheckBox.Enabled = Not estagiarioCheckBox.Checked
        departamentoCheckBox.Enabled = Not estagiarioCheckBox.Checked
    End Sub

    ''' <summary>
    ''' The dialog is told which screen opened it. The three exclusion lists are copied back after
    ''' it closes, whatever its result, and only then is it disposed.
    ''' </summary>
    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim selecaoForm As New SelecaoForm
        selecaoForm.gbtela = Me.Name
        selecaoForm.ShowDialog()
        Me.secoesNaoSelecionadosList = selecaoForm.secoesNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = selecaoForm.fucaoNaoSelecionadosList
        Me.funcionariosNaoSelecionadosList = selecaoForm.funcionariosNaoSelecionadosList
        selecaoForm.Dispose()
    End Sub

    ''' <summary>
    ''' Dates pass "/" to Utils.SoNumeros as an extra accepted character; a zero result cancels the
    ''' key.
    ''' </summary>
    Private Sub dataTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataAssinaturaTextBox.KeyPress, dataPagamentoTextBox.KeyPress
        Dim ch As Short = Asc(e.KeyChar)
        ch = Utils.SoNumeros(ch, "/")
        If ch = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Code boxes pass an empty extra set, so only what Utils.SoNumeros accepts by itself gets
    ''' through.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress, funcionarioFinalTextBox.KeyPress, secaoInicialTextBox.KeyPress, secaoFinalTextBox.KeyPress
        Dim ch As Short = Asc(e.KeyChar)
        ch = Utils.SoNumeros(ch, "")
        If ch = 0 Then e.Handled = True
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' The name is looked up again on every text change, so each keystroke makes one business
        ' call.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoInicialTextBox.TextChanged
        ' As with employees, the section description is refreshed on every change of the code.
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)
    End Sub

    ' Enter on an empty box opens the search; Enter always moves on.
    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown, funcionarioFinalTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' One handler serves both boxes, so sender decides which box is filled and where focus
        ' goes next.
        Dim caixa As TextBox = sender
        If caixa.Text = "" Then
            ' The search is limited to the form's current TipoCalc, Ano and Mes.
            Dim pesquisa As New PesquisaFuncionarioForm With {.TipoCalc = Me.TipoCalc, .Ano = Me.Ano, .Mes = Me.Mes}
            pesquisa.ShowDialog()
            ' Filling the box raises TextChanged, which loads the chosen employee's name.
            caixa.Text = pesquisa.Codigo
            pesquisa.Dispose()
        End If
        ' Focus runs from the initial to the final employee box, and from the final box to the
        ' initial section box.
        If caixa Is funcionarioInicialTextBox Then funcionarioFinalTextBox.Focus() Else secaoInicialTextBox.Focus()
    End Sub

    Private Sub secaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoInicialTextBox.KeyDown, secaoFinalTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = sender
        If caixa.Text = "" Then
            Dim pesquisa As New PesquisaSecaoForm
            pesquisa.ShowDialog()
            caixa.Text = pesquisa.Codigo
            pesquisa.Dispose()
        End If
        If caixa Is secaoInicialTextBox Then
            secaoFinalTextBox.Focus()
        Else
            ' After the final section box, focus returns to the toolbar with the print button
            ' selected, as when the form is first shown.
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

End Class
