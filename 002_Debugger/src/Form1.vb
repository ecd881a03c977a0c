Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Blocks"

    ''' <summary>
    ''' Every handler in this region follows one order: build a new Utils, call AlimentaShared with
    ''' literals fixed for that screen, then create and show the form. The context is set before the
    ''' form is constructed, so swapping the two steps would build the form before its context is in
    ''' place.
    ''' </summary>
    Private Sub carreirasPublicasButton_Click(sender As Object, e As EventArgs) Handles carreirasPublicasButton.Click

        ' Each click builds its own Utils, uses it for the single AlimentaShared call, and lets it
        ' go out of scope when the handler returns. The form is never handed this instance, so it
        ' cannot reach the form through a reference.
        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The second, fifth, sixth and seventh arguments are the same in every handler here (1,
        ' "BW", False, 99), so changing one of them means editing every handler. The other three
        ' vary per screen.
        ut.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)

        ' No handler in this region has a Try block. If AlimentaShared throws, the exception
        ' leaves the click handler and the form on the next line is never built.
        Dim carreirasPublicasForm = New FolhaPagamento.CarreirasPublicasForm()
        ' Show is modeless and returns at once. The launcher stays usable, each click opens
        ' another instance, and no reference to the form is kept here.
        carreirasPublicasForm.Show()

    End Sub

    ''' <summary>
    ''' This passes exactly the same seven arguments as the CarreirasPublicas and ServicoSaude
    ''' handlers, (16, 1, 2019, 5, "BW", False, 99). Those three screens therefore start from one
    ''' identical set of values, but each call is written separately.
    ''' </summary>
    Private Sub sindicatoButton_Click(sender As Object, e As EventArgs) Handles sindicatoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)

        ' A new SindicatoForm is created on every click. An instance already open from an earlier
        ' click is neither found nor reused, so repeated clicks give several open copies.
        Dim sindicatoForm = New FolhaPagamento.SindicatoForm()
        sindicatoForm.Show()

    End Sub

    Private Sub FTPButton_Click(sender As Object, e As EventArgs) Handles FTPButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' These values differ from the Sindicato and CarreirasPublicas handlers. Each button
        ' carries its own copy of the literals, and none are shared.
        ut.AlimentaShared(44, 1, 2021, 1, "BW", False, 99)

        Dim FTPForm = New FolhaPagamento.FTPForm()
        FTPForm.Show()

    End Sub

    Private Sub JornadaTrabalhoButton_Click(sender As Object, e As EventArgs) Handles JornadaTrabalhoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The combination (96, 2021, 12) for the three varying arguments appears in no other
        ' handler. It can be edited here without matching any other button.
        ut.AlimentaShared(96, 1, 2021, 12, "BW", False, 99)

        Dim JornadaTrabalhoForm = New FolhaPagamento.JornadaTrabalhoForm()
        JornadaTrabalhoForm.Show()

    End Sub

    Private Sub tipoAfastamentoButton_Click(sender As Object, e As EventArgs) Handles tipoAfastamentoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The fourth argument 11 is passed only by this handler. Across the region the fourth
        ' argument takes just the values 1, 2, 4, 5, 6, 7, 10, 11 and 12.
        ut.AlimentaShared(13, 1, 2020, 11, "BW", False, 99)

        Dim TipoAfastamentoForm = New FolhaPagamento.TipoAfastamentoForm()
        TipoAfastamentoForm.Show()

    End Sub

    ''' <summary>
    ''' The handler name does not match the control it serves. The Handles clause binds it to
    ''' RelatorioFormButton, so renaming the method leaves the binding intact, but renaming the
    ''' button breaks it.
    ''' </summary>
    Private Sub relatorioButton_Click(sender As Object, e As EventArgs) Handles RelatorioFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This shares the first argument 38 with the Atuarial handler, but the third and fourth
        ' differ (2025 and 7 here, 2024 and 12 there). The two calls are not interchangeable.
        ut.AlimentaShared(38, 1, 2025, 7, "BW", False, 99)

        Dim relatorioForm = New FolhaPagamento.RelatorioForm()
        relatorioForm.Show()

    End Sub

    Private Sub HorarioButton_Click(sender As Object, e As EventArgs) Handles HorarioButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is one of eight handlers that pass (95, 1, 2018, 12). The note in the BaseEncargo
        ' handler applies here too.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)

        Dim horarioForm = New FolhaPagamento.HorarioForm()
        horarioForm.Show()

    End Sub

    Private Sub profissionalSaudeButton_Click(sender As Object, e As EventArgs) Handles profissionalSaudeButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(20, 1, 2023, 4, "BW", False, 99)


        Dim profissionalSaudeForm = New FolhaPagamento.ProfissionalSaudeForm()
        profissionalSaudeForm.Show()

    End Sub

    Private Sub secretariaButton_Click(sender As Object, e As EventArgs) Handles secretariaButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The first argument 16 is the same as in the CarreirasPublicas group, but the third and
        ' fourth (2020, 10) differ. The fourth value 10 is shared only with the Convenio handler.
        ut.AlimentaShared(16, 1, 2020, 10, "BW", False, 99)


        Dim secretariaForm = New FolhaPagamento.SecretariaForm()
        secretariaForm.Show()

    End Sub

    Private Sub ProcessoButton_Click(sender As Object, e As EventArgs) Handles ProcessoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This call differs from the RHResponsavel call only in its fourth argument: 1 here, 2
        ' there. Changing the first or third argument in one does not carry over to the other.
        ut.AlimentaShared(22, 1, 2021, 1, "BW", False, 99)
        Dim ProcessoForm = New FolhaPagamento.ProcessoForm()
        ProcessoForm.Show()

    End Sub

    ''' <summary>
    ''' This handler is bound to AgenciaFormButton through the Handles clause, despite its name, and
    ''' it opens AgenciaForm.
    ''' </summary>
    Private Sub bancoButton_Click(sender As Object, e As EventArgs) Handles AgenciaFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' At 146, the first argument is among the two largest in the region; only the Backup
        ' handler passes a higher one, 149.
        ut.AlimentaShared(146, 1, 2025, 6, "BW", False, 99)
        Dim AgenciaForm = New FolhaPagamento.AgenciaForm()
        AgenciaForm.Show()

    End Sub

    Private Sub audespButton_Click(sender As Object, e As EventArgs) Handles audespButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This differs from the Sindicato and CarreirasPublicas calls only in the fourth argument,
        ' 7 instead of 5.
        ut.AlimentaShared(16, 1, 2019, 7, "BW", False, 99)
        Dim audespForm = New FolhaPagamento.AudespForm()
        audespForm.Show()

    End Sub

    Private Sub servicoSaudeButton_Click(sender As Object, e As EventArgs) Handles servicoSaudeButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is the third handler passing the set (16, 1, 2019, 5), together with
        ' CarreirasPublicas and Sindicato.
        ut.AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        Dim servicoSaudeForm = New FolhaPagamento.ServicoSaudeForm()
        servicoSaudeForm.Show()

    End Sub

    Private Sub responsavelMonitoracaoButton_Click(sender As Object, e As EventArgs) Handles responsavelMonitoracaoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The ResponsavelMonitoracao, Manutencao and SISCAA handlers all pass 16, 1, 2018 and
        ' differ only in the fourth argument: 5 here, 7 for Manutencao and 12 for SISCAA.
        ut.AlimentaShared(16, 1, 2018, 5, "BW", False, 99)
        Dim responsavelMonitoracaoForm = New FolhaPagamento.ResponsavelMonitoracaoBiologicaForm()
        responsavelMonitoracaoForm.Show()

    End Sub

    Private Sub backupButton_Click(sender As Object, e As EventArgs) Handles backupButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' Backup passes the highest first argument in the region, 149, with 2023 and 1 as the
        ' other varying values.
        ut.AlimentaShared(149, 1, 2023, 1, "BW", False, 99)
        Dim backupForm = New FolhaPagamento.BackupForm()
        backupForm.Show()

    End Sub

    Private Sub manutencaoButton_Click(sender As Object, e As EventArgs) Handles manutencaoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This matches the ResponsavelMonitoracao call except for the fourth argument, 7 instead
        ' of 5.
        ut.AlimentaShared(16, 1, 2018, 7, "BW", False, 99)
        Dim manutencaoForm = New FolhaPagamento.ManutencaoForm()
        manutencaoForm.Show()

    End Sub

    Private Sub baseEncargoButton_Click(sender As Object, e As EventArgs) Handles baseEncargoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The same literal set (95, 1, 2018, 12) is repeated in the Horario, MovimentoCadastro,
        ' CBO, ContaEconomica, Substituicao, RHControle and Feriado handlers. Editing this line
        ' does not change those screens.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim baseEncargoForm = New FolhaPagamento.BaseEncargoForm()
        baseEncargoForm.Show()

    End Sub

    Private Sub calculoButton_Click(sender As Object, e As EventArgs) Handles calculoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This shares the first argument 43 with the LocalTrabalho handler, but the third and
        ' fourth differ (2026 and 6 here, 2021 and 4 there).
        ut.AlimentaShared(43, 1, 2026, 6, "BW", False, 99)
        Dim calculoForm = New FolhaPagamento.CalculoForm()
        calculoForm.Show()

    End Sub

    Private Sub movimentoReaberturaButton_Click(sender As Object, e As EventArgs) Handles movimentoReaberturaButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This button opens MovimentoForm, not MovimentoCadastroForm. Its arguments (86, 1, 2022,
        ' 5) also differ from the MovimentoCadastro button's (95, 1, 2018, 12), so the two
        ' movimento screens do not share values.
        ut.AlimentaShared(86, 1, 2022, 5, "BW", False, 99)
        Dim movimentoForm = New FolhaPagamento.MovimentoForm()
        ' This is the only screen opened with ShowDialog. It is modal, so the launcher is blocked
        ' until the form closes, and no other button can call AlimentaShared while it is open.
        movimentoForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' ShowDialog in the Movimento handler returns only after that form closes, and that handler
    ''' ends without reading a DialogResult. Every handler from here on goes back to modeless Show.
    ''' </summary>
    Private Sub LeiauteBancarioFormButton_Click(sender As Object, e As EventArgs) Handles LeiauteBancarioFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(24, 1, 2026, 5, "BW", False, 99)
        Dim LeiauteBancarioForm = New FolhaPagamento.LeiauteBancarioForm()
        LeiauteBancarioForm.Show()

    End Sub

    Private Sub contasEntidadeButton_Click(sender As Object, e As EventArgs) Handles contasEntidadeButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The fourth argument 2 is passed by only this handler and the RHResponsavel handler.
        ut.AlimentaShared(98, 1, 2026, 2, "BW", False, 99)
        Dim contasEntidadeForm = New FolhaPagamento.ContasEntidadeForm()
        contasEntidadeForm.Show()

    End Sub

    Private Sub convenioButton_Click(sender As Object, e As EventArgs) Handles convenioButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The fourth argument 10 is shared with the Secretaria handler, while the first and third
        ' (17, 2023) appear nowhere else.
        ut.AlimentaShared(17, 1, 2023, 10, "BW", False, 99)
        Dim convenioForm = New FolhaPagamento.ConvenioForm()
        convenioForm.Show()

    End Sub

    Private Sub siscaaButton_Click(sender As Object, e As EventArgs) Handles siscaaButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The fourth argument 12 matches the (95, 1, 2018, 12) group, but the first argument 16
        ' differs, so SISCAA is not part of that group.
        ut.AlimentaShared(16, 1, 2018, 12, "BW", False, 99)
        Dim siscaaForm = New FolhaPagamento.SISCAAForm()
        siscaaForm.Show()

    End Sub

    Private Sub atuarialButton_Click(sender As Object, e As EventArgs) Handles atuarialButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(38, 1, 2024, 12, "BW", False, 99)
        ' The context literals here are set independently of the form class name, so keep them in
        ' step with the screen if either changes.
        Dim atuarialForm = New FolhaPagamento.Atuarial2021Form()
        atuarialForm.Show()

    End Sub

    Private Sub ConcursoFormButton_Click(sender As Object, e As EventArgs) Handles ConcursoFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' Concurso, like the Leiaute, ContasEntidade, Calculo and Advertencias handlers, passes
        ' 2026 as its third argument, the highest third value in the region.
        ut.AlimentaShared(90, 1, 2026, 1, "BW", False, 99)
        Dim concursoForm = New FolhaPagamento.ConcursoForm()
        concursoForm.Show()

    End Sub

    Private Sub movimentoCadastroButton_Click(sender As Object, e As EventArgs) Handles movimentoCadastroButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is another member of the (95, 1, 2018, 12) group.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim movimentoCadastroForm = New FolhaPagamento.MovimentoCadastroForm()
        movimentoCadastroForm.Show()

    End Sub

    Private Sub ComprovanteRendimentoFormButton_Click(sender As Object, e As EventArgs) Handles ComprovanteRendimentoFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The fourth argument 12 with the third argument 2025 occurs only in this handler.
        ut.AlimentaShared(87, 1, 2025, 12, "BW", False, 99)
        Dim comprovanteRendimentoForm = New FolhaPagamento.ComprovanteRendimentoForm()
        comprovanteRendimentoForm.Show()

    End Sub

    Private Sub fichaDespesaButton_Click(sender As Object, e As EventArgs) Handles fichaDespesaButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The varying values (55, 2020, 1) appear in no other handler.
        ut.AlimentaShared(55, 1, 2020, 1, "BW", False, 99)
        Dim fichaDespesaForm = New FolhaPagamento.FichaDespesaForm()
        fichaDespesaForm.Show()

    End Sub

    Private Sub atosNormativosButton_Click(sender As Object, e As EventArgs) Handles atosNormativosButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' The varying values (115, 2023, 1) share the third and fourth arguments with the Backup
        ' handler, but the first argument differs (115 against 149).
        ut.AlimentaShared(115, 1, 2023, 1, "BW", False, 99)
        Dim atosNormativosForm = New FolhaPagamento.AtosNormativosForm()
        atosNormativosForm.Show()

    End Sub

    Private Sub cboButton_Click(sender As Object, e As EventArgs) Handles cboButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is another member of the (95, 1, 2018, 12) group.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim cboForm = New FolhaPagamento.CBOForm()
        cboForm.Show()

    End Sub

    Private Sub localTrabalhoButton_Click(sender As Object, e As EventArgs) Handles localTrabalhoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This pairs with the Calculo handler through the first argument 43. The third and fourth
        ' are 2021 and 4 here.
        ut.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim localTrabalhoForm = New FolhaPagamento.LocalTrabalhoForm()
        localTrabalhoForm.Show()

    End Sub

    Private Sub AdvertenciasFormButton_Click(sender As Object, e As EventArgs) Handles AdvertenciasFormButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' Advertencias and FaixaSalarial sit next to each other but pass different values: (15,
        ' 2026, 4) here and (12, 2025, 1) in the next handler.
        ut.AlimentaShared(15, 1, 2026, 4, "BW", False, 99)
        Dim advertenciasForm = New FolhaPagamento.AdvertenciasForm()
        advertenciasForm.Show()

    End Sub

    Private Sub FaixaSalarialButton_Click(sender As Object, e As EventArgs) Handles FaixaSalarialButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(12, 1, 2025, 1, "BW", False, 99)
        Dim faixaSalarialForm = New FolhaPagamento.FaixaSalarialForm()
        faixaSalarialForm.Show()

    End Sub

    Private Sub contaEconomicaButton_Click(sender As Object, e As EventArgs) Handles contaEconomicaButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is another member of the (95, 1, 2018, 12) group.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim ContaEconomicaForm = New FolhaPagamento.ContaEconomicaForm()
        ContaEconomicaForm.Show()

    End Sub

    Private Sub substituicaoButton_Click(sender As Object, e As EventArgs) Handles substituicaoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        ' From here on the local is just named form, so the screen is identified only by the type
        ' in the New expression.
        Dim form = New FolhaPagamento.SubstituicaoForm()
        form.Show()

    End Sub

    Private Sub rhResponsavelButton_Click(sender As Object, e As EventArgs) Handles rhResponsavelButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This matches the Processo call except for the fourth argument, 2 instead of 1.
        ut.AlimentaShared(22, 1, 2021, 2, "BW", False, 99)
        Dim form = New FolhaPagamento.RHResponsavelForm()
        form.Show()

    End Sub

    Private Sub rhControleButton_Click(sender As Object, e As EventArgs) Handles rhControleButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is another member of the (95, 1, 2018, 12) group.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim form = New FolhaPagamento.RHControleForm()
        form.Show()

    End Sub

    Private Sub feriadoButton_Click(sender As Object, e As EventArgs) Handles feriadoButton.Click

        Dim ut As FolhaPagamento.Utils = New FolhaPagamento.Utils
        ' This is the last of the eight handlers that pass (95, 1, 2018, 12). A change meant for
        ' the whole group has to be repeated in each of them.
        ut.AlimentaShared(95, 1, 2018, 12, "BW", False, 99)
        Dim form = New FolhaPagamento.FeriadoForm()
        form.Show()

    End Sub


#End Region

End Class
