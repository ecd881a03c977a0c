Imports Business

Partial Public Class TransparenciaForm
    Inherits Form

    Private firmaSelecionadas As IEnumerable(Of Integer)


    ''' <summary>
    ''' Returns one record per earning or deduction line. Any exception discards the partial result
    ''' and returns Nothing, so callers must check for Nothing.
    ''' </summary>
    Public Function GERA_RESUMIDA(Sql)

        Try

            ContarTodos.Clear()
            reciboList.Clear()
            ' This clears the same list instance an earlier call returned, so a caller still
            ' holding that result sees it emptied.
            reciboListTotal.Clear()
            consultaCalculoList.Clear()

            firmaSelecionadas = Nothing
            funcoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            localTrabalhoSelecionados = Nothing
            rhControleSelecionados = Nothing
            rhResponsavelSelecionados = Nothing

            ' "D" runs the year-end bonus queries and "M" the monthly ones. Any other value leaves
            ' ContarTodos empty, so the result is an empty list.
            If TipoCalc = "D" Then
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario13_Resumida(Sql)

            ElseIf TipoCalc = "M" Then  'Mensal
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario_Resumida(Sql)
                filtroItem = False
            End If


            SelecaoEmpresa()

            SelecaoFuncoes()

            SelecaoFuncionarios()

            SelecaoLocalTrabalho()

            SelecaoRHControle()

            SelecaoRHResponsavel()

            For Each folha In ContarTodos

                Call Application.DoEvents()

                Dim filhaList As New List(Of Transparencia)

                If TipoCalc = "D" Then
                    filhaList = New TransparenciaBusiness().VerificaFuncionario13_Resumida(folha.Codigo, folha.Ano, folha.Mes)
                ElseIf TipoCalc = "M" Then
                    filhaList = New TransparenciaBusiness().VerificaFuncionario_Resumida(folha.Codigo, folha.Ano, folha.Mes)
                End If

                If filhaList.Count > 0 Then

                    For Each item In filhaList
                        Call Application.DoEvents()

                        If TipoCalc = "D" Then
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo_13(item.Codigo, item.Ano, item.Mes, ContarTodos, filtroItem)
                        ElseIf TipoCalc = "M" Then
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo(item.Codigo, item.Ano, item.Mes, ContarTodos, filtroItem)
                        End If

                        For Each item2 In consultaCalculoList
                            Call Application.DoEvents()

                            ' folhaPagamento must exist before the first pass. A record skipped by
                            ' the provimento filter keeps its object, and the next pass overwrites
                            ' it.
                            folhaPagamento.Ano = item.Ano
                            folhaPagamento.Mes = item.Mes
                            folhaPagamento.Codigo = item.Codigo
                            folhaPagamento.NOME = item.NOME
                            folhaPagamento.ENDERECO = item.ENDERECO
                            folhaPagamento.BAIRRO = item.BAIRRO
                            folhaPagamento.CIDADE = item.CIDADE
                            folhaPagamento.UF = item.UF

                            ' Both parts are needed to build the joined form, e.g. "12345" and
                            ' "678" give "12345-678"; otherwise the field is empty.
                            If IsNothing(item.CEP) = False And IsNothing(item.EXT_CEP) = False Then
                                folhaPagamento.CEP = item.CEP & "-" & item.EXT_CEP
                            Else
                                folhaPagamento.CEP = ""
                            End If

                            folhaPagamento.DDD = item.DDD
                            folhaPagamento.TELEFONE = item.TELEFONE
                            folhaPagamento.CGFUNCAO = item.CGFUNCAO
                            folhaPagamento.FUNCDESCR = item.FUNCDESCR
                            folhaPagamento.LocalTrabalho = item.LocalTrabalho
                            folhaPagamento.ATIVID = item.ATIVID
                            folhaPagamento.DataDemissao = item.DataDemissao

                            Dim funcao = New FuncaoBusiness().VerificaProvimento([Shared].Firma, item.CGFUNCAO)

                            ' When no function is found, Provimento is empty, so the record is
                            ' dropped under every filter except index 0.
                            If Not funcao Is Nothing Then
                                folhaPagamento.DESCRICAO = funcao.Descricao
                                folhaPagamento.Provimento = funcao.Provimento
                            Else
                                folhaPagamento.DESCRICAO = ""
                                folhaPagamento.Provimento = ""
                            End If

                            'TRECHO RESPONSÁVEL POR GUARDAR A SELEÇÃO DO PROVIMENTO
                            If formaProvimentoComboBox.SelectedIndex <> 0 Then
                                ' Combo indexes map to provimento codes: 1→"2", 2→"5", 3→"1",
                                ' 4→"4", 5→"3" or "6", 6→"7". Index 0 and indexes above 6 keep
                                ' every record, so the combo item order must match this table.
                                If formaProvimentoComboBox.SelectedIndex = 1 Then
                                    If folhaPagamento.Provimento <> "2" Then
                                        Continue For
                                    End If
                                ElseIf formaProvimentoComboBox.SelectedIndex = 2 Then
                                    If folhaPagamento.Provimento <> "5" Then
                                        Continue For
                                    End If
                                ElseIf formaProvimentoComboBox.SelectedIndex = 3 Then
                                    If folhaPagamento.Provimento <> "1" Then
                                        Continue For
                                    End If
                                ElseIf formaProvimentoComboBox.SelectedIndex = 4 Then
                                    If folhaPagamento.Provimento <> "4" Then
                                        Continue For
                                    End If
                                ElseIf formaProvimentoComboBox.SelectedIndex = 5 Then
                                    If folhaPagamento.Provimento <> "3" And folhaPagamento.Provimento <> "6" Then
                                        Continue For
                                    End If
                                ElseIf formaProvimentoComboBox.SelectedIndex = 6 Then
                                    If folhaPagamento.Provimento <> "7" Then
                                        Continue For
                                    End If
                                End If
                            End If


                            ' Item codes below 500 are earnings and 500 and above are deductions.
                            ' Each record carries only one of them, and deduction records leave
                            ' Item unset. For example, item 120 with description X gives "120 -
                            ' X".
                            If item2.Item < 500 Then
                                folhaPagamento.Item = item2.Item
                                folhaPagamento.VencimentoRecibo = item2.Valor
                                folhaPagamento.DescricaoItemVencimento = item2.Item & " - " & item2.Descricao & ""
                            Else
                                folhaPagamento.DescontoRecibo = item2.Valor
                                folhaPagamento.DescricaoItemDesconto = item2.Item & " - " & item2.Descricao & ""
                            End If

                            reciboList.Add(folhaPagamento)
                            ' A fresh object after each Add keeps the stored records from sharing
                            ' one instance.
                            folhaPagamento = New Transparencia
                        Next
                    Next

                End If
                ' Records are gathered per employee, then moved into the total, and a new list is
                ' started.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of Transparencia)
            Next

            Return reciboListTotal

        Catch ex As Exception

            Return Nothing
        End Try

    End Function

End Class
