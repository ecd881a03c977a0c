Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The CAT, CIPA, EPI, INSS/RPPS and eSocial maintenance screens, opened as their launcher buttons
''' open them and driven through the handlers joined for them; what they saved is read back through
''' their Business classes.
''' </summary>
<Collection("Banco")>
Public Class EventosCatCipaTests
    ''' <summary>
    ''' The flag is Shared, so it lasts for the whole process. Whichever CAT case runs second reuses
    ''' the rows the first one inserted.
    ''' </summary>
    Private Shared tabelasCat As Boolean

    ''' <summary>The firm of the CAT's period, employee 8801 and the reference tables of the lookups.</summary>
    Private Shared Sub DadosCat()
        If tabelasCat Then Exit Sub
        ' The flag is set before the inserts, so a failing insert is not retried by a later call.
        tabelasCat = True
        ' Firm 24 has a punctuated CGC and employee 8801 with digit 2. The lookup tables get two
        ' body parts, an agent of type "Agente", a situation, an accident type and Campinas under
        ' code 3509502.
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC) VALUES (24, 1, 2024, 5, 'PREFEITURA CAT', '11.222.333/0001-81')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (24, 1, 2024, 5, 8801, 2)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (24, 1, 8801, 2, 'Joana Acidentada')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela13 (Codigo, DESCRICAO) VALUES (753030000, 'Dedo')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela13 (Codigo, DESCRICAO) VALUES (753050000, 'Mão')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela14e15 (Codigo, DESCRICAO, Tipo) VALUES (302010300, 'Faca', 'Agente')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela16 (Codigo, DESCRICAO) VALUES (200004300, 'Impacto de pessoa contra objeto')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela24 (Codigo, DESCRICAO) VALUES ('1.0.01', 'Lesão corporal')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].CidadeIBGE (CIDADE, CodigoIBGECidade, Estado) VALUES ('Campinas', 3509502, 'SP')")
    End Sub

    <Fact>
    Public Sub CatIncluiComParteEAgentePelaTela()
        Contexto(24, 2024, 5)
        DadosCat()
        Using f As New CATForm
            f.Show()
            Clicar(f, "novoButton")
            ' After Novo, the employee box holds the "[ENTER]" placeholder.
            Assert.Equal("[ENTER]", f.AcidentadoTextBox.Text)
            Assert.Equal("PREFEITURA CAT", f.EmpregadorDescricaoTextBox.Text)
            ' The CGC is shown as digits only: "11.222.333/0001-81" becomes "11222333000181".
            Assert.Equal("11222333000181", f.CGCTextBox.Text)
            ' Typing the code fills the name from AFPAI09.
            f.AcidentadoTextBox.Text = "8801"
            Assert.Equal("Joana Acidentada", f.AcidentadoDescricaoTextBox.Text)
            f.ResponsavelTextBox.Text = "Chefe do Setor"
            ' The bare date "20052024" is shown as "20/05/2024".
            f.DataEmissaoTextBox.Text = "20052024"
            Assert.Equal("20/05/2024", f.DataEmissaoTextBox.Text)
            f.EmissaoComboBox.SelectedIndex = 0
            f.DataAcidenteTextBox.Text = "15/05/2024"
            f.HoraTextBox.Text = "10:30"
            f.HorasTrabalhadasTextBox.Text = "02:00"
            f.AfastamentoComboBox.SelectedIndex = 0
            f.RegistroPolicialComboBox.SelectedIndex = 0
            f.MorteComboBox.SelectedIndex = 0
            f.TipoAcidenteComboBox.SelectedIndex = 0
            f.TipoESocialTextBox.Text = "1.0.01"
            Assert.Equal("Lesão corporal", f.TipoDescricaoTextBox.Text)
            f.SituacaoTextBox.Text = "200004300"
            f.TipoLocalComboBox.SelectedIndex = 0
            f.EspecificacaoTextBox.Text = "Almoxarifado"
            f.MunicipioTextBox.Text = "3509502"
            Assert.Equal("SP", f.MunicipioUFTextBox.Text)
            f.ParteCorpoTextBox.Text = "753030000"
            Assert.Equal("Dedo", f.ParteCorpoDescricaoTextBox.Text)
            f.LateralidadeComboBox.SelectedIndex = 1
            ' Both tabs are selected before the include button, as a user would reach it.
            f.TabPrincipal.SelectedTab = f.DadosAcidentePage
            f.TabDadosAcidente.SelectedTab = f.PartesAtingidasPage
            Dialogos.Capturar(Sub() f.IncluirParteCorpoButton.PerformClick())
            ' After the part is included, the box goes back to the placeholder, ready for the next
            ' part.
            Assert.Equal("[ENTER]", f.ParteCorpoTextBox.Text)
            f.AgenteCausadorTextBox.Text = "302010300"
            Assert.Equal("Agente", f.TipoAgenteCausadorTextBox.Text)
            f.TabDadosAcidente.SelectedTab = f.AgenteCausadorPage
            Dialogos.Capturar(Sub() f.IncluirAgenteCausadorButton.PerformClick())
            Assert.Equal(1, f.AgenteCausadorGridView.DataRowCount)
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' GetLast returns the CAT just saved. Its Municipio "Campinas" was never typed; it comes
        ' from code 3509502.
        Dim salvo = (New CATBusiness).GetLast()
        Assert.Equal("8801", salvo.Acidentado)
        Assert.Equal("1.0.01", salvo.TipoAcidenteeSocial)
        Assert.Equal("3509502", salvo.CodMunic)
        Assert.Equal("Campinas", salvo.Municipio)
        Assert.Equal(New Date(2024, 5, 15), salvo.DataAcidente.Value)
        ' Exactly one part is stored: the one included before saving.
        Assert.Equal("753030000", (New CATPartesCorpoBusiness).List(salvo.Codigo).Single().CodParteAtingida)
        Assert.Equal("302010300", (New CATAgentesCausadoresBusiness).List(salvo.Codigo).Single().CodAgenteCausador)

        ' Browsing back to it, a change of the person in charge is saved over the same CAT.
        Using f As New CATForm
            f.Show()
            ' Reopening the form shows the last CAT, identified by its code.
            Assert.Equal(CStr(salvo.Codigo), f.CodigoTextBox.Text)
            Assert.Equal("Joana Acidentada", f.AcidentadoDescricaoTextBox.Text)
            Clicar(f, "alterarButton")
            f.ResponsavelTextBox.Text = "Diretor"
            ' Two parts more, added in the same edit.
            f.TabPrincipal.SelectedTab = f.DadosAcidentePage
            f.TabDadosAcidente.SelectedTab = f.PartesAtingidasPage
            ' Two more parts are added with laterality index 2: a new part, and the same part as
            ' before again.
            For Each parte In {"753050000", "753030000"}
                f.ParteCorpoTextBox.Text = parte
                f.LateralidadeComboBox.SelectedIndex = 2
                Dialogos.Capturar(Sub() f.IncluirParteCorpoButton.PerformClick())
            Next
            Assert.Empty(Clicar(f, "salvarButton"))
            ' Printing must raise no message. Its output is read from CAT.txt in Ambiente.Dados.
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Assert.Equal("Diretor", (New CATBusiness).GetCAT(salvo.Codigo).Responsavel)
        ' The sorted lateralities are {"1", "2", "2"}: the first part kept index 1's value, and
        ' both new ones got "2", so a repeated part is a separate row.
        Assert.Equal({"1", "2", "2"}, (New CATPartesCorpoBusiness).List(salvo.Codigo).Select(Function(p) p.Lateralidade).OrderBy(Function(l) l).ToArray())
        Dim impresso = IO.File.ReadAllText(IO.Path.Combine(Ambiente.Dados, "CAT.txt"))
        Assert.Contains("Joana Acidentada", impresso)
        ' Three lines, one per stored part.
        Assert.Contains("Dados cat (3 linhas)", impresso)
    End Sub

    <Fact>
    Public Sub CatRecusaSemAcidentadoESemParteDoCorpo()
        Contexto(24, 2024, 5)
        DadosCat()
        ' The count taken before the form opens is compared after cancelling. Neither the refused
        ' saves nor the cancel may add a CAT.
        Dim antes = (New CATBusiness).ListCAT().Count
        Using f As New CATForm
            f.Show()
            Clicar(f, "novoButton")
            ' Contains only needs this message among those returned.
            Assert.Contains("Informe o Trabalhor Acidentado!", Clicar(f, "salvarButton"))
            f.AcidentadoTextBox.Text = "8801"
            f.EmissaoComboBox.SelectedIndex = 0
            f.DataAcidenteTextBox.Text = "15/05/2024"
            f.HoraTextBox.Text = "10:30"
            f.HorasTrabalhadasTextBox.Text = "02:00"
            f.AfastamentoComboBox.SelectedIndex = 0
            f.RegistroPolicialComboBox.SelectedIndex = 0
            f.MorteComboBox.SelectedIndex = 0
            f.TipoAcidenteComboBox.SelectedIndex = 0
            f.TipoESocialTextBox.Text = "1.0.01"
            f.SituacaoTextBox.Text = "200004300"
            f.TipoLocalComboBox.SelectedIndex = 0
            f.EspecificacaoTextBox.Text = "Pátio"
            f.MunicipioTextBox.Text = "3509502"
            ' Every required field is filled except the body parts, so this is the only refusal
            ' left.
            Assert.Contains("Inclua ao Menos Uma Parte do Corpo Atingida!", Clicar(f, "salvarButton"))
            ' An empty part is refused by its own button too.
            f.TabPrincipal.SelectedTab = f.DadosAcidentePage
            f.TabDadosAcidente.SelectedTab = f.PartesAtingidasPage
            Assert.Contains("Selecione uma Parte do Corpo Atingida!", Dialogos.Capturar(Sub() f.IncluirParteCorpoButton.PerformClick()))
            ' Cancelling discards the unsaved CAT.
            Clicar(f, "cancelarButton")
        End Using
        Assert.Equal(antes, (New CATBusiness).ListCAT().Count)
    End Sub

    <Fact>
    Public Sub CipaIncluiComIntegrantePelaTela()
        Contexto(22, 2021, 2)
        ' Employee 8802 exists in company 22's period so the employee lookup can name him.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (22, 1, 2021, 2, 8802, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (22, 1, 8802, 1, 'Paulo Cipeiro')")
        Dim codigo As String
        Using f As New CIPAForm
            f.Show()
            Clicar(f, "novoButton")
            ' The code proposed on Novo is kept for the read-back.
            codigo = C(Of TextBox)(f, "codigoCadastroTextBox").Text
            C(Of TextBox)(f, "nomeCadastroTextBox").Text = "CIPA 2021"
            C(Of TextBox)(f, "dataInicialMandatoTextBox").Text = "01/03/2021"
            C(Of TextBox)(f, "dataFinalMandatoTextBox").Text = "28/02/2022"
            f.codigoFuncionarioTextBox.Text = "8802"
            Assert.Equal("Paulo Cipeiro", f.descricaoFuncionarioTextBox.Text)
            f.tipoComboBox.SelectedIndex = 0
            f.atribicaoComboBox.SelectedIndex = 0
            f.principalTabControl.SelectedTab = f.integrantesTabPage
            ' No message when the member is included, and the grid then holds one row.
            Assert.Empty(Dialogos.Capturar(Sub() f.integrantesIncluirButton.PerformClick()))
            Assert.Equal(1, f.integrantesGridView.DataRowCount)
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        Dim salvo = (New CIPABusiness).GetSingle(codigo)
        Assert.Equal("CIPA 2021", salvo.Nome)
        Assert.Equal(New Date(2022, 2, 28), salvo.DataFinalMandato.Value)
        Dim integrante = (New CIPAIntegranteBusiness).List(salvo.Codigo).Single()
        Assert.Equal(8802, integrante.Chapa)
        ' Type combo index 0 is stored as 0.
        Assert.Equal(0, integrante.Tipo.Value)
    End Sub

    <Fact>
    Public Sub CipaRecusaIntegranteSemFuncionarioEMandatoInvertido()
        Contexto(22, 2021, 2)
        Using f As New CIPAForm
            f.Show()
            Clicar(f, "novoButton")
            f.principalTabControl.SelectedTab = f.integrantesTabPage
            ' Including a member with no employee is refused even before any committee data is
            ' entered.
            Assert.Contains("Campo Funcionário Obrigatório!", Dialogos.Capturar(Sub() f.integrantesIncluirButton.PerformClick()))
            C(Of TextBox)(f, "nomeCadastroTextBox").Text = "CIPA invertida"
            C(Of TextBox)(f, "dataInicialMandatoTextBox").Text = "01/03/2022"
            ' The mandate ends a year before it starts.
            C(Of TextBox)(f, "dataFinalMandatoTextBox").Text = "28/02/2021"
            Assert.Contains("Início do mandato não pode ser maior que o término!", Clicar(f, "salvarButton"))
            ' Cancelling leaves nothing saved. The check below looks for the name across all
            ' committees.
            Clicar(f, "cancelarButton")
        End Using
        Assert.DoesNotContain((New CIPABusiness).List(), Function(x) x.Nome = "CIPA invertida")
    End Sub

    <Fact>
    Public Sub EpiSalvaCadastroERecusaSemDescricao()
        Contexto(22, 2021, 1)
        Dim codigo As String
        Using f As New EquipamentoProtecaoIndividualForm
            f.Show()
            Clicar(f, "novoButton")
            ' The code is taken right after Novo and converted with CInt for the read-back.
            codigo = C(Of TextBox)(f, "cadastroCodigoTextBox").Text
            ' Saving before a description is entered is refused.
            Assert.Contains("Campo Descrição é obrigatório.", Clicar(f, "salvarButton"))
            C(Of TextBox)(f, "descricaoCadastroCodigoTextBox").Text = "Luva nitrílica"
            C(Of TextBox)(f, "certificadoTextBox").Text = "12345"
            C(Of TextBox)(f, "dataValidadeTextBox").Text = "31/12/2022"
            C(Of TextBox)(f, "validadeUtilizacaoTextBox").Text = "30"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        Dim salvo = (New EPIBusiness).GetEpi(CInt(codigo))
        Assert.Equal("Luva nitrílica", salvo.Descricao)
        Assert.Equal(12345, salvo.Certificado)
        Assert.Equal(30, salvo.ValidadeUtilizacao)
    End Sub

    <Fact>
    Public Sub AtuarialExportaAsGradesParaExcel()
        Contexto(38, 2024, 12)
        Dim arquivo As String
        Using f As New AtuarialForm
            f.Show()
            ' The grid is fed one row directly, so the export holds a known value without touching
            ' the database.
            f.ativosGridControl.DataSource = New List(Of AtuarialAtivos) From {New AtuarialAtivos With {.Matricula = "7001", .NOME = "Ana Ativa"}}
            ' The save dialog is answered with its own file name, as a user pressing Salvar would.
            Assert.Empty(Aceitando(f, Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("exportarButton").PerformClick()))
            ' The dialog's file name, read after it was answered, is where the workbook was
            ' written.
            arquivo = f.SaveFileDialog1.FileName
        End Using
        Using planilha As New ClosedXML.Excel.XLWorkbook(arquivo)
            Dim ativos = planilha.Worksheets.First()
            ' The first header row must hold the insured-identification title, found by its
            ' prefix.
            Assert.Equal("IDENTIFICAÇÃO DO SEGURADO (matrícula)", ativos.Row(1).CellsUsed().First(Function(c) c.GetString().StartsWith("IDENTIFICA")).GetString())
            ' The matrícula "7001" must appear in some cell.
            Assert.True(ativos.CellsUsed().Any(Function(c) c.GetString() = "7001"))
        End Using
        ' The workbook is removed so it does not pile up between runs.
        IO.File.Delete(arquivo)
    End Sub

    <Fact>
    Public Sub Fppe96ImprimeContribuicoesDoINSSERecusaSemPrevidencia()
        Contexto(57, 2026, 4)
        ' Company 57 and category 57 are used for employee 8803. VALORES holds base 3000, employee
        ' value 270 and employer value 600, under MOVTO 99.
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (57, 1, 2026, 4, 'PREFEITURA INSS')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (57, 1, 2026, 4, 1, 'Geral')",
                 "INSERT INTO CATEGORIA (Codigo, DESCRICAO) VALUES (57, 'Empregado')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CATEGORIA, ATIVID) VALUES (57, 1, 2026, 4, 8803, 1, 1, 57, 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (57, 1, 8803, 1, 'Rita Contribuinte')",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, SECAO, TIPOPREV, BasePrev, VALOR_FUNC, Valor_Patro, MOVTO) VALUES (57, 1, 2026, 4, 8803, 1, 1, 3000, 270, 600, 99)")
        Dim arquivo = IO.Path.Combine(Ambiente.Dados, "RelatorioPrevidencia.txt")
        ' Any old report is deleted, so the text read below comes from this run only.
        If IO.File.Exists(arquivo) Then IO.File.Delete(arquivo)
        Using f As New FPPE96
            f.Show()
            ' A checked item is added straight to the list control, since the case supplies the
            ' calculation type itself.
            f.tipoCalculoCheckedListBoxControl.Items.Add("10 - Folha Mensal", CheckState.Checked)
            ' With no social security scheme checked, printing is refused. Checking
            ' FederalCheckBox satisfies that rule.
            Assert.Contains("Selecione a Previdência (INSS ou RPPS).", Clicar(f, "imprimirButton"))
            f.FederalCheckBox.Checked = True
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Dim texto = IO.File.ReadAllText(arquivo)
        Assert.Contains("Rita Contribuinte", texto)
        ' The report holds one values row.
        Assert.Contains("Dados valores (1 linhas)", texto)

        ' The 13th base paid with the month is the employer's 13th base, not the employee's.
        Executar("UPDATE VALORES SET BasePrev13 = 1500, BasePrev13Func = 1400 WHERE CODEMP = 57 AND CHAPA = 8803")
        ' A fresh form is needed, since the calculation list of the first one already holds the
        ' monthly item.
        Using f As New FPPE96
            f.Show()
            f.tipoCalculoCheckedListBoxControl.Items.Add("99 - 13º Folha Mensal", CheckState.Checked)
            f.FederalCheckBox.Checked = True
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Dim linhas = IO.File.ReadAllLines(arquivo)
        ' The column names are on the line after "Dados valores", separated by " | ". A column's
        ' position there indexes the same field in Rita's line. For example, a header of "X |
        ' BasePrevidencia13" puts that base at index 1.
        Dim nomes = linhas(Array.FindIndex(linhas, Function(l) l.StartsWith("Dados valores")) + 1).Split({" | "}, StringSplitOptions.None)
        Dim rita = linhas.First(Function(l) l.Contains("Rita Contribuinte")).Split({" | "}, StringSplitOptions.None)
        ' The report's 13th-salary base is 1500, not the employee's 1400, which appears under its
        ' own column.
        Assert.Equal(1500D, CDec(rita(Array.IndexOf(nomes, "BasePrevidencia13"))))
        Assert.Equal(1400D, CDec(rita(Array.IndexOf(nomes, "BasePrevidenciaFunc13"))))

        ' The bases of the employee's other calculation of the month are those of this company.
        Executar("INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, SECAO, TIPOPREV, BasePrev, VALOR_FUNC, MOVTO) VALUES (58, 1, 2026, 4, 8803, 1, 1, 9000, 810, 1)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, SECAO, TIPOPREV, BasePrev, VALOR_FUNC, MOVTO) VALUES (57, 1, 2026, 4, 8803, 1, 1, 1000, 90, 1)")
        ' Company 58 has base 9000 and 810 for the same employee and month. Getting 1000 and 90
        ' shows Get2 reads only the current company's other MOVTO row.
        Dim outro = (New ValoresBusiness).Get2(8803)
        Assert.Equal(1000D, outro.BasePrevidencia.Value)
        Assert.Equal(90D, outro.ValorFuncional.Value)
    End Sub

    <Fact>
    Public Sub ManutencaoEsocialRecusaAnoSemCalculo()
        Contexto(96, 2025, 12)
        Using f As New ManutencaoEsocialForm
            f.Show()
            ' The year combo starts at the context's year, 2025.
            Assert.Equal("2025", f.anoComboBox.Text)
            f.tipoCalculoComboBox.SelectedIndex = 0
            ' Without a calculation type no movement exists, so no dependant is linked.
            Assert.Contains("Manutenção dos dependentes concluída! Vínculos incluídos: 0", Clicar(f, "manutencaoDependenteButton"))
        End Using
    End Sub

    ''' <summary>CAT codes are counted per company and firm, so two companies each have a CAT 1.</summary>
    <Fact>
    Public Sub CatAlteraEExcluiSoADaEmpresaAtual()
        ' Both rows are inserted before the context is set, and both use Codigo 1.
        Executar("INSERT INTO CAT (CODEMP, CODFIRMA, Codigo, Acidentado, Responsavel) VALUES (340, 1, 1, 8801, 'Chefe 340')",
                 "INSERT INTO CAT (CODEMP, CODFIRMA, Codigo, Acidentado, Responsavel) VALUES (341, 1, 1, 8801, 'Chefe 341')")
        Contexto(340, 2024, 5)
        ' Update receives only Codigo. Which company it touches comes from the context set just
        ' above.
        Assert.True((New CATBusiness).Update(New CAT With {.Codigo = 1, .Acidentado = "8801", .Responsavel = "Diretor"}))
        Assert.Equal("Diretor", Valor(Of String)("SELECT Responsavel FROM CAT WHERE CODEMP = 340 AND CODFIRMA = 1 AND Codigo = 1"))
        ' Company 341's row keeps its original person in charge.
        Assert.Equal("Chefe 341", Valor(Of String)("SELECT Responsavel FROM CAT WHERE CODEMP = 341 AND CODFIRMA = 1 AND Codigo = 1"))
        ' Delete also goes by Codigo alone. Company 340 ends with no CAT, and 341 keeps its one.
        Assert.True((New CATBusiness).Delete(New CAT With {.Codigo = 1}))
        Assert.Equal(0, Valor(Of Integer)("SELECT COUNT(*) FROM CAT WHERE CODEMP = 340"))
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM CAT WHERE CODEMP = 341"))
    End Sub

    ''' <summary>The screen saves a committee's actions by deleting them and inserting the grid's list, which List filled.</summary>
    <Fact>
    Public Sub CipaAcoesRegravadasMantemODocumento()
        ' The document is bound as a byte-array parameter.
        Executa("INSERT INTO CIPA_Acoes (CODEMP, CODFIRMA, cipa, Codigo, DESCRICAO, DOCUMENTO) VALUES (342, 1, 1, 1, 'Extintores', @Doc)",
                New With {.Doc = New Byte() {37, 80, 68, 70}})
        Contexto(342, 2024, 5)
        ' These steps repeat the screen's save: List reads the committee's actions, then
        ' DeleteList and InsertList rewrite them.
        Dim acoes = (New CIPAAcaoBusiness).List(1)
        Assert.True((New CIPAAcaoBusiness).DeleteList(1))
        Assert.True((New CIPAAcaoBusiness).InsertList(acoes, 1))
        ' The bytes come back unchanged. This can only happen if List loaded DOCUMENTO along with
        ' the rest of each action.
        Assert.Equal(New Byte() {37, 80, 68, 70}, Valor(Of Byte())("SELECT DOCUMENTO FROM CIPA_Acoes WHERE CODEMP = 342 AND cipa = 1"))
    End Sub

End Class
