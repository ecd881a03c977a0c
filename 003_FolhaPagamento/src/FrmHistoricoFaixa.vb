''' <summary>
''' Edits the salary-band history of the record whose code and name the caller puts in the public
''' codigo and nome fields before the form loads. Load makes sure the table exists, then fills a
''' DevExpress grid through AtualizaADO. Clicking a row copies that record into the edit fields
''' through carregar. The new, alter, save and cancel buttons switch between browse mode
''' (principalFrame) and edit mode (principalFrame1), and salvarButton_Click checks the fields in a
''' fixed order before it inserts or updates. The value field follows the band code through
''' faixaTextBox_TextChanged, and the date boxes build and check dd/mm/yyyy text as the user types.
''' </summary>
Public Class FrmHistoricoFaixa

    ''' <summary>
    ''' Returns True when any open form is of this type, this instance included once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim openForms = Application.OpenForms.OfType(Of FrmHistoricoFaixa)()

        If openForms.Any Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Set only by the new and alter buttons; salvarButton_Click reads it to choose Insert (Novo)
    ''' or Update (any other value).
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Holds the record last loaded from a grid click, and later the object built for saving.
    ''' </summary>
    Private historico As New Business.HistoricoFaixa
    Private historicoList As New List(Of Business.HistoricoFaixa)
    ''' <summary>
    ''' Filled by the caller before Load; Load copies it into codigoTextBox, which AtualizaADO uses
    ''' as the query key and AlimentaObjeto stores on every saved record.
    ''' </summary>
    Public codigo As String
    Public nome As String
    ''' <summary>
    ''' Handle of the last grid row clicked; it starts at 0 and AtualizaADO focuses it again after
    ''' each reload.
    ''' </summary>
    Private RANDLE As Integer

    Private Sub FrmHistoricoFaixa_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area, e.g. (1920 - 800) / 2 = 560 for
        ' x.
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Activate()

        Windows.Forms.Application.EnableVisualStyles()

        ' Must run before AtualizaADO so the reload has a table to read.
        VerificaTabela()

        principalFrame.Visible = True
        principalFrame1.Visible = False
        faixaGridControl.Select()

        codigoTextBox.Text = codigo
        nomeTextBox.Text = nome
        AtualizaADO()

    End Sub

    Public Function AtualizaADO()

        ' Reloads the list from the business layer by the code in codigoTextBox, replacing any
        ' filtered list left over from a row click.
        historicoList = New Business.HistoricoFaixaBusiness().GetHistoricoFaixa(codigoTextBox.Text)

        faixaGridControl.DataSource = historicoList
        faixaGridControl.RefreshDataSource()
        faixaGridView.FocusedRowHandle = RANDLE

    End Function


    Public Sub VerificaTabela()

        On Error GoTo L0
        ' If this check raises an error, On Error jumps to L0, where the table-creation call runs
        ' instead.
        Dim verifica As Integer = New Business.HistoricoFaixaBusiness().VerificaHistoricoFaixa
        Exit Sub
L0:
1:
        Dim cria = New Business.HistoricoFaixaBusiness().CriaTabelaHistoricoFaixaSalarial

    End Sub


    ''' <summary>
    ''' Leaves codigoTextBox and valorTextBox alone; emptying faixaTextBox raises its TextChanged,
    ''' which looks up the value again for an empty code.
    ''' </summary>
    Public Sub limpar()

        historicoTextBox.Text = ""
        IDTextBox.Text = ""
        faixaTextBox.Text = ""
        dataInicialTextBox.Text = ""
        dataFinalTextBox.Text = ""

    End Sub


    Private Sub pesquisaFaixaSalarialButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisaFaixaSalarialButton.Click

        Dim limitesForm As New PesquisaFaixaSalarialForm
        ' gbTela tells the search form which screen opened it; the Enter key path in
        ' faixaTextBox_KeyDown does not set it.
        limitesForm.gbTela = "FrmHistoricoFaixa"
        Dim result As DialogResult = limitesForm.ShowDialog()

        ' A codigo of Nothing means no band was picked, so the fields stay as they were.
        If limitesForm.codigo IsNot Nothing Then

            Dim faixasalarial As Business.FaixaSalarial = New Business.FaixaSalarialBusiness().GetFaixaSalarialValor(limitesForm.codigo)

            If faixasalarial IsNot Nothing Then

                ' Setting the code also raises faixaTextBox_TextChanged, which runs its own lookup
                ' of the value before the next line sets it.
                faixaTextBox.Text = faixasalarial.Codigo
                valorTextBox.Text = faixasalarial.Valor

            End If

        End If
        limitesForm.Dispose()

    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        limpar()
        principalFrame.Visible = False
        principalFrame1.Visible = True

        faixaTextBox.Focus()

    End Sub
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
    End Sub
    ''' <summary>
    ''' IDTextBox is filled only by a grid click and emptied by limpar, so alteration needs a record
    ''' chosen first.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        If IDTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        principalFrame.Visible = False
        principalFrame1.Visible = True

        faixaTextBox.Focus()

    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        If faixaTextBox.Text = "" Then
            MsgBox("Campo Faixa salarial é obrigatório.", MsgBoxStyle.Information)
            faixaTextBox.Focus()
            Exit Sub
        End If

        ' valorTextBox is empty when faixaTextBox_TextChanged found no band for the typed code, so
        ' this means an unknown code, not a missing field.
        If valorTextBox.Text = "" Then
            MsgBox("Faixa salarial não encontrada.", MsgBoxStyle.Information)
            faixaTextBox.Focus()
            Exit Sub
        End If

        If dataInicialTextBox.Text = "" Then
            MsgBox("Campo Data inicial é obrigatório.", MsgBoxStyle.Information)
            dataInicialTextBox.Focus()
            Exit Sub
        End If

        If Not IsDate(dataInicialTextBox.Text) Then
            MsgBox("Data Inválida", MsgBoxStyle.Information)
            dataInicialTextBox.Focus()
            Exit Sub
        End If

        If dataFinalTextBox.Text <> "" Then
            If Not IsDate(dataFinalTextBox.Text) Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataFinalTextBox.Focus()
                Exit Sub
            End If
            ' Both texts parse as dates here, so the order is always checked.
            If IsDate(dataInicialTextBox.Text) AndAlso IsDate(dataFinalTextBox.Text) AndAlso CDate(dataInicialTextBox.Text) > CDate(dataFinalTextBox.Text) Then
                MsgBox("Data final não pode ser menor do que a data inicial.", MsgBoxStyle.Information)
                dataFinalTextBox.Focus()
                Exit Sub
            End If
        End If


        If historicoTextBox.Text = "" Then
            MsgBox("O campo Histórico é obrigatório!", MsgBoxStyle.Information)
            historicoTextBox.Focus()
            Exit Sub
        End If

        ' Runs only after every check above passes, so the CDec and CDate calls inside get text
        ' that was already checked.
        historico = AlimentaObjeto()

        Dim resultado As Boolean

        If operacao = EnumHelper.OperacaoNet.Novo Then
            resultado = New Business.HistoricoFaixaBusiness().Insert(historico)
        Else
            resultado = New Business.HistoricoFaixaBusiness().Update(historico)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' Only after a successful save does the form reload and return to browse mode; on
            ' failure it stays in edit mode and keeps what was typed.
            AtualizaADO()
            Trava(EnumHelper.Botoes.Inicio)
            principalFrame.Visible = True
            principalFrame1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds a new object from the text fields; ID is set only when a record was loaded, so a new
    ''' record keeps the type's default ID.
    ''' </summary>
    Private Function AlimentaObjeto() As Business.HistoricoFaixa

        Dim historicoFaixa As New Business.HistoricoFaixa
        If IDTextBox.Text <> "" Then
            historicoFaixa.ID = IDTextBox.Text
        End If
        historicoFaixa.Codigo = codigoTextBox.Text
        historicoFaixa.Historico = historicoTextBox.Text
        historicoFaixa.FaixaSalarial = faixaTextBox.Text
        ' Parses with the current culture, the same one FormatNumber used when
        ' valorTextBox_Validating wrote the text.
        historicoFaixa.Valor = CDec(valorTextBox.Text)
        historicoFaixa.DataIni = CDate(dataInicialTextBox.Text)
        If dataFinalTextBox.Text = "" Then
            ' An empty final date becomes the Date default, which carregar turns back into an
            ' empty box.
            historicoFaixa.DataFim = Nothing
        Else
            historicoFaixa.DataFim = dataFinalTextBox.Text
        End If

        Return historicoFaixa
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If IDTextBox.Text = "" Then
            MsgBox("Selecione um Registro para Excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter alone does not delete.
        If MsgBox("Tem certeza que deseja excluir o Histórico selecionado?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Exclusão de Histórico") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim resultado As Boolean = New Business.HistoricoFaixaBusiness().Delete(IDTextBox.Text)


        If Not resultado Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            limpar()
            AtualizaADO()
        End If

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' Drops unsaved edits by clearing the fields and reloading from the business layer, then
        ' returns to browse mode.
        limpar()
        AtualizaADO()
        Trava(EnumHelper.Botoes.Inicio)
        principalFrame.Visible = True
        principalFrame1.Visible = False

    End Sub

    Private Sub dataInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress

        'Chama a função que verifica se o que foi digitado é número
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' SoNumeros returns 0 for a key to be rejected; setting Handled then stops the character.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' KeyPress fires before the character is added, so at length 2 or 5 a slash goes in first,
        ' e.g. "01" then "0" gives "01/0", which builds dd/mm/yyyy of 10 characters; 8 is
        ' Backspace, which adds no slash.
        If (Len(dataInicialTextBox.Text) = 2 Or Len(dataInicialTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataInicialTextBox.Text = dataInicialTextBox.Text & "/"
            ' The position is past the end; the text box clamps it to the end, so the typed digit
            ' lands after the slash.
            dataInicialTextBox.SelectionStart = Len(dataInicialTextBox.Text) + 1
        End If

    End Sub

    Private Sub dataInicialTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataInicialTextBox.LostFocus
        'A condição abaixo verifica se a data pode ser convertidopara ESTILO DATA e se
        'possui 10 dígitos e se o ano for maior ou igual a 1753
        If dataInicialTextBox.Text <> "" Then
            ' The first two tests join with Or, so OrElse skips Year unless the text parses and
            ' has exactly 10 characters; e.g. "1/2/2020" parses but has 8 characters and is
            ' rejected.
            If IsDate(dataInicialTextBox.Text) = False Or dataInicialTextBox.TextLength <> 10 OrElse Year(dataInicialTextBox.Text) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataInicialTextBox.Focus()
            Else

            End If
        Else

        End If

    End Sub

    Private Sub dataFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataFinalTextBox.KeyPress

        'Chama a função que verifica se o que foi digitado é número
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Same slash insertion as for the initial date, so both boxes produce 10-character dates.
        If (Len(dataFinalTextBox.Text) = 2 Or Len(dataFinalTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFinalTextBox.Text = dataFinalTextBox.Text & "/"
            dataFinalTextBox.SelectionStart = Len(dataFinalTextBox.Text) + 1
        End If

    End Sub

    Private Sub dataFinalTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataFinalTextBox.LostFocus
        'A condição abaixo verifica se a data pode ser convertidopara ESTILO DATA e se
        'possui 10 dígitos e se o ano for maior ou igual a 1753
        If dataFinalTextBox.Text <> "" Then
            ' Same checks as the initial date; an empty final date is allowed and means no end.
            If IsDate(dataFinalTextBox.Text) = False Or dataFinalTextBox.TextLength <> 10 OrElse Year(dataFinalTextBox.Text) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataFinalTextBox.Focus()
            Else

            End If
        Else

        End If

    End Sub

    Private Sub faixaGridView_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles faixaGridView.RowCellClick

        ' Kept so AtualizaADO can focus the same row again after a reload.
        RANDLE = Convert.ToInt32(faixaGridView.FocusedRowHandle)

        IDTextBox.Text = faixaGridView.GetFocusedRowCellValue("ID")

        historicoList = faixaGridControl.DataSource
        ' Finds the clicked record in the bound list by the ID just read from the focused row.
        historicoList = historicoList.Where(Function(x) x.ID = IDTextBox.Text).ToList()
        historico = historicoList.First()
        carregar(historico)

    End Sub

    Private Sub carregar(ByVal historico As Business.HistoricoFaixa)

        If historico IsNot Nothing Then

            historicoTextBox.Text = historico.Historico
            faixaTextBox.Text = historico.FaixaSalarial
            ' Set after faixaTextBox, whose TextChanged has already looked up the band, so the
            ' stored value replaces the looked-up one.
            valorTextBox.Text = historico.Valor
            dataInicialTextBox.Text = historico.DataIni
            ' For a Date, Nothing is the default value, which AlimentaObjeto stores when no final
            ' date was given.
            If historico.DataFim = Nothing Then
                dataFinalTextBox.Text = ""
            Else
                dataFinalTextBox.Text = historico.DataFim
            End If

        Else

            limpar()

        End If

    End Sub

    Private Sub faixaTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles faixaTextBox.TextChanged

        ' Runs on every change, including each typed digit and changes made by code, so
        ' valorTextBox always matches the current code or is empty.
        Dim faixasalarial As Business.FaixaSalarial = New Business.FaixaSalarialBusiness().GetFaixaSalarialValor(faixaTextBox.Text)

        If faixasalarial IsNot Nothing Then

            valorTextBox.Text = faixasalarial.Valor

        Else

            valorTextBox.Clear()

        End If

    End Sub

    Private Sub faixaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixaTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If faixaTextBox.Text = "" Then
                Dim limitesForm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = limitesForm.ShowDialog()
                ' If the search closes with no choice, codigo is Nothing and the box ends up
                ' empty.
                faixaTextBox.Text = limitesForm.codigo
                limitesForm.Dispose()
            End If
        End If

        ' Enter moves focus along faixa, initial date, final date, history and then the save
        ' button.
        If e.KeyCode = Keys.Enter Then
            dataInicialTextBox.Focus()
        End If

    End Sub

    Private Sub faixaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faixaTextBox.KeyPress

        'Chama a função que verifica se o que foi digitado é número
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub dataInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataInicialTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            dataFinalTextBox.Focus()
        End If

    End Sub

    Private Sub dataFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataFinalTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            historicoTextBox.Focus()
        End If

    End Sub

    Private Sub historicoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles historicoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Focuses the toolbar so the save button can be selected inside it.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If

    End Sub


    Private Sub valorTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles valorTextBox.TextChanged

    End Sub

    Private Sub faixaGridView_CustomColumnDisplayText(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles faixaGridView.CustomColumnDisplayText

        ' Changes only the Valor column and leaves rows whose source index is Integer.MinValue as
        ' they are.
        If (e.Column.FieldName = "Valor") AndAlso (e.ListSourceRowIndex <> Integer.MinValue) Then

            Dim value As Decimal
            Dim sMask As String

            Try
                value = Convert.ToDecimal(e.Value)
            Catch ex As Exception
                ' A value that cannot be converted shows as 0.00 instead of raising an error while
                ' the grid draws.
                value = 0
            End Try

            ' Three sections for positive, negative and zero: 1234.5 shows as 1,234.50, -3 as
            ' -3.00 and 0 as 0.00, with the culture's separators.
            sMask = "#,##0.00;-#,##0.00;0.00"
            e.DisplayText = value.ToString(sMask)

        End If

    End Sub
#Region "Validating Events"
    Private Sub valorTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles valorTextBox.Validating

        ' An empty box becomes 0, so FormatNumber gets a number and the field shows 0.00.
        If valorTextBox.Text = "" Then valorTextBox.Text = 0

        ' Rewrites the value with two decimals, e.g. 1500 becomes 1,500.00 with the current
        ' culture's separators, which is the text AlimentaObjeto later parses.
        valorTextBox.Text = FormatNumber(valorTextBox.Text, 2)

    End Sub

#End Region
End Class
