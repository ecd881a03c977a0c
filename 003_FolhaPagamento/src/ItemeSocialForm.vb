Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' eSocial classification of a payroll item (ItemeSocial) in the [Shared] period, one row per
''' calculation type: nature of the item and its incidence codes. item, set by the launcher,
''' selects the item opened on.
''' </summary>
Public Class ItemeSocialForm

#Region "Atributos"
    ''' <summary>
    ''' Zero means no item is open. CarregarItem overwrites this from itemTextBox, and it is the
    ''' item key that Insert, the duplicate check and AlimentaObjeto use.
    ''' </summary>
    Public item As Integer
    ''' <summary>
    ''' Set to Novo or Alteracao by the New and Change buttons. Trava reads it, and Save reads it to
    ''' insert on Novo and update otherwise.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The row last passed to Carregar, or Nothing when the grid is empty. Change and Delete refuse
    ''' to run without it, Delete sends it as it is, and AlimentaObjeto takes its ID from it.
    ''' </summary>
    Dim itemAtual As ItemeSocial
#End Region

#Region "Métodos"

    Private Sub ItemeSocialForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. With a 1366-pixel-wide area and
        ' an 800-pixel form, the left edge is (1366 - 800) / 2 = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Assigning the number to itemTextBox raises itemTextBox_TextChanged, which calls
        ' CarregarItem while the box is not read-only, so only a zero item is loaded directly
        ' here.
        If item <> 0 Then itemTextBox.Text = item Else CarregarItem()
        ' Trava runs after the load, so the fields Carregar filled end up read-only and the item
        ' box stays editable.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Shows the item's description and its rows; the first row fills the fields.
    ''' </summary>
    Private Sub CarregarItem()
        ' Val reads the leading digits, so "12a" gives 12 and an empty box gives 0. A zero item
        ' skips both queries below and leaves the description and the grid empty.
        item = CInt(Val(itemTextBox.Text))
        Dim registro = If(item = 0, Nothing, (New BloqueioItemBusiness).GetDescricaoItem(item))
        ' A missing result and a String result both leave the description empty, and an empty
        ' description is what stops the New button.
        descricaoItemTextBox.Text = If(registro Is Nothing OrElse TypeOf registro Is String, "", registro.Descricao)
        itemeSocialGridControl.DataSource = If(item = 0, Nothing, (New ItemeSocialBusiness).ListItem(item))
        itemeSocialGridControl.Refresh()
        ' Right after binding, the focused row is the first one. On an empty grid it is Nothing,
        ' which makes Carregar clear the fields.
        Carregar(itemeSocialGridView.GetFocusedRow)
    End Sub

    ''' <summary>
    ''' itemAtual is set before the early exit, so a Nothing row clears the fields and also leaves
    ''' Change and Delete with nothing to act on.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ItemeSocial)
        itemAtual = registro
        Limpar()
        If registro Is Nothing Then Exit Sub
        tipoCalculoTextBox.Text = registro.IdTipoCalculo
        naturezaTextBox.Text = registro.NatRubr
        cpTextBox.Text = registro.CodIncCP
        cprpTextBox.Text = registro.CodIncCPRP
        irrfTextBox.Text = registro.CodIncIRRF
        fgtsTextBox.Text = registro.CodIncFGTS
        sindTextBox.Text = registro.CodIncSind
        pisTextBox.Text = registro.CodIncPisPasep
        ' Called here because the fields are read-only outside editing, and Codigos_TextChanged
        ' only looks up descriptions for editable boxes.
        Descricoes()
    End Sub

    ''' <summary>
    ''' Fills the two description boxes from the codes on screen. The calculation type is matched
    ''' against the whole TipoCalculo list, and the nature name comes from Tabela03Business.
    ''' </summary>
    Private Sub Descricoes()
        Dim tipo As TipoCalculo = Nothing
        Dim tipos As List(Of TipoCalculo) = If(tipoCalculoTextBox.Text = "", Nothing, (New TipoCalculoBusiness).List())
        ' The list is only read when a code is present, and a code with no match leaves the
        ' description empty.
        If tipos IsNot Nothing Then tipo = tipos.FirstOrDefault(Function(t) t.ID = tipoCalculoTextBox.Text)
        tipoCalculoDescricaoTextBox.Text = If(tipo Is Nothing, "", tipo.Descricao)
        ' Concatenating with "" turns a Nothing name into an empty string.
        naturezaDescricaoTextBox.Text = If(naturezaTextBox.Text = "", "", (New Tabela03Business).GetNome(naturezaTextBox.Text) & "")
    End Sub

    Private Sub itemeSocialGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles itemeSocialGridView.FocusedRowChanged
        ' Save is enabled only while editing, so during an edit the typed values are kept when the
        ' grid focus changes.
        If Not salvarButton.Enabled Then Carregar(itemeSocialGridView.GetFocusedRow)
    End Sub

    ''' <summary>
    ''' Trava and Limpar both use this list, so the read-only state and the clearing cover the same
    ''' eight fields.
    ''' </summary>
    Private Function Caixas() As TextBox()
        Return New TextBox() {tipoCalculoTextBox, naturezaTextBox, cpTextBox, cprpTextBox, irrfTextBox, fgtsTextBox, sindTextBox, pisTextBox}
    End Function

    ''' <summary>
    ''' Utils.Trava sets the toolbar and frame. This method adds the form's own rules: while
    ''' editing, the item box is locked, the grid is disabled and the eight fields open; in any
    ''' other state the fields are read-only and the item box is editable.
    ''' </summary>
    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        itemTextBox.ReadOnly = editar
        itemeSocialGridControl.Enabled = Not editar
        For Each c As TextBox In Caixas()
            c.ReadOnly = Not editar
        Next
        ' The calculation type identifies the row being changed.
        If editar And operacao = OperacaoNet.Alteracao Then tipoCalculoTextBox.ReadOnly = True
    End Sub

    Private Sub Limpar()
        For Each c As TextBox In Caixas()
            c.Clear()
        Next
        tipoCalculoDescricaoTextBox.Clear()
        naturezaDescricaoTextBox.Clear()
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        If descricaoItemTextBox.Text = "" Then
            MsgBox("Campo Item obrigatorio em branco!", MsgBoxStyle.Information)
            itemTextBox.Focus()
            Exit Sub
        End If
        ' Set before Trava, which reads it. As Novo, the calculation type box stays editable.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Clears the fields after Trava. itemAtual still holds the previous row, but the Novo path
        ' of Save does not read it.
        Limpar()
        tipoCalculoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If itemAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Set before Trava so that Trava locks the calculation type box.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        naturezaTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Each row pairs a box with the label used in the message. CPRP, Sind and PIS may be left
        ' empty. GetUpperBound(0) is 4 for these five rows, and the first empty box in this order
        ' stops the save.
        Dim obrigatorios = New Object(,) {{tipoCalculoTextBox, "Tipo de Cálculo"}, {naturezaTextBox, "Natureza"}, {cpTextBox, "CP"}, {irrfTextBox, "IRRF"}, {fgtsTextBox, "FGTS"}}
        For i As Integer = 0 To obrigatorios.GetUpperBound(0)
            If obrigatorios(i, 0).Text = "" Then
                MsgBox("Campo " & obrigatorios(i, 1) & " obrigatorio em branco!", MsgBoxStyle.Information)
                obrigatorios(i, 0).Focus()
                Exit Sub
            End If
        Next

        Dim negocio As New ItemeSocialBusiness
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' A calculation type appears once per item.
            Dim existentes As List(Of ItemeSocial) = negocio.VerificaItemeSocialDeletar(item, " AND IDTipoCalculo = " & CInt(tipoCalculoTextBox.Text) & " AND DELETADO IS NULL")
            ' Only rows with DELETADO still null count, so a type whose row was deleted can be
            ' added again.
            If existentes IsNot Nothing AndAlso existentes.Count > 0 Then
                MsgBox("Tipo de Cálculo já cadastrado para este item!", MsgBoxStyle.Information)
                tipoCalculoTextBox.Focus()
                Exit Sub
            End If
            ' The new row is stored with the establishment code from FirmaBusiness.
            resultado = negocio.Insert(CInt(tipoCalculoTextBox.Text), item, naturezaTextBox.Text, cpTextBox.Text, cprpTextBox.Text, irrfTextBox.Text, fgtsTextBox.Text, sindTextBox.Text, pisTextBox.Text, (New FirmaBusiness).GetCodEstabelecimento())
        Else
            ' AlimentaObjeto carries itemAtual's ID, so the update targets the row that was
            ' focused when Change was pressed.
            resultado = negocio.Update(AlimentaObjeto())
        End If
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            ' Reloading focuses the grid's first row, which is not necessarily the row just saved.
            CarregarItem()
        End If
    End Sub

    ''' <summary>
    ''' Builds the row to update from the boxes. The type box is read-only during a change, so
    ''' IdTipoCalculo keeps the row's stored value.
    ''' </summary>
    Private Function AlimentaObjeto() As ItemeSocial
        Dim registro As New ItemeSocial
        If itemAtual IsNot Nothing Then registro.ID = itemAtual.ID
        registro.CodVendes = item
        registro.IdTipoCalculo = CInt(tipoCalculoTextBox.Text)
        registro.NatRubr = naturezaTextBox.Text
        registro.CodIncCP = cpTextBox.Text
        registro.CodIncCPRP = cprpTextBox.Text
        registro.CodIncIRRF = irrfTextBox.Text
        registro.CodIncFGTS = fgtsTextBox.Text
        registro.CodIncSind = sindTextBox.Text
        registro.CodIncPisPasep = pisTextBox.Text
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If itemAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Passes the stored row, not the boxes, so it acts on the row focused before the click.
        If Not (New ItemeSocialBusiness).DeleteItem(itemAtual) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            CarregarItem()
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' The grid is disabled while editing, so its focused row is still the one focused before
        ' New or Change. Reloading that row discards the typed values.
        Carregar(itemeSocialGridView.GetFocusedRow)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ItemeSocial.mrt")
        ' Removing the template's own database connections leaves only the data registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' The report receives every item's rows from ItemRelatorioList, not only the rows of the
        ' item on screen.
        relatorio.RegData("ItemeSocial", (New ItemeSocialBusiness).ItemRelatorioList())
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub itemTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemTextBox.TextChanged
        ' The box is read-only while editing, so the item cannot change under an edit. Each
        ' keystroke reloads: typing 12 queries item 1 and then item 12.
        If Not itemTextBox.ReadOnly Then CarregarItem()
    End Sub

    Private Sub Codigos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tipoCalculoTextBox.TextChanged, naturezaTextBox.TextChanged
        ' Descriptions follow the typed codes only while editing. Outside editing, Carregar fills
        ' them.
        If Not CType(sender, TextBox).ReadOnly Then Descricoes()
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles itemTextBox.KeyPress, tipoCalculoTextBox.KeyPress, naturezaTextBox.KeyPress, cpTextBox.KeyPress, cprpTextBox.KeyPress, irrfTextBox.KeyPress, fgtsTextBox.KeyPress, sindTextBox.KeyPress, pisTextBox.KeyPress
        ' A zero SoNumeros result marks the key as handled, so it is not typed.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemTextBox.KeyDown, tipoCalculoTextBox.KeyDown, naturezaTextBox.KeyDown, cpTextBox.KeyDown, cprpTextBox.KeyDown, irrfTextBox.KeyDown, fgtsTextBox.KeyDown, sindTextBox.KeyDown, pisTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves through the tab order, and the last field, PIS, hands focus to Save.
            If sender Is pisTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub ItemeSocialForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is not yet visible during Load, so focus requested there may not take, and it
        ' is requested again once the form is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' With no declared return type, the result is an Object holding True or False. It is True
    ''' whenever any ItemeSocialForm is open, this one included.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of ItemeSocialForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
