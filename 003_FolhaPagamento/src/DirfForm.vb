''' <summary>
''' Edits the single DIRF header record: the base year, retention code, declarant nature, company
''' CPF and the responsible person's code. On load and on cancel, DirfBusiness.GetLast feeds
''' Carregar, which fills the controls, and Trava returns the toolbar to its start state. The
''' Alterar button sets operacao to Alteracao and unlocks editing. Save checks the fields and the
''' responsible person's stored CPF and e-mail, builds a Dirf through AlimentaObjeto, then inserts
''' or updates it according to VerificaDados. The Enter key moves focus through the fields in order,
''' ending on the save button.
''' </summary>
Public Class DirfForm
    ''' <summary>
    ''' Set only by alterarButton_Click; read by Trava and salvarButton_Click to choose the edit and
    ''' save paths.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    Dim dirf As Business.Dirf
    Dim funcionaio As Business.Funcionario
    Dim responsavelInformacaoEletonica As Business.ResponsavelInformacoesEletronicaBusiness

    Private Sub DirfForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; for example, a work area 1280
        ' wide and a form 600 wide give x = (1280 - 600) / 2 = 340.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        dirf = New Business.DirfBusiness().GetLast
        Carregar(dirf)

        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    Private Sub Carregar(dirf As Business.Dirf)

        If dirf IsNot Nothing Then

            ' The base year shown comes from Business.Shared.Ano, the year a save writes, not
            ' from the saved record, combined with today's day and month. The day is capped at
            ' the length of that month in the base year.
            Dim anobase As Integer = Business.Shared.Ano

            ' For example, on 29 February with a non-leap base year, DaysInMonth returns 28, so
            ' the picker shows the 28th.
            anoTextBox.Value = New Date(anobase, Now.Month, Math.Min(Now.Day, Date.DaysInMonth(anobase, Now.Month)))

            ' Only code 561 selects a combo entry; any other stored code leaves the combo text as
            ' it was.
            If dirf.CODRETENCAO = 561 Then
                codigoRetencaoComboBox.Text = "0561 - Rendimentos do trabalho assalariado"
            End If
            ' Only the first character of the stored nature is compared, because AlimentaObjeto
            ' saves the whole combo text, such as "3 - Empresa pública...", and "3" is what
            ' selects the matching entry here.
            If Mid(dirf.Natureza, 1, 1) = 0 Then
                naturezaDeclaranteComboBox.Text = "0 - Pessoa Jurídica de Direito Privado."
            ElseIf Mid(dirf.Natureza, 1, 1) = 1 Then
                naturezaDeclaranteComboBox.Text = "1 - Órgãos, autarquias e fundações da administração pública federal."
            ElseIf Mid(dirf.Natureza, 1, 1) = 2 Then
                naturezaDeclaranteComboBox.Text = "2 - Órgãos, autarquias e fundações da administração pública estadual, municipal ou do Distrito Federal."
            ElseIf Mid(dirf.Natureza, 1, 1) = 3 Then
                naturezaDeclaranteComboBox.Text = "3 - Empresa pública ou sociedade de economia mista federal."
            ElseIf Mid(dirf.Natureza, 1, 1) = 4 Then
                naturezaDeclaranteComboBox.Text = "4 - Empresa pública ou sociedade de economia mista estadual, municipal ou do Distrito Federal."
            ElseIf Mid(dirf.Natureza, 1, 1) = 8 Then
                naturezaDeclaranteComboBox.Text = "8 - Entidade com alteração de natureza jurídica (Uso Restrito)."
            End If

            cpfTextBox.Text = dirf.CPFEMPRESA
            codigoResponsavelTextBox.Text = dirf.NOMERESP
        End If

    End Sub

    ''' <summary>
    ''' Builds a new Dirf from the current control values without saving it; salvarButton_Click
    ''' calls it only after its checks pass.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.Dirf
        Dim dirf As New Business.Dirf

        dirf.ANOBASE = Me.anoTextBox.Value.Date.Year
        ' Keeps the first four characters of the combo text, so "0561 - Rendimentos do trabalho
        ' assalariado" becomes "0561".
        dirf.CODRETENCAO = Mid(Me.codigoRetencaoComboBox.Text, 1, 4)
        dirf.Natureza = Me.naturezaDeclaranteComboBox.Text
        dirf.CPFEMPRESA = Me.cpfTextBox.Text
        dirf.NOMERESP = Me.codigoResponsavelTextBox.Text

        Return dirf
    End Function
    ''' <summary>
    ''' Passes the toolbar, the requested button state and the main frame to Utils.Trava: Inicio
    ''' after load, a successful save and cancel, Editar when Alterar is clicked.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, Me.principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
            Return
        Else
        End If
    End Sub
    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        anoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        'verifica se exista o cadastro do responsavel perante o CNPJ
        Dim responsavelEletronica = New Business.ResponsavelInformacoesEletronicaBusiness().GetResponsavelInformacao(Me.codigoResponsavelTextBox.Text)

        ' The checks run in order: company CPF, responsible CPF, responsible e-mail, retention
        ' code, then declarant nature. Field failures move focus to that field, while failures in
        ' the responsible record only show a message.
        If Me.cpfTextBox.Text = "" Then
            MsgBox("Campo CPF obrigatório em branco!", MsgBoxStyle.Information)

            cpfTextBox.Focus()
        Else

            If responsavelEletronica.CPF = "" Then
                MsgBox("CPF do responsável inválido, favor arrumar a tela cadastro do funcionario!", MsgBoxStyle.Information)

                Exit Sub
            End If
            If responsavelEletronica.Email = "" Then
                MsgBox("E-mail do responsável inválido, favor arrumar  a tela cadastro do funcionario!", MsgBoxStyle.Information)

                Exit Sub
            End If


            ' A combo cleared with the Delete key has SelectedIndex -1 and is rejected here.
            If Me.codigoRetencaoComboBox.SelectedIndex = -1 Then
                MsgBox("Campo Código de Retenção obrigatório em branco!", MsgBoxStyle.Information)

                codigoRetencaoComboBox.Focus()
            Else

                If Me.naturezaDeclaranteComboBox.SelectedIndex = -1 Then
                    MsgBox("Campo Natureza do Declarante obrigatório em branco!", MsgBoxStyle.Information)

                    naturezaDeclaranteComboBox.Focus()
                Else

                    Dim dirf = AlimentaObjeto()

                    Dim resut As Boolean

                    If operacao = EnumHelper.OperacaoNet.Novo Then

                    Else

                        ' A zero result leads to an insert. The error message and the toolbar
                        ' reset below run after either an insert or an update.
                        Dim i As Integer = New Business.DirfBusiness().VerificaDados()

                        If i = 0 Then

                            resut = New Business.DirfBusiness().Insert(dirf)

                        Else
                            resut = New Business.DirfBusiness().Update(dirf)
                        End If

                        If Not resut Then
                            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Else
                            Trava(EnumHelper.Botoes.Inicio)

                        End If

                    End If

                End If

            End If

        End If
    End Sub

    Private Sub responsavelTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoResponsavelTextBox.KeyPress
        ' SoNumeros returning 0 marks a rejected key, and setting Handled keeps that character out
        ' of the box.
        Dim valor As Short = Asc(e.KeyChar)
        valor = SoNumeros(valor, "")
        If valor = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub responsavelTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoResponsavelTextBox.TextChanged
        ' Runs on every text change, including the value set by Carregar and by the search dialog,
        ' so the description stays in step with the code.
        descricaoResponsavelTextBox.Text = New Business.ResponsavelInformacoesEletronicaBusiness().GetSingle(Me.codigoResponsavelTextBox.Text)
    End Sub

    Private Sub responsavelTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoResponsavelTextBox.KeyDown
        ' Enter on an empty code opens the search dialog. Form.Codigo is copied whatever the
        ' dialog result, and that assignment fires the TextChanged lookup.
        If e.KeyCode = Keys.Enter Then
            If Me.codigoResponsavelTextBox.Text = "" Then
                Using Form As New PesquisaResponsavelInformacaoesEletronicaForm()
                    Dim Resultado As DialogResult = Form.ShowDialog()
                    codigoResponsavelTextBox.Text = Form.Codigo
                End Using
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the responsible code box, applied to the company CPF.
    ''' </summary>
    Private Sub cpfTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cpfTextBox.KeyPress
        Dim valor As Short = Asc(e.KeyChar)
        valor = SoNumeros(valor, "")
        If valor = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub anoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles anoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigoRetencaoComboBox.Focus()
        End If
    End Sub

    Private Sub codigoRetencaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoRetencaoComboBox.KeyDown
        ' Enter moves on to the nature combo, and Delete clears the selection, which makes the
        ' next save stop at this field.
        Select Case e.KeyCode

            Case Keys.Enter
                Me.naturezaDeclaranteComboBox.Focus()
            Case Keys.Delete
                Me.codigoRetencaoComboBox.SelectedIndex = -1
        End Select
    End Sub

    Private Sub naturezaDeclaranteComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles naturezaDeclaranteComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                Me.cpfTextBox.Focus()
            Case Keys.Delete
                Me.naturezaDeclaranteComboBox.SelectedIndex = -1

        End Select
    End Sub

    Private Sub cpfTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles cpfTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.codigoResponsavelTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the description selects Salvar, so the Enter chain that starts at the year ends on
    ''' the save button.
    ''' </summary>
    Private Sub descricaoResponsavelTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoResponsavelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Selecting Alterar on show lets a single Enter start editing.
    ''' </summary>
    Private Sub DirfForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading the last stored record and relocking the controls.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim dirf As New Business.Dirf

        dirf = New Business.DirfBusiness().GetLast
        Carregar(dirf)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    Public Function VerificaAbertura()
        ' True when any open form in the application is a DirfForm, this instance included.
        Return If(Application.OpenForms.OfType(Of DirfForm).Any, True, False)
    End Function
End Class
