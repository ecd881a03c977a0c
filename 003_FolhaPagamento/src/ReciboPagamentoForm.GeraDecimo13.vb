' Builds printable payslip rows from the form's filters. GERA_13 turns the period, section,
' function and employee-number boxes into SQL condition text and asks ReciboPagamentoBusiness for
' the matching employees. For each employee it then fetches their payslips and each payslip's
' calculation items. Each item becomes a ReciboPagamento row that carries the header data (name,
' bank, section, function, message, month label) plus one earning (item below 500) or one
' deduction (500 and above). Deductions are then folded into the earning rows by position, so both
' print side by side. Rows are staged per employee in reciboList and moved into reciboListTotal,
' and the shared reciboPagamento field is the row under construction, replaced by a new instance
' after every add.
Imports FolhaPagamento.BusinessParameter
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports System.Globalization

Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form


#Region "Methods"

    ''' <summary>
    ''' Parses the text as a whole number with the invariant culture and writes it back, so only
    ''' integer text (optional sign, surrounding spaces) reaches the SQL. For example, "007" becomes
    ''' "7", while "12a" or an empty box throws FormatException, which GERA_13's Catch turns into an
    ''' error box and empty lists.
    ''' </summary>
    Private Shared Function NumeroClausula(ByVal texto As String) As String
        Return Long.Parse(texto, NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns no value. Its results are left in reciboListTotal, which is rebuilt from scratch on
    ''' every call.
    ''' </summary>
    Public Function GERA_13()
        Try
            ' Results of any earlier run are cleared first so rows never accumulate across calls.
            ' DoEvents then lets the form repaint before the database work begins.
            funcionariosSelecionados = Nothing
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            Application.DoEvents()
            Dim clausulaComplemento1 As String = ""
            Dim clausulaComboSecao As String = ""
            Dim ClausulaAnoMes As String = ""
            ' A period range is used only when both boxes are filled. Otherwise the single period
            ' held in the form's Ano and Mes values is used as it stands.
            If Me.periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then
                ' Mid from character 4 takes the year and characters 1-2 the month. For example,
                ' "03/2023" gives year "2023" and month "3", the leading zero being dropped by
                ' NumeroClausula.
                Dim AnoIni As String = NumeroClausula(Mid(Me.periodoInicialComboBox.Text, 4, 7))
                Dim AnoFim As String = NumeroClausula(Mid(periodoFinalComboBox.Text, 4, 7))
                Dim _mesIni As String = NumeroClausula(Mid(Me.periodoInicialComboBox.Text, 1, 2))
                Dim _mesFim As String = NumeroClausula(Mid(periodoFinalComboBox.Text, 1, 2))
                ' The range is compared as text made of year plus zero-padded month, so "03/2023"
                ' to "11/2023" becomes '202303' BETWEEN '202303' AND '202311'. Padding the month
                ' to two digits keeps text order equal to date order, e.g. '202310' sorts after
                ' '202309'.
                ClausulaAnoMes = "CAST(CAST(A16.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A16.MES AS VARCHAR),2) AS VARCHAR) BETWEEN " & _
                                 "CAST(CAST(" & AnoIni & " As VARCHAR) + Right(replicate('0',2) + CAST(" & _mesIni & " AS VARCHAR),2) AS VARCHAR) AND " & _
                                 "CAST(CAST(" & AnoFim & " As VARCHAR) + Right(replicate('0',2) + CAST(" & _mesFim & " AS VARCHAR),2) AS VARCHAR)"


            Else
                ClausulaAnoMes = " A16.ANO = " & Ano & " and A16.MES = " & Mes & ""
            End If
            ' Each range filter is appended as its own "and" condition only when both its bounds
            ' are filled, so a one-sided range is ignored and the filters combine.
            If Me.secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                clausulaComboSecao = clausulaComboSecao & " and A7.SECAO >=" & NumeroClausula(Me.secaoInicialTextBox.Text) & " and A7.SECAO <= " & NumeroClausula(Me.secaoFinalTextBox.Text)
            End If
            If Me.funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                Dim funcaoIni As String = NumeroClausula(Me.funcaoInicialTextBox.Text)
                Dim funcaoFim As String = NumeroClausula(funcaoFinalTextBox.Text)
                ' The function code tested depends on fxsal_fc_calc: null or 0 tests CGFUNCAO, and
                ' 1 tests FuncaoComissao. This matches the choice of function code written into
                ' each row further down.
                clausulaComboSecao = clausulaComboSecao & " and ((A7.CGFUNCAO >= " & funcaoIni & " and A7.CGFUNCAO <= " & funcaoFim & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & funcaoIni & " And A7.FuncaoComissao <= " & funcaoFim & " And A7.fxsal_fc_calc = 1))"
            End If
            If Me.funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                clausulaComboSecao = clausulaComboSecao & " and A16.CHAPA >=" & NumeroClausula(Me.funcionarioInicialTextBox.Text) & " and A16.CHAPA <= " & NumeroClausula(funcionarioFinalTextBox.Text)
            End If

            ' Each element gives the Codigo, Ano and Mes used below to fetch that employee's
            ' payslips for that period.
            ContarTodos = New ReciboPagamentoBusiness().VerificaTodosFuncionario_13(clausulaComboSecao, ClausulaAnoMes)
            SelecaoFuncionarios() 'Gera grid funcionários para seleção da impressão
            ' reciboList holds one element's rows at a time. At the end of each iteration they are
            ' appended to reciboListTotal and a fresh list is started.
            For Each item In ContarTodos

                Dim retorno As List(Of ReciboPagamento) = New ReciboPagamentoBusiness().VerificaFuncionario_13(item.Codigo, item.Ano, item.Mes)

                If retorno.Count > 0 Then
                    For Each recibo As ReciboPagamento In retorno
                        ' consultaCalculoList is a form field overwritten for every payslip, and
                        ' the earning and deduction counts in pass 2 read it.
                        consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculo_13(recibo.Codigo, recibo.Ano, recibo.Mes)
                        ' Index of the next row in reciboList to receive a deduction. It restarts
                        ' at 0 for each payslip.
                        Dim construindoLista As Integer = 0
                        ' Pass 1 walks the earnings (item < 500) and pass 2 the deductions (item
                        ' >= 500). Earnings must come first because pass 2 writes deductions into
                        ' the rows pass 1 created, matched by position.
                        For x As Integer = 1 To 2
                            ' IIf evaluates both filtered lists each time, but only the one
                            ' matching x is iterated. Where keeps the order in which
                            ' VerificaItemCalculo_13 returned the items.
                            For Each itemConsultaCalculo In IIf(x = 1, consultaCalculoList.Where(Function(calculo) calculo.Item < 500).ToList, consultaCalculoList.Where(Function(calculo) calculo.Item >= 500).ToList)

                                'itens de vencimentos
                                Dim msg As String = ""

                                ' The message is chosen by priority: a payslip-specific text from
                                ' verificaAFPAI11, then a period-wide text from verificaAFPAI02,
                                ' then the birthday greeting. Each later source is tried only
                                ' while msg is still empty, and since this runs per item, every
                                ' row of a payslip carries the same message.
                                If msg = "" Then
                                    Dim _msg As Object = New ReciboPagamentoBusiness().verificaAFPAI11(recibo.Codigo, recibo.Ano, recibo.Mes)
                                    If IsNothing(_msg) = False Then
                                        msg = _msg
                                    End If
                                End If
                                If msg = "" Then
                                    Dim temp As Object = New ReciboPagamentoBusiness().verificaAFPAI02(recibo.Ano, recibo.Mes)
                                    If IsNothing(temp) = False Then
                                        msg = temp
                                    End If
                                End If
                                If msg = "" Then
                                    If Not IsNothing(recibo.DataNascimento) Then
                                        ' Characters 4-5 of DataNascimento are compared with the
                                        ' payslip's own month, recibo.Mes.
                                        If Mid(recibo.DataNascimento, 4, 2) = recibo.Mes Then
                                            msg = "Feliz Aniversário!"
                                        End If
                                    End If
                                End If

                                ' Only the first 70 characters are kept; shorter messages pass
                                ' through unchanged.
                                reciboPagamento.MSG = Mid(msg, 1, 70)
                                'seta codigo
                                reciboPagamento.Codigo = recibo.Codigo
                                'seta CPF
                                reciboPagamento.CPF = recibo.CPF
                                'seta nome
                                reciboPagamento.NOME = recibo.NOME
                                'seta o ano e o mês
                                reciboPagamento.Ano = recibo.Ano
                                ' Header fields are copied onto every row because each row is a
                                ' separate ReciboPagamento object.
                                reciboPagamento.Mes = recibo.Mes
                                'configura o mês
                                If Me.QtdQuinquenio Then
                                    ' When the form's QtdQuinquenio flag is on, the count is
                                    ' stored on the row. Earnings from tables "01" and "10" can
                                    ' then append it to their hours as " / Ref: n".
                                    reciboPagamento.QtdQuinquenio = BuscaQtdQuinquenio(recibo.Codigo)
                                End If


                                ' The month label depends on TipoCalc and TipoRecibo. For example,
                                ' TipoCalc "D" with TipoRecibo "" and month 12 gives "13º Salário:
                                ' 12", while TipoRecibo "13" shows the bare month in every branch.
                                ' When TipoCalc is none of "M", "D" or "REC", NomeMes is not set
                                ' here.
                                If TipoCalc = "M" Then
                                    If TipoRecibo = "8" Then
                                        ' MonthName with False gives the full month name in the
                                        ' current culture.
                                        reciboPagamento.NomeMes = "Mensal - " & MonthName(recibo.Mes, False)
                                    ElseIf TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = recibo.Mes
                                    ElseIf TipoRecibo <> "13" Then
                                        reciboPagamento.NomeMes = MonthName(recibo.Mes, False)
                                    End If
                                ElseIf TipoCalc = "D" Then
                                    If TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = recibo.Mes
                                    ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "8" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                        reciboPagamento.NomeMes = "13º Salário: " & recibo.Mes
                                    ElseIf TipoRecibo <> "1" Then
                                        reciboPagamento.NomeMes = MonthName(recibo.Mes, False)
                                    End If
                                ElseIf TipoCalc = "REC" Then
                                    If TipoRecibo = "8" Then
                                        reciboPagamento.NomeMes = "Mensal - Rescisório: " & recibo.Mes
                                    ElseIf TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = recibo.Mes
                                    ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                        reciboPagamento.NomeMes = "Rescisório: " & recibo.Mes
                                    ElseIf TipoRecibo <> "1" Then
                                        reciboPagamento.NomeMes = MonthName(recibo.Mes, False)
                                    End If
                                End If
                                'seta o codigo da seção.
                                reciboPagamento.SECAO = recibo.SECAO
                                'seta a descricao da seção
                                Dim descricao = New SecaoBusiness().GetSecaoDescricao(recibo.SECAO, recibo.Ano, recibo.Mes)
                                ' The description is looked up for the section and period. A
                                ' Nothing result is treated as an invalid section just below.
                                reciboPagamento.DESCRICAO = descricao
                                'seta o nome da agencia 
                                reciboPagamento.BancoDescricao = recibo.BancoDescricao
                                'seta o banco de pagamento
                                reciboPagamento.BCOPAGTO = recibo.BCOPAGTO
                                'seta o numero da agencia
                                reciboPagamento.AGENCIA = recibo.AGENCIA
                                'seta a data de admissao
                                reciboPagamento.DataAdmissao = recibo.DataAdmissao
                                'seta a descricao da funcao 
                                If reciboPagamento.DESCRICAO Is Nothing Then
                                    ' Exit Function ends the whole run. Employees already moved
                                    ' into reciboListTotal stay there, the current employee's rows
                                    ' in reciboList are not moved, and later employees are
                                    ' skipped.
                                    MsgBox("Funcionário(a) : " & recibo.Codigo & " com seção inválida!", vbInformation)
                                    Exit Function
                                Else

                                    ' When FxSal_fc_Calc is True, the commission function code and
                                    ' description are used. When it is False or Nothing, the
                                    ' regular CGFUNCAO is used, and its description switches to
                                    ' the commission one only when MostrarSegunda is True.
                                    If IsNothing(recibo.FxSal_fc_Calc) = False Then
                                        If recibo.FxSal_fc_Calc = True Then
                                            'pega a funcao comissao 
                                            reciboPagamento.CGFUNCAO = recibo.FuncaoComissao
                                            reciboPagamento.FUNCDESCR = recibo.DescricaoFComissao
                                        Else
                                            reciboPagamento.CGFUNCAO = recibo.CGFUNCAO
                                            If Not recibo.MostrarSegunda Is Nothing Then
                                                If recibo.MostrarSegunda = True Then
                                                    reciboPagamento.FUNCDESCR = recibo.DescricaoFComissao
                                                Else
                                                    reciboPagamento.FUNCDESCR = recibo.FUNCDESCR
                                                End If
                                            Else
                                                reciboPagamento.FUNCDESCR = recibo.FUNCDESCR
                                            End If
                                        End If
                                    Else
                                        reciboPagamento.CGFUNCAO = recibo.CGFUNCAO
                                        If Not recibo.MostrarSegunda Is Nothing Then
                                            If recibo.MostrarSegunda = True Then
                                                reciboPagamento.FUNCDESCR = recibo.DescricaoFComissao
                                            Else
                                                reciboPagamento.FUNCDESCR = recibo.FUNCDESCR
                                            End If
                                        Else
                                            reciboPagamento.FUNCDESCR = recibo.FUNCDESCR
                                        End If
                                    End If

                                End If

                                'seta a conta de pagamento 
                                reciboPagamento.NROCONTA = recibo.NROCONTA

                                ' Outside TipoCalc "D", the hours text can come from an
                                ' installment count or a reference text. With "D", only the item's
                                ' own hours are formatted.
                                If TipoCalc <> "D" Then
                                    'grid recibo 
                                    reciboPagamento.Horas = Nothing
                                    reciboPagamento.HorasVencimento = Nothing
                                    reciboPagamento.HorasDesconto = Nothing
                                    ' Priority for Horas: installments shown as
                                    ' "QUANTIDADE/PARCELAS" (e.g. 3 of 10 gives "3/10"), else a
                                    ' non-empty reference text, else the item's own hours,
                                    ' formatted below.
                                    Dim parcelas As Object = New FuncionarioBusiness().VerificaParcelas(recibo.Codigo, itemConsultaCalculo.Item, recibo.Ano, recibo.Mes)
                                    Dim referencia As Object = New FuncionarioBusiness().VerificaReferenciaItem(recibo.Codigo, itemConsultaCalculo.Item, recibo.Ano, recibo.Mes, itemConsultaCalculo.CodTabela)
                                    If Not parcelas Is Nothing Then
                                        reciboPagamento.Horas = CInt(parcelas.QUANTIDADE) & "/" & CInt(parcelas.PARCELAS)
                                    ElseIf Not referencia Is Nothing AndAlso referencia.ReferenciaItem <> "" Then
                                        reciboPagamento.Horas = referencia.ReferenciaItem
                                    Else
                                        ' Horas is text with a comma as the decimal separator, and
                                        ' "0,0000" or "0" means nothing is shown. A value without a
                                        ' comma counts as having no decimal part.
                                        If itemConsultaCalculo.Horas = "0,0000" Or itemConsultaCalculo.Horas = "0" Then
                                            reciboPagamento.Horas = Nothing
                                        Else
                                            ' Example: "8,5000" splits into "8" and "5000", and
                                            ' CInt gives 5000, which is not "0", so the full
                                            ' "8,5000" is shown. "8,0000" gives 0 and shows "8",
                                            ' and "8" has no second part and also shows "8".
                                            Dim ParArraySplit() As String = Split(itemConsultaCalculo.Horas, ",")
                                            Dim pHor As String = If(ParArraySplit.Length > 1, CInt(ParArraySplit(1)), 0)
                                            ' With the flag on, earnings from table "01" or "10"
                                            ' get " / Ref: " and the quinquennium count appended,
                                            ' e.g. "8 / Ref: 2". Deductions never get the suffix.
                                            If itemConsultaCalculo.Item < 500 Then
                                                'VENCIMENTOS
                                                If pHor <> "0" Then
                                                    'concatena com o quinquenio 
                                                    If QtdQuinquenio And (itemConsultaCalculo.CodTabela = "01" Or itemConsultaCalculo.CodTabela = "10") Then
                                                        'grid recibo 
                                                        reciboPagamento.HorasVencimento = (itemConsultaCalculo.Horas & " / Ref: " & reciboPagamento.QtdQuinquenio) & ""
                                                    Else
                                                        'grid recibo 
                                                        reciboPagamento.HorasVencimento = itemConsultaCalculo.Horas
                                                    End If
                                                Else
                                                    'concatena com o quinquenio 
                                                    If QtdQuinquenio And (itemConsultaCalculo.CodTabela = "01" Or itemConsultaCalculo.CodTabela = "10") Then
                                                        'grid recibo 
                                                        reciboPagamento.HorasVencimento = ParArraySplit(0) & " / Ref: " & reciboPagamento.QtdQuinquenio & ""
                                                    Else
                                                        'grid recibo 
                                                        reciboPagamento.HorasVencimento = ParArraySplit(0)
                                                    End If
                                                End If
                                                'END VENCIMENTO
                                            Else
                                                'DESCONTOS
                                                If pHor <> "0" Then
                                                    'grid recibo 
                                                    reciboPagamento.HorasDesconto = itemConsultaCalculo.Horas
                                                Else
                                                    reciboPagamento.HorasDesconto = ParArraySplit(0)
                                                End If
                                                'END DESCONTOS
                                            End If
                                        End If
                                    End If
                                    ' In the formatting branch above Horas stays Nothing, which
                                    ' compares equal to "" in VB string comparison. So this block
                                    ' runs only for a parcel or reference value and copies it into
                                    ' the earning or deduction column.
                                    If Not reciboPagamento.Horas = "" Then
                                        'nova parametrização
                                        If itemConsultaCalculo.Item < 500 Then
                                            'VENCIMENTOS
                                            'se tiver quinquenio
                                            If QtdQuinquenio And (itemConsultaCalculo.CodTabela = "01" Or itemConsultaCalculo.CodTabela = "10") Then
                                                'grid recibo 
                                                reciboPagamento.HorasVencimento = (reciboPagamento.Horas & " / Ref: " & reciboPagamento.QtdQuinquenio) & ""
                                            Else
                                                'grid recibo 
                                                reciboPagamento.HorasVencimento = reciboPagamento.Horas
                                            End If
                                            'END VENCIMENTOS
                                        Else
                                            'grid recibo 
                                            reciboPagamento.HorasDesconto = reciboPagamento.Horas
                                        End If
                                    End If
                                Else
                                    ' For TipoCalc "D" this applies the same zero test and decimal
                                    ' trimming as above, without installments, references or the
                                    ' quinquennium suffix.
                                    If itemConsultaCalculo.Horas = "0,0000" Or itemConsultaCalculo.Horas = "0" Then
                                        reciboPagamento.Horas = Nothing
                                    Else
                                        Dim ParArraySplit() As String = Split(itemConsultaCalculo.Horas, ",")
                                        Dim pHor As String = If(ParArraySplit.Length > 1, CInt(ParArraySplit(1)), 0)
                                        If itemConsultaCalculo.Item < 500 Then
                                            'VENCIMENTOS
                                            If pHor <> "0" Then
                                                'grid recibo 
                                                reciboPagamento.HorasVencimento = itemConsultaCalculo.Horas
                                            Else
                                                reciboPagamento.HorasVencimento = ParArraySplit(0)
                                            End If
                                            'END VENCIMENTO
                                        Else
                                            'DESCONTOS
                                            If pHor <> "0" Then
                                                'grid recibo 
                                                reciboPagamento.HorasDesconto = itemConsultaCalculo.Horas
                                            Else
                                                reciboPagamento.HorasDesconto = ParArraySplit(0)
                                            End If
                                            'END DESCONTOS
                                        End If
                                    End If
                                End If

                                ' The item text is the number, five spaces and the description;
                                ' for example, item 120 gives "120     " followed by its
                                ' description.
                                If itemConsultaCalculo.Item < 500 Then
                                    reciboPagamento.Item = itemConsultaCalculo.Item
                                    reciboPagamento.VencimentoRecibo = itemConsultaCalculo.Valor
                                    reciboPagamento.DescricaoItemVencimento = "" & itemConsultaCalculo.Item & "     " & itemConsultaCalculo.Descricao & ""
                                Else
                                    reciboPagamento.Item = itemConsultaCalculo.Item
                                    reciboPagamento.DescontoRecibo = itemConsultaCalculo.Valor
                                    reciboPagamento.DescricaoItemDesconto = "" & itemConsultaCalculo.Item & "     " & itemConsultaCalculo.Descricao & ""
                                End If

                                If x = 1 Then
                                    ' Every earning becomes its own row. A new object is started
                                    ' at once so that later items do not change the row just
                                    ' added.
                                    reciboList.Add(reciboPagamento)
                                    reciboPagamento = New ReciboPagamento
                                Else
                                    'procurar quantidade de vencimentos > quantidade descontos e somar na lista
                                    Dim countV As Integer = consultaCalculoList.Where(Function(calculo) calculo.Item < 500).ToList.Count
                                    Dim countD As Integer = consultaCalculoList.Where(Function(calculo) calculo.Item >= 500).ToList.Count
                                    ' With no more deductions than earnings, deduction n is
                                    ' written into row n. For example, 3 earnings and 2 deductions
                                    ' give 3 rows, the last one with no deduction.
                                    If countD <= countV Then
                                        ' A merged row keeps the earning's item number.
                                        reciboList(construindoLista).HorasDesconto = reciboPagamento.HorasDesconto
                                        reciboList(construindoLista).DescontoRecibo = reciboPagamento.DescontoRecibo
                                        reciboList(construindoLista).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                        reciboPagamento = New ReciboPagamento
                                        construindoLista += 1 'saber como foi construido a lista
                                    Else
                                        'existe descontos maior que vencimentos então cria um novo item na lista comm os itens que não tem vencimentos.
                                        If countV = 0 Then
                                            reciboList.Add(reciboPagamento)
                                            reciboPagamento = New ReciboPagamento
                                        ElseIf construindoLista <= (countV - 1) Then
                                            reciboList(construindoLista).HorasDesconto = reciboPagamento.HorasDesconto
                                            reciboList(construindoLista).DescontoRecibo = reciboPagamento.DescontoRecibo
                                            reciboList(construindoLista).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                            reciboPagamento = New ReciboPagamento
                                            construindoLista += 1
                                        Else
                                            ' Appended deduction rows were built like any other
                                            ' row, so they carry the full header data and their
                                            ' own item number.
                                            reciboList.Add(reciboPagamento)
                                            reciboPagamento = New ReciboPagamento
                                            construindoLista += 1
                                        End If
                                    End If
                                End If
                            Next
                        Next
                    Next
                End If
                ' This element's rows move to the total; when no payslip was found, reciboList is
                ' empty and nothing is added.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of ReciboPagamento)
            Next
        Catch ex As Exception
            ' Any failure, including a FormatException from NumeroClausula, leaves both lists
            ' empty, so no partial set of payslips remains.
            reciboList.Clear()
            reciboListTotal.Clear()
            MsgBox("Erro ao gerar os recibos: " & ex.Message, vbCritical)
        End Try
    End Function

#End Region
End Class
