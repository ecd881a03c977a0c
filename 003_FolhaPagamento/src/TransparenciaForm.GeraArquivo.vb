' Builds the rows of a transparency-portal export from a list of payroll receipts, writes them out
' through GeraCSV and returns them. Each firm from FirmaBusiness is paired with each receipt's
' employee code. For each pair, TransparenciaBusiness supplies the employee records and the
' earnings and deduction totals. Each record is copied into the form-level transparencia object,
' filtered by provimento, then added to transparenciaList, which is flushed into transparenciaList
' after each pair. The report radio buttons and TipoCalc ("M" or "D") choose which queries run and
' how the totals are combined. Missing function data, a "No" answer to a prompt, or any exception
' ends the run with Nothing and no CSV.
Imports Business
Imports System.Xml.Serialization

Partial Public Class TransparenciaForm
    Inherits Form


    ''' <summary>
    ''' Returns transparenciaListTotal when every pair is processed. It returns Nothing when the
    ''' user stops at a prompt, when an employee has no usable function, or when any exception is
    ''' thrown.
    ''' </summary>
    Function GeraArq(ByVal reciboListTotal As List(Of Transparencia))


        ' Any exception in the loops is caught below and turned into Nothing. Rows collected up to
        ' that point stay in the form fields but are never written to CSV.
        Try

            ' The three shared collections are emptied first so that a second run on the same form
            ' starts from nothing instead of adding to the previous results.
            ContarTodos.Clear()
            transparenciaList.Clear()
            transparenciaListTotal.Clear()

            ' This is the same list object as the argument, not a copy.
            Dim reciboList = reciboListTotal

            ' Projects each receipt to an anonymous object that holds only its Codigo. Every entry
            ' is later queried once per firm.
            Dim CodigoFucionarioList = (From c In reciboList Select New With {c.Codigo}).Distinct.ToList



            ' Every employee code is checked against every firm, so the business layer is called
            ' firms × codes times, with several more calls per record found.
            Dim FirmaList = New FirmaBusiness().QtdFirmasList()


            For Each firma As Firma In FirmaList


                Dim CodigoFirma = firma.CODFIRMA


                For Each CodFuncionario In CodigoFucionarioList
                    ' Lets the form repaint and handle queued window messages between the many
                    ' database calls, so the UI does not freeze during long runs.
                    Application.DoEvents()

                    ' An empty result for this firm/employee pair adds nothing. The AddRange
                    ' further down still runs with whatever transparenciaList holds.
                    Dim CadastroList = New TransparenciaBusiness().VerificaGeraFuncionario(CodFuncionario.Codigo, CodigoFirma)


                    If CadastroList.Count > 0 Then

                        For Each item In CadastroList

                            ' One Object variable carries each successive amount. Every query
                            ' overwrites it, and each total is captured right after its query, so
                            ' the order of these blocks matters.
                            Dim base As Object
                            ' Report 11 takes its base from the ...Ferias queries, other reports
                            ' from the plain Vencimento queries. TipoCalc "M" selects the Mensal
                            ' methods and "D" the ...13 methods.
                            If tipoRelatorio11RadioButton.Checked = False Then

                                If TipoCalc = "M" Then
                                    base = New TransparenciaBusiness().VerificaVencimentoMensal(item.Codigo, CodigoFirma)
                                ElseIf TipoCalc = "D" Then
                                    base = New TransparenciaBusiness().VerificaVencimento13(item.Codigo, CodigoFirma)
                                End If

                            Else


                                If TipoCalc = "M" Then
                                    base = New TransparenciaBusiness().VerificaVencimentoMensalFerias(item.Codigo, CodigoFirma)
                                ElseIf TipoCalc = "D" Then
                                    base = New TransparenciaBusiness().VerificaVencimento13Ferias(item.Codigo, CodigoFirma)
                                End If

                            End If
                            ' A missing amount becomes the Object 0, so later arithmetic and
                            ' Format calls always get a number.
                            Dim BaseTotal = IIf(IsNothing(base), 0, base)

                            If TipoCalc = "M" Then
                                ' Obligatory deductions are stored as they are on the row. Unlike
                                ' the total deductions, they are never adjusted.
                                base = New TransparenciaBusiness().DescontosObrigatoriosMensal(item.Codigo, CodigoFirma)
                            ElseIf TipoCalc = "D" Then
                                base = New TransparenciaBusiness().DescontosObrigatorios13(item.Codigo, CodigoFirma)
                            End If
                            Dim DescontosObrigatoriosTotal = IIf(IsNothing(base), 0, base)


                            If TipoCalc = "M" Then
                                base = New TransparenciaBusiness().DescontosFacultativosMensal(item.Codigo, CodigoFirma)
                            ElseIf TipoCalc = "D" Then
                                base = New TransparenciaBusiness().DescontosFacultativos13(item.Codigo, CodigoFirma)
                            End If
                            Dim DescontosFacultativosTotal = IIf(IsNothing(base), 0, base)

                            If TipoCalc = "M" Then
                                ' DescontosTotal may later have the abatimento subtracted, but
                                ' only for report 5.
                                base = New TransparenciaBusiness().TotalDescontosMensal(item.Codigo, CodigoFirma)
                            ElseIf TipoCalc = "D" Then
                                base = New TransparenciaBusiness().TotalDescontos13(item.Codigo, CodigoFirma)
                            End If
                            Dim DescontosTotal = IIf(IsNothing(base), 0, base)

                            If TipoCalc = "M" Then
                                ' AbatimentoTotal is stored on every row. It also changes
                                ' DescontoTotal when report 5 is selected.
                                base = New TransparenciaBusiness().AbatimentoRemuneratorioMensal(item.Codigo, CodigoFirma)
                            ElseIf TipoCalc = "D" Then
                                base = New TransparenciaBusiness().AbatimentoRemuneratorio13(item.Codigo, CodigoFirma)
                            End If
                            Dim AbatimentoTotal = IIf(IsNothing(base), 0, base)


                            ' Indemnities come from the Indenizacoes queries, or from the
                            ' IndenizacoesVencimento ones for report 11. Report 11 also adds this
                            ' value into its net total.
                            If tipoRelatorio11RadioButton.Checked = False Then
                                If TipoCalc = "M" Then
                                    base = New TransparenciaBusiness().IndenizacoesMensal(item.Codigo, CodigoFirma)
                                ElseIf TipoCalc = "D" Then
                                    base = New TransparenciaBusiness().Indenizacoes13(item.Codigo, CodigoFirma)
                                End If

                            Else


                                If TipoCalc = "M" Then
                                    base = New TransparenciaBusiness().IndenizacoesVencimentoMensal(item.Codigo, CodigoFirma)
                                ElseIf TipoCalc = "D" Then
                                    base = New TransparenciaBusiness().IndenizacoesVencimento13(item.Codigo, CodigoFirma)
                                End If

                            End If

                            Dim IndenizacoesTotal = IIf(IsNothing(base), 0, base)

                            ' Identity fields go on the shared transparencia before the filters
                            ' run. A filtered-out record keeps them until the reset at Continue4.
                            transparencia.Codigo = item.Codigo
                            transparencia.NOME = item.NOME
                            transparencia.NomeEmpresa = item.NomeEmpresa

                            ' This branch holds the prompt for an employee without a calculation
                            ' base. Movement type 10 is passed over with no prompt, and its row is
                            ' not built.
                            If IsNothing(BaseTotal) Then
                                If Not item.TIPMOVTO = 10 Then

                                    ' Answering No leaves the whole method with Nothing. The loops
                                    ' stop, GeraCSV is not called, and the caller gets no list.
                                    If MsgBox("Funcionário: " & item.Codigo & "-" & item.NOME & " está sem base de cálculo para o portal da transparência. " & vbNewLine &
                                                                      "Funcionário não será informado." & vbNewLine & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return Nothing
                                Else
                                End If

                            Else
10:
                                ' base1 is the gross figure. It comes from the
                                ' Adiantamento...Vencimento queries, or from
                                ' SalarioBase...Vencimento for report 11.
                                If tipoRelatorio11RadioButton.Checked = False Then

                                    If TipoCalc = "M" Then
                                        base = New TransparenciaBusiness().AdiantamentoMensalVencimento(item.Codigo, CodigoFirma)
                                    ElseIf TipoCalc = "D" Then
                                        base = New TransparenciaBusiness().Adiantamento13Vencimento(item.Codigo, CodigoFirma)
                                    End If
                                Else


                                    If TipoCalc = "M" Then
                                        base = New TransparenciaBusiness().SalarioBaseVencimentoMensal(item.Codigo, CodigoFirma)
                                    ElseIf TipoCalc = "D" Then
                                        base = New TransparenciaBusiness().SalarioBaseVencimento13(item.Codigo, CodigoFirma)
                                    End If

                                End If

                                ' The gross value is copied out because the next query reuses base
                                ' for the deductions.
                                Dim base1 = base

                                If TipoCalc = "M" Then
                                    ' base2 holds the deductions that are subtracted from base1
                                    ' when the net total is computed.
                                    base = New TransparenciaBusiness().FolhaMensalDesconto(item.Codigo, CodigoFirma)
                                ElseIf TipoCalc = "D" Then
                                    base = New TransparenciaBusiness().FolhaMensal13Desconto(item.Codigo, CodigoFirma)
                                End If


                                Dim base2 = base


                                ' For every report except 8, the function comes from the
                                ' employee's current assignment and must be non-zero.
                                If tipoRelatorio8RadioButton.Checked = False Then

                                    ' The first code that is neither Nothing nor 0 wins. For
                                    ' example, FuncaoConfianca 0, FuncaoComissao 12 and CGFUNCAO
                                    ' 30 give Funcao 12.
                                    If Not (IsNothing(item.FuncaoConfianca)) And Not (item.FuncaoConfianca = 0) Then
                                        transparencia.Funcao = item.FuncaoConfianca
                                    ElseIf Not (IsNothing(item.FuncaoComissao)) And Not (item.FuncaoComissao = 0) Then
                                        transparencia.Funcao = item.FuncaoComissao
                                    ElseIf Not (IsNothing(item.CGFUNCAO)) And Not (item.CGFUNCAO = 0) Then
                                        transparencia.Funcao = item.CGFUNCAO
                                    Else
                                        MsgBox("Função atual não encontrada para o funcionário " & item.Codigo & "-" & item.NOME & "." & vbNewLine &
                                               "Corrija na Lotação/Histórico de Lotação.", MsgBoxStyle.Critical)
                                        ' With no function found, the error is shown and the
                                        ' entire generation stops with Nothing, not just this
                                        ' employee.
                                        Return Nothing
                                    End If


                                    ' When the function lookup finds nothing, DESCRICAO and
                                    ' Provimento become empty. Any provimento filter other than
                                    ' index 0 then drops the record.
                                    Dim FuncaoDesc = New FuncaoBusiness().VerificaProvimento(CodigoFirma, transparencia.Funcao)

                                    If Not FuncaoDesc Is Nothing Then
                                        transparencia.DESCRICAO = FuncaoDesc.Descricao
                                        transparencia.Provimento = FuncaoDesc.Provimento
                                    Else
                                        transparencia.DESCRICAO = ""
                                        transparencia.Provimento = ""
                                    End If

                                    ' Index 0 keeps every record. Index 1 keeps provimento "2", 2
                                    ' keeps "5", 3 keeps "1", 4 keeps "4", 5 keeps "3" or "6", and
                                    ' 6 keeps "7". Any mismatch jumps to Continue4, skipping the
                                    ' add.
                                    If Not formaProvimentoComboBox.SelectedIndex = 0 Then


                                        If formaProvimentoComboBox.SelectedIndex = 1 Then
                                            If Not transparencia.Provimento = "2" Then GoTo Continue4
                                        End If

                                        'Temporário: Depreciativo
                                        '5-    TEMPORÁRIO DESIGNADO
                                        If formaProvimentoComboBox.SelectedIndex = 2 Then
                                            If Not transparencia.Provimento = "5" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 3 Then
                                            If Not transparencia.Provimento = "1" Then GoTo Continue4
                                        End If

                                        '4-    EFETIVO EXTRA-QUADRO
                                        If formaProvimentoComboBox.SelectedIndex = 4 Then
                                            If Not transparencia.Provimento = "4" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 5 Then
                                            ' Index 5 is the only choice that accepts two
                                            ' provimento codes. A record passes when it has either
                                            ' one.
                                            If Not transparencia.Provimento = "3" And Not transparencia.Provimento = "6" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 6 Then
                                            If Not transparencia.Provimento = "7" Then GoTo Continue4
                                        End If

                                    End If

                                Else

                                    'Todo historico de lotação fof atualizado com a função atual, porém para o relatorio 8 
                                    'pegará a função do historico de lotação mais atual, assim, 
                                    'caso o servidor tenha tido historico de lotação com efetivo e depois em comissão
                                    'para o relatório anual os dados serão pass no historico de lotação
                                    'na funçaõ efetiva e depois para em comissão no cadastro do funcionário

                                    If Not IsNothing(item.CGFUNCAO) Then
                                        ' Report 8 copies the base function and the commission
                                        ' function straight from the record. FuncaoConfianca is
                                        ' not consulted on this path.
                                        transparencia.Funcao = item.CGFUNCAO
                                        transparencia.DESCRICAO = item.FUNCDESCR
                                    End If
                                    If Not IsNothing(item.FuncaoComissao) Then
                                        transparencia.FuncaoComissao = item.FuncaoComissao
                                        transparencia.DescricaoFComissao = item.DescricaoFComissao
                                    End If

                                    ' Function 0 skips the lookup, so Provimento and HorasMensais
                                    ' stay empty.
                                    If Not transparencia.Funcao = 0 Then
                                        ' The lookup runs only for a non-zero function. A missing
                                        ' HORAS_MEN is stored as "0", which later sends the hours
                                        ' choice on to item.CargaHoraria.
                                        Dim FuncaoDesc = New FuncaoBusiness().VerificaProvimento(CodigoFirma, transparencia.Funcao)

                                        If Not FuncaoDesc Is Nothing Then
                                            transparencia.Provimento = FuncaoDesc.Provimento
                                            transparencia.HorasMensais = IIf(Not IsNothing(FuncaoDesc.HORAS_MEN), FuncaoDesc.HORAS_MEN, "0")
                                        End If
                                    End If


                                    ' With efetivoRadioButton checked, only provimento 2 passes.
                                    ' Otherwise provimento 2 is dropped. The combo filter below is
                                    ' applied on top, so with efetivo unchecked, combo index 1
                                    ' (which requires "2") lets no record through.
                                    If efetivoRadioButton.Checked Then
                                        If Not transparencia.Provimento = 2 Then
                                            GoTo Continue4
                                        End If
                                    Else
                                        If transparencia.Provimento = 2 Then
                                            GoTo Continue4
                                        End If
                                    End If

                                    ' This is the same index-to-provimento mapping as the
                                    ' non-report-8 path above.
                                    If Not formaProvimentoComboBox.SelectedIndex = 0 Then

                                        If formaProvimentoComboBox.SelectedIndex = 1 Then
                                            If Not transparencia.Provimento = "2" Then GoTo Continue4
                                        End If

                                        'Temporário: Depreciativo
                                        '5-    TEMPORÁRIO DESIGNADO
                                        If formaProvimentoComboBox.SelectedIndex = 2 Then
                                            If Not transparencia.Provimento = "5" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 3 Then
                                            If Not transparencia.Provimento = "1" Then GoTo Continue4
                                        End If

                                        '4-    EFETIVO EXTRA-QUADRO
                                        If formaProvimentoComboBox.SelectedIndex = 4 Then
                                            If Not transparencia.Provimento = "4" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 5 Then
                                            If Not transparencia.Provimento = "3" And Not transparencia.Provimento = "6" Then GoTo Continue4
                                        End If

                                        If formaProvimentoComboBox.SelectedIndex = 6 Then
                                            If Not transparencia.Provimento = "7" Then GoTo Continue4
                                        End If

                                    End If

                                End If

                                ' A missing gross value is stored as 0 on the row.
                                transparencia.TotalBruto = IIf(Not IsNothing(base1), base1, 0)

                                ' "#.00" writes no digit before the decimal point for values below
                                ' 1, while the "#0.00" used below keeps a leading zero.
                                transparencia.TotalBruto = Format(transparencia.TotalBruto, "#.00")

                                ' TotalMes receives BaseTotal while it is still the numeric value,
                                ' before it is formatted into a string on the next line.
                                transparencia.TotalMes = BaseTotal

                                ' From here on BaseTotal is a formatted string. Report 11's net
                                ' sum converts it back through late-bound arithmetic.
                                BaseTotal = Format(BaseTotal, "#0.00")


                                If Not tipoRelatorio11RadioButton.Checked Then
                                    ' Net equals gross minus deductions. For example, base1 2500
                                    ' and base2 600 give 1900.
                                    transparencia.TotalLiquido = IIf(Not IsNothing(base1), base1, 0) - IIf(Not IsNothing(base2), base2, 0)
                                Else

                                    ' For report 11, net is base1 + BaseTotal + indemnities −
                                    ' base2. For example, 1000 + 200 + 50 − 300 = 950.00.
                                    transparencia.TotalLiquido = Format(IIf(Not IsNothing(base1), base1, 0) + IIf(Not IsNothing(BaseTotal), BaseTotal, 0) + IIf(Not IsNothing(IndenizacoesTotal), IndenizacoesTotal, 0) - IIf(Not IsNothing(base2), base2, 0), "#.00")

                                End If

                                ' Net is formatted again with "#0.00", so every report ends up
                                ' with two decimals and a leading zero.
                                transparencia.TotalLiquido = Format(transparencia.TotalLiquido, "#0.00")


                                ' With ATIVID 0, the movement type decides the status. A TIPMOVTO
                                ' not listed in any branch leaves Situacao as the fresh object
                                ' holds it.
                                If item.ATIVID = 0 Then
                                    If item.TIPMOVTO = 1 Or item.TIPMOVTO = 2 Then
                                        transparencia.Situacao = "Ativo"
                                    ElseIf item.TIPMOVTO = 7 Or item.TIPMOVTO = 9 Or item.TIPMOVTO = 17 Or
                                            item.TIPMOVTO = 18 Or item.TIPMOVTO = 19 Or item.TIPMOVTO = 21 Then
                                        transparencia.Situacao = "Aposentado"
                                    ElseIf item.TIPMOVTO = 10 Or item.TIPMOVTO = 6 Then
                                        transparencia.Situacao = "Pensionista"
                                    ElseIf item.TIPMOVTO = 11 Or item.TIPMOVTO = 13 Or item.TIPMOVTO = 16 Then
                                        transparencia.Situacao = "Segurado"
                                    End If
                                ElseIf item.ATIVID = 2 Then

                                    ' ATIVID 2, 1 and 3 set the status directly, whatever the
                                    ' movement type.
                                    transparencia.Situacao = "Afastado"

                                ElseIf item.ATIVID = 1 Then

                                    transparencia.Situacao = "Desligado"

                                ElseIf item.ATIVID = 3 Then 'segurado

                                    transparencia.Situacao = "Segurado"

                                End If

                                ' This starts as an empty instance rather than Nothing. A record
                                ' with no non-zero function code therefore gets FaixaSalarial and
                                ' Valor from a blank LotacaoHistorico.
                                Dim lotacao As New LotacaoHistorico
                                If Not IsNothing(item.FuncaoConfianca) And Not (item.FuncaoConfianca = 0) Then
                                    'COMISSAO
                                    lotacao = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncao(item.Codigo)
                                ElseIf Not IsNothing(item.FuncaoComissao) And Not (item.FuncaoComissao = 0) Then
                                    ' Only a commission function uses the
                                    ' LotacaoHistoricoFuncaoComissao query. Confidence and base
                                    ' functions both use LotacaoHistoricoFuncao.
                                    lotacao = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncaoComissao(item.Codigo)
                                    'EFETIVO
                                ElseIf Not IsNothing(item.CGFUNCAO) And Not (item.CGFUNCAO = 0) Then
                                    lotacao = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncao(item.Codigo)
                                End If

                                ' If the history query returns Nothing, the salary band and value
                                ' stay unset on the row.
                                If Not lotacao Is Nothing Then
                                    transparencia.FaixaSalarial = lotacao.FaixaSalarial
                                    transparencia.Valor = lotacao.Salario
                                Else
                                End If

898:
                                ' Only TIPMOVTO 7 is labelled APOSENTADO here. The other
                                ' retirement codes treated as Aposentado above (9, 17, 18, 19, 21)
                                ' fall through to the provimento lookup.
                                If item.TIPMOVTO = 7 Then
                                    transparencia.DescricaoTipMovto = "APOSENTADO"
                                ElseIf item.TIPMOVTO = 10 Or item.TIPMOVTO = 6 Then
                                    transparencia.DescricaoTipMovto = "PENSIONISTA"
                                Else


                                    ' For report 8 this runs even when Funcao is 0. The result
                                    ' then decides the label exactly as for any other code.
                                    Dim Provimen = New FuncaoBusiness().VerificaProvimento(CodigoFirma, transparencia.Funcao)
                                    ' If VerificaProvimento returns Nothing, the employee is
                                    ' classified as OUTROS.
                                    If Provimen Is Nothing Then
                                        transparencia.DescricaoTipMovto = "OUTROS"
                                    ElseIf Provimen.Provimento = 1 Then 'COMISSIONADO
                                        transparencia.DescricaoTipMovto = "COMISSIONADO"
                                    ElseIf Provimen.Provimento = 2 Then 'EFETIVO
                                        transparencia.DescricaoTipMovto = "EFETIVO"

                                    ElseIf Provimen.Provimento = 3 Or Provimen.Provimento = 5 Or Provimen.Provimento = 6 Then 'TEMPORARIO
                                        ' Provimento 3, 5 and 6 are grouped as temporary.
                                        ' Provimento 4, 7 and any other value become OUTROS.
                                        transparencia.DescricaoTipMovto = "TEMPORÁRIO"

                                    Else
                                        transparencia.DescricaoTipMovto = "OUTROS"
                                    End If
                                End If


                                ' The deduction totals are stored as returned by the queries, or
                                ' as 0 when they came back empty.
                                transparencia.DescontosObrigatorios = DescontosObrigatoriosTotal
                                transparencia.DescontosFacultativos = DescontosFacultativosTotal

                                transparencia.DataAdmissao = item.DataAdmissao


                                transparencia.SECAO = item.SECAO

                                ' The section description uses the global [Shared].Ano and
                                ' [Shared].Mes period, not a date taken from the record.
                                Dim DescricaoSecao = New SecaoBusiness().GetSecaoDescricao(item.SECAO, [Shared].Ano, [Shared].Mes)

                                transparencia.DescricaoSecao = DescricaoSecao

                                Dim Endereco As String = ""


                                ' TIPSAL codes "1" to "7" map to their labels. Any other code
                                ' leaves DescricaoTIPSAL unset.
                                If item.TIPSAL = "1" Then
                                    transparencia.DescricaoTIPSAL = "MENSAL"
                                ElseIf item.TIPSAL = "2" Then
                                    transparencia.DescricaoTIPSAL = "QUINZENAL"
                                ElseIf item.TIPSAL = "3" Then
                                    transparencia.DescricaoTIPSAL = "SEMANAL"
                                ElseIf item.TIPSAL = "4" Then
                                    transparencia.DescricaoTIPSAL = "DIÁRIO"
                                ElseIf item.TIPSAL = "5" Then
                                    transparencia.DescricaoTIPSAL = "HORÁRIO"
                                ElseIf item.TIPSAL = "6" Then
                                    transparencia.DescricaoTIPSAL = "TAREFA"
                                ElseIf item.TIPSAL = "7" Then
                                    transparencia.DescricaoTIPSAL = "OUTROS"
                                End If

                                transparencia.AbatimentoRemuneratorio = AbatimentoTotal
                                ' Report 5 reports deductions net of the abatement. For example,
                                ' 800 in deductions with an abatement of 100 gives 700.
                                If tipoRelatorio5RadioButton.Checked Then
                                    transparencia.DescontoTotal = DescontosTotal - AbatimentoTotal
                                Else

                                    transparencia.DescontoTotal = DescontosTotal
                                End If

                                ' Indemnities are stored as computed above, with 0 when the query
                                ' returned nothing.
                                transparencia.INDENIZACOES = IndenizacoesTotal

                                ' Only report 8 fills commission, working-hours, appointment-act
                                ' and service-time fields.
                                If tipoRelatorio8RadioButton.Checked = True Then

                                    transparencia.FuncaoComissao = item.FuncaoComissao
                                    transparencia.DescricaoFComissao = item.DescricaoFComissao


                                    Dim Jornada As String = "0"


                                    ' Working hours come from JORESP when it is positive, then
                                    ' from a non-zero HorasMensais, then from item.CargaHoraria.
                                    ' For example, JORESP 0 and HorasMensais 160 give 160.
                                    If Not IsNothing(item.JORESP) AndAlso item.JORESP > 0 Then
                                        transparencia.CargaHoraria = item.JORESP
                                    ElseIf Not transparencia.HorasMensais = 0 Then
                                        transparencia.CargaHoraria = transparencia.HorasMensais
                                    Else
                                        transparencia.CargaHoraria = item.CargaHoraria
                                    End If

                                    ' Appointment-act data is looked up by employee code. Without
                                    ' an admission record, Nomeacao, DataPublicacao, Ano and
                                    ' Estavel stay empty.
                                    Dim TrabalhadorCadastroAdms = New TrabalhadorAdmissaoBusiness().VerificaAtoNormativo(item.Codigo)

                                    If Not TrabalhadorCadastroAdms Is Nothing Then

                                        If Not IsNothing(TrabalhadorCadastroAdms.IdAtosNormativo) Then
                                            Dim AtoNormativo = New AtoNormativoBusiness().GetAtoNormativo(TrabalhadorCadastroAdms.IdAtosNormativo)
                                            If Not AtoNormativo Is Nothing Then
                                                ' The act is rendered as its type description, " n°:
                                                ' ", its number, "/" and its year.
                                                transparencia.Nomeacao = AtoNormativo.TipoDescricao & " n°: " & AtoNormativo.Numero & "/" & AtoNormativo.Ano
                                                transparencia.DataPublicacao = AtoNormativo.DataPublicacao
                                            End If
                                        End If

                                        ' For example, a DataExercicio 35 months before now gives
                                        ' 35 \ 12 = 2 and "Não", while 36 months gives 3 and
                                        ' "Sim".
                                        If IsDate(TrabalhadorCadastroAdms.DataExercicio) Then
                                            ' Whole years served: the months elapsed divided by 12.
                                            transparencia.Ano = DateDiff("m", TrabalhadorCadastroAdms.DataExercicio, Now) \ 12

                                            ' Stability requires at least 3 whole years.
                                            transparencia.Estavel = IIf(transparencia.Ano > 2, "Sim", "Não")

                                            transparencia.DataExercicio = TrabalhadorCadastroAdms.DataExercicio
                                        End If

                                    End If

                                End If

                                ' After the row is stored, a new object is created so the next
                                ' record cannot modify the instance already in the list.
                                transparenciaList.Add(transparencia)
                                transparencia = New Transparencia



                            End If
' Records removed by a filter jump here and skip the add. A new instance is also created here,
' so the next employee starts from empty fields.
Continue4:
15:
                        transparencia = New Transparencia
                        Next


                    End If


                    ' Rows for this firm/employee pair move into the total. A new list then
                    ' replaces the old one for the next pair.
                    transparenciaListTotal.AddRange(transparenciaList)
                    transparenciaList = New List(Of Transparencia)

16:
                Next
            Next

            ' The CSV is written only after every firm and employee has been processed. Any
            ' earlier Return Nothing skips it.
            GeraCSV(transparenciaListTotal)

30:


            ' The returned list is the same form-level collection that was passed to GeraCSV.
            Return transparenciaListTotal

        Catch ex As Exception

            ' Every failure ends the same way: the caller receives Nothing and has to check for it
            ' before using the result.
            Return Nothing
        End Try


    End Function

End Class
