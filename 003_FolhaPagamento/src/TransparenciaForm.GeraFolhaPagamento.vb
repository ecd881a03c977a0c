' Builds the rows of a payroll transparency listing, one row per pay line, for every employee and
' period returned by the query passed in. GeraFolhaPagamento first loads the employee and period
' list through TransparenciaBusiness. It uses the "_13" variants when TipoCalc is "D" and the
' regular ones when it is "M". For each employee record it reads the calculated pay items and
' fills the shared folhaPagamento object with employee, function, section, hours and salary-band
' data. It then stores earnings and deductions side by side in reciboList, which is flushed into
' reciboListTotal per period.
Imports Business
Imports FolhaPagamento.ConfiguracaoForm
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports System.ComponentModel.Design
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.Data.Filtering
Imports FolhaPagamento.Helper

Partial Public Class TransparenciaForm
    Inherits Form

#Region "Methods"

    ''' <summary>
    ''' Returns the accumulated reciboListTotal. It returns Nothing when any exception is caught, or
    ''' when an employee has no section description, because that case jumps to sair and leaves the
    ''' function without assigning a result.
    ''' </summary>
    Public Function GeraFolhaPagamento(Sql)

        Dim PensaoPorcentagem As Boolean

        Try

            ' The lists are form-level fields, so they are cleared here; otherwise a second run
            ' would append to the rows of the previous one.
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

            Application.DoEvents()

            '  MODIFICAÇÕES 28/03/2013

            If TipoCalc = "D" Then
                ' Any TipoCalc other than "D" or "M" leaves ContarTodos as the empty list cleared
                ' above. The loop below then never runs and an empty reciboListTotal is returned.
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario_13(Sql)
                PensaoPorcentagem = False
            ElseIf TipoCalc = "M" Then
                ContarTodos = New TransparenciaBusiness().VerificaTodosFuncionario(Sql)
                PensaoPorcentagem = False
            End If

            SelecaoEmpresa()
            SelecaoFuncoes()
            SelecaoFuncionarios()
            SelecaoLocalTrabalho()
            SelecaoRHControle()
            SelecaoRHResponsavel()

            ' Each entry is one employee and period. Rows built for it collect in reciboList and
            ' are moved to reciboListTotal at the end of the iteration, so reciboList indexes
            ' restart at zero for every entry.
            For Each it As Transparencia In ContarTodos

                Application.DoEvents()

                ' Starts as an empty list so that, with an unexpected TipoCalc, the Count check
                ' below simply skips the entry.
                Dim recibo1List As New List(Of Transparencia)

                If TipoCalc = "D" Then
                    recibo1List = New TransparenciaBusiness().VerificaFuncionario_13(it.Codigo, it.Ano, it.Mes)
                ElseIf TipoCalc = "M" Then
                    recibo1List = New TransparenciaBusiness().VerificaFuncionario(it.Codigo, it.Ano, it.Mes)
                End If


                If recibo1List.Count > 0 Then
                    For Each item As Transparencia In recibo1List
                        Application.DoEvents()
                        If TipoCalc = "D" Then
                            ' consultaCalculoList is replaced for each item. The maxVencimento and
                            ' maxDesconto counts below are therefore per item, not per period.
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo_13(item.Codigo, item.Ano, item.Mes, ContarTodos, PensaoPorcentagem)
                        ElseIf TipoCalc = "M" Then
                            consultaCalculoList = New TransparenciaBusiness().VerificaItemCalculo(item.Codigo, item.Ano, item.Mes, ContarTodos, PensaoPorcentagem)

                        End If

                        ' The index into reciboList for the next deduction to merge. It starts at
                        ' this item's first row, so each entry's deductions meet its own earnings.
                        Dim inicioItem As Integer = reciboList.Count
                        Dim contMemoria As Integer = inicioItem


                        ' Pass 1 handles earnings (Item below 500), and each one becomes its own
                        ' row. Pass 2 handles deductions (Item 500 and up) and mostly merges them
                        ' into those rows. The order matters because merging needs the earning
                        ' rows to exist already.
                        For count As Integer = 1 To 2

                            ' The IIf result is cast to IEnumerable, so item6 is a late-bound
                            ' Object. Fields such as Item, Horas, Valor, CODTAB and Descricao are
                            ' resolved at run time.
                            For Each item6 In CType(IIf(count = 1, consultaCalculoList.Where(Function(x) x.Item < 500).ToList(), consultaCalculoList.Where(Function(x) x.Item >= 500).ToList()), IEnumerable)
                                Application.DoEvents()

                                ' folhaPagamento is a form-level object that is filled from
                                ' scratch for every pay line. It is replaced with a new instance
                                ' each time its values have been stored or merged.
                                folhaPagamento.Codigo = item.Codigo
                                folhaPagamento.NOME = item.NOME
                                folhaPagamento.Ano = item.Ano
                                folhaPagamento.Mes = item.Mes
                                folhaPagamento.Jornada = CInt(item.Jornada)
                                folhaPagamento.FaixaSalarial = item.FaixaSalarial
                                folhaPagamento.DataAdmissao = item.DataAdmissao
                                folhaPagamento.DataNascimento = item.DataNascimento
                                folhaPagamento.VincRais = item.VincRais

                                'Funções
                                Dim funcaoItem As Object = New FuncaoBusiness().VerificaProvimento([Shared].Firma, item.CGFUNCAO)
                                If funcaoItem IsNot Nothing Then
                                    folhaPagamento.DESCRICAO = funcaoItem.Descricao
                                    folhaPagamento.Provimento = funcaoItem.Provimento
                                Else
                                    folhaPagamento.DESCRICAO = ""
                                    folhaPagamento.Provimento = ""
                                End If

                                ' Index 0 means no filter. Indexes 1 to 6 keep only provimento
                                ' codes 2, 5, 1, 4, 3 or 6, and 7 respectively.
                                If formaProvimentoComboBox.SelectedIndex <> 0 Then
                                    If formaProvimentoComboBox.SelectedIndex = 1 Then
                                        If folhaPagamento.Provimento <> "2" Then
                                            ' Jumps past both passes to the next item. The
                                            ' provimento here depends only on item.CGFUNCAO, so
                                            ' the first pay line decides, and a filtered-out item
                                            ' adds no rows at all.
                                            GoTo proximo
                                        End If
                                    End If
                                    If formaProvimentoComboBox.SelectedIndex = 2 Then
                                        If folhaPagamento.Provimento <> "5" Then
                                            GoTo proximo
                                        End If
                                    End If
                                    If formaProvimentoComboBox.SelectedIndex = 3 Then
                                        If folhaPagamento.Provimento <> "1" Then
                                            GoTo proximo
                                        End If
                                    End If
                                    If formaProvimentoComboBox.SelectedIndex = 4 Then
                                        If folhaPagamento.Provimento <> "4" Then
                                            GoTo proximo
                                        End If
                                    End If
                                    If formaProvimentoComboBox.SelectedIndex = 5 Then
                                        If folhaPagamento.Provimento <> "3" And folhaPagamento.Provimento <> "6" Then
                                            GoTo proximo
                                        End If
                                    End If
                                    If formaProvimentoComboBox.SelectedIndex = 6 Then
                                        If folhaPagamento.Provimento <> "7" Then
                                            GoTo proximo
                                        End If
                                    End If
                                End If


                                ' When the commission flag is set, or the employee has only a
                                ' commission function and no regular one, the commission salary
                                ' band replaces the regular band.
                                If item.FxSal_fc_Calc Or (IsNothing(item.CGFUNCAO) And Not IsNothing(item.FuncaoComissao)) Then
                                    folhaPagamento.FaixaSalarial = item.FxSalFuncaoComissao
                                Else
                                    folhaPagamento.FaixaSalarial = item.FaixaSalarial
                                End If

                                folhaPagamento.SECAO = item.SECAO
                                ' DESCRICAO is overwritten with the section description, so the
                                ' function description read above is used only for the provimento
                                ' filter.
                                Dim secao As Object = New SecaoBusiness().GetSecaoDescricao(CInt(item.SECAO), item.Ano, item.Mes)

                                'Seção
                                folhaPagamento.DESCRICAO = secao
                                If folhaPagamento.DESCRICAO Is Nothing Then
                                    MsgBox("Funcionário(a) : " & item.Codigo & " com seção inválida!", vbInformation)
                                    ' Ends the whole function, discarding every row gathered so
                                    ' far, not only this employee's.
                                    GoTo sair
                                End If

                                '  Parcelas
                                folhaPagamento.Horas = Nothing
                                folhaPagamento.HorasVencimento = Nothing
                                folhaPagamento.HorasDesconto = Nothing

                                ' Precedence of the hours column: an installment is shown as
                                ' quantity/installments (3 of 10 gives "3/10"), then a non-empty
                                ' reference text, then the item's own hours.
                                Dim parcela As Object = New FuncionarioBusiness().VerificaParcelas(item.Codigo, CStr(item6.Item), item.Ano, item.Mes)
                                Dim referencia As Object = New FuncionarioBusiness().VerificaReferenciaItem(item.Codigo, CStr(item6.Item), item.Ano, item.Mes, CStr(item6.CODTAB))
                                Dim faixa As Object
                                Dim funComi As Object
                                If parcela IsNot Nothing Then
                                    folhaPagamento.Horas = CInt(parcela.QUANTIDADE) & "/" & CInt(parcela.PARCELAS)
                                ElseIf referencia IsNot Nothing AndAlso referencia.ReferenciaItem <> "" Then
                                    folhaPagamento.Horas = referencia.ReferenciaItem
                                Else
                                    If item6.Horas = "0,0000" Or item6.Horas = "0" Then
                                        folhaPagamento.Horas = Nothing
                                    Else
                                        Dim horasSplit() As String
                                        Dim parteDecimal As String
                                        horasSplit = Split(item6.Horas, ",")
                                        ' Keeps the digits after the comma as an integer. "8,0000"
                                        ' gives "0" and shows as "8", while "8,5000" gives "5000"
                                        ' and is passed to FormatNumber with two decimals.
                                        parteDecimal = If(horasSplit.Length > 1, CStr(CInt(horasSplit(1))), "0")

                                        If item6.Item < 500 Then
                                            If parteDecimal <> "0" Then
                                                folhaPagamento.HorasVencimento = FormatNumber(item6.Horas, 2)
                                            Else
                                                folhaPagamento.HorasVencimento = horasSplit(0)
                                            End If
                                        Else
                                            If parteDecimal <> "0" Then
                                                folhaPagamento.HorasDesconto = FormatNumber(item6.Horas, 2)
                                            Else
                                                folhaPagamento.HorasDesconto = horasSplit(0)
                                            End If
                                        End If
                                    End If
                                End If

                                ' In Visual Basic a Nothing string compares equal to "". Only an
                                ' installment or reference text is therefore copied into the
                                ' earnings or deductions hours column.
                                If folhaPagamento.Horas <> "" Then
                                    If item6.Item < 500 Then
                                        folhaPagamento.HorasVencimento = folhaPagamento.Horas
                                    Else
                                        folhaPagamento.HorasDesconto = folhaPagamento.Horas
                                    End If
                                End If

                                '  Valor Faixa Salarial
                                faixa = New FaixaSalarialBusiness().VerificaValorFaixaSalarial(folhaPagamento.FaixaSalarial, item.Ano, item.Mes)

                                ' ValorFaixa is assigned only when the band has a value for that
                                ' year and month, formatted with a leading " - " for display next
                                ' to the band.
                                If faixa IsNot Nothing Then
                                    folhaPagamento.ValorFaixa = " - " & FormatNumber(faixa.VALOR, 2)
                                End If

                                ' Função de Comissão
                                If item.FxSal_fc_Calc Or (IsNothing(item.CGFUNCAO) And Not IsNothing(item.FuncaoComissao)) Then

                                    ' This lookup passes code, year and month. The one used for
                                    ' the filter above passes the firm and the code.
                                    funComi = New FuncaoBusiness().VerificaProvimento(item.FuncaoComissao, item.Ano, item.Mes)

                                    If funComi IsNot Nothing Then
                                        folhaPagamento.CGFUNCAO = item.FuncaoComissao
                                        folhaPagamento.DescricaoCargo = funComi.DescricaoCargo
                                        folhaPagamento.Provimento = funComi.PROVIMENTO
                                        folhaPagamento.DescricaoProvimento = funComi.DescricaoProvimento
                                    End If

                                    ' Se não tiver Função de Comissão 
                                ElseIf Not IsNothing(item.CGFUNCAO) Then

                                    funComi = New FuncaoBusiness().VerificaProvimento(item.CGFUNCAO, item.Ano, item.Mes)

                                    If funComi IsNot Nothing Then
                                        folhaPagamento.CGFUNCAO = item.CGFUNCAO
                                        folhaPagamento.DescricaoCargo = funComi.DescricaoCargo
                                        folhaPagamento.Provimento = funComi.PROVIMENTO
                                        folhaPagamento.DescricaoProvimento = funComi.DescricaoProvimento
                                    End If

                                    ' Se não tiver nenhuma Função
                                Else
                                    ' With neither a commission nor a regular function, control
                                    ' jumps into the Else branch below so the provimento
                                    ' description is set to an empty string.
                                    GoTo semFuncao
                                End If

                                ' A function that was found but has no provimento description
                                ' still gets "" instead of Nothing.
                                If funComi IsNot Nothing Then
                                    folhaPagamento.DescricaoProvimento = IIf(IsNothing(folhaPagamento.DescricaoProvimento), "", folhaPagamento.DescricaoProvimento)
                                Else
semFuncao:
                                    folhaPagamento.DescricaoProvimento = ""
                                End If

                                ' Alimony recipients are shown with function code 0 and a fixed
                                ' position text, overriding whatever function data was set above.
                                If item.PensaoJudicial = "S" Then
                                    folhaPagamento.CGFUNCAO = 0
                                    folhaPagamento.DescricaoCargo = "S/C (pensão alimentícia)"
                                End If

                                ' A line with Item 0 gets no amount or description, but it is
                                ' still stored as a row.
                                If item6.Item <> 0 Then

                                    If item6.Item < 10 Then
                                        ' CInt drops the leading zeros, so CInt("005") is 5; both
                                        ' branches yield the plain item number.
                                        folhaPagamento.Item = CInt("00" & item6.Item)
                                    ElseIf item6.Item < 100 Then
                                        folhaPagamento.Item = CInt(item6.Item)
                                    End If

                                    If item6.Item < 500 Then
                                        folhaPagamento.Item = CInt(item6.Item)

                                        folhaPagamento.VencimentoRecibo = CDec(item6.Valor)
                                        folhaPagamento.DescricaoItemVencimento = "" & item6.Item & " - " & item6.Descricao & ""
                                    Else
                                        folhaPagamento.DescontoRecibo = CDec(item6.Valor)
                                        folhaPagamento.DescricaoItemDesconto = "" & item6.Item & " - " & item6.Descricao & ""
                                    End If

                                End If

                                ' Each earning appends a row. A new object is then needed because
                                ' the list keeps a reference, and refilling the same object would
                                ' change the stored row.
                                If count = 1 Then
                                    reciboList.Add(folhaPagamento)
                                    folhaPagamento = New Transparencia
                                Else

                                    ' These counts cover the whole item, not just the lines seen
                                    ' so far. They decide whether the deductions fit alongside the
                                    ' earning rows.
                                    Dim maxVencimento As Integer = consultaCalculoList.Where(Function(x) x.Item < 500).Count()
                                    Dim maxDesconto As Integer = consultaCalculoList.Where(Function(x) x.Item >= 500).Count()

                                    ' When there are no more deductions than earnings, each
                                    ' deduction is written into the next earning row of this item,
                                    ' in order, and contMemoria advances.
                                    If maxDesconto <= maxVencimento Then

                                        reciboList(contMemoria).Item = reciboList(contMemoria).Item
                                        reciboList(contMemoria).HorasDesconto = folhaPagamento.HorasDesconto
                                        reciboList(contMemoria).DescontoRecibo = folhaPagamento.DescontoRecibo
                                        reciboList(contMemoria).DescricaoItemDesconto = folhaPagamento.DescricaoItemDesconto

                                        folhaPagamento = New Transparencia
                                        contMemoria += 1

                                    Else
                                        ' With no earning rows to merge into, every deduction
                                        ' becomes a row of its own.
                                        If maxVencimento = 0 Then
                                            reciboList.Add(folhaPagamento)
                                            folhaPagamento = New Transparencia
                                        Else
                                            ' Merges only while earning rows remain. With 3
                                            ' earnings, 5 deductions and inicioItem 10, deductions
                                            ' go into rows 10, 11 and 12 (offsets 0 to 2). At
                                            ' offset 3 the fourth and fifth deductions are
                                            ' appended as new rows.
                                            If contMemoria - inicioItem <= maxVencimento - 1 Then

                                                reciboList(contMemoria).Item = reciboList(contMemoria).Item
                                                reciboList(contMemoria).HorasDesconto = folhaPagamento.HorasDesconto
                                                reciboList(contMemoria).DescontoRecibo = folhaPagamento.DescontoRecibo
                                                reciboList(contMemoria).DescricaoItemDesconto = folhaPagamento.DescricaoItemDesconto

                                                folhaPagamento = New Transparencia
                                                contMemoria += 1
                                            Else
                                                ' An appended deduction row carries the deduction's
                                                ' own item number, since the Item block above sets
                                                ' it only for items below 100.
                                                folhaPagamento.Item = CInt(item6.Item)
                                                reciboList.Add(folhaPagamento)
                                                folhaPagamento = New Transparencia
                                                contMemoria += 1

                                            End If

                                        End If

                                    End If

                                End If

                            Next

                        Next

proximo:
                    Next
                End If

                ' Moves this period's rows to the running total. reciboList is then replaced, not
                ' cleared, so the appended rows stay intact in reciboListTotal.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of Transparencia)
            Next


            Return reciboListTotal

        Catch ex As Exception

            ' Any failure in the lookups or conversions discards all rows and returns Nothing to
            ' the caller.
            Return Nothing

        End Try

' Reached only from the invalid-section case, and the function ends here with no return value
' assigned.
sair:
    End Function

#End Region

End Class
