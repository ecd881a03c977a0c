Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The payslip, general employee report, vacation situation and transparency screens, opened as
''' their launcher buttons open them and driven through the handlers joined for them; what they
''' print is read back from the printer and report stand-ins' files.
''' </summary>
<Collection("Banco")>
Public Class EventosReciboRelatoriosTests
    ''' <summary>
    ''' Shared across instances, so the rows from Preparar go in once per process even though xUnit
    ''' builds a new instance for every test.
    ''' </summary>
    Private Shared dados As Boolean

    ''' <summary>
    ''' Contexto runs before each test, so the theory below, which moves the context to another
    ''' company, does not leave it moved for the next test.
    ''' </summary>
    Public Sub New()
        Contexto()
        Preparar()
    End Sub

    Private Shared Sub Contexto()
        Dim u As New Utils
        u.AlimentaShared(222, 1, 2024, 3, "BW", False, 99)
    End Sub

    ''' <summary>Firm 222/1 in 03/2024, calculated and closed, with two employees and their vacation periods.</summary>
    Private Shared Sub Preparar()
        ' The flag turns every call after the first into a no-op, so the fixed keys below are
        ' inserted once.
        If dados Then Exit Sub
        dados = True
        ' The transparency screen keeps its defaults in a table its Business class creates.
        Call New TransparenciaBusiness().CreateTablePadraoTransparencia()
        ' Employee 7001 has a salary item of 2500 in movement 99 and a vacation period with a
        ' 30-day balance; employee 7002 has no items and has already taken all 30 days, which is
        ' the split the vacation report checks. The closed Movimento row of type 10 is what the
        ' payslip screen offers as "10 - Mensal".
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HOLERITH, Recibo, Assinatura, FaixaSalarial, QtdQuinquenio, TamanhoFonte) VALUES (222, 2024, 3, 0, '1', 'Sim', '0', 0, 7)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, ENDER, Numero, BAIRRO, CIDADE, UF, CEP, TIPO_PREV) VALUES (222, 1, 2024, 3, 'PREFEITURA RECIBO', '11222333000181', 'Rua A', '10', 'Centro', 'Campinas', 'SP', '13000000', 'R')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (222, 1, 2024, 3, 'S', 99, 10)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (222, 1, 2024, 3, 1, 'Educação')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (222, 1, 2024, 3, 5, 'Professor', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc, FuncaoComissao, DescricaoFComissao) VALUES (222, 1, 2024, 3, 7001, 1, 1, 5, 'Professor', '2020-02-01', 0, 30, 0, 0, 9, 'Diretora')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS) VALUES (222, 1, 2024, 3, 7002, 2, 1, 5, 'Professor', '2022-01-10', 0, 30)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (222, 1, 7001, 1, 'Maria Recibo', '12345678909', '1980-05-04', 'N', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial) VALUES (222, 1, 7002, 2, 'Pedro Ferias', '98765432100', '1990-07-08', 'N')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, ocultohollerith) VALUES (222, 1, 2024, 3, 1, 'Salario Base', '01', 0)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (222, 1, 2024, 3, 99, 7001, 1, 1, 0, 2500)",
                 "INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, Saldo, Gozo, Pecunia) VALUES (222, 1, 7001, 1, '2022-02-01', '2023-01-31', '2023-12-31', 30, 0, 0)",
                 "INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, Saldo, Gozo, Pecunia) VALUES (222, 1, 7002, 2, '2022-01-10', '2023-01-09', '2023-12-09', 0, 30, 0)")
    End Sub

    <Fact>
    Public Sub ReciboImprimeHolerithNaImpressora()
        ' The printer output file is deleted first, so the read after the form closes sees only
        ' this print.
        Dim arquivo = Path.Combine(Ambiente.Dados, "impressora.txt")
        If File.Exists(arquivo) Then File.Delete(arquivo)
        ' Ano and Mes are set in the initializer, before Show; the two asserts below check the
        ' calculation type and the period the screen then offers.
        Using f As New ReciboPagamentoForm With {.Ano = 2024, .Mes = 3}
            f.Show()
            Assert.StartsWith("10 - Mensal", C(Of Windows.Forms.ComboBox)(f, "tipoCalculoComboBox").Text)
            Assert.Equal("03/2024", C(Of Windows.Forms.ComboBox)(f, "periodoInicialComboBox").Text)
            C(Of RadioButton)(f, "holerithRadioButton").Checked = True
            ' The same code at both ends limits the print to one employee.
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "7001"
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "7001"
            ' Typing the employee code fills the name box.
            Assert.Equal("Maria Recibo", C(Of TextBox)(f, "descricaoInicialTextBox").Text)
            Dim msgs = Clicar(f, "imprimirButton")
            ' Contains is used because the click may raise other messages besides the success
            ' notice.
            Assert.Contains("Holerites impressos com sucesso.", msgs)
        End Using
        ' The file is read after the Using block has disposed the form.
        Dim impresso = File.ReadAllText(arquivo)
        Assert.Contains("Maria Recibo", impresso)
        ' Compared ignoring case, so the item description matches however the slip prints it.
        Assert.Contains("Salario Base", impresso, StringComparison.OrdinalIgnoreCase)
    End Sub

    ''' <summary>
    ''' The monthly (650) and 13th-salary (651) holeriths, grouped by section with both the section
    ''' and the employee range filled: the first employee (no holerith record) is skipped and the
    ''' second one's slip takes the top of the sheet, with its FGTS base and 8% amount.
    ''' </summary>
    <Theory>
    <InlineData(650, 10, "AFPAI12")>
    <InlineData(651, 20, "AFPAI16")>
    Public Sub HolerithPorSecaoComFaixasImprimeBaseFgtsNoTopo(emp As Integer, tipo As Integer, itens As String)
        ' Each data row uses its own company code, so the rows for 650 and 651 never meet; the
        ' calculation type and the items table change along with it.
        Telas.Contexto(emp, 2024, 3)
        ' Both employees get a salary item, but only 6502 has a VALORES row: base 2400 and FGTS
        ' 192, which is 2400 × 8% = 192. Only 6502's contract row carries DTFGTS.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HOLERITH, Recibo, Assinatura, FaixaSalarial, QtdQuinquenio, TamanhoFonte) VALUES (" & emp & ", 2024, 3, 0, '1', 'Sim', '0', 0, 7)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, ENDER, Numero, BAIRRO, CIDADE, UF, CEP, TIPO_PREV) VALUES (" & emp & ", 1, 2024, 3, 'CAMARA HOLERITH', '11222333000181', 'Rua B', '20', 'Centro', 'Campinas', 'SP', '13000000', 'R')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (" & emp & ", 1, 2024, 3, 'S', 99, " & tipo & ")",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (" & emp & ", 1, 2024, 3, 1, 'Gabinete')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (" & emp & ", 1, 2024, 3, 5, 'Assessor', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS) VALUES (" & emp & ", 1, 2024, 3, 6501, 1, 1, 5, 'Assessor', '2020-02-01', 0, 30)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS, DTFGTS) VALUES (" & emp & ", 1, 2024, 3, 6502, 2, 1, 5, 'Assessor', '2021-03-01', 0, 30, '2021-03-01')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial) VALUES (" & emp & ", 1, 6501, 1, 'Ana Sem Web', '12345678909', '1980-05-04', 'N')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (" & emp & ", 1, 6502, 2, 'Bruno Fundo', '98765432100', '1990-07-08', 'N', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, ocultohollerith) VALUES (" & emp & ", 1, 2024, 3, 1, 'Salario Base', '01', 0)",
                 "INSERT INTO " & itens & " (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (" & emp & ", 1, 2024, 3, 99, 6501, 1, 1, 0, 1800)",
                 "INSERT INTO " & itens & " (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (" & emp & ", 1, 2024, 3, 99, 6502, 2, 1, 0, 2500)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, MOVTO, BaseFGTS, FGTS, BasePrev) VALUES (" & emp & ", 1, 2024, 3, 6502, 2, 1, 99, 2400, 192, 2500)")
        Dim arquivo = Path.Combine(Ambiente.Dados, "impressora.txt")
        If File.Exists(arquivo) Then File.Delete(arquivo)
        Using f As New ReciboPagamentoForm With {.Ano = 2024, .Mes = 3}
            f.Show()
            C(Of RadioButton)(f, "holerithRadioButton").Checked = True
            ' Slips are grouped by section and ordered by employee code.
            C(Of RadioButton)(f, "secaoRadioButton").Checked = True
            C(Of RadioButton)(f, "numericaRadioButton").Checked = True
            ' Section 1 to 1 and employees 6501 to 6502 cover both employees, so leaving out the
            ' first one comes from the screen's own rules, not from the range.
            C(Of TextBox)(f, "secaoInicialTextBox").Text = "1"
            C(Of TextBox)(f, "secaoFinalTextBox").Text = "1"
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "6501"
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "6502"
            Dim msgs = Clicar(f, "imprimirButton")
            Assert.Contains("Holerites impressos com sucesso.", msgs)
            ' The captured messages are joined into the failure text to show why no file was
            ' written.
            Assert.True(File.Exists(arquivo), String.Join(" | ", msgs))
        End Using
        Dim impresso = File.ReadAllText(arquivo)
        ' Splitting on the line feed and trimming also drops any trailing carriage return; the
        ' first line must be the firm name, so the remaining slip starts at the top of the sheet.
        Assert.Equal("CAMARA HOLERITH", impresso.Split(ChrW(10))(0).Trim())
        Assert.Contains("Bruno Fundo", impresso)
        Assert.DoesNotContain("Ana Sem Web", impresso)
        ' Amounts print with a decimal comma and no thousands separator: 2400 as "2400,00" and 192
        ' as "192,00".
        Assert.Contains("2400,00", impresso)
        Assert.Contains("192,00", impresso)
    End Sub

    <Fact>
    Public Sub ReciboRecusaFuncionarioInexistenteESemCalculo()
        Using f As New ReciboPagamentoForm With {.Ano = 2024, .Mes = 3}
            f.Show()
            ' This class inserts no employee 9999, so the initial employee check fails before any
            ' printing.
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "9999"
            Assert.Contains("Campo Funcionário Inicial invalido!", Clicar(f, "imprimirButton"))
        End Using
        ' This class inserts no Movimento row for this period, so the screen has no calculation
        ' type to print.
        Using f As New ReciboPagamentoForm With {.Ano = 2023, .Mes = 7}
            f.Show()
            Assert.Contains("Tipo de cálculo inválido.", Clicar(f, "imprimirButton"))
        End Using
    End Sub

    <Fact>
    Public Sub RelatorioGeralFuncionarioImprimeEfetivoComissao()
        Using f As New RelatorioGeralFuncionarioForm
            f.Show()
            ' Index 1 is the second tab.
            C(Of TabControl)(f, "TabPrincipal").SelectedIndex = 1
            Assert.False(C(Of RadioButton)(f, "inforCalculoRadioButton").Checked)
            ' Choosing this listing enables the schooling order and disables the section order.
            C(Of RadioButton)(f, "nomFuncFuncComProvAtivRadioButton").Checked = True
            Assert.True(C(Of RadioButton)(f, "ordemEscolaridadeRadioButton").Enabled)
            Assert.False(C(Of RadioButton)(f, "secaoRadioButton").Enabled)
            ' Month 13 makes the text an invalid day/month date, so printing is refused.
            C(Of TextBox)(f, "dataInicialAdmTextBox").Text = "01/13/2020"
            Assert.Contains("Campo Data de Admissão Inicial invalido!", Clicar(f, "imprimirButton"))
            C(Of TextBox)(f, "dataInicialAdmTextBox").Text = "01/01/2020"
            ' No messages means the report was written to Ambiente.Dados.
            Assert.Empty(Clicar(f, "imprimirButton"))
            Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_GeralEfetivoComissao.txt"))
            Assert.Contains("Maria Recibo", relatorio, StringComparison.OrdinalIgnoreCase)
        End Using
    End Sub

    <Fact>
    Public Sub SituacaoFeriasImprimeVencidas()
        ' Shared needs brackets because it is a keyword. The date set here falls after 7001's
        ' payment limit, so that employee's 30-day balance counts as overdue.
        [Shared].Data = New Date(2024, 3, 31)
        Using f As New SituacaoFeriasForm
            f.Show()
            Assert.Equal("Todas", C(Of Windows.Forms.ComboBox)(f, "situacaoComboBox").Text)
            C(Of Windows.Forms.ComboBox)(f, "situacaoComboBox").Text = "Vencidas"
            Dim msgs = Clicar(f, "imprimirButton")
            Assert.Empty(msgs)
            Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_SituacaoFerias.txt"))
            Assert.Contains("Maria Recibo", relatorio, StringComparison.OrdinalIgnoreCase)
            ' 7002 has no balance left, so it is left out of the overdue list.
            Assert.DoesNotContain("Pedro Ferias", relatorio, StringComparison.OrdinalIgnoreCase)
            C(Of Windows.Forms.ComboBox)(f, "situacaoComboBox").Text = "Pagas Integralmente"
            C(Of CheckBox)(f, "naoMostrarFeriasCheckBox").Checked = True
            ' Checking the box puts the situation back to "Todas", overriding the choice just
            ' made.
            Assert.Equal("Todas", C(Of Windows.Forms.ComboBox)(f, "situacaoComboBox").Text)
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "9999"
            ' The employee check runs before printing, and 9999 fails it.
            Assert.Contains("Campo Funcionário invalido!", Clicar(f, "imprimirButton"))
        End Using
    End Sub

    <Fact>
    Public Sub TransparenciaGravaPadraoDoTipoEscolhido()
        Using f As New TransparenciaForm
            f.Show()
            C(Of RadioButton)(f, "tipoRelatorio8RadioButton").Checked = True
            ' Type 8 enables the first effective/commissioned group; type 11 disables that group
            ' and enables its own.
            Assert.True(C(Of GroupBox)(f, "efetivoComissionadoGroupBox").Enabled)
            C(Of RadioButton)(f, "tipoRelatorio11RadioButton").Checked = True
            Assert.False(C(Of GroupBox)(f, "efetivoComissionadoGroupBox").Enabled)
            Assert.True(C(Of GroupBox)(f, "efetivoComissionado11GroupBox").Enabled)
            C(Of CheckBox)(f, "resumidoCheckBox").Checked = True
            ' Summarized output enables and selects the nominal list; picking the payroll option
            ' then disables it.
            Assert.True(C(Of RadioButton)(f, "relacaoNominalRadioButton").Enabled And C(Of RadioButton)(f, "relacaoNominalRadioButton").Checked)
            C(Of RadioButton)(f, "folhaPagamentoRadioButton").Checked = True
            Assert.False(C(Of RadioButton)(f, "relacaoNominalRadioButton").Enabled)
            C(Of CheckBox)(f, "resumidoCheckBox").Checked = False
            C(Of RadioButton)(f, "tipoRelatorio8RadioButton").Checked = True
            C(Of RadioButton)(f, "comissionadoRadioButton").Checked = True
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "7002"
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "7001"
            ' The screen offers to keep its choices as the default before it checks the range.
            Assert.Equal({"Deseja gravar esta marcação da tela como Padrão?", "Funcionário final deve ser maior que o funcionário inicial"}, Clicar(f, "gerarButton"))
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "7002"
            ' The CSV is written under the name the message gives, in the folder the program runs in.
            If File.Exists("C:\Transparencia32024.csv") Then File.Delete("C:\Transparencia32024.csv")
            Assert.Contains("Arquivo C:\Transparencia32024.csv gerado com sucesso.", Clicar(f, "gerarButton"))
            Assert.StartsWith("Codigo;Nome;", File.ReadAllText("C:\Transparencia32024.csv"))
        End Using
        ' Read after the form has closed; type 8 and "C" for commissioned are the choices the last
        ' generation was made with.
        Dim padrao = New TransparenciaBusiness().GetPadraoTransparencia()
        Assert.Equal("8", padrao.TipoRelatorio)
        Assert.Equal("C", padrao.Funcionario)
    End Sub

End Class
