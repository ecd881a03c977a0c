Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class DedicacaoExclusivaForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo or Alteracao by the toolbar before Trava(Editar) is called. Trava reads it to
    ''' lock the badge, and salvarButton reads it to choose Insert or Update and to decide whether
    ''' the duplicate check applies.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' True only while Trava is in Editar. It disables the grid and stops SelectionChanged from
    ''' overwriting the year field and exercicioAtual during an edit.
    ''' </summary>
    Dim editando As Boolean
    ' Year shown in the field before it is altered (0 for none).
    Dim exercicioAtual As Integer
    ''' <summary>
    ''' Holds the years of the employee shown, as last loaded by CarregarExercicios. It is never
    ''' Nothing, because Nothing from the business layer and Limpar both become an empty list, so
    ''' cancelarButton can search it without a check.
    ''' </summary>
    Dim exercicios As New List(Of DedicacaoExclusiva)
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Opens on the record Getlast returns, or on empty fields when it returns Nothing, then sets
    ''' the browsing state.
    ''' </summary>
    Private Sub DedicacaoExclusivaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Carregar((New DedicacaoExclusivaBusiness).Getlast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Shows the employee of the entry, all the employee's years in the grid and the entry's year in the field.
    ''' </summary>
    Private Sub Carregar(ByVal registro As DedicacaoExclusiva)
        If registro IsNot Nothing Then
            ' Setting the badge fires codigoTextBox_TextChanged, which fills the name and digit
            ' from the employee lookup before the next line runs.
            codigoTextBox.Text = registro.Codigo
            ' The stored digit stands when the employee is not in the open period.
            If digitoTextBox.Text = "" Then digitoTextBox.Text = registro.Digito
            ' The year is set after the grid is rebound because rebinding can raise
            ' SelectionChanged, which writes the grid's current row into exercicioAtual. Setting
            ' it afterwards keeps the entry's own year as the one shown.
            CarregarExercicios(registro.Codigo)
            exercicioAtual = registro.Exercicio
            exercicioTextBox.Text = registro.Exercicio
        Else
            Limpar()
        End If
    End Sub

    ''' <summary>
    ''' Binds a projection holding only Exercicio, so the grid's column is named Exercicio, as
    ''' SelectionChanged reads it. DataSource is set to Nothing first so the new list is bound from
    ''' scratch.
    ''' </summary>
    Private Sub CarregarExercicios(ByVal chapa As Integer)
        exercicios = (New DedicacaoExclusivaBusiness).GetDedicacaoExclusiva(chapa)
        If exercicios Is Nothing Then exercicios = New List(Of DedicacaoExclusiva)
        exerciciosDataGridView.DataSource = Nothing
        exerciciosDataGridView.DataSource = exercicios.Select(Function(d) New With {.Exercicio = d.Exercicio}).ToList
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' editando mirrors the Editar state, so the grid and SelectionChanged can tell browsing
        ' from editing.
        editando = (estado = Botoes.Editar)
        exerciciosDataGridView.Enabled = Not editando
        ' The badge is the key of the years, so it is locked while one is altered.
        codigoTextBox.ReadOnly = (editando And operacao = OperacaoNet.Alteracao)
        codigoTextBox.BackColor = If(codigoTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    ''' <summary>
    ''' exercicioAtual 0 marks that no year is shown; Alterar and Excluir refuse to run in that
    ''' case. Clearing the badge also fires its TextChanged, which empties the name and digit.
    ''' </summary>
    Private Sub Limpar()
        codigoTextBox.Clear()
        digitoTextBox.Clear()
        nomeTextBox.Clear()
        exercicioTextBox.Clear()
        exercicioAtual = 0
        exercicios = New List(Of DedicacaoExclusiva)
        exerciciosDataGridView.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' CInt on the badge throws when the badge is empty, so callers check it first. Val turns an
    ''' empty digit or year into 0. ExercicioAnt carries the year shown before editing: shown 2022
    ''' and typed 2023 give Exercicio 2023 and ExercicioAnt 2022.
    ''' </summary>
    Private Function AlimentaObjeto() As DedicacaoExclusiva
        Dim registro As New DedicacaoExclusiva
        registro.Codigo = CInt(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Digito = Val(digitoTextBox.Text)
        registro.Exercicio = Val(exercicioTextBox.Text)
        registro.ExercicioAnt = exercicioAtual
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' A new year starts on the employee shown, or on a badge to be typed.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Only the field is cleared; exercicioAtual still holds the year that was shown, so
        ' Cancelar can return to it.
        exercicioTextBox.Clear()
        If codigoTextBox.Text = "" Then codigoTextBox.Focus() Else exercicioTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Both a badge and a shown year are needed, since AlimentaObjeto passes the shown year as
        ' ExercicioAnt.
        If codigoTextBox.Text = "" Or exercicioAtual = 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        exercicioTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Chapa obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' The name is filled only by the employee lookup, so an empty one means an unknown badge.
        If nomeTextBox.Text = "" Then
            MsgBox("Código de funcionário não encontrado!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If exercicioTextBox.Text = "" Then
            MsgBox("Campo Exercício obrigatório em branco!", MsgBoxStyle.Information)
            exercicioTextBox.Focus()
            Exit Sub
        End If
        ' Only the length is checked, so 2024 passes and 202 or 20245 stop here.
        If Len(exercicioTextBox.Text) <> 4 Then
            MsgBox("Campo Exercício inválido!", MsgBoxStyle.Information)
            exercicioTextBox.Focus()
            Exit Sub
        End If
        Dim registro As DedicacaoExclusiva = AlimentaObjeto()
        ' The duplicate check is skipped only when altering without changing the year, where the
        ' entry would count itself. A new entry, or an alteration to another year, stops when
        ' ContarDedicacaoExclusiva finds that badge and year. For example, altering 2022 to 2023
        ' when 2023 already exists gives a count of 1 and the message.
        If Not (operacao = OperacaoNet.Alteracao And registro.Exercicio = exercicioAtual) AndAlso (New DedicacaoExclusivaBusiness).ContarDedicacaoExclusiva(registro.Codigo, registro.Exercicio) > 0 Then
            MsgBox("Exercício já cadastrado para este funcionário!", MsgBoxStyle.Information)
            exercicioTextBox.Focus()
            Exit Sub
        End If

        Dim resultado As Boolean
        ' Anything other than Novo goes to Update, with the old year in ExercicioAnt.
        If operacao = OperacaoNet.Novo Then
            resultado = (New DedicacaoExclusivaBusiness).Insert(registro)
        Else
            resultado = (New DedicacaoExclusivaBusiness).Update(registro)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            ' Reloads the employee's years so the saved year appears in the grid and becomes
            ' exercicioAtual.
            Carregar(registro)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Or exercicioAtual = 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim registro As DedicacaoExclusiva = AlimentaObjeto()
        ' Delete receives the year that was shown, not the field's current text.
        registro.Exercicio = exercicioAtual
        If Not (New DedicacaoExclusivaBusiness).Delete(registro) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the form stays on the same employee with his first remaining year.
            ' When none remain it moves to the last entry, or to empty fields.
            Dim restantes As List(Of DedicacaoExclusiva) = (New DedicacaoExclusivaBusiness).GetDedicacaoExclusiva(registro.Codigo)
            If restantes IsNot Nothing AndAlso restantes.Count > 0 Then Carregar(restantes(0)) Else Carregar((New DedicacaoExclusivaBusiness).Getlast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Cancel returns to the year shown before editing if it is still in the list, otherwise to
        ' the employee's first year, otherwise to Getlast. After Novo on a typed badge, exercicios
        ' holds that badge's years, so cancelling lands on that employee.
        Dim registro As DedicacaoExclusiva = exercicios.FirstOrDefault(Function(d) d.Exercicio = exercicioAtual)
        If registro Is Nothing And exercicios.Count > 0 Then registro = exercicios(0)
        Carregar(If(registro, (New DedicacaoExclusivaBusiness).Getlast))
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New DedicacaoExclusivaBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Moves by badge from the one shown. A Nothing result at either end leaves the screen as
        ' it is.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As DedicacaoExclusiva = (New DedicacaoExclusivaBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' Moves by badge from the one shown. A Nothing result at either end leaves the screen as
        ' it is.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As DedicacaoExclusiva = (New DedicacaoExclusivaBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New DedicacaoExclusivaBusiness).Getlast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' The report takes its data only from RegData: its dictionary databases are cleared,
        ' usuario comes from the shared user, and the list comes from ListFuncionario.
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_DedicacaoExclusiva.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("DedicacaoExclusiva", (New DedicacaoExclusivaBusiness).ListFuncionario)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub exerciciosDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles exerciciosDataGridView.SelectionChanged
        ' The chosen year is shown in the field, ready to be altered or deleted.
        If editando Or exerciciosDataGridView.CurrentRow Is Nothing Then Exit Sub
        ' The cell is read by the column name that the projection in CarregarExercicios creates.
        exercicioAtual = exerciciosDataGridView.CurrentRow.Cells("Exercicio").Value
        exercicioTextBox.Text = exercicioAtual
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' Runs on every change, whether typed or set in code, so each keystroke queries the
        ' employee. An unknown badge clears the name and digit, and salvarButton rejects an empty
        ' name.
        Dim funcionario As Funcionario = If(codigoTextBox.Text = "", Nothing, (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text))
        nomeTextBox.Text = If(funcionario Is Nothing, "", funcionario.Nome)
        digitoTextBox.Text = If(funcionario Is Nothing, "", funcionario.Digito & "")
        ' A badge typed for a new year shows that employee's years.
        If editando And operacao = OperacaoNet.Novo And Val(codigoTextBox.Text) > 0 Then CarregarExercicios(CInt(codigoTextBox.Text))
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, exercicioTextBox.KeyPress
        ' The badge and year boxes share this filter; a 0 from SoNumeros cancels the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Enter only moves on to the year, after the optional search; it never saves.
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty badge opens the employee search.
            If codigoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.ShowDialog()
                ' A cancelled search leaves codigo as Nothing and the badge unchanged.
                If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            exercicioTextBox.Focus()
        End If
    End Sub

    Private Sub exercicioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles exercicioTextBox.KeyDown
        ' Enter on the year selects Salvar without pressing it.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub DedicacaoExclusivaForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus set in Load once the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Returns True when any DedicacaoExclusivaForm is open, this one included.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of DedicacaoExclusivaForm).Any
    End Function
#End Region
End Class
