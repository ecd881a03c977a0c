' Runs a supplier maintenance screen that browses, creates, edits, deletes and prints supplier
' records, with each data access going through a fresh FornecedorBusiness instance. Every handler
' that shows a record passes it to Carregar, which fills the three text boxes or clears the panel
' when given Nothing. The operacao field is set by the New and Alter handlers and later read by
' Trava, Salvar and Cancelar to tell a new record from an edit. Trava switches the toolbar and
' panel between the browsing (Inicio) and editing (Editar) states, and saving or cancelling
' returns them to Inicio.
Imports Business
Imports DevExpress.XtraPrinting

Public Class FornecedorForm

    'Atributos
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Only pesquisarButton_Click assigns this field; the other handlers declare locals of the same
    ''' name that shadow it.
    ''' </summary>
    Private fornecedores As Fornecedor

    ''' <summary>
    ''' Centers the form in the primary screen's working area, then shows the last supplier with the
    ''' toolbar in its browsing state.
    ''' </summary>
    Private Sub FornecedoresForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Dim fornecedores As Fornecedor
        fornecedores = New FornecedorBusiness().GetLast()

        Carregar(fornecedores)
        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' When given Nothing, as GetLast returns when no supplier exists, every field in
    ''' principalPanel is cleared instead.
    ''' </summary>
    Private Sub Carregar(ByVal fornecedores As Fornecedor)
        If (fornecedores IsNot Nothing) Then
            codigoTextBox.Text = fornecedores.Codigo
            digitoTextBox.Text = fornecedores.Digito
            razaoSocialTextBox.Text = fornecedores.RazaoSocial
        Else
            Utils.Limpar(principalPanel, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is ignored: a record loads only when the search form left a non-Nothing
    ''' codigo, which CInt converts. The dialog is disposed explicitly because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pesquisarButton.Click

        Dim pesquisa As PesquisaFornecedorForm
        pesquisa = New PesquisaFornecedorForm()

        Dim result As DialogResult = pesquisa.ShowDialog()

        If (pesquisa.codigo IsNot Nothing) Then
            fornecedores = New FornecedorBusiness().GetFornecedor(CInt(pesquisa.codigo))
            Carregar(fornecedores)
        End If
        pesquisa.Dispose()

    End Sub

    ''' <summary>
    ''' After Utils.Trava sets the toolbar, the code and digit boxes become read-only only while an
    ''' existing record is being edited, so its key cannot change. In every other state, Inicio
    ''' included, they are writable with a white background.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
            digitoTextBox.ReadOnly = True
            digitoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
            digitoTextBox.ReadOnly = False
            digitoTextBox.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' operacao must be set before Trava, or Trava would lock the code boxes if the previous
    ''' operation was an edit.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)

        ' The panel is cleared before the suggested code is written; the suggestion is
        ' GeraCodigo() + 1, so a result of 57 proposes 58. The user may overwrite it, and Salvar
        ' checks it for duplicates.
        Utils.Limpar(principalPanel, Nothing)

        'GERA CODIGO
        codigoTextBox.Text = (New FornecedorBusiness().GeraCodigo() + 1)
        codigoTextBox.Focus()

    End Sub

    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles alterarButton.Click

        ' An empty code means no record is loaded, for example after a failed save or on an empty
        ' table.
        If (codigoTextBox.Text = "") Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)

        razaoSocialTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Required fields are checked in order (code first, then Razão Social), and the focus goes to
    ''' the first blank field.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles salvarButton.Click
        If (codigoTextBox.Text = "") Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If

        If (razaoSocialTextBox.Text = "") Then
            MsgBox("Campo Razão Social obrigatório em branco!", MsgBoxStyle.Information)
            razaoSocialTextBox.Focus()
            Exit Sub
        End If


        Dim fornecedores As Fornecedor
        fornecedores = AlimentaObjeto()

        Dim retorno As Boolean
        ' Only new records are checked for duplicates. VerificaCodigo returning anything above 0
        ' blocks the insert, so typing 58 when 58 already exists stops here.
        If (operacao = EnumHelper.OperacaoNet.Novo) Then
            Dim valida As Integer = New FornecedorBusiness().VerificaCodigo(CInt(codigoTextBox.Text))
            If (valida > 0) Then
                MsgBox("Código ja existente!", MsgBoxStyle.Information)
                Exit Sub
            End If

            retorno = New FornecedorBusiness().Insert(fornecedores)
        Else
            retorno = New FornecedorBusiness().Update(fornecedores)
        End If

        ' A failed insert or update clears the panel. A later Cancel then finds an empty code and
        ' falls back to the last supplier.
        If (retorno = False) Then
            MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Utils.Limpar(principalPanel, Nothing)
            Exit Sub
        End If

        ' Shows the object built from the text boxes rather than one re-read from storage.
        Carregar(fornecedores)

        Trava(EnumHelper.Botoes.Inicio)


    End Sub

    ''' <summary>
    ''' Builds a Fornecedor from the text boxes, with a blank digit becoming 0: code "58" and digit
    ''' "" give Codigo 58, Digito 0. CInt on the code relies on callers rejecting an empty box and
    ''' on the digit-only key filter.
    ''' </summary>
    Private Function AlimentaObjeto() As Fornecedor
        Dim fornecedores As New Fornecedor
        With fornecedores
            .Codigo = CInt(codigoTextBox.Text)
            If digitoTextBox.Text = "" Then
                .Digito = 0
            Else
                .Digito = CInt(digitoTextBox.Text)
            End If
            .RazaoSocial = razaoSocialTextBox.Text
        End With

        Return fornecedores
    End Function

    Private Sub excluirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles excluirButton.Click

        If (codigoTextBox.Text = "") Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Answering No leaves the record and screen untouched.
        If MsgBox("Deseja realmente excluir esse resgistro?", vbQuestion + vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim fornecedores As Fornecedor
        fornecedores = AlimentaObjeto()

        ' Delete receives the object rebuilt from the text boxes, not a copy re-read from storage.
        Dim retorno As Boolean = New FornecedorBusiness().Delete(fornecedores)

        If (retorno = False) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' After a delete the last supplier is shown, and the panel is cleared if none remain.
        fornecedores = New FornecedorBusiness().GetLast()
        Carregar(fornecedores)
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarButton.Click

        Dim fornecedores As New Fornecedor
        ' Cancelling a new record, or an edit whose panel a failed save cleared, falls back to the
        ' last supplier. Cancelling any other edit reloads the
        ' stored values for the current code.
        If operacao = EnumHelper.OperacaoNet.Novo OrElse codigoTextBox.Text = "" Then
            fornecedores = New FornecedorBusiness().GetLast()
        Else
            fornecedores = New FornecedorBusiness().GetFornecedor((CInt(codigoTextBox.Text)))
        End If

        Carregar(fornecedores)
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Fills the report template with the firm data and the full supplier list, registered as
    ''' "Firma" and "Fornecedor", and sets the usuario variable from [Shared].Usuario. These names
    ''' must match the template's data sources and variables. Compile must run before Show.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imprimirButton.Click

        Dim report As New Stimulsoft.Report.StiReport
        Dim fornecedores As List(Of Fornecedor)
        Dim firma As Firma

        fornecedores = New FornecedorBusiness().List()
        firma = New FirmaBusiness().GetFirma()

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Fornecedor.mrt")
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", firma)
        report.RegData("Fornecedor", fornecedores)

        report.Compile()
        report.Show()

    End Sub

    ''' <summary>
    ''' Shows the first supplier, or clears the panel when none exist.
    ''' </summary>
    Private Sub primeiroButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles primeiroButton.Click

        Dim fornecedores As Fornecedor
        fornecedores = New FornecedorBusiness().GetFirst()

        Carregar(fornecedores)

    End Sub

    ''' <summary>
    ''' Passes the code box text as is. A Nothing result keeps the current record, so at the first
    ''' supplier the button does nothing.
    ''' </summary>
    Private Sub anteriorButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim fornecedores As Fornecedor
        fornecedores = New FornecedorBusiness().GetPrevious(codigoTextBox.Text)

        If (fornecedores IsNot Nothing) Then
            Carregar(fornecedores)
        End If

    End Sub

    ''' <summary>
    ''' Same as the previous button: at the last supplier GetNext yields Nothing and the screen
    ''' stays unchanged.
    ''' </summary>
    Private Sub proximoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim fornecedores As Fornecedor
        fornecedores = New FornecedorBusiness().GetNext(codigoTextBox.Text)

        If (fornecedores IsNot Nothing) Then
            Carregar(fornecedores)
        End If

    End Sub

    ''' <summary>
    ''' Shows the last supplier, or clears the panel when none exist.
    ''' </summary>
    Private Sub ultimoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ultimoButton.Click


        Dim fornecedores As Fornecedor
        fornecedores = New FornecedorBusiness().GetLast()

        Carregar(fornecedores)

    End Sub

    ''' <summary>
    ''' Enter moves the focus along code, digit, Razão Social and then Salvar, so the form can be
    ''' filled in without the mouse.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            digitoTextBox.Focus()
        End If
    End Sub

    Private Sub digitoTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles digitoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            razaoSocialTextBox.Focus()
        End If
    End Sub

    Private Sub razaoSocialTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles razaoSocialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Utils.SoNumeros returns 0 for a rejected character, and setting Handled discards that
    ''' keystroke before it reaches the box.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim valor As Short = Asc(e.KeyChar)
        valor = Utils.SoNumeros(CShort(valor), "")
        If valor = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same filter to the digit box, which keeps the CInt in AlimentaObjeto fed with
    ''' digits.
    ''' </summary>
    Private Sub digitoTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles digitoTextBox.KeyPress
        Dim valor As Short = Asc(e.KeyChar)
        valor = Utils.SoNumeros(CShort(valor), "")
        If valor = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Focus set during Load may not stick because the form is not yet visible, so the toolbar
    ''' focus is set again once the form is shown.
    ''' </summary>
    Private Sub FornecedorForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

    ''' <summary>
    ''' Returns True whenever any FornecedorForm instance is in Application.OpenForms, including
    ''' this one once it has been shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms().OfType(Of FornecedorForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
