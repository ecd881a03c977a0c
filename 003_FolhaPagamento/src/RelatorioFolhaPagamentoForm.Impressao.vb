' Builds and shows the payroll report from the filters on this form. The Print button handler
' first checks the ranges, dates and numeric fields. It then builds two SQL fragments: Sql holds
' AND conditions and Sqlano holds a year/month BETWEEN test, and the table alias in both depends
' on TipoCalc. One of Gera_Resumida, GaraEducacao, GeraResBrutoLiq or Gera receives the fragments.
' Afterwards the handler reads reciboListTotal and relatorioSecao, filters and sorts the rows in
' memory, and binds them to a Stimulsoft template picked by the check boxes and radio buttons. A
' DevExpress wait screen covers the disabled form until just before the report is compiled and
' shown.
Imports Business
Imports DevExpress.XtraSplashScreen
Imports System.IO
Imports System.Globalization

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits Form

#Region "Imprimir"

    ''' <summary>
    ''' Runs in a fixed order: validate, build the SQL fragments, show the wait screen, generate,
    ''' filter in memory, pick and fill a template, then restore the form and show the report. Each
    ''' validation failure shows a message, focuses the field and returns before anything is
    ''' generated, so the form is never disabled at that point.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        ' Clears the flag and the list of rows with an invalid section left by a previous click.
        ' relatorioSecao is tested after generation, so stale entries would trigger the
        ' invalid-section prompt again.
        secaoInvalidaButton.Visible = False
        relatorioSecao.Clear()

        ' One report object per click. Every later oReportFF.Load replaces the template and its
        ' data bindings, so when more than one Load runs, the last one decides what is shown.
        Dim oReportFF As New Stimulsoft.Report.StiReport
        Dim Firma As New FirmaBusiness
        ' f and l hold the lower and upper salary bounds. They are Object because IIf returns
        ' Object, and they mix the number 0 with the text typed in the boxes.
        Dim f As Object
        Dim l As Object

        Dim dadosFirma As Business.Firma


        ' Firm data is read before validation and registered as the "Firma" data source only at
        ' the very end, after the main template is loaded.
        dadosFirma = Firma.GetFirma()

        ' Val reads the leading number and gives 0 for empty text, so the test runs only when a
        ' final employee is typed. For example, initial 50 and final 20 is rejected, while initial
        ' 50 with an empty final is allowed and later becomes a lower bound only.
        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Funcionário final deve ser maior que o funcionário inicial", MsgBoxStyle.Information)
            funcionarioFinalTextBox.Focus()
            Return
        End If


        ' Same rule for the section range: an empty final section skips the check and later leaves
        ' only a lower bound.
        If Val(secaoFinalTextBox.Text) < Val(secaoInicialTextBox.Text) And secaoFinalTextBox.Text <> "" Then
            MsgBox("Seção final deve ser maior que o seção inicial", MsgBoxStyle.Information)
            secaoFinalTextBox.Focus()
            Return
        End If


        ' Same rule for the function (CGFUNCAO) range.
        If Val(funcaoFinalTextBox.Text) < Val(funcaoInicialTextBox.Text) And funcaoFinalTextBox.Text <> "" Then
            MsgBox("Função final deve ser maior que a seção inicial.", MsgBoxStyle.Information)
            funcaoFinalTextBox.Focus()
            Exit Sub

        End If
        ' Only requires the calculation type combo to be non-empty. TipoCalc, which picks the
        ' table alias and the report title further down, is not assigned in this method.
        If tipoCalculoComboBox.Text = "" Then
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information, "Folha de Pagamento")
            tipoCalculoComboBox.Focus()
            Return
        End If

        ' A date is accepted only if IsDate passes and the text is exactly 10 characters.
        ' "05/03/2024" passes, while "5/3/2024" is rejected even though IsDate accepts it. An
        ' empty date is accepted only while the admission-date box is unchecked.
        If (dataInicialTextBox.Text <> "" Or dataAdmissaoCheckBox.CheckState = CheckState.Checked) And (Not IsDate(dataInicialTextBox.Text) Or Not dataInicialTextBox.Text.Length = 10) Then
            MsgBox("Campo Data Inicial invalido!", MsgBoxStyle.Information)
            dataInicialTextBox.Focus()
            Return
        End If


        ' The final date follows the same IsDate and 10-character rule. Ticking the admission-date
        ' box makes both dates mandatory, because that filter reads both of them.
        If (dataFinalTextBox.Text <> "" Or dataAdmissaoCheckBox.CheckState = CheckState.Checked) And (Not IsDate(dataFinalTextBox.Text) Or Not dataFinalTextBox.Text.Length = 10) Then
            MsgBox("Campo Data Final invalido!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Return
        End If

        ' Any non-empty date already passed IsDate above, so these CDate calls cannot fail. A
        ' reversed range clears the initial date rather than the final one.
        If dataInicialTextBox.Text <> "" And dataFinalTextBox.Text <> "" Then
            If CDate(dataInicialTextBox.Text) > CDate(dataFinalTextBox.Text) Then
                MsgBox("Data Inicial deve ser menor que Data Final.", MsgBoxStyle.Information)
                dataInicialTextBox.Text = ""
                dataInicialTextBox.Focus()
                Exit Sub
            End If
        End If

        ' Compares the salary bounds as Double only when both are typed. An initial 3000 with a
        ' final 1000 is rejected.
        If valorInicialTextBox.Text <> "" And valorFinalTextBox.Text <> "" Then
            If CDbl(valorFinalTextBox.Text) < CDbl(valorInicialTextBox.Text) Then
                MsgBox("Valor Final não pode ser maior do que o valor Inicial.", MsgBoxStyle.Information)
                valorFinalTextBox.Focus()
                Exit Sub
            End If
        End If

        ' Any salary bound requires choosing either the gross-only or the net-only option. The
        ' same radio buttons later decide which columns the bruto/líquido templates show.
        If valorInicialTextBox.Text <> "" Or valorFinalTextBox.Text <> "" Then
            If Not apenasBrutoRadioButton.Checked And Not apenasLiquidoRadioButton.Checked Then
                MsgBox("Favor selecionar um filtro, Mostras Apenas Bruto ou Mostrar Apenas Líquido!", MsgBoxStyle.Information)
                apenasBrutoRadioButton.Focus()
                Exit Sub
            End If

        End If

        ' Every field in this array is concatenated straight into the SQL text below, so each
        ' non-empty one must parse as a number through NumeroValido before any SQL is built. Empty
        ' fields are skipped here and simply add no condition.
        For Each campo As Control In New Control() {vinculo1TextBox, vinculo2TextBox, vinculo3TextBox, vinculo4TextBox, vinculo5TextBox, funcionarioInicialTextBox, funcionarioFinalTextBox, secaoInicialTextBox, secaoFinalTextBox, funcaoInicialTextBox, funcaoFinalTextBox}
            If campo.Text <> "" AndAlso Not NumeroValido(campo.Text) Then
                MsgBox("Campo inválido!", MsgBoxStyle.Information)
                campo.Focus()
                Return
            End If
        Next

        ' Sql and Sqlano are members shared with the generator methods through their arguments.
        ' They are reset on every click so filters from a previous run never leak into this one.
        Sql = ""
        Sqlano = ""

        ' Builds an OR list of VINCRAIS codes only when the boxes are filled contiguously from the
        ' first. For example, boxes 1 and 2 filled give "AND (A7.VINCRAIS = x OR A7.VINCRAIS =
        ' y)". A pattern with a gap, such as 1 and 3 filled with 2 empty, matches no branch and
        ' adds no link filter.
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

        ' The employee range is applied to CHAPA in the alias chosen by TipoCalc: A16 for "D", A20
        ' for "REC" and A12 otherwise. Only a final employee with no initial adds nothing, because
        ' both branches need an initial value.
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
            If TipoCalc = "D" Then
                Sql = Sql & " AND A16.CHAPA >= " & funcionarioInicialTextBox.Text & " AND A16.CHAPA <= " & funcionarioFinalTextBox.Text & ""
            ElseIf TipoCalc = "REC" Then
                Sql = Sql & " AND A20.CHAPA >= " & funcionarioInicialTextBox.Text & " AND A20.CHAPA <= " & funcionarioFinalTextBox.Text & ""
            Else
                Sql = Sql & " AND A12.CHAPA >= " & funcionarioInicialTextBox.Text & " AND A12.CHAPA <= " & funcionarioFinalTextBox.Text & ""
            End If
        ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
            If TipoCalc = "D" Then
                Sql = Sql & " AND A16.CHAPA >= " & funcionarioInicialTextBox.Text & ""
            ElseIf TipoCalc = "REC" Then
                Sql = Sql & " AND A20.CHAPA >= " & funcionarioInicialTextBox.Text & ""
            Else
                Sql = Sql & " AND A12.CHAPA >= " & funcionarioInicialTextBox.Text & ""
            End If
        End If

        ' The section filter always uses alias A7 whatever TipoCalc is. An initial-only value
        ' becomes ">=" and a final-only value is ignored.
        If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
            Sql = Sql & " AND A7.SECAO >= " & secaoInicialTextBox.Text & " AND A7.SECAO <= " & secaoFinalTextBox.Text & ""
        ElseIf secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text = "" Then
            Sql = Sql & " AND A7.SECAO >= " & secaoInicialTextBox.Text
        End If

        ' The function filter follows the same pattern on A7.CGFUNCAO.
        If funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
            Sql = Sql & " AND A7.CGFUNCAO >= " & funcaoInicialTextBox.Text & " AND A7.CGFUNCAO <= " & funcaoFinalTextBox.Text & ""
        ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text = "" Then
            Sql = Sql & " AND A7.CGFUNCAO >= " & funcaoInicialTextBox.Text
        End If

        ' Both dates were forced to be valid above when this box is ticked. CDate reads them with
        ' the current culture and they are rewritten as yyyy-MM-dd for the SQL literal, so
        ' "05/03/2024" under a day-first culture becomes '2024-03-05'. Casting DTAADMISSAO to DATE
        ' drops any time part, so BETWEEN includes both end days in full.
        If dataAdmissaoCheckBox.CheckState = CheckState.Checked Then
            Dim dt_ini As String = CDate(dataInicialTextBox.Text).ToString("yyyy-MM-dd")
            Dim dt_fim As String = CDate(dataFinalTextBox.Text).ToString("yyyy-MM-dd")
            Sql = Sql & " AND CAST(A7.DTAADMISSAO AS DATE) BETWEEN '" & dt_ini & "' AND '" & dt_fim & "'"
        End If


        ' With the pension box unticked, rows marked 'S' are excluded. The IS NULL test keeps rows
        ' with no value, which a bare "<> 'S'" would drop, because comparisons with NULL are never
        ' true in SQL.
        If pensaoAlimenticiaCheckBox.CheckState = CheckState.Unchecked Then
            Sql = Sql & " AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S')"
        End If


        ' The period filter applies only when both combos are filled. With either one empty,
        ' Sqlano stays "" and no period condition is passed on.
        If periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then

            Dim anoInicial As String
            Dim anoFinal As String
            Dim mesInicial As String
            Dim mesFinal As String
            ' Expects "MM/yyyy" text. Mid is 1-based, so for "03/2024" the year is Mid(text, 4, 7)
            ' = "2024" (7 is only an upper limit on length) and the month is Mid(text, 1, 2) =
            ' "03".
            anoInicial = Mid(periodoInicialComboBox.Text, 4, 7)
            anoFinal = Mid(periodoFinalComboBox.Text, 4, 7)
            mesInicial = Mid(periodoInicialComboBox.Text, 1, 2)
            mesFinal = Mid(periodoFinalComboBox.Text, 1, 2)

            ' The four pieces are pasted into Sqlano as bare numbers, so each must parse through
            ' NumeroValido. Text like "ab/2024" stops here with a message.
            If Not NumeroValido(anoInicial) Or Not NumeroValido(anoFinal) Or Not NumeroValido(mesInicial) Or Not NumeroValido(mesFinal) Then
                MsgBox("Período inválido!", MsgBoxStyle.Information)
                periodoInicialComboBox.Focus()
                Exit Sub
            End If

            ' Builds a yyyyMM text for each row and for both limits. The month is left-padded to
            ' two digits with replicate('0',2), so text order matches calendar order: year 2023
            ' month 12 gives '202312', which sorts before '202401'. Without the padding, '20249'
            ' would sort after '202410'.
            If TipoCalc = "D" Then

                Sqlano = "CAST(CAST(A16.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A16.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"

            ElseIf TipoCalc = "REC" Then
                Sqlano = "CAST(CAST(A20.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A20.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"
            Else
                Sqlano = "CAST(CAST(A12.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A12.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"

            End If

        End If

        ' Disables the form, switches to the wait cursor and opens the DevExpress wait form. The
        ' empty Catch means a failure here does not stop the report, which then runs without the
        ' wait screen.
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' These members are assigned before ShowForm is called.
            wkLabel1 = "Gerando Relatório..."
            wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False
            SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)

            ' Lets the wait form and the disabled state paint before the long-running generation
            ' starts.
            Application.DoEvents()
        Catch
        End Try

        ' The saved selection is keyed by Me.Name, so renaming the form changes which selection is
        ' read. A failed read (Nothing, already reported by List) leaves it Nothing, and the run goes
        ' on to the end, where the form, cursor and wait screen are restored.
        itemSelecionados = (New SelecaoItemBusiness).List(Me.Name)?.Select(Function(x) x.Item).ToList

        ' Only one generator runs, in this priority: summary, then education, then either
        ' bruto/líquido variant, then the general Gera. Each receives the two SQL fragments built
        ' above. reciboListTotal and relatorioSecao are read right after this dispatch.
        If folhaResumidaCheckBox.CheckState = CheckState.Checked Then
            Gera_Resumida(Sql, Sqlano)
        ElseIf folhaEducacaoCheckBox.CheckState = CheckState.Checked Then
            GaraEducacao(Sql, Sqlano)
        ElseIf brutoLiquidoCheckBox.CheckState = CheckState.Checked Or brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then
            GeraResBrutoLiq(Sql, Sqlano)
        Else
            Gera(Sql, Sqlano)
        End If

        ' Filters the generated rows in memory, keeping only those whose Provimento is 2. It runs
        ' after generation and before the salary filter, whatever template is chosen later.
        If apenasEfetivoCheckBox.CheckState = CheckState.Checked Then
            reciboListTotal = reciboListTotal.Where(Function(x) x.Provimento = 2).ToList
        End If

        ' A blank bound becomes 0, and the test below needs both bounds non-zero. So the filter
        ' applies only when both are given: 1000 and 3000 keep rows with SalarioBruto from 1000 to
        ' 3000 inclusive, while a single bound filters nothing.
        f = IIf(valorInicialTextBox.Text = "", 0, valorInicialTextBox.Text)
        l = IIf(valorFinalTextBox.Text = "", 0, valorFinalTextBox.Text)

        If f <> 0 And l <> 0 Then
            reciboListTotal = reciboListTotal.Where(Function(x) x.SalarioBruto >= CDbl(valorInicialTextBox.Text) And x.SalarioBruto <= CDbl(valorFinalTextBox.Text)).ToList
        End If

        ' Invalid-section rows found during generation show the button and ask whether to go on.
        ' Yes prints only the invalid-section template with relatorioSecao. No prints the normal
        ' report through a branch that mirrors the main one below.
        If relatorioSecao.Count > 0 Then
            secaoInvalidaButton.Visible = True
            If MsgBox("Funcionário(a) com seção inválida!. Deseja gerar o Relatório?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' The wait screen is closed here, before the template is loaded, and the common
                ' cleanup at the end of the method runs again.
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True


                ' On this path, the only data bound besides "Firma" and the user variable is
                ' relatorioSecao, under the name "RelatorioSecao".
                oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagSecaoInvalida.mrt")
                oReportFF.RegData("RelatorioSecao", relatorioSecao)

            Else
                ' The No answer repeats the main template choice but has no social security
                ' 13th-salary option, no cargo summary and no admission-nature grouping.
                If folhaResumidaCheckBox.CheckState = CheckState.Checked Then

                    ' A missing template file ends the handler, but the form, cursor and wait
                    ' screen are restored first. Otherwise the form would stay disabled behind a
                    ' wait screen.
                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt") Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt")

                    ' Every ordering starts with Ano and Mes so multi-month periods print in date
                    ' order. The final key comes from the radio button: Codigo for numeric, NOME
                    ' for alphabetical. With neither option checked, no data source is registered
                    ' under this name.
                    If numericaRadioButton.Checked Then
                        oReportFF.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                    ElseIf alfabeticaRadioButton.Checked Then
                        oReportFF.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                    End If
                ElseIf folhaEducacaoCheckBox.CheckState = CheckState.Checked Then

                    ' Education template path: same existence check and restore-then-exit sequence
                    ' as the summary template.
                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagEducacao.mrt") Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagEducacao.mrt")
                    If numericaRadioButton.Checked Then
                        oReportFF.RegData("FolPagEducacao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                    ElseIf alfabeticaRadioButton.Checked Then
                        oReportFF.RegData("FolPagEducacao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                    End If

                ElseIf brutoLiquidoCheckBox.CheckState = CheckState.Checked Then

                    ' Gross/net template: after binding, the gross and net text columns are
                    ' switched on or off by name.
                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiq.mrt") Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiq.mrt")
                    If numericaRadioButton.Checked Then
                        oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                    ElseIf alfabeticaRadioButton.Checked Then
                        oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                    End If


                    'TÍTULOS PARA BANCO DE DADOS DE RECIBO COM LIQUIDO
                    Dim sttLiq As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liqText")
                    Dim sttLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liquidoText")
                    Dim sttTotalLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalLiquidoText")
                    Dim sttBru As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("bruText")
                    Dim sttBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("brutoText")
                    Dim sttTotalBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalBrutoText")
                    ' Gross-only hides the three net components, net-only hides the three gross
                    ' ones, and no choice shows both. Every component name fetched above must
                    ' exist in the loaded template, because each one is used directly.
                    If apenasBrutoRadioButton.Checked Then
                        sttBru.Enabled = True
                        sttBruto.Enabled = True
                        sttTotalBruto.Enabled = True
                        sttLiq.Enabled = False
                        sttLiquido.Enabled = False
                        sttTotalLiquido.Enabled = False
                    ElseIf apenasLiquidoRadioButton.Checked Then
                        sttLiq.Enabled = True
                        sttLiquido.Enabled = True
                        sttTotalLiquido.Enabled = True
                        sttBru.Enabled = False
                        sttBruto.Enabled = False
                        sttTotalBruto.Enabled = False
                    ElseIf Not apenasBrutoRadioButton.Checked And Not apenasLiquidoRadioButton.Checked Then
                        sttBru.Enabled = True
                        sttBruto.Enabled = True
                        sttTotalBruto.Enabled = True
                        sttLiq.Enabled = True
                        sttLiquido.Enabled = True
                        sttTotalLiquido.Enabled = True
                    End If


                ElseIf brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then

                    ' Summarised gross/net template, which also has discount components (desText,
                    ' descontoText, totalDescontoText).
                    If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiqRes.mrt") Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiqRes.mrt")
                    If numericaRadioButton.Checked Then
                        oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                    ElseIf alfabeticaRadioButton.Checked Then
                        oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                    End If

                    Dim sttLiq As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liqText")
                    Dim sttLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liquidoText")
                    Dim sttTotalLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalLiquidoText")
                    Dim sttBru As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("bruText")
                    Dim sttBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("brutoText")
                    Dim sttTotalBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalBrutoText")
                    Dim sttDes As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("desText")
                    Dim sttDesconto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("descontoText")
                    Dim sttTotalDesconto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalDescontoText")
                    ' In this template, gross-only hides net and discount but does not touch the
                    ' gross components, so they keep whatever Enabled state the template gives
                    ' them.
                    If apenasBrutoRadioButton.Checked Then
                        sttLiq.Enabled = False
                        sttLiquido.Enabled = False
                        sttTotalLiquido.Enabled = False

                        sttDes.Enabled = False
                        sttDesconto.Enabled = False
                        sttTotalDesconto.Enabled = False

                    ElseIf apenasLiquidoRadioButton.Checked Then
                        sttLiq.Enabled = True
                        sttLiquido.Enabled = True
                        sttTotalLiquido.Enabled = True
                        sttBru.Enabled = False
                        sttBruto.Enabled = False
                        sttTotalBruto.Enabled = False


                        sttDes.Enabled = False
                        sttDesconto.Enabled = False
                        sttTotalDesconto.Enabled = False

                    ElseIf Not apenasBrutoRadioButton.Checked And Not apenasLiquidoRadioButton.Checked Then
                        sttLiq.Enabled = True
                        sttLiquido.Enabled = True
                        sttTotalLiquido.Enabled = True
                        sttBru.Enabled = True
                        sttBruto.Enabled = True
                        sttTotalBruto.Enabled = True

                        sttDes.Enabled = True
                        sttDesconto.Enabled = True
                        sttTotalDesconto.Enabled = True

                    End If

                Else

                    ' General payroll: numeric or alphabetical order loads the AlfNum template
                    ' only when the provimento box is unticked. The blocks after it can each load
                    ' their own template, and the last Load that runs wins. This path does not
                    ' check whether the files exist.
                    If numericaRadioButton.Checked And provimentoCheckBox.CheckState = CheckState.Unchecked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")
                        oReportFF.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                    ElseIf alfabeticaRadioButton.Checked And provimentoCheckBox.CheckState = CheckState.Unchecked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")
                        oReportFF.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                    End If

                    ' Section layout sorts by SECAO and then NOME within each month.
                    If secaoRadioButton.Checked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagSecao.mrt")
                        oReportFF.RegData("FolPagSecao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)

                    End If

                    ' Function layout sorts by CGFUNCAO and then NOME.
                    If funcaoRadioButton.Checked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagFuncao.mrt")
                        oReportFF.RegData("FolPagSecao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.CGFUNCAO).ThenBy(Function(x) x.NOME).ToList)


                    End If
                    ' General-by-section layout uses the same order as the section layout, under
                    ' its own data source name.
                    If geralRadioButton.Checked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResGeralSecoes.mrt")
                        oReportFF.RegData("FolPagResGeralSecoes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                    End If

                    ' The provimento box groups rows by Provimento before the code or name order
                    ' and replaces any template chosen above.
                    If provimentoCheckBox.CheckState = CheckState.Checked And numericaRadioButton.Checked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagProvimento.mrt")
                        oReportFF.RegData("FolPagProvimento", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Provimento).ThenBy(Function(x) x.Codigo).ToList)

                    ElseIf provimentoCheckBox.CheckState = CheckState.Checked And alfabeticaRadioButton.Checked Then
                        oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagProvimento.mrt")
                        oReportFF.RegData("FolPagProvimento", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Provimento).ThenBy(Function(x) x.NOME).ToList)
                    End If
                    'TÍTULO DO RELATÓRIO DE RESULTADO COM 13.
                    Dim sttTituloRelatorio As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("tituloRelatorioText")
                    ' Each of these templates must contain tituloRelatorioText. Its text depends
                    ' on TipoCalc: a 13th-salary title for "D", a termination title for "REC", and
                    ' the plain payroll title otherwise.
                    If TipoCalc = "D" Then
                        sttTituloRelatorio.Text.Value = "Folha de Pagamento - 13º Salário"
                    ElseIf TipoCalc = "REC" Then
                        sttTituloRelatorio.Text.Value = "Folha de Pagamento - Rescisão"
                    Else
                        sttTituloRelatorio.Text.Value = "Folha de Pagamento"
                    End If
                End If


            End If

        Else

            ' Main path when no invalid sections were found. The first ticked option among
            ' summary, education, gross/net, summarised gross/net and social security 13th salary
            ' picks the template, and the general payroll is the fallback.
            If folhaResumidaCheckBox.CheckState = CheckState.Checked Then

                ' Missing-file check with the same restore-then-exit sequence as the other
                ' templates.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt") Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResumida.mrt")

                If numericaRadioButton.Checked Then

                    oReportFF.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf alfabeticaRadioButton.Checked Then
                    oReportFF.RegData("FolPagResumida", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                End If
            ElseIf folhaEducacaoCheckBox.CheckState = CheckState.Checked Then

                ' Education template on the main path, with the same existence check and the same
                ' orderings as the No-answer branch.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagEducacao.mrt") Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If


                oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagEducacao.mrt")
                If numericaRadioButton.Checked Then

                    oReportFF.RegData("FolPagEducacao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf alfabeticaRadioButton.Checked Then
                    oReportFF.RegData("FolPagEducacao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                End If

            ElseIf brutoLiquidoCheckBox.CheckState = CheckState.Checked Then

                ' Gross/net template on the main path. Unlike the No-answer branch, it can also
                ' group by TIPMOVTO.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiq.mrt") Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiq.mrt")
                ' With the admission-nature box ticked, TIPMOVTO is inserted after Ano and Mes, so
                ' rows of the same movement type sit together before being ordered by code or
                ' name.
                If numericaRadioButton.Checked And naturezaAdmissãoCheckBox.Checked Then

                    oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPMOVTO).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf numericaRadioButton.Checked Then


                    oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf alfabeticaRadioButton.Checked And naturezaAdmissãoCheckBox.Checked Then
                    oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPMOVTO).ThenBy(Function(x) x.NOME).ToList)
                ElseIf alfabeticaRadioButton.Checked Then
                    oReportFF.RegData("FolPagBruLiq", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                End If

                'Titulos para o banco de dados de Recibo de Bruto e Liquido

                Dim sttLiq As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liqText")
                Dim sttLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liquidoText")
                Dim sttTotalLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalLiquidoText")
                Dim sttBru As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("bruText")
                Dim sttBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("brutoText")
                Dim sttTotalBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalBrutoText")
                ' The fourth group header and footer bands are enabled only when admission nature
                ' is ticked, which matches the TIPMOVTO ordering above.
                Dim sttGroupHeader4 As Stimulsoft.Report.Components.StiGroupHeaderBand = oReportFF.GetComponentByName("GroupHeaderBand4")
                Dim sttGruopFooter4 As Stimulsoft.Report.Components.StiGroupFooterBand = oReportFF.GetComponentByName("GroupFooterBand4")


                If naturezaAdmissãoCheckBox.Checked Then
                    sttGroupHeader4.Enabled = True
                    sttGruopFooter4.Enabled = True
                Else
                    sttGroupHeader4.Enabled = False
                    sttGruopFooter4.Enabled = False
                End If

                ' Shows or hides the gross and net columns in the same way as the No-answer
                ' branch.
                If apenasBrutoRadioButton.Checked Then
                    sttBru.Enabled = True
                    sttBruto.Enabled = True
                    sttTotalBruto.Enabled = True

                    sttLiq.Enabled = False
                    sttLiquido.Enabled = False
                    sttTotalLiquido.Enabled = False
                ElseIf apenasLiquidoRadioButton.Checked Then
                    sttLiq.Enabled = True
                    sttLiquido.Enabled = True
                    sttTotalLiquido.Enabled = True
                    sttBru.Enabled = False
                    sttBruto.Enabled = False
                    sttTotalBruto.Enabled = False

                ElseIf Not apenasBrutoRadioButton.Checked And Not apenasLiquidoRadioButton.Checked Then
                    sttBru.Enabled = True
                    sttBruto.Enabled = True
                    sttTotalBruto.Enabled = True
                    sttLiq.Enabled = True
                    sttLiquido.Enabled = True
                    sttTotalLiquido.Enabled = True

                End If


            ElseIf brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then

                ' Summarised gross/net template on the main path, with the TIPMOVTO ordering and
                ' the group bands as above.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiqRes.mrt") Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagBruLiqRes.mrt")
                ' The same four orderings as the full gross/net template, bound under
                ' FolPagBruLiqRes.
                If numericaRadioButton.Checked And naturezaAdmissãoCheckBox.Checked Then

                    oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPMOVTO).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf numericaRadioButton.Checked Then

                    oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf alfabeticaRadioButton.Checked And naturezaAdmissãoCheckBox.Checked Then
                    oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPMOVTO).ThenBy(Function(x) x.NOME).ToList)
                ElseIf alfabeticaRadioButton.Checked Then
                    oReportFF.RegData("FolPagBruLiqRes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                End If

                Dim sttLiq As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liqText")
                Dim sttLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("liquidoText")
                Dim sttTotalLiquido As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalLiquidoText")
                Dim sttBru As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("bruText")
                Dim sttBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("brutoText")
                Dim sttTotalBruto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalBrutoText")
                Dim sttDes As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("desText")
                Dim sttDesconto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("descontoText")
                Dim sttTotalDesconto As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("totalDescontoText")

                ' The group bands are toggled by the admission-nature box, exactly as in the full
                ' gross/net template.
                Dim sttGroupHeader4 As Stimulsoft.Report.Components.StiGroupHeaderBand = oReportFF.GetComponentByName("GroupHeaderBand4")
                Dim sttGruopFooter4 As Stimulsoft.Report.Components.StiGroupFooterBand = oReportFF.GetComponentByName("GroupFooterBand4")

                If naturezaAdmissãoCheckBox.Checked Then
                    sttGroupHeader4.Enabled = True
                    sttGruopFooter4.Enabled = True
                Else
                    sttGroupHeader4.Enabled = False
                    sttGruopFooter4.Enabled = False
                End If

                ' Gross-only hides net and discount, net-only hides gross and discount, and no
                ' choice enables all nine components.
                If apenasBrutoRadioButton.Checked Then
                    sttLiq.Enabled = False
                    sttLiquido.Enabled = False
                    sttTotalLiquido.Enabled = False

                    sttDes.Enabled = False
                    sttDesconto.Enabled = False
                    sttTotalDesconto.Enabled = False

                ElseIf apenasLiquidoRadioButton.Checked Then
                    sttLiq.Enabled = True
                    sttLiquido.Enabled = True
                    sttTotalLiquido.Enabled = True
                    sttBru.Enabled = False
                    sttBruto.Enabled = False
                    sttTotalBruto.Enabled = False


                    sttDes.Enabled = False
                    sttDesconto.Enabled = False
                    sttTotalDesconto.Enabled = False

                ElseIf Not apenasBrutoRadioButton.Checked And Not apenasLiquidoRadioButton.Checked Then
                    sttLiq.Enabled = True
                    sttLiquido.Enabled = True
                    sttTotalLiquido.Enabled = True
                    sttBru.Enabled = True
                    sttBruto.Enabled = True
                    sttTotalBruto.Enabled = True

                    sttDes.Enabled = True
                    sttDesconto.Enabled = True
                    sttTotalDesconto.Enabled = True

                End If

            ElseIf previdenciaFec13SalarioCheckBox.CheckState = CheckState.Checked Then

                ' Only the 13th-salary template file is checked. The section and function variants
                ' below load other templates but register their rows under the same data source
                ' name.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPrevFec13Salario.mrt") Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Numeric and alphabetical use the salary template, while section and function
                ' switch templates and sort by SECAO or CGFUNCAO and then Codigo. If no radio
                ' matches, nothing is loaded, and the title lookup below works on an empty report.
                If numericaRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPrevFec13Salario.mrt")
                    oReportFF.RegData("FolPrevFec13Salario", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                ElseIf alfabeticaRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPrevFec13Salario.mrt")
                    oReportFF.RegData("FolPrevFec13Salario", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                ElseIf secaoRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPrevFec13Secao.mrt")
                    oReportFF.RegData("FolPrevFec13Salario", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                ElseIf funcaoRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPrevFec13Funcao.mrt")
                    oReportFF.RegData("FolPrevFec13Salario", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.CGFUNCAO).ThenBy(Function(x) x.Codigo).ToList)

                End If

                ' Sets the title from TipoCalc in the same way as the general payroll.
                Dim sttTituloRelatorio As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("tituloRelatorioText")
                If TipoCalc = "D" Then
                    sttTituloRelatorio.Text.Value = "Folha de Pagamento - 13º Salário"
                ElseIf TipoCalc = "REC" Then
                    sttTituloRelatorio.Text.Value = "Folha de Pagamento - Rescisão"
                Else
                    sttTituloRelatorio.Text.Value = "Folha de Pagamento"
                End If

            Else

                ' General payroll on the main path. It follows the same load order as the
                ' No-answer branch and adds the cargo summary.
                If numericaRadioButton.Checked And provimentoCheckBox.CheckState = CheckState.Unchecked Then

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")
                    oReportFF.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)


                ElseIf alfabeticaRadioButton.Checked And provimentoCheckBox.CheckState = CheckState.Unchecked Then

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagAlfNum.mrt")
                    oReportFF.RegData("FolPagAlfNum", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                End If

                If secaoRadioButton.Checked Then

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagSecao.mrt")
                    oReportFF.RegData("FolPagSecao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)

                End If
                ' On this path the function layout also sorts by DescricaoCargo between CGFUNCAO
                ' and NOME.
                If funcaoRadioButton.Checked Then

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagFuncao.mrt")
                    oReportFF.RegData("FolPagSecao", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.CGFUNCAO).ThenBy(Function(x) x.DescricaoCargo).ThenBy(Function(x) x.NOME).ToList)

                End If
                If geralRadioButton.Checked Then

                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResGeralSecoes.mrt")
                    oReportFF.RegData("FolPagResGeralSecoes", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)

                End If

                ' Builds one summary row per CGFUNCAO. The first row seen for a function creates
                ' its aggregate, and later rows with the same function are skipped because cont is
                ' then non-zero. Each aggregate sums VencimentoRecibo and DescontoRecibo over
                ' every row of that function, counts distinct Codigo values, and adds its net to
                ' tgeral exactly once.
                If cargoRadioButton.Checked Then
                    Dim relCargoLstFin = New List(Of RelatorioFolhaPagamentoCargo)
                    Dim tgeral As Decimal = 0

                    For Each roe In reciboListTotal

                        Dim relCargoLst As List(Of RelatorioFolhaPagamento)
                        Dim cargo = New RelatorioFolhaPagamentoCargo()
                        ' cont counts how many aggregates already exist for this function, so it
                        ' is 0 only the first time a function appears.
                        Dim cont As Integer = relCargoLstFin.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).Count

                        If cont = 0 Then
                            Dim cargoAtual As Integer = reciboListTotal.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).FirstOrDefault.CGFUNCAO
                            Dim cargoCodNome As String = reciboListTotal.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).FirstOrDefault.DescricaoCargo

                            cargo.CGFUNCAO = cargoAtual
                            cargo.DescricaoCargo = cargoCodNome

                            ' Net per function is gross minus discounts. For example, rows 3000
                            ' and 2000 in vencimento with 500 total discount give liquido 4500.
                            cargo.vencimento = reciboListTotal.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).Sum(Function(z) z.VencimentoRecibo)
                            cargo.desconto = reciboListTotal.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).Sum(Function(z) z.DescontoRecibo)
                            cargo.liquido = cargo.vencimento - cargo.desconto
                            tgeral = tgeral + cargo.liquido

                            relCargoLst = reciboListTotal.Where(Function(x) x.CGFUNCAO = roe.CGFUNCAO).ToList
                            ' Counts distinct employee codes, so an employee with several rows in
                            ' the period counts once. Codes 1, 1 and 2 give 2.
                            cargo.quantidadeFuncionario = relCargoLst.Select(Function(x) x.Codigo).Distinct.Count

                            relCargoLstFin.Add(cargo)
                        End If
                    Next
                    ' Percentages are computed only after every group is summed, because tgeral
                    ' must be complete. Groups with net 6000 and 4000 give tgeral 10000 and
                    ' percentages 60 and 40. When tgeral is 0, porcentagem stays at its default.
                    For Each rca In relCargoLstFin
                        If tgeral = 0 Then

                        Else
                            rca.porcentagem = (rca.liquido * 100) / tgeral


                        End If
                    Next
                    ' The cargo summary is bound under FolPagResGeralCargo, ordered by function
                    ' code and description.
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagResCargolSecoes.mrt")
                    oReportFF.RegData("FolPagResGeralCargo", relCargoLstFin.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.CGFUNCAO).ThenBy(Function(x) x.DescricaoCargo).ToList)

                End If

                ' As on the No-answer path, the provimento box replaces the chosen template with
                ' the provimento one and sorts by Provimento before code or name.
                If provimentoCheckBox.CheckState = CheckState.Checked And numericaRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagProvimento.mrt")
                    oReportFF.RegData("FolPagProvimento", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Provimento).ThenBy(Function(x) x.Codigo).ToList)

                ElseIf provimentoCheckBox.CheckState = CheckState.Checked And alfabeticaRadioButton.Checked Then
                    oReportFF.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolPagProvimento.mrt")
                    oReportFF.RegData("FolPagProvimento", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Provimento).ThenBy(Function(x) x.NOME).ToList)

                End If



                'TITULO DO RELATÓRIO DE RESULTADO COM 13.
                Dim sttTituloRelatorio13 As Stimulsoft.Report.Components.StiText = oReportFF.GetComponentByName("tituloRelatorioText")
                ' Title from TipoCalc again; the loaded template must contain tituloRelatorioText.
                If TipoCalc = "D" Then
                    sttTituloRelatorio13.Text.Value = "Folha de Pagamento - 13º Salário"
                ElseIf TipoCalc = "REC" Then
                    sttTituloRelatorio13.Text.Value = "Folha de Pagamento - Rescisão"
                Else
                    sttTituloRelatorio13.Text.Value = "Folha de Pagamento"
                End If

            End If
        End If
        Application.DoEvents()
        ' Runs after every Load, because Load replaces the dictionary. Clearing the template's
        ' databases leaves only the data registered through RegData, and the "usuario" variable
        ' must exist in whichever template was loaded.
        oReportFF.Dictionary.Databases.Clear()
        oReportFF.Dictionary.Variables("usuario").Value = Usuario

        ' Common exit: the form, cursor and wait screen are restored even when the invalid-section
        ' path already did this, and before the report window opens.
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        Application.DoEvents()
        SplashScreenManager.CloseForm(False, True)
        Me.Enabled = True
        ' This message appears whenever the education box is ticked. No file is written in this
        ' method.
        If folhaEducacaoCheckBox.CheckState = CheckState.Checked Then
            MsgBox("Arquivo C:\PisoEnfermagem.csv gerado com sucesso.", MsgBoxStyle.Information)
        End If

        ' "Firma" is registered after the main data and before Compile, so every template can use
        ' the firm's details.
        oReportFF.RegData("Firma", dadosFirma)

        ' Compile must follow all RegData calls and component changes, because Show displays the
        ' compiled report with those settings.
        oReportFF.Compile()

        oReportFF.Show()

    End Sub

    ''' <summary>
    ''' Accepts surrounding spaces, a leading sign and a decimal point under the invariant culture.
    ''' "12", " -3 " and "1.5" pass, while "1,5", "1 000", "1e3" and the empty string fail. Callers
    ''' skip empty fields themselves, so an empty value never reaches this check as a required
    ''' number.
    ''' </summary>
    Private Shared Function NumeroValido(ByVal texto As String) As Boolean
        Dim numero As Decimal
        Return Decimal.TryParse(texto, NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite Or NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, numero)
    End Function

#End Region

End Class
