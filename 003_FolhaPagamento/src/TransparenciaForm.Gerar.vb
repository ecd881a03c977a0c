' Handles the generate button of the transparency form. It first compares the screen choices with
' the stored default and offers to insert or update it. It then checks the employee, section and
' calculation-type inputs and builds a Stimulsoft report from a .mrt template chosen by the
' selected options. The payroll type fills reciboListTotal through GERA_RESUMIDA or
' GeraFolhaPagamento, and every other type fills transparenciaListTotal through Gera. Both lists
' pass through the same code and section filters, are registered under the name the template
' expects, and get the company record and user name. During generation the form is disabled behind
' a wait screen, and each Exit Sub after that point restores the form and closes the wait screen
' first.
Imports System.IO
Imports System.Data
Imports System.Linq
Imports System.Environment
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports Business
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components

Partial Public Class TransparenciaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole flow on the UI thread: default handling, input checks, data generation,
    ''' filtering, template loading, title setting and display, in that order. Saving the default
    ''' happens before the input checks, so a default can be stored even when the click then stops
    ''' on a validation message.
    ''' </summary>
    Private Sub gerarButton_Click(sender As Object, e As EventArgs) Handles gerarButton.Click

        ' The object built here is compared field by field with padrao below and is the one
        ' inserted or updated.
        padraoTransparencia = AlimentaObjeto()

        ' Stays False unless an Insert or Update runs and reports success, so declining a prompt
        ' leaves padrao as it was.
        Dim ret As Boolean

        Dim qtdPadroes As Integer

        ' A count of zero means no default is stored yet, which is why that case inserts and any
        ' other count updates.
        qtdPadroes = New TransparenciaBusiness().VerificaPadraoTransparencia()

        If qtdPadroes = 0 Then

            If MsgBox("Deseja gravar esta marcação da tela como Padrão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ret = New TransparenciaBusiness().Insert(padraoTransparencia)

            End If

        Else
            ' Only the six properties checked below decide whether the update prompt appears. The
            ' ElseIf chain stops at the first difference, which is enough because a single
            ' difference already sets the flag.
            Dim houveModificacao = False

            'Codigo que verifica se os parametros selecionados pelo usuário na tela é o padrão gravado no banco.
            If padraoTransparencia.Ordem <> padrao.Ordem Then

                houveModificacao = True

            ElseIf padraoTransparencia.TipoRelatorio <> padrao.TipoRelatorio Then

                houveModificacao = True

            ElseIf padraoTransparencia.Relacao <> padrao.Relacao Then

                houveModificacao = True

            ElseIf padraoTransparencia.Resumido <> padrao.Resumido Then

                houveModificacao = True

            ElseIf padraoTransparencia.IncluirReferencia <> padrao.IncluirReferencia Then

                houveModificacao = True

            ElseIf padraoTransparencia.Funcionario <> padrao.Funcionario Then

                houveModificacao = True

            End If

            ' With no difference there is no prompt and nothing is written.
            If houveModificacao Then

                If MsgBox("Os parâmetros selecionado na tela é diferente do padrão. Deseja gravar esta parametrização como padrão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    ret = New TransparenciaBusiness().Update(padraoTransparencia)

                End If

            End If
        End If
        ' What was saved is the default the next click compares with.
        If ret Then padrao = padraoTransparencia

        ' Declared before the checks but only loaded and filled after generation; the company
        ' record is fetched on every click, even one that stops at a check below.
        Dim report As StiReport
        Dim firmaRelatorio As Firma
        Dim txtCabecalhoTitulo As StiText

        report = New StiReport

        firmaRelatorio = New FirmaBusiness().GetFirma

        ' Val turns the text into a number, so "45" against "120" compares 45 with 120 and shows
        ' the message. A blank final box gives Val 0, which is why the second condition lets an
        ' empty final pass as an open upper bound.
        If Val(Me.funcionarioFinalTextBox.Text) < Val(Me.funcionarioInicialTextBox.Text) And Me.funcionarioFinalTextBox.Text <> "" Then

            MsgBox("Funcionário final deve ser maior que o funcionário inicial", MsgBoxStyle.Information)

            Me.funcionarioFinalTextBox.Text = ""

            Me.funcionarioFinalTextBox.Focus()

            Exit Sub

        End If

        ' Section codes are compared as text here, not through Val, so the result follows
        ' character order: "10" is less than "9" because "1" comes before "9". A blank final box
        ' is again treated as no upper bound.
        If Me.secaoFinalTextBox.Text < Me.secaoInicialTextBox.Text And Me.secaoFinalTextBox.Text <> "" Then

            MsgBox("Seção final deve ser maior que o seção inicial", MsgBoxStyle.Information)

            Me.secaoFinalTextBox.Text = ""

            Me.secaoFinalTextBox.Focus()

            Exit Sub

        End If

        ' For every type other than payroll, the summarised option only changes the printed
        ' layout, so the user may cancel once warned.
        If Me.resumidoCheckBox.CheckState = CheckState.Checked And Not Me.folhaPagamentoRadioButton.Checked Then

            If MsgBox("A opção Resumido tem a finalidade de mudar apenas o relatório. O arquivo Txt que é gerado será identico para ambas opções. Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then

                Exit Sub

            End If
        End If

        ' The payroll type produces only the report, so the user confirms before any generation
        ' starts.
        If Me.folhaPagamentoRadioButton.Checked Then

            If MsgBox("O tipo de relatório - Folha de Pagamento - irá gerar apenas o relatório com opção de envio do arquivo em .PDF." & vbCrLf & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Folha de Pagamento - Portal da Transparência") = MsgBoxResult.No Then

                Exit Sub

            End If
        End If

        ' An empty calculation type stops the click before the wait screen is shown, so nothing
        ' has to be restored.
        If Me.tipoCalculoComboBox.Text = "" Then

            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information, "Folha de Pagamento")

            Me.tipoCalculoComboBox.Focus()

            Exit Sub

        End If


        ' Any exception while preparing the wait screen is swallowed by the empty Catch, and
        ' generation goes on without it.
        Try

            Me.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            ' The two shared labels are set before the wait form is shown.
            [Shared].wkLabel1 = "Gerando Relatório..."

            [Shared].wkLabel2 = "Por favor, aguarde."

            Me.Enabled = False

            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)

            ' Lets the wait form paint before the long-running generation blocks the UI thread.
            Application.DoEvents()
        Catch
        End Try

        ' The payroll type uses reciboListTotal; every other type uses transparenciaListTotal and
        ' the Else branch below.
        If folhaPagamentoRadioButton.Checked Then

            If resumidoCheckBox.CheckState = CheckState.Checked Then

                ' reciboListTotal is read straight after this call, so it must hold the rows to
                ' print when it returns. This runs before the template check, so the data is
                ' generated even when the template turns out to be missing.
                GERA_RESUMIDA(Sql)

                ' On a missing template the form is re-enabled and the wait form closed before the
                ' message, since Exit Sub leaves nothing else to undo them.
                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                ' Both boxes filled gives an inclusive range, and only the initial box filled
                ' gives a lower bound. When only the final box is filled, neither branch matches
                ' and no employee filter applies.
                If Not (funcionarioInicialTextBox.Text = "") And Not (funcionarioFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text And x.Codigo <= funcionarioFinalTextBox.Text).ToList

                ElseIf Not (funcionarioInicialTextBox.Text = "") And (funcionarioFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text).ToList

                End If

                ' Same pattern for sections: a final section alone applies no filter, and bounds
                ' are inclusive.
                If Not (secaoInicialTextBox.Text = "") And Not (secaoFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text And x.SECAO <= secaoFinalTextBox.Text).ToList

                ElseIf Not (secaoInicialTextBox.Text = "") And (secaoFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text).ToList

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt")

                ' Rows are grouped by year, then month, then code or name. If neither ordering
                ' option is checked, no FolPagResumida data is registered.
                If Me.numericaRadioButton.Checked Then

                    report.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                End If

            Else

                ' Fills reciboListTotal for the detailed payroll report; the template check comes
                ' after the filtering here, unlike the summarised path.
                GeraFolhaPagamento(Sql)

                ' Same employee filter as the summarised path: a final code without an initial one
                ' is ignored.
                If Not (funcionarioInicialTextBox.Text = "") And Not (funcionarioFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text And x.Codigo <= funcionarioFinalTextBox.Text).ToList

                ElseIf Not (funcionarioInicialTextBox.Text = "") And (funcionarioFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text).ToList

                End If

                ' Same section filter: bounds are inclusive and compared with the text in the
                ' boxes.
                If Not (secaoInicialTextBox.Text = "") And Not (secaoFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text And x.SECAO <= secaoFinalTextBox.Text).ToList

                ElseIf Not (secaoInicialTextBox.Text = "") And (secaoFinalTextBox.Text = "") Then

                    reciboListTotal = reciboListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text).ToList

                End If

                ' Checked after filtering, so a missing template still costs a full data
                ' generation.
                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                ' The numeric order sorts only by year and month. OrderBy is stable, so within one
                ' month rows keep the order they had in reciboListTotal.
                If Me.numericaRadioButton.Checked Then

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")

                    report.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")

                    report.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                End If

                ' The detailed payroll template must contain a text component with this name.
                ' TipoCalc "D" selects the 13th-salary title and "M" the monthly one; any other
                ' value keeps the title stored in the template.
                Dim tituloRelatorio As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("tituloRelatorioText"), Stimulsoft.Report.Components.StiText)

                If TipoCalc = "D" Then

                    tituloRelatorio.Text.Value = "Folha de Pagamento - 13º Salário - Portal da Transparência"

                ElseIf TipoCalc = "M" Then

                    tituloRelatorio.Text.Value = "Folha de Pagamento - Portal da Transparência"

                End If

            End If

            ' Normal end of the payroll path: the UI is restored before the report window opens.
            Me.Enabled = True

            Me.Cursor = Cursors.Arrow

            Application.DoEvents()

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            Me.Enabled = True

            ' Clears the template's own database entries so the report works from the objects
            ' registered with RegData.
            report.Dictionary.Databases.Clear()

            ' The template must define a variable named "usuario"; it receives the current user
            ' from [Shared].
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            report.RegData("Firma", firmaRelatorio)

            ' Compile runs after every data source and variable is set, and Show then renders the
            ' report from them.
            report.Compile()

            report.Show()

        Else

            ' transparenciaListTotal is read straight after this call, so it must hold the
            ' generated rows when it returns.
            Gera()

            ' Same employee filter as the payroll path: both bounds give an inclusive range, an
            ' initial code alone gives a lower bound, and a final code alone applies no filter.
            If Not (funcionarioInicialTextBox.Text = "") And Not (funcionarioFinalTextBox.Text = "") Then

                transparenciaListTotal = transparenciaListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text And x.Codigo <= funcionarioFinalTextBox.Text).ToList

            ElseIf Not (funcionarioInicialTextBox.Text = "") And (funcionarioFinalTextBox.Text = "") Then

                transparenciaListTotal = transparenciaListTotal.Where(Function(x) x.Codigo >= funcionarioInicialTextBox.Text).ToList

            End If

            ' Same section filter, comparing the section with the text typed in the boxes.
            If Not (secaoInicialTextBox.Text = "") And Not (secaoFinalTextBox.Text = "") Then

                transparenciaListTotal = transparenciaListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text And x.SECAO <= secaoFinalTextBox.Text).ToList

            ElseIf Not (secaoInicialTextBox.Text = "") And (secaoFinalTextBox.Text = "") Then

                transparenciaListTotal = transparenciaListTotal.Where(Function(x) x.SECAO >= secaoInicialTextBox.Text).ToList

            End If

            ' The report-type checks below are separate If statements, not one ElseIf chain. When
            ' more than one matches, each loads its own template into the same report, and the
            ' last one loaded is shown.
            If Me.tipoRelatorio1RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia.mrt")

                If Me.numericaRadioButton.Checked Then

                    ' Numeric order is by employee code; alphabetical order is by name.
                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            End If

            ' Applies only to the summarised nominal list. It can match together with the first
            ' report type, and since it runs later its template replaces that one.
            If Me.resumidoCheckBox.CheckState = CheckState.Checked And Me.relacaoNominalRadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_TranspResumido.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TranspResumido.mrt")

                If Me.numericaRadioButton.Checked Then

                    ' Registered as TranspResumido, the name this template expects, rather than
                    ' Transparencia.
                    report.RegData("TranspResumido", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("TranspResumido", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

                ' All four components must exist in the summarised template, or the Enabled
                ' assignments below fail.
                Dim refTextt As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("referenciaText"), Stimulsoft.Report.Components.StiText)

                Dim descRefTextt As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("descReferenciaText"), Stimulsoft.Report.Components.StiText)

                Dim valorTextt As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("valorText"), Stimulsoft.Report.Components.StiText)

                Dim descValorTextt As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("descValorText"), Stimulsoft.Report.Components.StiText)

                ' Repeats the enclosing condition, so inside this block the four reference and
                ' value fields are always hidden.
                If Me.resumidoCheckBox.CheckState = CheckState.Checked And Me.relacaoNominalRadioButton.Checked Then

                    refTextt.Enabled = False

                    descRefTextt.Enabled = False

                    valorTextt.Enabled = False

                    descValorTextt.Enabled = False

                End If

            End If

            ' The position and salary list registers under the same TranspResumido name. Numeric
            ' order sorts by position (Funcao) and alphabetical order by its description.
            If Me.relacaoCargoSalRadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_TranspResumidoCargoSalario.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TranspResumidoCargoSalario.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("TranspResumido", transparenciaListTotal.OrderBy(Function(x) x.Funcao).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("TranspResumido", transparenciaListTotal.OrderBy(Function(x) x.DESCRICAO).ToList)

                End If

            End If

            ' Report types 2 and 3 share one template pair; the net-pay checkbox picks the version
            ' without the net column.
            If Me.tipoRelatorio2RadioButton.Checked Or Me.tipoRelatorio3RadioButton.Checked Then

                ' Checked selects relatorio_Transparencia_SemLiquido, unchecked selects
                ' relatorio_Transparencia1.
                If Me.LiquidoCheckBox.CheckState = CheckState.Checked Then

                    If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia_SemLiquido.mrt") = False Then

                        Me.Enabled = True

                        Me.Cursor = Cursors.Arrow

                        Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                        Me.Enabled = True

                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                        Exit Sub

                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia_SemLiquido.mrt")

                Else

                    If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia1.mrt") = False Then

                        Me.Enabled = True

                        Me.Cursor = Cursors.Arrow

                        Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                        Me.Enabled = True

                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                        Exit Sub

                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia1.mrt")

                End If

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

                ' Both templates in this pair must contain these two components, because both are
                ' read whenever type 2 or 3 is selected.
                Dim fact As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("facultativoText"), Stimulsoft.Report.Components.StiText)

                Dim descfact As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("descFacultativoText"), Stimulsoft.Report.Components.StiText)

                ' Type 3 hides the optional fields and type 2 shows them. Both are set explicitly,
                ' so the result does not depend on how the template was saved.
                If Me.tipoRelatorio3RadioButton.Checked Then

                    fact.Enabled = False

                    descfact.Enabled = False

                Else

                    fact.Enabled = True

                    descfact.Enabled = True

                End If

            End If

            ' Type 4 groups rows by movement-type description, then orders by code or name inside
            ' each group.
            If Me.tipoRelatorio4RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia2.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia2.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.DescricaoTipMovto).ThenBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.DescricaoTipMovto).ThenBy(Function(x) x.NOME).ToList)

                End If

            End If

            ' Report type 5 picks a template by the reference checkbox. Checked loads
            ' relatorio_Transparencia4 and unchecked loads relatorio_Transparencia3.
            If Me.tipoRelatorio5RadioButton.Checked Then

                ' Repeats the outer type-5 test, so the ElseIf below is reached exactly when the
                ' reference box is unchecked.
                If Me.tipoRelatorio5RadioButton.Checked And Me.incluiReferenciaCheckBox.CheckState = CheckState.Checked Then

                    If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia4.mrt") = False Then

                        Me.Enabled = True

                        Me.Cursor = Cursors.Arrow

                        Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                        Me.Enabled = True

                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                        Exit Sub

                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia4.mrt")

                ElseIf Me.tipoRelatorio5RadioButton.Checked Then

                    If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia3.mrt") = False Then

                        Me.Enabled = True

                        Me.Cursor = Cursors.Arrow

                        Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                        Me.Enabled = True

                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                        Exit Sub

                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia3.mrt")

                End If

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            End If

            ' Type 7 loads relatorio_Transparencia5 and sorts like type 4: movement-type
            ' description first, then code or name.
            If Me.tipoRelatorio7RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia5.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia5.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.DescricaoTipMovto).ThenBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.DescricaoTipMovto).ThenBy(Function(x) x.NOME).ToList)

                End If

            End If

            ' Radio button numbers do not match template numbers: type 10 loads
            ' relatorio_Transparencia8.
            If Me.tipoRelatorio10RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia8.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia8.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If


            End If

            ' One ElseIf chain maps types 8, 9, 11, 12 and 13 to templates 6, 7, 9, 12 and 13, and
            ' each is ordered by code or name.
            If Me.tipoRelatorio8RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia6.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia6.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            ElseIf Me.tipoRelatorio9RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia7.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia7.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            ElseIf Me.tipoRelatorio11RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia9.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia9.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            ElseIf Me.tipoRelatorio12RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia12.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia12.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            ElseIf Me.tipoRelatorio13RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia13.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia13.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If


            End If

            ' Type 14 loads relatorio_Transparencia14 and is ordered by code or name.
            If Me.tipoRelatorio14RadioButton.Checked Then

                If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia14.mrt") = False Then

                    Me.Enabled = True

                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()

                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                    Me.Enabled = True

                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)

                    Exit Sub

                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Transparencia14.mrt")

                If Me.numericaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.Codigo).ToList)

                ElseIf Me.alfabeticaRadioButton.Checked Then

                    report.RegData("Transparencia", transparenciaListTotal.OrderBy(Function(x) x.NOME).ToList)

                End If

            End If

            ' Whichever template was loaded last must contain a text component named tituloText,
            ' since it is written to below.
            txtCabecalhoTitulo = CType(report.GetComponentByName("tituloText"), Stimulsoft.Report.Components.StiText)

            ' TipoCalc "M" and "D" set the base titles. Any other value keeps the template's title
            ' unless one of the overrides below applies.
            If TipoCalc = "M" Then

                txtCabecalhoTitulo.Text.Value = "Portal da Transparência - Folha Mensal"

            ElseIf TipoCalc = "D" Then

                txtCabecalhoTitulo.Text.Value = "Portal da Transparência - 13º Salário"

            End If

            ' The overrides below run after the base title and replace it. For example, with
            ' TipoCalc "D" and a provision form at index 2, the title becomes "Folha Mensal - "
            ' followed by the combo text, and the 13th-salary wording is gone.
            If Me.tipoRelatorio8RadioButton.Checked And Me.formaProvimentoComboBox.SelectedIndex = 0 Then

                ' With type 8 and the first provision entry, the efetivo radio chooses between the
                ' Efetivos and Comissionados titles.
                If Me.efetivoRadioButton.Checked Then

                    txtCabecalhoTitulo.Text.Value = "Portal da Transparência - Folha Mensal - Efetivos"

                Else

                    txtCabecalhoTitulo.Text.Value = "Portal da Transparência - Folha Mensal - Comissionados"

                End If

            ElseIf Me.formaProvimentoComboBox.SelectedIndex <> 0 And Not Me.tipoRelatorio9RadioButton.Checked Then

                txtCabecalhoTitulo.Text.Value = "Portal da Transparência - Folha Mensal - " & Me.formaProvimentoComboBox.Text & ""

            End If


            ' Runs last, so for type 9 this title replaces any title set above.
            If Me.tipoRelatorio9RadioButton.Checked Then

                txtCabecalhoTitulo.Text.Value = "Portal da Transparência - Folha Mensal - Estagiários e/ou Legionários Mirins"

            End If

            ' Normal end of this path: the UI is restored before the message and the report
            ' window.
            Me.Enabled = True

            Me.Cursor = Cursors.Arrow

            Application.DoEvents()

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            Me.Enabled = True

            ' The message is built from [Shared].Mes and [Shared].Ano joined with no separator,
            ' and it is shown before the report opens.
            MsgBox("Arquivo C:\Transparencia" & [Shared].Mes & [Shared].Ano & ".csv gerado com sucesso.", MsgBoxStyle.Information)

            ' Same final steps as the payroll path: clear the template's database entries, set the
            ' user variable, register the company record, compile and show.
            report.Dictionary.Databases.Clear()

            report.Dictionary.Variables("usuario").Value = [Shared].Usuario

            report.RegData("Firma", firmaRelatorio)

            report.Compile()

            report.Show()

        End If

    End Sub

End Class
