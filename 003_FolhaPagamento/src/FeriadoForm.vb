' Maintains Feriado records, each a date plus a description, one at a time on a Windows Forms
' screen, using FeriadoBusiness to load, navigate, insert, update, delete and list them. The date
' text box acts as the record key: navigation, cancel and delete pass its text, or an object built
' from the fields, to the business layer. The new and edit buttons set operacao, and save and
' cancel read it to choose between insert and update and to decide which record to reload. Trava
' switches buttons and fields between browsing and editing through Utils.Trava.
Imports Business
Imports EnumHelper

Public Class FeriadoForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by the new button and to Alteracao by the edit button, and not reset after a
    ''' save, so it keeps the last choice until one of those buttons is pressed again.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Written only by the search button, holding the record picked there.
    ''' </summary>
    Dim feriadoAtual As Feriado

#End Region

#Region "Métodos"

    Private Sub FeriadoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; for example, a working width of
        ' 1920 and a form width of 800 give X = 560.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Opens on the last record; when GetLast returns Nothing, Carregar leaves the fields
        ' blank.
        Dim negocio As New FeriadoBusiness
        ' Pega o ultimo
        Dim registro As Feriado = negocio.GetLast

        ' Carrega
        Carregar(registro)

        ' Status dos botoes
        Trava(Botoes.Inicio)

        ' Focus
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub


    ''' <summary>
    ''' A Nothing record changes nothing, so when a business call finds no record the fields keep
    ''' whatever they showed before.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Feriado)
        If registro IsNot Nothing Then
            dataTextBox.Text = registro.DataFeriado
            descricaoTextBox.Text = registro.Descricao
        End If
    End Sub


    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' The date is locked only while an existing record is edited, because it identifies the
        ' record for Update and for the reload on cancel; in every other state, new entry
        ' included, it stays editable.
        If estado = Botoes.Editar And (operacao = OperacaoNet.Alteracao) Then
            dataTextBox.ReadOnly = True
            dataTextBox.BackColor = SystemColors.ControlLight
        Else
            dataTextBox.ReadOnly = False
            dataTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Clearing runs after Trava, so the new entry starts from empty fields.
        Limpar()
        dataTextBox.Focus()
    End Sub

    Private Sub Limpar()
        dataTextBox.Clear()
        descricaoTextBox.Clear()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty date is taken to mean no record is loaded.
        If dataTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            ' Trava campos
            Trava(Botoes.Editar)
            descricaoTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        ' Checks run in order: blank date, a date IsDate cannot parse, then blank description; the
        ' first failure shows a message, focuses that field and saves nothing.
        If dataTextBox.Text = "" Then
            MsgBox("Campo Data Feriado obrigatorio em branco!", MsgBoxStyle.Information)
            dataTextBox.Focus()
        ElseIf Not IsDate(dataTextBox.Text) Then
            MsgBox("Campo Data Feriado obrigatorio inválido!", MsgBoxStyle.Information)
            dataTextBox.Focus()
        ElseIf descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
        Else
            Dim registro As Feriado = AlimentaObjeto()
            Dim resultado As Boolean
            ' Any operation other than Novo is treated as an update.
            If operacao = OperacaoNet.Novo Then
                resultado = (New FeriadoBusiness).Insert(registro)
            Else
                resultado = (New FeriadoBusiness).Update(registro)
            End If
            ' On failure the form stays in edit mode so the user can correct and retry; on success
            ' it returns to browsing with the saved values still shown.
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Function AlimentaObjeto() As Feriado
        Dim registro As New Feriado

        registro.DataFeriado = dataTextBox.Text
        registro.Descricao = descricaoTextBox.Text

        Return registro
    End Function

    Private Sub dataFeriadoDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataFeriadoDateTimePicker.ValueChanged
        ' Writes only the date part of the picker into the text box, converted to text in the
        ' current culture's date format.
        dataTextBox.Text = dataFeriadoDateTimePicker.Value.Date
    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        ' Utils.SoNumeros returns 0 for a key to reject, and the key is then swallowed through
        ' e.Handled.
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
        ' Inserts the slash before the accepted key lands, so typing 1, 2, 0 gives "12/0";
        ' backspace (8) and rejected keys add nothing. Setting SelectionStart past the end puts
        ' the caret at the end, so the typed character follows the slash.
        If ((Len(dataTextBox.Text) = 2) Or (Len(dataTextBox.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            dataTextBox.Text = dataTextBox.Text & "/"
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If dataTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Delete receives an object built from the current fields, not a freshly loaded
            ' record.
            Dim registro As Feriado = AlimentaObjeto()
            Dim resultado As Boolean
            resultado = (New FeriadoBusiness).Delete(registro)
            If Not resultado Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' Shows the last remaining record; when none is left the fields stay empty because
                ' Limpar runs first.
                Dim negocio As New FeriadoBusiness
                Dim registro2 As Feriado = negocio.GetLast

                Limpar()
                Carregar(registro2)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        Dim registro As New Feriado
        ' A cancelled new entry goes back to the last record. Otherwise the record is reloaded by
        ' its date, which stays unchanged during an edit because the box is read-only, so unsaved
        ' description changes are discarded.
        If operacao = OperacaoNet.Novo Then
            registro = (New FeriadoBusiness).GetLast
        Else
            registro = (New FeriadoBusiness).GetFeriado(dataTextBox.Text)
        End If
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaFeriadoForm


        Dim resultado As DialogResult = pesquisaForm.ShowDialog

        ' The result is taken from codigo whatever the dialog returned.
        If pesquisaForm.codigo IsNot Nothing Then
            feriadoAtual = (New FeriadoBusiness).GetFeriado(pesquisaForm.codigo)

            Carregar(feriadoAtual)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after codigo has been read.
        pesquisaForm.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim negocio = New FeriadoBusiness
        Dim registro As Feriado = negocio.GetFirst

        Carregar(registro)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous and next need the current date as their reference, so nothing happens while it
        ' is empty.
        If dataTextBox.Text <> "" Then
            Dim negocio = New FeriadoBusiness
            Dim registro As Feriado = negocio.GetPrevious(dataTextBox.Text)

            Carregar(registro)
        End If
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If dataTextBox.Text <> "" Then
            Dim negocio = New FeriadoBusiness
            Dim registro As Feriado = negocio.GetNext(dataTextBox.Text)

            Carregar(registro)
        End If
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim negocio = New FeriadoBusiness
        Dim registro As Feriado = negocio.GetLast

        Carregar(registro)
    End Sub

    Private Sub dataTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataTextBox.KeyDown
        ' Enter moves focus along the chain date, picker, description, save button.
        If e.KeyCode = Keys.Enter Then
            dataFeriadoDateTimePicker.Focus()
        End If
    End Sub

    Private Sub dataFeriadoDateTimePicker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataFeriadoDateTimePicker.KeyDown
        If e.KeyCode = Keys.Enter Then
            descricaoTextBox.Focus()
        End If
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New Stimulsoft.Report.StiReport
        Dim feriadoList As List(Of Feriado) = (New FeriadoBusiness).List
        Dim dadosFirma As Firma = (New FirmaBusiness).GetFirma

        ' The report template is read from this fixed path.
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Feriado.mrt")

        ' Removing the template's database connections leaves only the data registered below as
        ' the report's sources.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("Feriado", feriadoList)

        report.Compile()
        report.Show()
    End Sub

    Private Sub FeriadoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus Neste Grupo
        botoesToolStrip.Focus()
        ' Repeats the focus setting done in Load, now that the form is visible and its controls
        ' can take focus.
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any FeriadoForm instance is open, this one included once shown; the function
        ' declares no return type, so it returns Object.
        If Application.OpenForms.OfType(Of FeriadoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
