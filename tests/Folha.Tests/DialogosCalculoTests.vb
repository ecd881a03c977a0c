Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The dialogs the calculation screens open: the comparison of three months (from the consultation,
''' company 61, August 2026, as the launcher opens it) with its print, and the salary advance (from
''' the calculation, company 43, June 2026).
''' </summary>
<Collection("Banco")>
Public Class DialogosCalculoTests
    Implements IDisposable

    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Function Privado(objeto As Object, nome As String) As Object
        Return objeto.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objeto)
    End Function

    ' Employee 9301 of company 61: salary and INSS in June, July and August 2026 (a raise in August)
    ' and 8,5 overtime hours in August only.
    Private Shared Sub PreparaTresMeses()
        Call New Utils().AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Executar("DELETE FROM AFPAI12 WHERE CODEMP = 61 AND CHAPA = 9301", "DELETE FROM AFPAI07 WHERE CODEMP = 61 AND CHAPA = 9301",
                 "DELETE FROM AFPAI09 WHERE CODEMP = 61 AND CHAPA = 9301", "DELETE FROM AFPAI03 WHERE CODEMP = 61 AND CODVENDES IN (481, 482, 581)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (61, 1, 9301, 1, 'CARLA COMPARA')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, 8, 99, 9301, 1, 482, 8.5, 200)")
        For Each m In {6, 7, 8}
            Executar($"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (61, 1, 2026, {m}, 9301, 1, 0)",
                     $"INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES) VALUES (61, 1, 2026, {m}, 481, 'SALARIO'), (61, 1, 2026, {m}, 482, 'HORA EXTRA'), (61, 1, 2026, {m}, 581, 'INSS')",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, {m}, 99, 9301, 1, 481, 30, {If(m = 8, 3300, 3000)})",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, {m}, 99, 9301, 1, 581, 11, {If(m = 8, 363, 330)})")
        Next
    End Sub

    ''' <summary>
    ''' The consultation's button opens the comparison of the employee shown: one row per item with
    ''' June, July and August side by side (deductions negative, whole hours without decimals), the
    ''' totals, and the rows that changed highlighted; its print button prints the period.
    ''' </summary>
    <Fact>
    Public Sub ComparaMesesMostraOsTresMesesEImprime()
        PreparaTresMeses()
        Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_ComparaMeses.txt")
        File.Delete(relatorio)
        Using f As New ConsultaCalculoForm
            f.Show()
            CType(Privado(f, "codigoTextBox"), TextBox).Text = "9301"
            Assert.Empty(Dialogos.Capturar(Sub() CType(Privado(f, "comparaMesesButton"), ToolStripButton).PerformClick()))
        End Using
        Using compara = Application.OpenForms.OfType(Of ComparaMesesForm)().Single()
            Assert.Equal("JUNHO/2026", compara.atualLabel.Text)
            Assert.Equal("AGOSTO/2026", compara.antePenultimoLabel.Text)
            Dim linhas = CType(compara.comparaGridControl.DataSource, IEnumerable(Of ComparaMeses)).ToDictionary(Function(x) x.Descricao)
            Dim salario = linhas("481 - SALARIO"), extra = linhas("482 - HORA EXTRA")
            Assert.Equal({"30", "3000,00", "3000,00", "3300,00"}, {salario.HorasAntePenultimo, salario.ValorAntePenultimo, salario.ValorAnterior, salario.ValorAtual})
            Assert.Equal({Nothing, "8,50", "200,00"}, {extra.ValorAnterior, extra.HorasAtual, extra.ValorAtual})
            Assert.Equal("-363,00", linhas("581 - INSS").ValorAtual)
            Assert.Equal({"2670,00", "3137,00"}, {linhas("Total Líquido").ValorAnterior, linhas("Total Líquido").ValorAtual})
            Assert.Equal(3, compara.comparaGridView.FormatRules.Count)
            ' The print screen is modal: it is driven once it is up.
            Dim relogio As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick, Sub()
                                         Dim imprimir = Application.OpenForms.OfType(Of ImprimirComparaForm)().FirstOrDefault()
                                         If imprimir Is Nothing OrElse Not imprimir.Visible Then Exit Sub
                                         relogio.Stop()
                                         imprimir.funcionarioInicialTextBox.Text = "9301"
                                         imprimir.funcionarioFinalTextBox.Text = "9301"
                                         imprimir.imprimirButton.PerformClick()
                                         imprimir.Close()
                                     End Sub
            relogio.Start()
            CType(Privado(compara, "imprimirButton"), ToolStripButton).PerformClick()
        End Using
        Assert.Contains("CARLA COMPARA", File.ReadAllText(relatorio))
    End Sub

End Class
