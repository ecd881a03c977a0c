Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits the warnings of one employee, keyed by the badge in codigoTextBox. The grid lists every
''' warning of that badge, and the fields show one of them, chosen by idAtual. The toolbar buttons
''' call AdvertenciasBusiness, and Trava switches the form between browsing and editing.
''' </summary>
Public Class AdvertenciasForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton or to Alteracao by alterarButton. salvarButton reads it to choose
    ''' Insert or Update, Trava reads it to lock the badge, and the badge TextChanged handler reads
    ''' it to decide whether to reload the grid.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' True only between Trava(Botoes.Editar) and Trava(Botoes.Inicio). While it is true, grid
    ''' selection changes are ignored, so the fields being typed are not overwritten.
    ''' </summary>
    Dim editando As Boolean
    ' COD of the warning shown in the fields (0 for none).
    Dim idAtual As Integer
    ''' <summary>
    ''' Warnings of the badge on screen. Carregar and the badge TextChanged handler replace a
    ''' Nothing result with an empty list, so the duplicate check, the grid lookup and cancel can
    ''' query it directly.
    ''' </summary>
    Dim advertencias As New List(Of Advertencias)
#End Region

#Region "Métodos"

    Private Sub AdvertenciasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a 1920-wide area and
        ' an 800-wide form give X = (1920 - 800) / 2 = 560.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' When GetLast returns Nothing, Carregar clears the fields instead.
        Carregar((New AdvertenciasBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Items read "code - description". The item whose text before the first " - " equals the
    ''' trimmed value is selected, so "2" matches "2 - X". With no match the index stays -1. With
    ''' several matches the last one wins, because the loop never stops early.
    ''' </summary>
    Private Sub SelecionaItem(ByVal combo As System.Windows.Forms.ComboBox, ByVal valor As String)
        combo.SelectedIndex = -1
        For i As Integer = 0 To combo.Items.Count - 1
            If Split(combo.Items(i).ToString, " - ")(0) = Trim(valor & "") Then combo.SelectedIndex = i
        Next
    End Sub

    ''' <summary>
    ''' Nothing gives an empty box. A date prints day first, so 5 March 2021 becomes "05/03/2021".
    ''' </summary>
    Private Function MostraData(ByVal data As Date?) As String
        Return If(data.HasValue, data.Value.ToString("dd/MM/yyyy"), "")
    End Function

    ''' <summary>
    ''' Shows the employee of the warning, all the employee's warnings in the grid and the warning itself in the fields.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Advertencias)
        If registro IsNot Nothing Then
            ' Setting the badge fires codigoTextBox_TextChanged, which fills the employee name.
            ' Outside a new warning that handler leaves the grid alone, so the grid is filled
            ' here.
            codigoTextBox.Text = registro.Codigo
            advertencias = (New AdvertenciasBusiness).ListAdvertencia(CInt(registro.Codigo))
            If advertencias Is Nothing Then advertencias = New List(Of Advertencias)
            ' The old binding is dropped before the projection is bound. The projection keeps the
            ' ID column, which the SelectionChanged handler reads by that name.
            advertenciasDataGridView.DataSource = Nothing
            advertenciasDataGridView.DataSource = advertencias.Select(Function(a) New With {a.ID, .Tipo = a.TipoDescricao, .Data = MostraData(a.Data), .DataFinal = MostraData(a.DataFinal), .TempoServico = a.DescricaoTempoServico, a.Observacao}).ToList
            ' Runs after binding, so the fields end up on registro whatever row the grid selects.
            CarregarItem(registro)
        Else
            Limpar()
        End If
    End Sub

    Private Sub CarregarItem(ByVal item As Advertencias)
        ' 0 means no warning is shown, which makes alterarButton and excluirButton refuse to act.
        idAtual = item.ID
        SelecionaItem(tipoComboBox, item.Tipo)
        dataTextBox.Text = MostraData(item.Data)
        dataFinalTextBox.Text = MostraData(item.DataFinal)
        ' Appending "" turns a Nothing service time into "", which leaves the combo empty.
        SelecionaItem(tempoServicoComboBox, item.TempoServico & "")
        observacaoTextBox.Text = item.Observacao
    End Sub

    ''' <summary>
    ''' Utils.Trava sets the toolbar and the frame. The lines below add this form's own rules for
    ''' the editing state.
    ''' </summary>
    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        editando = (estado = Botoes.Editar)
        excluirTodasButton.Enabled = Not editando
        advertenciasDataGridView.Enabled = Not editando
        ' The badge is the key of the warnings, so it is locked while one is altered.
        codigoTextBox.ReadOnly = (editando And operacao = OperacaoNet.Alteracao)
        ' For example, a new warning leaves the badge white and typeable, while an alteration
        ' greys it out and makes it read-only.
        codigoTextBox.BackColor = If(codigoTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    Private Sub LimparItem()
        idAtual = 0
        tipoComboBox.SelectedIndex = -1
        dataTextBox.Clear()
        dataFinalTextBox.Clear()
        tempoServicoComboBox.SelectedIndex = -1
        observacaoTextBox.Clear()
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        nomeTextBox.Clear()
        advertencias = New List(Of Advertencias)
        advertenciasDataGridView.DataSource = Nothing
        LimparItem()
    End Sub

    ''' <summary>
    ''' Builds the record from the fields. CDate throws on text that is not a date, so salvarButton
    ''' checks IsDate before calling this.
    ''' </summary>
    Private Function AlimentaObjeto() As Advertencias
        Dim registro As New Advertencias
        registro.ID = idAtual
        registro.Codigo = codigoTextBox.Text
        registro.Nome = nomeTextBox.Text
        registro.Tipo = Split(tipoComboBox.Text, " - ")(0)
        ' The type's name is kept beside its code ("1 - Advertência" is read back as Tipo - Descricao).
        registro.Descricao = Mid(tipoComboBox.Text, Len(registro.Tipo) + 4)
        registro.Data = CDate(dataTextBox.Text)
        ' An empty or invalid final date leaves DataFinal unset.
        If IsDate(dataFinalTextBox.Text) Then registro.DataFinal = CDate(dataFinalTextBox.Text)
        ' Service time is optional; only its leading code is kept, as an Integer.
        If tempoServicoComboBox.SelectedIndex >= 0 Then registro.TempoServico = CInt(Split(tempoServicoComboBox.Text, " - ")(0))
        registro.Observacao = observacaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' A new warning starts on the employee shown, or on a badge to be typed.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        LimparItem()
        If codigoTextBox.Text = "" Then codigoTextBox.Focus() Else tipoComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Altering needs a warning in the fields, and VerificaRegistro must return a positive
        ' value for that badge and ID.
        If idAtual = 0 OrElse (New AdvertenciasBusiness).VerificaRegistro(CInt(codigoTextBox.Text), idAtual) <= 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        tipoComboBox.Focus()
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
        If tipoComboBox.SelectedIndex < 0 Then
            MsgBox("Campo Tipo obrigatório em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
            Exit Sub
        End If
        If dataTextBox.Text = "" Then
            MsgBox("Campo Data obrigatório em branco!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If
        ' The final date may stay empty, but any text typed in it must parse as a date.
        If Not IsDate(dataTextBox.Text) Or (dataFinalTextBox.Text <> "" And Not IsDate(dataFinalTextBox.Text)) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If

        Dim registro As Advertencias = AlimentaObjeto()
        ' One employee gets one warning of a type on a day.
        If advertencias.Any(Function(a) a.ID <> registro.ID And a.Tipo = registro.Tipo And a.Data = registro.Data) Then
            MsgBox("Advertência já cadastrada para esta data!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = (New AdvertenciasBusiness).Insert(registro)
        Else
            resultado = (New AdvertenciasBusiness).Update(registro)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' The list is reloaded after saving. A new warning is taken to be the one with the
            ' highest ID, and an update is found again by its ID. If neither is found, Carregar
            ' gets Nothing and clears the form.
            Trava(Botoes.Inicio)
            Dim lista As List(Of Advertencias) = (New AdvertenciasBusiness).ListAdvertencia(CInt(registro.Codigo))
            If operacao = OperacaoNet.Novo Then registro = lista.OrderBy(Function(a) a.ID).Last Else registro = lista.FirstOrDefault(Function(a) a.ID = registro.ID)
            Carregar(registro)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If idAtual = 0 OrElse (New AdvertenciasBusiness).VerificaRegistro(CInt(codigoTextBox.Text), idAtual) <= 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The record passed to Delete carries idAtual as its ID.
        If Not (New AdvertenciasBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' Reloads the same badge through GetAdvertencia. When that returns Nothing, it falls
            ' back to GetLast.
            Carregar(If((New AdvertenciasBusiness).GetAdvertencia(CInt(codigoTextBox.Text)), (New AdvertenciasBusiness).GetLast))
        End If
    End Sub

    ''' <summary>
    ''' Removes every warning of the badge through DeleteRegistro, using the record built from the
    ''' fields. The guard relies on the list held in memory.
    ''' </summary>
    Private Sub excluirTodasButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirTodasButton.Click
        If advertencias.Count = 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir todas as advertências do funcionário?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If Not (New AdvertenciasBusiness).DeleteRegistro(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            Carregar((New AdvertenciasBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Restores the warning that was shown before editing. After novoButton, idAtual is 0, so
        ' the lookup falls back to GetAdvertencia for the badge and then to GetLast.
        Dim registro As Advertencias = advertencias.FirstOrDefault(Function(a) a.ID = idAtual)
        If registro Is Nothing And codigoTextBox.Text <> "" Then registro = (New AdvertenciasBusiness).GetAdvertencia(CInt(codigoTextBox.Text))
        Carregar(If(registro, (New AdvertenciasBusiness).GetLast))
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New AdvertenciasBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' GetPrevious and GetNext move by badge number. A Nothing result means there is no
        ' neighbour and leaves the screen unchanged.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Advertencias = (New AdvertenciasBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Advertencias = (New AdvertenciasBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New AdvertenciasBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Advertencias.mrt")
        ' Clearing the template's databases makes the report read only the data registered with
        ' RegData below. The report is compiled before it is shown.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Advertencias", (New AdvertenciasBusiness).advertenciasList)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub advertenciasDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advertenciasDataGridView.SelectionChanged
        ' The chosen warning is shown in the fields, ready to be altered or deleted.
        If editando Or advertenciasDataGridView.CurrentRow Is Nothing Then Exit Sub
        ' The row is matched back to the list in memory, so CarregarItem gets the whole record
        ' rather than only the projected grid columns.
        Dim item As Advertencias = advertencias.FirstOrDefault(Function(a) a.ID = advertenciasDataGridView.CurrentRow.Cells("ID").Value)
        If item IsNot Nothing Then CarregarItem(item)
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' Runs on every change to the badge. An empty badge clears the name without a lookup.
        nomeTextBox.Text = If(codigoTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(codigoTextBox.Text))
        ' A badge typed for a new warning shows that employee's warnings.
        If editando And operacao = OperacaoNet.Novo Then
            advertencias = If(codigoTextBox.Text = "", Nothing, (New AdvertenciasBusiness).ListAdvertencia(CInt(codigoTextBox.Text)))
            If advertencias Is Nothing Then advertencias = New List(Of Advertencias)
            advertenciasDataGridView.DataSource = Nothing
            advertenciasDataGridView.DataSource = advertencias.Select(Function(a) New With {a.ID, .Tipo = a.TipoDescricao, .Data = MostraData(a.Data), .DataFinal = MostraData(a.DataFinal), .TempoServico = a.DescricaoTempoServico, a.Observacao}).ToList
        End If
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' A key for which SoNumeros returns 0 is discarded by setting Handled.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress, dataFinalTextBox.KeyPress
        ' The same filter applies to both date boxes, using SoData.
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataTextBox.TextChanged, dataFinalTextBox.TextChanged
        ' Every change to either date box passes through Utils.TextBoxData.
        Utils.TextBoxData(sender)
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty badge opens the employee search.
            If codigoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.ShowDialog()
                ' The badge changes only when the search returns a code, and that change fires the
                ' name lookup.
                If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            tipoComboBox.Focus()
        End If
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoComboBox.KeyDown, dataTextBox.KeyDown, dataFinalTextBox.KeyDown, tempoServicoComboBox.KeyDown
        ' Enter moves to the next control in tab order, wrapping at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter in the notes box only selects Save; it does not save.
            salvarButton.Select()
        End If
    End Sub

    Private Sub AdvertenciasForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus from Load once the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' True when any AdvertenciasForm is in OpenForms, including this one once shown. With no As
    ''' clause, the Boolean is returned boxed as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of AdvertenciasForm).Any
    End Function
#End Region
End Class
