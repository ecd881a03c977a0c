Public Class AgenciaForm

#Region "Load"

    Private Sub BancoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Define a posição inicial do formulário. 
        WindowState = FormWindowState.Normal
        ' The "/" gives a Double, which is converted to Integer for Point. For example, a working
        ' width of 1366 minus a form width of 582 gives 392.
        Location = New Point(((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), ((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Me.Activate()
        'Carrega o formulário
        agencia = New Business.AgenciaBusiness().GetLast()
        Carregar(agencia)
        Me.Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(agencia As Business.Agencia)

        If agencia IsNot Nothing Then
            codigoBancoTextBox.Text = agencia.Banco
            codigoTextBox.Text = agencia.Codigo
            nomeAgenciaTextBox.Text = agencia.NomeAgencia
            agenciaTextBox.Text = agencia.Agencia
            ufComboBox.Text = agencia.UF
            ' An empty stored value clears the selection rather than assigning "" as text.
            If agencia.TransmitirDados = "" Then
                transmitirComboBox.SelectedIndex = -1
            Else
                transmitirComboBox.Text = agencia.TransmitirDados
            End If
        Else
            bancoComboBox.SelectedIndex = -1
            codigoBancoTextBox.Clear()
            descricaoTextBox.Clear()
            codigoTextBox.Clear()
            nomeAgenciaTextBox.Clear()
            agenciaTextBox.Clear()
            ufComboBox.SelectedIndex = -1
            transmitirComboBox.SelectedIndex = -1
        End If

    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e o painel (frame) principal.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        ' Only an alteration locks the code. A new record keeps it editable so the suggested
        ' number can be overwritten.
        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = Color.FromKnownColor(KnownColor.ControlLight)
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
            bancoComboBox.Enabled = True
        End If

    End Sub

#End Region

#Region "AlimentaObjeto"

    Function AlimentaObjeto() As Business.Agencia

        Dim agencia As New Business.Agencia

        agencia.Banco = codigoBancoTextBox.Text
        agencia.BancoDescricao = descricaoTextBox.Text
        agencia.Codigo = codigoTextBox.Text
        agencia.Descricao = Mid(descricaoTextBox.Text, 1, 30)
        agencia.NomeFantasia = Mid(descricaoTextBox.Text, 1, 30)
        agencia.NomeAgencia = nomeAgenciaTextBox.Text
        agencia.Agencia = agenciaTextBox.Text
        agencia.UF = ufComboBox.Text
        ' Test for the empty text first, because Substring(0, 1) on "" would throw.
        If transmitirComboBox.Text = "" Then
            agencia.TransmitirDados = ""
        Else
            ' Only the first letter of "Sim" or "Não" is stored, giving "S" or "N".
            agencia.TransmitirDados = transmitirComboBox.Text.Substring(0, 1)
        End If
        Return agencia
    End Function

#End Region

#Region "Menu Ferramenta"

#Region "NovoButton"

    Private operacao As EnumHelper.OperacaoNet
    Private agencia As Business.Agencia

    'Limpa os TextBoxes e chama a tela de agência pra digitação.
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        'Trava os botões localizado na ToolStrip e o painel (frame) principal.
        Trava(EnumHelper.Botoes.Editar)
        'limpar
        Limpar()
        'Busca a última agência cadastrada
        agencia = New Business.AgenciaBusiness().GetLast()
        'Se a agência existe então incrementa o Código
        If Not agencia Is Nothing Then
            ' The suggested code is the last record's code plus one, and 1 when there are no
            ' records. MaxLength limits typing only, so this assignment is not cut to 6
            ' characters.
            codigoTextBox.Text = agencia.Codigo + 1
        Else
            codigoTextBox.Text = 1
        End If
        'Posiciona o cursor no campo Banco.
        codigoBancoTextBox.Focus()
    End Sub

#End Region


    Private Sub Limpar()

        bancoComboBox.SelectedIndex = -1
        codigoTextBox.Clear()
        codigoBancoTextBox.Clear()
        nomeAgenciaTextBox.Clear()
        agenciaTextBox.Clear()
        ufComboBox.SelectedIndex = -1
        transmitirComboBox.SelectedIndex = -1

    End Sub

#Region "AlterarButton"
    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)

    End Sub

#End Region

#Region "CancelarButton"
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim agencia As New Business.Agencia
        'Se a operação foi uma inserção então recupera o útimo registro
        'Se a operação foi uma alteração então recupera o registro em questão
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' A cancelled insert has no stored record to return to, so the last one is shown
            ' instead.
            agencia = New Business.AgenciaBusiness().GetLast
            Carregar(agencia)
        Else
            ' The code box is read-only during alteration, so it still holds the loaded record's
            ' code. Cancel reloads that record from storage and drops the edits.
            agencia = New Business.AgenciaBusiness().GetAgencia(codigoTextBox.Text)
            Carregar(agencia)
        End If

        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

#End Region

#Region "SalvarButton"
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        ' descricaoTextBox is read-only and is set only by the bank code lookup, so an empty
        ' description means the typed bank code matched nothing.
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Banco invalido!", MsgBoxStyle.Information)
            codigoBancoTextBox.Focus()
            Exit Sub
        End If

        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código origatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If

        If nomeAgenciaTextBox.Text = "" Then
            MsgBox("Campo Nome da Agência obrigatorio em branco!", MsgBoxStyle.Information)
            nomeAgenciaTextBox.Focus()
            Exit Sub
        End If

        If agenciaTextBox.Text = "" Then
            MsgBox("Campo Número da Agência obrigatório em branco!", MsgBoxStyle.Information)
            agenciaTextBox.Focus()
            Exit Sub
        End If

        ' The UF list is DropDownList, so SelectedIndex -1 is the only empty state.
        If ufComboBox.SelectedIndex = -1 Then
            MsgBox("Campo UF obrigatório em branco!", MsgBoxStyle.Information)
            ufComboBox.Focus()
            Exit Sub
        End If

        ' Banks 104, 001 and 748 require the branch number as four digits, a hyphen and one check
        ' digit. agenciaTextBox has MaxLength 6, so "0000-0" fills it exactly. For example,
        ' "1234-5" has length 6 and Substring(4, 1) is "-".
        If codigoBancoTextBox.Text = "104" Or codigoBancoTextBox.Text = "001" Or codigoBancoTextBox.Text = "748" Then
            ' Len - 2 points at the second-to-last character, so the hyphen must sit right before
            ' a single check digit. OrElse skips the Substring when the length is wrong; with 0 or
            ' 1 characters the start index would be negative and throw.
            If Len(agenciaTextBox.Text) <> 6 OrElse (agenciaTextBox.Text).Substring(Len(agenciaTextBox.Text) - 2, 1) <> "-" Then
                MsgBox("Campo código da agência inválido, o número deve ser no padrão 0000-0!", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' For bank 237 this is only a notice. Saving continues whatever format was typed.
        If codigoBancoTextBox.Text = "237" Then
            MsgBox("Para geração do layout DCPS Versão 03 o número da agência deve ser no padrão 00000, sem o dígito." + vbNewLine _
            + "Para geração do layout Padrão 240 FEBRABAN o número da agência deve ser no padrão 000000, sendo o último número o dígito.", MsgBoxStyle.Information)
        End If

        agencia = Me.AlimentaObjeto
        Dim ok As Boolean
        Dim salvo As Boolean = True
        If operacao = EnumHelper.OperacaoNet.Novo Then 'Se a operação for Novo então é uma inserção.

            ' The duplicate check runs only on insert. On alteration the code box is read-only, so
            ' the key cannot change.
            Dim ultimoCodigo As Integer = New Business.AgenciaBusiness().VerificaCodigo(agencia.Codigo)

            If ultimoCodigo > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Exclamation)
                codigoTextBox.Focus()
                Exit Sub
            End If


            'O objeto da classe de negócios Agencia é populaido e enviado para o método que o persistirá.
            ok = (New Business.AgenciaBusiness().Insert(agencia))
        Else
            ok = (New Business.AgenciaBusiness().Update(agencia))
            ' On alteration both updates run. ok is tested first, so its message wins when both
            ' fail. The form returns to the initial state only when both succeed; otherwise the
            ' fields stay editable for another try.
            salvo = (New Business.AgenciaBusiness().UpdateAgencia(agencia))
        End If

        If ok = False Then
            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical)
        Else
            If salvo = False Then
                MsgBox("Erro ao alterar a agência. Favor informar a Acme Software!", MsgBoxStyle.Critical)
            Else
                Me.Trava(EnumHelper.Botoes.Inicio)
            End If
        End If
    End Sub

#End Region

#Region "ExcluirButton"
    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click

        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The record to delete is built from the current fields, so its key comes from
        ' codigoTextBox.
        agencia = Me.AlimentaObjeto
        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            'O objeto da classe de negócios Agencia é populaido e enviado para o método que o apagará a persistência.
            Dim ok As Boolean = New Business.AgenciaBusiness().Delete(agencia)
            If ok = False Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            End If

            ' The last record is reloaded even when the delete failed, so the form always shows
            ' stored data afterwards.
            agencia = New Business.AgenciaBusiness().GetLast
            Carregar(agencia)
        End If
    End Sub

#End Region

#Region "pesquisar"

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisar As New PesquisaAgenciaForm
        'Exibi o formulário de consulta
        Dim resultado As DialogResult = pesquisar.ShowDialog
        'Se o código da agência estiver preenchido, então pesquisa pelo código, e carrega o formulário.
        If Not (pesquisar.codigo Is Nothing) Then
            Dim agencia As Business.Agencia = New Business.AgenciaBusiness().GetAgencia(pesquisar.codigo)
            Carregar(agencia)
        End If
        pesquisar.Dispose()
    End Sub

#End Region

#End Region

#Region "Validação TextBox"
    Private Sub numbancoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim Ascii As Short = Asc(e.KeyChar)
        ' Keys rejected by SoNumeros come back as 0, and setting Handled drops the character.
        Ascii = Utils.SoNumeros(Ascii, "")
        If Ascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codagenciaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles agenciaTextBox.KeyPress
    End Sub

    Private Sub bancoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles bancoComboBox.KeyDown
        'Captura a tecla Enter e manda o cursor posicionar no campo Código.
        Select Case e.KeyCode
            ' Enter moves focus on the way Enter is used across this form. Delete clears the
            ' selection because a DropDownList cannot be emptied by typing.
            Case Keys.Enter : codigoTextBox.Focus()
            'Limpa tecla Delete.
            Case Keys.Delete : bancoComboBox.SelectedIndex = -1
        End Select
    End Sub

    Private Sub ufComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ufComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : transmitirComboBox.Focus()
            'Limpa tecla Delete.
            Case Keys.Delete : ufComboBox.SelectedIndex = -1
        End Select
    End Sub

    Private Sub transmitirDadosComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles transmitirComboBox.KeyDown
        Select Case e.KeyCode
            ' Enter on the last field selects Salvar, so the next Enter saves.
            Case Keys.Enter
                botoesToolStrip.Focus()
                salvarButton.Select()
            'Limpa tecla Delete.
            Case Keys.Delete : transmitirComboBox.SelectedIndex = -1
        End Select
    End Sub
#End Region

#Region "AlimentaBancoComboBox"

    Function AlimentaBancoComboBox() As List(Of Business.ComboBox)
        Dim comboBox As New List(Of Business.ComboBox)

        ' Codes are three-digit strings with leading zeros, the same form the save checks compare
        ' against ("001", "104").
        comboBox.Add(New Business.ComboBox With {.Codigo = "000", .Descricao = "000 - Tesouraria"})
        comboBox.Add(New Business.ComboBox With {.Codigo = "001", .Descricao = "001 - Banco do Brasil"})
        comboBox.Add(New Business.ComboBox With {.Codigo = "033", .Descricao = "033 - Santander Banespa"})
        comboBox.Add(New Business.ComboBox With {.Codigo = "104", .Descricao = "104 - Caixa Econômica Federal"})
        comboBox.Add(New Business.ComboBox With {.Codigo = "151", .Descricao = "151 - Nossa Caixa S.A."})
        comboBox.Add(New Business.ComboBox With {.Codigo = "237", .Descricao = "237 - Bradesco"})
        comboBox.Add(New Business.ComboBox With {.Codigo = "399", .Descricao = "399 - HSBC"})

        Return comboBox

    End Function

#End Region

    Private Sub nomeAgenciaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeAgenciaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ufComboBox.Focus()
        End If
    End Sub

#Region "Menu Navegacao"

#Region "primeiro"

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim agencia As Business.Agencia = New Business.AgenciaBusiness().GetFirst()
        Carregar(agencia)
    End Sub

#End Region

#Region "último"

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim agencia As Business.Agencia = New Business.AgenciaBusiness().GetLast()
        Carregar(agencia)
    End Sub

#End Region

#Region "anterior"
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' With no record loaded there is no code to move from.
        If codigoTextBox.Text = "" Then
            Exit Sub
        End If
        Dim agencia As Business.Agencia = New Business.AgenciaBusiness().GetPrevious(codigoTextBox.Text)
        If Not agencia Is Nothing Then
            Carregar(agencia)
        End If
    End Sub

#End Region

#Region "próximo"
    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim agencia As Business.Agencia = New Business.AgenciaBusiness().GetNext(codigoTextBox.Text)
        If Not agencia Is Nothing Then
            Carregar(agencia)
        End If
    End Sub

#End Region

#End Region

    Private Sub BancoForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'Foca no formulário para tratar o comportamento da tecla ENTER.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

#Region "Menu Reporte"
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        'Crio uma instancia para o objeto da classe mae em StiSoft, que contem os metodos de impressao, exportação, etc
        Dim Relatorio As New Stimulsoft.Report.StiReport

        'Crio uma instancia para o objeto da classe de negocios de agência para popular e repassar ao Stimulsoft
        Dim listaAgencia = New Business.AgenciaBusiness().List()
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        'Carrega o arquivo codigo do relatório que será impresso
        Relatorio.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Agencia.mrt")

        'Clear Databases da StiReport
        Relatorio.Dictionary.Databases.Clear()

        'Preenche a variavel de usuário
        Relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        'Passo o objeto com nome (Agencia), e a lista de agências (o objeto que ja foi populado)
        Relatorio.RegData("Firma", firma)
        Relatorio.RegData("Agencia", listaAgencia)

        'Compila o relatorio, e exibe a pre-visualizacao
        Relatorio.Compile()
        ' Compile must come before Show so the registered data and the user variable are part of
        ' the preview.
        Relatorio.Show()

    End Sub
#End Region

    Private Sub alterarButton_CheckedChanged(sender As Object, e As EventArgs) Handles alterarButton.CheckedChanged


    End Sub


#Region "VerificaAbertura"

    'Verifica se o formulário já está aberto.
    Function VerificaAbertura()
        ' This also returns True when the only open AgenciaForm is the instance making the call.
        If System.Windows.Forms.Application.OpenForms().OfType(Of AgenciaForm).Any Then
            Return True
        End If

        Return False
    End Function
#End Region

#Region "Codigo do Banco"
    Private Sub codigoBancoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoBancoTextBox.TextChanged
        'Pesquisa pelo código do banco que está sendo digitado e altera o valor na descricaoTextBox
        descricaoTextBox.Text = New Business.BancosBusiness().GetSingle(codigoBancoTextBox.Text)
    End Sub

    Private Sub codigoBancoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoBancoTextBox.KeyDown
        'se o campo banco tiver em branco ao apertar ENTER
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty bank code opens the bank search. Writing the chosen code back
            ' raises TextChanged, which refreshes the description.
            If codigoBancoTextBox.Text = "" Then
                'chama a pesquisa de bancos
                Dim pesquisa As New PesquisaBancoForm
                Dim resultad1 As DialogResult = pesquisa.ShowDialog
                'atribui o valor do código escolhido no Banco para o Código utilizado
                codigoBancoTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()
            End If
            'foca na agenciaTextBox
            If e.KeyCode = Keys.Enter Then
                agenciaTextBox.Focus()
            End If
        End If
    End Sub

#End Region


    Private Sub codigoBancoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoBancoTextBox.KeyPress

        Dim Ascii As Short = Asc(e.KeyChar)
        ' Same filter as the code box, so the bank code accepts digits only.
        Ascii = Utils.SoNumeros(Ascii, "")
        ' se igual a 0, então não é número
        If Ascii = 0 Then e.Handled = True

    End Sub

    Private Sub agenciaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles agenciaTextBox.KeyDown
        'Ao digitar ENTER no número da agência, foca na nomeAgenciaTextBox
        If e.KeyCode = Keys.Enter Then
            nomeAgenciaTextBox.Focus()
        End If
    End Sub
End Class
