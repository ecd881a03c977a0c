' Fills the form's reciboList with one ReciboPagamento per result line, for the employee range and
' section range typed into the form. BuscaFuncionarios turns those text boxes into a condition
' string and asks ReciboPagamentoBusiness for the lines of the calculation that TipoCalc selects.
' Each line is copied into the shared reciboPagamento field, which is added to the list and then
' replaced by a new instance. FuncionarioBusiness is queried for each line to decide what the
' hours column shows. ValorNumerico checks the range boxes before their text goes into the
' condition.
Imports Business
Imports System.Threading.Thread
Imports System.Management

Partial Public Class ReciboPagamentoForm
    Inherits Form

    ''' <summary>
    ''' Returns True only for text that, once trimmed, is non-empty and made wholly of digits, so
    ''' "12" and " 12 " pass while "", "1.5", "-3" and Nothing fail. Char.IsDigit accepts any
    ''' Unicode decimal digit, not only 0 to 9.
    ''' </summary>
    Private Shared Function ValorNumerico(texto As String) As Boolean
        If texto Is Nothing Then Return False
        Dim valor As String = texto.Trim()
        Return valor <> "" AndAlso valor.All(Function(c) Char.IsDigit(c))
    End Function

    ''' <summary>
    ''' Rebuilds reciboList from scratch on each call. When a range check fails, the method returns
    ''' early with the list already emptied and no message shown.
    ''' </summary>
    Public Sub BuscaFuncionarios()

        Try

            ' Cleared first so that a call which exits early leaves no entries from a previous
            ' search.
            reciboList.Clear()

            ' Stays empty when both start boxes are blank, so the business call receives no extra
            ' condition. Each range clause that is added starts with " AND ".
            Dim filtro As String = ""
            If funcionarioInicialTextBox.Text <> "" Then
                ' Only the start box decides whether the range is used; once it is filled, the end
                ' box must be numeric too. Example: start "10" with end "" fails ValorNumerico and
                ' ends the search.
                If Not ValorNumerico(funcionarioInicialTextBox.Text) OrElse Not ValorNumerico(funcionarioFinalTextBox.Text) Then
                    Exit Sub
                End If
                ' The text goes in as typed, untrimmed, so start "10" and end "20" give " AND
                ' A9.CHAPA >= 10 AND A9.CHAPA <= 20"; both bounds are inclusive.
                filtro = " AND A9.CHAPA >= " & funcionarioInicialTextBox.Text & " AND A9.CHAPA <= " & funcionarioFinalTextBox.Text & ""
            End If

            If secaoInicialTextBox.Text <> "" Then
                If Not ValorNumerico(secaoInicialTextBox.Text) OrElse Not ValorNumerico(secaoFinalTextBox.Text) Then
                    Exit Sub
                End If
                ' Appended with &= so both ranges combine into one condition. The section range
                ' also applies on its own when the employee boxes are blank.
                filtro &= " AND A7.SECAO >= " & secaoInicialTextBox.Text & " AND A7.SECAO <= " & secaoFinalTextBox.Text & ""
            End If

            ' Nothing on a Decimal is zero. Both totals are reset whenever the employee code
            ' changes, so they accumulate across the lines of one employee.
            Dim TotDesconto As Decimal = Nothing
            Dim TotVencimento As Decimal = Nothing
            ' Holds the code of the previous line and starts as Nothing so the first line opens a
            ' new group. VB compares Nothing equal to "", which matters only for an empty code and
            ' changes nothing, since the totals already start at zero.
            Dim codigoAnterior As String = Nothing

            ' TipoCalc is compared against "M", "D" and "REC" in three separate If blocks, so at
            ' most one runs; any other value leaves reciboList empty.
            If TipoCalc = "M" Then

                ' Only this monthly branch keeps running totals, sets DataEmissao and fills
                ' ValorExtenso; the "D" and "REC" branches do not set those fields.
                Dim reciboPagamentoList = New ReciboPagamentoBusiness().VerificaCalculoEstagiarioMensal(filtro)

                If reciboPagamentoList.Count > 0 Then

                    'encontrei funcionarios! Crio o primeiro objeto reciboPagamento
                    For Each item In reciboPagamentoList

                        ' Totals are grouped by consecutive lines with the same code, so the list
                        ' has to come ordered by employee. If one employee's lines were split by
                        ' another's, the totals would restart at the second run.
                        If CStr(item.Codigo) <> codigoAnterior Then
                            TotDesconto = 0
                            TotVencimento = 0
                            codigoAnterior = CStr(item.Codigo)
                        End If

                        ' Each line writes into the form-level reciboPagamento object rather than
                        ' a local, so the first line of a call fills whatever instance the field
                        ' holds at that moment.
                        reciboPagamento.Codigo = item.Codigo
                        reciboPagamento.NOME = item.NOME
                        reciboPagamento.CPF = item.CPF
                        reciboPagamento.RG = item.RG
                        reciboPagamento.DataAdmissao = item.DataAdmissao
                        reciboPagamento.DESCRICAO = item.SECAO & " - " & item.DESCRICAO & ""
                        reciboPagamento.Endereco = item.Endereco
                        reciboPagamento.Numero = item.Numero
                        reciboPagamento.Cidade = item.Cidade
                        reciboPagamento.UF = item.UF
                        reciboPagamento.NROCONTA = item.NROCONTA
                        reciboPagamento.AGENCIA = item.AGENCIA
                        ' Formatting Now and reading it back with CDate drops the fractions of a
                        ' second. The time is taken per line, so lines from one search can differ
                        ' by a second.
                        Dim dataHoraEmissao As String = Now().ToString("yyyy/MM/dd HH:mm:ss")
                        reciboPagamento.DataEmissao = CDate(dataHoraEmissao)
                        ' Referencia comes from the form's Mes and Ano, not from item.Mes and
                        ' item.Ano, which the lookups below use.
                        reciboPagamento.Referencia = Mes & "/" & Ano & ""

                        ' Both lookups run for every line, each through a new FuncionarioBusiness
                        ' instance, even though the second result is used only when the first is
                        ' Nothing.
                        Dim verificaQuantidadeParcela = New FuncionarioBusiness().VerificaParcelas(item.Codigo, item.Item, item.Ano, item.Mes)

                        Dim verificaReferenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(item.Codigo, item.Item, item.Ano, item.Mes, item.CodTab)

                        ' Hours are chosen in priority order: an installment count as
                        ' "quantity/installments", then a non-empty reference text, then the
                        ' line's own hours. Example: QUANTIDADE 3 and PARCELAS 10 give "3/10";
                        ' CInt rounds fractional values to a whole number.
                        If verificaQuantidadeParcela IsNot Nothing Then
                            reciboPagamento.Horas = CInt(verificaQuantidadeParcela.QUANTIDADE) & "/" & CInt(verificaQuantidadeParcela.PARCELAS)
                        ElseIf verificaReferenciaItem IsNot Nothing AndAlso verificaReferenciaItem.ReferenciaItem <> "" Then
                            reciboPagamento.Horas = verificaReferenciaItem.ReferenciaItem
                        Else

                            ' Only the exact texts "0,0000" and "0" count as zero hours and leave
                            ' Horas as Nothing. Another zero spelling such as "0,00" goes on to
                            ' the split below and shows "0".
                            If item.Horas = "0,0000" Or item.Horas = "0" Then
                                reciboPagamento.Horas = Nothing
                            Else
                                'Vamos colocar num array as horas para saber se existe valor com centesimo
                                Dim hdiv As String() = Split(item.Horas, ",")
                                ' Without a comma in item.Horas the text is shown whole.
                                ' Example: "8,0000" gives hdiv(1) "0000",
                                ' which is 0, so "8" is shown, while "7,5000" is kept whole.
                                Dim valortoInt As String = If(hdiv.Length > 1, CStr(CInt(hdiv(1))), "0")
                                If valortoInt <> "0" Then
                                    'Tem valor com centesimo 
                                    reciboPagamento.Horas = item.Horas
                                Else
                                    'não tem valor com centesimo 
                                    reciboPagamento.Horas = hdiv(0)
                                End If

                            End If


                        End If

                        ' Item code 0 marks a line with no item, so the item fields and amounts
                        ' are left unset, but the line is still added to reciboList. Here the code
                        ' is padded to three characters as text: 5 gives "005", 42 gives "042",
                        ' and 123 stays "123".
                        If item.Item <> 0 Then
                            If item.Item < 10 Then
                                reciboPagamento.Item = "00" & item.Item
                            ElseIf item.Item < 100 Then
                                reciboPagamento.Item = "0" & item.Item
                            Else
                                reciboPagamento.Item = CStr(item.Item)
                            End If
                            ' DescricaoItem uses the unpadded code, so 5 gives "5 - " followed by
                            ' the description while Item holds "005".
                            reciboPagamento.DescricaoItem = item.Item & " - " & item.DescricaoItem & ""

                            If item.Item <> 0 Then
                                ' Codes below 500 are earnings and codes of 500 or above are
                                ' deductions; only the matching column is set. The running totals
                                ' add the values returned by FormatDecimal with 2 places, so each
                                ' total is the sum of those formatted amounts.
                                If item.Item < 500 Then
                                    reciboPagamento.Vencimento = FormatDecimal(item.Valor, 2)
                                    TotVencimento += reciboPagamento.Vencimento
                                Else
                                    reciboPagamento.Desconto = FormatDecimal(item.Valor, 2)
                                    TotDesconto += reciboPagamento.Desconto

                                End If

                            End If

                        End If

                        ' Written on every line, so the words reflect the employee's totals up to
                        ' and including this line, taken as earnings minus deductions. Example:
                        ' after an earning of 1000,00 and a deduction of 100,00, the value passed
                        ' is 1000,00 - 100,00.
                        reciboPagamento.ValorExtenso = NumeroToExtenso(TotVencimento - TotDesconto)

                        ' The entry is added and then the field is replaced by a new
                        ' ReciboPagamento, so each list entry is a separate object. Without the
                        ' replacement, every entry would be the same instance and would show the
                        ' last line's values. The field is left holding an empty instance for the
                        ' next call.
                        reciboList.Add(reciboPagamento)
                        reciboPagamento = New ReciboPagamento
                    Next

                End If


            End If

            ' Follows the same steps as the monthly branch, using the data from
            ' VerificaCalculoEstagiario13, but without the emission date, running totals or amount
            ' in words.
            If TipoCalc = "D" Then

                Dim reciboPagamentoList = New ReciboPagamentoBusiness().VerificaCalculoEstagiario13(filtro)

                If reciboPagamentoList.Count > 0 Then

                    'encontrei funcionarios! Crio o primeiro objeto reciboPagamento
                    For Each item In reciboPagamentoList

                        reciboPagamento.Codigo = item.Codigo
                        reciboPagamento.NOME = item.NOME
                        reciboPagamento.CPF = item.CPF
                        reciboPagamento.RG = item.RG
                        reciboPagamento.DataAdmissao = item.DataAdmissao
                        reciboPagamento.DESCRICAO = item.SECAO & " - " & item.DESCRICAO & ""
                        reciboPagamento.Endereco = item.Endereco
                        reciboPagamento.Numero = item.Numero
                        reciboPagamento.Cidade = item.Cidade
                        reciboPagamento.UF = item.UF
                        reciboPagamento.NROCONTA = item.NROCONTA
                        reciboPagamento.AGENCIA = item.AGENCIA

                        reciboPagamento.Referencia = Mes & "/" & Ano & ""

                        ' The same two lookups as in the monthly branch, with the same priority
                        ' for what Horas shows.
                        Dim verificaQuantidadeParcela = New FuncionarioBusiness().VerificaParcelas(item.Codigo, item.Item, item.Ano, item.Mes)

                        Dim verificaReferenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(item.Codigo, item.Item, item.Ano, item.Mes, item.CodTab)

                        If verificaQuantidadeParcela IsNot Nothing Then
                            reciboPagamento.Horas = CInt(verificaQuantidadeParcela.QUANTIDADE) & "/" & CInt(verificaQuantidadeParcela.PARCELAS)
                        ElseIf verificaReferenciaItem IsNot Nothing AndAlso verificaReferenciaItem.ReferenciaItem <> "" Then
                            reciboPagamento.Horas = verificaReferenciaItem.ReferenciaItem
                        Else

                            If item.Horas = "0,0000" Or item.Horas = "0" Then
                                reciboPagamento.Horas = Nothing
                            Else
                                'Vamos colocar num array as horas para saber se existe valor com centesimo
                                Dim hdiv As String() = Split(item.Horas, ",")
                                ' A fraction part that is not a whole-number text makes CInt
                                ' throw. That ends the search in the Catch below, and the lines
                                ' already added stay in reciboList.
                                Dim valortoInt As String = If(hdiv.Length > 1, CStr(CInt(hdiv(1))), "0")
                                If valortoInt <> "0" Then
                                    'Tem valor com centesimo 
                                    reciboPagamento.Horas = item.Horas
                                Else
                                    'não tem valor com centesimo 
                                    reciboPagamento.Horas = hdiv(0)
                                End If

                            End If


                        End If

                        If item.Item <> 0 Then
                            If item.Item < 10 Then
                                ' Unlike the monthly branch, the padded text goes back through
                                ' CInt, so "005" becomes 5 again and Item holds the plain code
                                ' number.
                                reciboPagamento.Item = CInt("00" & item.Item)
                            ElseIf item.Item < 100 Then
                                reciboPagamento.Item = CInt("0" & item.Item)
                            Else
                                reciboPagamento.Item = item.Item
                            End If
                            reciboPagamento.DescricaoItem = item.Item & " - " & item.DescricaoItem & ""

                            If item.Item <> 0 Then
                                ' Uses the same split at code 500 between earning and deduction as
                                ' the monthly branch, but keeps no totals.
                                If item.Item < 500 Then
                                    reciboPagamento.Vencimento = FormatDecimal(item.Valor, 2)
                                Else
                                    reciboPagamento.Desconto = FormatDecimal(item.Valor, 2)
                                End If

                            End If

                        End If

                        ' Adding and then replacing, as in the monthly branch, keeps every entry a
                        ' distinct object.
                        reciboList.Add(reciboPagamento)
                        reciboPagamento = New ReciboPagamento


                    Next

                End If


            End If

            ' A third variant that uses the data from VerificaCalculoEstagiarioRescisao and fills
            ' the same fields as the "D" branch.
            If TipoCalc = "REC" Then

                Dim reciboPagamentoList = New ReciboPagamentoBusiness().VerificaCalculoEstagiarioRescisao(filtro)

                If reciboPagamentoList.Count > 0 Then

                    'encontrei funcionarios! Crio o primeiro objeto reciboPagamento
                    For Each item In reciboPagamentoList

                        reciboPagamento.Codigo = item.Codigo
                        reciboPagamento.NOME = item.NOME
                        reciboPagamento.CPF = item.CPF
                        reciboPagamento.RG = item.RG
                        reciboPagamento.DataAdmissao = item.DataAdmissao
                        reciboPagamento.DESCRICAO = item.SECAO & " - " & item.DESCRICAO & ""
                        reciboPagamento.Endereco = item.Endereco
                        reciboPagamento.Numero = item.Numero
                        reciboPagamento.Cidade = item.Cidade
                        reciboPagamento.UF = item.UF
                        reciboPagamento.NROCONTA = item.NROCONTA
                        reciboPagamento.AGENCIA = item.AGENCIA

                        reciboPagamento.Referencia = Mes & "/" & Ano & ""

                        Dim verificaQuantidadeParcela = New FuncionarioBusiness().VerificaParcelas(item.Codigo, item.Item, item.Ano, item.Mes)

                        Dim verificaReferenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(item.Codigo, item.Item, item.Ano, item.Mes, item.CodTab)

                        If verificaQuantidadeParcela IsNot Nothing Then
                            reciboPagamento.Horas = CInt(verificaQuantidadeParcela.QUANTIDADE) & "/" & CInt(verificaQuantidadeParcela.PARCELAS)
                        ElseIf verificaReferenciaItem IsNot Nothing AndAlso verificaReferenciaItem.ReferenciaItem <> "" Then
                            reciboPagamento.Horas = verificaReferenciaItem.ReferenciaItem
                        Else

                            If item.Horas = "0,0000" Or item.Horas = "0" Then
                                reciboPagamento.Horas = Nothing
                            Else
                                'Vamos colocar num array as horas para saber se existe valor com centesimo
                                Dim hdiv As String() = Split(item.Horas, ",")
                                ' Example: "7,5" splits into "7" and "5"; CInt("5") is 5, not 0,
                                ' so "7,5" is shown whole, just like "7,5000".
                                Dim valortoInt As String = If(hdiv.Length > 1, CStr(CInt(hdiv(1))), "0")
                                If valortoInt <> "0" Then
                                    'Tem valor com centesimo 
                                    reciboPagamento.Horas = item.Horas
                                Else
                                    'não tem valor com centesimo 
                                    reciboPagamento.Horas = hdiv(0)
                                End If

                            End If


                        End If

                        If item.Item <> 0 Then
                            If item.Item < 10 Then
                                ' As in the "D" branch, CInt turns "0" & 42, that is "042", back
                                ' into 42.
                                reciboPagamento.Item = CInt("00" & item.Item)
                            ElseIf item.Item < 100 Then
                                reciboPagamento.Item = CInt("0" & item.Item)
                            Else
                                reciboPagamento.Item = item.Item
                            End If
                            reciboPagamento.DescricaoItem = item.Item & " - " & item.DescricaoItem & ""

                            If item.Item <> 0 Then
                                If item.Item < 500 Then
                                    reciboPagamento.Vencimento = FormatDecimal(item.Valor, 2)
                                Else
                                    reciboPagamento.Desconto = FormatDecimal(item.Valor, 2)
                                End If

                            End If

                        End If

                        ' Each line becomes its own entry, so an employee with several items
                        ' appears once per item in reciboList.
                        reciboList.Add(reciboPagamento)
                        reciboPagamento = New ReciboPagamento


                    Next

                End If


            End If

        Catch ex As Exception
            ' Any exception from the business calls or the conversions is shown only as its
            ' message. reciboList keeps the entries added before the failure, and the method then
            ' returns normally.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
