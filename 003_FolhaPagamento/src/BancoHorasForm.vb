Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Keeps each employee's hour-bank entries. The navigation buttons step through employees by badge;
''' the chosen employee's entries fill the grid along with a balance, and one entry at a time is
''' edited in the date, hours and minutes fields. idAtual tracks the entry shown, while operacao and
''' editando (set through Trava) tell the handlers whether a new entry or an alteration is in
''' progress.
''' </summary>
Public Class BancoHorasForm

#Region "Atributos"
    ''' <summary>
    ''' Set by the new and alter buttons. Save reads it to choose Insert or Update, and the badge
    ''' handler reads it to decide whether to reload entries.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' True only between Trava(Botoes.Editar) and Trava(Botoes.Inicio). While it is set, grid
    ''' selection cannot overwrite the fields being edited.
    ''' </summary>
    Dim editando As Boolean
    ' ID of the entry shown in the fields (0 for none).
    Dim idAtual As Integer
    ''' <summary>
    ''' The shown employee's entries as last loaded. The grid is bound to a projection of this list,
    ''' so lookups by ID come back here.
    ''' </summary>
    Dim lancamentos As New List(Of BancoHoras)
#End Region

#Region "Métodos"

    Private Sub BancoHorasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        ' GetLast supplies a badge to open with; a 0 result clears the screen.
        Activate()

        Carregar((New BancoHorasBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Shows an employee's entries, newest first, and the balance; 0 (no employee) clears the screen.
    ''' </summary>
    Private Sub Carregar(ByVal chapa As Integer)
        If chapa = 0 Then
            Limpar()
            Exit Sub
        End If
        codigoTextBox.Text = chapa
        CarregarLancamentos(chapa)
        ' The first entry of the list goes into the fields; with no entries, the fields are
        ' cleared and idAtual becomes 0.
        If lancamentos.Count > 0 Then CarregarItem(lancamentos(0)) Else LimparItem()
    End Sub

    Private Sub CarregarLancamentos(ByVal chapa As Integer)
        ' A Nothing result from List becomes an empty list, so the Count and FirstOrDefault calls
        ' elsewhere work.
        lancamentos = (New BancoHorasBusiness).List(chapa)
        If lancamentos Is Nothing Then lancamentos = New List(Of BancoHoras)
        lancamentosDataGridView.DataSource = Nothing
        ' The grid gets an anonymous projection with ID, Data (dd/MM/yyyy, or blank without a
        ' date), Horas and Minutos. The selection handler reads the ID column back to find the
        ' entry.
        lancamentosDataGridView.DataSource = lancamentos.Select(Function(l) New With {l.ID, .Data = If(l.DataLancamento.HasValue, l.DataLancamento.Value.ToString("dd/MM/yyyy"), ""), l.Horas, l.Minutos}).ToList
        ' The balance adds every entry's hours and minutes.
        Dim saldo As BancoHoras = (New BancoHorasBusiness).GetInfoAtual(chapa)
        ' Hours and minutes are folded into signed total minutes before formatting. For example,
        ' Horas -2 and Minutos -30 give -150, shown as "-2:30"; Horas 1 and Minutos -30 give 30,
        ' shown as "0:30".
        Dim total As Integer = If(saldo Is Nothing, 0, saldo.Horas * 60 + saldo.Minutos)
        saldoTextBox.Text = If(total < 0, "-", "") & Math.Abs(total) \ 60 & ":" & (Math.Abs(total) Mod 60).ToString("00")
    End Sub

    Private Sub CarregarItem(ByVal item As BancoHoras)
        ' Setting idAtual here is what points alter, delete and cancel at the entry now shown.
        idAtual = item.ID
        dataTextBox.Text = If(item.DataLancamento.HasValue, item.DataLancamento.Value.ToString("dd/MM/yyyy"), "")
        horasTextBox.Text = item.Horas
        minutosTextBox.Text = item.Minutos
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava receives the toolbar, the state and the frame. The lines that follow keep
        ' this form's own flags in step with that state.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        editando = (estado = Botoes.Editar)
        lancamentosDataGridView.Enabled = Not editando
        ' The badge is the key of the entries, so it is locked while one is altered.
        codigoTextBox.ReadOnly = (editando And operacao = OperacaoNet.Alteracao)
        codigoTextBox.BackColor = If(codigoTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    Private Sub LimparItem()
        ' 0 is the "no entry" value that the alter and delete buttons refuse.
        idAtual = 0
        dataTextBox.Clear()
        horasTextBox.Clear()
        minutosTextBox.Clear()
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        nomeTextBox.Clear()
        saldoTextBox.Clear()
        ' An empty list rather than Nothing, so cancel's FirstOrDefault still works.
        lancamentos = New List(Of BancoHoras)
        lancamentosDataGridView.DataSource = Nothing
        LimparItem()
    End Sub

    ''' <summary>
    ''' CInt and CDate throw on text they cannot convert, so this is called only after the save
    ''' checks pass. ID carries idAtual, which is 0 for a new entry.
    ''' </summary>
    Private Function AlimentaObjeto() As BancoHoras
        Dim registro As New BancoHoras
        registro.ID = idAtual
        registro.Chapa = CInt(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Horas = CInt(horasTextBox.Text)
        registro.Minutos = CInt(minutosTextBox.Text)
        registro.DataLancamento = CDate(dataTextBox.Text)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' A new entry starts on the employee shown, or on a badge to be typed.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        LimparItem()
        ' A new entry defaults to today's date.
        dataTextBox.Text = Now.ToString("dd/MM/yyyy")
        If codigoTextBox.Text = "" Then codigoTextBox.Focus() Else horasTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If idAtual = 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        dataTextBox.Focus()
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
        If dataTextBox.Text = "" Then
            MsgBox("Campo Data obrigatório em branco!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If
        If Not IsDate(dataTextBox.Text) Then
            MsgBox("Campo Data inválido!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If
        If Not IsNumeric(horasTextBox.Text) Then
            MsgBox("Campo Horas obrigatório em branco!", MsgBoxStyle.Information)
            horasTextBox.Focus()
            Exit Sub
        End If
        ' Minutes must lie between -59 and 59; for example, 75 is rejected and -30 is accepted.
        ' Hours have no range check.
        If Not IsNumeric(minutosTextBox.Text) OrElse Math.Abs(CInt(minutosTextBox.Text)) > 59 Then
            MsgBox("Campo Minutos inválido!", MsgBoxStyle.Information)
            minutosTextBox.Focus()
            Exit Sub
        End If

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = (New BancoHorasBusiness).Insert(AlimentaObjeto())
        Else
            resultado = (New BancoHorasBusiness).Update(AlimentaObjeto())
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' Carregar below resets idAtual to the list's first entry, so the edited ID is saved
            ' first. After an alteration, the entry with that ID is shown again; a new entry
            ' leaves the first entry shown.
            Dim id As Integer = idAtual
            Trava(Botoes.Inicio)
            Carregar(CInt(codigoTextBox.Text))
            If operacao = OperacaoNet.Alteracao Then
                Dim item As BancoHoras = lancamentos.FirstOrDefault(Function(l) l.ID = id)
                If item IsNot Nothing Then CarregarItem(item)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If idAtual = 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Delete receives only the ID.
        If Not (New BancoHorasBusiness).Delete(New BancoHoras With {.ID = idAtual}) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            Carregar(CInt(codigoTextBox.Text))
            ' When the employee has no entries left, the screen moves to the badge returned by
            ' GetLast.
            If lancamentos.Count = 0 Then Carregar((New BancoHorasBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Cancelling an alteration restores the saved fields of the entry being edited. Otherwise
        ' the screen falls back to the typed employee when that employee has entries, and then to
        ' GetLast.
        Dim item As BancoHoras = lancamentos.FirstOrDefault(Function(l) l.ID = idAtual)
        If item IsNot Nothing Then
            CarregarItem(item)
        ElseIf Val(codigoTextBox.Text) > 0 AndAlso (New BancoHorasBusiness).List(CInt(codigoTextBox.Text)).Count > 0 Then
            Carregar(CInt(codigoTextBox.Text))
        Else
            Carregar((New BancoHorasBusiness).GetLast)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New BancoHorasBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' A 0 result means there is no previous employee, and the screen stays where it is. The
        ' next button works the same way.
        Dim chapa As Integer = (New BancoHorasBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If chapa <> 0 Then Carregar(chapa)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim chapa As Integer = (New BancoHorasBusiness).GetNext(CInt(codigoTextBox.Text))
        If chapa <> 0 Then Carregar(chapa)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New BancoHorasBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        ' The report template is loaded from a fixed path.
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_BancoHoras.mrt")
        ' Removing the template's own database connections leaves only the data registered below
        ' as the report's source.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        ' ListImprimir takes no badge, so the report is not limited to the employee shown.
        relatorio.RegData("BancoHoras", (New BancoHorasBusiness).ListImprimir)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub lancamentosDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lancamentosDataGridView.SelectionChanged
        ' The chosen entry is shown in the fields, ready to be altered or deleted.
        If editando Or lancamentosDataGridView.CurrentRow Is Nothing Then Exit Sub
        ' The ID cell of the current grid row is matched against each entry's ID.
        Dim item As BancoHoras = lancamentos.FirstOrDefault(Function(l) l.ID = lancamentosDataGridView.CurrentRow.Cells("ID").Value)
        If item IsNot Nothing Then CarregarItem(item)
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' The name is looked up on every change to the badge; an emptied badge clears it.
        nomeTextBox.Text = If(codigoTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(codigoTextBox.Text))
        ' A badge typed for a new entry shows that employee's entries and balance.
        If editando And operacao = OperacaoNet.Novo And Val(codigoTextBox.Text) > 0 Then CarregarLancamentos(CInt(codigoTextBox.Text))
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' A 0 result from Utils.SoNumeros swallows the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Horas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles horasTextBox.KeyPress, minutosTextBox.KeyPress
        ' A minus sign records hours taken from the bank.
        If Utils.SoNumeros(Asc(e.KeyChar), "-") = 0 Then e.Handled = True
    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub dataTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataTextBox.TextChanged
        Utils.TextBoxData(sender)
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty badge opens the employee search.
            If codigoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.ShowDialog()
                ' Only a non-Nothing code from the search fills the badge. That fills the name
                ' through TextChanged.
                If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            dataTextBox.Focus()
        End If
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataTextBox.KeyDown, horasTextBox.KeyDown
        ' Enter moves the focus forward from the date and hours boxes.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub minutosTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles minutosTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the minutes box leaves the focus on Save.
            salvarButton.Select()
        End If
    End Sub

    Private Sub BancoHorasForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' True when any open form is a BancoHorasForm, this one included once shown.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of BancoHorasForm).Any
    End Function
#End Region
End Class
