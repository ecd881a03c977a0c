Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits one responsible-person record at a time, identified by Codigo. The form opens on the last
''' record, and the first, previous, next and last buttons step through records by code. New, edit,
''' save, delete and print go through ResponsavelInformacoesEletronicaBusiness, and operacao decides
''' whether save inserts or updates.
''' </summary>
Public Class ResponsavelInformacoesEletronicaForm

#Region "Atributos"
    ''' <summary>
    ''' Set by the new and edit buttons; salvarButton_Click and cancelarButton_Click branch on it.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Holds the record chosen in the search dialog.
    ''' </summary>
    Dim responsavelAtual As ResponsavelInformacoesEletronica

#End Region

#Region "Métodos"

    Private Sub ResponsavelInformacoesEletronicaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        Dim negocio As New ResponsavelInformacoesEletronicaBusiness
        ' The table must exist before GetLast reads from it.
        If Not negocio.VerificaResponsavelInformacoesEletronica() Then
            negocio.CreateTableResponsavelInformacoesEletronica()
        End If

        ' Opens on the last record. If GetLast returns Nothing, the fields stay empty.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As ResponsavelInformacoesEletronica)
        ' A Nothing record leaves every field as it was. Callers that must not show old values
        ' clear the fields first.
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            nomeTextBox.Text = registro.NomeResponsavel
            dataNascimentoTextBox.Text = registro.DataNascimento.ToString("dd/MM/yyyy")
            ' Tipo segue ResponsavelInformacoesEletronica.TipoDescricao (0 CNPJ, 1 CEI, 2 CPF).
            tipoComboBox.SelectedIndex = If(registro.Tipo < tipoComboBox.Items.Count, registro.Tipo, -1)
            numeroDocumentoTextBox.Text = registro.NumeroDocumento
            cpfTextBox.Text = registro.CPF
            rgTextBox.Text = registro.RG
            orgaoEmissorTextBox.Text = registro.OrgaoEmissor
            emailTextBox.Text = registro.Email
            ' Appending "" shows a Nothing phone part as blank.
            dddCelularTextBox.Text = registro.DDDCelular & ""
            celularTextBox.Text = registro.Celular & ""
            dddTextBox.Text = registro.DDD & ""
            telefoneTextBox.Text = registro.Telefone & ""
            ' Start and end dates are optional and show blank when absent.
            dataInicioTextBox.Text = If(registro.DataInicio.HasValue, registro.DataInicio.Value.ToString("dd/MM/yyyy"), "")
            dataTerminoTextBox.Text = If(registro.DataTermino.HasValue, registro.DataTermino.Value.ToString("dd/MM/yyyy"), "")
            cepTextBox.Text = registro.CEP
            logradouroTextBox.Text = registro.Logradouro
            numeroTextBox.Text = registro.Numero
            complementoTextBox.Text = registro.Complemento
            bairroTextBox.Text = registro.Bairro
            cidadeTextBox.Text = registro.Cidade
            ' IndexOf gives -1 for a state that is not in the list, which leaves the combo with no
            ' selection.
            ufComboBox.SelectedIndex = ufComboBox.Items.IndexOf(registro.UF)
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        ' The code lives in codigoTextBox, so clearing the panel is the whole reset.
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Blank text maps to Nothing so empty phone fields are stored empty; any other text goes
    ''' through CInt.
    ''' </summary>
    Private Function Numero(ByVal texto As String) As Integer?
        If texto = "" Then Return Nothing
        Return CInt(texto)
    End Function

    ''' <summary>
    ''' Blank text maps to Nothing. salvarButton_Click has already checked that non-blank text is a
    ''' date.
    ''' </summary>
    Private Function Data(ByVal texto As String) As Date?
        If texto = "" Then Return Nothing
        Return CDate(texto)
    End Function

    Private Function AlimentaObjeto() As ResponsavelInformacoesEletronica
        Dim registro As New ResponsavelInformacoesEletronica
        ' The code comes from the box, which novoButton_Click fills with the next code.
        registro.Codigo = codigoTextBox.Text
        registro.NomeResponsavel = nomeTextBox.Text
        ' The birth date is required and was checked with IsDate before this runs.
        registro.DataNascimento = CDate(dataNascimentoTextBox.Text)
        ' The combo index is stored as Tipo, the reverse of the mapping in Carregar.
        registro.Tipo = tipoComboBox.SelectedIndex
        registro.NumeroDocumento = numeroDocumentoTextBox.Text
        registro.CPF = cpfTextBox.Text
        registro.RG = rgTextBox.Text
        registro.OrgaoEmissor = orgaoEmissorTextBox.Text
        registro.Email = emailTextBox.Text
        registro.DDDCelular = Numero(dddCelularTextBox.Text)
        registro.Celular = Numero(celularTextBox.Text)
        registro.DDD = Numero(dddTextBox.Text)
        registro.Telefone = Numero(telefoneTextBox.Text)
        registro.DataInicio = Data(dataInicioTextBox.Text)
        registro.DataTermino = Data(dataTerminoTextBox.Text)
        registro.CEP = cepTextBox.Text
        registro.Logradouro = logradouroTextBox.Text
        registro.Numero = numeroTextBox.Text
        registro.Complemento = complementoTextBox.Text
        registro.Bairro = bairroTextBox.Text
        registro.Cidade = cidadeTextBox.Text
        ' UF takes the combo text, the reverse of the IndexOf lookup in Carregar.
        registro.UF = ufComboBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' Codigo não é identidade: o próximo código é gerado aqui.
        codigoTextBox.Text = If((New ResponsavelInformacoesEletronicaBusiness).GeraCodigo, 0) + 1
        nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Editing needs a record on screen, judged by a non-empty code.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks stop at the first failure: name, birth date, type, document number, CPF present,
        ' CPF valid per Utils.ValidaCPF, and then start and end dates, which may be blank but must
        ' parse when filled.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome do Responsável obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
        ElseIf Not IsDate(dataNascimentoTextBox.Text) Then
            MsgBox("Campo Data Nascimento obrigatorio em branco!", MsgBoxStyle.Information)
            dataNascimentoTextBox.Focus()
        ElseIf tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        ElseIf numeroDocumentoTextBox.Text = "" Then
            MsgBox("Campo Nº Documento obrigatorio em branco!", MsgBoxStyle.Information)
            numeroDocumentoTextBox.Focus()
        ElseIf cpfTextBox.Text = "" Then
            MsgBox("Campo CPF obrigatorio em branco!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf Not Utils.ValidaCPF(cpfTextBox.Text) Then
            MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf (dataInicioTextBox.Text <> "" And Not IsDate(dataInicioTextBox.Text)) Or (dataTerminoTextBox.Text <> "" And Not IsDate(dataTerminoTextBox.Text)) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf operacao = OperacaoNet.Novo AndAlso (New ResponsavelInformacoesEletronicaBusiness).GetResponsavelInformacao(codigoTextBox.Text) IsNot Nothing Then
            ' Only a new record can collide on code. The box gets a fresh code, and the user must
            ' press save again.
            MsgBox("Código Já existente!", MsgBoxStyle.Information)
            codigoTextBox.Text = If((New ResponsavelInformacoesEletronicaBusiness).GeraCodigo, 0) + 1
        Else
            Dim registro As ResponsavelInformacoesEletronica = AlimentaObjeto()
            Dim resultado As Boolean
            ' Insert or update follows operacao, not a lookup by key as in the grid forms.
            If operacao = OperacaoNet.Novo Then
                resultado = (New ResponsavelInformacoesEletronicaBusiness).Insert(registro)
            Else
                resultado = (New ResponsavelInformacoesEletronicaBusiness).Update(registro)
            End If
            If Not resultado Then
                ' On failure the form stays in edit mode with the typed values.
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' On success the saved values stay on screen and the form returns to Inicio.
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The record is deleted by Codigo alone.
            If Not (New ResponsavelInformacoesEletronicaBusiness).Delete(New ResponsavelInformacoesEletronica With {.Codigo = codigoTextBox.Text}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' After a delete the screen moves to the last remaining record.
                Limpar()
                Carregar((New ResponsavelInformacoesEletronicaBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ResponsavelInformacoesEletronica
        ' A new record was never saved, so cancel returns to the last one. An edit reloads the
        ' stored copy of the current code and drops the typed changes.
        If operacao = OperacaoNet.Novo Then
            registro = (New ResponsavelInformacoesEletronicaBusiness).GetLast
        Else
            registro = (New ResponsavelInformacoesEletronicaBusiness).GetResponsavelInformacao(codigoTextBox.Text)
        End If
        ' Clearing first leaves an empty screen if the reload returns Nothing.
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaResponsavelInformacaoesEletronicaForm
        pesquisaForm.ShowDialog()
        ' Nada escolhido deixa o código vazio (ou zero) e o registro da tela fica.
        Dim codigo As String = pesquisaForm.Codigo & ""
        pesquisaForm.Dispose()
        ' An empty code or a code of "0" means nothing was picked.
        If codigo <> "" AndAlso codigo <> "0" Then
            responsavelAtual = (New ResponsavelInformacoesEletronicaBusiness).GetResponsavelInformacao(codigo)
            Carregar(responsavelAtual)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' Loads whatever GetFirst returns. If that is Nothing, Carregar keeps the current record
        ' on screen.
        Carregar((New ResponsavelInformacoesEletronicaBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Val reads the number at the start of the code text. The blank check skips navigation
        ' when no record is shown. If there is no earlier record and Nothing comes back, the
        ' screen does not change.
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelInformacoesEletronicaBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' Same as the previous button but forward; a Nothing result leaves the current record
        ' shown.
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelInformacoesEletronicaBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ResponsavelInformacoesEletronicaBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ResponsavelInformacoesEletronica.mrt")
        ' Clearing the template's stored databases leaves the registered lists as the only data.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' Prints every stored record, not only the one on screen.
        report.RegData("ResponsavelInformacoesEletronica", (New ResponsavelInformacoesEletronicaBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroDocumentoTextBox.KeyPress, cpfTextBox.KeyPress, dddCelularTextBox.KeyPress, celularTextBox.KeyPress, dddTextBox.KeyPress, telefoneTextBox.KeyPress, cepTextBox.KeyPress
        ' These boxes take only the keys Utils.SoNumeros accepts; a zero result drops the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataNascimentoTextBox.KeyPress, dataInicioTextBox.KeyPress, dataTerminoTextBox.KeyPress
        Dim caixa As TextBox = sender
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        ' A zero result drops the key. 8 is Backspace.
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            ' The key lands after this handler runs. With "15/03" typed, the next digit first
            ' makes the text "15/03/" and then follows the slash. Backspace adds no slash.
            caixa.Text = caixa.Text & "/"
            ' Moves the caret to the end so the digit follows the slash; a position past the end
            ' is placed at the end.
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomeTextBox.KeyDown, dataNascimentoTextBox.KeyDown, tipoComboBox.KeyDown, numeroDocumentoTextBox.KeyDown, cpfTextBox.KeyDown, rgTextBox.KeyDown, orgaoEmissorTextBox.KeyDown, emailTextBox.KeyDown, dddCelularTextBox.KeyDown, celularTextBox.KeyDown, dddTextBox.KeyDown, telefoneTextBox.KeyDown, dataInicioTextBox.KeyDown, dataTerminoTextBox.KeyDown, cepTextBox.KeyDown, logradouroTextBox.KeyDown, numeroTextBox.KeyDown, complementoTextBox.KeyDown, bairroTextBox.KeyDown, cidadeTextBox.KeyDown
        ' Enter moves to the next control in tab order. ufComboBox has its own handler instead.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub ufComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ufComboBox.KeyDown
        ' Enter on the state combo jumps to the save button.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ResponsavelInformacoesEletronicaForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus set in Load may not hold before the form is visible, so it is set again here.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Returns Object because no type is declared. It is true while any instance of this form
        ' is open.
        If Application.OpenForms.OfType(Of ResponsavelInformacoesEletronicaForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
