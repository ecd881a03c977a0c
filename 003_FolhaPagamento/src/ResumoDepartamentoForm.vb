' Lets the user choose a payroll period, calculation types and optional ranges of employees,
' sections, functions, work location, banks, social security type and link, then prints a
' Stimulsoft report of net pay per employee. The text-box handlers allow only digits, open a
' search dialog when Enter is pressed on an empty box, and refresh a description whenever the code
' changes. imprimirButton_Click turns the filled boxes into an SQL condition fragment kept in Sql,
' shows a wait screen and, in general mode, calls Gera. Gera loads the employees of each movement
' into ContarTodos, narrows them with the selection filters and adds one row per employee to
' resumoListTotal. Exclusion lists come from stored selections keyed by the form's Name or, when
' none are stored, from the lists SelecaoForm hands back.
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class ResumoDepartamentoForm

    ''' <summary>
    ''' Condition fragment rebuilt from empty on each print. Every piece added to it starts with
    ''' "and", and the text is passed unchanged to the VerificaTodosFuncionario calls in Gera.
    ''' </summary>
    Private Sql As String = ""

    ''' <summary>
    ''' Lists copied back from SelecaoForm by selecaoButton_Click. They stay Nothing until that
    ''' dialog has been used. The Selecao methods read them only when no stored selection exists for
    ''' this form's Name. The first four are declared without a type, so they hold whatever the
    ''' dialog returns.
    ''' </summary>
    Private firmaNaoSelecionadosList
    Private secoesNaoSelecionadosList
    Private funcionariosNaoSelecionadosList
    Private itemNaoSelecionadosList
    Private localTrabalhoNaoSelecionadosList As List(Of Integer)
    Private rhControleNaoSelecionadosList As List(Of Integer)
    Private rhResponsavelNaoSelecionadosList As List(Of Integer)
    Private especialidadeNaoSelecionadosList As List(Of Integer)

    Private firmaSelecionadas As IEnumerable(Of Integer)
    Private secoesSelecionados As IEnumerable(Of Integer)
    Private funcionariosSelecionados As IEnumerable(Of Integer)
    Private itemSelecionados As IEnumerable(Of Integer)
    Private localTrabalhoSelecionados As IEnumerable(Of Integer)
    Private rhControleSelecionados As IEnumerable(Of Integer)
    Private rhResponsavelSelecionados As IEnumerable(Of Integer)
    Private especialidadeSelecionados As List(Of Integer)

    Dim convenio As New Convenio

    ''' <summary>
    ''' Row being filled inside Gera. After it is added to resumoList it is replaced by a new
    ''' instance, so each added row is a separate object that later iterations do not overwrite.
    ''' </summary>
    Dim resumo As New ResumoDepartamento
    ''' <summary>
    ''' Employees of the movement being processed. Gera reloads it for each movement, and
    ''' SelecaoFuncionarios and SelecaoSecoes then replace it with filtered copies.
    ''' </summary>
    Dim ContarTodos As New List(Of ResumoDepartamento)
    ''' <summary>
    ''' Rows for the employee being processed. They are appended to resumoListTotal and the list is
    ''' replaced by a new one after each employee.
    ''' </summary>
    Dim resumoList As New List(Of ResumoDepartamento)
    ''' <summary>
    ''' Accumulated rows of every movement and employee. Gera clears it at the start and returns it
    ''' as the report data.
    ''' </summary>
    Dim resumoListTotal As New List(Of ResumoDepartamento)
    Dim consultaResumoList As New List(Of ResumoDepartamento)

    ''' <summary>
    ''' Checks Application.OpenForms for any instance of this form. Once this instance has been
    ''' shown it counts itself, so the result is True from inside an open form.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim frm As Boolean

        frm = Application.OpenForms.OfType(Of ResumoDepartamentoForm)().Any

        If frm = True Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Centres the form in the primary screen's working area, fills the calculation types and the
    ''' period combos for the period held in Business.Shared, and sets the default filters. The
    ''' function group starts disabled because only funcaoRadioButton enables it. Example: a working
    ''' area 1920 wide and a form 800 wide give X = (1920 - 800) / 2 = 560.
    ''' </summary>
    Private Sub ResumoDepartamentoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = Windows.Forms.FormWindowState.Normal
        Me.Location = New Point(((Screen.PrimaryScreen.WorkingArea.Width) - (Me.Width)) / 2, ((Screen.PrimaryScreen.WorkingArea.Height) - (Me.Height)) / 2)
        Me.Activate()
        Application.EnableVisualStyles()

        AlimentaTipocalculo()
        CarregaPeriodo(Business.Shared.Ano, Business.Shared.Mes)

        acumuladoComboBox.Text = "Mensal"
        previdenciaComboBox.Text = "Todas"

        funcaoGroupBox.Enabled = False


    End Sub

    ''' <summary>
    ''' Adds one checked entry per calculation type, with text in the form "ID - Descricao". Gera
    ''' later recovers the ID by splitting the item text on "-", so the ID must stay before the
    ''' first hyphen. An exception stops the loop silently and keeps any items already added.
    ''' </summary>
    Private Sub AlimentaTipocalculo()

        Dim lista As Object

        Try
            lista = New FichaFinanceiraBusiness().VerificaTipoCalculo

            For Each item In lista
                tipoCalculoCheckedListBoxControl.Items.Add(item.ID & " - " & item.Descricao, CheckState.Checked)
            Next

        Catch ex As Exception

        End Try

    End Sub

