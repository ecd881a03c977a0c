' Prints a payroll report for autonomous workers, either for a whole year or for one month of it,
' optionally limited to a range of worker codes. On load, alimentacompetencia fills the year and
' month combo boxes from CadastroAutonomoBusiness. Picking another year sets TipoComp to "Mes", so
' later calls refill only the months. The print button checks the code range and builds a query
' fragment from it. It then fetches CalculoAutonomo rows, loads one of two Stimulsoft .mrt
' templates, registers the sorted rows and the company data, and shows the report.
Imports Business
Public Class RelatorioFolhaAutonomoForm
    ''' <summary>
    ''' Holds the rows for the current print; it is cleared and then replaced on every click of the
    ''' print button.
    ''' </summary>
    Private calculoAutonomoList As List(Of Business.CalculoAutonomo) = New List(Of Business.CalculoAutonomo)
    ''' <summary>
    ''' Nothing until the user first changes the year, then "Mes" for the rest of the form's life,
    ''' which stops alimentacompetencia from rebuilding the year list.
    ''' </summary>
    Private TipoComp As String
    ''' <summary>
    ''' Has no As clause, so it returns Object. The result is True whenever any form of this type is
    ''' open, and that includes this instance itself.
    ''' </summary>
    Public Function VerificaAbertura()
        If (From RelatorioFolhaAutonomoForm In Application.OpenForms.OfType(Of RelatorioFolhaAutonomoForm)()).Any = True Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub RelatorioFolhaAutonomoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal

        ' Centraliza o form na janela
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()
        Application.EnableVisualStyles()

        ' TipoComp is still Nothing at this point, so this call fills both the year and the month
        ' combo boxes.
        alimentacompetencia()
    End Sub
    ''' <summary>
    ''' Combo values are read back through their Text, not SelectedValue: the month list is queried
    ''' with anoComboBox.Text, and printing takes the month from the first two characters of
    ''' mesComboBox.Text.
    ''' </summary>
    Private Sub alimentacompetencia()
        If TipoComp <> "Mes" Then
            Dim anoBusiness As CadastroAutonomoBusiness = New CadastroAutonomoBusiness()

            Dim verificaParametro = anoBusiness.VerificaAno()
            Dim Anoani As List(Of String) = New List(Of String)
            Anoani.Clear()
            ' Every ANO value becomes a row whose id is its first two characters and whose
            ' description is the whole string, e.g. "2023" gives id "20" and description "2023".
            For Each Item In verificaParametro
                Anoani.Add(Item.ANO)
            Next
            'Cria DataTable
            Dim aniDataTable As DataTable = New DataTable()

            aniDataTable.Columns.Add("id", Type.GetType("System.String"))
            aniDataTable.Columns.Add("descricao", Type.GetType("System.String"))

            For Each Str As String In Anoani
                aniDataTable.Rows.Add(Mid(Str, 1, 2), Str)
            Next
            Dim dataSet As DataSet = New DataSet()
            dataSet.Tables.Add(aniDataTable)

            If Not verificaParametro Is Nothing Then
                ' Liga a coleção ao combo box
                anoComboBox.DisplayMember = "descricao"
                anoComboBox.ValueMember = "id"
                'Adiciona datatable ao datasource de control
                anoComboBox.DataSource = dataSet.Tables(0).DefaultView
            End If

            ' Setting Text selects the entry whose description matches the year held in
            ' [Shared].Ano.
            anoComboBox.Text = [Shared].Ano
        End If

        'mesComboBox
        ' ====================================================================================

        Dim mesesPonto = (New CadastroAutonomoBusiness).VerificaMes(anoComboBox.Text)

        Dim meses As List(Of String) = New List(Of String)
        meses.Clear()
        For Each Item In mesesPonto
            ' For example, MES = 3 gives "03 - " followed by that month's name from the current
            ' culture, in proper case.
            meses.Add(Item.MES.ToString.PadLeft(2, "0") + " - " + StrConv(MonthName(Item.MES), VbStrConv.ProperCase))
        Next
        'Cria DataTable
        Dim mesDataTable As DataTable = New DataTable()

        mesDataTable.Columns.Add("id", Type.GetType("System.String"))
        mesDataTable.Columns.Add("descricao", Type.GetType("System.String"))

        For Each Str As String In meses
            ' The id is the two-digit month prefix, e.g. "03".
            mesDataTable.Rows.Add(Mid(Str, 1, 2), Str)
        Next
        Dim dataSet2 As DataSet = New DataSet()
        dataSet2.Tables.Add(mesDataTable)

        If Not mesesPonto Is Nothing Then
            ' Liga a coleção ao combo box
            mesComboBox.DisplayMember = "descricao"
            mesComboBox.ValueMember = "id"
            'Adiciona datatable ao datasource de control
            mesComboBox.DataSource = dataSet2.Tables(0).DefaultView
        End If

        ' Preselects [Shared].Mes, formatted exactly like the list entries so that the text
        ' matches one of them.
        mesComboBox.Text = [Shared].Mes.ToString.PadLeft(2, "0") + " - " + StrConv(MonthName([Shared].Mes), VbStrConv.ProperCase)

    End Sub
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        calculoAutonomoList.Clear()

        Dim stringchapa As String = ""
        Dim relatorio As New Stimulsoft.Report.StiReport
        Dim dadosFirma As Firma = (New FirmaBusiness).GetFirma
        ' Val of an empty box is 0. With initial "5" and final "", this check fires first (0 < 5),
        ' so the "Preencher Funcionário Final" branch below never runs for that input.
        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) Then MsgBox("Funcionário Inicial maior que o Final!", MsgBoxStyle.Information) : funcionarioInicialTextBox.Focus() : Exit Sub

        ' With initial "10" and final "25", the fragment becomes " AND (A7.Chapa >= 10 AND
        ' A7.Chapa <= 25)". If both boxes are empty, stringchapa stays "" and no code filter is
        ' applied.
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
            stringchapa = " AND (A7.Chapa >= " & CLng(Val(funcionarioInicialTextBox.Text)).ToString() & " AND A7.Chapa <= " & CLng(Val(funcionarioFinalTextBox.Text)).ToString() & ")"
        ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
            MsgBox("Preencher Funcionário Final !", MsgBoxStyle.Information) : funcionarioFinalTextBox.Focus() : Exit Sub
        ElseIf funcionarioInicialTextBox.Text = "" And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Preencher Funcionário Inicial !", MsgBoxStyle.Information) : funcionarioInicialTextBox.Focus() : Exit Sub
        End If

        ' Only the UI preparation is inside the Try, and any exception here is discarded, so
        ' report generation goes on anyway.
        Try
            Me.Enabled = False
            Cursor = Cursors.WaitCursor

            [Shared].wkLabel1 = "Gerando Relatório..."
            [Shared].wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False

            ' Once the splash is up, every exit path below has to close it and re-enable the form,
            ' otherwise the window stays disabled.
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)

            Application.DoEvents()

        Catch

        End Try

        ' A non-empty month text selects the monthly query, using the first two characters as the
        ' month. An empty month text queries the whole year.
        If mesComboBox.Text <> "" Then
            calculoAutonomoList = New CalculoAutonomoBusiness().VerificaAutonomoMes(anoComboBox.Text, Mid(mesComboBox.Text, 1, 2), stringchapa)
            ' A Nothing result restores the UI, tells the user nothing was found and ends the
            ' click.
            If calculoAutonomoList Is Nothing Then
                Me.Enabled = True
                Cursor = Cursors.Arrow
                Application.DoEvents()
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Nenhum autônomo encontrado para estas condições!", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            calculoAutonomoList = New CalculoAutonomoBusiness().VerificaAutonomoAno(anoComboBox.Text, stringchapa)
            If calculoAutonomoList Is Nothing Then
                Me.Enabled = True
                Cursor = Cursors.Arrow
                Application.DoEvents()
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Nenhum Funcionário Encontrado para estas condições !", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' The checkbox only decides which template file is loaded. Both branches register the data
        ' under the same name, "FolPagAutonomo".
        If separarSecretariaCheckBox.CheckState = CheckState.Checked Then
            If System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolAutPagASecretaria.mrt") = False Then
                Me.Enabled = True
                Cursor = Cursors.Arrow
                Application.DoEvents()
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolAutPagASecretaria.mrt")

            ' Sorting is by Codigo or by NOME. If neither radio button is checked, no
            ' FolPagAutonomo data is registered.
            If numericaRadioButton.Checked = True Then
                relatorio.RegData("FolPagAutonomo", calculoAutonomoList.OrderBy(Function(x) x.Codigo).ToList)
            ElseIf alfabeticaRadioButton.Checked = True Then
                relatorio.RegData("FolPagAutonomo", calculoAutonomoList.OrderBy(Function(x) x.NOME).ToList)
            End If
        Else
            If System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FolAutPagAno.mrt") = False Then
                Me.Enabled = True
                Cursor = Cursors.Arrow
                Application.DoEvents()
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FolAutPagAno.mrt")

            If numericaRadioButton.Checked = True Then
                relatorio.RegData("FolPagAutonomo", calculoAutonomoList.OrderBy(Function(x) x.Codigo).ToList)
            ElseIf alfabeticaRadioButton.Checked = True Then
                relatorio.RegData("FolPagAutonomo", calculoAutonomoList.OrderBy(Function(x) x.NOME).ToList)
            End If
        End If


        Application.DoEvents()
        ' Removes the template's own database connections, so its data comes from the registered
        ' objects instead.
        relatorio.Dictionary.Databases.Clear()
        ' The template must define a variable named "usuario". It receives [Shared].Usuario.
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        Me.Enabled = True
        Cursor = Cursors.Arrow
        Application.DoEvents()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
        Me.Enabled = True

        relatorio.RegData("Firma", dadosFirma)

        ' The template is compiled after all data and variables have been set, then shown in the
        ' viewer.
        relatorio.Compile()
        relatorio.Show()
    End Sub
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs on every change, including text filled in from the search dialog, so the name shown
        ' always follows the code.
        descricaoInicialTextBox.Text = (New CadastroAutonomoBusiness).GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' A zero from SoNumeros marks the key as rejected, and setting Handled keeps the character
        ' out of the box.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the search dialog, and the code it returns is put in the
            ' box. Enter then moves focus to the final code box whether or not the dialog was
            ' opened.
            If funcionarioInicialTextBox.Text = "" Then
                Dim pesquisaFuncionarioForm As PesquisaCadastroAutonomoForm = New PesquisaCadastroAutonomoForm()

                pesquisaFuncionarioForm.ShowDialog()

                funcionarioInicialTextBox.Text = pesquisaFuncionarioForm.codigo
                pesquisaFuncionarioForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub
    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = (New CadastroAutonomoBusiness).GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim pesquisaFuncionarioForm As PesquisaCadastroAutonomoForm = New PesquisaCadastroAutonomoForm()

                pesquisaFuncionarioForm.ShowDialog()

                ' The same lookup as for the initial box; afterwards Enter moves focus to the
                ' toolbar and selects the print button.
                funcionarioFinalTextBox.Text = pesquisaFuncionarioForm.codigo
                pesquisaFuncionarioForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.LostFocus
        ' Rejects a final code without an initial one as soon as the box is left, by sending focus
        ' back to the initial box.
        If funcionarioFinalTextBox.Text <> "" And funcionarioInicialTextBox.Text = "" Then
            MsgBox("Selecione um funcionário inicial.", MsgBoxStyle.Information)
            funcionarioInicialTextBox.Focus()
        End If
    End Sub

    Private Sub anoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anoComboBox.SelectedIndexChanged
        ' Marks later refills as month-only before the months are reloaded for the newly chosen
        ' year.
        TipoComp = "Mes"
        alimentacompetencia()
    End Sub


End Class
