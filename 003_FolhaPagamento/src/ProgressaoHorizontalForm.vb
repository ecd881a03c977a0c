' Windows Forms screen for maintaining horizontal-progression bands, each with a band code, a
' value, a reference law and an observation. On load it shows the last record from the business
' layer. The operacao field remembers whether New or Alter was pressed, so Save chooses between
' Insert and Update and Trava decides whether the band code can be edited. After a successful
' save, the value is also copied into table AFPAI07 when that band already exists there. Enter key
' handlers move focus field by field, ending on Save.
Imports Business
Imports System.Linq

Public Class ProgressaoHorizontalForm

#Region "Atributos"

    ''' <summary>
    ''' Holds the record last loaded or built from the fields; GetLast, search, save, delete and
    ''' cancel all replace it.
    ''' </summary>
    Private progressao As New ProgressaoHorizontal
    ''' <summary>
    ''' Set only by the New and Alter buttons; Trava, Save and Cancel read it to pick their branch.
    ''' </summary>
    Private operacao As New EnumHelper.OperacaoNet

#End Region

#Region "Construtor"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Método para verificar se o formulário está aberto"

    ''' <summary>
    ''' Any open instance counts, including this one once it has been shown.
    ''' </summary>
    Function VerificaAbertura()

        Dim exists = Application.OpenForms().OfType(Of ProgressaoHorizontalForm).Any

        If (exists) Then
            Return True
        Else
            Return False
        End If

    End Function
#End Region