#Region "EVENTOS FUNCIONARIO INICIAL/FINAL"

    ''' <summary>
    ''' Enter on an empty box opens the employee search for the current year and month and copies
    ''' the chosen code back. Copying the code raises TextChanged, which fills the name. Enter then
    ''' always moves focus to the final employee box, whether or not the search ran.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                Dim frm As New PesquisaFuncionarioForm

                frm.Ano = Business.Shared.Ano
                frm.Mes = Business.Shared.Mes

                Dim result As DialogResult = frm.ShowDialog()
                funcionarioInicialTextBox.Text = frm.codigo
                frm.Dispose()
            End If


        End If

        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Discards the keystroke when SoNumeros returns 0, so only the characters it accepts reach the
    ''' box. The other code boxes of the form use the same check.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks the name up on every change, including each typed digit and the code copied from the
    ''' search dialog.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub
    ''' <summary>
    ''' Same search as the initial employee box. Afterwards, Enter gives focus to the toolbar and
    ''' selects the print button.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim frm As New PesquisaFuncionarioForm

                frm.Ano = Business.Shared.Ano
                frm.Mes = Business.Shared.Mes

                Dim result As DialogResult = frm.ShowDialog()
                funcionarioFinalTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If

    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "EVENTOS SECAO INICIAL/FINAL"

    ''' <summary>
    ''' Opens the section search when Enter is pressed on an empty box. Unlike the employee and
    ''' function searches, it receives no year or month. Enter always moves on to the final section
    ''' box.
    ''' </summary>
    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoInicialTextBox.KeyDown

        If secaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then


                Dim frm As New PesquisaSecaoForm
                Dim result As DialogResult = frm.ShowDialog()
                secaoInicialTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If

    End Sub

    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the section description from the typed code on each change, including the code
    ''' copied from the search dialog.
    ''' </summary>
    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoInicialTextBox.TextChanged
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' Same search as the initial section box. Afterwards, Enter selects the print button on the
    ''' toolbar.
    ''' </summary>
    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoFinalTextBox.KeyDown

        If secaoFinalTextBox.Text = "" Then

            If e.KeyCode = Keys.Enter Then
                Dim frm As New PesquisaSecaoForm
                Dim result As DialogResult = frm.ShowDialog()
                secaoFinalTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If

    End Sub

    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)
    End Sub

#End Region

#Region "EVENTOS FUNCAO INICIAL/FINAL"

    ''' <summary>
    ''' Function search for the current year and month, opened by Enter on an empty box. Focus then
    ''' moves to the final function box.
    ''' </summary>
    Private Sub funcaoInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoInicialTextBox.KeyDown

        If funcaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim frm As New PesquisaFuncaoForm

                frm.Ano = Business.Shared.Ano
                frm.Mes = Business.Shared.Mes

                Dim result As DialogResult = frm.ShowDialog()
                funcaoInicialTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            funcaoFinalTextBox.Focus()
        End If

    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Besides loading the description for the current period, sets the other groups. While either
    ''' function box holds text, the employee and section groups are disabled. They come back only
    ''' when both function boxes are empty.
    ''' </summary>
    Private Sub funcaoInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcaoInicialTextBox.TextChanged

        descricaoFuncaoInicialTextBox.Text = New FuncaoBusiness().GetSingleRecibo(funcaoInicialTextBox.Text, Business.Shared.Ano, Business.Shared.Mes)

        If funcaoInicialTextBox.Text <> "" Or funcaoFinalTextBox.Text <> "" Then
            funcionarioGroupBox.Enabled = False
            secaoGroupBox.Enabled = False
        Else
            funcionarioGroupBox.Enabled = True
            secaoGroupBox.Enabled = True
        End If

    End Sub

    Private Sub funcaoFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoFinalTextBox.KeyDown

        If funcaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim frm As New PesquisaFuncaoForm

                frm.Ano = Business.Shared.Ano
                frm.Mes = Business.Shared.Mes

                Dim result As DialogResult = frm.ShowDialog()
                funcaoFinalTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If

    End Sub

    Private Sub funcaoFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the initial box's test on both boxes, so clearing just one of them keeps the
    ''' employee and section groups disabled.
    ''' </summary>
    Private Sub funcaoFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcaoFinalTextBox.TextChanged

        descricaoFuncaoFinalTextBox.Text = New FuncaoBusiness().GetSingleRecibo(funcaoFinalTextBox.Text, Business.Shared.Ano, Business.Shared.Mes)

        If funcaoInicialTextBox.Text <> "" Or funcaoFinalTextBox.Text <> "" Then
            funcionarioGroupBox.Enabled = False
            secaoGroupBox.Enabled = False
        Else
            funcionarioGroupBox.Enabled = True
            secaoGroupBox.Enabled = True
        End If

    End Sub

#End Region

#Region "EVENTOS LOCALTRABALHO INICIAL/FINAL"

    Private Sub localTrabalhoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles localTrabalhoTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the work location search and copies the chosen code. Focus stays
    ''' on this box.
    ''' </summary>
    Private Sub localTrabalhoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles localTrabalhoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If localTrabalhoTextBox.Text = "" Then
                Dim frm As New PesquisaLocalTrabalhoForm
                Dim result As DialogResult = frm.ShowDialog()
                localTrabalhoTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the work location description for the code on each change.
    ''' </summary>
    Private Sub localTrabalhoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles localTrabalhoTextBox.TextChanged
        descricaoLocalTrabalhoTextBox.Text = New LocalTrabalhoBusiness().GetDescricao(localTrabalhoTextBox.Text)
    End Sub

