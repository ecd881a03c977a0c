' Drives keyboard navigation and lookups for the pension registration form: Enter moves focus
' through the personal, address and contact fields in a fixed chain, then switches to the last tab
' for the agreement and bank account fields. Typing an agreement code queries the business layer
' and fills or clears the bank fields, and the account-code lookup needs the bank code that this
' step writes, so the agreement must be resolved first. When a code field is empty, Enter or a
' search button opens a modal search form, and writing the chosen code back into the box fires its
' TextChanged lookup. Record buttons fetch the first, previous, next or last pension relative to
' the current code, and the print button fills a Stimulsoft report with company and pension data.
Imports Business
Imports Stimulsoft.Report

Partial Public Class CadastroPensaoForm
    Inherits System.Windows.Forms.Form

#Region "Controles"
#End Region

#Region "Atributos"
#End Region

#Region "Métodos"

    Private Sub dataExpedicaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataExpedicaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.qualificacaoComboBox.Focus()
        End If
    End Sub

    Private Sub qualificacaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles qualificacaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.especificarTextBox.Focus()
            Case Keys.Delete
                ' Delete clears the qualification choice; sender is typed Object, so the property
                ' is set through a late-bound call.
                sender.selectedindex = -1
        End Select
    End Sub

    Private Sub especificarTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles especificarTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.enderecoTextBox.Focus()
        End If
    End Sub

    Private Sub enderecoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles enderecoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.numeroEnderecoTextBox.Focus()
        End If
    End Sub

    Private Sub numeroEnderecoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles numeroEnderecoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.complementoTextBox.Focus()
        End If
    End Sub

    Private Sub complementoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles complementoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.bairroTextBox.Focus()
        End If
    End Sub

    Private Sub bairroTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles bairroTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' From the neighbourhood field the chain goes to the city code, not to CEP; the CEP
            ' fields continue their own chain into the phone fields.
            Me.codigoCidadeTextBox.Focus()
        End If
    End Sub

    Private Sub CEPTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CEPTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.extensaoCEPTextBox.Focus()
        End If
    End Sub

    Private Sub extensaoCEPTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles extensaoCEPTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DDDTextBox.Focus()
        End If
    End Sub

    Private Sub DDDTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles DDDTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.telefoneTextBox.Focus()
        End If
    End Sub

    Private Sub telefoneTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles telefoneTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DDDCelularTextBox.Focus()
        End If
    End Sub

    Private Sub DDDCelularTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles DDDCelularTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.celularTextBox.Focus()
        End If
    End Sub

    Private Sub celularTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles celularTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.eMailTextBox.Focus()
        End If
    End Sub

    Private Sub eMailTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles eMailTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.codigoSecaoTextBox.Focus()
        End If
    End Sub

    Private Sub desligamentoPensaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles desligamentoPensaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.portalTransparenciaCheckBox.Focus()
        End If
    End Sub

    Private Sub portalTransparenciaCheckBox_KeyDown(sender As Object, e As KeyEventArgs) Handles portalTransparenciaCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The last tab (index TabCount - 1, e.g. 2 when there are three tabs) is selected
            ' first, because a control on a hidden tab cannot take focus.
            Me.TabControl.SelectTab(Me.TabControl.TabCount - 1)
            Me.convenioTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including each keystroke and an empty text, so the agreement is
    ''' queried again each time; the result is kept in the form-level convenio field.
    ''' </summary>
    Private Sub convenioTextBox_TextChanged(sender As Object, e As EventArgs) Handles convenioTextBox.TextChanged

        'buca os registros no banco de dados
        convenio = New Business.ConvenioBusiness().AlimentaConvenio(Me.convenioTextBox.Text)

        'Feedback do Convenio retornado
        CarregarConvenio(convenio)

    End Sub

    ''' <summary>
    ''' Fills the bank and account display fields from a found agreement, or clears them all when
    ''' the lookup returns Nothing; the account group is enabled only in the found case. The bank
    ''' code written here is what the account lookup and the bank search form read.
    ''' </summary>
    Sub CarregarConvenio(convenio As Business.Convenio)

        If convenio IsNot Nothing Then
            Me.bancoTextBox.Text = convenio.Banco
            Me.descricaoBancoTextBox.Text = convenio.NomeBanco
            Me.agenciaTextBox.Text = convenio.AGENCIA
            Me.descricaoAgenciaTextBox.Text = convenio.NomeAgencia
            Me.operacaoTextBox.Text = convenio.OPERACAO
            Me.contaTextBox.Text = convenio.CONTA
            Me.contaDVTextBox.Text = convenio.ContaDV
            Me.nomeConvenioTextBoxTextBox.Text = convenio.NomeConvenio
            Me.contaGroupBox.Enabled = True
        Else
            Me.bancoTextBox.Clear()
            Me.descricaoBancoTextBox.Clear()
            Me.agenciaTextBox.Clear()
            Me.descricaoAgenciaTextBox.Clear()
            Me.operacaoTextBox.Clear()
            Me.contaTextBox.Clear()
            Me.contaDVTextBox.Clear()
            Me.nomeConvenioTextBoxTextBox.Clear()
            Me.contaGroupBox.Enabled = False
        End If

    End Sub

    Private Sub convenioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles convenioTextBox.KeyDown

        'chama a form de pesquisa
        If e.KeyCode = Keys.Enter Then
            ' Only an empty field opens the search; the dialog result is not checked, so whatever
            ' code the search form holds is written back, and that assignment fires the agreement
            ' lookup.
            If Me.convenioTextBox.Text = "" Then
                Dim pesquisa As New PesquisaConvenioForm
                Dim resultado As DialogResult = pesquisa.ShowDialog
                Me.convenioTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If

        ' Checked again after a possible search: if the field is still empty, focus stays here,
        ' otherwise it moves to the account code.
        If e.KeyCode = Keys.Enter Then
            If Me.convenioTextBox.Text = "" Then
                Me.convenioTextBox.Focus()
            Else
                Me.codigoContaTextBox.Focus()
            End If
        End If

    End Sub

    Private Sub convenioTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles convenioTextBox.KeyPress
        'somente números
        Dim key As Short = Asc(e.KeyChar)
        ' A zero from SoNumeros marks the character as not allowed, and setting Handled keeps it
        ' out of the text box.
        key = SoNumeros(key, "")
        If key = 0 Then e.Handled = True
    End Sub

    Private Sub codigoContaTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoContaTextBox.TextChanged

        ' Both codes are needed: with account code "12" and bank "104" the lookup is
        ' AlimentaAgencia(12, 104); if either is empty only the agency fields are cleared.
        If Me.codigoContaTextBox.Text <> "" And Me.bancoTextBox.Text <> "" Then
            'buca os registros no banco de dados
            agencia = New Business.AgenciaBusiness().AlimentaAgencia(CInt(Me.codigoContaTextBox.Text), CInt(Me.bancoTextBox.Text))

            'Feedback do Agencia retornado
            CarregarAgencia(agencia)
        Else
            Me.codigoAgenciaTextBox.Clear()
            Me.descricaoCodAgenciaTextBox.Clear()
        End If

    End Sub

    Sub CarregarAgencia(agencia As Business.Agencia)

        'preenche a tela com os dados do objeto de parâmetro
        If agencia IsNot Nothing Then
            ' Writing the code back into codigoContaTextBox can raise its TextChanged handler
            ' again, which repeats the lookup.
            Me.codigoContaTextBox.Text = agencia.Codigo
            Me.codigoAgenciaTextBox.Text = agencia.Agencia
            Me.descricaoCodAgenciaTextBox.Text = agencia.NomeAgencia
        Else
            Me.codigoAgenciaTextBox.Clear()
            Me.descricaoCodAgenciaTextBox.Clear()
        End If

    End Sub

    Private Sub codigoContaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoContaTextBox.KeyDown

        'chama a form de pesquisa
        If e.KeyCode = Keys.Enter Then
            ' An empty or zero account code opens the bank search, which receives the current bank
            ' code before it is shown.
            If Me.codigoContaTextBox.Text = "" OrElse Me.codigoContaTextBox.Text = 0 Then
                Dim pesquisa As New PesquisaCadastroBancoForm
                pesquisa.codigoBanco = Me.bancoTextBox.Text
                Dim resultado As DialogResult = pesquisa.ShowDialog
                Me.codigoContaTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Focus stays on the account code until a value is present, then moves to the account
            ' number.
            If Me.codigoContaTextBox.Text = "" Then
                Me.codigoContaTextBox.Focus()
            Else
                Me.numeroContaTextBox.Focus()
            End If
        End If

    End Sub

    Private Sub codigoContaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoContaTextBox.KeyPress
        'somente números
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then e.Handled = True
    End Sub

    Private Sub numeroContaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles numeroContaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tipoContaComboBox.Focus()
        End If
    End Sub

    Private Sub tipoContaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoContaComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus goes to the toolbar and the save button is selected, so the Enter chain ends
            ' on saving.
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click

        ' First and last do not depend on the current record, so they work even when the form is
        ' empty.
        Dim primeiro As Business.CadastroPensao = New Business.CadastroPensaoBusiness().GetFirst
        Me.Carregar(primeiro)

    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click

        ' Previous and next use the loaded code as their anchor; with no record loaded the button
        ' does nothing.
        If Me.codigoTextBox.Text <> "" Then
            Dim anterior As Business.CadastroPensao = New Business.CadastroPensaoBusiness().GetPrevious(Me.codigoTextBox.Text)
            Me.Carregar(anterior)
        End If

    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click

        If Me.codigoTextBox.Text <> "" Then
            Dim proximo As Business.CadastroPensao = New Business.CadastroPensaoBusiness().GetNext(Me.codigoTextBox.Text)
            Me.Carregar(proximo)
        End If

    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click

        Dim ultimo As Business.CadastroPensao = New Business.CadastroPensaoBusiness().GetLast
        Me.Carregar(ultimo)

    End Sub

    ''' <summary>
    ''' Same flow as pressing Enter on an empty agreement code, but the search opens whatever the
    ''' field holds; focus then follows the same empty or filled rule.
    ''' </summary>
    Private Sub convenioPesquisaButton_Click(sender As Object, e As EventArgs) Handles convenioPesquisaButton.Click
        Dim pesquisa As New PesquisaConvenioForm
        Dim resultado As DialogResult = pesquisa.ShowDialog
        Me.convenioTextBox.Text = pesquisa.codigo
        pesquisa.Dispose()
        If Me.convenioTextBox.Text = "" Then
            Me.convenioTextBox.Focus()
        Else
            Me.codigoContaTextBox.Focus()
        End If
    End Sub

    Private Sub contaPesquisaButton_Click(sender As Object, e As EventArgs) Handles contaPesquisaButton.Click
        ' The search form gets the bank code filled by the agreement lookup, and the code it
        ' returns is then looked up through codigoContaTextBox_TextChanged.
        Dim pesquisa As New PesquisaCadastroBancoForm
        pesquisa.codigoBanco = Me.bancoTextBox.Text
        Dim resultado As DialogResult = pesquisa.ShowDialog
        Me.codigoContaTextBox.Text = pesquisa.codigo
        pesquisa.Dispose()
        If Me.codigoContaTextBox.Text = "" Then
            Me.codigoContaTextBox.Focus()
        Else
            Me.numeroContaTextBox.Focus()
        End If
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        ' The report object is created before the empty-code check; when no pensioner is loaded
        ' only the message box is shown.
        Dim stiReportCadastroPensao As New StiReport

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Selecione um pensionista para imprimir!", MsgBoxStyle.Information)
        Else

            'variáveis utilizadas para carregar os dados do relatório
            Dim firma As Business.Firma = New FirmaBusiness().GetFirma
            ' The current code is converted with CInt and used to load that pension for the
            ' report.
            Dim pensao As Business.CadastroPensao = New Business.CadastroPensaoBusiness().ListPensao(CInt(Me.codigoTextBox.Text))

            ' Carrega o arquivo em stiReportCadastroPensao
            stiReportCadastroPensao.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Pensao.mrt")

            ' Limpa o relatório de bancos de dados 
            stiReportCadastroPensao.Dictionary.Databases.Clear()

            ' Carrega variáveis de sistema 
            stiReportCadastroPensao.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
            ' The template's own database connections are cleared beforehand, so the report draws
            ' only on these registered objects under the names Firma and Pensao, plus the usuario
            ' variable; compiling after registration and then showing opens the preview.
            stiReportCadastroPensao.RegData("Firma", firma)
            stiReportCadastroPensao.RegData("Pensao", pensao)

            ' Compila o relatório
            stiReportCadastroPensao.Compile()

            ' Mostra o relatório
            stiReportCadastroPensao.Show()

        End If

    End Sub

#End Region

End Class
