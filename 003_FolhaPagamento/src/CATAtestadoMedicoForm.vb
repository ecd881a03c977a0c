''' <summary>
''' Keeps medical-certificate records tied to work-accident communication (CAT) codes, using a form
''' with a header, an attestation tab and an INSS tab. Records come from
''' Business.CATAtestadoMedicoBusiness. On open the form loads the last record. Carregar copies a
''' record into the controls, AlimentaObjeto copies the controls into a new object, and save and
''' delete pass that object to Insert, Update or Delete. The operacao field, set by the New and
''' Alter buttons, tells Trava which fields to unlock and tells save whether to insert or update.
''' Empty lookup fields show "[ENTER]"; pressing Enter opens a search dialog, and writing its code
''' back fires a TextChanged handler that fills the related description fields.
''' </summary>
Public Class CATAtestadoMedicoForm

    ''' <summary>
    ''' Set to Novo or Alteracao before Trava(Editar) runs, because Trava chooses its field-locking
    ''' branch from it and salvarButton_Click chooses Insert or Update from it.
    ''' </summary>
    Public operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' The record the screen is showing. It is replaced after load, cancel, save, delete and
    ''' search, and it may become Nothing when the business layer returns no record.
    ''' </summary>
    Public Atestado As New Business.CATAtestadoMedico
    Public AtestadoList As New List(Of Business.CATAtestadoMedico)
    ''' <summary>
    ''' Outcome of the last Insert, Update or Delete call; the handlers read it to choose between
    ''' the error and success messages.
    ''' </summary>
    Public result As Boolean

    Private Sub CATAtestadoMedicoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a 1920-pixel-wide
        ' area and an 800-pixel-wide form give X = (1920 - 800) / 2 = 560, and the vertical
        ' position is worked out the same way.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()

        ' Carregar has to run before Trava(Inicio), because Trava decides from CodigoTextBox
        ' whether the Alter button may be enabled. If no record exists, Carregar leaves the
        ' controls untouched and only New stays usable.
        Atestado = New Business.CATAtestadoMedicoBusiness().GetLast

        Carregar(Atestado)


        Trava(EnumHelper.Botoes.Inicio)

        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub

    ''' <summary>
    ''' Repeats the focus and selection from Load once the form is visible, since focus requests
    ''' made while a form is still hidden do not reliably take effect.
    ''' </summary>
    Private Sub CATAtestadoMedicoForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    ''' <summary>
    ''' Checks Application.OpenForms for any instance of this form type. The form itself counts once
    ''' it is open, so an open instance of this form makes the result True.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim isOpen = From frm In Application.OpenForms.OfType(Of CATAtestadoMedicoForm)()

        If isOpen.Any Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Puts the toolbar and fields into browsing (Inicio) or editing (Editar) state. The explicit
    ''' Enabled and ReadOnly assignments come after the shared Utils.Trava call, so they decide the
    ''' final state of these buttons and fields. AtestadoFrame and INSSFrame are shown by default
    ''' and hidden only while editing.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        AtestadoFrame.Visible = True
        INSSFrame.Visible = True


        If botoes = EnumHelper.Botoes.Editar Then

            AtestadoFrame.Visible = False
            INSSFrame.Visible = False

            ' A new record needs the CAT header fields unlocked. Only Cancel and Save stay
            ' enabled, so the user has to finish or abandon the entry before doing anything else.
            If operacao = EnumHelper.OperacaoNet.Novo Then

                TipoCATTextBox.ReadOnly = False
                EmitenteTextBox.ReadOnly = False
                EmpregadorTextBox.ReadOnly = False
                DataHoraAcidenteTextBox.ReadOnly = False
                AcidentadoDescricaoTextBox.ReadOnly = False

                novoButton.Enabled = False
                alterarButton.Enabled = False
                cancelarButton.Enabled = True
                salvarButton.Enabled = True
                excluirButton.Enabled = False
                

            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then

                CodigoTextBox.ReadOnly = True
                TipoCATTextBox.ReadOnly = True
                EmitenteTextBox.ReadOnly = True
                EmpregadorTextBox.ReadOnly = True
                DataHoraAcidenteTextBox.ReadOnly = True
                AcidentadoDescricaoTextBox.ReadOnly = True

                novoButton.Enabled = False
                alterarButton.Enabled = False
                salvarButton.Enabled = True
                excluirButton.Enabled = False
                cancelarButton.Enabled = True
                
            End If

        ElseIf botoes = EnumHelper.Botoes.Inicio Then

            ' "" and the "[ENTER]" placeholder both mean no record is loaded, so Alter is disabled
            ' and only New remains. Once a real code is present, Alter is enabled as well.
            If CodigoTextBox.Text = "" Or CodigoTextBox.Text = "[ENTER]" Then

                novoButton.Enabled = True
                alterarButton.Enabled = False
                salvarButton.Enabled = False
                excluirButton.Enabled = False
                cancelarButton.Enabled = False
                

            Else

                novoButton.Enabled = True
                alterarButton.Enabled = True
                salvarButton.Enabled = False
                excluirButton.Enabled = False
                cancelarButton.Enabled = False
                

            End If
            

        End If
    End Sub

    ''' <summary>
    ''' Copies every stored field into its control and returns the same object it was given.
    ''' Internacao and Afastar are stored as numbers, and only the value 1 checks the box; 0 or any
    ''' other value clears it. With Nothing, no control is changed.
    ''' </summary>
    Public Function Carregar(ByVal Dados As Business.CATAtestadoMedico)

        If Not Dados Is Nothing Then
            ' Setting the code first fires CodigoTextBox_TextChanged, which fills ServidorTextBox
            ' and NumeroCATTextBox from the CAT lookup. The later lines below then overwrite both
            ' with the values stored on the certificate. Reordering these lines would change what
            ' is shown.
            CodigoTextBox.Text = Dados.CodigoCAT
            UnidadeAtendimentoTextBox.Text = Dados.UnidadeAtendimento
            ' The stored dates are converted with CDate and shown in the current culture's short
            ' date format, without a time part.
            DataAtendimentoTextBox.Text = CDate(Dados.DataAtendimento).ToShortDateString
            HoraAtendimentoTextBox.Text = Dados.HoraAtendimento
            If Dados.Internacao = 1 Then
                InternacaoCheckBox.Checked = True
            Else
                InternacaoCheckBox.Checked = False
            End If
            DuracaoTratamentoTextBox.Text = Dados.DuracaoTratamento
            If Dados.Afastar = 1 Then
                AfastamentoCheckBox.Checked = True
            Else
                AfastamentoCheckBox.Checked = False
            End If
            descLesaoTextBox.Text = Dados.Lesao
            DiagnosticoTextBox.Text = Dados.Diagnostico
            CidTextBox.Text = Dados.Cid
            ObsTextBox.Text = Dados.Obs
            LocalTextBox.Text = Dados.Local
            DataTextBox.Text = CDate(Dados.DataLocal).ToShortDateString
            MedicoDescricaoTextBox.Text = Dados.Medico
            CRMTextBox.Text = Dados.CRM
            RecebidaTextBox.Text = Dados.Recebida
            CodigoUnidadeTextBox.Text = Dados.CodigoUnidade
            NumeroCATTextBox.Text = Dados.NumeroCAT
            MatriculaTextBox.Text = Dados.Matricula
            ServidorTextBox.Text = Dados.Servidor
            CodigoCNESTextBox.Text = Dados.CodCnes
            MedicoTextBox.Text = Dados.CodigoMedico

        End If


        Return Dados
    End Function

    ''' <summary>
    ''' Runs on every change, whether typed one character at a time or set by code such as Carregar
    ''' or the search dialog, and each change queries GetFromCAT. The first check ignores the
    ''' placeholder, so writing "[ENTER]" below re-enters this handler without another lookup.
    ''' </summary>
    Private Sub CodigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoTextBox.TextChanged

        If CodigoTextBox.Text <> "[ENTER]" Then

            CodigoTextBox.ReadOnly = False
            Dim objCAT As Business.CATAtestadoMedico

            objCAT = New Business.CATAtestadoMedicoBusiness().GetFromCAT(CodigoTextBox.Text)

            If Not objCAT Is Nothing Then

                TipoCATTextBox.Text = objCAT.TipoCAT
                EmitenteTextBox.Text = objCAT.Emitente
                EmpregadorTextBox.Text = objCAT.Empregador
                ' The accident date and time are combined into one display field, for example a
                ' date and "08:15" become "<short date> - 08:15".
                DataHoraAcidenteTextBox.Text = CDate(objCAT.DataAcidente).ToShortDateString & " - " & objCAT.HoraAcidente
                ' The victim's name is looked up from the CAT's Acidentado value. The same name is
                ' also copied into the INSS tab's Servidor field, and the CAT code becomes the
                ' default NumeroCAT.
                AcidentadoDescricaoTextBox.Text = New Business.FuncionarioBusiness().GetNome(objCAT.Acidentado)
                ServidorTextBox.Text = AcidentadoDescricaoTextBox.Text
                NumeroCATTextBox.Text = CodigoTextBox.Text
            Else

                TipoCATTextBox.Text = ""
                EmitenteTextBox.Text = ""
                EmpregadorTextBox.Text = ""
                DataHoraAcidenteTextBox.Text = ""
                AcidentadoDescricaoTextBox.Text = ""
                ServidorTextBox.Text = ""
                NumeroCATTextBox.Text = ""

            End If


            ' Clearing the code puts the placeholder back and locks the box, so the next code can
            ' only come in through Enter and the search dialog. The white BackColor keeps the
            ' locked box from appearing greyed out.
            If CodigoTextBox.Text = "" Then
                CodigoTextBox.Text = "[ENTER]"
                CodigoTextBox.ReadOnly = True
                CodigoTextBox.BackColor = Color.White
            End If

        End If



    End Sub

    ''' <summary>
    ''' Enter on an empty or placeholder code opens PesquisaCATForm; writing its codigo back fires
    ''' TextChanged, which fills the CAT header. Whatever the text, Enter then moves to the
    ''' attestation tab. For example, with three tabs TabCount - 2 selects index 1, and focus goes
    ''' to the service unit field.
    ''' </summary>
    Private Sub CodigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            If CodigoTextBox.Text = "" Or CodigoTextBox.Text = "[ENTER]" Then
                Dim frm As New PesquisaCATForm
                Dim result As DialogResult = frm.ShowDialog
                Me.CodigoTextBox.Text = frm.codigo
                frm.Dispose()
            Else
                Me.CodigoTextBox.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            Me.UnidadeAtendimentoTextBox.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Resolves the typed or searched CID code into CidDescricaoTextBox on every change. It uses
    ''' the same placeholder-and-lock rule as the CAT code, so an emptied CID can only be refilled
    ''' through Enter.
    ''' </summary>
    Private Sub CidTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CidTextBox.TextChanged
        If CidTextBox.Text <> "[ENTER]" Then

            CidTextBox.ReadOnly = False

            CidDescricaoTextBox.Text = New Business.CidBusiness().GetCid(CidTextBox.Text)

            If CidTextBox.Text = "" Then
                CidTextBox.Text = "[ENTER]"
                CidTextBox.ReadOnly = True
                CidTextBox.BackColor = Color.White
            End If

        End If


    End Sub

    ''' <summary>
    ''' Enter on an empty or placeholder CID opens PesquisaCidForm and takes its codigo. Focus then
    ''' always moves on to the observations field.
    ''' </summary>
    Private Sub CidTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CidTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            If CidTextBox.Text = "" Or CidTextBox.Text = "[ENTER]" Then
                Dim frm As New PesquisaCidForm
                Dim result As DialogResult = frm.ShowDialog
                Me.CidTextBox.Text = frm.codigo
                frm.Dispose()
            Else
                Me.CidTextBox.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then Me.ObsTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Looks up the health professional by code and fills the name and CRM. An unknown code clears
    ''' both, and an emptied code returns to the locked "[ENTER]" placeholder.
    ''' </summary>
    Private Sub MedicoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MedicoTextBox.TextChanged
        If MedicoTextBox.Text <> "[ENTER]" Then

            MedicoTextBox.ReadOnly = False

            Dim objMedico As Business.CATAtestadoMedico


            objMedico = New Business.CATAtestadoMedicoBusiness().GetMedico(MedicoTextBox.Text)


            If Not objMedico Is Nothing Then

                MedicoDescricaoTextBox.Text = objMedico.Medico
                CRMTextBox.Text = objMedico.CRM
            Else
                MedicoDescricaoTextBox.Text = ""
                CRMTextBox.Text = ""

            End If


            If MedicoTextBox.Text = "" Then
                MedicoTextBox.Text = "[ENTER]"
                MedicoTextBox.ReadOnly = True
                MedicoTextBox.BackColor = Color.White
            End If

        End If


    End Sub

    ''' <summary>
    ''' Enter on an empty or placeholder code opens PesquisaProfissionalSaudeForm. Focus then moves
    ''' to the professional's name, where the CRM lookup result can still be edited.
    ''' </summary>
    Private Sub MedicoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MedicoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            If MedicoTextBox.Text = "" Or MedicoTextBox.Text = "[ENTER]" Then
                Dim frm As New PesquisaProfissionalSaudeForm
                Dim result As DialogResult = frm.ShowDialog
                Me.MedicoTextBox.Text = frm.codigo
                frm.Dispose()
            Else
                Me.MedicoTextBox.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then Me.MedicoDescricaoTextBox.Focus()

    End Sub

    ''' <summary>
    ''' operacao must be set before Trava, because Trava reads it to pick the New branch. The three
    ''' panels and both check boxes are then cleared. Each placeholder is restored only if the field
    ''' is still empty after clearing, so a box that already shows "[ENTER]" is left alone.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        operacao = EnumHelper.OperacaoNet.Novo

        Trava(EnumHelper.Botoes.Editar)

        Utils.Limpar(principalPanel, Nothing)
        Utils.Limpar(AtestadoMedicoPanel, Nothing)
        Utils.Limpar(INSSPanel, Nothing)

        AfastamentoCheckBox.Checked = False
        InternacaoCheckBox.Checked = False

        If CodigoTextBox.Text = "" Then CodigoTextBox.Text = "[ENTER]"
        If CidTextBox.Text = "" Then CidTextBox.Text = "[ENTER]"
        If MedicoTextBox.Text = "" Then MedicoTextBox.Text = "[ENTER]"


        Me.CodigoTextBox.Focus()


    End Sub

    ''' <summary>
    ''' Abandons the current edit. After a New entry the last saved record is reloaded, and the
    ''' screen is cleared if there is none. After an Alter, the record under the current code is
    ''' fetched again, which discards any unsaved changes. Carregar then does nothing when Atestado
    ''' is Nothing, and Trava restores browsing state.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then

            Atestado = New Business.CATAtestadoMedicoBusiness().GetLast

            If Atestado Is Nothing Then

                Utils.Limpar(principalPanel, Nothing)
                Utils.Limpar(AtestadoMedicoPanel, Nothing)
                Utils.Limpar(INSSPanel, Nothing)

                AfastamentoCheckBox.Checked = False
                InternacaoCheckBox.Checked = False

            End If
        Else

            Atestado = New Business.CATAtestadoMedicoBusiness().GetByCodigo(CodigoTextBox.Text)

        End If

        Carregar(Atestado)
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Only an empty code is rejected here. Trava(Inicio) already disables this button while the
    ''' code shows the placeholder. The user is taken straight to the attestation tab, since the
    ''' header is locked in this mode.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If CodigoTextBox.Text = "" Then
            MsgBox("Não Existe Registro para Alterar!", vbInformation)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
        Me.UnidadeAtendimentoTextBox.Focus()
    End Sub


    ''' <summary>
    ''' The first, last, previous and next buttons do nothing while no code is shown. Previous and
    ''' next are positioned from the code in CodigoTextBox. When the business layer returns Nothing,
    ''' for example past either end, the current record stays on screen.
    ''' </summary>
    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        If Not Me.CodigoTextBox.Text = "" Then
            Dim primeiroCAT As Business.CATAtestadoMedico = New Business.CATAtestadoMedicoBusiness().GetFirst
            If Not primeiroCAT Is Nothing Then
                Carregar(primeiroCAT)
            End If
        End If
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        If Not Me.CodigoTextBox.Text = "" Then
            Dim ultimoCAT As Business.CATAtestadoMedico = New Business.CATAtestadoMedicoBusiness().GetLast
            If Not ultimoCAT Is Nothing Then
                Carregar(ultimoCAT)
            End If
        End If
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If Not Me.CodigoTextBox.Text = "" Then
            Dim anteriorCAT As Business.CATAtestadoMedico = New Business.CATAtestadoMedicoBusiness().GetPrevious(Me.CodigoTextBox.Text)
            If Not anteriorCAT Is Nothing Then
                Carregar(anteriorCAT)
            End If
        End If
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If Not Me.CodigoTextBox.Text = "" Then
            Dim proximoCAT As Business.CATAtestadoMedico = New Business.CATAtestadoMedicoBusiness().GetNext(Me.CodigoTextBox.Text)
            If Not proximoCAT Is Nothing Then
                Carregar(proximoCAT)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the required fields in screen order and stops at the first that fails, switching to
    ''' that field's tab and focusing it. The attestation tab is TabCount - 2 and the INSS tab is
    ''' TabCount - 1. Lookup fields are tested against "[ENTER]" because that is what they show when
    ''' empty, while plain text fields are tested against "".
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        If CodigoTextBox.Text = "[ENTER]" Then
            MsgBox("Insira um Código CAT!", vbInformation)
            CodigoTextBox.Focus()
            Exit Sub
        End If

        If UnidadeAtendimentoTextBox.Text = "" Then
            MsgBox("Informe a Unidade de Atendimento! ", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            UnidadeAtendimentoTextBox.Focus()
            Exit Sub
        End If

        If CodigoCNESTextBox.Text = "" Then
            MsgBox("Informe o CNES!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            CodigoCNESTextBox.Focus()
            Exit Sub
        End If

        If DataAtendimentoTextBox.Text = "" Then
            MsgBox("Informe a Data do Atendimento! ", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            DataAtendimentoTextBox.Focus()
            Exit Sub
        End If

        If HoraAtendimentoTextBox.Text = "" Then
            MsgBox("Informe o Horário do Atendimento! ", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            HoraAtendimentoTextBox.Focus()
            Exit Sub
        End If

        If DuracaoTratamentoTextBox.Text = "" Then
            MsgBox("Informe a Duração do Tratamento em Dias", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            DuracaoTratamentoTextBox.Focus()
            Exit Sub
        End If

        If descLesaoTextBox.Text = "[ENTER]" Then
            MsgBox("Informe a Descrição e Natureza da Lesão!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            descLesaoTextBox.Focus()
            Exit Sub
        End If

        ' The diagnosis is trimmed in place before the check, so text made only of spaces counts
        ' as empty and the trimmed value is what gets saved.
        DiagnosticoTextBox.Text = DiagnosticoTextBox.Text.Trim()
        If DiagnosticoTextBox.Text = "" Then
            MsgBox("Informe o Diagnóstico Provável!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            DiagnosticoTextBox.Focus()
            Exit Sub
        End If

        If CidTextBox.Text = "[ENTER]" Then
            MsgBox("Insira um CID!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            CidTextBox.Focus()
            Exit Sub
        End If

        If LocalTextBox.Text = "" Then
            MsgBox("Informe o Local do Atestado!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            LocalTextBox.Focus()
            Exit Sub
        End If

        If DataTextBox.Text = "" Then
            MsgBox("Informe a Data do Atestado!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            DataTextBox.Focus()
            Exit Sub
        End If

        If MedicoTextBox.Text = "[ENTER]" Then
            MsgBox("Insira o Médico Responsável!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            MedicoTextBox.Focus()
            Exit Sub
        End If

        If RecebidaTextBox.Text = "" Then
            MsgBox("Informe a Data de Recebimento (INSS)", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
            RecebidaTextBox.Focus()
            Exit Sub
        End If

        If CodigoUnidadeTextBox.Text = "" Then
            MsgBox("Informe o Código da Unidade! ", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
            CodigoUnidadeTextBox.Focus()
            Exit Sub
        End If

        If NumeroCATTextBox.Text = "" Then
            MsgBox("Informe o Numero CAT!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
            NumeroCATTextBox.Focus()
            Exit Sub
        End If

        If ServidorTextBox.Text = "" Then
            MsgBox("Informe o Servidor!", vbInformation)
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
            ServidorTextBox.Focus()
            Exit Sub
        End If

        ' Both legal notices must be acknowledged with OK. Cancel on either one leaves the form in
        ' edit mode with nothing saved.
        If MsgBox("Obs 1: A inexatidão das declarações desta comunicação implicará nas sanções previstas nos artigos 171 e 299 do Código Penal!", vbOKCancel + vbInformation) = vbCancel Then
            Exit Sub
        End If

        If MsgBox("Obs 2: A comunicação de acidente do trabalho deverá ser feita até o 1º dia útil após o acidente, sob pena de multa, na forma prevista no artigo 22 da Lei nº 8.213/91", vbOKCancel + vbInformation) = vbCancel Then
            Exit Sub
        End If

        'Salvar
        Atestado = AlimentaObjeto()


        ' operacao, set by the New or Alter button, decides between Insert and Update for the
        ' object just built from the screen.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then

            result = New Business.CATAtestadoMedicoBusiness().Insert(Atestado)

        Else

            result = New Business.CATAtestadoMedicoBusiness().Update(Atestado)

        End If


        If Not result Then
            MsgBox("Erro ao Salvar!", vbCritical)
        Else
            MsgBox("Salvo com SUCESSO!", vbInformation)
            ' After a successful save the form goes back to browsing and reloads GetLast. The
            ' screen therefore shows the last record, which is not always the one just updated.
            Trava(EnumHelper.Botoes.Inicio)
            Atestado = New Business.CATAtestadoMedicoBusiness().GetLast
            Carregar(Atestado)
            Me.botoesToolStrip.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Builds a new record from the current control texts, mirroring Carregar field by field.
    ''' MedicoTextBox gives the professional's code and MedicoDescricaoTextBox gives the name. The
    ''' check boxes become 1 when checked and 0 otherwise, matching the values Carregar tests for.
    ''' </summary>
    Private Function AlimentaObjeto()

        Dim objAtestado As New Business.CATAtestadoMedico

        objAtestado.CodigoCAT = CodigoTextBox.Text
        objAtestado.UnidadeAtendimento = UnidadeAtendimentoTextBox.Text
        objAtestado.DataAtendimento = DataAtendimentoTextBox.Text
        objAtestado.HoraAtendimento = HoraAtendimentoTextBox.Text
        objAtestado.DuracaoTratamento = DuracaoTratamentoTextBox.Text
        objAtestado.Lesao = descLesaoTextBox.Text
        objAtestado.Diagnostico = DiagnosticoTextBox.Text
        objAtestado.Cid = CidTextBox.Text
        objAtestado.Obs = ObsTextBox.Text
        objAtestado.Local = LocalTextBox.Text
        objAtestado.DataLocal = DataTextBox.Text
        objAtestado.Medico = MedicoDescricaoTextBox.Text
        objAtestado.CRM = CRMTextBox.Text
        objAtestado.Recebida = RecebidaTextBox.Text
        objAtestado.CodigoUnidade = CodigoUnidadeTextBox.Text
        objAtestado.NumeroCAT = NumeroCATTextBox.Text
        objAtestado.Matricula = MatriculaTextBox.Text
        objAtestado.Servidor = ServidorTextBox.Text
        objAtestado.CodCnes = CodigoCNESTextBox.Text
        objAtestado.CodigoMedico = MedicoTextBox.Text

        If AfastamentoCheckBox.Checked = True Then
            objAtestado.Afastar = 1
        Else
            objAtestado.Afastar = 0
        End If

        If InternacaoCheckBox.Checked = True Then
            objAtestado.Internacao = 1
        Else
            objAtestado.Internacao = 0
        End If

        Return objAtestado

    End Function

    ''' <summary>
    ''' Deletes the record built from the current screen, after a Yes/No confirmation in which No
    ''' aborts. On success the last remaining record is shown, or all panels and check boxes are
    ''' cleared when none is left, since Carregar leaves the controls unchanged for Nothing.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If CodigoTextBox.Text = "[ENTER]" Then

            MsgBox("Não existe Registro a ser Excluído!", vbInformation)
            Exit Sub

        End If


        Dim resp As DialogResult = MsgBox("Deseja Realmente Excluir este Registro? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If resp = MsgBoxResult.No Then
            Exit Sub
        End If

        Atestado = AlimentaObjeto()

        result = New Business.CATAtestadoMedicoBusiness().Delete(Atestado)

        If Not result Then

            MsgBox("Erro ao Excluir Registro!", vbCritical)


        Else

            Atestado = New Business.CATAtestadoMedicoBusiness().GetLast

            Carregar(Atestado)

            If Atestado Is Nothing Then

                Utils.Limpar(principalPanel, Nothing)
                Utils.Limpar(AtestadoMedicoPanel, Nothing)
                Utils.Limpar(INSSPanel, Nothing)

                AfastamentoCheckBox.Checked = False
                InternacaoCheckBox.Checked = False

            End If

        End If


    End Sub


    ''' <summary>
    ''' The attestation date, certificate date and INSS receipt date fields all pass their text
    ''' changes to the same Utils.TextBoxData routine.
    ''' </summary>
    Private Sub DataAtendimentoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataAtendimentoTextBox.TextChanged
        Utils.TextBoxData(sender)

    End Sub

    Private Sub DataTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataTextBox.TextChanged
        Utils.TextBoxData(sender)

    End Sub

    Private Sub RecebidaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecebidaTextBox.TextChanged
        Utils.TextBoxData(sender)
    End Sub

    ''' <summary>
    ''' Each of these KeyPress handlers passes the key's character code to Utils.SoNumeros. A result
    ''' of 0 sets e.Handled, which stops the character from being entered into the box.
    ''' </summary>
    Private Sub RecebidaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RecebidaTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub DataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub NumeroCATTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroCATTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub DataAtendimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataAtendimentoTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub MedicoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MedicoTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub DuracaoTratamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DuracaoTratamentoTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub

    Private Sub HoraAtendimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HoraAtendimentoTextBox.KeyPress
        Dim keyChar As Int16
        keyChar = Asc(e.KeyChar)
        keyChar = Utils.SoNumeros(keyChar, "")
        If keyChar = 0 Then
            e.Handled = 1
        End If
    End Sub


    ''' <summary>
    ''' When Utils.FormatTime reports an invalid time, the message explains the four-digit format.
    ''' Setting e.Cancel keeps focus in the field, so the user cannot leave it until the time is
    ''' valid.
    ''' </summary>
    Private Sub HoraAtendimentoTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles HoraAtendimentoTextBox.Validating
        If Utils.FormatTime(sender) = False Then
            MsgBox("Formato inválido! Use 4 Números. Exemplo (12:30)", MsgBoxStyle.Information)
            HoraAtendimentoTextBox.Focus()
            e.Cancel = True
        End If

    End Sub


    ''' <summary>
    ''' Enter moves focus along a fixed chain: unit, CNES, attendance date, time, duration,
    ''' hospitalisation, leave, injury, diagnosis, CID, notes, place, certificate date and
    ''' professional. After the CRM it switches to the INSS tab, then goes through receipt date,
    ''' unit code, CAT number, registration and server, and ends on the Save button.
    ''' </summary>
    Private Sub UnidadeAtendimentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UnidadeAtendimentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CodigoCNESTextBox.Focus()
    End Sub
    Private Sub CodigoCNESTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoCNESTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DataAtendimentoTextBox.Focus()
    End Sub
    Private Sub DataAtendimentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataAtendimentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.HoraAtendimentoTextBox.Focus()
    End Sub
    Private Sub HoraAtendimentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HoraAtendimentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DuracaoTratamentoTextBox.Focus()
    End Sub
    Private Sub DuracaoTratamentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DuracaoTratamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.InternacaoCheckBox.Focus()
    End Sub
    ''' <summary>
    ''' Enter on this check box asks the question and sets the box from the answer, replacing its
    ''' previous state whatever it was. Focus then moves to the leave check box.
    ''' </summary>
    Private Sub InternacaoCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InternacaoCheckBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            Dim resp As DialogResult = MsgBox("Houve Internação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If resp = MsgBoxResult.Yes Then
                Me.InternacaoCheckBox.Checked = True
            Else
                Me.InternacaoCheckBox.Checked = False
            End If
        End If
        If e.KeyCode = Keys.Enter Then Me.AfastamentoCheckBox.Focus()

    End Sub
    ''' <summary>
    ''' Works the same way as the hospitalisation check box. The Yes/No answer decides whether the
    ''' worker stays on leave during treatment, and focus then moves to the injury field.
    ''' </summary>
    Private Sub AfastamentoCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AfastamentoCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim resp As DialogResult = MsgBox("Permanecer Afastado Durante Tratamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If resp = MsgBoxResult.Yes Then
                Me.AfastamentoCheckBox.Checked = True
            Else
                Me.AfastamentoCheckBox.Checked = False
            End If
        End If

        If e.KeyCode = Keys.Enter Then Me.descLesaoTextBox.Focus()
    End Sub
    Private Sub LesaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LesaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DiagnosticoTextBox.Focus()
    End Sub
    Private Sub DiagnosticoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DiagnosticoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CidTextBox.Focus()
    End Sub

    Private Sub ObsTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ObsTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.LocalTextBox.Focus()
    End Sub

    Private Sub LocalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LocalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DataTextBox.Focus()
    End Sub
    Private Sub DataTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.MedicoTextBox.Focus()
    End Sub

    Private Sub MedicoDescricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MedicoDescricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CRMTextBox.Focus()
    End Sub
    ''' <summary>
    ''' CRM is the last field of the attestation tab, so Enter here switches to the INSS tab
    ''' (TabCount - 1) before focusing the receipt date.
    ''' </summary>
    Private Sub CRMTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CRMTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
            Me.RecebidaTextBox.Focus()
        End If
    End Sub

    Private Sub RecebidaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RecebidaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CodigoUnidadeTextBox.Focus()
    End Sub
    Private Sub CodigoUnidadeTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoUnidadeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.NumeroCATTextBox.Focus()
    End Sub
    Private Sub NumeroCATTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroCATTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.MatriculaTextBox.Focus()
    End Sub
    Private Sub MatriculaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MatriculaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then Me.ServidorTextBox.Focus()
    End Sub
    ''' <summary>
    ''' The chain ends by selecting Save. Marking the key handled stops the text box from acting on
    ''' the Enter itself.
    ''' </summary>
    Private Sub ServidorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ServidorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Enter on an empty or placeholder injury field opens PesquisaTabela17Form and takes its
    ''' codigo; TextChanged then fills LesaoTextBox. Focus then moves to the diagnosis field.
    ''' </summary>
    Private Sub descLesaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descLesaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            If descLesaoTextBox.Text = "" Or descLesaoTextBox.Text = "[ENTER]" Then
                Dim frm As New PesquisaTabela17Form
                Dim result As DialogResult = frm.ShowDialog
                descLesaoTextBox.Text = frm.codigo
                frm.Dispose()
            Else
                descLesaoTextBox.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then Me.DiagnosticoTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Resolves the injury code through GetTabela17 into LesaoTextBox. An emptied code returns to
    ''' the locked "[ENTER]" placeholder, which is also the value salvarButton_Click rejects.
    ''' </summary>
    Private Sub descLesaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles descLesaoTextBox.TextChanged
        If descLesaoTextBox.Text <> "[ENTER]" Then

            descLesaoTextBox.ReadOnly = False

            LesaoTextBox.Text = New Business.CATAtestadoMedicoBusiness().GetTabela17(descLesaoTextBox.Text)

            If descLesaoTextBox.Text = "" Then
                descLesaoTextBox.Text = "[ENTER]"
                descLesaoTextBox.ReadOnly = True
                descLesaoTextBox.BackColor = Color.White
            End If

        End If
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        ' The CAT chosen loads its certificate; a CAT without one leaves the screen as it is.
        Dim frm As New PesquisaCATForm
        frm.ShowDialog()
        frm.Dispose()
        ' String.IsNullOrEmpty covers both an unset codigo and an empty one, so closing the dialog
        ' without a choice leaves the screen unchanged.
        If String.IsNullOrEmpty(frm.codigo) Then Exit Sub
        Dim pesquisado As Business.CATAtestadoMedico = New Business.CATAtestadoMedicoBusiness().GetByCodigo(frm.codigo)
        If Not pesquisado Is Nothing Then
            Atestado = pesquisado
            Carregar(Atestado)
        End If

    End Sub
End Class
