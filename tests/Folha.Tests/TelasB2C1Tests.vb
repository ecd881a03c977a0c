Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>Issue 47, group c1: report filters and sort orders of TelasB2Tests that printed nothing.</summary>
Partial Public Class TelasB2Tests

    <Fact>
    Public Sub RelatorioRegimePrevidenciarioListaAmbosRegimes()
        Contexto(622, 2025, 3)
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES) VALUES (622, 2025, 3)")
        For Each chapa In {41, 42, 43}
            Executar(String.Format("INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (622, 1, 2025, 3, {0}, 1)", chapa))
        Next
        Funcionario(622, 2025, 3, 41, "Ivo Proprio")
        Funcionario(622, 2025, 3, 42, "Jon Federal")
        Funcionario(622, 2025, 3, 43, "Lia Demitida")
        Executar("UPDATE AFPAI07 SET TIPOPREV = 2 WHERE CODEMP = 622 AND CHAPA = 41", "UPDATE AFPAI07 SET TIPOPREV = 1 WHERE CODEMP = 622 AND CHAPA IN (42, 43)",
                 "UPDATE AFPAI07 SET ATIVID = 1 WHERE CODEMP = 622 AND CHAPA = 43")
        Using f As New RelatorioRegimePrevidenciarioForm
            f.Show()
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
            f.nomeRadioButton.Checked = True
            ComLayout("relatorio_Siop", Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("imprimirButton").PerformClick())
        End Using
        Assert.Contains("Otilia Pedagoga", Relatorio("relatorio_Siop"))
    End Sub

End Class
