Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Keeps training records and lets the user browse, add, edit, delete and print them, and link
''' responsible professionals and workers to the training on screen. Load makes sure the three
''' tables exist, then shows the last record. Novo and Alterar set operacao and switch to edit mode.
''' Salvar validates the fields and then inserts or updates according to operacao, and Cancelar
''' restores a stored record the same way. The two child lists can be edited only outside edit mode
''' and only for a training already saved, and a training that still has children cannot be deleted.
''' </summary>
Public Class TreinamentosForm

#Region "Atributos"
    ''' <summary>
    ''' Set only by Novo and Alterar. Salvar reads it to choose between Insert and Update, and
    ''' Cancelar reads it to choose which record to bring back.
    ''' </summary>
    Dim operacao As OperacaoNet

#End Region

#Region "Métodos"

    Private Sub TreinamentosForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a width of 1920 and
        ' a form 800 wide give X = 560.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New TreinamentosBusiness
        ' All three tables are checked and created if needed before GetLast reads from them at the
        ' end of Load.
        If Not negocio.VerificaTabelaTreinamentos() Then negocio.CreateTableTreinamentos()
        If Not (New TreinamentosProfRespBusiness).VerificaTabelaTreinamentosProfResp() Then
            Dim tabela As Boolean = (New TreinamentosProfRespBusiness).CreateTableTreinamentosProfResp()
        End If
        If Not (New TreinamentosTrabalhadoresBusiness).VerificaTabelaTreinamentosTrabalhadores() Then
            Dim tabela As Boolean = (New TreinamentosTrabalhadoresBusiness).CreateTableTreinamentosTrabalhadores()
        End If

        ' Carregar ignores Nothing, so with no records the screen stays as the designer left it.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        ' Shown repeats these two calls once the form is visible, because focus set during Load
        ' may not hold.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Fills the screen from a stored record and reloads both child grids for its ID. Nothing
    ''' leaves every control unchanged, which the navigation buttons rely on at either end of the
    ''' records.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Treinamentos)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            descricaoTextBox.Text = registro.Descricao
            codigoTreinamentoTextBox.Text = registro.CodigoTreinamento
            dataInicioTextBox.Text = If(registro.DataInicio.HasValue, registro.DataInicio.Value.ToString("dd/MM/yyyy"), "")
            duracaoHorasTextBox.Text = registro.DuracaoHoras
            ' Modalidade e Tipo são gravados pelo número que abre o item ("1 - Presencial" grava 1).
            modalidadeComboBox.SelectedIndex = If(Val(registro.Modalidade) >= 1 And Val(registro.Modalidade) <= modalidadeComboBox.Items.Count, Val(registro.Modalidade) - 1, -1)
            ' Values outside 1 to the item count clear the selection. For example, Tipo 0, or 5
            ' with four items, gives -1, and Salvar then asks for the field.
            tipoComboBox.SelectedIndex = If(Val(registro.Tipo) >= 1 And Val(registro.Tipo) <= tipoComboBox.Items.Count, Val(registro.Tipo) - 1, -1)
            observacaoTextBox.Text = registro.Observacao
            CarregarListas()
        End If
    End Sub

    ' Profissionais responsáveis e trabalhadores do treinamento da tela.
    Private Sub CarregarListas()
        ' An empty code box gives Val 0, so both grids are queried for ID 0.
        profissionalGridControl.DataSource = (New TreinamentosProfRespBusiness).List(Val(codigoTextBox.Text))
        profissionalGridView.RefreshData()
        trabalhadorGridControl.DataSource = (New TreinamentosTrabalhadoresBusiness).List(Val(codigoTextBox.Text))
        trabalhadorGridView.RefreshData()
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' The child group boxes are enabled only in the Inicio state, so links cannot be added or
        ' removed while the main record is being edited.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Profissionais e trabalhadores entram no treinamento já gravado.
        profissionalGroupBox.Enabled = (estado = Botoes.Inicio)
        trabalhadorGroupBox.Enabled = (estado = Botoes.Inicio)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the record from the screen. It is called only after Salvar's checks pass, so CDate
    ''' gets a string that IsDate already accepted.
    ''' </summary>
    Private Function AlimentaObjeto() As Treinamentos
        Dim registro As New Treinamentos
        registro.ID = Val(codigoTextBox.Text)
        registro.Descricao = descricaoTextBox.Text
        registro.CodigoTreinamento = codigoTreinamentoTextBox.Text
        registro.DataInicio = CDate(dataInicioTextBox.Text)
        registro.DuracaoHoras = duracaoHorasTextBox.Text
        ' This reverses Carregar's mapping: index 0 is stored as 1, and Salvar has already
        ' rejected -1.
        registro.Modalidade = modalidadeComboBox.SelectedIndex + 1
        registro.Tipo = tipoComboBox.SelectedIndex + 1
        registro.Observacao = observacaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New TreinamentosBusiness).GeraCodigo, 0) + 1
        ' With the predicted code, the grids show whatever is already linked to that ID.
        CarregarListas()
        descricaoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            descricaoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so only one message appears and focus
    ''' goes to that field.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
        ElseIf descricaoTreinamentoTextBox.Text = "" Then
            MsgBox("Campo Treinamento obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTreinamentoTextBox.Focus()
        ElseIf dataInicioTextBox.Text = "" Then
            MsgBox("Campo Data Início obrigatorio em branco!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Início inválido!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf Val(Replace(duracaoHorasTextBox.Text, ",", ".")) = 0 Then
            MsgBox("Campo Duração obrigatorio em branco!", MsgBoxStyle.Information)
            duracaoHorasTextBox.Focus()
        ElseIf modalidadeComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Modalidade obrigatorio em branco!", MsgBoxStyle.Information)
            modalidadeComboBox.Focus()
        ElseIf tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        Else
            Dim registro As Treinamentos = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New TreinamentosBusiness).Insert(registro)
            Else
                ' On update the screen is not reloaded, so it keeps the values just typed.
                resultado = (New TreinamentosBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                If operacao = OperacaoNet.Novo Then Carregar((New TreinamentosBusiness).GetLast)
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        ElseIf (New TreinamentosProfRespBusiness).VerificaProfRespIDTreinamentos(codigoTextBox.Text) > 0 Or (New TreinamentosTrabalhadoresBusiness).VerificaTrabalhadoresIDTreinamentos(codigoTextBox.Text) > 0 Then
            MsgBox("Treinamento possui profissionais ou trabalhadores, exclusão não permitida!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Only the ID is filled in the object passed for deletion.
            If Not (New TreinamentosBusiness).DeleteUpdate(New Treinamentos With {.ID = Val(codigoTextBox.Text)}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' After a deletion the last record is shown. If none is left, Carregar leaves the
                ' cleared screen.
                Carregar((New TreinamentosBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As Treinamentos
        ' A new record's code was never stored, so Cancelar shows the last record. Otherwise the
        ' stored version of the current code replaces any edits.
        If operacao = OperacaoNet.Novo Then
            registro = (New TreinamentosBusiness).GetLast
        Else
            registro = (New TreinamentosBusiness).GetTreinamento(Val(codigoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New TreinamentosBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Moves relative to the code on screen. When there is no neighbour, Carregar receives
        ' Nothing and the screen stays as it is.
        If codigoTextBox.Text <> "" Then Carregar((New TreinamentosBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New TreinamentosBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New TreinamentosBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Treinamentos.mrt")
        ' Clearing the template's connections lets the report read only the data registered below.
        ' The usuario variable and both data sources must be set before Compile.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' The report lists every training, not just the one on screen.
        report.RegData("Treinamentos", (New TreinamentosBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub incluirProfissionalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirProfissionalButton.Click
        ' The training must already be stored, so a new record's predicted code is refused until
        ' Salvar succeeds.
        If (New TreinamentosBusiness).GetTreinamento(Val(codigoTextBox.Text)) Is Nothing Then
            MsgBox("Registro não encontrado!", MsgBoxStyle.Information)
        ElseIf profissionalDescricaoTextBox.Text = "" Then
            MsgBox("Campo Profissional obrigatorio em branco!", MsgBoxStyle.Information)
            profissionalTextBox.Focus()
        ElseIf (New TreinamentosProfRespBusiness).VerificaRegistro(profissionalTextBox.Text, codigoTextBox.Text) > 0 Then
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            profissionalTextBox.Focus()
        ElseIf Not (New TreinamentosProfRespBusiness).Insert(New TreinamentosProfResp With {.IDTreinamentos = Val(codigoTextBox.Text), .IDRespTreinamentos = Val(profissionalTextBox.Text)}) Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            profissionalTextBox.Clear()
            CarregarListas()
            profissionalTextBox.Focus()
        End If
    End Sub

    Private Sub removerProfissionalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerProfissionalButton.Click
        ' Gives Nothing when the grid has no focused row, for example when it is empty.
        Dim linha As TreinamentosProfResp = profissionalGridView.GetFocusedRow
        If linha Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not (New TreinamentosProfRespBusiness).DeleteUpdate(linha) Then MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        ' The grid is reloaded even when the deletion fails, so it shows what is actually stored.
        CarregarListas()
    End Sub

    Private Sub incluirTrabalhadorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirTrabalhadorButton.Click
        ' Works the same way as for professionals: the training must be stored, and the worker's
        ' name must have been found.
        If (New TreinamentosBusiness).GetTreinamento(Val(codigoTextBox.Text)) Is Nothing Then
            MsgBox("Registro não encontrado!", MsgBoxStyle.Information)
        ElseIf trabalhadorDescricaoTextBox.Text = "" Then
            MsgBox("Campo Trabalhador obrigatorio em branco!", MsgBoxStyle.Information)
            trabalhadorTextBox.Focus()
        ElseIf (New TreinamentosTrabalhadoresBusiness).VerificaRegistro(trabalhadorTextBox.Text, codigoTextBox.Text) > 0 Then
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            trabalhadorTextBox.Focus()
        ElseIf Not (New TreinamentosTrabalhadoresBusiness).Insert(New TreinamentosTrabalhadores With {.IDTreinamentos = Val(codigoTextBox.Text), .Trabalhador = Val(trabalhadorTextBox.Text)}) Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            trabalhadorTextBox.Clear()
            CarregarListas()
            trabalhadorTextBox.Focus()
        End If
    End Sub

    Private Sub removerTrabalhadorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerTrabalhadorButton.Click
        Dim linha As TreinamentosTrabalhadores = trabalhadorGridView.GetFocusedRow
        If linha Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not (New TreinamentosTrabalhadoresBusiness).DeleteUpdate(linha) Then MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        CarregarListas()
    End Sub

    Private Sub profissionalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles profissionalTextBox.TextChanged
        ' Runs on every keystroke. Appending "" turns a missing name into an empty string, which
        ' the include check treats as not found.
        profissionalDescricaoTextBox.Text = If(profissionalTextBox.Text = "", "", (New ResponsavelTreinamentoBusiness).GetNome(profissionalTextBox.Text) & "")
    End Sub

    Private Sub trabalhadorTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trabalhadorTextBox.TextChanged
        ' Looks up the worker's name in the employee records on every change of the code.
        trabalhadorDescricaoTextBox.Text = If(trabalhadorTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(trabalhadorTextBox.Text) & "")
    End Sub

    Private Sub codigoTreinamentoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTreinamentoTextBox.TextChanged
        ' Código da tabela 29 do eSocial (treinamentos, capacitações e exercícios simulados).
        descricaoTreinamentoTextBox.Text = If(codigoTreinamentoTextBox.Text = "", "", (New Tabela29Business).GetNome(codigoTreinamentoTextBox.Text) & "")
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTreinamentoTextBox.KeyPress, profissionalTextBox.KeyPress, trabalhadorTextBox.KeyPress
        ' A zero result from SoNumeros cancels the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub duracaoHorasTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles duracaoHorasTextBox.KeyPress
        ' SoDecimal also receives the text box, so its decision can depend on what has already
        ' been typed.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub dataInicioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicioTextBox.KeyPress
        ' A rejected key is cancelled but still reaches the slash check, which skips it because
        ' keyAscii is 0.
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(dataInicioTextBox.Text) = 2) Or (Len(dataInicioTextBox.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            dataInicioTextBox.Text = dataInicioTextBox.Text & "/"
            ' Moves the caret to the end so the pending digit lands after the slash.
            dataInicioTextBox.SelectionStart = Len(dataInicioTextBox.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown, codigoTreinamentoTextBox.KeyDown, dataInicioTextBox.KeyDown, duracaoHorasTextBox.KeyDown, modalidadeComboBox.KeyDown, tipoComboBox.KeyDown, profissionalTextBox.KeyDown, trabalhadorTextBox.KeyDown
        ' Enter moves to the next control in tab order and wraps from the last control back to the
        ' first.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        ' Observação tem várias linhas: Ctrl+Enter vai para o Salvar.
        If e.KeyCode = Keys.Enter And e.Control Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub TreinamentosForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Returns True if any TreinamentosForm is open, including this instance, so a caller can check
    ''' before opening another copy.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TreinamentosForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
