Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits one work shift at a time: its description, its type and its night-shift flag. While a
''' shift is being changed, it also edits the day-by-day schedules attached to it. Records are
''' browsed by code with first, previous, next and last.
''' </summary>
Public Class JornadaTrabalhoForm

#Region "Atributos"
    ''' <summary>
    ''' Set by the New and Change buttons, and read by Trava, Save and Cancel.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The day schedules of the record on screen, in the grid's order.
    ''' </summary>
    Dim horarios As New List(Of JornadaHorario)
#End Region

#Region "Métodos"

    Private Sub JornadaTrabalhoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA. The night-shift column is added apart, and adding it again only fails quietly.
        Dim negocio As New JornadaTrabalhoBusiness
        ' A result of 0 means the shift table is missing.
        If negocio.VerificaTabelaJornada() = 0 Then
            negocio.CreateTableJornada()
        End If
        negocio.AlteraTableJORNADA()
        ' The day schedules and the schedules they point to are read with the shift.
        If Not (New JornadaHorarioBusiness).VerificaTabelaJornadaHorario() Then
            Dim tabela As Boolean = (New JornadaHorarioBusiness).CreateTableJornadaHorario()
        End If
        ' Runs on every load with no check here, after the day-schedule table.
        Call New HorarioBusiness().CriaTabela()

        ' The day codes are not the numbers in the texts (Saturday is 8), so the list comes from the Business.
        diaComboBox.DataSource = (New JornadaHorarioBusiness).AlimentaHorario
        diaComboBox.DisplayMember = "Descricao"
        ' SelectedValue therefore returns the Codigo, which incluirHorarioButton_Click stores as
        ' Dia and passes to the duplicate check.
        diaComboBox.ValueMember = "Codigo"

        ' Pega o ultimo
        Carregar(negocio.GetLast)

        ' Trava follows Carregar so the loaded record is shown locked.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As JornadaTrabalho)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            descricaoTextBox.Text = registro.Descricao
            ' The type is stored as the number that starts its item ("7 - Turno ...").
            tipoJornadaComboBox.SelectedIndex = -1
            ' The " - " in the prefix keeps type 1 from matching an item "12 - ...". The loop does
            ' not stop at a match, so if several items matched, the last would win. With no match
            ' the index stays -1, which Save rejects.
            For i As Integer = 0 To tipoJornadaComboBox.Items.Count - 1
                If tipoJornadaComboBox.Items(i).ToString.StartsWith(registro.TipoJornada & " - ") Then tipoJornadaComboBox.SelectedIndex = i
            Next
            horNoturnoCheckBox.Checked = registro.HorNoturno
            ' Must follow the code assignment, since CarregarHorarios reads codigoTextBox.
            CarregarHorarios()
        Else
            Limpar()
        End If
    End Sub

    Private Sub CarregarHorarios()
        ' Reset first, and the list is replaced by an empty one if List returns Nothing. An empty
        ' code, as after Limpar, therefore gives an empty list and grid, and the removal index
        ' always has a list behind it.
        horarios = Nothing
        If codigoTextBox.Text <> "" Then horarios = (New JornadaHorarioBusiness).List(CInt(codigoTextBox.Text))
        If horarios Is Nothing Then horarios = New List(Of JornadaHorario)
        ' The grid shows copies projected from the list, in the list's order. Changes made to
        ' those copies do not reach horarios.
        horariosDataGridView.DataSource = horarios.Select(Function(h) New With {.Dia = h.DiaDescricao, .Horario = h.IdHorario, h.Entrada, h.Saida, h.InicioIntervalo, h.FimIntervalo}).ToList
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' The code is given by the database, so it is never typed.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Day schedules are written at once, so they need a stored shift: only while one is altered.
        incluirHorarioButton.Enabled = (estado = Botoes.Editar And operacao = OperacaoNet.Alteracao)
        ' Removing a schedule follows the same rule as adding one.
        removerHorarioButton.Enabled = incluirHorarioButton.Enabled
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
        tipoJornadaComboBox.SelectedIndex = -1
        horNoturnoCheckBox.Checked = False
        horarioTextBox.Clear()
        ' With the code now cleared, this empties the schedule list and grid.
        CarregarHorarios()
    End Sub

    ''' <summary>
    ''' Copies the screen into a record. In Novo, the ID is the preview code from novoButton_Click.
    ''' </summary>
    Private Function AlimentaObjeto() As JornadaTrabalho
        Dim registro As New JornadaTrabalho
        registro.ID = codigoTextBox.Text
        registro.Descricao = descricaoTextBox.Text
        ' Keeps the part before the first " - ", so "7 - Turno ..." gives "7".
        registro.TipoJornada = Split(tipoJornadaComboBox.Text, " - ")(0)
        registro.TipoJornadaDescricao = tipoJornadaComboBox.Text
        registro.HorNoturno = horNoturnoCheckBox.Checked
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        ' operacao is set first, so Trava leaves the schedule buttons off for a new shift.
        Trava(Botoes.Editar)
        Limpar()
        ' Only a preview: the identity column gives the real code when the record is saved.
        Dim ultimo As Integer? = (New JornadaTrabalhoBusiness).GeraCodigo
        ' If GeraCodigo gives Nothing (no stored shift), the preview is 1. If it gives 41, the
        ' preview is 42.
        codigoTextBox.Text = If(ultimo, 0) + 1
        descricaoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' OrElse keeps CInt from running on an empty code. A count of 0 means the record is no
        ' longer stored.
        If codigoTextBox.Text = "" OrElse (New JornadaTrabalhoBusiness).VerificaRegistro(CInt(codigoTextBox.Text)) <= 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If
        If tipoJornadaComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo de Jornada obrigatório em branco!", MsgBoxStyle.Information)
            tipoJornadaComboBox.Focus()
            Exit Sub
        End If

        Dim registro As JornadaTrabalho = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = (New JornadaTrabalhoBusiness).Insert(registro)
        Else
            ' The update identifies the row by the code on screen.
            resultado = (New JornadaTrabalhoBusiness).Update(registro)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' A new record is read back for the code the database gave it.
            If operacao = OperacaoNet.Novo Then Carregar((New JornadaTrabalhoBusiness).GetLast)
            ' After an update the fields already show what was saved, so nothing is reloaded.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The row is only marked as deleted.
        If Not (New JornadaTrabalhoBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After deletion, the last stored record is shown, or cleared fields if GetLast
            ' returns Nothing.
            Carregar((New JornadaTrabalhoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new record has no stored row yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New JornadaTrabalhoBusiness).GetLast)
        Else
            ' Alteracao rereads the stored row, which discards what was typed.
            Carregar((New JornadaTrabalhoBusiness).GetJornadaTrabalho(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaJornadaTrabalhoForm
        pesquisa.ShowDialog()
        ' Only codigo decides whether a record is loaded; the dialog result is not checked.
        If pesquisa.codigo IsNot Nothing AndAlso pesquisa.codigo.ToString <> "" Then
            Carregar((New JornadaTrabalhoBusiness).GetJornadaTrabalho(CInt(pesquisa.codigo)))
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after codigo has been read.
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' If GetFirst returns Nothing, Carregar clears the screen.
        Carregar((New JornadaTrabalhoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As JornadaTrabalho = (New JornadaTrabalhoBusiness).GetPrevious(CInt(codigoTextBox.Text))
        ' At either end, no record comes back and the screen stays as it is.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As JornadaTrabalho = (New JornadaTrabalhoBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New JornadaTrabalhoBusiness).GetLast)
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then tipoJornadaComboBox.Focus()
    End Sub

    Private Sub tipoJornadaComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoJornadaComboBox.KeyDown
        Select Case e.KeyCode
            ' Delete empties the type, which Save then reports as missing.
            Case Keys.Delete : tipoJornadaComboBox.SelectedIndex = -1
            Case Keys.Enter : horNoturnoCheckBox.Focus()
        End Select
    End Sub

    Private Sub horNoturnoCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles horNoturnoCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the last field hands focus to Save.
            salvarButton.Select()
        End If
    End Sub

    Private Sub incluirHorarioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirHorarioButton.Click
        If diaComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Dia obrigatório em branco!", MsgBoxStyle.Information)
            diaComboBox.Focus()
        ElseIf horarioTextBox.Text = "" Or horarioDescricaoTextBox.Text = "" Then
            MsgBox("Campo Horário inválido!", MsgBoxStyle.Information)
            horarioTextBox.Focus()
        ElseIf (New JornadaHorarioBusiness).VerificaRegistro(CInt(codigoTextBox.Text), CInt(horarioTextBox.Text), diaComboBox.SelectedValue) > 0 Then
            MsgBox("Dia já cadastrado nesta jornada!", MsgBoxStyle.Information)
            diaComboBox.Focus()
        Else
            ' The row is written at once, outside Save. The code box holds a stored shift because
            ' this button is enabled only during a change.
            Dim registro As New JornadaHorario With {.IDJornada = CInt(codigoTextBox.Text), .Dia = diaComboBox.SelectedValue, .DiaDescricao = diaComboBox.Text, .IdHorario = horarioTextBox.Text}
            If Not (New JornadaHorarioBusiness).Insert(registro) Then MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            ' The grid is reloaded from the database even if the insert failed. The day stays
            ' selected for the next entry.
            CarregarHorarios()
            horarioTextBox.Clear()
        End If
    End Sub

    Private Sub removerHorarioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerHorarioButton.Click
        ' The grid shows the list in the same order, so the row index is the list index.
        If horariosDataGridView.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Deseja realmente excluir esse horário da jornada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Deletes the list entry at the grid's current index straight away, outside Save.
        If Not (New JornadaHorarioBusiness).Delete(horarios(horariosDataGridView.CurrentRow.Index)) Then MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        CarregarHorarios()
    End Sub

    Private Sub horarioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles horarioTextBox.TextChanged
        ' The schedule description follows the typed code.
        horarioDescricaoTextBox.Text = If(horarioTextBox.Text = "", "", (New HorarioBusiness).GetSingle(horarioTextBox.Text))
    End Sub

    Private Sub horarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles horarioTextBox.KeyPress
        ' Same key filter as the item fields: a zero SoNumeros result drops the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub horarioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles horarioTextBox.KeyDown, diaComboBox.KeyDown
        If e.KeyCode = Keys.Enter And sender Is diaComboBox Then horarioTextBox.Focus()
        ' PerformClick raises Click only while the button can be selected, so Enter adds a
        ' schedule only during a change.
        If e.KeyCode = Keys.Enter And sender Is horarioTextBox Then incluirHorarioButton.PerformClick()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' The report gets every shift and every day schedule, not only the record on screen.
        Dim lista As List(Of JornadaTrabalho) = (New JornadaTrabalhoBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_JornadaTrabalho.mrt")
        ' Removing the template's own connections leaves only the data registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("JornadaTrabalho", lista)
        relatorio.RegData("JornadaHorario", (New JornadaHorarioBusiness).ListRelatorio)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub JornadaTrabalhoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is requested again once the form is shown, since the form is not yet visible
        ' during Load.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        ' With no declared return type, the caller receives the Boolean boxed as an Object.
        Return Application.OpenForms.OfType(Of JornadaTrabalhoForm).Any
    End Function
#End Region
End Class
