Imports Business
Imports EnumHelper
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Edits one employee's courses: the chapa box picks the employee, the grid lists their courses,
''' and a grid click loads one course into the fields and cursoAtual. Alterar and Excluir act on
''' cursoAtual; Novo and Salvar take the employee from the chapa box. Navigation steps between
''' employees, not courses.
''' </summary>
Public Class CadastroCursoForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo or Alterar; Salvar reads it to choose Insert or Update.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Replaced by each CarregarGrid; the grid and the printed report both use it.
    ''' </summary>
    Dim cursoList As New List(Of CadastroCurso)
    ' Curso escolhido no grid (Cod é a identidade da linha; Nothing quando nenhum).
    Dim cursoAtual As CadastroCurso

#End Region

#Region "Métodos"

    Private Sub CadastroCursoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers in the working area: a 1280-wide area and an 800-wide form give X = (1280 - 800)
        ' / 2 = 240.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Opens on the employee of the record Getlast returns; Nothing leaves the screen blank.
        CarregarFuncionario((New CadastroCursoBusiness).Getlast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ' Mostra o funcionário do registro e a lista dos seus cursos.
    Private Sub CarregarFuncionario(ByVal registro As CadastroCurso)
        If registro IsNot Nothing Then
            ' Clearing first means no course is selected after a reload, so Alterar and Excluir
            ' refuse until a row is clicked.
            Limpar()
            ' Fires chapaTextBox_TextChanged, which fills the name Salvar requires.
            chapaTextBox.Text = registro.Codigo
            CarregarGrid()
        End If
    End Sub

    Private Sub CarregarGrid()
        ' A blank chapa reaches the lookup as Val("") = 0.
        cursoList = (New CadastroCursoBusiness).GetCadastroCurso(Val(chapaTextBox.Text))
        cursoGridControl.DataSource = cursoList
        cursoGridView.RefreshData()
    End Sub

    Private Sub Carregar(ByVal registro As CadastroCurso)
        If registro IsNot Nothing Then
            cursoAtual = registro
            exercicioTextBox.Text = registro.Exercicio
            ' Natureza is stored 1-based: "2" selects index 1. Values outside 1 to Items.Count,
            ' including text Val reads as 0, select nothing, and Salvar then asks for the field.
            naturezaComboBox.SelectedIndex = If(Val(registro.Natureza) >= 1 And Val(registro.Natureza) <= naturezaComboBox.Items.Count, Val(registro.Natureza) - 1, -1)
            ' Missing dates show blank, and Salvar refuses blank dates.
            dataInicioTextBox.Text = If(registro.DtIni.HasValue, registro.DtIni.Value.ToString("dd/MM/yyyy"), "")
            dataFimTextBox.Text = If(registro.DtFim.HasValue, registro.DtFim.Value.ToString("dd/MM/yyyy"), "")
            ' Horas chega com ponto decimal; Val lê o ponto e a tela mostra na cultura local.
            horasTextBox.Text = Val(registro.Horas & "")
            pontosTextBox.Text = registro.Pontos
            descricaoTextBox.Text = registro.Descricao
            ' Total do funcionário no exercício e natureza do curso escolhido.
            Dim negocio As New CadastroCursoBusiness
            ' Both calls get the same employee, exercise and natureza, so the sum and count
            ' describe one group.
            totalLabel.Text = "Total no exercício e natureza: " & negocio.SomaHoras(registro.Codigo, registro.Exercicio, Val(registro.Natureza)) & " hora(s) em " &
                              negocio.ContarHoras(registro.Codigo, registro.Exercicio, Val(registro.Natureza)) & " curso(s)"
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Rows can be clicked only in the Inicio state, so the selection cannot change mid-edit.
        cursoGridControl.Enabled = (estado = Botoes.Inicio)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        totalLabel.Text = ""
        cursoAtual = Nothing
    End Sub

    ''' <summary>
    ''' Runs only after Salvar's checks, since CDate and CDec throw on text that is not a date or
    ''' number.
    ''' </summary>
    Private Function AlimentaObjeto() As CadastroCurso
        Dim registro As New CadastroCurso
        registro.Codigo = Val(chapaTextBox.Text)
        ' After Novo, cursoAtual is Nothing and Cod keeps its default; on Alteracao it carries the
        ' selected row's Cod.
        If cursoAtual IsNot Nothing Then registro.Cod = cursoAtual.Cod
        ' O dígito é o do funcionário (Update e Delete acham a linha por chapa, dígito e cod).
        Dim funcionario = TryCast((New FuncionarioBusiness).GetNomeDigito(chapaTextBox.Text), IDictionary(Of String, Object))
        ' A missing DIGITO key gives Nothing & "" = "", read by Val as 0; a non-dictionary result
        ' leaves Digito at its default.
        If funcionario IsNot Nothing Then registro.Digito = Val((From c In funcionario Where UCase(c.Key) = "DIGITO" Select c.Value).FirstOrDefault & "")
        registro.Exercicio = Val(exercicioTextBox.Text)
        registro.Natureza = naturezaComboBox.SelectedIndex + 1
        registro.DtIni = CDate(dataInicioTextBox.Text)
        registro.DtFim = CDate(dataFimTextBox.Text)
        ' Horas vai ao banco com ponto decimal.
        registro.Horas = CDec(horasTextBox.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        registro.Pontos = pontosTextBox.Text
        registro.Descricao = descricaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Um novo curso é do funcionário que está na tela, que pode ser trocado.
        Dim chapa As String = chapaTextBox.Text
        ' Limpar blanks the chapa too, hence the save and restore around it.
        Limpar()
        chapaTextBox.Text = chapa
        exercicioTextBox.Text = [Shared].Ano
        chapaTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Only a course picked in the grid can be altered.
        If cursoAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            exercicioTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks stop at the first failure and focus that field. The employee is checked through
        ' the name box that chapaTextBox_TextChanged fills.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            chapaTextBox.Focus()
        ElseIf Len(exercicioTextBox.Text) <> 4 Then
            MsgBox("Campo Exercício obrigatorio em branco!", MsgBoxStyle.Information)
            exercicioTextBox.Focus()
        ElseIf naturezaComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Natureza obrigatorio em branco!", MsgBoxStyle.Information)
            naturezaComboBox.Focus()
        ElseIf Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Início obrigatorio em branco!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf Not IsDate(dataFimTextBox.Text) OrElse CDate(dataFimTextBox.Text) < CDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Fim inválido!", MsgBoxStyle.Information)
            dataFimTextBox.Focus()
        ElseIf Not IsNumeric(horasTextBox.Text) Then
            MsgBox("Campo Horas obrigatorio em branco!", MsgBoxStyle.Information)
            horasTextBox.Focus()
        ElseIf descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
        Else
            Dim registro As CadastroCurso = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New CadastroCursoBusiness).Insert(registro)
            Else
                resultado = (New CadastroCursoBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Reloads the saved chapa's grid, which may be a different employee than before
                ' Novo; no course stays selected.
                CarregarFuncionario(registro)
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' Deletes the row as loaded from the grid, not the edited fields.
        If cursoAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Not (New CadastroCursoBusiness).Delete(cursoAtual) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' The argument is read before the Limpar inside clears cursoAtual, so the same
                ' employee reloads without the deleted row.
                CarregarFuncionario(cursoAtual)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Returns to the selected course's employee; after Novo nothing is selected, so Getlast is
        ' used instead of the typed chapa.
        Dim registro As CadastroCurso = cursoAtual
        If registro Is Nothing Then registro = (New CadastroCursoBusiness).Getlast
        CarregarFuncionario(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub cursoGridView_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles cursoGridView.RowCellClick
        ' Durante a edição o grid não troca o registro.
        If salvarButton.Enabled Then Exit Sub
        Carregar(cursoGridView.GetFocusedRow)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        CarregarFuncionario((New CadastroCursoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Relative to the chapa on screen; a Nothing result at either end leaves the screen
        ' unchanged.
        If chapaTextBox.Text <> "" Then CarregarFuncionario((New CadastroCursoBusiness).GetPrevious(Val(chapaTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If chapaTextBox.Text <> "" Then CarregarFuncionario((New CadastroCursoBusiness).GetNext(Val(chapaTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        CarregarFuncionario((New CadastroCursoBusiness).Getlast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CadastroCurso.mrt")
        ' Drops connections saved in the template so only the registered data is read.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("Funcionario", (New CadastroCursoBusiness).ListFuncionario)
        report.RegData("CadastroCurso", cursoList)
        report.Compile()
        report.Show()
    End Sub

    Private Sub chapaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chapaTextBox.TextChanged
        ' & "" turns a Nothing name into blank.
        nomeTextBox.Text = If(chapaTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(chapaTextBox.Text) & "")
    End Sub

    Private Sub chapaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chapaTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso chapaTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaFuncionarioForm
            pesquisaForm.Ano = [Shared].Ano
            pesquisaForm.Mes = [Shared].Mes
            pesquisaForm.ShowDialog()
            ' & "" turns a Nothing code into blank, leaving the box empty.
            chapaTextBox.Text = pesquisaForm.codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter moves on whether or not the search ran.
        If e.KeyCode = Keys.Enter Then exercicioTextBox.Focus()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chapaTextBox.KeyPress, exercicioTextBox.KeyPress
        ' A 0 from Utils.SoNumeros discards the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub decimais_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles horasTextBox.KeyPress, pontosTextBox.KeyPress
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicioTextBox.KeyPress, dataFimTextBox.KeyPress
        Dim caixa As TextBox = sender
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            caixa.Text = caixa.Text & "/"
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles exercicioTextBox.KeyDown, naturezaComboBox.KeyDown, dataInicioTextBox.KeyDown, dataFimTextBox.KeyDown, horasTextBox.KeyDown, pontosTextBox.KeyDown
        ' Enter acts like Tab, wrapping at the last stop.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only focuses Salvar; nothing is saved until it is clicked.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub CadastroCursoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load runs before the form is visible, so focus is set again here.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any instance is open, this one included.
        If Application.OpenForms.OfType(Of CadastroCursoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
