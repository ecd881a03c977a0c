Imports Business
Imports Stimulsoft.Report

Partial Public Class SituacaoFeriasForm

    Private Sub SituacaoFeriasForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        ' The periods are listed up to the system date, which the launcher leaves unset.
        If [Shared].Data = Nothing Then Utils.UltimaCompetencia()
        ' Setting index 0 raises situacaoComboBox_SelectedIndexChanged, so the Limite Pagamento
        ' and minimum boxes start in the state that situation needs.
        situacaoComboBox.SelectedIndex = 0
        ' Month and year start at the shared period, and the user can change them before printing.
        mesTextBox.Text = [Shared].Mes
        anoTextBox.Text = [Shared].Ano
        ' The RH group starts enabled only if the box is checked at design time.
        ' RHCheckBox_CheckedChanged keeps the two in step afterwards.
        RHControleGroupBox.Enabled = RHCheckBox.Checked
    End Sub

    Private Sub situacaoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles situacaoComboBox.SelectedIndexChanged
        ' The two Limite Pagamento checkboxes are read only for that situation. They are unchecked
        ' when another situation is chosen, so they start clear on return.
        limitePagamentoGroupBox.Enabled = situacaoComboBox.Text = "Limite Pagamento"
        If Not limitePagamentoGroupBox.Enabled Then
            anterioPeriodoDigitadoCheckBox.Checked = False
            noPeriodoDigitadoCheckBox.Checked = False
        End If
        ' The minimum is passed to ControleFeriasVencidasList only for Vencidas. Clearing it for
        ' other situations keeps an earlier value from being carried over.
        minimoTextBox.Enabled = situacaoComboBox.Text = "Vencidas"
        If Not minimoTextBox.Enabled Then minimoTextBox.Clear()
        ' Pairs with naoMostrarFeriasCheckBox_CheckedChanged. Choosing Pagas Integralmente
        ' unchecks the hide option, and checking the hide option moves away from that situation,
        ' so choosing one undoes the other.
        If naoMostrarFeriasCheckBox.Checked And situacaoComboBox.Text = "Pagas Integralmente" Then naoMostrarFeriasCheckBox.Checked = False
    End Sub

    Private Sub agruparSecaoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles agruparSecaoCheckBox.CheckedChanged
        ' Skipping pages is offered only while grouping by section, and turning grouping off also
        ' unchecks it.
        saltarPaginaCheckBox.Enabled = agruparSecaoCheckBox.Checked
        If Not agruparSecaoCheckBox.Checked Then saltarPaginaCheckBox.Checked = False
    End Sub

    Private Sub RHCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles RHCheckBox.CheckedChanged
        RHControleGroupBox.Enabled = RHCheckBox.Checked
        ' A cleared box turns off the RH filter in imprimirButton_Click, since an empty box
        ' matches every record.
        If Not RHCheckBox.Checked Then rhControleTextBox.Clear()
    End Sub

    ' Fully paid periods have a zero balance, so hiding those leaves that situation empty.
    Private Sub naoMostrarFeriasCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles naoMostrarFeriasCheckBox.CheckedChanged
        If naoMostrarFeriasCheckBox.Checked And situacaoComboBox.Text = "Pagas Integralmente" Then situacaoComboBox.SelectedIndex = 0
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim selecaoForm As New SelecaoForm
        ' The dialog receives this screen's name. The three lists are copied back after it closes,
        ' and a list left Nothing later means no filter on that field.
        selecaoForm.gbtela = Me.Name
        selecaoForm.ShowDialog()
        Me.secoesNaoSelecionadosList = selecaoForm.secoesNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = selecaoForm.fucaoNaoSelecionadosList
        Me.funcionariosNaoSelecionadosList = selecaoForm.funcionariosNaoSelecionadosList
        selecaoForm.Dispose()
    End Sub

    Private Sub dataTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicialTextBox.KeyPress, dataFinalTextBox.KeyPress
        ' The second argument to SoNumeros lists extra allowed characters, so dates may contain
        ' '/'. IsDate checks the whole text when printing.
        If Utils.SoNumeros(Asc(e.KeyChar), "/") = 0 Then e.Handled = True
    End Sub

    Private Sub numeroTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anoTextBox.KeyPress, mesTextBox.KeyPress, periodoTextBox.KeyPress, ultimoPeriodoTextBox.KeyPress, funcaoTextBox.KeyPress, funcionarioInicialTextBox.KeyPress, funcionarioFinalTextBox.KeyPress, secaoInicialTextBox.KeyPress, secaoFinalTextBox.KeyPress, vinculoTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Each code box fills its description box, and imprimirButton_Click treats a code with an
        ' empty description as invalid.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoInicialTextBox.TextChanged
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)
    End Sub

    Private Sub funcaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoTextBox.TextChanged
        ' funcaoTextBox and vinculoTextBox skip the lookup for a blank code and show an empty
        ' description directly.
        descricaoFuncaoTextBox.Text = If(funcaoTextBox.Text = "", "", New FuncaoBusiness().GetSingle(funcaoTextBox.Text))
    End Sub

    Private Sub vinculoTextBox_TextChanged(sender As Object, e As EventArgs) Handles vinculoTextBox.TextChanged
        descricaoVinculoTextBox.Text = If(vinculoTextBox.Text = "", "", New VinculoBusiness().GetDescricao(vinculoTextBox.Text))
    End Sub

    ' Enter on an empty code box opens its search; Enter always moves to the next field.
    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown, funcionarioFinalTextBox.KeyDown, secaoInicialTextBox.KeyDown, secaoFinalTextBox.KeyDown, funcaoTextBox.KeyDown, vinculoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = sender
        ' Of the six boxes, vinculoTextBox has no search dialog, so Enter on it only moves on.
        If caixa.Text = "" Then
            If caixa Is funcionarioInicialTextBox Or caixa Is funcionarioFinalTextBox Then
                ' The employee search receives the shared year and month. Writing the chosen code
                ' into the box raises TextChanged, which fills the description.
                Dim pesquisa As New PesquisaFuncionarioForm With {.Ano = [Shared].Ano, .Mes = [Shared].Mes}
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            ElseIf caixa Is secaoInicialTextBox Or caixa Is secaoFinalTextBox Then
                Dim pesquisa As New PesquisaSecaoForm
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            ElseIf caixa Is funcaoTextBox Then
                Dim pesquisa As New PesquisaFuncaoForm
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        Me.SelectNextControl(caixa, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Lists the vacation periods (ControleFerias) of the chosen employees in the situation chosen,
    ''' as at the end of the month/year typed, and hands them to the report.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Checks run before any data is read and stop at the first failure. Codes must resolve to
        ' a description, typed dates must parse, the month must be 1 to 12 and the year at least
        ' 1900.
        If (funcionarioInicialTextBox.Text <> "" And descricaoInicialTextBox.Text = "") Or (funcionarioFinalTextBox.Text <> "" And descricaoFinalTextBox.Text = "") Then
            MsgBox("Campo Funcionário invalido!", MsgBoxStyle.Information) : funcionarioInicialTextBox.Focus() : Exit Sub
        End If
        If (secaoInicialTextBox.Text <> "" And descricaoSecaoInicialTextBox.Text = "") Or (secaoFinalTextBox.Text <> "" And descricaoSecaoFinalTextBox.Text = "") Then
            MsgBox("Campo Seção invalido!", MsgBoxStyle.Information) : secaoInicialTextBox.Focus() : Exit Sub
        End If
        If (dataInicialTextBox.Text <> "" And Not IsDate(dataInicialTextBox.Text)) Or (dataFinalTextBox.Text <> "" And Not IsDate(dataFinalTextBox.Text)) Then
            MsgBox("Período de Gozo invalido!", MsgBoxStyle.Information) : dataInicialTextBox.Focus() : Exit Sub
        End If
        If Val(mesTextBox.Text) < 1 Or Val(mesTextBox.Text) > 12 Or Val(anoTextBox.Text) < 1900 Then
            MsgBox("Mês/Ano invalido!", MsgBoxStyle.Information) : mesTextBox.Focus() : Exit Sub
        End If
        ' Day 0 of the next month is the last day of the typed month. For example, mes 2 gives
        ' DateSerial(ano, 3, 0), the last day of February, and mes 12 rolls month 13 over to
        ' January of the next year and steps back to December 31.
        Dim referencia As Date = DateSerial(Val(anoTextBox.Text), Val(mesTextBox.Text) + 1, 0)
        Dim lista As List(Of ControleFerias)
        ' Only Vencidas uses the list call that takes the minimum. Both calls pass empty strings
        ' for their first two arguments, and every other filter is applied here in memory.
        If situacaoComboBox.Text = "Vencidas" Then
            lista = New ControleFeriasBusiness().ControleFeriasVencidasList("", "", Val(minimoTextBox.Text))
        Else
            lista = New ControleFeriasBusiness().ControleFeriasList("", "")
        End If
        ' A Nothing list ends the print without a message, unlike an empty filtered list further
        ' down.
        If lista Is Nothing Then Exit Sub
        ' Reads a box as a whole number, so '0042' becomes 42. Val stops at the first character
        ' that cannot be part of a number.
        Dim v As Func(Of TextBox, Long) = Function(t) CLng(Val(t.Text))
        ' Each blank box turns its filter off, and ranges include both ends. A date range keeps
        ' only periods whose GozoInicial is set and falls inside it, and CDate gets only text that
        ' passed IsDate above.
        lista = lista.Where(Function(x) (funcionarioInicialTextBox.Text = "" OrElse x.Codigo >= v(funcionarioInicialTextBox)) AndAlso (funcionarioFinalTextBox.Text = "" OrElse x.Codigo <= v(funcionarioFinalTextBox)) _
            AndAlso (secaoInicialTextBox.Text = "" OrElse x.Secao >= v(secaoInicialTextBox)) AndAlso (secaoFinalTextBox.Text = "" OrElse x.Secao <= v(secaoFinalTextBox)) _
            AndAlso (funcaoTextBox.Text = "" OrElse x.CGFUNCAO = v(funcaoTextBox)) AndAlso (vinculoTextBox.Text = "" OrElse x.VINCRAIS = v(vinculoTextBox)) _
            AndAlso (rhControleTextBox.Text = "" OrElse x.RHControle = v(rhControleTextBox)) AndAlso (localTrabalhoTextBox.Text = "" OrElse x.LocalTrabalho = v(localTrabalhoTextBox)) _
            AndAlso (Not apenasAtivosCheckBox.Checked OrElse x.DTDEMISSAO Is Nothing) AndAlso (Not naoMostrarFeriasCheckBox.Checked OrElse x.Saldo <> 0) _
            AndAlso (dataInicialTextBox.Text = "" OrElse (x.GozoInicial.HasValue AndAlso x.GozoInicial >= CDate(dataInicialTextBox.Text))) _
            AndAlso (dataFinalTextBox.Text = "" OrElse (x.GozoInicial.HasValue AndAlso x.GozoInicial <= CDate(dataFinalTextBox.Text)))).ToList()
        ' Situations as at the reference date: A Vencer while the acquisition runs; Vencidas past it
        ' with nothing taken; Normais past it and still within the payment limit.
        Dim tomado As Func(Of ControleFerias, Boolean) = Function(x) x.Gozo + x.Pecunia > 0
        ' A period counts as expired when its Aquisitivofinal is on or before the reference date.
        ' One without that date is never expired, so it falls under A Vencer.
        Dim vencido As Func(Of ControleFerias, Boolean) = Function(x) x.Aquisitivofinal.HasValue AndAlso x.Aquisitivofinal <= referencia
        ' tomado means any days were taken or sold, so Gozo 10 and Pecunia 0 give 10 > 0. Pagas
        ' Parcialmente and Pagas Integralmente differ only by Saldo, above zero or exactly zero.
        Select Case situacaoComboBox.Text
            Case "Vencidas" : lista = lista.Where(Function(x) vencido(x) AndAlso Not tomado(x) AndAlso x.Saldo > 0).ToList()
            Case "Normais" : lista = lista.Where(Function(x) vencido(x) AndAlso x.Saldo > 0 AndAlso (Not x.LimitePagamento.HasValue OrElse x.LimitePagamento >= referencia)).ToList()
            Case "Pagas Parcialmente" : lista = lista.Where(Function(x) tomado(x) AndAlso x.Saldo > 0).ToList()
            Case "Pagas Integralmente" : lista = lista.Where(Function(x) tomado(x) AndAlso x.Saldo = 0).ToList()
            Case "A Vencer" : lista = lista.Where(Function(x) Not vencido(x)).ToList()
            Case "Limite Pagamento"
                ' Blank dates fall back to the reference date. Checking both boxes joins the two
                ' ranges with OR, and checking neither keeps limits on or before the reference
                ' date. Only periods with a balance and a limit are kept in every case.
                Dim inicio As Date = If(IsDate(dataInicialTextBox.Text), CDate(dataInicialTextBox.Text), referencia)
                Dim fim As Date = If(IsDate(dataFinalTextBox.Text), CDate(dataFinalTextBox.Text), referencia)
                lista = lista.Where(Function(x) x.Saldo > 0 AndAlso x.LimitePagamento.HasValue AndAlso
                    ((anterioPeriodoDigitadoCheckBox.Checked AndAlso x.LimitePagamento < inicio) OrElse (noPeriodoDigitadoCheckBox.Checked AndAlso x.LimitePagamento >= inicio AndAlso x.LimitePagamento <= fim) OrElse
                     (Not anterioPeriodoDigitadoCheckBox.Checked AndAlso Not noPeriodoDigitadoCheckBox.Checked AndAlso x.LimitePagamento <= referencia))).ToList()
        End Select
        ' The saved selection of this screen wins; without one, what the selection dialog handed back.
        Dim selecao = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
        If selecao.Count > 0 Then
            lista = lista.Where(Function(x) selecao.Contains(x.Codigo)).ToList()
        ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
            lista = lista.Where(Function(x) funcionariosNaoSelecionadosList.Contains(x.Codigo)).ToList()
        End If
        ' The section and function lists apply whenever they are set, whether or not a saved
        ' employee selection was used.
        If secoesNaoSelecionadosList IsNot Nothing Then lista = lista.Where(Function(x) secoesNaoSelecionadosList.Contains(x.Secao)).ToList()
        If fucaoNaoSelecionadosList IsNot Nothing Then lista = lista.Where(Function(x) fucaoNaoSelecionadosList.Contains(x.CGFUNCAO)).ToList()
        If Val(ultimoPeriodoTextBox.Text) > 0 Then
            ' Keeps the newest N periods of each employee by AquisitivoInicial. With N = 2, an
            ' employee with three periods loses the oldest.
            lista = lista.GroupBy(Function(x) x.Codigo).SelectMany(Function(g) g.OrderByDescending(Function(x) x.AquisitivoInicial).Take(Val(ultimoPeriodoTextBox.Text))).ToList()
        End If
        ' The message covers every filter above, and nothing is printed when no period remains.
        If lista.Count = 0 Then
            MsgBox("Não existem Registros com as opções selecionadas!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If agruparSecaoCheckBox.Checked Then
            ' Grouping puts Secao first so each section's rows sit together. Within an employee,
            ' periods run from the oldest AquisitivoInicial.
            lista = If(alfabeticaRadioButton.Checked, lista.OrderBy(Function(x) x.Secao).ThenBy(Function(x) x.Nome), lista.OrderBy(Function(x) x.Secao).ThenBy(Function(x) x.Codigo)).ThenBy(Function(x) x.AquisitivoInicial).ToList()
        Else
            lista = If(alfabeticaRadioButton.Checked, lista.OrderBy(Function(x) x.Nome), lista.OrderBy(Function(x) x.Codigo)).ThenBy(Function(x) x.AquisitivoInicial).ToList()
        End If
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_SituacaoFerias.mrt")
        ' The data source names ControleFerias and Firma and the variables usuario and situacao
        ' have to match the template. situacao carries the chosen situation text to the report.
        report.RegData("ControleFerias", lista)
        report.RegData("Firma", New FirmaBusiness().GetFirma())
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("situacao").Value = situacaoComboBox.Text
        report.Compile()
        report.Show()
    End Sub

End Class
