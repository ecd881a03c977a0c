' Launches a series of screens from Form1, one Click handler per button, for trying them out
' directly. Every handler runs the same sequence: it creates a fresh Utils, calls AlimentaShared
' with seven literal arguments, creates a new form instance, sometimes assigns a few public
' members, then calls Show. Only the first four AlimentaShared arguments vary between handlers;
' the last three are "BW", False and 99 everywhere. Since AlimentaShared runs before the form is
' constructed, whatever it prepares is in place for the form's constructor and Load code. The
' handlers share no fields of Form1, so they can be clicked in any order and any number of times.
Imports FolhaPagamento

Partial Public Class Form1
    Inherits Form

#Region "F"

    ''' <summary>
    ''' Both codigo and wkTela are assigned after construction but before Show, so the form's
    ''' constructor cannot see them while its Load event, which fires during the first Show, can.
    ''' </summary>
    Private Sub TrabalhadorJornadaFormButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorJornadaFormButton.Click
        ' This Utils object serves only this one call and is dropped when the handler returns;
        ' every handler repeats this instead of keeping a single instance on Form1.
        Dim ff = New Utils
        ff.AlimentaShared(113, 1, 2022, 4, "BW", False, 99)
        Dim frm As New TrabalhadorJornadaForm
        frm.codigo = 32
        frm.wkTela = "FPPE45"
        ' Show is non-modal: the handler returns at once, and each further click opens another
        ' independent instance rather than focusing the existing one.
        frm.Show()
    End Sub

    Private Sub AberturaContaCSVButton_Click(sender As Object, e As EventArgs) Handles AberturaContaCSVButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(43, 1, 2021, 10, "BW", False, 99)
        Dim frm As New AberturaContaCSVForm
        frm.Show()
    End Sub

    Private Sub FrmManutencaoConvenioButton_Click(sender As Object, e As EventArgs) Handles FrmManutencaoConvenioButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2021, 10, "BW", False, 99)
        Dim frm As New FrmManutencaoConvenio
        frm.Show()
    End Sub

    Private Sub FrmHistoricoFaixaButton_Click(sender As Object, e As EventArgs) Handles FrmHistoricoFaixaButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2021, 10, "BW", False, 99)
        Dim frm As New FrmHistoricoFaixa
        ' Two literals are handed to this form, a numeric code and a name string; the same code
        ' 230 is also passed to FrmLotacao in the handler below.
        frm.codigo = 230
        frm.nome = "CARLOS MENDES"
        frm.Show()
    End Sub

    Private Sub BancoHorasButton_Click(sender As Object, e As EventArgs) Handles BancoHorasButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(24, 1, 2022, 1, "BW", False, 99)
        Dim frm As New BancoHorasForm
        frm.Show()
    End Sub

    Private Sub FrmLotacaoButton_Click(sender As Object, e As EventArgs) Handles FrmLotacaoButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2023, 7, "BW", False, 99)
        Dim frm As New FrmLotacao
        frm.codigo = 230
        frm.Show()
    End Sub

    Private Sub FPPE96Button_Click(sender As Object, e As EventArgs) Handles FPPE96Button.Click
        Dim ff = New Utils
        ff.AlimentaShared(57, 1, 2026, 4, "BW", False, 99)
        Dim frm As New FPPE96
        frm.Show()
    End Sub

    Private Sub IntegracaoConsigNetFormButton_Click(sender As Object, e As EventArgs) Handles IntegracaoConsigNetFormButton.Click
        Dim ff = New Utils
        ' One of only two handlers passing 2 as the second AlimentaShared argument (the other
        ' opens FourPrevForm further down); every other handler passes 1.
        ff.AlimentaShared(73, 2, 2026, 8, "BW", False, 99)
        Dim frm As New IntegracaoConsigNetForm
        frm.Show()
    End Sub

    Private Sub TempoCovidButton_Click(sender As Object, e As EventArgs) Handles TempoCovidButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(15, 1, 2026, 5, "BW", False, 99)
        Dim frm As New TempoCovidForm
        ' This form takes its input through chapaAtual rather than a codigo or Codigo member; like
        ' the others, the value is set after construction, so only code running after the
        ' constructor sees it.
        frm.chapaAtual = 5360
        frm.Show()
    End Sub

    Private Sub FPPE45Button_Click(sender As Object, e As EventArgs) Handles FPPE45Button.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2023, 8, "BW", False, 99)
        Dim frm As New FPPE45
        frm.Show()
    End Sub

    Private Sub FrmRelFaltasAfastButton_Click(sender As Object, e As EventArgs) Handles FrmRelFaltasAfastButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2022, 5, "BW", False, 99)
        Dim frm As New FrmRelFaltasAfast
        frm.Show()
    End Sub

    ''' <summary>
    ''' The button named FPPE65 opens HolerithIndividualForm, not a form named after the button;
    ''' what opens is decided by the New expression, not by the button or method name.
    ''' </summary>
    Private Sub FPPE65Button_Click(sender As Object, e As EventArgs) Handles FPPE65Button.Click
        Dim ff = New Utils
        ff.AlimentaShared(15, 1, 2022, 5, "BW", False, 99)
        Dim frm As New HolerithIndividualForm
        frm.Show()
    End Sub

    ''' <summary>
    ''' The method name differs from the control in the Handles clause; only
    ''' SiopeRelatoriosFormButton's Click runs this method, so renaming the method is harmless, but
    ''' renaming the control requires editing this clause.
    ''' </summary>
    Private Sub FrmSiopeRelatoriosButton_Click(sender As Object, e As EventArgs) Handles SiopeRelatoriosFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(17, 1, 2022, 12, "BW", False, 99)
        Dim frm As New SiopeRelatoriosForm
        frm.Show()
    End Sub

    Private Sub RelatorioIRRFFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioIRRFFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(91, 1, 2025, 12, "BW", False, 99)
        Dim frm As New RelatorioIRRFForm
        frm.Show()
    End Sub

    Private Sub LogFormButton_Click(sender As Object, e As EventArgs) Handles LogFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2025, 6, "BW", False, 99)
        Dim frm As New LogForm
        frm.Show()
    End Sub

    Private Sub CalculoPeriodosFormButton_Click(sender As Object, e As EventArgs) Handles CalculoPeriodosFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2022, 7, "BW", False, 99)
        Dim frm As New CalculoPeriodosForm
        frm.Show()
    End Sub

    Private Sub FrmRelAbonadaButton_Click(sender As Object, e As EventArgs) Handles FrmRelAbonadaButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(20, 1, 2023, 8, "BW", False, 99)
        Dim frm As New FrmRelAbonada
        frm.Show()
    End Sub

    Private Sub TrabalhadorAdmissaoFormButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorAdmissaoFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2026, 7, "BW", False, 99)
        Dim frm As New TrabalhadorAdmissaoForm
        ' Four members are set here, more than in any other handler. The casing differs between
        ' forms (codigo here, Codigo on others) because each form declares its own members; VB
        ' identifiers are case-insensitive, so either spelling compiles.
        frm.codigo = 15
        frm.Categoria = 309
        frm.NaturezaAdmissao = 1
        frm.Atividade = 1
        frm.Show()
    End Sub

    Private Sub TrabalhadorBeneficioPrevidenciarioFormButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorBeneficioPrevidenciarioFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(20, 1, 2025, 10, "BW", False, 99)
        Dim frm As New TrabalhadorBeneficioPrevidenciarioForm
        frm.Codigo = 142
        frm.Show()
    End Sub

    Private Sub TempoAnteriorFormButton_Click(sender As Object, e As EventArgs) Handles TempoAnteriorFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2023, 1, "BW", False, 99)
        Dim frm As New TempoAnteriorForm
        frm.Codigo = 5210
        frm.Show()
    End Sub

    Private Sub TrabalhadorSindicatoFormButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorSindicatoFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(22, 1, 2023, 2, "BW", False, 99)
        Dim frm As New TrabalhadorSindicatoForm
        frm.Codigo = 5794
        frm.Show()
    End Sub

    Private Sub ClonarFuncionarioFormButton_Click(sender As Object, e As EventArgs) Handles ClonarFuncionarioFormButton.Click
        Dim ff = New Utils
        ' Same AlimentaShared arguments and same Codigo 5794 as the sindicato handler above, so
        ' both forms start from identical input and can be compared side by side.
        ff.AlimentaShared(22, 1, 2023, 2, "BW", False, 99)
        Dim frm As New ClonarFuncionarioForm
        frm.Codigo = 5794
        frm.Show()
    End Sub

    Private Sub RelatorioFolhaAutonomoFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioFolhaAutonomoFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(45, 1, 2023, 3, "BW", False, 99)
        Dim frm As New RelatorioFolhaAutonomoForm
        frm.Show()
    End Sub

    Private Sub RelatorioCNHFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioCNHFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(45, 1, 2023, 3, "BW", False, 99)
        Dim frm As New RelatorioCNHForm
        frm.Show()
    End Sub

    Private Sub RelatorioRegimePrevidenciarioFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioRegimePrevidenciarioFormButton.Click
        Dim ff = New Utils
        ' First argument 162 is the largest any handler passes; it reappears only in the last
        ' handler of the region.
        ff.AlimentaShared(162, 1, 2025, 3, "BW", False, 99)
        Dim frm As New RelatorioRegimePrevidenciarioForm
        frm.Show()
    End Sub

    Private Sub CalculoRescisaoFormButton_Click(sender As Object, e As EventArgs) Handles CalculoRescisaoFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(16, 1, 2023, 10, "BW", False, 99)
        Dim frm As New CalculoRescisaoForm
        frm.Show()
    End Sub

    Private Sub CronogramaRatFapFormButton_Click(sender As Object, e As EventArgs) Handles CronogramaRatFapFormButton.Click
        Dim ff = New Utils
        ' This handler and the next two pass identical AlimentaShared arguments and set no form
        ' members, so the three screens open under the same prepared state.
        ff.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim frm As New CronogramaRatFapForm
        frm.Show()
    End Sub

    Private Sub DesoneracaoFormButton_Click(sender As Object, e As EventArgs) Handles DesoneracaoFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim frm As New DesoneracaoForm
        frm.Show()
    End Sub

    Private Sub FGTSDigitalFormButton_Click(sender As Object, e As EventArgs) Handles FGTSDigitalFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(43, 1, 2021, 4, "BW", False, 99)
        Dim frm As New FGTSDigitalForm
        frm.Show()
    End Sub

    Private Sub ManutencaoPelvivoFormButton_Click(sender As Object, e As EventArgs) Handles ManutencaoPelvivoFormButton.Click
        Dim ff = New Utils
        ' Identical arguments to the SuporteForm handler below; changing one does not affect the
        ' other, since each call supplies its own literals.
        ff.AlimentaShared(96, 1, 2024, 1, "BW", False, 99)
        Dim frm As New ManutencaoPelvivoForm
        frm.Show()
    End Sub

    Private Sub SuporteFormButton_Click(sender As Object, e As EventArgs) Handles SuporteFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2024, 1, "BW", False, 99)
        Dim frm As New SuporteForm
        frm.Show()
    End Sub

    Private Sub FourPrevFormButton_Click(sender As Object, e As EventArgs) Handles FourPrevFormButton.Click
        Dim ff = New Utils
        ' The second argument is 2 here, the only other such case besides the handler noted above.
        ff.AlimentaShared(73, 2, 2023, 5, "BW", False, 99)
        Dim frm As New FourPrevForm
        frm.Show()
    End Sub

    Private Sub IntegracaoSIAMCFormButton_Click(sender As Object, e As EventArgs) Handles IntegracaoSIAMCFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(41, 1, 2025, 4, "BW", False, 99)
        Dim frm As New IntegracaoSIAMCForm
        frm.Show()
    End Sub

    Private Sub TrabalhadorPrevidenciaComplementarFormButton_Click(sender As Object, e As EventArgs) Handles TrabalhadorPrevidenciaComplementarFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(17, 1, 2025, 9, "BW", False, 99)
        Dim frm As New TrabalhadorPrevidenciaComplementarForm
        ' Codigo 5505 is used by no other handler; it is set before Show so it is already assigned
        ' when Load runs.
        frm.Codigo = 5505
        frm.Show()
    End Sub

    Private Sub ManutencaoEsocialFormButton_Click(sender As Object, e As EventArgs) Handles ManutencaoEsocialFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(96, 1, 2025, 12, "BW", False, 99)
        Dim frm As New ManutencaoEsocialForm
        frm.Show()
    End Sub

    Private Sub PrevidenciaComplementarFormButton_Click(sender As Object, e As EventArgs) Handles PrevidenciaComplementarFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(11, 1, 2026, 6, "BW", False, 99)
        Dim frm As New PrevidenciaComplementarForm
        frm.Show()
    End Sub

    Private Sub ManutencaoLancamentosVariaveisFormButton_Click(sender As Object, e As EventArgs) Handles ManutencaoLancamentosVariaveisFormButton.Click
        Dim ff = New Utils
        ff.AlimentaShared(100, 1, 2021, 12, "BW", False, 99)
        Dim frm As New ManutencaoLancamentosVariaveisForm
        frm.Show()
    End Sub

    Private Sub RelatorioItemAdicionalTempoServicoFormButton_Click(sender As Object, e As EventArgs) Handles RelatorioItemAdicionalTempoServicoFormButton.Click
        Dim ff = New Utils
        ' Last handler in the region. A new screen is added the same way: a button whose Click
        ' handler calls AlimentaShared first, then creates the form, assigns any input members,
        ' and calls Show last.
        ff.AlimentaShared(162, 1, 2026, 8, "BW", False, 99)
        Dim frm As New RelatorioItemAdicionalTempoServicoForm
        frm.Show()
    End Sub

#End Region

End Class
