' Checks an employee's calculation for a negative net balance after payroll runs. For monthly runs
' it adds the values of items numbered below 500, subtracts those numbered 500 or above, and
' handles a negative result in one of two ways depending on the company's MensagemSaldoNegativo
' setting. With the setting on, it posts a credit now and a matching debit next month through
' InserirDeletar. With it off, it stores the balance and removes those postings. For termination
' runs it only warns. InserirDeletar reads the shared Mes and Ano to find the following period.
Imports Business
Imports FolhaPagamento.CalculoForm

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Negativo"

    Public Function VerNegativo(ByVal funcionarioAtual As Funcionario)

        '   REC = rescisão
        '   final de mês sem rescisão, verifica negativo e joga pra coluna negativo

        Dim Negativo As Decimal
        Negativo = 0

        Dim List As List(Of Calculo)

        If TipoCalc = "" Then       'evitar de ficar negativo nos cálculos mensais
            List = (New CalculoBusiness).GetCalculoMensal(funcionarioAtual.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)

            If List.Count > 0 Then
                ' Example: items below 500 summing 1000 and items at 500 or above summing 1200
                ' leave Negativo at -200.
                Dim f As Decimal? = Aggregate x In List Where x.Item < 500 Into Sum(x.Valor)
                Dim v As Decimal? = Aggregate y In List Where y.Item >= 500 Into Sum(y.Valor)

                Negativo = Negativo + f
                Negativo = Negativo - v

                If Negativo < 0 Then

                    ' Each employee with a negative monthly result adds one to the form-level
                    ' InconsistenciaCalculo counter.
                    InconsistenciaCalculo += 1

                    ' Table code 28 marks the item that carries next month's debit, and table code
                    ' 74 marks the current credit. InserirDeletar uses only the first item of each
                    ' list.
                    Dim DebitoList = itemList.Where(Function(x) x.CodigoTabela = "28").ToList
                    Dim CreditoList = itemList.Where(Function(x) x.CodigoTabela = "74").ToList

                    Dim vValorNegativo As Decimal = 0
                    vValorNegativo = Negativo

                    If empresa.MensagemSaldoNegativo = "Sim" Then
                        calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "Valor negativo R$" & FormatNumber(Negativo, 2) & " para o(a) funcionário(a) '" & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "'." & vbCrLf & "Foi gerado automaticamente um crédito na competência atual e saldo negativo para mês posterior." & vbCrLf

                        ' Returning False here skips all postings for this employee, so nothing is
                        ' inserted or deleted.
                        If DebitoList.Count = 0 Then
                            calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "Não foi possível gerar saldo negativo para o mês posterior para o(a) funcionário(a) " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & vbCrLf & "É necessário criar um item de desconto com código de tabela 28." & vbCrLf
                            Return False
                        ElseIf CreditoList.Count = 0 Then
                            calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "Não foi possível gerar crédito para compensar o saldo negativo do(a) funcionário(a) " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & vbCrLf & "É necessário criar um item de vencimento com código de tabela 74." & vbCrLf
                            Return False
                        Else
                            InserirDeletar(DebitoList, CreditoList, "inserir", vValorNegativo, funcionarioAtual)
                        End If
                    Else
                        calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "Valor negativo R$" & FormatNumber(Negativo, 2) & " para o(a) funcionário(a) '" & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "'." & vbCrLf
                        ' With the message setting off, the balance is stored through
                        ' SaldoNegativoBusiness. Any earlier 28 or 74 postings are then deleted;
                        ' InserirDeletar checks each list's count, so empty lists are tolerated.
                        result = (New SaldoNegativoBusiness).Insert(funcionarioAtual, Negativo)
                        InserirDeletar(DebitoList, CreditoList, "deletar", vValorNegativo, funcionarioAtual)
                    End If

                End If
            End If

        End If


        ' Termination runs only show a message box, and nothing is inserted for them.
        If TipoCalc = "REC" Then        'mostrar alerta visual de negativo
            List = (New CalculoBusiness).GetCalculoRescisorio(funcionarioAtual.Codigo, Nothing)

            If List.Count > 0 Then
                Negativo = 0
                Dim f As Decimal? = Aggregate x In List Where x.Item < 500 Into Sum(x.Valor)
                Dim v As Decimal? = Aggregate y In List Where y.Item >= 500 Into Sum(y.Valor)

                Negativo = Negativo + f
                Negativo = Negativo - v

                If Negativo < 0 Then
                    MsgBox("O cálculo rescisório do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & " está negativo em R$ " & Negativo & ", corrija o valor!", MsgBoxStyle.Information)
                End If
            End If
        End If

        ' True is also returned when no negative is found or when TipoCalc matches neither branch.
        Return True

    End Function

    Public Sub InserirDeletar(ByVal debito As List(Of Item), ByVal credito As List(Of Item), ByVal Tipo As String, ByVal Negativo As Decimal, ByVal funcionarioAtual As Funcionario)

        Dim vMes As Integer
        Dim vAno As Integer


        ' December rolls over, so month 12 of year N becomes month 1 of year N+1.
        If [Shared].Mes = 12 Then
            vMes = 1
            vAno = [Shared].Ano + 1
        Else
            vMes = [Shared].Mes + 1
            vAno = [Shared].Ano
        End If

        ' This flips the sign so postings use a positive amount; for example, -200 becomes 200.
        Dim ValorInverso = Negativo * -1

        ' Deleting first means a recalculation replaces earlier postings instead of adding
        ' duplicates.
        If debito.Count > 0 Then
            '   deleta o valor do mes posterior
            result = (New LancamentoMensalBusiness).Delete(funcionarioAtual, debito.FirstOrDefault.Codigo, vAno, vMes)
        End If

        ' The credit deletion passes Nothing for year and month, unlike the debit, which targets
        ' the following period.
        If credito.Count > 0 Then
            '   deleta o credito compensando o negativo
            result = (New LancamentoMensalBusiness).Delete(funcionarioAtual, credito.FirstOrDefault.Codigo, Nothing, Nothing)
        End If

        ' Only "inserir" posts new entries, while "deletar" stops after the deletions. VerNegativo
        ' reaches "inserir" only when both lists are non-empty.
        If Tipo = "inserir" Then

            '   insere no mês posterior
            result = (New LancamentoMensalBusiness).Insert(funcionarioAtual, debito.FirstOrDefault, 0, ValorInverso, vAno, vMes)

            '   insere o crédito compensando o negativo
            result = (New LancamentoMensalBusiness).Insert(funcionarioAtual, credito.FirstOrDefault, 0, ValorInverso, Nothing, Nothing)

            'limpa a coluna 12x 
            Horas = 0
            ' Horas and Total are set just before Grava12 is called for the credit item.
            Total = ValorInverso
            Grava12(funcionarioAtual, credito.FirstOrDefault)
        End If

    End Sub

#End Region


End Class
