Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits exam records keyed by a numeric code. Navigation and search load a record into the fields;
''' Salvar inserts or updates from those fields, and the code box is locked while altering so the
''' update finds the same record.
''' </summary>
Public Class CadastroExameForm

#Region "Atributos"
    ''' <summary>
    ''' Read by Trava, Salvar and Cancelar; set only by Novo and Alterar.
    ''' </summary>
    Dim operacao As OperacaoNet
    Dim exameAtual As CadastroExame

#End Region

#Region "Métodos"

    Private Sub CadastroExameForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Shows the record GetLast returns; Nothing leaves the fields blank.
        Carregar((New CadastroExameBusiness).GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing leaves the screen as it was, so stepping past either end keeps the current record.
    ''' </summary>
    Private Sub Carregar(ByVal registro As CadastroExame)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            nomeTextBox.Text = registro.Nome
            ' Tipo é gravado pela posição na lista.
            tipoComboBox.SelectedIndex = If(registro.Tipo < tipoComboBox.Items.Count, registro.Tipo, -1)
            motivoTextBox.Text = registro.Motivo
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' O código identifica o registro: só é digitado na inclusão.
        If estado = Botoes.Editar And (operacao = OperacaoNet.Alteracao) Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As CadastroExame
        Dim registro As New CadastroExame
        ' A blank code becomes Val("") = 0; Salvar refuses a blank code first.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        ' Stored as the raw index, matching how Carregar reads it back.
        registro.Tipo = tipoComboBox.SelectedIndex
        registro.Motivo = motivoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' Proposes GeraCodigo's result plus one: 41 gives 42, and a Nothing result gives 0 + 1 =
        ' 1. Trava ran first with operacao Novo, so the box is editable.
        codigoTextBox.Text = If((New CadastroExameBusiness).GeraCodigo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' A blank code means no record is on screen.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks stop at the first failure and focus that field.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
        ElseIf nomeTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
        ElseIf tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        ElseIf operacao = OperacaoNet.Novo AndAlso (New CadastroExameBusiness).VerificaCodigo(Val(codigoTextBox.Text)) > 0 Then
            MsgBox("Código Já existente!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
        Else
            Dim registro As CadastroExame = AlimentaObjeto()
            Dim resultado As Boolean
            ' The same operacao that set the code box lock decides Insert or Update.
            If operacao = OperacaoNet.Novo Then
                resultado = (New CadastroExameBusiness).Insert(registro)
            Else
                resultado = (New CadastroExameBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' The fields keep the typed values; nothing is reloaded after saving.
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The record to delete is rebuilt from the fields, so the code box identifies it.
            If Not (New CadastroExameBusiness).Delete(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' After a delete the form moves to the record GetLast returns.
                Carregar((New CadastroExameBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As CadastroExame
        ' An unsaved new record has nothing to reload, so GetLast is shown; an alteration reloads
        ' the stored record by the read-only code, dropping edits.
        If operacao = OperacaoNet.Novo Then
            registro = (New CadastroExameBusiness).GetLast
        Else
            registro = (New CadastroExameBusiness).GetCadastroExame(Val(codigoTextBox.Text))
        End If
        ' Limpar runs even when registro is Nothing, so the fields end up blank in that case.
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaCadastroExameForm
        pesquisaForm.ShowDialog()
        ' Nada escolhido deixa o código vazio e o registro da tela fica.
        Dim codigo As String = pesquisaForm.codigo & ""
        pesquisaForm.Dispose()
        If codigo <> "" Then
            ' exameAtual keeps the record found by the search.
            exameAtual = (New CadastroExameBusiness).GetCadastroExame(Val(codigo))
            Carregar(exameAtual)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New CadastroExameBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Steps relative to the code on screen; blank does nothing.
        If codigoTextBox.Text <> "" Then Carregar((New CadastroExameBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New CadastroExameBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New CadastroExameBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Exame.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' Prints every exam from List, not only the one on screen.
        report.RegData("Exame", (New CadastroExameBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' Only keys Utils.SoNumeros accepts reach the code box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, nomeTextBox.KeyDown, tipoComboBox.KeyDown
        ' Enter acts like Tab through code, name and tipo.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub motivoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles motivoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in Motivo focuses Salvar without saving.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub CadastroExameForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load runs before the form is visible, so focus is set again.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any instance is open, this one included.
        If Application.OpenForms.OfType(Of CadastroExameForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
