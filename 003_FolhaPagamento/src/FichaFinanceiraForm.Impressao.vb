' Builds and previews the financial record report for the payroll form when the print button is
' clicked. The click handler validates the year, employee, section and function ranges and uses
' SomenteDigitos to make sure every filter holds only digits. It then builds SQL condition
' fragments in the form fields Sql and SqlAf and passes them to
' FichaFinanceiraBusiness.VerificaAfastado to test whether any record matches. If one does,
' GeraFun or GeraAut runs, and fichaListTotal is bound to a Stimulsoft template chosen from Modelo
' and the option check boxes. A wait screen disables the form during generation, and every
' missing-template exit after it opens closes it and re-enables the form before returning.
Imports Business

Partial Public Class FichaFinanceiraForm
    Inherits Form

    ''' <summary>
    ''' Validates in a fixed order (years, employee range, section range, function range, digits
    ''' only) and stops at the first failure with a message. It then builds the filters, checks for
    ''' matches and previews the report. Some failure messages are not followed by Exit Sub, but the
    ''' run still ends there because every later step sits inside the Else branches of those checks.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' A new StiReport is created on each click, so nothing from an earlier template carries
        ' over. The company data is fetched on every click, before any validation, and is
        ' registered as the Firma source just before the preview.
        Dim Report As New Stimulsoft.Report.StiReport, dadosFirma As Firma = (New FirmaBusiness).GetFirma()


        ' A year range needs an item selected in both combos, and SelectedIndex is -1 when none
        ' is. Or evaluates both sides here, which does nothing harmful because neither side has
        ' side effects.
        If exercicioInicialComboBox.SelectedIndex = -1 Or exercicioFinalComboBox.SelectedIndex = -1 Then
            MsgBox("Intervalo de anos obrigatório.", MsgBoxStyle.Critical)
            ' Focus goes to the initial combo when its text is empty. When the initial combo has
            ' text but no selected item, focus goes to the final combo instead.
            If exercicioInicialComboBox.Text = "" Then
                exercicioInicialComboBox.Focus()
            Else
                exercicioFinalComboBox.Focus()
            End If

        Else
            ' This compares the Text strings, not numbers. For year strings of the same length,
            ' such as "2019" and "2020", text order matches numeric order, so a span from 2020 to
            ' 2019 is rejected and an equal pair passes.
            If exercicioFinalComboBox.Text < exercicioInicialComboBox.Text Then
                MsgBox("O exercício final não pode ser menor que o exercício inicial.", MsgBoxStyle.Critical)
                ' Focus goes to the final combo, since it is the value compared against the start.
                exercicioFinalComboBox.Focus()

            Else
                ' And binds tighter than Or, so this reads as (initial filled and final empty) or
                ' (initial empty and final filled): exactly one end of the employee range given.
                ' Both empty means no employee filter, and both filled means a range.
                If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Or funcionarioInicialTextBox.Text = "" And funcionarioFinalTextBox.Text <> "" Then
                    MsgBox("Favor preencher Funcionário Inicial e Final!", MsgBoxStyle.Information)
                Else
                    ' Runs only when both ends are present, so an empty pair skips the range
                    ' comparison entirely.
                    If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                        ' Val reads the leading number of each string. For "150" to "20" it yields
                        ' 150 and 20, and 20 < 150 rejects the range, even though "20" would sort
                        ' after "150" as text.
                        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
                            MsgBox("Funcionário final deve ser maior que o funcionário inicial.", MsgBoxStyle.Information)
                            funcionarioFinalTextBox.Focus()
                            ' This is the first check that leaves the handler directly; the checks
                            ' before it rely on the nested Else chain instead.
                            Exit Sub
                        End If
                    End If


                    ' Same exactly-one-end rule as the employee range, applied to sections; after
                    ' this message nothing else runs because the rest of the handler lives in the
                    ' Else.
                    If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text = "" Or secaoInicialTextBox.Text = "" And secaoFinalTextBox.Text <> "" Then
                        MsgBox("Favor preencher Seção Inicial e Final!", MsgBoxStyle.Information)
                    Else
                        ' When both section boxes are empty, Val returns 0 for each and 0 < 0 is
                        ' false, so an empty range passes. The one-end-only case was already
                        ' excluded above.
                        If Val(secaoFinalTextBox.Text) < Val(secaoInicialTextBox.Text) And secaoFinalTextBox.Text <> "" Then
                            ' Only a final value numerically below the initial is rejected, so
                            ' equal ends select a single section.
                            MsgBox("Seção final deve ser maior que a seção inicial.", MsgBoxStyle.Information)
                            secaoFinalTextBox.Focus()
                        Else
                            ' The function range gets the same pair of checks as sections: both
                            ' ends or neither, then the final not below the initial by Val.
                            If funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text = "" Or funcaoInicialTextBox.Text = "" And funcaoFinalTextBox.Text <> "" Then
                                MsgBox("Favor preencher Função Inicial e Final!", MsgBoxStyle.Information)
                            Else
                                If Val(funcaoFinalTextBox.Text) < Val(funcaoInicialTextBox.Text) And funcaoFinalTextBox.Text <> "" Then
                                    MsgBox("Função final deve ser maior que a função inicial.", MsgBoxStyle.Information)
                                    funcaoFinalTextBox.Focus()
                                Else
                                    ' Every filter box, including the five link boxes, is checked
                                    ' here because their text is concatenated straight into the
                                    ' SQL fragments built below. The range comparisons above ran
                                    ' first using Val, so a non-numeric entry can pass them and is
                                    ' only rejected at this step.
                                    If Not SomenteDigitos(vinculo1TextBox.Text, vinculo2TextBox.Text, vinculo3TextBox.Text, vinculo4TextBox.Text, vinculo5TextBox.Text, funcionarioInicialTextBox.Text, funcionarioFinalTextBox.Text, secaoInicialTextBox.Text, secaoFinalTextBox.Text, funcaoInicialTextBox.Text, funcaoFinalTextBox.Text) Then
                                        MsgBox("Os filtros devem conter apenas números.", MsgBoxStyle.Information)
                                        ' Exiting here leaves Sql and ContarTodos as they were
                                        ' from the previous click, since they are reset only after
                                        ' this check.
                                        Exit Sub
                                    End If

                                    ' Sql, Sqlano and SqlAf are form-level fields that keep their
                                    ' values between clicks, so they are emptied before the
                                    ' fragments are rebuilt.
                                    Sql = ""
                                    Sqlano = ""
                                    SqlAf = ""

                                    ' ContarTodos is also form-level; it is cleared here and then
                                    ' replaced by the result of VerificaAfastado below.
                                    ContarTodos.Clear()


                                    ' The link filter is built only when the filled boxes form a
                                    ' prefix: box 1 alone, boxes 1 to 2, 1 to 3, 1 to 4, or all
                                    ' five. Any other pattern, such as boxes 1 and 3 filled with
                                    ' box 2 empty, matches no branch and leaves Sql empty, so no
                                    ' link filter applies. Example: "10" and "20" in boxes 1 and 2
                                    ' give "AND (A7.VINCRAIS = 10 OR A7.VINCRAIS = 20)".
                                    If vinculo1TextBox.Text <> "" And vinculo2TextBox.Text <> "" And vinculo3TextBox.Text <> "" And vinculo4TextBox.Text <> "" And vinculo5TextBox.Text <> "" Then
                                        Sql = "AND (A7.VINCRAIS = " & vinculo1TextBox.Text & " OR A7.VINCRAIS = " & vinculo2TextBox.Text & " OR A7.VINCRAIS = " & vinculo3TextBox.Text & " OR A7.VINCRAIS = " & vinculo4TextBox.Text & " OR A7.VINCRAIS = " & vinculo5TextBox.Text & ")"
                                    ElseIf vinculo1TextBox.Text <> "" And vinculo2TextBox.Text <> "" And vinculo3TextBox.Text <> "" And vinculo4TextBox.Text <> "" And vinculo5TextBox.Text = "" Then
                                        Sql = "AND (A7.VINCRAIS = " & vinculo1TextBox.Text & " OR A7.VINCRAIS = " & vinculo2TextBox.Text & " OR A7.VINCRAIS = " & vinculo3TextBox.Text & " OR A7.VINCRAIS = " & vinculo4TextBox.Text & ")"
                                    ElseIf vinculo1TextBox.Text <> "" And vinculo2TextBox.Text <> "" And vinculo3TextBox.Text <> "" And vinculo4TextBox.Text = "" And vinculo5TextBox.Text = "" Then
                                        Sql = "AND (A7.VINCRAIS = " & vinculo1TextBox.Text & " OR A7.VINCRAIS = " & vinculo2TextBox.Text & " OR A7.VINCRAIS = " & vinculo3TextBox.Text & ")"
                                    ElseIf vinculo1TextBox.Text <> "" And vinculo2TextBox.Text <> "" And vinculo3TextBox.Text = "" And vinculo4TextBox.Text = "" And vinculo5TextBox.Text = "" Then
                                        Sql = "AND (A7.VINCRAIS = " & vinculo1TextBox.Text & " OR A7.VINCRAIS = " & vinculo2TextBox.Text & ")"
                                    ElseIf vinculo1TextBox.Text <> "" And vinculo2TextBox.Text = "" And vinculo3TextBox.Text = "" And vinculo4TextBox.Text = "" And vinculo5TextBox.Text = "" Then
                                        Sql = "AND (A7.VINCRAIS = " & vinculo1TextBox.Text & ")"
                                    End If

                                    ' Each fragment starts with AND, so Sql is a chain of extra
                                    ' conditions rather than a complete WHERE clause. Without an
                                    ' employee range, a fixed 000000 to 999999 range on A9.CHAPA
                                    ' is appended instead, so the chain always holds a CHAPA
                                    ' condition.
                                    If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                                        Sql &= " AND A9.CHAPA >= " & funcionarioInicialTextBox.Text & " AND A9.CHAPA <= " & funcionarioFinalTextBox.Text & ""
                                    Else
                                        Sql &= " AND A9.CHAPA >= 000000  AND A9.CHAPA <= 999999"
                                    End If

                                    ' Sections follow the same pattern, with a default span of
                                    ' 0000000 to 9999999 on A7.SECAO when no range is typed.
                                    If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                                        Sql &= " AND A7.SECAO >= " & secaoInicialTextBox.Text & " AND A7.SECAO <= " & secaoFinalTextBox.Text & ""
                                    Else
                                        Sql &= " AND A7.SECAO >= 0000000 AND A7.SECAO <= 9999999"
                                    End If

                                    ' With a typed function range, rows whose A7.CGFUNCAO is NULL
                                    ' fall outside it. The default branch adds OR A7.CGFUNCAO IS
                                    ' NULL so those rows are kept when no range is given, and its
                                    ' parentheses stop the OR from escaping the surrounding AND
                                    ' conditions.
                                    If funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                                        Sql &= " AND A7.CGFUNCAO >= " & funcaoInicialTextBox.Text & " AND A7.CGFUNCAO <= " & funcaoFinalTextBox.Text & ""
                                    Else
                                        Sql &= " AND (A7.CGFUNCAO >= 0000 AND A7.CGFUNCAO <= 9999 OR A7.CGFUNCAO IS NULL)"
                                    End If

                                    ' SqlAf is kept apart from Sql and stays empty when the box is
                                    ' unchecked, since it was reset above.
                                    If afastadosCheckBox.CheckState = CheckState.Checked Then
                                        ' Limits rows to A7.ATIVID = 2 in the month held by
                                        ' [Shared].Mes; with Mes equal to 3 the fragment is " AND
                                        ' (A7.ATIVID = 2 and A7.MES = 3)".
                                        SqlAf = " AND (A7.ATIVID = 2 and A7.MES = " & [Shared].Mes & ")"
                                    End If

                                    ' The year check at the top guarantees a selected item, so
                                    ' both texts are normally present. CInt raises an exception if
                                    ' a text is not a whole number. If either text were empty,
                                    ' AnIni and AnFim would keep their values from the previous
                                    ' click.
                                    If exercicioInicialComboBox.Text <> "" And exercicioFinalComboBox.Text <> "" Then
                                        AnIni = CInt(exercicioInicialComboBox.Text)
                                        ' AnIni and AnFim are read again after the template is
                                        ' loaded, to pick which group band receives the page
                                        ' break.
                                        AnFim = CInt(exercicioFinalComboBox.Text)
                                    End If

                                    ' The fragments and the year span go to VerificaAfastado. Only
                                    ' the size of the returned collection is used here, as an
                                    ' existence test before the heavier report generation.
                                    ContarTodos = (New FichaFinanceiraBusiness).VerificaAfastado(Sql, AnIni, AnFim, SqlAf)


                                    ' With no match, only a message is shown; the wait screen has
                                    ' not been opened yet, so nothing needs restoring.
                                    If ContarTodos.Count = 0 Then
                                        MsgBox("Não existem registros para esta consulta!", MsgBoxStyle.Information)
                                    Else

                                        ' The form is disabled with a wait cursor, and the two
                                        ' [Shared] labels are set before the DevExpress splash
                                        ' form is shown. Any exception in this block is swallowed,
                                        ' so a failure to show the wait screen does not stop
                                        ' report generation.
                                        Try
                                            ' Disabling the form keeps the print button from being
                                            ' clicked again while this click is still generating.
                                            Me.Enabled = False : Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                                            [Shared].wkLabel1 = "Gerando Relatório..."
                                            [Shared].wkLabel2 = "Por favor, aguarde."
                                            Me.Enabled = False
                                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                                            ' DoEvents lets the splash form paint before the
                                            ' long-running work below occupies the UI thread.
                                            Application.DoEvents()
                                        Catch
                                        End Try

                                        ' With the employee option, the SQL fragments are passed
                                        ' to GeraFun; otherwise GeraAut is called with no
                                        ' arguments. The templates below read their rows from
                                        ' fichaListTotal.
                                        If funcionarioRadioButton.Checked Then
                                            GeraFun(Sql, SqlAf)
                                        Else
                                            GeraAut()
                                        End If


                                        ' Modelo selects between two template families. Model 1
                                        ' picks one of two files by the hour-detail option alone,
                                        ' while every other value falls through to the model 2
                                        ' rules in the Else.
                                        If Modelo = 1 Then
                                            If detalharHoraCheckBox.CheckState = CheckState.Unchecked Then
                                                ' Each template is checked on disk before loading.
                                                ' When it is missing, the form is re-enabled, the
                                                ' cursor restored and the splash closed before the
                                                ' message and Exit Sub; without these steps the form
                                                ' would stay disabled behind an open wait screen.
                                                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina.mrt") Then
                                                    Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True
                                                    ' The message comes after the splash is closed, so
                                                    ' it is not covered by the wait screen.
                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                Else


                                                    ' Load reads the template from the same fixed
                                                    ' absolute path that File.Exists just tested.
                                                    Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina.mrt")

                                                    If numericaRadioButton.Checked = True Then
                                                        ' The list is sorted before registration: numeric
                                                        ' order is by Codigo then Ano, and alphabetical
                                                        ' order is by Nome then Ano. If neither radio button
                                                        ' is checked, no FichaFinanceira data is registered
                                                        ' for the template.
                                                        Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                    ElseIf alfabeticaRadioButton.Checked = True Then
                                                        ' Within the same Nome, records come in ascending
                                                        ' Ano.
                                                        Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                    End If

                                                    ' A multi-year span breaks pages at GroupHeaderBand3
                                                    ' and a single year at GroupHeaderBand2; for
                                                    ' example, 2022 to 2023 sets band 3, while 2023 to
                                                    ' 2023 sets band 2. The named band must exist in the
                                                    ' loaded template, because the cast result is used
                                                    ' directly to set NewPageBefore.
                                                    If AnIni <> AnFim Then
                                                        CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                    Else
                                                        CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                    End If

                                                End If
                                            Else
                                                ' The hour-detail variant of model 1 uses its own
                                                ' template but the same sort and page-break rules as
                                                ' the plain one.
                                                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFinaDet.mrt") Then
                                                    Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True
                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                Else

                                                    Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFinaDet.mrt")

                                                    If numericaRadioButton.Checked = True Then
                                                        Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                    ElseIf alfabeticaRadioButton.Checked = True Then
                                                        Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                    End If

                                                    ' Model 1 always forces the group page break; the
                                                    ' no-page-break option is not consulted in this
                                                    ' family.
                                                    If AnIni <> AnFim Then
                                                        CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                    Else
                                                        CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                    End If

                                                End If
                                            End If
                                        Else
                                            ' In model 2, separation by code selects the Sep
                                            ' templates. The three blocks below test bases and
                                            ' hour detail independently, so more than one of them
                                            ' can load a template in a single run.
                                            If separarPorCodigoCheckBox.CheckState = CheckState.Checked Then
                                                ' Only the case with neither bases nor hour detail
                                                ' uses relatorio_FichaFina2Sep.mrt, and it is the
                                                ' only Sep template whose page break is set in code.
                                                If separarPorCodigoCheckBox.CheckState = CheckState.Checked And basesCheckBox.CheckState = CheckState.Unchecked And detalharHoraCheckBox.CheckState = CheckState.Unchecked Then
                                                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Sep.mrt") Then
                                                        Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                        Application.DoEvents()
                                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                        Me.Enabled = True
                                                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    Else
                                                        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Sep.mrt")

                                                        If numericaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                        ElseIf alfabeticaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                        End If

                                                        ' With naoSaltarPagina checked the group-header page
                                                        ' break is turned off, and unchecked turns it on.
                                                        ' The band chosen again depends on whether AnIni and
                                                        ' AnFim differ.
                                                        If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked Then
                                                            If AnIni <> AnFim Then
                                                                CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = False
                                                            Else
                                                                CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = False
                                                            End If
                                                        Else
                                                            If AnIni <> AnFim Then
                                                                CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                            Else
                                                                CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                            End If
                                                        End If
                                                    End If
                                                End If

                                                ' With bases checked, the no-page-break option
                                                ' chooses between the Detalhe2Sep and DetalheSep
                                                ' templates instead of setting NewPageBefore, so the
                                                ' break behaviour here is whatever the template
                                                ' defines.
                                                If basesCheckBox.CheckState = CheckState.Checked Then
                                                    If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked Then
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe2Sep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe2Sep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If

                                                        End If
                                                    Else
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetalheSep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetalheSep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If

                                                        End If
                                                    End If
                                                End If

                                                ' Hour detail is tested after bases, so when both
                                                ' are checked this block's Load runs last and its
                                                ' template is the one previewed.
                                                If detalharHoraCheckBox.CheckState = CheckState.Checked Then
                                                    If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked Then
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Det2Sep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Det2Sep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If

                                                        End If
                                                    Else
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetSep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetSep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If

                                                        End If
                                                    End If
                                                End If
                                            Else

                                                ' Without separation by code, bases selects
                                                ' FichaFina2Detalhe2 when no page break is wanted
                                                ' and FichaFina2Detalhe otherwise.
                                                If basesCheckBox.CheckState = CheckState.Checked Then
                                                    If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked Then
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe2.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe2.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If
                                                        End If
                                                    Else
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Detalhe.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If
                                                        End If
                                                    End If

                                                End If

                                                ' The hour-detail case here loads the same Det2Sep
                                                ' and DetSep files as the separated branch, chosen
                                                ' by the same page-break option, and it also runs
                                                ' after the bases block.
                                                If detalharHoraCheckBox.CheckState = CheckState.Checked Then
                                                    If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked Then
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Det2Sep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2Det2Sep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If
                                                        End If
                                                    Else
                                                        If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetSep.mrt") Then
                                                            Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                            Application.DoEvents()
                                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                            Me.Enabled = True
                                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                            Exit Sub
                                                        Else
                                                            Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2DetSep.mrt")

                                                            If numericaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                            ElseIf alfabeticaRadioButton.Checked = True Then
                                                                Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                            End If
                                                        End If
                                                    End If
                                                End If

                                                ' The plain model 2 layout requires bases and hour
                                                ' detail unchecked, and funcionarioExercicio
                                                ' unchecked unless naoSaltarPagina is checked.
                                                ' Both page-break states use the same template and
                                                ' differ only in NewPageBefore.
                                                If naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Checked AndAlso basesCheckBox.CheckState = CheckState.Unchecked AndAlso detalharHoraCheckBox.CheckState = CheckState.Unchecked Then
                                                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2.mrt") Then
                                                        Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                        Application.DoEvents()
                                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                        Me.Enabled = True
                                                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    Else
                                                        ' NewPageBefore False gives continuous output with
                                                        ' no page break at each group header.
                                                        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2.mrt")

                                                        If numericaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                        ElseIf alfabeticaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                        End If

                                                        If AnIni <> AnFim Then
                                                            CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = False
                                                        Else
                                                            CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = False
                                                        End If
                                                    End If
                                                ElseIf naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Unchecked AndAlso basesCheckBox.CheckState = CheckState.Unchecked AndAlso detalharHoraCheckBox.CheckState = CheckState.Unchecked AndAlso funcionarioExercicioCheckBox.Checked = False Then
                                                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2.mrt") Then
                                                        Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                        Application.DoEvents()
                                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                        Me.Enabled = True
                                                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    Else
                                                        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2.mrt")

                                                        If numericaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                        ElseIf alfabeticaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                        End If

                                                        If AnIni <> AnFim Then
                                                            ' With the break on, each new group header starts a
                                                            ' new page.
                                                            CType(Report.GetComponentByName("GroupHeaderBand3"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                        Else
                                                            CType(Report.GetComponentByName("GroupHeaderBand2"), Stimulsoft.Report.Components.StiGroupHeaderBand).NewPageBefore = True
                                                        End If

                                                    End If


                                                End If


                                                ' This is exactly the case excluded by the previous
                                                ' ElseIf: page breaks on, neither bases nor hour
                                                ' detail, and grouping by employee and year
                                                ' requested. Its page break is left as the template
                                                ' defines it.
                                                If funcionarioExercicioCheckBox.Checked = True AndAlso naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Unchecked AndAlso basesCheckBox.CheckState = CheckState.Unchecked AndAlso detalharHoraCheckBox.CheckState = CheckState.Unchecked Then
                                                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2GrupoFunAno.mrt") Then
                                                        Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                                        Application.DoEvents()
                                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                        Me.Enabled = True
                                                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    Else
                                                        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaFina2GrupoFunAno.mrt")

                                                        If numericaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Codigo, x.Ano Select x).ToList)
                                                        ElseIf alfabeticaRadioButton.Checked = True Then
                                                            Report.RegData("FichaFinanceira", (From x As FichaFinanceira In fichaListTotal Order By x.Nome, x.Ano Select x).ToList)
                                                        End If

                                                    End If

                                                End If


                                            End If
                                        End If

                                        ' The summary band is looked up by name and may be absent
                                        ' from the loaded template. In that case TryCast returns
                                        ' Nothing and the retroactive-payments option has no
                                        ' effect; when the band is present, it is shown only if
                                        ' the box is checked.
                                        Dim ResumoRetroativo = TryCast(Report.GetComponentByName("ReportSummaryBand1"), Stimulsoft.Report.Components.StiComponent)
                                        If ResumoRetroativo IsNot Nothing Then
                                            ResumoRetroativo.Enabled = pagamentosRetroativoCheckBox.Checked
                                        End If


                                        ' DoEvents lets pending UI messages run before the report
                                        ' is finalised.
                                        Application.DoEvents()
                                        ' Removes the database connections stored in the loaded
                                        ' template's dictionary, leaving the data supplied through
                                        ' RegData.
                                        Report.Dictionary.Databases.Clear()

                                        ' The variable is looked up by name, so each template
                                        ' loaded above needs a variable called usuario.
                                        Report.Dictionary.Variables("usuario").Value = [Shared].Usuario
                                        ' The company data fetched at the start of the click is
                                        ' registered here, next to the FichaFinanceira list
                                        ' registered during template selection.
                                        Report.RegData("Firma", dadosFirma)
                                        ' The UI is restored and the splash closed before
                                        ' compiling and showing, so the preview window does not
                                        ' open behind the wait screen.
                                        Me.Enabled = True : Me.Cursor = System.Windows.Forms.Cursors.Arrow
                                        Application.DoEvents()
                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)

                                        Me.Enabled = True
                                        ' Compile runs after every template change and data
                                        ' registration above, and Show then opens the preview
                                        ' window, which is the last step of the click.
                                        Report.Compile()
                                        Report.Show()
                                    End If

                                End If
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every non-null argument, after white space at both ends is trimmed,
    ''' holds nothing but the characters 0 to 9. An empty or blank string passes, so empty optional
    ''' filters are accepted. Examples: " 12 " passes, "12 3" fails on the inner space, and "-5" and
    ''' "1.5" fail on the sign and the point.
    ''' </summary>
    Private Function SomenteDigitos(ParamArray valores() As String) As Boolean
        For Each valor As String In valores
            ' Nothing values are skipped rather than rejected.
            If valor Is Nothing Then Continue For
            For Each caractere As Char In valor.Trim()
                ' Char comparison is by code value, so only ASCII digits fall inside the range;
                ' digits from other scripts and full-width digits return False.
                If caractere < "0"c OrElse caractere > "9"c Then Return False
            Next
        Next
        ' Reached only when no character outside 0 to 9 was found, including when every argument
        ' is empty or Nothing.
        Return True
    End Function


End Class
