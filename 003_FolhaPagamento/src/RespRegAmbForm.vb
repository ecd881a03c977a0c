Imports Business
Imports EnumHelper
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Keeps health-professional records, each with a start date and an optional end date, listed in a
''' DevExpress grid. A row click loads the edit fields and ID, and every save, delete and print
''' passes through RespRegAmbBusiness.
''' </summary>
Public Class RespRegAmbForm

#Region "INSTÂNCIAS"
    Dim operacao As OperacaoNet
    Dim responsavelList As New List(Of RespRegAmb)
    ''' <summary>
    ''' Key of the grid row on screen. The delete button refuses while it is 0.
    ''' </summary>
    Dim ID As Integer

#End Region

#Region "PRIVATES"

    Private Sub RespRegAmbForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        If Not (New RespRegAmbBusiness).VerificaTabelaRespRegAmb() Then
            ' Creating the table here lets CarregarGrid below read it on the first run.
            Dim tabela As Boolean = (New RespRegAmbBusiness).CreateTableRespRegAmb()
        End If

        ' Loads the grid only after the table check, so it never reads a table that is missing.
        CarregarGrid()
        ' The Inicio state is set through Utils.Trava. New and edit move the screen to Editar, and
        ' save or cancel return it to Inicio.
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub RespRegAmbForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus from Load, which may not hold before the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

#End Region

#Region "UTILS"

    Private Sub CarregarGrid()
        ' The same list feeds the duplicate check in salvarButton_Click, so it is refreshed after
        ' each save and delete.
        responsavelList = (New RespRegAmbBusiness).List
        responsavelGridControl.DataSource = responsavelList
        responsavelGridView.RefreshData()
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Sub Carregar(ByVal responsavel As RespRegAmb)
        If responsavel IsNot Nothing Then
            ' Keeping ID lets a later save update this row and a delete remove it. The code text
            ' fires TextChanged, which looks up the professional's name.
            ID = responsavel.ID
            profissionalTextBox.Text = responsavel.IdProfissionalSaude
            dataInicioTextBox.Text = responsavel.DataInicio.ToString("dd/MM/yyyy")
            ' With no end date, the end field is left blank.
            dataTerminoTextBox.Text = If(responsavel.DataTermino.HasValue, responsavel.DataTermino.Value.ToString("dd/MM/yyyy"), "")
        End If
    End Sub

    Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        ' Nothing deixa o ID em 0, o que faz o VerificaID mandar para o Insert.
        ID = Nothing
    End Sub

    Private Function AlimentaObjeto() As RespRegAmb
        Dim responsavel As New RespRegAmb
        ' ID is 0 after the new button and the clicked row's key otherwise.
        responsavel.ID = ID
        responsavel.IdProfissionalSaude = profissionalTextBox.Text
        ' The stored name joins the code and the looked-up name; code 15 yields "15 - " followed
        ' by the description text.
        responsavel.NomeProfissionalSaude = profissionalTextBox.Text & " - " & profissionalDescricaoTextBox.Text
        ' The start date has already passed IsDate in salvarButton_Click.
        responsavel.DataInicio = CDate(dataInicioTextBox.Text)
        ' A blank end date leaves DataTermino unset.
        If dataTerminoTextBox.Text <> "" Then responsavel.DataTermino = CDate(dataTerminoTextBox.Text)
        Return responsavel
    End Function

    Private Sub profissionalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles profissionalTextBox.TextChanged
        ' A blank description is what salvarButton_Click rejects, so a code that yields an empty
        ' name blocks saving.
        profissionalDescricaoTextBox.Text = If(profissionalTextBox.Text = "", "", (New ProfissionalSaudeBusiness).GetNome(profissionalTextBox.Text))
    End Sub

    Private Sub profissionalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles profissionalTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub profissionalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles profissionalTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso profissionalTextBox.Text = "" Then
            Dim frm As New PesquisaProfissionalSaudeForm
            frm.ShowDialog()
            ' Appending "" makes a Nothing code from the dialog an empty string. Any chosen code
            ' fires TextChanged, which fills in the name.
            profissionalTextBox.Text = frm.codigo & ""
            frm.Dispose()
        End If
        ' Enter moves to the start date, with or without the search.
        If e.KeyCode = Keys.Enter Then dataInicioTextBox.Focus()
    End Sub

    Private Sub datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicioTextBox.KeyPress, dataTerminoTextBox.KeyPress
        Dim caixa As TextBox = sender
        ' Zero means the key is dropped. 8 is Backspace.
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            ' The key is inserted after this handler runs. With "03/05" typed, the next digit
            ' first adds a slash, giving "03/05/", and then the digit follows it. Backspace adds
            ' no slash.
            caixa.Text = caixa.Text & "/"
            ' Puts the caret at the end so the digit follows the slash; a value past the end is
            ' placed at the end.
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub

    Private Sub dataInicioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataInicioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then dataTerminoTextBox.Focus()
    End Sub

    Private Sub dataTerminoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataTerminoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the end date moves to the save button.
            salvarButton.Select()
        End If
    End Sub

