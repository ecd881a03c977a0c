' Validates the SISCAA generation form, saves its header record, then checks each selected
' category of workers for the chosen year and either produces that category's file or flags it.
' gerarButton_Click does the work in a fixed order: input checks, then Insert or Update of SisCAA,
' then one block per checkbox. Each block refills a form-level list field with one line per
' worker, marked Invalido or Pendente. It counts the Invalido lines, calls the matching Gera*
' method only when that count is zero, and otherwise shows a failure image and offers a Stimulsoft
' report of the invalid lines. The per-category lists, the SisCAA field and arquivoProgressBar are
' the state shared with the rest of the partial class.
Imports Business
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Partial Public Class SISCAAForm
    Inherits System.Windows.Forms.Form

    ' The check result stored in a SISCAA line's Status column (the values of EnumHelper.Status).
    Private Enum Valores
        ''' <summary>
        ''' A line marked with this value has missing registration data. In each category that
        ''' counts such lines, even one of them stops the Gera* call for that category.
        ''' </summary>
        Invalido = 0
        ''' <summary>
        ''' Marks a line whose checks passed. No member for 1 is declared here, so the checks in
        ''' this file produce only 0 or 2.
        ''' </summary>
        Pendente = 2
    End Enum

    ''' <summary>
    ''' Categories run one after another in the order of the checkboxes below, each guarded by its
    ''' own Checked test, so several files can be produced in one click. A missing-data prompt
    ''' inside a loop ends the whole handler with Exit Sub. Any later category is then skipped, even
    ''' though the header record was already saved.
    ''' </summary>
    Private Sub gerarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarButton.Click
        ' This only tests whether any CheckBox placed directly in GroupBox1 is checked; which one
        ' it finds is not used. FirstOrDefault returns Nothing when none is checked.
        Dim gerar = (From n In GroupBox1.Controls.OfType(Of CheckBox)() Where n.Checked = True).FirstOrDefault
        If gerar Is Nothing Then
            ' The checks below run only after this one passes, so the user is told about one
            ' missing field at a time.
            MsgBox("Favor selecionar um arquivo para Gerar!", MsgBoxStyle.Information)
            concursoPublicoCheckBox01.Focus()
            Exit Sub
        ElseIf nomeResponsavelTextBox.Text = "" Then
            MsgBox("Campo Responsável obrigatorio em branco!", MsgBoxStyle.Information)
            ' Focus goes to the code box, not to the name box that was tested, so the user
            ' corrects the responsible person by code.
            codigoResponsavelTextBox.Focus()
            Exit Sub
        ElseIf nomeEleboradorTextBox.Text = "" Then
            MsgBox("Campo Elaborador obrigatório em branco!", MsgBoxStyle.Information)
            ' As with the responsible person, the test reads the name box but focus goes to the
            ' code box.
            codigoElaboradorTextBox.Focus()
            Exit Sub
        ElseIf caminhoTextBox.Text = "" Then
            MsgBox("Campo Caminho Salvo obrigatório em branco!", MsgBoxStyle.Information)
            ' The path box is required before any category runs, so no generator is reached
            ' without a destination.
            caminhoTextBox.Focus()
            Exit Sub
        End If

        ' The object returned here replaces the form's SisCAA field, and that field is what Insert
        ' or Update receives below.
        SisCAA = AlimentaObjeto()

        ' VerificaCodigo is looked up by SisCAA.ID, and a result of 0 is taken as "no stored
        ' record". For example, a first run for a new ID returns 0 and inserts, while a second
        ' click with the same ID updates the same record instead of adding another.
        Dim codigo As Integer = New SISCAABusiness().VerificaCodigo(SisCAA.ID)
        Dim Retorno As Boolean
        If codigo = 0 Then
            Retorno = New SISCAABusiness().Insert(Me.SisCAA)
        Else
            Retorno = New SISCAABusiness().Update(Me.SisCAA)
        End If

        ' Only the year of the chosen date is used. A date of 15/03/2023 gives Ano = 2023, which
        ' is passed to every category query and written as Exercicio on every line.
        Dim Ano As Integer = anoTextBox.Value.Date.Year
        ' VB names are case-insensitive and For Each reuses an existing variable, so every loop
        ' below, including the one spelled Func, iterates with this same variable.
        Dim func As New Funcionario
        '- CONCURSO PUBLICO
        If concursoPublicoCheckBox01.Checked = True Then
            ' The list is a form field read by GeraConcursoPublico and by the report, so it is
            ' emptied first so that a repeated click does not append to the previous run's lines.
            concursoPublicoSISCAAList.Clear()
            Dim lstConcurso As New List(Of Funcionario)
            ' The list built on the line above is replaced by the query result for the year, so
            ' only this result matters.
            lstConcurso = New SISCAABusiness().ConcursoPublico(Ano)
            If lstConcurso.Count = 0 Then
                ' With no workers found, this category ends with the pendencia image and neither
                ' the generator nor the report runs.
                concursoPublicoCheckBox01.Image = My.Resources.pendencia
            End If
            If lstConcurso.Count > 0 Then
                arquivoProgressBar.EditValue = 0
                ' The bar runs from 0 to the worker count and is advanced once per worker at the
                ' end of the loop body. With 40 workers it ends at 40.
                arquivoProgressBar.Properties.Maximum = lstConcurso.Count
                For Each func In lstConcurso

                    Dim dadosConcurso As New ConcursoPublicoSISCAA
                    ' A result of 0 vacancies for the worker's function stops everything. The
                    ' prompt names the function by code and description, and Exit Sub leaves this
                    ' list half filled and skips every later category.
                    Dim qtd As Object = New FuncaoBusiness().VerificaVagasFuncao(func.Funcao, Ano)
                    If qtd = 0 Then
                        MsgBox("Favor Preencha a quantidade de vagas do Cargo, " & func.CGFUNCAO & "-" & func.FUNCDESCR & "", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' The result is held as Object and its members are read by late binding, so
                    ' the property names below are resolved only at run time.
                    Dim IdConcurso As Object = New TrabalhadorAdmissaoBusiness().VerificaConcurso(func)
                    ' A line is Invalido when the lookup returns Nothing, when its IdConcurso is
                    ' Nothing, or when its ClassificacaoConcurso is Nothing. If the result is
                    ' Nothing, the Not(...) part is already True and OrElse does not go on to read
                    ' ClassificacaoConcurso from it.
                    If Not (IdConcurso IsNot Nothing AndAlso IdConcurso.IdConcurso IsNot Nothing) OrElse IdConcurso.ClassificacaoConcurso Is Nothing Then
                        ' Both branches copy the same fields from func, not from the lookup
                        ' result; only Status and StatusDescricao differ, so a field added to one
                        ' branch must be added to the other.
                        dadosConcurso.Exercicio = Ano
                        dadosConcurso.Numero = func.NumeroProcesso
                        dadosConcurso.Homologado = func.Homologado
                        dadosConcurso.Funcao = func.Funcao
                        dadosConcurso.Descricao = func.FuncaoDescricao
                        dadosConcurso.Vagas = func.Vagas
                        dadosConcurso.DataInicial = func.DataInicio
                        dadosConcurso.DataProrrogado = func.DataProrrogado
                        dadosConcurso.Elaborador = nomeEleboradorTextBox.Text
                        dadosConcurso.Responsavel = nomeResponsavelTextBox.Text
                        dadosConcurso.Codigo = func.Codigo
                        dadosConcurso.ClassificacaoConcurso = func.ClassificacaoConcurso
                        dadosConcurso.Nome = func.Nome
                        dadosConcurso.PIS = func.PIS
                        dadosConcurso.DataAdmissao = func.DataAdmissao
                        dadosConcurso.IdConcurso = func.IdConcurso
                        ' Status holds the numeric value and StatusDescricao holds the EnumHelper
                        ' member name as text ("Invalido"), so the two must stay in step.
                        dadosConcurso.Status = Valores.Invalido
                        dadosConcurso.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        concursoPublicoSISCAAList.Add(dadosConcurso)

                    Else '- SEGUNDO BLOCO
                        ' Same field copy as the invalid branch above, differing only in the
                        ' status pair set at the end.
                        dadosConcurso.Exercicio = Ano
                        dadosConcurso.Numero = func.NumeroProcesso
                        dadosConcurso.Homologado = func.Homologado
                        dadosConcurso.Funcao = func.Funcao
                        dadosConcurso.Descricao = func.FuncaoDescricao
                        dadosConcurso.Vagas = func.Vagas
                        dadosConcurso.DataInicial = func.DataInicio
                        dadosConcurso.DataProrrogado = func.DataProrrogado
                        dadosConcurso.Elaborador = nomeEleboradorTextBox.Text
                        dadosConcurso.Responsavel = nomeResponsavelTextBox.Text
                        dadosConcurso.Codigo = func.Codigo
                        dadosConcurso.ClassificacaoConcurso = func.ClassificacaoConcurso
                        dadosConcurso.Nome = func.Nome
                        dadosConcurso.PIS = func.PIS
                        dadosConcurso.DataAdmissao = func.DataAdmissao
                        dadosConcurso.IdConcurso = func.IdConcurso
                        ' A Pendente line does not block the generator and is left out of the
                        ' report filter.
                        dadosConcurso.Status = Valores.Pendente
                        dadosConcurso.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        concursoPublicoSISCAAList.Add(dadosConcurso)
                    End If

                    ' DoEvents lets the form repaint the progress bar and handle pending window
                    ' messages while the loop keeps the UI thread busy.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1

                Next
                ' NumeroRegistro starts at 0, the default for an Integer local, and is increased
                ' once for each line the query yields. With 10 lines of which 3 are Invalido, it
                ' ends at 3.
                Dim NumeroRegistro As Integer
                Dim contaPendencia = From n In concursoPublicoSISCAAList
                                         Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    NumeroRegistro += 1
                Next

                ' The file for this category is produced only when every line passed. A single
                ' invalid line out of hundreds stops GeraConcursoPublico.
                If NumeroRegistro = 0 Then
                    GeraConcursoPublico()
                End If

                If NumeroRegistro = 0 Then
                    ' The ok image records a successful generation, and cancelarButton records
                    ' that invalid lines were found.
                    concursoPublicoCheckBox01.Image = My.Resources.ok
                ElseIf NumeroRegistro > 0 Then
                    concursoPublicoCheckBox01.Image = My.Resources.cancelarButton
                End If

                If NumeroRegistro > 0 Then
                    ' The count shown is the same one that blocked generation. Answering No closes
                    ' the prompt without a report, and the list stays in the form for the next run
                    ' to clear.
                    If MsgBox("Foram encontrados " & NumeroRegistro & " registros inválidos!" & _
                " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        ' The template is read from this fixed absolute path on the local disk.
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_concursoPublicoSisCAA.mrt")
                        ' Removing the template's own database connections leaves the objects
                        ' registered below as its only data sources.
                        Relatorio.Dictionary.Databases.Clear()
                        ' The template must define a variable named usuario; it receives the
                        ' current user from [Shared].Usuario.
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' Only the Invalido lines are passed under the name "concursoPublico", so
                        ' the report lists exactly the records the user must fix.
                        Relatorio.RegData("concursoPublico", concursoPublicoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        ' The data is registered before Compile and Show, so the compiled report
                        ' is built with these sources in place.
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If

        End If

        '- TEMPO-DERTIMINADO
        If tempoDeterminadoCheckBox02.Checked = True Then
            ' Cleared for the same reason as the concurso list, since GeraTempoDeterminado and the
            ' report read this field.
            tempoDeterminadoSISCAAList.Clear()
            Dim lstTempoDeterminado As New List(Of Funcionario)
            ' Unlike the other category queries, this one takes no year argument; Ano is used only
            ' as the Exercicio written on each line.
            lstTempoDeterminado = New SISCAABusiness().VerificaTempoDeterminado
            If lstTempoDeterminado.Count = 0 Then
                ' An empty result gets the pendencia image and ends this category without
                ' generation.
                tempoDeterminadoCheckBox02.Image = My.Resources.pendencia
            End If

            If lstTempoDeterminado.Count > 0 Then
                arquivoProgressBar.EditValue = 0
                ' The progress bar is reset for this category, so it shows progress for one
                ' category at a time and not for the whole click.
                arquivoProgressBar.Properties.Maximum = lstTempoDeterminado.Count
                For Each Func In lstTempoDeterminado

                    Dim dadostempoDeterminado As New TempoDeterminadoSISCAA
                    ' The returned object supplies IdConcurso and DataPrazoDeterminado, which
                    ' decide the line's status below.
                    Dim IdConcurso As Object = New TrabalhadorAdmissaoBusiness().VerificaDataTermino(Func)
                    ' IdAtos keeps its initial value when the worker has no IdConcurso, and that
                    ' initial value is what AlimentaLei receives below.
                    Dim IdAtos As String = ""
                    If IdConcurso.IdConcurso IsNot Nothing Then
                        ' The concurso is fetched by the worker's IdConcurso only to read its
                        ' normative act and, for the prompt, its Ano and Numero.
                        Dim Concurso As Object = New SISCAABusiness().Concurso(IdConcurso.IdConcurso)
                        If Concurso.IdAtosNormativo Is Nothing Then
                            ' A concurso without a normative act ends the handler. The message
                            ' names the concurso by year and number so the user can find it, and
                            ' later categories are skipped.
                            MsgBox("Favor cadastrar o Ato Normativo do Concurso no Ano: " & Concurso.Ano & _
                                   "  Número: " & Concurso.Numero & "", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            IdAtos = Concurso.IdAtosNormativo
                        End If
                    End If
                    ' Or evaluates both sides, and a line is Invalido when either the fixed-term
                    ' end date or the concurso link is missing. A worker with both set is
                    ' Pendente.
                    If IdConcurso.DataPrazoDeterminado Is Nothing Or IdConcurso.IdConcurso Is Nothing Then
                        ' Lei is filled from the normative act found above, or from the unchanged
                        ' IdAtos when no concurso is linked.
                        Dim Lei As Object = New SISCAABusiness().AlimentaLei(IdAtos)
                        dadostempoDeterminado.IdConcurso = IdConcurso.IdConcurso
                        dadostempoDeterminado.Exercicio = Ano
                        dadostempoDeterminado.Funcao = Func.Funcao
                        dadostempoDeterminado.Descricao = Func.FuncaoDescricao
                        dadostempoDeterminado.Numero = Func.Numero
                        dadostempoDeterminado.Lei = Lei
                        ' The term is counted in days between the admission date and the validity
                        ' date. For example, Data 01/02/2023 and Validade 01/08/2023 give 181, and
                        ' a Validade before Data gives a negative count. The number is converted
                        ' to String when it is assigned.
                        Dim day As String = DateDiff(DateInterval.Day, Func.Data, Func.Validade) 'Calculo em cima das datas informada na admissao?
                        dadostempoDeterminado.Validade = day
                        dadostempoDeterminado.Elaborador = nomeEleboradorTextBox.Text
                        dadostempoDeterminado.Responsavel = nomeResponsavelTextBox.Text
                        dadostempoDeterminado.Codigo = Func.Codigo
                        dadostempoDeterminado.Nome = Func.Nome
                        dadostempoDeterminado.PIS = Func.PIS
                        dadostempoDeterminado.DataAdmissao = Func.DataAdmissao
                        If IsNothing(IdConcurso.DataPrazoDeterminado) = True Then
                            dadostempoDeterminado.DataTermino = IdConcurso.DataPrazoDeterminado
                        Else
                            dadostempoDeterminado.DataTermino = IdConcurso.DataPrazoDeterminado
                        End If
                        ' Marking the line Invalido lets the count after the loop block
                        ' GeraTempoDeterminado.
                        dadostempoDeterminado.Status = Valores.Invalido
                        dadostempoDeterminado.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        tempoDeterminadoSISCAAList.Add(dadostempoDeterminado)
                    Else
                        ' This branch fills the same fields as the one above; only the status pair
                        ' at its end differs.
                        Dim Lei As Object = New SISCAABusiness().AlimentaLei(IdAtos)
                        dadostempoDeterminado.IdConcurso = IdConcurso.IdConcurso
                        dadostempoDeterminado.Exercicio = Ano
                        dadostempoDeterminado.Funcao = Func.Funcao
                        dadostempoDeterminado.Descricao = Func.FuncaoDescricao
                        dadostempoDeterminado.Numero = Func.Numero
                        dadostempoDeterminado.Lei = Lei
                        ' Same day count as above, e.g. 181 for 01/02 to 01/08 of a non-leap year.
                        Dim day As String = DateDiff(DateInterval.Day, Func.Data, Func.Validade) 'Calculo em cima das datas informada na admissao?
                        dadostempoDeterminado.Validade = day
                        dadostempoDeterminado.Elaborador = nomeEleboradorTextBox.Text
                        dadostempoDeterminado.Responsavel = nomeResponsavelTextBox.Text
                        dadostempoDeterminado.Codigo = Func.Codigo
                        dadostempoDeterminado.Nome = Func.Nome
                        dadostempoDeterminado.PIS = Func.PIS
                        dadostempoDeterminado.DataAdmissao = Func.DataAdmissao
                        If IsNothing(IdConcurso.DataPrazoDeterminado) = True Then
                            dadostempoDeterminado.DataTermino = IdConcurso.DataPrazoDeterminado
                        Else
                            dadostempoDeterminado.DataTermino = IdConcurso.DataPrazoDeterminado
                        End If
                        ' A Pendente line requires both a linked concurso and a
                        ' DataPrazoDeterminado.
                        dadostempoDeterminado.Status = Valores.Pendente
                        dadostempoDeterminado.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        tempoDeterminadoSISCAAList.Add(dadostempoDeterminado)
                    End If

                    Application.DoEvents()
                    ' The bar is advanced after the line is added, so it reaches its Maximum only
                    ' when the last worker has been handled.
                    arquivoProgressBar.EditValue += 1
                Next

                'Pendencia

                Dim Contador As Integer

                ' The query is enumerated in the loop that follows, after the list is complete, so
                ' it counts the lines as they stand then.
                Dim contaPendencia = From n In tempoDeterminadoSISCAAList Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    Contador += 1
                Next

                If Contador = 0 Then
                    ' GeraTempoDeterminado runs only when no line was marked Invalido.
                    GeraTempoDeterminado()
                End If

                If Contador = 0 Then
                    tempoDeterminadoCheckBox02.Image = My.Resources.ok
                ElseIf Contador > 0 Then
                    tempoDeterminadoCheckBox02.Image = My.Resources.cancelarButton
                End If

                If Contador > 0 Then
                    If MsgBox("Foram encontrados " & Contador & " registros inválidos!" & _
                " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_tempoDeterminadoSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' The report receives only the lines that blocked generation, under the
                        ' name "tempoDeterminado".
                        Relatorio.RegData("tempoDeterminado", Me.tempoDeterminadoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If
        End If

        '- PENSAO
        If pensaoCheckBox03.Checked = True Then
            ' Cleared so GeraPensao and the report see only this run's lines.
            Me.pensaoSISCAAList.Clear()
            Dim lstPensao As New List(Of Funcionario)
            ' The year's pension records arrive as Funcionario objects, and DataAdmissao is read
            ' as the pension date below.
            lstPensao = New SISCAABusiness().Pensao(Ano)
            If lstPensao.Count = 0 Then
                pensaoCheckBox03.Image = My.Resources.pendencia
            End If
            If lstPensao.Count > 0 Then
                arquivoProgressBar.EditValue = 0
                ' One step per pensioner, so for example 12 pensioners give a bar from 0 to 12.
                arquivoProgressBar.Properties.Maximum = lstPensao.Count
                For Each func In lstPensao
                    Dim dadosPensao As New PensaoSISCAA
                    ' The process number is looked up by worker code and year, and the result
                    ' decides the line's status.
                    Dim NumeroRegistro As Object = New SISCAABusiness().VerificaNumeroProcesso(func.Codigo, Ano)
                    If NumeroRegistro Is Nothing Then
                        ' A missing result jumps into the Invalido branch through the label. The
                        ' ElseIf test would otherwise read NrProcessoSisCAA from Nothing, and the
                        ' jump keeps one copy of the invalid-line code for both cases.
                        GoTo Valor_Invalido
                    ElseIf NumeroRegistro.NrProcessoSisCAA = "" Then
' Reached when the lookup found nothing or found an empty NrProcessoSisCAA; both cases give an
' Invalido line.
Valor_Invalido:
                        dadosPensao.Exercicio = Ano
                        dadosPensao.Elaborador = nomeEleboradorTextBox.Text
                        dadosPensao.Responsavel = nomeResponsavelTextBox.Text
                        dadosPensao.Codigo = func.Codigo
                        dadosPensao.Nome = func.Nome
                        dadosPensao.PIS = func.PIS
                        ' The pension date shown on the line is the worker's DataAdmissao.
                        dadosPensao.DataPensao = func.DataAdmissao
                        ' Invalid lines carry the worker's own NumeroProcesso, because no usable
                        ' number came from the lookup.
                        dadosPensao.NumeroProcesso = func.NumeroProcesso
                        dadosPensao.FUNCDESCR = func.FUNCDESCR
                        dadosPensao.Status = Valores.Invalido
                        dadosPensao.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        pensaoSISCAAList.Add(dadosPensao)
                    Else
                        dadosPensao.Exercicio = Ano
                        dadosPensao.Elaborador = nomeEleboradorTextBox.Text
                        dadosPensao.Responsavel = nomeResponsavelTextBox.Text
                        dadosPensao.Codigo = func.Codigo
                        dadosPensao.Nome = func.Nome
                        dadosPensao.PIS = func.PIS
                        dadosPensao.DataPensao = func.DataAdmissao
                        ' Valid lines take the process number found by VerificaNumeroProcesso, not
                        ' the one on the worker, so the two branches can show different numbers
                        ' for the same field.
                        dadosPensao.NumeroProcesso = NumeroRegistro.NrProcessoSisCAA
                        dadosPensao.FUNCDESCR = func.FUNCDESCR
                        dadosPensao.Status = Valores.Pendente
                        dadosPensao.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        pensaoSISCAAList.Add(dadosPensao)
                    End If

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                'Pendencia

                Dim contar As Integer

                ' Counting uses the same Valores.Invalido test as the report filter, so the number
                ' in the prompt matches the number of report rows.
                Dim contaPendencia = From n In Me.pensaoSISCAAList
                 Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    contar += 1
                Next

                If contar = 0 Then
                    ' GeraPensao runs only when every pensioner had a process number.
                    GeraPensao()
                End If

                If contar = 0 Then
                    pensaoCheckBox03.Image = My.Resources.ok
                ElseIf contar > 0 Then
                    pensaoCheckBox03.Image = My.Resources.cancelarButton
                End If

                If contar > 0 Then
                    If MsgBox("Foram encontrados " & contar & " registros inválidos! " & _
              " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_pensaoSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' The pension report is given only the lines with no process number.
                        Relatorio.RegData("pensao", pensaoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If
        End If

        '- Pensão Emenda70
        If pensaoEmendaCheckBox04.Checked = True Then
            Me.pensaoEmendaSISCAAList.Clear()
            Dim lstPensaoEmenda70 As New List(Of Funcionario)
            lstPensaoEmenda70 = New SISCAABusiness().PensaoEmenda70(Ano)
            If lstPensaoEmenda70.Count > 0 Then

                For Each func In lstPensaoEmenda70
                    Dim dadosPensaoEmenda As New PensaoEmendaSISCAA
                Next

                'Pendencia
                Dim Contador As Integer

                Dim contaPendencia = From n In Me.pensaoEmendaSISCAAList
                             Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    Contador += 1
                Next

            End If

        End If

        '- APOSENTADORIA
        If aposentadoriaCheckBox05.Checked = True Then
            ' Cleared so GeraAposentadoria and the report read only this run's lines.
            Me.aposentadoriaSiSCAAList.Clear()
            Dim lstAposentadoria As New List(Of Funcionario)
            ' The year's retired workers are loaded, and each is checked against its registration
            ' data below.
            lstAposentadoria = New SISCAABusiness().Aposentadoria(Ano)
            If lstAposentadoria.Count = 0 Then
                aposentadoriaCheckBox05.Image = My.Resources.pendencia
            End If
            If lstAposentadoria.Count > 0 Then
                Me.arquivoProgressBar.EditValue = 0
                Me.arquivoProgressBar.Properties.Maximum = lstAposentadoria.Count
                For Each func In lstAposentadoria
                    Dim dadosAposentadoria As New AposentadoriaSISCAA

                    ' The registration data is looked up by worker code and year. The process
                    ' number, the registration number and the retirement rule must all be present
                    ' for the line to pass.
                    Dim VerificaDados = New SISCAABusiness().VerificaTCEAposentadoria(func.Codigo, Ano)
                    ' Same short-circuit pattern as the concurso check. Nothing, a missing process
                    ' number or a missing registration number makes Not(...) True, and only then
                    ' is the rule not read. A result with both numbers but no rule also gives
                    ' Invalido.
                    If Not (VerificaDados IsNot Nothing AndAlso VerificaDados.NrProcessoSisCAA IsNot Nothing AndAlso VerificaDados.NrRegistroSisCAA IsNot Nothing) OrElse VerificaDados.RegraAposentadoriaSisCAA Is Nothing Then
                        dadosAposentadoria.Exercicio = Ano
                        dadosAposentadoria.Elaborador = nomeEleboradorTextBox.Text
                        dadosAposentadoria.Responsavel = nomeResponsavelTextBox.Text
                        dadosAposentadoria.Codigo = func.Codigo
                        dadosAposentadoria.Nome = func.Nome
                        dadosAposentadoria.PIS = func.PIS
                        dadosAposentadoria.DataDemissao = func.DataDemissao
                        ' This branch is also reached when the lookup returned Nothing, so the
                        ' registration values are copied only when a result exists. The report
                        ' then shows whichever of them were filled.
                        If VerificaDados IsNot Nothing Then
                            dadosAposentadoria.RegraAposentadoriaSisCAA = VerificaDados.RegraAposentadoriaSisCAA
                            dadosAposentadoria.NumeroProcesso = VerificaDados.NrProcessoSisCAA
                            dadosAposentadoria.NumeroRegistro = VerificaDados.NrRegistroSisCAA
                        End If
                        dadosAposentadoria.Funcao = func.Funcao
                        dadosAposentadoria.Descricao = func.FuncaoDescricao
                        dadosAposentadoria.Status = Valores.Invalido
                        dadosAposentadoria.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        aposentadoriaSiSCAAList.Add(dadosAposentadoria)
                    Else
                        dadosAposentadoria.Exercicio = Ano
                        dadosAposentadoria.Elaborador = nomeEleboradorTextBox.Text
                        dadosAposentadoria.Responsavel = nomeResponsavelTextBox.Text
                        dadosAposentadoria.Codigo = func.Codigo
                        dadosAposentadoria.Nome = func.Nome
                        dadosAposentadoria.PIS = func.PIS
                        dadosAposentadoria.DataDemissao = func.DataDemissao
                        ' Valid lines take all three registration values from the lookup, which
                        ' the condition above has shown to be present.
                        dadosAposentadoria.RegraAposentadoriaSisCAA = VerificaDados.RegraAposentadoriaSisCAA
                        dadosAposentadoria.NumeroProcesso = VerificaDados.NrProcessoSisCAA
                        dadosAposentadoria.NumeroRegistro = VerificaDados.NrRegistroSisCAA
                        dadosAposentadoria.Funcao = func.Funcao
                        dadosAposentadoria.Descricao = func.FuncaoDescricao
                        ' Pendente requires both registration numbers and the retirement rule from
                        ' VerificaTCEAposentadoria.
                        dadosAposentadoria.Status = Valores.Pendente
                        dadosAposentadoria.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        aposentadoriaSiSCAAList.Add(dadosAposentadoria)
                    End If

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                'Pendencia
                Dim Contador As Integer

                Dim contaPendencia = From n In Me.aposentadoriaSiSCAAList
                                        Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    Contador += 1
                Next

                If Contador = 0 Then
                    ' GeraAposentadoria runs only when every retired worker had complete
                    ' registration data.
                    GeraAposentadoria()
                End If

                If Contador = 0 Then
                    aposentadoriaCheckBox05.Image = My.Resources.ok
                ElseIf Contador > 0 Then
                    aposentadoriaCheckBox05.Image = My.Resources.cancelarButton
                End If

                If Contador > 0 Then
                    If MsgBox("Foram encontrados " & Contador & " registros inválidos! " & _
                " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_aposentadoriaSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' Only the lines with incomplete registration data go to the report, under
                        ' the name "aposentadoria".
                        Relatorio.RegData("aposentadoria", aposentadoriaSiSCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If
        End If


        '- REFORMA TRANSFERENCIA
        If reformaTransferenciaCheckBox07.Checked = True Then
            ' Cleared so GeraReformaTransferencia and the report see only this run's lines.
            Me.reformaTransfrenciaSISCAAList.Clear()
            Dim lstReformaTransferencia As New List(Of Funcionario)
            ' The year's workers who left by reform or transfer are loaded here.
            lstReformaTransferencia = New SISCAABusiness().ReformaTransferencia(Ano)

            If lstReformaTransferencia.Count = 0 Then
                reformaTransferenciaCheckBox07.Image = My.Resources.pendencia
            End If

            If lstReformaTransferencia.Count > 0 Then
                Me.arquivoProgressBar.EditValue = 0
                Me.arquivoProgressBar.Properties.Maximum = lstReformaTransferencia.Count
                For Each func In lstReformaTransferencia
                    Dim dadosReformaTransferencia As New ReformaTransferanciaSISCAA
                    ' Unlike the retirement check, this lookup receives the whole worker and the
                    ' year, not just the code.
                    Dim VerificaTCE As Object = New SISCAABusiness().VerificaTCETransferencia(func, Ano)
                    ' Or evaluates all three tests on the lookup result. A missing process number,
                    ' registration number or rule gives Invalido.
                    If VerificaTCE.NrProcessoSisCAA Is Nothing Or VerificaTCE.NrRegistroSisCAA Is Nothing Or VerificaTCE.RegraAposentadoriaSisCAA Is Nothing Then
                        dadosReformaTransferencia.Exercicio = Ano
                        dadosReformaTransferencia.Elaborador = nomeEleboradorTextBox.Text
                        dadosReformaTransferencia.Responsavel = nomeResponsavelTextBox.Text
                        dadosReformaTransferencia.Codigo = func.Codigo
                        dadosReformaTransferencia.Nome = func.Nome
                        dadosReformaTransferencia.PIS = func.PIS
                        dadosReformaTransferencia.DataDemissao = func.DataDemissao
                        ' The termination code picks the line type. Codes "30" and "31" give "T"
                        ' and "50" gives "R", while any other code leaves ReformaTransferencia
                        ' unset.
                        If func.Desligamento = "30" Or func.Desligamento = "31" Then
                            dadosReformaTransferencia.ReformaTransferencia = "T"
                        ElseIf func.Desligamento = "50" Then
                            dadosReformaTransferencia.ReformaTransferencia = "R"
                        End If
                        ' In both branches, the rule, process number and registration number on
                        ' the line come from the worker, not from VerificaTCE, which only decides
                        ' the status.
                        dadosReformaTransferencia.RegraAposentadoriaSisCAA = func.RegraAposentadoriaSisCAA.Value
                        dadosReformaTransferencia.NumeroProcesso = func.NumeroProcesso
                        dadosReformaTransferencia.NumeroRegistro = func.NumeroRegistro
                        dadosReformaTransferencia.Status = Valores.Invalido
                        dadosReformaTransferencia.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        reformaTransfrenciaSISCAAList.Add(dadosReformaTransferencia)
                    Else
                        dadosReformaTransferencia.Exercicio = Ano
                        dadosReformaTransferencia.Elaborador = nomeEleboradorTextBox.Text
                        dadosReformaTransferencia.Responsavel = nomeResponsavelTextBox.Text
                        dadosReformaTransferencia.Codigo = func.Codigo
                        dadosReformaTransferencia.Nome = func.Nome
                        dadosReformaTransferencia.PIS = func.PIS
                        dadosReformaTransferencia.DataDemissao = func.DataDemissao
                        ' Same code-to-letter mapping as in the invalid branch, e.g. Desligamento
                        ' "31" gives "T".
                        If func.Desligamento = "30" Or func.Desligamento = "31" Then
                            dadosReformaTransferencia.ReformaTransferencia = "T"
                        ElseIf func.Desligamento = "50" Then
                            dadosReformaTransferencia.ReformaTransferencia = "R"
                        End If
                        dadosReformaTransferencia.RegraAposentadoriaSisCAA = func.RegraAposentadoriaSisCAA.Value
                        dadosReformaTransferencia.NumeroProcesso = func.NumeroProcesso
                        dadosReformaTransferencia.NumeroRegistro = func.NumeroRegistro
                        ' Pendente needs all three values present on the VerificaTCETransferencia
                        ' result.
                        dadosReformaTransferencia.Status = Valores.Pendente
                        dadosReformaTransferencia.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        reformaTransfrenciaSISCAAList.Add(dadosReformaTransferencia)
                    End If

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next
                'Pendencia
                Dim Contador As Integer

                Dim contaPendencia = From n In Me.reformaTransfrenciaSISCAAList
                             Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    Contador += 1
                Next

                If Contador = 0 Then
                    ' GeraReformaTransferencia runs only when the count of Invalido lines is zero.
                    GeraReformaTransferencia()
                End If

                If Contador = 0 Then
                    reformaTransferenciaCheckBox07.Image = My.Resources.ok
                ElseIf Contador > 0 Then
                    reformaTransferenciaCheckBox07.Image = My.Resources.cancelarButton
                End If

                If Contador > 0 Then
                    If MsgBox("Foram encontrados " & Contador & " registros inválidos! " & _
                 " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_reformaTransfrenciaSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' The report receives only the invalid lines, under the name
                        ' "reformaTransfrencia" as spelled here, which must match the source name
                        ' in the template.
                        Relatorio.RegData("reformaTransfrencia", reformaTransfrenciaSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If
        End If

        '- COMPLEMENTACAO APOSENTADORIA E PENSÃO
        If complementacaoCheckBox08.Checked = True Then
            ' The list is cleared before this run's lines are added.
            Me.complementacaoAposentadoriaPensaoSISCAAList.Clear()
            Dim lstComplementacao As New List(Of Funcionario)
            ' The year's workers with a retirement or pension supplement are loaded here.
            lstComplementacao = New SISCAABusiness().ComplementacaoAposentadoriaPensao(Ano)
            If lstComplementacao.Count > 0 Then

                For Each func In lstComplementacao
                    Dim dadosComplementacao As New ComplementacaoAposentadoriaPensaoSISCAA
                    ' VerificaTCE receives the whole worker and the year. Its three values decide
                    ' the status, while the values written on the line come from the worker.
                    Dim VerificaTCE As Object = New SISCAABusiness().VerificaTCE(func, Ano)
                    ' As with reform/transfer, a missing process number, registration number or
                    ' retirement rule on the lookup result gives Invalido.
                    If VerificaTCE.NrProcessoSisCAA Is Nothing Or VerificaTCE.NrRegistroSisCAA Is Nothing Or VerificaTCE.RegraAposentadoriaSisCAA Is Nothing Then
                        dadosComplementacao.Exercicio = Ano
                        dadosComplementacao.Elaborador = nomeEleboradorTextBox.Text
                        dadosComplementacao.Responsavel = nomeResponsavelTextBox.Text
                        dadosComplementacao.Codigo = func.Codigo
                        dadosComplementacao.Nome = func.Nome
                        dadosComplementacao.PIS = func.PIS
                        dadosComplementacao.DataDemissao = func.DataDemissao
                        dadosComplementacao.RegraAposentadoriaSisCAA = func.RegraAposentadoriaSisCAA.Value
                        dadosComplementacao.NumeroProcesso = func.NumeroProcesso
                        dadosComplementacao.NumeroRegistro = func.NumeroRegistro
                        ' Observacao is copied from the worker onto the line.
                        dadosComplementacao.Observacao = func.Observacao
                        dadosComplementacao.Status = Valores.Invalido
                        complementacaoAposentadoriaPensaoSISCAAList.Add(dadosComplementacao)
                    Else
                        dadosComplementacao.Exercicio = Ano
                        dadosComplementacao.Elaborador = nomeEleboradorTextBox.Text
                        dadosComplementacao.Responsavel = nomeResponsavelTextBox.Text
                        dadosComplementacao.Codigo = func.Codigo
                        dadosComplementacao.Nome = func.Nome
                        dadosComplementacao.PIS = func.PIS
                        dadosComplementacao.DataDemissao = func.DataDemissao
                        dadosComplementacao.RegraAposentadoriaSisCAA = func.RegraAposentadoriaSisCAA.Value
                        dadosComplementacao.NumeroProcesso = func.NumeroProcesso
                        dadosComplementacao.NumeroRegistro = func.NumeroRegistro
                        dadosComplementacao.Observacao = func.Observacao
                        dadosComplementacao.Status = Valores.Pendente
                        complementacaoAposentadoriaPensaoSISCAAList.Add(dadosComplementacao)
                    End If
                Next

                Dim Contador As Integer

                ' Counting uses the same Valores.Invalido test as the report filter below.
                Dim contaPendencia = From n In Me.complementacaoAposentadoriaPensaoSISCAAList
                              Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    Contador += 1
                Next


                If Contador > 0 Then
                    ' The message names the three values tested above and tells the user where to
                    ' fill them in: the TCE tab under integrations on the worker registration
                    ' screen.
                    If MsgBox("Foram encontrados " & Contador & " registros inválidos!" & _
                " " & " Selecione a tela Cadastro de Trabalhadores na aba integrações e selecione a aba TCE e preencha o campo N°Processo ou N° do registro no TCE ou Regra de aposentadoria/Fundamento, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_complementacaoAposentadoriaPensaoSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' The report receives only the Invalido lines, under the name
                        ' "complementacao".
                        Relatorio.RegData("complementacao", complementacaoAposentadoriaPensaoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If
            End If
        End If

        '- BAIXA TEMPO DETERMINADO
        If baixaTempoDeterminadoCheckBox09.Checked = True Then
            ' Cleared so GeraBaixaTempoDeterminado and the report see only this run's lines.
            Me.baixaTempoDeterminadoSISCAAList.Clear()
            Dim lstBaixaTempoDeterminado As New List(Of Funcionario)
            ' The year's fixed-term workers who were dismissed are loaded here.
            lstBaixaTempoDeterminado = New SISCAABusiness().BaixaTempoDeterminado(Ano)
            If lstBaixaTempoDeterminado.Count = 0 Then
                baixaTempoDeterminadoCheckBox09.Image = My.Resources.pendencia
            End If
            If lstBaixaTempoDeterminado.Count > 0 Then
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = lstBaixaTempoDeterminado.Count
                For Each func In lstBaixaTempoDeterminado
                    Dim dadosBaixaTempoDeterminado As New BaixaTempoDeterminadoSISCAA
                    ' The concurso link is checked through VerificaIDConcurso, which receives the
                    ' whole worker.
                    Dim IdConcurso As Object = New TrabalhadorAdmissaoBusiness().VerificaIDConcurso(func)
                    ' VB gives OrElse and Or the same precedence, left to right, so this is (A
                    ' OrElse B) Or C. A Nothing result skips reading its IdConcurso, and the
                    ' process-number test still runs. The = "" test is also True for a Nothing
                    ' string, so a null NumeroProcesso counts as empty.
                    If IdConcurso Is Nothing OrElse IdConcurso.IdConcurso Is Nothing Or func.NumeroProcesso = "" Then
                        dadosBaixaTempoDeterminado.Exercicio = Ano
                        dadosBaixaTempoDeterminado.Funcao = func.Funcao
                        dadosBaixaTempoDeterminado.FuncaoDescricao = func.FuncaoDescricao
                        ' Numero is the concurso number held on the worker, not the process
                        ' number.
                        dadosBaixaTempoDeterminado.Numero = func.NumeroConcurso
                        dadosBaixaTempoDeterminado.Elaborador = nomeEleboradorTextBox.Text
                        dadosBaixaTempoDeterminado.Responsavel = nomeResponsavelTextBox.Text
                        ' Every line in this category is a dismissal, so Demissao is "SIM" in both
                        ' branches.
                        dadosBaixaTempoDeterminado.Demissao = "SIM"
                        dadosBaixaTempoDeterminado.Secao = func.Secao
                        dadosBaixaTempoDeterminado.NumeroProcesso = func.NumeroProcesso
                        dadosBaixaTempoDeterminado.Codigo = func.Codigo
                        dadosBaixaTempoDeterminado.Nome = func.Nome
                        dadosBaixaTempoDeterminado.PIS = func.PIS
                        dadosBaixaTempoDeterminado.DataAdmissao = func.DataAdmissao
                        dadosBaixaTempoDeterminado.DataDemissao = func.DataDemissao
                        dadosBaixaTempoDeterminado.Status = Valores.Invalido
                        dadosBaixaTempoDeterminado.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        baixaTempoDeterminadoSISCAAList.Add(dadosBaixaTempoDeterminado)
                    Else
                        ' Same fields as the invalid branch; only the status pair at the end
                        ' differs.
                        dadosBaixaTempoDeterminado.Exercicio = Ano
                        dadosBaixaTempoDeterminado.Funcao = func.Funcao
                        dadosBaixaTempoDeterminado.FuncaoDescricao = func.FuncaoDescricao
                        dadosBaixaTempoDeterminado.Numero = func.NumeroConcurso
                        dadosBaixaTempoDeterminado.Elaborador = nomeEleboradorTextBox.Text
                        dadosBaixaTempoDeterminado.Responsavel = nomeResponsavelTextBox.Text
                        dadosBaixaTempoDeterminado.Demissao = "SIM"
                        dadosBaixaTempoDeterminado.Secao = func.Secao
                        dadosBaixaTempoDeterminado.NumeroProcesso = func.NumeroProcesso
                        dadosBaixaTempoDeterminado.Codigo = func.Codigo
                        dadosBaixaTempoDeterminado.Nome = func.Nome
                        dadosBaixaTempoDeterminado.PIS = func.PIS
                        dadosBaixaTempoDeterminado.DataAdmissao = func.DataAdmissao
                        dadosBaixaTempoDeterminado.DataDemissao = func.DataDemissao
                        ' Pendente needs a concurso link and a non-empty process number.
                        dadosBaixaTempoDeterminado.Status = Valores.Pendente
                        dadosBaixaTempoDeterminado.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        baixaTempoDeterminadoSISCAAList.Add(dadosBaixaTempoDeterminado)
                    End If

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1

                Next

                'Pendencia
                Dim contadorPendencia As Integer

                ' The count is taken after the loop, over the completed list.
                Dim contaPendencia = From n In Me.baixaTempoDeterminadoSISCAAList
                                  Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    contadorPendencia += 1
                Next

                If contadorPendencia = 0 Then
                    ' GeraBaixaTempoDeterminado runs only when every dismissed worker passed both
                    ' checks.
                    GeraBaixaTempoDeterminado()
                End If

                If contadorPendencia = 0 Then
                    baixaTempoDeterminadoCheckBox09.Image = My.Resources.ok
                ElseIf contadorPendencia > 0 Then
                    baixaTempoDeterminadoCheckBox09.Image = My.Resources.cancelarButton
                End If

                If contadorPendencia > 0 Then
                    If MsgBox("Foram encontrados " & contadorPendencia & " registros inválidos! " & _
                " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_baixaTempoDeterminadoSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' Only the failing lines are registered, under the name
                        ' "baixaTempoDeterminado".
                        Relatorio.RegData("baixaTempoDeterminado", baixaTempoDeterminadoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If

            End If
        End If

        '- BAIXAR CONCURSO PUBLICO
        If baixarConcursoPublicoCheckBox10.Checked = True Then
            ' Cleared so GeraBaixaConcursoPublico and the report see only this run's lines.
            Me.baixaConcursoPublicoSISCAAList.Clear()
            Dim lstBaixaConcurso As New List(Of Funcionario)
            ' The year's dismissed workers hired through a public concurso are loaded here.
            lstBaixaConcurso = New SISCAABusiness().BaixaConcursoPublico(Ano)
            If lstBaixaConcurso.Count = 0 Then
                baixarConcursoPublicoCheckBox10.Image = My.Resources.pendencia
            End If
            If lstBaixaConcurso.Count > 0 Then
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = lstBaixaConcurso.Count
                For Each func In lstBaixaConcurso
                    Dim dadosConcurso As New BaixaConcursoPublicoSISCAA
                    ' This lookup uses VerificaBaixaIDConcurso, separate from the one used for
                    ' fixed-term dismissals.
                    Dim IdConcurso As Object = New TrabalhadorAdmissaoBusiness().VerificaBaixaIDConcurso(func)

                    ' Same (A OrElse B) Or C grouping as the fixed-term dismissal check. A missing
                    ' result, a missing IdConcurso or an empty or Nothing NumeroProcesso gives
                    ' Invalido.
                    If IdConcurso Is Nothing OrElse IdConcurso.IdConcurso Is Nothing Or func.NumeroProcesso = "" Then
                        dadosConcurso.Exercicio = Ano
                        dadosConcurso.Funcao = func.Funcao
                        dadosConcurso.Descricao = func.FuncaoDescricao
                        dadosConcurso.Numero = func.NumeroConcurso
                        dadosConcurso.Elaborador = nomeEleboradorTextBox.Text
                        dadosConcurso.Responsavel = nomeResponsavelTextBox.Text
                        ' Demissao is "SIM" on every line of this category, as in the fixed-term
                        ' dismissal block.
                        dadosConcurso.Demissao = "SIM"
                        dadosConcurso.Secao = func.Secao
                        dadosConcurso.NumeroProcesso = func.NumeroProcesso
                        dadosConcurso.Codigo = func.Codigo
                        dadosConcurso.Nome = func.Nome
                        dadosConcurso.PIS = func.PIS
                        dadosConcurso.DataAdmissao = func.DataAdmissao
                        dadosConcurso.DataDemissao = func.DataDemissao
                        dadosConcurso.Status = Valores.Invalido
                        dadosConcurso.StatusDescricao = EnumHelper.Status.Invalido.ToString
                        baixaConcursoPublicoSISCAAList.Add(dadosConcurso)
                    Else
                        dadosConcurso.Exercicio = Ano
                        dadosConcurso.Funcao = func.Funcao
                        dadosConcurso.Descricao = func.FuncaoDescricao
                        dadosConcurso.Numero = func.NumeroConcurso
                        dadosConcurso.Elaborador = nomeEleboradorTextBox.Text
                        dadosConcurso.Responsavel = nomeResponsavelTextBox.Text
                        dadosConcurso.Demissao = "SIM"
                        dadosConcurso.Secao = func.Secao
                        dadosConcurso.NumeroProcesso = func.NumeroProcesso
                        dadosConcurso.Codigo = func.Codigo
                        dadosConcurso.Nome = func.Nome
                        dadosConcurso.PIS = func.PIS
                        dadosConcurso.DataAdmissao = func.DataAdmissao
                        dadosConcurso.DataDemissao = func.DataDemissao
                        ' Pendente needs both the concurso link and a process number on the
                        ' worker.
                        dadosConcurso.Status = Valores.Pendente
                        dadosConcurso.StatusDescricao = EnumHelper.Status.Pendente.ToString
                        baixaConcursoPublicoSISCAAList.Add(dadosConcurso)
                    End If

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next
                'Pendencia
                Dim contadorPendenciaBaixaConcursoPublico As Integer

                ' The count comes from the finished list, using the same test as the report
                ' filter.
                Dim contaPendencia = From n In Me.baixaConcursoPublicoSISCAAList
                                    Where n.Status = Valores.Invalido

                For Each n In contaPendencia
                    contadorPendenciaBaixaConcursoPublico += 1
                Next

                If contadorPendenciaBaixaConcursoPublico = 0 Then
                    ' GeraBaixaConcursoPublico runs only when the list has no Invalido line.
                    GeraBaixaConcursoPublico()
                End If

                If contadorPendenciaBaixaConcursoPublico = 0 Then
                    ' The checkbox image shows this category's result: ok when generated,
                    ' cancelarButton when invalid lines were found.
                    baixarConcursoPublicoCheckBox10.Image = My.Resources.ok
                ElseIf contadorPendenciaBaixaConcursoPublico > 0 Then
                    baixarConcursoPublicoCheckBox10.Image = My.Resources.cancelarButton
                End If

                If contadorPendenciaBaixaConcursoPublico > 0 Then
                    If MsgBox("Foram encontrados " & contadorPendenciaBaixaConcursoPublico & " registros inválidos!" & _
                " " & " Corrija as informações e gere novamente, Deseja emitir relatório?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim Relatorio As New StiReport
                        Dim firma As Firma = New FirmaBusiness().GetFirma
                        Relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_baixaConcursoPublicoSisCAA.mrt")
                        Relatorio.Dictionary.Databases.Clear()
                        Relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
                        Relatorio.RegData("Firma", firma)
                        ' The report receives only the invalid lines, under the name
                        ' "baixaConcursoPublico".
                        Relatorio.RegData("baixaConcursoPublico", Me.baixaConcursoPublicoSISCAAList.Where(Function(x) x.Status = Valores.Invalido).ToList)
                        Relatorio.Compile()
                        Relatorio.Show()
                    End If
                End If

            End If
        End If
    End Sub

End Class
