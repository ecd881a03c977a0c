' Validates the probationary-stage filter fields, turns them into a SQL condition fragment and
' loads the matching employees through FuncionarioBusiness. Each employee is then checked against
' the model chosen in modeloComboBox. Indexes 0 and 3 are the yearly performance model, 1 and 4
' the six-month partial model, and 2 and 5 the 36-month final model. Employees that pass are
' enriched with lookups and scores and collected in lista. lista is then handed to a Stimulsoft
' template. The form fields SQL and Fmes are rewritten on every click, and the later steps read
' them.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Business
Imports Stimulsoft.Report
Imports Stimulsoft.Report.StiRecipientObject
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Print
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Stimulsoft.Report.Engine

Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each validation failure shows a message, focuses the offending field and exits before any
    ''' query runs. The nested Else chain means the filter and report code below only runs once
    ''' every check has passed. The model index is read three times: to pick the eligibility rule,
    ''' again inside the per-employee loop, and finally to pick the template and the way it is
    ''' rendered.
    ''' </summary>
    Private Sub imprimirAvaliacaoButton_Click(sender As System.Object, e As System.EventArgs) Handles imprimirAvaliacaoButton.Click

        ' Cleared first so that conditions built on an earlier click never carry over into this
        ' query.
        SQL = ""

        'Valida Se Escolheu um Modelo para Visualizar
        If modeloComboBox.SelectedIndex = -1 Then
            ' SelectedIndex -1 means no model is selected, so no template could be chosen.
            MsgBox("Por favor. Selecione um modelo para imprimir.", MsgBoxStyle.Information)
            modeloComboBox.Focus()
            Exit Sub
        Else
            If mesTextBox.Text = "" Then
                MsgBox("Informe um mês de Admissão para consultar.", MsgBoxStyle.Information)
                mesTextBox.Focus()
                Exit Sub
            Else
                ' Together with the check below, this requires either both ends of the employee
                ' range or neither; a single end is rejected.
                If codigoFuncionarioInicialTextBox.Text = "" And codigoFuncionarioFinalTextBox.Text <> "" Then
                    MsgBox("Escolha um intervalo de funcionários.", MsgBoxStyle.Information)
                    codigoFuncionarioInicialTextBox.Focus()
                    Exit Sub
                Else
                    If codigoFuncionarioFinalTextBox.Text = "" And codigoFuncionarioInicialTextBox.Text <> "" Then
                        MsgBox("Escolha um intervalo de funcionários.", MsgBoxStyle.Information)
                        codigoFuncionarioFinalTextBox.Focus()
                        Exit Sub
                    Else
                        ' Val turns an empty box into 0, so two empty boxes give 0 < 0 and pass.
                        ' An initial of 10 with a final of 5 stops here.
                        If Val(codigoFuncionarioFinalTextBox.Text) < Val(codigoFuncionarioInicialTextBox.Text) Then
                            MsgBox("Intervalo Inválido. Funcionario final não pode ser menor que funcionário inicial.", MsgBoxStyle.Information)
                            codigoFuncionarioFinalTextBox.Focus()
                            Exit Sub
                        Else

                            ' Only the initial box is tested, because the checks above guarantee
                            ' the final box is filled whenever the initial one is. Val keeps only
                            ' the numeric prefix of each box, so the fragment carries plain
                            ' numbers.
                            If codigoFuncionarioInicialTextBox.Text <> "" Then
                                SQL = "and A7.Chapa >= " & Val(codigoFuncionarioInicialTextBox.Text) & " and A7.Chapa <= " & Val(codigoFuncionarioFinalTextBox.Text) & ""
                            End If

                            ' Drops a leading zero so that "05" becomes "5". The Mid result is
                            ' compared to 0 numerically, so "00" becomes "0".
                            If Len(mesTextBox.Text) = 2 And Mid(mesTextBox.Text, 1, 1) = 0 Then
                                mesTextBox.Text = Mid(mesTextBox.Text, 2, 1)
                            End If

                            ' Fmes takes the larger of the typed month and Mes. For example, a
                            ' typed 3 with Mes = 7 gives Fmes "7", and a typed 9 gives "9". Fmes
                            ' is used below to build every reference date.
                            If CDbl(mesTextBox.Text) > Mes Then
                                Fmes = mesTextBox.Text
                            Else
                                Fmes = CStr(Mes)
                            End If
                            'SE O CODIGO DO VINCULO FOR INFORMADO 
                            If codigoVinculoTextBox.Text <> "" Then
                                ' Every fragment starts with "and". The empty check only decides
                                ' whether a separating space is needed before it; the conditions
                                ' themselves are the same either way.
                                If SQL = "" Then
                                    SQL = "and A7.VincRais = " & Val(codigoVinculoTextBox.Text) & ""
                                Else
                                    SQL = SQL & " and A7.VincRais = " & Val(codigoVinculoTextBox.Text) & ""
                                End If
                            End If

                            'SE O CODIGO DO RH CONTROLE FOR INFORMADO 
                            If codigoRHControleTextBox.Text <> "" Then
                                If SQL = "" Then
                                    SQL = "and R.RHControle = " & Val(codigoRHControleTextBox.Text) & ""
                                Else
                                    SQL = SQL & " and R.RhControle = " & Val(codigoRHControleTextBox.Text) & ""
                                End If
                            End If

                            'SE O CODIGO DO LOCAL DE TRABALHO FOR INFORMADO 
                            If codigoLocalTrabalhoTextBox.Text <> "" Then
                                If SQL = "" Then
                                    SQL = "and L.LocalTrabalho = " & Val(codigoLocalTrabalhoTextBox.Text) & ""
                                Else
                                    SQL = SQL & " and L.LocalTrabalho = " & Val(codigoLocalTrabalhoTextBox.Text) & ""
                                End If
                            End If

                            ' This instance is only the first argument to FormularioModRelaçãoMod.
                            ' The For Each below reuses the same variable for each returned row.
                            Dim obj As New FuncionarioEstagioProbatorio
                            Dim lista As New List(Of FuncionarioEstagioProbatorio)

                            ' Returns the candidate employees for the SQL fragment; all
                            ' model-specific filtering happens afterwards in memory.
                            Dim rel = New FuncionarioBusiness().FormularioModRelaçãoMod(obj, SQL)

                            'VERIFICO SE TEM FUNCIONARIO PARA O FILTRO INFORMADO
                            If rel.Count = 0 Then
                                MsgBox("O funcionário Não possui relatório para impressão!", MsgBoxStyle.Information)
                                Exit Sub
                            End If

                            ' Each pass may add obj to lista at most once, since each model index
                            ' belongs to exactly one of the three branches below.
                            For Each obj In rel

                                'VERIFICO A DATA ADMISSÃO E GRAVO NO OBJETO
                                Dim data = New FuncionarioBusiness().VerificaDtaAdmissaoEstagioProbatorio(obj.Codigo)
                                ' With no admission date, DataAdmissao stays Nothing. Every branch
                                ' below then reads DataAdmissao.Value, which throws; the exception
                                ' is swallowed by the branch's Catch, so the employee is never
                                ' added.
                                If data Is Nothing Then
                                    obj.DataAdmissao = Nothing
                                Else
                                    obj.DataAdmissao = CDate(data)
                                End If

                                'SE FOR RELATORIO DE 6 MESES
                                If modeloComboBox.SelectedIndex = 1 Or modeloComboBox.SelectedIndex = 4 Then
                                    ' Any exception in this branch, such as a missing admission
                                    ' date or an unreadable Datamodelo, ends it for this employee
                                    ' without a message, and the employee is not added.
                                    Try

                                        'OBTENDO MESES
                                        Dim Datamodelo = "01/" & Fmes & "/" & Ano
                                        ' DateDiff counts month boundaries between the two dates
                                        ' and ignores the day. Admission on 15/03/2020 against
                                        ' Datamodelo "01/09/2020" gives 6. The string is converted
                                        ' to a date under the current culture.
                                        Dim meses = DateDiff("M", obj.DataAdmissao.Value, Datamodelo)

                                        'PUXO OS FUNCIONARIOS QUE COMPLETARAM EXACTAMENTE 6,12,18,24,30 e 35 MESES
                                        If meses = 6 Or meses = 12 Or meses = 18 Or meses = 24 Or meses = 30 Or meses = 35 Then

                                            'VERIFICO SE ESTA DE PENSÃO JUDICIAL
                                            If obj.EstagioPensaoJudicial = "S" Then
                                            Else

                                                'VERIFICO O PROVIMENTO 
                                                If obj.ProvimentoFuncao = 1 Then
                                                    ' Provimento 1 still adds the employee; it only sets
                                                    ' the note the template prints.
                                                    obj.DescricaoComissao = "Funcionário não será avaliado. Cargo Em Comissão."
                                                Else
                                                    obj.DescricaoComissao = ""
                                                End If

                                                'VERIFICO O NOME DO RH 
                                                Dim r1 = New RHControleBusiness().VerificaRHControle(obj.RhControle)
                                                ' A lookup returning Nothing is shown as "Não
                                                ' Encontrado" rather than left empty. The same
                                                ' fallback is used for the RH and local descriptions
                                                ' in all three models.
                                                If r1 Is Nothing Then
                                                    obj.DescricaoRHControle = "Não Encontrado"
                                                Else
                                                    obj.DescricaoRHControle = r1
                                                End If

                                                'VERIFICO O NOME DO LOCAL 
                                                Dim lt1 = New LocalTrabalhoBusiness().VerificaLocaltrabalho(obj.LocalTrabalho)
                                                If lt1 Is Nothing Then
                                                    obj.LocalTrabalhoDescricao = "Não Encontrado"
                                                Else
                                                    obj.LocalTrabalhoDescricao = lt1
                                                End If

                                                'VERIFICO SE E A SEXTA AVALIAÇÃO
                                                If DateDiff("M", obj.DataAdmissao.Value, Datamodelo) = 35 Then
                                                    ' Month 35, rather than 36, marks the sixth
                                                    ' evaluation.
                                                    obj.Numero = "6"
                                                Else
                                                    ' The other eligible counts divide evenly by 6, and
                                                    ' the first character of the quotient is kept. For
                                                    ' example, 6 gives "1", 12 gives "2", 18 gives "3",
                                                    ' 24 gives "4" and 30 gives "5".
                                                    obj.Numero = Mid(DateDiff("M", obj.DataAdmissao.Value, Datamodelo) / 6, 1, 1)
                                                End If

                                                'ADICIONO O FUNCIONARIO PARA IMPRRSSÃO
                                                lista.Add(obj)
                                            End If
                                        End If


                                    Catch ex As Exception
                                    End Try

                                End If

                                'SE FOR RELATORIO DE DESEMPENHO
                                If modeloComboBox.SelectedIndex = 0 Or modeloComboBox.SelectedIndex = 3 Then
                                    ' An employee qualifies when more than three calendar years
                                    ' separate Ano from the admission year and the admission month
                                    ' equals Fmes. Only the year numbers are subtracted. With Ano
                                    ' 2024, admission in 05/2020 gives anos = 4, and Fmes "5"
                                    ' qualifies. The same admission in 05/2021 gives 3 and is
                                    ' skipped.
                                    Try
                                        'VERIFICO OS ANOS
                                        Dim anos = Ano - Year(obj.DataAdmissao.Value)

                                        'SE ELE TEM MAIS DE TRÊS ANOS ELE TERMINARA SUA AVALIAÇÃO DE QUINZE PONTOS
                                        If anos > 3 And Month(obj.DataAdmissao.Value) = CDbl(Fmes) Then


                                            'VERIFICO SE ESTA DE PENSÃO JUDICIAL
                                            If obj.EstagioPensaoJudicial = "S" Then
                                                ' Jumping to label a bypasses lista.Add, so pension
                                                ' cases are left out of this model.
                                                GoTo a
                                            Else
                                                'verificar se o funcionário é estagiario ignorar caso a verdade
                                                If Business.[Shared].Empresa = 39 Then
                                                    ' For Empresa 39 only, these four function codes are
                                                    ' skipped the same way as pension cases.
                                                    If obj.CodigoFuncao = 1083 Or obj.CodigoFuncao = 1081 Or obj.CodigoFuncao = 1082 Or obj.CodigoFuncao = 1084 Then
                                                        GoTo a
                                                    End If
                                                End If

                                                'VERIFICO O NOME DO RH 
                                                Dim r1 = New RHControleBusiness().VerificaRHControle(obj.RhControle)
                                                If r1 Is Nothing Then
                                                    obj.DescricaoRHControle = "Não Encontrado"
                                                Else
                                                    obj.DescricaoRHControle = r1
                                                End If

                                                'VERIFICO O NOME DO LOCAL 
                                                Dim lt1 = New LocalTrabalhoBusiness().VerificaLocaltrabalho(obj.LocalTrabalho)
                                                If lt1 Is Nothing Then
                                                    obj.LocalTrabalhoDescricao = "Não Encontrado"
                                                Else
                                                    obj.LocalTrabalhoDescricao = lt1
                                                End If

                                                'IDENTIFICO SE O MES DE ENTRADA E IGUAL COM ENVIADO PARA PEGAR VALOR
                                                Dim dataHora = Now.ToString("yyyy/MM/dd HH:mm:ss")
                                                ' The day count and the year in dia both come
                                                ' from the clock.
                                                Dim diasNoMes = DateTime.DaysInMonth(Year(CDate(dataHora)), Fmes)

                                                ' dia is the last day of month Fmes in the year read
                                                ' from the clock, for example "31/5/2024" for Fmes
                                                ' "5" in 2024. It closes the twelve-month evaluation
                                                ' window.
                                                Dim dia = diasNoMes & "/" & Fmes & "/" & Year(CDate(dataHora))

                                                ' Uses Fmes. DateSerial rolls a month of 13 into
                                                ' January of the next year.
                                                Dim dtf = Month(DateSerial(Year(CDate(dataHora)) - 1, CDbl(Fmes) + 1, 1))
                                                ' dti is the first day of the month after Fmes. For
                                                ' Fmes "5" in 2024 that gives "01/6/2023", so the
                                                ' window runs from 2023-06-01 to 2024-05-31. For
                                                ' Fmes "12" it gives "01/1/2024", so the window is
                                                ' the whole of 2024.
                                                Dim dti = "01/" & dtf & "/" & Year(DateSerial(Year(CDate(dataHora)) - 1, CDbl(Fmes) + 1, 1))

                                                ' CDate reads dia and dti day first under the
                                                ' current culture. Both are then passed on as
                                                ' ISO 8601 text, read the same under any date
                                                ' format.
                                                Dim fimPeriodo = CDate(dia).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                                                Dim inicioPeriodo = CDate(dti).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)


                                                ' All four period queries below take the end date
                                                ' before the start date.
                                                Dim horasc = New EstagioProbatorioBusiness().VerificaHoras(obj.Codigo, fimPeriodo, inicioPeriodo)

                                                ' These totals are built with +=, so they are zeroed
                                                ' first, whatever the query already loaded into obj.
                                                obj.PONTOSCURSOS = 0
                                                obj.ADVERTENCIAS = 0
                                                obj.SUSPENSOES = 0

                                                ' Each row scores by hour band: 8–15 gives 25, 16–31
                                                ' gives 50, 32–47 gives 75, and 48 or more gives
                                                ' 100. Below 8 hours scores nothing. Rows of 10 and
                                                ' 20 hours give 75; adding a row of 40 hours gives
                                                ' 150, which is capped at 100 below.
                                                For Each hr In horasc
                                                    'para cada hora um da tabela vamos calcular
                                                    If hr.horas >= 8 And hr.horas <= 15 Then
                                                        obj.PONTOSCURSOS += 25
                                                    ElseIf hr.horas >= 16 And hr.horas <= 31 Then
                                                        obj.PONTOSCURSOS += 50
                                                    ElseIf hr.horas >= 32 And hr.horas <= 47 Then
                                                        obj.PONTOSCURSOS += 75
                                                    ElseIf hr.horas >= 48 Then
                                                        obj.PONTOSCURSOS += 100
                                                    End If
                                                Next

                                                obj.PONTOSSEMANA = 0
                                                obj.horasatual = 0
                                                ' Each returned row has an hour count and a weight
                                                ' per hour. horasatual keeps the raw hour total,
                                                ' with no cap.
                                                Dim horasPontos = New EstagioProbatorioBusiness().VerificaHorasPontos(obj.Codigo, fimPeriodo, inicioPeriodo)


                                                For Each pm In horasPontos
                                                    ' For example, 10 hours at weight 5 plus 20 hours at
                                                    ' weight 2 gives 90 points and 30 hours in
                                                    ' horasatual.
                                                    obj.PONTOSSEMANA += pm.horas * pm.pontos '5/2/4/1
                                                    obj.horasatual += pm.horas
                                                Next

                                                ' The caps are applied only after both loops, so the
                                                ' sums may exceed 100 while they are accumulating.
                                                If obj.PONTOSCURSOS > 100 Then
                                                    obj.PONTOSCURSOS = 100
                                                End If

                                                If obj.PONTOSSEMANA > 100 Then
                                                    obj.PONTOSSEMANA = 100
                                                End If

                                                'VERIFICO AS ADVERTENCIAS
                                                Dim adv = New EstagioProbatorioBusiness().VerificaTipo1(obj.Codigo, fimPeriodo, inicioPeriodo)
                                                ' Each warning counts 30 points and each suspension
                                                ' 70; both totals are kept in obj for the template.
                                                obj.ADVERTENCIAS = adv * 30


                                                'VERIFICO AS SUSPENSOES
                                                Dim susp = New EstagioProbatorioBusiness().VerificaTipo2(obj.Codigo, fimPeriodo, inicioPeriodo)
                                                obj.SUSPENSOES = susp * 70

                                                ' The score starts at 100 and loses the two
                                                ' deductions. One warning gives 70, one warning plus
                                                ' one suspension gives 0, and two warnings plus one
                                                ' suspension give -30.
                                                obj.DISCIPLINA = 100 - obj.ADVERTENCIAS - obj.SUSPENSOES


                                            End If
                                        Else
                                            ' Employees that fail the year or month test skip to
                                            ' label a and are not added.
                                            GoTo a
                                        End If
                                        ' Reached only when the employee passed the year and month
                                        ' test and none of the GoTo a exits above was taken.
                                        lista.Add(obj)
a:
                                    Catch ex As Exception
                                    End Try

                                End If
                                'SE FOR RELATORIO DE AVALIAÇÃO FINAL
                                If modeloComboBox.SelectedIndex = 2 Or modeloComboBox.SelectedIndex = 5 Then
                                    ' As in the other branches, any exception here, such as a
                                    ' missing admission date, silently leaves the employee out.
                                    Try
                                        'OBSERVO SE COMPLETOU EXACTAMENTE 36 MESES
                                        Dim Datamodelo = "01/" & Fmes & "/" & Ano
                                        ' Exactly 36 counted months are required. Admission
                                        ' anywhere in 09/2021 against "01/09/2024" qualifies,
                                        ' because the day is ignored.
                                        Dim meses = DateDiff("M", obj.DataAdmissao.Value, Datamodelo)

                                        If meses = 36 Then
                                            'VERIFICO SE ESTA DE PENSÃO JUDICIAL
                                            If obj.EstagioPensaoJudicial = "S" Then
                                                ' Pension cases jump past lista.Add and are not
                                                ' printed.
                                                GoTo b
                                            End If

                                            'VERIFICO O NOME DO RH 
                                            Dim r1 = New RHControleBusiness().VerificaRHControle(obj.RhControle)
                                            If r1 Is Nothing Then
                                                obj.DescricaoRHControle = "Não Encontrado"
                                            Else
                                                obj.DescricaoRHControle = r1
                                            End If

                                            'VERIFICO O NOME DO LOCAL 
                                            Dim lt1 = New LocalTrabalhoBusiness().VerificaLocaltrabalho(obj.LocalTrabalho)
                                            If lt1 Is Nothing Then
                                                obj.LocalTrabalhoDescricao = "Não Encontrado"
                                            Else
                                                obj.LocalTrabalhoDescricao = lt1
                                            End If

                                            'VERIFICO SE E REENQUADRAR OU PRORROGAR
                                            Dim x = New EstagioProbatorioBusiness().VerificaTipo(obj.Codigo)
                                            ' When VerificaTipo returns 0 or less, the employee is
                                            ' still added, with its concept fields left as the
                                            ' query loaded them.
                                            If x > 0 Then
                                                'procuro a tabela de conceitos 
                                                Dim conceitos = New EstagioProbatorioBusiness().VerificaConceito(obj.Codigo)
                                                For Each conc In conceitos
                                                    ' The four marks are reset for each row, so exactly
                                                    ' one is "X" for the letters E, B, R and I, and none
                                                    ' for any other letter.
                                                    Dim i = ""
                                                    Dim exc = ""
                                                    Dim b = ""
                                                    Dim r = ""

                                                    'VERIFICO O CONCEITO
                                                    If conc.Conceito = "E" Then
                                                        exc = "X"
                                                    ElseIf conc.Conceito = "B" Then
                                                        b = "X"
                                                    ElseIf conc.Conceito = "R" Then
                                                        r = "X"
                                                    ElseIf conc.Conceito = "I" Then
                                                        i = "X"
                                                    End If
                                                    ' Seq picks which of the six evaluation slots
                                                    ' receives this row's counts and marks. A Seq
                                                    ' outside 1–6 is ignored, and a repeated Seq
                                                    ' overwrites the earlier row.
                                                    If conc.Seq = 1 Then
                                                        obj.QtdExc1 = conc.QtdExc
                                                        obj.QtdBom1 = conc.QtdBom
                                                        obj.QtdReg1 = conc.QtdReg
                                                        obj.QtdIns1 = conc.QtdIns

                                                        obj.CExc1 = exc
                                                        obj.CBom1 = b
                                                        obj.CReg1 = r
                                                        obj.CIns1 = i

                                                    ElseIf conc.Seq = 2 Then
                                                        obj.QtdExc2 = conc.QtdExc
                                                        obj.QtdBom2 = conc.QtdBom
                                                        obj.QtdReg2 = conc.QtdReg
                                                        obj.QtdIns2 = conc.QtdIns

                                                        obj.CExc2 = exc
                                                        obj.CBom2 = b
                                                        obj.CReg2 = r
                                                        obj.CIns2 = i

                                                    ElseIf conc.Seq = 3 Then
                                                        obj.QtdExc3 = conc.QtdExc
                                                        obj.QtdBom3 = conc.QtdBom
                                                        obj.QtdReg3 = conc.QtdReg
                                                        obj.QtdIns3 = conc.QtdIns

                                                        obj.CExc3 = exc
                                                        obj.CBom3 = b
                                                        obj.CReg3 = r
                                                        obj.CIns3 = i

                                                    ElseIf conc.Seq = 4 Then
                                                        obj.QtdExc4 = conc.QtdExc
                                                        obj.QtdBom4 = conc.QtdBom
                                                        obj.QtdReg4 = conc.QtdReg
                                                        obj.QtdIns4 = conc.QtdIns

                                                        obj.CExc4 = exc
                                                        obj.CBom4 = b
                                                        obj.CReg4 = r
                                                        obj.CIns4 = i

                                                    ElseIf conc.Seq = 5 Then
                                                        obj.QtdExc5 = conc.QtdExc
                                                        obj.QtdBom5 = conc.QtdBom
                                                        obj.QtdReg5 = conc.QtdReg
                                                        obj.QtdIns5 = conc.QtdIns

                                                        obj.CExc5 = exc
                                                        obj.CBom5 = b
                                                        obj.CReg5 = r
                                                        obj.CIns5 = i

                                                    ElseIf conc.Seq = 6 Then
                                                        obj.QtdExc6 = conc.QtdExc
                                                        obj.QtdBom6 = conc.QtdBom
                                                        obj.QtdReg6 = conc.QtdReg
                                                        obj.QtdIns6 = conc.QtdIns

                                                        obj.CExc6 = exc
                                                        obj.CBom6 = b
                                                        obj.CReg6 = r
                                                        obj.CIns6 = i
                                                    End If
                                                Next
                                            End If
                                        Else
                                            ' Employees that did not reach exactly 36 months skip
                                            ' to label b and are not added.
                                            GoTo b
                                        End If


                                        ' Reached for 36-month employees that are not pension
                                        ' cases, with or without concepts filled.
                                        lista.Add(obj)
b:
                                    Catch ex As Exception
                                    End Try
                                End If

                            Next

                            'MOSTRANDO O RELATORIO COM STIMULSOFT
                            If modeloComboBox.SelectedIndex = 0 Then
                                ' Model 0 renders one report per employee and merges all their
                                ' pages into this empty container report, which is the one shown.
                                Dim report As New StiReport
                                ' These flags make the container act as already rendered. Show
                                ' then displays RenderedPages as they are, without compiling or
                                ' rendering a template of its own.
                                report.NeedsCompiling = False
                                report.IsRendered = True
                                report.RenderedPages.Clear()
                                RelatorioProgressBar.EditValue = 0
                                ' The bar counts employees, one step after each partial report is
                                ' merged.
                                RelatorioProgressBar.Properties.Maximum = lista.Count
                                ' Lets the form repaint the progress bar while this loop runs on
                                ' the UI thread.
                                Application.DoEvents()

                                For Each item As FuncionarioEstagioProbatorio In lista
                                    Dim reportParcial As New StiReport
                                    ' The company data is fetched again for every employee and
                                    ' registered under "Firma" in each partial report.
                                    Dim Firma = New FirmaBusiness().GetFirma

                                    reportParcial.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod01Desempenho.mrt")
                                    ' Removes the connections stored in the template, so the
                                    ' report reads only the objects passed to RegData.
                                    reportParcial.Dictionary.Databases.Clear()
                                    reportParcial.Dictionary.Variables("usuario").Value = Usuario
                                    reportParcial.RegData("Firma", Firma)
                                    reportParcial.RegData("Mod01Desempenho", item)
                                    ' Renders this one employee without Stimulsoft's own progress
                                    ' window; the form's bar reports progress instead.
                                    reportParcial.Render(False)

                                    For Each page As StiPage In reportParcial.CompiledReport.RenderedPages
                                        ' Each page is re-parented to the container, and NewGuid
                                        ' gives the copy a new identity before it is added.
                                        page.Report = report
                                        page.NewGuid()
                                        report.RenderedPages.Add(page)
                                    Next

                                    RelatorioProgressBar.EditValue += 1
                                    Application.DoEvents()
                                Next

                                ' Shows the merged pages of every employee as one preview.
                                report.Show()

                            ElseIf modeloComboBox.SelectedIndex = 1 Then
                                ' Same per-employee merge as model 0, using the partial six-month
                                ' template and the data name Mod02Parcial.
                                Dim report As New StiReport
                                report.NeedsCompiling = False
                                report.IsRendered = True
                                report.RenderedPages.Clear()
                                RelatorioProgressBar.EditValue = 0
                                RelatorioProgressBar.Properties.Maximum = lista.Count
                                Application.DoEvents()

                                For Each item As FuncionarioEstagioProbatorio In lista
                                    Dim reportParcial As New StiReport
                                    Dim Firma = New FirmaBusiness().GetFirma

                                    reportParcial.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod02ParcialProbatorio.mrt")
                                    reportParcial.Dictionary.Databases.Clear()
                                    reportParcial.Dictionary.Variables("usuario").Value = Usuario
                                    reportParcial.RegData("Firma", Firma)
                                    reportParcial.RegData("Mod02Parcial", item)
                                    reportParcial.Render(False)

                                    For Each page As StiPage In reportParcial.CompiledReport.RenderedPages
                                        page.Report = report
                                        page.NewGuid()
                                        report.RenderedPages.Add(page)
                                    Next

                                    RelatorioProgressBar.EditValue += 1
                                    Application.DoEvents()
                                Next
                                report.Show()
                            ElseIf modeloComboBox.SelectedIndex = 2 Then
                                ' Models 2, 3 and 5 reset the bar but never advance it, since the
                                ' whole of lista is registered at once.
                                RelatorioProgressBar.EditValue = 0

                                Dim reportFinal As New StiReport
                                Dim Firma = New FirmaBusiness().GetFirma

                                reportFinal.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod03FinalProbatorio.mrt")
                                reportFinal.Dictionary.Databases.Clear()
                                reportFinal.Dictionary.Variables("usuario").Value = Usuario
                                reportFinal.RegData("Firma", Firma)
                                reportFinal.RegData("Mod03Final", lista)
                                ' Compile builds the template's code; Show then renders and
                                ' previews all employees in a single report.
                                reportFinal.Compile()
                                reportFinal.Show()
                            ElseIf modeloComboBox.SelectedIndex = 3 Then
                                ' Same single-report pattern, with the performance conference
                                ' template and data name Mod04Conferencia.
                                RelatorioProgressBar.EditValue = 0

                                Dim reportFinal As New StiReport
                                Dim Firma = New FirmaBusiness().GetFirma

                                reportFinal.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod04ConferenciaDesempenho.mrt")
                                reportFinal.Dictionary.Databases.Clear()
                                reportFinal.Dictionary.Variables("usuario").Value = Usuario
                                reportFinal.RegData("Firma", Firma)
                                reportFinal.RegData("Mod04Conferencia", lista)
                                reportFinal.Compile()
                                reportFinal.Show()
                            ElseIf modeloComboBox.SelectedIndex = 4 Then
                                ' Model 4 does not reset the progress bar, so the bar keeps
                                ' whatever value an earlier run left.
                                Dim reportFinal As New StiReport
                                Dim Firma = New FirmaBusiness().GetFirma

                                reportFinal.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod05ConferenciaParcialProbatorio.mrt")
                                reportFinal.Dictionary.Databases.Clear()
                                reportFinal.Dictionary.Variables("usuario").Value = Usuario
                                reportFinal.RegData("Firma", Firma)
                                reportFinal.RegData("Mod05Conferencia", lista)
                                reportFinal.Compile()
                                reportFinal.Show()
                            ElseIf modeloComboBox.SelectedIndex = 5 Then
                                ' Same single-report pattern, with the final conference template
                                ' and data name Mod06Conferencia.
                                RelatorioProgressBar.EditValue = 0

                                Dim reportFinal As New StiReport
                                Dim Firma = New FirmaBusiness().GetFirma

                                reportFinal.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Mod06ConferenciaFinalProbatorio.mrt")
                                reportFinal.Dictionary.Databases.Clear()
                                reportFinal.Dictionary.Variables("usuario").Value = Usuario
                                reportFinal.RegData("Firma", Firma)
                                reportFinal.RegData("Mod06Conferencia", lista)
                                reportFinal.Compile()
                                reportFinal.Show()
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
