Imports Business


Public Class ElementoDespesaForm

    'Declara variáveis de escopo de classe.
    Dim operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' This holds the record chosen in the last search and is set only by pesquisarButton_Click.
    ''' </summary>
    Dim elementoSelecionado As ElementoDespesa

    Private Sub ElementoDespesaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Restaura a janela e define sua localização centralizada
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' The window is centred in the working area. For example, an area 1366 wide and a form 580
        ' wide give x = 393.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        'Carrega código
        Dim elemento As ElementoDespesa = (New ElementoDespesaBusiness).GetLast()
        Carregar(elemento)

        ' Trava botões e frames sujeito a inconsistência de informação
        Trava(EnumHelper.Botoes.Inicio)
        ' The toolbar gets focus with Novo selected, so Enter starts a new record.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal elemento As ElementoDespesa)
        ' A Nothing element leaves both fields as they were. Moving past either end, or loading
        ' from an empty table, keeps the current record on screen.
        If elemento IsNot Nothing Then
            codigoTextBox.Text = elemento.Codigo
            descricaoTextBox.Text = elemento.Descricao
        End If

    End Sub

    Private Sub novoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Define operação como inclusão
        operacao = EnumHelper.OperacaoNet.Novo

        ' Trava botões e frames sujeito a inconsistência de informação
        Trava(EnumHelper.Botoes.Editar)

        ' Limpa todos os campos antes de carregar um novo registro
        Limpar()

        ' define que o foco será na id
        codigoTextBox.Focus()
    End Sub

    Private Sub Trava(ByVal tipoBotoes As EnumHelper.Botoes)
        'Utiliza método para Travar
        Utils.Trava(botoesToolStrip, tipoBotoes, principalFrame, Nothing)

        ' operacao must be set before Trava is called, because the read-only choice here reads it.
        ' Only an edit that was started by Alterar locks the code, so an Update keeps the record's
        ' key.
        If tipoBotoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao

            ' Trava botões e frames sujeito a inconsistência de informação
            Trava(EnumHelper.Botoes.Editar)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Instancia lista de objetos
        Dim elementoDespesas As List(Of ElementoDespesa) = (New ElementoDespesaBusiness).List()

        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' Cancelling an insert shows the last item of List again. If the list is empty the
            ' fields stay cleared.
            Carregar(elementoDespesas.LastOrDefault)
        Else
            ' First throws if no record has the code in the box, so this branch needs the box to
            ' hold an existing code. That is the case after Alterar or browsing, but not when the
            ' box is empty.
            Carregar(elementoDespesas.Where(Function(item) item.Codigo = codigoTextBox.Text).First)
        End If

        ' Trava botões e frames sujeito a inconsistência de informação
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            ' Pergunta se o usuário deseja realmente excluir esse registro
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

            ' Cria objeto
            Dim elemento As ElementoDespesa = AlimentaObjeto()

            ' Executa método para exluir
            Dim ok As Boolean = (New ElementoDespesaBusiness).Delete(elemento)

            If Not ok Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' Exibe último registro
                elemento = (New ElementoDespesaBusiness).GetLast()
                ' After a delete, the last record is shown.
                Limpar()
                Carregar(elemento)
                descricaoTextBox.Focus()
            End If
        End If
    End Sub

    Function AlimentaObjeto() As ElementoDespesa
        ' Cria objeto
        Dim elemento As New ElementoDespesa()
        elemento.Codigo = codigoTextBox.Text
        elemento.Descricao = descricaoTextBox.Text
        Return elemento
    End Function

    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Crítica principal
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If

        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If

        ' Cria objeto
        Dim elemento As ElementoDespesa = AlimentaObjeto()

        ' Validação direta com banco de dados
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' The duplicate check runs only for inserts. During Alterar the code box is read-only,
            ' so the key cannot change.
            Dim qtd As Integer = (New ElementoDespesaBusiness).VerificaCodigo(codigoTextBox.Text)

            If qtd > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                ' After a duplicate code both fields are cleared, so the description has to be
                ' typed again.
                Limpar()
                Exit Sub
            End If
        End If

        Dim ok As Boolean
        ' Executa método com lógica condicinal para inclusão ou alteração
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ok = (New ElementoDespesaBusiness).Insert(elemento)
        Else
            ' Any operation other than Novo is saved as an Update of the record with this code.
            ok = (New ElementoDespesaBusiness).Update(elemento)
        End If

        ' On failure the form stays in edit mode, so the user can retry or cancel.
        If Not ok Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' Trava botões e frames sujeito a inconsistência de informação
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaElementoDespesaForm As New PesquisaElementoDespesaForm()
        Dim pesquisaResponse As DialogResult = pesquisaElementoDespesaForm.ShowDialog()

        ' The selected code is read whatever the dialog result was. Nothing means no record was
        ' chosen.
        If pesquisaElementoDespesaForm.codigo IsNot Nothing Then
            elementoSelecionado = (New ElementoDespesaBusiness).GetElementoDespesa(pesquisaElementoDespesaForm.codigo)
            Carregar(elementoSelecionado)
        End If
        pesquisaElementoDespesaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        ' A zero from Utils.SoNumeros marks the key as rejected. Handled drops the keystroke, so
        ' only the accepted characters reach the code box.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim elemento As ElementoDespesa = (New ElementoDespesaBusiness).GetFirst()
        Carregar(elemento)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' The current code is the anchor for moving back. With an empty box there is nothing to
        ' move from.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim elemento As ElementoDespesa = (New ElementoDespesaBusiness).GetPrevious(codigoTextBox.Text)
        Carregar(elemento)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim elemento As ElementoDespesa = (New ElementoDespesaBusiness).GetNext(codigoTextBox.Text)
        Carregar(elemento)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim elemento As ElementoDespesa = (New ElementoDespesaBusiness).GetLast()
        Carregar(elemento)
    End Sub

    'Acrescenta usabilidade para o form
    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            descricaoTextBox.Focus()
        End If
    End Sub
    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    'Gera o relatório dos dados
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New Stimulsoft.Report.StiReport
        Dim elementoDespesas As List(Of ElementoDespesa) = (New ElementoDespesaBusiness).List
        Dim empresa As Firma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ElementoDespesa.mrt")
        ' The template's own connections are removed, so the report reads only the data registered
        ' below.
        report.Dictionary.Databases.Clear()
        ' The template must define a variable named usuario.
        report.Dictionary.Variables.Item("usuario").Value = [Shared].Usuario
        report.RegData("Firma", empresa)
        report.RegData("ElementoDespesa", elementoDespesas)
        report.Compile()
        report.Show()
    End Sub

    Private Sub ElementoDespesaForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This repeats the Load focus because focus set during Load, before the window is visible,
        ' does not take effect.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This returns True when any instance of this form is already open, so a caller can avoid
    ''' opening a second copy.
    ''' </summary>
    Function VerificaAbertura()

        ' Template para checar se a janela está aberta
        Dim frm = Application.OpenForms.OfType(Of ElementoDespesaForm)().Any

        ' Caso esteja aberta, é criada uma nova instância
        ' e isto manteria a janela aberta duas vezes
        If frm Then Return True

        ' Indica que a janela está fechada
        Return False
    End Function

End Class
