' Builds the rows of monthly payslips for the form, each row pairing one earnings item with one
' deduction item. Gera turns the form's range boxes into SQL filter text and asks
' ReciboPagamentoBusiness for the matching employees, then for each employee's slips and
' calculated items. Every row copies the slip's header data: message, name, section, function and
' bank. The earnings side is filled from items below 500 in a first pass, and the deduction side
' from items 500 and above in a second pass. Rows gather in ReciboList per employee and are then
' moved into ReciboListTotal, form-level state that Gera resets at its start.
Imports System.IO.Path

Imports Business
Imports DevExpress.XtraReports.UI
Imports FolhaPagamento.CalcularFolha
Imports FolhaPagamento.GlobalServices
Imports FolhaPagamento.My.Resources

Imports System.Runtime.InteropServices
Imports DevExpress.Pdf
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports System.Management

Imports FolhaPagamento.WebServiceGlobalAcess
Imports FolhaPagamento.GlobalServices.GlobalServicesMethods
Imports FolhaPagamento.GlobalServices.GlobalServicesStrings.Mensagens

Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ReciboListTotal from the current filters and period and returns no value. It reads the
    ''' form fields Ano, Mes, TipoCalc, TipoRecibo and QtdQuinquenio, and it reuses the form-level
    ''' reciboPagamento as the row being built.
    ''' </summary>
    Public Function Gera()
        Try

            ' The selections and all lists are reset so a new run does not add to the rows of the
            ' previous one. DoEvents lets the form repaint before the queries start.
            secoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            funcoesSelecionadas = Nothing

            ContarTodos.Clear()
            reciboList.Clear()
            reciboListTotal.Clear()
            consultaCalculoList.Clear()
            Application.DoEvents()

            Dim Tipo As String = ""
            Dim Operacao As String = ""
            Dim Condicao As String = ""
            Dim ConsPeriodo As String = ""
            Dim ItemVal As Decimal
            ItemVal = 0

            ' A range filter is added only when both bounds are filled; with one bound empty, no
            ' filter applies. The CLng round-trip turns the text into a whole number, so the
            ' fragment holds only digits. Text that isn't a number throws, and the Catch reports
            ' it.
            If Not secaoInicialTextBox.Text = "" And Not secaoFinalTextBox.Text = "" Then

                Condicao = Condicao + " and A7.SECAO >=" + CStr(CLng(secaoInicialTextBox.Text)) + " and " +
                 "A7.SECAO <= " + CStr(CLng(secaoFinalTextBox.Text))

            End If

            If Not funcaoInicialTextBox.Text = "" And Not funcaoFinalTextBox.Text = "" Then
                ' Matches the regular function code when fxsal_fc_calc is null or 0, or the
                ' commission function code when it is 1. This mirrors how the printed function is
                ' chosen further down.
                Condicao = Condicao + " and ((A7.CGFUNCAO >= " + CStr(CLng(funcaoInicialTextBox.Text)) + " and " +
                 "A7.CGFUNCAO <= " + CStr(CLng(funcaoFinalTextBox.Text)) + " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or " +
                 "(A7.FuncaoComissao >=" + CStr(CLng(funcaoInicialTextBox.Text)) + " And A7.FuncaoComissao <= " + CStr(CLng(funcaoFinalTextBox.Text)) + " And A7.fxsal_fc_calc = 1))"

            End If

            ' Filters by employee number on A12.CHAPA, with both bounds inclusive.
            If Not funcionarioInicialTextBox.Text = "" And Not funcionarioFinalTextBox.Text = "" Then

                Condicao = Condicao + " And A12.CHAPA >=" + CStr(CLng(funcionarioInicialTextBox.Text)) + " And " +
                    "A12.CHAPA <= " + CStr(CLng(funcionarioFinalTextBox.Text))

            End If

            If Not periodoInicialComboBox.Text = "" And Not periodoFinalComboBox.Text = "" Then
                ' The period text is expected as MM/YYYY. Characters from position 4 give the
                ' year and the first two give the month. Non-numeric text makes CLng throw,
                ' which the Catch below reports, and the method returns with whatever was
                ' built.
                Dim ANO1 As String = CStr(CLng(Mid(periodoInicialComboBox.Text, 4, 7)))
                Dim ANO2 As String = CStr(CLng(Mid(periodoFinalComboBox.Text, 4, 7)))

                ' Month 3 becomes "03" through right(replicate('0',2) + ...), so year and month
                ' join into a six-digit YYYYMM string. BETWEEN then compares these strings as
                ' text, and both ends are inclusive.
                Dim MES1 As String = CStr(CLng(Mid(periodoInicialComboBox.Text, 1, 2)))
                Dim MES2 As String = CStr(CLng(Mid(periodoFinalComboBox.Text, 1, 2)))

                ConsPeriodo = "CAST(CAST(A12.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A12.MES AS VARCHAR),2) AS VARCHAR) BETWEEN " +
                 "CAST(CAST(" + ANO1 + " As VARCHAR) + Right(replicate('0',2) + CAST(" + MES1 + " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" + ANO2 + " As VARCHAR) + Right(replicate('0',2) + CAST(" + MES2 + " AS VARCHAR),2) AS VARCHAR)"
            Else
                ' Without a full period range, only the form's current Ano and Mes are selected.
                ConsPeriodo = " A12.ANO = " + CType(Ano, String) + " And A12.MES = " + CType(Mes, String) + ""
            End If

            ' Each entry in ContarTodos carries Codigo, Ano and Mes, which drive the per-employee
            ' loop below.
            ContarTodos = New ReciboPagamentoBusiness().VerificaTodosFuncionario(ConsPeriodo, Condicao)

            SelecaoSecoes()
            SelecaoFuncionarios()
            SelecaoFuncoes()

            For Each obj In ContarTodos
                ' Zero slips for an entry adds no rows, but the AddRange after the loop still runs
                ' with the empty list.
                Dim funcionarioList = New ReciboPagamentoBusiness().VerificaFuncionario(obj.Codigo, obj.Ano, obj.Mes)

                If funcionarioList.Count > 0 Then
                    For Each objL In funcionarioList
                        ' Fetches the calculated items of this slip. The same list is recounted in
                        ' the second pass to decide how deduction rows are placed.
                        ConsultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculo(objL.Codigo, objL.Ano, objL.Mes)

                        ' II is the index in ReciboList of the row that receives the next
                        ' deduction. It starts at 0 for each slip.
                        Dim II As Integer = 0
                        ' Pass 1 walks the earnings items (Item < 500) and adds one row per item.
                        ' Pass 2 walks the deduction items (Item >= 500) and merges them into
                        ' those rows or appends new ones.
                        For VEZ = 1 To 2

                            For Each Obj3 In IIf(
                                VEZ = 1,
                                ConsultaCalculoList.Where(Function(x) x.Item < 500).ToList(),
                                ConsultaCalculoList.Where(Function(x) x.Item >= 500).ToList()
                            )

                                ' The test depends only on objL, so it fires on the first item
                                ' processed. That is before any row of this slip is added, and the
                                ' GoTo skips both passes for this slip.
                                If objL.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                                    GoTo Proximo
                                End If

                                Dim MSG As String = ""

                                ' The first non-empty message wins. The order is: the text from
                                ' verificaAFPAI11 for this employee and period, then
                                ' verificaAFPAI02 for the period alone, then the birthday
                                ' greeting.
                                If MSG = "" Then
                                    Dim AFPAI11 = New ReciboPagamentoBusiness().verificaAFPAI11(objL.Codigo, objL.Ano, objL.Mes)
                                    If Not AFPAI11 Is Nothing Then
                                        MSG = AFPAI11
                                    End If
                                End If
                                If MSG = "" Then
                                    Dim AFPAI02 = New ReciboPagamentoBusiness().verificaAFPAI02(objL.Ano, objL.Mes)
                                    If Not IsNothing(AFPAI02) Then
                                        MSG = AFPAI02
                                    End If
                                End If

                                If MSG = "" Then
                                    If Not IsNothing(objL.DataNascimento) Then
                                        ' Characters 4 and 5 of DataNascimento are compared
                                        ' with the slip's objL.Mes. This assumes a
                                        ' dd/mm/yyyy string.
                                        If Mid(objL.DataNascimento, 4, 2) = objL.Mes Then
                                            MSG = "Feliz Aniversário!"
                                        End If
                                    End If
                                End If

                                ' Header fields are copied onto every row, because each row is a
                                ' separate object in the list.
                                reciboPagamento.MSG = MSG

                                reciboPagamento.Codigo = objL.Codigo
                                reciboPagamento.CPF = objL.CPF
                                reciboPagamento.NOME = objL.NOME
                                reciboPagamento.Ano = objL.Ano
                                reciboPagamento.Mes = objL.Mes

                                ' With QtdQuinquenio set, the count is looked up once per item and
                                ' later appended to some earnings hours as " / Ref: n".
                                If QtdQuinquenio = True Then
                                    reciboPagamento.QtdQuinquenio = BuscaQtdQuinquenio(objL.Codigo)
                                End If

                                ' The month label depends on TipoCalc and TipoRecibo. For example,
                                ' TipoCalc "M" with TipoRecibo "8" and Mes 3 gives "Mensal - "
                                ' plus MonthName(3) in the current culture. Any other TipoCalc
                                ' leaves NomeMes unset.
                                If TipoCalc = "M" Then

                                    If TipoRecibo = "8" Then
                                        reciboPagamento.NomeMes = "Mensal - " + MonthName(CType(objL.Mes, Integer), False)
                                    Else
                                        If TipoRecibo = "13" Then
                                            reciboPagamento.NomeMes = objL.Mes
                                        Else
                                            If Not TipoRecibo = "13" Then
                                                reciboPagamento.NomeMes = MonthName(CType(objL.Mes, Integer), False)
                                            End If
                                        End If
                                    End If

                                ElseIf TipoCalc = "D" Then

                                    ' For TipoCalc "D", a TipoRecibo of "13" shows Mes as is,
                                    ' while "" and "1" to "12" give "13º Salário: " followed by
                                    ' Mes. Other values get the plain month name.
                                    If TipoRecibo = "13" Then
                                        reciboPagamento.NomeMes = objL.Mes
                                    Else
                                        If TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or
                                              TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or TipoRecibo = "8" Or
                                              TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                            reciboPagamento.NomeMes = "13º Salário: " + CType(objL.Mes, String)

                                        Else
                                            If Not TipoRecibo = "1" Then
                                                reciboPagamento.NomeMes = MonthName(CType(objL.Mes, Integer), False)
                                            End If

                                        End If

                                    End If

                                ElseIf TipoCalc = "REC" Then

                                    ' For TipoCalc "REC", "8" gives "Mensal - Rescisório: "
                                    ' followed by Mes, and "13" shows Mes. "" and the other
                                    ' numbers up to "12" give "Rescisório: " followed by Mes, and
                                    ' anything else gives the month name.
                                    If TipoRecibo = "8" Then
                                        reciboPagamento.NomeMes = ("Mensal - Rescisório: " + CType(objL.Mes, String))
                                    Else
                                        If TipoRecibo = "13" Then
                                            reciboPagamento.NomeMes = objL.Mes
                                        Else
                                            If TipoRecibo = "" Or TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "3" Or TipoRecibo = "4" Or
                                               TipoRecibo = "5" Or TipoRecibo = "6" Or TipoRecibo = "7" Or
                                               TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Then
                                                reciboPagamento.NomeMes = "Rescisório: " + CType(objL.Mes, String)

                                            Else
                                                If Not TipoRecibo = "1" Then
                                                    reciboPagamento.NomeMes = MonthName(CType(objL.Mes, Integer), False)
                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                                reciboPagamento.SECAO = objL.SECAO

                                ' The section description is looked up with the slip's period, so
                                ' the same section code can read differently in other months.
                                Dim strDescricao = New SecaoBusiness().GetSecaoDescricao(objL.SECAO, objL.Ano, objL.Mes)
                                reciboPagamento.DESCRICAO = strDescricao

                                reciboPagamento.BancoDescricao = objL.BancoDescricao
                                reciboPagamento.BCOPAGTO = objL.BCOPAGTO
                                reciboPagamento.AGENCIA = objL.AGENCIA
                                reciboPagamento.DataAdmissao = objL.DataAdmissao
                                ' A missing description stops the whole method. Rows already added
                                ' for the current entry stay in ReciboList and are not moved into
                                ' ReciboListTotal.
                                If reciboPagamento.DESCRICAO Is Nothing Then
                                    MsgBox("Funcionário(a) : " + CType(objL.Codigo, String) + " com seção inválida!", MsgBoxStyle.Information)
                                    GoTo Sair
                                End If

                                ' When FxSal_fc_Calc is true, the commission function code and
                                ' description are printed. When it is false or Nothing, the
                                ' regular CGFUNCAO is printed, with DescricaoFComissao as its
                                ' description only when MostrarSegunda is true, otherwise
                                ' FUNCDESCR.
                                If Not IsNothing(objL.FxSal_fc_Calc) Then
                                    If objL.FxSal_fc_Calc Then
                                        reciboPagamento.CGFUNCAO = objL.FuncaoComissao
                                        reciboPagamento.FUNCDESCR = objL.DescricaoFComissao
                                    Else
                                        reciboPagamento.CGFUNCAO = objL.CGFUNCAO
                                        If Not objL.MostrarSegunda Is Nothing Then
                                            If objL.MostrarSegunda Then
                                                reciboPagamento.FUNCDESCR = objL.DescricaoFComissao
                                            Else
                                                reciboPagamento.FUNCDESCR = objL.FUNCDESCR
                                            End If
                                        Else
                                            reciboPagamento.FUNCDESCR = objL.FUNCDESCR
                                        End If
                                    End If
                                Else
                                    reciboPagamento.CGFUNCAO = objL.CGFUNCAO
                                    If Not objL.MostrarSegunda Is Nothing Then
                                        If objL.MostrarSegunda Then
                                            reciboPagamento.FUNCDESCR = objL.DescricaoFComissao
                                        Else
                                            reciboPagamento.FUNCDESCR = objL.FUNCDESCR
                                        End If
                                    Else
                                        reciboPagamento.FUNCDESCR = objL.FUNCDESCR
                                    End If
                                End If

                                reciboPagamento.NROCONTA = objL.NROCONTA

                                If Tipo = "" Or Tipo = "B" Then
                                    Tipo = "A"
                                Else
                                    Tipo = "B"
                                End If

                                ' Hours start empty for each item. Below, only the column on the
                                ' item's side is filled.
                                reciboPagamento.Horas = Nothing
                                reciboPagamento.HorasVencimento = Nothing
                                reciboPagamento.HorasDesconto = Nothing

                                ' Precedence for the hours text: installments first, then the
                                ' item's reference text, then the item's own Horas. For example,
                                ' QUANTIDADE 3 and PARCELAS 10 give "3/10".
                                Dim Objeto = New FuncionarioBusiness().VerificaParcelas(objL.Codigo, Obj3.Item, objL.Ano, objL.Mes)
                                Dim ObjetoSegundo = New FuncionarioBusiness().VerificaReferenciaItem(objL.Codigo, Obj3.Item, objL.Ano, objL.Mes, Obj3.CodTabela)

                                If Not Objeto Is Nothing Then
                                    reciboPagamento.Horas = CType(Objeto.QUANTIDADE, Integer) & "/" & CType(Objeto.PARCELAS, Integer)
                                Else
                                    If Not ObjetoSegundo Is Nothing AndAlso ObjetoSegundo.ReferenciaItem <> "" Then
                                        reciboPagamento.Horas = ObjetoSegundo.ReferenciaItem
                                    Else
                                        ' Zero hours, written as "0,0000" or "0", leave the column
                                        ' blank.
                                        If Obj3.Horas = "0,0000" Or Obj3.Horas = "0" Then
                                            reciboPagamento.Horas = Nothing

                                        Else
                                            ' Horas is text with a decimal comma. Without a
                                            ' comma the fraction counts as zero. If the fraction part parses
                                            ' to zero, only the integer part is shown: "8,0000"
                                            ' shows as "8", while "8,5000" stays as is.
                                            Dim posic = Split(CType(Obj3.Horas, String), ",")
                                            Dim POSICAO = If(posic.Length > 1, CType(CType(posic(1), Integer), String), "0")
                                            ' Earnings hours go to HorasVencimento. For tables
                                            ' "01" and "10" with QtdQuinquenio on, "8,0000" with a
                                            ' count of 2 shows as "8 / Ref: 2".
                                            If Obj3.Item < 500 Then

                                                If Not POSICAO = "0" Then

                                                    If QtdQuinquenio And (Obj3.CodTabela = "01" Or Obj3.CodTabela = "10") Then
                                                        reciboPagamento.HorasVencimento = Obj3.Horas & " / Ref: " & reciboPagamento.QtdQuinquenio & ""
                                                    Else
                                                        reciboPagamento.HorasVencimento = Obj3.Horas
                                                    End If

                                                Else
                                                    If QtdQuinquenio And (Obj3.CodTabela = "01" Or Obj3.CodTabela = "10") Then
                                                        reciboPagamento.HorasVencimento = posic(0) & " / Ref: " & reciboPagamento.QtdQuinquenio & ""
                                                    Else
                                                        reciboPagamento.HorasVencimento = posic(0)
                                                    End If

                                                End If
                                            Else
                                                ' Deduction hours go to HorasDesconto, with no
                                                ' reference suffix.
                                                If Not POSICAO = "0" Then
                                                    reciboPagamento.HorasDesconto = Obj3.Horas

                                                Else
                                                    reciboPagamento.HorasDesconto = posic(0)

                                                End If
                                            End If

                                        End If
                                    End If

                                End If

                                ' Horas is set only on the installment or reference path, and it
                                ' is then copied to the column on the item's side. When Horas is
                                ' Nothing the test is skipped, because VB compares a Nothing
                                ' string as equal to "".
                                If Not reciboPagamento.Horas = "" Then
                                    If Obj3.Item < 500 Then
                                        If QtdQuinquenio And (Obj3.CodTabela = "01" Or Obj3.CodTabela = "10") Then
                                            reciboPagamento.HorasVencimento = reciboPagamento.Horas & " / Ref: " & reciboPagamento.QtdQuinquenio & ""
                                        Else
                                            reciboPagamento.HorasVencimento = reciboPagamento.Horas
                                        End If

                                    Else
                                        reciboPagamento.HorasDesconto = reciboPagamento.Horas

                                    End If
                                End If

                                ' Item 0 leaves the value and label fields unset on the row.
                                If Not Obj3.Item = 0 Then

                                    If Obj3.Item < 10 Then
                                        reciboPagamento.Item = CType("00" + CType(Obj3.Item, String), Integer)
                                    ElseIf Obj3.Item < 100 Then
                                        reciboPagamento.Item = CType(Obj3.Item, Integer)
                                    End If

                                    ' Earnings get the item number, the value and an "item -
                                    ' description" label; item 12 gives "12 - " followed by the
                                    ' description. Deductions fill only the value and label here.
                                    ' Their item number is set only when they get a row of their
                                    ' own.
                                    If Obj3.Item < 500 Then
                                        reciboPagamento.Item = CType(Obj3.Item, Integer)
                                        reciboPagamento.VencimentoRecibo = CType(Obj3.Valor, Decimal)
                                        reciboPagamento.DescricaoItemVencimento = "" + CType(Obj3.Item, String) + " - " + CType(Obj3.Descricao, String) + ""
                                    Else
                                        reciboPagamento.DescontoRecibo = CType(Obj3.Valor, Decimal)
                                        reciboPagamento.DescricaoItemDesconto = "" + CType(Obj3.Item, String) + " - " + CType(Obj3.Descricao, String) + ""
                                    End If

                                End If

                                ' In pass 1 every item becomes its own row, and reciboPagamento is
                                ' replaced so the next item starts from an empty object.
                                If VEZ = 1 Then

                                    ReciboList.Add(reciboPagamento)
                                    reciboPagamento = New Business.ReciboPagamento

                                Else
                                    ' Pass 2 compares the counts of earnings and deductions. With
                                    ' 3 earnings and 2 deductions, both deductions merge into rows
                                    ' II 0 and 1. With 2 earnings and 4 deductions, the first two
                                    ' merge into rows 0 and 1, and the other two are appended as
                                    ' new rows.
                                    Dim qtdv As Integer = consultaCalculoList.Where(Function(x) x.Item < 500).Count
                                    Dim qtdd As Integer = consultaCalculoList.Where(Function(x) x.Item >= 500).Count
                                    If Not qtdd > qtdv Then

                                        ReciboList(II).Item = ReciboList(II).Item
                                        ReciboList(II).HorasDesconto = reciboPagamento.HorasDesconto
                                        ReciboList(II).DescontoRecibo = reciboPagamento.DescontoRecibo
                                        ReciboList(II).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                        reciboPagamento = New Business.ReciboPagamento

                                        II = II + 1
                                    Else

                                        ' A slip with no earnings gets one appended row per
                                        ' deduction.
                                        If qtdv = 0 Then
                                            ReciboList.Add(reciboPagamento)
                                            reciboPagamento = New Business.ReciboPagamento
                                        Else
                                            If II <= qtdv - 1 Then

                                                ReciboList(II).Item = ReciboList(II).Item
                                                ReciboList(II).HorasDesconto = reciboPagamento.HorasDesconto
                                                ReciboList(II).DescontoRecibo = reciboPagamento.DescontoRecibo
                                                ReciboList(II).DescricaoItemDesconto = reciboPagamento.DescricaoItemDesconto
                                                reciboPagamento = New Business.ReciboPagamento

                                                II = II + 1
                                            Else

                                                ' An appended deduction row has no earnings data, so
                                                ' it takes the deduction's item number directly.
                                                reciboPagamento.Item = Obj3.Item

                                                ReciboList.Add(reciboPagamento)
                                                reciboPagamento = New Business.ReciboPagamento

                                                II = II + 1
                                            End If

                                        End If

                                    End If

                                End If

                            Next
                        Next
' The pension check jumps here and ends the processing of the current slip. The loop then
' continues with the next slip of the same employee.
Proximo:
                        Dim Y As Integer = 15 ' pra limpar o obj3 do For each
                    Next

                End If
                ' The rows of all slips for this ContarTodos entry are moved to the total.
                ' ReciboList is then replaced with a new list for the next entry.
                ReciboListTotal.AddRange(ReciboList)
                ReciboList = New List(Of ReciboPagamento)

            Next

        Catch ex As Exception
            ' Any failure, such as non-numeric filter text, shows its message. The lists keep the
            ' rows built up to that point.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
' Reached directly only by the GoTo from the invalid-section check, which skips the rest of the
' loops.
Sair:
    End Function

End Class
