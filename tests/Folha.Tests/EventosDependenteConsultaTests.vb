Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The dependants register and the calculation consultation, opened as their launcher buttons open
''' them (company 110, July 2026; company 61, August 2026) and driven through the handlers joined for
''' them; what the register saved is read back through DependenteBusiness.
''' </summary>
<Collection("Banco")>
Public Class EventosDependenteConsultaTests
    ''' <summary>
    ''' Runs each command in order on one connection opened here. A command that starts with "IF NOT
    ''' EXISTS" is handed to Garantir, which uses its own connection, so only plain statements run
    ''' on this one.
    ''' </summary>
    Private Shared Sub Executar(ParamArray comandos As String())
        Using banco = (New Connection).banco
            banco.Open()
            For Each comando In comandos
                ' A seed row guarded this way is inserted only when missing and is never deleted,
                ' so it stays in the database across runs. The DELETE commands clear only the rows
                ' keyed by the test's own employee numbers.
                If comando.StartsWith("IF NOT EXISTS") Then Garantir(comando) : Continue For
                Using cmd As New SqlCommand(comando, banco)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ' "IF NOT EXISTS (SELECT 1 FROM x WHERE y) INSERT ..." run as a count and an insert.
    Private Shared Sub Garantir(comando As String)
        ' Requires the exact prefix "IF NOT EXISTS (SELECT 1 " and the text ") INSERT". The split
        ' is limited to two parts, so only the first ") INSERT" divides the command. For example,
        ' "IF NOT EXISTS (SELECT 1 FROM T WHERE Codigo = 3) INSERT INTO T ..." gives "FROM T WHERE
        ' Codigo = 3" and " INTO T ...".
        Dim partes = comando.Substring("IF NOT EXISTS (SELECT 1 ".Length).Split(New String() {") INSERT"}, 2, StringSplitOptions.None)
        ' Dapper opens the closed connection for the count. The rebuilt "INSERT INTO ..." does not
        ' start with "IF NOT EXISTS", so Executar runs it directly instead of calling back into
        ' Garantir.
        If Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) " & partes(0)).Single() = 0 Then Executar("INSERT" & partes(1))
    End Sub

    ''' <summary>
    ''' Takes name and index pairs, such as ("sexoComboBox", 1), and sets each combo box's
    ''' SelectedIndex. An odd number of arguments fails on pares(i + 1) at the last name.
    ''' </summary>
    Private Shared Sub Escolher(f As Form, ParamArray pares As Object())
        For i = 0 To pares.Length - 1 Step 2
            C(Of System.Windows.Forms.ComboBox)(f, CStr(pares(i))).SelectedIndex = CInt(pares(i + 1))
        Next
    End Sub

    <Fact>
    Public Sub DependenteIncluiAlteraExcluiEImprime()
        ' The company, firm, year and month passed here (110, 1, 2026, 7) are the same keys the
        ' rows below are inserted with.
        Call New Utils().AlimentaShared(110, 1, 2026, 7, "BW", False, 99)
        ' Dependants, registers and names for both employees are deleted before they are inserted,
        ' so a rerun starts from the same rows. The first employee's dependant has code 1, a CPF
        ' and income tax 'S'; the second employee's dependant has income tax 'N'.
        Executar("DELETE FROM AFPAI08 WHERE CODEMP = 110 AND CHAPA IN (990101, 990102)",
                 "DELETE FROM AFPAI07 WHERE CODEMP = 110 AND CHAPA IN (990101, 990102)",
                 "DELETE FROM AFPAI09 WHERE CODEMP = 110 AND CHAPA IN (990101, 990102)",
                 "IF NOT EXISTS (SELECT 1 FROM [FolhaAuxiliar].[dbo].Tabela7 WHERE Codigo = 3) INSERT INTO [FolhaAuxiliar].[dbo].Tabela7 (Codigo, Descricao) VALUES (3, 'Filho(a) ou enteado(a)')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, VINCRAIS) VALUES (110, 1, 2026, 7, 990101, 3, 0, 10)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (110, 1, 990101, 3, 'CARLOS TITULAR', '52998224725')",
                 "INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, DTNASC, SEXO, DEPENIR, DEPENSF, TipoDependente, DEPEST, CPF) VALUES (110, 1, 2026, 7, 990101, 3, 1, 'ANA FILHA', '2015-03-10', 'F', 'S', 'S', '3', 'N', '39053344705')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, VINCRAIS) VALUES (110, 1, 2026, 7, 990102, 1, 0, 10)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (110, 1, 990102, 1, 'DORA TITULAR', '86288366757')",
                 "INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, DTNASC, SEXO, DEPENIR, TipoDependente) VALUES (110, 1, 2026, 7, 990102, 1, 1, 'EVA FILHA', '2019-01-05', 'F', 'N', '3')")
        Using f As New DependenteForm
            f.Show()
            ' Browsing goes over the employees with dependants.
            Clicar(f, "ultimoButton")
            ' Last lands on 990102 and Previous on 990101, so the assertions assume no other
            ' employee of company 110 with dependants sorts after these two.
            Assert.Equal("990102", f.funcionarioTextBox.Text)
            Clicar(f, "anteriorButton")
            Assert.Equal("990101", f.funcionarioTextBox.Text)
            Assert.Equal("CARLOS TITULAR", f.descricaoFuncionarioTextBox.Text)
            Assert.Equal("ANA FILHA", f.nomeTextBox.Text)
            ' The stored DEPENIR 'S' is shown as "Ativo".
            Assert.Equal("Ativo", f.impostoRendaComboBox.Text)
            ' The description is looked up by TipoDependente '3' in the Tabela7 row guaranteed
            ' above.
            Assert.Equal("Filho(a) ou enteado(a)", f.descricaoDependenteTextBox.Text)

            ' A new dependant: the fields marked * are required, and the CPF is not the employee's.
            Clicar(f, "novoButton")
            ' The employee on screen already has dependant code 1, and the new one is offered code
            ' 2.
            Assert.Equal("2", f.codigoTextBox.Text)
            ' With every field empty, only the name message comes back.
            Assert.Equal({"Campo Nome obrigatório!"}, Clicar(f, "salvarButton"))
            f.nomeTextBox.Text = "PEDRO FILHO"
            f.dataNascimentoTextBox.Text = "01022018"
            Assert.Equal("01/02/2018", f.dataNascimentoTextBox.Text)
            f.tipoDependenteTextBox.Text = "3"
            Escolher(f, "sexoComboBox", 1, "deficienteFisicoComboBox", 1, "estudanteComboBox", 1, "trabalhaComboBox", 1, "salarioFamiliaComboBox", 0,
                     "impostoRendaComboBox", 2, "planoSaudeComboBox", 1, "incapacitadoParaTrabalhoComboBox", 1)
            ' This is the CPF inserted into AFPAI09 for employee 990101, so the save is refused.
            f.cpfTextBox.Text = "52998224725"
            Assert.Equal({"O CPF do dependente não pode ser o mesmo do funcionário!"}, Clicar(f, "salvarButton"))
            f.cpfTextBox.Text = "11144477735"
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            ' Single fails if code 2 is missing or repeated for this employee.
            Dim salvo = (New DependenteBusiness).List("990101").Single(Function(d) d.CODIGO = 2)
            Assert.Equal("PEDRO FILHO", salvo.Nome)
            Assert.Equal(New Date(2018, 2, 1), salvo.DataNascimento.Value)
            Assert.Equal({"M", "P", "S", "S", "N", "11144477735"}, {salvo.SEXO, salvo.IMPOSTORENDA, salvo.SALARIOFAMILIA, salvo.ESTUDANTE, salvo.TRABALHA, salvo.CPF})
            Assert.Equal(3, salvo.TipoDependente)
            ' The grid holds the dependant that was already there plus the one just saved.
            Assert.Equal(2, f.dependenteGridView.RowCount)

            ' Changed through Alterar, then deleted.
            Clicar(f, "alterarButton")
            f.nomeTextBox.Text = "PEDRO FILHO SILVA"
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            ' Single on code 2 confirms the edit rewrote the same dependant instead of adding a
            ' third one.
            Assert.Equal("PEDRO FILHO SILVA", (New DependenteBusiness).List("990101").Single(Function(d) d.CODIGO = 2).Nome)

            ' The report of the employee on screen lists his dependants.
            f.funcionarioTelaCheckBox.Checked = True
            Clicar(f, "imprimirRelatorioButton", "ToolStrip1")
            ' The report output is read back as text from the Ambiente.Dados folder.
            Dim listagem = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_Dependente.txt"))
            Assert.Contains("PEDRO FILHO SILVA", listagem)
            Assert.DoesNotContain("EVA FILHA", listagem)
            ' Modelo2: the employee with his dependants.
            f.modelo2RadioButton.Checked = True
            Clicar(f, "imprimirRelatorioButton", "ToolStrip1")
            listagem = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_DependenteFuncionario.txt"))
            Assert.Contains("Dados Funcionario (1 linhas)", listagem)
            Assert.Contains("CARLOS TITULAR", listagem)
            ' One employee row and two dependant rows: the original one and the one renamed above.
            Assert.Contains("Dados Dependente (2 linhas)", listagem)

            ' The confirmation question comes first and the success message second, so the
            ' deletion went ahead after the question.
            Assert.Equal({"Deseja excluir o dependente PEDRO FILHO SILVA?", "Registro excluído com sucesso!"}, Clicar(f, "excluirButton"))
            ' Only dependant code 1 remains.
            Assert.Equal({1}, (New DependenteBusiness).List("990101").Select(Function(d) d.CODIGO))
        End Using
    End Sub

    ''' <summary>
    ''' Prepares company 61, August 2026, movement 99. Per-run rows for the two employees are
    ''' deleted (movement lines first), and the period, firm, movement, calculation type 10 and
    ''' event codes 1 and 501 are inserted only when missing.
    ''' </summary>
    Private Shared Sub PreparaConsulta()
        Call New Utils().AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Executar("DELETE FROM AFPAI12 WHERE CODEMP = 61 AND CHAPA IN (990201, 990202)",
                 "DELETE FROM AFPAI09 WHERE CODEMP = 61 AND CHAPA IN (990201, 990202)",
                 "DELETE FROM AFPAI07 WHERE CODEMP = 61 AND CHAPA IN (990201, 990202)",
                 "IF NOT EXISTS (SELECT 1 FROM AFPAI01 WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8) INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (61, 2026, 8)",
                 "IF NOT EXISTS (SELECT 1 FROM AFPAI02 WHERE CODEMP = 61 AND CODFIRMA = 1 AND ANO = 2026 AND MES = 8) INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (61, 1, 2026, 8, 'PREFEITURA')",
                 "IF NOT EXISTS (SELECT 1 FROM Movimento WHERE CODEMP = 61 AND CODFIRMA = 1 AND ANO = 2026 AND MES = 8 AND MOVTO = 99) INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo) VALUES (61, 1, 2026, 8, 99, 10)",
                 "IF NOT EXISTS (SELECT 1 FROM TipoCalculo WHERE ID = 10) INSERT INTO TipoCalculo (ID, DESCRICAO) VALUES (10, 'Folha Mensal')",
                 "IF NOT EXISTS (SELECT 1 FROM AFPAI03 WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8 AND CODVENDES = 1) INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, INCINSS, INCIRRF, INCFGTS) VALUES (61, 1, 2026, 8, 1, 'SALARIO', 'SALARIO', '01', 'S', 'S', 'S')",
                 "IF NOT EXISTS (SELECT 1 FROM AFPAI03 WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8 AND CODVENDES = 501) INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, INCINSS, INCIRRF, INCFGTS) VALUES (61, 1, 2026, 8, 501, 'INSS', 'INSS', '11', 'N', 'N', 'N')")
        ' Each employee gets a register row, a name row and two movement lines: event 1 with the
        ' salary and event 501 with the INSS. The consultation totals these, for example 2000 −
        ' 150 = 1850 for 990202.
        For Each p In {New With {.Chapa = 990201, .Nome = "ZZZ ZELIA", .Salario = 3000D, .Inss = 270D}, New With {.Chapa = 990202, .Nome = "ZZY YARA", .Salario = 2000D, .Inss = 150D}}
            Executar($"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (61, 1, 2026, 8, {p.Chapa}, 1, 0)",
                     $"INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (61, 1, {p.Chapa}, 1, '{p.Nome}')",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (61, 1, 2026, 8, 99, {p.Chapa}, 1, 1, 30, {p.Salario.ToString(CultureInfo.InvariantCulture)}, 1)",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (61, 1, 2026, 8, 99, {p.Chapa}, 1, 501, 0, {p.Inss.ToString(CultureInfo.InvariantCulture)}, 11)")
        Next
    End Sub

    ''' <summary>
    ''' Returns the employee number the consultation shows.
    ''' </summary>
    Private Shared Function Codigo(f As ConsultaCalculoForm) As String
        Return C(Of TextBox)(f, "codigoTextBox").Text
    End Function

    <Fact>
    Public Sub ConsultaAbreNaCompetenciaENavegaPelosCalculados()
        PreparaConsulta()
        Using f As New ConsultaCalculoForm
            ' Opened with no period set on it, the screen takes the launcher's competence.
            Assert.Empty(Dialogos.Capturar(Sub() f.Show()))
            Assert.StartsWith("08 - ", f.mesComboBox.Text)
            Assert.Equal("2026", f.exercicioComboBox.Text)
            ' Type 10 is the IDTipoCalculo of the movement 99 row seeded for this period.
            Assert.StartsWith("10 - ", f.tipoCalculoComboBox.Text)

            Clicar(f, "ultimoButton")
            Assert.Equal("990202", Codigo(f))
            ' The grid's source holds one row per event plus a closing TOTAL row, in the order
            ' asserted next.
            Dim linhas = CType(f.consultaGridControl.DataSource, List(Of ConsultaCalculo))
            Assert.Equal({"1 - SALARIO", "501 - INSS", "TOTAL"}, linhas.Select(Function(l) l.Descricao))
            ' FormatNumber uses the current culture, so the expected text is built the same way
            ' the liquid column appears.
            Assert.Equal(FormatNumber(1850D, 2), linhas.Last().Liquido)
            Clicar(f, "anteriorButton")
            Assert.Equal("990201", Codigo(f))
            ' 3000 − 270 = 2730 for the first employee.
            Assert.Equal(FormatNumber(2730D, 2), CType(f.consultaGridControl.DataSource, List(Of ConsultaCalculo)).Last().Liquido)

            ' In alphabetical order the last one is the other employee.
            Clicar(f, "alfabericaButton")
            Clicar(f, "ultimoButton")
            Assert.Equal("990201", Codigo(f))
            Clicar(f, "anteriorButton")
            Assert.Equal("990202", Codigo(f))
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaRecusaTipoDeCalculoAusenteDaCompetencia()
        PreparaConsulta()
        Using f As New ConsultaCalculoForm
            ' Only calculation type 10 was seeded for the period, so type 20, set before Show,
            ' finds no calculation.
            f.IDTipoCal = 20
            Assert.Equal({"Calculo não encontrado!"}, Dialogos.Capturar(Sub() f.Show()))
        End Using
    End Sub

End Class
