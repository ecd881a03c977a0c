Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Launcher screens AberturaContaCSVForm to ConvenioForm, opened with their launcher buttons'
''' context: each one's job on data made here, then a refusal of its checks.
''' </summary>
<Collection("Banco")>
Public Class TelasA1Tests

    ''' <summary>
    ''' Runs a statement on the auxiliary database through Dapper. The optional object supplies
    ''' named parameters, and Dapper opens a closed connection for the call.
    ''' </summary>
    Private Shared Sub ExecutaAuxiliar(sql As String, Optional parametros As Object = Nothing)
        Dapper.SqlMapper.Execute((New Connection).bancoAuxiliar, sql, parametros)
    End Sub

    <Fact>
    Public Sub AgenciaGravaERecusaCodigoRepetido()
        Contexto(146, 2025, 6)
        ' Bank 977 is written to the auxiliary database, where the screen looks up the bank code.
        ExecutaAuxiliar("INSERT INTO Bancos (ID, NOME) VALUES (977, 'BANCO ITAU TESTE')")
        Using f As New AgenciaForm
            f.Show()
            X(f, "novoButton").PerformClick()
            ' The new button fills the code box with a generated code. It is kept to read the row
            ' back and to try it again as a repeat.
            Dim codigo = X(f, "codigoTextBox").Text
            X(f, "codigoBancoTextBox").Text = "999"
            ' Bank 999 is not in Bancos, so the save is refused before anything else is checked.
            Assert.Equal({"Campo Banco invalido!"}, Clicar(X(f, "salvarButton")))
            X(f, "codigoBancoTextBox").Text = "977"
            ' Typing 977 fills the bank name from the row written above.
            Assert.Equal("BANCO ITAU TESTE", X(f, "descricaoTextBox").Text)
            X(f, "agenciaTextBox").Text = "4321"
            X(f, "nomeAgenciaTextBox").Text = "AGENCIA PRACA"
            X(f, "ufComboBox").Text = "SP"
            ' Index 0 of the transmit list is stored as "Sim", as asserted below.
            X(f, "transmitirComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim a = (New AgenciaBusiness).GetAgencia(CInt(codigo))
            Assert.Equal("AGENCIA PRACA", a.NomeAgencia)
            Assert.Equal("4321", a.Agencia)
            Assert.Equal("SP", a.UF)
            Assert.Equal("Sim", a.TransmitirDados)

            X(f, "novoButton").PerformClick()
            ' The code already saved is typed into a new record, so the next save must be refused
            ' as a duplicate.
            X(f, "codigoTextBox").Text = codigo
            X(f, "codigoBancoTextBox").Text = "977"
            X(f, "agenciaTextBox").Text = "1"
            X(f, "nomeAgenciaTextBox").Text = "OUTRA"
            X(f, "ufComboBox").Text = "RJ"
            Assert.Equal({"Código já existente!"}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub AmbienteTrabalhoGravaERecusaCnpjInvalido()
        Contexto(16, 2020, 11)
        Using f As New AmbienteTrabalhoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            Dim codigo = CInt(X(f, "codigoTextBox").Text)
            X(f, "nomeTextBox").Text = "OFICINA"
            X(f, "descricaoDetalhadaTextBox").Text = "Oficina mecanica de terceiros"
            ' Choosing the 02 location makes the CNPJ required, so the first save is refused for
            ' its absence.
            X(f, "estabTerceiro02RadioButton").Checked = True
            Assert.Equal({"Quando o local do ambiente for '02' ou '03' é obrigatório preencher o campo CNPJ."}, Clicar(X(f, "salvarButton")))
            X(f, "cnpjTextBox").Text = "11222333000100"
            ' The screen refuses "11222333000100" and accepts "11222333000181", checking more than
            ' the length.
            Assert.Equal({"CNPJ inválido."}, Clicar(X(f, "salvarButton")))
            X(f, "cnpjTextBox").Text = "11222333000181"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim a = (New AmbienteTrabalhoBusiness).GetAmbiente(codigo)
            Assert.Equal("OFICINA", a.Descricao)
            ' The 02 option is stored as LocalAmbiente 2.
            Assert.Equal(2, a.LocalAmbiente)
            Assert.Equal("11222333000181", a.CNPJ)

            ' Moving to the last record selects the one just saved, so the delete removes it.
            X(f, "ultimoButton").PerformClick()
            ' The delete raises exactly one message, and afterwards GetAmbiente finds no row for
            ' the code.
            Assert.Single(Clicar(X(f, "excluirButton")))
            Assert.Null((New AmbienteTrabalhoBusiness).GetAmbiente(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub AtoNormativoGravaERecusaRepetido()
        Contexto(115, 2023, 1)
        Using f As New AtosNormativosForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "numeroTextBox").Text = "77"
            X(f, "anoTextBox").Text = "2023"
            ' Index 5 of the type list is stored as "6", as asserted below.
            X(f, "tipoComboBox").SelectedIndex = 5
            X(f, "descricaoTextBox").Text = "Reajuste dos servidores"
            X(f, "dataPublicacaoTextBox").Text = "10/01/2023"
            ' "31/02/2023" names no real day, so the validity date is refused as invalid.
            X(f, "dataVigenciaTextBox").Text = "31/02/2023"
            Assert.Equal({"Data de Vigência invalido !"}, Clicar(X(f, "salvarButton")))
            X(f, "dataVigenciaTextBox").Text = "01/02/2023"
            ' Once the validity date is a real day, the same record saves cleanly.
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim a = (New AtoNormativoBusiness).GetLast()
            Assert.Equal("77", a.Numero)
            Assert.Equal("6", a.Tipo)
            ' The publication date was read day first: "10/01/2023" is day 10 of month 1.
            Assert.Equal(#1/10/2023#, a.DataPublicacao.Value)

            ' A new record repeats the number, year and type with another description; the
            ' duplicate check refuses it.
            X(f, "novoButton").PerformClick()
            X(f, "numeroTextBox").Text = "77"
            X(f, "anoTextBox").Text = "2023"
            X(f, "tipoComboBox").SelectedIndex = 5
            X(f, "descricaoTextBox").Text = "Outro"
            X(f, "dataVigenciaTextBox").Text = "01/03/2023"
            Assert.Equal({"Já existe registro cadastrado com este Número, Ano ou Tipo."}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub CboGravaAlteraERecusaRepetido()
        Contexto(95, 2018, 12)
        Using f As New CBOForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "514320"
            X(f, "descricaoTextBox").Text = "Faxineiro"
            ' Code and description are filled but the type is not, so the save is refused for the
            ' type.
            Assert.Equal({"Campo Tipo obrigatório em branco!"}, Clicar(X(f, "salvarButton")))
            X(f, "tipoComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' Alter then save updates the same code in place. GetCBO reads it back by the number
            ' 514320.
            X(f, "alterarButton").PerformClick()
            X(f, "descricaoTextBox").Text = "Faxineiro predial"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim c = (New CBOBusiness).GetCBO(514320)
            Assert.Equal("Faxineiro predial", c.Descricao)

            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "514320"
            X(f, "descricaoTextBox").Text = "Outro"
            X(f, "tipoComboBox").SelectedIndex = 1
            ' A new record with a code already saved is refused even though its description and
            ' type differ.
            Assert.Equal({"Código Já existente!"}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub CadastroCargoGravaERecusaRepetido()
        Contexto(20, 2021, 8)
        ' Function 12 exists for the same company, year and month as Contexto, so typing 12 fills
        ' MOTORISTA.
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO) VALUES (20, 1, 2021, 8, 12, 'MOTORISTA')")
        Using f As New CadastroCargoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "funcaoTextBox").Text = "12"
            Assert.Equal("MOTORISTA", X(f, "descricaoFuncaoTextBox").Text)
            X(f, "dataAvaliacaoTextBox").Text = "05/08/2021"
            X(f, "situacaoTextBox").Text = "Ativo"
            ' Every other field is set, so only the empty attributions box refuses this save.
            Assert.Equal({"Campo Atribuições obrigatório em branco!"}, Clicar(X(f, "salvarButton")))
            X(f, "atribuicoesTextBox").Text = "Conduzir veiculos da frota"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim c = (New CadastroCargoBusiness).GetLast()
            Assert.Equal(12, CInt(c.Funcao))
            ' The evaluation date was read day first: "05/08/2021" is day 5 of month 8.
            Assert.Equal(#8/5/2021#, c.Data.Value)
            Assert.Equal("Conduzir veiculos da frota", c.Atribuicoes)

            ' The same function, date, situation and attributions are entered again, and the save
            ' is refused with "Registro Já existente".
            X(f, "novoButton").PerformClick()
            X(f, "funcaoTextBox").Text = "12"
            X(f, "dataAvaliacaoTextBox").Text = "05/08/2021"
            X(f, "situacaoTextBox").Text = "Ativo"
            X(f, "atribuicoesTextBox").Text = "Conduzir veiculos da frota"
            Assert.Equal({"Registro Já existente"}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub ContaEconomicaGravaERecusaCodigoCurto()
        Contexto(95, 2018, 12)
        Using f As New ContaEconomicaForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "3190"
            X(f, "grauTextBox").Text = "2"
            X(f, "nomeTextBox").Text = "Pessoal civil"
            ' "3190" has four digits, and the code must have six, so the save is refused.
            Assert.Equal({"Campo Código deve conter 6 dígitos!"}, Clicar(X(f, "salvarButton")))
            X(f, "codigoTextBox").Text = "319011"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' GetContaEconomica reads the account by its number. The grade comes back as the text
            ' "2".
            Dim c = (New ContaEconomicaBusiness).GetContaEconomica(319011)
            Assert.Equal("Pessoal civil", c.Nome)
            Assert.Equal("2", c.Grau)

            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "319011"
            X(f, "grauTextBox").Text = "1"
            X(f, "nomeTextBox").Text = "Outro"
            ' A new record with an existing code is refused even though its grade and name differ.
            Assert.Equal({"Código Já existente!"}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub ConvenioGravaPelaContaDaEntidade()
        Contexto(17, 2023, 10)
        ' Bank 978 is written to the auxiliary database, and AFPAI04 links CODBANCO '5' to it with
        ' agency '0101'.
        ExecutaAuxiliar("INSERT INTO Bancos (ID, NOME) VALUES (978, 'BANCO CONVENIO')")
        Executa("INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, CODBANCO, NOMBCO, COD_AGENCIA) VALUES ('17', '978', '5', 'AGENCIA CONV', '0101')")
        Dim ce As New ContasEntidadeBusiness
        ce.CreateTableContasEntidade()
        Assert.True(ce.Insert(New ContasEntidade With {.CodBanco = "5", .Operacao = "", .Conta = "777", .ContaDV = "1"}))
        ' The account was inserted with no company set, yet it is found under CODEMP 17, the
        ' company given to Contexto. MAX(ID) picks the row just inserted.
        Dim conta = Dapper.SqlMapper.ExecuteScalar(Of Integer)((New Connection).banco, "SELECT MAX(ID) FROM ContasEntidade WHERE CODEMP = 17")
        Using f As New ConvenioForm
            f.Show()
            X(f, "novoButton").PerformClick()
            Dim codigo = X(f, "codigoTextBox").Text
            X(f, "codigoEntidadeTextBox").Text = "9999"
            ' No account 9999 exists, so the entity code is refused.
            Assert.Equal({"Campo Código da Entidade invalido!"}, Clicar(X(f, "salvarButton")))
            X(f, "codigoEntidadeTextBox").Text = CStr(conta)
            ' Typing the account ID fills the bank and agency. The account's CodBanco "5" matches
            ' AFPAI04's CODBANCO, whose COD_BANCO '978' is the ID of the Bancos row, and
            ' COD_AGENCIA gives "0101".
            Assert.Equal("BANCO CONVENIO", X(f, "descricaoTextBox").Text)
            Assert.Equal("0101", X(f, "agenciaTextBox").Text)
            X(f, "codigoConvenioTextBox").Text = "A1B2"
            X(f, "nomeConvenioTextBox").Text = "CONVENIO FARMACIA"
            X(f, "cnpjConvenioTextBox").Text = "11222333000100"
            ' This CNPJ is refused and the next one is accepted, as on the work environment
            ' screen.
            Assert.Equal({"CNPJ Inválido!"}, Clicar(X(f, "salvarButton")))
            X(f, "cnpjConvenioTextBox").Text = "11222333000181"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim c = (New ConvenioBusiness).GetLast()
            Assert.Equal("CONVENIO FARMACIA", c.NomeConvenio)
            ' The covenant stores the ID of the account typed into the entity code box.
            Assert.Equal(CStr(conta), CStr(c.IdContasEntidade))
            ' GeraCreditosBancarios comes back true although this test never sets it.
            Assert.True(CBool(c.GeraCreditosBancarios))
        End Using
    End Sub

    <Fact>
    Public Sub CadastroRiscoGravaPelaFuncao()
        Contexto(16, 2019, 9)
        ' Function 33 is SOLDADOR in the same company, year and month as Contexto.
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO) VALUES (16, 1, 2019, 9, 33, 'SOLDADOR')")
        Using f As New CadastroRiscoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            Dim codigo = CInt(X(f, "CodigoTextBox").Text)
            ' With the function option chosen, the atuação code is looked up among the functions.
            X(f, "FuncaoRadioButton").PerformClick()
            X(f, "CodigoAtuacaoTextBox").Text = "34"
            X(f, "DescricaoTextBox").Text = "Fumos metalicos"
            X(f, "TipoComboBox").SelectedIndex = 0
            ' No function 34 exists, so the save is refused for the atuação code.
            Assert.Equal({"Código da Atuação é Obrigatório!"}, Clicar(X(f, "salvarButton")))
            X(f, "CodigoAtuacaoTextBox").Text = "33"
            Assert.Equal("SOLDADOR", X(f, "AtuacaoDescricaoTextBox").Text)
            X(f, "FonteTextBox").Text = "Solda"
            ' On this screen a successful save also raises a message, unlike the screens whose
            ' saves are silent.
            Assert.Equal({"Cadastro de Risco Realizado com SUCESSO!"}, Clicar(X(f, "salvarButton")))
            Dim r = (New CadastroRiscoBusiness).GetRisco(codigo)
            Assert.Equal(33, r.Cod_Atuacao)
            ' Atuacao stores the caption of the option chosen, not an index.
            Assert.Equal(X(f, "FuncaoRadioButton").Text, r.Atuacao)
            Assert.Equal("Fumos metalicos", r.Descricao)
            Assert.Equal("Solda", r.Fonte)

            ' Section 33 is added mid-test with the same number as function 33.
            Executa("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (16, 1, 2019, 9, 33, 'CALDEIRARIA')")
            X(f, "novoButton").PerformClick()
            ' With the section option chosen, code 33 now resolves to the section instead of the
            ' function.
            X(f, "SecaoRadioButton").PerformClick()
            X(f, "CodigoAtuacaoTextBox").Text = "33"
            X(f, "DescricaoTextBox").Text = "Ruido"
            X(f, "TipoComboBox").SelectedIndex = 0
            Assert.Equal({"Cadastro de Risco Realizado com SUCESSO!"}, Clicar(X(f, "salvarButton")))
            Assert.Equal("CALDEIRARIA", X(f, "AtuacaoDescricaoTextBox").Text)
            ' Going back to the first risk shows SOLDADOR again. The description therefore follows
            ' each record's stored atuação, not the option last clicked.
            X(f, "anteriorButton").PerformClick()
            Assert.Equal(CStr(codigo), X(f, "CodigoTextBox").Text)
            Assert.Equal("SOLDADOR", X(f, "AtuacaoDescricaoTextBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CagedGravaEAlteraPorte()
        Contexto(39, 2018, 3)
        Using f As New CagedForm
            f.Show()
            ' The screen is used in alter mode straight away, with no new record. Index -1 clears
            ' the size choice.
            X(f, "alterarButton").PerformClick()
            X(f, "porteEstabelecimentoComboBox").SelectedIndex = -1
            Assert.Equal({"Campo porte do estabelecimento obrigatório em branco!"}, Clicar(X(f, "salvarButton")))
            X(f, "porteEstabelecimentoComboBox").SelectedIndex = 1
            Dim porte As String = X(f, "porteEstabelecimentoComboBox").Text
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' The size is stored as the text of the chosen item, so the check compares it with the
            ' combo's text.
            Assert.Equal(porte, (New CagedBusiness).GetLast().PorteEstabelecimento)
            X(f, "alterarButton").PerformClick()
            X(f, "porteEstabelecimentoComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' A second alteration replaces the value, and GetLast shows the new text.
            Assert.Equal(X(f, "porteEstabelecimentoComboBox").Text, (New CagedBusiness).GetLast().PorteEstabelecimento)
        End Using
    End Sub

    <Fact>
    Public Sub ArquivoRetornoBancoLeRegistrosA()
        Contexto(162, 2021, 1)
        Dim arquivo = Path.Combine(Ambiente.Dados, "retorno162.ret")
        ' Builds one A record: "0000000000000A", 29 zeros, the name padded to 30, 47 spaces, reais
        ' left-padded with zeros to 12 digits, two cents digits and two spaces, 136 characters in
        ' all.
        Dim a = Function(nome As String, reais As String, centavos As String) "0000000000000A" & New String("0"c, 29) & nome.PadRight(30) & New String(" "c, 47) & reais.PadLeft(12, "0"c) & centavos & "  "
        ' The file has a header, two A records separated by a B record, and a trailer. Only the A
        ' lines become grid rows.
        File.WriteAllLines(arquivo, {"0000000000000H CABECALHO", a("ZECA PAGO", "1234", "56"), "0000000000000B OUTRO REGISTRO", a("ANA PAGA", "99", "05"), "TRAILER DO ARQUIVO"})
        Using f As New ArquivoRetornoBancoForm
            f.Show()
            ' The file dialog is preset to the file written above, so consultar reads it.
            f.OpenFileDialog1.InitialDirectory = Ambiente.Dados
            f.OpenFileDialog1.FileName = arquivo
            Assert.Empty(Aceitando(f, Sub() X(f, "consultarButton").PerformClick()))
            Dim lista = CType(X(f, "retornoGridControl").DataSource, List(Of ArquivoRetornoBanco))
            ' The grid lists ANA PAGA before ZECA PAGO, the reverse of file order. Names are
            ' trimmed because the layout pads them to 30 characters.
            Assert.Equal({"ANA PAGA", "ZECA PAGO"}, lista.Select(Function(x) x.Nome.Trim()))
            ' "1234" and "56" give 1234.56; "99" and "05" give 99.05.
            Assert.Equal({99.05D, 1234.56D}, lista.Select(Function(x) x.ValorPagamento))
            Assert.True(X(f, "imprimirButton").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ArquivoRetornoBancoLeORegistroDaUltimaLinha()
        Contexto(460, 2021, 1)
        Dim arquivo = Path.Combine(Ambiente.Dados, "retorno460.ret")
        ' The A record is the file's last line, with no trailer and no trailing spaces.
        ' "00000000035000" splits into reais "000000000350" and cents "00", which gives 350.
        File.WriteAllLines(arquivo, {"0000000000000H CABECALHO", "0000000000000A" & New String("0"c, 29) & "BETO SEM TRAILER".PadRight(30) & New String(" "c, 47) & "00000000035000"})
        Using f As New ArquivoRetornoBancoForm
            f.Show()
            f.OpenFileDialog1.InitialDirectory = Ambiente.Dados
            f.OpenFileDialog1.FileName = arquivo
            Assert.Empty(Aceitando(f, Sub() X(f, "consultarButton").PerformClick()))
            Assert.Equal(350D, CType(X(f, "retornoGridControl").DataSource, List(Of ArquivoRetornoBanco)).Single().ValorPagamento.Value)
        End Using
    End Sub

    <Fact>
    Public Sub BackupDiarioCopiaOBancoNaPastaDoIni()
        Contexto(96, 2022, 6)
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (96, 1, 1, 1, 'Copia Segura')")
        Dim destino = Path.Combine(Ambiente.Dados, "servidor96")
        ' The INI is read by its Windows path, a file of the folder the program runs in.
        File.WriteAllText("C:\SyveLio\Folha.ini", "[CaminhoBancoDados]" & vbLf & "1=" & destino & vbLf)
        ' The INI is deleted in Finally even if the screen throws, so no later run finds it.
        Dim msgs As List(Of String)
        Try
            Using f As New BackupDiarioForm
                ' Opening the screen runs the backup by itself, and any messages it raises are
                ' captured.
                msgs = Dialogos.Capturar(Sub() f.Show())
            End Using
        Finally
            File.Delete("C:\SyveLio\Folha.ini")
        End Try
        Assert.Empty(msgs)
        ' The copy is searched in every subfolder under the path the INI names.
        Dim copias = Directory.GetFiles(destino, "*.bak", SearchOption.AllDirectories)
        ' The file name ends with the database name, then today's date as ddMMyyyy, then ".bak".
        Assert.Contains(copias, Function(c) c.Contains("servidor96") AndAlso c.EndsWith([Shared].Banco & Now.ToString("ddMMyyyy") & ".bak"))
    End Sub

    <Fact>
    Public Sub CsvExportaFuncionariosDaCompetencia()
        Contexto(43, 2021, 4)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CIDADE) VALUES (43, 1, 2021, 4, 'PREFEITURA CSV', 'SANTOS')")
        Executa("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (43, 1, 2021, 4, 3, 'Educação')")
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, SEXO, DTNASC, CELDDD, CELFONE) VALUES (43, 1, 501, 1, 'José Exportado', 'M', '1980-03-09', 13, '999990000')")
        ' The worker's AFPAI07 row uses section 3 and ATIVID 0 in the period given to Contexto.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, ATIVID) VALUES (43, 1, 2021, 4, 501, 1, 3, 0)")
        Dim pasta = Path.Combine(Ambiente.Dados, "csv43")
        Directory.CreateDirectory(pasta)
        Using f As New CSVForm
            f.Show()
            ' Generate stays disabled until a query has loaded the workers.
            Assert.False(X(f, "gerarButton").Enabled)
            X(f, "consultarButton").PerformClick()
            Assert.True(X(f, "gerarButton").Enabled)
            f.FolderBrowserDialog1.SelectedPath = pasta
            Assert.Equal({"Dados exportados com sucesso!"}, Aceitando(f, Sub() X(f, "gerarButton").PerformClick()))
        End Using
        ' The file is named after the firm's city and today's date as ddMMyyyy, with a space
        ' before ".csv".
        Dim linhas = File.ReadAllLines(Path.Combine(pasta, "SANTOS" & Now.ToString("ddMMyyyy") & " .csv"))
        ' The first line is a header of seven generic column names.
        Assert.Equal("Coluna 1;Coluna 2;Coluna 3;Coluna 4;Coluna 5;Coluna 6;Coluna 7", linhas(0))
        Dim campos = linhas(1).Split(";"c)
        ' Accents are removed, so "José" becomes "Jose". The birth date comes out day first. The
        ' fifth field is not checked.
        Assert.Equal({"1", "Jose Exportado", "M", "09/03/1980"}, campos.Take(4))
        ' Skip(5) leaves exactly two fields, so the row has seven like the header. "Educação" is
        ' written as "Educacao", and the last field is "Nao".
        Assert.Equal({"Educacao", "Nao"}, campos.Skip(5))
    End Sub

    <Fact>
    Public Sub AberturaContaCsvGeraArquivoEListaOQueFalta()
        Contexto(43, 2021, 10)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CIDADE) VALUES (43, 1, 2021, 10, 'PREFEITURA CONTA', 'GUARUJA')")
        ' Márcia has every field the file reads; Paulo, below, has only name and sex.
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, Naturalidade, DTNASC, NACRAIS, SEXO, RG, RGOrgao, RGDtExp, ESTCIVIL, INSTRAIS, CEP, ENDERECO, BAIRRO, Numero, CIDADE, UF, celddd, celfone) " &
                "VALUES (43, 1, 601, 1, 'Márcia Completa', '12345678909', 'Santos', '1985-05-20', 10, 'F', '12.345.678-9', 'SSP', '2005-01-10', 'C', 7, '11400000', 'Rua das Flores', 'Centro', '45', 'Guarujá', 'SP', 13, 988887777)")
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, SEXO) VALUES (43, 1, 602, 1, 'Paulo Incompleto', 'M')")
        For Each chapa In {601, 602}
            ' Both workers get an AFPAI07 row in the period and an AFPAI12 movement of code 1
            ' worth 2500.5. Dapper fills @chapa from the anonymous object.
            Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, ATIVID, DTAADMISSAO, CategoriaEsocial) VALUES (43, 1, 2021, 10, @chapa, 1, 1, 0, '2015-02-01', 101)", New With {chapa})
            Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, CODVENDES, VALVENDES) VALUES (43, 1, 2021, 10, 99, @chapa, 1, 2500.5)", New With {chapa})
        Next
        Dim pasta = Path.Combine(Ambiente.Dados, "conta43")
        Directory.CreateDirectory(pasta)
        Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_AberturaContaMassiva.txt")
        ' The old report is deleted first, so the text asserted below comes from this run.
        If File.Exists(relatorio) Then File.Delete(relatorio)
        Using f As New AberturaContaCSVForm
            f.Show()
            Assert.False(X(f, "GerarButton").Enabled)
            ' Selecting the workers is what enables the generate button.
            Assert.Empty(Aceitando(f, Sub() X(f, "SelecaoButton").PerformClick()))
            Assert.True(X(f, "GerarButton").Enabled)
            f.FolderBrowserDialog1.SelectedPath = pasta
            Assert.Empty(Aceitando(f, Sub() X(f, "GerarButton").PerformClick()))
            ' Paulo's missing data turns the result label into an inconsistency notice, yet a file
            ' is still written.
            Assert.Equal("Arquivo Gerado com Inconsistências", X(f, "informacaoLabel").Text)
        End Using
        Dim linhas = File.ReadAllLines(Path.Combine(pasta, "GUARUJA" & Now.ToString("ddMMyyyy") & ".csv"))
        ' The file has two lines and no header: both workers are written even though one lacks
        ' data.
        Assert.Equal(2, linhas.Length)
        ' Fields are upper-cased and stripped of accents, with the birth date day first, then
        ' NACRAIS and sex.
        Assert.StartsWith("MARCIA COMPLETA;12345678909;SANTOS;20/05/1985;10;F;", linhas(0))
        ' The pattern accepts 2500,5 followed by any zeros, so only the comma and the value are
        ' pinned.
        Assert.Matches(";2500,50*;", linhas(0))
        ' Paulo's CPF comes out as an empty field right after his name.
        Assert.StartsWith("PAULO INCOMPLETO;;", linhas(1))
        Dim texto = File.ReadAllText(relatorio)
        Assert.Contains("Paulo Incompleto(602). Faltando: CPF", texto)
        ' Márcia's line ends at the line break right after one item, so the only thing listed as
        ' missing for her is the nationality status.
        Assert.Contains("Márcia Completa(601). Faltando: Situação(Brasileiro?) | " & vbCrLf, texto)
    End Sub

    <Fact>
    Public Sub Atuarial2021AvisaForaDeDezembroEConsultaSemRegistros()
        Contexto(38, 2025, 11)
        Using f As New Atuarial2021Form
            ' In month 11 the screen raises exactly one message when it opens.
            Assert.Single(Dialogos.Capturar(Sub() f.Show()))
        End Using
        Contexto(38, 2024, 12)
        Using f As New Atuarial2021Form
            ' In December it opens with no message.
            Assert.Empty(Dialogos.Capturar(Sub() f.Show()))
            Assert.Empty(Clicar(X(f, "consultarButton")))
            ' A query that finds nothing sets this label and leaves export disabled.
            Assert.Equal("Não foram encontrados registros para exportação", X(f, "informacaoLabel").Text)
            Assert.False(X(f, "exportarButton").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AudespGravaParametrosDaEntidade()
        Contexto(16, 2019, 7)
        Using f As New AudespForm
            f.Show()
            X(f, "novoButton").PerformClick()
            ' Index 1 of the entity-type list is stored as "2", as asserted below.
            X(f, "tipoEntidadeComboBox").SelectedIndex = 1
            X(f, "cadastroEntidadeAudespTextBox").Text = "12345"
            ' The municipal code box is still empty, so only that check refuses this save.
            Assert.Equal({"Campo codigo do municipio obrigatório em branco"}, Clicar(X(f, "salvarButton")))
            X(f, "codigoMunicipioTextBox").Text = "6291"
            X(f, "nomeEntidadeTextBox").Text = "PREFEITURA AUDESP"
            X(f, "geraVerbaFirmaCheckBox").Checked = True
            X(f, "historicoLotacaoAtivoCheckBox").Checked = True
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim a = (New AudespBusiness).GetLast()
            Assert.Equal("2", a.TipoEntidade)
            Assert.Equal("12345", a.CadastroEntidade)
            Assert.Equal("6291", a.Codigo)
            ' Each ticked box is stored as 1.
            Assert.Equal(1, CInt(a.GeraFirmaVerba))
            Assert.Equal(1, a.HistoricoLotacaoAtivo)
            X(f, "alterarButton").PerformClick()
            X(f, "cadastroEntidadeAudespTextBox").Text = "54321"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Assert.Equal("54321", (New AudespBusiness).GetLast().CadastroEntidade)
            ' Alter changed the existing row instead of adding one: the list still holds a single
            ' record.
            Assert.Single((New AudespBusiness).List())
        End Using
    End Sub

    <Fact>
    Public Sub CatAtestadoMedicoGravaPelaCat()
        Contexto(15, 2022, 3)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (15, 1, 2022, 3, 'PREFEITURA CAT')")
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (15, 1, 77, 1, 'Rui Acidentado')")
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, ATIVID) VALUES (15, 1, 2022, 3, 77, 1, 1, 0)")
        ' CAT 31 belongs to chapa 77, with TipoCAT 0 and the accident's date and hour "0930".
        Executa("INSERT INTO CAT (CODEMP, CODFIRMA, Codigo, Emitente, TipoCAT, Acidentado, DataAcidente, HoraAcidente) VALUES (15, 1, 31, 0, 0, 77, '2022-03-02', '0930')")
        Dim ps As New ProfissionalSaudeBusiness
        ps.CreateTableProfissional()
        Executa("INSERT INTO PROFISSIONALSAUDE (CODEMP, CODFIRMA, TIPO, NOME, NUMEROINSCRICAO, ORGAOCLASSE, UF, MAQUINA, USUARIO) VALUES (15, 1, 1, 'Dra. Lia', '12345', 1, 'SP', 'M', 'U')")
        ' The professional is inserted with plain SQL, so its ID is read back with MAX(ID).
        Dim medico = Dapper.SqlMapper.ExecuteScalar(Of Integer)((New Connection).banco, "SELECT MAX(ID) FROM PROFISSIONALSAUDE WHERE CODEMP = 15")
        Using f As New CATAtestadoMedicoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "CodigoTextBox").Text = "31"
            Assert.Equal("Rui Acidentado", X(f, "ServidorTextBox").Text)
            ' Typing the CAT code fills the worker and the CAT type: TipoCAT 0 shows as "Inicial".
            Assert.Equal("Inicial", X(f, "TipoCATTextBox").Text)
            X(f, "UnidadeAtendimentoTextBox").Text = "UPA Centro"
            X(f, "CodigoCNESTextBox").Text = "1234567"
            X(f, "DataAtendimentoTextBox").Text = "02/03/2022"
            X(f, "HoraAtendimentoTextBox").Text = "1015"
            X(f, "DuracaoTratamentoTextBox").Text = "5"
            X(f, "descLesaoTextBox").Text = "702000000"
            X(f, "DiagnosticoTextBox").Text = "Fratura"
            X(f, "CidTextBox").Text = "S620"
            X(f, "LocalTextBox").Text = "Santos"
            X(f, "DataTextBox").Text = "02/03/2022"
            X(f, "MedicoTextBox").Text = CStr(medico)
            ' Typing the professional's ID fills the doctor's name.
            Assert.Equal("Dra. Lia", X(f, "MedicoDescricaoTextBox").Text)
            ' Everything but the receipt date is filled, so that is the only refusal.
            Assert.Equal({"Informe a Data de Recebimento (INSS)"}, Clicar(X(f, "salvarButton")))
            X(f, "RecebidaTextBox").Text = "03/03/2022"
            X(f, "CodigoUnidadeTextBox").Text = "21"
            Dim msgs = Clicar(X(f, "salvarButton"))
            Assert.Equal("Salvo com SUCESSO!", msgs.Last())
            ' A save that succeeds raises three messages, the last one reporting success; the
            ' first two are not pinned here.
            Assert.Equal(3, msgs.Count)
        End Using
        Dim a = (New CATAtestadoMedicoBusiness).GetLast()
        Assert.Equal("31", CStr(a.CodigoCAT))
        Assert.Equal("UPA Centro", a.UnidadeAtendimento)
        ' The attestation stores the doctor's and the worker's names, not their codes.
        Assert.Equal("Dra. Lia", a.Medico)
        Assert.Equal("Rui Acidentado", a.Servidor)
        Assert.Equal("S620", a.Cid)
        ' The certificate screen that takes the CAT by its code shows the accident's date and time.
        Using f As New AtestadoMedicoForm
            f.Show()
            X(f, "codigoCatTextBox").Text = "31"
            Assert.Equal("Rui Acidentado", X(f, "nomeTrabalhadorAcidentadoTextBox").Text)
            ' The accident date is shown day first and joined to the stored hour with " - ".
            Assert.Equal("02/03/2022 - 0930", X(f, "dataHoraAcidenteTextBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CadastroPensaoGravaPensionistaComConvenio()
        Contexto(12, 2024, 10)
        ExecutaAuxiliar("INSERT INTO Bancos (ID, NOME) VALUES (979, 'BANCO PENSAO')")
        Executa("INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, CODBANCO, NOMBCO, COD_AGENCIA, AGENCIA) VALUES ('12', '979', '6', 'AG PENSAO', '0202', 'AG PENSAO')")
        Dim ce As New ContasEntidadeBusiness
        ce.CreateTableContasEntidade()
        Assert.True(ce.Insert(New ContasEntidade With {.CodBanco = "6", .Operacao = "", .Conta = "888", .ContaDV = "2"}))
        Dim conta = Dapper.SqlMapper.ExecuteScalar(Of Integer)((New Connection).banco, "SELECT MAX(ID) FROM ContasEntidade WHERE CODEMP = 12")
        ' The covenant is tied to the account just made, which leads to AFPAI04 and bank 979.
        Executa("INSERT INTO CONVENIO (CODEMP, IDContasEntidade, NomeConvenio) VALUES (12, @conta, 'CONV PENSAO')", New With {conta})
        Dim convenio = Dapper.SqlMapper.ExecuteScalar(Of Integer)((New Connection).banco, "SELECT MAX(ID) FROM CONVENIO WHERE CODEMP = 12")
        Executa("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (12, 1, 2024, 10, 4, 'Saúde')")
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (12, 1, 90, 1, 'Jorge Provedor')")
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, ATIVID) VALUES (12, 1, 2024, 10, 90, 1, 4, 0)")
        Using f As New CadastroPensaoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            Dim codigo = X(f, "codigoTextBox").Text
            ' The new button must fill a generated code; it becomes the pensioner's chapa.
            Assert.NotEqual("", codigo)
            X(f, "nomeTextBox").Text = "Clara Pensionista"
            X(f, "dataNascimentoTextBox").Text = "10/10/2010"
            X(f, "CPFTextBox").Text = "12345678900"
            ' "12345678900" is refused and so are eleven zeros; "12345678909" is accepted.
            Assert.Equal({"Campo CPF inválido!"}, Clicar(X(f, "salvarButton")))
            X(f, "CPFTextBox").Text = "00000000000"
            Assert.Equal({"Campo CPF inválido!"}, Clicar(X(f, "salvarButton")))
            X(f, "CPFTextBox").Text = "12345678909"
            X(f, "qualificacaoComboBox").SelectedIndex = 2
            X(f, "codigoSecaoTextBox").Text = "4"
            X(f, "codigoProvedorTextBox").Text = "90"
            Assert.Equal("Jorge Provedor", X(f, "descricaoProvedorTextBox").Text)
            X(f, "convenioTextBox").Text = CStr(convenio)
            ' The bank name is reached through the rows above. The covenant leads to its account,
            ' whose CodBanco 6 matches AFPAI04's CODBANCO, whose COD_BANCO 979 is the ID of the
            ' Bancos row.
            Assert.Equal("BANCO PENSAO", X(f, "descricaoBancoTextBox").Text)
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' The pensioner is saved as a worker: the code is the CHAPA in AFPAI09 and in the
            ' period's AFPAI07 row, which has section 4.
            Dim nome = Dapper.SqlMapper.ExecuteScalar(Of String)((New Connection).banco, "SELECT NOME FROM AFPAI09 WHERE CODEMP = 12 AND CHAPA = @c", New With {.c = CInt(codigo)})
            Assert.Equal("Clara Pensionista", nome)
            Dim secao = Dapper.SqlMapper.ExecuteScalar(Of Integer)((New Connection).banco, "SELECT SECAO FROM AFPAI07 WHERE CODEMP = 12 AND ANO = 2024 AND MES = 10 AND CHAPA = @c", New With {.c = CInt(codigo)})
            Assert.Equal(4, secao)

            X(f, "novoButton").PerformClick()
            ' The code just saved is reused in a new record, so the save must be refused as a
            ' duplicate.
            X(f, "codigoTextBox").Text = codigo
            X(f, "nomeTextBox").Text = "Outra"
            X(f, "dataNascimentoTextBox").Text = "10/10/2011"
            X(f, "CPFTextBox").Text = "12345678909"
            X(f, "qualificacaoComboBox").SelectedIndex = 2
            X(f, "codigoSecaoTextBox").Text = "4"
            X(f, "codigoProvedorTextBox").Text = "90"
            X(f, "convenioTextBox").Text = CStr(convenio)
            Assert.Equal({"Código Já existente!"}, Clicar(X(f, "salvarButton")))
        End Using
    End Sub

End Class
