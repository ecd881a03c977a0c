' Edits one stored set of Audesp settings: entity type, entity registration, municipality code,
' entity name, XSD folder and four 0/1 flags. On load, AudespBusiness.VerificaDados returns a
' count, and when it is positive the controls are filled from GetLast through Carregar.
' AlimentaObjeto does the reverse, so the two must stay in step field by field. Trava switches the
' toolbar and frame between the Inicio (browsing) state, entered on load, save and cancel, and the
' Editar state, entered by Alterar and Novo.
Imports System.IO
Imports System.IO.Directory
Imports Business
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System

Public Class AudespForm

    ''' <summary>
    ''' Set by Alterar and Novo to record the kind of edit; saving chooses Insert or Update from
    ''' VerificaDados instead.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet

    ''' <summary>
    ''' Record shown on the form, replaced on load, save and cancel; it is Nothing until one of them
    ''' assigns it.
    ''' </summary>
    Private audespAtual As Audesp

    Private Sub AudespForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; e.g. width 1920 and form 800 give
        ' a left edge of (1920 - 800) / 2 = 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))

        ' traz o foco para o formulário
        Me.Activate()

        '62258 - INICIO DAS ALTERACOES

        Dim audespBO As New AudespBusiness

        ' Only a positive result loads the last stored record; on zero the controls keep their
        ' designer defaults.
        Dim vazio As Integer = audespBO.VerificaDados(audespAtual)

        If vazio > 0 Then
            audespAtual = New AudespBusiness().GetLast()
            ' carrega o objeto
            Me.Carregar(audespAtual)
        End If

        botoesToolStrip.Focus()
        alterarButton.Select()

        ' trava os objetos de tela
        Me.Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Copies a record into the controls; it does nothing for Nothing, which lets callers pass a
    ''' missing record straight in.
    ''' </summary>
    Private Sub Carregar(ByVal dados As Audesp)
        If dados Is Nothing Then Exit Sub
        ' carrega os dados no form
        Me.tipoEntidadeComboBox.SelectedIndex = CInt(CDbl(dados.TipoEntidade) - 1)
        Me.cadastroEntidadeAudespTextBox.Text = dados.CadastroEntidade
        Me.nomeEntidadeTextBox.Text = dados.NomeEntidade
        Me.codigoMunicipioTextBox.Text = dados.Codigo

        ' The text flags are compared numerically, so only a value equal to 1 checks the box and
        ' any other number clears it.
        If CDbl(dados.GeraFirma) = 1 Then
            Me.geraCargoFirmaCheckBox.CheckState = CheckState.Checked
        Else
            Me.geraCargoFirmaCheckBox.CheckState = CheckState.Unchecked
        End If

        If CDbl(dados.GeraFirmaVerba) = 1 Then
            Me.geraVerbaFirmaCheckBox.CheckState = CheckState.Checked
        Else
            Me.geraVerbaFirmaCheckBox.CheckState = CheckState.Unchecked
        End If

        ' The two history flags are numeric, unlike the text firm flags above.
        If dados.HistoricoLotacaoAtivo = 1 Then
            Me.historicoLotacaoAtivoCheckBox.CheckState = CheckState.Checked
        Else
            Me.historicoLotacaoAtivoCheckBox.CheckState = CheckState.Unchecked
        End If

        If dados.HistoricoLotacaoAfastamento = 1 Then
            Me.historicoLotacaoLancamentoCheckBox.CheckState = CheckState.Checked
        Else
            Me.historicoLotacaoLancamentoCheckBox.CheckState = CheckState.Unchecked
        End If

        Me.caminhoTextBox.Text = Convert.ToString(dados.CaminhoXSD)

    End Sub

    ''' <summary>
    ''' Inverse of Carregar. An unselected combo would give "0", but salvarButton_Click rejects that
    ''' before calling here.
    ''' </summary>
    Public Function AlimentaObjeto() As Audesp
        Dim novoAudesp As New Audesp()

        ' Index 2 becomes "3", matching the -1 shift in Carregar.
        novoAudesp.TipoEntidade = CStr(Me.tipoEntidadeComboBox.SelectedIndex + 1)
        novoAudesp.CadastroEntidade = Me.cadastroEntidadeAudespTextBox.Text
        novoAudesp.Codigo = Me.codigoMunicipioTextBox.Text
        novoAudesp.NomeEntidade = Me.nomeEntidadeTextBox.Text

        If geraCargoFirmaCheckBox.CheckState = CheckState.Checked Then
            novoAudesp.GeraFirma = "1"
        Else
            novoAudesp.GeraFirma = "0"
        End If

        If geraVerbaFirmaCheckBox.CheckState = CheckState.Checked Then
            novoAudesp.GeraFirmaVerba = "1"
        Else
            novoAudesp.GeraFirmaVerba = "0"
        End If

        If historicoLotacaoAtivoCheckBox.CheckState = CheckState.Checked Then
            novoAudesp.HistoricoLotacaoAtivo = 1
        Else
            novoAudesp.HistoricoLotacaoAtivo = 0
        End If

        If historicoLotacaoLancamentoCheckBox.CheckState = CheckState.Checked Then
            novoAudesp.HistoricoLotacaoAfastamento = 1
        Else
            novoAudesp.HistoricoLotacaoAfastamento = 0
        End If

        novoAudesp.CaminhoXSD = caminhoTextBox.Text

        Return novoAudesp
    End Function

    ''' <summary>
    ''' Passes the chosen button state with the toolbar and frame to the shared Utils.Trava, so
    ''' every state change on this form goes through this one call.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

    End Sub

    Private Sub alterarButton_Click(sender As System.Object, e As System.EventArgs) Handles alterarButton.Click
        operacao = EnumHelper.OperacaoNet.Alteracao

        ' trava os objetos de tela
        Me.Trava(EnumHelper.Botoes.Editar)

        ' atribui o foco inicial para o formulário
        Me.tipoEntidadeComboBox.Focus()
    End Sub

    ''' <summary>
    ''' Unlike Alterar, it also clears the panel, so the user starts from empty fields.
    ''' </summary>
    Private Sub novoButton_Click(sender As System.Object, e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo

        ' trava o formulário
        Me.Trava(EnumHelper.Botoes.Editar)

        ' limpa o formulário
        Utils.Limpar(principalPanel, Nothing)

        ' atribui o foco inicial para o formulário
        Me.tipoEntidadeComboBox.Focus()
    End Sub
    ''' <summary>
    ''' Required fields are checked in screen order and the first empty one stops the save with a
    ''' message and focus. Nome and the XSD path may be blank.
    ''' </summary>
    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        Dim OK As Boolean
        Dim CHAVE As Integer

        'VALIDACOES
        If Me.tipoEntidadeComboBox.SelectedIndex = -1 Then
            MsgBox("Campo tipo de entidade obrigatório em branco!", MsgBoxStyle.Information)
            Me.tipoEntidadeComboBox.Focus()
            Exit Sub
        End If

        If cadastroEntidadeAudespTextBox.Text = "" Then
            MsgBox("Campo cadastro da entidade do audesp obrigatório em branco!", MsgBoxStyle.Information)
            Me.cadastroEntidadeAudespTextBox.Focus()
            Exit Sub
        End If

        If codigoMunicipioTextBox.Text = "" Then
            MsgBox("Campo codigo do municipio obrigatório em branco", MsgBoxStyle.Information)
            Me.codigoMunicipioTextBox.Focus()
            Exit Sub
        End If

        'FIM DAS VALIDACOES
        audespAtual = Me.AlimentaObjeto()

        ' The insert-or-update choice comes from the count for the built record, not from
        ' operacao: zero inserts, any other value updates.
        CHAVE = New AudespBusiness().VerificaDados(audespAtual)
        If CHAVE = 0 Then
            OK = New AudespBusiness().Insert(audespAtual)
        Else
            OK = New AudespBusiness().Update(audespAtual)
        End If

        ' A failed save leaves the form in the Editar state with the entered values, so the user
        ' can correct them and retry.
        If Not OK Then
            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' trava os objetos de tela
            Me.Trava(EnumHelper.Botoes.Inicio)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the municipality code list in whatever program the system associates with that
    ''' address.
    ''' </summary>
    Private Sub buscarCodigoButton_Click(sender As System.Object, e As System.EventArgs) Handles buscarCodigoButton.Click
        Dim url As Process
        url = Process.Start("http://www4.tce.sp.gov.br/sites/default/files/AUDESP_codigos_dos_municipios.xls")
    End Sub

    ''' <summary>
    ''' Utils.SoNumeros returns 0 for a rejected key; setting Handled then stops the character from
    ''' reaching the text box.
    ''' </summary>
    Private Sub cadastroEntidadeAudespTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cadastroEntidadeAudespTextBox.KeyPress
        Dim iTecla As Short
        iTecla = CShort(Asc(e.KeyChar))
        iTecla = Utils.SoNumeros(iTecla, "")
        If iTecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same numeric-only filter as the registration field.
    ''' </summary>
    Private Sub codigoMunicipioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoMunicipioTextBox.KeyPress
        Dim iTecla As Short
        iTecla = CShort(Asc(e.KeyChar))
        iTecla = Utils.SoNumeros(iTecla, "")
        If iTecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the type, which salvarButton_Click then rejects. Enter starts the focus chain:
    ''' type, municipality, registration, name, XSD path, firm cargo, firm verba, then Salvar.
    ''' </summary>
    Private Sub tipoEntidadeComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoEntidadeComboBox.KeyDown

        Select Case e.KeyCode
            Case Keys.Delete
                Me.tipoEntidadeComboBox.SelectedIndex = -1
            Case Keys.Enter
                Me.codigoMunicipioTextBox.Focus()
        End Select

    End Sub

    Private Sub cadastroEntidadeAudespTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cadastroEntidadeAudespTextBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.nomeEntidadeTextBox.Focus()
        End If

    End Sub

    Private Sub codigoMunicipioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoMunicipioTextBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.cadastroEntidadeAudespTextBox.Focus()
        End If

    End Sub

    Private Sub geraCargoFirmaCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles geraCargoFirmaCheckBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.geraVerbaFirmaCheckBox.Focus()
        End If

    End Sub

    Private Sub buscarCaminhoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buscarCaminhoButton.Click

        '61825 - ABRIR A PASTA PADRAO PARA INSTALAR O ARQUIVO XSD

        ' abre a caixa de dialogo para escolher a pasta do xsd    
        Dim ofd As New CommonOpenFileDialog()

        ' Starts in the user's XSD parameters folder when it exists, otherwise falls back to the
        ' users root.
        If System.IO.Directory.Exists("C:\Users\" + Environment.UserName + "\.coletor\cfg\Parametros\xsd") Then
            ofd.InitialDirectory = "C:\Users\" + Environment.UserName + "\.coletor\cfg\Parametros\xsd"
        Else
            ofd.InitialDirectory = "C:\Users"
        End If

        ' In folder-picker mode, FileName returns the chosen folder rather than a file.
        ofd.IsFolderPicker = True

        Dim resultado = ofd.ShowDialog()

        ' A cancelled dialog leaves the current path unchanged.
        If resultado = CommonFileDialogResult.Ok Then
            Me.Select()
            Me.caminhoTextBox.Text = ofd.FileName
        End If

    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading the last stored record from AudespBusiness.GetLast, then
    ''' returns to the browsing state.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As System.Object, e As System.EventArgs) Handles cancelarButton.Click
        audespAtual = New AudespBusiness().GetLast()
        Carregar(audespAtual)

        botoesToolStrip.Focus()
        alterarButton.Select()

        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    Private Sub caminhoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles caminhoTextBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.geraCargoFirmaCheckBox.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Last link of the Enter chain: it hands focus to the toolbar so that Salvar is selected.
    ''' </summary>
    Private Sub geraVerbaFirmaCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles geraVerbaFirmaCheckBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If

    End Sub

    ''' <summary>
    ''' Returns a boxed Boolean that is True when any AudespForm is open, this instance included
    ''' once it is shown.
    ''' </summary>
    Public Function VerificaAbertura() As Object
        If (Application.OpenForms.OfType(Of AudespForm)().Any()) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Focus set during Load may not hold before the form is visible, so the toolbar focus and the
    ''' Alterar selection are repeated once it is shown.
    ''' </summary>
    Private Sub AudespForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Private Sub nomeEntidadeTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomeEntidadeTextBox.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.caminhoTextBox.Focus()
        End If
    End Sub
End Class
