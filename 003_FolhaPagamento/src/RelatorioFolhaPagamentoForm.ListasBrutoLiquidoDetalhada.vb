' Builds the row lists behind the payroll reports. For every employee returned by the period
' query, it fetches that employee's payroll records and turns them into flat
' RelatorioFolhaPagamento rows. Rows are gathered per employee in reciboList and then appended to
' reciboListTotal. GeraResBrutoLiq makes one gross/net summary row per record, while Gera and
' GaraEducacao share GeraListaDetalhada to make one row per calculation item. TipoCalc picks the
' query family in both paths: "D" for the _13/_DEC methods, "REC" for the _REC ones, anything else
' for the plain ones. Both paths work through shared form fields, so each run resets them first
' and leaves its output in reciboListTotal instead of returning it.
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.Data

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits Form

#Region "Fields"



#End Region

    ''' <summary>
    ''' Fills reciboListTotal with one summary row per payroll record of each employee found by Sql
    ''' and Sqlano: gross, net, deductions and the salary band's base value, plus function and
    ''' section data. It has no Return, so it yields Nothing and callers read reciboListTotal.
    ''' </summary>
    Function GeraResBrutoLiq(Sql, Sqlano)
      
        ' Any exception ends the run with its message, and rows already moved into reciboListTotal
        ' stay there.
        Try
            ' Reset so no choice from a previous run remains in these shared fields when the
            ' Selecao calls below run.
            secoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            funcoesSelecionadas = Nothing

            ' ContarTodos is cleared and then replaced by the query result below, while the other
            ' lists start empty to collect this run's rows.
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()
            ' Lets the form handle pending window messages before the long query loop starts.
            Application.DoEvents()

            If TipoCalc = "D" Then
                ContarTodos = DirectCast(New Business.RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionario_13(Sqlano, Sql), List(Of RelatorioFolhaPagamento))
                filtroItem = False
            ElseIf TipoCalc = "REC" Then
                ContarTodos = DirectCast(New Business.RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionario_REC(Sqlano, Sql), List(Of RelatorioFolhaPagamento))
                filtroItem = False
            Else

                ContarTodos = DirectCast(New Business.RelatorioFolhaPagamentoBusiness().VerificaTodosFuncionario(Sqlano, Sql), List(Of RelatorioFolhaPagamento))
                filtroItem = False
            End If

            ' Called only after ContarTodos holds the new employee list for the period.
            SelecaoFuncionarios()

            SelecaoSecoes()

            SelecaoFuncoes()

            SelecaoLocalTrabalho()

            ' Each entry supplies the Codigo, Ano and Mes used to query that employee's records
            ' for the period.
            For Each item As RelatorioFolhaPagamento In ContarTodos
                ' Declared without a type, so Count and the members read below are resolved at run
                ' time.
                Dim resultado  


                If TipoCalc = "D" Then
                    resultado = New RelatorioFolhaPagamentoBusiness().VerificaFuncionario_13(item.Codigo, item.Ano, item.Mes)
                ElseIf TipoCalc = "REC" Then
                    resultado = New RelatorioFolhaPagamentoBusiness().VerificaFuncionario_REC(item.Codigo, item.Ano, item.Mes)
                Else
                    resultado = New RelatorioFolhaPagamentoBusiness().VerificaFuncionario(item.Codigo, item.Ano, item.Mes)
                End If
                If resultado.Count > 0 Then

                    For Each itemresult In (resultado)
                        ' folhaPagamento is a form-level instance filled field by field. It is
                        ' added to reciboList and then replaced by a new instance, so each added
                        ' row keeps its own values.
                        folhaPagamento.Codigo = itemresult.Codigo
                        folhaPagamento.NOME = itemresult.NOME
                        folhaPagamento.Ano = itemresult.Ano
                        folhaPagamento.Mes = itemresult.Mes
                        folhaPagamento.FaixaSalarial = itemresult.FaixaSalarial

                        folhaPagamento.DataAdmissao = itemresult.DataAdmissao
                        folhaPagamento.VincRais = itemresult.VincRais
                        folhaPagamento.CGFUNCAO = itemresult.CGFUNCAO
                    
                        ' MostrarSegunda is checked for Nothing first. When it is True, the
                        ' commission function code and description replace the regular ones.
                        ' Otherwise only the regular description is copied, since CGFUNCAO was
                        ' already set above.
                        If (itemresult.MostrarSegunda IsNot Nothing AndAlso itemresult.MostrarSegunda = True) Then
                            folhaPagamento.CGFUNCAO = itemresult.FuncaoComissao
                            folhaPagamento.FUNCDESCR = itemresult.DescricaoFComissao
                        Else
                            folhaPagamento.FUNCDESCR = itemresult.FUNCDESCR
                        End If
                        folhaPagamento.TIPMOVTO = itemresult.TIPMOVTO
                        folhaPagamento.TipoMovimento = itemresult.TipoMovimento
                        folhaPagamento.SECAO = itemresult.SECAO
                        ' The section description is looked up for the record's own year and
                        ' month; when none is found the row shows a fixed placeholder text.
                        Dim descricaoSecao = New SecaoBusiness().GetSecaoDescricao(itemresult.SECAO, itemresult.Ano, itemresult.Mes)

                        If descricaoSecao IsNot Nothing Then
                            folhaPagamento.DESCRICAO = descricaoSecao
                        Else
                            folhaPagamento.DESCRICAO = "Seção não encontrada"
                          
                        End If

                        ' The value from the ValorSalarioLiquido call is stored as Desconto, and
                        ' SalarioLiquido is gross minus that value, with Nothing counted as 0.
                        ' Example: gross 3000 and a returned 450 give SalarioLiquido 2550 and
                        ' Desconto 450. The three branches differ only in which query pair they
                        ' call.
                        If TipoCalc = "D" Then
                            Dim ValorSalarioBruto = New RelatorioFolhaPagamentoBusiness().ValorSalarioBruto_DEC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioBruto = ValorSalarioBruto
                            Dim ValorSalarioLiquido = New RelatorioFolhaPagamentoBusiness().ValorSalarioLiquido_DEC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioLiquido = ValorSalarioBruto - IIf(IsNothing(ValorSalarioLiquido), 0, ValorSalarioLiquido)
                            folhaPagamento.Desconto = ValorSalarioLiquido
                        ElseIf TipoCalc = "REC" Then
                            Dim ValorSalarioBruto = New RelatorioFolhaPagamentoBusiness().ValorSalarioBruto_REC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioBruto = ValorSalarioBruto
                            Dim ValorSalarioLiquido = New RelatorioFolhaPagamentoBusiness().ValorSalarioLiquido_REC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioLiquido = ValorSalarioBruto - IIf(IsNothing(ValorSalarioLiquido), 0, ValorSalarioLiquido)
                            folhaPagamento.Desconto = ValorSalarioLiquido
                        Else
                            Dim ValorSalarioBruto = New RelatorioFolhaPagamentoBusiness().ValorSalarioBruto(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioBruto = ValorSalarioBruto
                            Dim ValorSalarioLiquido = New RelatorioFolhaPagamentoBusiness().ValorSalarioLiquido(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioLiquido = ValorSalarioBruto - IIf(IsNothing(ValorSalarioLiquido), 0, ValorSalarioLiquido)
                            folhaPagamento.Desconto = ValorSalarioLiquido
                        End If

                        ' The base salary comes from the employee's salary band valid for that
                        ' year and month, rounded to two decimals by FormatNumber; with no band
                        ' found it is 0.
                        Dim faixa = New FaixaSalarialBusiness().VerificaValorFaixaSalarial(folhaPagamento.FaixaSalarial, itemresult.Ano, itemresult.Mes)
                        If faixa Is Nothing Then
                            folhaPagamento.SalarioBase = 0
                        Else
                            folhaPagamento.SalarioBase = FormatNumber(faixa.VALOR, 2)
                        End If

                        reciboList.Add(folhaPagamento)
                        folhaPagamento = New RelatorioFolhaPagamento()
                    Next
                End If
                ' Runs once per employee even when no records came back, in which case an empty
                ' list is appended.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of RelatorioFolhaPagamento)()

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatório", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
       
    End Function

#Region "GERAR LISTAS"

    ''' <summary>
    ''' The full payroll listing: one row per calculated item of each selected employee (earnings
    ''' below 500 on the Vencimento side, deductions on the Desconto side), with the employee's
    ''' address, function, section and salary band, as GERA_RESUMIDA and GeraResBrutoLiq build theirs.
    ''' </summary>
    Public Function Gera(Sql, Sqlano)
        Return GeraListaDetalhada(Sql, Sqlano, False)
    End Function

    ''' <summary>The same listing over the education payroll (the *Educacao queries).</summary>
    Public Function GaraEducacao(Sql, Sqlano)
        Return GeraListaDetalhada(Sql, Sqlano, True)
    End Function

    ''' <summary>
    ''' Shared body of Gera and GaraEducacao. At every query step, educacao selects the *Educacao
    ''' variant, while TipoCalc selects the family as in GeraResBrutoLiq. It fills reciboListTotal
    ''' and always returns Nothing. Any exception ends the run with a message box, and rows already
    ''' moved into reciboListTotal stay there.
    ''' </summary>
    Private Function GeraListaDetalhada(Sql As Object, Sqlano As Object, educacao As Boolean)
        Try
            secoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            funcoesSelecionadas = Nothing
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()
            Application.DoEvents()
            ' One business instance serves every query of the run.
            Dim negocio As New RelatorioFolhaPagamentoBusiness
            If TipoCalc = "D" Then
                ContarTodos = If(educacao, negocio.VerificaTodosFuncionario_13Educacao(Sqlano, Sql), negocio.VerificaTodosFuncionario_13(Sqlano, Sql))
            ElseIf TipoCalc = "REC" Then
                ContarTodos = If(educacao, negocio.VerificaTodosFuncionario_RECEducacao(Sqlano, Sql), negocio.VerificaTodosFuncionario_REC(Sqlano, Sql))
            Else
                ContarTodos = DirectCast(If(educacao, negocio.VerificaTodosFuncionarioEducacao(Sqlano, Sql), negocio.VerificaTodosFuncionario(Sqlano, Sql)), List(Of RelatorioFolhaPagamento))
            End If
            ' filtroItem is False on every path and is passed, together with the full ContarTodos
            ' list, to each VerificaItemCalculo call below.
            filtroItem = False
            SelecaoFuncionarios()
            SelecaoSecoes()
            SelecaoFuncoes()
            SelecaoLocalTrabalho()
            For Each funcionario As RelatorioFolhaPagamento In ContarTodos
                Dim dados As List(Of RelatorioFolhaPagamento)
                If TipoCalc = "D" Then
                    dados = If(educacao, negocio.VerificaFuncionario_13Educacao(funcionario.Codigo, funcionario.Ano, funcionario.Mes), negocio.VerificaFuncionario_13(funcionario.Codigo, funcionario.Ano, funcionario.Mes))
                ElseIf TipoCalc = "REC" Then
                    dados = If(educacao, negocio.VerificaFuncionario_RECEducacao(funcionario.Codigo, funcionario.Ano, funcionario.Mes), negocio.VerificaFuncionario_REC(funcionario.Codigo, funcionario.Ano, funcionario.Mes))
                Else
                    dados = If(educacao, negocio.VerificaFuncionarioEducacao(funcionario.Codigo, funcionario.Ano, funcionario.Mes), negocio.VerificaFuncionario(funcionario.Codigo, funcionario.Ano, funcionario.Mes))
                End If
                ' An employee whose query returns Nothing contributes no rows. An empty list also
                ' yields none but still reaches the append below.
                If dados Is Nothing Then Continue For
                For Each i In dados
                    If TipoCalc = "D" Then
                        ' consultaCalculoList is replaced for each record and then handed, through
                        ' the shared field, to SelecaoCalculoItens before any row is built from
                        ' it.
                        consultaCalculoList = negocio.VerificaItemCalculo_13(i.Codigo, i.Ano, i.Mes, ContarTodos, filtroItem)
                    ElseIf TipoCalc = "REC" Then
                        consultaCalculoList = negocio.VerificaItemCalculo_REC(i.Codigo, i.Ano, i.Mes, ContarTodos, filtroItem)
                    Else
                        consultaCalculoList = negocio.VerificaItemCalculo(i.Codigo, i.Ano, i.Mes, ContarTodos, filtroItem)
                    End If
                    SelecaoCalculoItens()
                    ' Looked up once per record and reused for all of its item rows; a missing
                    ' description becomes the placeholder text below.
                    Dim descricaoSecao = New SecaoBusiness().GetSecaoDescricao(i.SECAO, i.Ano, i.Mes)
                    For Each reciboCalculo In consultaCalculoList
                        folhaPagamento.Ano = i.Ano
                        folhaPagamento.Mes = i.Mes
                        folhaPagamento.Codigo = i.Codigo
                        folhaPagamento.NOME = i.Nome
                        folhaPagamento.ENDERECO = i.Endereco
                        folhaPagamento.BAIRRO = i.Bairro
                        folhaPagamento.CIDADE = i.Cidade
                        folhaPagamento.UF = i.UF
                        ' CEP is joined with its extension only when both are present, so 12345
                        ' and 678 give 12345-678. If either is Nothing the field is empty.
                        folhaPagamento.CEP = If(Not IsNothing(i.CEP) And Not IsNothing(i.EXT_CEP), i.CEP & "-" & i.EXT_CEP, "")
                        folhaPagamento.DDD = i.DDD
                        folhaPagamento.TELEFONE = i.Telefone
                        folhaPagamento.CGFUNCAO = i.CGFUNCAO
                        If i.MostrarSegunda IsNot Nothing AndAlso i.MostrarSegunda = True Then
                            folhaPagamento.CGFUNCAO = i.FuncaoComissao
                            folhaPagamento.FUNCDESCR = i.DescricaoFComissao
                        Else
                            folhaPagamento.FUNCDESCR = i.FUNCDESCR
                        End If
                        folhaPagamento.LocalTrabalho = i.LocalTrabalho
                        folhaPagamento.ATIVID = i.ATIVID
                        folhaPagamento.DataDemissao = CType(i.DataDemissao, System.Nullable(Of Date))
                        folhaPagamento.DataAdmissao = i.DataAdmissao
                        folhaPagamento.FaixaSalarial = i.FaixaSalarial
                        folhaPagamento.VincRais = i.VincRais
                        folhaPagamento.TIPMOVTO = i.TIPMOVTO
                        folhaPagamento.TipoMovimento = i.TipoMovimento
                        folhaPagamento.SECAO = i.SECAO
                        folhaPagamento.DESCRICAO = If(descricaoSecao IsNot Nothing, descricaoSecao, "Seção não encontrada")
                        ' Items below 500 fill the earnings columns and the rest fill the
                        ' deduction columns, so item 10 lands in Vencimento and item 500 in
                        ' Desconto. Item itself is set only on the earnings side. With the
                        ' hide-values box checked, the value becomes Nothing but the "item -
                        ' description" text is still filled.
                        If reciboCalculo.Item < 500 Then
                            folhaPagamento.Item = reciboCalculo.Item
                            folhaPagamento.VencimentoRecibo = If(Me.ocultarValorCheckBox.CheckState = CheckState.Checked, Nothing, reciboCalculo.Valor)
                            folhaPagamento.DescricaoItemVencimento = reciboCalculo.Item & " - " & reciboCalculo.Descricao & ""
                        Else
                            folhaPagamento.DescontoRecibo = If(Me.ocultarValorCheckBox.CheckState = CheckState.Checked, Nothing, reciboCalculo.Valor)
                            folhaPagamento.DescricaoItemDesconto = reciboCalculo.Item & " - " & reciboCalculo.Descricao & ""
                        End If
                        ' Each calculation item becomes its own row, so an employee's identity,
                        ' address and section fields repeat across all of their item rows.
                        reciboList.Add(folhaPagamento)
                        folhaPagamento = New RelatorioFolhaPagamento()
                    Next
                Next
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of RelatorioFolhaPagamento)()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Relatório", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The return value carries nothing; the report data is in reciboListTotal.
        Return Nothing
    End Function

#End Region

End Class