#End Region

    ''' <summary>
    ''' Fills both period combos from the periods returned by VerificaPeriodo, then sets their text
    ''' to the given month and year. Each entry shows the two-digit month, a slash and the year, but
    ''' its value is only the month, so the same month of different years shares one value. Two
    ''' separate tables and DataSets are built so the combos do not share one binding list and can
    ''' show different periods. Any exception, including a Nothing list reaching the For Each,
    ''' leaves the combos unbound and is not reported.
    ''' </summary>
    Public Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)

        Try

            Dim lista As Object = New RelatorioFolhaPagamentoBusiness().VerificaPeriodo

            'variaveis

            Dim l_periodo As New List(Of String)
            Dim l_periodoFinal As New List(Of String)

            l_periodo.Clear()
            l_periodoFinal.Clear()

            For Each item In lista
                ' Example: MES 3 gives "03/" followed by the year. Mid(item, 1, 2) below then
                ' takes "03" as the id.
                l_periodo.Add(Format(item.MES, "00") & "/" & item.ANO)
                l_periodoFinal.Add(Format(item.MES, "00") & "/" & item.ANO)
            Next

            Dim dtperiodo As New DataTable
            dtperiodo.Columns.Add("id", Type.GetType("System.String"))
            dtperiodo.Columns.Add("descricao", Type.GetType("System.String"))

            Dim dtperiodoFinal As New DataTable
            dtperiodoFinal.Columns.Add("id", Type.GetType("System.String"))
            dtperiodoFinal.Columns.Add("descricao", Type.GetType("System.String"))

            For Each item In l_periodo
                dtperiodo.Rows.Add(Mid(item, 1, 2), item)
            Next

            For Each item In l_periodoFinal
                dtperiodoFinal.Rows.Add(Mid(item, 1, 2), item)
            Next

            Dim dsPeriodo As New DataSet
            dsPeriodo.Tables.Add(dtperiodo)

            Dim dsPeriodoFinal As New DataSet
            dsPeriodoFinal.Tables.Add(dtperiodoFinal)

            If Not lista Is Nothing Then
                mesInicialComboBox.DataSource = dsPeriodo.Tables(0).DefaultView
                mesInicialComboBox.DisplayMember = "descricao"
                mesInicialComboBox.ValueMember = "id"
            End If

            If Not lista Is Nothing Then
                mesFinalComboBox.DataSource = dsPeriodoFinal.Tables(0).DefaultView
                mesFinalComboBox.DisplayMember = "descricao"
                mesFinalComboBox.ValueMember = "id"
            End If

            ' Setting Text picks the entry whose display text matches the given period, so both
            ' combos start on the same month.
            mesInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
            mesFinalComboBox.Text = Format(Mes, "00") & "/" & Ano

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Link code is limited to the characters SoNumeros accepts. imprimirButton_Click turns it into
    ''' a vincrais condition.
    ''' </summary>
    Private Sub vinculoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vinculoTextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

