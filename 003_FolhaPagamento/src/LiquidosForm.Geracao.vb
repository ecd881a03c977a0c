' Builds the net-pay rows for the bank payment files. Gera turns the checked calculation types and
' the optional movement filter into SQL fragments. It asks FichaFinanceiraBusiness which
' calculation and movement pairs exist in the current year. For each pair it loads the employees,
' narrows them through SelecaoFuncionarios and SelecaoSecoes, and loads each employee's periods.
' Each period becomes a Liquidos carrying section, percentage-scaled net total, bank, account and
' agreement data, gathered in liquidoList and then liquidoListTotal. The form fields ContarTodos,
' liquido, liquidoList, liquidoListTotal and convenio are shared state that each call overwrites.
' A missing section or bank, or an account the user chooses to correct, stops the run with a
' message.
Imports Business
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class LiquidosForm
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Sql is only passed on to the VerificaTodosFuncionario queries. On success Gera returns
   ''' liquidoListTotal. An Exit Function at a validation stop leaves Gera unassigned, so the caller
   ''' gets Nothing, as it does from the Catch block.
   ''' </summary>
   Function Gera(ByVal Sql) As Object
        ' verificarContas starts as Nothing, which VB string comparison treats as "". So account
        ' checks run until the user answers No at the prompt, which sets it to "N" for the rest of
        ' this call.
        Dim verificarContas As String
        Try
            Dim SqlCalculo As String = ""
            Dim SqlMov As String = ""
            ' These three lists are form fields; clearing them makes each call start from empty
            ' results.
            ContarTodos.Clear()
            liquidoList.Clear()
            liquidoListTotal.Clear()
            Application.DoEvents()
            ' Obtém os tipos dos cálculos selecionados
            For Each item In tipoCalculoCheckedListBoxControl.CheckedItems
                ' Only the text before the first "-" is used as the calculation id; an item
                ' "10-Folha" gives y(0) = "10".
                Dim y() As String = Split(item.ToString, "-")

                ' Terms are joined with OR: checking "10-..." and "20-..." yields " IdTipoCalculo
                ' = 10 OR IdTipoCalculo = 20". With nothing checked the filter stays "".
                If SqlCalculo = "" Then
                    SqlCalculo = " IdTipoCalculo = " & y(0) & ""
                Else
                    SqlCalculo = SqlCalculo & " OR IdTipoCalculo = " & y(0) & ""
                End If
            Next
            ' When checked, only the current movement Business.Shared.Movimento is kept; otherwise
            ' SqlMov is empty and every movement of the year is eligible.
            If movimentoCheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                SqlMov = " AND Movto = " & Business.Shared.Movimento
            Else
                SqlMov = ""
            End If
            ' Carrega os funcionário de acordo com a seleção dos cálculos (Movimento e TipoCalculo)
            Dim FichasFinanceiras As Object = (New FichaFinanceiraBusiness).VerificaMovimento(SqlCalculo, Business.Shared.Ano, Business.Shared.Ano, SqlMov)
            ' Each ficha is one calculation type with its movement, and ContarTodos is replaced by
            ' the query for its group. Ids 10, 11, 12 and 40 share the monthly queries, 20 to 22
            ' the 13th-salary ones, and 30 and 31 the rescission ones. The same grouping is
            ' repeated for periods and for totals below.
            For Each fichas In FichasFinanceiras
                funcionariosSelecionados = Nothing
                Dim IdTipoCalculo As Integer = fichas.IDTipoCalculo
                ' Grava os funcionários de acordo com o calculo e movimento selecionado - FOLHA,13 E RESCISÃO
                If fichas.IDTipoCalculo = 10 _
                  Or fichas.IDTipoCalculo = 11 _
                  Or fichas.IDTipoCalculo = 12 _
                  Or fichas.IDTipoCalculo = 40 Then
                    ContarTodos = (New LiquidosBusiness).VerificaTodosFuncionario(Sql, fichas.Movto, fichas.IDTipoCalculo)
                End If
                If fichas.IDTipoCalculo = 20 _
                   Or fichas.IDTipoCalculo = 21 _
                   Or fichas.IDTipoCalculo = 22 Then
                    ContarTodos = (New LiquidosBusiness).VerificaTodosFuncionario_13(Sql, fichas.Movto, fichas.IDTipoCalculo)
                End If
                If fichas.IDTipoCalculo = 30 _
                   Or fichas.IDTipoCalculo = 31 Then
                    ContarTodos = (New LiquidosBusiness).VerificaTodosFuncionario_REC(Sql, fichas.Movto, fichas.IDTipoCalculo)
                End If
                ' Both filters rebuild ContarTodos from its current contents, so they must run
                ' after it is loaded for this ficha and before the employee loop.
                SelecaoFuncionarios()
                SelecaoSecoes()
                ' lista starts empty, so for an id outside the three groups nothing is added for
                ' the employee.
                For Each item In ContarTodos
                    Application.DoEvents()
                    Dim lista As New List(Of Liquidos)()
                    If fichas.IDTipoCalculo = 10 _
                       Or fichas.IDTipoCalculo = 11 _
                       Or fichas.IDTipoCalculo = 12 _
                       Or fichas.IDTipoCalculo = 40 Then
                        lista = (New LiquidosBusiness).VerificaFuncionario(item.Codigo, fichas.Movto, fichas.IDTipoCalculo)
                    End If
                    If fichas.IDTipoCalculo = 20 _
                       Or fichas.IDTipoCalculo = 21 _
                       Or fichas.IDTipoCalculo = 22 Then
                        lista = (New LiquidosBusiness).VerificaFuncionario_13(item.Codigo, fichas.Movto, fichas.IDTipoCalculo)
                    End If
                    If fichas.IDTipoCalculo = 30 _
                       Or fichas.IDTipoCalculo = 31 Then
                        lista = (New LiquidosBusiness).VerificaFuncionario_REC(item.Codigo, fichas.Movto, fichas.IDTipoCalculo)
                    End If
                    If lista.Count > 0 Then
                        Application.DoEvents()
                        Dim i As Integer = 1
                        ' liquido is a form-level Liquidos filled field by field. It is added to
                        ' liquidoList and then replaced by a new instance, so each added row is a
                        ' separate object.
                        For Each periodo In lista
                            ' Carrega o id do tipo de cálculo selecionado
                            liquido.IDTipoCalculo = periodo.IDTipoCalculo
                            ' The description follows the period's own IDTipoCalculo, while the
                            ' total below follows the ficha's.
                            If periodo.IDTipoCalculo = 10 Then
                                liquido.DescricaoTipocalculo = "Líquido Folha Mensal"
                            ElseIf periodo.IDTipoCalculo = 11 Then
                                liquido.DescricaoTipocalculo = "Líquido Folha Mensal - Adiantamento"
                            ElseIf periodo.IDTipoCalculo = 12 Then
                                liquido.DescricaoTipocalculo = "Líquido Folha Mensal - Complementar"
                            ElseIf periodo.IDTipoCalculo = 20 Then
                                liquido.DescricaoTipocalculo = "Líquido 13º Salário - Adiantamento"
                            ElseIf periodo.IDTipoCalculo = 21 Then
                                liquido.DescricaoTipocalculo = "Líquido 13º Salário - Fechamento"
                            ElseIf periodo.IDTipoCalculo = 22 Then
                                liquido.DescricaoTipocalculo = "Líquido 13º Salário - Complementar"
                            ElseIf periodo.IDTipoCalculo = 30 Then
                                liquido.DescricaoTipocalculo = "Líquido Rescisão"
                            ElseIf periodo.IDTipoCalculo = 31 Then
                                liquido.DescricaoTipocalculo = "Líquido Rescisão - Complementar"
                            ElseIf periodo.IDTipoCalculo = 40 Then
                                liquido.DescricaoTipocalculo = "Líquido Férias"
                            End If
                            ' Carrega informações do Funcionário
                            liquido.Codigo = periodo.Codigo
                            liquido.Digito = periodo.Digito
                            liquido.Nome = periodo.Nome
                            liquido.CPF = periodo.CPF
                            liquido.Ano = periodo.Ano
                            liquido.DataNascimento = periodo.DataNascimento
                            liquido.SECAO = periodo.SECAO
                            ' The section is looked up by the period's section, year and month;
                            ' its Convenio is also used below when agreements come from the
                            ' section.
                            Dim secao As Object = (New SecaoBusiness).GetSecaoConvenio(periodo.SECAO, periodo.Ano, periodo.Mes)
                            ' A missing section stops the whole generation with Gera as Nothing,
                            ' so rows already built are not returned.
                            If secao Is Nothing Then
                                MsgBox("A seção (" & periodo.SECAO & ") cadastrada para o funcionário " & periodo.Codigo & "-" & periodo.Mes & " - " & periodo.Nome & " não existe!", MsgBoxStyle.Information)
                                Exit Function
                            End If
                            liquido.DescricaoSecao = Trim(secao.DESCRICAO)
                            If fichas.IDTipoCalculo = 10 _
                               Or fichas.IDTipoCalculo = 11 _
                               Or fichas.IDTipoCalculo = 12 _
                               Or fichas.IDTipoCalculo = 40 Then
                                Dim VencimentoMensal As Decimal = (New LiquidosBusiness).VencimentoMensal(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                ' Amounts are scaled by the percentage typed in percentualTextBox,
                                ' converted implicitly from its text; blank or non-numeric text
                                ' throws and ends in the Catch block. Example: vencimento 2500 and
                                ' desconto 500 at 30 give 750 and 150, so Total is 600 formatted
                                ' with "#,###.00".
                                VencimentoMensal = VencimentoMensal * percentualTextBox.Text / 100
                                Dim DescontoMensal As Decimal = (New LiquidosBusiness).DescontoMensal(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                DescontoMensal = DescontoMensal * percentualTextBox.Text / 100
                                liquido.Total = 0
                                liquido.Total = Format(IIf(IsNothing(VencimentoMensal), 0, VencimentoMensal) - IIf(IsNothing(DescontoMensal), 0, DescontoMensal), "#,###.00")
                            End If
                            If fichas.IDTipoCalculo = 20 _
                               Or fichas.IDTipoCalculo = 21 _
                               Or fichas.IDTipoCalculo = 22 Then
                                ' Same scaling and subtraction for the 13th-salary amounts.
                                Dim Vencimento13 As Decimal = (New LiquidosBusiness).Vencimento13(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                Vencimento13 = Vencimento13 * percentualTextBox.Text / 100
                                Dim Desconto13 As Decimal = (New LiquidosBusiness).Desconto13(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                Desconto13 = Desconto13 * percentualTextBox.Text / 100
                                liquido.Total = 0
                                liquido.Total = Format(IIf(IsNothing(Vencimento13), 0, Vencimento13) - IIf(IsNothing(Desconto13), 0, Desconto13), "#,###.00")
                            End If
                            If fichas.IDTipoCalculo = 30 _
                               Or fichas.IDTipoCalculo = 31 Then
                                ' Same scaling and subtraction for the rescission amounts.
                                Dim VencimentoRescisao As Decimal = (New LiquidosBusiness).VencimentoRescisao(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                VencimentoRescisao = VencimentoRescisao * percentualTextBox.Text / 100
                                Dim DescontoRescisao As Decimal = (New LiquidosBusiness).DescontoRescisao(periodo.Codigo, periodo.Ano, fichas.Movto, fichas.IDTipoCalculo)
                                DescontoRescisao = DescontoRescisao * percentualTextBox.Text / 100
                                liquido.Total = 0
                                liquido.Total = Format(IIf(IsNothing(VencimentoRescisao), 0, VencimentoRescisao) - IIf(IsNothing(DescontoRescisao), 0, DescontoRescisao), "#,###.00")
                            End If
                            'Codigo do Banco do funcionário
                            liquido.BCOPAGTO = periodo.BCOPAGTO
                            'Funcionário possui único cadastro de banco independente do evento (Salário ou 13 ou Férias)
                            liquido.BancoCodigo = periodo.BCOPAGTO
                            ' Carrega informações do Banco
                            If Not IsNothing(periodo.BCOPAGTO) Then
                                ' A payment bank without COD_BANCO stops the run, since the
                                ' account rules below are chosen by that code.
                                If Not IsNothing(periodo.COD_BANCO) Then
                                    liquido.COD_BANCO = periodo.COD_BANCO
                                Else
                                    ' The form is re-enabled, the cursor restored and the wait
                                    ' form closed before the message box. The same sequence
                                    ' precedes each validation stop below.
                                    Me.Enabled = True
                                    Me.Cursor = Cursors.Arrow
                                    Application.DoEvents()
                                    SplashScreenManager.CloseForm(False, True)
                                    Me.Enabled = True
                                    MsgBox("Preencha o código do banco para o banco " & periodo.FANTASIA & ".")
                                    Exit Function
                                End If
                                liquido.Banco = periodo.Banco
                                ' BancoDescricao holds "agency code - agency" for now; for a
                                ' non-empty bank description it is prefixed with the trimmed bank
                                ' description further down.
                                liquido.BancoDescricao = periodo.COD_AGENCIA & " - " & periodo.AGENCIA
                            End If
                            ' An employee with no payment bank stops the run.
                            If IsNothing(periodo.BCOPAGTO) Then
                                Me.Enabled = True
                                Me.Cursor = Cursors.Arrow
                                Application.DoEvents()
                                SplashScreenManager.CloseForm(False, True)
                                Me.Enabled = True
                                MsgBox("Não há banco cadastrado para o funcionário " & periodo.Codigo & "-" & periodo.Mes & " - " & periodo.Nome & " ", MsgBoxStyle.Information)
                                Exit Function
                            Else
                                liquido.COD_AGENCIA = periodo.COD_AGENCIA
                                liquido.AGENCIA = periodo.AGENCIA
                                liquido.NROCONTA = periodo.NROCONTA
                                liquido.VinculoRais = periodo.VinculoRais
                                liquido.TipoConta = periodo.TipoConta
                                ' An empty bank description replaces the agency text with "Banco
                                ' inválido".
                                If periodo.BancoDescricao = "" Then
                                    liquido.BancoDescricao = "Banco inválido"
                                Else
                                    liquido.BancoDescricao = Trim(periodo.BancoDescricao) & " " & liquido.BancoDescricao
                                End If
                            End If
                            ' Válida o número da conta para geração do arquivo correspondente
                            Dim OkConta As String = ""
                            Dim OkCredito As String = ""
                            Dim AjustaConta As Object
                            ' A missing account number becomes "0", which makes every format check
                            ' below skip it.
                            If Not IsNothing(periodo.NROCONTA) Then
                                OkConta = periodo.NROCONTA
                            Else
                                OkConta = "0"
                            End If
                            ' When verificarContas is "N", no account check runs and OkCredito
                            ' stays empty.
                            If verificarContas <> "N" Then
                                ' Caixa Fed. 104
                                If periodo.COD_BANCO = "104" Or periodo.COD_BANCO = "001" Then
                                    If OkConta <> "0" Then
                                        AjustaConta = Utils.Right(OkConta, 2)
                                        AjustaConta = Mid(AjustaConta, 1, 1)
                                        If Mid(OkConta, 1, 4) = "3700" Then
                                            If Mid(OkConta, 5, 1) <> "." Or AjustaConta <> "-" Or Len(OkConta) <> 16 Then
                                                OkCredito = "S"
                                            End If
                                        Else

                                            If Mid(OkConta, 5, 1) <> "." Or AjustaConta <> "-" Or Len(OkConta) <> 15 Then
                                                OkCredito = "S"
                                            End If
                                        End If
                                    End If
                                End If
                                ' Bradesco 237
                                If periodo.COD_BANCO = "237" Then
                                    If OkConta <> "0" Then
                                        AjustaConta = Utils.Right(OkConta, 2)
                                        AjustaConta = Mid(AjustaConta, 1, 1)
                                        If AjustaConta <> "-" Or Len(OkConta) <> 9 Then
                                            OkCredito = "S"
                                        End If
                                    End If
                                End If
                                ' Santander 033
                                If periodo.COD_BANCO = "033" Then
                                    If OkConta <> "0" Then
                                        AjustaConta = Utils.Right(OkConta, 2)
                                        AjustaConta = Mid(AjustaConta, 1, 1)
                                        If Mid(OkConta, 3, 1) <> "." Or AjustaConta <> "-" Or Len(OkConta) <> 11 Then
                                            OkCredito = "S"
                                        End If
                                    End If
                                End If
                            Else
                                OkCredito = ""
                            End If
                            ' On a bad account the form is restored, centred and activated, and
                            ' the user chooses. No sets verificarContas to "N", skips checks for
                            ' all later periods of this call, reopens the wait form and still
                            ' keeps the current row. Yes stops generation so the account can be
                            ' fixed.
                            If OkCredito = "S" Then
                                If verificarContas <> "N" Then
                                    Me.WindowState = FormWindowState.Normal
                                    Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
                                    Me.Activate()
                                    System.Windows.Forms.Application.EnableVisualStyles()
                                    SplashScreenManager.CloseForm(False, True)
                                    If MsgBox("Existem funcionários com contas fora do padrão." & vbNewLine & "Deverá ser corrigido antes da geração para o banco." & vbNewLine & "Deseja corrigir agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                                        verificarContas = "N"
                                        Me.WindowState = FormWindowState.Normal
                                        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
                                        Me.Activate()
                                        System.Windows.Forms.Application.EnableVisualStyles()
                                        SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                                    Else
                                        Me.Enabled = True
                                        Me.Cursor = Cursors.Arrow
                                        Application.DoEvents()
                                        SplashScreenManager.CloseForm(False, True)
                                        Me.Enabled = True
                                        MsgBox("Número da conta inválido para o funcionário " & periodo.Codigo & "-" & periodo.Digito & " - " & periodo.Nome & " , o número deve ser no padrão 00.000000-0!", MsgBoxStyle.Information)
                                        Exit Function
                                    End If
                                Else
                                    Me.Enabled = True
                                    Me.Cursor = Cursors.Arrow
                                    Application.DoEvents()
                                    SplashScreenManager.CloseForm(False, True)
                                    Me.Enabled = True
                                    MsgBox("Número da conta inválido para o funcionário " & periodo.Codigo & "-" & periodo.Digito & " - " & periodo.Nome & " , o número deve ser no padrão 00.000000-0!", MsgBoxStyle.Information)
                                    Exit Function
                                End If
                            End If
                            ' The agreement id comes from the section when
                            ' convenioSecaoRadioButton is checked, otherwise from the period. A
                            ' Nothing id gives an empty name. When GetConvenioLiquido returns
                            ' Nothing, the name keeps whatever the new Liquidos holds.
                            If convenioSecaoRadioButton.Checked = True Then
                                liquido.IDConvenios = secao.Convenio
                                If Not IsNothing(liquido.IDConvenios) Then
                                    convenio = (New ConvenioBusiness).GetConvenioLiquido(liquido.IDConvenios)
                                    If convenio IsNot Nothing Then
                                        liquido.NomeConvenio = convenio.NomeConvenio
                                    End If
                                Else
                                    liquido.NomeConvenio = ""
                                End If
                            Else
                                liquido.IDConvenios = periodo.IDConvenios
                                If Not IsNothing(periodo.IDConvenios) Then
                                    convenio = (New ConvenioBusiness).GetConvenioLiquido(periodo.IDConvenios)
                                    If convenio IsNot Nothing Then
                                        liquido.NomeConvenio = convenio.NomeConvenio
                                    End If
                                Else
                                    liquido.NomeConvenio = ""
                                End If
                            End If
                            Application.DoEvents()
                            liquidoList.Add(liquido)
                            liquido = New Liquidos
                            i += 1
                        Next
                    End If
                    ' After each employee, the rows move into liquidoListTotal and liquidoList is
                    ' replaced. The result is therefore ordered by ficha, then employee, then
                    ' period.
                    liquidoListTotal.AddRange(liquidoList)
                    liquidoList = New List(Of Liquidos)()
                Next
            Next
            Gera = liquidoListTotal
            Exit Function
        Catch ex As Exception
            ' Any exception, including a non-numeric percentage, restores the form, closes the
            ' wait form, shows a generic message and returns Nothing.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            Dim msg As String = "Erro ao gerar Funcionario!"
            MsgBox(msg, MsgBoxStyle.Critical)
            Gera = Nothing
            Exit Function
        End Try
    End Function

    ' A selection saved for this screen (SelecaoForm, keyed by Me.Name) wins; without one, the lists
    ' SelecaoForm handed back narrow the rows, as on the other report screens.
    Public Sub SelecaoFuncionarios()
        ' Exceptions are swallowed, so a failed lookup leaves ContarTodos unfiltered.
        Try
            ' These are the employee codes saved for this form's name.
            Dim selecao = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.Codigo)).ToList
            ElseIf funcionariosSelecionadosList IsNot Nothing Then
                ' The fallback also drops employees with Codigo 0; a list {5, 7} keeps only
                ' employees 5 and 7.
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosSelecionadosList.Contains(x.Codigo) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Section filter: a saved section selection for this form wins; otherwise only rows whose
    ''' SECAO is in secoesNaoSelecionadosList and not 0 are kept. Exceptions leave ContarTodos as it
    ''' was.
    ''' </summary>
    Public Sub SelecaoSecoes()
        Try
            Dim selecao = New SelecaoSecaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.SECAO)).ToList
            ElseIf secoesNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.SECAO <> 0 And secoesNaoSelecionadosList.Contains(x.SECAO) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
