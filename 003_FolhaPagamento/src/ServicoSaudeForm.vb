Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits one ServicoSaude record at a time. Navigation buttons load a record into the text boxes
''' through Carregar. Novo and Alterar set operacao and unlock the fields, and Salvar or Cancelar
''' end the edit by locking them again.
''' </summary>
Public Class ServicoSaudeForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo or Alterar. Salvar reads it to choose between insert and update, and Cancelar
    ''' reads it to choose between reloading the last record and rereading the one being edited. It
    ''' keeps its value after the edit ends.
    ''' </summary>
    Dim operacao As OperacaoNet

#End Region

#Region "Métodos"

    Private Sub ServicoSaudeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, and the Double from / is
        ' converted to Integer. For example, a 1366-wide area and an 800-wide form give X = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        Dim negocio As New ServicoSaudeBusiness
        ' The table check runs before any read, so GetLast below finds the table in place.
        If Not negocio.VerificaTabelaServicoSaude() Then
            negocio.CreateTableProfissional()
        End If

        ' On an empty table the fields keep their design-time values, since Carregar ignores
        ' Nothing.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Copies a record into the text boxes. Nothing leaves every field as it is, so a lookup that
    ''' finds nothing keeps the current record on screen.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ServicoSaude)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            nomeTextBox.Text = registro.NOME
            cnpjTextBox.Text = registro.CNPJ
            cnesTextBox.Text = registro.CNES
            formaContratoTextBox.Text = registro.FORMACONTRATO
            emailTextBox.Text = registro.EMAIL
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Builds a record from the fields for Insert, Update and Delete. Val turns a blank code box
    ''' into 0.
    ''' </summary>
    Private Function AlimentaObjeto() As ServicoSaude
        Dim registro As New ServicoSaude
        registro.ID = Val(codigoTextBox.Text)
        registro.NOME = nomeTextBox.Text
        registro.CNPJ = cnpjTextBox.Text
        registro.CNES = cnesTextBox.Text
        registro.FORMACONTRATO = formaContratoTextBox.Text
        registro.EMAIL = emailTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New ServicoSaudeBusiness).GeraCodigo, 0) + 1
        nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks run in screen order and stop at the first blank or invalid field, focusing it.
        ' E-mail is the only field that may stay empty.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
        ElseIf cnpjTextBox.Text = "" Then
            MsgBox("Campo CNPJ obrigatorio em branco!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
        ElseIf Not Utils.ValidaCNPJ(cnpjTextBox.Text) Then
            MsgBox("Campo CNPJ inválido!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
        ElseIf cnesTextBox.Text = "" Then
            MsgBox("Campo CNES obrigatorio em branco!", MsgBoxStyle.Information)
            cnesTextBox.Focus()
        ElseIf formaContratoTextBox.Text = "" Then
            MsgBox("Campo Forma de Contratação obrigatorio em branco!", MsgBoxStyle.Information)
            formaContratoTextBox.Focus()
        Else
            Dim registro As ServicoSaude = AlimentaObjeto()
            Dim resultado As Boolean
            ' The record passed to Update carries the code from the code box, which is the one
            ' loaded before Alterar.
            If operacao = OperacaoNet.Novo Then
                resultado = (New ServicoSaudeBusiness).Insert(registro)
            Else
                resultado = (New ServicoSaudeBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                If operacao = OperacaoNet.Novo Then Carregar((New ServicoSaudeBusiness).GetLast)
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Delete receives the whole record built from the fields. On success the fields are
            ' cleared first, so nothing stays on screen when no record is left.
            If Not (New ServicoSaudeBusiness).Delete(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                Carregar((New ServicoSaudeBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ServicoSaude
        ' A new record was never saved, so Cancelar goes back to the last one. Otherwise it
        ' rereads the record being edited, dropping unsaved changes.
        If operacao = OperacaoNet.Novo Then
            registro = (New ServicoSaudeBusiness).GetLast
        Else
            registro = (New ServicoSaudeBusiness).GetServicoSaude(Val(codigoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ServicoSaudeBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Without a loaded code there is nothing to step from, so the click does nothing.
        If codigoTextBox.Text <> "" Then Carregar((New ServicoSaudeBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New ServicoSaudeBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ServicoSaudeBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        ' The template is read from a fixed path. Clearing its databases leaves the registered
        ' lists, Firma and ServicoSaude, as its only data, and those names have to match the
        ' sources in the template.
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ServicoSaude.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("ServicoSaude", (New ServicoSaudeBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjTextBox.KeyPress, cnesTextBox.KeyPress
        ' SoNumeros returns 0 for a key to reject, and the empty second argument allows no extra
        ' characters. Setting Handled keeps the key out of the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomeTextBox.KeyDown, cnpjTextBox.KeyDown, cnesTextBox.KeyDown, formaContratoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub emailTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles emailTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' E-mail is the last field, so Enter moves to Salvar. The strip takes focus first so
            ' that the selected button receives the keyboard.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ServicoSaudeForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load runs before the form is visible, so the same focus is set again once it is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' The function has no declared type and returns the Boolean as Object. Any open instance
        ' counts, the calling one included.
        If Application.OpenForms.OfType(Of ServicoSaudeForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
