''' <summary>
''' Records the complementary exams tied to one occupational exam of one worker, loading, adding,
''' changing and removing them through Business.PCMSOExamesComplementaresBusiness and listing them
''' in a DevExpress grid. The caller must set IDTrabalhador and IdOcupacionais before the form
''' loads, because Load and every reload after save or delete filter the list by these two values.
''' Clicking a grid row copies that record into the edit controls and sets ID. Salvar then builds an
''' object from the controls and either inserts or updates it. Trava switches between browsing
''' (principalFrame2 shown) and editing (principalFrame shown).
''' </summary>
Public Class PCMSOExamesComplementaresForm
    ''' <summary>
    ''' Set by Novo or Alterar before Trava runs, so Trava can tell a new record from an edit.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    Dim examesComplementares As New Business.PCMSOExamesComplementares
    Dim examesComplementaresList As New List(Of Business.PCMSOExamesComplementares)
    ''' <summary>
    ''' Zero for a new record; otherwise the Id of the focused grid row, read on row click, in
    ''' Carregar and on delete.
    ''' </summary>
    Dim ID As Integer
    Public IDTrabalhador As Integer
    Public IdOcupacionais As Integer

    ''' <summary>
    ''' Returns True when at least one PCMSOExamesOcupacionaisForm is currently open.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim lstforms As List(Of PCMSOExamesOcupacionaisForm) = Application.OpenForms.OfType(Of PCMSOExamesOcupacionaisForm)().ToList()
        If lstforms.Any = True Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub PCMSOExamesComplementaresForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
    Private Sub PCMSOExamesComplementaresForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area, for example (1920 - 800) / 2 =
        ' 560 for the X position.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Application.EnableVisualStyles()

        ' Creates the table when the company has no exam yet; the CREATE fails harmlessly when it exists.
        Dim negocio As New Business.PCMSOExamesComplementaresBusiness
        If Not negocio.VerificaPCMSOExamesComplementares() Then negocio.CreateTablePCMSOExamesComplementares()

        ' Reads IdOcupacionais and IDTrabalhador, so both must already be set when the form is
        ' shown.
        examesComplementaresList = New Business.PCMSOExamesComplementaresBusiness().List(IdOcupacionais, IDTrabalhador)
        examesGridControl.DataSource = examesComplementaresList

        Trava(EnumHelper.Botoes.Inicio)
        principalFrame.Visible = False
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
    Private Sub Trava(botoes As EnumHelper.Botoes)
        ' After the shared toolbar handling, the browsing frame is shown by default and hidden
        ' again only in edit mode.
        Call Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        principalFrame2.Visible = True
        principalFrame2.Select()

        If botoes = EnumHelper.Botoes.Editar Then
            principalFrame2.Visible = False
            If operacao = EnumHelper.OperacaoNet.Novo Then


            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then

            End If

        End If

    End Sub
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        ' Zero makes the save path look up Id 0, which is expected to lead to an insert.
        ID = 0

        principalFrame.Visible = True
        principalFrame2.Visible = False
        tipoExameComboBox.Focus()
    End Sub
    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        ' An empty exam type is taken to mean no grid row has been loaded into the controls.
        If tipoExameComboBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        examesGridControl.Focus()
        principalFrame.Visible = True
    End Sub
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        If tipoExameComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo de Exame obrigatório em branco!", MsgBoxStyle.Information)
            tipoExameComboBox.Focus()
            Exit Sub
        End If

        If dataExameTextBox.Text = "" Then
            MsgBox("Campo Data Inicío obrigatório em branco!", MsgBoxStyle.Information)
            dataExameTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(dataExameTextBox.Text) OrElse CInt(Mid(dataExameTextBox.Text, 7)) < 1900 Then
            MsgBox("Data Inicío inválida!", MsgBoxStyle.Exclamation)
            dataExameTextBox.Focus()
            Exit Sub
        End If
        If ordemComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Ordem obrigatório em branco!", MsgBoxStyle.Information)
            ordemComboBox.Focus()
            Exit Sub
        End If
        ' The description is filled only by the procedure-code lookup, so a code with no matching
        ' name also blocks saving.
        If DescricaoProcedimentoTextBox.Text = "" Then
            MsgBox("Campo Procedimento obrigatório em branco!", MsgBoxStyle.Information)
            codigoProcedimentoTextBox.Focus()
            Exit Sub
        End If
        examesComplementares = AlimentaObjeto()

        Dim concluido As Boolean
        ' A zero result sends the object to Insert; any other value sends it to Update.
        Dim Verifica As Integer = New Business.PCMSOExamesComplementaresBusiness().VerificaID(examesComplementares.Id)
        If Verifica = 0 Then
            concluido = New Business.PCMSOExamesComplementaresBusiness().Insert(examesComplementares)
        Else
            concluido = New Business.PCMSOExamesComplementaresBusiness().Update(examesComplementares)
        End If

        If Not concluido Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' The list is replaced by a fresh database read a few lines below, so the grid shows
            ' stored data, not this added object.
            examesComplementaresList.Add(examesComplementares)
            LIMPAR()
            examesComplementaresList = New Business.PCMSOExamesComplementaresBusiness().List(IdOcupacionais, IDTrabalhador)
            examesGridControl.DataSource = examesComplementaresList
            examesGridView.RefreshData()
            Trava(EnumHelper.Botoes.Inicio)
            principalFrame.Visible = False
            principalFrame2.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Ordem and Resultado are stored one above the combo index, so the first item is saved as 1
    ''' and an empty result (-1) as 0. TipoExame keeps the raw index. Carregar undoes this mapping.
    ''' </summary>
    Private Function AlimentaObjeto() As Business.PCMSOExamesComplementares
        Dim exames As New Business.PCMSOExamesComplementares

        exames.Id = ID
        exames.Codigo = IDTrabalhador
        exames.IDPCMSOExamesOcupacionais = IdOcupacionais
        exames.TipoExame = tipoExameComboBox.SelectedIndex
        exames.DataExame = dataExameTextBox.Text
        exames.Procedimento = codigoProcedimentoTextBox.Text
        exames.Ordem = ordemComboBox.SelectedIndex + 1
        exames.Resultado = resultadoComboBox.SelectedIndex + 1
        exames.Observacao = observacaoTextBox.Text
        Return exames
    End Function
    ''' <summary>
    ''' Resets every edit control but leaves ID unchanged.
    ''' </summary>
    Public Sub LIMPAR()
        tipoExameComboBox.SelectedIndex = -1
        dataExameTextBox.Clear()
        codigoProcedimentoTextBox.Clear()
        ordemComboBox.SelectedIndex = -1
        resultadoComboBox.SelectedIndex = -1
        resultadoComboBox.SelectedIndex = -1
        observacaoTextBox.Clear()
    End Sub
    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click

        If tipoExameComboBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse registro?", (MsgBoxStyle.YesNo + MsgBoxStyle.Question)) = MsgBoxResult.No Then Exit Sub

        ' The record to delete is the focused grid row, not the values shown in the controls.
        ID = examesGridView.GetFocusedRowCellValue("Id")

        'TIRA DA GRID
        examesComplementaresList = examesGridControl.DataSource

        ' Takes the first list item with that Id; First raises an exception when no item matches.
        examesComplementares = (From x As Business.PCMSOExamesComplementares In examesComplementaresList
                        Where x.Id = ID).First
        examesComplementaresList.Remove(examesComplementares)
        examesGridView.RefreshData()
        'TIRA DO BANCO
        Dim concluido As Boolean = New Business.PCMSOExamesComplementaresBusiness().DeleteUpdate(examesComplementares)
        If Not concluido Then
            MsgBox("Erro ao excluir!", MsgBoxStyle.Critical)
        End If

        ' The list is reloaded whether or not DeleteUpdate succeeded, so the grid ends up matching
        ' the database.
        LIMPAR()
        examesComplementaresList = New Business.PCMSOExamesComplementaresBusiness().List(IdOcupacionais, IDTrabalhador)
        examesGridControl.DataSource = examesComplementaresList
    End Sub
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        LIMPAR()
        Trava(EnumHelper.Botoes.Inicio)
        principalFrame.Visible = False
        principalFrame2.Visible = True
    End Sub
    Private Sub examesGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles examesGridView.RowCellClick
        ID = examesGridView.GetFocusedRowCellValue("Id")
        examesComplementaresList = examesGridControl.DataSource
        ' Narrows the grid's list to the clicked Id and then takes the first match.
        examesComplementaresList = (From x As Business.PCMSOExamesComplementares In examesComplementaresList
                       Where x.Id = ID).ToList
        examesComplementares = (From x As Business.PCMSOExamesComplementares In examesComplementaresList).First

        Carregar(examesComplementares)
    End Sub
    ''' <summary>
    ''' Does nothing for Nothing. Otherwise it turns the stored values back into combo indexes
    ''' (Ordem 1 gives index 0) and reads ID again from the focused row.
    ''' </summary>
    Public Sub Carregar(exames As Business.PCMSOExamesComplementares)

        If exames Is Nothing Then
            Return
        End If
        ID = examesGridView.GetFocusedRowCellValue("Id")
        tipoExameComboBox.SelectedIndex = CInt(exames.TipoExame)
        dataExameTextBox.Text = exames.DataExame
        codigoProcedimentoTextBox.Text = exames.Procedimento
        ordemComboBox.SelectedIndex = exames.Ordem - 1
        resultadoComboBox.SelectedIndex = CInt(exames.Resultado - 1)
        observacaoTextBox.Text = exames.Observacao
    End Sub
    Private Sub dataExameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataExameTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' A zero from SoNumeros means the key is rejected, so the character is swallowed.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Adds a slash after the day and month digits. With "15" typed, the next digit first gives
        ' "15/" and then "15/0". Backspace and rejected keys are skipped, and the caret moves to
        ' the end.
        If (Len(dataExameTextBox.Text) = 2 Or Len(dataExameTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataExameTextBox.Text = dataExameTextBox.Text & "/"
            dataExameTextBox.SelectionStart = Len(dataExameTextBox.Text) + 1
        End If
    End Sub
    Private Sub tipoExameComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoExameComboBox.KeyDown
        ' Enter moves along the entry order: type, date, order, result, procedure code,
        ' observation, save. Delete clears a combo.
        Select Case e.KeyCode
            Case Keys.Enter
                dataExameTextBox.Focus()
            Case Keys.Delete
                tipoExameComboBox.SelectedIndex = -1
        End Select
    End Sub
    Private Sub dataExameTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataExameTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ordemComboBox.Focus()
        End If
    End Sub
    Private Sub ordemComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ordemComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                resultadoComboBox.Focus()
            Case Keys.Delete
                ordemComboBox.SelectedIndex = -1
        End Select
    End Sub
    Private Sub resultadoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles resultadoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                codigoProcedimentoTextBox.Focus()
            Case Keys.Delete
                resultadoComboBox.SelectedIndex = -1
        End Select
    End Sub
    Private Sub codigoProcedimentoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoProcedimentoTextBox.TextChanged
        ' Runs on every change, including when the search dialog fills the code, so the
        ' description always follows the current code.
        DescricaoProcedimentoTextBox.Text = New Business.Tabela27Business().GetNome(codigoProcedimentoTextBox.Text)
    End Sub
    Private Sub codigoProcedimentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoProcedimentoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Enter on an empty code opens the procedure search, and the code picked there goes
            ' into the box.
            If codigoProcedimentoTextBox.Text = "" Then
                Dim form As New PesquisaTabela27Form()
                Dim result As DialogResult = form.ShowDialog()
                codigoProcedimentoTextBox.Text = form.Codigo
                form.Dispose()
            End If
        End If
        ' Enter then moves on to the observation box in both cases.
        If e.KeyCode = Keys.Enter Then
            observacaoTextBox.Focus()
        End If
    End Sub
    Private Sub codigoProcedimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoProcedimentoTextBox.KeyPress
        ' Applies the same digits-only filter as the date box, without adding slashes.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub observacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles observacaoTextBox.KeyDown
        ' Enter on the last field selects the save button instead of adding a new line.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
End Class
