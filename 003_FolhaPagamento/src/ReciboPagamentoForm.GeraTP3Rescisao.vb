' Builds pay-receipt report rows for one year and month. Employees are selected, optionally by a
' badge range; each one's records and calculation items are loaded, and every item becomes one
' ReciboPagamento row carrying header data, an earning or deduction, hours text and per-item
' tax-base shares. A second pass groups those rows by employee code into one
' RelatorioReciboPagamento each, sums the base amounts and places the items into up to 19 numbered
' slots. The run shares form fields (the four lists, reciboPagamento, consultaCalculoList, Ano,
' Mes, TipoCalc, TipoRecibo), so Ano, Mes, TipoCalc and TipoRecibo must be set before calling.
Imports DevExpress.XtraEditors
Imports Business
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.Win32
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class ReciboPagamentoForm
    Inherits Form

#Region "Gerar"

    ''' <summary>
    ''' Returns relatorioListTotal, holding one summary per employee code, or Nothing when the run
    ''' stops early. There is no As clause, so the result is typed Object and callers must cast it.
    ''' </summary>
    Function GERA_TP3_REC()

        ' Any exception ends the whole run with a message, and the function then returns
        ' Nothing instead of a list. The rows built up to that point are not returned.
        Try

            ' All four lists are form fields that persist between runs, so they are emptied first.
            ' Without this, a second click would append to the previous run's rows and totals.
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            relatorioListTotal.Clear()

            ' The badge filter is applied only when both the initial and final boxes have text.
            ' Val reads the leading number and CLng makes it whole, so "00120" and "150" give "
            ' and A20.CHAPA >=120 and A20.CHAPA <= 150".
            Dim filtro As String = ""
            If (Me.funcionarioInicialTextBox.Text <> "") And (Me.funcionarioFinalTextBox.Text <> "") Then
                filtro &= " and A20.CHAPA >=" & CLng(Val(Me.funcionarioInicialTextBox.Text)) & " and A20.CHAPA <= " & CLng(Val(Me.funcionarioFinalTextBox.Text))
            End If
            ' ContarTodos now refers to the list returned for this filter and period. Each entry
            ' drives one pass of the outer loop below through its Codigo.
            ContarTodos = New ReciboPagamentoBusiness().VerificaTodosFuncionarioGERA_TP3_REC(filtro, Ano, Mes)

            SelecaoSecoes()

            For Each RecPag As Business.ReciboPagamento In ContarTodos


                Dim reciboFuncionario As List(Of Business.ReciboPagamento)

                ' Loads the records for one employee code in the period. When none come back, the
                ' employee adds no rows, but the per-employee flush further down still runs, with
                ' an empty list.
                reciboFuncionario = New ReciboPagamentoBusiness().VerificaFuncionarioGERA_TP3_REC(RecPag.Codigo, Ano, Mes)

                If reciboFuncionario.Count > 0 Then
                    For Each rec As Business.ReciboPagamento In reciboFuncionario

                        ' Each calculation item of the record produces exactly one ReciboPagamento
                        ' row. consultaCalculoList is a form field and is replaced for every
                        ' record.
                        consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoGERA_TP3_REC(rec.Codigo, Ano, Mes)

                        For Each cst As Business.ConsultaCalculo In consultaCalculoList

                            ' The row is filled on the shared reciboPagamento field. Its earlier
                            ' BASE, INSS, FGTS and IRRF values come from a new object made after
                            ' the previous row was stored.
                            Me.reciboPagamento.Codigo = rec.Codigo
                            Me.reciboPagamento.NOME = rec.NOME
                            Me.reciboPagamento.Ano = Ano
                            Me.reciboPagamento.Mes = Mes

                            ' NomeMes depends on TipoCalc and TipoRecibo. With "M", "8" gives
                            ' "Mensal - " plus the month name, "13" gives Mes itself, and any
                            ' other value gives the month name alone. MonthName uses the current
                            ' culture, so Mes = 3 yields that culture's name for March.
                            If TipoCalc = "M" Then
                                If TipoRecibo = "8" Then

                                    Me.reciboPagamento.NomeMes = "Mensal - " & MonthName(Mes)
                                ElseIf TipoRecibo = "13" Then

                                    Me.reciboPagamento.NomeMes = Mes
                                ElseIf TipoRecibo <> "13" Then

                                    Me.reciboPagamento.NomeMes = MonthName(Mes)
                                End If
                            ElseIf TipoCalc = "D" Then
                                ' With TipoCalc "D", "13" gives Mes itself, while an empty
                                ' TipoRecibo or "1" to "12" gives "13º Salário: " followed by Mes.
                                ' For Mes = 12 that is "13º Salário: 12".
                                If TipoRecibo = "13" Then

                                    Me.reciboPagamento.NomeMes = Mes
                                ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or
                                       TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "8" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then

                                    Me.reciboPagamento.NomeMes = "13º Salário: " & Mes
                                ElseIf TipoRecibo <> "1" Then

                                    Me.reciboPagamento.NomeMes = MonthName(Mes)
                                End If
                            ElseIf TipoCalc = "REC" Then

                                ' With TipoCalc "REC", "8" gives "Mensal - Rescisório: " plus Mes
                                ' and "13" gives Mes itself. Empty or "1" to "7" or "9" to "12"
                                ' give "Rescisório: " plus Mes; any other value falls through to
                                ' the month name.
                                If TipoRecibo = "8" Then

                                    Me.reciboPagamento.NomeMes = "Mensal - Rescisório: " & Mes
                                ElseIf TipoRecibo = "13" Then

                                    Me.reciboPagamento.NomeMes = Mes
                                ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or
                                          TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then

                                    Me.reciboPagamento.NomeMes = "Rescisório: " & Mes
                                ElseIf TipoRecibo <> "1" Then

                                    Me.reciboPagamento.NomeMes = MonthName(Mes)
                                End If
                            End If

                            Me.reciboPagamento.CPF = rec.CPF
                            Me.reciboPagamento.DataNascimento = rec.DataNascimento
                            Me.reciboPagamento.TipoPrev = rec.TipoPrev
                            Me.reciboPagamento.VincRais = rec.VincRais
                            Me.reciboPagamento.DIGITO = rec.DIGITO

                            ' Except for TipoRecibo "13", the employee code is appended to the
                            ' name with six-digit padding. Code 123 turns "NAME" into
                            ' "NAME-000123".
                            If TipoRecibo <> "13" Then
                                Me.reciboPagamento.NOME = rec.NOME & "-" & Format(rec.Codigo, "00000#")
                            Else
                                Me.reciboPagamento.NOME = rec.NOME
                            End If

                            'Mensagem
                            Dim MSG As String = ""

                            ' The message has a priority order: a per-employee text from
                            ' verificaAFPAI11, then a period-wide text from verificaAFPAI02, then
                            ' the birthday greeting. Each later source is consulted only while MSG
                            ' is still empty.
                            If MSG = "" Then
                                Dim AfIII As Object = New ReciboPagamentoBusiness().verificaAFPAI11(rec.Codigo, Ano, Mes)
                                If AfIII IsNot Nothing Then
                                    MSG = CStr(AfIII)
                                End If
                            End If

                            If MSG = "" Then
                                Dim Af2 As Object = New ReciboPagamentoBusiness().verificaAFPAI02(Ano, Mes)
                                If Not IsNothing(Af2) Then
                                    MSG = CStr(Af2)
                                End If
                            End If

                            If MSG = "" Then
                                If Not IsNothing(rec.DataNascimento) Then
                                    ' Takes characters 4–5 of the birth date text, which are the
                                    ' month when the text is in day/month/year form. "15/03/1980"
                                    ' gives "03", which matches Mes 3 and sets the birthday
                                    ' greeting.
                                    If Mid(CStr(rec.DataNascimento), 4, 2) = Mes Then
                                        MSG = "Feliz Aniversário!"
                                    End If
                                End If
                            End If

                            'Seção
                            Me.reciboPagamento.SECAO = rec.SECAO
                            ' Looks up the section description for the employee's section in this
                            ' period.
                            Dim Seção As Object = New SecaoBusiness().GetSecaoDescricao(rec.SECAO, Ano, Mes)

                            Me.reciboPagamento.DESCRICAO = CStr(Seção)
                            ' An employee without a section description stops the whole run. Exit
                            ' Function leaves the function returning Nothing, so every row built
                            ' so far for all employees is discarded, not only this employee's.
                            If Me.reciboPagamento.DESCRICAO Is Nothing Then
                                MsgBox("Erro ao gerar. Funcionário(a) : " & rec.Codigo & " está sem seção!", MsgBoxStyle.Information)
                                Exit Function
                            End If

                            'Função e Descrição
                            If Not IsNothing(rec.FxSal_fc_Calc) Then
                                If CBool(rec.FxSal_fc_Calc) <> False Then
                                    Me.reciboPagamento.CGFUNCAO = rec.FuncaoComissao
                                    Me.reciboPagamento.FUNCDESCR = rec.DescricaoFComissao
                                    Me.reciboPagamento.FxSalFuncaoComissao = rec.FxSalFuncaoComissao
                                Else
                                    Me.reciboPagamento.CGFUNCAO = rec.CGFUNCAO
                                    If rec.MostrarSegunda IsNot Nothing Then
                                        If CBool(rec.MostrarSegunda) <> False Then
                                            Me.reciboPagamento.FUNCDESCR = rec.DescricaoFComissao
                                        Else
                                            Me.reciboPagamento.FUNCDESCR = rec.FUNCDESCR
                                        End If
                                    Else
                                        Me.reciboPagamento.FUNCDESCR = rec.FUNCDESCR
                                    End If
                                    Me.reciboPagamento.FaixaSalarial = rec.FaixaSalarial
                                End If
                            Else
                                Me.reciboPagamento.CGFUNCAO = rec.CGFUNCAO
                                If rec.MostrarSegunda IsNot Nothing Then
                                    If CBool(rec.MostrarSegunda) <> False Then
                                        Me.reciboPagamento.FUNCDESCR = rec.DescricaoFComissao
                                    Else
                                        Me.reciboPagamento.FUNCDESCR = rec.FUNCDESCR
                                    End If
                                Else
                                    Me.reciboPagamento.FUNCDESCR = rec.FUNCDESCR
                                End If

                                Me.reciboPagamento.FaixaSalarial = rec.FaixaSalarial
                            End If


                            'data de adimissão
                            Me.reciboPagamento.DataAdmissao = rec.DataAdmissao
                            Dim Contrat As String

                            Me.reciboPagamento.RHControle = rec.RHControle

                            If Not IsNothing(rec.RHControle) Then
                                ' The contract description is fetched only when RHControle has a
                                ' value. Otherwise DescricaoRHControle keeps whatever the fresh
                                ' row object starts with.
                                Contrat = New RHControleBusiness().GetDescricao(rec.RHControle)
                                Me.reciboPagamento.DescricaoRHControle = Contrat
                            End If

                            Me.reciboPagamento.Especialidade = rec.Especialidade

                            If Not IsNothing(rec.Especialidade) Then
                                ' The specialty description depends on both the specialty and the
                                ' section. A missing description only shows a warning; the row is
                                ' still built without that description.
                                Dim Espec As String = New EspecialidadeBusiness().GetDescricao(rec.Especialidade, rec.SECAO)
                                If Espec IsNot Nothing Then
                                    Me.reciboPagamento.DescricaoEspecialidade = Espec
                                Else
                                    MsgBox("Verifique a função e especialidade do funcionário " & rec.Codigo)
                                End If
                            End If

                            Me.reciboPagamento.LocalTrabalho = rec.LocalTrabalho

                            If Not IsNothing(rec.LocalTrabalho) Then
                                ' Fetches the work-location description when a location code is
                                ' present.
                                Dim local As String = New LocalTrabalhoBusiness().GetDescricao(rec.LocalTrabalho)
                                Me.reciboPagamento.DescricaoLocalTrabalho = local
                            End If

                            'Padrão

                            Dim Padrao As FaixaSalarial = New FaixaSalarialBusiness().ListReciboPagamento(rec.FaixaSalarial, Ano, Mes)

                            ' The salary band lookup can return Nothing, and then Observacao,
                            ' Nivel, Classe and Padrao stay unset. Observacao is cut to its first
                            ' 50 characters, and Classe is copied only when it has a value.
                            If Padrao IsNot Nothing Then
                                Me.reciboPagamento.Observacao = Mid(Padrao.Observacao, 1, 50)
                                Me.reciboPagamento.Nivel = Padrao.Nivel
                                If Not IsNothing(Padrao.Classe) Then
                                    Me.reciboPagamento.Classe = Padrao.Classe
                                End If
                                Me.reciboPagamento.Padrao = Padrao.Padrao

                            End If

                            Me.reciboPagamento.MSG = MSG

                            'Dados Bancários

                            Me.reciboPagamento.AGENCIA = rec.AGENCIA
                            Me.reciboPagamento.NROCONTA = rec.NROCONTA
                            Me.reciboPagamento.COD_BANCO = rec.COD_BANCO
                            Me.reciboPagamento.BCOPAGTO = rec.BCOPAGTO

                            'Total
                            Dim vencimento As Decimal
                            ' These amounts are per employee and period, not per item, so every
                            ' row of the same employee carries the same figures. Total is earnings
                            ' minus deductions: 3000 and 450 give 2550. When the deduction is zero
                            ' or negative, DescontoRecibo is 0 and Total equals the earnings.
                            vencimento = New CalculoBusiness().VerificaAdiantamentoVencimentoReciboPagamento_REC(rec.Codigo, Ano, Mes)
                            Me.reciboPagamento.VencimentoRecibo = vencimento
                            Dim desconto As Decimal
                            desconto = New CalculoBusiness().VerificaAdiantamentoDescontoReciboPagamento_REC(rec.Codigo, Ano, Mes)
                            If desconto > 0 Then
                                Me.reciboPagamento.DescontoRecibo = desconto
                                Me.reciboPagamento.Total = vencimento - desconto
                            Else
                                Me.reciboPagamento.DescontoRecibo = 0
                                Me.reciboPagamento.Total = vencimento
                            End If

                            Dim RHResp As String

                            Me.reciboPagamento.RHResponsavel = rec.RHResponsavel

                            If Not IsNothing(rec.RHResponsavel) Then
                                ' Fetches the description for RHResponsavel only when that code is
                                ' present.
                                RHResp = New RHResponsavelBusiness().GetDescricao(rec.RHResponsavel)
                                Me.reciboPagamento.DescricaoRHResponsavel = RHResp
                            End If

                            ' Horas is chosen in a fixed order. An installment count from
                            ' VerificaParcelas wins, then a reference text from
                            ' VerificaReferenciaItem, then the item's own Horas.
                            Me.reciboPagamento.Horas = Nothing
                            Dim contParcela As Object = New FuncionarioBusiness().VerificaParcelas(rec.Codigo, cst.Item, Ano, Mes)
                            Dim contRef As Object = New FuncionarioBusiness().VerificaReferenciaItem(rec.Codigo, cst.Item, Ano, Mes, cst.CODTAB)
                            If contParcela IsNot Nothing Then
                                ' contParcela is an Object read by late binding. QUANTIDADE 3 and
                                ' PARCELAS 10 give "3/10".
                                Me.reciboPagamento.Horas = CInt(contParcela.QUANTIDADE) & "/" & CInt(contParcela.PARCELAS)
                            ElseIf (contRef IsNot Nothing) AndAlso contRef.ReferenciaItem <> "" Then
                                Me.reciboPagamento.Horas = contRef.ReferenciaItem
                            Else
                                ' A zero in either "0,0000" or "0" form leaves the hours column
                                ' blank.
                                If (cst.Horas = "0,0000") Or (cst.Horas = "0") Then
                                    Me.reciboPagamento.Horas = Nothing
                                Else
                                    ' Horas without a comma prints as it is. Zero decimals are
                                    ' dropped: "8,0000" prints as "8",
                                    ' while "8,5000" prints unchanged.
                                    Dim s() As String = Split(cst.Horas, ",")
                                    ' CInt on the decimal part turns "0000" into 0, so it compares
                                    ' as "0", while "5000" stays non-zero. Text without a comma
                                    ' counts as a zero decimal part.
                                    Dim pontodecimal As String = If(s.Length > 1, CStr(CInt(s(1))), "0")
                                    If cst.Item < 500 Then
                                        If pontodecimal <> "0" Then
                                            Me.reciboPagamento.Horas = cst.Horas
                                        Else
                                            Me.reciboPagamento.Horas = s(0)
                                        End If
                                    Else
                                        If pontodecimal <> "0" Then
                                            Me.reciboPagamento.Horas = cst.Horas
                                        Else
                                            Me.reciboPagamento.Horas = s(0)
                                        End If
                                    End If
                                End If
                            End If

                            Me.reciboPagamento.Item = cst.Item

                            ' Item codes below 500 are earnings and fill Vencimento; codes of 500
                            ' and above are deductions and fill Desconto. The same split decides
                            ' the sign used in the base calculations that follow.
                            If cst.Item < 500 Then

                                Me.reciboPagamento.Vencimento = cst.Valor
                                Me.reciboPagamento.DescricaoItem = cst.Descricao

                            Else

                                Me.reciboPagamento.Desconto = cst.Valor
                                Me.reciboPagamento.DescricaoItem = cst.Descricao

                            End If

                            'Cálculo de Base de INSS
                            If cst.CODTAB = "01" Then
                                ' Items of table "01" form the BASE share: earnings carry their
                                ' value in and deductions carry it negated. Because each row
                                ' starts on a fresh object, the share belongs to this item alone,
                                ' and the grouping pass sums the shares per employee.
                                If cst.Item < 500 Then
                                    Me.reciboPagamento.BASE = Me.reciboPagamento.BASE & cst.Valor

                                Else
                                    Me.reciboPagamento.BASE = Me.reciboPagamento.BASE - cst.Valor

                                End If
                            End If

                            'INSS
                            If CDbl(rec.TipoPrev) = 2 Then
                                ' For TipoPrev 2, the item's IncRPPS flag decides whether it
                                ' enters the INSS share; for any other TipoPrev, its INCINSS flag
                                ' decides. Earnings and deductions are signed in the same way as
                                ' BASE.
                                If cst.IncRPPS = "S" Then
                                    If cst.Item < 500 Then
                                        Me.reciboPagamento.INSS = Me.reciboPagamento.INSS & cst.Valor

                                    Else
                                        Me.reciboPagamento.INSS = Me.reciboPagamento.INSS - cst.Valor
                                    End If

                                End If
                            Else
                                If cst.INCINSS = "S" Then
                                    If cst.Item < 500 Then
                                        Me.reciboPagamento.INSS = Me.reciboPagamento.INSS & cst.Valor

                                    Else
                                        Me.reciboPagamento.INSS = Me.reciboPagamento.INSS - cst.Valor
                                    End If
                                End If
                            End If

                            'FGTS

                            If cst.INCFGTS = "S" Then
                                ' Items flagged INCFGTS "S" contribute to this row's FGTS share,
                                ' signed by the same item-code rule.
                                If cst.Item < 500 Then
                                    Me.reciboPagamento.FGTS = Me.reciboPagamento.FGTS & cst.Valor

                                Else
                                    Me.reciboPagamento.FGTS = Me.reciboPagamento.FGTS - cst.Valor
                                End If
                            End If

                            ' Without a DTFGTS value, both FGTS and ValorFGTS are forced to 0,
                            ' whatever the flags added above.
                            If IsNothing(rec.DTFGTS) Or rec.DTFGTS Is Nothing Then
                                Me.reciboPagamento.FGTS = 0
                                Me.reciboPagamento.ValorFGTS = 0
                            Else
                                ' VincRais 55 uses 2%, any other value 8%. An FGTS share of 2500
                                ' gives 50 or 200.
                                If CDbl(rec.VincRais) = 55 Then
                                    Me.reciboPagamento.ValorFGTS = (CDbl(Me.reciboPagamento.FGTS) * (2) / 100)
                                Else
                                    Me.reciboPagamento.ValorFGTS = (CDbl(Me.reciboPagamento.FGTS) * (8) / 100)
                                End If


                            End If

                            'Previdência Social
                            If cst.CODTAB = "21" Then

                                If cst.CODTAB = "11" Or cst.CODTAB = "14" Then
                                    Me.reciboPagamento.PREV = cst.Valor
                                ElseIf cst.INCIRRF = "S" And cst.CODTAB <> "04" Then
                                    If cst.Item < 500 Then

                                        Me.reciboPagamento.IRRF = Me.reciboPagamento.IRRF & cst.Valor
                                    Else

                                        Me.reciboPagamento.IRRF = Me.reciboPagamento.IRRF - cst.Valor
                                    End If
                                End If

                            Else
                                ' Table "11" or "14" items set PREV directly to the item's value,
                                ' with no sign. Other items flagged INCIRRF "S" feed the signed
                                ' IRRF share.
                                If cst.CODTAB = "11" Or cst.CODTAB = "14" Then
                                    Me.reciboPagamento.PREV = cst.Valor
                                ElseIf cst.INCIRRF = "S" Then
                                    If cst.Item < 500 Then

                                        Me.reciboPagamento.IRRF = Me.reciboPagamento.IRRF & cst.Valor
                                    Else

                                        Me.reciboPagamento.IRRF = Me.reciboPagamento.IRRF - cst.Valor
                                    End If
                                End If
                            End If

                            ' A table "13" item puts its Horas text into FXIRRF, or 0 when Horas
                            ' is Nothing. The grouping pass then sums FXIRRF per employee.
                            If cst.CODTAB = "13" Then
                                If Not IsNothing(cst.Horas) Then
                                    Me.reciboPagamento.FXIRRF = cst.Horas
                                Else
                                    Me.reciboPagamento.FXIRRF = 0
                                End If
                            End If

                            ' The filled object goes into the list, and a new object replaces the
                            ' field. Without the replacement, every list entry would point to the
                            ' same instance and show only the last item's values.
                            reciboList.Add(reciboPagamento)

                            reciboPagamento = New Business.ReciboPagamento

                        Next

                    Next


                End If

                ' Moves this employee's rows into the run-wide list. A new list replaces
                ' reciboList so the next employee starts empty.
                Me.reciboListTotal.AddRange(reciboList)

                reciboList = New List(Of ReciboPagamento)

            Next

            'Aqui termina o GERAR, e coloca os totais nas linhas
            Dim codigosFuncionarios As List(Of Integer) = reciboListTotal.Select(Function(a) a.Codigo).Distinct().ToList()

            ' Codes are taken in order of first appearance, so an employee listed twice in
            ' ContarTodos still yields a single summary holding all of its rows.
            For Each codigoFuncionarioTotal As Integer In codigosFuncionarios
                ' Each employee gets a new summary, so its sums and slots start empty.
                relatorio = New RelatorioReciboPagamento

                For Each rl As Business.ReciboPagamento In reciboListTotal.Where(Function(a) a.Codigo = codigoFuncionarioTotal).ToList()

                    ' Header fields are overwritten by every row of the employee, so the last
                    ' row's values remain in the summary.
                    relatorio.Codigo = rl.Codigo
                    relatorio.NOME = rl.NOME
                    relatorio.Ano = rl.Ano
                    relatorio.Mes = rl.Mes
                    relatorio.NomeMes = rl.NomeMes
                    relatorio.DIGITO = rl.DIGITO
                    relatorio.SECAO = rl.SECAO
                    relatorio.DESCRICAO = rl.DESCRICAO
                    relatorio.CGFUNCAO = rl.CGFUNCAO
                    relatorio.FUNCDESCR = rl.FUNCDESCR
                    relatorio.COD_BANCO = rl.COD_BANCO
                    relatorio.BCOPAGTO = rl.BCOPAGTO
                    relatorio.AGENCIA = rl.AGENCIA
                    relatorio.NROCONTA = rl.NROCONTA
                    relatorio.MSG = rl.MSG
                    relatorio.FaixaSalarial = rl.FaixaSalarial
                    relatorio.DataAdmissao = rl.DataAdmissao
                    relatorio.Observacao = rl.Observacao

                    ' CDec of an unset summary value gives 0, so the first row starts the sum from
                    ' zero. BASE shares of 1500 and -200 sum to 1300, and each result is passed
                    ' through Utils.FormatDecimal with 2 decimals.
                    If rl.BASE IsNot Nothing Then
                        relatorio.BASE = Utils.FormatDecimal(CDec(relatorio.BASE) + CDec(rl.BASE), 2)
                    End If
                    If rl.INSS IsNot Nothing Then
                        relatorio.INSS = Utils.FormatDecimal(CDec(relatorio.INSS) + CDec(rl.INSS), 2)
                    End If
                    If rl.FGTS IsNot Nothing Then
                        relatorio.FGTS = Utils.FormatDecimal(CDec(relatorio.FGTS) + CDec(rl.FGTS), 2)
                    End If
                    If rl.ValorFGTS IsNot Nothing Then
                        relatorio.ValorFGTS = Utils.FormatDecimal(CDec(relatorio.ValorFGTS) + CDec(rl.ValorFGTS), 2)
                    End If
                    If rl.IRRF IsNot Nothing Then
                        relatorio.IRRF = Utils.FormatDecimal(CDec(relatorio.IRRF) + CDec(rl.IRRF), 2)
                    End If
                    If rl.FXIRRF IsNot Nothing Then
                        relatorio.FXIRRF = Utils.FormatDecimal(Decimal.Add(relatorio.FXIRRF, rl.FXIRRF), 2)
                    End If
                    ' Receipt totals are the same on every row of an employee, so overwriting them
                    ' each time leaves the per-employee figures.
                    relatorio.VencimentoRecibo = rl.VencimentoRecibo
                    relatorio.DescontoRecibo = rl.DescontoRecibo
                    relatorio.Total = rl.Total

                    'linhas
                    If relatorio.Item1 = 0 Then
                        ' Rows fill the first slot whose Item is still 0, in list order, so three
                        ' rows occupy slots 1, 2 and 3. Each slot gets the item code, hours,
                        ' earning, deduction and description.
                        relatorio.Item1 = rl.Item
                        relatorio.Horas1 = rl.Horas
                        relatorio.Vencimento1 = rl.Vencimento
                        relatorio.Desconto1 = rl.Desconto
                        relatorio.DescricaoItem1 = rl.DescricaoItem

                    Else
                        If relatorio.Item2 = 0 Then
                            relatorio.Item2 = rl.Item
                            relatorio.Horas2 = rl.Horas
                            relatorio.Vencimento2 = rl.Vencimento
                            relatorio.Desconto2 = rl.Desconto
                            relatorio.DescricaoItem2 = rl.DescricaoItem
                        Else
                            If relatorio.Item3 = 0 Then
                                relatorio.Item3 = rl.Item
                                relatorio.Horas3 = rl.Horas
                                relatorio.Vencimento3 = rl.Vencimento
                                relatorio.Desconto3 = rl.Desconto
                                relatorio.DescricaoItem3 = rl.DescricaoItem
                            Else
                                If relatorio.Item4 = 0 Then
                                    relatorio.Item4 = rl.Item
                                    relatorio.Horas4 = rl.Horas
                                    relatorio.Vencimento4 = rl.Vencimento
                                    relatorio.Desconto4 = rl.Desconto
                                    relatorio.DescricaoItem4 = rl.DescricaoItem
                                Else
                                    If relatorio.Item5 = 0 Then
                                        relatorio.Item5 = rl.Item
                                        relatorio.Horas5 = rl.Horas
                                        relatorio.Vencimento5 = rl.Vencimento
                                        relatorio.Desconto5 = rl.Desconto
                                        relatorio.DescricaoItem5 = rl.DescricaoItem
                                    Else
                                        If relatorio.Item6 = 0 Then
                                            relatorio.Item6 = rl.Item
                                            relatorio.Horas6 = rl.Horas
                                            relatorio.Vencimento6 = rl.Vencimento
                                            relatorio.Desconto6 = rl.Desconto
                                            relatorio.DescricaoItem6 = rl.DescricaoItem
                                        Else
                                            If relatorio.Item7 = 0 Then
                                                relatorio.Item7 = rl.Item
                                                relatorio.Horas7 = rl.Horas
                                                relatorio.Vencimento7 = rl.Vencimento
                                                relatorio.Desconto7 = rl.Desconto
                                                relatorio.DescricaoItem7 = rl.DescricaoItem
                                            Else
                                                If relatorio.Item8 = 0 Then
                                                    relatorio.Item8 = rl.Item
                                                    relatorio.Horas8 = rl.Horas
                                                    relatorio.Vencimento8 = rl.Vencimento
                                                    relatorio.Desconto8 = rl.Desconto
                                                    relatorio.DescricaoItem8 = rl.DescricaoItem
                                                Else
                                                    If relatorio.Item9 = 0 Then
                                                        relatorio.Item9 = rl.Item
                                                        relatorio.Horas9 = rl.Horas
                                                        relatorio.Vencimento9 = rl.Vencimento
                                                        relatorio.Desconto9 = rl.Desconto
                                                        relatorio.DescricaoItem9 = rl.DescricaoItem
                                                    Else
                                                        If relatorio.Item10 = 0 Then
                                                            relatorio.Item10 = rl.Item
                                                            relatorio.Horas10 = rl.Horas
                                                            relatorio.Vencimento10 = rl.Vencimento
                                                            relatorio.Desconto10 = rl.Desconto
                                                            relatorio.DescricaoItem10 = rl.DescricaoItem
                                                        Else
                                                            If relatorio.Item11 = 0 Then
                                                                relatorio.Item11 = rl.Item
                                                                relatorio.Horas11 = rl.Horas
                                                                relatorio.Vencimento11 = rl.Vencimento
                                                                relatorio.Desconto11 = rl.Desconto
                                                                relatorio.DescricaoItem11 = rl.DescricaoItem
                                                            Else
                                                                If relatorio.Item12 = 0 Then
                                                                    relatorio.Item12 = rl.Item
                                                                    relatorio.Horas12 = rl.Horas
                                                                    relatorio.Vencimento12 = rl.Vencimento
                                                                    relatorio.Desconto12 = rl.Desconto
                                                                    relatorio.DescricaoItem12 = rl.DescricaoItem
                                                                Else
                                                                    If relatorio.Item13 = 0 Then
                                                                        relatorio.Item13 = rl.Item
                                                                        relatorio.Horas13 = rl.Horas
                                                                        relatorio.Vencimento13 = rl.Vencimento
                                                                        relatorio.Desconto13 = rl.Desconto
                                                                        relatorio.DescricaoItem13 = rl.DescricaoItem
                                                                    Else
                                                                        If relatorio.Item14 = 0 Then
                                                                            relatorio.Item14 = rl.Item
                                                                            relatorio.Horas14 = rl.Horas
                                                                            relatorio.Vencimento14 = rl.Vencimento
                                                                            relatorio.Desconto14 = rl.Desconto
                                                                            relatorio.DescricaoItem14 = rl.DescricaoItem
                                                                        Else
                                                                            If relatorio.Item15 = 0 Then
                                                                                relatorio.Item15 = rl.Item
                                                                                relatorio.Horas15 = rl.Horas
                                                                                relatorio.Vencimento15 = rl.Vencimento
                                                                                relatorio.Desconto15 = rl.Desconto
                                                                                relatorio.DescricaoItem15 = rl.DescricaoItem
                                                                            Else
                                                                                If relatorio.Item16 = 0 Then
                                                                                    relatorio.Item16 = rl.Item
                                                                                    relatorio.Horas16 = rl.Horas
                                                                                    relatorio.Vencimento16 = rl.Vencimento
                                                                                    relatorio.Desconto16 = rl.Desconto
                                                                                    relatorio.DescricaoItem16 = rl.DescricaoItem
                                                                                Else
                                                                                    If relatorio.Item17 = 0 Then
                                                                                        relatorio.Item17 = rl.Item
                                                                                        relatorio.Horas17 = rl.Horas
                                                                                        relatorio.Vencimento17 = rl.Vencimento
                                                                                        relatorio.Desconto17 = rl.Desconto
                                                                                        relatorio.DescricaoItem17 = rl.DescricaoItem
                                                                                    Else
                                                                                        If relatorio.Item18 = 0 Then
                                                                                            relatorio.Item18 = rl.Item
                                                                                            relatorio.Horas18 = rl.Horas
                                                                                            relatorio.Vencimento18 = rl.Vencimento
                                                                                            relatorio.Desconto18 = rl.Desconto
                                                                                            relatorio.DescricaoItem18 = rl.DescricaoItem
                                                                                        Else
                                                                                            ' Slot 19 is the last one. A twentieth row finds no
                                                                                            ' free slot, so its item is not shown, although its
                                                                                            ' base amounts were already summed above.
                                                                                            If relatorio.Item19 = 0 Then
                                                                                                relatorio.Item19 = rl.Item
                                                                                                relatorio.Horas19 = rl.Horas
                                                                                                relatorio.Vencimento19 = rl.Vencimento
                                                                                                relatorio.Desconto19 = rl.Desconto
                                                                                                relatorio.DescricaoItem19 = rl.DescricaoItem
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If

                                                            End If
                                                        End If


                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If


                                End If
                            End If
                        End If
                    End If

                Next
                ' One summary per distinct employee code is added after all of that employee's
                ' rows are merged.
                relatorioListTotal.Add(relatorio)
            Next


            ' The caller receives the shared field itself, so clearing it on the next run also
            ' empties the list returned now.
            Return relatorioListTotal

        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller gets Nothing.
            MsgBox("Erro ao gerar: " & ex.Message, MsgBoxStyle.Information)
        End Try

    End Function


#End Region


End Class