#Region "EVENTOS AGENCIA"

    ''' <summary>
    ''' Each of the six bank boxes takes the same digit check. Each holds one bank code, which
    ''' imprimirButton_Click turns into a term of a single OR group.
    ''' </summary>
    Private Sub banco1TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco1TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub banco2TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco2TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub banco3TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco3TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub banco4TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco4TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub banco5TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco5TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub banco6TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles banco6TextBox.KeyPress
        Dim tecla As Short
        tecla = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty bank box opens the agency search and copies the chosen code. Focus is then
    ''' set back on the same box rather than moving to the next bank.
    ''' </summary>
    Private Sub banco1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco1TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco1TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco1TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco1TextBox.Focus()
        End If

    End Sub

    Private Sub banco2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco2TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco2TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco2TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco2TextBox.Focus()
        End If

    End Sub

    Private Sub banco3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco3TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco3TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco3TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco3TextBox.Focus()
        End If

    End Sub

    Private Sub banco4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco4TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco4TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco4TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco4TextBox.Focus()
        End If

    End Sub

    Private Sub banco5TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco5TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco5TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco5TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco5TextBox.Focus()
        End If

    End Sub

    Private Sub banco6TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles banco6TextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If banco6TextBox.Text = "" Then
                Dim frm As New PesquisaAgenciaForm

                Dim result As DialogResult = frm.ShowDialog()
                banco6TextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            banco6TextBox.Focus()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Comparison of months is enabled only while the general mode is checked. Like the other mode
    ''' handlers, this one also runs when its button is unchecked, and it then sets the
    ''' admitted-in-month box, the function group and the selection button as well.
    ''' </summary>
    Private Sub geralRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles geralRadioButton.CheckedChanged

        If geralRadioButton.Checked = True Then
            comparativoMesesCheckBox.Enabled = True
        Else
            comparativoMesesCheckBox.Enabled = False
        End If

        admitidosMesCheckBox.Enabled = True
        funcaoGroupBox.Enabled = False
        selecaoButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Section mode keeps the admitted-in-month box and the selection button available and disables
    ''' the function range.
    ''' </summary>
    Private Sub secaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoRadioButton.CheckedChanged

        If geralRadioButton.Checked = False Then
            comparativoMesesCheckBox.Enabled = False
        End If

        admitidosMesCheckBox.Enabled = True
        funcaoGroupBox.Enabled = False
        selecaoButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Function mode is the only mode that enables the function range, and it disables the
    ''' selection button.
    ''' </summary>
    Private Sub funcaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoRadioButton.CheckedChanged

        If geralRadioButton.Checked = False Then
            comparativoMesesCheckBox.Enabled = False
        End If

        admitidosMesCheckBox.Enabled = True
        funcaoGroupBox.Enabled = True
        selecaoButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Department-section mode allows the admitted-in-month filter but disables both the function
    ''' range and the selection button.
    ''' </summary>
    Private Sub departamentoSecaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamentoSecaoRadioButton.CheckedChanged

        If geralRadioButton.Checked = False Then
            comparativoMesesCheckBox.Enabled = False
        End If

        admitidosMesCheckBox.Enabled = True
        funcaoGroupBox.Enabled = False
        selecaoButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Employee mode disables the admitted-in-month box, the function range and the selection
    ''' button.
    ''' </summary>
    Private Sub funcionarioRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioRadioButton.CheckedChanged

        If geralRadioButton.Checked = False Then
            comparativoMesesCheckBox.Enabled = False
        End If

        funcaoGroupBox.Enabled = False
        admitidosMesCheckBox.Enabled = False
        selecaoButton.Enabled = False

    End Sub

    ''' <summary>
    ''' Unlike the other mode handlers, this one leaves comparativoMesesCheckBox as it is.
    ''' </summary>
    Private Sub localTrabalhoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localTrabalhoRadioButton.CheckedChanged
        admitidosMesCheckBox.Enabled = False
        funcaoGroupBox.Enabled = False
        selecaoButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the selection dialog and uses gbtela to tell it whether it serves the general or the
    ''' section mode. After the dialog closes, by any means, its eight exclusion lists are copied
    ''' into this form's fields. The Selecao methods use them only when no stored selection exists
    ''' for this form.
    ''' </summary>
    Private Sub selecaoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles selecaoButton.Click

        Dim frm As New SelecaoForm

        If geralRadioButton.Checked = True Then
            frm.gbtela = "ResumoDepartamentoFormGeral"
        Else
            frm.gbtela = "ResumoDepartamentoFormSecao"
        End If

        frm.ShowDialog()


        firmaNaoSelecionadosList = frm.firmaNaoSelecionadosList
        secoesNaoSelecionadosList = frm.secoesNaoSelecionadosList
        funcionariosNaoSelecionadosList = frm.funcionariosNaoSelecionadosList
        itemNaoSelecionadosList = frm.itemNaoSelecionadosList
        localTrabalhoNaoSelecionadosList = frm.localTrabalhoNaoSelecionadosList
        rhControleNaoSelecionadosList = frm.RHControleNaoSelecionadosList
        rhResponsavelNaoSelecionadosList = frm.RHResponsavelNaoSelecionadosList
        especialidadeNaoSelecionadosList = frm.especialidadeNaoSelecionadosList
        frm.Dispose()


    End Sub

    ''' <summary>
    ''' Builds the filter fragment from the filled boxes, shows the wait screen, loads the report
    ''' data and opens the report. The company record is read before any validation, so it is
    ''' fetched even when the section check below stops the print.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Dim report As New Stimulsoft.Report.StiReport

        Dim firma As Firma = New FirmaBusiness().GetFirma

        Sql = ""

        ' Val turns the box text into a number and stops at the first character it cannot read.
        ' For example, "12a" becomes 12, and text with no leading digits becomes 0.
        If vinculoTextBox.Text <> "" Then
            Sql = Sql & "and vincrais = " & Val(vinculoTextBox.Text) & ""
        End If

        ' Section bounds are inclusive. Both bounds are added to Sql before the check below, which
        ' returns without printing when only one of them is filled.
        If secaoInicialTextBox.Text <> "" Then
            Sql = Sql & " and secao >= " & Val(secaoInicialTextBox.Text) & ""
        End If

        If secaoFinalTextBox.Text <> "" Then
            Sql = Sql & " and secao <= " & Val(secaoFinalTextBox.Text) & ""
        End If

        'Verifica se existem erros
        If (secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text = "") Or (secaoInicialTextBox.Text = "" And secaoFinalTextBox.Text <> "") Then
            MsgBox("Favor preencher Seção Inicial e Final!", MsgBoxStyle.Information)
            Return
        End If

        ' Employee codes are compared on A9.CHAPA. Both boxes filled give an inclusive range, and
        ' the initial box alone gives a lower bound. A final code without an initial one adds no
        ' condition.
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
            Sql = Sql & " AND A9.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & " AND A9.CHAPA <= " & Val(funcionarioFinalTextBox.Text) & ""
        ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
            Sql = Sql & " AND A9.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & ""
        End If

        ' Up to six bank codes become one OR group on bcopagto. An empty box contributes 999
        ' instead of being left out, so the group always has six terms. Example: only banco1 = 12
        ' gives "(bcopagto = 12 or bcopagto = 999 ...)", with 999 in each of the five remaining
        ' terms.
        If banco1TextBox.Text <> "" Or banco2TextBox.Text <> "" Or banco3TextBox.Text <> "" Or banco4TextBox.Text <> "" Or banco5TextBox.Text <> "" Or banco6TextBox.Text <> "" Then
            Sql = "" & Sql & "and (bcopagto = " & IIf(banco1TextBox.Text = "", 999, Val(banco1TextBox.Text)) & " or bcopagto = " & IIf(banco2TextBox.Text = "", 999, Val(banco2TextBox.Text)) & " or bcopagto = " & IIf(banco3TextBox.Text = "", 999, Val(banco3TextBox.Text)) & " or bcopagto = " & IIf(banco4TextBox.Text = "", 999, Val(banco4TextBox.Text)) & " or bcopagto = " & IIf(banco5TextBox.Text = "", 999, Val(banco5TextBox.Text)) & " or bcopagto = " & IIf(banco6TextBox.Text = "", 999, Val(banco6TextBox.Text)) & ")"

        End If

        ' Federal maps to tipoprev 1 and Própria to 2. Any other text, such as the default Todas,
        ' adds no condition.
        If previdenciaComboBox.Text = "Federal" Then
            Sql = Sql & " and tipoprev = 1"
        ElseIf previdenciaComboBox.Text = "Própria" Then
            Sql = Sql & " and tipoprev = 2"
        End If

        ' Keeps only employees admitted in the month and year held in Business.Shared, not those
        ' of the months chosen in the period combos.
        If admitidosMesCheckBox.Checked = True Then
            Sql = Sql & " and month(DtaAdmissao) = " & Business.Shared.Mes & " and Year(DtaAdmissao) = " & Business.Shared.Ano & ""
        End If

        ' Disables the form, shows the wait cursor, sets the two labels in Business.Shared and
        ' then opens the wait form. Errors in this block are ignored, so the report is still
        ' produced without the wait screen.
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Business.Shared.wkLabel1 = "Gerando Relatório..."
            Business.Shared.wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False

            SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            Application.DoEvents()

        Catch

        End Try


        ' Gera runs while the wait form is open. It returns the rows, or Nothing after it has
        ' shown its own message.
        If geralRadioButton.Checked = True Then
            report.RegData("ResumoDepartamento", Gera(Sql))
        End If

        'OBTEM INFORMACOES GERAIS 

        Application.DoEvents()

        'REPORT

        report.Dictionary.Databases.Clear()

        ' The report must define a variable named usuario. The variable is set after the
        ' dictionary's database connections are cleared, and the company record is registered as
        ' the "Firma" data source.
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("Firma", firma)

        ' Form, cursor and wait screen are restored before Compile and Show, so the wait screen is
        ' gone when the report window appears.
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        Application.DoEvents()
        SplashScreenManager.CloseForm(False, True)
        Me.Enabled = True

        report.Compile()
        report.Show()

    End Sub

    ''' <summary>
    ''' Collects one ResumoDepartamento row per employee row and movement for the checked
    ''' calculation types, and returns resumoListTotal. For each movement returned by
    ''' VerificaMovimento, it loads the employees with the business call for the type's group, then
    ''' applies the employee and section filters to ContarTodos. For each remaining employee, it
    ''' reads the employee rows, the section description, earnings and deductions. Any exception
    ''' closes the wait screen, restores the form, shows a message and returns Nothing.
    ''' </summary>
    Public Function Gera(ByVal Sql)


        Try
            Dim part As String = ""

            ContarTodos.Clear()
            resumoList.Clear()
            resumoListTotal.Clear()
            Application.DoEvents()

            ' Builds an OR condition from the checked items. Example: checked "10 - ..." and "20 -
            ' ..." give " IdTipoCalculo = 10  OR IdTipoCalculo = 20 ", keeping the space that came
            ' before each hyphen. With nothing checked, part stays empty.
            For Each tipoCalculo In tipoCalculoCheckedListBoxControl.CheckedItems

                Dim Item() As String = Split(tipoCalculo.ToString, "-")

                If part = "" Then
                    part = " IdTipoCalculo = " & Item(0) & ""
                Else
                    part = part & " OR IdTipoCalculo = " & Item(0) & ""
                End If

            Next

            ' Both year arguments are the current year from Business.Shared, so the movements
            ' searched belong to that year whatever the period combos show.
            Dim listaMesCalculo As Object = New FichaFinanceiraBusiness().VerificaMovimento(part, Business.Shared.Ano, Business.Shared.Ano, "")

            For Each item In listaMesCalculo

                funcionariosSelecionados = Nothing

                Dim IDTipoCalculo As Integer = item.IDTipoCalculo

                ' Calculation types are handled in three groups, each with its own business calls.
                ' Types 10, 11, 12 and 40 use the monthly calls, 20, 21 and 22 the 13th-salary
                ' calls, and 30 and 31 the termination calls. The same grouping is repeated below
                ' for the per-employee query and for the amounts.
                If item.IDTipoCalculo = 10 Or item.IDTipoCalculo = 11 Or item.IDTipoCalculo = 12 Or item.IDTipoCalculo = 40 Then

                    ContarTodos = New ResumoDepartamentoBusiness().VerificaTodosFuncionario(Sql, item.Movto, item.IDTipoCalculo)

                End If

                If item.IDTipoCalculo = 20 Or item.IDTipoCalculo = 21 Or item.IDTipoCalculo = 22 Then

                    ContarTodos = New ResumoDepartamentoBusiness().VerificaTodosFuncionario_13(Sql, item.Movto, item.IDTipoCalculo)

                End If

                If item.IDTipoCalculo = 30 Or item.IDTipoCalculo = 31 Then

                    ContarTodos = New ResumoDepartamentoBusiness().VerificaTodosFuncionario_REC(Sql, item.Movto, item.IDTipoCalculo)

                End If

                ' Filters run after ContarTodos is loaded for this movement, because each one
                ' replaces the list with a filtered copy: employees first, then sections.
                SelecaoFuncionarios()
                SelecaoSecoes()

                ' Each element of ContarTodos supplies the employee code passed to the
                ' per-employee query of the movement's group.
                For Each itemDistintoConta In ContarTodos

                    'SELECAO FUNCIONARIO

                    Application.DoEvents()

                    Dim consultaResumoList As New List(Of ResumoDepartamento)

                    If item.IDTipoCalculo = 10 Or item.IDTipoCalculo = 11 Or item.IDTipoCalculo = 12 Or item.IDTipoCalculo = 40 Then
                        consultaResumoList = New ResumoDepartamentoBusiness().VerificaFuncionario(itemDistintoConta.Codigo, item.Movto, item.IDTipoCalculo)
                    End If

                    If item.IDTipoCalculo = 20 Or item.IDTipoCalculo = 21 Or item.IDTipoCalculo = 22 Then
                        consultaResumoList = New ResumoDepartamentoBusiness().VerificaFuncionario_13(itemDistintoConta.Codigo, item.Movto, item.IDTipoCalculo)
                    End If

                    If item.IDTipoCalculo = 30 Or item.IDTipoCalculo = 31 Then
                        consultaResumoList = New ResumoDepartamentoBusiness().VerificaFuncionario_REC(itemDistintoConta.Codigo, item.Movto, item.IDTipoCalculo)
                    End If


                    If consultaResumoList.Count > 0 Then

                        Application.DoEvents()

                        'Itera as informações dos funcionários
                        For Each itemconsulta In consultaResumoList

                            ' Fixed labels per calculation type. The ID is copied from the
                            ' employee row, while the group tests below use the movement's ID.
                            resumo.IDTipoCalculo = itemconsulta.IDTipoCalculo
                            If itemconsulta.IDTipoCalculo = 10 Then
                                resumo.DescricaoTipocalculo = "Líquido Folha Mensal"
                            ElseIf itemconsulta.IDTipoCalculo = 11 Then
                                resumo.DescricaoTipocalculo = "Líquido Folha Mensal - Adiantamento"
                            ElseIf itemconsulta.IDTipoCalculo = 12 Then
                                resumo.DescricaoTipocalculo = "Líquido Folha Mensal - Complementar"
                            ElseIf itemconsulta.IDTipoCalculo = 20 Then
                                resumo.DescricaoTipocalculo = "Líquido 13º Salário - Adiantamento"
                            ElseIf itemconsulta.IDTipoCalculo = 21 Then
                                resumo.DescricaoTipocalculo = "Líquido 13º Salário - Fechamento"
                            ElseIf itemconsulta.IDTipoCalculo = 22 Then
                                resumo.DescricaoTipocalculo = "Líquido 13º Salário - Complementar"
                            ElseIf itemconsulta.IDTipoCalculo = 30 Then
                                resumo.DescricaoTipocalculo = "Líquido Rescisão"
                            ElseIf itemconsulta.IDTipoCalculo = 31 Then
                                resumo.DescricaoTipocalculo = "Líquido Rescisão - Complementar"
                            ElseIf itemconsulta.IDTipoCalculo = 40 Then
                                resumo.DescricaoTipocalculo = "Líquido Férias"
                            End If

                            resumo.Codigo = itemconsulta.Codigo
                            resumo.Nome = itemconsulta.Nome
                            resumo.Ano = itemconsulta.Ano
                            resumo.SECAO = itemconsulta.SECAO

                            ' The section description is looked up for the section, year and month
                            ' of the row itself.
                            Dim tbSecao As Object = New SecaoBusiness().GetSecaoDescricao(itemconsulta.SECAO, itemconsulta.Ano, itemconsulta.Mes)

                            resumo.DescricaoSecao = Trim(CStr(tbSecao))

                            ' A Nothing lookup shows a message naming the employee and leaves Gera
                            ' at once. The function then returns Nothing, so no report rows are
                            ' produced for any movement.
                            If tbSecao Is Nothing Then
                                MsgBox("A seção (" & tbSecao & ") cadastrada para o funcionário " & itemconsulta.Codigo & "" & "-" & itemconsulta.Mes & " - " & itemconsulta.Nome & " não existe!", MsgBoxStyle.Information)
                                Exit Function
                            End If

                            ' Earnings and deductions come from the LiquidosBusiness pair that
                            ' matches the movement's group, using the employee's code and year
                            ' together with the movement.
                            If item.IDTipoCalculo = 10 Or item.IDTipoCalculo = 11 Or item.IDTipoCalculo = 12 Or item.IDTipoCalculo = 40 Then
                                resumo.Vencimento = New LiquidosBusiness().VencimentoMensal(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                                resumo.Desconto = New LiquidosBusiness().DescontoMensal(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                            End If

                            If item.IDTipoCalculo = 20 Or item.IDTipoCalculo = 21 Or item.IDTipoCalculo = 22 Then
                                resumo.Vencimento = New LiquidosBusiness().Vencimento13(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                                resumo.Desconto = New LiquidosBusiness().Desconto13(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                            End If

                            If item.IDTipoCalculo = 30 Or item.IDTipoCalculo = 31 Then
                                resumo.Vencimento = New LiquidosBusiness().VencimentoRescisao(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                                resumo.Desconto = New LiquidosBusiness().DescontoRescisao(itemconsulta.Codigo, itemconsulta.Ano, item.Movto, item.IDTipoCalculo)
                            End If
                            ' Net value is earnings minus deductions and is stored in both Total
                            ' and Valor. Example: Vencimento 3000 and Desconto 450 give 2550.
                            resumo.Total = resumo.Vencimento - resumo.Desconto
                            resumo.Valor = resumo.Total

                            Application.DoEvents()

                            ' The row is added before resumo is replaced by a new instance.
                            ' Without that replacement, every added entry would be the same object
                            ' and show the last employee's values.
                            resumoList.Add(resumo)

                            resumo = New ResumoDepartamento

                        Next

                    End If

                    ' Per-employee rows move into the total and resumoList restarts empty, so each
                    ' employee's rows are added once.
                    resumoListTotal.AddRange(resumoList)

                    resumoList = New List(Of ResumoDepartamento)

                Next

            Next

            Return resumoListTotal

        Catch

            ' Undoes what imprimirButton_Click set before calling Gera. The caller only gets the
            ' Nothing result and goes on to open the report.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True

            MsgBox("Erro ao gerar Funcionario!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Narrows ContarTodos by company. The stored selection for this form's Name is used when it
    ''' has entries; otherwise the list from SelecaoForm is used if set. In both cases only rows
    ''' whose CODFIRMA is non-zero and present in the list remain. With neither list, or on any
    ''' exception, ContarTodos is left unchanged.
    ''' </summary>
    Public Sub SelecaoEmpresa()

        Try

            Dim listaNaoSelecionados = New SelecaoFirmaBusiness().List(Name)
            Dim firmaNaoSelecionadasquery = listaNaoSelecionados.Select(Function(x) x.Firma).ToList()

            If firmaNaoSelecionadasquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.CODFIRMA <> 0 And firmaNaoSelecionadasquery.Contains(x.CODFIRMA)).ToList

            Else
                If Not firmaNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.CODFIRMA <> 0 And firmaNaoSelecionadosList.Contains(x.CODFIRMA) = True).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Same rule as the company filter, applied to SECAO. Example: a list of 5 and 7 and rows with
    ''' SECAO 5, 6 and 0 keep only the row with 5.
    ''' </summary>
    Public Sub SelecaoSecoes()

        Try

            Dim listaNaoSelecionados = New SelecaoSecaoBusiness().List(Name)
            Dim secoesNaoSelecionadasquery = listaNaoSelecionados.Select(Function(x) x.Codigo).ToList()

            If secoesNaoSelecionadasquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.SECAO <> 0 And secoesNaoSelecionadasquery.Contains(x.SECAO)).ToList

            Else
                If Not secoesNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.SECAO <> 0 And secoesNaoSelecionadosList.Contains(x.SECAO) = True).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Same rule as the company filter, applied to the employee Codigo. Rows with code 0 are
    ''' dropped whenever a list applies.
    ''' </summary>
    Public Sub SelecaoFuncionarios()

        Try

            Dim listaNaoSelecionados = New SelecaoFuncionarioBusiness().List(Name)
            Dim funcionariosNaoSelecionadasquery = listaNaoSelecionados.Select(Function(x) x.Codigo).ToList()

            If funcionariosNaoSelecionadasquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadasquery.Contains(x.Codigo)).ToList

            Else
                If Not funcionariosNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Uses the opposite rule from the company, section and employee filters: rows whose Item is in
    ''' the list are removed, and so are rows with Item 0. Example: a list holding 3 and rows with
    ''' Item 3, 4 and 0 leave only the row with 4.
    ''' </summary>
    Public Sub SelecaoItens()

        Try

            Dim listaNaoSelecionados = New SelecaoItemBusiness().List(Name)
            Dim itemNaoSelecionadosquery = listaNaoSelecionados.Select(Function(x) x.Item).ToList()

            If itemNaoSelecionadosquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.Item <> 0 And Not itemNaoSelecionadosquery.Contains(x.Item)).ToList

            Else
                If Not itemNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.Item <> 0 And itemNaoSelecionadosList.Contains(x.Item) = False).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Removes rows whose LocalTrabalho is in the stored list or, when none is stored, in the
    ''' SelecaoForm list. Rows with LocalTrabalho 0 are also removed.
    ''' </summary>
    Public Sub SelecaoLocalTrabalho()

        Try

            Dim listaNaoSelecionados = New SelecaoLocalTrabalhoBusiness().List(Name)
            Dim localTrabalhoNaoSelecionadosquery = listaNaoSelecionados.Select(Function(x) x.LocalTrabalho).ToList()

            If localTrabalhoNaoSelecionadosquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And Not localTrabalhoNaoSelecionadosquery.Contains(x.LocalTrabalho)).ToList

            Else
                If Not localTrabalhoNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And Not localTrabalhoNaoSelecionadosList.Contains(x.LocalTrabalho)).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Removes rows whose RHControle appears in the applicable list, and rows with RHControle 0.
    ''' With no list, or on any exception, ContarTodos is unchanged.
    ''' </summary>
    Public Sub SelecaoRHControle()

        Try

            Dim listaNaoSelecionados = New SelecaoRHControleBusiness().List(Name)
            Dim rhControleNaoSelecionadosquery = listaNaoSelecionados.Select(Function(x) x.RHControle).ToList()

            If rhControleNaoSelecionadosquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHControle <> 0 And Not rhControleNaoSelecionadosquery.Contains(x.RHControle)).ToList

            Else
                If Not rhControleNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.RHControle <> 0 And Not rhControleNaoSelecionadosList.Contains(x.RHControle)).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Removes rows whose RHResponsavel appears in the applicable list, and rows with RHResponsavel
    ''' 0. The stored selection takes precedence over the SelecaoForm list.
    ''' </summary>
    Public Sub SelecaoRHResponsavel()

        Try

            Dim listaNaoSelecionados = New SelecaoRHResponsavelBusiness().List(Name)
            Dim rhResponsavelNaoSelecionadosquery = listaNaoSelecionados.Select(Function(x) x.RHResponsavel).ToList()

            If rhResponsavelNaoSelecionadosquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And Not rhResponsavelNaoSelecionadosquery.Contains(x.RHResponsavel)).ToList

            Else
                If Not rhResponsavelNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.RHResponsavel <> 0 And Not rhResponsavelNaoSelecionadosList.Contains(x.RHResponsavel)).ToList
                End If
            End If

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Removes rows whose Especialidade appears in the applicable list, and rows with Especialidade
    ''' 0. Exceptions are swallowed and leave ContarTodos as it was.
    ''' </summary>
    Public Sub SelecaoEspecialidade()

        Try

            Dim listaNaoSelecionados = New SelecaoEspecialidadeBusiness().List(Name)
            Dim especialidadeNaoSelecionadosquery = listaNaoSelecionados.Select(Function(x) x.Especialidade).ToList()

            If especialidadeNaoSelecionadosquery.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) x.Especialidade <> 0 And Not especialidadeNaoSelecionadosquery.Contains(x.Especialidade)).ToList

            Else
                If Not especialidadeNaoSelecionadosList Is Nothing Then
                    ContarTodos = ContarTodos.Where(Function(x) x.Especialidade <> 0 And Not especialidadeNaoSelecionadosList.Contains(x.Especialidade)).ToList
                End If
            End If

        Catch

        End Try


    End Sub

End Class
