' Builds and previews the general employee report: ImprimirSQL turns the form's range, date,
' category and status fields into a string of SQL AND conditions, picks the report type from the
' checked option, and has RelatorioGeralFuncionarioBusiness fetch the rows into the shared
' ContarTodos list. SelecaoSecoes, SelecaoFuncionarios and SelecaoFuncoes then narrow that same
' list, in that order, so a row must pass all three. Each branch loads its Stimulsoft .mrt layout
' from a fixed folder and registers the rows, sorted by the chosen order, as Funcionario. The
' company is then registered as Firma, and the report is compiled and shown. The print button only
' calls ImprimirSQL.
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports System.IO

Partial Public Class RelatorioGeralFuncionarioForm
    Inherits Form

    ''' <summary>
    ''' The order of stages matters: the filter string is built first, the rows are fetched with it
    ''' and narrowed by the three selections, and only then sorted and registered. The
    ''' missing-layout stops, the empty-result stop, the normal end and the Catch each re-enable the
    ''' form and close the wait screen.
    ''' </summary>
    Public Sub ImprimirSQL()
        Try
            ' The selected-item fields are reset at the start of each run, and ContarTodos is
            ' emptied before the chosen branch replaces it with a fresh query result.
            secoesSelecionadas = Nothing
            funcionariosSelecionados = Nothing
            funcoesSelecionadas = Nothing

            ContarTodos.Clear()
            Dim report As New StiReport
            ' Company data is read before any field is validated, so it is fetched even when
            ' validation below ends the run early; it is registered as Firma only at the end.
            Dim dadosFirma As Firma = (New FirmaBusiness()).GetFirma()

            ' Each piece added to ordem starts with " AND ", so the string is a run of extra
            ' conditions for the business query; it stays empty when no field is filled.
            Dim ordem As String = ""

            ' Numeric bounds go through CLng, so a non-numeric entry such as "12a" throws and the
            ' Catch shows the error and stops. Both ends are inclusive: 100 to 200 keeps chapas
            ' 100 and 200.
            If funcionarioInicialTextBox.Text <> "" Then
                ordem &= " AND A9.CHAPA >= " & CLng(funcionarioInicialTextBox.Text)
            End If
            If funcionarioFinalTextBox.Text <> "" Then
                ordem &= " AND A9.CHAPA <= " & CLng(funcionarioFinalTextBox.Text)
            End If

            ' Function and section ranges filter on A7 columns, the employee range on A9; either
            ' bound may be given alone for an open-ended range.
            If funcaoInicialTextBox.Text <> "" Then
                ordem &= " AND A7.CGFUNCAO >= " & CLng(funcaoInicialTextBox.Text)
            End If
            If funcaoFinalTextBox.Text <> "" Then
                ordem &= " AND A7.CGFUNCAO <= " & CLng(funcaoFinalTextBox.Text)
            End If

            If secaoInicialTextBox.Text <> "" Then
                ordem &= " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text)
            End If
            If secaoFinalTextBox.Text <> "" Then
                ordem &= " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text)
            End If

            ' A filled date must parse and be exactly 10 characters, as in 05/03/2024; "5/3/2024"
            ' parses but is rejected for its length. The run returns before any query, with the
            ' focus left on the bad field.
            If dataInicialDemTextBox.Text <> "" And (Not IsDate(dataInicialDemTextBox.Text) Or dataInicialDemTextBox.Text.Length <> 10) Then
                MsgBox("Campo Data Inicial Demissão invalido!", MsgBoxStyle.Information)
                dataInicialDemTextBox.Focus()
                Exit Sub
            End If
            If dataFinalDemTextBox.Text <> "" And (Not IsDate(dataFinalDemTextBox.Text) Or dataFinalDemTextBox.Text.Length <> 10) Then
                MsgBox("Campo Data Final Demissão invalido!", MsgBoxStyle.Information)
                dataFinalDemTextBox.Focus()
                Exit Sub
            End If
            ' Either dismissal bound also requires a dismissal date, so rows without one drop out
            ' even when only one bound is set.
            If dataInicialDemTextBox.Text <> "" Or dataFinalDemTextBox.Text <> "" Then
                ordem &= " AND A7.DTDEMISSAO IS NOT NULL"
                If dataInicialDemTextBox.Text <> "" Then
                    ' CDate parses with the current culture; the date goes into the query as
                    ' ISO 8601 text, read the same under any date format.
                    ordem &= " AND A7.DTDEMISSAO >= '" & CDate(dataInicialDemTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                End If
                ' Both bounds use midnight, so with a final date of 10/03/2024 a dismissal stored
                ' with a later time on that day falls outside the range.
                If dataFinalDemTextBox.Text <> "" Then
                    ordem &= " AND A7.DTDEMISSAO <= '" & CDate(dataFinalDemTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                End If
            End If

            ' Admission bounds are checked and appended one at a time, so an invalid final date
            ' stops the run after the initial one was accepted; nothing is fetched either way.
            If dataInicialAdmTextBox.Text <> "" And (Not IsDate(dataInicialAdmTextBox.Text) Or dataInicialAdmTextBox.Text.Length <> 10) Then
                MsgBox("Campo Data de Admissão Inicial invalido!", MsgBoxStyle.Information)
                dataInicialAdmTextBox.Focus()
                Exit Sub
            End If
            If dataInicialAdmTextBox.Text <> "" Then
                ordem &= " AND A7.DTAADMISSAO >= '" & CDate(dataInicialAdmTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
            End If

            If dataFinalAdmTextBox.Text <> "" And (Not IsDate(dataFinalAdmTextBox.Text) Or dataFinalAdmTextBox.Text.Length <> 10) Then
                MsgBox("Campo Data de Admissão Final invalido!", MsgBoxStyle.Information)
                dataFinalAdmTextBox.Focus()
                Exit Sub
            End If
            If dataFinalAdmTextBox.Text <> "" Then
                ordem &= " AND A7.DTAADMISSAO <= '" & CDate(dataFinalAdmTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
            End If

            ' Category and RAIS link are exact matches, not ranges.
            If categoriaTextBox.Text <> "" Then
                ordem &= " AND A7.CATEGORIA = " & CLng(categoriaTextBox.Text)
            End If

            If vinculoTextBox.Text <> "" Then
                ordem &= " AND A7.VINCRAIS = " & CLng(vinculoTextBox.Text)
            End If

            If especialidadeInicialTextBox.Text <> "" Then
                ordem &= " AND A7.Especialidade >= " & CLng(especialidadeInicialTextBox.Text)
            End If
            If especialidadeFinalTextBox.Text <> "" Then
                ordem &= " AND A7.Especialidade <= " & CLng(especialidadeFinalTextBox.Text)
            End If

            ' Only rows with ATIVID 0 pass when this option is checked; otherwise no status
            ' condition is added.
            If naoRelacionarDemitidosRadioButton.Checked Then
                ordem &= " AND A7.ATIVID = 0"
            End If

            ' At most one branch runs, the first in this order whose option is checked; each
            ' replaces ContarTodos with its own query result before the three selection filters
            ' narrow it.
            If servAdmNascSecrCarFunSecRadioButton.Checked Then
                ContarTodos = (New RelatorioGeralFuncionarioBusiness()).VerificaFuncionarioSecretaria(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                ' Layouts live at fixed paths; a missing file restores the form, closes the wait
                ' screen and stops before any report is shown.
                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralMedTrabalho.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The report object is new for each run, so only this layout and the data
                ' registered below are in it.
                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralMedTrabalho.mrt")

                ' If none of these orders is checked, no Funcionario data is registered for this
                ' layout.
                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                ElseIf secaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ToList())
                ElseIf dataAdmissaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.DTAADMISSAO).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.FUNCDESCR).ToList())
                End If
            ElseIf tempoAnteriorRadioButton.Checked Then
                ' This query gets an empty filter, so the ranges and dates built above do not
                ' apply here; only the three selections narrow the rows, and this layout offers
                ' code or name order only.
                ContarTodos = (New RelatorioGeralFuncionarioBusiness).VerificaFuncionarioTempoAnterior("")
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralTempoAnterior.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralTempoAnterior.mrt")

                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                End If
            ElseIf informacoesCTPSRadioButton.Checked Then
                ' Unlike the other branches, an empty or missing result stops here with a message
                ' instead of opening an empty report.
                ContarTodos = (New RelatorioGeralFuncionarioBusiness()).VerificaFuncionarioCTPS(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                If ContarTodos IsNot Nothing AndAlso ContarTodos.Count > 0 Then
                    For Each item In ContarTodos
                        ' Each kept row gets one lookup call, and its description is stored as
                        ' code, " - ", text: a CBO of 123 with text Abc shows as "123 - Abc". The
                        ' selections ran first, so dropped rows are never looked up.
                        Dim s As String = (New CBOBusiness).GetSingleFolhaAuxiliar(item.CBO)
                        item.DescricaoCBO = item.CBO & " - " & s
                    Next
                Else
                    ' The form is restored and the wait screen closed before the message box, as
                    ' in every stop that follows the query.
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Não existem Registros com as opções selecionadas!", MsgBoxStyle.Information)
                    Exit Sub
                End If

                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralCTPS.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralCTPS.mrt")
                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                ElseIf secaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ToList())
                ElseIf dataAdmissaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.DTAADMISSAO).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.FUNCDESCR).ToList())
                ElseIf CPFRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CPF).ToList())
                ElseIf RGRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.RG).ToList())
                ElseIf PISRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.PIS).ToList())
                End If
            ElseIf nomFuncAtivSecaoRadioButton.Checked Or nomAtivSecaoRadioButton.Checked Then
                ' Two options share this query and layout; they differ only in whether the
                ' function fields are shown, set below.
                ContarTodos = New RelatorioGeralFuncionarioBusiness().VerificaFuncionarioAtividade(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralAtividade.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralAtividade.mrt")
                If codigoRadioButton.Checked Then
                    ' Rows are always grouped by section first; the chosen order only sorts within
                    ' a section, and the section option sorts by code inside each section.
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Nome).ToList())
                ElseIf secaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList())
                ElseIf atividadeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.ATIVID).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.FUNCDESCR).ToList())
                End If
                ' Both components must exist in the layout under these names. They are hidden for
                ' the option without function and shown explicitly otherwise, so the output does
                ' not depend on how the layout file stores them.
                Dim funcaoTituloText As StiText = report.GetComponentByName("funcaoTituloText")
                Dim funcaoDescricaoText As StiText = report.GetComponentByName("funcaoDescricaoText")

                If nomAtivSecaoRadioButton.Checked Then
                    funcaoTituloText.Enabled = False
                    funcaoDescricaoText.Enabled = False
                Else
                    funcaoTituloText.Enabled = True
                    funcaoDescricaoText.Enabled = True
                End If
            ElseIf nomFuncAdmFuncInstFormRadioButton.Checked Then
                ' Formation layout; besides code, name, admission and function orders, the
                ' education option sorts by INSTRAIS.
                ContarTodos = New RelatorioGeralFuncionarioBusiness().VerificaFuncionarioFormacao(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralFormacao.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralFormacao.mrt")
                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                ElseIf dataAdmissaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.DTAADMISSAO).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.FUNCDESCR).ToList())
                ElseIf ordemEscolaridadeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.INSTRAIS).ToList())
                End If

            ElseIf nomFuncFuncComProvAtivRadioButton.Checked Then

                ' Same selection and ordering steps as the formation branch, but without
                ' admission-date order.
                ContarTodos = (New RelatorioGeralFuncionarioBusiness()).VerificaFuncionariosEfetivoComissao(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralEfetivoComissao.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralEfetivoComissao.mrt")
                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.FUNCDESCR).ToList())
                ElseIf ordemEscolaridadeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.INSTRAIS).ToList())
                End If

            ElseIf nomFuncFuncComProvAtivLotHistRadioButton.Checked Then
                ' Allotment-history variant: same filter string and the same five orders as the
                ' branch above, with its own business call and layout.
                ContarTodos = (New RelatorioGeralFuncionarioBusiness()).VerificaFuncionariosEfetivoComissaoLotacaoHistorico(ordem)
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()
                If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralLotacaoHistorico.mrt") Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_GeralLotacaoHistorico.mrt")
                If codigoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Codigo).ToList())
                ElseIf nomeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Nome).ToList())
                ElseIf codigoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.CGFUNCAO).ToList())
                ElseIf descricaoFuncaoRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.FUNCDESCR).ToList())
                ElseIf ordemEscolaridadeRadioButton.Checked Then
                    report.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.INSTRAIS).ToList())
                End If
            ElseIf TabPage1.Controls.OfType(Of RadioButton)().Any(Function(x) x.Checked) Then
                ' The first tab's layouts, each named after its option: the register of the month (of
                ' the year with Anual) as filtered above, the birthday month and the licence expiry
                ' where those layouts ask; the dismissed and the list by function read their own query.
                If Not anualFucaoCheckBox.Checked Then ordem &= " AND A7.MES = " & [Shared].Mes
                ' Index plus one becomes the month: index 0 gives MONTH = 1 and index 11 gives 12.
                ' With no pick (-1), or with anualCheckBox checked, every birth month passes.
                If aniversariantesRadioButton.Checked And Not anualCheckBox.Checked And mesAniversarianteComboBox.SelectedIndex >= 0 Then ordem &= " AND MONTH(A9.DTNASC) = " & (mesAniversarianteComboBox.SelectedIndex + 1)
                ' Licence bounds are applied only when the text parses as a date; unlike the
                ' fields above, an unparsable entry is ignored rather than rejected, and no length
                ' is checked.
                If CNHRadioButton.Checked And IsDate(dataInicialVencTextBox.Text) Then ordem &= " AND A9.CNHValidade >= '" & CDate(dataInicialVencTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                If CNHRadioButton.Checked And IsDate(dataFinalVencTextBox.Text) Then ordem &= " AND A9.CNHValidade <= '" & CDate(dataFinalVencTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                ' The dismissed option adds a dismissal-date condition to this call only; ordem
                ' itself is left unchanged.
                If desligadosRadioButton.Checked Then
                    ContarTodos = New RelatorioGeralFuncionarioBusiness().VerificaTodosFuncionarioDesligado(Sql:=ordem & " AND A7.DTDEMISSAO IS NOT NULL")
                ElseIf separadoFuncaoRadioButton.Checked Then
                    ContarTodos = New RelatorioGeralFuncionarioBusiness().VerificaTodosFuncionarioCargoFuncao(Sql:=ordem)
                Else
                    ContarTodos = New RelatorioGeralFuncionarioBusiness().VerificaTodosFuncionario(Sql:=ordem)
                End If
                ' The selections narrow whichever of the three result lists was fetched, before
                ' the layout is chosen.
                SelecaoSecoes()
                SelecaoFuncionarios()
                SelecaoFuncoes()

                ' The layout comes from the checked option's name: aniversariantesRadioButton
                ' becomes Aniversariantes, giving relatorio_GeralAniversariantes.mrt. First cannot
                ' fail here, because this branch runs only when some option on this tab is
                ' checked.
                Dim opcao As String = TabPage1.Controls.OfType(Of RadioButton)().First(Function(x) x.Checked).Name.Replace("RadioButton", "")
                ' Only the first letter is upper-cased and the rest is kept as written, so each
                ' option on this tab needs a layout file whose name matches its control.
                Dim layout As String = "C:\SyveLio\Folha_Net\relatorios\relatorio_Geral" & UCase(opcao(0)) & opcao.Substring(1) & ".mrt"
                If Not File.Exists(layout) Then
                    Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                report.Load(layout)
                ' The rows go in the order chosen, by code where the choice is none of these.
                Dim ordens As New Dictionary(Of RadioButton, Func(Of RelatorioGeralFuncionario, Object)) From {
                    {nomeRadioButton, Function(x) x.NOME}, {secaoRadioButton, Function(x) x.SECAO}, {atividadeRadioButton, Function(x) x.ATIVID}, {tipoMovimentoRadioButton, Function(x) x.TIPMOVTO},
                    {dataAdmissaoRadioButton, Function(x) x.DTAADMISSAO}, {codigoFuncaoRadioButton, Function(x) x.CGFUNCAO}, {descricaoFuncaoRadioButton, Function(x) x.FUNCAO}, {faixaSalarialRadioButton, Function(x) x.FXSAL},
                    {valorSalarioRadioButton, Function(x) x.SALARIO}, {dataDemissaoRadioButton, Function(x) x.DTDEMISSAO}, {bancoPagamentoRadioButton, Function(x) x.BCOPAGTO}, {agenciaRadioButton, Function(x) x.AGENCIA},
                    {vinculoRaisRadioButton, Function(x) x.VINCRAIS}, {CPFRadioButton, Function(x) x.CPF}, {RGRadioButton, Function(x) x.RG}, {PISRadioButton, Function(x) x.PIS}, {ordemEscolaridadeRadioButton, Function(x) x.INSTRAIS},
                    {ordemCategoriaRadioButton, Function(x) x.CATEGORIA}, {rhControleRadioButton, Function(x) x.RHControle}, {localTrabalhoRadioButton, Function(x) x.LocalTrabalho}}
                ' FirstOrDefault yields an empty pair when no listed option is checked; its Value
                ' is Nothing, so If falls back to code order. NOME and Nome name the same member,
                ' because VB ignores case.
                report.RegData("Funcionario", ContarTodos.OrderBy(If(ordens.FirstOrDefault(Function(o) o.Key.Checked).Value, Function(x) x.Codigo)).ToList())
            End If

            Application.DoEvents()
            ' Removes the database connections stored in the layout, so the report reads only the
            ' data registered through RegData.
            report.Dictionary.Databases.Clear()
            ' The layout must declare a variable named usuario; it receives [Shared].Usuario.
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            ' Restores the form and cursor and closes the wait screen before compiling and
            ' showing; DoEvents lets the form repaint first.
            Enabled = True
            Cursor = Cursors.Arrow
            Application.DoEvents()
            SplashScreenManager.CloseForm(False, True)
            Enabled = True
            report.RegData("Firma", dadosFirma)
            ' Compile builds the report from the loaded layout with the registered data, and Show
            ' then renders it and opens the preview.
            report.Compile()
            report.Show()
        Catch ex As Exception
            ' Any failure ends here, including CLng on non-numeric text, a business call or a
            ' layout load: the form and cursor are restored, the wait screen is closed, the
            ' message is shown, and no report opens.
            Enabled = True
            Cursor = Cursors.Arrow
            SplashScreenManager.CloseForm(False, True)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ' A selection saved for this screen (SelecaoForm, keyed by Me.Name) wins; without one, the lists
    ' SelecaoForm handed back narrow the rows, as on the other report screens.
    Public Sub SelecaoFuncionarios()
        ' Any error, such as a failed selection read, is swallowed and leaves ContarTodos as it
        ' was, so the report still opens without this narrowing.
        Try
            ' Selection codes saved for this screen are read by the form's Name; a non-empty list
            ' keeps only rows whose Codigo is in it.
            Dim selecao = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.Codigo)).ToList
            ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same rule is applied on SECAO. It runs first of the three, and each later filter works
    ''' on what it kept: sections {1,2} and then employee {10} leave employee 10 only if that
    ''' employee is in section 1 or 2. Errors leave the rows as they were.
    ''' </summary>
    Public Sub SelecaoSecoes()
        Try
            Dim selecao = New SelecaoSecaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.SECAO)).ToList
            ElseIf secoesNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.SECAO <> 0 And secoesNaoSelecionadosList.Contains(x.SECAO) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same rule is applied on CGFUNCAO with fucaoNaoSelecionadosList; rows with function 0 are
    ''' dropped only when that list is used, not by a saved selection.
    ''' </summary>
    Public Sub SelecaoFuncoes()
        Try
            Dim selecao = New SelecaoFuncaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.CGFUNCAO)).ToList
            ElseIf fucaoNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.CGFUNCAO <> 0 And fucaoNaoSelecionadosList.Contains(x.CGFUNCAO) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The print button runs the whole sequence of validating, fetching, filtering and showing;
    ''' ImprimirSQL is public, so it can also be called directly.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ImprimirSQL()
    End Sub

End Class
