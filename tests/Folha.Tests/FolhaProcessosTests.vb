Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Payroll and process screens opened as the launcher opens them: the calculation over a range
''' of periods, the calculation's consultation and its receipt, the payroll report, the absences
''' register, the MANAD file, the ConsigNet deductions file and the transparency portal's nominal
''' report. Companies 30 to 34.
''' </summary>
<Collection("Banco")>
Public Class FolhaProcessosTests

    ''' <summary>Removes every row of the company from the tables these tests fill.</summary>
    Private Shared Sub Limpa(empresa As Integer)
        For Each t In {"AFPAI01", "AFPAI02", "AFPAI03", "AFPAI06", "AFPAI07", "AFPAI09", "AFPAI12", "AFPAI19", "AFPAI35", "AFWAI07", "MOVIMENTO", "VALORES", "Faltas", "ConsigNet"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = @e", New With {.e = empresa})
        Next
    End Sub

    ''' <summary>The period's company, firm and role 12, and employee chapa of that period (MostrarSegunda left NULL, as the employee register leaves it).</summary>
    Private Shared Sub Competencia(empresa As Integer, ano As Integer, mes As Integer, Optional firma As Integer = 1)
        Dim p = New With {.e = empresa, .f = firma, .a = ano, .m = mes}
        Executa("INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP, RazaoSocial, HMES) VALUES (@e, @a, @m, 'PREFEITURA', 'PREFEITURA', 200)", p)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, UF, Cidade, ApenasIRRF13ad) VALUES (@e, @f, @a, @m, 'PREFEITURA', '46523015000135', 'SP', 'Campinas', 0)", p)
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, ADICIONAL) VALUES (@e, @f, @a, @m, 12, 'PROFESSOR', 1, 2, 'N')", p)
        Executa("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (@e, @f, @a, @m, 1, 'EDUCACAO')", p)
        If Valor(Of Integer)("SELECT COUNT(*) FROM Brazao") = 0 Then Executa("INSERT INTO Brazao (Brazao) VALUES (NULL)")
    End Sub

    Private Shared Sub Empregado(empresa As Integer, ano As Integer, mes As Integer, chapa As Integer, nome As String, Optional firma As Integer = 1)
        Dim p = New With {.e = empresa, .f = firma, .a = ano, .m = mes, .c = chapa, .n = nome}
        If Valor(Of Integer)(String.Format("SELECT COUNT(*) FROM AFPAI09 WHERE CODEMP = {0} AND CODFIRMA = {1} AND CHAPA = {2}", empresa, firma, chapa)) = 0 Then
            Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, PIS, DTNASC, SEXO, Qualificacao) VALUES (@e, @f, @c, 1, @n, '11144477735', '12345678900', '1980-05-01', 'F', 1)", p)
        End If
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, SALARIO, TipSal, JORESP, CATEGORIA, TIPOPREV, TIPMOVTO, SECAO, CALCULO, CALC_AFAST, VINCRAIS, DTFGTS) " &
                "VALUES (@e, @f, @a, @m, @c, 1, 0, '2015-01-10', 12, 'PROFESSOR', '60', 1500, '1', 200, 1, 1, 1, 1, 'S', 'S', 10, '2015-01-10')", p)
    End Sub

    Private Shared Sub Item(empresa As Integer, ano As Integer, mes As Integer, codigo As Integer, descricao As String, codTab As String, Optional firma As Integer = 1)
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, ANIV_CALC, INCINSS, INCIRRF, INCFGTS, Ativo, VARIAVEL, Rescisao, Transparencia, TransparenciaBruto) " &
                "VALUES (@e, @f, @a, @m, @c, @d, @d, @t, 'F', 'V', 'S', 'N', 'N', 'N', 1, 'V', 'Sim', 1, 1)",
                New With {.e = empresa, .f = firma, .a = ano, .m = mes, .c = codigo, .d = descricao, .t = codTab})
    End Sub

    Private Shared Sub Calculado(empresa As Integer, ano As Integer, mes As Integer, chapa As Integer, codigo As Integer, valor As Decimal, Optional firma As Integer = 1)
        Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (@e, @f, @a, @m, 99, @c, 1, @i, 30, @v, 1)",
                New With {.e = empresa, .f = firma, .a = ano, .m = mes, .c = chapa, .i = codigo, .v = valor})
    End Sub

    Private Shared Sub Movimento(empresa As Integer, ano As Integer, mes As Integer, encerrado As String, Optional firma As Integer = 1)
        Executa("INSERT INTO MOVIMENTO (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo, FECHAMENTO, PAGAMENTO) VALUES (@e, @f, @a, @m, @s, 99, 10, @d, @d)",
                New With {.e = empresa, .f = firma, .a = ano, .m = mes, .s = encerrado, .d = New Date(ano, mes, 28)})
    End Sub

    ''' <summary>
    ''' Months 05 and 07 are calculated as CALCULO calculates them, each into its own AFPAI12 (the
    ''' band salary of that month), and the session goes back to its own period.
    ''' </summary>
    <Fact>
    Public Sub CalculoPeriodosCalculaCadaMesNoSeuAFPAI12()
        Limpa(30)
        For Each mes In {5, 7}
            Competencia(30, 2026, mes)
            Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, ANOS, PORC, FaixaAtiva) VALUES (30, 1, 2026, @m, '60', @v, 1, 1, 1)", New With {.m = mes, .v = 1000 + mes * 100})
            Item(30, 2026, mes, 1, "SALARIO", "01")
            Empregado(30, 2026, mes, 1, "ANA PERIODO")
            Movimento(30, 2026, mes, "N")
        Next
        Contexto(30, 2026, 6)
        Using f As New CalculoPeriodosForm
            f.Show()
            f.funcionarioTextBox.Text = "1"
            f.periodoInicialTextBox.Text = "05/2026"
            f.periodoFinalTextBox.Text = "07/2026"
            Assert.Equal({"Cálculo dos períodos concluído!"}, Clicar(f.calcularButton))
        End Using
        Assert.Equal(1500D, Valor(Of Decimal)("SELECT VALVENDES FROM AFPAI12 WHERE CODEMP = 30 AND ANO = 2026 AND MES = 5 AND CHAPA = 1 AND CODVENDES = 1"))
        Assert.Equal(1700D, Valor(Of Decimal)("SELECT VALVENDES FROM AFPAI12 WHERE CODEMP = 30 AND ANO = 2026 AND MES = 7 AND CHAPA = 1 AND CODVENDES = 1"))
        ' With movement 99 the screen also records the employer values of each month.
        Assert.Equal(2, Valor(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = 30 AND ANO = 2026 AND MES IN (5, 7) AND CHAPA = 1"))
        Assert.Equal(6, [Shared].Mes)
        Assert.Equal(2026, [Shared].Ano)
    End Sub

    ''' <summary>
    ''' The consultation shows the employee's bases from his VALORES row, and Imprimir opens the
    ''' receipt for that employee.
    ''' </summary>
    <Fact>
    Public Sub ConsultaMostraAsBasesEImprimeOReciboDoFuncionario()
        Limpa(31)
        Competencia(31, 2026, 6)
        Item(31, 2026, 6, 1, "SALARIO", "01")
        Empregado(31, 2026, 6, 7, "BETO CONSULTA")
        Calculado(31, 2026, 6, 7, 1, 1500D)
        Movimento(31, 2026, 6, "N")
        Executa("INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, BASEIR, BASEFGTS, FGTS, BASEPREV, BASEPREVFUNC, VALOR_FUNC, Rescisao) VALUES (31, 1, 2026, 6, 99, 7, 1, 1365, 1500, 120, 1500, 1450, 135, 'Não')")
        Contexto(31, 2026, 6)
        Using f As New ConsultaCalculoForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of TextBox)(f, "codigoTextBox").Text = "7"
            f.BuscaNome()
            Assert.Equal(FormatNumber(1365D, 2), C(Of TextBox)(f, "baseIRRFTextBox").Text)
            Assert.Equal(FormatNumber(1500D, 2), C(Of TextBox)(f, "baseFGTSTextBox").Text)
            Assert.Equal(FormatNumber(120D, 2), C(Of TextBox)(f, "valorFGTSTextBox").Text)
            Assert.Equal(FormatNumber(1450D, 2), C(Of TextBox)(f, "baseFuncionarioTextBox").Text)
            Assert.Equal(FormatNumber(1500D, 2), C(Of TextBox)(f, "basePatronalTextBox").Text)
            Dim funcionario As String = Nothing
            NoDialogo(Of ReciboPagamentoForm)(Sub() Clicar(f, "imprimirButton"), Sub(r) funcionario = C(Of TextBox)(r, "funcionarioInicialTextBox").Text & "-" & C(Of TextBox)(r, "funcionarioFinalTextBox").Text)
            Assert.Equal("7-7", funcionario)
        End Using
    End Sub

    ''' <summary>An ordinary employee (MostrarSegunda never set) is listed in the payroll report.</summary>
    <Fact>
    Public Sub RelatorioFolhaPagamentoListaFuncionarioSemSegundaFuncao()
        Limpa(32)
        Competencia(32, 2026, 6)
        Item(32, 2026, 6, 1, "SALARIO", "01")
        Empregado(32, 2026, 6, 3, "CELIA FOLHA")
        Calculado(32, 2026, 6, 3, 1, 2100D)
        Movimento(32, 2026, 6, "S")
        Contexto(32, 2026, 6)
        Using f As New RelatorioFolhaPagamentoForm
            f.Show()
            File.Delete(Path.Combine(Ambiente.Dados, "relatorio_FolPagAlfNum.txt"))
            Clicar(f, "imprimirButton")
        End Using
        Assert.Contains("CELIA FOLHA", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_FolPagAlfNum.txt")))
    End Sub

    ''' <summary>Changing the return of a several-day absence saves the new return and days.</summary>
    <Fact>
    Public Sub FaltaDeVariosDiasAlteradaESalva()
        Limpa(33)
        Competencia(33, 2026, 4)
        Empregado(33, 2026, 4, 5, "DORA FALTA")
        Executa("INSERT INTO Faltas (CODEMP, CODFIRMA, CHAPA, DIGITO, INICIO, RETORNO, DIAS, TIPOFALTA) VALUES (33, 1, 5, 1, '2026-04-06', '2026-04-08', 3, 1)")
        Contexto(33, 2026, 4)
        Using f As New LancamentosFaltasForm
            Dialogos.Capturar(Sub() f.Show())
            Clicar(f, "ultimoButton")
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "dataRetornoTextBox").Text = "09/04/2026"
            C(Of TextBox)(f, "diasTextBox").Text = "4"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        Assert.Equal(#4/9/2026#, Valor(Of Date)("SELECT RETORNO FROM Faltas WHERE CODEMP = 33 AND CHAPA = 5"))
        Assert.Equal(4, Valor(Of Integer)("SELECT DIAS FROM Faltas WHERE CODEMP = 33 AND CHAPA = 5"))
    End Sub

    ''' <summary>The MANAD file opens with its 0000 header and has one K050 line per worker.</summary>
    <Fact>
    Public Sub ManadTemCabecalhoETrabalhadores()
        Limpa(34)
        Competencia(34, 2025, 3)
        Empregado(34, 2025, 3, 11, "EVA MANAD")
        Empregado(34, 2025, 3, 12, "FABIO MANAD")
        Movimento(34, 2025, 3, "S")
        ' A second calculation of the period, of type 13, holding EVA's salary.
        Item(34, 2025, 3, 1, "SALARIO", "01")
        Executa("INSERT INTO MOVIMENTO (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo, FECHAMENTO, PAGAMENTO) VALUES (34, 1, 2025, 3, 'S', 98, 13, '2025-03-28', '2025-03-28')")
        Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (34, 1, 2025, 3, 98, 11, 1, 1, 30, 2000, 1)")
        Contexto(34, 2025, 3)
        Dim pasta = Path.Combine(Ambiente.Dados, "manad")
        Using f As New ManadForm
            Dialogos.Capturar(Sub() f.Show())
            f.MesIniTextBox.Text = "03" : f.AnoIniTextBox.Text = "2025"
            f.MesFimTextBox.Text = "03" : f.AnoFimTextBox.Text = "2025"
            f.ApenasFuncioRadioButton.Checked = True
            f.SessentaUmRadioButton.Checked = True
            f.DestinoTextBox.Text = pasta
            f.NomeEmpresaTextBox.Text = "TECNICO"
            f.DataServicoTextBox.Text = "01/01/2020"
            f.TelEmpresaTextBox.Text = "1933334444"
            Assert.Contains("Arquivo Gerado Com Sucesso!", Clicar(f.GerarButton))
        End Using
        Dim linhas = File.ReadAllLines(Path.Combine(pasta, "Manad (032025a032025).txt"))
        Assert.StartsWith("0000|PREFEITURA|46523015000135|", linhas(0))
        Assert.Contains("|3509502|", linhas(0))
        Dim k050 = linhas.Where(Function(l) l.StartsWith("K050|")).ToList
        Assert.Equal(2, k050.Count)
        Assert.Contains("|EVA MANAD|", k050(0))
        Assert.Contains("|11144477735|12345678900|", k050(0))
        Assert.Contains("|FABIO MANAD|", k050(1))
        ' EVA's K250 line for the type 13 calculation is marked as another payroll (6).
        Assert.Equal("6", linhas.Single(Function(l) l.StartsWith("K250|")).Split("|"c)(2))
    End Sub
    ''' <summary>The deductions file has a line per imported instalment with the amount the calculation deducted.</summary>
    <Fact>
    Public Sub ConsigNetGeraDescontosEfetuados()
        Limpa(32)
        Competencia(32, 2026, 8)
        Empregado(32, 2026, 8, 4401, "ANA CONSIGNADA")
        Item(32, 2026, 8, 530, "CONSIGNADO", "09")
        Movimento(32, 2026, 8, "S")
        Contexto(32, 2026, 8)
        Dim retorno = Path.Combine(Ambiente.Dados, "consignet32.txt")
        File.WriteAllLines(retorno, {"01" & "000000004401" & "11144477735" & "0000000530" & "000000000150.75" & "003" & "012" & "000000000077"})
        Dim arquivo As String
        Using f As New IntegracaoConsigNetForm
            f.Show()
            f.CarregarRetorno(retorno)
            Assert.True(f.Importar())
            ' Importing again changes the same rows.
            Assert.True(f.Importar())
            Calculado(32, 2026, 8, 4401, 530, 150.75D)
            arquivo = f.GerarDescontosEfetuados(Ambiente.Dados)
        End Using
        ' No audit entity is registered for the company, so its unit is 00.
        Assert.Equal({"00" & "000000004401" & "11144477735" & "0000000530" & "000000000015075" & "000000000000" & Space(60)}, File.ReadAllLines(arquivo))
    End Sub

    ''' <summary>The nominal report (type 1) lists both employees of the period, on screen and in its CSV.</summary>
    <Fact>
    Public Sub TransparenciaNominalListaOsFuncionarios()
        Limpa(33)
        Competencia(33, 2026, 5)
        Item(33, 2026, 5, 1, "SALARIO", "01")
        Item(33, 2026, 5, 501, "INSS", "11")
        For Each chapa In {21, 22}
            Empregado(33, 2026, 5, chapa, "SERVIDOR " & chapa)
            Calculado(33, 2026, 5, chapa, 1, 2000D)
            Calculado(33, 2026, 5, chapa, 501, 150D)
        Next
        Movimento(33, 2026, 5, "S")
        Contexto(33, 2026, 5)
        Dim lista As List(Of Transparencia) = Nothing
        Using f As New TransparenciaForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of RadioButton)(f, "tipoRelatorio1RadioButton").Checked = True
            Assert.Empty(Dialogos.Capturar(Sub() lista = f.Gera()))
        End Using
        Assert.Equal({21, 22}, lista.Select(Function(t) t.Codigo).OrderBy(Function(c) c))
        Dim csv = File.ReadAllLines("C:\Transparencia52026.csv")
        Assert.Equal(3, csv.Length)
        Assert.StartsWith("21;SERVIDOR 21;", csv(1))
    End Sub

    ''' <summary>A mistyped incorporation year on the calculation screen is refused with a message. Company 420.</summary>
    <Fact>
    Public Sub CalculoRecusaAnoDeIncorporacaoNaoNumerico()
        Contexto(420, 2026, 6)
        Using f As New CalculoForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of TextBox)(f, "AnoIncorpTextBox").Text = "2O26"
            Assert.Contains("Ano de incorporação incorreto!", Clicar(f, "calcularButton"))
        End Using
    End Sub

    ''' <summary>The employer's indemnified 13th counts a notice of 30 days plus 3 a year from the second, at most 90: 26 years of service give 90 days. Company 421.</summary>
    <Fact>
    Public Sub AvisoDoDecimoTerceiroIndenizadoVaiAte90Dias()
        Contexto(421, 2026, 6)
        Using f As New CalculoForm
            f.afastamentoList = New List(Of Afastamento)
            f.CalculoRescisaoForm = New MarcacaoCalculoRescisorio With {.BaseCalculo13 = 6000}
            Dim funcionario As New Funcionario With {.DataAdmissao = #1/10/2000#, .DataDemissao = #6/20/2026#}
            f.TEMPO_SERVICO(funcionario, Nothing, Nothing, "")
            Assert.Empty(Dialogos.Capturar(Sub() f.DecimoTerceiroIndenizadoEmpregador(funcionario, Nothing)))
            Assert.Equal(90D, CDec(X(f, "HorasAvisoPrevio")))
        End Using
    End Sub

End Class
