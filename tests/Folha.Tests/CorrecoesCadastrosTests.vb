Imports System.IO
Imports System.Threading
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Registers, health and process screens opened as their launcher buttons open them, each driven
''' through the step that gave a wrong result: what they save is read back from the database, what
''' they print from the report stand-in's file and what they export from the files written.
''' Companies 63 to 67, 480 and 481.
''' </summary>
<Collection("Banco")>
Public Class CorrecoesCadastrosTests
    ''' <summary>The named columns of the report row that contains texto, from the stand-in's listing.</summary>
    Private Shared Function Linha(relatorio As String, texto As String) As Dictionary(Of String, String)
        ' Reads every line of the named report text under Ambiente.Dados. The row is the first
        ' line containing texto, and its header is looked for above it.
        Dim linhas = File.ReadAllLines(Path.Combine(Ambiente.Dados, relatorio & ".txt"))
        ' FindIndex gives -1 when no line matches, and the loop below then indexes before the
        ' start of the array and throws IndexOutOfRangeException, so a missing row fails the test.
        Dim i = Array.FindIndex(linhas, Function(l) l.Contains(texto))
        Dim cabecalho = i - 1
        ' Starting with the line just above the row, this moves up until the line before the
        ' candidate begins with "Dados ". The header is therefore the first line after that
        ' marker, and any rows between it and the match are skipped. With no marker the walk runs
        ' off the top and throws.
        While Not linhas(cabecalho - 1).StartsWith("Dados ")
            cabecalho -= 1
        End While
        Dim nomes = linhas(cabecalho).Split({" | "}, StringSplitOptions.None)
        Dim valores = linhas(i).Split({" | "}, StringSplitOptions.None)
        ' Pairs each header name with the value at the same position: Nome | Tipo over
        ' Espirometria | 2 maps Nome to Espirometria and Tipo to 2. A row with fewer values
        ' throws, extra values are dropped, and a repeated name makes ToDictionary throw.
        Return nomes.Select(Function(n, j) New With {n, .v = valores(j)}).ToDictionary(Function(p) p.n, Function(p) p.v)
    End Function

    ' ----- CBO -----

    <Fact>
    Public Sub CboReabreComOTipoSalvoEAceitaAlteracao()
        ' Creates a CBO with the second type and reopens the screen to see code and type come
        ' back. It then changes the description and saves again.
        Contexto(63, 2026, 3)
        Using f As New CBOForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "999633"
            X(f, "descricaoTextBox").Text = "Operador de caldeira"
            X(f, "tipoComboBox").SelectedIndex = 1
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        ' A fresh form carries nothing from the first one, so what it shows was loaded from the
        ' database.
        Using f As New CBOForm
            f.Show()
            Assert.Equal("999633", X(f, "codigoTextBox").Text)
            ' Index 1, chosen before saving, must read back as the text Sinônimo.
            Assert.Equal("Sinônimo", X(f, "tipoComboBox").Text)
            X(f, "alterarButton").PerformClick()
            X(f, "descricaoTextBox").Text = "Operador de caldeiras"
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        ' The changed description is read through CBOBusiness, outside the form, for the same
        ' code.
        Assert.Equal("Operador de caldeiras", (New CBOBusiness).GetCBO("999633").Descricao)
    End Sub

    ' ----- Cadastro de Exames -----

    <Fact>
    Public Sub CadastroExameImprimeOTipoDeCadaExame()
        ' Exam 6301 of type 2 is printed, and its row in relatorio_Exame.txt must carry 2 in the
        ' Tipo column.
        Contexto(63, 2026, 3)
        Executar("INSERT INTO Exame (Exame, DESCRICAO, Tipo, Motivo) VALUES (6301, 'Espirometria', 2, 'Poeira')")
        Using f As New CadastroExameForm
            f.Show()
            Assert.Empty(Capturar(Sub() f.imprimirButton.PerformClick()))
        End Using
        Dim exame = Linha("relatorio_Exame", "Espirometria")
        Assert.Equal("2", exame("Tipo"))
    End Sub

    ' ----- CIPA -----

    <Fact>
    Public Sub CipaIncluiAcao()
        ' Starts a new CIPA for company 64 and adds one action on the actions tab. The grid must
        ' then hold exactly that action with its description, checked without saving.
        Contexto(64, 2021, 2)
        Using f As New CIPAForm
            f.Show()
            Clicar(f, "novoButton")
            f.principalTabControl.SelectedTab = f.acoesTabPage
            f.acaoDescricaoTextBox.Text = "Inspeção do almoxarifado"
            f.acaoTipoComboBox.SelectedIndex = 0
            X(f, "dataPrevistaTextBox").Text = "15/03/2021"
            Assert.Empty(Capturar(Sub() f.acaoIncluirButton.PerformClick()))
            Assert.Equal(1, f.acaoGridView.DataRowCount)
            Assert.Equal("Inspeção do almoxarifado", CStr(f.acaoGridView.GetRowCellValue(0, "Descricao")))
        End Using
    End Sub

    <Fact>
    Public Sub CipaExcluidaRecarregaOsIntegrantesDaQueFica()
        ' Company 480 has two CIPAs, and the only member belongs to CIPA 2, so one member in the
        ' grid shows the screen opened on CIPA 2. Deleting it must load CIPA 1 with its empty
        ' member list.
        Contexto(480, 2026, 3)
        Executar("INSERT INTO cipa (CODEMP, CODFIRMA, ANO, MES, Codigo, NOME) VALUES (480, 1, 2026, 3, 1, 'CIPA 2025')",
                 "INSERT INTO cipa (CODEMP, CODFIRMA, ANO, MES, Codigo, NOME) VALUES (480, 1, 2026, 3, 2, 'CIPA 2026')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (480, 1, 48001, 1, 'Rita Cipeira')",
                 "INSERT INTO CIPA_Integrantes (CODEMP, CODFIRMA, cipa, CHAPA, Tipo) VALUES (480, 1, 2, 48001, '0')")
        Using f As New CIPAForm
            f.Show()
            Assert.Equal(1, f.integrantesGridView.DataRowCount)
            Clicar(f, "excluirButton")
            ' After the delete, the remaining CIPA (code 1) is on screen and its members replace
            ' those of the deleted one.
            Assert.Equal("1", C(Of TextBox)(f, "codigoCadastroTextBox").Text)
            Assert.Equal(0, f.integrantesGridView.DataRowCount)
        End Using
    End Sub

    ' ----- Ambiente de Trabalho -----

    <Fact>
    Public Sub AmbienteTrabalhoIncluidoEAlteradoGravaNoProprio()
        ' A new environment takes the code the screen proposes, is saved, then is altered and
        ' saved again. Reading that code back must give the altered name.
        Contexto(481, 2026, 3)
        Dim codigo As Integer
        Using f As New AmbienteTrabalhoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            codigo = CInt(X(f, "codigoTextBox").Text)
            X(f, "nomeTextBox").Text = "ALMOXARIFADO"
            X(f, "descricaoDetalhadaTextBox").Text = "Almoxarifado central"
            X(f, "estabProprio01RadioButton").Checked = True
            Assert.Empty(Clicar(X(f, "salvarButton")))
            X(f, "alterarButton").PerformClick()
            X(f, "nomeTextBox").Text = "ALMOXARIFADO GERAL"
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        ' GetAmbiente returns the name typed in nomeTextBox as Descricao, so the altered name is
        ' expected there.
        Assert.Equal("ALMOXARIFADO GERAL", (New AmbienteTrabalhoBusiness).GetAmbiente(codigo).Descricao)
    End Sub

    ' ----- Convocação de Exame -----

    <Fact>
    Public Sub ConvocacaoExameAlteraSoAHora()
        ' Saves a convocation of employee 6301 for exam 6302 at 08:00, then alters only the hour
        ' to 10:30.
        Contexto(63, 2026, 3)
        ' Employee 6301 needs both its monthly and personal rows, and exam 6302 must exist for the
        ' codes typed below.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (63, 1, 2026, 3, 6301, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (63, 1, 6301, 1, 'Lia Convocada')",
                 "INSERT INTO Exame (Exame, DESCRICAO) VALUES (6302, 'Acuidade visual')")
        Using f As New ConvocacaoExameForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoFuncionarioTextBox").Text = "6301"
            X(f, "codigoExameTextBox").Text = "6302"
            X(f, "dataTextBox").Text = "12/03/2026"
            X(f, "horaTextBox").Text = "08:00"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            X(f, "alterarButton").PerformClick()
            X(f, "horaTextBox").Text = "10:30"
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        ' The stored hour is read straight from Convocacao_Exame for that employee and exam.
        Assert.Equal("10:30", CStr(Valor("SELECT Hora FROM Convocacao_Exame WHERE CHAPA = 6301 AND Exame = 6302")))
    End Sub

    ' ----- Responsável pela Monitoração Biológica -----

    <Fact>
    Public Sub MonitoracaoBiologicaExcluidaSaiDaGrade()
        ' A health service and a professional are created through the business classes. Then a
        ' responsible record pointing to both is saved and deleted, and the grid's data must no
        ' longer contain its ID.
        Contexto(63, 2026, 3)
        Dim servico As New ServicoSaudeBusiness
        servico.CreateTableProfissional()
        Assert.True(servico.Insert(New ServicoSaude With {.NOME = "Laboratorio 63", .CNPJ = "11222333000181", .CNES = "6300063", .FORMACONTRATO = "Proprio"}))
        ' GetLast gives the record just inserted, and its ID is typed into the screen below.
        Dim idServico = servico.GetLast().ID
        Dim profissional As New ProfissionalSaudeBusiness
        Assert.True(profissional.Insert(New ProfissionalSaude With {.TIPO = "0", .NOME = "Rui Monitor", .CPF = "52998224725", .ORGAOCLASSE = "1", .UF = "SP", .NUMEROINSCRICAO = "63"}))
        Dim idProfissional = profissional.GetLast().ID
        Using f As New ResponsavelMonitoracaoBiologicaForm
            f.Show()
            f.novoButton.PerformClick()
            ' The ID proposed by Novo identifies the record to look for after the delete.
            Dim id = CInt(f.codigoTextBox.Text)
            f.servicoTextBox.Text = idServico
            f.profissionalTextBox.Text = idProfissional
            f.dataInicioTextBox.Text = "01/03/2026"
            Assert.Empty(Capturar(Sub() f.salvarButton.PerformClick()))
            ' Whatever the delete raises is captured and not checked; only the grid content is
            ' asserted.
            Capturar(Sub() f.excluirButton.PerformClick())
            ' Reading the grid's DataSource checks the records bound to it, not the rows drawn on
            ' screen.
            Dim grade = CType(f.responsavelGridControl.DataSource, IEnumerable(Of ResponsavelMonitoracaoBiologica))
            Assert.DoesNotContain(grade, Function(r) r.ID = id)
        End Using
    End Sub

    ' ----- Leiautes Bancário -----

    <Fact>
    Public Sub LeiauteBancarioReabreESalvaOLeiauteEscolhido()
        ' Chooses layout codes for Bradesco and Caixa and reopens the screen to see them loaded.
        ' It saves again untouched and checks the code kept in each bank's table.
        Contexto(63, 2026, 5)
        Using f As New LeiauteBancarioForm
            f.Show()
            C(Of TextBox)(f, "layoutArquivoTextBox").Text = "089"
            C(Of TextBox)(f, "layoutLoteTextBox").Text = "045"
            ' Index 1 of the Bradesco list and index 0 of the Caixa list are the items whose texts
            ' begin with 02 and 01.
            C(Of System.Windows.Forms.ComboBox)(f, "leiauteBradescoComboBox").SelectedIndex = 1
            C(Of System.Windows.Forms.ComboBox)(f, "leiauteCaixaComboBox").SelectedIndex = 0
            Clicar(f, "salvarButton")
        End Using
        Using f As New LeiauteBancarioForm
            f.Show()
            Assert.Equal("02 - CNAB 240 Posições", C(Of System.Windows.Forms.ComboBox)(f, "leiauteBradescoComboBox").Text)
            Assert.Equal("01 - Febraban  240 - Siacc", C(Of System.Windows.Forms.ComboBox)(f, "leiauteCaixaComboBox").Text)
            ' A second save without changes must keep what the first one stored.
            Clicar(f, "salvarButton")
        End Using
        ' Each table keeps just the two-digit code at the start of the chosen item's text.
        Assert.Equal("02", CStr(Valor("SELECT Leiaute FROM LeiauteBradesco WHERE CODEMP = 63")))
        Assert.Equal("01", CStr(Valor("SELECT Leiaute FROM LeiauteCEF WHERE CODEMP = 63")))
    End Sub

    ' ----- Concurso -----

    <Fact>
    Public Sub ConcursoAbreNoUltimoConcursoDoAno()
        ' Company 64 has three contests, one in 2025 and two in 2026. With the context in 2026,
        ' the screen must open on number 2, the higher of that year, even though 2025 has number
        ' 4.
        Contexto(64, 2026, 1)
        Executar("INSERT INTO CONCURSO (CODEMP, CODFIRMA, ANO, Numero, DESCRICAO, PermiteAtribPontoTitulo) VALUES (64, 1, 2025, '4', 'Guardas', 0)",
                 "INSERT INTO CONCURSO (CODEMP, CODFIRMA, ANO, Numero, DESCRICAO, PermiteAtribPontoTitulo) VALUES (64, 1, 2026, '1', 'Professores', 0)",
                 "INSERT INTO CONCURSO (CODEMP, CODFIRMA, ANO, Numero, DESCRICAO, PermiteAtribPontoTitulo) VALUES (64, 1, 2026, '2', 'Enfermeiros', 0)")
        Using f As New ConcursoForm
            f.Show()
            Assert.Equal("Enfermeiros", f.descricaoTextBox.Text)
            Assert.Equal("2", f.numeroTextBox.Text)
        End Using
    End Sub

    ' ----- Integração SIAMC -----

    ''' <summary>An employee of company 65 with earnings of 2.001,50 for the margin, in a closed period.</summary>
    Private Shared Sub FuncionarioSIAMC(mes As Integer)
        ' Personal rows for company 65 are inserted only once, while each call adds the monthly
        ' rows of its own month. That lets the two tests calling this use months 4 and 5 without
        ' duplicating the employee.
        If CInt(Valor("SELECT COUNT(*) FROM AFPAI09 WHERE CODEMP = 65")) = 0 Then
            Executar("INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (65, 1, '2')",
                     "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (65, 1, 6501, 1, 'Vera Consignada', '52998224725', '1985-02-03')")
        End If
        ' Closed movement 99 of calculation type 10, function 3, and employee 6501 paid 2001.50 in
        ' event 1, which is flagged for the margin.
        Executar(String.Format("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (65, 1, 2025, {0}, 'S', 99, 10)", mes),
                 String.Format("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (65, 1, 2025, {0}, 3, 'Motorista', 2)", mes),
                 String.Format("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (65, 1, 2025, {0}, 6501, 1, 1, 3, '2019-08-01', 0)", mes),
                 String.Format("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, MargemCons) VALUES (65, 1, 2025, {0}, 1, 'Salario', 1)", mes),
                 String.Format("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (65, 1, 2025, {0}, 99, 6501, 1, 1, 0, 2001.50)", mes))
    End Sub

    <Fact>
    Public Sub IntegracaoSIAMCMargemUsaOPercentualDigitado()
        ' With 10 typed as the percentage, the margin of 2001.50 is 200.15. CStr formats it in the
        ' current culture, and the assertion expects a comma as decimal separator.
        Contexto(65, 2025, 4)
        FuncionarioSIAMC(4)
        Using f As New IntegracaoSIAMCForm
            f.Show()
            X(f, "MargemTextBox").Text = "10"
            Assert.Empty(Capturar(Sub() X(f, "gerarDadosButton").PerformButtonClick()))
            Dim linhas = CType(f.integracaoGridControl.DataSource, IList)
            Assert.Equal(1, linhas.Count)
            Assert.Equal("200,15", CStr(CObj(linhas(0)).ValorMargem))
        End Using
    End Sub

    <Fact>
    Public Sub IntegracaoSIAMCExportaOArquivoDeDescontos()
        Contexto(65, 2025, 5)
        FuncionarioSIAMC(5)
        ' Adds a NULL coat of arms row only when the table is empty, since the firm's data is read
        ' joined to it.
        If CInt(Valor("SELECT COUNT(*) FROM Brazao")) = 0 Then Executa("INSERT INTO Brazao (Brazao) VALUES (NULL)")
        ' A consigned discount of 150.75 for the employee's CPF, event 530 named Consignado, paid
        ' in movement 99, plus its AFWAI07 row for the same chapa and event.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP) VALUES (65, 2025, 5, 'PREFEITURA 65')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC) VALUES (65, 1, 2025, 5, 'PREFEITURA 65', '11222333000181')",
                 "INSERT INTO ConsigNet (CODEMP, CODFIRMA, ANO, MES, CHAPA, CPF, ITEM, VALOR) VALUES (65, 1, 2025, 5, 6501, '52998224725', 530, 150.75)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES) VALUES (65, 1, 2025, 5, 530, 'Consignado')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (65, 1, 2025, 5, 99, 6501, 1, 530, 0, 150.75)",
                 "INSERT INTO AFWAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, CODVENDES, MOVTO) VALUES (65, 1, 2025, 5, 6501, 530, 99)")
        ' File.Delete does not fail when the file is absent, and removing it makes the final read
        ' see only this export.
        File.Delete("C:\SIAMC\LAYOUT_2025F05.txt")
        Using f As New IntegracaoSIAMCForm
            f.Show()
            Assert.Empty(Capturar(Sub() f.GerarDescontosEfetuadosButton.PerformClick()))
            ' The generated discounts must come to one row, the ConsigNet entry.
            Assert.Equal(1, CType(f.integracaoGridControl.DataSource, IList).Count)
            X(f, "ConvenioTextBox").Text = "123"
            X(f, "DigitoConvenioTextBox").Text = "4"
            X(f, "VersaoTextBox").Text = "001"
            Try
                Capturar(Sub() X(f, "exportarButton").PerformClick())
            Catch ex As FileNotFoundException
                ' The export ends by showing its folder in Windows Explorer, which this machine lacks.
            End Try
        End Using
        ' The employee's CPF, held in both ConsigNet and AFPAI09, must appear in some line of the
        ' export.
        Assert.Contains(File.ReadAllLines("C:\SIAMC\LAYOUT_2025F05.txt"), Function(l) l.Contains("52998224725"))
    End Sub

    ' ----- INSS/RPPS (FPPE96) -----

    <Fact>
    Public Sub Fppe96ImprimeAposSelecaoNaoGravada()
        ' Company 66, April 2026: one employee with a VALORES row of base 3000, employee share 270
        ' and employer share 600. He is printed after a selection opened and closed with Salvar,
        ' and the report text must name him.
        Contexto(66, 2026, 4)
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (66, 1, 2026, 4, 'PREFEITURA 66')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (66, 1, 2026, 4, 1, 'Geral')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO) VALUES (66, 1, 2026, 4, 1, 'Auxiliar')",
                 "INSERT INTO CATEGORIA (Codigo, DESCRICAO) VALUES (66, 'Empregado')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, CATEGORIA, ATIVID) VALUES (66, 1, 2026, 4, 6601, 1, 1, 1, 66, 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (66, 1, 6601, 1, 'Ivo Selecionado')",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, SECAO, TIPOPREV, BasePrev, VALOR_FUNC, Valor_Patro, MOVTO) VALUES (66, 1, 2026, 4, 6601, 1, 1, 3000, 270, 600, 99)")
        Dim arquivo = Path.Combine(Ambiente.Dados, "RelatorioPrevidencia.txt")
        ' Deleted first, so the final read sees only this print.
        If File.Exists(arquivo) Then File.Delete(arquivo)
        Using f As New FPPE96
            f.Show()
            ' Calculation type 10 is added to the list already checked, rather than chosen from
            ' what the screen loads.
            f.tipoCalculoCheckedListBoxControl.Items.Add("10 - Folha Mensal", CheckState.Checked)
            f.FederalCheckBox.Checked = True
            ' The selection is kept as the dialog opens it (not saved) and closed with Salvar.
            NoDialogo(Of SelecaoForm)(Sub() Clicar(f, "selecaoButton"), Sub(d) X(d, "salvarButton").PerformClick())
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Assert.Contains("Ivo Selecionado", File.ReadAllText(arquivo))
    End Sub

    ' ----- Resumo Departamento -----

    <Fact>
    Public Sub ResumoDepartamentoImprimeVencimentosEDescontos()
        ' Company 67, January 2021: one employee in section 4, paid through bank 7, with an
        ' earning of 2100 (event 1) and a discount of 300.50 (event 510) in closed movement 99.
        Contexto(67, 2021, 1)
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (67, 1, 2021, 1, 'S', 99, 10)",
                 "INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, CODBANCO, FANTASIA, AGENCIA) VALUES ('67', '1', '7', 'BB Centro', '0001')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (67, 1, 2021, 1, 4, 'Obras')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (67, 1, 2021, 1, 1, 'Salario Base', '01')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (67, 1, 2021, 1, 510, 'INSS', '08')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (67, 1, 2021, 1, 99, 6701, 1, 1, 0, 2100)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (67, 1, 2021, 1, 99, 6701, 1, 510, 0, 300.50)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, VINCRAIS, BCOPAGTO) VALUES (67, 1, 2021, 1, 6701, 1, 4, 1, '2020-02-01', 0, 30, 7)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial) VALUES (67, 1, 6701, 1, 'Otto Resumo', '12345678909', '1980-05-04', 'N')")
        ' The printed summary is written to StiReport.txt, and deleting it beforehand keeps an
        ' older print from being read.
        Dim arquivo = Path.Combine(Ambiente.Dados, "StiReport.txt")
        If File.Exists(arquivo) Then File.Delete(arquivo)
        Using f As New ResumoDepartamentoForm
            f.Show()
            ' The section range 4 to 4 limits the summary to Obras.
            C(Of TextBox)(f, "secaoInicialTextBox").Text = "4"
            C(Of TextBox)(f, "secaoFinalTextBox").Text = "4"
            Clicar(f, "imprimirButton")
        End Using
        ' The employee's row must show earnings 2100 and discounts 300.50, with both Total and
        ' Valor at 2100 − 300.50 = 1799.50.
        Dim resumo = Linha("StiReport", "Otto Resumo")
        Assert.Equal(2100D, CDec(resumo("Vencimento")))
        Assert.Equal(300.5D, CDec(resumo("Desconto")))
        Assert.Equal(1799.5D, CDec(resumo("Total")))
        Assert.Equal(1799.5D, CDec(resumo("Valor")))
    End Sub

End Class
