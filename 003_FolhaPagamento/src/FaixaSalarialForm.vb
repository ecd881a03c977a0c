' Maintains salary bands ("faixas") one record at a time, working together with
' FaixaSalarialBusiness for storage and Utils for toolbar locking and key filtering. Carregar
' copies a FaixaSalarial into the controls, and AlimentaObjeto builds one back from them. The
' operacao field, set by the New or Alter buttons, decides whether Save inserts or updates and
' whether the code box is editable. CodigoAnterior keeps the code last loaded or saved, so Cancel
' can reload it. The form also prints two Stimulsoft reports filtered by active status, and opens
' a password-gated Excel import.
Imports Business
Imports System.Windows.Forms
Imports EnumHelper
Imports Stimulsoft.Report
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Text.RegularExpressions

Public Class FaixaSalarialForm

    ''' <summary>
    ''' Current record. Load, Cancel and Delete replace it, and Save rebuilds it from the controls.
    ''' </summary>
    Private faixaSalarial As FaixaSalarial = New FaixaSalarial
    ''' <summary>
    ''' Set only by the New and Alter buttons. It decides insert versus update in Save, the reload
    ''' target in Cancel, and whether the code box is editable in Trava.
    ''' </summary>
    Private operacao As OperacaoNet = Nothing
    ''' <summary>
    ''' Code of the record last shown by Carregar or stored by Save. Cancel reloads by it, and
    ''' AlimentaObjeto copies it into the object it builds.
    ''' </summary>
    Private CodigoAnterior As String
    ''' <summary>
    ''' Returns True when any FaixaSalarialForm is in Application.OpenForms, including the instance
    ''' making the call if it is already open.
    ''' </summary>
    Public Function VerificaAbertura()
        'Verifica Formulario já aberto
        Dim formulario = Application.OpenForms().OfType(Of FaixaSalarialForm)()
        If formulario.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Centers the form, sets up the import button, runs the table check, then shows the last
    ''' record in the idle toolbar state.
    ''' </summary>
    Private Sub FaixaSalarialForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal

        'Centraliza Formulário
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()

        ' The Excel import button is visible only when the shared Empresa value is 45. Every other
        ' value hides it.
        If Business.[Shared].Empresa = 45 Then
            importarExcelButton.Visible = True
        Else
            importarExcelButton.Visible = False
        End If

        Dim verifica_tab_afp_AI19 As Boolean = New FaixaSalarialBusiness().VerificaTabelaAFPAI19()

        ' The table alteration runs only when VerificaTabelaAFPAI19 reports True.
        If verifica_tab_afp_AI19 = True Then
            Dim altera_tab_afp_AI19 As Boolean = New FaixaSalarialBusiness().AlteraTableAFPAI19()
        End If

        'Carregar
        faixaSalarial = New FaixaSalarialBusiness().GetLast()
        Carregar(faixaSalarial)

        Trava(Botoes.Inicio)

        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub
    ''' <summary>
    ''' Copies every field into the controls. A Nothing record leaves all controls and
    ''' CodigoAnterior untouched, so navigating past either end keeps the current record on screen.
    ''' </summary>
    Private Sub Carregar(ByVal faixaSalarial As FaixaSalarial)
        If faixaSalarial Is Nothing Then Exit Sub
        CodigoAnterior = faixaSalarial.Codigo
        Me.faixaTextBox.Text = faixaSalarial.Codigo
        ' FormatNumber gives two decimals with the current culture's separators, matching what the
        ' Validating handlers produce for edited text.
        Me.valorTextBox.Text = FormatNumber(faixaSalarial.Valor, 2)
        Me.anosTextBox.Text = faixaSalarial.Anos
        Me.porcentagemTextBox.Text = FormatNumber(faixaSalarial.Porcentagem, 2)
        Me.observacaoTextBox.Text = faixaSalarial.Observacao
        Me.leiDeReferenciaTextBox.Text = faixaSalarial.ReferenciaLei
        Me.nivelTextBox.Text = faixaSalarial.Nivel
        Me.estagioTextBox.Text = faixaSalarial.Padrao
        Me.numeroTextBox.Text = faixaSalarial.Classe
        Me.ano1TextBox.Text = faixaSalarial.Ano1
        Me.ano2TextBox.Text = faixaSalarial.Ano2
        Me.mesesTextBox.Text = faixaSalarial.Meses

        ' Combo index 1 means active and index 0 means inactive. AlimentaObjeto reads the same
        ' mapping back.
        If faixaSalarial.FaixaAtiva Then
            Me.faixaSalarialComboBox.SelectedIndex = 1
        Else
            Me.faixaSalarialComboBox.SelectedIndex = 0
        End If
        Me.referenciaTextBox.Text = faixaSalarial.Referencia
        ' A SalarioMinimo of Nothing shows as unchecked, the same as False.
        If faixaSalarial.SalarioMinimo Is Nothing Then
            Me.salarioMinimoCheckBox.CheckState = CheckState.Unchecked
        Else
            If faixaSalarial.SalarioMinimo Then
                Me.salarioMinimoCheckBox.CheckState = CheckState.Checked
            Else
                Me.salarioMinimoCheckBox.CheckState = CheckState.Unchecked
            End If
        End If

    End Sub
    ''' <summary>
    ''' Delegates enabling of toolbar buttons and the frame to Utils.Trava. In edit mode it then
    ''' unlocks the code box only for a new record. During alteration the box stays read-only, so
    ''' the code being saved stays equal to CodigoAnterior.
    ''' </summary>
    Private Sub Trava(ByVal botao As Botoes)
        Utils.Trava(Me.botoesToolStrip, botao, principalFrame, Nothing)
        If botao = Botoes.Editar Then
            If Me.operacao = OperacaoNet.Novo Then
                Me.faixaTextBox.ReadOnly = False
                Me.faixaTextBox.BackColor = Color.White
            ElseIf Me.operacao = OperacaoNet.Alteracao Then
                Me.faixaTextBox.ReadOnly = True
                Me.faixaTextBox.BackColor = SystemColors.ControlLight
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the operation before Trava, because Trava reads it to unlock the code box. It then
    ''' clears the panel and defaults the band to active.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        Me.operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Utils.Limpar(Me.principalPanel, Nothing)
        Me.faixaSalarialComboBox.SelectedIndex = 1
        Me.faixaTextBox.Focus()
    End Sub
    ''' <summary>
    ''' Resets the edit fields and sets the combo to no selection. Index -1 makes Save's "Faixa
    ''' Salarial Ativa" check stop the next save until a value is chosen.
    ''' </summary>
    Private Sub Limpar()
        Me.faixaTextBox.Clear()
        Me.valorTextBox.Clear()
        Me.anosTextBox.Clear()
        Me.porcentagemTextBox.Clear()
        Me.observacaoTextBox.Clear()
        Me.ano1TextBox.Clear()
        Me.ano2TextBox.Clear()
        Me.mesesTextBox.Clear()
        Me.leiDeReferenciaTextBox.Clear()
        Me.nivelTextBox.Clear()
        Me.numeroTextBox.Clear()
        Me.estagioTextBox.Clear()
        Me.faixaSalarialComboBox.SelectedIndex = -1
        Me.salarioMinimoCheckBox.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Leaves the loaded values in place and only unlocks them. The code box stays read-only
    ''' through Trava.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        Me.operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        Me.valorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' After a cancelled New there is no stored record for the typed code, so the last record is
    ''' shown. After an alteration, the record is re-read by CodigoAnterior, which discards the
    ''' edits.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If Me.operacao = OperacaoNet.Novo Then
            Me.faixaSalarial = New FaixaSalarialBusiness().GetLast()
        Else
            Me.faixaSalarial = New FaixaSalarialBusiness().GetFaixaSalarial(CodigoAnterior, False)
        End If
        Carregar(Me.faixaSalarial)
        Trava(Botoes.Inicio)
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then refuses to delete while employees still reference the band.
    ''' Otherwise it deletes the record built from the current controls.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        Dim resp = MsgBox("Tem certeza que deseja excluir a faixa " & Me.faixaTextBox.Text & " ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exclusão de Arquivo")
        If resp = MsgBoxResult.Yes Then

            ' Counts employees using this band code. Any count above zero blocks the deletion and
            ' shows the count in the message.
            Dim resultado As String = New FuncionarioBusiness().VerificaFaixaSalarial(faixaTextBox.Text)

            If resultado > 0 Then
                MsgBox("A faixa não pode ser excluída, existe(m) " & resultado & " funcionário(s) cadastrado(s) com a mesma!")
                Exit Sub
            End If

            Me.faixaSalarial = AlimentaObjeto()
            resultado = New FaixaSalarialBusiness().Delete(Me.faixaSalarial)
            If Not CBool(resultado) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        ' Whatever the user answers, the last record is reloaded afterwards; with none left the
        ' fields are cleared.
        Me.faixaSalarial = New FaixaSalarialBusiness().GetLast()
        If Me.faixaSalarial Is Nothing Then Limpar()
        Carregar(Me.faixaSalarial)
    End Sub

    ''' <summary>
    ''' Builds a FaixaSalarial from the controls, turning locale-formatted numbers into dot-decimal
    ''' strings and the combo and checkbox into flags.
    ''' </summary>
    Public Function AlimentaObjeto() As FaixaSalarial
        Dim faixa As FaixaSalarial = New FaixaSalarial()
        faixa.CodigoAnterior = CodigoAnterior
        ' Only the code is trimmed. All other text fields are stored as typed.
        faixa.Codigo = Trim(Me.faixaTextBox.Text)
        ' Dots are removed as thousands separators, then the comma becomes the decimal point. For
        ' example, "1.234,56" becomes "1234,56" and then "1234.56".
        faixa.Valor = (Me.valorTextBox.Text).Replace(".", "").Replace(",", ".")
        faixa.Anos = Me.anosTextBox.Text
        ' Only the comma is replaced. For example, "12,50" becomes "12.50".
        faixa.Porcentagem = (Me.porcentagemTextBox.Text).Replace(",", ".")
        ' Line breaks are removed without adding a space. For example, "a" CR LF "b" is stored as
        ' "ab".
        faixa.Observacao = Me.observacaoTextBox.Text.Replace(vbCr, "").Replace(vbLf, "")
        faixa.Ano1 = Me.ano1TextBox.Text
        faixa.Ano2 = Me.ano2TextBox.Text
        faixa.Meses = Me.mesesTextBox.Text
        faixa.ReferenciaLei = Me.leiDeReferenciaTextBox.Text
        faixa.Nivel = Me.nivelTextBox.Text
        faixa.Classe = Me.numeroTextBox.Text
        faixa.Padrao = Me.estagioTextBox.Text
        If Me.faixaSalarialComboBox.SelectedIndex = 1 Then
            faixa.FaixaAtiva = 1
        Else
            faixa.FaixaAtiva = 0
        End If

        faixa.Referencia = Me.referenciaTextBox.Text

        If Me.salarioMinimoCheckBox.CheckState = CheckState.Checked Then
            faixa.SalarioMinimo = True
        Else
            faixa.SalarioMinimo = False
        End If

        Return faixa

    End Function

    ''' <summary>
    ''' Utils.SoDecimal returns 0 for a key it rejects. Setting Handled then keeps the character out
    ''' of the box. The numeric boxes below follow the same pattern with Utils.SoNumeros.
    ''' </summary>
    Private Sub porcentagemTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles porcentagemTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub porcentagemTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles porcentagemTextBox.Validating
        ' Reformats the percentage to two decimals when focus leaves the box.
        sender.Text = Utils.FormatDecimal(sender.Text, 2)
    End Sub
    Private Sub valorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub nivelTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nivelTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub numeroTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub estagioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles estagioTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ano1TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano1TextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ano2TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano2TextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub anosTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles anosTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub mesesTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mesesTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Delete clears the selection, which Save then reports as blank. Enter moves on to the first
    ''' year box. Every other key is ignored here.
    ''' </summary>
    Private Sub faixaSalarialComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixaSalarialComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                Me.faixaSalarialComboBox.SelectedIndex = -1
                Exit Sub
            Case Keys.Enter
            Case Else
                Exit Sub
        End Select
        Me.botoesToolStrip.Focus()
        Me.ano1TextBox.Focus()
    End Sub

    ''' <summary>
    ''' Checks the three required inputs in order and stops at the first one that is blank. It then
    ''' inserts or updates, and after that calls ATUALIZA on the same object.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        If Me.faixaTextBox.Text = "" Then
            MsgBox("Campo Faixa obrigatório em branco!", MsgBoxStyle.Information)
            Me.faixaTextBox.Focus()
            Exit Sub
        End If
        If Me.valorTextBox.Text = "" Then
            MsgBox("Campo Valor obrigatório em branco!", MsgBoxStyle.Information)
            Me.valorTextBox.Focus()
            Exit Sub
        End If

        If Me.faixaSalarialComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Faixa Salarial Ativa obrigatório em branco!", MsgBoxStyle.Information)
            Me.faixaSalarialComboBox.Focus()
            Exit Sub
        End If

        Dim ret As Boolean
        Me.faixaSalarial = AlimentaObjeto()
        If Me.operacao = OperacaoNet.Novo Then
            ' Only new records are checked for a duplicate code. A count above zero aborts before
            ' any insert.
            Dim verifica_existe = New FaixaSalarialBusiness().VerificaCodigo(faixaTextBox.Text)
            If verifica_existe > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                Me.faixaTextBox.Focus()
                Exit Sub
            End If
            ret = New FaixaSalarialBusiness().Insert(Me.faixaSalarial)
        Else
            ret = New FaixaSalarialBusiness().Update(Me.faixaSalarial)
        End If

        ' ATUALIZA runs after Insert or Update whatever their result. Its failure is reported
        ' first and clears the fields, so in that case the save result is never shown.
        Dim ref As Object = New FaixaSalarialBusiness().ATUALIZA(faixaSalarial)

        If ref = False Then
            MsgBox("Erro ao Atualizar!", MsgBoxStyle.Critical)
            Limpar()
            Exit Sub
        End If

        If Not ret Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Tracks the saved code so that a later Cancel reloads this record. The toolbar then
        ' returns to the idle state.
        CodigoAnterior = Me.faixaSalarial.Codigo
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaFaixaSalarialForm As PesquisaFaixaSalarialForm = New PesquisaFaixaSalarialForm()
        Dim result As DialogResult = pesquisaFaixaSalarialForm.ShowDialog()
        pesquisaFaixaSalarialForm.Dispose()
        ' A search closed without a choice leaves codigo as Nothing, and the current record stays
        ' on screen.
        If pesquisaFaixaSalarialForm.codigo Is Nothing Then
            Exit Sub
        End If
        Dim faixaSalarial As FaixaSalarial = New FaixaSalarialBusiness().GetFaixaSalarial(pesquisaFaixaSalarialForm.codigo, False)
        Carregar(faixaSalarial)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim faixaSalarial As FaixaSalarial = New FaixaSalarialBusiness().GetFirst()
        Carregar(faixaSalarial)
    End Sub

    ''' <summary>
    ''' Previous and Next step relative to the code in the box, so they do nothing while it is
    ''' empty. A Nothing result at either end leaves the screen unchanged through Carregar.
    ''' </summary>
    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If Me.faixaTextBox.Text = "" Then Exit Sub
        Dim faixaSalarial As FaixaSalarial = New FaixaSalarialBusiness().GetPrevious(faixaTextBox.Text)
        Carregar(faixaSalarial)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If Me.faixaTextBox.Text = "" Then Exit Sub
        Dim faixaSalarial As FaixaSalarial = New FaixaSalarialBusiness().GetNext(faixaTextBox.Text)
        Carregar(faixaSalarial)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim faixaSalarial As FaixaSalarial = New FaixaSalarialBusiness().GetLast()
        Carregar(faixaSalarial)
    End Sub

    ''' <summary>
    ''' Enter moves focus through the fields in this order: code, value, reference, law reference,
    ''' level, number, stage, active combo, year 1, year 2, years, months, percentage, observation,
    ''' and finally the Save button.
    ''' </summary>
    Private Sub faixaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorTextBox.Focus()
        End If
    End Sub

    Private Sub valorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles valorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            referenciaTextBox.Focus()
        End If
    End Sub

    Private Sub leiDeReferenciaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles leiDeReferenciaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            nivelTextBox.Focus()
        End If
    End Sub

    Private Sub nivelTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nivelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            numeroTextBox.Focus()
        End If
    End Sub

    Private Sub numeroTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numeroTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            estagioTextBox.Focus()
        End If
    End Sub

    Private Sub estagioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles estagioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixaSalarialComboBox.Focus()
        End If
    End Sub

    Private Sub ano1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ano2TextBox.Focus()
        End If
    End Sub

    Private Sub ano2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            anosTextBox.Focus()
        End If
    End Sub

    Private Sub anosTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles anosTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            mesesTextBox.Focus()
        End If
    End Sub

    Private Sub mesesTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mesesTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            porcentagemTextBox.Focus()
        End If
    End Sub

    Private Sub porcentagemTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles porcentagemTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            observacaoTextBox.Focus()
        End If
    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Focus set during Load may not take effect before the form is visible, so it is set again
    ''' once the form is shown.
    ''' </summary>
    Private Sub FaixaSalarialForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    ''' <summary>
    ''' An empty value becomes 0 before formatting, so the box always holds a two-decimal number,
    ''' such as "0,00" under a comma-decimal culture.
    ''' </summary>
    Private Sub valorTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles valorTextBox.Validating
        If valorTextBox.Text = "" Then
            valorTextBox.Text = 0
        End If
        valorTextBox.Text = FormatNumber(valorTextBox.Text, 2)
    End Sub

    Private Sub referenciaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles referenciaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            leiDeReferenciaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prints the summary report. The filter fragment is passed to ListRelatorio, and the list and
    ''' company data are registered under the names the template uses.
    ''' </summary>
    Private Sub imprimirDetalhadoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirDetalhadoButton.Click

        'Criar um objeto de relatório
        Dim report As StiReport = New StiReport
        Dim strFiltro As String = ""

        ' The two status checkboxes exclude each other through their CheckedChanged handlers. So
        ' at most one filter applies, and with neither checked every band is listed.
        If simCheckBox.CheckState = CheckState.Checked Then
            strFiltro = "AND FaixaAtiva = 1"
        End If

        If naoCheckBox.CheckState = CheckState.Checked Then
            strFiltro = "AND FaixaAtiva = 0"
        End If

        Dim Lista As List(Of FaixaSalarial) = New FaixaSalarialBusiness().ListRelatorio(strFiltro)
        Dim Firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        'Carregar um arquivo de relatório
        report.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_FaixaSalarial.mrt")

        ' The template must define a "usuario" variable, or this lookup fails.
        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        report.RegData("Firma", Firma)
        report.RegData("FaixaSalarial", Lista)

        'Compilar o relatório
        report.Compile()

        'Mostrar um relatório
        report.Show()

    End Sub

    ''' <summary>
    ''' Same flow as the summary report, but loads the detailed template.
    ''' </summary>
    Private Sub detalhadoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detalhadoButton.Click

        'Criar um objeto de relatório
        Dim report As StiReport = New StiReport
        Dim strFiltro As String = ""

        If simCheckBox.CheckState = CheckState.Checked Then
            strFiltro = "AND FaixaAtiva = 1"
        End If

        If naoCheckBox.CheckState = CheckState.Checked Then
            strFiltro = "AND FaixaAtiva = 0"
        End If

        Dim Lista As List(Of FaixaSalarial) = New FaixaSalarialBusiness().ListRelatorio(strFiltro)
        Dim Firma As Business.Firma = New Business.FirmaBusiness().GetFirma()
        'Carregar um arquivo de relatório
        report.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_FaixaSalarialDetalhado.mrt")

        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        report.RegData("Firma", Firma)
        report.RegData("FaixaSalarial", Lista)

        'Compilar o relatório
        report.Compile()

        'Mostrar um relatório
        report.Show()

    End Sub
    ''' <summary>
    ''' Splits a value into its first run of letters and the digits that follow. For example, "AB12"
    ''' gives ("AB", 12), and "x-CD7y" gives ("CD", 7). Without a match it returns the whole value
    ''' with 0. Convert.ToInt32 throws OverflowException when the digits exceed the Int32 range.
    ''' </summary>
    Public Function KeyFunc(ByVal value As String) As Tuple(Of String, Integer)
        ' Here we call Regex.Match.
        Dim match As Match = Regex.Match(value, "([A-Za-z]+)(\d+)")

        ' Here we check the Match instance.
        If match.Success Then
            ' Finally, we get the Group value.
            Dim key As String = match.Groups(1).Value

            ' Get second group value and cast to integer.
            Dim number As Integer = Convert.ToInt32(match.Groups(2).Value)

            Return New Tuple(Of String, Integer)(key, number)
        End If


        Return New Tuple(Of String, Integer)(value, 0)
    End Function

    ''' <summary>
    ''' Disables the form while the report options popup is open. The report Cancel button enables
    ''' it again.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Me.Enabled = False
        Me.principalFlyoutPanel.FlyoutPanel.ShowPopup()
        Me.ToolStrip1.Focus()
    End Sub

    Private Sub cancelarRelatorioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarRelatorioButton.Click
        Me.Enabled = True
        Me.FlyoutPanel1.HideBeakForm()
        Me.botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' A checked box clears the other one. Unchecking a box leaves the other box as it is.
    ''' </summary>
    Private Sub simCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles simCheckBox.CheckedChanged
        If simCheckBox.CheckState = CheckState.Checked Then
            naoCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub naoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles naoCheckBox.CheckedChanged
        If naoCheckBox.CheckState = CheckState.Checked Then
            simCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Asks for a password that depends on the current date. An empty entry, which is also what a
    ''' cancelled InputBox returns, exits silently.
    ''' </summary>
    Private Sub importarExcelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importarExcelButton.Click

        Dim Senha As String = InputBox("Digite a senha", "BWFolhaPagamento")
        If Senha = "" Then Exit Sub

        ' The expected password is the sum of today's day and month, multiplied by a fixed factor
        ' and compared as a decimal string. So it changes from day to day.
        Dim constante As Integer = (DateTime.Now.Day + DateTime.Now.Month) * 9512

        If Not Senha = CStr(constante) Then
            MsgBox("Senha inválida!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The import dialog is modal. Control returns here only after it closes.
        Dim importarFaixaExcel As ImportarFaixaSalarialExcelForm = New ImportarFaixaSalarialExcelForm()
        Dim result As DialogResult = importarFaixaExcel.ShowDialog()
        Application.DoEvents() ' para a barra rodar!

    End Sub

End Class
