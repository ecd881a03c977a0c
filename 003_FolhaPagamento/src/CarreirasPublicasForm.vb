Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class CarreirasPublicasForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton_Click and to Alteracao by alterarButton_Click. salvarButton_Click
    ''' reads it to choose between Insert and Update, Trava reads it to lock the code and enable the
    ''' act buttons, and cancelarButton_Click reads it to pick the record to reload. Nothing resets
    ''' it when an edit ends, so it keeps the last mode until the next Novo or Alterar click.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The acts (laws) that created, ended or restructured the career on screen, in the grid's order.
    ''' </summary>
    Dim legislacoes As New List(Of CarreirasPublicasLegislacao)
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Load centres the window, creates the career and legislation tables when the checks report
    ''' them missing, and shows the last record. It then leaves the buttons in the Inicio state with
    ''' Novo selected.
    ''' </summary>
    Private Sub CarreirasPublicasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centring in the primary screen's working area: a 1920-wide area and a 600-wide form give
        ' X = (1920 - 600) / 2 = 660. The same is done for the height.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        Dim negocio As New CarreirasPublicasBusiness
        ' Both table checks come before the first read through Getlast.
        If Not negocio.VerificaTabelaBanco() Then
            negocio.CreateTableCarreiraPublica()
        End If
        If Not (New CarreirasPublicasLegialacaoBusiness).VerificaTabelaBancoLegislacao() Then
            Dim tabela As Boolean = (New CarreirasPublicasLegialacaoBusiness).CreateTableCarreiraPublicaLegislacao()
        End If

        ' Pega o ultimo
        Carregar(negocio.Getlast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As CarreirasPublicas)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            descricaoTextBox.Text = registro.Descricao
            ' The grid is refilled from the code just written to codigoTextBox, so this call must
            ' follow that assignment.
            CarregarLegislacao()
        Else
            Limpar()
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt from the text in codigoTextBox, not from a record object, so it follows
    ''' whatever Carregar or Limpar left there. An empty code, or a Nothing result from List, both
    ''' end as an empty list, so the field is never left Nothing for removerAtoButton_Click to
    ''' index.
    ''' </summary>
    Private Sub CarregarLegislacao()
        legislacoes = Nothing
        If codigoTextBox.Text <> "" Then legislacoes = (New CarreirasPublicasLegialacaoBusiness).List(CInt(codigoTextBox.Text))
        If legislacoes Is Nothing Then legislacoes = New List(Of CarreirasPublicasLegislacao)
        ' The grid is bound to projected anonymous rows with the columns Ato, Tipo, Numero, Ano,
        ' Publicacao (Data as a short date string) and Situacao. Select keeps one row per list
        ' item, in the same order.
        legislacaoDataGridView.DataSource = legislacoes.Select(Function(l) New With {.Ato = l.IDAtosNormativo, l.Tipo, l.Numero, l.Ano, .Publicacao = l.Data.ToShortDateString, l.Situacao}).ToList
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava sets the shared toolbar and frame state first; the lines after it add this
        ' form's own rules for the act buttons and the code box.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Acts are linked at once, so they need a stored career: only while one is altered.
        incluirAtoButton.Enabled = (estado = Botoes.Editar And operacao = OperacaoNet.Alteracao)
        removerAtoButton.Enabled = incluirAtoButton.Enabled
        ' The code is the key of Update and Delete, so it is locked while a record is altered.
        If estado = Botoes.Editar And operacao = OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Clears the career and act inputs, then reloads the grid, which sees the empty code and binds
    ''' an empty list. atoDescricaoTextBox empties through atoTextBox_TextChanged when atoTextBox is
    ''' cleared.
    ''' </summary>
    Private Sub Limpar()
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
        atoTextBox.Clear()
        situacaoComboBox.SelectedIndex = -1
        CarregarLegislacao()
    End Sub

    ''' <summary>
    ''' Builds the record passed to Insert, Update and DeleteUpdate from the two text boxes only; no
    ''' other field is set.
    ''' </summary>
    Private Function AlimentaObjeto() As CarreirasPublicas
        Dim registro As New CarreirasPublicas
        registro.Codigo = codigoTextBox.Text
        registro.Descricao = descricaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' operacao must be set before Trava, because Trava reads it to decide whether the code box
        ' stays editable.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code in use (deleted ones too), Nothing for an empty table.
        Dim ultimo As Integer? = (New CarreirasPublicasBusiness).GeraCodigo
        ' A highest code of 14 gives 15; Nothing gives 0 + 1 = 1.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Setting Alteracao before Trava makes Trava lock the code box and enable the act buttons.
        ' That is why the focus goes to the description.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Both required fields are checked first. For Novo the code is also checked against existing
    ''' rows before Insert; Alteracao goes straight to Update on the locked code.
    ''' </summary>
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

        Dim registro As CarreirasPublicas = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' Deleted codes still count, since the row stays in the table.
            If (New CarreirasPublicasBusiness).VerificaRegistro(CInt(codigoTextBox.Text)) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New CarreirasPublicasBusiness).Insert(registro)
        Else
            resultado = (New CarreirasPublicasBusiness).Update(registro)
        End If

        ' On failure the form stays in the edit state, so the user can retry or cancel.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' On success only the buttons return to Inicio; the fields keep what was typed and
            ' nothing is reloaded.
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
        If Not (New CarreirasPublicasBusiness).DeleteUpdate(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After marking the row, the form shows the last record, or clears when Getlast
            ' returns Nothing.
            Carregar((New CarreirasPublicasBusiness).Getlast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New CarreirasPublicasBusiness).Getlast)
        Else
            ' Alteracao reloads the stored record by its code, which drops any unsaved edit to the
            ' description.
            Carregar((New CarreirasPublicasBusiness).GetCarreirasPublicas(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New CarreirasPublicasBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Moving needs a current code. When GetPrevious returns Nothing, the record on screen
        ' stays instead of being cleared.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As CarreirasPublicas = (New CarreirasPublicasBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' Same pattern as anteriorButton_Click, moving forward with GetNext.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As CarreirasPublicas = (New CarreirasPublicasBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New CarreirasPublicasBusiness).Getlast)
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' A zero from Utils.SoNumeros marks the key as handled, so the character is not entered.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then descricaoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the description selects Salvar on the toolbar without clicking it.
    ''' </summary>
    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub incluirAtoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirAtoButton.Click
        ' atoDescricaoTextBox is filled only when the act lookup found something, so an empty
        ' description also rejects an unknown act code.
        If atoTextBox.Text = "" Or atoDescricaoTextBox.Text = "" Then
            MsgBox("Campo Ato Normativo inválido!", MsgBoxStyle.Information)
            atoTextBox.Focus()
        ElseIf situacaoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Situação obrigatório em branco!", MsgBoxStyle.Information)
            situacaoComboBox.Focus()
        Else
            ' The career code comes from codigoTextBox, and Situacao stores the combo's display
            ' text, not its index.
            Dim registro As New CarreirasPublicasLegislacao With {.IDCARREIRAPUBLICA = CInt(codigoTextBox.Text), .IDAtosNormativo = CInt(atoTextBox.Text), .Situacao = situacaoComboBox.Text}
            ' An act already linked only has its situation changed.
            If (New CarreirasPublicasLegialacaoBusiness).VerificaRegistro(registro.IDAtosNormativo, registro.IDCARREIRAPUBLICA) > 0 Then
                If Not (New CarreirasPublicasLegialacaoBusiness).UpdateLegislacao(registro) Then MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Else
                Dim ok As Boolean = (New CarreirasPublicasLegialacaoBusiness).InsertLegislacao(registro)
            End If
            ' On either path the grid is reloaded from the database and the act inputs are
            ' cleared; clearing atoTextBox also empties its description.
            CarregarLegislacao()
            atoTextBox.Clear()
            situacaoComboBox.SelectedIndex = -1
        End If
    End Sub

    Private Sub removerAtoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerAtoButton.Click
        ' The grid shows the list in the same order, so the row index is the list index.
        If legislacaoDataGridView.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Deseja realmente excluir esse ato normativo da carreira?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The list item, not the projected grid row, is passed to DeleteLegislacao. The grid is
        ' reloaded whether or not the delete succeeded.
        If Not (New CarreirasPublicasLegialacaoBusiness).DeleteLegislacao(legislacoes(legislacaoDataGridView.CurrentRow.Index)) Then MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        CarregarLegislacao()
    End Sub

    Private Sub atoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles atoTextBox.TextChanged
        ' The act's type, number and year follow the typed code.
        Dim ato As AtoNormativo = If(atoTextBox.Text = "", Nothing, (New AtoNormativoBusiness).GetAtoNormativo(atoTextBox.Text))
        atoDescricaoTextBox.Text = If(ato Is Nothing, "", ato.TipoDescricao & " " & ato.Numero & "/" & ato.Ano)
    End Sub

    Private Sub atoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles atoTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' One handler serves both controls, told apart by sender. Enter in the act code moves to the
    ''' situation, Enter in the situation runs incluirAtoButton as if clicked, and Delete in the
    ''' situation clears the choice.
    ''' </summary>
    Private Sub atoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles atoTextBox.KeyDown, situacaoComboBox.KeyDown
        If e.KeyCode = Keys.Enter And sender Is atoTextBox Then situacaoComboBox.Focus()
        If e.KeyCode = Keys.Enter And sender Is situacaoComboBox Then incluirAtoButton.PerformClick()
        If e.KeyCode = Keys.Delete And sender Is situacaoComboBox Then situacaoComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The report receives every career from List and the full legislation list, not only the
    ''' record on screen.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim lista As List(Of CarreirasPublicas) = (New CarreirasPublicasBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CarreirasPublicas.mrt")
        ' The report's own connections are cleared, so it reads only the data registered below,
        ' under the names the report template uses, before it is compiled and shown.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("CarreirasPublicas", lista)
        relatorio.RegData("CarreirasPublicasLegislacao", (New CarreirasPublicasLegialacaoBusiness).CarreirasPublicasLegislacaoList)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    ''' <summary>
    ''' Load's focus calls run before the form is visible, so the focus on Novo is set again once it
    ''' is shown.
    ''' </summary>
    Private Sub CarreirasPublicasForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        ' Any open form of this type counts, whatever its state.
        Return Application.OpenForms.OfType(Of CarreirasPublicasForm).Any
    End Function
#End Region
End Class
