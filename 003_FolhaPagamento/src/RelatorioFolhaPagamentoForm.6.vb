Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.Data

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits Form

#Region "Fields"



#End Region

    Function GeraResBrutoLiq(Sql, Sqlano)
      
        ' Any exception ends the run silently, and rows already moved into reciboListTotal stay
        ' there.
        Try
            secoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            funcoesSelecionadas = Nothing

            ' All four lists must already exist before this runs, since Clear is called on them.
            ' The folhaPagamento field must also hold an instance, since the first row is written
            ' into it.
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()
            ' Lets the form process pending messages before the long series of queries.
            Application.DoEvents()

            ' "D" selects the year-end bonus queries and "REC" its own set; any other value uses
            ' regular payroll. The same choice is repeated for every per-employee call.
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

            SelecaoFuncionarios()

            SelecaoSecoes()

            SelecaoFuncoes()

            SelecaoLocalTrabalho()

            For Each item As RelatorioFolhaPagamento In ContarTodos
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
                        folhaPagamento.Codigo = itemresult.Codigo
                        folhaPagamento.NOME = itemresult.NOME
                        folhaPagamento.Ano = itemresult.Ano
                        folhaPagamento.Mes = itemresult.Mes
                        folhaPagamento.FaixaSalarial = itemresult.FaixaSalarial

                        folhaPagamento.DataAdmissao = itemresult.DataAdmissao
                        folhaPagamento.VincRais = itemresult.VincRais
                        folhaPagamento.CGFUNCAO = itemresult.CGFUNCAO
                    
                        ' When MostrarSegunda is set, the commission role code and its description
                        ' replace the regular role.
                        If (itemresult.MostrarSegunda = True) Then
                            folhaPagamento.CGFUNCAO = itemresult.FuncaoComissao
                            folhaPagamento.FUNCDESCR = itemresult.DescricaoFComissao
                        Else
                            folhaPagamento.FUNCDESCR = itemresult.FUNCDESCR
                        End If
                        folhaPagamento.TIPMOVTO = itemresult.TIPMOVTO
                        folhaPagamento.TipoMovimento = itemresult.TipoMovimento
                        folhaPagamento.SECAO = itemresult.SECAO
                        Dim resultdo = New SecaoBusiness().GetSecaoDescricao(itemresult.SECAO, itemresult.Ano, itemresult.Mes)

                        If resultdo IsNot Nothing Then
                            folhaPagamento.DESCRICAO = resultdo
                        Else
                            ' The row is kept with this text when the section has no description
                            ' for that period.
                            folhaPagamento.DESCRICAO = "Seção não encontrada"
                          
                        End If

                        If TipoCalc = "D" Then
                            Dim ValorSalarioBruto = New RelatorioFolhaPagamentoBusiness().ValorSalarioBruto_DEC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            folhaPagamento.SalarioBruto = ValorSalarioBruto
                            Dim ValorSalarioLiquido = New RelatorioFolhaPagamentoBusiness().ValorSalarioLiquido_DEC(itemresult.Codigo, itemresult.Ano, itemresult.Mes)
                            ' The value from the "Liquido" call is treated as the deduction total:
                            ' it is subtracted from gross here and stored as Desconto below. For
                            ' example, gross 3000 and 450 give net 2550 and Desconto 450. When the
                            ' call returns Nothing, net equals gross but Desconto is still set to
                            ' Nothing.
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

                        Dim faixa = New FaixaSalarialBusiness().VerificaValorFaixaSalarial(folhaPagamento.FaixaSalarial, itemresult.Ano, itemresult.Mes)
                        If faixa Is Nothing Then
                            folhaPagamento.SalarioBase = 0
                        Else
                            ' Base pay comes from the salary band for the same year and month,
                            ' formatted to two decimals. For example, 1500.456 becomes 1500.46. A
                            ' band with no match gives 0.
                            folhaPagamento.SalarioBase = FormatNumber(faixa.VALOR, 2)
                        End If

                        reciboList.Add(folhaPagamento)
                        ' A fresh instance is needed after each Add, because the list holds
                        ' references and reusing one object would make every row show the last
                        ' employee's values.
                        folhaPagamento = New RelatorioFolhaPagamento()
                    Next
                End If
                ' Each employee's rows are appended to the running total, and then a new
                ' per-employee list starts.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of RelatorioFolhaPagamento)()

            Next

        Catch ex As Exception

        End Try
       
    End Function


End Class
