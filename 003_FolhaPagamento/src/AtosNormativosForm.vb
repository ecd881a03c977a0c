' Runs a form for browsing, creating, changing, deleting, searching and printing normative act
' records, each with number, year, type, publication and effective dates, and description.
' Carregar copies a record into the fields and keeps its ID, and every navigation, save, cancel
' and delete step works from that ID. The operacao field, set by the New or Change button, decides
' whether Save inserts or updates and which fields Trava unlocks. Save and Delete rebuild a record
' from the fields through AlimentaObjeto, and each data access creates a fresh
' AtoNormativoBusiness.
Option Strict Off
Public Class AtosNormativosForm

    ''' <summary>
    ''' Set only by the New and Change buttons and never reset. It chooses insert or update in Save,
    ''' where Cancel reloads from, and whether Trava locks the key fields.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private atoNormativo As Business.AtoNormativo
    ''' <summary>
    ''' Holds "S" when VerificaAudesp returns a positive count for the shown number, year and type,
    ''' and empty otherwise. Change and Delete both stop when it is "S".
    ''' </summary>
    Dim AUDESP As String
    ''' <summary>
    ''' ID of the record on screen. Carregar sets it only for a non-null record and leaves it as it
    ''' was when given Nothing. A value of 0 makes the previous and next buttons do nothing.
    ''' </summary>
    Dim ID As Integer
    ''' <summary>
    ''' Declared without a return type, so under Option Strict Off it returns the Boolean boxed as
    ''' Object. It is True when any instance of this form is open, including this one once shown.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim formularios = From forms As AtosNormativosForm In Application.OpenForms.OfType(Of AtosNormativosForm)()
        If formularios.Any Then
            Return True

        Else
            Return False

        End If
    End Function
    Private Sub AtosNormativosForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    Private Sub AtosNormativosForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal

        ' Centres the form on the primary screen's working area. "/" gives a Double that is
        ' implicitly rounded to Integer with banker's rounding, so (1366 - 801) / 2 = 282.5
        ' becomes 282.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' The form opens on the most recent record, or on empty fields when GetLast finds none.
        Me.atoNormativo = New Business.AtoNormativoBusiness().GetLast()
        Me.Carregar(Me.atoNormativo)
        'Desabilita o painel principal e da o foco para os botões
        Me.principalPanel.Enabled = False
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
        'Trava os botões de acordo com a necessidade        
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub Carregar(ByVal atoNormativo As Business.AtoNormativo)
        If atoNormativo IsNot Nothing Then
            Me.ID = atoNormativo.ID
            Me.numeroTextBox.Text = atoNormativo.Numero
            Me.anoTextBox.Text = atoNormativo.Ano
            ' Tipo is stored 1-based and the combo index is 0-based, so Tipo 3 selects index 2.
            ' AlimentaObjeto reverses this with +1.
            Me.tipoComboBox.SelectedIndex = atoNormativo.Tipo - 1
            ' Publication date is optional, and a missing value shows as an empty box rather than
            ' text from Nothing.
            If atoNormativo.DataPublicacao Is Nothing Then
                Me.dataPublicacaoTextBox.Text = ""
            Else
                Me.dataPublicacaoTextBox.Text = atoNormativo.DataPublicacao
            End If
            Me.dataVigenciaTextBox.Text = atoNormativo.DataVigencia
            Me.descricaoTextBox.Text = atoNormativo.Descricao
        Else
            Utils.Limpar(Me.principalPanel, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Utils.Trava sets the toolbar and frame for the given state. The three key fields are locked
    ''' only while changing an existing record, since those are the values that VerificaNumero and
    ''' VerificaAudesp look up. In every other state they are re-enabled.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)
        If (botoes = EnumHelper.Botoes.Editar) And (Me.operacao = EnumHelper.OperacaoNet.Alteracao) Then
            Me.numeroTextBox.Enabled = False
            Me.anoTextBox.Enabled = False
            Me.tipoComboBox.Enabled = False
        Else
            Me.numeroTextBox.Enabled = True
            Me.anoTextBox.Enabled = True
            Me.tipoComboBox.Enabled = True
        End If
    End Sub


    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Must be set before Trava so that Trava sees Novo and leaves number, year and type
        ' editable.
        Me.operacao = EnumHelper.OperacaoNet.Novo
        Me.Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(Me.principalPanel, Nothing)
        Me.principalPanel.Enabled = True
        Me.numeroTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty number means no record is loaded, because Carregar always fills it from a
        ' record.
        If Me.numeroTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim arrAtoNormativo As String()
        ' Element 0 is the text before the first hyphen, so "3-ABC" gives "3". Text without a
        ' hyphen is passed whole.
        arrAtoNormativo = Split(Me.tipoComboBox.Text, "-")
        Dim varAudesp As Integer

        varAudesp = New Business.AtoNormativoBusiness().VerificaAudesp(Me.numeroTextBox.Text, Me.anoTextBox.Text, arrAtoNormativo(0))
        If varAudesp > 0 Then
            Me.AUDESP = "S"
        Else
            Me.AUDESP = ""
        End If
        If Me.AUDESP = "S" Then
            MsgBox("Arquivo.XML do registro ja foi gerado para o AUDESP. Não é possível alterar.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Set before Trava so that Trava locks number, year and type for the change.
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Me.Trava(EnumHelper.Botoes.Editar)
        Me.principalPanel.Enabled = True
        Me.dataPublicacaoTextBox.Focus()
    End Sub


    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, focuses that field and stops
    ''' without saving.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        'Verifica os campos obrigatórios
        If Me.numeroTextBox.Text = "" Then
            MsgBox("Campo Numero é obrigatório.", MsgBoxStyle.Information)
            Me.numeroTextBox.Focus()
            Exit Sub
        End If

        If Me.anoTextBox.Text = "" Then
            MsgBox("Campo Ano é obrigatório.", MsgBoxStyle.Information)
            Me.anoTextBox.Focus()
            Exit Sub
        End If
        
        If Me.tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo é obrigatorio.", MsgBoxStyle.Information)
            Me.tipoComboBox.Focus()
            Exit Sub
        End If
        If Me.descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição é obrigatório", MsgBoxStyle.Information)
            Me.descricaoTextBox.Focus()
            Exit Sub
        End If

        If Me.dataPublicacaoTextBox.Text <> "" Then
            ' A publication date is optional, but when present it must parse and be exactly 10
            ' characters. "1/2/2024" parses but has 8 characters, so it is rejected.
            If Me.dataPublicacaoTextBox.Text = "" Or Not IsDate(Me.dataPublicacaoTextBox.Text) Or Not Me.dataPublicacaoTextBox.TextLength = 10 Then
                MsgBox("Digite uma data válida ou selecione a opção 'Sem Data de Publicacao'.", MsgBoxStyle.Information)
                Me.dataPublicacaoTextBox.Focus()
                Exit Sub
            End If
        End If

        ' The effective date is required and must meet the same rules: parseable and 10
        ' characters, as the KeyPress mask produces.
        If Me.dataVigenciaTextBox.Text = "" Or Not IsDate(Me.dataVigenciaTextBox.Text) Or Not Me.dataVigenciaTextBox.TextLength = 10 Then
            MsgBox("Data de Vigência invalido !", MsgBoxStyle.Information)
            Me.dataVigenciaTextBox.Focus()
            Exit Sub
        End If


        Me.atoNormativo = Me.AlimentaObjeto()

        Dim sucesso As Boolean

        Dim arrAtoNormativo As String()
        arrAtoNormativo = Split(Me.tipoComboBox.Text, "-")
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            Dim varNumero As Integer
            ' The duplicate check runs only for new records. On a change the key fields are locked
            ' by Trava, so they match the stored record.
            varNumero = New Business.AtoNormativoBusiness().VerificaNumero(Me.numeroTextBox.Text, Me.anoTextBox.Text, arrAtoNormativo(0))
            If varNumero > 0 Then
                MsgBox("Já existe registro cadastrado com este Número, Ano ou Tipo.", MsgBoxStyle.Information)
                Me.numeroTextBox.Focus()
                Exit Sub
            End If
            sucesso = New Business.AtoNormativoBusiness().Insert(Me.atoNormativo)
            If sucesso Then
                ' The new record is the last one, so reloading it brings its own ID into Me.ID.
                Me.atoNormativo = New Business.AtoNormativoBusiness().GetLast()
                Me.Carregar(Me.atoNormativo)
            End If
        Else
            ' Updates the record whose ID AlimentaObjeto copied from Me.ID.
            sucesso = New Business.AtoNormativoBusiness().Update(Me.atoNormativo)
        End If
        ' On failure the panel stays enabled in edit mode, so the user can correct the data and
        ' save again.
        If Not sucesso Then
            MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
        Else
            Me.Trava(EnumHelper.Botoes.Inicio)
            Me.principalPanel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a new record from the current fields and Me.ID without touching the database. Tipo
    ''' gets the combo index + 1, and an empty publication date becomes Nothing.
    ''' </summary>
    Private Function AlimentaObjeto() As Business.AtoNormativo
        Dim atoNormativo As New Business.AtoNormativo()
        atoNormativo.ID = Me.ID
        atoNormativo.Numero = Me.numeroTextBox.Text
        atoNormativo.Ano = Me.anoTextBox.Text
        atoNormativo.Tipo = Me.tipoComboBox.SelectedIndex + 1
        If Me.dataPublicacaoTextBox.Text = "" Then
            atoNormativo.DataPublicacao = Nothing
        Else
            atoNormativo.DataPublicacao = Me.dataPublicacaoTextBox.Text
        End If
        atoNormativo.DataVigencia = Me.dataVigenciaTextBox.Text
        ' Carriage returns and line feeds are removed, so "a" + CRLF + "b" is stored as "ab".
        atoNormativo.Descricao = Me.descricaoTextBox.Text.Replace(vbCr, "").Replace(vbLf, "")
        Return atoNormativo
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If Me.numeroTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim arrAtoNormativo As String()
        arrAtoNormativo = Split(Me.tipoComboBox.Text, "-")
        Dim varAudesp As Integer

        ' Delete applies the same check as Change: a record with a positive VerificaAudesp count
        ' cannot be removed.
        varAudesp = New Business.AtoNormativoBusiness().VerificaAudesp(Me.numeroTextBox.Text, Me.anoTextBox.Text, arrAtoNormativo(0))
        If varAudesp > 0 Then
            Me.AUDESP = "S"
        Else
            Me.AUDESP = ""
        End If
        If Me.AUDESP = "S" Then
            MsgBox("Arquivo.XML do registro ja foi gerado para o AUDESP. Não é possível excluir.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only an explicit No cancels. Yes rebuilds the record, whose ID identifies what Delete
        ' removes.
        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            Me.atoNormativo = Me.AlimentaObjeto()

            Dim sucesso As Boolean = New Business.AtoNormativoBusiness().Delete(Me.atoNormativo)
            If Not sucesso Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' After a successful delete the form shows the newest remaining record, or clears
                ' the panel when none remain.
                Me.atoNormativo = New Business.AtoNormativoBusiness().GetLast()
                Me.Carregar(Me.atoNormativo)
            End If
        End If

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Cancelling a new entry falls back to the newest record. Cancelling a change reloads the
        ' stored version of Me.ID, which discards the edits.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            Me.atoNormativo = New Business.AtoNormativoBusiness().GetLast()
            If Me.atoNormativo Is Nothing Then
                Utils.Limpar(Me.principalPanel, Nothing)
            End If
        Else
            Me.atoNormativo = New Business.AtoNormativoBusiness().GetLastAtoNormativo(Me.ID)
        End If
        Me.Carregar(Me.atoNormativo)
        Me.Trava(EnumHelper.Botoes.Inicio)
        Me.principalPanel.Enabled = False
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Me.atoNormativo = New Business.AtoNormativoBusiness().GetFirst()
        Me.Carregar(Me.atoNormativo)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Without a loaded ID there is nothing to step from. A Nothing result at either end keeps
        ' the current record on screen.
        If Me.ID <> 0 Then
            Me.atoNormativo = New Business.AtoNormativoBusiness().GetPrevious(Me.ID)
            If Me.atoNormativo IsNot Nothing Then
                Me.Carregar(Me.atoNormativo)
            End If
        End If
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If Me.ID <> 0 Then
            Me.atoNormativo = New Business.AtoNormativoBusiness().GetNext(Me.ID)
            If Me.atoNormativo IsNot Nothing Then
                Me.Carregar(Me.atoNormativo)
            End If
        End If
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Me.atoNormativo = New Business.AtoNormativoBusiness().GetLast()
        Me.Carregar(Me.atoNormativo)
    End Sub

#Region "Tratamento de teclas dos campos"


    Private Sub dataPublicacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataPublicacaoTextBox.KeyPress
        ' Date mask: Utils.SoNumeros returns 0 for keys it rejects, and the key is then swallowed.
        ' Code 8 is backspace.
        Dim tecla As Short = CShort(Asc(e.KeyChar))
        tecla = Utils.SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
        ' When the text already has 2 or 5 characters, a slash is appended before the typed digit
        ' is inserted. Typing "1", "5", "0" gives "15/0", building dd/mm/yyyy. Moving
        ' SelectionStart past the end keeps the caret after the slash.
        If (Len(dataPublicacaoTextBox.Text) = 2 Or Len(dataPublicacaoTextBox.Text) = 5) And Not tecla = 8 And Not tecla = 0 Then
            dataPublicacaoTextBox.Text = dataPublicacaoTextBox.Text & "/"
            dataPublicacaoTextBox.SelectionStart = Len(dataPublicacaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataVigenciaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataVigenciaTextBox.KeyPress
        Dim tecla As Short = CShort(Asc(e.KeyChar))
        tecla = Utils.SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
        If (Len(dataVigenciaTextBox.Text) = 2 Or Len(dataVigenciaTextBox.Text) = 5) And Not tecla = 8 And Not tecla = 0 Then
            dataVigenciaTextBox.Text = dataVigenciaTextBox.Text & "/"
            dataVigenciaTextBox.SelectionStart = Len(dataVigenciaTextBox.Text) + 1
        End If
    End Sub

    Private Sub anoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anoTextBox.KeyPress
        Dim tecla As Short = CShort(Asc(e.KeyChar))
        ' The year accepts only the keys that Utils.SoNumeros lets through, without any mask.
        tecla = Utils.SoNumeros(tecla, "")
        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Enter moves through the fields in order: number, year, type, publication date, effective
    ''' date, description, then the Save button.
    ''' </summary>
    Private Sub anoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles anoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tipoComboBox.Focus()
        End If
    End Sub

    Private Sub tipoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the type selection (index -1), which Save then reports as a
                ' missing type. The property is set late-bound through sender, which Option Strict
                ' Off permits.
                sender.selectedindex = -1
            Case Keys.Enter
                Me.dataPublicacaoTextBox.Focus()
            Case Else
                Return
        End Select
    End Sub
    Private Sub dataPublicacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataPublicacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dataVigenciaTextBox.Focus()
        End If

    End Sub

    Private Sub dataVigenciaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataVigenciaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.descricaoTextBox.Focus()
        End If
    End Sub

    Private Sub descricaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the description goes to Save instead of adding a line. Any line breaks that
            ' still get in are removed by AlimentaObjeto.
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If
    End Sub

#End Region
    Private Sub numeroTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles numeroTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.anoTextBox.Focus()
        End If

    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' Builds a report of all records from RelatorioList together with the company data from
        ' GetFirma.
        Dim stiRelatorio As New Stimulsoft.Report.StiReport()

        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma

        Dim rel As List(Of Business.AtoNormativo) = New Business.AtoNormativoBusiness().RelatorioList


        stiRelatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_AtoNormativo.mrt")

        ' Clearing the template's stored databases leaves the registered objects below as the
        ' report's only data sources. Registration must come before Compile.
        stiRelatorio.Dictionary.Databases.Clear()

        stiRelatorio.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        stiRelatorio.RegData("Firma", firma)
        stiRelatorio.RegData("AtoNormativo", rel)
        stiRelatorio.Compile()
        stiRelatorio.Show()

    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        ' The dialog result is not consulted: a record is loaded whenever the search form leaves
        ' codigo set.
        Using pesquisaForm As New PesquisaAtoNormativoForm
            Dim resultado As DialogResult = pesquisaForm.ShowDialog()
            If pesquisaForm.codigo IsNot Nothing Then
                Me.atoNormativo = New Business.AtoNormativoBusiness().GetAtoNormativo(pesquisaForm.codigo)
                Me.Carregar(Me.atoNormativo)
            End If
        End Using
    End Sub
End Class
