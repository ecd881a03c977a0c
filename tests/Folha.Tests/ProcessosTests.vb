Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The process, integration and report screens, opened as the launcher (or their calling screen)
''' opens them, driven through their buttons; what they saved, sent or printed is read back.
''' </summary>
<Collection("Banco")>
Public Class ProcessosTests
    ''' <summary>
    ''' Runs a scalar query through Dapper on a new Connection's banco. Single throws unless exactly
    ''' one row comes back, so this suits COUNT and single-value lookups.
    ''' </summary>
    Private Shared Function Conta(sql As String, Optional parametros As Object = Nothing) As Integer
        Return Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, sql, parametros).Single()
    End Function

    Private Shared Sub CriaFuncionario(chapa As Integer, nome As String, Optional cpf As String = "", Optional ano As Integer = 0, Optional mes As Integer = 0)
        ' The anonymous object supplies the @e to @cpf parameters. ano and mes of 0 mean the
        ' session period.
        Dim p = New With {.e = [Shared].Empresa, .f = [Shared].Firma, .a = If(ano = 0, [Shared].Ano, ano), .m = If(mes = 0, [Shared].Mes, mes), .c = chapa, .n = nome, .cpf = cpf}
        ' AFPAI09 gets one row per chapa, while AFPAI07 gets one per call. Calling again for
        ' another period, as the compare and period tests do, adds only the period row.
        If Conta("SELECT COUNT(*) FROM AFPAI09 WHERE CODEMP = @e AND CODFIRMA = @f AND CHAPA = @c", p) = 0 Then
            Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (@e, @f, @c, 1, @n, @cpf, '1980-05-01')", p)
        End If
        ' Every employee is admitted on 2015-01-10, active, with function 12 'PROFESSOR' and
        ' salary 2500.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, CGFUNCAO, FUNCDESCR, ATIVID, SALARIO) VALUES (@e, @f, @a, @m, @c, 1, '2015-01-10', 12, 'PROFESSOR', 0, 2500)", p)
    End Sub

    Private Shared Sub CriaValor(chapa As Integer, item As Integer, valor As Decimal, ano As Integer, mes As Integer)
        ' An item value row in AFPAI12 under movement 99, for the given period rather than the
        ' session one.
        Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO) VALUES (@e, @f, @a, @m, @c, 1, @i, '0', @v, 99)",
                New With {.e = [Shared].Empresa, .f = [Shared].Firma, .a = ano, .m = mes, .c = chapa, .i = item, .v = valor})
    End Sub

    <Fact>
    Public Sub InformacaoEmpregadorGravaERecusaSemClassificacao()
        Contexto(152, 2024, 9)
        ' The table is emptied, so VerificaRegistro starts from 0.
        Executa("DELETE FROM InformacaoEmpregador")
        Using f As New InformacaoEmpregadorForm
            f.Show()
            f.alterarButton.PerformClick()
            ' Saving without a classification is refused, and the count stays 0.
            Assert.Contains("Campo Classificação Tributária obrigatorio em branco!", Clicar(f.salvarButton))
            Assert.Equal(0, (New InformacaoEmpregadorBusiness).VerificaRegistro)
            f.classificacaoTextBox.Text = "85"
            f.naturezaTextBox.Text = "1244"
            f.municipioTextBox.Text = "3550308"
            f.razaoSocialTextBox.Text = "Prefeitura Municipal"
            f.desoneracaoComboBox.SelectedIndex = 0
            ' Ambiente index 1 is stored as "2", and the checked RPPS box as "S", as the asserts
            ' below show.
            f.ambienteComboBox.SelectedIndex = 1
            f.rppsCheckBox.Checked = True
            Assert.Empty(Clicar(f.salvarButton))
            ' A change keeps the municipality, by which the row is found.
            f.alterarButton.PerformClick()
            f.razaoSocialTextBox.Text = "Prefeitura de Teste"
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Dim registro = (New InformacaoEmpregadorBusiness).GetInformacaoEmpregador
        ' The change updated the existing row, so there is still exactly one.
        Assert.Equal(1, (New InformacaoEmpregadorBusiness).VerificaRegistro)
        Assert.Equal("85", registro.ClassificacaoTributaria)
        Assert.Equal("Prefeitura de Teste", registro.RazaoSocial)
        Assert.Equal("2", registro.Ambiente)
        Assert.Equal("S", registro.RPPS)
    End Sub

    <Fact>
    Public Sub DesoneracaoMudaOIndicativoDoEmpregador()
        Contexto(43, 2021, 4)
        Executa("DELETE FROM InformacaoEmpregador")
        ' The row is seeded through the business class with Desoneracao "0", which the screen
        ' shows as index 0.
        Assert.True((New InformacaoEmpregadorBusiness).Insert(New InformacaoEmpregador With {.ClassificacaoTributaria = "85", .NaturezaJuridica = "1244", .CodigoMunicipio = "3550308", .Desoneracao = "0"}))
        Using f As New DesoneracaoForm
            f.Show()
            Assert.Equal(0, f.desoneracaoComboBox.SelectedIndex)
            f.alterarButton.PerformClick()
            ' -1 leaves no selection, which the save refuses.
            f.desoneracaoComboBox.SelectedIndex = -1
            Assert.Contains("Campo Desoneração obrigatorio em branco!", Clicar(f.salvarButton))
            ' Index 2 is stored as "2".
            f.desoneracaoComboBox.SelectedIndex = 2
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Assert.Equal("2", (New InformacaoEmpregadorBusiness).GetInformacaoEmpregador.Desoneracao)
    End Sub

    <Fact>
    Public Sub FTPRegistraEListaOArquivoPublicado()
        Contexto(44, 2021, 1)
        ' The name varies with the clock, so a file left by an earlier run is unlikely to share
        ' it.
        Dim arquivo = Path.Combine(Ambiente.Dados, "ftp" & Now.Ticks Mod 100000 & ".txt")
        File.WriteAllText(arquivo, "holerith")
        Using f As New FTPForm
            f.Show()
            Assert.True(f.Enviar(arquivo))
            ' The refresh rebinds the grid, whose DataSource list is then searched for the file
            ' just sent.
            f.atualizarButton.PerformClick()
            Dim linhas = CType(f.arquivosDataGridView.DataSource, List(Of FTP))
            Dim publicado = linhas.Single(Function(a) a.Nome = Path.GetFileName(arquivo))
            Dim destino = Directory.CreateDirectory(Path.Combine(Ambiente.Dados, "baixados")).FullName
            ' Baixar copies into destino and returns a message starting "Arquivo copiado". The
            ' copy's content is then compared.
            Assert.StartsWith("Arquivo copiado", f.Baixar(publicado, destino))
            Assert.Equal("holerith", File.ReadAllText(Path.Combine(destino, publicado.Nome)))
            Assert.True(f.Excluir(publicado))
            f.atualizarButton.PerformClick()
            ' After Excluir and a refresh, the name is no longer listed.
            Assert.DoesNotContain(CType(f.arquivosDataGridView.DataSource, List(Of FTP)), Function(a) a.Nome = publicado.Nome)
        End Using
    End Sub

    <Fact>
    Public Sub ComprovanteRendimentoLeADirfEPublicaNaWeb()
        Contexto(87, 2025, 12)
        Dim arquivo = Path.Combine(Ambiente.Dados, "dirf.txt")
        ' A pipe-separated DIRF file with one beneficiary. The asserted amounts agree with values
        ' read as cents: RTPO's two 33000 give 660 and RTIRF's two 1500 give 30.
        File.WriteAllLines(arquivo, {"DIRF|2026|2025|N||", "RESPO|12345678909|MARIA RESPONSAVEL|11|33334444|", "DECPJ|46523015000135|PREFEITURA DE TESTE|2|",
                                    "IDREC|0561|", "BPFDEC|52998224725|JOSE BENEFICIARIO||", "RTRT|300000|300000||||||||||300000|300000|",
                                    "RTPO|33000|33000|||||||||||", "RTIRF|1500|1500|||||||||||", "FIMDirf|"})
        ' The web server table is reduced to one row that points the send at a local MySQL
        ' database, which the test reads back afterwards.
        Executa("DELETE FROM TbWebServidor")
        Executa("INSERT INTO TbWebServidor (NOME, Host, Banco, Porta, [User], Senha) VALUES ('web', '127.0.0.1', 'folhaweb_ipselbetro', '3306', 'root', '<senha>')")
        Using f As New ComprovanteRendimentoForm
            f.Show()
            f.Abrir(arquivo)
            Assert.Equal(1, f.comprovanteDataGridView.RowCount)
            ' Sending reports how many receipts went out: one, for the one grid row.
            Assert.Contains("1 comprovante(s) enviado(s)!", Clicar(f.enviarButton))
        End Using
        Using c As New MySql.Data.MySqlClient.MySqlConnection("SERVER=127.0.0.1;DATABASE=folhaweb_ipselbetro;UID=root;PWD=<senha>;PORT=3306")
            Dim linha = Dapper.SqlMapper.Query(c, "SELECT Q0202, Q0301, Q0302, Q0305, Q0501 FROM InformeRendimentos WHERE IdEmpresa = 87 AND AnoCalendario = 2025 AND Q0201 = '52998224725'").Single()
            Assert.Equal("JOSE BENEFICIARIO", CStr(linha.Q0202))
            Assert.Equal(9000D, CDec(linha.Q0301))
            Assert.Equal(660D, CDec(linha.Q0302))
            Assert.Equal(30D, CDec(linha.Q0305))
            Assert.Equal(3000D, CDec(linha.Q0501))
        End Using
    End Sub

    <Fact>
    Public Sub IntegracaoConsigNetImportaOsDescontosDoRetorno()
        Contexto(73, 2026, 8, 2)
        CriaFuncionario(4401, "Ana Consignada", "11144477735")
        Dim arquivo = Path.Combine(Ambiente.Dados, "consignet.txt")
        ' A fixed-width return line: "01", a 12-digit chapa 4401, the CPF, a 10-digit item 530 and
        ' the value 150.75 in 15 characters, followed by fields the test does not check.
        File.WriteAllLines(arquivo, {"01" & "000000004401" & "11144477735" & "0000000530" & "000000000150.75" & "003" & "012" & "000000000077"})
        Using f As New IntegracaoConsigNetForm
            f.Show()
            f.CarregarRetorno(arquivo)
            Assert.Equal(1, f.integracaoDataGridView.RowCount)
            Assert.Contains("Registros Importados com Sucesso. Verifique a tela de Lançamentos Fixos", Clicar(f.importarButton))
            ' Importing again changes the same rows.
            Assert.True(f.Importar())
        End Using
        Dim negocio As New IntegracaoConsigNetBusiness
        Assert.Equal(1, negocio.CountConsigNet(4401, 530))
        Assert.Equal(1, negocio.VerificaVariaveisCodItem("4401", 530))
        ' The value lands in AFWAI07 under the context's firm 2, period and item 530.
        Assert.Equal(150.75D, Dapper.SqlMapper.Query(Of Decimal)(negocio.banco, "SELECT VALOR FROM AFWAI07 WHERE CODEMP = 73 AND CODFIRMA = 2 AND ANO = 2026 AND MES = 8 AND CHAPA = 4401 AND CODVENDES = 530").Single())
    End Sub

    <Fact>
    Public Sub TesteMostraOsDependentesDoFuncionario()
        Contexto(43, 2021, 4)
        CriaFuncionario(3301, "Pedro Pai")
        Executa("INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, DTNASC, SEXO, PARENTESCO) VALUES (43, 1, 2021, 4, 3301, 1, 1, 'Lia Filha', '2010-02-03', 'F', 'Filha')")
        Using f As New TesteForm
            f.Show()
            Dim linha = f.funcionariosDataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, FuncionarioDepend).CODIGO = 3301)
            ' Setting CurrentCell on the employee's row loads that employee's dependents into the
            ' second grid.
            f.funcionariosDataGridView.CurrentCell = linha.Cells(0)
            Assert.Equal("Lia Filha", CType(f.dependentesDataGridView.Rows(0).DataBoundItem, DetalheDepend).Nome)
            f.todosCheckBox.Checked = True
            Assert.Contains(f.dependentesDataGridView.Rows.Cast(Of DataGridViewRow), Function(r) CType(r.DataBoundItem, DetalheDepend).CHAPA = 3301)
        End Using
    End Sub

    <Fact>
    Public Sub ManutencaoGeralCopiaOItemQueFaltaNaCompetencia()
        Contexto(16, 2022, 3)
        ' Item 777 exists only in February 2022, as LANC 'V' and Geral 'F', so March's comparison
        ' lists it as missing.
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET, DESRES, LANC, Geral) VALUES (16, 1, 2022, 2, 777, 'ITEM DE TESTE', 'TESTE', 'V', 'F')")
        Using f As New ManutencaoGeralForm
            f.Show()
            ' The compared month defaults to the one before the context's: 3 gives 2.
            Assert.Equal("2", f.mesDeTextBox.Text)
            Assert.Contains(f.ListaDiferencas, Function(d) d.Tabela = "Faltando" And d.Item = 777)
            ' Correcting copies the item into March, so it drops out of the differences.
            Assert.Contains("Diferenças corrigidas!", Clicar(f.corrigirButton))
            Assert.DoesNotContain(f.ListaDiferencas, Function(d) d.Item = 777)
            f.itemTextBox.Text = "777"
            ' The item becomes LANC 'F' and Geral 'V' in March, as the final count checks.
            Assert.Contains("Item 777 alterado para lançamento fixo e geral!", Clicar(f.item99Button))
            f.mesDeTextBox.Text = ""
            Assert.Contains("Campo competência obrigatorio em branco!", Clicar(f.consultarButton))
        End Using
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = 16 AND CODFIRMA = 1 AND ANO = 2022 AND MES = 3 AND CODVENDES = 777 AND LANC = 'F' AND Geral = 'V'"))
    End Sub

    <Fact>
    Public Sub HolerithSenhaWebLiberaOFuncionarioEscolhido()
        Contexto(15, 2022, 5)
        ' CriaFuncionario stores the CPF that the web password row below repeats.
        CriaFuncionario(6501, "Rita Web", "39053344705")
        Executa("INSERT INTO TBwebsenha (CODEMP, CODFIRMA, CHAPA, DIGITO, CPF, Senha) VALUES (15, 1, 6501, 1, '39053344705', 'abc123')")
        Using f As New HolerithSenhaWebForm
            f.Show()
            f.filtroTextBox.Text = "6501"
            f.filtrarButton.PerformClick()
            Assert.Equal(1, f.senhaDataGridView.RowCount)
            ' Selecting the filtered row sets codigo to its chapa.
            f.selecionarButton.PerformClick()
            Assert.Equal("6501", f.codigo)
        End Using
        Assert.Equal(1, (New HolerithBusiness).VerificaAFPAI091("6501"))
        Assert.NotNull((New HolerithBusiness).GetFuncionario(6501))
    End Sub

    <Fact>
    Public Sub ImprimirComparaMostraADiferencaEntreOsMeses()
        Contexto(61, 2026, 8)
        CriaFuncionario(8101, "Bruno Compara")
        ' The same employee is given a July row, so both months have a period, with item 1 worth
        ' 3000 in August and 2800 in July.
        CriaFuncionario(8101, "Bruno Compara", ano:=2026, mes:=7)
        CriaValor(8101, 1, 3000D, 2026, 8)
        CriaValor(8101, 1, 2800D, 2026, 7)
        Using f As New ImprimirComparaForm
            f.TipoCalc = "M"
            f.IdTipoCalculo = "10"
            f.Ano = 2026
            f.Mes = 8
            f.Show()
            f.funcionarioInicialTextBox.Text = "8101"
            f.funcionarioFinalTextBox.Text = "8101"
            Dim item = f.Lista().Single()
            ' The difference is 3000 - 2800 = 200.
            Assert.Equal(200D, item.DiferencaValor)
            ' Printing writes relatorio_ComparaMeses.txt under Ambiente.Dados, which is read after
            ' the form is disposed.
            f.imprimirButton.PerformClick()
        End Using
        Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_ComparaMeses.txt"))
        Assert.Contains("Bruno Compara", relatorio)
    End Sub

    <Fact>
    Public Sub RelacaoItemGravaONovoCodigoERecusaInexistente()
        Contexto(95, 2018, 12)
        ' Item 4101 exists only in firm 2 and 4201 only in firm 1. The relation maps a firm 2 item
        ' to a firm 1 code.
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (95, 2, 2018, 12, 4101, 'ITEM FIRMA DOIS')")
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (95, 1, 2018, 12, 4201, 'ITEM FIRMA UM')")
        Using f As New RelacaoItemForm
            f.Show()
            Dim linha = f.itensFirma2DataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, Item).Codigo = 4101)
            ' Edits the bound Item object directly, as a cell edit in the grid does.
            CType(linha.DataBoundItem, Item).NovoCodigo = 9999
            ' 9999 does not exist in firm 1, so the save is refused with this message.
            Assert.Contains("Novo código 9999 do item 4101 não existe na firma 1!", Clicar(f.salvarButton))
            CType(linha.DataBoundItem, Item).NovoCodigo = 4201
            Assert.Contains("Relação de itens salva!", Clicar(f.salvarButton))
        End Using
        Assert.Equal(1, (New ItemBusiness).VerificaRelacao(New Item With {.Codigo = 4101}))
        ' The stored relation maps 4101 to 4201.
        Assert.Equal(4201, Conta("SELECT NovoCodigo FROM RelacaoItem WHERE Codigo = 4101"))
    End Sub

    <Fact>
    Public Sub RelatorioItemAdicionalListaQuemRecebeOItem()
        Contexto(162, 2026, 8)
        CriaFuncionario(9201, "Carla Quinquenio")
        ' Item 35 is worth 250 in the current period, so the employee is listed for it.
        CriaValor(9201, 35, 250D, 2026, 8)
        Using f As New RelatorioItemAdicionalTempoServicoForm
            f.Show()
            ' Consultar with an empty item is refused.
            Assert.Contains("Campo Item obrigatorio em branco!", Clicar(f.consultarButton))
            f.itemTextBox.Text = "35"
            f.consultarButton.PerformClick()
            Assert.Equal(1, f.funcionariosDataGridView.RowCount)
            f.imprimirButton.PerformClick()
        End Using
        Assert.Contains("Carla Quinquenio", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_ItemAdicionalTempoServico.txt")))
    End Sub

    <Fact>
    Public Sub RelatorioImprimeOsFuncionariosFiltrados()
        Contexto(38, 2025, 7)
        CriaFuncionario(5101, "Sergio Relatado")
        CriaFuncionario(5102, "Tania Outra")
        ' The tables of the journey screens, which create them on first use.
        Call (New TrabalhadorJornadaBusiness).CreateTableProfissional()
        Call (New JornadaTrabalhoBusiness).CreateTableJornada()
        Call (New JornadaTrabalhoBusiness).AlteraTableJORNADA()
        Using f As New RelatorioForm
            ' With the tables in place, showing the screen raises no message.
            Assert.Empty(Dialogos.Capturar(Sub() f.Show()))
            ' The filter applies as the text changes and ignores case: "relatado" keeps only
            ' "Sergio Relatado".
            f.filtroTextBox.Text = "relatado"
            Assert.Equal(1, f.funcionariosDataGridView.RowCount)
            f.imprimirButton.PerformClick()
        End Using
        Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_Funcionario.txt"))
        Assert.Contains("Sergio Relatado", relatorio)
        Assert.DoesNotContain("Tania Outra", relatorio)
    End Sub

    <Fact>
    Public Sub CalculoPeriodosPulaCompetenciaEncerradaERecusaSemFuncionario()
        Contexto(96, 2022, 7)
        CriaFuncionario(7701, "Davi Periodo", ano:=2022, mes:=6)
        CriaFuncionario(7701, "Davi Periodo", ano:=2022, mes:=7)
        ' June 2022 is marked closed (ENCERRADO 'S').
        Executa("INSERT INTO MOVIMENTO (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO) VALUES (96, 1, 2022, 6, 'S', 99)")
        Using f As New CalculoPeriodosForm
            f.Show()
            ' Without an employee, Calcular is refused.
            Assert.Contains("Campo Funcionário obrigatorio em branco!", Clicar(f.calcularButton))
            ' From May to July 2022: May has no period row for 7701 and June is closed, so only
            ' July is returned. The log holds two entries after the call.
            Dim periodos = f.Periodos("7701", #5/1/2022#, #7/1/2022#)
            Assert.Equal({#7/1/2022#}, periodos.ToArray)
            Assert.Equal(2, f.logListBox.Items.Count)
        End Using
    End Sub
End Class
