' Builds pay-slip display rows from payroll data. The form's period, section, function and
' employee ranges become SQL filter text. The business layer uses that text to return the matching
' employee/period entries, and each entry's calculation items become rows. Items below 500 are
' laid out first, one row each, as earnings. Items 500 and above are then merged as deductions
' into those same rows side by side, with extra rows only when deductions outnumber earnings. The
' method shares class fields: reciboPagamento is the row being filled, reciboList holds one
' entry's rows, reciboListTotal collects every entry's rows in order, and Ano, Mes, TipoCalc,
' TipoRecibo and QtdQuinquenio are read as set elsewhere in the class.
Imports System.Data.SqlClient
Imports Business

Partial Public Class ReciboPagamentoForm
    Inherits Form

#Region "Métodos"

    ''' <summary>
    ''' Has no Return, so callers get Nothing; the result is left in reciboListTotal. An invalid
    ''' section or any exception ends the run with a message box, and reciboListTotal keeps the
    ''' entries finished up to that point.
    ''' </summary>
    Public Function GERA_REC()
        Try
            ' The shared lists are emptied first so rows from an earlier run are not mixed into
            ' this one.
            funcionariosSelecionados = Nothing
            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            ' Lets the form process pending messages before the long loop starts.
            Application.DoEvents()
            Dim cSecao As String = ""
            Dim cFuncao As String = ""
            Dim cAnoMes As String = ""
            ' The period range applies only when both boxes are filled; otherwise the class's
            ' current Ano and Mes select a single month.
            If periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then
                ' The boxes hold the month first: characters 1–2 are the month and the text from
                ' character 4 is the year. Val turns non-numeric text into 0.
                Dim anoInicial As String = Mid(periodoInicialComboBox.Text, 4, 7)
                Dim ano1 As String = Mid(periodoFinalComboBox.Text, 4, 7)
                Dim mesInicial As String = Mid(periodoInicialComboBox.Text, 1, 2)
                Dim mes1 As String = Mid(periodoFinalComboBox.Text, 1, 2)
                ' Both the stored period and each bound become the year followed by a two-digit
                ' month, e.g. month 3 of year Y gives Y then "03". BETWEEN then compares
                ' six-character text, which sorts in chronological order.
                cAnoMes = "CAST(CAST(A20.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A20.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & Val(anoInicial) & " As VARCHAR) + Right(replicate('0',2) + CAST(" & Val(mesInicial) & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & Val(ano1) & " As VARCHAR) + Right(replicate('0',2) + CAST(" & Val(mes1) & " AS VARCHAR),2) AS VARCHAR)"
            Else
                cAnoMes = " A20.ANO = " & Ano & " and A20.MES = " & Mes & ""
            End If
            ' Each range filter is added only when both bounds are filled and is inclusive. Each
            ' starts with " and", so cFuncao is either empty or a chain of AND conditions. Val
            ' puts only numbers into the SQL text.
            If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                cFuncao = cFuncao & " and A7.SECAO >=" & Val(secaoInicialTextBox.Text) & " and A7.SECAO <= " & Val(secaoFinalTextBox.Text)
            End If
            If funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                ' Tests the regular function code when fxsal_fc_calc is null or 0, and the
                ' commission function code when it is 1. This is the same choice used later for
                ' CGFUNCAO and FUNCDESCR.
                cFuncao = cFuncao & " and ((A7.CGFUNCAO >= " & Val(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & Val(funcaoFinalTextBox.Text) & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & Val(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & Val(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"
            End If
            If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                cFuncao = cFuncao & " and A20.CHAPA >=" & Val(funcionarioInicialTextBox.Text) & " and A20.CHAPA <= " & Val(funcionarioFinalTextBox.Text)
            End If
            ' ContarTodos holds the employee/period entries to print; each one drives one pass of
            ' the outer loop below.
            ContarTodos = New ReciboPagamentoBusiness().VerificaTodosFuncionario_REC(cFuncao, cAnoMes)
            SelecaoFuncionarios()
            For Each funcionario In ContarTodos
                Dim funcionarioRec As List(Of ReciboPagamento)
                ' An entry's records are fetched by code, year and month. An empty result adds no
                ' rows, but the empty reciboList is still appended to the total below.
                funcionarioRec = New ReciboPagamentoBusiness().VerificaFuncionario_REC(funcionario.Codigo, funcionario.Ano, funcionario.Mes)
                If funcionarioRec.Count > 0 Then
                    For Each funcionarioIte In funcionarioRec
                        ' posicao restarts at 0 for every record and indexes reciboList.
                        ' reciboList keeps growing across all records of the same entry until it
                        ' is moved to the total.
                        consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculo_REC(funcionarioIte.Codigo, funcionarioIte.Ano, funcionarioIte.Mes)
                        Dim posicao As Integer = 0
                        ' Two passes run over the same items. I = 1 takes items below 500 and adds
                        ' one row each; I = 2 takes items 500 and above and fills the deduction
                        ' columns. IIf evaluates both filters every time and returns Object, so
                        ' the loop variable is late-bound.
                        For I = 1 To 2
                            For Each consultaCalculoIte In IIf(I = 1, consultaCalculoList.Where(Function(x) x.Item < 500).ToList(), consultaCalculoList.Where(Function(x) x.Item >= 500).ToList())
                                ' The message is chosen by priority: the per-employee
                                ' verificaAFPAI11 result, then the per-period verificaAFPAI02
                                ' result, then a birthday greeting. The first non-empty one wins
                                ' and is cut to 70 characters. These lookups run again for every
                                ' item.
                                Dim mensagem As String = ""
                                If mensagem = "" Then
                                    Dim CodAFPI As Object = New ReciboPagamentoBusiness().verificaAFPAI11(funcionarioIte.Codigo, funcionarioIte.Ano, funcionarioIte.Mes)
                                    If CodAFPI Is Nothing = False Then
                                        mensagem = CodAFPI
                                    End If
                                End If
                                If mensagem = "" Then
                                    Dim CodAFPP As Object = New ReciboPagamentoBusiness().verificaAFPAI02(funcionarioIte.Ano, funcionarioIte.Mes)
                                    If IsNothing(CodAFPP) = False Then
                                        mensagem = CodAFPP
                                    End If
                                End If
                                If mensagem = "" Then
                                    If IsNothing(funcionarioIte.DataNascimento) = False Then
                                        ' Takes characters 4–5 of the birth date, e.g.
                                        ' "15/03/1980" gives "03", and compares them with the
                                        ' slip's month.
                                        Dim Aniversariante As String = Mid(funcionarioIte.DataNascimento, 4, 2)
                                        If Val(Aniversariante) = Val(funcionarioIte.Mes) Then
                                            mensagem = "Feliz Aniversário!"
                                        End If
                                    End If
                                End If
                                reciboPagamento.MSG = Mid(mensagem, 1, 70)
                                reciboPagamento.Codigo = funcionarioIte.Codigo
                                reciboPagamento.CPF = funcionarioIte.CPF
                                reciboPagamento.NOME = funcionarioIte.NOME
                                reciboPagamento.Ano = funcionarioIte.Ano
                                reciboPagamento.Mes = funcionarioIte.Mes
                                ' The QtdQuinquenio flag decides whether the count is fetched. The
                                ' count is later appended as "Ref:" to earning hours from tables
                                ' "01" and "10".
                                If QtdQuinquenio = True Then
                                    reciboPagamento.QtdQuinquenio = BuscaQtdQuinquenio(funcionarioIte.Codigo)
                                End If
                                ' For "M", "8" gives "Mensal - " plus the month name and "13" the
                                ' bare month number. For "D", "13" gives the number, and "" or
                                ' "1"–"12" give "13º Salário: " plus the number. "REC" follows the
                                ' same pattern with "Rescisório: ", and "8" gets "Mensal -
                                ' Rescisório: ". Any other TipoRecibo falls to MonthName, and any
                                ' other TipoCalc leaves NomeMes as the row has it.
                                If TipoCalc = "M" Then
                                    If TipoRecibo = "8" Then
                                        reciboPagamento.NomeMes = "Mensal - " + MonthName(funcionarioIte.Mes)
                                    ElseIf TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = funcionarioIte.Mes
                                    ElseIf TipoRecibo <> "13" Then
                                        reciboPagamento.NomeMes = MonthName(funcionarioIte.Mes)
                                    End If
                                ElseIf TipoCalc = "D" Then
                                    If TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = funcionarioIte.Mes
                                    ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "8" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                        reciboPagamento.NomeMes = "13º Salário: " & funcionarioIte.Mes
                                    ElseIf TipoRecibo <> "1" Then
                                        reciboPagamento.NomeMes = MonthName(funcionarioIte.Mes)
                                    End If
                                ElseIf TipoCalc = "REC" Then
                                    If TipoRecibo = "8" Then
                                        reciboPagamento.NomeMes = "Mensal - Rescisório: " & funcionarioIte.Mes
                                    ElseIf TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = funcionarioIte.Mes
                                    ElseIf TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                        reciboPagamento.NomeMes = "Rescisório: " & funcionarioIte.Mes
                                    ElseIf TipoRecibo <> "1" Then
                                        reciboPagamento.NomeMes = MonthName(funcionarioIte.Mes)
                                    End If
                                End If
                                reciboPagamento.SECAO = funcionarioIte.SECAO
                                ' The section description is looked up for the slip's year and
                                ' month. When none is found, the whole run stops after the
                                ' message, and the current entry's rows never reach
                                ' reciboListTotal.
                                Dim secaoDescricao = New SecaoBusiness().GetSecaoDescricao(funcionarioIte.SECAO, funcionarioIte.Ano, funcionarioIte.Mes)
                                reciboPagamento.DESCRICAO = secaoDescricao
                                reciboPagamento.BancoDescricao = funcionarioIte.BancoDescricao
                                reciboPagamento.BCOPAGTO = funcionarioIte.BCOPAGTO
                                reciboPagamento.AGENCIA = funcionarioIte.AGENCIA
                                reciboPagamento.DataAdmissao = funcionarioIte.DataAdmissao
                                If reciboPagamento.DESCRICAO Is Nothing Then
                                    MsgBox("Funcionário(a) : " & funcionarioIte.Codigo & " com seção inválida!", MsgBoxStyle.Information)
                                    Exit Function
                                End If
                                ' With FxSal_fc_Calc True, the commission function code and
                                ' description are shown. When it is False or null, the regular
                                ' code is shown, and MostrarSegunda True swaps only the
                                ' description to the commission one.
                                If (IsNothing(funcionarioIte.FxSal_fc_Calc) = False) Then
                                    If funcionarioIte.FxSal_fc_Calc Then
                                        reciboPagamento.CGFUNCAO = funcionarioIte.FuncaoComissao
                                        reciboPagamento.FUNCDESCR = funcionarioIte.DescricaoFComissao
                                    Else
                                        reciboPagamento.CGFUNCAO = funcionarioIte.CGFUNCAO
                                        If funcionarioIte.MostrarSegunda IsNot Nothing Then
                                            If funcionarioIte.MostrarSegunda Then
                                                reciboPagamento.FUNCDESCR = funcionarioIte.DescricaoFComissao
                                            Else
                                                reciboPagamento.FUNCDESCR = funcionarioIte.FUNCDESCR
                                            End If
                                        Else
                                            reciboPagamento.FUNCDESCR = funcionarioIte.FUNCDESCR
                                        End If

                                    End If
                                Else
                                    reciboPagamento.CGFUNCAO = funcionarioIte.CGFUNCAO

                                    If funcionarioIte.MostrarSegunda IsNot Nothing Then
                                        If funcionarioIte.MostrarSegunda Then
                                            reciboPagamento.FUNCDESCR = funcionarioIte.DescricaoFComissao
                                        Else
                                            reciboPagamento.FUNCDESCR = funcionarioIte.FUNCDESCR
                                        End If
                                    Else
                                        reciboPagamento.FUNCDESCR = funcionarioIte.FUNCDESCR
                                    End If


                                End If


                                reciboPagamento.NROCONTA = funcionarioIte.NROCONTA
                                ' Outside "D" calculations, the hours text comes from the first of
                                ' these that applies: an installment record, a non-empty reference
                                ' text, or the item's own hours. An installment of 3 out of 10
                                ' gives "3/10".
                                If TipoCalc <> "D" Then
                                    reciboPagamento.Horas = Nothing
                                    reciboPagamento.HorasVencimento = Nothing
                                    reciboPagamento.HorasDesconto = Nothing
                                    Dim parcela = New FuncionarioBusiness().VerificaParcelas(funcionarioIte.Codigo, consultaCalculoIte.Item, funcionarioIte.Ano, funcionarioIte.Mes)
                                    Dim referenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(funcionarioIte.Codigo, consultaCalculoIte.Item, funcionarioIte.Ano, funcionarioIte.Mes, consultaCalculoIte.CodTabela)
                                    If Not parcela Is Nothing Then
                                        reciboPagamento.Horas = CInt(parcela.QUANTIDADE) & "/" & CInt(parcela.PARCELAS)
                                    ElseIf Not referenciaItem Is Nothing AndAlso referenciaItem.ReferenciaItem <> "" Then
                                        reciboPagamento.Horas = referenciaItem.ReferenciaItem
                                    Else
                                        ' Zero hours in either stored form leave the hours columns
                                        ' empty.
                                        If (consultaCalculoIte.Horas = "0,0000" Or consultaCalculoIte.Horas = "0") Then
                                            reciboPagamento.Horas = Nothing
                                        Else
                                            ' Hours use a comma decimal, and the fraction is
                                            ' tested as a number. "8,0000" shows as "8", while
                                            ' "7,5000" is kept whole; a value without a comma
                                            ' counts as having no fraction. Earnings fill
                                            ' HorasVencimento and deductions fill HorasDesconto.
                                            Dim Horas As String() = Split(consultaCalculoIte.Horas, ",")
                                            Dim segundaPartehora As String
                                            segundaPartehora = If(Horas.Length > 1, CInt(Horas(1)).ToString(), "0")
                                            If (consultaCalculoIte.Item < 500) Then
                                                If segundaPartehora <> "0" Then
                                                    ' For earnings from tables "01" and "10" with
                                                    ' QtdQuinquenio on, the count is appended, so 8
                                                    ' hours and a count of 2 give "8 / Ref: 2".
                                                    If QtdQuinquenio And (consultaCalculoIte.CodTabela = "01" Or consultaCalculoIte.CodTabela = "10") Then
                                                        reciboPagamento.HorasVencimento = consultaCalculoIte.Horas & " / " & "Ref: " & reciboPagamento.QtdQuinquenio & ""
                                                    Else
                                                        reciboPagamento.HorasVencimento = consultaCalculoIte.Horas
                                                    End If
                                                Else
                                                    If QtdQuinquenio And (consultaCalculoIte.CodTabela = "01" Or consultaCalculoIte.CodTabela = "10") Then
                                                        reciboPagamento.HorasVencimento = Horas(0) & " / Ref: " & reciboPagamento.QtdQuinquenio
                                                    Else
                                                        reciboPagamento.HorasVencimento = Horas(0)
                                                    End If
                                                End If
                                            Else
                                                If segundaPartehora <> "0" Then
                                                    reciboPagamento.HorasDesconto = consultaCalculoIte.Horas
                                                Else
                                                    reciboPagamento.HorasDesconto = Horas(0)
                                                End If
                                            End If
                                        End If

                                    End If

                                    ' When Horas was set from an installment or a reference, it is
                                    ' copied into the earning or deduction column, with the same
                                    ' Ref suffix rule for earnings. An unset Horas compares equal
                                    ' to "" here and skips this step.
                                    If reciboPagamento.Horas <> "" Then
                                        If consultaCalculoIte.Item < 500 Then
                                            If QtdQuinquenio And (consultaCalculoIte.CodTabela = "01" Or consultaCalculoIte.CodTabela = "10") Then
                                                reciboPagamento.HorasVencimento = reciboPagamento.Horas & " / " & "Ref: " & reciboPagamento.QtdQuinquenio & ""
                                            Else
                                                reciboPagamento.HorasVencimento = reciboPagamento.Horas
                                            End If
                                        Else
                                            reciboPagamento.HorasDesconto = reciboPagamento.Horas
                                        End If
                                    End If
                                Else

                                    ' "D" calculations skip the installment and reference lookups.
                                    ' They format only the item's own hours, by the same zero,
                                    ' fraction and Ref rules.
                                    If (consultaCalculoIte.Horas = "0,0000" Or consultaCalculoIte.Horas = "0") Then
                                        reciboPagamento.Horas = Nothing
                                    Else

                                        Dim Horas As String() = Split(consultaCalculoIte.Horas, ",")
                                        Dim segundaPartehora As String
                                        segundaPartehora = If(Horas.Length > 1, CInt(Horas(1)).ToString(), "0")


                                        If (consultaCalculoIte.Item < 500) Then
                                            If segundaPartehora <> "0" Then
                                                If QtdQuinquenio And (consultaCalculoIte.CodTabela = "01" Or consultaCalculoIte.CodTabela = "10") Then
                                                    reciboPagamento.HorasVencimento = consultaCalculoIte.Horas & " / " & "Ref: " & reciboPagamento.QtdQuinquenio & ""
                                                Else
                                                    reciboPagamento.HorasVencimento = consultaCalculoIte.Horas
                                                End If
                                            Else
                                                If QtdQuinquenio And (consultaCalculoIte.CodTabela = "01" Or consultaCalculoIte.CodTabela = "10") Then
                                                    reciboPagamento.HorasVencimento = Horas(0) & " / Ref: " & reciboPagamento.QtdQuinquenio
                                                Else
                                                    reciboPagamento.HorasVencimento = Horas(0)
                                                End If
                                            End If
                                        Else
                                            If segundaPartehora <> "0" Then
                                                reciboPagamento.HorasDesconto = consultaCalculoIte.Horas
                                            Else
                                                reciboPagamento.HorasDesconto = Horas(0)
                                            End If
                                        End If
                                    End If

                                End If
                                ' The item code, five spaces and the description form the label.
                                ' The value goes to the earning or deduction column according to
                                ' the 500 split.
                                If consultaCalculoIte.Item < 500 Then
                                    reciboPagamento.VencimentoRecibo = consultaCalculoIte.Valor
                                    reciboPagamento.DescricaoItemVencimento = "" & consultaCalculoIte.Item & "     " & consultaCalculoIte.Descricao & ""
                                Else
                                    reciboPagamento.DescontoRecibo = consultaCalculoIte.Valor
                                    reciboPagamento.DescricaoItemDesconto = "" & consultaCalculoIte.Item & "     " & consultaCalculoIte.Descricao & ""
                                End If
                                ' Pass 1 appends each earning row and then starts a fresh object,
                                ' so every list entry is a distinct row.
                                If I = 1 Then
                                    reciboList.Add(reciboPagamento)
                                    reciboPagamento = New ReciboPagamento()
                                Else
                                    ' Pass 2 merges deductions into earning rows in order. With 3
                                    ' earnings and 5 deductions, deductions 1–3 fill rows 0–2 and
                                    ' deductions 4 and 5 are appended as rows of their own. With
                                    ' no earnings, every deduction is appended. With at least as
                                    ' many earnings as deductions, each deduction fills an
                                    ' existing row.
                                    Dim qtdVencimentos = consultaCalculoList.Where(Function(x) x.Item < 500).Count()
                                    Dim qtdDescontos = consultaCalculoList.Where(Function(x) x.Item >= 500).Count()
                                    If (qtdDescontos > qtdVencimentos) Then
                                        If qtdVencimentos = 0 Then
                                            reciboList.Add(reciboPagamento)
                                            reciboPagamento = New ReciboPagamento()
                                        Else
                                            If posicao <= (qtdVencimentos - 1) Then
                                                ' Only Item and the deduction fields are copied, so
                                                ' the earning columns already in the row stay as
                                                ' they are.
                                                reciboList(posicao).Item = reciboPagamento.Item
                                                reciboList(posicao).HorasDesconto = reciboPagamento.HorasDesconto
                                                reciboList(posicao).DescontoRecibo = reciboPagamento.DescontoRecibo
                                                reciboList(posicao).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                                reciboPagamento = New ReciboPagamento()
                                                posicao = posicao + 1
                                            Else
                                                reciboList.Add(reciboPagamento)
                                                reciboPagamento = New ReciboPagamento()
                                                posicao = posicao + 1
                                            End If
                                        End If
                                    Else
                                        reciboList(posicao).Item = reciboPagamento.Item
                                        reciboList(posicao).HorasDesconto = reciboPagamento.HorasDesconto
                                        reciboList(posicao).DescontoRecibo = reciboPagamento.DescontoRecibo
                                        reciboList(posicao).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                        reciboPagamento = New ReciboPagamento()
                                        posicao = posicao + 1
                                    End If
                                End If
                            Next
                        Next
15:
                    Next
                End If
                ' The entry's rows are added to the running total, and a new list is started for
                ' the next entry.
                reciboListTotal.AddRange(reciboList)
                reciboList = New List(Of ReciboPagamento)
            Next
        Catch ex As Exception
            ' The exception text is shown and the function ends; rows already in reciboListTotal
            ' remain.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

End Class