#End Region

#Region "MANIPULAÇÃO NO BANCO DE DADOS"

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Clearing after Trava leaves empty fields and ID at 0 for the insert.
        Limpar()
        profissionalTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Editing requires a record loaded from the grid, judged by a non-empty code.
        If profissionalTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        profissionalTextBox.Focus()
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Drops typed values and goes back to Inicio without touching stored rows.
        Limpar()
        Trava(Botoes.Inicio)
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Validation stops at the first failure: professional, then start date, then an end date
        ' that must parse and not be before the start when it is filled.
        If profissionalDescricaoTextBox.Text = "" Then
            MsgBox("Campo Profissional de Saúde obrigatorio em branco!", MsgBoxStyle.Information)
            profissionalTextBox.Focus()
        ElseIf Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Início obrigatorio em branco!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf dataTerminoTextBox.Text <> "" AndAlso (Not IsDate(dataTerminoTextBox.Text) OrElse CDate(dataTerminoTextBox.Text) < CDate(dataInicioTextBox.Text)) Then
            MsgBox("Campo Data Término inválido!", MsgBoxStyle.Information)
            dataTerminoTextBox.Focus()
        ElseIf (From x In responsavelList Where x.ID <> ID And x.IdProfissionalSaude = profissionalTextBox.Text And x.DataInicio = CDate(dataInicioTextBox.Text)).Any Then
            ' Another row with a different ID already has this professional and start date. The
            ' row being edited is excluded by its own ID, so resaving it unchanged is allowed.
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        Else
            Dim responsavel As RespRegAmb = AlimentaObjeto()
            Dim resultado As Boolean
            ' Zero no VerificaID (ID 0 depois do Novo) inclui; senão altera a linha do grid.
            If (New RespRegAmbBusiness).VerificaID(responsavel.ID) = 0 Then
                resultado = (New RespRegAmbBusiness).Insert(responsavel)
            Else
                resultado = (New RespRegAmbBusiness).Update(responsavel)
            End If
            ' A failed save keeps the edit state and the typed values.
            If Not resultado Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' A successful save clears the fields, reloads the grid and returns to Inicio.
            Limpar()
            CarregarGrid()
            Trava(Botoes.Inicio)
        End If
    End Sub

    ''' <summary>
    ''' Shared by the delete button and the grid's delete column. Both depend on ID having been set
    ''' by Carregar.
    ''' </summary>
    Private Sub Excluir()
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The object passed to DeleteUpdate carries only ID.
        If Not (New RespRegAmbBusiness).DeleteUpdate(New RespRegAmb With {.ID = ID}) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        End If
        ' The fields are cleared and the grid reloaded even when the delete fails.
        Limpar()
        CarregarGrid()
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' ID 0 means nothing has been loaded since the last clear.
        If ID = 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Excluir()
    End Sub

    Private Sub responsavelGridView_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles responsavelGridView.RowCellClick
        Dim linha As RespRegAmb = responsavelGridView.GetFocusedRow
        If linha Is Nothing Then Exit Sub
        ' Durante a edição o grid não troca o registro.
        If salvarButton.Enabled Then Exit Sub
        ' Loading comes before Excluir, which deletes by the ID set here.
        Carregar(linha)
        ' The column named "imageDelete" acts as a delete button for its row.
        If e.Column.Name = "imageDelete" Then Excluir()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RespRegAmb.mrt")
        ' Removes the template's stored databases so only the registered lists feed the report.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        ' Reads all records afresh from the business layer instead of using responsavelList.
        report.RegData("RespRegAmb", (New RespRegAmbBusiness).List)
        report.Compile()
        report.Show()
    End Sub

    Public Function VerificaAbertura()
        ' Returns Object because no type is declared. It is true while this form is open.
        If Application.OpenForms.OfType(Of RespRegAmbForm).Any Then
            Return True
        End If
        Return False
    End Function

#End Region
End Class
