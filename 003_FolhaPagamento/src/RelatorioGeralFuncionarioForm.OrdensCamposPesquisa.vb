' Drives the filter panel of the general employee report in two ways. Choosing a report layout
' decides which sort orders may be picked, and a set of numeric code boxes (RH responsible, RH
' control, employee, section, function and specialty ranges) fill in their own descriptions. Every
' layout handler checks codigoRadioButton and then rewrites the Enabled state of the full set of
' order buttons. Each code box follows one cycle: KeyPress lets through only keys that
' Utils.SoNumeros accepts, and Enter on an empty box opens a modal lookup whose chosen code is
' written back. That write raises TextChanged, which asks a business class for the description.
' Enter then moves focus from an initial box to its final box, or from a final or single box to
' the print button; section and employee lookups also take [Shared].Ano and [Shared].Mes.
Imports System.Drawing.Printing
Imports Business
Imports Business.Shared
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report

Partial Public Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

#Region "Sequence on Sort/Stot Report"

    ''' <summary>
    ''' This layout enables the annual-function option. anualFucaoCheckBox is enabled only while
    ''' this layout is checked, and leaving the layout disables the box and clears it.
    ''' </summary>
    Private Sub separadoFuncaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles separadoFuncaoRadioButton.CheckedChanged
        If separadoFuncaoRadioButton.Checked Then
            anualFucaoCheckBox.Enabled = True
            ' Checking codigo before narrowing the enabled set keeps the selected order off any
            ' button this layout disables. Every layout handler in this file leaves codigo
            ' enabled, so it is a valid default whatever was chosen before.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        Else
            ' CheckedChanged also fires when another choice unchecks this button. Clearing the box
            ' here raises anualFucaoCheckBox_CheckedChanged, which acts only on the Checked state,
            ' so the orders just applied by the newly chosen layout are left alone.
            anualFucaoCheckBox.Enabled = False
            anualFucaoCheckBox.CheckState = Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' This is the widest layout: every order except tipoMovimento and ordemEscolaridade is
    ''' enabled, and it is the only layout here that enables ordemCategoria.
    ''' </summary>
    Private Sub dadosCadastraisRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dadosCadastraisRadioButton.CheckedChanged
        If dadosCadastraisRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = True
            ' No handler in this file enables tipoMovimentoRadioButton; offering it for a layout
            ' means changing that layout's handler.
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = True
            valorSalarioRadioButton.Enabled = True
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = True
            agenciaRadioButton.Enabled = True
            vinculoRaisRadioButton.Enabled = True
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The payment layout leaves only codigo, nome, dataAdmissao, agencia, CPF and RG selectable;
    ''' bancoPagamento and the function orders stay disabled.
    ''' </summary>
    Private Sub dadosPagamentoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dadosPagamentoRadioButton.CheckedChanged
        If dadosPagamentoRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = True
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The personal-data layout narrows the choice to codigo, nome, CPF and RG.
    ''' </summary>
    Private Sub dadosPessoaisRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dadosPessoaisRadioButton.CheckedChanged
        If dadosPessoaisRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The employee layout allows codigo, nome, secao, dataAdmissao, both function orders,
    ''' dataDemissao, CPF and RG, but not PIS or any salary or bank order.
    ''' </summary>
    Private Sub funcionarioRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioRadioButton.CheckedChanged
        If funcionarioRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This is the only layout whose enabled orders depend on other input: secao is offered only
    ''' when secaoInicialTextBox holds text.
    ''' </summary>
    Private Sub nomeCPFRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomeCPFRadioButton.CheckedChanged

        If nomeCPFRadioButton.Checked Then

            If (secaoInicialTextBox.Text <> "") Then
                codigoRadioButton.Checked = True
                codigoRadioButton.Enabled = True
                nomeRadioButton.Enabled = True
                secaoRadioButton.Enabled = True
                atividadeRadioButton.Enabled = False
                tipoMovimentoRadioButton.Enabled = False
                dataAdmissaoRadioButton.Enabled = False
                codigoFuncaoRadioButton.Enabled = False
                descricaoFuncaoRadioButton.Enabled = False
                faixaSalarialRadioButton.Enabled = False
                valorSalarioRadioButton.Enabled = False
                dataDemissaoRadioButton.Enabled = False
                bancoPagamentoRadioButton.Enabled = False
                agenciaRadioButton.Enabled = False
                vinculoRaisRadioButton.Enabled = True
                CPFRadioButton.Enabled = True
                RGRadioButton.Enabled = False
                PISRadioButton.Enabled = False
                ordemEscolaridadeRadioButton.Enabled = False
                ordemCategoriaRadioButton.Enabled = False
            End If

            ' This block runs on every selection of this layout. It leaves codigo, nome,
            ' vinculoRais and CPF as the enabled orders, plus secao when an initial section is given.
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            ' This is read once, when the layout is chosen. secaoInicialTextBox_TextChanged does
            ' not run this handler, so typing a section afterwards leaves secao as it was until
            ' the layout is selected again. For example, with "12" in the box the enabled orders
            ' are codigo, nome, secao, vinculoRais and CPF; with an empty box secao drops out.
            secaoRadioButton.Enabled = (secaoInicialTextBox.Text <> "")
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = True
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This layout allows codigo, nome, secao, both function orders and ordemEscolaridade. It is
    ''' one of the two layouts here that enable ordemEscolaridade; the other is
    ''' nomFuncAdmFuncInstForm.
    ''' </summary>
    Private Sub servFuncSecEscoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles servFuncSecEscoRadioButton.CheckedChanged
        If servFuncSecEscoRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = True
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The name/CPF/signature layout offers only codigo, nome and CPF.
    ''' </summary>
    Private Sub nomeCpfAssinaturaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomeCpfAssinaturaRadioButton.CheckedChanged
        If nomeCpfAssinaturaRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' This layout allows codigo, nome, secao, dataAdmissao and both function orders. No
    ''' document-number order is enabled.
    ''' </summary>
    Private Sub servAdmNascSecrCarFunSecRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles servAdmNascSecrCarFunSecRadioButton.CheckedChanged
        If servAdmNascSecrCarFunSecRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only codigo and nome stay enabled here, so the report is sorted by code unless the user
    ''' switches to name.
    ''' </summary>
    Private Sub tempoAnteriorRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempoAnteriorRadioButton.CheckedChanged
        If tempoAnteriorRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The CTPS layout allows codigo, nome, secao, dataAdmissao, both function orders and all three
    ''' document orders: CPF, RG and PIS.
    ''' </summary>
    Private Sub informacoesCTPSRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles informacoesCTPSRadioButton.CheckedChanged
        If informacoesCTPSRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This layout allows codigo, nome, secao, atividade and both function orders.
    ''' </summary>
    Private Sub nomFuncAtivSecaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomFuncAtivSecaoRadioButton.CheckedChanged
        If nomFuncAtivSecaoRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = True
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This layout gives the same set as nomFuncAtivSecao without the two function orders, leaving
    ''' codigo, nome, secao and atividade.
    ''' </summary>
    Private Sub nomAtivSecaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomAtivSecaoRadioButton.CheckedChanged
        If nomAtivSecaoRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = True
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = False
            descricaoFuncaoRadioButton.Enabled = False
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This layout allows codigo, nome, dataAdmissao, both function orders and ordemEscolaridade.
    ''' It is the only layout besides servFuncSecEsco that offers ordemEscolaridade, and unlike that
    ''' one it leaves secao off.
    ''' </summary>
    Private Sub nomFuncAdmFuncInstFormRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomFuncAdmFuncInstFormRadioButton.CheckedChanged
        If nomFuncAdmFuncInstFormRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = True
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This layout allows codigo, nome, secao and both function orders: the servFuncSecEsco set
    ''' without ordemEscolaridade.
    ''' </summary>
    Private Sub naoOrdenaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles naoOrdenaRadioButton.CheckedChanged
        If naoOrdenaRadioButton.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = True
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = False
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = False
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = False
            RGRadioButton.Enabled = False
            PISRadioButton.Enabled = False
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' In this file the box is enabled only by separadoFuncaoRadioButton's handler, and the order
    ''' set applied here is identical to that layout's. Its visible effect is to reset the order to
    ''' codigo.
    ''' </summary>
    Private Sub anualFucaoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anualFucaoCheckBox.CheckedChanged
        ' Only a Checked state acts: unchecking, or an Indeterminate state, changes nothing and
        ' keeps whatever order the user picked.
        If anualFucaoCheckBox.CheckState = Windows.Forms.CheckState.Checked Then
            codigoRadioButton.Checked = True
            codigoRadioButton.Enabled = True
            nomeRadioButton.Enabled = True
            secaoRadioButton.Enabled = False
            atividadeRadioButton.Enabled = False
            tipoMovimentoRadioButton.Enabled = False
            dataAdmissaoRadioButton.Enabled = True
            codigoFuncaoRadioButton.Enabled = True
            descricaoFuncaoRadioButton.Enabled = True
            faixaSalarialRadioButton.Enabled = False
            valorSalarioRadioButton.Enabled = False
            dataDemissaoRadioButton.Enabled = True
            bancoPagamentoRadioButton.Enabled = False
            agenciaRadioButton.Enabled = False
            vinculoRaisRadioButton.Enabled = False
            CPFRadioButton.Enabled = True
            RGRadioButton.Enabled = True
            PISRadioButton.Enabled = True
            ordemEscolaridadeRadioButton.Enabled = False
            ordemCategoriaRadioButton.Enabled = False
        End If
    End Sub
