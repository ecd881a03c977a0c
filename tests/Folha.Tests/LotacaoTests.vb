Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>FrmLotacao as the launcher opens it: an employee's lotação and its 'ATIVO' history.</summary>
<Collection("Banco")>
Public Class LotacaoTests

    ''' <summary>The launcher's context (firm 16, 07/2023) with employee chapa, admitted 03/02/2020, and function 41.</summary>
    Private Shared Function Abrir(chapa As Integer) As FrmLotacao
        Call (New Utils).AlimentaShared(16, 1, 2023, 7, "BW", False, 99)
        ' Function 41 is created only when the period lacks it, so repeated calls share one row.
        ' The employee rows below are inserted on every call, and each test passes a distinct
        ' chapa (230 to 235), so they never meet an earlier row for the same employee.
        If Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI06 WHERE CODEMP = 16 AND ANO = 2023 AND MES = 7 AND CODFUN = 41") = 0 Then
            Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, TipoCadastro, GeraAudesp, ExercicioAtividade, PROVIMENTO) VALUES (16, 1, 2023, 7, 41, 'PROFESSOR', 1, 2, 0, 1, 3)")
        End If
        ' The employee is active in the period (ATIVID 0, section 3) in AFPAI07, with name and CPF
        ' in AFPAI09.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, SECAO) VALUES (16, 1, 2023, 7, " & chapa & ", 1, 0, '2020-02-03', 3)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, CPF) VALUES (16, 1, " & chapa & ", 'CARLOS MENDES', '11144477735')")
        Dim f As New FrmLotacao
        ' codigo is set before Show, so the screen loads this employee when it opens.
        f.codigo = chapa
        ' Show runs inside Capturar, so a message box raised while loading is answered instead of
        ' blocking the test.
        Dialogos.Capturar(Sub() f.Show())
        Return f
    End Function

    ''' <summary>
    ''' Starts a new record and types it in as a user would. tipo is the combo index: 0 gives a
    ''' lotação and 1 a history, as the stored TPREGISTRO values and the grid's "1 - Lotação" and "2
    ''' - Histórico" show. Dates are dd/MM/yyyy text.
    ''' </summary>
    Private Shared Sub Preencher(f As FrmLotacao, tipo As Integer, exercicio As String, lotacao As String)
        X(f, "novoButton").PerformClick()
        f.tipoCadastroComboBox.SelectedIndex = tipo
        ' 41 is the function Abrir guarantees in the period.
        f.funcaoTextBox.Text = "41"
        f.dataExercicioTextBox.Text = exercicio
        f.dataLotacaoTextBox.Text = lotacao
    End Sub

    ''' <summary>Clicks the grid row whose ID is given, as a user's click does.</summary>
    Private Shared Sub Clicar(f As FrmLotacao, id As Integer)
        Dim vista = CType(X(f, "lotacaoGridView"), DevExpress.XtraGrid.Views.Grid.GridView)
        Dim linhas = CType(f.lotacaoGridControl.DataSource, List(Of LotacaoHistorico))
        ' The row index comes from the grid's bound list, so the click lands on the record with
        ' that ID whatever order the list has. FindIndex gives -1 when no row has that ID.
        ClicarLinha(f.lotacaoGridControl, vista, linhas.FindIndex(Function(l) l.ID = id))
    End Sub

    <Fact>
    Public Sub LotacaoNovaGravaComHistoricoAtivo()
        Using f = Abrir(230)
            ' Both rows are written after the screen has loaded: function 41 becomes the
            ' employee's current function, and item 27 is added for the period.
            Executar("UPDATE AFPAI07 SET CGFUNCAO = 41 WHERE CODEMP = 16 AND CHAPA = 230",
                     "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (16, 1, 2023, 7, 27, 'FALTA', '27')")
            Assert.Equal("CARLOS MENDES", f.nomeTextBox.Text)
            ' Exercise date 03/02/2020 is the admission date, and the lotação date is 14/02/2020.
            Preencher(f, 0, "03/02/2020", "14/02/2020")
            ' Typing the function code fills its description from AFPAI06.
            Assert.Equal("PROFESSOR", f.funcaoCargoDescricaoTextBox.Text)
            ' Continuar raises no message for a valid new lotação.
            Assert.Empty(Dialogos.Capturar(Sub() f.continuarButton.PerformClick()))
            f.cargoFuncaoPrincipalCheckBox.Checked = True
            ' With the principal-function box checked, saving asks these two questions in this
            ' order. Both rows and the flags checked below show that both answers were taken as
            ' confirmations.
            Assert.Equal({"Confirma cadastro como função atual?", "Deseja criar um histórico de lotação 'ATIVO' para esta lotação?"}, Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
            Dim lista = CType(f.lotacaoGridControl.DataSource, List(Of LotacaoHistorico))
            ' The types are sorted here, so the order in which the screen lists them does not
            ' matter.
            Assert.Equal({"1 - Lotação", "2 - Histórico"}, lista.Select(Function(l) l.TipoRegistro).OrderBy(Function(t) t))
            Assert.All(lista, Sub(l) Assert.Equal(("41 - PROFESSOR", #2/3/2020#, #2/14/2020#), (l.funcao, l.DataExercicio.Value, l.DataLotacao.Value)))
        End Using
        Assert.Equal(2, Valor(Of Integer)("SELECT COUNT(*) FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 230 AND FUNCAO = 41 AND DTEXERCICIO = '2020-02-03' AND DTLOTACAO = '2020-02-14'"))
        ' The history (TPREGISTRO 2) is stored with SITUACAO 1, the 'ATIVO' one.
        Assert.Equal(1, Valor(Of Integer)("SELECT SITUACAO FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 230 AND TPREGISTRO = 2"))
        ' The lotação row is flagged as the current function.
        Assert.Equal(1, Valor(Of Integer)("SELECT FUNCAOATUAL FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 230 AND TPREGISTRO = 1"))
        ' The employee's period row takes the function and the lotação date.
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = 16 AND ANO = 2023 AND MES = 7 AND CHAPA = 230 AND CGFUNCAO = 41 AND DataLotacao = '2020-02-14'"))
        ' The principal function builds the employee's first vacation period from the admission.
        Assert.Equal(#2/3/2020#, Valor(Of Date)("SELECT MIN(AQUISITIVOINICIAL) FROM CONTROLEFERIAS WHERE CODEMP = 16 AND CHAPA = 230"))
        ' Answering No to the 'ATIVO' history still makes it the employee's function and clears the screen.
        Using f = Abrir(235)
            Preencher(f, 0, "03/02/2020", "14/02/2020")
            Assert.Empty(Dialogos.Capturar(Sub() f.continuarButton.PerformClick()))
            f.cargoFuncaoPrincipalCheckBox.Checked = True
            ' Answers are supplied by a timer rather than Capturar: Yes to the function question,
            ' then No to the history.
            Dim respostas As New Queue(Of DialogResult)({DialogResult.Yes, DialogResult.No})
            Using relogio As New Timer With {.Interval = 30, .Enabled = True}
                ' Each 30 ms tick sets the DialogResult of every visible form whose type name
                ' contains "MessageBox", taking the next queued answer. A third box would make
                ' Dequeue throw on the empty queue.
                AddHandler relogio.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(j) j.Visible AndAlso j.GetType().Name.Contains("MessageBox")).ToList().ForEach(Sub(j) j.DialogResult = respostas.Dequeue())
                X(f, "salvarButton").PerformClick()
            End Using
            ' An empty function field shows the screen was cleared, and an empty queue shows that
            ' both questions were asked.
            Assert.Equal({"", 0}, {f.funcaoTextBox.Text, respostas.Count})
        End Using
        ' The period row is updated even though no history was created.
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = 16 AND CHAPA = 235 AND CGFUNCAO = 41 AND DataLotacao = '2020-02-14'"))
    End Sub

    <Fact>
    Public Sub HistoricoDeLotacaoGravaASituacaoEscolhida()
        ' Chapa 233 starts with a lotação (TPREGISTRO 1) and no history, which is what the close
        ' check looks for.
        Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO) VALUES (16, 1, 233, 41, 1, '2020-02-03', '2020-02-03')")
        Using f = Abrir(233)
            ' The lotação has no history yet: answering No to leaving keeps the screen open.
            Assert.Equal({"Foi encontrada uma lotação sem histórico no funcionário atual, essa inconsistência causará erros no XML. Deseja sair mesmo assim?"},
                         Dialogos.Capturar(Sub() f.Close(), DialogResult.No))
            ' Answering No cancelled the close, so the form is still shown.
            Assert.True(f.Visible)
            ' tipo 1 adds a history to the existing lotação with the same dates.
            Preencher(f, 1, "03/02/2020", "03/02/2020")
            Assert.Empty(Dialogos.Capturar(Sub() f.continuarButton.PerformClick()))
            ' The situation stored is the combo index plus one: index 9 becomes SITUACAO 10, shown
            ' as "10 - Licença sem vencimento".
            f.situacaoComboBox.SelectedIndex = 9
            f.dataHistoricoTextBox.Text = "01/06/2023"
            Assert.Empty(Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
            ' After the editing state is cancelled, the history radio lists only history records,
            ' here the one just saved.
            X(f, "cancelarButton").PerformClick()
            f.historicoRadioButton.Checked = True
            Assert.Equal("10 - Licença sem vencimento", CType(f.lotacaoGridControl.DataSource, List(Of LotacaoHistorico)).Single().Situacao)
            ' An exoneration whose function removal the user confirms takes the commission off the
            ' employee and clears the screen, so saving again adds nothing.
            Executar("UPDATE LOTACAOAGP SET FUNCAOCOMISSAOATUAL = 1 WHERE CODEMP = 16 AND CHAPA = 233 AND TPREGISTRO = 1",
                     "UPDATE AFPAI07 SET FUNCAOCOMISSAO = 41, DATA_COMISSIONADA = '2020-02-03' WHERE CODEMP = 16 AND CHAPA = 233")
            ' A second history on the same lotação, with the commission now set on both the
            ' lotação row and the employee.
            Preencher(f, 1, "03/02/2020", "03/02/2020")
            Assert.Empty(Dialogos.Capturar(Sub() f.continuarButton.PerformClick()))
            ' Index 6 gives SITUACAO 7, the exoneration counted at the end.
            f.situacaoComboBox.SelectedIndex = 6
            f.dataHistoricoTextBox.Text = "30/06/2023"
            ' The first save stops on exactly one message about the commissioned function.
            Assert.StartsWith("Função está como comissionada do funcionário", Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()).Single())
            ' Saving again after the screen was cleared writes nothing more, so exactly one
            ' SITUACAO 7 row is counted below.
            Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick())
        End Using
        ' The licence history keeps its typed date as DTHISTORICO.
        Assert.Equal(10, Valor(Of Integer)("SELECT SITUACAO FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 233 AND TPREGISTRO = 2 AND DTHISTORICO = '2023-06-01'"))
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 233 AND TPREGISTRO = 2 AND SITUACAO = 7"))
        ' Both commission fields on the employee row are now null.
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = 16 AND CHAPA = 233 AND FUNCAOCOMISSAO IS NULL AND DATA_COMISSIONADA IS NULL"))
    End Sub

    <Fact>
    Public Sub LotacaoAlteradaLevaOHistoricoEExcluida()
        ' Chapa 232 has a lotação and its history with identical dates, so a change to the lotação
        ' can be seen in both rows.
        Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO) VALUES (16, 1, 232, 41, 1, '2020-02-03', '2020-02-03'), (16, 1, 232, 41, 2, '2020-02-03', '2020-02-03')")
        ' Only the lotação's ID is kept, and both grid clicks and the delete target it.
        Dim id = Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 232 AND TPREGISTRO = 1")
        Using f = Abrir(232)
            Clicar(f, id)
            ' LBLID shows the clicked record's ID, proving the click loaded that row.
            Assert.Equal(CStr(id), f.LBLID.Text)
            X(f, "alterarButton").PerformClick()
            f.dataLotacaoTextBox.Text = "10/02/2020"
            Assert.Empty(Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
            ' Moving the lotação date to 10/02/2020 rewrote both rows, the lotação and its
            ' history.
            Assert.Equal(2, Valor(Of Integer)("SELECT COUNT(*) FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 232 AND DTLOTACAO = '2020-02-10'"))
            Clicar(f, id)
            ' Delete asks once for confirmation. Afterwards only one record is left in the grid.
            Assert.Equal({"Tem certeza que deseja excluir?"}, Dialogos.Capturar(Sub() X(f, "excluirButton").PerformClick()))
            Assert.Single(CType(f.lotacaoGridControl.DataSource, List(Of LotacaoHistorico)))
        End Using
        Assert.Equal(0, Valor(Of Integer)("SELECT COUNT(*) FROM LOTACAOAGP WHERE ID = " & id))
        ' Unchecking the readapted function clears the employee's readapted function, and the
        ' principal function's description stays.
        Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, FUNCAOReadaptadaAtual) VALUES (16, 1, 234, 41, 1, '2020-02-03', '2020-02-03', 1)")
        ' Chapa 234 has a single lotação marked as the current readapted function, so this query
        ' finds one ID.
        Dim readaptada = Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 234")
        Using f = Abrir(234)
            ' Written after the screen loads: principal function 40 'MOTORISTA' and readapted
            ' function 41 'PROFESSOR'.
            Executar("UPDATE AFPAI07 SET CGFUNCAO = 40, FUNCDESCR = 'MOTORISTA', CODFUNR = 41, DESCFUNR = 'PROFESSOR', DTINI = '2020-02-03' WHERE CODEMP = 16 AND CHAPA = 234")
            Clicar(f, readaptada)
            X(f, "alterarButton").PerformClick()
            f.funcaoReadaptadaCheckBox.Checked = False
            Assert.Empty(Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
        End Using
        Assert.Equal({"MOTORISTA", Nothing}, {Valor(Of String)("SELECT FUNCDESCR FROM AFPAI07 WHERE CODEMP = 16 AND CHAPA = 234"), Valor(Of String)("SELECT DESCFUNR FROM AFPAI07 WHERE CODEMP = 16 AND CHAPA = 234")})
    End Sub

    <Fact>
    Public Sub LotacaoRecusaXmlGeradoDuplicadaEIncompleta()
        ' Chapa 231 has a lotação and an 'ATIVO' history whose DataAudesp is set. Deleting that
        ' history is refused with the XML message below.
        Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO) VALUES (16, 1, 231, 41, 1, '2020-02-03', '2020-02-03')",
                 "INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, DTHISTORICO, SITUACAO, DataAudesp) VALUES (16, 1, 231, 41, 2, '2020-02-03', '2020-02-03', '2020-02-03', 1, '2020-03-01')")
        Using f = Abrir(231)
            Clicar(f, Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 231 AND TPREGISTRO = 2"))
            Assert.Equal({"XML do registro já foi gerado. Não é possível excluir."}, Dialogos.Capturar(Sub() X(f, "excluirButton").PerformClick()))
            Preencher(f, 0, "03/02/2020", "03/02/2020")
            ' Same chapa, function and both dates as the existing lotação, so Continuar refuses it
            ' as a duplicate.
            Assert.Equal({"Já existe lotação cadastrada com essa Chapa, Função/Cargo, Data de Exercício e Data de Lotação."}, Dialogos.Capturar(Sub() f.continuarButton.PerformClick()))
            Preencher(f, 1, "03/02/2020", "04/02/2020")
            ' A history whose lotação date, 04/02/2020, matches no lotação is refused.
            Assert.StartsWith("Não foi encontrada lotação cadastrada", Dialogos.Capturar(Sub() f.continuarButton.PerformClick()).Single())
            f.funcaoTextBox.Text = ""
            ' With the function cleared, the save fails validation before anything is written.
            Assert.Equal({"Campo Função/Cargo inválido."}, Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
        End Using
        ' Both seeded rows remain, so none of the four refused attempts wrote or removed a row.
        Assert.Equal(2, Valor(Of Integer)("SELECT COUNT(*) FROM LOTACAOAGP WHERE CODEMP = 16 AND CHAPA = 231"))
    End Sub

    ''' <summary>A ceded history record opens with the ceded municipality and entity named.</summary>
    <Fact>
    Public Sub HistoricoCedidoAbreComMunicipioEEntidade()
        Call (New Utils).AlimentaShared(602, 1, 2023, 7, "BW", False, 99)
        ' Company 602 is cleared and seeded anew, so the test also runs on a database that already
        ' holds these rows.
        Executar("DELETE FROM LOTACAOAGP WHERE CODEMP = 602", "DELETE FROM AFPAI06 WHERE CODEMP = 602", "DELETE FROM AFPAI07 WHERE CODEMP = 602", "DELETE FROM AFPAI09 WHERE CODEMP = 602",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, TipoCadastro, GeraAudesp, ExercicioAtividade, PROVIMENTO) VALUES (602, 1, 2023, 7, 41, 'PROFESSOR', 1, 2, 0, 1, 3)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, SECAO) VALUES (602, 1, 2023, 7, 600, 1, 0, '2020-02-03', 3)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, CPF) VALUES (602, 1, 600, 'ANA CEDIDA', '11144477735')",
                 "INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, DTHISTORICO, SITUACAO, MUNCEDIDO, ENTCEDIDO) VALUES (602, 1, 600, 41, 2, '2020-02-03', '2020-02-03', '2023-01-02', 4, '6001', '6002')",
                 "DELETE FROM [FolhaAuxiliar].[dbo].OrgaoAudesp WHERE CodigoMunicipio = '6001'",
                 "INSERT INTO [FolhaAuxiliar].[dbo].OrgaoAudesp (CodigoEntidade, CodigoMunicipio, Municipio, NomeEntidade) VALUES ('6002', '6001', 'VALINHOS', 'CAMARA DE VALINHOS')")
        Using f As New FrmLotacao
            ' Opened directly rather than through Abrir, because this test uses its own company
            ' and employee.
            f.codigo = 600
            Dialogos.Capturar(Sub() f.Show())
            Dim id = Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 602 AND CHAPA = 600")
            ' Loading a ceded record raises no message.
            Assert.Empty(Dialogos.Capturar(Sub() Clicar(f, id)))
            ' The codes come from the record, and the names from the OrgaoAudesp row seeded for
            ' them.
            Assert.Equal({"6001", "VALINHOS", "6002", "CAMARA DE VALINHOS"}, {f.codigoMunTextBox.Text, f.nomeMunicipioTextBox.Text, f.codigoEntTextBox.Text, f.nomeEntidadeTextBox.Text})
            ' A record without exercise date opens with that field empty.
            Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, DTHISTORICO, SITUACAO) VALUES (602, 1, 600, 41, 2, NULL, '2020-02-03', '2023-03-01', 1)")
            ' The second history has a null exercise date.
            Dim semExercicio = Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 602 AND CHAPA = 600 AND DTEXERCICIO IS NULL")
            f.historicoRadioButton.Checked = True
            Assert.Empty(Dialogos.Capturar(Sub() Clicar(f, semExercicio)))
            ' The null exercise date shows as an empty field, while the lotação date shows as
            ' dd/MM/yyyy.
            Assert.Equal({CStr(semExercicio), "", "03/02/2020"}, {f.LBLID.Text, f.dataExercicioTextBox.Text, f.dataLotacaoTextBox.Text})
        End Using
    End Sub

End Class
