Imports System.IO
Imports System.Text.RegularExpressions
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The schema a new database gets, and the SQL Server answers the screens depend on: types of
''' sums and CASE results, the spelling of aliases, the databases a backup can name.
''' </summary>
<Collection("Banco")>
Public Class EsquemaTests
    ''' <summary>Runs acao with the program's database set to a name never opened before.</summary>
    Private Shared Sub EmBancoNovo(nome As String, acao As Action)
        ' The current name is kept so the Finally can put it back even when acao throws. Otherwise
        ' later tests would keep querying the new database. xUnit runs the classes of the "Banco"
        ' collection one at a time, so swapping this shared value does not race with another test.
        Dim anterior = [Shared].Banco
        Try
            ' Every query acao makes while this name is set goes to that database. The name must
            ' not have been used before, or the case stops showing what a fresh database gets.
            [Shared].Banco = nome
            acao()
        Finally
            [Shared].Banco = anterior
        End Try
    End Sub

    ''' <summary>What the program wrote to pasta\nome: under MONO_IOMAP a "pasta\nome" the program
    ''' creates and then appends to may be a file of that whole name beside pasta; both are read,
    ''' then removed.</summary>
    Private Shared Function Escrito(pasta As String, nome As String) As String
        ' The search covers all of Ambiente.Dados, recursively, for names ending in nome, which
        ' may itself hold a wildcard: "Leiautes-*" gives the pattern "*Leiautes-*". Only paths
        ' containing pasta's last segment are kept. With pasta ending in "prevcomp40", both
        ' prevcomp40\Leiautes-x and a sibling file literally named "prevcomp40\Leiautes-x" match.
        Dim arquivos = Directory.GetFiles(Ambiente.Dados, "*" & nome, SearchOption.AllDirectories).Where(Function(a) a.Contains(Path.GetFileName(pasta))).ToList()
        ' Contents are joined with no separator, in the order GetFiles returned them. A count over
        ' the result therefore covers both locations together.
        Dim texto = String.Join("", arquivos.Select(AddressOf File.ReadAllText))
        ' Deleting after reading stops a later run from finding this run's files and counting them
        ' again.
        arquivos.ForEach(AddressOf File.Delete)
        Return texto
    End Function

    <Fact>
    Public Sub BancoNovoTemAsTabelasEColunasQueAsTelasCriam()
        ' Every table a Business class creates (CREATE TABLE) or widens (ALTER TABLE ... ADD) when a
        ' screen opens is there in a database no screen has opened. FTP_FOLHA is MariaDB's.
        Dim fonte = String.Join(vbLf, Directory.GetFiles(Path.Combine(Ambiente.Raiz, "001_Business", "src"), "*.vb").Select(AddressOf File.ReadAllText))
        ' Split string literals are joined into one literal: a closing quote, &, an optional _
        ' continuation, the line break and the next line's opening quote are all removed. For
        ' example, "CREATE TABLE T (" & _ followed by "X int)" becomes a single literal, so the
        ' patterns below see the whole statement.
        fonte = Regex.Replace(fonte, """\s*&\s*_?\s*\r?\n\s*""", "")
        Dim consultas As New List(Of String)
        ' Each created table becomes a COUNT(*) query that throws if the table is absent. For
        ' example, "CREATE TABLE AFPAI19 (" yields "SELECT COUNT(*) FROM AFPAI19".
        For Each m As Match In Regex.Matches(fonte, "CREATE TABLE (\w+) *\(", RegexOptions.IgnoreCase)
            ' The comparison ignores case, so any spelling of FTP_FOLHA is left out.
            If Not m.Groups(1).Value.Equals("FTP_FOLHA", StringComparison.OrdinalIgnoreCase) Then consultas.Add("SELECT COUNT(*) FROM " & m.Groups(1).Value)
        Next
        ' Group 2 takes everything after ADD up to the literal's closing quote. ADD PRIMARY is
        ' skipped by the lookahead, since what follows it is a key rather than columns. For
        ' example, "ALTER TABLE T ADD A int, B decimal(10,2)" gives group 2 = "A int, B
        ' decimal(10,2)".
        For Each m As Match In Regex.Matches(fonte, "ALTER TABLE (\w+)\s+ADD\s+(?!PRIMARY)([^""]+)""", RegexOptions.IgnoreCase)
            ' A comma is a split point only if no ')' follows it before a '('. This means commas
            ' inside parentheses are kept: "A int, B decimal(10,2)" splits into "A int" and " B
            ' decimal(10,2)", not three pieces.
            For Each coluna In Regex.Split(m.Groups(2).Value, ",(?![^(]*\))")
                ' The first word of each trimmed piece is the column name. COUNT(B) on table T
                ' throws when column B is missing.
                consultas.Add("SELECT COUNT(" & coluna.Trim().Split(" "c)(0) & ") FROM " & m.Groups(1).Value)
            Next
        Next
        ' This floor stops the regexes from matching nothing (for example, if the source folder
        ' moved), which would let the empty-failures check pass with nothing tested.
        Assert.True(consultas.Count > 50)
        Dim falhas As New List(Of String)
        ' All queries run inside one switch to the new database. Failures are collected instead of
        ' thrown, so a single run lists every missing table and column.
        EmBancoNovo("FolhaEsquemaNovo",
            Sub()
                For Each consulta In consultas
                    Try
                        ' The value is discarded; only whether the query throws matters.
                        Valor(consulta)
                    Catch ex As Exception
                        falhas.Add(consulta & ": " & ex.Message)
                    End Try
                Next
            End Sub)
        Assert.Empty(falhas)
    End Sub

    <Fact>
    Public Sub FaixaSalarialGuardaCodigoDeLetraEAlgarismo()
        Contexto(42, 2025, 1)
        ' Company 42's bands are removed first, so the read-back at the end can only find what
        ' this run saved.
        Executar("DELETE FROM AFPAI19 WHERE CODEMP = 42")
        Using f As New FaixaSalarialForm
            f.Show()
            X(f, "novoButton").PerformClick()
            ' The code mixes a letter and a digit. The read-back checks that it comes back exactly
            ' as "A1".
            X(f, "faixaTextBox").Text = "A1"
            X(f, "valorTextBox").Text = "1500,00"
            ' An empty result means the save raised no message.
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        Assert.Equal("A1", (New FaixaSalarialBusiness).GetFaixaSalarial("A1").Codigo)
    End Sub

    <Fact>
    Public Sub BackupDiarioCopiaUmBancoAindaNaoAberto()
        Contexto(37, 2022, 6)
        Dim destino = Path.Combine(Ambiente.Dados, "servidor37")
        ' The INI has one [CaminhoBancoDados] entry, key 1, pointing at destino. Entries are
        ' separated by LF only.
        Dim ini = "[CaminhoBancoDados]" & vbLf & "1=" & destino & vbLf
        File.WriteAllText("C:\SyveLio\Folha.ini", ini)
        Dim msgs As List(Of String) = Nothing
        ' The Finally removes the INI even if the form throws, so other cases never see it.
        Try
            ' The backup runs against a database name opened for the first time here.
            EmBancoNovo("FolhaBackup37",
                Sub()
                    Using f As New BackupDiarioForm
                        ' The backup happens inside Show, so every dialog it raises ends up in
                        ' msgs.
                        msgs = Dialogos.Capturar(Sub() f.Show())
                    End Using
                End Sub)
        Finally
            File.Delete("C:\SyveLio\Folha.ini")
        End Try
        Assert.Empty(msgs)
        ' The search looks anywhere under destino for exactly one .bak whose name starts with the
        ' database name.
        Assert.Single(Directory.GetFiles(destino, "FolhaBackup37*.bak", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub IntegracaoSIAMCMargemSobreProventosEDescontosDecimais()
        Contexto(35, 2025, 4)
        ' Company 35 is cleared from every table the screen reads. Then one closed movement
        ' (ENCERRADO 'S') is created, along with employee 3501 and event codes 1 and 501, both
        ' with MargemCons 1. One AFPAI12 row per event gives the values 2000 and 500, both under
        ' the same MOVTO 99 as the movement. Traced: 2.000,00 − 500,00 = 1.500,00, and 30% of that
        ' is 450,00.
        Executar("DELETE FROM Movimento WHERE CODEMP = 35", "DELETE FROM TbAudesp WHERE CODEMP = 35", "DELETE FROM AFPAI03 WHERE CODEMP = 35",
                 "DELETE FROM AFPAI06 WHERE CODEMP = 35", "DELETE FROM AFPAI07 WHERE CODEMP = 35", "DELETE FROM AFPAI09 WHERE CODEMP = 35", "DELETE FROM AFPAI12 WHERE CODEMP = 35",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (35, 1, 2025, 4, 'S', 99, 10)",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (35, 1, '2')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (35, 1, 2025, 4, 3, 'Motorista', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (35, 1, 2025, 4, 3501, 1, 1, 3, '2019-08-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (35, 1, 3501, 1, 'Vera Margem', '52998224725', '1985-02-03')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, MargemCons) VALUES (35, 1, 2025, 4, 1, 1)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, MargemCons) VALUES (35, 1, 2025, 4, 501, 1)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (35, 1, 2025, 4, 99, 3501, 1, 1, 0, 2000)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (35, 1, 2025, 4, 99, 3501, 1, 501, 0, 500)")
        Using f As New IntegracaoSIAMCForm
            f.Show()
            ' The margin percentage is typed as plain text.
            C(Of TextBox)(f, "MargemTextBox").Text = "30"
            ' gerarDadosButton is a split button. PerformButtonClick raises its button part, not
            ' the drop-down.
            Assert.Empty(Dialogos.Capturar(Sub() CType(X(f, "gerarDadosButton"), ToolStripSplitButton).PerformButtonClick()))
            ' The grid's source is read as an IList. Single fails unless exactly one row was
            ' generated, since there is one employee.
            Dim linha = CType(f.integracaoGridControl.DataSource, IList).Cast(Of Object)().Single()
            ' 30% of 2.000,00 earnings less 500,00 deductions.
            Assert.Equal("450,00", CStr(CObj(linha).ValorMargem))
        End Using
    End Sub

    <Fact>
    Public Sub FourPrevPessoasLeSexoEEscolaridadeDeQuemNaoTemInstrucao()
        Contexto(36, 2023, 5)
        ' Employee 3601 has SEXO 'F' and no schooling column in the insert, so schooling is read
        ' from an empty column.
        Executar("DELETE FROM TbAudesp WHERE CODEMP = 36", "DELETE FROM AFPAI07 WHERE CODEMP = 36", "DELETE FROM AFPAI09 WHERE CODEMP = 36",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (36, 1, '1')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, TIPOPREV, CGFUNCAO, TIPMOVTO, DTAADMISSAO) VALUES (36, 1, 2023, 5, 3601, 1, 0, 2, 41, 1, '2010-03-01')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, CPF, DTNASC, SEXO, ESTCIVIL) VALUES (36, 1, 3601, 'ANA SEM INSTRUCAO', '11144477735', '1980-06-15', 'F', 'S')")
        Dim pasta = Path.Combine(Ambiente.Dados, "fourprev36")
        ' The destination folder exists before the screen writes to it.
        Directory.CreateDirectory(pasta)
        Using f As New FourPrevForm
            ' Messages raised while opening are captured and not checked.
            Dialogos.Capturar(Sub() f.Show())
            ' Only the people file is left selected, so only it is generated.
            X(f, "pessoasCheckBox").Checked = True
            X(f, "ComposicaoContribuicoesCheckBox").Checked = False
            X(f, "contribuicoesCheckBox").Checked = False
            X(f, "destinoTextBox").Text = pasta
            ' Read with her sex (2) and a schooling of 0, she is valid (status 2), so no report of
            ' invalid records is offered.
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Dialogos.Capturar(Sub() X(f, "gerarButton").PerformClick()).ToArray())
            ' The list the form keeps as PessoasPrevList must hold exactly one person, 3601.
            Assert.Equal(2, CType(X(f, "PessoasPrevList"), IEnumerable).Cast(Of Business.PessoasPrev)().Single().Status)
        End Using
    End Sub

    <Fact>
    Public Sub PrevidenciaComplementarGeraOsDoisArquivosDeCadaInscrito()
        Contexto(40, 2026, 6)
        ' Company 40's employees, personal data and values are cleared, so only the three below
        ' exist.
        Executar("DELETE FROM AFPAI07 WHERE CODEMP = 40", "DELETE FROM AFPAI09 WHERE CODEMP = 40", "DELETE FROM AFPAI12 WHERE CODEMP = 40")
        ' Employees 4001 and 4002 are enrolled (Prev 1) and 4003 is not (Prev 0). The anonymous
        ' type's properties carry the names of the @Chapa, @Prev and @Cpf parameters.
        For Each p In {New With {.Chapa = 4001, .Prev = 1, .Cpf = "39053344705"}, New With {.Chapa = 4002, .Prev = 1, .Cpf = "52998224725"}, New With {.Chapa = 4003, .Prev = 0, .Cpf = "11144477735"}}
            Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID, TipoPrev, PrevidenciaComplementar) VALUES (40, 1, 2026, 6, @Chapa, 1, 1, 1, '2018-04-01', 0, 1, @Prev)", p)
            ' Every person gets the same phone, DDD "19" plus "32321000", and the same mobile,
            ' "19" plus "987654321".
            Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, RG, DDD, TELEFONE, celddd, celfone) VALUES (40, 1, @Chapa, 1, 'Previdente', @Cpf, '1979-09-09', '12.345.678-9', '19', '32321000', '19', '987654321')", p)
            ' All three have a value row, so leaving 4003 out can only come from
            ' PrevidenciaComplementar.
            Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (40, 1, 2026, 6, 99, @Chapa, 1, 1, 0, 3000)", p)
        Next
        Dim destino = Path.Combine(Ambiente.Dados, "prevcomp40")
        Directory.CreateDirectory(destino)
        Using f As New PrevidenciaComplementarForm
            f.Show()
            ' The percentage uses a comma decimal, 7,5.
            C(Of TextBox)(f, "percentualContribuicaoTextBox").Text = "7,5"
            f.adesaoAutomaticaComboBox.SelectedIndex = 0
            f.migracaoComboBox.SelectedIndex = 1
            f.destinoTextBox.Text = destino
            ' The layout files are generated first; the return file is generated afterwards.
            Assert.Equal({"Arquivos Gerados com Sucesso!"}, Clicar(f, "gerarButton").ToArray())
            Assert.Equal({"Arquivo de Retorno Gerado com Sucesso!"}, Clicar(f, "retornoButton").ToArray())
        End Using
        ' Escrito also deletes what it read, so a later run starts with no output in the folder.
        Dim leiaute = Escrito(destino, "Leiautes-*")
        ' Splitting on both CRLF and LF, with empty entries dropped, makes each element one
        ' non-empty line.
        Dim retorno = Escrito(destino, "ArquivoRetorno-*").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        For Each cpf In {"39053344705", "52998224725"}
            Assert.Contains(cpf, leiaute)
            ' Each enrolled CPF must appear on exactly two return lines.
            Assert.Equal(2, retorno.Count(Function(l) l.Contains(cpf)))
        Next
        ' Employee 4003 is not enrolled, so its CPF must be absent.
        Assert.DoesNotContain("11144477735", leiaute)
        ' Two enrolled people with two lines each makes 4, which leaves no line for anyone else.
        Assert.Equal(4, retorno.Length)
        ' The phone and the mobile are DDD followed by the number.
        Assert.Equal(2, Regex.Matches(leiaute, "1932321000 ").Count)
        ' Two matches means one per enrolled person. The trailing space requires the field to end
        ' right after the number.
        Assert.Equal(2, Regex.Matches(leiaute, "19987654321 ").Count)
    End Sub
End Class
