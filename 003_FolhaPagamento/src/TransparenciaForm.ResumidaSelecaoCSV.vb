' Builds the summarized transparency payroll rows for this form and exports transparency records
' to a semicolon-separated file. GERA_RESUMIDA loads the payroll headers for the current TipoCalc
' ("D" uses the ...13 business methods, "M" the monthly ones) into ContarTodos. It then narrows
' that list through the six Selecao routines in turn. For each remaining header it fetches the
' employees, and for each employee the calculation items, and emits one Transparencia row per item
' into reciboListTotal. The Selecao routines read and overwrite the shared ContarTodos, so they
' must run after it is loaded and before the loop.
Imports Business

Partial Public Class TransparenciaForm
    Inherits Form

    ''' <summary>
    ''' Cleared together with the other selection fields at the start of every GERA_RESUMIDA run.
    ''' </summary>
    Private firmaSelecionadas As IEnumerable(Of Integer)


    ''' <summary>
    ''' Sql is passed only to the header query; the result is the accumulated reciboListTotal, or
    ''' Nothing if any step throws.
    ''' </summary>
    Public Function GERA_RESUMIDA(Sql)

        Try

            ' These are form-level lists, so clearing them keeps a second run from appending to
            ' the previous run's results.
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()

            firmaSelecionadas = Nothing
            funcoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            localTrabalhoSelecionados = Nothing
            rhControleSelecionados = Nothing
            rhResponsavelSelecionados = Nothing

            ' For any TipoCalc other than "D" or "M", ContarTodos stays empty after the Clear, so
            ' the loop never runs and an empty list is returned.
            If TipoCalc = "D" Then
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario13_Resumida(Sql)

            ElseIf TipoCalc = "M" Then  'Mensal
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario_Resumida(Sql)
                ' Only the monthly branch resets filtroItem; the "D" branch passes on whatever
                ' value it already holds.
                filtroItem = False
            End If


            ' Each routine filters the list left by the previous one, so a header survives only if
            ' it passes all six.
            SelecaoEmpresa()

            SelecaoFuncoes()

            SelecaoFuncionarios()

            SelecaoLocalTrabalho()

            SelecaoRHControle()

            SelecaoRHResponsavel()

            For Each folha In ContarTodos

                ' Pumps pending UI messages so the form stays responsive during the nested
                ' queries, which also lets UI events run mid-loop.
                Call Application.DoEvents()

                Dim itensFolhaList As New List(Of Transparencia)

                If TipoCalc = "D" Then
                    itensFolhaList = New TransparenciaBusiness().VerificaFuncionario13_Resumida(folha.Codigo, folha.Ano, folha.Mes)
                ElseIf TipoCalc = "M" Then
                    itensFolhaList = New TransparenciaBusiness().VerificaFuncionario_Resumida(folha.Codigo, folha.Ano, folha.Mes)
                End If

                ' A header with no employees still reaches the AddRange below, which then adds
                ' nothing.
                If itensFolhaList.Count > 0 Then

                    For Each item In itensFolhaList
                        Call Application.DoEvents()

                        If TipoCalc = "D" Then
                            ' consultaCalculoList is replaced for each employee and also receives
                            ' the filtered ContarTodos and filtroItem.
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo_13(item.Codigo, item.Ano, item.Mes, ContarTodos, filtroItem)
                        ElseIf TipoCalc = "M" Then
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo(item.Codigo, item.Ano, item.Mes, ContarTodos, filtroItem)
                        End If

                        For Each item2 In consultaCalculoList
                            Call Application.DoEvents()

                            ' folhaPagamento is a form-level instance filled field by field and
                            ' replaced by a new one only after it is added.
                            folhaPagamento.Ano = item.Ano
                            folhaPagamento.Mes = item.Mes
                            folhaPagamento.Codigo = item.Codigo
                            folhaPagamento.NOME = item.NOME
                            folhaPagamento.ENDERECO = item.ENDERECO
                            folhaPagamento.BAIRRO = item.BAIRRO
                            folhaPagamento.CIDADE = item.CIDADE
                            folhaPagamento.UF = item.UF

                            ' For example, CEP "12345" with EXT_CEP "678" gives "12345-678"; if
                            ' either is Nothing the CEP is blank.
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

                            ' Looked up again for every calculation item, so each row of the same
                            ' employee repeats the query.
                            Dim funcao = New FuncaoBusiness().VerificaProvimento([Shared].Firma, item.CGFUNCAO)

                            If Not funcao Is Nothing Then
                                folhaPagamento.DESCRICAO = funcao.Descricao
                                folhaPagamento.Provimento = funcao.Provimento
                            Else
                                folhaPagamento.DESCRICAO = ""
                                folhaPagamento.Provimento = ""
                            End If

                            'TRECHO RESPONSÁVEL POR GUARDAR A SELEÇÃO DO PROVIMENTO
                            If formaProvimentoComboBox.SelectedIndex <> 0 Then
                                ' Index-to-code mapping: 1→"2", 2→"5", 3→"1", 4→"4", 5→"3" or "6",
                                ' 6→"7". Index 0 or any other index applies no filter, and a
                                ' rejected item is skipped without being added.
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


                            ' Item numbers below 500 are earnings and the rest are discounts. For
                            ' example, item 120 fills VencimentoRecibo, while 510 fills
                            ' DescontoRecibo.
                            If item2.Item < 500 Then
                                folhaPagamento.Item = item2.Item
                                folhaPagamento.VencimentoRecibo = item2.Valor
                                folhaPagamento.DescricaoItemVencimento = item2.Item & " - " & item2.Descricao & ""
                            Else
                                ' On discount rows Item itself is not assigned.
                                folhaPagamento.DescontoRecibo = item2.Valor
                                folhaPagamento.DescricaoItemDesconto = item2.Item & " - " & item2.Descricao & ""
                            End If

                            ' The row is added and then replaced by a fresh object, so each list
                            ' entry is a distinct instance.
                            reciboList.Add(folhaPagamento)
                            folhaPagamento = New Transparencia
                        Next
                    Next

                End If
                ' Rows collected for one header are moved into the total, and a new list is
                ' started for the next header.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of Transparencia)
            Next

            Return reciboListTotal

        Catch ex As Exception

            ' Any exception discards all rows built so far, so callers must handle a Nothing
            ' result.
            Return Nothing
        End Try

    End Function

#Region "Seleção"

    ' The selection saved for this screen (keyed by its Name) comes first; without one the lists the
    ' selection dialog handed back apply, as on ResumoDepartamentoForm.
    Public Sub SelecaoEmpresa()
        ' If the query or filter throws, the error is swallowed and ContarTodos keeps its
        ' unfiltered value.
        Try
            Dim selecao = New SelecaoFirmaBusiness().List(Name).Select(Function(x) x.Firma).ToList()
            If selecao.Count > 0 Then
                ' Headers with CODFIRMA 0 are always dropped whenever either list applies.
                ContarTodos = ContarTodos.Where(Function(x) x.CODFIRMA <> 0 And selecao.Contains(x.CODFIRMA)).ToList
            ElseIf Not firmaNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.CODFIRMA <> 0 And firmaNaoSelecionadosList.Contains(x.CODFIRMA) = True).ToList
            End If
        Catch
        End Try
    End Sub

    Public Sub SelecaoFuncoes()
        Try
            Dim selecao = New SelecaoFuncaoBusiness().List(Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ' CGFUNCAO is text read with Val, so "0012" becomes 12, while a non-numeric code
                ' becomes 0 and is excluded.
                ContarTodos = ContarTodos.Where(Function(x) Val(x.CGFUNCAO) <> 0 And selecao.Contains(CInt(Val(x.CGFUNCAO)))).ToList
            ElseIf Not fucaoNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) Val(x.CGFUNCAO) <> 0 And fucaoNaoSelecionadosList.Contains(CInt(Val(x.CGFUNCAO))) = True).ToList
            End If
        Catch
        End Try
    End Sub

    Public Sub SelecaoFuncionarios()
        Try
            Dim selecao = New SelecaoFuncionarioBusiness().List(Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ' Inclusive, like the two filters above: only employees whose Codigo appears in
                ' the list are kept.
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And selecao.Contains(x.Codigo)).ToList
            ElseIf Not funcionariosNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True).ToList
            End If
        Catch
        End Try
    End Sub

    Public Sub SelecaoLocalTrabalho()
        Try
            Dim selecao = New SelecaoLocalTrabalhoBusiness().List(Name).Select(Function(x) x.LocalTrabalho).ToList()
            If selecao.Count > 0 Then
                ' Unlike the three filters above, this one keeps only headers whose LocalTrabalho
                ' is nonzero and absent from the list.
                ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And Not selecao.Contains(x.LocalTrabalho)).ToList
            ElseIf Not localTrabalhoNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And Not localTrabalhoNaoSelecionadosList.Contains(x.LocalTrabalho)).ToList
            End If
        Catch
        End Try
    End Sub

    Public Sub SelecaoRHControle()
        Try
            Dim selecao = New SelecaoRHControleBusiness().List(Name).Select(Function(x) x.RHControle).ToList()
            If selecao.Count > 0 Then
                ' Keeps only headers with a nonzero RHControle that is absent from the list.
                ContarTodos = ContarTodos.Where(Function(x) x.RHControle <> 0 And Not selecao.Contains(x.RHControle)).ToList
            ElseIf Not rhControleNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHControle <> 0 And Not rhControleNaoSelecionadosList.Contains(x.RHControle)).ToList
            End If
        Catch
        End Try
    End Sub

    Public Sub SelecaoRHResponsavel()
        Try
            Dim selecao = New SelecaoRHResponsavelBusiness().List(Name).Select(Function(x) x.RHResponsavel).ToList()
            If selecao.Count > 0 Then
                ' Keeps only headers with a nonzero RHResponsavel that is absent from the list.
                ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And Not selecao.Contains(x.RHResponsavel)).ToList
            ElseIf Not rhResponsavelNaoSelecionadosList Is Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And Not rhResponsavelNaoSelecionadosList.Contains(x.RHResponsavel)).ToList
            End If
        Catch
        End Try
    End Sub

#End Region

#Region "Padrão e CSV"

    ''' <summary>
    ''' The screen's options as the default Carregar applies: Ordem "A"/"N", TipoRelatorio the
    ''' number of the checked report button, IncluirReferencia and Resumido "S" when checked,
    ''' Relacao "N" (nominal) or "C", Funcionario "E" (efetivo) or "C".
    ''' </summary>
    Private Function AlimentaObjeto() As PadraoTransparencia
        Dim p As New PadraoTransparencia
        p.Ordem = If(alfabeticaRadioButton.Checked, "A", "N")
        p.TipoRelatorio = ""
        ' Controls.Find with True searches nested containers. If several buttons were checked the
        ' highest number would win, and with none checked TipoRelatorio stays "".
        For i = 1 To 14
            Dim achados = Me.Controls.Find("tipoRelatorio" & i & "RadioButton", True)
            If achados.Length > 0 AndAlso TypeOf achados(0) Is RadioButton AndAlso CType(achados(0), RadioButton).Checked Then p.TipoRelatorio = CStr(i)
        Next
        p.IncluirReferencia = If(incluiReferenciaCheckBox.Checked, "S", "")
        p.Resumido = If(resumidoCheckBox.Checked, "S", "")
        p.Relacao = If(relacaoNominalRadioButton.Checked, "N", "C")
        p.Funcionario = If(efetivoRadioButton.Checked, "E", "C")
        Return p
    End Function

    ''' <summary>
    ''' Writes the transparency records to C:\Transparencia&lt;Mes&gt;&lt;Ano&gt;.csv, the file the message
    ''' names (";"-separated, one line per record, in the order chosen on screen), replacing an
    ''' earlier file, as the payroll report's CSV does.
    ''' </summary>
    Public Sub GeraCSV(transparencia As List(Of Transparencia))
        ' Any failure, such as no write access to the drive root, is swallowed and leaves no file
        ' and no message.
        Try
            Dim sb As New Text.StringBuilder
            ' Mes and Ano are joined with no separator, so the file name depends on how [Shared]
            ' formats them.
            Dim csvfile As String = "C:\Transparencia" & [Shared].Mes & [Shared].Ano & ".csv"
            sb.AppendLine("Codigo;Nome;Empresa;Cargo;Provimento;FuncaoComissao;CargaHoraria;Situacao;DataAdmissao;Secao;TotalBruto;DescontosObrigatorios;DescontosFacultativos;AbatimentoRemuneratorio;Indenizacoes;TotalLiquido")
            ' Sorting follows the same alphabetical option that AlimentaObjeto saves as Ordem "A"
            ' or "N".
            Dim lista = If(alfabeticaRadioButton.Checked, transparencia.OrderBy(Function(x) x.NOME).ToList, transparencia.OrderBy(Function(x) x.Codigo).ToList)
            For Each i In lista
                ' Fields are joined with ";" but not quoted, so a value containing ";" shifts the
                ' columns. Accents are stripped from the name only, and DataAdmissao is written as
                ' dd/MM/yyyy.
                sb.AppendLine(i.Codigo & ";" & Utils.RemoveAcent(i.NOME) & ";" & i.NomeEmpresa & ";" & i.DESCRICAO & ";" & i.Provimento & ";" &
                              i.DescricaoFComissao & ";" & i.CargaHoraria & ";" & i.Situacao & ";" & Format(i.DataAdmissao, "dd/MM/yyyy") & ";" &
                              i.DescricaoSecao & ";" & i.TotalBruto & ";" & i.DescontosObrigatorios & ";" & i.DescontosFacultativos & ";" &
                              i.AbatimentoRemuneratorio & ";" & i.INDENIZACOES & ";" & i.TotalLiquido)
            Next
            If System.IO.File.Exists(csvfile) Then System.IO.File.Delete(csvfile)
            System.IO.File.WriteAllText(csvfile, sb.ToString)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
