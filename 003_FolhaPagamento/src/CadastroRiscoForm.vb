' A Windows Forms screen to create, change, delete and browse risk records, each tied to one of
' five scopes (radio buttons) and a code inside that scope. Records flow from
' CadastroRiscoBusiness into the controls through Carregar, and back out through AlimentaObjeto,
' whose object Insert, Update and Delete receive. The operacao field, set only by the new and edit
' buttons, decides whether Trava locks key fields, whether save inserts or updates, and which
' record cancel reloads. Typing or searching a scope code raises TextChanged, which fills the
' scope description from the business class of the checked scope.
Imports Business
Imports System.Windows.Forms
Imports System.Drawing
Imports EnumHelper

Public Class CadastroRiscoForm
    ''' <summary>
    ''' Set only by the new and edit buttons and never reset, so after a save or cancel it still
    ''' holds the last operation started; before either button is pressed it has the enum's default
    ''' value.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Assigned only by cancel and search, each of which passes it to Carregar straight away.
    ''' </summary>
    Dim Risco As CadastroRisco

    ''' <summary>
    ''' Centres the form, shows the last saved record and leaves the form in browse state with the
    ''' new button selected.
    ''' </summary>
    Private Sub CadastroRiscoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres on the primary screen's working area: a 1920-wide area and an 800-wide form give
        ' x = (1920 - 800) / 2 = 560; the / division gives a Double that is converted to Integer
        ' when the Point is built.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()
        ' When the table is empty GetLast is expected to give Nothing, and Carregar then clears
        ' the panel.
        Dim reg As CadastroRisco = New CadastroRiscoBusiness().GetLast
        Carregar(reg)
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

    ''' <summary>
    ''' True when any SESMTForm instance is among the application's open forms.
    ''' </summary>
    Function VerificaAbertura()
        If (Application.OpenForms.OfType(Of SESMTForm)().Any) Then
            Return True
        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Shows a record in the controls; the stored Atuacao is matched against the radio captions, so
    ''' it must equal a caption exactly, or no radio changes and the previously checked scope stays.
    ''' </summary>
    Private Sub Carregar(ByVal registro As CadastroRisco)
        If (registro IsNot Nothing) Then
            ' The label gets the plain caption here, while the Click handlers add a "*" to mark a
            ' scope picked by hand.
            If (registro.Atuacao = SecretariaRadioButton.Text) Then
                SecretariaRadioButton.Checked = True
                AtuacaoLabel.Text = SecretariaRadioButton.Text
            ElseIf (registro.Atuacao = SecaoRadioButton.Text) Then
                SecaoRadioButton.Checked = True
                AtuacaoLabel.Text = SecaoRadioButton.Text

            ElseIf (registro.Atuacao = LocalDeTrabalhoRadioButton.Text) Then
                LocalDeTrabalhoRadioButton.Checked = True
                AtuacaoLabel.Text = LocalDeTrabalhoRadioButton.Text

            ElseIf (registro.Atuacao = FuncaoRadioButton.Text) Then
                FuncaoRadioButton.Checked = True
                AtuacaoLabel.Text = FuncaoRadioButton.Text

            ElseIf (registro.Atuacao = FuncionarioRadioButton.Text) Then
                FuncionarioRadioButton.Checked = True
                AtuacaoLabel.Text = FuncionarioRadioButton.Text

            End If
            ' The scope radio must be checked before this assignment, because it fires
            ' TextChanged, which looks up the description in the table for the checked scope.
            ' Clearing first makes it fire even when the code equals the one shown, whose
            ' description may come from another scope's table.
            CodigoAtuacaoTextBox.Text = ""
            CodigoAtuacaoTextBox.Text = registro.Cod_Atuacao
            CodigoTextBox.Text = registro.Codigo
            DescricaoTextBox.Text = registro.Descricao
            ' Tipo is stored as the combo's item index, so the order of the combo's items must
            ' stay as it was when records were saved.
            TipoComboBox.SelectedIndex = registro.Tipo
            FonteTextBox.Text = registro.Fonte
            TrajetoriaTextBox.Text = registro.Trajetoria
            DanosTextBox.Text = registro.Danos
            MedidasTextBox.Text = registro.Medidas
            ObsTextBox.Text = registro.Obs

        Else
            ' A missing record empties every control in the panel.
            FolhaPagamento.Utils.Limpar(PrincipalPanel, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Choosing a scope by hand clears the code, and through TextChanged its description, so a code
    ''' from another scope's table cannot stay with the new scope.
    ''' </summary>
    Private Sub SecretariaRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecretariaRadioButton.Click
        AtuacaoLabel.Text = SecretariaRadioButton.Text + "*"
        CodigoAtuacaoTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Same as the Secretaria handler, for Secao.
    ''' </summary>
    Private Sub SecaoRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecaoRadioButton.Click
        AtuacaoLabel.Text = SecaoRadioButton.Text + "*"
        CodigoAtuacaoTextBox.Text = ""
    End Sub

    Private Sub LocalDeTrabalhoRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalDeTrabalhoRadioButton.Click
        AtuacaoLabel.Text = LocalDeTrabalhoRadioButton.Text + "*"
        CodigoAtuacaoTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Same as the Secretaria handler, for Funcao and Funcionario below.
    ''' </summary>
    Private Sub FuncaoRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuncaoRadioButton.Click
        AtuacaoLabel.Text = FuncaoRadioButton.Text + "*"
        CodigoAtuacaoTextBox.Text = ""
    End Sub

    Private Sub FuncionarioRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuncionarioRadioButton.Click
        AtuacaoLabel.Text = FuncionarioRadioButton.Text + "*"
        CodigoAtuacaoTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Looks up the description in the table of the checked scope; if no radio is checked the
    ''' description keeps its previous text.
    ''' </summary>
    Private Sub CodigoAtuacaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoAtuacaoTextBox.TextChanged
        ' An emptied code always empties the description, and save treats an empty description as
        ' a missing scope code.
        If (Not CodigoAtuacaoTextBox.Text = "") Then
            If (SecretariaRadioButton.Checked) Then
                AtuacaoDescricaoTextBox.Text = (New SecretariaBusiness().GetDescricao(CodigoAtuacaoTextBox.Text)).ToString()
            ElseIf (SecaoRadioButton.Checked) Then
                AtuacaoDescricaoTextBox.Text = New SecaoBusiness().GetSingle(CodigoAtuacaoTextBox.Text)
            ElseIf (LocalDeTrabalhoRadioButton.Checked) Then
                AtuacaoDescricaoTextBox.Text = New LocalTrabalhoBusiness().GetDescricao(CodigoAtuacaoTextBox.Text).ToString()
            ElseIf (FuncaoRadioButton.Checked) Then
                AtuacaoDescricaoTextBox.Text = New FuncaoBusiness().GetSingle(CodigoAtuacaoTextBox.Text)
            ElseIf (FuncionarioRadioButton.Checked) Then
                ' Funcionario codes resolve to the employee's name instead of a description.
                AtuacaoDescricaoTextBox.Text = New FuncionarioBusiness().GetNome(CodigoAtuacaoTextBox.Text)
            End If
        Else
            AtuacaoDescricaoTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the search dialog for the checked scope; with a code already
    ''' typed it only keeps focus on the box.
    ''' </summary>
    Private Sub CodigoAtuacaoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodigoAtuacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If (CodigoAtuacaoTextBox.Text = "") Then
                If (SecretariaRadioButton.Checked) Then
                    Dim pesquisaSecretaria As New PesquisaSecretariaForm

                    Dim result As DialogResult

                    result = pesquisaSecretaria.ShowDialog()

                    ' The dialog's codigo is copied whatever DialogResult came back; writing it
                    ' raises TextChanged, which fills the description.
                    CodigoAtuacaoTextBox.Text = pesquisaSecretaria.codigo
                    pesquisaSecretaria.Dispose()

                ElseIf (SecaoRadioButton.Checked) Then
                    Dim pesquisaSecao As New PesquisaSecaoForm

                    Dim result As DialogResult

                    result = pesquisaSecao.ShowDialog()

                    CodigoAtuacaoTextBox.Text = pesquisaSecao.codigo
                    pesquisaSecao.Dispose()

                ElseIf (LocalDeTrabalhoRadioButton.Checked) Then
                    Dim pesquisaLocalTrabalho As New PesquisaLocalTrabalhoForm

                    Dim result As DialogResult

                    result = pesquisaLocalTrabalho.ShowDialog()

                    CodigoAtuacaoTextBox.Text = pesquisaLocalTrabalho.codigo
                    pesquisaLocalTrabalho.Dispose()

                ElseIf (FuncaoRadioButton.Checked) Then
                    Dim pesquisaFuncao As New PesquisaFuncaoForm

                    Dim result As DialogResult

                    result = pesquisaFuncao.ShowDialog()

                    CodigoAtuacaoTextBox.Text = pesquisaFuncao.codigo
                    pesquisaFuncao.Dispose()

                ElseIf (FuncionarioRadioButton.Checked) Then
                    Dim pesquisaFuncionario As New PesquisaFuncionarioForm

                    Dim result As DialogResult

                    result = pesquisaFuncionario.ShowDialog()

                    CodigoAtuacaoTextBox.Text = pesquisaFuncionario.codigo
                    pesquisaFuncionario.Dispose()

                End If
            Else
                CodigoAtuacaoTextBox.Focus()
            End If
        End If

        ' Runs after the block above, so every Enter in this box, with or without a search, ends
        ' with focus on the description box.
        If e.KeyCode = Keys.Enter Then
            DescricaoTextBox.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Utils.Trava sets toolbar and frame for the given state; then, only while editing an existing
    ''' record, the risk code and the scope code become read-only so the record's keys cannot change
    ''' during an update.
    ''' </summary>
    Private Sub Trava(ByVal estadoBotoes As Botoes)
        Utils.Trava(botoesToolStrip, estadoBotoes, principalFrame, Nothing)
        If (estadoBotoes = Botoes.Editar And operacao = OperacaoNet.Alteracao) Then
            CodigoTextBox.ReadOnly = True
            CodigoTextBox.BackColor = SystemColors.ControlLight

            CodigoAtuacaoTextBox.ReadOnly = True
            CodigoAtuacaoTextBox.BackColor = SystemColors.ControlLight
        Else
            CodigoAtuacaoTextBox.ReadOnly = False
            CodigoAtuacaoTextBox.BackColor = Color.White

        End If

    End Sub

    ''' <summary>
    ''' The inverse of Carregar: builds a new CadastroRisco from the controls, with no declared
    ''' return type, so callers assign the result to a CadastroRisco.
    ''' </summary>
    Private Function AlimentaObjeto()

        Dim R As New CadastroRisco

        ' With no radio checked, Atuacao keeps the new object's default value.
        If (SecretariaRadioButton.Checked) Then
            R.Atuacao = SecretariaRadioButton.Text
        ElseIf (SecaoRadioButton.Checked) Then
            R.Atuacao = SecaoRadioButton.Text
        ElseIf (LocalDeTrabalhoRadioButton.Checked) Then
            R.Atuacao = LocalDeTrabalhoRadioButton.Text
        ElseIf (FuncaoRadioButton.Checked) Then
            R.Atuacao = FuncaoRadioButton.Text
        ElseIf (FuncionarioRadioButton.Checked) Then
            R.Atuacao = FuncionarioRadioButton.Text
        End If

        R.Cod_Atuacao = CodigoAtuacaoTextBox.Text
        R.Codigo = CodigoTextBox.Text
        R.Descricao = DescricaoTextBox.Text
        R.Tipo = TipoComboBox.SelectedIndex
        R.Fonte = FonteTextBox.Text
        R.Trajetoria = TrajetoriaTextBox.Text
        R.Danos = DanosTextBox.Text
        R.Medidas = MedidasTextBox.Text
        R.Obs = ObsTextBox.Text
        Return R

    End Function

    ''' <summary>
    ''' operacao is set before Trava so the key fields stay writable for a new record.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)

        Utils.Limpar(PrincipalPanel, Nothing)
        Dim codigo = New CadastroRiscoBusiness().GeraCodigo

        ' The proposed code is one more than GeraCodigo's value: 7 gives 8, and no value gives 1.
        If Not codigo.HasValue Then
            codigo = 1
        Else
            codigo += 1
        End If
        CodigoTextBox.Text = codigo.Value

        SecretariaRadioButton.Focus()

    End Sub

    ''' <summary>
    ''' Editing needs a shown record; a blank code means the form is empty or was cleared.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles alterarButton.Click
        If (CodigoTextBox.Text = "") Then
            MsgBox("Não foi encontrado registro para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        DescricaoTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Drops unsaved edits: after a new record the typed code was never saved, so the last record
    ''' is shown; otherwise the saved version of the shown code is reloaded.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarButton.Click
        Dim Listin = New CadastroRiscoBusiness().List
        If (operacao = OperacaoNet.Novo) Then
            Risco = New CadastroRiscoBusiness().GetLast

        Else : Risco = New CadastroRiscoBusiness().GetRisco(CodigoTextBox.Text)

        End If
        Carregar(Risco)

        Trava(Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the record built from the on-screen values, with the
    ''' shown code among them.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles excluirButton.Click
        If (CodigoTextBox.Text = "") Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If (MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
            Exit Sub

        End If

        Dim reg = AlimentaObjeto()


        If (New CadastroRiscoBusiness().Delete(reg) = False) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)

        Else
            ' After a successful delete the last remaining record is shown; on failure the form
            ' keeps its values.
            reg = New CadastroRiscoBusiness().GetLast
            Carregar(reg)

        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and the first one that fails shows its message, focuses the field and
    ''' stops, so nothing is saved until all four pass.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles salvarButton.Click
        ' The description is checked instead of the code, so a code whose lookup gives an empty
        ' text counts as missing.
        If (AtuacaoDescricaoTextBox.Text = "") Then
            MsgBox("Código da Atuação é Obrigatório!", MsgBoxStyle.Information)
            CodigoAtuacaoTextBox.Focus()
            Exit Sub
        End If

        If (CodigoTextBox.Text = "") Then
            MsgBox("Código do Risco é Obrigatório!", MsgBoxStyle.Information)
            CodigoTextBox.Focus()
            Exit Sub
        End If

        If (DescricaoTextBox.Text = "") Then
            MsgBox("Por favor, Digite a Descrição do Risco!", MsgBoxStyle.Information)
            DescricaoTextBox.Focus()
            Exit Sub
        End If

        ' -1 means no type is selected.
        If (TipoComboBox.SelectedIndex = -1) Then
            MsgBox("Por favor, Selecione um Tipo de Risco!", MsgBoxStyle.Information)
            TipoComboBox.Focus()
            Exit Sub
        End If

        Dim reg As CadastroRisco = AlimentaObjeto()
        Dim result As Boolean

        ' For a new record VerificaCodigo returning more than zero means the code is taken; the
        ' form then empties but stays in edit state.
        If operacao = OperacaoNet.Novo Then
            Dim cod = New CadastroRiscoBusiness().VerificaCodigo(CodigoTextBox.Text)

            If (cod > 0) Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                CodigoTextBox.Focus()
                Utils.Limpar(PrincipalPanel, Nothing)
                Exit Sub
            End If

            result = New CadastroRiscoBusiness().Insert(reg)

        Else
            result = New CadastroRiscoBusiness().Update(reg)

        End If

        ' A failed insert or update also empties the panel, leaving the form in edit state.
        If Not result Then
            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical)
            Utils.Limpar(PrincipalPanel, Nothing)
        Else
            If (result And operacao = OperacaoNet.Novo) Then
                MsgBox("Cadastro de Risco Realizado com SUCESSO!", MsgBoxStyle.Information)
            ElseIf (result And operacao = OperacaoNet.Alteracao) Then
                MsgBox("Alteração de Risco Realizada com SUCESSO!", MsgBoxStyle.Information)
            End If
            ' Only a successful save returns the form to browse state.
            Trava(Botoes.Inicio)
        End If

    End Sub

    ''' <summary>
    ''' Enter moves along a fixed chain: scope radio, scope code, description, type, source,
    ''' trajectory, damages, measures, notes, then the save button.
    ''' </summary>
    Private Sub SecretariaRadioButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SecretariaRadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoAtuacaoTextBox.Focus()
        End If
    End Sub
    Private Sub SecaoRadioButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SecaoRadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoAtuacaoTextBox.Focus()
        End If
    End Sub
    Private Sub LocalDeTrabalhoRadioButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LocalDeTrabalhoRadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoAtuacaoTextBox.Focus()
        End If
    End Sub

    Private Sub FuncaoRadioButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FuncaoRadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoAtuacaoTextBox.Focus()
        End If
    End Sub

    Private Sub FuncionarioRadioButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FuncionarioRadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            CodigoAtuacaoTextBox.Focus()
        End If
    End Sub

    Private Sub DescricaoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            TipoComboBox.Focus()
        End If
    End Sub

    Private Sub TipoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TipoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            FonteTextBox.Focus()
        End If
    End Sub

    Private Sub FonteTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FonteTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            TrajetoriaTextBox.Focus()
        End If
    End Sub

    Private Sub TrajetoriaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TrajetoriaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            DanosTextBox.Focus()
        End If
    End Sub

    Private Sub DanosTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DanosTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            MedidasTextBox.Focus()
        End If
    End Sub

    Private Sub MedidasTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MedidasTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ObsTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the last field jumps to the save button; marking the key handled keeps the
    ''' box from processing it further.
    ''' </summary>
    Private Sub ObsTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ObsTextBox.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            botoesToolStrip.Focus()
            salvarButton.Select()
            e.Handled = True

        End If

    End Sub


    ''' <summary>
    ''' Navigation does nothing while no code is shown, and a lookup that gives Nothing leaves the
    ''' current record on screen.
    ''' </summary>
    Private Sub primeiroButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles primeiroButton.Click
        If CodigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim reg As CadastroRisco = New CadastroRiscoBusiness().GetFirst()
        If (reg IsNot Nothing) Then
            Carregar(reg)
        End If


    End Sub

    Private Sub ultimoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ultimoButton.Click
        If CodigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim reg As CadastroRisco = New CadastroRiscoBusiness().GetLast()
        If (reg IsNot Nothing) Then
            Carregar(reg)
        End If
    End Sub

    ''' <summary>
    ''' GetNext and GetPrevious are keyed by the shown code, so at either end the record shown
    ''' stays.
    ''' </summary>
    Private Sub proximoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles proximoButton.Click
        If CodigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim reg As CadastroRisco = New CadastroRiscoBusiness().GetNext(CodigoTextBox.Text)
        If (reg IsNot Nothing) Then
            Carregar(reg)
        End If

    End Sub

    Private Sub anteriorButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles anteriorButton.Click
        If CodigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim reg As CadastroRisco = New CadastroRiscoBusiness().GetPrevious(CodigoTextBox.Text)
        If (reg IsNot Nothing) Then
            Carregar(reg)
        End If
    End Sub

    ''' <summary>
    ''' A record loads only when the dialog leaves codigo set; if GetRisco then gives Nothing,
    ''' Carregar clears the panel.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisaRisco As New PesquisaRiscoForm

        Dim result As DialogResult

        result = pesquisaRisco.ShowDialog()

        If (pesquisaRisco.codigo IsNot Nothing) Then
            Risco = New CadastroRiscoBusiness().GetRisco(pesquisaRisco.codigo)
            Carregar(Risco)

        End If
        pesquisaRisco.Dispose()
    End Sub

    ''' <summary>
    ''' SoNumeros gives 0 for a character it rejects, and marking it handled keeps it out of the
    ''' box, so only the characters it accepts are typed.
    ''' </summary>
    Private Sub CodigoAtuacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CodigoAtuacaoTextBox.KeyPress
        Dim tecla As Int16
        tecla = Asc(e.KeyChar)
        tecla = FolhaPagamento.Utils.SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the focus set in Load, which runs before the form is visible, so the new button is
    ''' selected once the form is shown.
    ''' </summary>
    Private Sub CadastroRiscoForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
End Class
