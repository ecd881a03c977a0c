Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Browses, creates, edits, deletes and prints SESMT records one at a time through SESMTBusiness,
''' and always shows a single record in the text boxes. Saving inserts or updates according to
''' operacao.
''' </summary>
Public Class SESMTForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton or to Alteracao by alterarButton. salvarButton and cancelarButton
    ''' branch on it, and Trava reads it to decide whether chapa is locked.
    ''' </summary>
    Dim operacao As OperacaoNet
    ' Dados do funcionário escolhido, copiados para o registro ao incluir.
    Dim funcionarioAtual As Funcionario

#End Region

#Region "Métodos"

    Private Sub SESMTForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' "/" yields a Double that is rounded to even when it is converted for Point, e.g. (1366 -
        ' 601) / 2 = 382.5 becomes 382.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' The form opens on the last record. GetLast yielding Nothing leaves the fields empty.
        Carregar((New SESMTBusiness).GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' When registro is Nothing, every field keeps its current text, so a navigation call that
    ''' yields no record leaves the screen as it was.
    ''' </summary>
    Private Sub Carregar(ByVal registro As SESMT)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            chapaTextBox.Text = registro.Chapa
            ' Mostra os dados gravados no registro, não os atuais do funcionário.
            nomeTextBox.Text = registro.Nome
            funcaoTextBox.Text = registro.Funcao_mt
            cpfTextBox.Text = registro.CPF
            pisTextBox.Text = registro.PIS
            registroClasseTextBox.Text = registro.RegOrgaoClasse
            orgaoEmissorTextBox.Text = registro.OrgaoEmissorClasse
            especialidadeTextBox.Text = registro.Especialidade_MT
            ' The dd/MM/yyyy text shown here is what CDate parses back in AlimentaObjeto, using
            ' the current culture.
            vigenciaInicioTextBox.Text = If(registro.VigenciaIni.HasValue, registro.VigenciaIni.Value.ToString("dd/MM/yyyy"), "")
            vigenciaFimTextBox.Text = If(registro.VigenciaFim.HasValue, registro.VigenciaFim.Value.ToString("dd/MM/yyyy"), "")
            ' Only the value 1 checks the box. Any other stored value shows as inactive.
            ativoCheckBox.Checked = (registro.Ativo = 1)
        End If
    End Sub

    ''' <summary>
    ''' Callers must set operacao before calling this with Botoes.Editar, because the chapa lock is
    ''' computed from it here.
    ''' </summary>
    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Na alteração o funcionário fica: o Update grava só especialidade, situação e vigência.
        chapaTextBox.ReadOnly = (estado = Botoes.Editar And operacao = OperacaoNet.Alteracao)
        ' The grey background shows the user that chapa cannot be edited during Alteracao.
        chapaTextBox.BackColor = If(chapaTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        ' Forgetting the employee keeps a previous lookup's personal data from being copied into
        ' the next insert.
        funcionarioAtual = Nothing
    End Sub

    Private Function AlimentaObjeto() As SESMT
        Dim registro As New SESMT
        ' Val reads only the leading digits, e.g. "12a" gives 12 and "" gives 0.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Chapa = Val(chapaTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Funcao_mt = funcaoTextBox.Text
        registro.CPF = cpfTextBox.Text
        registro.PIS = pisTextBox.Text
        registro.RegOrgaoClasse = registroClasseTextBox.Text
        registro.OrgaoEmissorClasse = orgaoEmissorTextBox.Text
        registro.Especialidade_MT = especialidadeTextBox.Text
        registro.Ativo = If(ativoCheckBox.Checked, 1, 0)
        ' salvarButton has already checked IsDate on this text, so CDate is reached only with a
        ' parseable start date.
        registro.VigenciaIni = CDate(vigenciaInicioTextBox.Text)
        ' A blank end date leaves VigenciaFim unset on the new object.
        If vigenciaFimTextBox.Text <> "" Then registro.VigenciaFim = CDate(vigenciaFimTextBox.Text)
        ' funcionarioAtual is set only by typing or searching a chapa while editing a new record.
        ' In Alteracao these personal fields stay unset on the object.
        If funcionarioAtual IsNot Nothing Then
            With funcionarioAtual
                registro.RG = .RG
                registro.NroProf = .NumeroCTPS
                registro.Nascimento = .DataNascimento
                registro.Naturalidade = .Naturalidade
                registro.Sexo = .Sexo
                registro.Endereco = .Endereco
                registro.Numero = .Numero
                registro.Complemento = .Complemento
                registro.Bairro = .Bairro
                registro.Cidade = .Cidade
                registro.Uf = .UF
                registro.CEP = .CEP
                registro.ExtCep = .EXT_CEP
                registro.DDD = .DDD
                registro.Telefone = .Telefone
                registro.CelDDD = .Celddd
                registro.Celular = .CelFone
                registro.Email = .Email
            End With
        End If
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Limpar empties chapa, which fires chapaTextBox_TextChanged while Save is enabled. That
        ' handler clears the employee fields and funcionarioAtual as well.
        Limpar()
        ' O código não é identidade: o próximo é o maior gravado mais um.
        codigoTextBox.Text = If((New SESMTBusiness).GeraCodigo, 0) + 1
        ativoCheckBox.Checked = True
        chapaTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Editing needs a record on screen, and the shown code identifies which record the update
        ' touches.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            especialidadeTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The checks run in order, and the first failure shows its message, focuses the field and
        ' saves nothing.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            chapaTextBox.Focus()
        ElseIf operacao = OperacaoNet.Novo AndAlso (New SESMTBusiness).GetSESMT(Val(codigoTextBox.Text)) IsNot Nothing Then
            MsgBox("Código já existente!", MsgBoxStyle.Information)
            chapaTextBox.Focus()
        ElseIf especialidadeTextBox.Text = "" Then
            MsgBox("Campo Especialidade obrigatorio em branco!", MsgBoxStyle.Information)
            especialidadeTextBox.Focus()
        ElseIf Not IsDate(vigenciaInicioTextBox.Text) Then
            MsgBox("Campo Vigência Início obrigatorio em branco!", MsgBoxStyle.Information)
            vigenciaInicioTextBox.Focus()
        ElseIf vigenciaFimTextBox.Text <> "" AndAlso (Not IsDate(vigenciaFimTextBox.Text) OrElse CDate(vigenciaFimTextBox.Text) < CDate(vigenciaInicioTextBox.Text)) Then
            MsgBox("Campo Vigência Fim inválido!", MsgBoxStyle.Information)
            vigenciaFimTextBox.Focus()
        Else
            Dim registro As SESMT = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New SESMTBusiness).Insert(registro)
            Else
                resultado = (New SESMTBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Reloading from storage shows what was actually saved instead of what was typed.
                Carregar((New SESMTBusiness).GetSESMTList(registro.Codigo))
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            ' Answering No leaves the record and the screen untouched.
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Not (New SESMTBusiness).Delete(New SESMT With {.Codigo = Val(codigoTextBox.Text)}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' After deleting, the screen moves to the last remaining record.
                Carregar((New SESMTBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As SESMT
        If operacao = OperacaoNet.Novo Then
            ' A new record was never saved, so cancelling returns to the last stored record.
            registro = (New SESMTBusiness).GetLast
        Else
            ' During Alteracao the shown code is read again, which discards the unsaved edits.
            registro = (New SESMTBusiness).GetSESMTList(codigoTextBox.Text)
        End If
        ' Clearing first means a record that is no longer found leaves an empty screen instead of
        ' the discarded edits.
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New SESMTBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Without a shown code there is no position to step from.
        If codigoTextBox.Text <> "" Then Carregar((New SESMTBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New SESMTBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New SESMTBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_SESMT.mrt")
        ' Clearing the report's own databases makes it draw only on the two data sets registered
        ' below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' The report receives the whole SESMT list, not only the record on screen.
        report.RegData("SESMT", (New SESMTBusiness).List)
        ' The data is registered before Compile, and Compile runs before Show.
        report.Compile()
        report.Show()
    End Sub

    Private Sub chapaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chapaTextBox.TextChanged
        ' Só na digitação (Novo) os dados vêm do cadastro do funcionário.
        If Not salvarButton.Enabled Or chapaTextBox.ReadOnly Then Exit Sub
        ' A blank chapa skips the lookup and leaves no employee selected.
        funcionarioAtual = If(chapaTextBox.Text = "", Nothing, (New SESMTBusiness).GetFuncionario(chapaTextBox.Text))
        ' An unfound chapa fills the fields with the values of a new Funcionario, so data from the
        ' previous lookup does not remain on screen.
        Dim f As Funcionario = If(funcionarioAtual, New Funcionario)
        nomeTextBox.Text = f.Nome
        funcaoTextBox.Text = f.FUNCDESCR
        cpfTextBox.Text = f.CPF
        pisTextBox.Text = f.PIS
        registroClasseTextBox.Text = f.RegOrgaoClasse
        orgaoEmissorTextBox.Text = f.OrgaoEmissor
    End Sub

    Private Sub chapaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chapaTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso chapaTextBox.Text = "" AndAlso Not chapaTextBox.ReadOnly Then
            Dim pesquisaForm As New PesquisaFuncionarioForm
            pesquisaForm.Ano = [Shared].Ano
            pesquisaForm.Mes = [Shared].Mes
            pesquisaForm.ShowDialog()
            ' Appending "" turns a Nothing code into an empty string. Setting Text fires
            ' TextChanged, which loads that employee.
            chapaTextBox.Text = pesquisaForm.codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter always moves on to especialidade, whether or not a search was opened.
        If e.KeyCode = Keys.Enter Then especialidadeTextBox.Focus()
    End Sub

    Private Sub chapaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chapaTextBox.KeyPress
        ' SoNumeros returns 0 for keys it rejects, and Handled stops those keys from reaching the
        ' box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vigenciaInicioTextBox.KeyPress, vigenciaFimTextBox.KeyPress
        Dim caixa As TextBox = sender
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            caixa.Text = caixa.Text & "/"
            ' A start past the end is clamped to the end, so the caret stays after the slash.
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles especialidadeTextBox.KeyDown, vigenciaInicioTextBox.KeyDown, vigenciaFimTextBox.KeyDown
        ' Enter moves through the tab order and wraps from the last control to the first.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub ativoCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ativoCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the checkbox jumps straight to Save, the last step of data entry.
            salvarButton.Select()
        End If
    End Sub

    Private Sub SESMTForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus set in Load happens before the form is visible. Repeating it here leaves Novo
        ' selected once the form is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' The result includes this form itself once it has been shown.
        If Application.OpenForms.OfType(Of SESMTForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
