Imports Business

Partial Public Class ReciboPagamentoForm
    Inherits Form

#Region "06-Rescisorio"

#Region "Métodos Privados"

    ''' <summary>
    ''' Builds one report row per employee for the severance run. It returns the list of folded
    ''' rows, or Nothing on any exception or when an employee has no section. The lists it fills are
    ''' form fields and are cleared at the start, so each call starts empty.
    ''' </summary>
    Public Function GERA_TP3()
        ' Everything from clearing the lists to folding the rows runs in this one Try. An
        ' exception from any business call or conversion below skips the rest and lands in the
        ' Catch: CDbl or CInt on non-numeric text, or MonthName on a month outside 1 to 12.
        Try
            ' The section and employee selections are reset first. SelecaoSecoes and
            ' SelecaoFuncionarios run only after ContarTodos has been filled, so the employee
            ' query itself is built from the typed range, Ano and Mes alone.
            secoesSelecionadas = Nothing

            funcionariosSelecionados = Nothing
            ' ContarTodos is cleared here and then replaced by the query result, so the loop below
            ' never visits employees from an earlier call.
            ContarTodos.Clear()
            reciboList.Clear()
            ' reciboListTotal must be cleared because rows are appended to it with AddRange and
            ' then folded. Without this, a second run would fold the previous run's rows into the
            ' new report rows and inflate every summed base.
            reciboListTotal.Clear()
            ' Report rows are appended to relatorioListTotal with Add, so it has to start empty
            ' for the returned list to hold only this run's employees.
            relatorioListTotal.Clear()

            ' An empty filter adds no range condition. Each condition appended starts with " and
            ' ", so the text is either empty or a run of and-joined conditions.
            Dim filtro = ""

            ' The range applies only when both bounds are filled. Val reads the leading digits and
            ' gives 0 for text without them, so only whole numbers reach the filter text. Example:
            ' "12a" becomes 12.
            If (funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "") Then
                ' CLng rounds a fractional Val result to the nearest whole number, with halves
                ' going to the even neighbour: "12.5" gives 12 and "13.5" gives 14. Both bounds
                ' are inclusive, so 10 and 20 select codes 10 through 20. A first bound greater
                ' than the second matches no code.
                filtro = filtro & " and A12.CHAPA >=" & CLng(Val(funcionarioInicialTextBox.Text)) & " and A12.CHAPA <= " & CLng(Val(funcionarioFinalTextBox.Text))
            End If

            ' This returns the employees to visit. Each one is queried again below to get its full
            ' data for the year and month.
            ContarTodos = If(TipoCalc = "D", New ReciboPagamentoBusiness().VerificaTodosFuncionarioGERA_TP3_13(filtro, Ano, Mes), New ReciboPagamentoBusiness().VerificaTodosFuncionarioGERA_TP3(filtro, Ano, Mes))

            SelecaoSecoes()
            SelecaoFuncionarios()

            ' Each entry supplies only a code. rec.Codigo is the key for the per-employee query,
            ' and the same TipoCalc test picks the query variant at every level.
            For Each rec In ContarTodos

                ' TipoCalc "D" selects the _13 variants, and any other value, including "M" and
                ' "REC", uses the regular queries. VB names are case-insensitive, so mes and Mes
                ' name the same member.
                Dim funcionarios = If(TipoCalc = "D", New ReciboPagamentoBusiness().VerificaFuncionarioGERA_TP3_13(rec.Codigo, Ano, mes), New ReciboPagamentoBusiness().VerificaFuncionarioGERA_TP3(rec.Codigo, Ano, mes))
                ' An employee whose query returns no records yields no rows and is absent from the
                ' report, with no message shown.
                If funcionarios.Count() > 0 Then
                    For Each item In funcionarios
                        ' consultaCalculoList is a form field, replaced for each employee record.
                        ' Each of its items turns into one ReciboPagamento row, so an employee
                        ' with seven calculation items produces seven rows that are later folded
                        ' into one report row.
                        consultaCalculoList = If(TipoCalc = "D", New ReciboPagamentoBusiness().VerificaItemCalculoGERA_TP3_13(item.Codigo, Ano, mes), New ReciboPagamentoBusiness().VerificaItemCalculoGERA_TP3(item.Codigo, Ano, mes))
                        For Each calculo In consultaCalculoList

                            ' The pension filter is checked per calculation item, before any field
                            ' is set. A skipped item therefore leaves the pending row untouched.
                            If item.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                                ' The test reads only employee fields, so either all of an
                                ' employee's items are skipped or none are. With the box
                                ' unchecked, an employee flagged for judicial pension is left out
                                ' of the report entirely.
                                Continue For
                            End If


                            ' reciboPagamento is a form field that must already hold an instance
                            ' on the first pass, because it is only replaced after each Add. The
                            ' NOME set here is overwritten further down by one of the two name
                            ' branches.
                            reciboPagamento.Codigo = item.Codigo
                            reciboPagamento.NOME = item.NOME

                            ' Only the year is stored at this point. The month text goes into
                            ' NomeMes below, according to the calculation and receipt types.
                            reciboPagamento.Ano = Ano

                            ' NomeMes depends on both TipoCalc and TipoRecibo. A TipoCalc other
                            ' than "M", "D" or "REC" leaves it unset.
                            If (Me.TipoCalc = "M") Then
                                If (Me.TipoRecibo = "8") Then
                                    ' MonthName accepts only 1 to 12 and uses the current
                                    ' culture's month names. A month of 3 gives "Mensal - "
                                    ' followed by that culture's name for March.
                                    reciboPagamento.NomeMes = "Mensal - " & MonthName(Mes)
                                ElseIf (Me.TipoRecibo = "13") Then
                                    ' TipoRecibo "13" stores the month value itself, with no name
                                    ' or prefix. The "D" and "REC" branches do the same.
                                    reciboPagamento.NomeMes = Mes
                                Else
                                    If Me.TipoRecibo <> "13" Then
                                        reciboPagamento.NomeMes = MonthName(Mes)
                                    End If
                                End If

                            ElseIf (Me.TipoCalc = "D") Then

                                If (Me.TipoRecibo = "13") Then
                                    reciboPagamento.NomeMes = Mes
                                ElseIf (Me.TipoRecibo = "" Or Me.TipoRecibo = "1" Or Me.TipoRecibo = "2" Or Me.TipoRecibo = "3" Or
                                       Me.TipoRecibo = "4" Or Me.TipoRecibo = "5" Or Me.TipoRecibo = "6" Or
                                       Me.TipoRecibo = "7" Or Me.TipoRecibo = "8" Or Me.TipoRecibo = "9" Or
                                       Me.TipoRecibo = "10" Or Me.TipoRecibo = "11" Or Me.TipoRecibo = "12") Then
                                    ' For the "D" calculation, the empty receipt type and "1"
                                    ' through "12" all get this prefix with the month number.
                                    ' Month 12 gives "13º Salário: 12".
                                    reciboPagamento.NomeMes = "13º Salário: " & Mes
                                Else
                                    If Me.TipoRecibo <> "1" Then
                                        ' Any other receipt type, such as "14", takes the name of
                                        ' the employee's own month from item.Mes, not the form's
                                        ' Mes.
                                        reciboPagamento.NomeMes = MonthName(item.Mes)
                                    End If
                                End If

                            ElseIf (Me.TipoCalc = "REC") Then
                                If Me.TipoRecibo = "8" Then
                                    ' Type "8" is handled here, which is why it is left out of the
                                    ' list below. Month 11 gives "Mensal - Rescisório: 11".
                                    reciboPagamento.NomeMes = "Mensal - Rescisório: " & Mes

                                ElseIf Me.TipoRecibo = "13" Then

                                    reciboPagamento.NomeMes = Mes
                                ElseIf Me.TipoRecibo = "" Or Me.TipoRecibo = "1" Or
                                       Me.TipoRecibo = "2" Or Me.TipoRecibo = "3" Or
                                       Me.TipoRecibo = "4" Or Me.TipoRecibo = "5" Or Me.TipoRecibo = "6" Or
                                       Me.TipoRecibo = "7" Or Me.TipoRecibo = "9" Or
                                        Me.TipoRecibo = "10" Or Me.TipoRecibo = "11" Or Me.TipoRecibo = "12" Then

                                    ' The empty type and "1" to "12" other than "8" get this
                                    ' prefix. Month 11 gives "Rescisório: 11".
                                    reciboPagamento.NomeMes = "Rescisório: " & Mes
                                Else
                                    If Me.TipoRecibo <> "1" Then
                                        ' As in the "D" branch, an unlisted receipt type uses the
                                        ' name of item.Mes rather than the form's month.
                                        reciboPagamento.NomeMes = MonthName(item.Mes)
                                    End If
                                End If

                            End If

                            ' These personal fields are copied from the employee record as they
                            ' are, with no conversion.
                            reciboPagamento.CPF = item.CPF
                            reciboPagamento.DataNascimento = item.DataNascimento
                            reciboPagamento.TipoPrev = item.TipoPrev
                            reciboPagamento.VincRais = item.VincRais
                            reciboPagamento.DIGITO = item.DIGITO

                            ' Except for TipoRecibo "13", the name carries the code padded to six
                            ' digits. Example: code 123 gives "NAME-000123".
                            If Me.TipoRecibo <> "13" Then
                                ' A code longer than six digits is printed in full. For example,
                                ' 1234567 gives "NAME-1234567".
                                reciboPagamento.NOME = item.NOME & "-" & Format(item.Codigo, "00000#")

                            Else
                                reciboPagamento.NOME = item.NOME
                            End If

                            Dim msg As String = ""
                            If String.IsNullOrEmpty(msg) Or [Shared].Empresa = 32 Then
                                Dim mensagem As Object = New ReciboPagamentoBusiness().verificaAFPAI02(Ano, Mes)

                                If Not IsNothing(mensagem) Then
                                    msg = mensagem
                                End If
                            End If

                            If String.IsNullOrEmpty(msg) Then
                                If Not IsNothing(item.DataNascimento) Then
                                    If CDbl(Mid(item.DataNascimento, 4, 2)) = mes Then
                                        msg = "Feliz Aniversário!"
                                    End If
                                End If
                            End If

                            msg = Me.BuscaMensagem(item.Codigo)

                            reciboPagamento.SECAO = item.SECAO
                            ' The description is looked up for the form's year and month, so a
                            ' section with no description for that period counts as missing.
                            Dim descricaoSecao As Object = New SecaoBusiness().GetSecaoDescricao(item.SECAO, Ano, Mes)
                            reciboPagamento.DESCRICAO = descricaoSecao

                            ' A missing section stops the whole run. Exit Function returns
                            ' Nothing, so no receipts are produced even for employees already
                            ' processed.
                            If reciboPagamento.DESCRICAO Is Nothing Then

                                MsgBox("Erro ao gerar. Funcionário(a) : " & item.Codigo & " está sem seção!", MsgBoxStyle.Information)
                                Exit Function
                            End If
                            ' With FxSal_fc_Calc set, the commission function, its description and
                            ' its salary range are used, and FaixaSalarial is not copied. In every
                            ' other case the regular function is used, and MostrarSegunda switches
                            ' only the description to the commission one.
                            If Not IsNothing(item.FxSal_fc_Calc) Then
                                If item.FxSal_fc_Calc Then
                                    reciboPagamento.CGFUNCAO = item.FuncaoComissao
                                    reciboPagamento.FUNCDESCR = item.DescricaoFComissao
                                    reciboPagamento.FxSalFuncaoComissao = item.FxSalFuncaoComissao

                                Else


                                    reciboPagamento.CGFUNCAO = item.CGFUNCAO
                                    ' A MostrarSegunda of Nothing is treated like False, and the
                                    ' regular description is kept.
                                    If Not IsNothing(item.MostrarSegunda) Then
                                        If item.MostrarSegunda Then
                                            reciboPagamento.FUNCDESCR = item.DescricaoFComissao
                                        Else
                                            reciboPagamento.FUNCDESCR = item.FUNCDESCR
                                        End If
                                    Else
                                        reciboPagamento.FUNCDESCR = item.FUNCDESCR
                                    End If
                                    reciboPagamento.FaixaSalarial = item.FaixaSalarial

                                End If
                            Else
                                ' The function code here is the regular one, whatever
                                ' MostrarSegunda says. Only the description text can switch.
                                reciboPagamento.CGFUNCAO = item.CGFUNCAO
                                If Not IsNothing(item.MostrarSegunda) Then
                                    If item.MostrarSegunda Then
                                        reciboPagamento.FUNCDESCR = item.DescricaoFComissao
                                    Else
                                        reciboPagamento.FUNCDESCR = item.FUNCDESCR
                                    End If
                                Else
                                    reciboPagamento.FUNCDESCR = item.FUNCDESCR
                                End If

                                reciboPagamento.FaixaSalarial = item.FaixaSalarial
                            End If

                            reciboPagamento.DataAdmissao = item.DataAdmissao
                            ' The salary-range lookup always uses item.FaixaSalarial, even when
                            ' the commission branch above was taken. The observation text is cut
                            ' to its first 50 characters.
                            Dim faixaSalarialItem = New FaixaSalarialBusiness().ListReciboPagamento(item.FaixaSalarial, Ano, Mes)
                            ' When no salary-range record is found, Observacao, Nivel, Classe and
                            ' Padrao stay at their defaults, since the row is a fresh object.
                            If Not faixaSalarialItem Is Nothing Then
                                reciboPagamento.Observacao = Mid(faixaSalarialItem.Observacao, 1, 50)
                                reciboPagamento.Nivel = faixaSalarialItem.Nivel
                                ' A Nothing Classe leaves the field untouched instead of copying
                                ' Nothing into it.
                                If Not IsNothing(faixaSalarialItem.Classe) Then
                                    reciboPagamento.Classe = faixaSalarialItem.Classe
                                End If
                                reciboPagamento.Padrao = faixaSalarialItem.Padrao
                            End If

                            reciboPagamento.MSG = msg

                            ' Only for TipoRecibo "13" do the bank fields carry the bank name as
                            ' "code - name". A name that is not found leaves "code - ".
                            If (Me.TipoRecibo = "13") Then
                                ' The name is looked up by BCOPAGTO. The same name is then
                                ' appended to both COD_BANCO and BCOPAGTO.
                                Dim nome_banco As String = New AgenciaBusiness().BuscaNomeBancoReciboPagamento(item.BCOPAGTO)
                                If nome_banco IsNot Nothing Then
                                    reciboPagamento.NomeBanco = nome_banco
                                Else
                                    reciboPagamento.NomeBanco = ""
                                End If
                                reciboPagamento.COD_BANCO = item.COD_BANCO & " - " & reciboPagamento.NomeBanco
                                reciboPagamento.BCOPAGTO = item.BCOPAGTO & " - " & reciboPagamento.NomeBanco
                            Else
                                ' Other receipt types copy both codes unchanged and never set
                                ' NomeBanco.
                                reciboPagamento.COD_BANCO = item.COD_BANCO
                                reciboPagamento.BCOPAGTO = item.BCOPAGTO
                            End If

                            reciboPagamento.AGENCIA = item.AGENCIA
                            reciboPagamento.NROCONTA = item.NROCONTA
                            ' Total is earnings minus deductions. A deduction of zero or less
                            ' counts as 0. Example: 1500 and 200 give 1300.
                            Dim Vencimento As Decimal = New CalculoBusiness().VerificaAdiantamentoVencimentoReciboPagamento_Mensal(item.Codigo, Ano, Mes)
                            reciboPagamento.VencimentoRecibo = Vencimento
                            ' Both amounts are queried with the same code, year and month for
                            ' every calculation item of an employee, so all of that employee's
                            ' rows carry the same pair. The folding loop therefore copies them
                            ' instead of summing.
                            Dim desconto As Decimal = New CalculoBusiness().VerificaAdiantamentoDescontoReciboPagamento_Mensal(item.Codigo, Ano, Mes)
                            If desconto > 0 Then
                                reciboPagamento.DescontoRecibo = desconto
                                reciboPagamento.Total = (Vencimento - desconto)
                            Else
                                reciboPagamento.DescontoRecibo = 0
                                reciboPagamento.Total = (Vencimento)
                            End If

                            reciboPagamento.LocalTrabalho = item.LocalTrabalho
                            ' The description lookup runs only when the code is set. Otherwise the
                            ' description keeps its default on the fresh row.
                            If Not IsNothing(item.LocalTrabalho) Then
                                Dim local_trabalho_desc As String = New LocalTrabalhoBusiness().GetDescricao(item.LocalTrabalho)
                                reciboPagamento.DescricaoLocalTrabalho = local_trabalho_desc
                            End If

                            ' RHControle and RHResponsavel follow the same pattern as the work
                            ' location: the code is copied first, and its description is fetched
                            ' only when the code is set.
                            reciboPagamento.RHControle = item.RHControle
                            If Not IsNothing(item.RHControle) Then
                                Dim rhcontrole_desc As String = New RHControleBusiness().GetDescricao(item.RHControle)
                                reciboPagamento.DescricaoRHControle = rhcontrole_desc
                            End If

                            reciboPagamento.Especialidade = item.Especialidade
                            If Not IsNothing(item.Especialidade) Then
                                ' A missing specialty description shows a message but does not
                                ' stop the run. The description field stays unset.
                                Dim rhcontrole_desc As String = New EspecialidadeBusiness().GetDescricao(item.Especialidade, item.SECAO)
                                If rhcontrole_desc IsNot Nothing Then
                                    reciboPagamento.DescricaoEspecialidade = rhcontrole_desc
                                Else
                                    ' The message appears once per calculation item, so an
                                    ' employee with five items sees it five times in one run.
                                    MsgBox("Verifique a função e especialidade do funcionário " & item.Codigo)
                                End If

                            End If

                            reciboPagamento.RHResponsavel = item.RHResponsavel
                            If Not IsNothing(item.RHResponsavel) Then
                                Dim rhresponsavel_desc As String = New RHResponsavelBusiness().GetDescricao(item.RHResponsavel)
                                reciboPagamento.DescricaoRHResponsavel = rhresponsavel_desc
                            End If

                            ' For company 39, none of the item-level fields (hours, item, values,
                            ' bases) are filled, so its rows carry only header data.
                            If [Shared].Empresa <> 39 Then

                                reciboPagamento.Horas = Nothing

                                ' Both lookups are keyed by employee code, calculation item code,
                                ' year and month. The reference lookup also takes the item's table
                                ' code.
                                Dim itemParcelaFuncionario = New FuncionarioBusiness().VerificaParcelas(item.Codigo, calculo.Item, Ano, Mes)
                                Dim itemReferenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(item.Codigo, calculo.Item, Ano, Mes, calculo.CODTAB)

                                If (Not itemParcelaFuncionario Is Nothing) Then
                                    ' Priority for the Horas column: installment progress first,
                                    ' shown as quantity/parcels (for example 3/10). Next comes a
                                    ' non-empty reference text. Only then the computed hours.
                                    reciboPagamento.Horas = CInt(itemParcelaFuncionario.QUANTIDADE) & "/" & CInt(itemParcelaFuncionario.PARCELAS)
                                ElseIf (Not itemReferenciaItem Is Nothing) AndAlso itemReferenciaItem.ReferenciaItem <> "" Then
                                    reciboPagamento.Horas = itemReferenciaItem.ReferenciaItem
                                Else
                                    ' Hours text uses a comma as the decimal mark; text without
                                    ' one counts as having no decimal part. Example: "8,5000"
                                    ' keeps "8,5000", while "8,0000" prints as "8".
                                    If (calculo.Horas = "0,0000" Or calculo.Horas = "0") Then
                                        reciboPagamento.Horas = "0"
                                    Else
                                        ' Text that uses a period, such as "8.5", has no comma, so
                                        ' its decimal part counts as 0 and "8.5" is shown
                                        ' unchanged. Non-numeric text after the comma makes CInt
                                        ' throw, which ends the run in the Catch.
                                        Dim valoresSeparados() As String = Split(calculo.Horas, ",")
                                        ' decimalValor is a String, so the whole number from CInt
                                        ' is turned into text before it is compared with "0".
                                        ' "5000" differs from "0", while "0000" becomes "0".
                                        Dim decimalValor As String = If(valoresSeparados.Length > 1, CInt(valoresSeparados(1)), 0)
                                        If decimalValor <> "0" Then
                                            reciboPagamento.Horas = calculo.Horas
                                        Else
                                            reciboPagamento.Horas = valoresSeparados(0)
                                        End If
                                    End If

                                End If

                                ' The stored item code later decides both the earnings/deduction
                                ' split and which report slot this row fills.
                                reciboPagamento.Item = CInt(calculo.Item)
                                ' Item codes below 500 are earnings and codes from 500 up are
                                ' deductions. The same split decides whether a value adds to or
                                ' subtracts from each base below.
                                If CDbl(calculo.Item) < 500 Then
                                    ' A row sets only one of Vencimento and Desconto. The other
                                    ' stays unset and reads as 0 when folded.
                                    reciboPagamento.Vencimento = CDec(calculo.Valor)
                                    reciboPagamento.DescricaoItem = calculo.Descricao
                                Else
                                    reciboPagamento.Desconto = CDec(calculo.Valor)
                                    reciboPagamento.DescricaoItem = calculo.Descricao
                                End If

                                ' Only table 01 items contribute to BASE.
                                If calculo.CODTAB = "01" Then
                                    If CDbl(calculo.Item) < 500 Then
                                        reciboPagamento.BASE = reciboPagamento.BASE & calculo.Valor
                                    Else
                                        reciboPagamento.BASE = reciboPagamento.BASE - calculo.Valor
                                    End If
                                End If

                                ' TipoPrev 2 uses the RPPS incidence flag and any other type uses
                                ' the INSS flag. Both feed the same INSS field.
                                If CDbl(item.TipoPrev) = 2 Then
                                    If calculo.IncRPPS = "S" Then
                                        If CDbl(calculo.Item) < 500 Then
                                            reciboPagamento.INSS = reciboPagamento.INSS & calculo.Valor
                                        Else
                                            reciboPagamento.INSS = reciboPagamento.INSS - calculo.Valor
                                        End If

                                    End If
                                Else
                                    ' With INCINSS "S", the same rule as for RPPS applies:
                                    ' earnings add to INSS and deductions take away from it.
                                    If calculo.INCINSS = "S" Then
                                        If CDbl(calculo.Item) < 500 Then
                                            reciboPagamento.INSS = reciboPagamento.INSS & calculo.Valor
                                        Else
                                            reciboPagamento.INSS = reciboPagamento.INSS - calculo.Valor
                                        End If

                                    End If
                                End If


                                ' FGTS incidence does not depend on the pension type. The item's
                                ' flag alone decides.
                                If calculo.INCFGTS = "S" Then
                                    If CDbl(calculo.Item) < 500 Then
                                        reciboPagamento.FGTS = reciboPagamento.FGTS & calculo.Valor
                                    Else
                                        reciboPagamento.FGTS = reciboPagamento.FGTS - calculo.Valor
                                    End If
                                End If

                                ' Only earnings feed SalarioBase. A flagged deduction leaves it
                                ' unchanged.
                                If calculo.SalarioBase Then
                                    If CDbl(calculo.Item) < 500 Then
                                        reciboPagamento.SalarioBase = reciboPagamento.SalarioBase & calculo.Valor
                                    End If
                                End If

                            End If

                            ' Without an FGTS date, both the base and the value are zeroed for
                            ' this row. Otherwise the value is 8% of the base, or 2% when VincRais
                            ' is 55. Example: a base of 1000 gives 80, or 20 for VincRais 55.
                            If IsNothing(item.DTFGTS) Or item.DTFGTS Is Nothing Then
                                reciboPagamento.FGTS = 0
                                reciboPagamento.ValorFGTS = 0
                            Else
                                ' This step and the tax steps below sit outside the company 39
                                ' test, so they run for every company. For company 39, FGTS was
                                ' never filled, and CDbl of it gives 0.
                                If CDbl(item.VincRais) <> 55 Then
                                    ' Each row is fresh, so FGTS holds only this item's part.
                                    ' ValorFGTS is therefore per item and is summed when folding:
                                    ' items of 1000 and 500 give 80 and 40, which total 120.
                                    reciboPagamento.ValorFGTS = (CDbl(reciboPagamento.FGTS) * 8) / 100
                                Else
                                    reciboPagamento.ValorFGTS = (CDbl(reciboPagamento.FGTS) * 2) / 100
                                End If
                            End If


                            If calculo.CODTAB = "21" Then
                                If calculo.CODTAB = "11" Or calculo.CODTAB = "14" Then
                                    reciboPagamento.PREV = calculo.Valor
                                Else
                                    If calculo.INCIRRF = "S" And calculo.CODTAB <> "04" Then
                                        If CDbl(calculo.Item) < 500 Then
                                            reciboPagamento.IRRF = reciboPagamento.IRRF & calculo.Valor
                                        Else
                                            reciboPagamento.IRRF = reciboPagamento.IRRF - calculo.Valor
                                        End If
                                    End If
                                End If
                            Else
                                ' Items of table 11 or 14 set PREV to their own value instead of
                                ' adding to it, so a later such item replaces an earlier one.
                                If calculo.CODTAB = "11" Or calculo.CODTAB = "14" Then
                                    reciboPagamento.PREV = calculo.Valor
                                Else
                                    ' IRRF follows the same sign rule as the other bases: earnings
                                    ' add and deductions subtract.
                                    If calculo.INCIRRF = "S" Then
                                        If CDbl(calculo.Item) < 500 Then
                                            reciboPagamento.IRRF = reciboPagamento.IRRF & calculo.Valor
                                        Else
                                            reciboPagamento.IRRF = reciboPagamento.IRRF - calculo.Valor
                                        End If
                                    End If
                                End If
                            End If

                            ' The Horas text of a table 13 item is kept as FXIRRF. It is then
                            ' summed with the other rows of the same employee when folding.
                            If calculo.CODTAB = "13" Then
                                ' A table 13 item without Horas sets FXIRRF to 0.
                                If Not IsNothing(calculo.Horas) Then
                                    reciboPagamento.FXIRRF = calculo.Horas
                                Else
                                    reciboPagamento.FXIRRF = 0
                                End If

                            End If


                            ' Each calculation item that passes the pension filter becomes one
                            ' row, including for company 39, whose rows lack the item fields.
                            reciboList.Add(reciboPagamento)

                            ' A fresh instance is needed after each Add. Reusing the same object
                            ' would make every list entry point to the last item's values.
                            reciboPagamento = New ReciboPagamento

                        Next

                    Next 'funcionarios
                End If

            Next 'rec

            ' Rows move to the total list and the working list is replaced. Folding then reads
            ' only reciboListTotal.
            reciboListTotal.AddRange(reciboList)
            reciboList = New List(Of ReciboPagamento)

            ' One report row per distinct code. Header fields are copied from every item, so the
            ' last item of the employee wins.
            Dim chapas As List(Of Int32) = (From a In reciboListTotal Select a.Codigo).Distinct.ToList
            For Each chapa In chapas

                ' A new report row per code means all nineteen slots start at 0. Each summed base
                ' also starts from its default, which CDec turns into 0 on the first addition.
                relatorio = New RelatorioReciboPagamento
                ' Items are read in the order they were added, which follows the query order, so
                ' slot 1 holds the employee's first calculation item.
                For Each item In (From a In reciboListTotal Where a.Codigo = chapa).ToList

                    relatorio.Codigo = item.Codigo
                    relatorio.NOME = item.NOME
                    relatorio.Ano = item.Ano
                    relatorio.Mes = item.Mes
                    ' NomeMes comes from the row, so it reflects the TipoCalc and TipoRecibo rules
                    ' applied when the row was built.
                    relatorio.NomeMes = item.NomeMes
                    relatorio.DIGITO = item.DIGITO
                    relatorio.SECAO = item.SECAO
                    relatorio.DESCRICAO = item.DESCRICAO
                    relatorio.CGFUNCAO = item.CGFUNCAO
                    relatorio.FUNCDESCR = item.FUNCDESCR
                    relatorio.COD_BANCO = item.COD_BANCO
                    relatorio.BCOPAGTO = item.BCOPAGTO
                    relatorio.AGENCIA = item.AGENCIA
                    relatorio.NROCONTA = item.NROCONTA
                    relatorio.MSG = item.MSG
                    relatorio.FaixaSalarial = item.FaixaSalarial
                    relatorio.DataAdmissao = item.DataAdmissao
                    relatorio.Observacao = item.Observacao

                    ' Bases are summed across the employee's items and rounded to two decimals.
                    ' Items whose value is Nothing add nothing.
                    If Not item.BASE Is Nothing Then
                        ' Example: BASE values of 1500 and -200 on two items of the same employee
                        ' sum to 1300.
                        relatorio.BASE = Utils.FormatDecimal(CDec(relatorio.BASE) + CDec(item.BASE), 2)
                    End If

                    If Not item.INSS Is Nothing Then
                        relatorio.INSS = Utils.FormatDecimal(CDec(relatorio.INSS) + CDec(item.INSS), 2)
                    End If

                    If Not item.FGTS Is Nothing Then
                        relatorio.FGTS = Utils.FormatDecimal(CDec(relatorio.FGTS) + CDec(item.FGTS), 2)
                    End If

                    If Not item.ValorFGTS Is Nothing Then
                        relatorio.ValorFGTS = Utils.FormatDecimal(CDec(relatorio.ValorFGTS) + CDec(item.ValorFGTS), 2)
                    End If

                    If Not item.IRRF Is Nothing Then
                        relatorio.IRRF = Utils.FormatDecimal(CDec(relatorio.IRRF) + CDec(item.IRRF), 2)
                    End If

                    If Not item.FXIRRF Is Nothing Then
                        relatorio.FXIRRF = Utils.FormatDecimal(CDec(relatorio.FXIRRF) + CDec(item.FXIRRF), 2)
                    End If

                    ' Copying rather than summing matters here. Every row of the employee already
                    ' carries the same totals, so summing would multiply them by the number of
                    ' items.
                    relatorio.VencimentoRecibo = item.VencimentoRecibo
                    relatorio.DescontoRecibo = item.DescontoRecibo
                    relatorio.Total = item.Total

                    ' Each item goes into the first of nineteen slots whose Item is still 0. Items
                    ' past the nineteenth match no branch and are dropped without notice. An item
                    ' whose code is 0 leaves its slot free, so the next item overwrites it.
                    If relatorio.Item1 = 0 Then
                        relatorio.Item1 = item.Item
                        relatorio.Horas1 = item.Horas
                        ' CDec of an unset value gives 0, so an earning slot shows a zero
                        ' deduction and a deduction slot shows a zero earning.
                        relatorio.Vencimento1 = CDec(item.Vencimento)
                        relatorio.Desconto1 = CDec(item.Desconto)
                        relatorio.DescricaoItem1 = item.DescricaoItem
                    ElseIf relatorio.Item2 = 0 Then

                        ' Every slot repeats the same five assignments. Adding a field to the
                        ' slots means changing all nineteen branches alike.
                        relatorio.Item2 = item.Item
                        relatorio.Horas2 = item.Horas
                        relatorio.Vencimento2 = CDec(item.Vencimento)
                        relatorio.Desconto2 = CDec(item.Desconto)
                        relatorio.DescricaoItem2 = item.DescricaoItem

                    ElseIf relatorio.Item3 = 0 Then

                        relatorio.Item3 = item.Item
                        relatorio.Horas3 = item.Horas
                        relatorio.Vencimento3 = CDec(item.Vencimento)
                        relatorio.Desconto3 = CDec(item.Desconto)
                        relatorio.DescricaoItem3 = item.DescricaoItem

                    ElseIf relatorio.Item4 = 0 Then

                        relatorio.Item4 = item.Item
                        relatorio.Horas4 = item.Horas
                        relatorio.Vencimento4 = CDec(item.Vencimento)
                        relatorio.Desconto4 = CDec(item.Desconto)
                        relatorio.DescricaoItem4 = item.DescricaoItem

                    ElseIf relatorio.Item5 = 0 Then

                        relatorio.Item5 = item.Item
                        relatorio.Horas5 = item.Horas
                        relatorio.Vencimento5 = CDec(item.Vencimento)
                        relatorio.Desconto5 = CDec(item.Desconto)
                        relatorio.DescricaoItem5 = item.DescricaoItem

                    ElseIf relatorio.Item6 = 0 Then

                        relatorio.Item6 = item.Item
                        relatorio.Horas6 = item.Horas
                        relatorio.Vencimento6 = CDec(item.Vencimento)
                        relatorio.Desconto6 = CDec(item.Desconto)
                        relatorio.DescricaoItem6 = item.DescricaoItem

                    ElseIf relatorio.Item7 = 0 Then

                        relatorio.Item7 = item.Item
                        relatorio.Horas7 = item.Horas
                        relatorio.Vencimento7 = CDec(item.Vencimento)
                        relatorio.Desconto7 = CDec(item.Desconto)
                        relatorio.DescricaoItem7 = item.DescricaoItem

                    ElseIf relatorio.Item8 = 0 Then

                        relatorio.Item8 = item.Item
                        relatorio.Horas8 = item.Horas
                        relatorio.Vencimento8 = CDec(item.Vencimento)
                        relatorio.Desconto8 = CDec(item.Desconto)
                        relatorio.DescricaoItem8 = item.DescricaoItem

                    ElseIf relatorio.Item9 = 0 Then

                        relatorio.Item9 = item.Item
                        relatorio.Horas9 = item.Horas
                        relatorio.Vencimento9 = CDec(item.Vencimento)
                        relatorio.Desconto9 = CDec(item.Desconto)
                        relatorio.DescricaoItem9 = item.DescricaoItem

                    ElseIf relatorio.Item10 = 0 Then

                        relatorio.Item10 = item.Item
                        relatorio.Horas10 = item.Horas
                        relatorio.Vencimento10 = CDec(item.Vencimento)
                        relatorio.Desconto10 = CDec(item.Desconto)
                        relatorio.DescricaoItem10 = item.DescricaoItem

                    ElseIf relatorio.Item11 = 0 Then

                        relatorio.Item11 = item.Item
                        relatorio.Horas11 = item.Horas
                        relatorio.Vencimento11 = CDec(item.Vencimento)
                        relatorio.Desconto11 = CDec(item.Desconto)
                        relatorio.DescricaoItem11 = item.DescricaoItem

                    ElseIf relatorio.Item12 = 0 Then

                        relatorio.Item12 = item.Item
                        relatorio.Horas12 = item.Horas
                        relatorio.Vencimento12 = CDec(item.Vencimento)
                        relatorio.Desconto12 = CDec(item.Desconto)
                        relatorio.DescricaoItem12 = item.DescricaoItem

                    ElseIf relatorio.Item13 = 0 Then

                        relatorio.Item13 = item.Item
                        relatorio.Horas13 = item.Horas
                        relatorio.Vencimento13 = CDec(item.Vencimento)
                        relatorio.Desconto13 = CDec(item.Desconto)
                        relatorio.DescricaoItem13 = item.DescricaoItem

                    ElseIf relatorio.Item14 = 0 Then

                        relatorio.Item14 = item.Item
                        relatorio.Horas14 = item.Horas
                        relatorio.Vencimento14 = CDec(item.Vencimento)
                        relatorio.Desconto14 = CDec(item.Desconto)
                        relatorio.DescricaoItem14 = item.DescricaoItem

                    ElseIf relatorio.Item15 = 0 Then

                        relatorio.Item15 = item.Item
                        relatorio.Horas15 = item.Horas
                        relatorio.Vencimento15 = CDec(item.Vencimento)
                        relatorio.Desconto15 = CDec(item.Desconto)
                        relatorio.DescricaoItem15 = item.DescricaoItem

                    ElseIf relatorio.Item16 = 0 Then

                        relatorio.Item16 = item.Item
                        relatorio.Horas16 = item.Horas
                        relatorio.Vencimento16 = CDec(item.Vencimento)
                        relatorio.Desconto16 = CDec(item.Desconto)
                        relatorio.DescricaoItem16 = item.DescricaoItem

                    ElseIf relatorio.Item17 = 0 Then

                        relatorio.Item17 = item.Item
                        relatorio.Horas17 = item.Horas
                        relatorio.Vencimento17 = CDec(item.Vencimento)
                        relatorio.Desconto17 = CDec(item.Desconto)
                        relatorio.DescricaoItem17 = item.DescricaoItem

                    ElseIf relatorio.Item18 = 0 Then

                        relatorio.Item18 = item.Item
                        relatorio.Horas18 = item.Horas
                        relatorio.Vencimento18 = CDec(item.Vencimento)
                        relatorio.Desconto18 = CDec(item.Desconto)
                        relatorio.DescricaoItem18 = item.DescricaoItem

                    ElseIf relatorio.Item19 = 0 Then

                        relatorio.Item19 = item.Item
                        relatorio.Horas19 = item.Horas
                        relatorio.Vencimento19 = CDec(item.Vencimento)
                        relatorio.Desconto19 = CDec(item.Desconto)
                        relatorio.DescricaoItem19 = item.DescricaoItem

                    End If

                Next
                ' The report row is added only after all of this employee's items are placed, so
                ' it holds the last header values and the complete sums.
                relatorioListTotal.Add(relatorio)

            Next

            ' The returned list is the form field itself. A later call clears it, which also
            ' empties the list a caller kept from this call.
            Return relatorioListTotal
        Catch ex As Exception

            ' Any exception ends the run with Nothing after showing its message. Callers must check
            ' for Nothing.
            MsgBox("Erro ao gerar: " & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

#End Region

#End Region

End Class
