Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class SecretariaForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton and to Alteracao by alterarButton, then read by Trava,
    ''' salvarButton and cancelarButton. Saving or cancelling never resets it, so it keeps the last
    ''' edit mode until the next Novo or Alterar.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The sections on screen. They are written to SECRETARIA_SECAO only when the record is saved.
    ''' </summary>
    Dim secoes As New List(Of SecretariaSecao)
#End Region

#Region "Métodos"

    Private Sub SecretariaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area: with a width of 1366 and a form
        ' width of 800, the left edge is (1366 - 800) / 2 = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Pega o ultimo
        Carregar((New SecretariaBusiness).GetLast)

        ' The form opens in the browse state, where the section buttons are off and the code field
        ' can be typed in.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty period is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Secretaria)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            descricaoTextBox.Text = registro.Descricao
            secaoTextBox.Clear()
            ' List can give Nothing, so an empty list stands in to keep the later Exists, Add and
            ' RemoveAt calls working. Replacing secoes here drops any unsaved section edits.
            secoes = If((New SecretariaSecaoBusiness).List(registro.Codigo), New List(Of SecretariaSecao))
            MostraSecoes()
        Else
            Limpar()
        End If
    End Sub

    Private Sub MostraSecoes()
        ' Setting DataSource to Nothing first forces the grid to rebind. ToList hands it a fresh
        ' copy each time, so the grid never holds the working list itself.
        secoesDataGridView.DataSource = Nothing
        secoesDataGridView.DataSource = secoes.ToList
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' The shared helper sets the toolbar and the frame for the state; the section buttons and
        ' the code field are handled below.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Sections are linked or removed only while the record is being edited.
        incluirSecaoButton.Enabled = (estado = Botoes.Editar)
        removerSecaoButton.Enabled = (estado = Botoes.Editar)
        ' The code is the key of Update and Delete, so it is locked while a record is altered.
        If estado = Botoes.Editar And operacao = OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
        secaoTextBox.Clear()
        secoes = New List(Of SecretariaSecao)
        MostraSecoes()
    End Sub

    Private Function AlimentaObjeto() As Secretaria
        Dim registro As New Secretaria
        ' Val reads leading digits and stops at the first other character, so "12a" gives 12 and
        ' an empty field gives 0.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Descricao = descricaoTextBox.Text
        Return registro
    End Function

    ''' <summary>
    ''' Brings SECRETARIA_SECAO in line with the list on screen: removed links are deleted, new ones inserted.
    ''' </summary>
    Private Sub GravaSecoes(ByVal codigo As Integer)
        Dim negocio As New SecretariaSecaoBusiness
        ' The stored links are read again here, so the comparison is against the database, not
        ' against what was loaded.
        Dim gravadas As List(Of SecretariaSecao) = If(negocio.List(codigo), New List(Of SecretariaSecao))
        For Each s As SecretariaSecao In gravadas
            ' Links are matched by section code only. With saved {1, 2} and screen {2, 3}, section
            ' 1 is deleted, section 3 is inserted and section 2 is left alone.
            If Not secoes.Exists(Function(x) x.CODIGO = s.CODIGO) Then negocio.DeleteSecao(codigo, s.CODIGO)
        Next
        For Each s As SecretariaSecao In secoes
            If Not gravadas.Exists(Function(x) x.CODIGO = s.CODIGO) Then negocio.InsertSecao(codigo, s.CODIGO)
        Next
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' operacao must be set before Trava, because Trava reads it to decide whether the code
        ' field is locked.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code in use, Nothing for an empty period.
        Dim ultimo As Integer? = (New SecretariaBusiness).GeraCodigo
        ' An empty period gives 0 + 1 = 1; a highest code of 7 gives 8.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty code means nothing is loaded, since Carregar and Limpar clear the field when
        ' there is no record.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If

        Dim registro As Secretaria = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The duplicate check runs only for new records, because during Alteracao the code
            ' field is read-only.
            If (New SecretariaBusiness).VerificaCodigo(registro.Codigo) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New SecretariaBusiness).Insert(registro)
        Else
            resultado = (New SecretariaBusiness).Update(registro)
        End If

        ' GravaSecoes runs only after the main record is written, so a failed Insert or Update
        ' leaves the stored section links untouched.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            GravaSecoes(registro.Codigo)
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The section links go first, then the record itself.
        Dim registro As Secretaria = AlimentaObjeto()
        ' OrElse stops after a failed link delete, so the record is then not deleted. If the link
        ' delete succeeds but the record delete fails, the links are already gone.
        If Not (New SecretariaSecaoBusiness).Delete(registro.Codigo) OrElse Not (New SecretariaBusiness).Delete(registro) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the last record is shown, or the fields are cleared if none is left.
            Carregar((New SecretariaBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New SecretariaBusiness).GetLast)
        Else
            Carregar((New SecretariaBusiness).GetSecretaria(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaSecretariaForm
        pesquisa.ShowDialog()
        ' Only codigo decides whether a record is loaded; the dialog result is not checked.
        If pesquisa.codigo IsNot Nothing AndAlso pesquisa.codigo.ToString <> "" Then
            Carregar((New SecretariaBusiness).GetSecretaria(CInt(pesquisa.codigo)))
        End If
        ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here after
        ' codigo has been read.
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' If there are no records, GetFirst's result reaches Carregar and clears the fields.
        Carregar((New SecretariaBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Secretaria = (New SecretariaBusiness).GetPrevious(codigoTextBox.Text)
        ' When there is no earlier record, the current one stays on screen instead of being
        ' cleared.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Secretaria = (New SecretariaBusiness).GetNext(codigoTextBox.Text)
        ' As with anteriorButton, reaching the end keeps the current record displayed.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New SecretariaBusiness).GetLast)
    End Sub

    Private Sub incluirSecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirSecaoButton.Click
        If secaoTextBox.Text = "" Then
            ' Every branch ends by returning focus to secaoTextBox, so several sections can be
            ' typed in a row.
            MsgBox("Campo Seção obrigatório em branco!", MsgBoxStyle.Information)
        ElseIf secaoDescricaoTextBox.Text = "" Then
            ' The description is filled only by the section lookup, so an empty one means an unknown section.
            MsgBox("Campo Seção inválido!", MsgBoxStyle.Information)
        ElseIf secoes.Exists(Function(x) x.CODIGO = CInt(secaoTextBox.Text)) Then
            MsgBox("Seção já vinculada!", MsgBoxStyle.Information)
        Else
            ' The link exists only in the working list until salvarButton calls GravaSecoes.
            secoes.Add(New SecretariaSecao With {.CODIGO = CInt(secaoTextBox.Text), .DESCRICAO = secaoDescricaoTextBox.Text})
            MostraSecoes()
            ' Clearing the code raises TextChanged, which also empties the description box.
            secaoTextBox.Clear()
        End If
        secaoTextBox.Focus()
    End Sub

    Private Sub removerSecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerSecaoButton.Click
        ' The grid shows a copy of the list in the same order, so the row index is the list index.
        If secoesDataGridView.CurrentRow Is Nothing Then Exit Sub
        ' Removal affects only the working list; GravaSecoes deletes the stored link on the next
        ' save.
        secoes.RemoveAt(secoesDataGridView.CurrentRow.Index)
        MostraSecoes()
    End Sub

    Private Sub secaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoTextBox.TextChanged
        ' The section description follows the typed code.
        If secaoTextBox.Text = "" Then
            secaoDescricaoTextBox.Clear()
        Else
            ' A lookup runs on every change, including the ones made in code by Clear and by the
            ' search result in secaoTextBox_KeyDown.
            secaoDescricaoTextBox.Text = (New SecaoBusiness).GetSingle(secaoTextBox.Text)
        End If
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, secaoTextBox.KeyPress
        ' The handler is shared by both code fields. A zero from Utils.SoNumeros rejects the key
        ' by marking it handled, so the character never reaches the text box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Enter moves focus from code to description, then to section, where Enter links the
        ' section.
        If e.KeyCode = Keys.Enter Then descricaoTextBox.Focus()
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then secaoTextBox.Focus()
    End Sub

    Private Sub secaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty section opens the section search; Enter on a filled one links it.
            If secaoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaSecaoForm
                pesquisa.ShowDialog()
                ' Assigning Text fires TextChanged, which fills the description. A second Enter
                ' then links the section.
                If pesquisa.codigo IsNot Nothing Then secaoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            Else
                ' PerformClick does nothing while the button is disabled, so outside editing Enter
                ' on a filled section has no effect.
                incluirSecaoButton.PerformClick()
            End If
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' The report always covers every record, not just the one on screen.
        Dim lista As List(Of Secretaria) = (New SecretariaBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Secretaria.mrt")
        ' The template's own connections are cleared, so the report reads only the objects
        ' registered below.
        relatorio.Dictionary.Databases.Clear()
        ' The template must define a variable named usuario, or this lookup fails.
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Secretaria", lista)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub SecretariaForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set again once the form is visible, because focus set during Load may not hold.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        ' No return type is declared, so the Boolean from Any comes back as an Object.
        Return Application.OpenForms.OfType(Of SecretariaForm).Any
    End Function
#End Region
End Class
