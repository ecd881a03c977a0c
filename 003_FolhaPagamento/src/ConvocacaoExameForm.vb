' Maintains exam call-up records (ConvocacaoExame) on one Windows Forms screen: browsing,
' creating, editing, deleting, searching and printing. Key handlers filter what can be typed, and
' Enter moves focus from field to field. Enter on an empty employee or exam code opens a lookup
' dialog, and the TextChanged handlers fill in the matching name or description. Trava switches
' the toolbar and frame between the Inicio and Editar states. The operacao field, set by Novo or
' Alterar, decides whether Salvar inserts or updates. The convocacaoExameAtual field is the shared
' current record that navigation, search, delete, save and cancel read or replace.
Imports System.Windows.Forms
Imports Business

Public Class ConvocacaoExameForm
    ''' <summary>
    ''' Set to Novo by novoButton and to Alteracao by alterarButton, and kept after Salvar or
    ''' Cancelar until one of those buttons sets it again; salvarButton reads it to choose Insert or
    ''' Update, and cancelarButton reads it to decide whether to fetch the last record.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Current record: replaced by navigation, search, delete and save (with the screen contents
    ''' from AlimentaObjeto), and reloaded onto the screen by cancelarButton.
    ''' </summary>
    Private convocacaoExameAtual As New ConvocacaoExame
    ''' <summary>
    ''' Filled only by imprimirButton from ListRelatorio and registered as a data source of the
    ''' report.
    ''' </summary>
    Private convocacaoExameList As New List(Of ConvocacaoExame)

    ''' <summary>
    ''' True when any instance of this form class is in Application.OpenForms, which includes the
    ''' instance it is called on once that one is open.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim forms = Application.OpenForms.OfType(Of ConvocacaoExameForm)()

        If forms.Any() Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = Utils.SoNumeros(key, "")
        ' A zero from Utils.SoNumeros marks the key as rejected, and Handled = True keeps the
        ' character out of the box.
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoFuncionarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoFuncionarioTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = Utils.SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoExameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoExameTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = Utils.SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = Utils.SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
        ' Adds the date separators while typing: when the text is 2 or 5 characters long and the
        ' key is accepted and is not Backspace (8), a "/" is appended before the typed character
        ' lands. For example, typing 1, 5, 0 gives "15/0", and after "15/03" the next digit gives
        ' "15/03/2".
        If (Len(Me.dataTextBox.Text) = 2 Or Len(Me.dataTextBox.Text) = 5) And Not key = 8 And Not key = 0 Then
            Me.dataTextBox.Text = Me.dataTextBox.Text + "/"
            ' Moves the caret to the end so the digit being typed goes after the new slash.
            Me.dataTextBox.SelectionStart = Len(Me.dataTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataDateTimePicker.ValueChanged
        ' Writes the picked date in dd/MM/yyyy, the same format Carregar uses, so dates reach
        ' AlimentaObjeto's CDate in one shape.
        Dim dataAtual As DateTime = Me.dataDateTimePicker.Value
        Me.dataTextBox.Text = dataAtual.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the employee lookup. The chosen code is accepted only when
    ''' GetAdvertencia returns a record and VerificaAdvertenciaDemitido returns none. When the box
    ''' already has text, any key, not only Enter, moves focus to the exam code.
    ''' </summary>
    Private Sub codigoFuncionarioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoFuncionarioTextBox.KeyDown
        If Me.codigoFuncionarioTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim FuncionarioForm As New PesquisaFuncionarioForm()
                Dim result As DialogResult
                result = FuncionarioForm.ShowDialog()
                If (Not FuncionarioForm.codigo Is Nothing) Then
                    Dim advertencia As Funcionario = New FuncionarioBusiness().GetAdvertencia(CInt(FuncionarioForm.codigo))
                    If (Not advertencia Is Nothing) Then
                        Dim demitido As Funcionario = New FuncionarioBusiness().VerificaAdvertenciaDemitido(CInt(FuncionarioForm.codigo))
                        If (Not demitido Is Nothing) Then
                            MsgBox("Funcionário demitido!", MsgBoxStyle.Information)
                            Me.codigoFuncionarioTextBox.Focus()
                        Else
                            Me.codigoFuncionarioTextBox.Text = FuncionarioForm.codigo.ToString
                        End If
                    End If
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here after its codigo has been read.
                FuncionarioForm.Dispose()
            End If
        Else
            Me.codigoExameTextBox.Focus()
        End If
    End Sub

    Private Sub codigoFuncionarioTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoFuncionarioTextBox.TextChanged
        ' Runs on every change, including text set by Carregar and by the lookup dialog.
        ' Reassigning Text to the stored Codigo raises this handler again only when that string
        ' differs from what was typed.
        Dim funcionarioEncontrado As Funcionario = New FuncionarioBusiness().GetFuncionario(Me.codigoFuncionarioTextBox.Text)
        If (Not funcionarioEncontrado Is Nothing) Then
            Me.codigoFuncionarioTextBox.Text = funcionarioEncontrado.Codigo.ToString()
            Me.nomeFuncionarioTextBox.Text = funcionarioEncontrado.Nome
        Else
            Me.nomeFuncionarioTextBox.Text = ""
        End If
    End Sub

    Private Sub dataTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataTextBox.KeyDown
        ' Enter moves on to the time field only once some date text is present.
        If (Not String.IsNullOrEmpty(Me.dataTextBox.Text.Trim())) Then
            If e.KeyCode = Keys.Enter Then
                Me.horaTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub horaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles horaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        ' SoHora also receives the current text, so whether a key is accepted can depend on what
        ' has already been typed.
        key = Utils.SoHora(key, Me.horaTextBox.Text)
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoExameTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoExameTextBox.KeyDown
        ' Same pattern as the employee lookup: the code is filled in only when GetCadastroExame
        ' finds the picked exam. With text already present, any key moves focus to the date field.
        If String.IsNullOrEmpty(Me.codigoExameTextBox.Text.Trim()) Then
            If e.KeyCode = Keys.Enter Then
                Dim formExame As New PesquisaCadastroExameForm()
                Dim result As DialogResult
                result = formExame.ShowDialog()
                If (Not formExame.codigo Is Nothing) Then
                    Dim exame As CadastroExame = New CadastroExameBusiness().GetCadastroExame(CInt(formExame.codigo))
                    If (Not exame Is Nothing) Then
                        Me.codigoExameTextBox.Text = exame.Codigo
                    End If
                End If
                formExame.Dispose()
            End If
        Else
            Me.dataTextBox.Focus()
        End If
    End Sub

    Private Sub ConvocacaoExameForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. For example, a width of 1366 and
        ' a form 800 wide gives X = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Dim convocacaoExameBusinness As New ConvocacaoExameBusiness()
        ' The last record is loaded only when the table has rows; an empty table leaves the fields
        ' blank.
        Dim contar As Integer = convocacaoExameBusinness.GetContar()
        If (contar > 0) Then
            Me.convocacaoExameAtual = New ConvocacaoExameBusiness().GetLast()
            Me.Carregar(convocacaoExameAtual)
        End If

        Me.Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        ' The button and frame states come entirely from Utils.Trava, using the Inicio or Editar
        ' mode passed in.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
        Else
        End If
    End Sub

    ''' <summary>
    ''' Fills only the code, date and time boxes; the employee name and exam description follow
    ''' through the code boxes' TextChanged handlers. Nothing clears the same five boxes. A non-null
    ''' record must have a Data value, because .Value is read.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ConvocacaoExame)
        If (Not registro Is Nothing) Then
            Me.codigoTextBox.Text = registro.Codigo.ToString
            Me.codigoFuncionarioTextBox.Text = registro.Chapa.ToString
            Me.codigoExameTextBox.Text = registro.Exame.ToString
            Me.dataTextBox.Text = registro.Data.Value.ToString("dd/MM/yyyy")
            Me.horaTextBox.Text = registro.Hora.ToString
        Else
            Me.codigoTextBox.Text = ""
            Me.codigoFuncionarioTextBox.Text = ""
            Me.codigoExameTextBox.Text = ""
            Me.dataTextBox.Text = ""
            Me.horaTextBox.Text = ""
        End If
    End Sub

    Private Sub codigoExameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoExameTextBox.TextChanged
        If (Not String.IsNullOrEmpty(Me.codigoExameTextBox.Text.Trim())) Then
            ' The code is converted with CInt only when it is non-blank; a blank code clears the
            ' description without a lookup.
            Dim exameEncontrado As CadastroExame = New CadastroExameBusiness().GetCadastroExame(CInt(Me.codigoExameTextBox.Text.Trim()))
            If (Not exameEncontrado Is Nothing) Then
                Me.descricaoExameTextBox.Text = exameEncontrado.Nome
            Else
                Me.descricaoExameTextBox.Text = ""
            End If
        Else
            Me.descricaoExameTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode, clears the panel and proposes the next code as the stored maximum plus
    ''' one, so a maximum of 41 gives 42 and an empty table (0) gives 1. That code is what
    ''' AlimentaObjeto sends to Insert.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Me.Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(Me.principalPanel, Nothing)
        Dim codigo As Integer = New ConvocacaoExameBusiness().GetMaxCodigo()
        If (codigo = 0) Then
            codigo = 1
        Else
            codigo += 1
        End If
        Me.codigoTextBox.Text = codigo.ToString()

        Me.codigoFuncionarioTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Editing needs a record on screen, which is recognized by a non-empty code.
        If (Me.codigoTextBox.Text = "") Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao
            Me.Trava(EnumHelper.Botoes.Editar)
        End If
    End Sub

    ''' <summary>
    ''' After Novo, the record in memory is only the cleared screen, so the last stored record is
    ''' fetched. Otherwise convocacaoExameAtual is restored, which the navigation buttons keep
    ''' up to date.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If (Me.operacao = EnumHelper.OperacaoNet.Novo) Then
            Me.convocacaoExameAtual = New ConvocacaoExameBusiness().GetLast
        End If
        Me.Carregar(Me.convocacaoExameAtual)
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Deletes the record rebuilt from the screen after a Yes confirmation. On success the last
    ''' stored record is loaded; on failure the screen is left as it was. The button state is not
    ''' changed here.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If (Me.codigoTextBox.Text = "") Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim result As MsgBoxResult
        result = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If (result = MsgBoxResult.No) Then
            Exit Sub
        End If

        Me.convocacaoExameAtual = Me.AlimentaObjeto()
        Dim resultado As Boolean = New ConvocacaoExameBusiness().Delete(Me.convocacaoExameAtual)
        If (Not resultado) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            Me.convocacaoExameAtual = New ConvocacaoExameBusiness().GetLast
            Me.Carregar(Me.convocacaoExameAtual)
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Each of the employee and exam checks rejects only when both the code and its looked-up
        ' text are empty. The time is checked by horaTextBox_Validating instead.
        If (String.IsNullOrEmpty(Me.codigoFuncionarioTextBox.Text.Trim()) And String.IsNullOrEmpty(Me.nomeFuncionarioTextBox.Text.Trim())) Then
            MsgBox("O campo Funcionário é obrigatório.")
            Me.codigoFuncionarioTextBox.Focus()
            Exit Sub
        End If

        If (String.IsNullOrEmpty(Me.codigoExameTextBox.Text.Trim()) And String.IsNullOrEmpty(Me.descricaoExameTextBox.Text.Trim())) Then
            MsgBox("O campo Exame é obrigatório.")
            Me.codigoExameTextBox.Focus()
            Exit Sub
        End If

        If (String.IsNullOrEmpty(Me.dataTextBox.Text.Trim())) Then
            MsgBox("O campo Data é obrigatório.")
            Me.dataTextBox.Focus()
            Exit Sub
        End If

        Me.convocacaoExameAtual = Me.AlimentaObjeto()
        ' A positive VerificaRegistro result blocks the save for both new and edited records.
        Dim verificaRegistro As Integer = New ConvocacaoExameBusiness().VerificaRegistro(Me.convocacaoExameAtual)
        If (verificaRegistro > 0) Then
            MsgBox("Registro Já existente", MsgBoxStyle.Critical)
        Else
            Dim resultado As Boolean
            If (Me.operacao = EnumHelper.OperacaoNet.Novo) Then
                resultado = New ConvocacaoExameBusiness().Insert(Me.convocacaoExameAtual)
            Else
                resultado = New ConvocacaoExameBusiness().Update(Me.convocacaoExameAtual)
            End If

            ' Only a successful save returns the buttons to Inicio; after a failure the form stays
            ' in edit mode so the user can retry.
            If (Not resultado) Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Else
                Me.Trava(EnumHelper.Botoes.Inicio)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh record from the text boxes, trimming each value. An empty code becomes 0, and
    ''' the other empty fields become Nothing. CDate parses the date using the current culture's
    ''' date format.
    ''' </summary>
    Private Function AlimentaObjeto() As ConvocacaoExame
        Dim registro As New ConvocacaoExame()
        If (Not String.IsNullOrEmpty(Me.codigoTextBox.Text.Trim())) Then
            registro.Codigo = CInt(Me.codigoTextBox.Text.Trim())
        Else
            registro.Codigo = 0
        End If

        If (Not String.IsNullOrEmpty(Me.codigoFuncionarioTextBox.Text.Trim())) Then
            registro.Chapa = CInt(Me.codigoFuncionarioTextBox.Text.Trim())
        Else
            registro.Chapa = Nothing
        End If
        If (Not String.IsNullOrEmpty(Me.codigoExameTextBox.Text.Trim())) Then
            registro.Exame = CInt(Me.codigoExameTextBox.Text.Trim())
        Else
            registro.Exame = Nothing
        End If
        If (Not String.IsNullOrEmpty(Me.dataTextBox.Text.Trim())) Then
            registro.Data = CDate(Me.dataTextBox.Text.Trim())
        Else
            registro.Data = Nothing
        End If
        If (Not String.IsNullOrEmpty(Me.horaTextBox.Text.Trim())) Then
            registro.Hora = Me.horaTextBox.Text.Trim()
        Else
            registro.Hora = Nothing
        End If
        Return registro
    End Function

    Private Sub horaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles horaTextBox.KeyDown

        ' Enter on a filled time field moves focus to the toolbar with Salvar selected.
        If (Not String.IsNullOrEmpty(Me.horaTextBox.Text.Trim())) Then
            If e.KeyCode = Keys.Enter Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            End If
        End If

    End Sub

    Private Sub horaTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles horaTextBox.TextChanged
    End Sub

    Private Sub horaTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles horaTextBox.Validating
        ' When Utils.FormatTime rejects the text, e.Cancel = True keeps focus in the box until a
        ' valid time such as 12:30 is entered.
        If (Utils.FormatTime(CType(sender, TextBox)) = False) Then
            MsgBox("Formato inválido! Use 4 Números. Exemplo (12:30)", MsgBoxStyle.Information)
            sender.focus
            e.Cancel = True
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' The result is stored and shown even when it is Nothing, and Carregar then clears the
        ' fields.
        Dim registro As ConvocacaoExame = New ConvocacaoExameBusiness().GetFirst
        Me.convocacaoExameAtual = registro
        Me.Carregar(registro)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous needs a code on screen; when there is no earlier record, the current record and
        ' screen stay unchanged.
        If (Not String.IsNullOrEmpty(Me.codigoTextBox.Text.Trim())) Then
            Dim registro As ConvocacaoExame = New ConvocacaoExameBusiness().GetPrevious(CInt(Me.codigoTextBox.Text.Trim()))
            If (Not registro Is Nothing) Then
                Me.convocacaoExameAtual = registro
                Me.Carregar(registro)
            End If
        End If
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' Mirrors anteriorButton: without a later record the current one stays on screen.
        If (Not String.IsNullOrEmpty(Me.codigoTextBox.Text.Trim())) Then
            Dim registro As ConvocacaoExame = New ConvocacaoExameBusiness().GetNext(CInt(Me.codigoTextBox.Text.Trim()))
            If (Not registro Is Nothing) Then
                Me.convocacaoExameAtual = registro
                Me.Carregar(registro)
            End If
        End If
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim registro As ConvocacaoExame = New ConvocacaoExameBusiness().GetLast
        Me.convocacaoExameAtual = registro
        Me.Carregar(registro)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' Builds the printed listing from a report template file, with the company data and every
        ' call-up record from ListRelatorio.
        Dim report As New Stimulsoft.Report.StiReport

        ' Pega a Firma
        Dim dadosFirma As Firma = New FirmaBusiness().GetFirma()

        ' Busca a lista 
        Me.convocacaoExameList = New ConvocacaoExameBusiness().ListRelatorio()

        ' Carrega o relatorio
        Dim ArquivoRelatorio As String = "C:\SyveLio\Folha_Net\relatorios\relatorio_CadastroConvocacaoExame.mrt"
        report.Load(ArquivoRelatorio)

        ' Limpar os dados antes de atribuir
        report.Dictionary.Databases.Clear()

        ' Atribuir valor as variaveis
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("firma", dadosFirma)
        report.RegData("convocacaoExameList", convocacaoExameList)

        ' Exibe o relatório  
        report.Show()
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        ' When the search dialog returns a codigo, that record becomes the current one and is
        ' shown; the dialog is disposed either way.
        Dim pesquisaForm As New PesquisaConvocacaoExameForm()
        Dim result As DialogResult
        result = pesquisaForm.ShowDialog()
        If (Not pesquisaForm.codigo Is Nothing) Then
            Me.convocacaoExameAtual = New ConvocacaoExameBusiness().GetSingle(pesquisaForm.codigo)
            Me.Carregar(Me.convocacaoExameAtual)
        End If
        pesquisaForm.Dispose()
    End Sub

End Class
