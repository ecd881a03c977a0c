' Manages the dated links between one worker, identified by CHAPA, and work environments, shown in
' a grid with an entry panel. Load fills the grid from TrabAmbTrabBusiness.List(CHAPA), so CHAPA
' must be set before the form loads. Novo and Alterar unlock the panel through Trava. Salvar
' validates the fields, builds a record in AlimentaObjeto and inserts or updates it. Grid clicks
' either delete a row or load it into the fields through Carregar. The ID field carries the loaded
' row's key from Carregar or excluir into the next save.
Imports Business
Imports DevExpress.XtraGrid.Views.Grid

Public Class TrabAmbTrabForm
    Public Function VerificaAbertura()
        'Verificando se o formulário de exame toxicológico está aberto
        If Application.OpenForms.OfType(Of ExameToxicologicoForm)().Any Then
            Return True
        Else
            Return False
        End If
    End Function
#Region "INSTÂNCIAS"
    ''' <summary>
    ''' Set to Novo or Alteracao by the toolbar buttons and tested in Trava.
    ''' </summary>
    Dim operacao As New EnumHelper.OperacaoNet
    ''' <summary>
    ''' Last record built, found or loaded; shared by save, grid-click and delete handlers.
    ''' </summary>
    Dim trabalhador As New TrabAmbTrab
    Dim trabalhadorList As New List(Of TrabAmbTrab)
    Public CHAPA As Integer
    ''' <summary>
    ''' Key of the row being edited. Novo resets it to 0, and Carregar or excluir take it from the
    ''' focused grid row; AlimentaObjeto copies it into the record.
    ''' </summary>
    Dim ID As Integer

#End Region