#End Region

#Region "Eventos"

#Region "rhResponsavel"
    ''' <summary>
    ''' This runs on every keystroke and whenever the lookup dialog writes a code. The description
    ''' box therefore follows RHResponsavelBusiness.GetDescricao for the current text, using a new
    ''' business object on each call.
    ''' </summary>
    Private Sub rhResponsavelTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rhResponsavelTextBox.TextChanged
        descricaoRhResponsavelTextBox.Text = (New RHResponsavelBusiness).GetDescricao(rhResponsavelTextBox.Text)
    End Sub

    ''' <summary>
    ''' Enter does two things in sequence. On an empty box it first offers the lookup dialog, then
    ''' in either case moves to the print button, so a code typed by hand skips the dialog.
    ''' </summary>
    Private Sub rhResponsavelTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rhResponsavelTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If rhResponsavelTextBox.Text = "" Then
                Dim formPesquisa As New PesquisaRHResponsavelForm
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                ' The chosen codigo is copied whatever DialogResult the dialog returns, and
                ' setting Text raises TextChanged, which fills the description. codigo is read
                ' before Dispose releases the dialog.
                rhResponsavelTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' Focus goes to the tool strip and imprimirButton becomes its selected item, leaving the
        ' print button as the next stop after this box.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' This filters typed characters. Asc gives the character code, and a 0 back from
    ''' Utils.SoNumeros marks the key as rejected.
    ''' </summary>
    Private Sub rhResponsavelTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rhResponsavelTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        ' Setting Handled keeps a rejected character out of the box, so it never reaches
        ' TextChanged or the description lookup.
        If acode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "rhControle"
    ''' <summary>
    ''' The description comes from RHControleBusiness.GetDescricao for the current text. It is
    ''' refreshed on every change, including a code written by the lookup dialog.
    ''' </summary>
    Private Sub rhControleTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rhControleTextBox.TextChanged
        descricaoRhControleTextBox.Text = (New RHControleBusiness).GetDescricao(rhControleTextBox.Text)
    End Sub

    ''' <summary>
    ''' This works like the RH responsible box. Enter on an empty box opens PesquisaRhControleForm
    ''' and copies its codigo back whatever the dialog result; any Enter then ends on the print
    ''' button.
    ''' </summary>
    Private Sub rhControleTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rhControleTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If rhControleTextBox.Text = "" Then
                Dim formPesquisa As New PesquisaRhControleForm
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                rhControleTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same key filter as the other code boxes: a 0 from Utils.SoNumeros suppresses
    ''' the character.
    ''' </summary>
    Private Sub rhControleTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rhControleTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Funcionario Inicial"

    ''' <summary>
    ''' This shows the employee name from FuncionarioBusiness.GetNome; the final box uses the same
    ''' lookup, so both ends of the range show names.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        descricaoInicialTextBox.Text = (New FuncionarioBusiness).GetNome(funcionarioInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' This is the start of the employee range. Enter on an empty box opens
    ''' PesquisaFuncionarioForm, and any Enter then moves to funcionarioFinalTextBox rather than the
    ''' print button, so the range is filled in order.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                Dim formPesquisa As New PesquisaFuncionarioForm
                ' Ano and Mes are set before ShowDialog because the modal call does not return
                ' until the dialog closes; they come from [Shared], so the dialog works with the
                ' same period as the rest of the form.
                formPesquisa.Ano = [Shared].Ano
                formPesquisa.Mes = [Shared].Mes
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                funcionarioInicialTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' The move to the final employee box happens whether the code was typed or picked in the
        ' dialog.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If

    End Sub

    ''' <summary>
    ''' This is the same digit-key filter: a rejected key never changes the text, so it never
    ''' triggers a name lookup.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Funcionario Final"

    ''' <summary>
    ''' This is the end of the employee range, looked up with the same FuncionarioBusiness.GetNome
    ''' call as the start.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = (New FuncionarioBusiness).GetNome(funcionarioFinalTextBox.Text)
    End Sub

    ''' <summary>
    ''' On an empty box, Enter opens the same period-aware employee lookup as the start box.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim formPesquisa As New PesquisaFuncionarioForm
                formPesquisa.Ano = [Shared].Ano
                formPesquisa.Mes = [Shared].Mes
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                funcionarioFinalTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' Enter completes the employee range by handing focus to the tool strip and selecting the
        ' print button.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the final employee code: characters rejected by Utils.SoNumeros are
    ''' discarded.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Seção Inicial"
    ''' <summary>
    ''' The section description uses SecaoBusiness.GetSingleRecibo with [Shared].Ano and
    ''' [Shared].Mes, so the same code is resolved against the current shared period. This handler
    ''' reruns only when the section text itself changes.
    ''' </summary>
    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoInicialTextBox.TextChanged
        descricaoSecaoInicialTextBox.Text = (New SecaoBusiness).GetSingleRecibo(secaoInicialTextBox.Text, [Shared].Ano, [Shared].Mes)
    End Sub

    ''' <summary>
    ''' Here the empty-text test wraps the Enter test, the reverse of the RH and employee boxes, but
    ''' the outcome is the same: the dialog opens only for Enter on an empty box.
    ''' </summary>
    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles secaoInicialTextBox.KeyDown

        If secaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim formPesquisa As New PesquisaSecaoForm
                formPesquisa.Ano = [Shared].Ano
                formPesquisa.Mes = [Shared].Mes
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                ' A section written here also decides whether the nomeCPF layout offers the secao
                ' order the next time that layout is chosen.
                secaoInicialTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' Enter moves to secaoFinalTextBox whether or not the dialog was shown.
        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the initial section: a zero result from Utils.SoNumeros suppresses the
    ''' keystroke.
    ''' </summary>
    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Seção Final"
    ''' <summary>
    ''' The final section is resolved the same way as the initial one, against [Shared].Ano and
    ''' [Shared].Mes.
    ''' </summary>
    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoFinalTextBox.TextChanged
        descricaoSecaoFinalTextBox.Text = (New SecaoBusiness).GetSingleRecibo(secaoFinalTextBox.Text, [Shared].Ano, [Shared].Mes)
    End Sub

    ''' <summary>
    ''' On an empty box, Enter opens PesquisaSecaoForm with the shared period, then always finishes
    ''' on the print button.
    ''' </summary>
    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles secaoFinalTextBox.KeyDown

        If secaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim formPesquisa As New PesquisaSecaoForm
                formPesquisa.Ano = [Shared].Ano
                formPesquisa.Mes = [Shared].Mes
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                secaoFinalTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' Focus goes from the last section box to the tool strip with imprimirButton selected.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the final section code, identical to the other boxes.
    ''' </summary>
    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Função Inicial"
    ''' <summary>
    ''' The function description comes from FuncaoBusiness.GetSingle with the code alone; unlike the
    ''' section lookups, no period is passed.
    ''' </summary>
    Private Sub funcaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoInicialTextBox.TextChanged
        descricaoFuncaoInicialTextBox.Text = (New FuncaoBusiness).GetSingle(funcaoInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' Unlike the employee and section dialogs, PesquisaFuncaoForm gets no Ano or Mes before
    ''' ShowDialog. Its codigo is copied back whatever the dialog result.
    ''' </summary>
    Private Sub funcaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles funcaoInicialTextBox.KeyDown

        If funcaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim formPesquisa As New PesquisaFuncaoForm
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                funcaoInicialTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' Enter moves on to funcaoFinalTextBox, so the function range is entered start first.
        If e.KeyCode = Keys.Enter Then
            funcaoFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the initial function code: keys rejected by Utils.SoNumeros are marked
    ''' handled.
    ''' </summary>
    Private Sub funcaoInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Função Final"
    ''' <summary>
    ''' The final function is looked up with the same period-free FuncaoBusiness.GetSingle call as
    ''' the start.
    ''' </summary>
    Private Sub funcaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoFinalTextBox.TextChanged
        descricaoFuncaoFinalTextBox.Text = (New FuncaoBusiness).GetSingle(funcaoFinalTextBox.Text)
    End Sub

    ''' <summary>
    ''' On an empty box, Enter opens PesquisaFuncaoForm and writes its codigo back, which triggers
    ''' the description lookup above.
    ''' </summary>
    Private Sub funcaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles funcaoFinalTextBox.KeyDown

        If funcaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim formPesquisa As New PesquisaFuncaoForm
                Dim Pesquisa As DialogResult = formPesquisa.ShowDialog
                funcaoFinalTextBox.Text = formPesquisa.codigo
                formPesquisa.Dispose()
            End If
        End If

        ' The function range ends on the print button, like the other final boxes.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the final function code, identical to the initial one.
    ''' </summary>
    Private Sub funcaoFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region

#End Region

#Region "Eventos Especialidade Inicial"

    ''' <summary>
    ''' The specialty description comes from EspecialidadeBusiness.GetEspecialidade for whatever the
    ''' box holds, refreshed on every text change.
    ''' </summary>
    Private Sub especialidadeInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles especialidadeInicialTextBox.TextChanged
        descricaoEspecialidadeInicialTextBox.Text = (New EspecialidadeBusiness()).GetEspecialidade(especialidadeInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' The empty-text and Enter tests gate the lookup dialog in the same way as the section and
    ''' function boxes.
    ''' </summary>
    Private Sub especialidadeInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles especialidadeInicialTextBox.KeyDown

        If especialidadeInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim formPesquisaEspecialidade As New PesquisaEspecialidadeForm
                Dim PesquisaEspecialidade As DialogResult = formPesquisaEspecialidade.ShowDialog
                ' This dialog hands back its pick through especialidade rather than codigo. The
                ' value is copied whatever the dialog result, and setting Text raises the
                ' TextChanged handler above.
                especialidadeInicialTextBox.Text = formPesquisaEspecialidade.especialidade
                formPesquisaEspecialidade.Dispose()
            End If
        End If

        ' Enter moves on to especialidadeFinalTextBox in either case.
        If e.KeyCode = Keys.Enter Then
            especialidadeFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is the same key filter as every other code box: a 0 from Utils.SoNumeros leaves the
    ''' text unchanged.
    ''' </summary>
    Private Sub especialidadeInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles especialidadeInicialTextBox.KeyPress
        Dim acode As Short = Asc(e.KeyChar)
        acode = Utils.SoNumeros(acode, "")

        If acode = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class
