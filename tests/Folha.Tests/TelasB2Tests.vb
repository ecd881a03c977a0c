Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The launcher screens from RelatorioFolhaAutonomoForm to WebServidorForm, each created after
''' AlimentaShared with its launcher button's context, driven through its controls and read back
''' through its Business class (or the report stand-in's file).
''' </summary>
<Collection("Banco")>
Public Class TelasB2Tests

    ''' <summary>
    ''' Shorthand that forwards to C(Of TextBox) with the same form and control name, so the longer
    ''' tests below read shorter; it adds no behaviour of its own.
    ''' </summary>
    Private Shared Function T(f As Form, nome As String) As TextBox
        Return C(Of TextBox)(f, nome)
    End Function

    ''' <summary>Clicks a print button after removing what the report stand-in wrote for the layout before; returns the messages.</summary>
    Private Shared Function ComLayout(layout As String, acao As Action) As List(Of String)
        ' The layout name plus ".txt" under Ambiente.Dados is the same path Relatorio reads
        ' afterwards, so a test must pass the identical layout string to both helpers.
        Dim arquivo = Path.Combine(Ambiente.Dados, layout & ".txt")
        ' Deleting first means any file read after the click can only have been written by this
        ' click; without it, a file left by an earlier test with the same layout could let a
        ' Contains assertion pass on old text. File.Exists covers the case where no file is there
        ' yet.
        If File.Exists(arquivo) Then File.Delete(arquivo)
        ' The action runs inside Dialogos.Capturar and its list is handed back, so callers can
        ' still assert on the messages even though most of them ignore the result.
        Return Dialogos.Capturar(acao)
    End Function

    Private Shared Function Relatorio(layout As String) As String
        ' Reads the whole file at once; if the print produced no file this throws, so a print that
        ' silently wrote nothing still fails the test.
        Return File.ReadAllText(Path.Combine(Ambiente.Dados, layout & ".txt"))
    End Function

    ''' <summary>An employee (AFPAI07 + AFPAI09) of firm 1 in the given month.</summary>
    Private Shared Sub Funcionario(empresa As Integer, ano As Integer, mes As Integer, chapa As Integer, nome As String, Optional secao As Integer = 1)
        ' Both rows share CODEMP, CODFIRMA 1, CHAPA and DIGITO 1, so the month row in AFPAI07 and
        ' the person row in AFPAI09 belong to the same worker. Values are spliced in with
        ' String.Format, so names passed here must not contain a single quote. The section
        ' defaults to 1 and is passed only by tests whose screens filter by section.
        Executar(String.Format("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc) VALUES ({0}, 1, {1}, {2}, {3}, 1, {4}, 1, '2020-02-01', 0, 30, 0, 0)", empresa, ano, mes, chapa, secao),
                 String.Format("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial) VALUES ({0}, 1, {1}, 1, '{2}', '12345678909', '1980-05-04', 'N')", empresa, chapa, nome))
    End Sub

    ''' <summary>
    ''' Saves one server connection three times: an empty password is refused, the first full save
    ''' inserts, and the second save with only the host changed must update that row rather than add
    ''' another.
    ''' </summary>
    <Fact>
    Public Sub WebServidorGravaEAtualizaConexao()
        Contexto(16, 2019, 6)
        Using f As New WebServidorForm
            f.Show()
            C(Of TextBox)(f, "nomeTextBox").Text = "Portal B2"
            C(Of TextBox)(f, "hostTextBox").Text = "127.0.0.1"
            C(Of TextBox)(f, "bancoDadosTextBox").Text = "portal"
            C(Of TextBox)(f, "portaTextBox").Text = "3306"
            C(Of TextBox)(f, "userTextBox").Text = "folha"
            C(Of TextBox)(f, "passwordTextBox").Text = ""
            ' Every other field is filled at this point, so the refusal can only come from the
            ' blank password.
            Assert.Contains("Campo Password obrigatório em branco!", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "passwordTextBox").Text = "segredo"
            Assert.Contains("Informações gravadas com sucesso.!", Clicar(f, "salvarButton"))
            ' Only the host changes on the still-open form, so the next save can be checked as an
            ' update of the existing record.
            C(Of TextBox)(f, "hostTextBox").Text = "localhost"
            Assert.Contains("Informações gravadas com sucesso.!", Clicar(f, "salvarButton"))
        End Using
        ' Read after the form is disposed, so the host is checked in TbWebServidor itself; a count
        ' of exactly 1 for the name then proves the third save did not insert a second row.
        Assert.Equal("localhost", CStr(Valor("SELECT Host FROM TbWebServidor WHERE Nome = 'Portal B2'")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM TbWebServidor WHERE Nome = 'Portal B2'")))
    End Sub

    ''' <summary>
    ''' A fresh worker starts with the box unchecked; after checking it and saving, the Business
    ''' layer must read back 1 for PrevidenciaComplementar, so a checked box is stored as the number
    ''' 1.
    ''' </summary>
    <Fact>
    Public Sub TrabalhadorPrevidenciaComplementarMarcaEGrava()
        Contexto(17, 2025, 9)
        Funcionario(17, 2025, 9, 5505, "Ana Previdencia")
        ' Codigo is set before Show so the form opens on the worker made just above with chapa
        ' 5505.
        Using f As New TrabalhadorPrevidenciaComplementarForm With {.Codigo = "5505"}
            f.Show()
            Assert.False(C(Of CheckBox)(f, "PrevidenciaComplementarCheckBox").Checked)
            C(Of CheckBox)(f, "PrevidenciaComplementarCheckBox").Checked = True
            Clicar(f, "salvarButton")
        End Using
        ' Read through FuncionarioBusiness after the form is disposed, so the value comes from the
        ' database rather than the control.
        Assert.Equal(1, New FuncionarioBusiness().GetFuncionario("5505").PrevidenciaComplementar)
    End Sub

    <Fact>
    Public Sub TrabalhadorPrevidenciaComplementarRecusaChapaInexistente()
        ' No worker is created for this context, so chapa 9 cannot be found.
        Contexto(17, 2025, 9)
        Dim msgs As List(Of String) = Nothing
        ' The failure happens while the form opens, which is why Show itself runs inside
        ' Dialogos.Capturar instead of a button click.
        Using f As New TrabalhadorPrevidenciaComplementarForm With {.Codigo = "9"}
            msgs = Dialogos.Capturar(Sub() f.Show())
        End Using
        ' Only the start of the message is checked, so the rest of its wording can vary without
        ' failing the test.
        Assert.Contains(msgs, Function(m) m.StartsWith("Falha na identificação do funcionário"))
    End Sub

    <Fact>
    Public Sub SiopeDadosGravaQualificacaoDoArt61()
        Contexto(17, 2021, 12)
        ' The month gets an open Movimento row (ENCERRADO 'N') and section 7 with GeraSiope 1; the
        ' worker below is placed in section 7 through Funcionario's optional argument.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (17, 1, 2021, 12, 'N', 99, 10)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO, GeraSiope, PagoComSiope) VALUES (17, 1, 2021, 12, 7, 'Ensino', 1, 0)")
        Funcionario(17, 2021, 12, 3510, "Bia Siope", 7)
        Using f As New SiopeDadosForm With {.chapaAtual = 3510}
            f.Show()
            ' Setting chapaAtual before Show is enough for the form to load the name from the rows
            ' inserted above.
            Assert.Equal("Bia Siope", C(Of TextBox)(f, "nomeTextBox").Text)
            ' The qualification group starts disabled, so alterarButton is clicked before the
            ' checkbox change; this assertion pins that starting state.
            Assert.False(C(Of GroupBox)(f, "Art1GroupBox").Enabled)
            Clicar(f, "alterarButton")
            C(Of CheckBox)(f, "PedagogiaCheckBox").Checked = True
            Assert.Contains("Registro Gravado!", Clicar(f, "salvarButton"))
        End Using
        ' Read back by chapa after the form closes: the checked box is stored as "S" and the
        ' untouched one as "N".
        Dim dados = New SiopeDadosBusiness().BuscaDados(3510)
        Assert.Equal("S", dados.Pedagogia)
        Assert.Equal("N", dados.ServicoSocial)
    End Sub

    <Fact>
    Public Sub TrabalhadorSindicatoFiliaEExclui()
        ' Links a worker to union 3 and then removes the link: a leaving date earlier than the
        ' joining date is refused, while an empty leaving date is accepted.
        Contexto(22, 2023, 2)
        Funcionario(22, 2023, 2, 5794, "Caio Sindical")
        ' The union row must exist before the form opens, because typing its code is what fills
        ' the description box checked next.
        Executar("INSERT INTO CadSindicato (CODEMP, Codigo, NOME, CNPJ) VALUES (22, 3, 'Sindicato dos Servidores', '11222333000181')")
        Using f As New TrabalhadorSindicatoForm With {.Codigo = "5794"}
            f.Show()
            C(Of TextBox)(f, "sindicatoTextBox").Text = "3"
            Assert.Equal("Sindicato dos Servidores", C(Of TextBox)(f, "descricaoSindicatoTextBox").Text)
            C(Of TextBox)(f, "dataFiliacaoTextBox").Text = "01/02/2023"
            C(Of TextBox)(f, "dataDesfiliacaoTextBox").Text = "01/01/2023"
            ' Nothing is written while the dates are in the wrong order; the list check after the
            ' valid click then sees exactly one link.
            Assert.Contains("Data de desfiliação não pode ser menor que a data de filiação!", Clicar(f, "incluirButton"))
            C(Of TextBox)(f, "dataDesfiliacaoTextBox").Text = ""
            Clicar(f, "incluirButton")
            ' The list is read while the form is still open, right after the insert, so the single
            ' link with IDCADSINDICATO 3 is confirmed before the removal.
            Dim lista = New TrabalhadorSindicatoBusiness().List("5794")
            Assert.Single(lista)
            Assert.Equal(3, lista(0).IDCADSINDICATO)
            ' Code and joining date are typed again to select the link that excluirButton removes.
            C(Of TextBox)(f, "sindicatoTextBox").Text = "3"
            C(Of TextBox)(f, "dataFiliacaoTextBox").Text = "01/02/2023"
            ' The button is enabled directly before the click, so the test does not depend on the
            ' form enabling it.
            f.excluirButton.Enabled = True
            Clicar(f, "excluirButton")
        End Using
        ' After the form is disposed the worker's list must be empty, proving the delete reached
        ' the database.
        Assert.Empty(New TrabalhadorSindicatoBusiness().List("5794"))
    End Sub

    <Fact>
    Public Sub SuporteAbreComOsContatos()
        ' VerificaAbertura is false before Show and true after it, so it reports whether this form
        ' is open.
        Contexto(96, 2024, 1)
        Using f As New SuporteForm
            Assert.False(f.VerificaAbertura())
            f.Show()
            Assert.True(f.VerificaAbertura())
            ' Find with True searches child controls too; the sum of matches for the three link
            ' label names must be exactly 3.
            Assert.Equal(3, f.Controls.Find("LinkLabel1", True).Length + f.Controls.Find("LinkLabel2", True).Length + f.Controls.Find("LinkLabel3", True).Length)
        End Using
    End Sub

    ''' <summary>
    ''' Creates an absence type, edits it, tries to reuse its code and prints the list, then checks
    ''' the stored fields and the report text.
    ''' </summary>
    <Fact>
    Public Sub TipoAfastamentoIncluiAlteraEImprime()
        Contexto(13, 2020, 11)
        Dim codigo As Integer
        Using f As New TipoAfastamentoForm
            f.Show()
            Clicar(f, "novoButton")
            ' novoButton fills codigoTextBox with a code, and that code is kept to look the record
            ' up for the rest of the test.
            codigo = CInt(C(Of TextBox)(f, "codigoTextBox").Text)
            C(Of TextBox)(f, "descricaoTextBox").Text = "Licença B2"
            ' Indexes 2 and 10 are read back below as FERIAS 3 and Situacao 11, so each stored
            ' value is the combo index plus one.
            f.feriasComboBox.SelectedIndex = 2
            f.situacaoComboBox.SelectedIndex = 10
            Clicar(f, "salvarButton")
            Assert.Equal("Licença B2", New TipoAfastamentoBusiness().GetTipoAfastamento(codigo).Motivo)
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "descricaoTextBox").Text = "Licença B2 alterada"
            Clicar(f, "salvarButton")
            Clicar(f, "novoButton")
            ' Typing the saved code into a new record makes the save run into the duplicate check
            ' instead of inserting.
            C(Of TextBox)(f, "codigoTextBox").Text = CStr(codigo)
            C(Of TextBox)(f, "descricaoTextBox").Text = "Repetido"
            Assert.Contains("Código Já existente!", Clicar(f, "salvarButton"))
            ' Cancel leaves the rejected record unsaved before printing, so the report and the
            ' final read see only the edited type.
            Clicar(f, "cancelarButton")
            Clicar(f, "imprimirButton")
        End Using
        Dim tipo = New TipoAfastamentoBusiness().GetTipoAfastamento(codigo)
        Assert.Equal("Licença B2 alterada", tipo.Motivo)
        Assert.Equal(3, CInt(tipo.FERIAS))
        Assert.Equal(11, CInt(tipo.Situacao))
        ' The report file is read directly here rather than through Relatorio, and must hold the
        ' edited description.
        Assert.Contains("Licença B2 alterada", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_TipoAfastamento.txt")))
    End Sub

    <Fact>
    Public Sub TrabAmbTrabIncluiEExcluiAmbiente()
        Contexto(18, 2021, 12)
        ' Environments are inserted straight into the table, and their generated IDs are read with
        ' MAX(ID) by description, because the screen is driven by that ID, not by the Codigo
        ' column.
        Executar("INSERT INTO AmbienteTrabalho (Codigo, DESCRICAO) VALUES (1, 'Oficina B2')")
        Dim id = CInt(Valor("SELECT MAX(ID) FROM AmbienteTrabalho WHERE DESCRICAO = 'Oficina B2'"))
        Executar("INSERT INTO AmbienteTrabalho (Codigo, DESCRICAO) VALUES (2, 'Escritorio B2')")
        Dim outro = CInt(Valor("SELECT MAX(ID) FROM AmbienteTrabalho WHERE DESCRICAO = 'Escritorio B2'"))
        Using f As New TrabAmbTrabForm
            f.Show()
            Clicar(f, "novoButton")
            ' 999 matches no environment here, so the description stays empty and the save reports
            ' the field as blank.
            T(f, "codigoAmbienteTextBox").Text = "999"
            T(f, "dataTextBox").Text = "10/12/2021"
            Assert.Contains("Campo Ambiente de trabalho obrigatório em branco!", Clicar(f, "salvarButton"))
            ' Typing a real ID fills the description from the table, which is checked before
            ' saving.
            T(f, "codigoAmbienteTextBox").Text = CStr(id)
            Assert.Equal("Oficina B2", T(f, "descricaoAmbienteTextBox").Text)
            Clicar(f, "salvarButton")
            Dim lista = New TrabAmbTrabBusiness().List(0)
            ' List(0) is searched for the saved ID with the typed date, which is read day first,
            ' matching the Date built in the assertion.
            Assert.Contains(lista, Function(t) t.IDAmbienteTrabalho = id AndAlso t.Data = New Date(2021, 12, 10))
            ' A second environment is saved so the grid holds two rows and the deletion has to
            ' pick the right one.
            Clicar(f, "novoButton")
            T(f, "codigoAmbienteTextBox").Text = CStr(outro)
            T(f, "dataTextBox").Text = "11/12/2021"
            Clicar(f, "salvarButton")
            lista = New TrabAmbTrabBusiness().List(0)
            ' The grid's focused row is set to the index of the first environment in a freshly
            ' read List(0), so the grid must show rows in the same order as that list.
            f.ambienteGridView.FocusedRowHandle = lista.FindIndex(Function(t) t.IDAmbienteTrabalho = id)
            T(f, "codigoAmbienteTextBox").Text = CStr(id)
            Clicar(f, "excluirButton")
        End Using
        ' Only the first environment's ID must be gone; the second one saved in this test may
        ' remain.
        Assert.DoesNotContain(New TrabAmbTrabBusiness().List(0), Function(t) t.IDAmbienteTrabalho = id)
    End Sub

    <Fact>
    Public Sub TrabalhadorJornadaGravaJornadaDoFuncionario()
        Contexto(113, 2022, 4)
        Funcionario(113, 2022, 4, 32, "Davi Jornada")
        ' CreateTableJornada runs before the insert so the JORNADA table is there; the new row's
        ' ID is then read with MAX(ID) for CODEMP 113.
        Call New JornadaTrabalhoBusiness().CreateTableJornada()
        Executar("INSERT INTO JORNADA (CODEMP, CODFIRMA, DESCRICAO, TIPOJORNADA, MAQUINA, USUARIO) VALUES (113, 1, 'Comercial 44h', 1, 'M', 'BW')")
        Dim jornada = CInt(Valor("SELECT MAX(ID) FROM JORNADA WHERE CODEMP = 113"))
        ' codigo and wkTela are set before Show; the label then shows the chapa and the name
        ' joined by " - ".
        Using f As New TrabalhadorJornadaForm With {.codigo = "32", .wkTela = "FPPE45"}
            f.Show()
            Assert.Equal("32 - Davi Jornada", f.funcionarioLabel.Text)
            ' 77 is not the ID of any jornada inserted here, so the save reports the field as
            ' required.
            C(Of TextBox)(f, "jornadaTextBox").Text = "77"
            Assert.Contains("Campo Jornada de Trabalho é obrigatório.", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "jornadaTextBox").Text = CStr(jornada)
            Assert.Equal("Comercial 44h", C(Of TextBox)(f, "descricaoJornadaTextBox").Text)
            ' A checked dispensadoCheckBox is read back below as CARTAOPONTO True.
            f.dispensadoCheckBox.Checked = True
            Assert.Contains("Jornada de Trabalho salvo com sucesso!", Clicar(f, "salvarButton"))
        End Using
        ' Read by chapa 32 after the form closes: the stored IDJORNADA must equal the ID typed
        ' into the form.
        Dim gravada = New TrabalhadorJornadaBusiness().GetTrabalhadorJornada(32)
        Assert.Equal(jornada, CInt(gravada.IDJORNADA))
        Assert.True(gravada.CARTAOPONTO)
    End Sub

    <Fact>
    Public Sub TrabalhadorAdmissaoGravaDadosDaAdmissao()
        Contexto(96, 2026, 7)
        Funcionario(96, 2026, 7, 15, "Eva Admissao")
        ' A TrabalhadorAdmissao row already exists for chapa 15, so the save works on that row;
        ' Categoria, NaturezaAdmissao and Atividade are passed in before Show.
        Executar("INSERT INTO TrabalhadorAdmissao (CODEMP, CODFIRMA, CHAPA) VALUES (96, 1, 15)")
        Using f As New TrabalhadorAdmissaoForm With {.codigo = "15", .Categoria = "309", .NaturezaAdmissao = "1", .Atividade = "1"}
            f.Show()
            ' Index -1 clears the selection so the required-field check fires on the first save.
            f.indicativoAdmissaoComboBox.SelectedIndex = -1
            Assert.Contains("Campo Indicativo de Admissão obrigatório em branco!", Clicar(f, "salvarButton"))
            f.indicativoAdmissaoComboBox.SelectedIndex = 1
            ' Index 0 of tipoContratoComboBox is read back as the two-digit text "01", and the
            ' typed nomination date is read day first.
            f.tipoContratoComboBox.SelectedIndex = 0
            f.tempoParcialComboBox.SelectedIndex = 0
            T(f, "dataNomeacaoTextBox").Text = "01/07/2026"
                Assert.Contains("Operação realizada com sucesso.", Clicar(f, "salvarButton"))
        End Using
        Dim dados = New TrabalhadorAdmissaoBusiness().GetTrabalhadorAdmissao(15)
        Assert.Equal(New Date(2026, 7, 1), CDate(dados.DataNomeacao))
        Assert.Equal("01", CStr(dados.TipoContrato))
    End Sub

    <Fact>
    Public Sub SubstituicaoIncluiRecusaDatasEImprime()
        Contexto(95, 2018, 12)
        Funcionario(95, 2018, 12, 101, "Gil Titular")
        Funcionario(95, 2018, 12, 102, "Hugo Substituto")
        ' Funcionario gives both workers CGFUNCAO 1, and the AFPAI06 row for function 1 supplies
        ' the description the cargo box shows.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO) VALUES (95, 1, 2018, 12, 1, 'Diretor')")
        Using f As New SubstituicaoForm
            f.Show()
            Clicar(f, "novoButton")
            T(f, "codigoSubstituidoTextBox").Text = "101"
            Assert.Equal("Gil Titular", T(f, "nomeSubstituidoTextBox").Text)
            T(f, "codigoSubstitutoTextBox").Text = "102"
            Assert.Equal("Diretor", T(f, "cargoSubstituirDescricaoTextBox").Text)
            T(f, "dataInicialTextBox").Text = "20/12/2018"
            T(f, "dataFinalTextBox").Text = "10/12/2018"
            ' A start date after the end date is refused before anything is written.
            Assert.Contains("Data Inícial maior que Final!", Clicar(f, "salvarButton"))
            T(f, "dataFinalTextBox").Text = "31/12/2018"
            Clicar(f, "salvarButton")
            ' GetLast returns the newest substitution, so it must hold the substitute's name and
            ' the corrected end date.
            Dim gravada = New SubstituicaoBusiness().GetLast()
            Assert.Equal("Hugo Substituto", gravada.NomeSubstituto)
            Assert.Equal(New Date(2018, 12, 31), CDate(gravada.DtFinal))
            ' The print button sits in botoesToolStrip, so it is clicked through the ToolStrip's
            ' items; ComLayout clears the layout's earlier file first.
            ComLayout("relatorio_Substituicao", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
            Assert.Contains("Gil Titular", Relatorio("relatorio_Substituicao"))
            Clicar(f, "excluirButton")
        End Using
        ' Nothing is returned after excluirButton, which proves the substitution was deleted.
        Assert.Null(New SubstituicaoBusiness().GetLast())
    End Sub

    <Fact>
    Public Sub SubstituicaoRecusaDataInexistente()
        Contexto(670, 2018, 12)
        Funcionario(670, 2018, 12, 101, "Ana Titular")
        Funcionario(670, 2018, 12, 102, "Bia Substituta")
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO) VALUES (670, 1, 2018, 12, 1, 'Diretor')")
        Using f As New SubstituicaoForm
            f.Show()
            Clicar(f, "novoButton")
            T(f, "codigoSubstituidoTextBox").Text = "101"
            T(f, "codigoSubstitutoTextBox").Text = "102"
            T(f, "dataInicialTextBox").Text = "01/12/2018"
            ' Month 13 makes the end date unparsable, so the save stops with the invalid-field
            ' message and GetLast stays Nothing.
            T(f, "dataFinalTextBox").Text = "31/13/2018"
            Assert.Contains("Campo Data Final inválido!", Clicar(f, "salvarButton"))
        End Using
        Assert.Null(New SubstituicaoBusiness().GetLast())
    End Sub

    <Fact>
    Public Sub RelatorioRegimePrevidenciarioListaRpps()
        Contexto(162, 2025, 3)
        ' Both workers get a VALORES row for the month and then differ only in TIPOPREV: 2 for
        ' chapa 41, 1 for chapa 42.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (162, 2025, 3)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (162, 1, 2025, 3, 41, 1)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (162, 1, 2025, 3, 42, 1)")
        Funcionario(162, 2025, 3, 41, "Ivo Rpps")
        Funcionario(162, 2025, 3, 42, "Jon Inss")
        Executar("UPDATE AFPAI07 SET TIPOPREV = 2 WHERE CODEMP = 162 AND CHAPA = 41", "UPDATE AFPAI07 SET TIPOPREV = 1 WHERE CODEMP = 162 AND CHAPA = 42")
        Using f As New RelatorioRegimePrevidenciarioForm
            f.Show()
            ' The period combo opens on the context month written as MM/yyyy.
            Assert.Equal("03/2025", f.periodoInicialComboBox.Text)
            T(f, "funcionarioInicialTextBox").Text = "50"
            T(f, "funcionarioFinalTextBox").Text = "40"
            ' An initial chapa of 50 above a final of 40 is refused; both boxes are then cleared
            ' before the real print.
            Assert.Contains("Funcionário final deve ser maior que o funcionário inicial", Clicar(f, "imprimirButton"))
            T(f, "funcionarioInicialTextBox").Text = ""
            T(f, "funcionarioFinalTextBox").Text = ""
            ' With PropriaCheckBox checked, the assertions below expect the worker with TIPOPREV 2
            ' listed and the one with TIPOPREV 1 left out.
            f.PropriaCheckBox.Checked = True
            ComLayout("relatorio_RegimePrevidenciario", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Dim texto = Relatorio("relatorio_RegimePrevidenciario")
        Assert.Contains("Ivo Rpps", texto)
        Assert.DoesNotContain("Jon Inss", texto)
    End Sub

    <Fact>
    Public Sub RelatorioFolhaAutonomoImprimeFaixaDeAutonomos()
        Contexto(45, 2023, 3)
        ' Autonomous workers are kept in AFPAI09A and AFPAI07A, apart from the employee tables
        ' Funcionario fills, so they are inserted directly along with the firm name in AFPAI02.
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (45, 1, 2023, 3, 'PREFEITURA AUTONOMOS')",
                 "INSERT INTO AFPAI09A (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (45, 1, 8, 'Kai Pintor')",
                 "INSERT INTO AFPAI09A (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (45, 1, 12, 'Leo Eletricista')",
                 "INSERT INTO AFPAI07A (CODEMP, CODFIRMA, ANO, MES, CHAPA, NOME, RENDIMENTO, INSS, INSSP, IRRF, LIQUIDO, ISS) VALUES (45, 1, 2023, 3, 8, 'Kai Pintor', 1500, 165, 300, 0, 1335, 75)",
                 "INSERT INTO AFPAI07A (CODEMP, CODFIRMA, ANO, MES, CHAPA, NOME, RENDIMENTO, INSS, INSSP, IRRF, LIQUIDO, ISS) VALUES (45, 1, 2023, 3, 12, 'Leo Eletricista', 2500, 275, 500, 0, 2225, 125)")
        Using f As New RelatorioFolhaAutonomoForm
            f.Show()
            ' The year and month combos open on the context period; the month text starts with the
            ' two-digit month.
            Assert.Equal("2023", f.anoComboBox.Text)
            Assert.StartsWith("03", f.mesComboBox.Text)
            T(f, "funcionarioInicialTextBox").Text = "12"
            T(f, "funcionarioFinalTextBox").Text = "8"
            ' 12 to 8 is a reversed range and is refused before printing.
            Assert.Contains("Funcionário Inicial maior que o Final!", Clicar(f, "imprimirButton"))
            T(f, "funcionarioInicialTextBox").Text = "8"
            ' Typing 8 as the initial worker fills its name from AFPAI09A.
            Assert.Equal("Kai Pintor", T(f, "descricaoInicialTextBox").Text)
            T(f, "funcionarioFinalTextBox").Text = "12"
            ComLayout("relatorio_FolAutPagAno", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        ' The range 8 to 12 takes in both autonomous workers, so both names must be in the report.
        Dim texto = Relatorio("relatorio_FolAutPagAno")
        Assert.Contains("Kai Pintor", texto)
        Assert.Contains("Leo Eletricista", texto)
    End Sub

    <Fact>
    Public Sub RelatorioIRRFImprimeFichaDoMes()
        Contexto(91, 2025, 12)
        ' The month gets code 1 with INCIRRF 'S' and code 510 with 'N', and chapa 61 gets values
        ' of 6000 and 750.5 in AFPAI12 with MOVTO 99.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, DEDIRDEP) VALUES (91, 2025, 12, 189.59)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF) VALUES (91, 1, 2025, 12, 1, 'Salario Base', '01', 'S')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF) VALUES (91, 1, 2025, 12, 510, 'IRRF', '13', 'N')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (91, 1, 2025, 12, 99, 61, 1, 1, 0, 6000)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (91, 1, 2025, 12, 99, 61, 1, 510, 0, 750.5)")
        Funcionario(91, 2025, 12, 61, "Mia Tributada")
        Using f As New RelatorioIRRFForm
            f.Show()
            Dim tipos = f.tipoCalculoCheckedListBoxControl
            ' The type list must offer "10 - Mensal" before any selection is made.
            Assert.Contains("10 - Mensal", tipos.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
            ' Unchecking every item makes the print refuse with the type message; every item is
            ' checked again before the real print.
            For i = 0 To tipos.Items.Count - 1
                tipos.SetItemChecked(i, False)
            Next
            Assert.Contains("É necessário selecionar um tipo de calculo.", Clicar(f, "imprimirButton"))
            For i = 0 To tipos.Items.Count - 1
                tipos.SetItemChecked(i, True)
            Next
            Assert.Equal("12/2025", f.periodoInicialComboBox.Text)
            ComLayout("relatorio_FichaIRRF", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Dim texto = Relatorio("relatorio_FichaIRRF")
        Assert.Contains("Mia Tributada", texto)
        ' 750 is searched as a substring, so it matches the 750.5 value whatever decimal separator
        ' the report writes.
        Assert.Contains("750", texto)
    End Sub

    <Fact>
    Public Sub SiopeRelatoriosImprimeRemuneracaoDoMes()
        Contexto(17, 2022, 12)
        ' The month gets HMES 200, section 1, a code 1 flagged SalarioBase, and a value of 3200
        ' for chapa 3601.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HMES) VALUES (17, 2022, 12, 200)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (17, 1, 2022, 12, 1, 'Escola Central')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, SalarioBase) VALUES (17, 1, 2022, 12, 1, 'Salario Base', '01', 1)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (17, 1, 2022, 12, 99, 3601, 1, 1, 0, 3200)")
        Funcionario(17, 2022, 12, 3601, "Nara Professora")
        Using f As New SiopeRelatoriosForm
            f.Show()
            Dim tipos = f.tipoCalculoCheckedListBoxControl
            ' As in the IRRF report, an empty type selection is refused and every type is checked
            ' again before printing.
            For i = 0 To tipos.Items.Count - 1
                tipos.SetItemChecked(i, False)
            Next
            Assert.Contains("É necessário selecionar um tipo de calculo.", Clicar(f, "imprimirButton"))
            For i = 0 To tipos.Items.Count - 1
                tipos.SetItemChecked(i, True)
            Next
            Assert.Equal("12/2022", f.periodoInicialComboBox.Text)
            ComLayout("relatorio_Siop", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Dim texto = Relatorio("relatorio_Siop")
        Assert.Contains("Nara Professora", texto)
        ' Dots and ",00" are removed before the search, so a value printed as 3.200,00 becomes
        ' 3200 and matches.
        Assert.Contains("3200", texto.Replace(".", "").Replace(",00", ""))
    End Sub

    <Fact>
    Public Sub ResumoDepartamentoResumeLiquidosPorSecao()
        Contexto(22, 2021, 1)
        ' The month has a closed Movimento (ENCERRADO 'S'), a bank row with CODBANCO 7, section 4
        ' and a value of 2100 for chapa 71; the worker's BCOPAGTO is then set to that 7.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (22, 1, 2021, 1, 'S', 99, 10)",
                 "INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, CODBANCO, FANTASIA, AGENCIA) VALUES ('22', '1', '7', 'BB Centro', '0001')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (22, 1, 2021, 1, 4, 'Obras')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (22, 1, 2021, 1, 1, 'Salario Base', '01')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (22, 1, 2021, 1, 99, 71, 1, 1, 0, 2100)")
        Funcionario(22, 2021, 1, 71, "Otto Obras", 4)
        Executar("UPDATE AFPAI07 SET BCOPAGTO = 7 WHERE CODEMP = 22 AND CHAPA = 71")
        Using f As New ResumoDepartamentoForm
            f.Show()
            T(f, "secaoInicialTextBox").Text = "4"
            ' Only the initial section is filled, so the print asks for both bounds.
            Assert.Contains("Favor preencher Seção Inicial e Final!", Clicar(f, "imprimirButton"))
            T(f, "secaoFinalTextBox").Text = "4"
            Clicar(f, "imprimirButton")
        End Using
        ' This screen's output is read from the file named StiReport rather than a relatorio_
        ' layout, and ComLayout is not used before this click.
        Dim texto = Relatorio("StiReport")
        Assert.Contains("Otto Obras", texto)
        Assert.Contains("Obras", texto)
    End Sub

    <Fact>
    Public Sub SISCAAGeraArquivoDoConcursoPublico()
        Contexto(16, 2018, 12)
        ' The responsible-person table is created before people 901 and 902 are inserted; they
        ' serve as responsible and elaborator on the form.
        Call New ResponsavelInformacoesEletronicaBusiness().CreateTableResponsavelInformacoesEletronica()
        Executar("INSERT INTO ResponsavelInformacoesEletronica (Codigo, NomeResponsavel) VALUES (901, 'Rita Responsavel')",
                 "INSERT INTO ResponsavelInformacoesEletronica (Codigo, NomeResponsavel) VALUES (902, 'Elio Elaborador')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO, VAGAS) VALUES (16, 1, 2018, 12, 3, 'Professor', 2, 10)",
                 "INSERT INTO CONCURSO (CODEMP, CODFIRMA, ANO, Numero, DESCRICAO, DATA, HOMOLOGADO) VALUES (16, 1, 2017, '1', 'Concurso Magisterio', '2017-05-02', '2017-09-01')")
        ' The contest's generated ID is what TrabalhadorAdmissao.IdConcurso points to below.
        Dim concurso = CInt(Valor("SELECT MAX(ID) FROM CONCURSO WHERE CODEMP = 16"))
        Funcionario(16, 2018, 12, 81, "Pia Concursada")
        ' The worker is moved to function 3, the one with the AFPAI06 row, given a PIS, and linked
        ' to the contest with classification 2.
        Executar("UPDATE AFPAI07 SET CGFUNCAO = 3, DTAADMISSAO = '2018-03-01' WHERE CODEMP = 16 AND CHAPA = 81", "UPDATE AFPAI09 SET PIS = '12345678901' WHERE CODEMP = 16 AND CHAPA = 81",
                 "INSERT INTO TrabalhadorAdmissao (CODEMP, CODFIRMA, CHAPA, IdConcurso, ClassificacaoConcurso) VALUES (16, 1, 81, " & concurso & ", 2)")
        Dim pasta = Path.Combine(Ambiente.Dados, "siscaa")
        Using f As New SISCAAForm
            f.Show()
            ' Checks come in order: no file kind selected, then a missing elaborator once the
            ' responsible is filled; the last click must return no messages at all.
            Assert.Contains("Favor selecionar um arquivo para Gerar!", Clicar(f, "gerarButton"))
            f.concursoPublicoCheckBox01.Checked = True
            T(f, "codigoResponsavelTextBox").Text = "901"
            Assert.Equal("Rita Responsavel", T(f, "nomeResponsavelTextBox").Text)
            Assert.Contains("Campo Elaborador obrigatório em branco!", Clicar(f, "gerarButton"))
            T(f, "codigoElaboradorTextBox").Text = "902"
            T(f, "caminhoTextBox").Text = pasta
            Assert.Empty(Clicar(f, "gerarButton"))
        End Using
        ' The chosen folder is stored with the generation, and GetLast reads it back.
        Assert.Equal(pasta, New SISCAABusiness().GetLast().Caminho)
        ' Single fails unless exactly one file in the folder matches the pattern, and that file
        ' must name the worker.
        Dim arquivo = Directory.GetFiles(pasta, "Concurso Público-*.txt").Single()
        Assert.Contains("Pia Concursada", File.ReadAllText(arquivo))
    End Sub

    <Fact>
    Public Sub RelatorioFolhaPagamentoImprimeFolhaDoMes()
        Contexto(17, 2024, 10)
        ' The month has a closed Movimento with IDTipoCalculo 10, section 2, function 1 and values
        ' of 4100 and 3900 for chapas 9 and 10.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (17, 1, 2024, 10, 'S', 99, 10)",
                 "INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (17, 2024, 10)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (17, 1, 2024, 10, 2, 'Saude')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (17, 1, 2024, 10, 1, 'Enfermeiro', 2)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (17, 1, 2024, 10, 1, 'Salario Base', '01')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (17, 1, 2024, 10, 99, 9, 1, 1, 0, 4100)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (17, 1, 2024, 10, 99, 10, 1, 1, 0, 3900)")
        Funcionario(17, 2024, 10, 9, "Rui Enfermeiro", 2)
        Funcionario(17, 2024, 10, 10, "Sol Enfermeira", 2)
        Using f As New RelatorioFolhaPagamentoForm
            f.Show()
            ' The type combo opens on "10 - Mensal", the same 10 as the Movimento row's
            ' IDTipoCalculo, and the period on the context month.
            Assert.StartsWith("10 - Mensal", f.tipoCalculoComboBox.Text)
            Assert.Equal("10/2024", f.periodoInicialComboBox.Text)
            T(f, "funcionarioInicialTextBox").Text = "10"
            T(f, "funcionarioFinalTextBox").Text = "9"
            ' A final chapa of 9 below an initial of 10 is refused before printing.
            Assert.Contains("Funcionário final deve ser maior que o funcionário inicial", Clicar(f, "imprimirButton"))
            T(f, "funcionarioInicialTextBox").Text = "9"
            T(f, "funcionarioFinalTextBox").Text = "10"
            ' The admission-date filter checked with its dates left empty is reported.
            C(Of CheckBox)(f, "dataAdmissaoCheckBox").Checked = True
            Assert.Contains("Campo Data Inicial invalido!", Clicar(f, "imprimirButton"))
            ' Unchecking the filter lets the print go through with the chapa range 9 to 10, which
            ' takes in both workers.
            C(Of CheckBox)(f, "dataAdmissaoCheckBox").Checked = False
            ComLayout("relatorio_FolPagAlfNum", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Dim texto = Relatorio("relatorio_FolPagAlfNum")
        Assert.Contains("Rui Enfermeiro", texto)
        Assert.Contains("Sol Enfermeira", texto)
    End Sub

    ''' <summary>
    ''' The yearly summary of RelatorioFolhaAutonomoForm (no month) for a range of workers: one line
    ''' a worker with the totals of his months.
    ''' </summary>
    <Fact>
    Public Sub AutonomosDoAnoSomamOsMeses()
        Contexto(302, 2023, 3)
        ' Rows for CODEMP 302 are deleted first so only the two months inserted here are summed.
        Executar("DELETE FROM AFPAI07A WHERE CODEMP = 302", "DELETE FROM AFPAI09A WHERE CODEMP = 302",
                 "INSERT INTO AFPAI09A (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (302, 1, 8, 'Kai Pintor')",
                 "INSERT INTO AFPAI07A (CODEMP, CODFIRMA, ANO, MES, CHAPA, NOME, RENDIMENTO, INSS, INSSP, IRRF, LIQUIDO, ISS) VALUES (302, 1, 2023, 2, 8, 'Kai Pintor', 1000, 110, 200, 0, 890, 50)",
                 "INSERT INTO AFPAI07A (CODEMP, CODFIRMA, ANO, MES, CHAPA, NOME, RENDIMENTO, INSS, INSSP, IRRF, LIQUIDO, ISS) VALUES (302, 1, 2023, 3, 8, 'Kai Pintor', 1500, 165, 300, 0, 1335, 75)")
        ' The second argument is a SQL fragment on alias A7 that limits the rows to chapa 8.
        Dim linhas = (New CalculoAutonomoBusiness).VerificaAutonomoAno(2023, " AND (A7.Chapa >= 8 AND A7.Chapa <= 8)")
        ' Single shows the two months collapse into one line: RENDIMENTO 1000 + 1500 = 2500 and
        ' LIQUIDO 890 + 1335 = 2225.
        Assert.Equal(2500D, linhas.Single().RENDIMENTO.Value)
        Assert.Equal(2225D, linhas.Single().LIQUIDO.Value)
    End Sub

    <Fact>
    Public Sub RelatorioRegimePrevidenciarioListaAmbosRegimes()
        Contexto(622, 2025, 3)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (622, 2025, 3)")
        ' Each of the three chapas gets its own VALORES row for the month before the workers are
        ' created.
        For Each chapa In {41, 42, 43}
            Executar(String.Format("INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (622, 1, 2025, 3, {0}, 1)", chapa))
        Next
        Funcionario(622, 2025, 3, 41, "Ivo Proprio")
        Funcionario(622, 2025, 3, 42, "Jon Federal")
        Funcionario(622, 2025, 3, 43, "Lia Demitida")
        ' Chapa 41 gets TIPOPREV 2, chapas 42 and 43 get TIPOPREV 1, and chapa 43 alone also gets
        ' ATIVID 1.
        Executar("UPDATE AFPAI07 SET TIPOPREV = 2 WHERE CODEMP = 622 AND CHAPA = 41", "UPDATE AFPAI07 SET TIPOPREV = 1 WHERE CODEMP = 622 AND CHAPA IN (42, 43)",
                 "UPDATE AFPAI07 SET ATIVID = 1 WHERE CODEMP = 622 AND CHAPA = 43")
        Using f As New RelatorioRegimePrevidenciarioForm
            f.Show()
            ' With DemitidoCheckBox off and both regime boxes on, 41 and 42 are expected in the
            ' report and 43, the one with ATIVID 1, is not.
            f.DemitidoCheckBox.Checked = False
            f.FederalCheckBox.Checked = True
            f.PropriaCheckBox.Checked = True
            ComLayout("relatorio_RegimePrevidenciario", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Dim texto = Relatorio("relatorio_RegimePrevidenciario")
        Assert.Contains("Ivo Proprio", texto)
        Assert.Contains("Jon Federal", texto)
        Assert.DoesNotContain("Lia Demitida", texto)
    End Sub

    <Fact>
    Public Sub SiopeRelatoriosImprimePorNome()
        Contexto(623, 2022, 12)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HMES) VALUES (623, 2022, 12, 200)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (623, 1, 2022, 12, 1, 'Escola Norte')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, SalarioBase) VALUES (623, 1, 2022, 12, 1, 'Salario Base', '01', 1)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (623, 1, 2022, 12, 99, 3602, 1, 1, 0, 2800)")
        Funcionario(623, 2022, 12, 3602, "Otilia Pedagoga")
        Using f As New SiopeRelatoriosForm
            f.Show()
            ' With nomeRadioButton checked and the other options as the form opens, the report
            ' must still contain the worker.
            f.nomeRadioButton.Checked = True
            ComLayout("relatorio_Siop", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Assert.Contains("Otilia Pedagoga", Relatorio("relatorio_Siop"))
    End Sub

    ''' <summary>
    ''' SISCAA lines keep their fixed width: a pension or retirement with no date gets a blank date
    ''' and the records after it stay in the file; a description over 40 characters is cut.
    ''' </summary>
    <Fact>
    Public Sub SISCAALinhasMantemRegistrosELargura()
        ' The form is created but never shown; the line builders are called directly on hand-built
        ' lists.
        Using f As New SISCAAForm
            ' The first pension has no DataPensao; a count of 2 checks the second record still
            ' comes out, and a first line of length 113 checks the missing date kept the width.
            Dim pensoes = f.PensaoSegundaLinha(New List(Of PensaoSISCAA) From {
                New PensaoSISCAA With {.Nome = "Ana Pensionista", .PIS = "1", .NumeroProcesso = "10"},
                New PensaoSISCAA With {.Nome = "Bia Pensionista", .PIS = "2", .DataPensao = #3/1/2024#, .NumeroProcesso = "11"}})
            Assert.Equal(2, pensoes.Count)
            Assert.Equal(113, CStr(pensoes(0)).Length)
            ' Same for retirements: the first has no DataDemissao, and both lines must still come
            ' back.
            Dim aposentados = f.AposentadoriaSegundaLinha(New List(Of AposentadoriaSISCAA) From {
                New AposentadoriaSISCAA With {.Nome = "Caio Aposentado", .PIS = "3", .RegraAposentadoriaSisCAA = 1, .NumeroProcesso = "12", .NumeroRegistro = "5"},
                New AposentadoriaSISCAA With {.Nome = "Davi Aposentado", .PIS = "4", .DataDemissao = #2/1/2024#, .RegraAposentadoriaSisCAA = 1, .NumeroProcesso = "13", .NumeroRegistro = "6"}})
            Assert.Equal(2, aposentados.Count)
            ' The description is 50 characters, over the 40 the summary allows; a line length of
            ' 181 holds only if it is cut to that width.
            Dim concurso = f.ConcursoPrimeiraLinha(New List(Of ConcursoPublicoSISCAA) From {
                New ConcursoPublicoSISCAA With {.Exercicio = 2024, .Numero = "1", .Homologado = "01/09/2023", .Descricao = New String("P"c, 50),
                                                .Vagas = 3, .DataInicial = #9/1/2023#, .Elaborador = "Elio", .Responsavel = "Rita"}})
            Assert.Equal(181, CStr(concurso(0)).Length)
        End Using
    End Sub

End Class
