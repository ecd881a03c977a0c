' Handles editing and saving a firm record on this form, with field locking and on-screen
' validation. Trava sets the toolbar and frame visibility for a button state and relies on the
' shared operacao field to decide whether the firm code may be edited. The Alterar button sets
' operacao before calling Trava, so that order matters. The Salvar button validates fields in a
' fixed order, switching to the tab that holds the first failing field. Only when every check
' passes does it build the object and update the record for the current year and month; on success
' it returns the form to the Inicio state.
Imports Business

Partial Public Class FirmaForm
    Inherits System.Windows.Forms.Form

#Region "Métodos Privados"
    ''' <summary>
    ''' Switches the form between browsing and editing: the Editar state hides the eight
    ''' principalFrame panels, and every other state shows them.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        ' The toolbar strip, the requested state and principalFrame go to Utils.Trava before this
        ' form's own changes.
        Utils.Trava(botoesToolStrip, botoes, Me.principalFrame, Nothing)

        ' All eight frames are made visible first, so any state other than Editar shows them; the
        ' Editar branch below hides them again.
        Me.principalFrame1.Visible = True
        Me.principalFrame2.Visible = True
        Me.principalFrame3.Visible = True
        Me.principalFrame4.Visible = True
        Me.principalFrame5.Visible = True
        Me.principalFrame6.Visible = True
        Me.principalFrame7.Visible = True
        Me.principalFrame8.Visible = True

        If botoes = EnumHelper.Botoes.Editar Then
            Me.principalFrame1.Visible = False
            Me.principalFrame2.Visible = False
            Me.principalFrame3.Visible = False
            Me.principalFrame4.Visible = False
            Me.principalFrame5.Visible = False
            Me.principalFrame6.Visible = False
            Me.principalFrame7.Visible = False
            Me.principalFrame8.Visible = False

            ' In Editar mode the code box depends on operacao. Novo leaves it writable and white,
            ' and Alteracao makes it read-only and grey so the existing code stays fixed. Any
            ' other operacao value leaves the box as it was.
            If operacao = EnumHelper.OperacaoNet.Novo Then
                Me.codigoFirmaTextBox.ReadOnly = False
                Me.codigoFirmaTextBox.BackColor = Color.White
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                Me.codigoFirmaTextBox.ReadOnly = True
                Me.codigoFirmaTextBox.BackColor = SystemColors.ControlLight
            End If
        Else
            ' Outside Editar, the code box is always writable with a white background.
            Me.codigoFirmaTextBox.ReadOnly = False
            Me.codigoFirmaTextBox.BackColor = Color.White
        End If
    End Sub
#End Region

#Region "Botão Alterar"
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' operacao must be set before Trava runs, because Trava reads it to make the code box
        ' read-only.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)

        Me.nomeFirmaTextBox.Focus()
    End Sub
#End Region

#Region "Botão Salvar"

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Each check below shows a message, moves focus to the offending control and returns, so
        ' only the first failing field is reported and nothing is saved.
        If Me.codigoFirmaTextBox.Text = "" Then
            MsgBox("Campo Código da Firma obrigatório em branco!", MsgBoxStyle.Information)
            Me.codigoFirmaTextBox.Focus()
            Return
        End If
        If Me.nomeFirmaTextBox.Text = "" Then
            MsgBox("Campo Nome da Firma obrigatório em branco!", MsgBoxStyle.Information)
            Me.nomeFirmaTextBox.Focus()
            Return
        End If
        If Me.cnpjTextBox.Text = "" Then
            MsgBox("Campo CNPJ obrigatório em branco!", MsgBoxStyle.Information)
            Me.cnpjTextBox.Focus()
            Return
        Else
            ' A filled CNPJ must also pass Utils.ValidaCNPJ; the blank case is handled first so
            ' the two messages stay distinct.
            If Utils.ValidaCNPJ(Me.cnpjTextBox.Text) = False Then
                MsgBox("Campo CNPJ invalido!", MsgBoxStyle.Information)
                Me.cnpjTextBox.Focus()
                Return
            End If
        End If
        If Me.emailFirmaTextBox.Text = "" Then
            MsgBox("Campo E-Mail da Firma obrigatório em branco!", MsgBoxStyle.Information)
            ' Tabs are picked relative to the end of TabPrincipal; with seven tabs, for example,
            ' TabCount - 6 selects index 1.
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.emailFirmaTextBox.Focus()
            Return
        End If
        ' The check reads the logradouro description, not the code, so a typed code with a blank
        ' description is still rejected, and focus goes to the code box.
        If Me.descricaoLogadouroTextBox.Text = "" Then
            MsgBox("Tipo de logradouro inválido.", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.codigoLogadouroTextBox.Focus()
            Return
        End If
        If Me.enderecoTextBox.Text = "" Then
            MsgBox("Campo endereco obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.enderecoTextBox.Focus()
            Return
        End If
        If Me.numeroTextBox.Text = "" Then
            MsgBox("Campo número obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.numeroTextBox.Focus()
            Return
        End If
        If Me.bairroTextBox.Text = "" Then
            MsgBox("Campo bairro obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.bairroTextBox.Focus()
            Return
        End If
        ' A blank city or a blank UF both fail here, and focus goes to the city code box for
        ' either case.
        If Me.cidadeTextBox.Text = "" Or Me.ufTextBox.Text = "" Then
            MsgBox("Campo Cidade obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.codigoCidadeEnderecoTextBox.Focus()
            Return
        End If
        If Me.cepTextBox.Text = "" Then
            MsgBox("Campo CEP obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.cepTextBox.Focus()
            Return
        End If
        If Me.dddTextBox.Text = "" Then
            MsgBox("Campo DDD obrigatório em branco", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.dddTextBox.Focus()
            Return
        End If
        If Me.telefoneTextBox.Text = "" Then
            MsgBox("Campo telefone obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Me.telefoneTextBox.Focus()
            Return
        End If
        ' The union CNPJ is optional: it is validated only when something has been typed.
        If Me.cnpjSindicalTextBox.Text <> "" Then
            If Not Utils.ValidaCNPJ(Me.cnpjSindicalTextBox.Text) Then
                MsgBox("Número do CNPJ da entidade sindical beneficiária inválido!", MsgBoxStyle.Information)
                Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
                Me.cnpjSindicalTextBox.Focus()
                Return
            End If
        End If
        If Me.CNJPEntidadeTextBox.Text <> "" Then
            If Not Utils.ValidaCNPJ(Me.CNJPEntidadeTextBox.Text) Then
                MsgBox("Número do CNPJ da entidade educativa sem fins lucrativos inválido!", MsgBoxStyle.Information)
                Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
                Me.CNJPEntidadeTextBox.Focus()
                Return
            End If
        End If
        ' Mid takes the first character of the combo text, so "1 - Dispensado..." yields "1" and
        ' makes the process number required; an empty combo yields "" and no number is needed.
        If Me.numeroProcessoTextBox.Text = "" And Mid(Me.contratacaoAprendizComboBox.Text, 1, 1) = "1" Then
            MsgBox("Número do processo judicial referente a contratação de aprendiz obrigatório quando indicativo de contratação for igual a '1 - Dispensado, mesmo que parcialmente, em virtude de processo judicial!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
            Me.numeroProcessoTextBox.Focus()
            Return
        End If
        If Me.numeroProcessoDeficienciaTextBox.Text = "" And Mid(Me.indicativoContratacaoDeficienciaComboBox.Text, 1, 1) = "1" Then
            MsgBox("Número do processo judicial referente a contratação de pessoa com deficiência obrigatório quando indicativo de contratação for igual a '1 - Dispensado, mesmo que parcialmente, em virtude de processo judicial!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
            Me.numeroProcessoDeficienciaTextBox.Focus()
            Return
        End If
        ' A process number with an empty description is rejected as invalid, which ties the number
        ' to a description being present.
        If Me.numeroProcessoTextBox.Text <> "" And Me.descricaoProcessoTextBox.Text = "" Then
            MsgBox("Número do processo judicial referente a contratação de aprendiz inválido!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
            Me.numeroProcessoTextBox.Focus()
            Return
        End If
        If Me.numeroProcessoDeficienciaTextBox.Text <> "" And Me.descricaoProcessoDefienciaTextBox.Text = "" Then
            MsgBox("Número do processo judicial referente a contratação de pessoa com deficiência inválido!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 5)
            Me.numeroProcessoDeficienciaTextBox.Focus()
            Return
        End If
        ' The 13th-salary closing month is mandatory and sits on tab TabCount - 3.
        If Me.mesFechamentoComboBox.Text = "" Then
            MsgBox("Mês de fechamento do 13° salário é obrigatório.", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 3)
            Me.mesFechamentoComboBox.Focus()
            Return
        End If
        If Me.descricaoLotacaoTributariaTextBox.Text = "" Then
            MsgBox("Campo Lotação Tributária obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 1)
            Me.lotacaoTributariaTextBox.Focus()
            Return
        End If
        If Me.codigoFPASTextBox.Text = "" Then
            MsgBox("Campo codigo FPAS obrigatório em branco!", MsgBoxStyle.Information)
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 1)
            ' The FPAS fields sit in the nested TabControl on the last main tab; FPAS goes to its
            ' second-to-last page and FPAS Terceiros to its last.
            Me.TabControl.SelectTab(Me.TabControl.TabCount - 2)
            Me.codigoFPASTextBox.Focus()
            Return
        End If
        ' The third-party FPAS code is optional, but a filled code needs a non-blank description.
        If Me.codigoFPASTerceirosTextBox.Text <> "" Then
            If Me.descricaoFPASTerceirosTextBox.Text = "" Then
                MsgBox("Código FPAS para Terceiros inválido.", MsgBoxStyle.Information)
                Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 1)
                Me.TabControl.SelectTab(Me.TabControl.TabCount - 1)
                Me.codigoFPASTerceirosTextBox.Focus()
                Return
            End If
        End If

        ' Runs only after every validation passes, so AlimentaObjeto builds the object from
        ' already-checked fields.
        Dim oFirma As Object = AlimentaObjeto()
        Dim ret As Boolean
        ' VerificaFirma is called with [Shared].Ano and [Shared].Mes. A count above zero leads to
        ' Update; a count of zero shows the error message and exits, because this method has no
        ' insert path.
        Dim qtd As Integer = (New FirmaBusiness).VerificaFirma([Shared].Ano, [Shared].Mes)
        If qtd > 0 Then
            ret = (New FirmaBusiness).Update(oFirma)
        Else
            MsgBox("Erros na gravação dos registros.", vbInformation)
            Exit Sub
        End If
        ' A failed update keeps the form in its editing state so the user can retry. Success
        ' returns to tab TabCount - 6 and calls Trava with Inicio.
        If Not ret Then
            MsgBox("Erro ao salvar!", vbCritical)
        Else
            Me.TabPrincipal.SelectTab(Me.TabPrincipal.TabCount - 6)
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub

#End Region


End Class
