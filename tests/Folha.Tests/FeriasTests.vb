Imports System.Globalization
Imports System.Threading
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The vacation control, opened as the launcher's Controle Ferias button opens it (company 45, firm 1,
''' March 2023): employee 1 with the acquisition period 01/02/2022 to 31/01/2023 takes 30 days, which are
''' saved in TbControleFeriasLancamento; without automatic vacation entries the firm refuses the entry.
''' </summary>
<Collection("Banco")>
Public Class FeriasTests
    Implements IDisposable

    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Dim u As New Utils : u.AlimentaShared(45, 1, 2023, 3, "BW", False, 99)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    Private Shared Sub Executa(sql As String)
        Dapper.SqlMapper.Execute((New Connection).banco, sql)
    End Sub

    Private Shared Function Lancamentos() As List(Of FeriasLancamento)
        Return New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = 45 AND CODFIRMA = 1 AND CHAPA = 1")
    End Function

    Private Shared Sub Prepara(automatica As Integer)
        For Each t In {"AFPAI02", "AFPAI03", "AFPAI07", "AFPAI09", "AFPAI99", "ControleFerias", "TbControleFeriasLancamento", "AFTAI10"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 45")
        Next
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, feriasaut) VALUES (45, 1, 2023, 3, 'PREFEITURA', " & automatica & ")")
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, Ativo) VALUES (45, 1, 2023, 3, 7, '1/3 FERIAS', '1/3 FERIAS', '29', 'H', 'V', 1)")
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID, TipMovto) VALUES (45, 1, 2023, 3, 1, 1, '2022-02-01', 0, 1)")
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (45, 1, 1, 1, 'ANA FERIAS')")
        Executa("INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo) VALUES (45, 1, 1, 1, '2022-02-01', '2023-01-31', '2023-12-31', 0, 0, 0, 0, 30)")
    End Sub

    Private Shared Function Botao(f As Form, nome As String) As ToolStripItem
        Return CType(f.Controls.Find("botoesToolStrip", True)(0), ToolStrip).Items(nome)
    End Function

    Private Shared Function Salva() As List(Of String)
        Dim f As New ControleFeriasForm
        Try
            f.Show()
            Assert.Equal("1", f.codigoTextBox.Text)
            Dim textos = Dialogos.Capturar(Sub() Botao(f, "novoButton").PerformClick())
            f.inicioGozoTextBox.Text = "01/03/2023"
            f.finalGozoTextBox.Text = "30/03/2023"
            f.gozoTextBox.Text = "30"
            f.pecuniaTextBox.Text = "0"
            f.competenciaCalculoTextBox.Text = "03/2023"
            textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()))
            Return textos
        Finally
            f.Close() : f.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub SalvaAsFeriasDoPeriodo()
        Prepara(1)
        Dim textos = Salva()
        Assert.Empty(textos)
        Dim l = Lancamentos().Single()
        Assert.Equal(30, CInt(l.Gozo))
        Assert.Equal(7, l.Item)
        ' The 30 days go to the month's entries under the 1/3 item (table code 29).
        Dim horas = Dapper.SqlMapper.Query(Of Double)((New Connection).banco, "SELECT HVENDES FROM AFTAI10 WHERE CODEMP = 45 AND CHAPA = 1 AND CODVENDES = 7 AND CODTAB = 29 AND ANO = 2023 AND MES = 3").Single()
        Assert.Equal(30.0, horas)
    End Sub

    <Fact>
    Public Sub RecusaSemLancamentoAutomatico()
        Prepara(0)
        Dim textos = Salva()
        Assert.Contains(textos, Function(t) t.Contains("Lançamento de Férias Automático"))
        Assert.Empty(Lancamentos())
    End Sub
End Class
