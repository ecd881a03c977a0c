Imports System.Reflection
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The Pesquisa* search dialogs, opened modally as their callers open them: the common path (list
''' of the current period, pick by double-click or Enter, Esc leaves the member unset) and the
''' dialogs whose filters or returned members differ.
''' </summary>
<Collection("Banco")>
Public Class PesquisaTests
    ''' <summary>
    ''' Shared across instances: xUnit creates a new instance for each test, so the database is
    ''' seeded once per run while [Shared] is reset for every test.
    ''' </summary>
    Private Shared preparado As Boolean

    Public Sub New()
        ' Each test starts from company 97, firm 1, January 2024, movement 1, whatever an earlier
        ' test set.
        [Shared].Empresa = 97 : [Shared].Firma = 1 : [Shared].Ano = 2024 : [Shared].Mes = 1 : [Shared].Movimento = 1
        If preparado Then Return
        preparado = True
        ' Seeds sections for the current period and one (9) only in December 2023, two employees
        ' calculated in movements 1 and 2, an active function 5 and an inactive function 6 tied to
        ' 9710 through a lotação, two municipalities, two normative acts of types 6 and 3, a
        ' position, and a movement 3.
        Executar("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (97, 1, 2024, 1, 2, 'EDUCACAO'), (97, 1, 2024, 1, 3, 'SAUDE'), (97, 1, 2023, 12, 9, 'ANTIGA')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (97, 1, 9710, 1, 'MARIA'), (97, 1, 9711, 2, 'JOSE')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (97, 1, 2024, 1, 9710, 1, 0)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, CHAPA, MOVTO, CODVENDES) VALUES (97, 1, 2024, 1, 9710, 1, 100), (97, 1, 2024, 1, 9711, 2, 100)",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FUNCAOATIVA) VALUES (97, 1, 2024, 1, 5, 'PROFESSOR', 1), (97, 1, 2024, 1, 6, 'MOTORISTA', 0)",
                 "INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO) VALUES (97, 1, 9710, 6, 1)",
                 "DELETE FROM [FolhaAuxiliar].[dbo].OrgaoAudesp WHERE CodigoMunicipio IN ('9701', '9702')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].OrgaoAudesp (CodigoMunicipio, Municipio, CodigoEntidade, NomeEntidade) VALUES ('9701', 'CIDADE A', 'E1', 'PREFEITURA'), ('9701', 'CIDADE A', 'E2', 'CAMARA'), ('9702', 'CIDADE B', 'E3', 'PREFEITURA B')",
                 "INSERT INTO AtosNormativo (ID, Tipo, Numero, Ano, DataVigencia, Descricao, CODEMP, CODFIRMA) VALUES (9701, 6, '100', 2020, '2020-01-01', 'LEI', 97, 1), (9702, 3, '200', 2021, '2021-01-01', 'DECRETO', 97, 1)",
                 "INSERT INTO CadCargo (ID, CODEMP, CODFIRMA, DATA, FUNCAO, SITUACAO) VALUES (9707, 97, 1, '2023-05-01', 5, 'ATIVO')",
                 "INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, Movimento, Descricao) VALUES (97, 1, 2024, 1, 3, 'COMPLEMENTAR')")
    End Sub


    ''' <summary>
    ''' Shows the dialog with ShowDialog and, once it is up, records the values of campo in its rows,
    ''' then double-clicks the row whose campo is valor (or presses Enter on it); with no such row it
    ''' leaves with Esc.
    ''' </summary>
    Private Shared Function Escolher(f As Form, campo As String, Optional valor As String = Nothing, Optional enter As Boolean = False, Optional linhas As List(Of String) = Nothing) As DialogResult
        ' The dialog is modal, so the grid is driven from a Timer whose ticks run inside
        ' ShowDialog's message loop.
        Dim relogio As New Timer With {.Interval = 30}
        AddHandler relogio.Tick,
            Sub()
                ' Ticks before the dialog is visible are ignored. The timer stops on the first
                ' visible tick, so the row is chosen only once.
                If Not f.Visible Then Return
                relogio.Stop()
                Dim grade = CType(f.Controls("consultaGridControl"), DevExpress.XtraGrid.GridControl)
                Dim vista = CType(grade.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                Dim achada = -1
                For i = 0 To vista.DataRowCount - 1
                    Dim v = CStr(vista.GetRowCellValue(i, campo))
                    linhas?.Add(v)
                    ' The first matching row is the one chosen, and linhas receives every row's
                    ' value in grid order.
                    If v = valor AndAlso achada < 0 Then achada = i
                Next
                ' Control's protected On* handlers are invoked on the grid by reflection, raising
                ' the same events that a key press or a double-click raises.
                Dim chamar = Sub(nome As String, arg As Object) GetType(Control).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grade, {arg})
                If achada < 0 Then
                    ' With no match, Esc leaves the dialog. The tests expect Cancel and an unset
                    ' member after it.
                    chamar("OnKeyDown", New KeyEventArgs(Keys.Escape))
                Else
                    vista.FocusedRowHandle = achada
                    If enter Then chamar("OnKeyPress", New KeyPressEventArgs(ChrW(13))) Else chamar("OnDoubleClick", EventArgs.Empty)
                End If
            End Sub
        relogio.Start()
        Try
            Return f.ShowDialog()
        Finally
            ' The timer is disposed even when ShowDialog throws.
            relogio.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub ListaOPeriodoAtualEDevolveOCodigoEscolhido()
        Dim linhas As New List(Of String)
        Dim f As New PesquisaSecaoForm
        ' The current period lists sections 2 and 3 only. 'ANTIGA' belongs to December 2023.
        Assert.Equal(DialogResult.OK, Escolher(f, "Codigo", "3", linhas:=linhas))
        Assert.Equal({"2", "3"}, linhas)
        Assert.Equal("3", f.codigo)

        ' Ano and Mes set on the form take the place of [Shared], so section 9 becomes selectable.
        f = New PesquisaSecaoForm With {.Ano = 2023, .Mes = 12}
        Assert.Equal(DialogResult.OK, Escolher(f, "Codigo", "9", enter:=True))
        Assert.Equal("9", f.codigo)

        f = New PesquisaSecaoForm
        ' With no valor the dialog leaves with Esc and codigo stays Nothing.
        Assert.Equal(DialogResult.Cancel, Escolher(f, "Codigo"))
        Assert.Null(f.codigo)
    End Sub

    <Fact>
    Public Sub FuncaoDaLotacaoListaOsCargosDoFuncionarioOuOsAtivos()
        ' From FrmLotacao with an employee, function 6 is offered even though it is inactive,
        ' through 9710's lotação.
        Dim f As New PesquisaFuncaoForm With {.gbTela = "FrmLotacao", .codigo = "9710"}
        Escolher(f, "Codigo", "6")
        Assert.Equal("6", f.codigo)
        f = New PesquisaFuncaoForm With {.gbTela = "FrmLotacao", .codigo = "9710"}
        Escolher(f, "Codigo")
        Assert.Null(f.codigo)
        Dim linhas As New List(Of String)
        ' Without an employee code, only active functions are listed: 5, not 6.
        Escolher(New PesquisaFuncaoForm With {.gbTela = "FrmLotacao", .gbEvent = "KeyDown"}, "Codigo", linhas:=linhas)
        Assert.Equal({"5"}, linhas)
    End Sub

    <Fact>
    Public Sub FuncionarioComCalculoFiltraPeloMovimentoPedido()
        Dim linhas As New List(Of String)
        ' Movto 2 keeps only employees calculated in movement 2, so 9710 (movement 1) is left out.
        ' [Shared].Movimento is left at 1.
        Dim f As New PesquisaFuncionarioForm With {.TipoCalc = "M", .Ano = 2024, .Mes = 1, .Movto = "2"}
        Escolher(f, "Codigo", "9711", linhas:=linhas)
        Assert.Equal({"9711"}, linhas)
        Assert.Equal("9711", f.codigo)
        Assert.Equal(1, [Shared].Movimento)
    End Sub

    <Fact>
    Public Sub OrgaoAudespDevolveMunicipioEEntidade()
        ' wkAux selects what is listed: municipalities, or, given codigoMunicipio, that
        ' municipality's entities.
        Dim f As New PesquisaOrgaoAudespForm With {.wkAux = "Municipio"}
        Escolher(f, "CodigoMunicipio", "9702")
        Assert.Equal("9702", f.codigoMunicipio)
        f = New PesquisaOrgaoAudespForm With {.wkAux = "Entidade", .codigoMunicipio = "9701"}
        Dim linhas As New List(Of String)
        Escolher(f, "CodigoEntidade", "E2", linhas:=linhas)
        Assert.Equal({"E1", "E2"}, linhas)
        Assert.Equal("9701", f.codigoMunicipio)
        Assert.Equal("E2", f.CodigoEntidade)
    End Sub

    <Fact>
    Public Sub DialogosQueDevolvemOutrosMembros()
        ' ato "3 " lists only acts of type 3, so the law of type 6 is left out.
        Dim ato As New PesquisaAtoNormativoForm With {.ato = "3 "}
        Dim linhas As New List(Of String)
        Escolher(ato, "ID", "9702", linhas:=linhas)
        Assert.Equal({"9702"}, linhas)
        Assert.Equal("9702", ato.codigo)

        ' This dialog returns the whole chosen record in cargo rather than a code.
        Dim cargo As New PesquisaCadastroCargoForm
        Escolher(cargo, "ID", "9707")
        Assert.Equal(5, cargo.cargo.Funcao)
        Assert.Equal(#5/1/2023#, cargo.cargo.Data.Value)

        Dim movimento As New PesquisaMovimentoCadastroForm
        Escolher(movimento, "Movimento", "3")
        Assert.Equal("3", movimento.Movimento)

        ' The selection comes back as the ListUsoEpi list rather than a single code.
        Dim uso As New PesquisaUsoEpiForm With {.Tipo = 1, .Codigo = 9710}
        Escolher(uso, "Chapa", "9710")
        Assert.Equal(9710, uso.ListUsoEpi.Single().Chapa)
    End Sub
End Class
