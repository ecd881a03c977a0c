Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>Issue 47, group c1: exports of TelasB1Tests that must not lose or crash on a person with a missing document.</summary>
Partial Public Class TelasB1Tests

    <Fact>
    Public Sub PrevidenciaComplementarGravaPessoaSemRG()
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
        File.Delete(arquivo)
        Assert.Contains("52998224725", texto)
    End Sub

    <Fact>
    Public Sub RPPSListaPessoaSemCPFComoInvalida()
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
