Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Maintenance screen for health professionals. It loads a ProfissionalSaude into the fields,
''' validates and saves it through ProfissionalSaudeBusiness, deletes it, and steps through the
''' records.
''' </summary>
Public Class ProfissionalSaudeForm

#Region "Atributos"
    ''' <summary>
    ''' Chosen by the New and Edit buttons. Save reads it to pick Insert or Update, and Cancel reads
    ''' it to pick which record to reload.
    ''' </summary>
    Dim operacao As OperacaoNet
    Dim profissionalAtual As ProfissionalSaude

#End Region

#Region "Métodos"

    Private Sub ProfissionalSaudeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA; CPF vem depois, pelo AlteraTable.
        Dim negocio As New ProfissionalSaudeBusiness
        ' The create and alter steps run only when the table is missing; an existing table is left
        ' as it is.
        If Not negocio.VerificaTabelaProfissional() Then
            negocio.CreateTableProfissional()
            negocio.AlteraTableProfissional()
        End If

        ' Carregar skips Nothing, so with an empty table the fields keep their design-time
        ' contents.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' A Nothing record changes nothing on screen, which is why Delete and Cancel clear the fields
    ''' before calling this.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ProfissionalSaude)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            ' TIPO counts from 1 and the combo from 0. With three items, TIPO 2 selects index 1,
            ' while 0, 4 or a non-numeric value (Val gives 0) selects nothing.
            tipoComboBox.SelectedIndex = If(Val(registro.TIPO) >= 1 And Val(registro.TIPO) <= tipoComboBox.Items.Count, Val(registro.TIPO) - 1, -1)
            nomeTextBox.Text = registro.NOME
            cpfTextBox.Text = registro.CPF
            nisTextBox.Text = registro.NIS
            ' O órgão de classe é gravado pelo código que abre o item ("1 - CRM" grava 1).
            orgaoClasseComboBox.SelectedIndex = -1
            For i = 0 To orgaoClasseComboBox.Items.Count - 1
                If Split(orgaoClasseComboBox.Items(i), " - ")(0) = Trim(registro.ORGAOCLASSE) Then orgaoClasseComboBox.SelectedIndex = i
            Next
            ' IndexOf gives -1 when the stored UF is not an item, which clears the combo.
            ufComboBox.SelectedIndex = ufComboBox.Items.IndexOf(registro.UF)
            numeroInscricaoTextBox.Text = registro.NUMEROINSCRICAO
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As ProfissionalSaude
        Dim registro As New ProfissionalSaude
        ' Val turns an empty code into 0.
        registro.ID = Val(codigoTextBox.Text)
        ' Reverse of Carregar: index 1 is saved as TIPO 2, and no selection is saved as 0.
        registro.TIPO = tipoComboBox.SelectedIndex + 1
        registro.NOME = nomeTextBox.Text
        registro.CPF = cpfTextBox.Text
        registro.NIS = nisTextBox.Text
        registro.ORGAOCLASSE = Split(orgaoClasseComboBox.Text, " - ")(0)
        registro.UF = ufComboBox.Text
        registro.NUMEROINSCRICAO = numeroInscricaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New ProfissionalSaudeBusiness).GeraCodigo, 0) + 1
        tipoComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Only an empty code is refused; the record is not looked up again before editing.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            tipoComboBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The ElseIf chain reports only the first problem and focuses that field. Nothing is saved
        ' until every check passes.
        If tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        ElseIf nomeTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
        ElseIf cpfTextBox.Text = "" Then
            MsgBox("Campo CPF obrigatorio em branco!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf Not Utils.ValidaCPF(cpfTextBox.Text) Then
            MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf orgaoClasseComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Órgão de Classe obrigatorio em branco!", MsgBoxStyle.Information)
            orgaoClasseComboBox.Focus()
        ElseIf ufComboBox.SelectedIndex = -1 Then
            MsgBox("Campo UF obrigatorio em branco!", MsgBoxStyle.Information)
            ufComboBox.Focus()
        ElseIf numeroInscricaoTextBox.Text = "" Then
            MsgBox("Campo Nº Inscrição obrigatorio em branco!", MsgBoxStyle.Information)
            numeroInscricaoTextBox.Focus()
        Else
            Dim registro As ProfissionalSaude = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New ProfissionalSaudeBusiness).Insert(registro)
            Else
                resultado = (New ProfissionalSaudeBusiness).Update(registro)
            End If
            ' On failure the form stays in edit mode, so the values can be corrected and saved
            ' again.
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                If operacao = OperacaoNet.Novo Then Carregar((New ProfissionalSaudeBusiness).GetLast)
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            ' Answering No leaves the record untouched.
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Not (New ProfissionalSaudeBusiness).Delete(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' Clearing first matters because Carregar skips Nothing. When the only record was
                ' deleted, the screen ends blank instead of still showing it.
                Limpar()
                Carregar((New ProfissionalSaudeBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ProfissionalSaude
        ' A cancelled insert returns to the last record. An edit rereads its own record; Val gives
        ' 0 for an empty code.
        If operacao = OperacaoNet.Novo Then
            registro = (New ProfissionalSaudeBusiness).GetLast
        Else
            registro = (New ProfissionalSaudeBusiness).GetProfissional(Val(codigoTextBox.Text))
        End If
        ' Cleared first so a Nothing result leaves blank fields rather than the cancelled values.
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaProfissionalSaudeForm
        pesquisaForm.ShowDialog()
        ' Nada escolhido deixa o código vazio (ou zero) e o registro da tela fica.
        Dim codigo As String = pesquisaForm.codigo & ""
        pesquisaForm.Dispose()
        ' An empty code or "0" both count as no choice.
        If codigo <> "" AndAlso codigo <> "0" Then
            profissionalAtual = (New ProfissionalSaudeBusiness).GetProfissional(Val(codigo))
            Carregar(profissionalAtual)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ProfissionalSaudeBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' At the first record GetPrevious gives Nothing, and Carregar then leaves the current
        ' record on screen.
        If codigoTextBox.Text <> "" Then Carregar((New ProfissionalSaudeBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' At the last record GetNext gives Nothing, so the screen does not change.
        If codigoTextBox.Text <> "" Then Carregar((New ProfissionalSaudeBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ProfissionalSaudeBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        ' The layout comes from a fixed path. Its own databases are cleared so it reads only the
        ' registered objects, and it must define a "usuario" variable.
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ProfissionalSaude.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("ProfissionalSaude", (New ProfissionalSaudeBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpfTextBox.KeyPress, nisTextBox.KeyPress
        ' A 0 from SoNumeros rejects the key, so CPF and NIS accept digits only.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoComboBox.KeyDown, nomeTextBox.KeyDown, cpfTextBox.KeyDown, nisTextBox.KeyDown, orgaoClasseComboBox.KeyDown, ufComboBox.KeyDown
        ' Enter moves to the next tab stop, wrapping at the end. numeroInscricaoTextBox has its
        ' own handler that jumps to Save.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub numeroInscricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numeroInscricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ProfissionalSaudeForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load runs before the form is visible, so the focus is set again after it is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any ProfissionalSaudeForm is open, this instance included.
        If Application.OpenForms.OfType(Of ProfissionalSaudeForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
