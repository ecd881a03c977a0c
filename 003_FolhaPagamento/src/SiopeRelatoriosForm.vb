''' <summary>
''' Windows form that collects filters for a payroll staff report, turns them into SQL text
''' fragments, fetches the rows through SiopeRelatorioBusiness and shows them in a Stimulsoft report
''' loaded from a .mrt template. On load it centres itself, fills the calculation-type list and the
''' two period combos, and defaults both periods to the shared Business.Shared month and year. Each
''' code field looks up its description on every text change, opens a search dialog when Enter is
''' pressed on an empty field, then moves focus to the next field or to the print button. Date
''' fields get a slash typed in for them and are checked on leaving. ImprimirSQL reads every control
''' only at print time, stores the query result in the ContarTodos field and registers it with the
''' report before compiling and showing it.
''' </summary>
Public Class SiopeRelatoriosForm


    Dim txt, Clica, FConsulta As String
    Dim RHC As Int16

#Region "Verifica Abertura do Form"
    ''' <summary>
    ''' Returns True when Application.OpenForms holds any SiopeRelatorioForm, including this
    ''' instance once it has been shown. No return type is declared, so callers receive the Boolean
    ''' boxed as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of SiopeRelatoriosForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Carrega Form"
    ''' <summary>
    ''' Centres the form, then fills the calculation-type list and the period combos. The period
    ''' defaults come from Business.Shared.Ano and Business.Shared.Mes, so those must be set before
    ''' the form opens.
    ''' </summary>
    Private Sub FrmSiopeRelatorios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal
        ' Centres on the primary screen's working area. For example, a working area 1920 wide and
        ' a form 800 wide give x = (1920 - 800) / 2 = 560. CInt rounds an odd difference to even,
        ' so 565 / 2 = 282.5 becomes 282.
        Location = New System.Drawing.Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Me.Activate()

        Application.EnableVisualStyles()

        AlimentaTipocalculo()
        CarregaPeriodo(Business.Shared.Ano, Business.Shared.Mes)

    End Sub
#End Region

#Region "Carrega Check List Box Tipo de Calculo"
    ''' <summary>
    ''' Fills the calculation-type list with every type, all checked. ImprimirSQL reads the ID back
    ''' by splitting the item text on "-", so the "ID - Descricao" format must be kept. If loading
    ''' fails a message is shown, the list stays empty and printing stops at the "select a type" message.
    ''' </summary>
    Private Sub AlimentaTipocalculo()
        Dim TipoCalculo As Object

        Try
            TipoCalculo = (New Business.SiopeRelatorioBusiness).VerificaTipoCalculo
            ' TipoCalculo is typed Object, so T.ID and T.Descricao are resolved at run time. An
            ' item without those members throws, and the Catch below reports it.
            For Each T In TipoCalculo
                tipoCalculoCheckedListBoxControl.Items.Add(T.ID & " - " & T.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Carrega Combos Inicial e Final Período de afastamentos"
    ''' <summary>
    ''' Builds two separate DataTables from the same VerificaPeriodo rows, one per combo. Because
    ''' each combo has its own data source, choosing an initial period does not move the final one.
    ''' The Ano and Mes arguments only choose the text shown at the end.
    ''' </summary>
    Public Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)
        Dim Periodo As Object

        Try
            Periodo = (New Business.SiopeRelatorioBusiness).VerificaPeriodo
            Dim periodoList = New List(Of String)()
            Dim periodoViewList = New List(Of String)()
            periodoList.Clear()
            periodoViewList.Clear()

            For Each c In Periodo
                ' Each period is written as a two-digit month, a slash and the year. MES 3 becomes
                ' "03", so every entry is seven characters when the year has four digits.
                ' ImprimirSQL depends on that layout when it cuts the text with Mid.
                periodoList.Add(Format(c.MES, "00") & "/" & c.ANO)
                periodoViewList.Add(Format(c.MES, "00") & "/" & c.ANO)
            Next
            Dim itemInicial As String
            Dim itemFinal As String
            Dim dtrPeriodoInicial As New DataTable
            dtrPeriodoInicial.Columns.Add("id", Type.GetType("System.String"))
            dtrPeriodoInicial.Columns.Add("descricao", Type.GetType("System.String"))
            Dim dtrPeriodoFinal As New DataTable
            dtrPeriodoFinal.Columns.Add("id", Type.GetType("System.String"))
            dtrPeriodoFinal.Columns.Add("descricao", Type.GetType("System.String"))
            For Each itemInicial In periodoList
                ' The id column takes only the first two characters, which is the month. The same
                ' id can therefore repeat across years. ImprimirSQL reads the combo Text, not
                ' SelectedValue, so the repeats do not affect the query.
                dtrPeriodoInicial.Rows.Add(Mid(itemInicial, 1, 2), itemInicial)
            Next
            For Each itemFinal In periodoViewList
                dtrPeriodoFinal.Rows.Add(Mid(itemFinal, 1, 2), itemFinal)
            Next

            Dim dsInicial = New DataSet
            dsInicial.Tables.Add(dtrPeriodoInicial)
            Dim dsFinal = New DataSet
            dsFinal.Tables.Add(dtrPeriodoFinal)
            If Not Periodo Is Nothing Then
                periodoInicialComboBox.DataSource = dsInicial.Tables(0).DefaultView
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"
            End If
            If Not Periodo Is Nothing Then
                periodoFinalComboBox.DataSource = dsFinal.Tables(0).DefaultView
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"
            End If
            ' Both combos start on the shared month and year. ImprimirSQL builds the period filter
            ' from this Text, so this default is the range used unless the user picks another one.
            periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
            periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano
        Catch ex As Exception
            ' On any failure the message is shown and the combos may stay unbound or partly
            ' filled. In that case the period Text can still be empty, and no period filter is
            ' built.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

