Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class CondAmbTrabForm

#Region "Atributos"
    ''' <summary>
    ''' Set by novoButton or alterarButton; salvarButton reads it to choose insert or update, and
    ''' cancelarButton to choose which record to reload.
    ''' </summary>
    Dim operacao As OperacaoNet
    ' Ambiente gravado no registro da tela (a troca dele é conferida contra repetição).
    Dim ambienteAtual As Integer

#End Region

#Region "Métodos"

    Private Sub CondAmbTrabForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New CondAmbTrabBusiness
        If Not negocio.VerificaTabelaAmbienteTrabalhoCondicoes() Then negocio.CreateTableAmbienteTrabalhoCondicoes()

        ' Shows the last record; if GetLast gives Nothing, Carregar changes nothing and the boxes
        ' stay empty.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As CondAmbTrab)
        ' A Nothing record leaves the boxes and ambienteAtual as they were, so callers that need a
        ' blank form call Limpar first, as cancel and delete do.
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            ' Setting the code fires ambienteTextBox_TextChanged, which fills the description.
            ambienteTextBox.Text = registro.IDAmbienteTrabalho
            ' Keeps the stored environment so salvarButton can tell whether it was changed.
            ambienteAtual = registro.IDAmbienteTrabalho
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        ' Zero means no stored environment, so on a new record any typed code differs from it and
        ' the duplicate check runs.
        ambienteAtual = 0
    End Sub

    Private Function AlimentaObjeto() As CondAmbTrab
        Dim registro As New CondAmbTrab
        registro.ID = Val(codigoTextBox.Text)
        ' Val reads the leading digits and gives 0 for an empty box.
        registro.IDAmbienteTrabalho = Val(ambienteTextBox.Text)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New CondAmbTrabBusiness).GeraCodigo, 0) + 1
        ambienteTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            ambienteTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' An empty description means the typed code matched no environment, so this one test
        ' covers both a blank field and an unknown code.
        If ambienteDescricaoTextBox.Text = "" Then
            MsgBox("Campo Ambiente de Trabalho obrigatorio em branco!", MsgBoxStyle.Information)
            ambienteTextBox.Focus()
        ElseIf Val(ambienteTextBox.Text) <> ambienteAtual AndAlso (New CondAmbTrabBusiness).VerificaRegistro(ambienteTextBox.Text) > 0 Then
            ' Um ambiente tem um só registro de condições.
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            ambienteTextBox.Focus()
        Else
            Dim registro As CondAmbTrab = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New CondAmbTrabBusiness).Insert(registro)
            Else
                resultado = (New CondAmbTrabBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                Carregar(If(operacao = OperacaoNet.Novo, (New CondAmbTrabBusiness).GetLast, registro))
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The record passed is built from the boxes, so it carries the shown ID and
            ' environment.
            If Not (New CondAmbTrabBusiness).DeleteUpdate(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' Limpar comes first because Carregar leaves the boxes untouched when GetLast
                ' gives Nothing.
                Limpar()
                Carregar((New CondAmbTrabBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As CondAmbTrab
        ' A new record is dropped by showing the last one, and an alteration rereads the stored
        ' record; the Limpar below blanks the form if that lookup gives Nothing.
        If operacao = OperacaoNet.Novo Then
            registro = (New CondAmbTrabBusiness).GetLast
        Else
            registro = (New CondAmbTrabBusiness).GetCondicoes(Val(codigoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New CondAmbTrabBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' When the lookup gives Nothing, Carregar keeps the current record on screen.
        If codigoTextBox.Text <> "" Then Carregar((New CondAmbTrabBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New CondAmbTrabBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New CondAmbTrabBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CondAmbTrab.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' Prints the whole list with the firm's data, not just the shown record.
        report.RegData("CondAmbTrab", (New CondAmbTrabBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub ambienteTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ambienteTextBox.TextChanged
        ' O ambiente é achado pelo seu Código (a lista junta por T.Codigo).
        Dim ambiente As AmbienteTrabalho = If(Val(ambienteTextBox.Text) = 0, Nothing, (New AmbienteTrabalhoBusiness).GetAmbiente(Val(ambienteTextBox.Text)))
        ' & "" turns a null description into an empty string.
        ambienteDescricaoTextBox.Text = If(ambiente Is Nothing, "", ambiente.Descricao & "")
    End Sub

    Private Sub ambienteTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ambienteTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso ambienteTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaAmbienteTrabalhoForm
            pesquisaForm.ShowDialog()
            ' Whatever the search leaves in Codigo replaces the box text, and Nothing becomes an
            ' empty string.
            ambienteTextBox.Text = pesquisaForm.Codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter moves straight to the Salvar button, with or without a search.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ambienteTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ambienteTextBox.KeyPress
        ' Characters for which Utils.SoNumeros returns 0 never reach the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub CondAmbTrabForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus that Load set, now that the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True whenever any instance of this form is open, this one included.
        If Application.OpenForms.OfType(Of CondAmbTrabForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
