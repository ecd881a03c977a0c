Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits Sindicato records whose code the user types. Novo proposes the next code, Salvar checks
''' the code and the CNPJ for duplicates on insert, and Trava locks the code during an alteration.
''' </summary>
Public Class SindicatoForm

#Region "Atributos"
    ''' <summary>
    ''' Chooses insert or update in Salvar and how Cancelar reloads. Trava also reads it, so it must
    ''' be set before Trava(Botoes.Editar) is called.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub SindicatoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Pega o ultimo
        Carregar((New SindicatoBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Sindicato)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            nomeTextBox.Text = registro.Nome
            fantasiaTextBox.Text = registro.Fantasia
            cnpjTextBox.Text = registro.CNPJ
            codigoEntidadeTextBox.Text = registro.CodigoEntidade
            tipoContribuicaoTextBox.Text = registro.TipoContribuicao
            telSindicatoTextBox.Text = registro.TelSindicato
            enderecoTextBox.Text = registro.Endereco
            numeroTextBox.Text = registro.Numero
            complementoTextBox.Text = registro.Complemento
            bairroTextBox.Text = registro.Bairro
            cepTextBox.Text = registro.Cep
            cidadeTextBox.Text = registro.Cidade
            ' IndexOf gives -1 for a UF not among the combo's items, which leaves the combo with
            ' no selection. If turns a Nothing UF into an empty string first.
            ufComboBox.SelectedIndex = ufComboBox.Items.IndexOf(If(registro.UF, ""))
            emailTextBox.Text = registro.Email
            dadosSindicatoTextBox.Text = registro.DadosSindicato
            nomeResponsavelTextBox.Text = registro.NomeResponsavel
            rgTextBox.Text = registro.RG
            cpfTextBox.Text = registro.CPF
            telResponsavelTextBox.Text = registro.TelResponsavel
            celularTextBox.Text = registro.Celular
            emailResponsavelTextBox.Text = registro.EmailResponsavel
            dadosResponsavelTextBox.Text = registro.DadosResponsavel
        Else
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' The code is the key of Update and Delete, so it is locked while a record is altered.
        If estado = Botoes.Editar And operacao = OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            ' In Inicio and in Novo the code stays editable, so a new record may take a code other
            ' than the one proposed.
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As Sindicato
        Dim registro As New Sindicato
        ' Val turns the code text into a number. Salvar and Delete reject a blank code box before
        ' this is called.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Fantasia = fantasiaTextBox.Text
        registro.CNPJ = cnpjTextBox.Text
        registro.CodigoEntidade = codigoEntidadeTextBox.Text
        registro.TipoContribuicao = tipoContribuicaoTextBox.Text
        registro.TelSindicato = telSindicatoTextBox.Text
        registro.Endereco = enderecoTextBox.Text
        registro.Numero = numeroTextBox.Text
        registro.Complemento = complementoTextBox.Text
        registro.Bairro = bairroTextBox.Text
        registro.Cep = cepTextBox.Text
        registro.Cidade = cidadeTextBox.Text
        registro.UF = ufComboBox.Text
        registro.Email = emailTextBox.Text
        registro.DadosSindicato = dadosSindicatoTextBox.Text
        registro.NomeResponsavel = nomeResponsavelTextBox.Text
        registro.RG = rgTextBox.Text
        registro.CPF = cpfTextBox.Text
        registro.TelResponsavel = telResponsavelTextBox.Text
        registro.Celular = celularTextBox.Text
        registro.EmailResponsavel = emailResponsavelTextBox.Text
        registro.DadosResponsavel = dadosResponsavelTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' operacao is set before Trava so that Trava sees Novo and leaves the code editable. The
        ' fields are cleared after Trava.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code of the company, Nothing when it has none.
        Dim ultimo As Integer? = (New SindicatoBusiness).GeraCodigo
        ' With 14 as the highest code the box shows 15, and with none it shows 1.
        codigoTextBox.Text = If(ultimo, 0) + 1
        ' Focus goes to the code so the user can keep or change the proposal.
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Setting Alteracao before Trava is what makes Trava lock the code box.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        nomeTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks stop at the first failure and focus that field. Code, name and CNPJ are required,
        ' the CNPJ must pass ValidaCNPJ, and the CPF is validated only when typed.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatório em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
            Exit Sub
        End If
        If cnpjTextBox.Text = "" Then
            MsgBox("Campo CNPJ obrigatório em branco!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
            Exit Sub
        End If
        If Not Utils.ValidaCNPJ(cnpjTextBox.Text) Then
            MsgBox("Campo CNPJ invalido!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
            Exit Sub
        End If
        If cpfTextBox.Text <> "" AndAlso Not Utils.ValidaCPF(cpfTextBox.Text) Then
            MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
            Exit Sub
        End If

        Dim registro As Sindicato = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' Code and CNPJ are checked on insert only; on alteration the code is locked.
            If (New SindicatoBusiness).VerificarCNPJ(registro.CNPJ) > 0 Then
                MsgBox("CNPJ já cadastrado!", MsgBoxStyle.Information)
                cnpjTextBox.Focus()
                Exit Sub
            End If
            ' The CNPJ check runs before the code check, so a record failing both reports the
            ' CNPJ. Any count above zero counts as a match.
            If (New SindicatoBusiness).VerificarCodigo(registro.Codigo) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New SindicatoBusiness).Insert(registro)
        Else
            ' Update runs no duplicate checks: the code is locked, and a CNPJ changed during the
            ' alteration is saved as typed.
            resultado = (New SindicatoBusiness).Update(registro)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' On success the saved record stays on screen as typed, and the buttons return to
            ' their start state.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Delete receives the record built from the fields. Afterwards the last remaining record
        ' is loaded.
        If Not (New SindicatoBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            Carregar((New SindicatoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New SindicatoBusiness).GetLast)
        Else
            ' Rereads the record being altered by its code, dropping unsaved changes. The KeyPress
            ' handler limits the code box to digits for CInt.
            Carregar((New SindicatoBusiness).GetSindicato(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaSindicatoForm
        pesquisa.ShowDialog()
        ' Only Codigo decides whether a record is loaded; the dialog result is not checked.
        If pesquisa.Codigo IsNot Nothing AndAlso pesquisa.Codigo.ToString <> "" Then
            Carregar((New SindicatoBusiness).GetSindicato(CInt(pesquisa.Codigo)))
        End If
        ' The dialog is disposed only after Codigo is read, since a form shown with ShowDialog
        ' stays readable after it closes.
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' Whatever GetFirst returns goes straight to Carregar, so a Nothing result clears the
        ' fields.
        Carregar((New SindicatoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Sindicato = (New SindicatoBusiness).GetPrevious(codigoTextBox.Text)
        ' When no record is returned the current one stays on screen, whereas passing Nothing to
        ' Carregar would have cleared the fields.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Sindicato = (New SindicatoBusiness).GetNext(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New SindicatoBusiness).GetLast)
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, cnpjTextBox.KeyPress, cepTextBox.KeyPress, cpfTextBox.KeyPress
        ' SoNumeros returns 0 for a key to reject, so code, CNPJ, CEP and CPF accept digits only.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, nomeTextBox.KeyDown, fantasiaTextBox.KeyDown, cnpjTextBox.KeyDown, codigoEntidadeTextBox.KeyDown, tipoContribuicaoTextBox.KeyDown, telSindicatoTextBox.KeyDown, enderecoTextBox.KeyDown, numeroTextBox.KeyDown, complementoTextBox.KeyDown, bairroTextBox.KeyDown, cepTextBox.KeyDown, cidadeTextBox.KeyDown, ufComboBox.KeyDown, emailTextBox.KeyDown, dadosSindicatoTextBox.KeyDown, nomeResponsavelTextBox.KeyDown, rgTextBox.KeyDown, cpfTextBox.KeyDown, telResponsavelTextBox.KeyDown, celularTextBox.KeyDown, emailResponsavelTextBox.KeyDown
        ' Enter moves on in tab order; Delete empties the UF.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        ' SelectedIndex -1 removes the UF selection, the same state Carregar gives a record whose
        ' UF is not in the list.
        If e.KeyCode = Keys.Delete And sender Is ufComboBox Then ufComboBox.SelectedIndex = -1
    End Sub

    Private Sub dadosResponsavelTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dadosResponsavelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The last field is left out of campos_KeyDown, so Enter here moves to Salvar instead
            ' of wrapping to the first field.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' The report gets the full list from List and the company data from GetFirma.
        ' Databases.Clear leaves these registered lists as its only data.
        Dim lista As List(Of Sindicato) = (New SindicatoBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Sindicato.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Sindicato", lista)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub SindicatoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus from Load, which has no effect before the form is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of SindicatoForm).Any
    End Function
#End Region
End Class
