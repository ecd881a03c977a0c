' Drives payroll screens end to end against a shared database. Each test sets the session's
' company and competence with Contexto, seeds rows with SQL inserts, and creates and shows a form.
' It then fills named controls and presses named buttons, and checks three things: the messages a
' click returns, rows read back by query, and text in report or layout files under Ambiente.Dados.
' The "Banco" collection makes the tests share the database and not run in parallel with other
' tests in that collection, so data is kept apart by company code and competence; company 96, for
' example, is reused in different years. Context is always set before a form is constructed, and
' changing it means opening a new form. The file searches at the end of some tests look for a
' single match across the whole data folder, so a test that writes another such file must remove
' it.
Imports System.Data.SqlClient
Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Launcher screens from FrmRelFaltasAfast to RelatorioCNHForm, each opened with its launcher
''' context and driven through its own buttons; what they save is read back from the database and
''' what they print from the report stand-in's files.
''' </summary>
<Collection("Banco")>
Public Class TelasB1Tests

    ''' <summary>
    ''' New, then save with a movement number but no description, must be refused with the
    ''' blank-field message. After the description is filled, the same save writes the row for
    ''' company 95, movement 41. Alterar then edits that row in place, and the second query on the
    ''' same key reads the new text.
    ''' </summary>
    <Fact>
    Public Sub MovimentoCadastroIncluiEAltera()
        Contexto(95, 2018, 12)
        Using f As New MovimentoCadastroForm
            f.Show()
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "movimentoTextBox").Text = "41"
            Assert.Contains("Campo Descrição obrigatório em branco!", Clicar(f, "salvarButton"))
            ' Only the description is added here; movement 41 typed before the refused save must
            ' still be on screen for this save to hit the queried key.
            C(Of TextBox)(f, "descricaoTextBox").Text = "Folha Complementar"
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Equal("Folha Complementar", Valor("SELECT DESCRICAO FROM MovimentoCadastro WHERE CODEMP = 95 AND ANO = 2018 AND MES = 12 AND MOVIMENTO = 41"))
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "descricaoTextBox").Text = "Complementar 2"
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Equal("Complementar 2", Valor("SELECT DESCRICAO FROM MovimentoCadastro WHERE CODEMP = 95 AND ANO = 2018 AND MES = 12 AND MOVIMENTO = 41"))
        End Using
    End Sub

    ''' <summary>
    ''' The value is typed with a comma as decimal separator, "1234,50", and must be stored as
    ''' 1234.5, so the screen reads it with a comma-decimal culture. A second New with the same band
    ''' 11 and a different value must be refused as a duplicate rather than saved over the first.
    ''' </summary>
    <Fact>
    Public Sub ProgressaoHorizontalSalvaERecusaFaixaRepetida()
        Contexto(20, 2024, 1)
        Using f As New ProgressaoHorizontalForm
            f.Show()
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "faixaTextBox").Text = "11"
            C(Of TextBox)(f, "valorTextBox").Text = "1234,50"
            C(Of TextBox)(f, "leiDeReferenciaTextBox").Text = "Lei 10/2024"
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Equal(1234.5D, CDec(Valor("SELECT VALOR FROM ProgressaoHorizontal WHERE CODEMP = 20 AND ANO = 2024 AND MES = 1 AND FAIXA = 11")))
            ' No law reference is typed for the second band; the duplicate check has to fire even
            ' though the record differs in value.
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "faixaTextBox").Text = "11"
            C(Of TextBox)(f, "valorTextBox").Text = "10"
            Assert.Contains("Faixa para Progressão Horizontal já cadastrada!", Clicar(f, "salvarButton"))
        End Using
    End Sub

    ''' <summary>
    ''' Employee 3301 needs both a job row (AFPAI07) and a person row (AFPAI09) under company 15 for
    ''' the screen to accept the number typed. Saving without text gives "Digite uma Mensagem !";
    ''' with text, the message lands in AFPAI11.MENHOR keyed by company, competence and chapa 3301.
    ''' </summary>
    <Fact>
    Public Sub HolerithIndividualGravaMensagem()
        Contexto(15, 2022, 5)
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (15, 1, 2022, 5, 3301, 1, 1, 1, '2020-01-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (15, 1, 3301, 1, 'Ana Holerith')")
        Using f As New HolerithIndividualForm
            f.Show()
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "funcionarioTextBox").Text = "3301"
            Assert.Contains("Digite uma Mensagem !", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "mensagemTextBox").Text = "Feliz aniversario"
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Equal("Feliz aniversario", Valor("SELECT MENHOR FROM AFPAI11 WHERE CODEMP = 15 AND ANO = 2022 AND MES = 5 AND CHAPA = 3301"))
        End Using
    End Sub

    ''' <summary>
    ''' This screen has no New button: fields are typed straight after opening and saved. Up to one
    ''' message is tolerated, and String.Join puts any messages into the failure text. A second,
    ''' fresh instance must show the saved values on opening, which proves the data came back from
    ''' storage and not from the disposed form. The leading zero of "089" must survive the round
    ''' trip.
    ''' </summary>
    <Fact>
    Public Sub LeiauteBancarioSalvaEReabre()
        Contexto(24, 2026, 5)
        Using f As New LeiauteBancarioForm
            f.Show()
            C(Of TextBox)(f, "layoutArquivoTextBox").Text = "089"
            C(Of TextBox)(f, "layoutLoteTextBox").Text = "045"
            C(Of TextBox)(f, "codigoTextBox").Text = "123"
            Dim msgs = Clicar(f, "salvarButton")
            ' Any message list with two or more entries fails here, and the joined text shows
            ' which ones appeared.
            Assert.True(msgs.Count <= 1, String.Join("|", msgs))
        End Using
        Using f As New LeiauteBancarioForm
            f.Show()
            Assert.Equal("089", C(Of TextBox)(f, "layoutArquivoTextBox").Text)
            Assert.Equal("123", C(Of TextBox)(f, "codigoTextBox").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Three stages of the release key check. An empty key is refused first. A 3-character key is
    ''' refused for length, since exactly 8 are required. An 8-character key that is not valid must
    ''' never produce a message starting with "Sistema liberado"; either the invalid-key error or
    ''' the login error is accepted, since either may be what the check reaches first.
    ''' </summary>
    <Fact>
    Public Sub LiberacaoSistemaRecusaChaveErrada()
        Contexto(17, 2019, 3)
        Using f As New LiberacaoSistemaForm
            f.Show()
            Assert.Contains("Informe a nova senha!", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "loginTextBox").Text = "123"
            Assert.Contains("A nova senha deve conter 8 caracteres!", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "loginTextBox").Text = "ZZZZ9999"
            Dim msgs = Clicar(f, "salvarButton")
            Assert.DoesNotContain(msgs, Function(m) m.StartsWith("Sistema liberado"))
            Assert.Contains(msgs, Function(m) m = "Erro ao liberar sistema. Nova senha inválida!" OrElse m = "Erro no login!")
        End Using
    End Sub

    ''' <summary>
    ''' Only checks that VerificaAbertura reports True once the form is shown for company 1.
    ''' </summary>
    <Fact>
    Public Sub NoticiasAbre()
        Contexto(1, 2024, 1)
        Using f As New NoticiasForm
            f.Show()
            Assert.True(f.VerificaAbertura())
        End Using
    End Sub

    ''' <summary>
    ''' The seed gives company 20 firm rows for months 8 and 9. Section 3 exists in both months,
    ''' with FICHA_FIXO 77 at origin and 0 at destination. Item 10 has subelements 1 and 2 in both
    ''' months, and at the destination both are described as 'Antigo'. Confirming is refused first
    ''' with no maintenance type chosen, then for origin month 7, which has no firm row. With origin
    ''' month 8 and both section and item checked, the destination rows must be overwritten.
    ''' </summary>
    <Fact>
    Public Sub ManutencaoContabilCopiaSecoes()
        Contexto(20, 2021, 9)
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (20, 1, 2021, 8, 'PREF')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (20, 1, 2021, 9, 'PREF')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO, FICHA_FIXO) VALUES (20, 1, 2021, 8, 3, 'Saude', 77)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO, FICHA_FIXO) VALUES (20, 1, 2021, 9, 3, 'Saude', 0)",
                 "INSERT INTO ItemSubelemento (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto) VALUES (20, 1, 2021, 8, 10, 1, 'Vencimentos', 'F')",
                 "INSERT INTO ItemSubelemento (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto) VALUES (20, 1, 2021, 8, 10, 2, 'Obrigacoes', 'V')",
                 "INSERT INTO ItemSubelemento (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto) VALUES (20, 1, 2021, 9, 10, 1, 'Antigo', 'F')",
                 "INSERT INTO ItemSubelemento (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto) VALUES (20, 1, 2021, 9, 10, 2, 'Antigo', 'V')")
        Using f As New ManutencaoContabilForm
            f.Show()
            Assert.Contains("Favor selecionar o tipo de manutenção desejada!", Clicar(f, "confirmaButton"))
            C(Of CheckBox)(f, "secaoCheckBox").Checked = True
            C(Of TextBox)(f, "anoOrigemTextBox").Text = "2021"
            C(Of TextBox)(f, "mesOrigemTextBox").Text = "7"
            C(Of TextBox)(f, "anoDestinoTextBox").Text = "2021"
            C(Of TextBox)(f, "mesDestinoTextBox").Text = "9"
            ' Month 7 is refused because no AFPAI02 row exists for it, even though year and
            ' destination are valid.
            Assert.Contains("Competência de origem não encontrada!", Clicar(f, "confirmaButton"))
            C(Of TextBox)(f, "mesOrigemTextBox").Text = "8"
            C(Of CheckBox)(f, "itemCheckBox").Checked = True
            Assert.Contains("Manutenção efetuada com sucesso!", Clicar(f, "confirmaButton"))
            ' FICHA_FIXO moving from 0 to 77 shows the destination section was updated from the
            ' origin, not left as it was.
            Assert.Equal(77, CInt(Valor("SELECT FICHA_FIXO FROM AFPAI35 WHERE CODEMP = 20 AND ANO = 2021 AND MES = 9 AND SECAO = 3")))
            ' Each subelement of the item takes its own row of the origin.
            Assert.Equal({"1 Vencimentos F", "2 Obrigacoes V"},
                         (New ItemSubElementoBusiness).ListSubElemento(10).Select(Function(s) $"{s.SubElemento} {s.Descricao} {s.TipMovto}").OrderBy(Function(s) s))
        End Using
    End Sub

    ''' <summary>
    ''' Employee 501 of company 45 carries licence number, expiry and category in AFPAI09, and the
    ''' firm row supplies the heading data. Printing with a reference date typed must raise no
    ''' message. The report text file is read only after the form's Using block has ended, and it
    ''' must contain the employee's name.
    ''' </summary>
    <Fact>
    Public Sub RelatorioCNHImprimeFuncionarios()
        Contexto(45, 2023, 3)
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (45, 1, 2023, 3, 'PREF CNH')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (45, 1, 2023, 3, 501, 1, 1, 1, '2020-01-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CNHNumero, CNHValidade, CNHCategoria) VALUES (45, 1, 501, 1, 'Joao Motorista', '9988', '2023-01-10', 'D')")
        Using f As New RelatorioCNHForm
            f.Show()
            C(Of TextBox)(f, "dataTextBox").Text = "31/01/2023"
            Dim msgs = Clicar(f, "imprimirButton")
            Assert.Empty(msgs)
        End Using
        Assert.Contains("Joao Motorista", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_CNH.txt")))
    End Sub

    ''' <summary>
    ''' Two responsible persons are seeded. Code 8 has an empty e-mail, and saving with it must be
    ''' refused; the expected text is matched as is, including its double space. Code 7 has a valid
    ''' e-mail. Saving with code 7, a municipality and all four combo boxes chosen must write the
    ''' RAIS row for company 22, firm 1, with ANOBASE equal to the session year 2019.
    ''' </summary>
    <Fact>
    Public Sub RaisSalvaDadosDoAno()
        Contexto(22, 2019, 3)
        ' The responsible's table is created by its own register screen.
        Call New ResponsavelInformacoesEletronicaBusiness().CreateTableResponsavelInformacoesEletronica()
        Executar("INSERT INTO ResponsavelInformacoesEletronica (CODIGO, NomeResponsavel, CPF, Email) VALUES (7, 'Carla Resp', '12345678909', 'carla@pref.sp.gov.br')",
                 "INSERT INTO ResponsavelInformacoesEletronica (CODIGO, NomeResponsavel, CPF, Email) VALUES (8, 'Sem Email', '12345678909', '')")
        Using f As New RaisForm
            f.Show()
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "codigoResponsavelTextBox").Text = "8"
            Assert.Contains("E-mail do responsável inválido, favor arrumar  a tela cadastro do funcionario!", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "codigoResponsavelTextBox").Text = "7"
            C(Of TextBox)(f, "codigoMunicipioTextBox").Text = "3509502"
            ' Each combo is set by index rather than by text, so the test depends only on the
            ' order of the items loaded into it.
            C(Of System.Windows.Forms.ComboBox)(f, "naturezaJuridicaComboBox").SelectedIndex = 0
            C(Of System.Windows.Forms.ComboBox)(f, "porteEstabelecimentoComboBox").SelectedIndex = 0
            C(Of System.Windows.Forms.ComboBox)(f, "optaSimplesComboBox").SelectedIndex = 1
            C(Of System.Windows.Forms.ComboBox)(f, "participaPATComboBox").SelectedIndex = 1
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Equal("3509502", CStr(Valor("SELECT CODMUN FROM RAIS WHERE CODEMP = 22 AND CODFIRMA = 1 AND ANOBASE = 2019")))
            Assert.Equal(7, CInt(Valor("SELECT RESPONSA FROM RAIS WHERE CODEMP = 22 AND CODFIRMA = 1 AND ANOBASE = 2019")))
        End Using
    End Sub

    ''' <summary>
    ''' The test builds a backup of the auxiliary database that contains an extra marker table, then
    ''' drops the table from the live database. Opening ManutencaoForm is expected to restore that
    ''' backup. Afterwards a COUNT(*) on MarcaRestauro only succeeds if the table exists again, and
    ''' it must be 0 because the table was backed up empty.
    ''' </summary>
    <Fact>
    Public Sub ManutencaoRestauraFolhaAuxiliar()
        Contexto(16, 2018, 7)
        ' The backup the maintenance restores: the current FolhaAuxiliar plus a marker table, at
        ' the folder the host's Folha.ini names (a file of the folder the program runs in here).
        Dim pasta = Path.Combine(Ambiente.Dados, "servidor")
        Directory.CreateDirectory(Path.Combine(pasta, "FolhaAuxiliar"))
        ' The ini written here has section CaminhoBancoDados with key 1 set to the test folder,
        ' which is where the restore looks for FolhaAuxiliar\FolhaAuxiliar.bak.
        File.WriteAllText("C:\SyveLio\Folha.ini", "[CaminhoBancoDados]" & vbCrLf & "1=" & pasta & vbCrLf)
        Dim bak = Path.Combine(pasta, "FolhaAuxiliar", "FolhaAuxiliar.bak")
        Using master As New SqlConnection("Server=" & Business.Shared.Servidor & ";Database=Master;User Id=" & Business.Shared.UsuarioBanco & ";Password=" & Business.Shared.SenhaBanco & ";")
            master.Open()
            ' The marker table is created through the auxiliary database's own connection, opened
            ' and closed around the command, before the backup is taken.
            Using cmd As New SqlCommand("CREATE TABLE MarcaRestauro (Codigo INT)", (New Connection).bancoAuxiliar)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            End Using
            ' The backup runs over the connection to master, not to the auxiliary database, with
            ' the file path passed as a parameter.
            Using cmd As New SqlCommand("BACKUP DATABASE FolhaAuxiliar TO DISK = @caminho", master)
                cmd.Parameters.AddWithValue("@caminho", bak)
                cmd.ExecuteNonQuery()
            End Using
            ' Dropping the marker after the backup is what makes its reappearance prove a restore
            ' happened.
            Using cmd As New SqlCommand("DROP TABLE MarcaRestauro", (New Connection).bancoAuxiliar)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            End Using
        End Using
        Try
            ' Reads the ini back through the same reader the program uses, so a wrong section or
            ' key fails here rather than as a missing restore.
            Assert.Equal(pasta, (New Utils).LeArquivoINI("C:\SyveLio\Folha.ini", "CaminhoBancoDados", "1", ""))
            Dim msgs = Dialogos.Capturar(Sub()
                                             Dim f As New ManutencaoForm
                                             f.Show()
                                             ' DoEvents processes pending window messages, so work
                                             ' started by showing the form runs while the dialogs
                                             ' are being captured.
                                             Application.DoEvents()
                                         End Sub)
            Assert.Empty(msgs)
        Finally
            ' The ini is deleted in Finally, so a failed assertion does not leave it for later
            ' tests or runs.
            File.Delete("C:\SyveLio\Folha.ini")
        End Try
        Using aux = (New Connection).bancoAuxiliar
            aux.Open()
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM MarcaRestauro", aux)
                Assert.Equal(0, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Company 96 gets a company row, employee 601 with a job description, and an absence of reason
    ''' code 40 in AFPAI99. The exercise combo must show the session year, and printing must raise
    ''' no message. The report file is read after the form is disposed and must name the absent
    ''' employee.
    ''' </summary>
    <Fact>
    Public Sub RelFaltasAfastImprimeAfastamentos()
        Contexto(96, 2022, 5)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (96, 2022, 5)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID) VALUES (96, 1, 2022, 5, 601, 1, 1, 1, 'Gari', '2015-01-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (96, 1, 601, 1, 'Paulo Afastado')",
                 "INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, INICIO, RETORNO, CODMOT, MOTIVO) VALUES (96, 1, 601, '2022-05-02', '2022-05-12', 40, 'Doenca')")
        ' The month list holds the competences the firm has in the year, January to May here.
        Executar(Enumerable.Range(1, 5).Select(Function(m) "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (96, 1, 2022, " & m & ", 'PREF FALTAS')").ToArray())
        Using f As New FrmRelFaltasAfast
            f.Show()
            Assert.Equal("2022", C(Of System.Windows.Forms.ComboBox)(f, "exercicioComboBox").Text)
            Dim msgs = Clicar(f, "imprimirButton")
            Assert.Empty(msgs)
        End Using
        Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_FaltasAfast.txt"))
        Assert.Contains("Paulo Afastado", relatorio)
    End Sub

    ''' <summary>
    ''' Employee 701 has two entries in month 6: 1000 to 900 and 1200 to 1100. A third entry falls
    ''' in month 5. The five filler rows use chapa 0 and an empty name. A default query for month 6
    ''' must return one grid row with status "VALOR ALTERADO". After the month is cleared and the
    ''' employee is typed, that row's details hold 2 entries: the two month-6 entries, not the
    ''' month-5 one. The printed log must name the employee.
    ''' </summary>
    <Fact>
    Public Sub LogConsultaCalculos()
        Contexto(96, 2025, 6)
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (96, 1, 2025, 6, 'PREF LOG')",
                 "INSERT INTO TbLog (CODEMP, CODFIRMA, Movimento, ANO, MES, DATA, Hora, CHAPA, DIGITO, NOME, TipoCalculo, CODVENDES, ItemDescricao, VALVENDES, Valor, USUARIO, NomeMaquina) VALUES (96, 1, 99, 2025, 6, '2025-06-20', '10:00:00', 701, 1, 'Lia Log', 'Mensal', 1, 'Salario', 1000, 900, 'BW', 'PC1')",
                 "INSERT INTO TbLog (CODEMP, CODFIRMA, Movimento, ANO, MES, DATA, Hora, CHAPA, DIGITO, NOME, TipoCalculo, CODVENDES, ItemDescricao, VALVENDES, Valor, USUARIO, NomeMaquina) VALUES (96, 1, 99, 2025, 6, '2025-06-21', '11:00:00', 701, 1, 'Lia Log', 'Mensal', 1, 'Salario', 1200, 1100, 'BW', 'PC1')",
                 "INSERT INTO TbLog (CODEMP, CODFIRMA, Movimento, ANO, MES, DATA, Hora, CHAPA, DIGITO, NOME, TipoCalculo, CODVENDES, ItemDescricao, VALVENDES, Valor, USUARIO, NomeMaquina) VALUES (96, 1, 99, 2025, 5, '2025-05-20', '10:00:00', 701, 1, 'Lia Log', 'Mensal', 1, 'Salario', 1200, 1100, 'BW', 'PC1')")
        ' Earlier months of the year have their own logs, so the month list runs January to June.
        Executar(Enumerable.Range(1, 5).Select(Function(m) "INSERT INTO TbLog (CODEMP, CODFIRMA, Movimento, ANO, MES, CHAPA, NOME) VALUES (96, 1, 99, 2025, " & m & ", 0, '')").ToArray())
        Using f As New LogForm
            f.Show()
            Assert.Empty(Clicar(f, "consultarButton"))
            Dim dados = CType(C(Of DevExpress.XtraGrid.GridControl)(f, "logGridControl").DataSource, IList)
            Assert.Equal(1, dados.Count)
            ' Status is read through late binding on the grid's data item, so the test does not
            ' depend on the item's declared type.
            Assert.Equal("VALOR ALTERADO", CStr(CObj(dados(0)).Status))
            Dim msgs = Clicar(f, "imprimirButton")
            Assert.Empty(msgs)
            ' With no month chosen, the employee's details keep to the session's month as his row does.
            ' (A bound list empties on the second clearing, as when Delete is pressed twice.)
            f.mesComboBox.SelectedIndex = -1
            f.mesComboBox.SelectedIndex = -1
            ' The employee is filtered by typed number once the month combo is empty.
            C(Of TextBox)(f, "funcionarioTextBox").Text = "701"
            Assert.Empty(Clicar(f, "consultarButton"))
            dados = CType(C(Of DevExpress.XtraGrid.GridControl)(f, "logGridControl").DataSource, IList)
            Assert.Equal(2, CType(CObj(dados(0)).DetalheView, IList).Count)
        End Using
        Assert.Contains("Lia Log", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_Log.txt")))
    End Sub

    ''' <summary>
    ''' Company 100, month 12, has movements 99 and 41 and one variable entry of 150 under 99 for
    ''' chapa 901. The screen must preselect 41 as the target, copy the entry, and report success.
    ''' Run again, it must warn that entries already exist, and afterwards exactly one copied row of
    ''' 150 exists under 41. In month 11 only movement 99 exists, so no success may be reported and
    ''' AFTAI10 must still hold just the single row under 99.
    ''' </summary>
    <Fact>
    Public Sub ManutencaoLancamentosVariaveisCopiaParaOutroMovimento()
        Contexto(100, 2021, 12)
        Executar("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO) VALUES (100, 1, 2021, 12, 99, 'Mensal')",
                 "INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO) VALUES (100, 1, 2021, 12, 41, 'Complementar')",
                 "INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO) VALUES (100, 1, 2021, 12, 901, 1, 5, 0, 150, 99)")
        Using f As New ManutencaoLancamentosVariaveisForm
            f.Show()
            Assert.Equal("41", CStr(C(Of System.Windows.Forms.ComboBox)(f, "movimentoComboBox").SelectedValue))
            Assert.Contains("A manutenção dos lançamentos variáveis foi concluída com sucesso.", Clicar(f, "manutencaoButton"))
            ' A second run asks before replacing what the first one made.
            Dim msgs = Clicar(f, "manutencaoButton")
            ' StartsWith is used because the warning continues with a question after this
            ' sentence.
            Assert.Contains(msgs, Function(m) m.StartsWith("Já existem lançamentos gerados para este movimento."))
        End Using
        ' A count of 1 shows the second run did not add a second copy on top of the first.
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM AFTAI10 WHERE CODEMP = 100 AND ANO = 2021 AND MES = 12 AND MOVTO = 41 AND CHAPA = 901 AND VALVENDES = 150")))
        ' A month with no other movement offers none to copy to, and nothing is copied.
        Contexto(100, 2021, 11)
        Executar("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO) VALUES (100, 1, 2021, 11, 99, 'Mensal')",
                 "INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO) VALUES (100, 1, 2021, 11, 901, 1, 5, 0, 150, 99)")
        Using f As New ManutencaoLancamentosVariaveisForm
            f.Show()
            Dim msgs = Clicar(f, "manutencaoButton")
            Assert.DoesNotContain("A manutenção dos lançamentos variáveis foi concluída com sucesso.", msgs)
        End Using
        ' Assert.Equal compares the whole sequence, so an extra row under any movement, including
        ' a copy, fails the test.
        Assert.Equal({99}, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT MOVTO FROM AFTAI10 WHERE CODEMP = 100 AND ANO = 2021 AND MES = 11"))
    End Sub

    ''' <summary>
    ''' The same person, CPF and name, has dismissed registration 801 and active registration 802.
    ''' The open movement 99 uses calculation type 10. The absence recorded under 801 must end up
    ''' under 802: one row for 802 and none left for 801.
    ''' </summary>
    <Fact>
    Public Sub ManutencaoPelvivoPassaRegistrosParaNovaMatricula()
        Contexto(96, 2024, 1)
        ' TipoCalculo is not keyed by company, so type 10 is inserted only when absent, to avoid a
        ' key clash with rows already there.
        If CInt(Valor("SELECT COUNT(*) FROM TipoCalculo WHERE ID = 10")) = 0 Then Executar("INSERT INTO TipoCalculo (ID, DESCRICAO) VALUES (10, 'Folha Mensal')")
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (96, 1, 2024, 1, 'N', 99, 10)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, DTDEMISSAO, ATIVID) VALUES (96, 1, 2024, 1, 801, 1, 1, 1, '2010-03-01', '2024-01-01', 1)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (96, 1, 2024, 1, 802, 2, 1, 1, '2024-01-02', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (96, 1, 801, 1, 'Rui Antigo', '11144477735')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (96, 1, 802, 2, 'Rui Antigo', '11144477735')",
                 "INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, INICIO, RETORNO, CODMOT, MOTIVO) VALUES (96, 1, 801, '2023-05-02', '2023-05-12', 40, 'Doenca')")
        Using f As New ManutencaoPelvivoForm
            f.Show()
            ' The combo text starts with "10 - ", so the screen picked the calculation type of the
            ' open movement.
            Assert.StartsWith("10 - ", C(Of System.Windows.Forms.ComboBox)(f, "tipoCalculoComboBox").Text)
            Assert.Empty(Clicar(f, "manutencaoButton"))
        End Using
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM AFPAI99 WHERE CODEMP = 96 AND CHAPA = 802")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM AFPAI99 WHERE CODEMP = 96 AND CHAPA = 801")))
    End Sub

    ''' <summary>
    ''' Company 41 has an open movement, a function with PROVIMENTO 2, and employee 1201. Events 1
    ''' and 501 are marked for margin, with 3000 and 500 in AFPAI12. Generating is refused while
    ''' ENCERRADO is 'N'. After the update to 'S' it must succeed with a single grid row for the
    ''' employee.
    ''' </summary>
    <Fact>
    Public Sub IntegracaoSIAMCGeraDadosCadastrais()
        Contexto(41, 2025, 4)
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (41, 1, 2025, 4, 'N', 99, 10)",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (41, 1, '2')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (41, 1, 2025, 4, 3, 'Motorista', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (41, 1, 2025, 4, 1201, 1, 1, 3, '2019-08-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (41, 1, 1201, 1, 'Vera Consignada', '52998224725', '1985-02-03')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, MargemCons) VALUES (41, 1, 2025, 4, 1, 1), (41, 1, 2025, 4, 501, 1)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (41, 1, 2025, 4, 99, 1201, 1, 1, 0, 3000), (41, 1, 2025, 4, 99, 1201, 1, 501, 0, 500)")
        Using f As New IntegracaoSIAMCForm
            f.Show()
            ' The button is clicked through PerformClick inside Capturar, which collects the
            ' messages the click raises.
            Assert.Contains("Não é possivel Gerar Dados com a competência ainda aberta!", Dialogos.Capturar(Sub() f.GerarDadosCadastraisButton.PerformClick()))
            Executar("UPDATE Movimento SET ENCERRADO = 'S' WHERE CODEMP = 41 AND ANO = 2025 AND MES = 4")
            Assert.Empty(Dialogos.Capturar(Sub() f.GerarDadosCadastraisButton.PerformClick()))
            Dim linhas = CType(f.integracaoGridControl.DataSource, IList)
            Assert.Equal(1, linhas.Count)
            Assert.Equal("Vera Consignada", CStr(CObj(linhas(0)).Nome))
            ' The record for the file holds the name in its 35-character field.
            Assert.Equal(35, CStr(CObj(X(f, "integracaoIList"))(0).Nome).Length)
            ' Its detail line (no convênio typed yet) carries the margin of 3.000,00 less 500,00 with its cents.
            Assert.Equal("2000000001201Vera Consignada" & Space(20) & "000000000250000" & "52998224725" & Space(70), CStr(f.IntegracaoLayout_I(X(f, "integracaoIList"))(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Employee 165 of company 11 is flagged for complementary pension (TipoPrev 1,
    ''' PrevidenciaComplementar 1), so Pessoas must return exactly one person. Generating without a
    ''' contribution percentage is refused. With "7,5", both combos chosen and a destination folder,
    ''' it must return only the success message. The layout file is found by searching the whole
    ''' data folder and must contain the CPF.
    ''' </summary>
    <Fact>
    Public Sub PrevidenciaComplementarGeraLeiaute()
        Contexto(11, 2026, 6)
        ' The roster takes the employees in complementary pension.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, TipoPrev, PrevidenciaComplementar) VALUES (11, 1, 2026, 6, 165, 1, 1, 1, '2018-04-01', 0, 1, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, RG) VALUES (11, 1, 165, 1, 'Otto Previdente', '39053344705', '1979-09-09', '12.345.678-9')")
        Assert.Single(New PrevidenciaComplementarBusiness().Pessoas())
        ' The dependents' listing takes those registered in the period it is given.
        Executar("INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, CPF, DTNASC, SEXO, TipoDependente, DepDefFis) VALUES (11, 1, 2026, 6, 165, 1, 1, 'Ana Previdente', '11144477735', '2012-03-04', 'F', '3', 'N')")
        ' Another company's employee of the same number has a dependent of the same code; hers stays out.
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (12, 1, 165, 1, 'Outro Previdente', '11144477735')",
                 "INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, CPF, DTNASC, SEXO, TipoDependente, DepDefFis) VALUES (12, 1, 2026, 6, 165, 1, 1, 'Bia Outra', '52998224725', '2013-03-04', 'F', '3', 'N')")
        ' Single throws if the other company's dependent with the same chapa and code were also
        ' returned, so the listing must filter by company.
        Assert.Equal("Ana Previdente", New PrevidenciaComplementarBusiness().PessoasDependente("2026-06-01", "2026-06-28").Single().NOME)
        Dim destino = Path.Combine(Ambiente.Dados, "prevcomp")
        Directory.CreateDirectory(destino)
        Using f As New PrevidenciaComplementarForm
            f.Show()
            Assert.Contains("Favor preencher um valor para o Percentual de Contribuição!", Clicar(f, "gerarButton"))
            C(Of TextBox)(f, "percentualContribuicaoTextBox").Text = "7,5"
            f.adesaoAutomaticaComboBox.SelectedIndex = 0
            f.migracaoComboBox.SelectedIndex = 1
            f.destinoTextBox.Text = destino
            ' Comparing to a one-item array fails on any extra message besides success.
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Clicar(f, "gerarButton").ToArray())
        End Using
        ' Single requires exactly one Leiautes file anywhere under the data folder.
        Dim arquivo = Directory.GetFiles(Ambiente.Dados, "*Leiautes-*", SearchOption.AllDirectories).Single()
        Assert.Contains("39053344705", File.ReadAllText(arquivo))
    End Sub

    ''' <summary>
    ''' The fourth argument puts the session on firm 2, which has the agency address, e-mail and the
    ''' AUDESP entity type 1. Only the agency checkbox is left checked. An empty destination is
    ''' refused; with a folder, generation succeeds. The file name carries the competence's month
    ''' and year as MMYYYY twice, joined by "a", and the file must contain the institute's name.
    ''' </summary>
    <Fact>
    Public Sub RPPSGeraLeiauteDoOrgao()
        Contexto(16, 2026, 8, 2)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP, CNPJ) VALUES (16, 2026, 8, 'INSTITUTO PREV', '11222333000181')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CEP, ENDER, Numero, BAIRRO, Complemento, CodigoCidadeIBGE, DDD, DDDFONE, EMail) VALUES (16, 2, 2026, 8, 'INSTITUTO PREV', '13000000', 'Rua B', '5', 'Centro', 'Sala 1', '3509502', '19', '32320000', 'prev@inst.sp.gov.br')",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (16, 2, '1')")
        Dim destino = Path.Combine(Ambiente.Dados, "rpps")
        Directory.CreateDirectory(destino)
        Using f As New RPPSForm
            f.Show()
            For Each caixa In C(Of GroupBox)(f, "GroupBox1").Controls.OfType(Of CheckBox)()
                ' In this assignment the right-hand "=" is a comparison, so each box is checked
                ' only when its name matches and all others are cleared.
                caixa.Checked = caixa.Name = "orgaoCheckBox"
            Next
            C(Of TextBox)(f, "destinoTextBox").Text = ""
            Assert.Contains("Favor selecionar um Destino para o Arquivo!", Clicar(f, "gerarButton"))
            C(Of TextBox)(f, "destinoTextBox").Text = destino
            Assert.Contains("Arquivos Gerados com Sucesso!", Clicar(f, "gerarButton"))
        End Using
        Dim arquivo = Directory.GetFiles(Ambiente.Dados, "*082026a082026.txt", SearchOption.AllDirectories).Single()
        Assert.Contains("INSTITUTO PREV", File.ReadAllText(arquivo))
    End Sub

    ''' <summary>An agency without e-mail cannot make its line: the export says so instead of reporting success without it.</summary>
    <Fact>
    Public Sub RPPSOrgaoSemEmailNaoRelataSucesso()
        ' Same setup as the agency export, but AFPAI02 has no EMail value for company 630, firm 2.
        ' With only the agency box checked and a valid destination, the click must return the
        ' generation error message.
        Contexto(630, 2026, 9, 2)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP, CNPJ) VALUES (630, 2026, 9, 'INSTITUTO SEM EMAIL', '11222333000181')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CEP, ENDER, Numero, BAIRRO, Complemento, CodigoCidadeIBGE, DDD, DDDFONE) VALUES (630, 2, 2026, 9, 'INSTITUTO SEM EMAIL', '13000000', 'Rua B', '5', 'Centro', 'Sala 1', '3509502', '19', '32320000')",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (630, 2, '1')")
        Dim destino = Path.Combine(Ambiente.Dados, "rpps630")
        Directory.CreateDirectory(destino)
        Using f As New RPPSForm
            f.Show()
            For Each caixa In C(Of GroupBox)(f, "GroupBox1").Controls.OfType(Of CheckBox)()
                caixa.Checked = caixa.Name = "orgaoCheckBox"
            Next
            C(Of TextBox)(f, "destinoTextBox").Text = destino
            Assert.Contains("Erro na Geração dos Arquivos!", Clicar(f, "gerarButton"))
        End Using
    End Sub

    <Fact>
    Public Sub PrevidenciaComplementarGravaPessoaSemRG()
        ' Employee 166 of company 620 is in complementary pension but has no RG. Generation must
        ' still succeed with only the success message, and the file must contain the CPF.
        Contexto(620, 2026, 7)
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, TipoPrev, PrevidenciaComplementar) VALUES (620, 1, 2026, 7, 166, 1, 1, 1, '2018-04-01', 0, 1, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (620, 1, 166, 1, 'Ana Sem Rg', '52998224725', '1981-02-03')")
        Dim destino = Path.Combine(Ambiente.Dados, "prevcomp620")
        Directory.CreateDirectory(destino)
        Using f As New PrevidenciaComplementarForm
            f.Show()
            C(Of TextBox)(f, "percentualContribuicaoTextBox").Text = "7,5"
            f.adesaoAutomaticaComboBox.SelectedIndex = 0
            f.migracaoComboBox.SelectedIndex = 1
            f.destinoTextBox.Text = destino
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Clicar(f, "gerarButton").ToArray())
        End Using
        ' The file is removed, since another test looks for the only Leiautes file under Dados.
        Dim arquivo = Directory.GetFiles(destino, "*Leiautes-*").Single()
        Dim texto = File.ReadAllText(arquivo)
        ' The file is read before it is deleted, so it is removed even when the assertion below
        ' fails.
        File.Delete(arquivo)
        Assert.Contains("52998224725", texto)
    End Sub

    <Fact>
    Public Sub RPPSListaPessoaSemCPFComoInvalida()
        ' Employee 7 of company 621 has TipoPrev 2 and no CPF. With only the people box checked,
        ' generation must report one invalid record, with the text matched as is including its
        ' double space. DialogResult.No is passed to Capturar for the question that ends the
        ' message.
        Contexto(621, 2026, 8)
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, TipoPrev) VALUES (621, 1, 2026, 8, 7, 1, 1, 1, '2018-04-01', 0, 2)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, SEXO, ESTCIVIL, DTNASC) VALUES (621, 1, 7, 1, 'Rui Sem Cpf', 'M', 'S', '1975-03-02')")
        Dim destino = Path.Combine(Ambiente.Dados, "rpps621")
        Directory.CreateDirectory(destino)
        Using f As New RPPSForm
            f.Show()
            For Each caixa In C(Of GroupBox)(f, "GroupBox1").Controls.OfType(Of CheckBox)()
                caixa.Checked = caixa.Name = "pessoasCheckBox"
            Next
            C(Of TextBox)(f, "destinoTextBox").Text = destino
            Assert.Contains("Foram encontrados 1 registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                            Dialogos.Capturar(Sub() X(f, "gerarButton").PerformClick(), DialogResult.No))
        End Using
    End Sub

End Class
