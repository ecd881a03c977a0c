Imports System.Reflection
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The three screens whose layout was written anew, opened as the launcher opens them.
''' The fixed entries screen is driven through its buttons and read back through its Business class.
''' </summary>
<Collection("Banco")>
Public Class LayoutsTests
    ' The screens read and write dates as dd/MM/yyyy.

    <Fact>
    Public Sub LancamentosFixosGravaListaEExclui()
        Dim u As New Utils
        u.AlimentaShared(115, 1, 2025, 5, "BW", False, 99)
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (115, 1, 501, 2, 'Rosa')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (115, 1, 2025, 5, 501, 2, 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (115, 1, 2025, 5, 40, 'Gratificacao')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (115, 1, 2025, 5, 41, 'Auxilio')")
        Dim negocio As New LancamentoFixoBusiness
        Using f As New LancamentosFixosForm
            f.Show()
            For Each item In {"40", "41"}
                f.novoButton.PerformClick()
                f.codigoTextBox.Text = "501"
                f.codvendesTextBox.Text = item
                f.lancamentoComboBox.SelectedIndex = 0
                f.baseComboBox.SelectedIndex = 0
                f.valorTextBox.Text = "150,5"
                f.dataInicioTextBox.Text = "01/05/2025"
                f.dataFinalTextBox.Text = "31/12/2025"
                f.salvarButton.PerformClick()
            Next
            Assert.Equal("Rosa", f.nomeTextBox.Text)
            Assert.Equal(2, f.lancamentoGridView.RowCount)

            ' The pensioner's name on the report is the one of this company, though the number
            ' stands in another company as well.
            Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (116, 1, 502, 1, 'Outra')",
                     "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (115, 1, 502, 1, 'Lia')",
                     "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (116, 1, 2025, 5, 90, 'Outro')",
                     "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (115, 1, 2025, 5, 90, 'Pensao')",
                     "UPDATE AFWAI07 SET PENSAO = 502, CODPENSAO = 90 WHERE CODEMP = 115 AND CHAPA = 501 AND CODVENDES = 40")
            Dim pensao = negocio.RelatorioList().Single(Function(x) x.Item = 40)
            Assert.Equal("Lia", pensao.NomePencionista)
            Assert.Equal("Pensao", pensao.DescricaoPencao)

            ' A required field left empty saves nothing.
            f.novoButton.PerformClick()
            f.codvendesTextBox.Text = "42"
            f.valorTextBox.Text = ""
            Assert.Contains("Campo Valor obrigatório em branco!", Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            f.cancelarButton.PerformClick()

            ' Deleting the entry on screen leaves the other one.
            Dim lista = negocio.GetFuncionario(501)
            Assert.Equal({40, 41}, lista.Select(Function(x) x.Item))
            Assert.Equal(150.5D, CDec(lista(0).Valor))
            Assert.Equal(#12/31/2025#, lista(0).DataFinal.Value)
            Assert.Equal("41", f.codvendesTextBox.Text)
            Dialogos.Capturar(Sub() f.excluirButton.PerformClick())
        End Using
        Assert.Equal({40}, negocio.ListFuncionario(501).Select(Function(x) x.Item))
    End Sub

    ' Every control and toolbar item the screen declares is on it once it is shown.
    Private Shared Sub MostraCadaControle(f As Form)
        f.Show()
        For Each campo In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim valor = campo.GetValue(f)
            If TypeOf valor Is Control Then Assert.True(CType(valor, Control).FindForm() Is f, campo.Name)
            If TypeOf valor Is ToolStripItem Then Assert.True(CType(valor, ToolStripItem).Owner IsNot Nothing, campo.Name)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub AsTresTelasMostramCadaControle()
        Dim u As New Utils
        u.AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        MostraCadaControle(New EntidadeForm)
        u.AlimentaShared(22, 1, 2025, 12, "BW", False, 99)
        MostraCadaControle(New ItemForm)
        u.AlimentaShared(115, 1, 2025, 5, "BW", False, 99)
        MostraCadaControle(New LancamentosFixosForm)
    End Sub
End Class
