' Generates the acquisition-period rows in CONTROLEFERIAS for the employee in codigo, and filters
' the form's ContarTodos list by saved selections. BuscaAquisitivo checks the employee and deletes
' untouched stored periods outside the range from admission to the reference year. It then walks
' forward one period at a time, reading back the latest stored start each time and inserting any
' missing period with its limit date and unjustified absences. Each Selecao method narrows
' ContarTodos in place, so they can be chained once it is filled. All SQL is built from the
' company, firm, year and month held in [Shared].
Imports Business

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns no meaningful value. Its effect is the rows it deletes and inserts, and failures are
    ''' reported in a message box rather than to the caller.
    ''' </summary>
    Public Function BuscaAquisitivo()
        Try

            Dim Mensagem As String = ""

            Dim cf As ControleFerias

            cf = (New ControleFeriasBusiness).VerificaFuncionario(codigo)

            ' Without an admission date there is no first period start, so the method stops before
            ' touching the table.
            If Not IsDate(cf.DTAADMISSAO) Then
                MsgBox("Data de admissão do funcionário " & codigo & "-" & cf.DIGITO & " " & cf.Nome & " não encontrada!", vbInformation)
                Mensagem = "S"
                Exit Function
            End If

            If IsNothing(cf.CGFUNCAO) Then
                MsgBox("Não foi encontrado função atual no cadastro do funcionário.", MsgBoxStyle.Critical, "Folha de Pagamento")
                Mensagem = "S"
                Exit Function
            End If

            ' Periodicity in months. Only 12 (annual, 30-day balance) and 6 (semester, 20-day
            ' balance) are handled; a null or any other value falls back to 12.
            Dim PER As Integer = 12

            If Not IsNothing(cf.Periodicidade) Then
                PER = cf.Periodicidade
            End If

            If PER <> 12 And PER <> 6 Then
                PER = 12
            End If

            Dim Dia
            Dim Mes
            ' The first period starts on the admission date. Ano holds the admission year until
            ' the loop overwrites it.
            Dim aqInicial As Date? = cf.DTAADMISSAO
            Dim Ano As Integer = Year(aqInicial.Value)
            Dim AnoAnt
            Dim contaand

            ' AnoAnt is the last year that periods are generated for: the dismissal year when a
            ' dismissal date exists and ATIVID is "1", capped at the reference year [Shared].Ano.
            If IsDate(cf.DTDEMISSAO) And cf.ATIVID = "1" Then
                AnoAnt = cf.DTDEMISSAO.Value.Year

                If AnoAnt > [Shared].Ano Then
                    AnoAnt = [Shared].Ano
                End If
            Else
                AnoAnt = [Shared].Ano
            End If

            'VERIFICA QUANTOS O ULTIMO ANO SE É MAIOR INCREMENTA AS PROXIMAS EXECUÇOES

            Dim x = New ControleFeriasBusiness().ContarContFerias("SELECT COUNT(*) FROM CONTROLEFERIAS" & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND YEAR(AQUISITIVOINICIAL) <= " & [Shared].Ano & "")

            ' Number of yearly periods from the admission year to AnoAnt inclusive; admission in
            ' 2018 with AnoAnt 2023 gives 6. For annual periodicity, if x (stored periods starting
            ' by the reference year) already reaches that number, this becomes 0 and then 1 below,
            ' so only one pass runs.
            contaand = (AnoAnt - Ano) + 1

            If PER = 12 Then
                If x >= contaand Then
                    contaand = 0
                End If
            End If

            'DELETA OS ANOS ANTERIORES OU SUPERIOR A ULTIMA ADMISSÃO
            Dim IDelt = New ControleFeriasBusiness().Delete("delete from ControleFerias" & " where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & " and year(aquisitivofinal) < " & Ano & " and saldo = 30")

            ' The delete above drops rows still holding the full 30-day balance whose period ended
            ' before the admission year; rows with any other balance are kept.
            If IDelt = False Then
                MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                Exit Function
            End If

            ' Drops untouched 30-day rows ending after AnoAnt + 1, for example after 2024 when
            ' AnoAnt is 2023.
            IDelt = New ControleFeriasBusiness().Delete("delete from ControleFerias" & " where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & " and year(aquisitivofinal) > (" & AnoAnt & " + 1) and saldo = 30")

            If IDelt = False Then
                MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                Exit Function
            End If

            If contaand = 0 Then
                contaand = 1
            End If

            ' Latest stored period end. When only one pass is planned and that end falls in the
            ' reference year, a second pass is added so the following period can be created.
            Dim xx As ControleFerias = New ControleFeriasBusiness().VerificaContFerias("SELECT AQUISITIVOFINAL FROM CONTROLEFERIAS" & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " ORDER BY AQUISITIVOFINAL DESC")

            If Not xx Is Nothing Then
                If contaand = 1 Then
                    If xx.Aquisitivofinal.Value.Year = [Shared].Ano Then
                        contaand += 1
                    End If
                End If
            End If

            ' A semester schedule has two periods per year, so the pass count doubles.
            If PER = 6 Then
                contaand = contaand * 2
            End If

            ' Each pass handles one period. Pass 1 uses the admission date; later passes restart
            ' from the latest stored start up to the reference year, including any row the
            ' previous pass just inserted, so the loop skips past periods that already exist.
            For i = 1 To contaand
                If i > 1 Then
                    Dim DTF As ControleFerias = New ControleFeriasBusiness().VerificaContFerias("SELECT Max(AQUISITIVOINICIAL) AS AquisitivoInicial FROM CONTROLEFERIAS" & " where CODEMP = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & " AND YEAR(AQUISITIVOINICIAL) <= " & [Shared].Ano & "")

                    ' Mid takes the day, month and year from the date's string form, which relies
                    ' on the current culture printing dates as dd/MM/yyyy.
                    Dia = Mid(DTF.AquisitivoInicial.Value, 1, 2)
                    Mes = Mid(DTF.AquisitivoInicial.Value, 4, 2)
                    Ano = Mid(DTF.AquisitivoInicial.Value, 7, 4)

                    ' The next start is one year, or PER months, after the latest stored start;
                    ' DateSerial rolls an overflowing month into the next year.
                    If PER = 12 Then
                        aqInicial = DateSerial(Ano + 1, Mes, Dia)
                    Else
                        aqInicial = DateSerial(Ano, Mes + PER, Dia)
                    End If

                    ' Ano is still the year of the latest stored start here, so the loop stops
                    ' once a period starting in AnoAnt + 1 exists.
                    If Ano = AnoAnt + 1 Then
                        Exit For
                    End If
                End If


                Dia = Mid(aqInicial.Value, 1, 2)
                Mes = Mid(aqInicial.Value, 4, 2)
                Ano = Mid(aqInicial.Value, 7, 4)

                Dim aqFinal
                ' The end is the day before the next start, and DateSerial turns day 0 into the
                ' last day of the previous month. A start of 01/03/2020 ends on 28/02/2021; a
                ' start of 15/03/2020 ends on 14/03/2021, or on 14/09/2020 for a semester.
                If PER = 12 Then
                    aqFinal = DateSerial(Ano + 1, Mes, Dia - 1)
                Else
                    aqFinal = DateSerial(Ano, Mes + PER, Dia - 1)
                End If

                Dia = Mid(aqInicial.Value, 1, 2)
                Mes = Mid(aqInicial.Value, 4, 2)
                Ano = Mid(aqInicial.Value, 7, 4)
                Dim Limite
                ' The annual limit is two years minus one month after the start, so 15/03/2020
                ' gives 15/02/2022. The semester limit is five months after the period end.
                If PER = 12 Then
                    Limite = DateSerial(Ano + 2, Mes - 1, Dia)
                Else
                    Limite = DateAdd("m", 5, aqFinal)
                End If

                Dim aqInicial2 = aqInicial
                Dim aqFinal2 = aqFinal
                Dim countitem As Integer = New ItemBusiness().CountItem("SELECT count(CODVENDES) FROM AFPAI03 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODTAB = '27'")

                ' Without an item of table code 27 in the current year and month, generation stops
                ' here. Rows inserted by earlier passes stay.
                If countitem = 0 Then
                    MsgBox("Não foi encontrado nenhum item com código de tabela (27 - Falta), se já existe um item de (Falta) criado apenas altere o código de tabela para (27 - Falta)!", MsgBoxStyle.Information)
                    Mensagem = "S"
                    Exit Function
                End If

                Dim counta As Integer = New FaltasBusiness().CountFaltas("SELECT COUNT(*) FROM FALTAS")

                If counta = 0 Or counta > 0 Then

                Else
                    MsgBox("A tabela faltas não foi encontrada, contate o suporte da Exemplo Sistemas!", MsgBoxStyle.Information)
                    Mensagem = "S"
                    Exit Function
                End If

                ' Sums type-2 absence days lying inside the period: the start is on or after the
                ' period start and before its end, and the return is after the start and on or
                ' before the end. Dates are sent as MM/dd/yyyy.
                Dim bf As Faltas = New FaltasBusiness().BuscaFaltas("SELECT SUM(DIAS) FROM FALTAS" & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND TIPOFALTA = 2 AND INICIO >= '" & Format(aqInicial2, "MM/dd/yyyy") & "' AND INICIO < '" & Format(aqFinal2, "MM/dd/yyyy") & "' AND RETORNO <= '" & Format(aqFinal2, "MM/dd/yyyy") & "' AND RETORNO > '" & Format(aqInicial2, "MM/dd/yyyy") & "'")
                Dim faltasInjustificadas

                ' A SUM over no matching rows yields null, which is counted as 0 days.
                If IsNothing(bf.Dias) Then
                    faltasInjustificadas = 0
                Else
                    faltasInjustificadas = bf.Dias
                End If

                Dim afastado As Integer = 0

                ' For company code 39, the count is instead read from a stored row for the same
                ' period, or 0 when none exists. Since the insert below runs only when no such row
                ' exists, new rows for this company get 0.
                If [Shared].Empresa = 39 Then
                    Dim Fin As ControleFerias = New ControleFeriasBusiness().VerificaContFerias("SELECT FaltasInjustificadas FROM ControleFerias" & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial = '" & Format(aqInicial, "MM/dd/yyyy") & "' AND AquisitivoFinal = '" & Format(aqFinal, "MM/dd/yyyy") & "'")

                    If Not Fin Is Nothing Then
                        faltasInjustificadas = Fin.FaltasInjustificadas
                    Else
                        faltasInjustificadas = 0
                    End If
                End If

                ' Existing periods are never updated. A row is inserted only when none has the
                ' same start and end.
                Dim conta = New ControleFeriasBusiness().ContarContFerias("Select count(*) from CONTROLEFERIAS" & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND AQUISITIVOINICIAL = '" & Format(aqInicial, "MM/dd/yyyy") & "' AND AQUISITIVOFINAL = '" & Format(aqFinal, "MM/dd/yyyy") & "'")

                If conta = 0 Then
                    ' AFASTADO is always 0. DIGITO is the numeric value of the form's digit box,
                    ' which is 0 when the text is not numeric.
                    If PER = 12 Then

                        IDelt = New ControleFeriasBusiness().Insert("INSERT INTO CONTROLEFERIAS(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, SALDO)VALUES(" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & "," & Val(digitoTextBox.Text) & ",'" & Format(aqInicial, "MM/dd/yyyy") & "','" & Format(aqFinal, "MM/dd/yyyy") & "','" & Format(Limite, "MM/dd/yyyy") & "'," & faltasInjustificadas & "," & afastado & ", " & 30 & ")")
                    Else

                        IDelt = New ControleFeriasBusiness().Insert("INSERT INTO CONTROLEFERIAS(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, SALDO)VALUES(" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & "," & Val(digitoTextBox.Text) & ",'" & Format(aqInicial, "MM/dd/yyyy") & "','" & Format(aqFinal, "MM/dd/yyyy") & "','" & Format(Limite, "MM/dd/yyyy") & "'," & faltasInjustificadas & "," & afastado & ", " & 20 & ")")

                    End If

                    ' A failed insert ends the method, and rows from earlier passes remain.
                    If IDelt = False Then
                        MsgBox("Erro ao Inserir!", MsgBoxStyle.Critical)
                        Exit Function
                    End If
                End If
            Next i

13:
        Catch ex As Exception
            ' Any exception from the queries or date handling is shown as a message box, and rows
            ' already written stay in place.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Keeps ContarTodos entries whose nonzero Codigo is in the employee selection saved under this
    ''' form's name. With no saved selection it keeps the codes in funcionariosNaoSelecionadosList,
    ''' and with neither the list is unchanged.
    ''' </summary>
    Public Sub SelecaoFuncionarios()
        Try
            Dim funcionariosSelecionadosList = (New SelecaoFuncionarioBusiness).List(Me.Name).Select(Function(x) x.Codigo).ToList

            If funcionariosSelecionadosList.Count > 0 Then
                ' ToList builds the filtered list before it is assigned, so an exception leaves
                ' ContarTodos as it was, and the empty catch discards the error.
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosSelecionadosList.Contains(x.Codigo) = True).ToList
            ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for job functions, matching CGFUNCAO. Whenever either filter applies, entries
    ''' with function 0 are dropped.
    ''' </summary>
    Public Sub SelecaoFuncoes()
        Try
            Dim FuncoesSelecionadosList = (New SelecaoFuncaoBusiness).List(Me.Name).Select(Function(x) x.Codigo).ToList

            If FuncoesSelecionadosList.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.CGFUNCAO <> 0 And FuncoesSelecionadosList.Contains(x.CGFUNCAO) = True).ToList
            ElseIf fucaoNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.CGFUNCAO <> 0 And fucaoNaoSelecionadosList.Contains(x.CGFUNCAO) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the HR-responsible field, except that the fallback removes entries found in
    ''' rhResponsavelNaoSelecionadosList instead of keeping them.
    ''' </summary>
    Public Sub SelecaoRHResponsavel()
        Try
            Dim RHResponsavelSelecionadosList = (New SelecaoRHResponsavelBusiness).List(Me.Name).Select(Function(x) x.RHResponsavel).ToList

            If RHResponsavelSelecionadosList.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And RHResponsavelSelecionadosList.Contains(x.RHResponsavel) = True).ToList
            ElseIf rhResponsavelNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And rhResponsavelNaoSelecionadosList.Contains(x.RHResponsavel) = False).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