#Region "Impressao SQL"

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        'Relatório feito STI
        ImprimirSQL()
    End Sub
    ''' <summary>
    ''' Builds the report in a fixed order: read the checked calculation types, stop if none maps to
    ''' a group, show the wait splash, build the period predicate p, the AND-filters s and the ORDER
    ''' BY text Ordem, query, load the template, register the data, close the splash, then compile
    ''' and show. Every early exit after the splash appears restores the form by hand, because the
    ''' cleanup at the end is skipped.
    ''' </summary>
    Public Sub ImprimirSQL()
        'Relatório feito STI
        Try
            Dim report As New Stimulsoft.Report.StiReport
            ' The company record is fetched before any validation. It therefore runs even when the
            ' user is then told to pick a calculation type. It is registered as "Firma" only just
            ' before Compile.
            Dim MIRFirma As Business.Firma = New Business.FirmaBusiness().GetFirma

            Dim TipoCalculo As Object
            ' p holds the period predicate and s holds the extra conditions, each starting with "
            ' and ". Ordem holds the ORDER BY clause. The three flags mark which value groups will
            ' be summed.
            Dim Ordem, TipoCalculo10Ao15, TipoCalculo20Ao30, TipoCalculo31Ao40, p, s As String

            Ordem = ""
            TipoCalculo10Ao15 = "" : TipoCalculo20Ao30 = "" : TipoCalculo31Ao40 = ""
            For Each VARIABLE As Object In tipoCalculoCheckedListBoxControl.CheckedItems
                ' Item text is "ID - Descricao", so Splitado(0) is the ID with a trailing space,
                ' such as "21 ". With late-bound comparison that text is converted to a number
                ' before being compared with 21. An ID that does not convert to a number throws,
                ' and the outer Catch reports it.
                Dim Splitado() As String = Split(VARIABLE.ToString, "-")
                ' IDs 10, 11, 12, 13 and 40 turn on the first group, 20 to 22 the second, and 30
                ' and 31 the third. A checked ID outside these sets, such as 14, sets no flag and
                ' adds nothing to the sum.
                If Splitado(0) = 10 Or Splitado(0) = 11 Or Splitado(0) = 12 Or Splitado(0) = 13 Or Splitado(0) = 40 Then
                    TipoCalculo10Ao15 = "S"
                End If

                If Splitado(0) = 20 Or Splitado(0) = 21 Or Splitado(0) = 22 Then
                    TipoCalculo20Ao30 = "S"
                End If

                If Splitado(0) = 30 Or Splitado(0) = 31 Then
                    TipoCalculo31Ao40 = "S"
                End If

                ' Lets pending window messages run between list items while the loop walks the
                ' checked entries.
                System.Windows.Forms.Application.DoEvents()
            Next
            ' This exit runs before the splash is shown and the form is disabled, so nothing needs
            ' to be restored here.
            If TipoCalculo10Ao15 = "" And TipoCalculo20Ao30 = "" And TipoCalculo31Ao40 = "" Then
                MsgBox("É necessário selecionar um tipo de calculo.", MsgBoxStyle.Information)
                tipoCalculoCheckedListBoxControl.Focus()
                Exit Sub
            End If
            '/////////////////////Carrega AguardeWait//////////////////////////
            Try
                ' The wait labels go into shared fields before ShowForm, so the splash form can
                ' read them. Any error while disabling the form or showing the splash is ignored,
                ' and the report goes on.
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Gerando Relatório..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                System.Windows.Forms.Application.DoEvents()
            Catch ex As Exception

            End Try

            '/////////////////////Periodo//////////////////////////

            p = ""
            ' Mid(text, 4, 7) takes everything after "MM/", which is the year, and Mid(text, 1, 2)
            ' takes the month. Both sides of the BETWEEN become fixed-width
            ' year-plus-two-digit-month strings. For example, ANO with MES 7 becomes the year
            ' followed by "07", so text order matches calendar order. If either combo is empty, p
            ' stays "".
            If Not periodoInicialComboBox.Text = "" And Not periodoFinalComboBox.Text = "" Then
                Dim anof = Mid(periodoInicialComboBox.Text, 4, 7)
                Dim anot = Mid(periodoFinalComboBox.Text, 4, 7)

                Dim mesf = Mid(periodoInicialComboBox.Text, 1, 2)
                Dim mest = Mid(periodoFinalComboBox.Text, 1, 2)

                p = "CAST(CAST(A7.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A7.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anof & " As VARCHAR) + Right(replicate(" & "'0'" & ",2) + CAST(" & mesf & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anot & " As VARCHAR) + Right(replicate(" & "'0'" & ",2) + CAST(" & mest & " AS VARCHAR),2) AS VARCHAR)"

            End If
            '/////////////////////Funcionário//////////////////////////

            s = ""

            ' Each bound is optional and inclusive, so a start with no end filters only from
            ' below. Val reads the leading number of the text, and text with no digits gives 0.
            ' The KeyPress filter limits typing, but pasted text still reaches Val.
            If Not funcionarioInicialTextBox.Text = "" Then

                s = s & " and a9.chapa >= " & Val(funcionarioInicialTextBox.Text)

            End If
            If Not funcionarioFinalTextBox.Text = "" Then

                s = s & " and a9.chapa <= " & Val(funcionarioFinalTextBox.Text)

            End If

            '/////////////////////Função//////////////////////////

            If Not funcaoInicialTextBox.Text = "" Then
                s = s & " and a7.cgfuncao >= " & Val(funcaoInicialTextBox.Text)

            End If
            If Not funcaoFinalTextBox.Text = "" Then

                s = s & " and a7.cgfuncao <= " & Val(funcaoFinalTextBox.Text)

            End If
            '/////////////////////Seção//////////////////////////

            If Not secaoInicialTextBox.Text = "" Then
                s = s & " and a7.secao >= " & Val(secaoInicialTextBox.Text)

            End If
            If Not secaoFinalTextBox.Text = "" Then

                s = s & " and a7.secao <= " & Val(secaoFinalTextBox.Text)

            End If

            '/////////////////////Demissão//////////////////////////
            '/////////////////////Admissão//////////////////////////

            If Not dataInicialDemissaoTextBox.Text = "" Or Not dataFinalDemissaoTextBox.Text = "" Then
                s = s & " and a7.dtdemissao is not null"
                If Not dataInicialDemissaoTextBox.Text = "" Then
                    ' CDate parses the text by the current culture. The LostFocus checks only let
                    ' a non-empty field through as a 10-character valid date. It is rewritten as
                    ' ISO 8601 text for the query, read the same under any date format.
                    s = s & " and a7.dtdemissao >= '" & CDate(dataInicialDemissaoTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                End If
                If Not dataFinalDemissaoTextBox.Text = "" Then
                    ' The upper bound is midnight of the final date. A dtdemissao on that day is
                    ' included only if its time part is midnight.
                    s = s & " and a7.dtdemissao <= '" & CDate(dataFinalDemissaoTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
                End If
            End If

            ' The admission bounds apply whatever the demission fields hold, and use the same ISO
            ' text and midnight boundaries.
            If Not dataInicialAdmissaoTextBox.Text = "" Then
                s = s & " and a7.dtaadmissao >= '" & CDate(dataInicialAdmissaoTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
            End If
            If Not dataFinalAdmissaoTextBox.Text = "" Then
                s = s & " and a7.dtaadmissao <= '" & CDate(dataFinalAdmissaoTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
            End If
            '/////////////////////Categoria//////////////////////////

            If Not CategoriaTextBox.Text = "" Then
                ' Categoria and vínculo are exact matches, not ranges. Val turns the typed text
                ' into a bare number in the SQL.
                s = s & " and a7.categoria = " & Val(CategoriaTextBox.Text)
            End If



            '/////////////////////Vinculo//////////////////////////
            If Not VinculoTextBox.Text = "" Then
                s = s & " and a7.vincrais = " & Val(VinculoTextBox.Text)
            End If
            '/////////////////////Especialidade//////////////////////////
            ' Especialidade
            If Not especialidadeInicialTextBox.Text = "" Then
                s = s & " and a7.especialidade >= " & Val(especialidadeInicialTextBox.Text)
            End If
            If Not especialidadeFinalTextBox.Text = "" Then
                s = s & " and a7.especialidade <= " & Val(especialidadeFinalTextBox.Text)
            End If
            ' Only the ativos option adds a filter. With any other option no ativid condition is
            ' added.
            If ativosRadioButton.Checked = True Then
                s = s & " and a7.ativid = 0"
            End If

            '/////////////////////Aniversariante//////////////////////////

            Dim SplitAniversariante() As String = Split(mesAniversarianteComboBox.Text, "-")
            If Not mesAniversarianteComboBox.Text = "" Then
                If anualCheckBox.CheckState = CheckState.Unchecked Then

                    s = s & " AND MONTH(A9.DtNasc) = " & SplitAniversariante(0) & " "
                End If
            End If
            '/////////////////////Ordem//////////////////////////

            Ordem = " Order by "
            ' Ordering, the value expression and the query are built only for the two report
            ' options. When neither is checked, no query runs, no template is loaded, and
            ' ContarTodos keeps its earlier contents.
            If siope1RadioButton.Checked = True Or siope2RadioButton.Checked = True Then

                If codigoRadioButton.Checked = True Then
                    Ordem = Ordem & "Codigo"
                ElseIf nomeRadioButton.Checked = True Then
                    Ordem = Ordem & "Nome"
                ElseIf secaoRadioButton.Checked = True Then
                    Ordem = Ordem & "secao"
                ElseIf funcaoRadioButton.Checked = True Then
                    Ordem = Ordem & "cgfuncao"
                ElseIf desFuncaoRadioButton.Checked = True Then
                    Ordem = Ordem & "funcdescr"
                ElseIf salarioRadioButton.Checked = True Then
                    Ordem = Ordem & "salarioBase"
                ElseIf ordemCPFRadioButton.Checked = True Then
                    Ordem = Ordem & "cpf"
                Else
                    ' When no order option is checked the rows are sorted by nome.
                    Ordem = Ordem & "nome"
                End If
                '=================================================================================================================

                TipoCalculo = ""
                ' TipoCalculo becomes a SQL sum of ISNULL-guarded value columns, one per active
                ' group. For example, the first and third groups give " ISNULL(A12.valvendes,0) +
                ' ISNULL(A20.valvendes,0)". ISNULL keeps a missing value from turning the whole
                ' sum into NULL.
                If TipoCalculo10Ao15 = "S" Then
                    If TipoCalculo = "" Then
                        TipoCalculo = " ISNULL(A12.valvendes,0)"
                    Else
                        TipoCalculo = " + ISNULL(A12.valvendes,0)"
                    End If
                End If

                If TipoCalculo20Ao30 = "S" Then
                    If TipoCalculo = "" Then
                        TipoCalculo = " ISNULL(A16.valvendes,0)"
                    Else
                        TipoCalculo = TipoCalculo & " + ISNULL(A16.valvendes,0)"
                    End If
                End If

                If TipoCalculo31Ao40 = "S" Then
                    If TipoCalculo = "" Then
                        TipoCalculo = " ISNULL(A20.valvendes,0)"
                    Else
                        TipoCalculo = TipoCalculo & " + ISNULL(A20.valvendes,0)"
                    End If
                End If

                ' Chooses the query: report 1 with annual checked, report 1 without it, or report
                ' 2, the tribunal version. Report 2 never sees annual checked, because selecting
                ' it clears the box. Every variant receives the same four fragments in the same
                ' order: value expression, filters, ordering and period.
                If siope1RadioButton.Checked = True And anualCheckBox.CheckState = CheckState.Checked Then
                    ContarTodos = New Business.SiopeRelatorioBusiness().VerificaFuncionarioAnual(TipoCalculo, s, Ordem, p)
                ElseIf siope1RadioButton.Checked = True And anualCheckBox.CheckState = CheckState.Unchecked Then
                    ContarTodos = New Business.SiopeRelatorioBusiness().VerificaFuncionario(TipoCalculo, s, Ordem, p)
                ElseIf siope2RadioButton.Checked = True Then
                    ContarTodos = New Business.SiopeRelatorioBusiness().VerificaFuncionarioTribunal(TipoCalculo, s, Ordem, p)
                End If

                '=================================================================================================================

                If siope1RadioButton.Checked = True Then
                    ' The template is checked before Load. When it is missing, the cursor, enabled
                    ' state and splash are restored here, because Exit Sub skips the cleanup
                    ' further down.
                    If IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Siop.mrt") = False Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        System.Windows.Forms.Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Siop.mrt")
                    ' "Funcionario" must match the data source name used inside the .mrt template.
                    ' The rows are passed as a list built from ContarTodos.
                    report.RegData("Funcionario", ContarTodos.ToList())

                    ' The template must contain a text component named descricaoMesText. If it
                    ' does not, the CType result is Nothing, setting its Text throws, and the
                    ' outer Catch reports it.
                    Dim MostraAniversariante As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("descricaoMesText"), Stimulsoft.Report.Components.StiText)

                    If Not mesAniversarianteComboBox.Text = "" Then
                        ' The month number before the "-" is trimmed and passed to BuscaMes. Its
                        ' result completes the birthday caption, and an empty month combo leaves
                        ' the caption blank.
                        Dim mes1 = BuscaMes(Trim(SplitAniversariante(0)))
                        MostraAniversariante.Text.Value = "Aniversariantes de " & mes1
                    Else

                        MostraAniversariante.Text.Value = ""
                    End If

                    '=================================================================================================================
                ElseIf siope2RadioButton.Checked = True Then
                    If IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_SiopTrib.mrt") = False Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        System.Windows.Forms.Application.DoEvents()

                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_SiopTrib.mrt")
                    report.RegData("Funcionario", ContarTodos.ToList())
                    ' Same birthday caption logic as report 1, applied to the tribunal template.
                    ' That template must also contain descricaoMesText.
                    Dim MostraAniversariante As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("descricaoMesText"), Stimulsoft.Report.Components.StiText)

                    If Not mesAniversarianteComboBox.Text = "" Then
                        Dim mes1 = BuscaMes(Trim(SplitAniversariante(0)))
                        MostraAniversariante.Text.Value = "Aniversariantes de " & mes1
                    Else

                        MostraAniversariante.Text.Value = ""
                    End If
                    '=================================================================================================================
                End If
            End If

            ' Removes the database connections stored in the template, so the report reads only
            ' data registered through RegData. The template must also define a "usuario" variable
            ' for the current user.
            report.Dictionary.Databases.Clear()
            report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

            ' The form is re-enabled and the splash closed before Compile and Show, so the viewer
            ' opens after the wait form is gone.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            System.Windows.Forms.Application.DoEvents()

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True

            report.RegData("Firma", MIRFirma)

            ' Compile must come after every RegData and variable assignment and before Show.
            ' Errors from either land in the Catch below.
            report.Compile()

            report.Show()
        Catch ex As Exception
            ' Restores the cursor and enabled state and closes the splash, then shows the error
            ' message.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "Textbox Funcionário"
    ''' <summary>
    ''' Looks up the employee name on every keystroke, including when the text becomes empty.
    ''' Filling the field from the search dialog also fires this, so the name follows automatically.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        descricaoInicialTextBox.Text = New Business.FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' Enter on an empty field opens the employee search for the shared month and year and copies
    ''' the chosen code back. Enter then always moves focus to the final employee field, whether or
    ''' not the dialog was shown.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        Dim r As System.Windows.Forms.DialogResult
        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                Dim tela As New PesquisaFuncionarioForm
                tela.Ano = Business.Shared.Ano
                tela.Mes = Business.Shared.Mes
                r = tela.ShowDialog()
                funcionarioInicialTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Takes the character code of the key and passes it to SoNumeros. When SoNumeros returns 0,
    ''' the keystroke is discarded by marking it handled.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New Business.FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    ''' <summary>
    ''' Same search-on-empty behaviour as the initial field. Enter then moves focus to the toolbar
    ''' and selects the print button.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        Dim r As System.Windows.Forms.DialogResult
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim tela As New PesquisaFuncionarioForm
                tela.Ano = Business.Shared.Ano
                tela.Mes = Business.Shared.Mes
                r = tela.ShowDialog()
                funcionarioFinalTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Inicial Seção"
    Private Sub secaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoInicialTextBox.TextChanged
        ' Section descriptions are looked up for the shared year and month, so the same code can
        ' show a different description in another period.
        descricaoSecaoInicialTextBox.Text = New Business.SecaoBusiness().GetSingleRecibo(secaoInicialTextBox.Text, Business.Shared.Ano, Business.Shared.Mes)
    End Sub

    ''' <summary>
    ''' Checks for empty text before checking the key. Only Enter on an empty field opens the
    ''' section search, and Enter always moves on to the final section field.
    ''' </summary>
    Private Sub secaoInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoInicialTextBox.KeyDown
        If secaoInicialTextBox.Text = "" Then
            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then
                Dim tela As New PesquisaSecaoForm
                tela.Ano = Business.Shared.Ano
                tela.Mes = Business.Shared.Mes
                r = tela.ShowDialog()
                secaoInicialTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub secaoInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Final Seção"
    Private Sub secaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = New Business.SecaoBusiness().GetSingleRecibo(secaoFinalTextBox.Text, Business.Shared.Ano, Business.Shared.Mes)
    End Sub

    Private Sub secaoFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoFinalTextBox.KeyDown
        If secaoFinalTextBox.Text = "" Then
            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then
                Dim tela As New PesquisaSecaoForm
                tela.Ano = Business.Shared.Ano
                tela.Mes = Business.Shared.Mes
                r = tela.ShowDialog()
                secaoFinalTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub secaoFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Inicial Função"
    Private Sub funcaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoInicialTextBox.TextChanged
        ' Function descriptions are looked up by code alone, with no year or month.
        descricaoFuncaoInicialTextBox.Text = New Business.FuncaoBusiness().GetSingle(funcaoInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' The function search takes no period. Its chosen code comes back through tela.codigo.
    ''' </summary>
    Private Sub funcaoInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoInicialTextBox.KeyDown
        If funcaoInicialTextBox.Text = "" Then
            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then
                Dim tela As New PesquisaFuncaoForm
                r = tela.ShowDialog()
                funcaoInicialTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            funcaoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Final Função"
    Private Sub funcaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoFinalTextBox.TextChanged
        descricaoFuncaoFinalTextBox.Text = New Business.FuncaoBusiness().GetSingle(funcaoFinalTextBox.Text)
    End Sub

    Private Sub funcaoFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoFinalTextBox.KeyDown
        If funcaoFinalTextBox.Text = "" Then

            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then

                Dim tela As New PesquisaFuncaoForm

                r = tela.ShowDialog()
                funcaoFinalTextBox.Text = tela.codigo
                tela.Dispose()

            End If
        End If
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcaoFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Inicial Especialidade"
    Private Sub especialidadeInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles especialidadeInicialTextBox.TextChanged
        ' The specialty description is refreshed on every text change through
        ' EspecialidadeBusiness.
        descricaoEspecialidadeInicialTextBox.Text = New Business.EspecialidadeBusiness().GetEspecialidade(especialidadeInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' The specialty search returns its choice through tela.especialidade, not codigo.
    ''' </summary>
    Private Sub especialidadeInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles especialidadeInicialTextBox.KeyDown
        If especialidadeInicialTextBox.Text = "" Then
            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then
                Dim tela As New PesquisaEspecialidadeForm
                r = tela.ShowDialog()
                especialidadeInicialTextBox.Text = tela.especialidade
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            especialidadeFinalTextBox.Focus()
        End If
    End Sub

    Private Sub especialidadeInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles especialidadeInicialTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Textbox Final Especialidade"
    Private Sub especialidadeFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles especialidadeFinalTextBox.TextChanged
        descricaoEspecialidadeFinalTextBox.Text = New Business.EspecialidadeBusiness().GetEspecialidade(especialidadeFinalTextBox.Text)
    End Sub

    Private Sub especialidadeFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles especialidadeFinalTextBox.KeyDown
        If especialidadeFinalTextBox.Text = "" Then
            Dim r As System.Windows.Forms.DialogResult
            If e.KeyCode = Keys.Enter Then
                Dim tela As New PesquisaEspecialidadeForm
                r = tela.ShowDialog()
                especialidadeFinalTextBox.Text = tela.especialidade
                tela.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub especialidadeFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles especialidadeFinalTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Admissão"

    Private Sub dataInicialAdmissaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicialAdmissaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            dataFinalAdmissaoTextBox.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Filters the key, then adds a slash before the typed character when the text is 2 or 5
    ''' characters long. Backspace (8) and rejected keys (0) never add one. Typing 1, 5 gives "15",
    ''' and the next digit 0 makes "15/" and then "15/0", so eight digits produce the ten-character
    ''' dd/MM/yyyy layout that LostFocus requires.
    ''' </summary>
    Private Sub dataInicialAdmissaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicialAdmissaoTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        If (Len(dataInicialAdmissaoTextBox.Text) = 2 Or Len(dataInicialAdmissaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataInicialAdmissaoTextBox.Text = dataInicialAdmissaoTextBox.Text & "/"
            ' A SelectionStart past the end is clamped to the text length, so the caret lands
            ' after the new slash.
            dataInicialAdmissaoTextBox.SelectionStart = Len(dataInicialAdmissaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataInicialAdmissaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataInicialAdmissaoTextBox.LostFocus
        ' A non-empty value must parse as a date and be exactly 10 characters long. An 8-character
        ' value that parses is still rejected. Focus is sent back to the field so the user must
        ' correct or clear it.
        If Not dataInicialAdmissaoTextBox.Text = "" And ((Not IsDate(dataInicialAdmissaoTextBox.Text) Or Not dataInicialAdmissaoTextBox.Text.Length = 10)) Then
            MsgBox("Campo Data de Admissão Inicial invalido!", MsgBoxStyle.Information)
            dataInicialAdmissaoTextBox.Focus()
        Else

        End If

    End Sub

    Private Sub dataFinalAdmissaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataFinalAdmissaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If
    End Sub

    Private Sub dataFinalAdmissaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataFinalAdmissaoTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        ' Same slash insertion as the initial admission field.
        If (Len(dataFinalAdmissaoTextBox.Text) = 2 Or Len(dataFinalAdmissaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFinalAdmissaoTextBox.Text = dataFinalAdmissaoTextBox.Text & "/"
            dataFinalAdmissaoTextBox.SelectionStart = Len(dataFinalAdmissaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataFinalAdmissaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataFinalAdmissaoTextBox.LostFocus
        ' Same length and IsDate rule as the initial admission field. ImprimirSQL relies on this
        ' check before calling CDate.
        If Not dataFinalAdmissaoTextBox.Text = "" And ((Not IsDate(dataFinalAdmissaoTextBox.Text) Or Not dataFinalAdmissaoTextBox.Text.Length = 10)) Then
            MsgBox("Campo Data de Admissão Final invalido!", MsgBoxStyle.Information)
            dataFinalAdmissaoTextBox.Focus()
        Else

        End If
    End Sub

#End Region

#Region "Demissão"

    Private Sub dataInicialDemissaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicialDemissaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataFinalDemissaoTextBox.Focus()
        End If
    End Sub

    Private Sub dataInicialDemissaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicialDemissaoTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        ' Same slash insertion as the admission fields, applied to the initial demission date.
        If (Len(dataInicialDemissaoTextBox.Text) = 2 Or Len(dataInicialDemissaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataInicialDemissaoTextBox.Text = dataInicialDemissaoTextBox.Text & "/"
            dataInicialDemissaoTextBox.SelectionStart = Len(dataInicialDemissaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataInicialDemissaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataInicialDemissaoTextBox.LostFocus
        ' A non-empty demission date must be a valid date of exactly 10 characters before
        ' ImprimirSQL converts it with CDate.
        If Not dataInicialDemissaoTextBox.Text = "" And ((Not IsDate(dataInicialDemissaoTextBox.Text) Or Not dataInicialDemissaoTextBox.Text.Length = 10)) Then
            MsgBox("Campo Data de Demissão Inicial invalido!", MsgBoxStyle.Information)
            dataInicialDemissaoTextBox.Focus()
        Else

        End If

    End Sub

    Private Sub dataFinalDemissaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataFinalDemissaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If
    End Sub

    Private Sub dataFinalDemissaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataFinalDemissaoTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        If (Len(dataFinalDemissaoTextBox.Text) = 2 Or Len(dataFinalDemissaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFinalDemissaoTextBox.Text = dataFinalDemissaoTextBox.Text & "/"
            dataFinalDemissaoTextBox.SelectionStart = Len(dataFinalDemissaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataFinalDemissaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataFinalDemissaoTextBox.LostFocus
        ' Same 10-character and IsDate rule for the final demission date.
        If Not dataFinalDemissaoTextBox.Text = "" And ((Not IsDate(dataFinalDemissaoTextBox.Text) Or Not dataFinalDemissaoTextBox.Text.Length = 10)) Then
            MsgBox("Campo Data de Demissão Final invalido!", MsgBoxStyle.Information)
            dataFinalDemissaoTextBox.Focus()
        Else

        End If
    End Sub

#End Region

#Region "Categoria"

    ''' <summary>
    ''' Categoria takes only keys that SoNumeros accepts. It is used as an exact match in the query.
    ''' </summary>
    Private Sub CategoriaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CategoriaTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub

#End Region

#Region "Vinculos"
    ''' <summary>
    ''' Vínculo uses the same keystroke filter. ImprimirSQL compares it with vincrais as an exact
    ''' match.
    ''' </summary>
    Private Sub VinculoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VinculoTextBox.KeyPress
        Dim KeyAscii As Int16
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click

        Dim tela As New SelecaoForm

        ' Passes this form's Name to SelecaoForm through gbtela before showing it as a modal
        ' dialog.
        tela.gbtela = Name
        tela.ShowDialog()
        tela.Dispose()

    End Sub

    ''' <summary>
    ''' Report 2 has no annual variant, so the box is disabled and unchecked. Unchecking it fires
    ''' anualCheckBox_CheckedChanged, which re-enables the month combo.
    ''' </summary>
    Private Sub siope2RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles siope2RadioButton.CheckedChanged
        If siope2RadioButton.Checked = True Then
            anualCheckBox.Enabled = False
            anualCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Returning to report 1 only re-enables the annual box. It stays unchecked until the user
    ''' checks it again.
    ''' </summary>
    Private Sub siope1RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles siope1RadioButton.CheckedChanged
        If siope1RadioButton.Checked = True Then
            anualCheckBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the month selection. An empty combo text then drops the birthday filter and
    ''' blanks the report caption.
    ''' </summary>
    Private Sub mesAniversarianteComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles mesAniversarianteComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.SelectedIndex = -1
        End Select
    End Sub

    Private Sub anualCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles anualCheckBox.CheckedChanged
        ' Annual mode clears and disables the birthday month. ImprimirSQL therefore adds no month
        ' filter and sets an empty caption for annual reports.
        If anualCheckBox.CheckState = CheckState.Checked Then
            mesAniversarianteComboBox.SelectedIndex = -1
            mesAniversarianteComboBox.Enabled = False
        Else
            mesAniversarianteComboBox.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Holds the rows from the most recent query, starting as an empty list. ImprimirSQL replaces
    ''' it on each run that reaches a query and then registers it with the report as "Funcionario".
    ''' </summary>
    Dim ContarTodos As New List(Of Business.SiopeRelatorio)
End Class
