Imports Business
Imports EnumHelper
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Edits the occupational exams one worker at a time. The grid lists every exam of the worker in
''' chapaTextBox, and the fields show one of them, whose Id is kept in ID. The navigation buttons
''' move between workers, not between exams.
''' </summary>
Public Class PCMSOExamesOcupacionaisForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo and Alterar, but Salvar chooses Insert or Update through VerificaID, not through
    ''' this field.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The exams of the worker on screen, bound to the grid and replaced each time a worker is
    ''' loaded.
    ''' </summary>
    Dim examesList As New List(Of PCMSOExamesOcupacionais)
    ' ID do exame na tela; 0 quando nenhum (o VerificaID manda então para o Insert).
    Dim ID As Integer

#End Region

#Region "Métodos"

    Private Sub PCMSOExamesOcupacionaisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New PCMSOExamesOcupacionaisBusiness
        ' The table is created only when VerificaPCMSOExamesOcupacionais returns False.
        If Not negocio.VerificaPCMSOExamesOcupacionais() Then negocio.CreateTablePCMSOExamesOcupacionais()

        ' The form opens on the worker of the last record. If GetLast returns Nothing, nothing is
        ' loaded.
        CarregarTrabalhador(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ' Mostra o trabalhador do registro, a lista dos seus exames e o último deles.
    Private Sub CarregarTrabalhador(ByVal registro As PCMSOExamesOcupacionais)
        ' A Nothing from the business call leaves the screen as it was, including the worker and
        ' the exam shown.
        If registro IsNot Nothing Then
            ' Limpar resets ID to 0 before anything is loaded. If GetExamesOcupacionais then
            ' returns Nothing, the worker is shown with no exam selected.
            Limpar()
            chapaTextBox.Text = registro.Codigo
            ' The list is fetched by the code of the record passed in, so a record holding only
            ' Codigo is enough, as the deletion reload relies on.
            examesList = (New PCMSOExamesOcupacionaisBusiness).List(registro.Codigo)
            examesGridControl.DataSource = examesList
            examesGridView.RefreshData()
            Carregar((New PCMSOExamesOcupacionaisBusiness).GetExamesOcupacionais(registro.Codigo))
        End If
    End Sub

    Private Sub Carregar(ByVal registro As PCMSOExamesOcupacionais)
        If registro IsNot Nothing Then
            ' ID is what Alterar, Excluir, Complementares and the duplicate check in Salvar act
            ' on.
            ID = registro.Id
            chapaTextBox.Text = registro.Codigo
            profissionalTextBox.Text = registro.IDProfissionalSaude
            ' Tipo de exame é gravado pelo número que abre o item ("9 - ..." grava 9).
            tipoExameComboBox.SelectedIndex = -1
            ' The loop does not stop at a match, so a later item with the same leading number
            ' wins. If nothing matches, the combo stays at -1 and Salvar will ask for the type.
            For i = 0 To tipoExameComboBox.Items.Count - 1
                If Split(tipoExameComboBox.Items(i), " - ")(0) = Trim(registro.TipoExame) Then tipoExameComboBox.SelectedIndex = i
            Next
            dataExameTextBox.Text = registro.DataExame.ToString("dd/MM/yyyy")
            ' A Resultado of 1 or 2 maps to index 0 or 1. Any other value, including text that Val
            ' reads as 0, leaves no selection. AlimentaObjeto reverses this with +1.
            resultadoComboBox.SelectedIndex = If(Val(registro.Resultado) >= 1 And Val(registro.Resultado) <= 2, Val(registro.Resultado) - 1, -1)
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava also toggles principalFrame. The grid is enabled only in Inicio.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        examesGridControl.Enabled = (estado = Botoes.Inicio)
    End Sub

    Private Sub Limpar()
        ' Dropping ID to 0 makes the next save go through Insert.
        Utils.Limpar(principalPanel, Nothing)
        ID = 0
    End Sub

    Private Function AlimentaObjeto() As PCMSOExamesOcupacionais
        Dim registro As New PCMSOExamesOcupacionais
        registro.Id = ID
        ' Val turns an empty or non-numeric box into 0.
        registro.Codigo = Val(chapaTextBox.Text)
        registro.IDProfissionalSaude = Val(profissionalTextBox.Text)
        ' This is the reverse of the search in Carregar, so a value saved here selects the same
        ' combo item when it is loaded back.
        registro.TipoExame = Split(tipoExameComboBox.Text, " - ")(0)
        registro.DataExame = CDate(dataExameTextBox.Text)
        ' Salvar has already refused index -1, so Resultado here is 1 or 2.
        registro.Resultado = resultadoComboBox.SelectedIndex + 1
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Um novo exame é do trabalhador que está na tela, que pode ser trocado.
        Dim chapa As String = chapaTextBox.Text
        Limpar()
        chapaTextBox.Text = chapa
        chapaTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' ID is 0 when nothing is loaded or after Novo has cleared the form.
        If ID = 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            profissionalTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The name boxes are filled by the TextChanged lookups, so an unknown worker or
        ' professional code fails here as a blank field.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Trabalhador obrigatorio em branco!", MsgBoxStyle.Information)
            chapaTextBox.Focus()
        ElseIf profissionalDescricaoTextBox.Text = "" Then
            MsgBox("Campo Médico Responsável obrigatorio em branco!", MsgBoxStyle.Information)
            profissionalTextBox.Focus()
        ElseIf tipoExameComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo de Exame obrigatorio em branco!", MsgBoxStyle.Information)
            tipoExameComboBox.Focus()
        ElseIf Not IsDate(dataExameTextBox.Text) Then
            MsgBox("Campo Data do Exame obrigatorio em branco!", MsgBoxStyle.Information)
            dataExameTextBox.Focus()
        ElseIf resultadoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Resultado obrigatorio em branco!", MsgBoxStyle.Information)
            resultadoComboBox.Focus()
        ElseIf (From x In (New PCMSOExamesOcupacionaisBusiness).List(Val(chapaTextBox.Text)) Where x.Id <> ID And Trim(x.TipoExame) = Split(tipoExameComboBox.Text, " - ")(0) And x.DataExame = CDate(dataExameTextBox.Text)).Any Then
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            dataExameTextBox.Focus()
        Else
            Dim registro As PCMSOExamesOcupacionais = AlimentaObjeto()
            Dim negocio As New PCMSOExamesOcupacionaisBusiness
            Dim resultado As Boolean
            ' Zero no VerificaID (ID 0 depois do Novo) inclui; senão altera.
            If negocio.VerificaID(registro.Id) = 0 Then
                resultado = negocio.Insert(registro)
                ' O exame incluído é o de maior ID: os exames complementares se ligam a ele.
                If resultado Then registro.Id = If(negocio.GeraCodigo, 0)
            Else
                resultado = negocio.Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Else
                ' The worker is reloaded and then the saved record is laid over the fields. The
                ' screen shows the exam just saved, with its Id, rather than the one
                ' GetExamesOcupacionais would choose.
                CarregarTrabalhador(registro)
                Carregar(registro)
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If ID = 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' DeleteUpdate receives only the Id.
            If Not (New PCMSOExamesOcupacionaisBusiness).DeleteUpdate(New PCMSOExamesOcupacionais With {.Id = ID}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' The same worker is reloaded from the code alone, so the grid and fields show the
                ' exams that remain. With none left, ID stays 0 from Limpar.
                CarregarTrabalhador(New PCMSOExamesOcupacionais With {.Codigo = Val(chapaTextBox.Text)})
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Cancel goes back to the worker in the box. When that lookup returns Nothing, it falls
        ' back to the last record.
        Dim registro As PCMSOExamesOcupacionais = (New PCMSOExamesOcupacionaisBusiness).GetExamesOcupacionais(Val(chapaTextBox.Text))
        CarregarTrabalhador(If(registro, (New PCMSOExamesOcupacionaisBusiness).GetLast))
        Trava(Botoes.Inicio)
    End Sub

    Private Sub examesGridView_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles examesGridView.RowCellClick
        ' Durante a edição o grid não troca o registro.
        If salvarButton.Enabled Then Exit Sub
        ' The clicked row is the focused row when RowCellClick fires, so its exam is loaded.
        Carregar(examesGridView.GetFocusedRow)
    End Sub

    Private Sub complementaresButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles complementaresButton.Click
        If ID = 0 Then
            MsgBox("Registro não encontrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Os exames complementares pertencem ao exame ocupacional da tela.
        Dim complementaresForm As New PCMSOExamesComplementaresForm
        ' Val turns an empty box into worker 0. ID has already been checked to be non-zero.
        complementaresForm.IDTrabalhador = Val(chapaTextBox.Text)
        complementaresForm.IdOcupacionais = ID
        complementaresForm.ShowDialog()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        CarregarTrabalhador((New PCMSOExamesOcupacionaisBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous and next are taken relative to the code in the box. An empty box does nothing.
        If chapaTextBox.Text <> "" Then CarregarTrabalhador((New PCMSOExamesOcupacionaisBusiness).GetPrevious(Val(chapaTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If chapaTextBox.Text <> "" Then CarregarTrabalhador((New PCMSOExamesOcupacionaisBusiness).GetNext(Val(chapaTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        CarregarTrabalhador((New PCMSOExamesOcupacionaisBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_PCMSOExamesOcupacionais.mrt")
        ' The report's own connections are removed, so it reads only the data registered below.
        ' Compile must come before Show.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' ListExamesocupacionais takes no worker code, so the report's data do not depend on the
        ' worker shown.
        report.RegData("PCMSOExamesOcupacionais", (New PCMSOExamesOcupacionaisBusiness).ListExamesocupacionais)
        report.Compile()
        report.Show()
    End Sub

    Private Sub chapaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chapaTextBox.TextChanged
        ' Concatenating with "" turns a Nothing name into an empty string. An unknown code
        ' therefore leaves the name blank, which Salvar treats as missing.
        nomeTextBox.Text = If(chapaTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(chapaTextBox.Text) & "")
    End Sub

    Private Sub profissionalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles profissionalTextBox.TextChanged
        ' Same lookup as the worker's. A blank description blocks the save with the Médico
        ' Responsável message.
        profissionalDescricaoTextBox.Text = If(profissionalTextBox.Text = "", "", (New ProfissionalSaudeBusiness).GetNome(profissionalTextBox.Text) & "")
    End Sub

    Private Sub chapaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chapaTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso chapaTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaFuncionarioForm
            pesquisaForm.Ano = [Shared].Ano
            pesquisaForm.Mes = [Shared].Mes
            pesquisaForm.ShowDialog()
            ' A search closed without a choice gives an empty box, and the TextChanged handler
            ' then clears the name.
            chapaTextBox.Text = pesquisaForm.codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter always moves on to the professional, whether or not the search opened.
        If e.KeyCode = Keys.Enter Then profissionalTextBox.Focus()
    End Sub

    Private Sub profissionalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles profissionalTextBox.KeyDown
        If e.KeyCode = Keys.Enter AndAlso profissionalTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaProfissionalSaudeForm
            pesquisaForm.ShowDialog()
            profissionalTextBox.Text = pesquisaForm.codigo & ""
            pesquisaForm.Dispose()
        End If
        If e.KeyCode = Keys.Enter Then tipoExameComboBox.Focus()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chapaTextBox.KeyPress, profissionalTextBox.KeyPress
        ' Keys that SoNumeros turns into 0 are swallowed, so the code boxes take only what it lets
        ' through.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub dataExameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataExameTextBox.KeyPress
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(dataExameTextBox.Text) = 2) Or (Len(dataExameTextBox.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            dataExameTextBox.Text = dataExameTextBox.Text & "/"
            dataExameTextBox.SelectionStart = Len(dataExameTextBox.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoExameComboBox.KeyDown, dataExameTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub resultadoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles resultadoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the last field moves the focus to Save.
            salvarButton.Select()
        End If
    End Sub

    Private Sub PCMSOExamesOcupacionaisForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus set during Load can be lost before the form is visible, so Shown sets it again on
        ' the toolbar's New button.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when any instance of this form is open, including the one it is called on.
        If Application.OpenForms.OfType(Of PCMSOExamesOcupacionaisForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
