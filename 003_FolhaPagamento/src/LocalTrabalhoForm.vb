Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class LocalTrabalhoForm

#Region "Atributos"
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub LocalTrabalhoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, for example a 400-pixel-wide form
        ' on a 1280-pixel area starts at x = 440.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Pega o ultimo
        Carregar((New LocalTrabalhoBusiness).GetLast)

        ' The form opens in the browsing state; since estado is not Editar, Trava also leaves the
        ' code box editable and white.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As LocalTrabalho)
        ' Carregar is the single path that puts a record on screen: it is used on load, after a
        ' delete, on cancel, by the search dialog and by the four navigation buttons.
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            descricaoTextBox.Text = registro.Descricao
            enderecoTextBox.Text = registro.Endereco
            numeroTextBox.Text = registro.Numero
            codigoINEPTextBox.Text = registro.CodigoINEP
            bairroTextBox.Text = registro.Bairro
            distritoTextBox.Text = registro.Distrito
            ' The segment is stored as its number, 1 to 9, the position in the list plus one.
            If registro.SegmentoAtuacao.HasValue AndAlso registro.SegmentoAtuacao >= 1 AndAlso registro.SegmentoAtuacao <= segmentoComboBox.Items.Count Then
                segmentoComboBox.SelectedIndex = registro.SegmentoAtuacao - 1
            Else
                ' A missing or out-of-range segment shows no selection instead of throwing; for
                ' example a stored 12 with nine items gives -1.
                segmentoComboBox.SelectedIndex = -1
            End If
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
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        ' Limpar delegates to Utils.Limpar over principalPanel.
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As LocalTrabalho
        Dim registro As New LocalTrabalho
        ' Val reads only the leading digits, so empty text gives 0; the KeyPress handler below
        ' discards keys for which Utils.SoNumeros returns 0.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Descricao = descricaoTextBox.Text
        registro.Endereco = enderecoTextBox.Text
        registro.Numero = numeroTextBox.Text
        registro.CodigoINEP = codigoINEPTextBox.Text
        registro.Bairro = bairroTextBox.Text
        registro.Distrito = distritoTextBox.Text
        ' With no selection, SegmentoAtuacao is left unset on the new object. Index 0 is stored as
        ' 1 and index 8 as 9, which is the reverse of the mapping in Carregar.
        If segmentoComboBox.SelectedIndex >= 0 Then registro.SegmentoAtuacao = segmentoComboBox.SelectedIndex + 1
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code in use, Nothing for an empty table.
        Dim ultimo As Integer? = (New LocalTrabalhoBusiness).GeraCodigo
        ' If() takes 0 when the nullable is Nothing, so the highest code 41 gives 42 and an empty
        ' table gives 1.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Empty text means no record is loaded, for example after Carregar cleared the fields on
        ' an empty table.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The checks run in order: code, then name, then duplicate code, then INEP. The first one
        ' that fails focuses its field and stops the save.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If

        Dim registro As LocalTrabalho = AlimentaObjeto()
        ' The duplicate-code check runs only for Novo. During Alteracao the code box is read-only,
        ' so Update targets the record that was loaded.
        If operacao = OperacaoNet.Novo AndAlso (New LocalTrabalhoBusiness).Verifica(registro.Codigo) > 0 Then
            MsgBox("Código já existente!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' An INEP code belongs to one place only; on alteration the record's own stored code is allowed.
        If codigoINEPTextBox.Text <> "" Then
            Dim gravado As LocalTrabalho = Nothing
            ' For example, when record 5 is altered and its stored INEP is 123, typing 123 again
            ' skips the query, while typing 456 runs VerificaCodigoINEP(456).
            If operacao = OperacaoNet.Alteracao Then gravado = (New LocalTrabalhoBusiness).Get(codigoTextBox.Text)
            If (gravado Is Nothing OrElse gravado.CodigoINEP <> codigoINEPTextBox.Text) AndAlso (New LocalTrabalhoBusiness).VerificaCodigoINEP(CInt(codigoINEPTextBox.Text)) > 0 Then
                MsgBox("Código INEP já cadastrado para outro local de trabalho!", MsgBoxStyle.Information)
                codigoINEPTextBox.Focus()
                Exit Sub
            End If
        End If

        Dim resultado As Boolean
        ' operacao chooses between Insert and Update; AlimentaObjeto built the same object for
        ' both.
        If operacao = OperacaoNet.Novo Then
            resultado = (New LocalTrabalhoBusiness).Insert(registro)
        Else
            resultado = (New LocalTrabalhoBusiness).Update(registro)
        End If

        ' After a failure Trava is not called, so the form stays in editing with the typed values,
        ' and the user can correct them and save again.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only No cancels; a Yes answer goes on to the delete.
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If Not (New LocalTrabalhoBusiness).Delete(CInt(codigoTextBox.Text)) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the last record is shown, and Carregar clears the fields when GetLast
            ' gives Nothing.
            Carregar((New LocalTrabalhoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New LocalTrabalhoBusiness).GetLast)
        Else
            Carregar((New LocalTrabalhoBusiness).GetLocalTrabalho(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaLocalTrabalhoForm
        ' ShowDialog blocks until the search form closes, so codigo is read after the user's
        ' choice and before Dispose.
        pesquisa.ShowDialog()
        ' Only codigo decides whether a record is loaded; the dialog result is not checked.
        If pesquisa.codigo IsNot Nothing AndAlso pesquisa.codigo.ToString <> "" Then
            Carregar((New LocalTrabalhoBusiness).Get(pesquisa.codigo))
        End If
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New LocalTrabalhoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' Both navigation handlers need a loaded code to move from. A Nothing result keeps the
        ' current record on screen instead of clearing the fields.
        Dim registro As LocalTrabalho = (New LocalTrabalhoBusiness).GetPrevious(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As LocalTrabalho = (New LocalTrabalhoBusiness).GetNext(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New LocalTrabalhoBusiness).GetLast)
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, codigoINEPTextBox.KeyPress
        ' This handler serves both the code box and the INEP box; a handled key is never inserted
        ' into the text.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, descricaoTextBox.KeyDown, enderecoTextBox.KeyDown, numeroTextBox.KeyDown, codigoINEPTextBox.KeyDown, bairroTextBox.KeyDown, distritoTextBox.KeyDown
        ' Enter moves on in tab order.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub segmentoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles segmentoComboBox.KeyDown
        Select Case e.KeyCode
            ' Delete clears the segment, which AlimentaObjeto then leaves unset. Enter goes
            ' straight to the save button, because the combo box is the last field.
            Case Keys.Delete : segmentoComboBox.SelectedIndex = -1
            Case Keys.Enter
                botoesToolStrip.Focus()
                salvarButton.Select()
        End Select
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim lista As List(Of LocalTrabalho) = (New LocalTrabalhoBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        ' The template is loaded from a fixed path. Clearing its databases makes it read the two
        ' business objects registered below, under the names Firma and LocalTrabalho, along with
        ' the usuario variable.
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_LocalTrabalho.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("LocalTrabalho", lista)
        ' Compile must follow the data registration; Show then opens the preview with every record
        ' returned by List.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub LocalTrabalhoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus set in Load runs before the form is visible. Repeating it here leaves novoButton
        ' selected once the form is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of LocalTrabalhoForm).Any
    End Function
#End Region
End Class