#Region "Métodos Auxiliares"

    Private Sub ProgressaoSalarialForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area, which excludes the taskbar; e.g.
        ' (1920 - 800) / 2 gives a left edge of 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()

        Me.progressao = New Business.ProgressaoHorizontalBusiness().GetLast()
        ' Carregar skips a Nothing record, so an empty table leaves the fields as they were.
        Me.Carregar(Me.progressao)

        Me.Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

    Private Sub Carregar(ByVal progressao As ProgressaoHorizontal)

        If Not progressao Is Nothing Then
            Me.faixaTextBox.Text = progressao.Codigo
            ' Two decimals, e.g. 1234.5 shows as 1234.50 with the current culture's separators.
            Me.valorTextBox.Text = FormatNumber(progressao.Valor, 2)
            Me.leiDeReferenciaTextBox.Text = progressao.LeiReferencia
            Me.observacaoTextBox.Text = progressao.Observacao
        End If

    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(botoesToolStrip, botoes, Me.principalFrame, Nothing)

        ' In edit mode the band code is writable only for a new record; on Alter it stays locked
        ' because Cancel reloads by that text and AFPAI07 is updated by it.
        If botoes = EnumHelper.Botoes.Editar Then
            If Me.operacao = EnumHelper.OperacaoNet.Novo Then
                faixaTextBox.ReadOnly = False
                faixaTextBox.BackColor = Color.White
            ElseIf Me.operacao = EnumHelper.OperacaoNet.Alteracao Then
                faixaTextBox.ReadOnly = True
                faixaTextBox.BackColor = SystemColors.ControlLight
            End If
        Else
            ' Every non-edit state resets the code box to writable and white.
            faixaTextBox.ReadOnly = False
            faixaTextBox.BackColor = Color.White
        End If

    End Sub

    Private Sub ProgressaoSalarialForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        Me.operacao = EnumHelper.OperacaoNet.Novo
        Me.Trava(EnumHelper.Botoes.Editar)
        ' Clears the panel so the new band starts from empty fields.
        Utils.Limpar(principalPanel, Nothing)
        faixaTextBox.Focus()

    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Me.Trava(EnumHelper.Botoes.Editar)

    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        'Semaforo dos campos obrigatórios
        If Me.faixaTextBox.Text = "" Then
            MsgBox("Campo Faixa obrigatório em branco!", MsgBoxStyle.Information)
            faixaTextBox.Focus()
            Exit Sub
        End If
        If Me.valorTextBox.Text = "" Then
            MsgBox("Campo Valor obrigatório em branco!", MsgBoxStyle.Information)
            valorTextBox.Focus()
            Exit Sub
        End If

        'Alimenta objeto com os valores informados ****************************


        progressao = Me.AlimentaObjeto()

        ' True when Insert or Update reports success.
        Dim retorno As Boolean

        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            ' A result above zero means the code already exists, so a duplicate band is refused
            ' before Insert.
            Dim existe As Integer = New Business.ProgressaoHorizontalBusiness().VerificaCodigo(faixaTextBox.Text)
            If existe > 0 Then
                MsgBox("Faixa para Progressão Horizontal já cadastrada!", MsgBoxStyle.Information)
                faixaTextBox.Focus()
                Exit Sub
            End If
            retorno = New Business.ProgressaoHorizontalBusiness().Insert(progressao)
        Else
            retorno = New Business.ProgressaoHorizontalBusiness().Update(progressao)
        End If

        If Not retorno Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else


            ' = -=-=-=-=-= ATUALIZA VALOR DA PROGRESSAO HORIZONTAL QUE ESTÁ NA TABELA AFPAI07 (VALOR DO CARGO) -=-=-=-=-=-=-
            If (faixaTextBox.Text <> "") Then
                ' A result above zero means AFPAI07 already has this band; otherwise only the
                ' progression table changes.
                Dim codigoBuscaAFPAI07 As Integer = New Business.ProgressaoHorizontalBusiness().VerificaFaixaAFPAI07(faixaTextBox.Text)
                If (codigoBuscaAFPAI07 > 0) Then  'ATUALIZA SE JÁ TIVER 
                    Dim retornoAtulizacaoAFPAI07 As Boolean
                    ' The text was already formatted by Validating, and CDec reads it under the
                    ' same culture.
                    Dim valorProgHorizontal = CDec(Me.valorTextBox.Text)

                    retornoAtulizacaoAFPAI07 = New Business.ProgressaoHorizontalBusiness().UpdateAFPAI07(faixaTextBox.Text, valorProgHorizontal)
                    ' The main record is already saved at this point, so a failure here leaves the
                    ' form in edit mode over a stored record.
                    If Not retornoAtulizacaoAFPAI07 Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            End If

            ' The start state returns only after both the save and any AFPAI07 update succeed.
            Me.Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub
    Function AlimentaObjeto() As ProgressaoHorizontal

        Dim progressao As New ProgressaoHorizontal

        progressao.Codigo = faixaTextBox.Text
        progressao.Valor = CDec(valorTextBox.Text)
        progressao.LeiReferencia = Me.leiDeReferenciaTextBox.Text
        ' Carriage returns and line feeds are removed, so "a" + CR + LF + "b" is stored as "ab".
        progressao.Observacao = Me.observacaoTextBox.Text.Replace(Chr(13), "").Replace(Chr(10), "")

        Return progressao

    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        ' Answering No stops before anything is deleted.
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The record to delete is rebuilt from the screen fields, not taken from the stored
        ' object.
        progressao = Me.AlimentaObjeto()
        If Not New Business.ProgressaoHorizontalBusiness().Delete(progressao) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Shows the last remaining record after the delete.
        progressao = New Business.ProgressaoHorizontalBusiness().GetLast()
        Me.Carregar(progressao)

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' A canceled New reloads the last record because the typed code may not exist. A canceled
        ' Alter rereads the locked code, discarding edits.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            progressao = New Business.ProgressaoHorizontalBusiness().GetLast()
        Else
            progressao = New Business.ProgressaoHorizontalBusiness().GetProgressaoHorizontal(Me.faixaTextBox.Text)
        End If

        Me.Carregar(progressao)
        Me.Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim formPesquisa As New PesquisaProgressaoHorizontalForm()
        Dim resultado As DialogResult = formPesquisa.ShowDialog()
        ' Nothing here means no row was chosen in the search form.
        If Not formPesquisa.codigo Is Nothing Then
            progressao = New Business.ProgressaoHorizontalBusiness().GetProgressaoHorizontal(formPesquisa.codigo)
            Me.Carregar(progressao)
        End If
        ' A form shown with ShowDialog is hidden rather than disposed on close, so it is released
        ' here.
        formPesquisa.Dispose()

    End Sub

    Private Sub faixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixaTextBox.KeyDown

        ' Enter moves from band to value, then to reference law, then to observation, and finally
        ' to Save.
        If e.KeyCode = Keys.Enter Then
            Me.valorTextBox.Focus()
        End If

    End Sub

    Private Sub valorTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles valorTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.leiDeReferenciaTextBox.Focus()
        End If

    End Sub

    Private Sub valorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valorTextBox.KeyPress

        ' Character code of the typed key; SoDecimal returns 0 for keys it rejects.
        Dim valor As Short = Asc(e.KeyChar)

        valor = Utils.SoDecimal(valor, sender)
        ' Marking the event handled drops the rejected key from the box.
        If valor = 0 Then e.Handled = True

    End Sub

    Private Sub valorTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles valorTextBox.Validating

        If Me.valorTextBox.Text = "" Then
            ' An empty value becomes 0, which the next line formats as 0.00.
            Me.valorTextBox.Text = 0
        End If
        Me.valorTextBox.Text = FormatNumber(Me.valorTextBox.Text, 2)

    End Sub

    Private Sub leiDeReferenciaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles leiDeReferenciaTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.observacaoTextBox.Focus()
        End If

    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Ends the Enter chain with the Save button selected on the toolbar.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If

    End Sub

#End Region

End Class
