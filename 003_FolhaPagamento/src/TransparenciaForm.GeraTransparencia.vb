' Builds the transparency-portal payroll listing for every firm and then writes it to CSV. For
' each firm it loads the employee set into ContarTodos and, for each employee, fetches that
' employee's Transparencia rows. Each row then gets a series of separate TransparenciaBusiness
' queries: earnings, mandatory and optional deductions, total deductions, the ceiling abatement
' and indemnities. TipoCalc picks the monthly ("M") or 13th-salary ("D") query, and
' tipoRelatorio11RadioButton switches some of them to other variants. Each row is copied into the
' form-level transparencia object, passed through the provimento filters and appended to
' transparenciaList, which moves into transparenciaListTotal after every employee. The report-type
' radio buttons, function checkboxes, provimento combo and TetoCheckBox steer every branch, so
' they must be set before Gera runs.
Imports Business
Imports DevExpress
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Xml.Serialization

Partial Public Class TransparenciaForm
    Inherits System.Windows.Forms.Form

#Region "Metodos"

    ''' <summary>
    ''' Returns transparenciaListTotal when the run finishes and Nothing when the outer Try catches
    ''' an exception. Both Exit Function paths also end with no value assigned and skip GeraCSV. An
    ''' exception raised while handling one employee is shown to the user, and the loop then moves
    ''' on to the next employee.
    ''' </summary>
    Function Gera()
        ' retorno receives each business-layer result in turn and is copied into a named variable
        ' right after each query, with Nothing mapped to 0.
        Dim retorno As Object
        Dim TotalDesconto As Object
        ' Declared as Object so the business results and the strings produced later by Format can
        ' be mixed in late-bound arithmetic. signedValue carries the gross earnings and
        ' signedValueDesconto the payroll deductions used for net pay.
        Dim DescObrigatorio, DescFacultativos, salario, AbatRemuneratorio, IndenizacoesMonetariasTotal As Object
        Dim signedValue, signedValueDesconto As Object

        Try

            ' Clears the shared lists and selection fields so a repeated run starts empty. The
            ' Selecao calls for each firm run after this reset.
            ContarTodos.Clear()
            transparenciaList.Clear()
            transparenciaListTotal.Clear()
            firmaSelecionadas = Nothing
            funcoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            localTrabalhoSelecionados = Nothing
            rhControleSelecionados = Nothing
            rhResponsavelSelecionados = Nothing



            ' One pass per firm returned by QtdFirmasList; every business query below is scoped by
            ' this CODFIRMA.
            Dim qtdfirma As List(Of Firma) = New FirmaBusiness().QtdFirmasList
            For Each itemFirma In qtdfirma
                Dim CODFIRMA As Integer = itemFirma.CODFIRMA

                ' ContarTodos is reassigned for each firm and drives the employee loop below.
                ContarTodos = New TransparenciaBusiness().GeraFuncionario(CODFIRMA)
                SelecaoEmpresa()
                SelecaoFuncoes()
                SelecaoFuncionarios()
                SelecaoLocalTrabalho()
                SelecaoRHControle()
                SelecaoRHResponsavel()


                For Each funcionario In ContarTodos
                    Try

                        ' Pumps pending window messages so the form can repaint during the long
                        ' run. Clicks and other user input are also processed at this point.
                        Application.DoEvents()

                        ' One employee may yield several rows (f), and each row produces at most
                        ' one output record.
                        Dim transparenciaAux As List(Of Transparencia) = New TransparenciaBusiness().VerificaGeraFuncionario(funcionario.Codigo, CODFIRMA)

                        If transparenciaAux.Count > 0 Then
                            For Each f In transparenciaAux

                                ' With report 11 selected, the earnings come from the ...Ferias
                                ' variants of the vencimento query; otherwise the plain vencimento
                                ' query is used. In both cases TipoCalc "M" selects the monthly
                                ' query and "D" the 13th-salary one.
                                If tipoRelatorio11RadioButton.Checked = False Then
                                    If TipoCalc = "M" Then '<Mensal>
                                        retorno = (New TransparenciaBusiness().VerificaVencimentoMensal(f.Codigo, CODFIRMA))
                                    ElseIf TipoCalc = "D" Then '<13 Salario>
                                        retorno = (New TransparenciaBusiness().VerificaVencimento13(f.Codigo, CODFIRMA))
                                    End If
                                Else
                                    If TipoCalc = "M" Then '<Mensal>
                                        retorno = (New TransparenciaBusiness().VerificaVencimentoMensalFerias(f.Codigo, CODFIRMA))
                                    ElseIf TipoCalc = "D" Then '<13 Salario>
                                        retorno = (New TransparenciaBusiness().VerificaVencimento13Ferias(f.Codigo, CODFIRMA))
                                    End If
                                End If

                                ' A Nothing result counts as 0; the same mapping follows each of
                                ' the queries below.
                                salario = IIf(IsNothing(retorno), 0, retorno)

                                ' Mandatory deductions, later stored unchanged in
                                ' DescontosObrigatorios.
                                If TipoCalc = "M" Then '<Mensal>
                                    retorno = (New TransparenciaBusiness().DescontosObrigatoriosMensal(f.Codigo, CODFIRMA))
                                ElseIf TipoCalc = "D" Then '<13 Salario>
                                    retorno = (New TransparenciaBusiness().DescontosObrigatorios13(f.Codigo, CODFIRMA))
                                End If

                                DescObrigatorio = (IIf(IsNothing(retorno), 0, retorno))

                                If TipoCalc = "M" Then '<Mensal>
                                    ' Optional deductions, later stored unchanged in
                                    ' DescontosFacultativos.
                                    retorno = (New TransparenciaBusiness().DescontosFacultativosMensal(f.Codigo, CODFIRMA))
                                ElseIf TipoCalc = "D" Then '<13 Salario>
                                    retorno = (New TransparenciaBusiness().DescontosFacultativos13(f.Codigo, CODFIRMA))
                                End If

                                DescFacultativos = (IIf(IsNothing(retorno), 0, retorno))


                                If TipoCalc = "M" Then '<Mensal>
                                    ' TotalDesconto feeds DescontoTotal; with report 5 selected,
                                    ' the ceiling abatement is subtracted from it first.
                                    retorno = (New TransparenciaBusiness().TotalDescontosMensal(f.Codigo, CODFIRMA))
                                ElseIf TipoCalc = "D" Then '<13 Salario>
                                    retorno = (New TransparenciaBusiness().TotalDescontos13(f.Codigo, CODFIRMA))
                                End If

                                TotalDesconto = (IIf(IsNothing(retorno), 0, retorno))

                                If TipoCalc = "M" Then '<Mensal>
                                    ' AbatRemuneratorio is always stored in
                                    ' AbatimentoRemuneratorio. When TetoCheckBox is checked and
                                    ' the value is positive, it is also taken out of the gross and
                                    ' the deductions further down.
                                    retorno = (New TransparenciaBusiness().AbatimentoRemuneratorioMensal(f.Codigo, CODFIRMA))
                                ElseIf TipoCalc = "D" Then '<13 Salario>
                                    retorno = (New TransparenciaBusiness().AbatimentoRemuneratorio13(f.Codigo, CODFIRMA))
                                End If

                                AbatRemuneratorio = (IIf(IsNothing(retorno), 0, retorno))


                                ' Report 11 uses the IndenizacoesVencimento variants. The
                                ' indemnity total is stored in INDENIZACOES and is added into net
                                ' pay only for report 11.
                                If tipoRelatorio11RadioButton.Checked = False Then
                                    If TipoCalc = "M" Then '<Mensal>
                                        retorno = (New TransparenciaBusiness().IndenizacoesMensal(f.Codigo, CODFIRMA))
                                    ElseIf TipoCalc = "D" Then '<13 Salario>
                                        retorno = (New TransparenciaBusiness().Indenizacoes13(f.Codigo, CODFIRMA))
                                    End If
                                Else
                                    If TipoCalc = "M" Then '<Mensal>
                                        retorno = (New TransparenciaBusiness().IndenizacoesVencimentoMensal(f.Codigo, CODFIRMA))
                                    ElseIf TipoCalc = "D" Then '<13 Salario>
                                        retorno = (New TransparenciaBusiness().IndenizacoesVencimento13(f.Codigo, CODFIRMA))
                                    End If
                                End If


                                IndenizacoesMonetariasTotal = (IIf(IsNothing(retorno), 0, retorno))
                                ' transparencia is a form-level instance reused as the record
                                ' under construction. It is replaced with a new instance after
                                ' every kept or skipped row, so fields not set here keep their
                                ' defaults.
                                transparencia.Codigo = f.Codigo
                                transparencia.NOME = f.NOME
                                transparencia.NomeEmpresa = f.NomeEmpresa
                                transparencia.LocalTrabalho = f.LocalTrabalho
                                transparencia.RHControle = f.RHControle
                                transparencia.RHResponsavel = f.RHResponsavel

                                ' Referencia comes from the commission salary band when it is set
                                ' and non-empty, otherwise from FaixaSalarial. If neither applies,
                                ' Referencia keeps its default.
                                If f.FxSalFuncaoComissao IsNot Nothing And f.FxSalFuncaoComissao <> "" Then
                                    transparencia.Referencia = New FaixaSalarialBusiness().VerificaReferencia(f.FxSalFuncaoComissao)
                                Else
                                    If f.FaixaSalarial IsNot Nothing Then
                                        transparencia.Referencia = New FaixaSalarialBusiness().VerificaReferencia(f.FaixaSalarial)
                                    End If
                                End If


                                If IsNothing(salario) Then
                                    If f.TIPMOVTO <> 10 Then
                                        If MsgBox("Funcionário: " & f.Codigo & "-" & f.NOME & " está sem base de cálculo para o portal da transparência. " & vbNewLine & "Funcionário não será informado." & vbNewLine &
                                          "Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then
                                            Exit Function
                                        End If
                                    Else 'Pensão Alimentícia Calcula pelo Vantegem Pessoal
                                    End If
                                Else

10:


                                    ' Gross value (signedValue): the Adiantamento...Vencimento
                                    ' query normally, or the SalarioBaseVencimento query for
                                    ' report 11.
                                    If tipoRelatorio11RadioButton.Checked = False Then
                                        If TipoCalc = "M" Then '<Mensal>
                                            retorno = (New TransparenciaBusiness().AdiantamentoMensalVencimento(f.Codigo, CODFIRMA))
                                        ElseIf TipoCalc = "D" Then '<13 Salario>
                                            retorno = (New TransparenciaBusiness().Adiantamento13Vencimento(f.Codigo, CODFIRMA))
                                        End If
                                    Else
                                        If TipoCalc = "M" Then '<Mensal>
                                            retorno = (New TransparenciaBusiness().SalarioBaseVencimentoMensal(f.Codigo, CODFIRMA))
                                        ElseIf TipoCalc = "D" Then '<13 Salario>
                                            retorno = (New TransparenciaBusiness().SalarioBaseVencimento13(f.Codigo, CODFIRMA))
                                        End If
                                    End If

                                    signedValue = retorno

                                    ' Payroll deductions, subtracted from signedValue when net pay
                                    ' is computed.
                                    If TipoCalc = "M" Then '<Mensal>
                                        retorno = (New TransparenciaBusiness().FolhaMensalDesconto(f.Codigo, CODFIRMA))
                                    ElseIf TipoCalc = "D" Then '<13 Salario>
                                        retorno = (New TransparenciaBusiness().FolhaMensal13Desconto(f.Codigo, CODFIRMA))
                                    End If

                                    signedValueDesconto = retorno


                                    Dim aux As LotacaoHistorico

                                    ' Outside report 8, the function code must resolve or the
                                    ' whole run stops.
                                    If tipoRelatorio8RadioButton.Checked = False Then 'Consulta por Lotação

                                        ' Takes the first non-zero code in this order:
                                        ' FuncaoConfianca, then FuncaoComissao, then CGFUNCAO. If
                                        ' none is set, the message is shown and Exit Function ends
                                        ' Gera with no result and no CSV for any firm.
                                        If Not IsNothing(f.FuncaoConfianca) And f.FuncaoConfianca <> 0 Then
                                            transparencia.Funcao = f.FuncaoConfianca
                                        ElseIf Not (IsNothing(f.FuncaoComissao)) And f.FuncaoComissao <> 0 Then
                                            transparencia.Funcao = f.FuncaoComissao
                                        ElseIf Not (IsNothing(f.CGFUNCAO)) And f.CGFUNCAO <> 0 Then
                                            transparencia.Funcao = f.CGFUNCAO
                                        Else
                                            MsgBox("Função atual não encontrada para o funcionário " & f.Codigo & "-" & f.NOME & "." & vbNewLine & "Corrija na Lotação/Histórico de Lotação.", MsgBoxStyle.Critical)
                                            Exit Function
                                        End If

                                        ' Only the first checked box applies, and it overrides the
                                        ' pick above even when the forced code is zero.
                                        If funcaoConfiancaCheckBox.CheckState = CheckState.Checked Then
                                            transparencia.Funcao = f.FuncaoConfianca
                                        ElseIf funcaoComissaoCheckBox.CheckState = CheckState.Checked Then
                                            transparencia.Funcao = f.FuncaoComissao
                                        ElseIf cargoFuncaoCheckBox.CheckState = CheckState.Checked Then
                                            transparencia.Funcao = f.CGFUNCAO
                                        End If

                                        ' Description and provimento code come from the function
                                        ' registry for this firm. When the lookup returns Nothing,
                                        ' both become empty strings, so the record fails every
                                        ' combo filter except index 0.
                                        Dim resultadoProvimento = New FuncaoBusiness().VerificaProvimento(CODFIRMA, transparencia.Funcao)
                                        If resultadoProvimento IsNot Nothing Then
                                            transparencia.DESCRICAO = resultadoProvimento.Descricao
                                            transparencia.Provimento = resultadoProvimento.Provimento
                                        Else
                                            transparencia.DESCRICAO = ""
                                            transparencia.Provimento = ""
                                        End If

                                        ' Index 0 applies no filter. Indexes 1 to 6 keep only
                                        ' provimento codes "2", "5", "1", "4", "3" or "6", and "7"
                                        ' in that order; any other code jumps to pula and the row
                                        ' is dropped. For example, index 5 keeps a row with
                                        ' Provimento "6" and drops one with "2". Further down, the
                                        ' codes are labelled 1 COMISSIONADO, 2 EFETIVO, and 3, 5
                                        ' and 6 TEMPORÁRIO.
                                        If formaProvimentoComboBox.SelectedIndex <> 0 Then
                                            If formaProvimentoComboBox.SelectedIndex = 1 Then
                                                If transparencia.Provimento <> "2" Then
                                                    GoTo pula
                                                End If
                                            End If

                                            If formaProvimentoComboBox.SelectedIndex = 2 Then
                                                If transparencia.Provimento <> "5" Then
                                                    GoTo pula
                                                End If
                                            End If

                                            If formaProvimentoComboBox.SelectedIndex = 3 Then
                                                If transparencia.Provimento <> "1" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 4 Then
                                                If transparencia.Provimento <> "4" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 5 Then
                                                If transparencia.Provimento <> "3" And transparencia.Provimento <> "6" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 6 Then
                                                If transparencia.Provimento <> "7" Then
                                                    GoTo pula
                                                End If
                                            End If

                                        End If

                                    Else 'Consulta Pastas PDF

                                        ' In report 8, CGFUNCAO and FuncaoComissao are copied as
                                        ' they are, without the priority check or the stop, so
                                        ' Funcao may stay 0.
                                        If Not IsNothing(f.CGFUNCAO) Then
                                            transparencia.Funcao = f.CGFUNCAO
                                            transparencia.DESCRICAO = f.FUNCDESCR
                                        End If

                                        If Not IsNothing(f.FuncaoComissao) Then
                                            transparencia.FuncaoComissao = f.FuncaoComissao
                                            transparencia.DescricaoFComissao = f.DescricaoFComissao
                                        End If

                                        ' Provimento and HorasMensais are looked up only for a
                                        ' non-zero Funcao; otherwise they keep their defaults.
                                        ' HORAS_MEN falls back to "0" when missing.
                                        If transparencia.Funcao <> 0 Then

                                            Dim resultadoProvimento = New FuncaoBusiness().VerificaProvimento(CODFIRMA, transparencia.Funcao)
                                            If resultadoProvimento IsNot Nothing Then
                                                transparencia.Provimento = resultadoProvimento.Provimento
                                                transparencia.HorasMensais = IIf(Not IsNothing(resultadoProvimento.HORAS_MEN), resultadoProvimento.HORAS_MEN, "0") ' OU jornada
                                            End If

                                        End If

                                        ' The radio button splits the listing: when checked only
                                        ' provimento 2 is kept, when unchecked every other
                                        ' provimento is kept. For example, a row with Provimento 5
                                        ' passes only when the button is unchecked. The combo
                                        ' filter below then applies on top of this.
                                        If efetivoRadioButton.Checked Then
                                            If transparencia.Provimento <> 2 Then
                                                GoTo pula
                                            End If
                                        Else
                                            If transparencia.Provimento = 2 Then
                                                GoTo pula
                                            End If
                                        End If

                                        ' Same index-to-code filter as in the lotação branch.
                                        If formaProvimentoComboBox.SelectedIndex <> 0 Then
                                            If formaProvimentoComboBox.SelectedIndex = 1 Then
                                                If transparencia.Provimento <> "2" Then
                                                    GoTo pula
                                                End If
                                            End If

                                            If formaProvimentoComboBox.SelectedIndex = 2 Then
                                                If transparencia.Provimento <> "5" Then
                                                    GoTo pula
                                                End If
                                            End If

                                            If formaProvimentoComboBox.SelectedIndex = 3 Then
                                                If transparencia.Provimento <> "1" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 4 Then
                                                If transparencia.Provimento <> "4" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 5 Then
                                                If transparencia.Provimento <> "3" And transparencia.Provimento <> "6" Then
                                                    GoTo pula
                                                End If
                                            End If
                                            If formaProvimentoComboBox.SelectedIndex = 6 Then
                                                If transparencia.Provimento <> "7" Then
                                                    GoTo pula
                                                End If
                                            End If

                                        End If

                                    End If


                                    ' Format turns the gross into text. For example, 1234.5
                                    ' becomes "1234.50", while 0.5 becomes ".50" because "#" drops
                                    ' a leading zero.
                                    transparencia.TotalBruto = IIf(Not IsNothing(signedValue), signedValue, 0)
                                    transparencia.TotalBruto = Format(transparencia.TotalBruto, "#.00")

                                    ' TotalMes receives the numeric salary before salario is
                                    ' converted to "#0.00" text. That text is what report 11 later
                                    ' adds into net pay.
                                    transparencia.TotalMes = salario
                                    salario = Format(salario, "#0.00")

                                    ' Net pay is gross minus deductions; report 11 first adds
                                    ' salario and the indemnities to the gross. Example: gross
                                    ' 1000, salario 3000, indemnities 200 and deductions 700 give
                                    ' 3500.00 in report 11 and 300 otherwise, both formatted to
                                    ' two decimals below.
                                    If tipoRelatorio11RadioButton.Checked = False Then
                                        transparencia.TotalLiquido = IIf(Not IsNothing(signedValue), signedValue, 0) - IIf(Not IsNothing(signedValueDesconto), signedValueDesconto, 0)
                                    Else
                                        transparencia.TotalLiquido = Format((IIf(Not IsNothing(signedValue), signedValue, 0) + IIf(Not IsNothing(salario), salario, 0) + IIf(Not IsNothing(IndenizacoesMonetariasTotal), IndenizacoesMonetariasTotal, 0)) - IIf(Not IsNothing(signedValueDesconto), signedValueDesconto, 0), "#.00")
                                    End If
                                    transparencia.TotalLiquido = Format(transparencia.TotalLiquido, "#0.00")

                                    ' ATIVID decides the status; TIPMOVTO is consulted only when
                                    ' ATIVID is 0. A TIPMOVTO not listed here, or an unlisted
                                    ' ATIVID, leaves Situacao unset.
                                    If f.ATIVID = 0 Then
                                        If f.TIPMOVTO = 1 Or f.TIPMOVTO = 2 Then
                                            transparencia.Situacao = "Ativo"
                                        ElseIf f.TIPMOVTO = 7 Or f.TIPMOVTO = 9 Or f.TIPMOVTO = 17 Or f.TIPMOVTO = 18 Or f.TIPMOVTO = 19 Or f.TIPMOVTO = 21 Then
                                            transparencia.Situacao = "Aposentado"
                                        ElseIf f.TIPMOVTO = 10 Or f.TIPMOVTO = 6 Then
                                            transparencia.Situacao = "Pensionista"
                                        ElseIf f.TIPMOVTO = 11 Or f.TIPMOVTO = 13 Or f.TIPMOVTO = 16 Then
                                            transparencia.Situacao = "Segurado"
                                        End If
                                    ElseIf f.ATIVID = 2 Then
                                        transparencia.Situacao = "Afastado"
                                    ElseIf f.ATIVID = 1 Then
                                        transparencia.Situacao = "Desligado"
                                    ElseIf f.ATIVID = 3 Then
                                        transparencia.Situacao = "Segurado"
                                    End If


                                    ' aux starts as an empty instance, so when no function code
                                    ' matches, that empty instance's FaixaSalarial and Valor are
                                    ' copied. The commission history is used only when
                                    ' CalculaComissionada is True, and the FuncaoConfianca and
                                    ' CGFUNCAO cases share the same history query.
                                    aux = New LotacaoHistorico()

                                    If Not IsNothing(f.FuncaoConfianca) And f.FuncaoConfianca <> 0 Then
                                        aux = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncao(f.Codigo)

                                    ElseIf Not (IsNothing(f.FuncaoComissao)) And f.FuncaoComissao <> 0 And f.CalculaComissionada = True Then
                                        aux = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncaoComissao(f.Codigo)
                                    ElseIf Not (IsNothing(f.CGFUNCAO)) And f.CGFUNCAO <> 0 Then
                                        aux = New LotacaoHistoricoBusiness().LotacaoHistoricoFuncao(f.Codigo)
                                    End If

                                    ' The history query may return Nothing, in which case
                                    ' FaixaSalarial and Valor stay unset.
                                    If aux IsNot Nothing Then
                                        transparencia.FaixaSalarial = aux.FaixaSalarial
                                        transparencia.Valor = aux.Salario

                                    End If

898:


                                    ' TIPMOVTO 7 and 6 or 10 get fixed labels. Every other type is
                                    ' labelled from the provimento of transparencia.Funcao and
                                    ' stays unlabelled if that lookup returns Nothing.
                                    If f.TIPMOVTO = 7 Then
                                        transparencia.DescricaoTipMovto = "APOSENTADO"
                                    ElseIf f.TIPMOVTO = 10 Or f.TIPMOVTO = 6 Then
                                        transparencia.DescricaoTipMovto = "PENSIONISTA"
                                    Else
                                        Dim resProvimento = New FuncaoBusiness().VerificaProvimento(CODFIRMA, transparencia.Funcao)

                                        If resProvimento IsNot Nothing Then
                                            If resProvimento.Provimento = 1 Then
                                                transparencia.DescricaoTipMovto = "COMISSIONADO"
                                            ElseIf resProvimento.Provimento = 2 Then
                                                transparencia.DescricaoTipMovto = "EFETIVO"
                                            ElseIf resProvimento.Provimento = 3 Or resProvimento.Provimento = 5 Or resProvimento.Provimento = 6 Then
                                                transparencia.DescricaoTipMovto = "TEMPORÁRIO"
                                            Else
                                                transparencia.DescricaoTipMovto = "OUTROS"
                                            End If
                                        End If

                                    End If

                                    transparencia.DescontosObrigatorios = DescObrigatorio
                                    transparencia.DescontosFacultativos = DescFacultativos

                                    transparencia.DataAdmissao = f.DataAdmissao
                                    transparencia.SECAO = f.SECAO
                                    ' The section description is looked up for the period held in
                                    ' [Shared].Ano and [Shared].Mes.
                                    Dim DescricaoSecao As Object = New SecaoBusiness().GetSecaoDescricao(f.SECAO, [Shared].Ano, [Shared].Mes)
                                    transparencia.DescricaoSecao = DescricaoSecao

                                    ' TIPSAL codes "1" to "7" map to pay-period labels; any other
                                    ' value leaves DescricaoTIPSAL unset.
                                    If f.TIPSAL = "1" Then
                                        transparencia.DescricaoTIPSAL = "MENSAL"
                                    ElseIf f.TIPSAL = "2" Then
                                        transparencia.DescricaoTIPSAL = "QUINZENAL"
                                    ElseIf f.TIPSAL = "3" Then
                                        transparencia.DescricaoTIPSAL = "SEMANAL"
                                    ElseIf f.TIPSAL = "4" Then
                                        transparencia.DescricaoTIPSAL = "DIÁRIO"
                                    ElseIf f.TIPSAL = "5" Then
                                        transparencia.DescricaoTIPSAL = "HORÁRIO"
                                    ElseIf f.TIPSAL = "6" Then
                                        transparencia.DescricaoTIPSAL = "TAREFA"
                                    ElseIf f.TIPSAL = "7" Then
                                        transparencia.DescricaoTIPSAL = "OUTROS"
                                    End If

                                    transparencia.AbatimentoRemuneratorio = AbatRemuneratorio
                                    ' Example: a total of 2000 with an abatement of 300 gives 1700
                                    ' in report 5 and 2000 in every other report.
                                    If tipoRelatorio5RadioButton.Checked Then
                                        transparencia.DescontoTotal = TotalDesconto - AbatRemuneratorio
                                    Else
                                        transparencia.DescontoTotal = TotalDesconto
                                    End If


                                    'ABATIMENTO DO TETO REMUNERATORIO 
                                    If TetoCheckBox.CheckState = CheckState.Checked And AbatRemuneratorio > 0 Then
                                        ' The abatement is taken from the stored gross, from
                                        ' signedValue and from signedValueDesconto, and net pay is
                                        ' then recomputed with the same formulas as above. Outside
                                        ' report 11 the two reductions cancel each other: 10000 −
                                        ' 2000 = 8000 and 9500 − 1500 = 8000.
                                        transparencia.TotalBruto = transparencia.TotalBruto - AbatRemuneratorio
                                        signedValue = signedValue - AbatRemuneratorio

                                        transparencia.TotalBruto = Format(transparencia.TotalBruto, "#.00")

                                        signedValueDesconto = signedValueDesconto - AbatRemuneratorio

                                        If tipoRelatorio11RadioButton.Checked = False Then
                                            transparencia.TotalLiquido = IIf(Not IsNothing(signedValue), signedValue, 0) - IIf(Not IsNothing(signedValueDesconto), signedValueDesconto, 0)
                                        Else
                                            transparencia.TotalLiquido = Format((IIf(Not IsNothing(signedValue), signedValue, 0) + IIf(Not IsNothing(salario), salario, 0) + IIf(Not IsNothing(IndenizacoesMonetariasTotal), IndenizacoesMonetariasTotal, 0)) - IIf(Not IsNothing(signedValueDesconto), signedValueDesconto, 0), "#.00")
                                        End If
                                        transparencia.TotalLiquido = Format(transparencia.TotalLiquido, "#0.00")
                                    End If


                                    ' Indemnities are stored as fetched, whichever report is
                                    ' selected.
                                    transparencia.INDENIZACOES = IndenizacoesMonetariasTotal

                                    ' Report 8 adds commission function, workload and appointment
                                    ' details.
                                    If tipoRelatorio8RadioButton.Checked = True Then
                                        transparencia.FuncaoComissao = f.FuncaoComissao
                                        transparencia.DescricaoFComissao = f.DescricaoFComissao

                                        ' Workload is HorasMensais when non-zero, otherwise the
                                        ' row's CargaHoraria, and a positive Jornada overrides
                                        ' both. Example: HorasMensais 0, CargaHoraria 40 and
                                        ' Jornada 30 give 30.
                                        If transparencia.HorasMensais <> 0 Then
                                            transparencia.CargaHoraria = transparencia.HorasMensais
                                        Else
                                            transparencia.CargaHoraria = f.CargaHoraria
                                        End If

                                        If Not IsNothing(f.Jornada) Then
                                            If f.Jornada > 0 Then
                                                transparencia.CargaHoraria = f.Jornada
                                            End If
                                        End If

                                        ' Appointment-act details come from the employee's
                                        ' admission data. Nomeacao is built as the type
                                        ' description, " n°: ", the number, "/", and the year.
                                        Dim trabalhador As Object = New TrabalhadorAdmissaoBusiness().VerificaAtoNormativo(f.Codigo)

                                        If trabalhador IsNot Nothing Then
                                            If Not IsNothing(trabalhador.IdAtosNormativo) Then
                                                Dim atosNormativo As AtoNormativo = New AtoNormativoBusiness().GetAtoNormativo(trabalhador.IdAtosNormativo)
                                                If atosNormativo IsNot Nothing Then
                                                    transparencia.Nomeacao = atosNormativo.TipoDescricao & " n°: " & atosNormativo.Numero & "/" & atosNormativo.Ano
                                                    transparencia.DataPublicacao = atosNormativo.DataPublicacao
                                                End If
                                            End If

                                            ' When DataExercicio is not a valid date, Ano, Estavel
                                            ' and DataExercicio keep their defaults. Example: 40
                                            ' months elapsed gives Ano 3 and Estavel "Sim".
                                            If IsDate(trabalhador.DataExercicio) Then
                                                ' Whole years served (the months elapsed divided by 12);
                                                ' Estavel is "Sim" from three years on.
                                                transparencia.Ano = DateDiff("m", trabalhador.DataExercicio, Now) \ 12
                                                transparencia.Estavel = IIf(transparencia.Ano > 2, "Sim", "Não")
                                                transparencia.DataExercicio = trabalhador.DataExercicio
                                            End If
                                        End If
                                    End If

                                    ' Only rows that no filter sent to pula reach this point.
                                    transparenciaList.Add(transparencia)
                                    transparencia = New Transparencia

                                End If
' Kept and skipped rows both pass here, so the next row always starts from a new Transparencia.
pula:
                                transparencia = New Transparencia
15:

                            Next
                        End If
                        ' The employee's records move into the run-wide total, and a new list is
                        ' started for the next employee.
                        transparenciaListTotal.AddRange(transparenciaList)
                        transparenciaList = New List(Of Transparencia)

                    Catch ex As Exception
                        ' Discards the partly filled record and reports the error; the outer loop
                        ' then continues with the next employee.
                        transparencia = New Transparencia
                        MsgBox("Erro ao processar o funcionário " & funcionario.Codigo & ": " & ex.Message, MsgBoxStyle.Exclamation)
                    End Try
16:

                Next

            Next

            ' The CSV is written once, after all firms, from the accumulated total. Because this
            ' call is inside the outer Try, a failure here makes Gera return Nothing.
            GeraCSV(transparenciaListTotal)

30:


            Return transparenciaListTotal

        Catch ex As Exception
            ' Any exception outside the per-employee handler ends the run with Nothing, and no
            ' message is shown.
            Return Nothing

        End Try

    End Function

#End Region

End Class
