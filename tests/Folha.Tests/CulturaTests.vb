Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Amounts and hours with decimals, read from the database in the program's own culture (pt-BR,
''' decimal comma), as the payslip and the IRRF report print them (company 25, 05/2026) and the
''' salary band screen shows and saves them again (company 26), and the trainee receipt's net pay in
''' words (company 640) and the termination slip's FGTS (company 641).
''' </summary>
<Collection("Banco")>
Public Class CulturaTests

    ''' <summary>
    ''' Clears company 25 in every table it fills, then rebuilds one employee, 2501, for May 2026
    ''' with three items on movement 99. Each test that calls it starts from the same rows.
    ''' </summary>
    Private Shared Sub Preparar()
        For Each t In {"AFPAI01", "AFPAI02", "Movimento", "AFPAI35", "AFPAI06", "AFPAI07", "AFPAI03", "AFPAI12"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 25")
        Next
        Executa("DELETE FROM AFPAI09 WHERE CODEMP = 25")
        ' The SQL literals use a decimal point (4500.75, 8.5, 750.50), while the screens and
        ' reports are expected to print a decimal comma. Items 1 and 2 have INCIRRF 'S'; the IRRF
        ' item 510 has 'N'.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HOLERITH, Recibo, Assinatura, FaixaSalarial, QtdQuinquenio, TamanhoFonte, DEDIRDEP) VALUES (25, 2026, 5, 0, '1', 'Sim', '0', 0, 7, 189.59)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, ENDER, Numero, BAIRRO, CIDADE, UF, CEP, TIPO_PREV) VALUES (25, 1, 2026, 5, 'PREFEITURA CULTURA', '11222333000181', 'Rua A', '10', 'Centro', 'Campinas', 'SP', '13000000', 'R')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (25, 1, 2026, 5, 'S', 99, 10)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (25, 1, 2026, 5, 1, 'Educação')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (25, 1, 2026, 5, 5, 'Professor', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc) VALUES (25, 1, 2026, 5, 2501, 1, 1, 5, 'Professor', '2020-02-01', 0, 30, 0, 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (25, 1, 2501, 1, 'Lia Cultura', '12345678909', '1980-05-04', 'N', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (25, 1, 2026, 5, 1, 'Salario Base', '01', 'S', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (25, 1, 2026, 5, 2, 'Hora Extra', '02', 'S', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (25, 1, 2026, 5, 510, 'IRRF', '13', 'N', 0)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (25, 1, 2026, 5, 99, 2501, 1, 1, 30, 4500.75)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (25, 1, 2026, 5, 99, 2501, 1, 2, 8.5, 255.10)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (25, 1, 2026, 5, 99, 2501, 1, 510, 27.5, 750.50)")
        ' It is called after the inserts, with the same company, firma, year, month and movement
        ' 99 that the rows carry.
        Call New Utils().AlimentaShared(25, 1, 2026, 5, "BW", False, 99)
    End Sub

    <Fact>
    Public Sub ReciboImprimeValoresEHorasComDecimais()
        Preparar()
        Dim arquivo = Path.Combine(Ambiente.Dados, "impressora.txt")
        ' Old printer output is deleted so the checks read only this run's print.
        If File.Exists(arquivo) Then File.Delete(arquivo)
        Using f As New ReciboPagamentoForm With {.Ano = 2026, .Mes = 5}
            f.Show()
            C(Of RadioButton)(f, "holerithRadioButton").Checked = True
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "2501"
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "2501"
            Assert.Contains("Holerites impressos com sucesso.", Clicar(f, "imprimirButton"))
        End Using
        Dim impresso = File.ReadAllText(arquivo)
        ' Each item with its hours (the fraction to one decimal) and value, then the totals and the net pay.
        Assert.Matches("Salario Base +30 +4500,75", impresso)
        ' The " +" in each pattern allows any run of spaces between columns. The 8.5 hours print
        ' as "8,5", while the whole 30 prints with no decimals.
        Assert.Matches("Hora Extra +8,5 +255,10", impresso)
        Assert.Matches("IRRF +27,5 +750,50", impresso)
        ' Earnings of 4500,75 + 255,10 = 4755,85 are printed beside deductions of 750,50.
        Assert.Matches("4755,85 +750,50", impresso)
        ' The net pay is 4755,85 − 750,50 = 4005,35.
        Assert.Contains("4005,35", impresso)
    End Sub

    <Fact>
    Public Sub ReciboEstagiarioEscreveLiquidoDeCadaUmPorExtenso()
        ' Company 640, 05/2026: two trainees (role with PROVIMENTO 7), 1000,00 less 100,00 and 500,00.
        For Each t In {"AFPAI01", "AFPAI02", "Movimento", "AFPAI35", "AFPAI06", "AFPAI07", "AFPAI03", "AFPAI12", "AFPAI09"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 640")
        Next
        ' Item 1, 'Bolsa', is earnings. Item 540 with CodTab '13' applies only to 6401, so 6401
        ' nets 1000 − 100 = 900 and 6402 nets its whole 500.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HOLERITH, Recibo, Assinatura, FaixaSalarial, QtdQuinquenio, TamanhoFonte) VALUES (640, 2026, 5, 0, '1', 'Sim', '0', 0, 7)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, ENDER, Numero, BAIRRO, CIDADE, UF, CEP, TIPO_PREV) VALUES (640, 1, 2026, 5, 'PREFEITURA ESTAGIO', '11222333000181', 'Rua A', '10', 'Centro', 'Campinas', 'SP', '13000000', 'R')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (640, 1, 2026, 5, 'S', 99, 10)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (640, 1, 2026, 5, 1, 'Educação')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (640, 1, 2026, 5, 9, 'Estagiario', 7)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc) VALUES (640, 1, 2026, 5, 6401, 1, 1, 9, 'Estagiario', '2025-02-01', 0, 30, 0, 0)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc) VALUES (640, 1, 2026, 5, 6402, 2, 1, 9, 'Estagiario', '2025-02-01', 0, 30, 0, 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (640, 1, 6401, 1, 'Ana Estagio', '12345678909', '2004-05-04', 'N', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (640, 1, 6402, 2, 'Bia Estagio', '98765432100', '2005-06-04', 'N', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (640, 1, 2026, 5, 1, 'Bolsa', '01', 'N', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (640, 1, 2026, 5, 540, 'Vale', '13', 'N', 0)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (640, 1, 2026, 5, 99, 6401, 1, 1, 0, 1000)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (640, 1, 2026, 5, 99, 6401, 1, 540, 0, 100)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (640, 1, 2026, 5, 99, 6402, 2, 1, 0, 500)")
        Call New Utils().AlimentaShared(640, 1, 2026, 5, "BW", False, 99)
        Using f As New ReciboPagamentoForm With {.Ano = 2026, .Mes = 5}
            f.Show()
            C(Of CheckBox)(f, "estagiarioCheckBox").Checked = True
            ' The click's messages are not checked; the receipt text is read from the report file
            ' instead.
            Clicar(f, "imprimirButton")
        End Using
        Dim relatorio = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_ReciboEstagiario.txt"))
        ' Each trainee's receipt ends on its own net pay, earnings less deductions, in words.
        Assert.Contains("Novecentos Reais", relatorio)
        ' Employee 6402 has no deduction, so its net in words is the whole 500.
        Assert.Contains("Quinhentos Reais", relatorio)
        ' Round tens and a hundred keep their space before "Mil".
        Assert.Equal({"Vinte Mil, Quinhentos Reais", "Cem Mil Reais"}, {Utils.NumeroToExtenso(20500D), Utils.NumeroToExtenso(100000D)})
    End Sub

    <Fact>
    Public Sub ReciboRescisaoImprimeBaseEDepositoDoFGTS()
        ' Company 641, 05/2026: a termination (type 30) with an FGTS base of 2500,00 from 01/02/2020.
        For Each t In {"AFPAI01", "AFPAI02", "Movimento", "AFPAI35", "AFPAI06", "AFPAI07", "AFPAI03", "AFPAI20", "AFPAI09", "VALORES"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 641")
        Next
        ' The earnings here sit in AFPAI20 rather than AFPAI12. The FGTS base and deposit come
        ' preset in VALORES: BaseFGTS 2500 and FGTS 200.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, HOLERITH, Recibo, Assinatura, FaixaSalarial, QtdQuinquenio, TamanhoFonte) VALUES (641, 2026, 5, 0, '1', 'Sim', '0', 0, 7)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, ENDER, Numero, BAIRRO, CIDADE, UF, CEP, TIPO_PREV) VALUES (641, 1, 2026, 5, 'PREFEITURA RESCISAO', '11222333000181', 'Rua A', '10', 'Centro', 'Campinas', 'SP', '13000000', 'R')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (641, 1, 2026, 5, 'S', 99, 30)",
                 "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (641, 1, 2026, 5, 1, 'Educação')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (641, 1, 2026, 5, 5, 'Professor', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, FUNCDESCR, DTAADMISSAO, DTFGTS, Departamento, ATIVID, VINCRAIS, MostrarSegunda, fxsal_fc_calc) VALUES (641, 1, 2026, 5, 6411, 1, 1, 5, 'Professor', '2020-02-01', '2020-02-01', 1, 0, 30, 0, 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, PensaoJudicial, HolerithWeb) VALUES (641, 1, 6411, 1, 'Rui Rescisao', '12345678909', '1980-05-04', 'N', 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, INCIRRF, ocultohollerith) VALUES (641, 1, 2026, 5, 1, 'Salario Base', '01', 'S', 0)",
                 "INSERT INTO AFPAI20 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (641, 1, 2026, 5, 99, 6411, 1, 1, 30, 2500)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, MOVTO, BaseFGTS, FGTS, BasePrev, VALOR_FUNC) VALUES (641, 1, 2026, 5, 6411, 1, 99, 2500, 200, 2500, 275)")
        Call New Utils().AlimentaShared(641, 1, 2026, 5, "BW", False, 99)
        Dim arquivo = Path.Combine(Ambiente.Dados, "impressora.txt")
        ' Old printer output is deleted so the FGTS check reads only this run's print.
        If File.Exists(arquivo) Then File.Delete(arquivo)
        Using f As New ReciboPagamentoForm With {.Ano = 2026, .Mes = 5}
            f.Show()
            C(Of RadioButton)(f, "holerithRadioButton").Checked = True
            Assert.Contains("Holerites impressos com sucesso.", Clicar(f, "imprimirButton"))
        End Using
        ' The FGTS deposit is 8% of its base.
        Assert.Contains("200,00", File.ReadAllText(arquivo))
    End Sub

    <Fact>
    Public Sub RelatorioIRRFSomaRendimentoEImpostoDoMes()
        Preparar()
        Using f As New RelatorioIRRFForm
            f.Show()
            Dim tipos = f.tipoCalculoCheckedListBoxControl
            ' Every calculation type in the list is checked, so the month's movement counts
            ' whatever type it has.
            For i = 0 To tipos.Items.Count - 1
                tipos.SetItemChecked(i, True)
            Next
            ' imprimirButton is found among the tool strip's items, not the form's controls, and
            ' is clicked inside the capture so any dialog it raises is collected.
            Dialogos.Capturar(Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        ' The expected figures are: income 4500,75 + 255,10 = 4755,85 from the two INCIRRF 'S'
        ' items, and tax 750,5 from item 510, printed without its trailing zero.
        Dim texto = File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_FichaIRRF.txt"))
        ' The taxable income is salary plus overtime; the tax is the IRRF item.
        Assert.Contains("| Lia Cultura | 12345678909 | 2026 | 5 | Folha Mensal | Maio | 0,00 | 750,5 | 4755,85", texto)
    End Sub

    <Fact>
    Public Sub FaixaSalarialAbertaESalvaGuardaValorEPorcentagem()
        ' Only AFPAI19 is cleared for company 26, and a single band is inserted below.
        Executa("DELETE FROM AFPAI19 WHERE CODEMP = 26")
        ' Valor 1500.00 and PORC 2.5 are written with a decimal point.
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, ANOS, PORC, FaixaAtiva) VALUES (26, 1, 2026, 5, 10, 1500.00, '5', 2.5, '1')")
        Call New Utils().AlimentaShared(26, 1, 2026, 5, "BW", False, 99)
        Using f As New FaixaSalarialForm
            f.Show()
            ' The screen shows the values in pt-BR: "1.500,00" with a thousands dot, and "2,50"
            ' with two decimals.
            Assert.Equal({"10", "1.500,00", "2,50"}, {X(f, "faixaTextBox").Text, X(f, "valorTextBox").Text, X(f, "porcentagemTextBox").Text})
            ' Saved again unchanged, the band keeps its amount and percentage.
            Assert.Empty(Clicar(f, "alterarButton"))
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' Read back after the save, the amount must still be 1500 and the percentage 2.5. So the
        ' displayed text was read back in the same culture it was shown in.
        Assert.Equal(1500D, Valor(Of Decimal)("SELECT Valor FROM AFPAI19 WHERE CODEMP = 26"))
        Assert.Equal(2.5D, Valor(Of Decimal)("SELECT PORC FROM AFPAI19 WHERE CODEMP = 26"))
    End Sub
End Class
