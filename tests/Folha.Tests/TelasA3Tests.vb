' Runs the jobs of six launcher screens on rows inserted here, then checks the result in the
' database, the written files or the screen: convention maintenance, calculation deletion,
' rescission refusals, the calculation consultation, the FourPrev export and the 2021 actuarial
' consultation. Each fact first sets the session period with Contexto. Each uses a company number
' no other fact in the file uses (231 to 233, 235, 440 to 442), so facts in the shared database
' collection do not count one another's rows. The messages each action raises are collected by
' Dialogos.Capturar and asserted on. Given DialogResult.No, it is used where the prompts must be
' refused.
Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Jobs of launcher screens that TelasA1/A2 cover only by a refusal: each run on data made here
''' and read back from the database.
''' </summary>
<Collection("Banco")>
Public Class TelasA3Tests


    <Fact>
    Public Sub ManutencaoConvenioVinculaFuncionariosDaSecao()
        ' Period 10/2021 of company 231; the success message asserted below quotes this period.
        Contexto(231, 2021, 10)
        ' Creates the ContasEntidade table that the account row below is inserted into, before any
        ' insert needs it.
        Call (New ContasEntidadeBusiness).CreateTableContasEntidade()
        ' Bank 341 is tied to agency code 8, then to an entity account and to convention 77, so
        ' the convention belongs to bank 8. Both employees pay through bank 8 (BCOPAGTO 8), but
        ' only chapa 501 is in section 3, the section created here; 502 is in section 4.
        Executar("INSERT INTO [FolhaAuxiliar].[dbo].Bancos (ID, NOME) VALUES (341, 'ITAU')",
                 "INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, Banco, CODBANCO, NOMBCO, AGENCIA, COD_AGENCIA) VALUES ('231', '341', 'ITAU', '8', 'ITAU CENTRO', 'CENTRO', '0123')",
                 "INSERT INTO ContasEntidade (CODEMP, CODFIRMA, CODBANCO, OPERACAO, CONTA, ContaDV, MAQUINA, USUARIO) VALUES (231, 1, 8, '', '1234', '5', 'M', 'U')",
                 "INSERT INTO CONVENIO (CODEMP, CODFIRMA, IDContasEntidade, CodigoConvenio, NomeConvenio, MAQUINA, USUARIO) VALUES (231, 1, (SELECT MAX(ID) FROM ContasEntidade WHERE CODEMP = 231), '77', 'CONVENIO ITAU', 'M', 'U')",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (231, 1, 2021, 10, 3, 'Saude')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, SECAO, BCOPAGTO) VALUES (231, 1, 2021, 10, 501, 1, 0, 3, 8), (231, 1, 2021, 10, 502, 1, 0, 4, 8)")
        ' The convention's identity is typed into the screen and expected back on the linked
        ' employee.
        Dim id = Valor(Of Integer)("SELECT MAX(ID) FROM CONVENIO WHERE CODEMP = 231")
        Using f As New FrmManutencaoConvenio
            f.Show()
            X(f, "convenioTextBox").Text = id.ToString()
            ' Setting the ID's text is enough for the screen to load the convention's name; no
            ' button is clicked first.
            Assert.Equal("CONVENIO ITAU", X(f, "descricaoConvenioTextBox").Text)
            Assert.Contains("Alterações aplicadas com sucesso na competência: 10/2021.", Dialogos.Capturar(Sub() X(f, "confirmarButton").PerformClick()))
        End Using
        ' Chapa 501 of section 3 is linked to the convention.
        Assert.Equal(id, Valor(Of Integer)("SELECT IDConvenios FROM AFPAI07 WHERE CODEMP = 231 AND CHAPA = 501"))
        ' Chapa 502 of section 4 keeps a NULL IDConvenios, read as Integer? so that NULL comes
        ' back as Nothing.
        Assert.Null(Valor(Of Integer?)("SELECT IDConvenios FROM AFPAI07 WHERE CODEMP = 231 AND CHAPA = 502"))
    End Sub

    <Fact>
    Public Sub ExclusaoCalculoApagaOMensalDeTodos()
        ' Company 232, period 01/2023.
        Contexto(232, 2023, 1)
        ' One open (ENCERRADO 'N') movement 99 of type 10, with two calculated employees; the
        ' total of 2 items in the confirmation comes from these two rows.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (232, 1, 2023, 1, 99, 10, 'N')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (232, 1, 2023, 1, 99, 601, 1, 1, 1500), (232, 1, 2023, 1, 99, 602, 1, 1, 1800)")
        ' The TipoCalculo row is inserted by ID alone and only when absent, so repeated runs do
        ' not add it twice.
        If Valor(Of Integer)("SELECT COUNT(*) FROM TipoCalculo WHERE ID = 10") = 0 Then Executar("INSERT INTO TipoCalculo (ID, DESCRICAO) VALUES (10, 'Folha Mensal')")
        Using f As New ExclusaoCalculoForm
            Dialogos.Capturar(Sub() f.Show())
            ' The combo shows calculation types as "ID - description", here with type 10 selected.
            Assert.StartsWith("10 - ", CStr(X(f, "tipoCalculoComboBox").Text))
            Dim msgs = Dialogos.Capturar(Sub() X(f, "confirmaButton").PerformClick())
            Assert.Contains("Confirma a exclusão do cálculo?", msgs)
            ' The messages are joined because the count sits inside a longer text, and Contains on
            ' a list matches whole messages only.
            Assert.Contains("no total de: 2 item(s)!", String.Join("|", msgs))
        End Using
        ' Every AFPAI12 row of company 232 is gone, both employees' rows.
        Assert.Equal(0, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = 232"))
    End Sub

    <Fact>
    Public Sub ExclusaoCalculoApagaOAlteradoAposUmaRecusa()
        Contexto(440, 2023, 1)
        ' Chapa 602 is marked Alterado 'Mensal', which brings the extra question about keeping the
        ' changed calculation before the deletion prompt.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (440, 1, 2023, 1, 99, 10, 'N')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, Alterado) VALUES (440, 1, 2023, 1, 602, 1, 0, 'Mensal')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (440, 1, 2023, 1, 99, 601, 1, 1, 1500), (440, 1, 2023, 1, 99, 602, 1, 1, 1800)")
        Using f As New ExclusaoCalculoForm
            Dialogos.Capturar(Sub() f.Show())
            ' No to keeping the changed calculation and No to the deletion: nothing is deleted.
            Dialogos.Capturar(Sub() X(f, "confirmaButton").PerformClick(), DialogResult.No)
            ' Checked while the form is still open: after the refusal, both rows remain.
            Assert.Equal(2, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = 440"))
            ' Then Yes to both: the changed employee's calculation goes too.
            Dialogos.Capturar(Sub() X(f, "confirmaButton").PerformClick())
        End Using
        ' After the Yes answers, the changed employee's row is gone along with the other one.
        Assert.Equal(0, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = 440"))
    End Sub

    <Fact>
    Public Sub RescisaoRecusaCodigoSemFuncionarioEFmssSemItem()
        Contexto(441, 2023, 10)
        ' Employee 9511 is dismissed on 20/10/2023 with TIPOPREV 2, the RPPS (FMSS) case refused
        ' below.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, DTDEMISSAO, TIPOPREV) VALUES (441, 1, 2023, 10, 9511, 1, 1, '2015-01-10', '2023-10-20', 2)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (441, 1, 9511, 1, 'PAULA FMSS')")
        Using f As New CalculoRescisaoForm
            Dialogos.Capturar(Sub() f.Show())
            ' Calculation type 30 is used for both attempts.
            f.tipoCalculoTextBox.Text = "30"
            ' calcular clicks the toolbar's calculate item and returns the messages it raised, so
            ' each attempt can be asserted on.
            Dim calcular = Function() Dialogos.Capturar(Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("calcularButton").PerformClick())
            ' A code of no employee, keeping the monthly calculation: refused before the period is touched.
            f.codigoTextBox.Text = "9999"
            f.manterCalculoMesCheckBox.Checked = True
            Assert.Contains("Funcionário não encontrado.", calcular())
            ' No MOVIMENTO row was written for company 441, so the refusal came before the period
            ' was changed.
            Assert.Equal(0, Valor(Of Integer)("SELECT COUNT(*) FROM MOVIMENTO WHERE CODEMP = 441"))
            ' An RPPS (FMSS) employee with no table 20 deduction item: refused, nothing saved.
            f.codigoTextBox.Text = "9511"
            For Each caixa In {f.salarioProporcionalCheckBox, f.salarioAvisoPrevioIndenizadoCheckBox, f.feriasProporcionaisCheckBox, f.sobreFeriasPropCheckBox, f.feriasVencidasCheckBox,
                               f.sobreFeriasVencidasCheckBox, f.licencaPremioCheckBox, f.feriasVencidasDobroCheckBox, f.sobreFeriasVencidasDobroCheckBox}
                caixa.Checked = False
            Next
            ' The base is typed with a comma decimal, as the screens read amounts.
            f.baseCalculoFinsRescTextBox.Text = "1000,00"
            Assert.Contains("Não foi encontrado o item com código de tabela 20 - Desconto de FMSS 13º Salário!", calcular())
            ' No rescission marking exists for 9511, so the refusal left nothing behind.
            Assert.Null((New MarcacaoCalculoRescisorioBusiness).GetMarcacao(9511))
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaContaOTempoDeServicoEmMesesCompletos()
        Contexto(442, 2026, 2)
        ' Company 442, February 2026: the company, firm, movement 99, item and calculated row that
        ' the consultation needs to find employee 9521.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (442, 2026, 2)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (442, 1, 2026, 2, 'PREFEITURA')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo) VALUES (442, 1, 2026, 2, 99, 10)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab) VALUES (442, 1, 2026, 2, 1, 'SALARIO', 'SALARIO', '01')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO) VALUES (442, 1, 2026, 2, 9521, 1, 0, '2025-11-10')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (442, 1, 9521, 1, 'RITA NOVATA')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (442, 1, 2026, 2, 99, 9521, 1, 1, 30, 2000, 1)")
        Using f As New ConsultaCalculoForm
            Dialogos.Capturar(Sub() f.Show())
            ' 9521 is the company's only employee, so the last record is hers.
            Clicar(f, "ultimoButton")
            ' Admitted on 10/11/2025: three months and some days by the end of February 2026.
            Assert.Equal("Tempo de Contribuição: 0 Anos, 3 Mês(es)", X(f, "tempoServicoLabel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub FourPrevGeraOsTresLayoutsDoMesmoMovimento()
        ' Firm 2 of company 233, May 2023.
        Contexto(233, 2023, 5, 2)
        ' The CGC inserted here is the CNPJ that begins every contribution line checked below.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (233, 2, 2023, 5, 99, 10, 'S')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, CGC) VALUES (233, 2, 2023, 5, '11222333000181')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES) VALUES (233, 2, 2023, 5, 1, 'SALARIO'), (233, 2, 2023, 5, 2, 'QUINQUENIO')",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (233, 2, '1')")
        ' Three employees, each with two calculated items (salary 2400.50 and quinquennium 100)
        ' and one VALORES row of movement 99. Executa fills @Chapa from the anonymous object's
        ' property of the same name.
        For Each p In {New With {.Chapa = 701, .Nome = "MARIA PREV", .Sexo = "F", .Cpf = "11144477735"}, New With {.Chapa = 702, .Nome = "JOSE PREV", .Sexo = "M", .Cpf = "39053344705"}, New With {.Chapa = 703, .Nome = "ANA PREV", .Sexo = "F", .Cpf = "52998224725"}}
            Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, TIPOPREV, CGFUNCAO, TIPMOVTO, DTAADMISSAO) VALUES (233, 2, 2023, 5, @Chapa, 1, 0, 2, 41, 1, '2010-03-01')", p)
            Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, SEXO, ESTCIVIL, CPF, DTNASC) VALUES (233, 2, @Chapa, @Nome, @Sexo, 'S', @Cpf, '1980-06-15')", p)
            Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (233, 2, 2023, 5, 99, @Chapa, 1, 1, 2400.50), (233, 2, 2023, 5, 99, @Chapa, 1, 2, 100)", p)
            Executa("INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, BasePrev, Valor_Patro, VALOR_FUNC, valor_TXADM, TaxaAtuarial, BasePrevFunc) VALUES (233, 2, 2023, 5, 99, @Chapa, 2500.50, 500, 275, 10, 5, 2500.50)", p)
        Next
        Dim pasta = Path.Combine(Ambiente.Dados, "fourprev")
        ' The folder is created here so it exists before the screen writes into it.
        Directory.CreateDirectory(pasta)
        Using f As New FourPrevForm
            Dialogos.Capturar(Sub() f.Show())
            For Each caixa In {"pessoasCheckBox", "contribuicoesCheckBox", "ComposicaoContribuicoesCheckBox"}
                X(f, caixa).Checked = True
            Next
            X(f, "destinoTextBox").Text = pasta
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Dialogos.Capturar(Sub() X(f, "gerarButton").PerformClick()).ToArray())
        End Using
        Dim servidores = File.ReadAllLines(Path.Combine(pasta, "servidores.txt"))
        ' Only the first four fields are compared, with the trailing ';' put back. The names come
        ' out sorted (ANA, JOSE, MARIA), and the third field is 2 for the two F employees and 1
        ' for the M one.
        Assert.Equal({";ANA PREV;2;1;", ";JOSE PREV;1;1;", ";MARIA PREV;2;1;"}, servidores.Select(Function(l) String.Join(";", l.Split(";"c).Take(4)) & ";").ToArray())
        Dim linhas = File.ReadAllLines(Path.Combine(pasta, "mmaaaa.txt"))
        ' The file opens with three contribution lines, one per employee, before any composition
        ' line.
        Assert.Equal(3, linhas.TakeWhile(Function(l) l.StartsWith("contribuicao;")).Count())
        ' MARIA's line carries the CNPJ, then her CPF, her birth date as dd/MM/yyyy and chapa 701,
        ' in that order.
        Assert.Contains(linhas.Take(3), Function(l) l.StartsWith("contribuicao;11222333000181;11144477735;15/06/1980;701;1;2023;5;1;10;"))
        ' Six composition lines follow: two AFPAI12 items for each of three employees.
        Assert.Equal(6, linhas.Skip(3).Count(Function(l) l.StartsWith("composicaocontribuicao;11222333000181;")))
        ' 3 contribution lines plus 6 composition lines give 9 in all.
        Assert.Equal(9, linhas.Length)
        ' A rescission run carrying 13th-salary bases adds a type-23 record with the employee's own base.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (233, 2, 2023, 5, 98, 30, 'S')",
                 "INSERT INTO AFPAI20 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (233, 2, 2023, 5, 98, 701, 1, 1, 1000)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, Rescisao, BasePrev13, Valor_Patro13, Valor_Func13, valor_TXADM13, TaxaAtuarial13, BasePrev13Func) VALUES (233, 2, 2023, 5, 98, 701, 'Sim', 1000, 200, 88, 4, 2, 800)")
        ' A new screen with pessoas and composição unchecked, so the second run writes mmaaaa.txt
        ' again with the added rescission movement 98.
        Using f As New FourPrevForm
            Dialogos.Capturar(Sub() f.Show())
            X(f, "pessoasCheckBox").Checked = False
            X(f, "ComposicaoContribuicoesCheckBox").Checked = False
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Dialogos.Capturar(Sub() X(f, "gerarButton").PerformClick()).ToArray())
        End Using
        ' Chapa 701's type-23 line ends with that run's 13th-salary values, written with comma
        ' decimals: base 1000, employer 200, admin fee 4, actuarial 2, employee base 800 and
        ' employee contribution 88.
        Assert.Contains(File.ReadAllLines(Path.Combine(pasta, "mmaaaa.txt")), Function(l) l.StartsWith("contribuicao;11222333000181;11144477735;15/06/1980;701;1;2023;5;1;23;") AndAlso l.EndsWith(";1000,00;200,00;4,00;2,00;800,00;88,00;"))
    End Sub

    <Fact>
    Public Sub Atuarial2021ConsultaTrazOSeguradoAtivo()
        ' Company 235, December 2024: one active employee 801 of function 41 with a single
        ' calculated item of 4200.
        Contexto(235, 2024, 12)
        ' Birth and admission dates left empty: GetSeguradosAtivos21 cannot yet convert a filled one.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, TetoConstitucional) VALUES (235, 2024, 12, 30000)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, CGC) VALUES (235, 1, 2024, 12, '11222333000181')",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (235, 1, '1')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva) VALUES (235, 1, 2024, 12, 41, 'PROFESSOR', 1)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, TIPOPREV, CGFUNCAO, TIPMOVTO, VINCRAIS) VALUES (235, 1, 2024, 12, 801, 1, 0, 2, 41, 1, 30)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, CPF) VALUES (235, 1, 801, 'JOAO ATUARIO', '11144477735')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (235, 1, 2024, 12, 99, 801, 1, 1, 4200)")
        Using f As New Atuarial2021Form
            ' Neither opening nor consulting may raise any message.
            Assert.Empty(Dialogos.Capturar(Sub() f.Show()))
            Assert.Empty(Dialogos.Capturar(Sub() X(f, "consultarButton").PerformClick()))
            Assert.Equal("Informações prontas para serem exportadas", X(f, "informacaoLabel").Text)
            Assert.True(X(f, "exportarButton").Enabled)
            ' The grid's rows are read late-bound, so Matricula and RemuneracaoMensal are resolved
            ' at run time.
            Dim ativos = CType(X(f, "ativosGridControl").DataSource, IEnumerable).Cast(Of Object).ToList()
            Assert.Equal(801, CInt(ativos.Single().Matricula))
            ' The monthly pay equals the single AFPAI12 value, 4200.
            Assert.Equal(4200D, CDec(ativos.Single().RemuneracaoMensal))
        End Using
    End Sub



End Class
