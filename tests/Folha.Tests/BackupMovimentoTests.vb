Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Tests in the same xUnit collection run one after another, so these database tests never run in
''' parallel with BotoesTests, which shares the "Banco" collection.
''' </summary>
<Collection("Banco")>
Public Class BackupMovimentoTests


    ''' <summary>
    ''' The holiday is inserted before the backup and deleted after it, so finding it again after
    ''' the restore shows that the restore brought back the backed-up database.
    ''' </summary>
    <Fact>
    Public Sub BackupERestauracaoDevolvemOBanco()
        Call New Utils().AlimentaShared(149, 1, 2023, 1, "BW", False, 99)
        Dim pasta = Path.Combine(Ambiente.Dados, "backup")
        Dim negocio As New FeriadoBusiness
        negocio.Insert(New Feriado With {.DataFeriado = #04/21/2023#, .Descricao = "Tiradentes"})
        Using f As New BackupForm
            f.Show()
            f.caminhoServidorTextBox.Text = pasta
            ' The path is saved before the backup runs, and the next line checks that it reached
            ' the backup record.
            f.salvarButton.PerformClick()
            Assert.Equal(pasta, New BackupBusiness().GetRegistro().CaminhoServidor)
            Assert.Contains("Backup realizado com sucesso!", Dialogos.Capturar(Sub() f.backupButton.PerformClick()))
            ' Exactly one file must be listed after the backup.
            Assert.Single(f.arquivosListBox.Items)
            ' The row is deleted after the backup so that the restore has a visible effect to
            ' undo; the delete is keyed only by the date.
            negocio.Delete(New Feriado With {.DataFeriado = #04/21/2023#})
            Assert.Null(negocio.GetFeriado(#04/21/2023#))
            ' The restore acts on the selected file, so an entry must be selected before the
            ' click.
            f.arquivosListBox.SelectedIndex = 0
            Assert.Contains("Banco restaurado com sucesso!", Dialogos.Capturar(Sub() f.restaurarButton.PerformClick()))
        End Using
        Assert.Equal("Tiradentes", negocio.GetFeriado(#04/21/2023#).Descricao)
    End Sub

    <Fact>
    Public Sub MovimentoEncerraEReabreComMotivo()
        Call New Utils().AlimentaShared(86, 1, 2022, 5, "BW", False, 99)
        ' This open movement (ENCERRADO 'N') for company 86, firm 1, 2022/5, movement 99 is the
        ' single grid row the next assertion expects.
        Executar("INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (86, 1, 2022, 5, 99, 10, 'N')")
        Using f As New MovimentoForm
            f.Show()
            Assert.Equal(1, f.movimentoGridView.RowCount)
            ' 31/02/2022 is not a real date, so saving must be refused with the mandatory-field
            ' message. The alter click runs inside the same capture, before the save.
            Assert.Contains("Campo Fechamento obrigatorio inválido!", Dialogos.Capturar(Sub()
                                                                                       f.alterarButton.PerformClick()
                                                                                       f.fechamentoTextBox.Text = "31/02/2022"
                                                                                       f.salvarButton.PerformClick()
                                                                                   End Sub))
            ' The test saves valid dates without a second alter click after the refusal.
            f.fechamentoTextBox.Text = "25/05/2022"
            f.pagamentoTextBox.Text = "30/05/2022"
            f.salvarButton.PerformClick()
            Dialogos.Capturar(Sub() f.encerrarButton.PerformClick())
            ' Only the stored flag is checked here; the dialog text from closing is ignored.
            Assert.Equal("S", New MovimentoBusiness().VerificaEncerrado(2022, 5))
            ' The reopening asks its reason in MovimentoReaberturaForm.
            NoDialogo(Of MovimentoReaberturaForm)(Sub() f.reabrirButton.PerformClick(),
                                                  Sub(r)
                                                      r.motivoTextBox.Text = "Correção de lançamento"
                                                      CType(X(r, "confirmarButton"), ToolStripButton).PerformClick()
                                                  End Sub)
            Assert.Equal("N", New MovimentoBusiness().VerificaEncerrado(2022, 5))
            ' The closing date saved earlier must still be there after reopening: the screen text
            ' 25/05/2022 (day/month) matches the VB literal #05/25/2022# (month/day).
            Dim linha = CType(f.movimentoGridView.GetFocusedRow(), Movimento)
            Assert.Equal(#05/25/2022#, linha.Fechamento.Value)
            ' Single() requires exactly one reopening record for this movement, carrying the
            ' reason typed in the dialog.
            Assert.Equal("Correção de lançamento", New MovimentoReaberturaBusiness().GetMovimento(linha.ID).Single().Motivo)
        End Using
    End Sub

    ''' <summary>A new movement saved on the screen is stored under the current company, firm, year, month and movement.</summary>
    <Fact>
    Public Sub MovimentoNovoGravaNaCompetencia()
        Call New Utils().AlimentaShared(332, 1, 2023, 2, "BW", False, 1)
        Using f As New MovimentoForm
            f.Show()
            f.novoButton.PerformClick()
            f.fechamentoTextBox.Text = "20/02/2023"
            f.pagamentoTextBox.Text = "25/02/2023"
            Dialogos.Capturar(Sub() f.salvarButton.PerformClick())
        End Using
        ' The result is read straight from the table with Dapper, not through the business layer.
        ' Comparing it with a one-element array also requires exactly one stored row for
        ' 332/1/2023/2/1.
        Dim gravados = Dapper.SqlMapper.Query(Of Date)((New Connection).banco, "SELECT Fechamento FROM Movimento WHERE CODEMP = 332 AND CODFIRMA = 1 AND ANO = 2023 AND MES = 2 AND MOVTO = 1")
        Assert.Equal({#02/20/2023#}, gravados)
    End Sub

    <Fact>
    Public Sub GestorPrevListaOsServidoresDaCompetencia()
        Call New Utils().AlimentaShared(2, 2, 2024, 3, "BW", False, 99)
        ' Employee 7, digit 1 is registered in AFPAI09 and again in AFPAI07 for 2024/3, the
        ' competence set by the call above, so the form has one employee to list.
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (2, 2, 7, 1, 'Ana', '11122233344')")
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (2, 2, 2024, 3, 7, 1)")
        Using f As New IntegracaoGestorPrevForm
            f.Show()
            f.integrarButton.PerformClick()
            Dim linha = CType(f.resultadoGridView.GetRow(0), ResultadoIntegracaoGestorPrev)
            Assert.Equal("Ana", linha.Nome)
            Assert.Equal("Não integrado", linha.Situacao)
        End Using
    End Sub
End Class
