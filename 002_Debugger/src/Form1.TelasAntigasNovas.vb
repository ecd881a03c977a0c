' Opens each of the program's screens from its own button on Form1. Every handler except the one
' for NoticiasForm follows the same three steps. It builds a throwaway Utils and calls
' AlimentaShared with seven literal arguments. It then constructs the target form, sometimes sets
' a few public members on it, and shows it modelessly. AlimentaShared always runs before the
' form's constructor, so anything it records is already in place when the new form initializes. No
' field of Form1 is touched, so nothing carries over between clicks except what AlimentaShared
' itself keeps.
Imports FolhaPagamento

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The Handles clause, not the method name, ties this method to the button's Click event. It
    ''' must name an existing WithEvents control of Form1, or the class no longer compiles. Every
    ''' handler below uses the same binding, so adding a screen means adding a button and a handler
    ''' of this shape.
    ''' </summary>
    Private Sub fornecedorButton_Click(sender As Object, e As EventArgs) Handles fornecedorButton.Click
        ' A new Utils is created on every click and used for exactly one call. It becomes
        ' unreachable when the handler returns, so no per-instance state of Utils survives from
        ' one click to the next.
        Dim u As New Utils()
        ' The last three arguments are "BW", False and 99 in every call here. Only the first four
        ' vary from screen to screen, so a new screen normally copies this call and adjusts those
        ' four.
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        ' The form is constructed only after AlimentaShared has returned. Swapping these two steps
        ' would let the form's constructor run before that call has done its work.
        Dim fornecedorForm As New FornecedorForm
        ' Show is modeless, so it returns at once and the handler ends while the window stays
        ' open. WinForms keeps the open form alive through Application.OpenForms, so dropping the
        ' local reference does not close it. Clicking the button again opens a second, independent
        ' copy rather than focusing the first.
        fornecedorForm.Show()
    End Sub

    ''' <summary>
    ''' This handler passes 95, 1, 2018, 12. The relacaoItem, fichaReceita and elementoDespesa
    ''' handlers pass the same four values, so those four screens are opened under identical
    ''' arguments.
    ''' </summary>
    Private Sub especialidadeButton_Click(sender As Object, e As EventArgs) Handles especialidadeButton.Click
        Dim u As New Utils()
        u.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim especialidadeForm As New EspecialidadeForm
        especialidadeForm.Show()
    End Sub

    ''' <summary>
    ''' Handlers differ only in the four varying arguments and the form type they open. Nothing is
    ''' shared between them at run time beyond what AlimentaShared keeps.
    ''' </summary>
    Private Sub dependenteButton_Click(sender As Object, e As EventArgs) Handles dependenteButton.Click
        Dim u As New Utils()
        u.AlimentaShared(110, 1, 2026, 7, "BW", False, 99)
        Dim dependenteForm As New DependenteForm
        dependenteForm.Show()
    End Sub

    Private Sub raisButton_Click(sender As Object, e As EventArgs) Handles raisButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2019, 3, "BW", False, 99)
        Dim raisForm As New RaisForm
        raisForm.Show()
    End Sub

    Private Sub cagedButton_Click(sender As Object, e As EventArgs) Handles cagedButton.Click
        Dim u As New Utils()
        u.AlimentaShared(39, 1, 2018, 3, "BW", False, 99)
        Dim cagedForm As New CagedForm
        cagedForm.Show()
    End Sub

    Private Sub dirfButton_Click(sender As Object, e As EventArgs) Handles dirfButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2017, 12, "BW", False, 99)
        Dim dirfForm As New DirfForm
        dirfForm.Show()
    End Sub

    Private Sub relacaoItemButton_Click(sender As Object, e As EventArgs) Handles relacaoItemButton.Click
        Dim u As New Utils()
        u.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim relacaoitemForm As New RelacaoItemForm
        relacaoitemForm.Show()
    End Sub

    Private Sub fichaReceitaButton_Click(sender As Object, e As EventArgs) Handles fichaReceitaButton.Click
        Dim u As New Utils()
        u.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim fichaReceitaForm As New FichaReceitaForm
        fichaReceitaForm.Show()
    End Sub

    Private Sub elementoDespesaButton_Click(sender As Object, e As EventArgs) Handles elementoDespesaButton.Click
        Dim u As New Utils()
        u.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim elementoDespesaForm As New ElementoDespesaForm
        elementoDespesaForm.Show()
    End Sub

    Private Sub InformacaoEmpregadorFormButton_Click(sender As Object, e As EventArgs) Handles InformacaoEmpregadorFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(152, 1, 2024, 9, "BW", False, 99)
        Dim informacaoFormForm As New InformacaoEmpregadorForm
        informacaoFormForm.Show()
    End Sub

    Private Sub departamentoButton_Click(sender As Object, e As EventArgs) Handles departamentoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(13, 1, 2018, 12, "BW", False, 99)
        Dim departamentoForm As New DepartamentoForm
        departamentoForm.Show()
    End Sub

    Private Sub liberarSistemaButton_Click(sender As Object, e As EventArgs) Handles liberarSistemaButton.Click
        Dim u As New Utils()
        u.AlimentaShared(17, 1, 2019, 3, "BW", False, 99)
        Dim liberacaaoSistemaForm As New LiberacaoSistemaForm
        liberacaaoSistemaForm.Show()
    End Sub

    Private Sub planoSaudeButton_Click(sender As Object, e As EventArgs) Handles planoSaudeButton.Click
        Dim u As New Utils()
        u.AlimentaShared(21, 1, 2020, 12, "BW", False, 99)
        Dim dirfPlanoSaudeForm As New DirfPlanoSaudeForm
        dirfPlanoSaudeForm.Show()
    End Sub

    Private Sub webServidorButton_Click(sender As Object, e As EventArgs) Handles webServidorButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 6, "BW", False, 99)
        Dim webServidorForm As New WebServidorForm
        webServidorForm.Show()
    End Sub

    Private Sub informacaoEletronicaButton_Click(sender As Object, e As EventArgs) Handles informacaoEletronicaButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2022, 3, "BW", False, 99)
        Dim responsavelInformacoesEletronicaForm As New ResponsavelInformacoesEletronicaForm
        responsavelInformacoesEletronicaForm.Show()
    End Sub
    Private Sub EstagioProbatorioButton_Click(sender As Object, e As EventArgs) Handles EstagioProbatorioButton.Click
        Dim u As New Utils()
        u.AlimentaShared(51, 1, 2023, 6, "BW", False, 99)
        Dim estagioProbatorioForm As New EstagioProbatorioForm
        estagioProbatorioForm.Show()
    End Sub

    Private Sub itemeSocialButton_Click(sender As Object, e As EventArgs) Handles itemeSocialButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2022, 7, "BW", False, 99)
        Dim itemeSocialForm As New ItemeSocialForm
        ' The item member is assigned between construction and Show. Load fires on the first Show,
        ' so the form's Load handler already sees 1 here. Assigning it after Show would be too
        ' late for Load.
        itemeSocialForm.item = 1
        itemeSocialForm.Show()
    End Sub

    Private Sub consultaCalculoButton_Click(sender As Object, e As EventArgs) Handles consultaCalculoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Dim consultaCalculoForm As New ConsultaCalculoForm
        consultaCalculoForm.Show()
    End Sub

    Private Sub trabalhadorEstagioButton_Click(sender As Object, e As EventArgs) Handles trabalhadorEstagioButton.Click
        Dim u As New Utils()
        ' This is one of only two calls whose second argument is not 1: it passes 7, and the RPPS
        ' handler passes 2. Every other handler in this file passes 1 in that position.
        u.AlimentaShared(18, 7, 2020, 4, "BW", False, 99)
        Dim trabalhadorEstagioForm As New TrabalhadorEstagioForm
        trabalhadorEstagioForm.Show()
    End Sub

    Private Sub ReciboPagamentoButton_Click(sender As Object, e As EventArgs) Handles ReciboPagamentoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(100, 1, 2014, 1, "BW", False, 99)
        Dim reciboForm As New ReciboPagamentoForm
        ' Ano = 2014 and Mes = 1 repeat the third and fourth arguments of the AlimentaShared call
        ' just above. If this screen is opened with different values, edit the call and these two
        ' assignments together so they keep matching.
        reciboForm.Ano = 2014
        reciboForm.Mes = 1
        reciboForm.Show()
    End Sub

    Private Sub cadastroLaboratorioButton_Click(sender As Object, e As EventArgs) Handles cadastroLaboratorioButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2021, 2, "BW", False, 99)
        Dim cadastroLaboratorioForm As New CadastroLaboratorioForm
        cadastroLaboratorioForm.Show()
    End Sub

    Private Sub ExameToxicologicoButton_Click(sender As Object, e As EventArgs) Handles ExameToxicologicoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim exameToxicologicoForm As New ExameToxicologicoForm
        exameToxicologicoForm.Show()
    End Sub

    Private Sub TrabAmbTrabButton_Click(sender As Object, e As EventArgs) Handles TrabAmbTrabButton.Click
        Dim u As New Utils()
        u.AlimentaShared(18, 1, 2021, 12, "BW", False, 99)
        Dim trabAmbTrabForm As New TrabAmbTrabForm
        trabAmbTrabForm.Show()
    End Sub

    Private Sub RespRecAmbButton_Click(sender As Object, e As EventArgs) Handles RespRecAmbButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        ' Despite the handler's name, the type opened here is RespRegAmbForm. The local variable's
        ' name has no effect on which form appears.
        Dim respRecAmbForm As New RespRegAmbForm
        respRecAmbForm.Show()
    End Sub

    Private Sub PCMSOExamesOcupacionaisButton_Click(sender As Object, e As EventArgs) Handles PCMSOExamesOcupacionaisButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim pcmsoExamesOcupacionaisForm As New PCMSOExamesOcupacionaisForm
        pcmsoExamesOcupacionaisForm.Show()
    End Sub

    Private Sub TrabalhadorReintegracaoButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorReintegracaoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2020, 9, "BW", False, 99)
        Dim trabalhadorReintegracaoForm As New TrabalhadorReintegracaoForm
        ' Chapa is set before Show for the same reason as item on ItemeSocialForm: the form's Load
        ' handler runs with 700 already assigned.
        trabalhadorReintegracaoForm.Chapa = 700
        trabalhadorReintegracaoForm.Show()
    End Sub

    Private Sub RespPCMSOButton_Click(sender As Object, e As EventArgs) Handles RespPCMSOButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim respPCMSOForm As New RespPCMSOForm
        respPCMSOForm.Show()
    End Sub

    Private Sub ResponsavelTreinamentoButton_Click(sender As Object, e As EventArgs) Handles ResponsavelTreinamentoButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim responsaveTreinamentoForm As New ResponsavelTreinamentoForm
        responsaveTreinamentoForm.Show()
    End Sub

    Private Sub TreinamentosButton_Click(sender As Object, e As EventArgs) Handles TreinamentosButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim treinamentosForm As New TreinamentosForm
        treinamentosForm.Show()
    End Sub

    Private Sub CondAmbTrabButton_Click(sender As Object, e As EventArgs) Handles CondAmbTrabButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim condAmbTrabForm As New CondAmbTrabForm
        condAmbTrabForm.Show()
    End Sub

    Private Sub RPPSButton_Click(sender As Object, e As EventArgs) Handles RPPSButton.Click
        Dim u As New Utils()
        ' Along with the trabalhadorEstagio handler, this is the only call with a second argument
        ' other than 1; it passes 2.
        u.AlimentaShared(16, 2, 2026, 8, "BW", False, 99)
        Dim rppsForm As New RPPSForm
        rppsForm.Show()
    End Sub

    Private Sub cadastroExameFormButton_Click(sender As Object, e As EventArgs) Handles cadastroExameFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2021, 1, "BW", False, 99)
        Dim cadastroExameForm As New CadastroExameForm
        cadastroExameForm.Show()
    End Sub

    Private Sub cadastroRiscoFormButton_Click(sender As Object, e As EventArgs) Handles cadastroRiscoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 9, "BW", False, 99)
        Dim cadastroRiscoForm As New CadastroRiscoForm
        cadastroRiscoForm.Show()
    End Sub

    Private Sub CATFormButton_Click(sender As Object, e As EventArgs) Handles CATFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(24, 1, 2024, 5, "BW", False, 99)
        Dim cATForm As New CATForm
        cATForm.Show()
    End Sub

    Private Sub SESMTFormButton_Click(sender As Object, e As EventArgs) Handles SESMTFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(62, 1, 2019, 9, "BW", False, 99)
        Dim sESMTForm As New SESMTForm
        sESMTForm.Show()
    End Sub

    Private Sub CATAtestadoFormButton_Click(sender As Object, e As EventArgs) Handles CATAtestadoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(15, 1, 2022, 3, "BW", False, 99)
        Dim catAtestadoMedicooForm As New CATAtestadoMedicoForm
        catAtestadoMedicooForm.Show()
    End Sub

    Private Sub backupDiarioFormButton_Click(sender As Object, e As EventArgs) Handles backupDiarioFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(96, 1, 2022, 6, "BW", False, 99)
        Dim backupdiarioform As New BackupDiarioForm
        backupdiarioform.Show()
    End Sub

    Private Sub noticiaFormButton_Click(sender As Object, e As EventArgs) Handles noticiaFormButton.Click
        ' This is the only handler that skips Utils and AlimentaShared. NoticiasForm is
        ' constructed and shown directly, so nothing is prepared for it by this click.
        Dim noticiaForm As New NoticiasForm()
        noticiaForm.Show()
    End Sub

    Private Sub tomadorObrasFormButton_Click(sender As Object, e As EventArgs) Handles tomadorObrasFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 9, "BW", False, 99)
        Dim tomadorobrasForm As New TomadorObrasForm
        tomadorobrasForm.Show()
    End Sub

    Private Sub tomadorObrasMovimentoFormButton_Click(sender As Object, e As EventArgs) Handles tomadorObrasMovimentoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2019, 9, "BW", False, 99)
        Dim tomadorobramovimentoForm As New TomadorObraMovimentoForm
        tomadorobramovimentoForm.Show()
    End Sub

    Private Sub ExclusaoCalculoFormButton_Click(sender As Object, e As EventArgs) Handles ExclusaoCalculoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(90, 1, 2023, 1, "BW", False, 99)
        Dim exclusaocalculoform As New ExclusaoCalculoForm
        exclusaocalculoform.Show()
    End Sub

    Private Sub CadastroAutonomoFormButton_Click(sender As Object, e As EventArgs) Handles CadastroAutonomoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(56, 1, 2026, 7, "BW", False, 99)
        Dim icadastroAutonomoForm As New CadastroAutonomoForm
        icadastroAutonomoForm.Show()
    End Sub

    Private Sub ManadButton_Click(sender As Object, e As EventArgs) Handles ManadButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2025, 12, "BW", False, 99)
        Dim manadForm As New ManadForm
        manadForm.Show()
    End Sub

    Private Sub FirmaFormButton_Click(sender As Object, e As EventArgs) Handles FirmaFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(54, 1, 2026, 4, "BW", False, 99)
        Dim firmaForm As New FirmaForm
        firmaForm.Show()
    End Sub

    Private Sub relatorioFolhaPagamentoFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioFolhaPagamentoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(17, 1, 2024, 10, "BW", False, 99)
        Dim relatoriofolhapagamentoForm As New RelatorioFolhaPagamentoForm
        relatoriofolhapagamentoForm.Show()
    End Sub

    ''' <summary>
    ''' The method is named transparenciaButton_Click, but it is bound to TransparenciaFormButton
    ''' through its Handles clause. Renaming the method would not change which button triggers it.
    ''' </summary>
    Private Sub transparenciaButton_Click(sender As Object, e As EventArgs) Handles TransparenciaFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2026, 3, "BW", False, 99)
        Dim transparenciaForm As New TransparenciaForm
        transparenciaForm.Show()
    End Sub

    Private Sub atuarial2021Button_Click(sender As Object, e As EventArgs) Handles atuarial2021Button.Click
        Dim u As New Utils()
        u.AlimentaShared(38, 1, 2025, 11, "BW", False, 99)
        Dim atuarial2021Form As New Atuarial2021Form
        atuarial2021Form.Show()
    End Sub

    Private Sub LancamentosVariaveisButton_Click(sender As Object, e As EventArgs) Handles LancamentosVariaveisButton.Click
        Dim u As New Utils()
        u.AlimentaShared(100, 1, 2020, 6, "BW", False, 99)
        Dim lancamentosvariaveis2Form As New LancamentosVariaveisForm
        ' TipoCalc and chapa are both assigned before Show, so Load sees them. VB identifiers are
        ' case-insensitive, so chapa here and Chapa on TrabalhadorReintegracaoForm differ only in
        ' spelling. Each binds to a member of its own form type.
        lancamentosvariaveis2Form.TipoCalc = ""
        lancamentosvariaveis2Form.chapa = 12
        lancamentosvariaveis2Form.Show()
    End Sub

    Private Sub lancamentosFixosForButton_Click(sender As Object, e As EventArgs) Handles lancamentosFixosForButton.Click
        Dim u As New Utils()
        u.AlimentaShared(115, 1, 2025, 5, "BW", False, 99)
        Dim lancamentoFixatoForm As New LancamentosFixosForm
        lancamentoFixatoForm.Show()
    End Sub

    Private Sub FichaFinanceiraFormButton_Click(sender As Object, e As EventArgs) Handles FichaFinanceiraFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(162, 1, 2025, 1, "BW", False, 99)
        Dim fichaFinanceiraForm As New FichaFinanceiraForm
        fichaFinanceiraForm.Show()
    End Sub

    Private Sub bloqueioItemFormButton_Click(sender As Object, e As EventArgs) Handles bloqueioItemFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(46, 1, 2023, 1, "BW", False, 99)
        Dim bloqueioitemForm As New BloqueioItemForm
        bloqueioitemForm.Show()
    End Sub

    Private Sub CadastroPensaoFormButton_Click(sender As Object, e As EventArgs) Handles CadastroPensaoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(12, 1, 2024, 10, "BW", False, 99)
        Dim cadastroPensaoForm As New CadastroPensaoForm
        cadastroPensaoForm.Show()
    End Sub

    Private Sub lancamentoFaltasButton_Click(sender As Object, e As EventArgs) Handles lancamentoFaltasButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2026, 9, "BW", False, 99)
        Dim lancamentoFaltasForm As New LancamentosFaltasForm
        lancamentoFaltasForm.Show()
    End Sub

    Private Sub CadastroCargosFuncoesFormButton_Click(sender As Object, e As EventArgs) Handles CadastroCargosFuncoesFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(116, 1, 2025, 5, "BW", False, 99)
        Dim cadastroCargosFuncoesForm As New CadastroCargosFuncoesForm
        cadastroCargosFuncoesForm.Show()
    End Sub

    Private Sub ProgressaoHorizontalFormButton_Click(sender As Object, e As EventArgs) Handles ProgressaoHorizontalFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2024, 1, "BW", False, 99)
        Dim progressaoHorizontalForm As New ProgressaoHorizontalForm
        progressaoHorizontalForm.Show()
    End Sub

    Private Sub entidadeFormButton_Click(sender As Object, e As EventArgs) Handles entidadeFormButton.Click
        Dim u As New Utils()
        ' The entidade, cadastroCurso and consultaCalculo handlers all pass 61, 1, 2026, 8. Those
        ' three screens are therefore opened under the same arguments.
        u.AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Dim entidadeForm As New EntidadeForm
        entidadeForm.Show()
    End Sub


    Private Sub CadastroCursoFormButton_Click(sender As Object, e As EventArgs) Handles CadastroCursoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Dim cadastroCursoForm As New CadastroCursoForm
        cadastroCursoForm.Show()
    End Sub

    Private Sub DedicacaoExclusivaFormButton_Click(sender As Object, e As EventArgs) Handles DedicacaoExclusivaFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2020, 11, "BW", False, 99)
        Dim dedicacaoExclusivaForm As New DedicacaoExclusivaForm
        dedicacaoExclusivaForm.Show()
    End Sub

    Private Sub AmbienteTrabalhoFormButton_Click(sender As Object, e As EventArgs) Handles AmbienteTrabalhoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2020, 11, "BW", False, 99)
        Dim ambienteTrabalhoForm As New AmbienteTrabalhoForm
        ambienteTrabalhoForm.Show()
    End Sub

    Private Sub ItemFormButton_Click(sender As Object, e As EventArgs) Handles ItemFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2025, 12, "BW", False, 99)
        Dim itemForm As New ItemForm
        itemForm.Show()
    End Sub

    Private Sub ArquivoRetornoBancoFormButton_Click(sender As Object, e As EventArgs) Handles ArquivoRetornoBancoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(162, 1, 2021, 1, "BW", False, 99)
        Dim arquivoRetornoBancoForm As New ArquivoRetornoBancoForm
        arquivoRetornoBancoForm.Show()
    End Sub

    Private Sub ControleFeriasFormButton_Click(sender As Object, e As EventArgs) Handles ControleFeriasFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(45, 1, 2023, 3, "BW", False, 99)
        Dim controleFeriasForm As New ControleFeriasForm
        controleFeriasForm.Show()
    End Sub

    ''' <summary>
    ''' The handler and button names contain an accented letter, which VB accepts in identifiers.
    ''' The Handles clause must match that spelling exactly, while the form type LiquidosForm is
    ''' written without the accent.
    ''' </summary>
    Private Sub LíquidosFormButton_Click(sender As Object, e As EventArgs) Handles LíquidosFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2025, 4, "BW", False, 99)
        Dim liquidosForm As New LiquidosForm
        liquidosForm.Show()
    End Sub

    Private Sub ResumoDepartamentoFormButton_Click(sender As Object, e As EventArgs) Handles ResumoDepartamentoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2021, 1, "BW", False, 99)
        Dim resumoDepartamentoForm As New ResumoDepartamentoForm
        resumoDepartamentoForm.Show()
    End Sub

    Private Sub CadastroCargoFormButton_Click(sender As Object, e As EventArgs) Handles CadastroCargoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2021, 8, "BW", False, 99)
        Dim cadastroCargoForm As New CadastroCargoForm
        cadastroCargoForm.Show()
    End Sub

    Private Sub CIPAFormButton_Click(sender As Object, e As EventArgs) Handles CIPAFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2021, 2, "BW", False, 99)
        Dim cipaForm As New CIPAForm
        cipaForm.Show()
    End Sub

    Private Sub ConvocacaoExameForm_Click(sender As Object, e As EventArgs) Handles ConvocacaoExameFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2021, 1, "BW", False, 99)
        Dim convocacaoExameForm As New ConvocacaoExameForm
        convocacaoExameForm.Show()
    End Sub
    ''' <summary>
    ''' As with the ConvocacaoExame handler above, the method name lacks the Button suffix, and only
    ''' the Handles clause decides which control raises it. Both handlers pass 20, 1, 2021, 1.
    ''' </summary>
    Private Sub ExameMedicosForm_Click(sender As Object, e As EventArgs) Handles ExameMedicosFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2021, 1, "BW", False, 99)
        Dim exameMedicosForm As New ExameMedicosForm
        exameMedicosForm.Show()
    End Sub

    Private Sub equipamentoProtecaoIndividualButton_Click(sender As Object, e As EventArgs) Handles equipamentoProtecaoIndividualButton.Click
        Dim u As New Utils()
        u.AlimentaShared(22, 1, 2021, 1, "BW", False, 99)
        Dim equipamentoProtecaoIndividualForm As New EquipamentoProtecaoIndividualForm
        equipamentoProtecaoIndividualForm.Show()
    End Sub

    Private Sub RelatorioGeralFuncionarioFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioGeralFuncionarioFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(96, 1, 2025, 7, "BW", False, 99)
        Dim relatorioGeralFuncionarioForm As New RelatorioGeralFuncionarioForm
        relatorioGeralFuncionarioForm.Show()
    End Sub

    Private Sub FichaContagemTempoFormButton_Click(sender As Object, e As EventArgs) Handles FichaContagemTempoFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2022, 9, "BW", False, 99)
        Dim fichaContagemTempoForm As New FichaContagemTempoForm
        fichaContagemTempoForm.Show()
    End Sub

    Private Sub INSSFormButton_Click(sender As Object, e As EventArgs) Handles INSSFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(21, 1, 2025, 12, "BW", False, 99)
        ' VB is case-insensitive, so after this Dim the name InssForm refers to this local
        ' instance in expressions, not to the INSSForm type. The As New clause is read in type
        ' context and still resolves to the type.
        Dim InssForm As New INSSForm
        ' chapaAtual is set before Show so the form's Load handler sees 1095.
        InssForm.chapaAtual = 1095
        InssForm.Show()
    End Sub

    Private Sub CSVFormButton_Click(sender As Object, e As EventArgs) Handles CSVFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim csvForm As New CSVForm
        csvForm.Show()
    End Sub
    Private Sub CronogramaEsocialFormButton_Click(sender As Object, e As EventArgs) Handles CronogramaEsocialFormButton.Click
        Dim u As New Utils()
        ' The CSV, CronogramaEsocial and Teste handlers pass the same four values, 43, 1, 2021, 4,
        ' so those screens open under identical arguments.
        u.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim cronogramaesocialForm As New CronogramaEsocialForm
        cronogramaesocialForm.Show()
    End Sub
    Private Sub TesteFormButton_Click(sender As Object, e As EventArgs) Handles TesteFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim testeForm As New TesteForm
        testeForm.Show()
    End Sub

    Private Sub ManutencaoContabilButton_Click(sender As Object, e As EventArgs) Handles ManutencaoContabilButton.Click
        Dim u As New Utils()
        u.AlimentaShared(20, 1, 2021, 9, "BW", False, 99)
        Dim manutecaoContabilForm As New ManutencaoContabilForm
        manutecaoContabilForm.Show()
    End Sub

    Private Sub SituacaoFeriasFormButton_Click(sender As Object, e As EventArgs) Handles SituacaoFeriasFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(43, 1, 2023, 6, "BW", False, 99)
        Dim situacaoFeriasForm As New SituacaoFeriasForm
        situacaoFeriasForm.Show()
    End Sub

    Private Sub ManutencaoGeralFormButton_Click(sender As Object, e As EventArgs) Handles ManutencaoGeralFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(16, 1, 2022, 3, "BW", False, 99)
        Dim manutencaoGeralForm As New ManutencaoGeralForm
        manutencaoGeralForm.Show()
    End Sub

    Private Sub SiopeDadosFormButton_Click(sender As Object, e As EventArgs) Handles SiopeDadosFormButton.Click
        Dim u As New Utils()
        u.AlimentaShared(17, 1, 2021, 12, "BW", False, 99)
        Dim siopeDadosForm As New SiopeDadosForm
        ' chapaAtual is assigned before Show, the same pattern used for INSSForm. The two forms
        ' are separate types, so each has its own member of that name.
        siopeDadosForm.chapaAtual = 3510
        siopeDadosForm.Show()
    End Sub

End Class
