Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits laboratories identified by an ID that the insert assigns and by a CNPJ that Salvar keeps
''' unique. The CNPJ is the lookup key for the search and for reloading after an insert, and the
''' table is created on load if absent.
''' </summary>
Public Class CadastroLaboratorioForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo or Alterar; Salvar and Cancelar branch on it.
    ''' </summary>
    Dim operacao As OperacaoNet
    Dim laboratorioAtual As CadastroLaboratorio

#End Region

#Region "Métodos"

    Private Sub CadastroLaboratorioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers in the working area, as (area width - form width) / 2 horizontally.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        Dim negocio As New CadastroLaboratorioBusiness
        ' Must run before GetLast below, which reads this table.
        If Not negocio.VerificaTabelaLaboratorios() Then
            negocio.CreateTableLaboratorios()
        End If

        ' Nothing leaves the fields blank.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As CadastroLaboratorio)
        If registro IsNot Nothing Then
            ' The ID goes into the code box; Alterar, Excluir and navigation need it filled.
            codigoTextBox.Text = registro.ID
            cnpjTextBox.Text = registro.CNPJ
            razaoSocialTextBox.Text = registro.RazaoSocial
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As CadastroLaboratorio
        Dim registro As New CadastroLaboratorio
        ' Blank before an insert, so a new record goes with Val("") = 0.
        registro.ID = Val(codigoTextBox.Text)
        registro.CNPJ = cnpjTextBox.Text
        registro.RazaoSocial = razaoSocialTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Limpar also blanks the ID, which stays blank until Salvar reloads the new record.
        Limpar()
        cnpjTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' A blank ID means no stored record is on screen.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            razaoSocialTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Na alteração só se confere o CNPJ quando ele mudou.
        Dim cnpjGravado As CadastroLaboratorio = Nothing
        ' The stored record is fetched by the ID text before any check, on every alteration save.
        If operacao = OperacaoNet.Alteracao Then cnpjGravado = (New CadastroLaboratorioBusiness).GetLaboratorioCNPJ(codigoTextBox.Text)

        ' Checks stop at the first failure and focus that field; Utils.ValidaCNPJ runs only once
        ' the CNPJ is non-blank.
        If cnpjTextBox.Text = "" Then
            MsgBox("Campo CNPJ obrigatorio em branco!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
        ElseIf Not Utils.ValidaCNPJ(cnpjTextBox.Text) Then
            MsgBox("Campo CNPJ inválido!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
        ElseIf razaoSocialTextBox.Text = "" Then
            MsgBox("Campo Razão Social obrigatorio em branco!", MsgBoxStyle.Information)
            razaoSocialTextBox.Focus()
        ElseIf (cnpjGravado Is Nothing OrElse cnpjGravado.CNPJ <> cnpjTextBox.Text) AndAlso (New CadastroLaboratorioBusiness).VerificaCNPJ(cnpjTextBox.Text) > 0 Then
            MsgBox("CNPJ Já existente!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
        Else
            Dim registro As CadastroLaboratorio = AlimentaObjeto()
            Dim resultado As Boolean
            ' operacao decides Insert or Update; Update takes the ID from the code box.
            If operacao = OperacaoNet.Novo Then
                resultado = (New CadastroLaboratorioBusiness).Insert(registro)
            Else
                resultado = (New CadastroLaboratorioBusiness).Update(registro)
            End If
            If Not resultado Then
                ' On failure the form stays in edit mode with the typed values.
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                If operacao = OperacaoNet.Novo Then Carregar((New CadastroLaboratorioBusiness).GetLaboratorio(cnpjTextBox.Text))
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' DeleteUpdate receives the record rebuilt from the fields, ID included.
            If Not (New CadastroLaboratorioBusiness).DeleteUpdate(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' Afterwards the record GetLast returns is shown.
                Carregar((New CadastroLaboratorioBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As CadastroLaboratorio = Nothing
        ' An unsaved new record has nothing to reload, so GetLast is shown.
        If operacao = OperacaoNet.Novo Then
            registro = (New CadastroLaboratorioBusiness).GetLast
        Else
            ' O CNPJ na tela pode ter sido mudado: o gravado vem pelo ID.
            Dim gravado As CadastroLaboratorio = (New CadastroLaboratorioBusiness).GetLaboratorioCNPJ(codigoTextBox.Text)
            ' If the ID is not found, registro stays Nothing and the fields stay blank after
            ' Limpar.
            If gravado IsNot Nothing Then registro = (New CadastroLaboratorioBusiness).GetLaboratorio(gravado.CNPJ)
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaCadastroLaboratorioForm
        pesquisaForm.ShowDialog()
        ' A pesquisa devolve o CNPJ do laboratório (como no exame toxicológico).
        Dim codigo As String = pesquisaForm.Codigo & ""
        pesquisaForm.Dispose()
        ' A blank result means nothing was picked; the screen keeps its record.
        If codigo <> "" Then
            ' laboratorioAtual holds the record found by CNPJ.
            laboratorioAtual = (New CadastroLaboratorioBusiness).GetLaboratorio(codigo)
            Carregar(laboratorioAtual)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New CadastroLaboratorioBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' The ID text goes as a string, relative to the record on screen; a blank ID does nothing.
        If codigoTextBox.Text <> "" Then Carregar((New CadastroLaboratorioBusiness).GetPrevious(codigoTextBox.Text))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New CadastroLaboratorioBusiness).GetNext(codigoTextBox.Text))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New CadastroLaboratorioBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Laboratorio.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' Prints every laboratory from List, not only the one on screen.
        report.RegData("Laboratorio", (New CadastroLaboratorioBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub cnpjTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjTextBox.KeyPress
        ' Only keys Utils.SoNumeros accepts can be typed into the CNPJ box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub cnpjTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cnpjTextBox.KeyDown
        ' Enter jumps from CNPJ to Razão Social.
        If e.KeyCode = Keys.Enter Then razaoSocialTextBox.Focus()
    End Sub

    Private Sub razaoSocialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles razaoSocialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in Razão Social focuses Salvar without saving.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub CadastroLaboratorioForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load runs before the form is visible, so focus is set again.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any instance is open, this one included.
        If Application.OpenForms.OfType(Of CadastroLaboratorioForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
