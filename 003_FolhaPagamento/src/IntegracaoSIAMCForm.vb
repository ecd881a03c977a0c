' Exchanges fixed-width text files between the payroll data and an outside consignment system, and
' shows the records in a DevExpress grid. consultarButton reads an incoming deductions file into
' integracaoList, and importarButton saves that list. gerarDadosButton and
' GerarDadosCadastraisButton fill integracaoIList from the employee data, and
' GerarDescontosEfetuadosButton fills integracaoFList. Each of these also fills integracaoGridList
' for display and printing. exportarButton_Click must set CodConvenio, DVConvenio, NomeEmpresa and
' CNPJ before the layout and header builders concatenate them. IntegracaoLayout_I must also run
' before IntegracaoHeader3 and IntegracaoHeader9, because it sets quantidade for both.
Imports System.IO
Imports System.Text
Imports DevExpress.XtraSplashScreen
Public Class IntegracaoSIAMCForm

    ''' <summary>
    ''' Set from the item found for the code typed in codvendesTextBox, and copied into every record
    ''' that consultarButton parses.
    ''' </summary>
    Private LANC As String
    Private CODTAB As Integer
    ''' <summary>
    ''' Holds the name of whichever file GerarDadosCadastrais or GerarDescontoEfetuado wrote last.
    ''' </summary>
    Private nomeArquivo As String = ""
    ''' <summary>
    ''' Records parsed from the incoming file, kept in file order; only importarButton_Click saves
    ''' them.
    ''' </summary>
    Dim integracaoList As New List(Of Business.IntegracaoSIAMC)()
    Dim integracaoIList As New List(Of Business.IntegracaoSIAMC)()
    ''' <summary>
    ''' Fixed-width records for the F file, filled only by GerarDescontosEfetuadosButton_Click.
    ''' </summary>
    Dim integracaoFList As New List(Of Business.IntegracaoSIAMC)()
    ''' <summary>
    ''' Display copies with unpadded names and formatted values. The grid shows this list and
    ''' imprimirButton reports from it, so printing always reflects the last generator run.
    ''' </summary>
    Dim integracaoGridList As New List(Of Business.IntegracaoSIAMC)()
    ''' <summary>
    ''' Record currently being filled. Each loop adds it to a list and then replaces it with a new
    ''' instance, so list entries never share one object; exportarButton also reuses it to carry the
    ''' convenio parameters.
    ''' </summary>
    Dim integracao As New Business.IntegracaoSIAMC()
    Dim integracaoGrid As New Business.IntegracaoSIAMC()
    ''' <summary>
    ''' Output folder for generated files. The export creates it when missing and opens it in
    ''' Explorer when done.
    ''' </summary>
    Dim caminhoLocal As String = "C:\SIAMC"
    ''' <summary>
    ''' CNPJ, CodConvenio, DVConvenio and NomeEmpresa are only assigned in exportarButton_Click,
    ''' right before the files are built; a builder called elsewhere would concatenate stale or
    ''' empty values.
    ''' </summary>
    Private CNPJ As String
    Private CodConvenio As String
    Private DVConvenio As String
    Private NomeEmpresa As String
    ''' <summary>
    ''' Untyped (Object). IntegracaoLayout_I counts detail lines into it as a number, then replaces
    ''' it with a seven-digit string: 42 lines become "0000042".
    ''' </summary>
    Private quantidade
    Private FIRMA As Business.Firma = New Business.Firma
    ''' <summary>
    ''' For Each loops in this class that name item without an As clause assign to this field, so
    ''' after such a loop it holds the last record processed.
    ''' </summary>
    Dim item As Business.IntegracaoSIAMC = New Business.IntegracaoSIAMC

    ''' <summary>
    ''' Returns True when Application.OpenForms holds at least one IntegracaoSIAMCForm; once shown,
    ''' this instance counts too. The return type is implicit Object.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim x = Application.OpenForms().OfType(Of IntegracaoSIAMCForm)()
        If x.Count() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub IntegracaoSIAMCForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; "/" gives a Double, which is
        ' converted to Integer for Point.
        Me.Location = New Point((Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' carregar accepts a Nothing result and clears the three boxes; exportarButton treats the
        ' same Nothing as "no parameters saved yet" and inserts instead of updating.
        item = New Business.IntegracaoSIAMCBusiness().VerificaParametros()
        carregar(item)
    End Sub

    Private Sub consultarButton_Click(sender As Object, e As EventArgs) Handles consultarButton.Click
        ' Export and print are disabled because the grid is about to show an incoming file instead
        ' of generated data.
        exportarButton.Enabled = False
        imprimirButton.Enabled = False
        integracaoGridView.Columns.ColumnByName("ColCodigo").Visible = False
        integracaoGridView.Columns.ColumnByName("colValorDescontar").Visible = True
        integracaoGridView.Columns.ColumnByName("colProventosBase").Visible = False
        integracaoGridView.Columns.ColumnByName("colDescontoBase").Visible = False
        integracaoGridView.Columns.ColumnByName("colDescontoCalculo").Visible = False
        ' Cleared before the dialog opens, so even a cancelled dialog leaves nothing for
        ' importarButton to save.
        integracaoList.Clear()
        OpenFileDialog1.Filter = "Arquivos de texto (*.txt;*.txt)|*.txt;*.txt|Todos os Arquivos|*.*;*.*"

        If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim caminhoText = OpenFileDialog1.FileName
            If System.IO.File.Exists(caminhoText.ToString()) Then
                integracaoProgressBar.EditValue = 0
                ' The whole file is read once just to count lines for the progress maximum; the
                ' StreamReader below reads it again line by line.
                integracaoProgressBar.Properties.Maximum = File.ReadAllLines(caminhoText.ToString()).Length
                integracaoGridControl.DataSource = Nothing
                integracaoGridControl.RefreshDataSource()
                ' Failures while showing the wait form are swallowed, so the load still proceeds
                ' without it.
                Try
                    Me.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    Business.Shared.wkLabel1 = "Carregando..."
                    Business.Shared.wkLabel2 = "Por favor, aguarde."
                    Me.Enabled = False
                    Call DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                    Application.DoEvents()
                Catch
                End Try

                ' Encoding.Default is the system ANSI code page, so accented names must arrive in
                ' that encoding.
                Dim objReader As New System.IO.StreamReader(caminhoText.ToString(), System.Text.Encoding.Default)
                Do While objReader.EndOfStream = False
                    Dim linha = objReader.ReadLine()
                    ' Fixed offsets: 0–1 unit, 2–13 registration, 14–24 CPF, 25–34 event code,
                    ' 35–49 value, 50–52 and 53–55 installments, 56–67 contract. A line shorter
                    ' than 68 characters makes Substring throw.
                    integracao.Unidade = linha.Substring(0, 2)
                    ' Leading zeros are removed: "000000012345" becomes "12345". An all-zero field
                    ' becomes an empty string.
                    integracao.Matricula = linha.Substring(2, 12).TrimStart("0")
                    integracao.CPF = linha.Substring(14, 11)

                    ' The name is taken from the employee found by CPF. When none is found, Nome
                    ' keeps the value a new IntegracaoSIAMC starts with.
                    Dim f = New Business.FuncionarioBusiness().GetCPF(integracao.CPF)

                    If f IsNot Nothing Then
                        integracao.Nome = f.Nome
                    End If

                    integracao.CodigoEvento = linha.Substring(25, 10).TrimStart("0")
                    ' Leading zeros are dropped and the dot becomes a decimal comma:
                    ' "000000000123.45" gives "123,45".
                    integracao.ValorDescontar = linha.Substring(35, 15).TrimStart("0").TrimStart("0").Replace(".", ",")
                    integracao.ParcelaAtual = linha.Substring(50, 3)
                    integracao.ParcelaTotal = linha.Substring(53, 3)
                    integracao.NRContrato = linha.Substring(56, 12)


                    ' Every record gets the LANC of the item selected when the file is read, so
                    ' the item must be chosen first. CODTAB is always the literal "99", not the
                    ' field.
                    integracao.Lancamento = LANC
                    integracao.CODTAB = "99"

                    integracaoList.Add(integracao)
                    integracao = New Business.IntegracaoSIAMC()
                    ' Pauses half a second per line, so a 100-line file takes at least 50 seconds
                    ' to load.
                    System.Threading.Thread.Sleep(500)
                    integracaoProgressBar.EditValue += 1
                    Application.DoEvents()
                Loop
                If integracaoProgressBar.Properties.Maximum > 0 Then
                    integracaoProgressBar.EditValue += 1
                End If
                objReader.Close()
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True

                ' The grid gets a name-sorted copy, while integracaoList itself stays in file
                ' order for the import.
                integracaoGridControl.DataSource = integracaoList.OrderBy(Function(x) x.Nome).ToList()
                integracaoGridView.BestFitColumns()
                integracaoGridControl.Refresh()
                ' Import is offered only when at least one line was parsed.
                If integracaoList.Count > 0 Then
                    importarButton.Enabled = True
                Else
                    importarButton.Enabled = False
                End If

            Else
                MessageBox.Show("Arquivo não existe")
            End If

        End If

    End Sub

    Private Sub integracaoGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles integracaoGridView.FocusedRowChanged
        ' Turns the focused-cell highlight on only when the focused row's CPF compares equal to
        ' Nothing, and off otherwise.
        If integracaoGridView.GetFocusedRowCellValue("CPF") = Nothing Then
            integracaoGridView.OptionsSelection.EnableAppearanceFocusedCell = True
        Else
            integracaoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        End If
    End Sub

    Private Sub codvendesTextBox_TextChanged(sender As Object, e As EventArgs) Handles codvendesTextBox.TextChanged
        ' This local item shadows the form-level item field, so the lookup does not disturb the
        ' loaded parameters.
        Dim item As Business.Item = New Business.ItemBusiness().GetDescricaoItem(codvendesTextBox.Text)

        ' When no item matches, only the description is cleared; LANC and CODTAB keep the values
        ' of the last item found.
        If item IsNot Nothing Then
            descricaoItemTextBox.Text = item.Descricao
            LANC = item.Lancamento
            CODTAB = item.CODTAB
        Else
            descricaoItemTextBox.Text = ""
        End If
    End Sub

    Private Sub codvendesTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codvendesTextBox.KeyDown
        ' Enter on an empty box opens the item search with gbtela set to "IntegracaoConsigNet".
        If codvendesTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim pesquisa As New PesquisaItemForm()
                pesquisa.gbtela = "IntegracaoConsigNet"
                Dim dr = pesquisa.ShowDialog()
                ' Assigning Text raises TextChanged, which fills the description, LANC and CODTAB
                ' for the chosen code.
                codvendesTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()
            End If
        End If
        ' Any Enter, after a search or not, moves focus to the toolbar and selects
        ' consultarButton.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            Me.consultarButton.Select()
        End If
    End Sub

    Private Sub codvendesTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codvendesTextBox.KeyPress
        Dim Tecla As Short = CInt(Asc(e.KeyChar))
        ' A zero result from SoNumeros makes e.Handled True, so that key never reaches the box.
        Tecla = SoNumeros(Tecla, "")
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves each parsed record twice, each time as an update-or-insert keyed on Matricula and
    ''' CodigoEvento. The first pair uses Update/Insert, chosen by VerificaVariaveisCodItem; the
    ''' second uses UpDateConsigNet/InsertConsigNet, chosen by CountConsigNet.
    ''' </summary>
    Private Sub importarButton_Click(sender As Object, e As EventArgs) Handles importarButton.Click
        If integracaoList.Count > 0 Then
            integracaoProgressBar.EditValue = 0
            integracaoProgressBar.Properties.Maximum = integracaoList.Count
            Try
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Importando..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                Call DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                Application.DoEvents()
            Catch
            End Try

            For Each item In integracaoList
                Dim I As Boolean
                Dim codigo = New Business.IntegracaoSIAMCBusiness().VerificaVariaveisCodItem(item.Matricula, item.CodigoEvento)
                ' A positive code means a matching row exists, so it is updated; zero or less
                ' inserts a new row.
                If codigo > 0 Then
                    I = New Business.IntegracaoSIAMCBusiness().Update(item)
                Else
                    I = New Business.IntegracaoSIAMCBusiness().Insert(item)
                End If

                Dim count = New Business.IntegracaoSIAMCBusiness().CountConsigNet(item.Matricula, item.CodigoEvento)
                If count > 0 Then
                    I = New Business.IntegracaoSIAMCBusiness().UpDateConsigNet(item)
                Else
                    I = New Business.IntegracaoSIAMCBusiness().InsertConsigNet(item)
                End If

                ' A False result stops the loop with a message; records already processed stay
                ' saved.
                If I = False Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' Half a second per record, as in the file load.
                Threading.Thread.Sleep(500)
                integracaoProgressBar.EditValue += 1
                Application.DoEvents()
            Next

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            MsgBox("Registros Importados com Sucesso. Verifique a tela de Lançamentos Fixos", MsgBoxStyle.Information)
            ' Only the grid and progress bar are reset; integracaoList keeps the imported records.
            integracaoGridControl.DataSource = Nothing
            integracaoGridControl.RefreshDataSource()
            integracaoProgressBar.EditValue = 0
        End If
    End Sub

    Private Sub exportarButton_Click(sender As Object, e As EventArgs) Handles exportarButton.Click
        ' The folder is created before the three field checks, so it exists even when validation
        ' fails.
        If Not Directory.Exists(caminhoLocal) Then
            Directory.CreateDirectory(caminhoLocal)
        End If
        Dim gerouParametros As Boolean

        ' Convênio, its digit and Versão are checked in that order, and only the first empty one
        ' is reported.
        If ConvenioTextBox.Text = "" Then
            MsgBox("Campo Convênio obrigatório para geração", MsgBoxStyle.Information)
        Else
            If DigitoConvenioTextBox.Text = "" Then
                MsgBox("Campo Dígito do Convênio obrigatório para geração", MsgBoxStyle.Information)
            Else
                If VersaoTextBox.Text = "" Then
                    MsgBox("Campo Versão obrigatório para geração", MsgBoxStyle.Information)
                Else
                    FIRMA = New Business.FirmaBusiness().GetFirma()
                    CNPJ = FIRMA.CNPJ

                    ' The company name always becomes exactly 35 characters: a 9-character name
                    ' gets 26 trailing spaces, and a 40-character name is cut to its first 35.
                    If FIRMA.NomeEmpresa.Length < 35 Then
                        Dim restante As Integer = 35 - FIRMA.NomeEmpresa.Length
                        NomeEmpresa = FIRMA.NomeEmpresa & Space(restante)
                    Else
                        NomeEmpresa = Mid(FIRMA.NomeEmpresa, 1, 35)
                    End If

                    ' Left-pads to five digits: "123" becomes "00123". Longer input is left
                    ' unchanged.
                    CodConvenio = ConvenioTextBox.Text.PadLeft(5, "0")
                    DVConvenio = DigitoConvenioTextBox.Text

                    ' Each file is written only when its list has records. When both generators
                    ' have run, one click writes both files.
                    If integracaoIList.Count > 0 Then
                        GerarDadosCadastrais()
                    End If
                    If integracaoFList.Count > 0 Then
                        GerarDescontoEfetuado()
                    End If

                    integracao.Convenio = ConvenioTextBox.Text
                    integracao.DigitoConvenio = DigitoConvenioTextBox.Text
                    integracao.Versao = VersaoTextBox.Text

                    ' Parameters are saved after the files and even when neither list had records.
                    ' No saved row means insert; otherwise update.
                    Dim parametro = (New Business.IntegracaoSIAMCBusiness).VerificaParametros()
                    If parametro Is Nothing Then
                        gerouParametros = New Business.IntegracaoSIAMCBusiness().InsertParametros(integracao)
                    Else
                        gerouParametros = New Business.IntegracaoSIAMCBusiness().UpdateParametros(integracao)
                    End If

                    integracaoGridControl.DataSource = Nothing
                    integracaoGridControl.RefreshDataSource()
                    ' Opens the output folder in Windows Explorer with focus.
                    Shell("explorer " + caminhoLocal + "", AppWinStyle.NormalFocus)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes ARQUIVO_&lt;Ano&gt;I&lt;MM&gt;.txt (month 3 gives "03") in record order 0, 1, the
    ''' type-2 detail lines, 3 and 9. Only failures outside the inner Try return False; write errors
    ''' are swallowed and still return True.
    ''' </summary>
    Function GerarDadosCadastrais() As Boolean
        Try
            Dim caminho As String = caminhoLocal
            Dim server As String = ""
            Dim diretorioArquivo As String = "ARQUIVO_" & Business.Shared.Ano & "I" & Business.Shared.Mes.ToString.PadLeft(2, "0") & ".txt"
            nomeArquivo = diretorioArquivo
            Dim arquivo As String = caminho & "\" & diretorioArquivo

            ' Creating and closing the file first makes it exist, so the Exists check below
            ' passes. File.Create's second argument is the buffer size, and creating again
            ' truncates the file.
            Dim a As FileStream = File.Create(arquivo)
            a.Close()
            Dim listaIntegracao = (From r In integracaoIList Select r).ToList
            If listaIntegracao.Count > 0 Then
                Dim header0 = IntegracaoHeader0()
                Dim header1 = IntegracaoHeader1()
                ' The detail lines are built before header3 and header9 because building them sets
                ' quantidade, which those records append.
                Dim layoutI = IntegracaoLayout_I(listaIntegracao)
                Dim header3 = IntegracaoHeader3()
                Dim header9 = IntegracaoHeader9()

                Try
                    If System.IO.File.Exists(arquivo) Then
                        ' UTF8Encoding(False) writes no byte-order mark, so the file starts
                        ' directly with the record-type digit.
                        Dim CODIGO_ENCODE As New UTF8Encoding(False)
                        Using SW As New System.IO.StreamWriter(System.IO.File.Create(arquivo, 2), CODIGO_ENCODE)
                            For Each item As Object In header0
                                SW.WriteLine(item)
                            Next
                            For Each item As Object In header1
                                SW.WriteLine(item)
                            Next
                            If layoutI IsNot Nothing Then
                                For Each item As Object In layoutI
                                    ' "<> Nothing" also skips empty strings, since VB compares
                                    ' Nothing to a string as "".
                                    If item <> Nothing Then
                                        SW.WriteLine(item)
                                    End If
                                Next
                            End If

                            For Each item As Object In header3
                                SW.WriteLine(item)
                            Next

                            For Each item As Object In header9
                                SW.WriteLine(item)
                            Next

                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes LAYOUT_&lt;Ano&gt;F&lt;MM&gt;.txt with only the detail lines, no header or trailer
    ''' records, using the same create-then-rewrite pattern.
    ''' </summary>
    Function GerarDescontoEfetuado() As Boolean
        Try
            Dim caminho As String = caminhoLocal
            Dim server As String = ""
            Dim diretorioArquivo As String = "LAYOUT_" & Business.Shared.Ano & "F" & Business.Shared.Mes.ToString.PadLeft(2, "0") & ".txt"
            nomeArquivo = diretorioArquivo
            Dim arquivo As String = caminho & "\" & diretorioArquivo


            Dim a As FileStream = File.Create(arquivo)
            a.Close()
            Dim H = (From r In integracaoFList Select r).ToList
            If H.Count > 0 Then
                Dim layoutF = IntegracaoLayout_F(H)

                Try
                    If System.IO.File.Exists(arquivo) Then
                        Dim CODIGO_ENCODE As New UTF8Encoding(False)
                        Using SW As New System.IO.StreamWriter(System.IO.File.Create(arquivo, 2), CODIGO_ENCODE)

                            If layoutF IsNot Nothing Then
                                For Each item As Object In layoutF
                                    If item <> Nothing Then
                                        SW.WriteLine(item)
                                    End If
                                Next
                            End If

                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each type-2 line is "2", the convenio and digit, Matricula (12 digits), Nome (35), the
    ''' 15-digit margin, CPF and 70 spaces. The fixed widths come from the padding done by the
    ''' generators. On any exception the wait form shows the message and Nothing is returned, so no
    ''' detail lines get written.
    ''' </summary>
    Function IntegracaoLayout_I(dt As List(Of Business.IntegracaoSIAMC))
        quantidade = 0
        Try
            Dim ArrayLinha As New ArrayList
            Dim Linha As String = Nothing

            If dt.Count > 0 Then
                For Each item As Business.IntegracaoSIAMC In dt

                    ' Assigning the integer 2 to a String gives "2", the record type.
                    Linha = 2
                    Linha += CodConvenio
                    Linha += DVConvenio
                    Linha += item.Matricula.ToString()
                    Linha += item.Nome.ToString
                    Dim resp As String
                    ' Both separators are stripped, so the margin becomes a count of cents:
                    ' "1.500,00" gives "150000", padded to "000000000150000".
                    resp = item.ValorMargem.Replace(",", "")
                    resp = resp.Replace(".", "")
                    resp = resp.ToString.PadLeft(15, "0")
                    Linha += resp.ToString()
                    Linha += item.CPF.ToString()
                    Linha += Space(70)
                    ArrayLinha.Add(Linha)
                    quantidade += 1
                Next
            End If

            ' quantidade now counts the detail lines built, before being turned into a padded
            ' string.
            quantidade = quantidade.ToString.PadLeft(7, "0")
            Return ArrayLinha

        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each line joins Unidade (2), Matricula (12), CPF, CodigoEvento (10), ValorDescontoCalculo
    ''' (15), NRContrato (12) and MotivoDesconto (60), with no record-type prefix. The value keeps
    ''' its comma: "150,00" is written as "000000000150,00".
    ''' </summary>
    Function IntegracaoLayout_F(dt As List(Of Business.IntegracaoSIAMC))
        Try
            Dim ArrayLinha As New ArrayList
            Dim Linha As String = Nothing
            If dt.Count > 0 Then
                For Each item As Business.IntegracaoSIAMC In dt
                    Linha = item.Unidade.ToString()
                    Linha += item.Matricula.ToString()
                    Linha += item.CPF.ToString()
                    Linha += item.CodigoEvento.ToString()
                    Linha += item.ValorDescontoCalculo.ToString()
                    Linha += item.NRContrato.ToString()
                    Linha += item.MotivoDesconto.ToString()

                    ArrayLinha.Add(Linha)

                Next
            End If
            Return ArrayLinha

        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Loads the report template from a fixed path and clears its database definitions, then
        ' feeds it the company record and integracaoGridList sorted by name. usuario is set from
        ' the shared session before compiling and showing it.
        Dim report As New Stimulsoft.Report.StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()
        'Carrega relatórios
        report.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Integracao.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("Firma", firma)
        report.RegData("Funcionario", integracaoGridList.OrderBy(Function(x) x.Nome).ToList)
        report.Compile()
        report.Show()

    End Sub

    Private Sub GerarDadosCadastraisButton_Click(sender As Object, e As EventArgs) Handles GerarDadosCadastraisButton.Click
        Try
            importarButton.Enabled = False
            integracaoGridView.Columns.ColumnByName("ColCodigo").Visible = True
            integracaoGridView.Columns.ColumnByName("colValorDescontar").Visible = False
            integracaoGridView.Columns.ColumnByName("colProventosBase").Visible = True
            integracaoGridView.Columns.ColumnByName("colDescontoBase").Visible = True
            integracaoGridView.Columns.ColumnByName("colDescontoCalculo").Visible = False
            integracaoIList.Clear()
            integracaoGridList.Clear()
            integracaoGridControl.DataSource = Nothing

            ' Generation is refused only when the period status is exactly "N". A Nothing status
            ' lets it proceed.
            Dim ENCERRADO = New Business.MovimentoBusiness().VerificaEncerrado(Business.Shared.Ano, Business.Shared.Mes)
            If ENCERRADO IsNot Nothing Then
                If ENCERRADO = "N" Then
                    MsgBox("Não é possivel Gerar Dados com a competência ainda aberta!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            Dim registros = New Business.IntegracaoSIAMCBusiness().VerificaFuncionario()
            If registros IsNot Nothing Then
                Try
                    Me.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    Business.Shared.wkLabel1 = "Gerando..."
                    Business.Shared.wkLabel2 = "Por favor, aguarde."
                    Me.Enabled = False
                    Call DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                    Application.DoEvents()
                Catch
                End Try
                integracaoProgressBar.EditValue = 0
                integracaoProgressBar.Properties.Maximum = registros.Count

                For Each item In registros
                    ' Unit and registration are zero-padded to 2 and 12 characters for the file;
                    ' the grid keeps the unpadded registration.
                    integracao.Unidade = item.Unidade.PadLeft(2, "0")
                    integracao.Matricula = item.Matricula.PadLeft(12, "0")
                    integracaoGrid.Codigo = item.Matricula


                    integracao.CPF = item.CPF
                    integracaoGrid.CPF = item.CPF

                    ' The name field is exactly 35 characters, as in the margin generation: longer
                    ' names are cut and shorter ones are padded with spaces.
                    Dim lerr As Integer = 35 - item.Nome.Length
                    If lerr < 0 Then
                        integracao.Nome = Mid(item.Nome, 1, 35)
                    Else
                        integracao.Nome = item.Nome & Space(lerr)
                    End If
                    integracaoGrid.Nome = item.Nome

                    ' Takes the first 10 characters and removes the slashes, so "dd/MM/yyyy
                    ' hh:mm:ss" becomes "ddMMyyyy".
                    Dim data As String = Mid(item.DataNascimento, 1, 10)
                    integracao.DataNascimento = data.Replace("/", "")

                    Dim dataA As String = Mid(item.DataAdmissao, 1, 10)
                    integracao.DataAdmissao = dataA.Replace("/", "")

                    Dim dataD As String = Mid(item.DataDemissao, 1, 10)

                    ' The dismissal date is left-padded to eight zeros, so a shorter or empty
                    ' value still fills its field.
                    integracao.DataDemissao = dataD.Replace("/", "").PadLeft(8, "0")

                    ' A missing Vinculo closes the wait form, reports the employee and stops the
                    ' loop. Records added before it remain in integracaoIList.
                    If item.Vinculo Is Nothing Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
                        MsgBox("Favor preencher o Vinculo do " & vbCrLf & "Funcionário: " & item.Matricula & " - " & item.Nome & "", MsgBoxStyle.Information)
                        integracaoGridList.Clear()
                        Exit For
                    Else
                        ' Pads Vinculo to 60 characters. A longer value gives Space a negative
                        ' length, which throws, and the outer Catch swallows it.
                        Dim lerv As Integer = 60 - item.Vinculo.Length
                        integracao.Vinculo = item.Vinculo & Space(lerv)
                    End If

                    ' Same 50-character padding rule for SituacaoFuncional.
                    Dim lersit As Integer = 50 - item.SituacaoFuncional.Length
                    integracao.SituacaoFuncional = item.SituacaoFuncional & Space(lersit)

                    Dim valEvento As String = New Business.IntegracaoSIAMCBusiness().VerificaVencimento(item.Matricula)
                    If valEvento Is Nothing Then
                        integracao.ValorProventosBase = "0,00".PadLeft(15, "0")
                        integracaoGrid.ProventosBase = FormatNumber(0, 2)
                    Else
                        ' Trailing zeros are trimmed before left-padding to 15, so "2000,00"
                        ' becomes "2000," and then "00000000002000,".
                        integracao.ValorProventosBase = valEvento.TrimEnd("0").PadLeft(15, "0")
                        integracaoGrid.ProventosBase = FormatNumber(valEvento, 2)
                    End If

                    Dim valDesc As String = New Business.IntegracaoSIAMCBusiness().VerificaDesconto(item.Matricula)
                    If valDesc Is Nothing Then
                        integracao.ValorDescontoBase = "0,00".PadLeft(15, "0")
                        integracaoGrid.DescontoBase = FormatNumber(0, 2)
                    Else
                        integracao.ValorDescontoBase = valDesc.TrimEnd("0").PadLeft(15, "0")
                        integracaoGrid.DescontoBase = FormatNumber(valDesc, 2)
                    End If


                    ' The two padded strings are converted to numbers by VB's implicit conversion
                    ' and subtracted; FormatNumber then gives two decimals.
                    integracao.ValorMargem = integracao.ValorProventosBase - integracao.ValorDescontoBase
                    integracao.ValorMargem = FormatNumber(integracao.ValorMargem, 2)
                    ' No deduction has been calculated at this stage, so the field is a zero of
                    ' width 15.
                    integracao.ValorDescontoCalculo = "0,00".PadLeft(15, "0")

                    integracaoIList.Add(integracao)
                    integracao = New Business.IntegracaoSIAMC()
                    integracaoGridList.Add(integracaoGrid)
                    integracaoGrid = New Business.IntegracaoSIAMC()

                    integracaoProgressBar.EditValue += 1
                    Application.DoEvents()

                Next
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                integracaoGridControl.DataSource = integracaoGridList.OrderBy(Function(x) x.Nome).ToList()

                integracaoProgressBar.EditValue = 0
                If integracaoIList.Count > 0 Then
                    exportarButton.Enabled = True
                    imprimirButton.Enabled = True
                Else
                    exportarButton.Enabled = False
                    imprimirButton.Enabled = False
                End If

            End If


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Builds the F records for the employees returned by VerificaRetornoFuncionario. Each record
    ''' without a calculated deduction gets a typed reason. It requires imported rows to exist (a
    ''' zero count aborts) and refuses a period whose status is "N".
    ''' </summary>
    Private Sub GerarDescontosEfetuadosButton_Click(sender As Object, e As EventArgs) Handles GerarDescontosEfetuadosButton.Click
        Try
            Dim verifica = New Business.IntegracaoSIAMCBusiness().VerificaRegistroConsigNet()
            If verifica = 0 Then
                MsgBox("Não é possivel Gerar Descontos Efetuados / Não Efetuados no Mês, favor Carregar Arquivo e importar os dados!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            importarButton.Enabled = False
            integracaoGridView.Columns.ColumnByName("ColCodigo").Visible = True
            integracaoGridView.Columns.ColumnByName("colValorDescontar").Visible = False
            integracaoGridView.Columns.ColumnByName("colProventosBase").Visible = False
            integracaoGridView.Columns.ColumnByName("colDescontoBase").Visible = True
            integracaoGridView.Columns.ColumnByName("colDescontoCalculo").Visible = False
            integracaoFList.Clear()
            integracaoGridList.Clear()
            integracaoGridControl.DataSource = Nothing

            Dim ENCERRADO = New Business.MovimentoBusiness().VerificaEncerrado(Business.Shared.Ano, Business.Shared.Mes)
            If ENCERRADO IsNot Nothing Then
                If ENCERRADO = "N" Then
                    MsgBox("Não é possivel Gerar Dados com a competência ainda aberta!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            Dim registros = New Business.IntegracaoSIAMCBusiness().VerificaRetornoFuncionario()
            If registros IsNot Nothing Then
                Try
                    Me.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    Business.Shared.wkLabel1 = "Gerando..."
                    Business.Shared.wkLabel2 = "Por favor, aguarde."
                    Me.Enabled = False
                    Call DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                    Application.DoEvents()
                Catch
                End Try
                integracaoProgressBar.EditValue = 0
                integracaoProgressBar.Properties.Maximum = registros.Count

                For Each item In registros
                    integracao.Unidade = item.Unidade.PadLeft(2, "0")
                    integracao.Matricula = item.Matricula.PadLeft(12, "0")
                    integracaoGrid.Codigo = item.Matricula

                    integracao.CPF = item.CPF
                    integracaoGrid.CPF = item.CPF

                    ' The event code is left-padded to 10 digits to match the width read from
                    ' incoming files.
                    integracao.CodigoEvento = item.CodigoEvento.PadLeft(10, "0")

                    integracao.Nome = item.Nome
                    integracaoGrid.Nome = item.Nome

                    ' A missing value becomes a zero padded to 15. Otherwise the value is only
                    ' left-padded, keeping its decimal comma.
                    If item.ValorDescontoCalculo Is Nothing Then
                        integracao.ValorDescontoCalculo = "0,00".PadLeft(15, "0")
                        integracaoGrid.DescontoBase = FormatNumber(0, 2)
                    Else
                        integracao.ValorDescontoCalculo = item.ValorDescontoCalculo.PadLeft(15, "0")
                        integracaoGrid.DescontoBase = FormatNumber(item.ValorDescontoCalculo, 2)
                    End If


                    ' The contract field is always twelve zeros in this file.
                    integracao.NRContrato = "0".PadLeft(12, "0")

                    ' A Nothing result means no deduction was found for this registration and
                    ' event, so the user must give a reason.
                    Dim cod As String = New Business.IntegracaoSIAMCBusiness().VerificaDescontoCalculo(item.Matricula, item.CodigoEvento)
                    If cod Is Nothing Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        Me.Enabled = True
1:
                        ' Label 1 is the retry target. InputBox returns "" on Cancel, which also
                        ' re-prompts, so the prompt ends only with a reason of 1 to 60 characters.
                        Dim ttt = InputBox("Favor digite o motivo pelo qual o desconto não foi realizado para o Funcionário:" & vbCrLf & item.Matricula & " - " & item.Nome & ".", "BWFolhaPagamento", "", -1, -1)

                        Dim lerttt As Integer = ttt.Length

                        If lerttt > 60 Then
                            MsgBox("Motivo pelo qual o desconto foi realizado deve conter no maximo 60 caracteres!", MsgBoxStyle.Information)
                            GoTo 1
                        Else
                            If lerttt = 0 Then
                                GoTo 1
                            End If
                            Dim lerm As Integer = 60 - ttt.Length
                            ' The reason is padded to exactly 60 characters; a found deduction
                            ' gets 60 spaces instead.
                            integracao.MotivoDesconto = ttt & Space(lerm)
                        End If


                    Else
                        integracao.MotivoDesconto = Space(60)
                    End If


                    integracaoFList.Add(integracao)
                    integracao = New Business.IntegracaoSIAMC()
                    integracaoGridList.Add(integracaoGrid)
                    integracaoGrid = New Business.IntegracaoSIAMC()

                    integracaoProgressBar.EditValue += 1
                    Application.DoEvents()

                Next
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                integracaoGridControl.DataSource = integracaoGridList.OrderBy(Function(x) x.Nome).ToList()
                integracaoProgressBar.EditValue = 0

                If integracaoFList.Count > 0 Then
                    exportarButton.Enabled = True
                    imprimirButton.Enabled = True
                Else
                    exportarButton.Enabled = False
                    imprimirButton.Enabled = False
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Record 0 joins "0", the convenio and digit, NomeEmpresa (35), CNPJ, the current time as
    ''' yyyyMMddHHmm, the typed version and 79 spaces.
    ''' </summary>
    Function IntegracaoHeader0()
        Try
            Dim ArrayLinha As New ArrayList
            ' The integer 0 assigned to a String gives "0"; each += that follows joins two
            ' strings, so it concatenates.
            Dim Linha As String = 0
            Linha += CodConvenio
            Linha += DVConvenio
            Linha += NomeEmpresa
            Linha += CNPJ
            Linha += Now.ToString("yyyyMMddHHmm")
            Linha += VersaoTextBox.Text
            Linha += Space(79)
            ArrayLinha.Add(Linha)

            Return ArrayLinha
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Record 1 joins "1", the convenio and digit, CNPJ and 129 spaces.
    ''' </summary>
    Function IntegracaoHeader1()
        Try
            Dim ArrayLinha As New ArrayList
            Dim Linha As String = 1
            Linha += CodConvenio
            Linha += DVConvenio
            Linha += CNPJ
            Linha += Space(129)
            ArrayLinha.Add(Linha)

            Return ArrayLinha

        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Record 3 joins "3", the convenio and digit, CNPJ, the seven-digit detail count and 122
    ''' spaces.
    ''' </summary>
    Function IntegracaoHeader3()
        Try
            Dim ArrayLinha As New ArrayList
            Dim Linha As String = 3
            Linha += CodConvenio
            Linha += DVConvenio
            Linha += CNPJ
            ' &= always concatenates, whereas + with the Object quantidade could attempt numeric
            ' addition.
            Linha &= quantidade
            Linha += Space(122)
            ArrayLinha.Add(Linha)

            Return ArrayLinha
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Record 9 repeats the detail count without CNPJ, filled out with 136 spaces.
    ''' </summary>
    Function IntegracaoHeader9()
        Try
            Dim ArrayLinha As New ArrayList
            Dim Linha As String = 9
            Linha += CodConvenio
            Linha += DVConvenio
            Linha &= quantidade
            Linha += Space(136)
            ArrayLinha.Add(Linha)
            Return ArrayLinha
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the convenio, its digit and the version into the text boxes, and clears all three
    ''' when item is Nothing.
    ''' </summary>
    Public Sub carregar(item As Business.IntegracaoSIAMC)
        If item Is Nothing Then
            ConvenioTextBox.Text = ""
            DigitoConvenioTextBox.Text = ""
            VersaoTextBox.Text = ""
        Else
            ConvenioTextBox.Text = item.Convenio
            DigitoConvenioTextBox.Text = item.DigitoConvenio
            VersaoTextBox.Text = item.Versao
        End If
    End Sub

    ''' <summary>
    ''' Like GerarDadosCadastraisButton_Click, but it requires a percentage and scales each margin
    ''' by it. It also fills the grid's margin column. This handler has no outer Try, so exceptions
    ''' reach the caller.
    ''' </summary>
    Private Sub gerarDadosButton_ButtonClick(sender As Object, e As EventArgs) Handles gerarDadosButton.ButtonClick
        importarButton.Enabled = False
        ' An empty percentage stops before any list is cleared.
        If MargemTextBox.Text = "" Then
            MsgBox("Percentual da margem consignavel é obrigatório.", MsgBoxStyle.Information)
            Exit Sub

        End If

        integracaoIList.Clear()
        integracaoGridList.Clear()
        integracaoGridControl.DataSource = Nothing

        Dim ENCERRADO = New Business.MovimentoBusiness().VerificaEncerrado(Business.Shared.Ano, Business.Shared.Mes)
        If ENCERRADO IsNot Nothing Then
            If ENCERRADO = "N" Then
                MsgBox("Não é possivel Gerar Dados com a competência ainda aberta!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        Dim registros = New Business.IntegracaoSIAMCBusiness().VerificaFuncionario()
        If registros IsNot Nothing Then
            Try
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Gerando..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                Call DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                Application.DoEvents()
            Catch
            End Try
            integracaoProgressBar.EditValue = 0
            integracaoProgressBar.Properties.Maximum = registros.Count

            For Each item In registros
                integracao.Unidade = item.Unidade.PadLeft(2, "0")

                integracao.Matricula = item.Matricula.PadLeft(12, "0")
                integracaoGrid.Codigo = item.Matricula

                integracao.CPF = item.CPF
                integracaoGrid.CPF = item.CPF


                Dim ler As Integer = 35 - item.Nome.Length

                If ler < 0 Then
                    integracao.Nome = Mid(item.Nome, 1, 35)
                Else
                    integracao.Nome = item.Nome & Space(ler)
                End If

                integracaoGrid.Nome = item.Nome

                Dim data As String = Mid(item.DataNascimento, 1, 10)
                integracao.DataNascimento = data.Replace("/", "")

                Dim dataA As String = Mid(item.DataAdmissao, 1, 10)
                integracao.DataAdmissao = dataA.Replace("/", "")

                Dim dataD As String = Mid(item.DataDemissao, 1, 10)

                integracao.DataDemissao = dataD.Replace("/", "").PadLeft(8, "0")

                If item.Vinculo Is Nothing Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Favor preencher o Vinculo do " & vbCrLf & "Funcionário: " & item.Matricula & " - " & item.Nome & "", MsgBoxStyle.Information)
                    integracaoGridList.Clear()
                    Exit For
                Else
                    Dim lerv As Integer = 60 - item.Vinculo.Length
                    integracao.Vinculo = item.Vinculo & Space(lerv)
                End If


                Dim lersit As Integer = 50 - item.SituacaoFuncional.Length
                integracao.SituacaoFuncional = item.SituacaoFuncional & Space(lersit)

                Dim valEvento As String = New Business.IntegracaoSIAMCBusiness().VerificaVencimento(item.Matricula)
                If valEvento Is Nothing Then
                    integracao.ValorProventosBase = "0,00".PadLeft(15, "0")
                    integracaoGrid.ProventosBase = FormatNumber(0, 2)
                Else
                    integracao.ValorProventosBase = valEvento.TrimEnd("0").PadLeft(15, "0")
                    integracaoGrid.ProventosBase = FormatNumber(valEvento, 2)
                End If

                Dim valDesc As String = New Business.IntegracaoSIAMCBusiness().VerificaDesconto(item.Matricula)
                If valDesc Is Nothing Then
                    integracao.ValorDescontoBase = "0,00".PadLeft(15, "0")
                    integracaoGrid.DescontoBase = FormatNumber(0, 2)
                Else
                    integracao.ValorDescontoBase = valDesc.TrimEnd("0").PadLeft(15, "0")
                    integracaoGrid.DescontoBase = FormatNumber(valDesc, 2)
                End If

                integracao.ValorMargem = integracao.ValorProventosBase - integracao.ValorDescontoBase
                integracao.ValorMargem = FormatNumber(integracao.ValorMargem, 2)
                ' The grid copy gets the same unscaled difference; the next two lines scale both
                ' by the typed percentage.
                integracaoGrid.ValorMargem = FormatNumber(integracao.ValorProventosBase - integracao.ValorDescontoBase, 2)
                ' The margin is the typed % Margem of earnings minus deductions: with 30, 2.000,00 −
                ' 500,00 = 1.500,00 gives 450,00. FormatNumber adds group separators, and
                ' IntegracaoLayout_I strips them again.
                integracao.ValorMargem = FormatNumber(integracao.ValorMargem * MargemTextBox.Text / 100, 2)
                ' FormatNumber returned a string with separators, so this product relies on VB
                ' converting it back to a number.
                integracaoGrid.ValorMargem = FormatNumber(integracaoGrid.ValorMargem * MargemTextBox.Text / 100, 2)

                integracaoIList.Add(integracao)
                integracao = New Business.IntegracaoSIAMC()
                integracaoGridList.Add(integracaoGrid)
                integracaoGrid = New Business.IntegracaoSIAMC()

                integracaoProgressBar.EditValue += 1
                Application.DoEvents()

            Next

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            Call DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            integracaoGridControl.DataSource = integracaoGridList.OrderBy(Function(x) x.Nome).ToList()

            integracaoProgressBar.EditValue = 0
            If integracaoIList.Count > 0 Then
                exportarButton.Enabled = True
                imprimirButton.Enabled = True
            Else
                exportarButton.Enabled = False
                imprimirButton.Enabled = False
            End If
        End If
    End Sub

    Private Sub MargemTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MargemTextBox.KeyPress
        Dim Tecla As Short = CInt(Asc(e.KeyChar))
        ' A zero result from SoDecimal makes e.Handled True, so that key never reaches the box.
        Tecla = SoDecimal(Tecla, sender)
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub
End Class