#Region "PRIVATES"

    Private Sub TrabAmbTrabForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub TrabAmbTrabForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, e.g. (1920 - 800) / 2 = 560 for
        ' an 800-pixel-wide form.
        Location = New System.Drawing.Point(((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        Application.EnableVisualStyles()

        ' Reloading from the business layer is the only way the grid is filled here; every save
        ' and delete ends with the same reload.
        trabalhadorList = New TrabAmbTrabBusiness().List(CHAPA)
        ambienteGridControl.DataSource = trabalhadorList
        Trava(EnumHelper.Botoes.Inicio)
        principalFrame.Visible = False

        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

#End Region

#Region "UTILS"
    ''' <summary>
    ''' Utils.Trava sets the toolbar for the given state; principalFrame2 is then shown, and hidden
    ''' again only when entering Editar.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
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

    Private Sub codigoAmbienteTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoAmbienteTextBox.KeyPress
        ' Utils.SoNumeros returns 0 for a rejected key, and setting Handled keeps that key out of
        ' the box.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub codigoAmbienteTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoAmbienteTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code opens the search. The search gives the Codigo; the box takes
            ' that environment's ID, which fires TextChanged and loads the description.
            If codigoAmbienteTextBox.Text = "" Then
                Dim form As New PesquisaAmbienteTrabalhoForm
                Dim result As DialogResult = form.ShowDialog()
                Dim ambiente As AmbienteTrabalho = New AmbienteTrabalhoBusiness().GetAmbiente(Val(form.Codigo))
                form.Dispose()
                codigoAmbienteTextBox.Text = If(ambiente Is Nothing, "", CStr(ambiente.ID))
            End If

        End If
        ' Enter always moves on to the date box, whether or not the search ran.
        If e.KeyCode = Keys.Enter Then
            dataTextBox.Focus()
        End If
    End Sub

    Private Sub codigoAmbienteTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoAmbienteTextBox.TextChanged
        ' Runs on every change, including clears by LIMPAR and by setting the text in code, so the
        ' description always follows the code.
        descricaoAmbienteTextBox.Text = New AmbienteTrabalhoBusiness().GetNome(codigoAmbienteTextBox.Text)
    End Sub

    Private Sub dataTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True

        End If

        ' Masks the date as dd/mm/yyyy: with "15" typed, the next digit first appends "/", giving
        ' "15/", then the digit lands after it. Backspace (8) and rejected keys add no slash.
        If (Len(dataTextBox.Text) = 2 Or Len(dataTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataTextBox.Text = dataTextBox.Text & "/"
            ' Puts the caret at the end so the typed digit goes after the slash.
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1

        End If
    End Sub
#End Region

#Region "MANIPULAÇÃO NO BANCO DE DADOS"
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        ' A zero ID marks the record as not yet loaded from the grid.
        ID = Nothing
        principalFrame.Visible = True
        principalFrame2.Visible = False
        codigoAmbienteTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        'Validação para só abrir caso haja um ambiente informado
        If codigoAmbienteTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        ambienteGridControl.Focus()
        principalFrame.Visible = True

    End Sub
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        LIMPAR()
        Trava(EnumHelper.Botoes.Inicio)
        principalFrame.Visible = False
        principalFrame2.Visible = True
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' An empty description means the typed code resolved to no environment name.
        If descricaoAmbienteTextBox.Text = "" Then
            MsgBox("Campo Ambiente de trabalho obrigatório em branco!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            codigoAmbienteTextBox.Focus()
            Exit Sub
        ElseIf dataTextBox.Text = "" Then
            MsgBox("Campo Data do Exame obrigatório em branco!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        ElseIf IsDate(dataTextBox.Text) = False Then
            MsgBox("Data Fechamento Inválida", MsgBoxStyle.OkOnly)
            dataTextBox.Focus()
        Else
            Dim result = False
            'Operações no Banco de Dados
            trabalhador = AlimentaObjeto()
            ' Insert runs when VerificaID returns 0 for the record's ID; any other result leads to
            ' Update.
            Dim _exameId As Integer = New TrabAmbTrabBusiness().VerificaID(trabalhador.ID)
            If _exameId = 0 Then
                result = New TrabAmbTrabBusiness().Insert(trabalhador)
            Else
                result = New TrabAmbTrabBusiness().Update(trabalhador)
            End If


            If result = False Then
                MsgBox("Erro ao salvar!", vbCritical)
                Exit Sub
            End If

            trabalhadorList.Add(trabalhador)
            LIMPAR()

            ' Reloads from the store so the grid shows the saved rows with their stored IDs.
            trabalhadorList = New TrabAmbTrabBusiness().List(CHAPA)
            ambienteGridControl.DataSource = trabalhadorList
            ambienteGridView.RefreshData()

            Trava(EnumHelper.Botoes.Inicio)
            principalFrame.Visible = False
            principalFrame2.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Builds the record from the fields. Descricao joins code and name, e.g. "12" and "Ruído" give
    ''' "12 - Ruído", which grid clicks later split on "-" to recover the code. CDate here relies on
    ''' the IsDate check in salvar.
    ''' </summary>
    Private Function AlimentaObjeto() As TrabAmbTrab
        Dim _trabalhador As New TrabAmbTrab
        _trabalhador.ID = ID
        _trabalhador.Codigo = CHAPA
        _trabalhador.IDAmbienteTrabalho = codigoAmbienteTextBox.Text
        _trabalhador.DescricaoAtividades = descricaoAmbienteTextBox.Text
        _trabalhador.Descricao = codigoAmbienteTextBox.Text + " - " + descricaoAmbienteTextBox.Text
        _trabalhador.Data = CDate(dataTextBox.Text)
        Return _trabalhador
    End Function

    Private Sub ambienteGridView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles ambienteGridView.RowCellClick

        ' The delete image column only acts while the panel is in edit mode, which enabling of
        ' salvarButton stands for.
        If e.Column.Name = "imageDelete" And salvarButton.Enabled = True Then
            If MsgBox("Deseja excluir?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                'Separa a string pelo "-"
                Dim EspecialidadeSplit As String() = Split(ambienteGridView.GetFocusedRowCellValue("Descricao"), "-")
                ' The first part of the split keeps the space before the dash, e.g. "12 " from "12
                ' - Ruído"; setting it also fires TextChanged.
                codigoAmbienteTextBox.Text = EspecialidadeSplit(0)

                trabalhadorList = ambienteGridControl.DataSource
                'Localiza o trabalhador
                trabalhador = (From x In trabalhadorList Where x.ID = ambienteGridView.GetFocusedRowCellValue("ID")).First

                'Operações para excluir e atualizar a visão.
                trabalhadorList.Remove(trabalhador)
                ambienteGridView.RefreshData()

                'Operações no Banco de Dados
                Dim _result As Boolean = New TrabAmbTrabBusiness().DeleteUpdate(trabalhador)

                LIMPAR()

                ' Rebinding to a fresh list replaces the locally edited one with stored data.
                trabalhadorList = New TrabAmbTrabBusiness().List(CHAPA)
                ambienteGridControl.DataSource = trabalhadorList

            End If
            ' The delete path ends here so the row is not also loaded into the fields.
            Exit Sub
        End If

        'Separa a string pelo "-"
        Dim EspecialidadeSplit1 As String() = Split(ambienteGridView.GetFocusedRowCellValue("Descricao"), "-")
        ' The date is copied before the code so both can be used to filter the bound list below.
        dataTextBox.Text = ambienteGridView.GetFocusedRowCellValue("Data")
        codigoAmbienteTextBox.Text = EspecialidadeSplit1(0)

        trabalhadorList = ambienteGridControl.DataSource

        'Localiza o trabalhador
        trabalhadorList = (From x In trabalhadorList Where x.IDAmbienteTrabalho = codigoAmbienteTextBox.Text And x.Data = CDate(dataTextBox.Text)).ToList()
        ' When several records share code and date, the first one is loaded.
        trabalhador = trabalhadorList.First()

        Carregar(trabalhador)
    End Sub

    ''' <summary>
    ''' Copies a record into the fields. ID comes from the focused grid row, not from the record.
    ''' Setting the code fires TextChanged, whose looked-up name is then replaced by the stored
    ''' DescricaoAtividades.
    ''' </summary>
    Sub Carregar(ByVal trabalhador As TrabAmbTrab)
        If Not (trabalhador Is Nothing) Then
            ID = ambienteGridView.GetFocusedRowCellValue("ID")
            codigoAmbienteTextBox.Text = trabalhador.IDAmbienteTrabalho
            descricaoAmbienteTextBox.Text = trabalhador.DescricaoAtividades
            dataTextBox.Text = trabalhador.Data
        End If

    End Sub

    ''' <summary>
    ''' Clearing the code box fires TextChanged, so the description is looked up for an empty code.
    ''' </summary>
    Sub LIMPAR()
        Me.codigoAmbienteTextBox.Clear()
        Me.descricaoAmbienteTextBox.Clear()
        Me.dataTextBox.Clear()
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        'Validação para verificar se existe um ambiente informado antes de excluir
        If codigoAmbienteTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse registro?",
                  vbQuestion + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' ID and date come from the focused grid row rather than from the fields.
        ID = ambienteGridView.GetFocusedRowCellValue("ID")
        dataTextBox.Text = ambienteGridView.GetFocusedRowCellValue("Data")

        trabalhadorList = ambienteGridControl.DataSource
        'Localiza o trabalhador
        trabalhador = (From x In trabalhadorList Where x.ID = ID And x.Data = CDate(dataTextBox.Text)).First

        'Operações para excluir e atualizar a visão.
        trabalhadorList.Remove(trabalhador)
        ambienteGridView.RefreshData()

        'Operações no Banco de Dados

        Dim _result As Boolean = New TrabAmbTrabBusiness().DeleteUpdate(trabalhador)
        LIMPAR()
        ' The reload replaces the list from which the record was removed locally.
        trabalhadorList = New TrabAmbTrabBusiness().List(CHAPA)
        ambienteGridControl.DataSource = trabalhadorList

    End Sub
#End Region

    Private Sub dataTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the date moves selection to Salvar, completing the keyboard path code →
            ' date → save.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
End Class
