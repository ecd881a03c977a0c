' Runs a single-record maintenance screen for work-environment records: it browses, creates,
' edits, deletes and searches them through Business.AmbienteTrabalhoBusiness. Carregar copies a
' record into the controls and keeps its ID in Id. AlimentaObjeto rebuilds a record from the
' controls plus that Id, so saving or deleting acts on whatever Carregar last loaded. The Novo and
' Alterar buttons set operacao before calling Trava(Editar). Salvar reads operacao to choose
' between Insert and Update, and Cancelar reads it to choose between reloading the last record and
' reloading the one saved in codigoAnt.
Imports System.Windows.Forms

Public Class AmbienteTrabalhoForm

#Region " Métodos "

    ''' <summary>
    ''' Returns True when any open form in Application.OpenForms is of this type, including this
    ''' instance once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()
        Return (From ac In Application.OpenForms.OfType(Of AmbienteTrabalhoForm)()).Any
    End Function
#End Region

#Region " Load "

    Private Sub AmbienteTrabalhoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. For example, a working width of
        ' 1366 and a form width of 800 give X = (1366 - 800) / 2 = 283.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2,
                                (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()

        ' Opens on the last record. If the business layer returns Nothing, Carregar does nothing
        ' and the controls keep their designer values.
        ambiente = New Business.AmbienteTrabalhoBusiness().Getlast()
        Carregar(ambiente)

        ' Starts in browse mode, with the code box editable again and the toolbar state set by
        ' Utils.Trava.
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()


    End Sub

#End Region
#Region " Carregar "

    ''' <summary>
    ''' Does nothing for Nothing, so Id and the controls keep the previous record. A LocalAmbiente
    ''' outside 1 to 3 leaves the radio buttons as they were.
    ''' </summary>
    Public Sub Carregar(ByVal ambiente As Business.AmbienteTrabalho)
        If ambiente IsNot Nothing Then
            ' Id is the only link to the stored row. AlimentaObjeto sends it back for Update and
            ' Delete.
            Id = ambiente.ID
            Me.codigoTextBox.Text = ambiente.Codigo
            Me.nomeTextBox.Text = ambiente.Descricao
            Me.descricaoDetalhadaTextBox.Text = ambiente.DescricaoDetalhada
            ' Checking a radio button raises its CheckedChanged handler, which enables or disables
            ' the CNPJ box to match.
            If ambiente.LocalAmbiente = 1 Then
                estabProprio01RadioButton.Checked = True
            ElseIf ambiente.LocalAmbiente = 2 Then
                estabTerceiro02RadioButton.Checked = True
            ElseIf ambiente.LocalAmbiente = 3 Then
                prestacaoSer03RadioButton.Checked = True
            End If
            Me.cnpjTextBox.Text = ambiente.CNPJ

        End If

    End Sub

#End Region
#Region " Travamento "

    ''' <summary>
    ''' In edit mode the code box is locked only during Alteracao, so the code saved in codigoAnt
    ''' cannot drift. During Novo it stays as Inicio left it. Callers must set operacao before
    ''' calling with Editar.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        If botoes = EnumHelper.Botoes.Editar Then
            If operacao = EnumHelper.OperacaoNet.Novo Then
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                codigoTextBox.ReadOnly = True
                codigoTextBox.BackColor = SystemColors.Control
            End If
        ElseIf botoes = EnumHelper.Botoes.Inicio Then
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = SystemColors.Window

        End If
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

    End Sub

#End Region
#Region " Barras Botões "

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Must be set before Trava, which reads operacao to decide whether the code box stays
        ' editable.
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        ' The proposed code is one above GeraCodigo's result. For example, 7 gives 8, and Nothing
        ' gives 1.
        Dim cod As Integer? = New Business.AmbienteTrabalhoBusiness().GeraCodigo()
        If cod Is Nothing Then
            cod = 1
        Else
            cod = cod + 1
        End If
        Me.codigoTextBox.Text = cod.Value
        Me.nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao
            Trava(EnumHelper.Botoes.Editar)
            ' Kept so Cancelar can reload this record and discard the unsaved edits.
            codigoAnt = CInt(codigoTextBox.Text)
            Me.nomeTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, focuses the field and exits. The
    ''' form stays in edit mode, and nothing is sent to the business layer.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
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
        If descricaoDetalhadaTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco", MsgBoxStyle.Information)
            descricaoDetalhadaTextBox.Focus()
            Exit Sub
        End If
        ' CNPJ is mandatory only for options 2 and 3. Option 1 disables the box, but text left in
        ' it by a loaded record is still validated below.
        If estabTerceiro02RadioButton.Checked Or prestacaoSer03RadioButton.Checked Then
            If cnpjTextBox.Text = "" Then
                MsgBox("Quando o local do ambiente for '02' ou '03' é obrigatório preencher o campo CNPJ.", MsgBoxStyle.Information)
                cnpjTextBox.Focus()
                Exit Sub
            End If
        End If

        If cnpjTextBox.Text <> "" Then
            If Not Utils.ValidaCNPJ(cnpjTextBox.Text) Then
                MsgBox("CNPJ inválido.", MsgBoxStyle.Information)
                cnpjTextBox.Focus()
                Exit Sub
            End If
        End If


        ambiente = AlimentaObjeto()

        Dim retorno As Boolean
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' The duplicate check runs only for Novo, where the code box is editable. A result
            ' above zero means the code is already taken.
            Dim vCod As Integer = New Business.AmbienteTrabalhoBusiness().VeficaCodigo(CInt(codigoTextBox.Text))
            If vCod > 0 Then
                MsgBox("Já existe registro com esse código no cadastro.", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            retorno = New Business.AmbienteTrabalhoBusiness().Insert(ambiente)
            ' Reloading by code refreshes Id. Utils.Limpar clears the controls but not the Id
            ' field, so without the reload Id would still hold the record shown before Novo.
            If retorno Then Carregar(New Business.AmbienteTrabalhoBusiness().GetAmbiente(ambiente.Codigo))
        Else 'ALTERAÇÃO
            retorno = New Business.AmbienteTrabalhoBusiness().Update(ambiente)
        End If

        ' On failure the form stays in edit mode with the typed values, so the user can retry or
        ' cancel.
        If Not retorno Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' CInt raises an error if the code box is blank or not numeric, so callers check for blank
    ''' first. If no radio button is checked, LocalAmbiente is not assigned.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.AmbienteTrabalho
        Dim ambienteTrabalho As New Business.AmbienteTrabalho()
        ambienteTrabalho.ID = Id
        ambienteTrabalho.Codigo = CInt(codigoTextBox.Text)
        ambienteTrabalho.Descricao = nomeTextBox.Text
        ambienteTrabalho.DescricaoDetalhada = descricaoDetalhadaTextBox.Text

        If estabProprio01RadioButton.Checked Then
            ambienteTrabalho.LocalAmbiente = 1
        ElseIf estabTerceiro02RadioButton.Checked Then
            ambienteTrabalho.LocalAmbiente = 2
        ElseIf prestacaoSer03RadioButton.Checked Then
            ambienteTrabalho.LocalAmbiente = 3
        End If
        ambienteTrabalho.CNPJ = cnpjTextBox.Text
        Return ambienteTrabalho
    End Function

    ''' <summary>
    ''' The record to delete is built from the controls, so its ID is whatever the last Carregar
    ''' stored in Id.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Tem certeza que deseja excluir o registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim codigo As Business.AmbienteTrabalho = AlimentaObjeto()
            Dim retorno As Boolean = New Business.AmbienteTrabalhoBusiness().Delete(codigo)
            If Not retorno Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Moves to the last remaining record. If none remains, Carregar gets Nothing and the
            ' controls keep their current values.
            codigo = New Business.AmbienteTrabalhoBusiness().Getlast()
            Carregar(codigo)

        End If
    End Sub

    ''' <summary>
    ''' A new entry falls back to the last stored record, and an edit reloads the record saved in
    ''' codigoAnt. Either way the unsaved values are dropped and browse mode returns.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        If operacao = EnumHelper.OperacaoNet.Novo Then
            ambiente = New Business.AmbienteTrabalhoBusiness().Getlast()
        Else
            ambiente = New Business.AmbienteTrabalhoBusiness().GetAmbiente(codigoAnt)
        End If
        Carregar(ambiente)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim pBusca As New PesquisaAmbienteTrabalhoForm()
        ' The dialog result is ignored. Only an empty Codigo on the search form means nothing was
        ' picked.
        Dim resultado As DialogResult = pBusca.ShowDialog()

        If pBusca.Codigo <> "" Then
            ambiente = New Business.AmbienteTrabalhoBusiness().GetAmbiente(CInt(pBusca.Codigo))
            Carregar(ambiente)
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is released here after its
        ' Codigo has been read.
        pBusca.Dispose()

    End Sub

    ''' <summary>
    ''' As with the other navigation buttons, this leaves the current mode untouched.
    ''' </summary>
    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim primeiro As Business.AmbienteTrabalho = New Business.AmbienteTrabalhoBusiness().GetFirst()
        Carregar(primeiro)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text <> "" Then
            ' Steps relative to the code on screen. Nothing, at the start of the list, leaves the
            ' display unchanged.
            Dim atual As Business.AmbienteTrabalho = New Business.AmbienteTrabalhoBusiness().GetPrevious(CInt(codigoTextBox.Text))
            If atual IsNot Nothing Then
                Carregar(atual)
            End If
        End If

    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then
            Dim atual As Business.AmbienteTrabalho = New Business.AmbienteTrabalhoBusiness().GetNext(CInt(codigoTextBox.Text))
            If atual IsNot Nothing Then
                Carregar(atual)
            End If
        End If

    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim ultimo As Business.AmbienteTrabalho = New Business.AmbienteTrabalhoBusiness().Getlast
        Carregar(ultimo)
    End Sub

#End Region
#Region " KeyPress "

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress

        ' Utils.SoNumeros returns 0 for keys it rejects. Setting Handled drops that character, so
        ' the box accepts only what SoNumeros lets through.
        Dim key As Int16 = CShort(Asc(e.KeyChar))

        key = Utils.SoNumeros(key, "")

        If key = 0 Then
            e.Handled = True
        End If

    End Sub

#End Region
#Region " KeyDown "

    ''' <summary>
    ''' Enter moves focus along a fixed chain: code, name, detailed description, the three radio
    ''' buttons, CNPJ, then the Salvar button.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub nomeTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            descricaoDetalhadaTextBox.Focus()
        End If
    End Sub

    Private Sub descricaoDetalhadaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoDetalhadaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            estabProprio01RadioButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' The label loses its asterisk for option 1, matching Salvar, which requires CNPJ only for
    ''' options 2 and 3.
    ''' </summary>
    Private Sub estabProprio01RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles estabProprio01RadioButton.CheckedChanged
        If estabProprio01RadioButton.Checked Then
            cnpjTextBox.Enabled = False
            cnpjLabel.Text = "CNJP"
        End If
    End Sub

    ''' <summary>
    ''' Enables the box and moves focus to it, because Salvar will insist on a CNPJ for this option.
    ''' </summary>
    Private Sub estabTerceiro02RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles estabTerceiro02RadioButton.CheckedChanged
        If estabTerceiro02RadioButton.Checked Then
            cnpjTextBox.Enabled = True
            cnpjLabel.Text = "CNJP*"
            cnpjTextBox.Focus()
        End If
    End Sub

    Private Sub prestacaoSer03RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles prestacaoSer03RadioButton.CheckedChanged
        If prestacaoSer03RadioButton.Checked Then
            cnpjTextBox.Enabled = True
            cnpjLabel.Text = "CNJP*"
            cnpjTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same SoNumeros filter as the code box, so the CNPJ is typed as digits only
    ''' before Utils.ValidaCNPJ checks it.
    ''' </summary>
    Private Sub cnpjTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjTextBox.KeyPress
        Dim key As Int16 = CShort(Asc(e.KeyChar))

        key = Utils.SoNumeros(key, "")

        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub estabProprio01RadioButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles estabProprio01RadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            estabTerceiro02RadioButton.Select()
        End If
    End Sub

    Private Sub estabTerceiro02RadioButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles estabTerceiro02RadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then
            prestacaoSer03RadioButton.Select()
        End If
    End Sub
    Private Sub prestacaoSer03RadioButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles prestacaoSer03RadioButton.KeyDown
        If e.KeyCode = Keys.Enter Then

            cnpjTextBox.Focus()
        End If
    End Sub

    Private Sub cnpjTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cnpjTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focuses the toolbar first so that selecting Salvar takes effect, the same order Load
            ' uses for the Novo button.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
#End Region

#Region " Variáveis "

    ''' <summary>
    ''' Set by Novo and Alterar and read by Trava, Salvar and Cancelar to tell a new entry from an
    ''' edit.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private ambiente As Business.AmbienteTrabalho = New Business.AmbienteTrabalho()
    Private ambienteList As New List(Of Business.AmbienteTrabalho)()

    ''' <summary>
    ''' Set only by Carregar and copied into each record that AlimentaObjeto builds.
    ''' </summary>
    Private Id As Int32
    ''' <summary>
    ''' Set when editing starts and read only by Cancelar.
    ''' </summary>
    Private codigoAnt As Int32

#End Region
End Class
