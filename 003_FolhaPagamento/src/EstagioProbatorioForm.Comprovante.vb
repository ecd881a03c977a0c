' Builds and shows a probationary-period delivery receipt report when the receipt button is
' clicked. The handler checks the form's inputs and turns the employee range, vínculo, RH control
' and work-location boxes into extra conditions in the SQL variable. It also resolves the
' reference month into Fmes. It then asks FuncionarioBusiness for matching employees and, by the
' selected model index, keeps those whose admission date fits that model's rule, filling
' descriptions, scores or concept marks on each. The kept rows go to a Stimulsoft report whose
' template also depends on the model index.
Imports Business
Imports DevExpress
Imports System.Collections.Generic
Imports Stimulsoft.Report

Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: validation, then filter building, then the per-employee loop, then
    ''' the report. Each failed check shows a message, focuses the box at fault and exits before any
    ''' query runs.
    ''' </summary>
    Private Sub comprovanteButton_Click(sender As System.Object, e As System.EventArgs) Handles comprovanteButton.Click

        ' Index -1 means nothing is chosen. Valid indices are 0 to 5, grouped in pairs (1/4, 0/3,
        ' 2/5) by the blocks in the loop below.
        If modeloComboBox.SelectedIndex = -1 Then
            MsgBox("Por favor. Selecione um modelo para imprimir.", MsgBoxStyle.Information)
            modeloComboBox.Focus()
            Exit Sub
        End If

        If mesTextBox.Text = "" Then
            MsgBox("Informe um mês de Admissão para consultar.", MsgBoxStyle.Information)
            mesTextBox.Focus()
            Exit Sub
        End If

        ' This check and the next require both range boxes to be filled or both to be empty. A
        ' half-filled range never reaches the query.
        If codigoFuncionarioInicialTextBox.Text = "" And codigoFuncionarioFinalTextBox.Text <> "" Then
            MsgBox("Escolha um intervalo de funcionários.", MsgBoxStyle.Information)
            codigoFuncionarioInicialTextBox.Focus()
            Exit Sub
        End If

        If codigoFuncionarioFinalTextBox.Text = "" And codigoFuncionarioInicialTextBox.Text <> "" Then
            MsgBox("Escolha um intervalo de funcionários.", MsgBoxStyle.Information)
            codigoFuncionarioFinalTextBox.Focus()
            Exit Sub
        End If

        ' Val of an empty box is 0, so two empty boxes pass. For example, 50 to 10 gives 10 < 50,
        ' which is rejected.
        If Val(codigoFuncionarioFinalTextBox.Text) < Val(codigoFuncionarioInicialTextBox.Text) Then
            MsgBox("Intervalo Inválido. Funcionario final não pode ser menor que funcionário inicial.", MsgBoxStyle.Information)
            codigoFuncionarioFinalTextBox.Focus()
            Exit Sub
        End If

        If codigoFuncionarioInicialTextBox.Text <> "" Then
            ' Str puts a leading space before positive numbers, hence Trim. Val keeps only the
            ' leading number, so "120x" becomes 120 in the condition. Every fragment starts with
            ' "and", so it can be appended after a WHERE clause.
            SQL = "and A7.Chapa >= " & Str(Val(codigoFuncionarioInicialTextBox.Text)).Trim() & " and A7.Chapa <= " & Str(Val(codigoFuncionarioFinalTextBox.Text)).Trim() & ""
        End If


        ' The string-to-number comparison strips a leading zero, so "05" becomes "5". Fmes and the
        ' month comparisons then work with the bare digit.
        If Len(mesTextBox.Text) = 2 And Mid(mesTextBox.Text, 1, 1) = 0 Then
            mesTextBox.Text = Mid(mesTextBox.Text, 2, 1)
        End If

        ' Fmes gets the typed month only when it compares greater than [Shared].Mes, otherwise
        ' [Shared].Mes. For example, typing 3 while [Shared].Mes is 5 gives Fmes 5.
        If mesTextBox.Text > [Shared].Mes Then
            Fmes = mesTextBox.Text
        Else
            Fmes = [Shared].Mes
        End If

        If codigoVinculoTextBox.Text <> "" Then
            ' The first condition added starts with "and" and no leading space. Later ones are
            ' joined with " and", so the order of the boxes doesn't change the result.
            If SQL = "" Then
                SQL = "and A7.VincRais = " & Str(Val(codigoVinculoTextBox.Text)).Trim() & ""
            Else
                SQL = SQL & " and A7.VincRais = " & Str(Val(codigoVinculoTextBox.Text)).Trim() & ""
            End If
        End If

        If codigoRHControleTextBox.Text <> "" Then
            If SQL = "" Then
                SQL = "and R.RHControle = " & Str(Val(codigoRHControleTextBox.Text)).Trim() & ""
            Else
                SQL = SQL & " and R.RhControle = " & Str(Val(codigoRHControleTextBox.Text)).Trim() & ""
            End If
        End If

        If codigoLocalTrabalhoTextBox.Text <> "" Then
            If SQL = "" Then
                SQL = "and L.LocalTrabalho = " & Str(Val(codigoLocalTrabalhoTextBox.Text)).Trim() & ""
            Else
                SQL = SQL & " and L.LocalTrabalho = " & Str(Val(codigoLocalTrabalhoTextBox.Text)).Trim() & ""
            End If
        End If

        ' The loop below reuses web as its loop variable. Only this first, empty instance is
        ' passed into the query call, together with SQL.
        Dim web As New Business.FuncionarioEstagioProbatorio
        Dim griddados As New List(Of Business.FuncionarioEstagioProbatorio)
        For Each web In New Business.FuncionarioBusiness().FormularioModRelaçãoMod(web, SQL)
            ' The admission date is looked up separately for each employee. A Nothing result
            ' leaves DataAdmissao empty, and the date arithmetic in the model blocks then throws,
            ' so the Catch drops that employee.
            Dim retorno As String = New Business.FuncionarioBusiness().VerificaDtaAdmissaoEstagioProbatorio(web.Codigo)
            If retorno Is Nothing Then
                web.DataAdmissao = Nothing
            Else
                web.DataAdmissao = CDate(retorno)
            End If

            ' Models 1 and 4 keep employees whose admission is 6, 12, 18, 24, 30 or 35 months
            ' before the first day of Fmes in [Shared].Ano.
            If modeloComboBox.SelectedIndex = 1 Or modeloComboBox.SelectedIndex = 4 Then
                ' Any exception inside this Try is swallowed. Because griddados.Add is the last
                ' step, the employee is then simply left out of the report.
                Try

                    ' The string is day/month/year and is parsed by DateDiff with the current
                    ' culture.
                    Dim dataf As String = "01/" & Fmes & "/" & [Shared].Ano
                    ' DateDiff in months counts calendar-month boundaries and ignores the day.
                    ' Admission on 20/01/2024 against 01/07/2024 gives 6, and so does admission on
                    ' 01/01/2024.
                    Dim Quantidade1 As Long = DateDiff("M", web.DataAdmissao.Value, dataf)
                    If Quantidade1 = 6 Or Quantidade1 = 12 Or Quantidade1 = 18 Or Quantidade1 = 24 Or Quantidade1 = 30 Or Quantidade1 = 35 Then
                        If web.EstagioPensaoJudicial = "S" Then
                            ' Continue For skips the rest of the loop body for this employee, so
                            ' the other model blocks are not tried for them either.
                            Continue For
                        End If


                        '-- pegar todos os funcionários. quando chegar a data de admissão e com 6, 12, 18 meses gerar, a data final será escrita no relatório

                        'Verificando Funcionario em comissão
                        If web.ProvimentoFuncao = 1 Then
                            ' The text is stored on the row for the report to print, and the
                            ' employee is still added.
                            web.DescricaoComissao = "Funcionário não será avaliado. Cargo Em Comissão."
                        Else
                            web.DescricaoComissao = ""
                        End If

                        'encontrar a Descrição RHControle, a Unidade, Cidade, Estado do funcionario
                        Dim rhcontrole As String = New Business.RHControleBusiness().VerificaRHControle(web.RhControle)

                        ' A missing RH control or work location doesn't drop the employee. The row
                        ' gets "Não Encontrado" in place of the description.
                        If rhcontrole Is Nothing Then
                            web.DescricaoRHControle = "Não Encontrado"
                        Else
                            web.DescricaoRHControle = rhcontrole
                        End If

                        Dim localtrab As String = New Business.LocalTrabalhoBusiness().VerificaLocaltrabalho(web.LocalTrabalho)

                        If localtrab Is Nothing Then
                            web.LocalTrabalhoDescricao = "Não Encontrado"
                        Else
                            web.LocalTrabalhoDescricao = localtrab
                        End If

                        griddados.Add(web)
                    End If
                Catch ex As Exception
                End Try

            End If

            ' Models 0 and 3 keep employees admitted more than 3 years before [Shared].Ano, and
            ' only in the month equal to Fmes. With Ano 2024, admission 05/2020 and Fmes 5, the
            ' difference is 4 > 3, so the employee is kept.
            If modeloComboBox.SelectedIndex = 0 Or modeloComboBox.SelectedIndex = 3 Then
                Try

                    Dim ano1 As Integer
                    ano1 = [Shared].Ano - Year(web.DataAdmissao)

                    If ano1 > 3 And Month(web.DataAdmissao) = Fmes Then

                        If web.EstagioPensaoJudicial = "S" Then
                            Continue For
                        End If

                        ' For Empresa 39, the four listed function codes are excluded from these
                        ' models.
                        If [Shared].Empresa = 39 Then
                            If web.CodigoFuncao = 1083 Or web.CodigoFuncao = 1081 Or web.CodigoFuncao = 1082 Or web.CodigoFuncao = 1084 Then
                                Continue For
                            End If

                        End If


                        'encontrar a Descrição RHControle, a Unidade, Cidade, Estado do funcionario
                        Dim rhcontrole As String = New Business.RHControleBusiness().VerificaRHControle(web.RhControle)

                        If rhcontrole Is Nothing Then
                            web.DescricaoRHControle = "Não Encontrado"
                        Else
                            web.DescricaoRHControle = rhcontrole
                        End If

                        Dim localtrab As String = New Business.LocalTrabalhoBusiness().VerificaLocaltrabalho(web.LocalTrabalho)

                        If localtrab Is Nothing Then
                            web.LocalTrabalhoDescricao = "Não Encontrado"
                        Else
                            web.LocalTrabalhoDescricao = localtrab
                        End If

                        ' Period for the scores. The year and the day count of the month both
                        ' come from the system clock.
                        Dim dataaux As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
                        ' The last day of the Fmes month in the current year. For month 2 in 2024
                        ' this is 29.
                        Dim diaf As Integer = DateTime.DaysInMonth(Year(CDate(dataaux)), Fmes)

                        Dim data01 As String = diaf & "/" & Fmes & "/" & Year(CDate(dataaux))
                        Dim mesf As Integer
                        ' Uses Fmes. DateSerial turns month 13 into January of the next year, so
                        ' month 12 gives mesf = 1 and the start falls in the current year.
                        mesf = Month(DateSerial(Year(CDate(dataaux)) - 1, Fmes + 1, 1))
                        ' With month 5 in 2024: data01 = 31/5/2024 and dataf = 01/6/2023. fimPeriodo
                        ' is the end and inicioPeriodo is the start, and they are passed to the Verifica
                        ' calls in that order.
                        Dim dataf As String = "01" & "/" & mesf & "/" & Year(DateSerial(Year(CDate(dataaux)) - 1, Fmes + 1, 1))

                        ' Both bounds are sent to the business calls as invariant ISO text, so the
                        ' string they receive doesn't depend on the machine's culture. The CDate
                        ' parsing of data01 and dataf just before does use the current culture.
                        Dim fimPeriodo As String = CDate(data01).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                        Dim inicioPeriodo As String = CDate(dataf).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                        Dim horasCursos As Object = New Business.EstagioProbatorioBusiness().VerificaHoras(web.Codigo, fimPeriodo, inicioPeriodo)

                        ' The scores are reset before accumulating, so += starts from zero on
                        ' every row.
                        web.PONTOSCURSOS = 0
                        web.ADVERTENCIAS = 0
                        web.SUSPENSOES = 0

                        ' Each pass tests the hours of foundx and adds the points of its band. The bands are
                        ' 8–15 → 25, 16–31 → 50, 32–47
                        ' → 75 and 48 or more → 100. Fewer than 8 adds nothing. Late binding on
                        ' Object needs Option Strict Off.
                        For Each foundx As Object In horasCursos
                            If (foundx.horas >= 8) And (foundx.horas <= 15) Then
                                web.PONTOSCURSOS += 25
                            ElseIf (foundx.horas >= 16) And (foundx.horas <= 31) Then
                                web.PONTOSCURSOS += 50
                            ElseIf (foundx.horas >= 32) And (foundx.horas <= 47) Then
                                web.PONTOSCURSOS += 75
                            ElseIf (foundx.horas >= 48) Then
                                web.PONTOSCURSOS += 100
                            End If
                        Next

                        web.PONTOSSEMANA = 0
                        web.horasatual = 0

                        Dim horasPontos As Object = New Business.EstagioProbatorioBusiness().VerificaHorasPontos(web.Codigo, fimPeriodo, inicioPeriodo)

                        ' Each pass reads found.horas and found.pontos. The score
                        ' is the sum of hours × points, and the hours are summed separately.
                        For Each found As Object In horasPontos

                            ' Rows of 4 h × 5 points and 6 h × 10 points give PONTOSSEMANA 20 + 60
                            ' = 80 and horasatual 10.
                            web.PONTOSSEMANA = web.PONTOSSEMANA + (found.horas * found.pontos)
                            web.horasatual = web.horasatual + found.horas
                        Next

                        ' The cap is applied after summing. Courses of 20 and 50 hours give 50 +
                        ' 100 = 150, which becomes 100 here.
                        If web.PONTOSCURSOS > 100 Then
                            web.PONTOSCURSOS = 100
                        End If

                        ' Only the week score is capped. horasatual keeps the full hour total.
                        If web.PONTOSSEMANA > 100 Then
                            web.PONTOSSEMANA = 100
                        End If

                        Dim Tipo1 As Integer = New Business.EstagioProbatorioBusiness().VerificaTipo1(web.Codigo, fimPeriodo, inicioPeriodo)
                        ' Each VerificaTipo1 count costs 30 points and each VerificaTipo2 count
                        ' costs 70.
                        web.ADVERTENCIAS = Tipo1 * 30

                        Dim Tipo2 As Integer = New Business.EstagioProbatorioBusiness().VerificaTipo2(web.Codigo, fimPeriodo, inicioPeriodo)

                        web.SUSPENSOES = Tipo2 * 70

                        ' One of each gives 100 − 30 − 70 = 0, and three from VerificaTipo1 gives
                        ' 10. The result has no lower bound, so two from VerificaTipo2 gives −40.
                        web.DISCIPLINA = 100 - web.ADVERTENCIAS - web.SUSPENSOES
                        griddados.Add(web)
                    End If
                Catch ex As Exception
                End Try

            End If

            ' Models 2 and 5 keep only employees at exactly 36 months. Anyone else is skipped by
            ' the Continue For in the Else branch.
            If modeloComboBox.SelectedIndex = 2 Or modeloComboBox.SelectedIndex = 5 Then
                Try

                    Dim dataf As String = "01/" & Fmes & "/" & [Shared].Ano
                    Dim Quantidade1 As Long = DateDiff("M", web.DataAdmissao.Value, dataf)

                    If Quantidade1 = 36 Then

                        If web.EstagioPensaoJudicial = "S" Then
                            Continue For
                        End If

                        '-- pegar todos os funcionários. quando chegar a data de admissão e com 36 meses gerar, a data final será escrita no relatório

                        'encontrar a Descrição RHControle, a Unidade, Cidade, Estado do funcionario
                        Dim rhcontrole As String = New Business.RHControleBusiness().VerificaRHControle(web.RhControle)

                        If rhcontrole Is Nothing Then
                            web.DescricaoRHControle = "Não Encontrado"
                        Else
                            web.DescricaoRHControle = rhcontrole
                        End If

                        Dim localtrab As String = New Business.LocalTrabalhoBusiness().VerificaLocaltrabalho(web.LocalTrabalho)

                        If localtrab Is Nothing Then
                            web.LocalTrabalhoDescricao = "Não Encontrado"
                        Else
                            web.LocalTrabalhoDescricao = localtrab
                        End If

                        Dim Tipo As Integer = 0
                        ' When VerificaTipo returns 0, the employee is still added at the end, but
                        ' with none of the concept fields set.
                        Tipo = New Business.EstagioProbatorioBusiness().VerificaTipo(web.Codigo)
                        If Tipo > 0 Then

                            Dim crescVant As List(Of Business.EstagioProbatorio) = New Business.EstagioProbatorioBusiness().VerificaConceito(web.Codigo)
                            For Each found As Business.EstagioProbatorio In crescVant
                                Dim cInsat As String = ""
                                Dim cExc As String = ""
                                Dim cBom As String = ""
                                Dim cReg As String = ""
                                ' The concept letter marks exactly one of the four columns with
                                ' "X". Any other letter leaves all four blank for that row.
                                If found.Conceito = "E" Then
                                    cExc = "X"
                                ElseIf found.Conceito = "B" Then
                                    cBom = "X"
                                ElseIf found.Conceito = "R" Then
                                    cReg = "X"
                                ElseIf found.Conceito = "I" Then
                                    cInsat = "X"
                                End If
                                ' Seq chooses which of the six report slots gets the counts and
                                ' marks. A Seq outside 1–6 is ignored, and a repeated Seq
                                ' overwrites the earlier slot.
                                If found.Seq = 1 Then
                                    web.QtdExc1 = found.QtdExc
                                    web.QtdBom1 = found.QtdBom
                                    web.QtdReg1 = found.QtdReg
                                    web.QtdIns1 = found.QtdIns
                                    web.CExc1 = cExc
                                    web.CBom1 = cBom
                                    web.CReg1 = cReg
                                    web.CIns1 = cInsat
                                ElseIf found.Seq = 2 Then
                                    web.QtdExc2 = found.QtdExc
                                    web.QtdBom2 = found.QtdBom
                                    web.QtdReg2 = found.QtdReg
                                    web.QtdIns2 = found.QtdIns
                                    web.CExc2 = cExc
                                    web.CBom2 = cBom
                                    web.CReg2 = cReg
                                    web.CIns2 = cInsat
                                ElseIf found.Seq = 3 Then
                                    web.QtdExc3 = found.QtdExc
                                    web.QtdBom3 = found.QtdBom
                                    web.QtdReg3 = found.QtdReg
                                    web.QtdIns3 = found.QtdIns
                                    web.CExc3 = cExc
                                    web.CBom3 = cBom
                                    web.CReg3 = cReg
                                    web.CIns3 = cInsat
                                ElseIf found.Seq = 4 Then
                                    web.QtdExc4 = found.QtdExc
                                    web.QtdBom4 = found.QtdBom
                                    web.QtdReg4 = found.QtdReg
                                    web.QtdIns4 = found.QtdIns
                                    web.CExc4 = cExc
                                    web.CBom4 = cBom
                                    web.CReg4 = cReg
                                    web.CIns4 = cInsat
                                ElseIf found.Seq = 5 Then
                                    web.QtdExc5 = found.QtdExc
                                    web.QtdBom5 = found.QtdBom
                                    web.QtdReg5 = found.QtdReg
                                    web.QtdIns5 = found.QtdIns
                                    web.CExc5 = cExc
                                    web.CBom5 = cBom
                                    web.CReg5 = cReg
                                    web.CIns5 = cInsat
                                ElseIf found.Seq = 6 Then
                                    web.QtdExc6 = found.QtdExc
                                    web.QtdBom6 = found.QtdBom
                                    web.QtdReg6 = found.QtdReg
                                    web.QtdIns6 = found.QtdIns
                                    web.CExc6 = cExc
                                    web.CBom6 = cBom
                                    web.CReg6 = cReg
                                    web.CIns6 = cInsat
                                End If
                            Next


                        End If
                    Else
                        Continue For

                    End If
                    ' Reached only at 36 months, whether or not concepts were found.
                    griddados.Add(web)
                Catch ex As Exception
                End Try

            End If

        Next

        ' Models 0, 1, 2 and 5 share one template and the data source name "ComprovanteDeEntrega".
        ' Model 3 and model 4 each have their own template. Any other index shows no report.
        If modeloComboBox.SelectedIndex = 0 Or modeloComboBox.SelectedIndex = 1 Or modeloComboBox.SelectedIndex = 2 Or modeloComboBox.SelectedIndex = 5 Then
            RelatorioProgressBar.EditValue = 0
            'criando o Relatorio
            Dim report As New StiReport
            ' The company record is registered alongside the rows, so the template can print it.
            Dim Firma As Firma = New Business.FirmaBusiness().GetFirma

            'Carregando o Relatorio
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ComprovanteDeEntrega.mrt")
            ' Clearing the databases saved in the template leaves only the data registered below
            ' as the report's sources.
            report.Dictionary.Databases.Clear()

            'Variáveis
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            'Adicionando os DataSouces
            report.RegData("Firma", Firma)
            ' The name passed to RegData has to match the data source name in the loaded template.
            ' The list is the griddados built above, possibly empty.
            report.RegData("ComprovanteDeEntrega", griddados)

            'Compilando e visualizando
            report.Compile()
            ' Compile must run before Show so the template's expressions run against the
            ' registered data.
            report.Show()

        ElseIf modeloComboBox.SelectedIndex = 3 Then
            ' Same sequence as above with the Modelo4 template. Here the rows are registered as
            ' "EntregaModelo4".
            RelatorioProgressBar.EditValue = 0
            'criando o Relatorio
            Dim report As New StiReport
            Dim Firma As Firma = New Business.FirmaBusiness().GetFirma

            'Carregando o Relatorio
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ComprovanteDeEntregaModelo4.mrt")
            report.Dictionary.Databases.Clear()

            'Variáveis
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            'Adicionando os DataSouces
            report.RegData("Firma", Firma)
            ' The rows from the 0/3 block carry the course, week and discipline scores this
            ' template reads.
            report.RegData("EntregaModelo4", griddados)

            'Compilando e visualizando
            report.Compile()
            report.Show()
        ElseIf modeloComboBox.SelectedIndex = 4 Then
            ' Model 4 takes its rows from the same 1/4 block as model 1 but uses the Modelo5
            ' template.
            RelatorioProgressBar.EditValue = 0
            'criando o Relatorio
            Dim report As New StiReport
            Dim Firma As Firma = New Business.FirmaBusiness().GetFirma

            'Carregando o Relatorio
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ComprovanteDeEntregaModelo5.mrt")
            report.Dictionary.Databases.Clear()

            'Variáveis
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            'Adicionando os DataSouces
            report.RegData("Firma", Firma)
            ' The data source name here is "EntregaModelo5", matching the Modelo5 template.
            report.RegData("EntregaModelo5", griddados)

            'Compilando e visualizando
            report.Compile()
            report.Show()

        End If

    End Sub

End Class
