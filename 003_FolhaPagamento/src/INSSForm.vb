Imports Business
Imports EnumHelper

''' <summary>
''' INSS withheld by other companies for one worker (tbinssemp): an employee when gbtela is empty
''' (launcher, FPPE45), a self-employed worker when CadastroAutonomoForm opens it with its name.
''' chapaAtual selects the worker; new links go to the [Shared] period.
''' </summary>
Public Class INSSForm

#Region "Atributos"
    ''' <summary>
    ''' The worker whose rows are listed. The caller sets it before the form loads, because Load
    ''' reads it at once.
    ''' </summary>
    Public chapaAtual As Integer
    ''' <summary>
    ''' Passed through to every INSSBusiness call and used to choose where Load takes the name from,
    ''' so employee rows and self-employed rows are kept apart.
    ''' </summary>
    Public gbtela As String = ""
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The row shown in the fields, or Nothing when the grid is empty. Alterar and Excluir require
    ''' it, and an alteration keeps its Ano and Mes.
    ''' </summary>
    Dim inssAtual As INSS
#End Region

#Region "Métodos"

    Private Sub INSSForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        codigoTextBox.Text = chapaAtual
        If gbtela = "" Then
            ' An empty gbtela reads the name from the employee table; otherwise the self-employed
            ' record is read, and a missing record leaves the name blank.
            nomeTextBox.Text = (New FuncionarioBusiness).GetNome(chapaAtual)
        Else
            Dim autonomo As CadastroAutonomo = (New CadastroAutonomoBusiness).GetAutonomo(chapaAtual)
            If autonomo IsNot Nothing Then nomeTextBox.Text = autonomo.NOME
        End If
        ' The grid's focused row is shown first, and the lines below then replace it with the
        ' current period's first link when one exists.
        CarregaGrid()
        ' The link of the current period is shown first, when there is one.
        Dim registros = (New INSSBusiness).ExisteRegistro(chapaAtual, gbtela)
        If registros IsNot Nothing AndAlso registros.Count > 0 Then
            Dim atuais As List(Of INSS) = (New INSSBusiness).GetChapaAtual(chapaAtual, gbtela)
            If atuais IsNot Nothing AndAlso atuais.Count > 0 Then Carregar(atuais(0))
        End If
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub CarregaGrid()
        inssGridControl.DataSource = (New INSSBusiness).List(chapaAtual, gbtela)
        inssGridControl.Refresh()
        ' After each reload the fields follow the focused row; with no rows, Carregar receives
        ' Nothing and clears them.
        Carregar(inssGridView.GetFocusedRow)
    End Sub

    Private Sub Carregar(ByVal registro As INSS)
        ' inssAtual is set even for Nothing, so Alterar and Excluir report that no record exists.
        inssAtual = registro
        Limpar()
        If registro Is Nothing Then Exit Sub
        vinculoTextBox.Text = registro.Vinculo
        cnpjTextBox.Text = registro.CNPJ
        razaoTextBox.Text = registro.RAZAO
        categoriaTextBox.Text = registro.CATEGORIA
        baseTextBox.Text = Utils.FormatDecimal(registro.BaseINSS, 2)
        valorTextBox.Text = Utils.FormatDecimal(registro.ValorINSS, 2)
        ' An IndMV from 1 to 3 maps to index 0 to 2, so 3 selects the third entry; a null or
        ' out-of-range value leaves no selection.
        indMVComboBox.SelectedIndex = If(registro.IndMV.HasValue AndAlso registro.IndMV >= 1 AndAlso registro.IndMV <= 3, registro.IndMV.Value - 1, -1)
        descricaoTextBox.Text = registro.Descricao
    End Sub

    Private Sub inssGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles inssGridView.FocusedRowChanged
        ' The fields follow the grid only while salvarButton is disabled, so values being typed in
        ' an edit are not replaced.
        If Not salvarButton.Enabled Then Carregar(inssGridView.GetFocusedRow)
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The grid is disabled while editing, so inssAtual cannot change under the row being
        ' saved.
        inssGridControl.Enabled = Not editar
        For Each c As TextBox In New TextBox() {vinculoTextBox, cnpjTextBox, razaoTextBox, categoriaTextBox, baseTextBox, valorTextBox, descricaoTextBox}
            c.ReadOnly = Not editar
        Next
        indMVComboBox.Enabled = editar
        ' The link number identifies the row being changed.
        If editar And operacao = OperacaoNet.Alteracao Then vinculoTextBox.ReadOnly = True
    End Sub

    Private Sub Limpar()
        ' The worker's code and name boxes are left untouched, because they belong to the worker
        ' and not to the link.
        For Each c As TextBox In New TextBox() {vinculoTextBox, cnpjTextBox, razaoTextBox, categoriaTextBox, baseTextBox, valorTextBox, descricaoTextBox}
            c.Clear()
        Next
        indMVComboBox.SelectedIndex = -1
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' The next link number of the current period is offered.
        Dim atuais As List(Of INSS) = (New INSSBusiness).GetChapaAtual(chapaAtual, gbtela)
        ' The number offered is one above the highest link, not the first gap: links 1 and 3 offer
        ' 4, and no links offer 1.
        vinculoTextBox.Text = If(atuais Is Nothing OrElse atuais.Count = 0, 1, atuais.Max(Function(i) i.Vinculo) + 1)
        cnpjTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If inssAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        cnpjTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Each row pairs a box with its label for the message; the description and IndMV are
        ' optional.
        Dim obrigatorios = New Object(,) {{vinculoTextBox, "Vínculo"}, {cnpjTextBox, "CNPJ"}, {razaoTextBox, "Razão Social"}, {categoriaTextBox, "Categoria"}, {baseTextBox, "Base INSS"}, {valorTextBox, "Valor INSS"}}
        For i As Integer = 0 To obrigatorios.GetUpperBound(0)
            If obrigatorios(i, 0).Text = "" Then
                MsgBox("Campo " & obrigatorios(i, 1) & " obrigatorio em branco!", MsgBoxStyle.Information)
                obrigatorios(i, 0).Focus()
                Exit Sub
            End If
        Next
        ' Only a 14-digit document goes through ValidaCNPJ; any other length passes this step.
        If Utils.ClearDoc(cnpjTextBox.Text).Length = 14 AndAlso Not Utils.ValidaCNPJ(Utils.ClearDoc(cnpjTextBox.Text)) Then
            MsgBox("CNPJ inválido!", MsgBoxStyle.Information)
            cnpjTextBox.Focus()
            Exit Sub
        End If

        Dim negocio As New INSSBusiness
        Dim registro As INSS = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The duplicate check looks at the same link number within the Ano and Mes the new row
            ' will get.
            If negocio.VerificaExiste(registro, Ano, Mes, gbtela) > 0 Then
                MsgBox("Vínculo já cadastrado nesta competência!", MsgBoxStyle.Information)
                vinculoTextBox.Focus()
                Exit Sub
            End If
            resultado = negocio.InsertINSS(registro, Ano, Mes, gbtela)
        Else
            ' The row keeps the period it was listed with.
            resultado = negocio.UpdateINSS(registro, inssAtual.Ano, inssAtual.Mes, gbtela)
            ' The same link in later periods may take the change too.
            Dim posteriores As List(Of INSS) = negocio.VincPosteriores(chapaAtual, gbtela, inssAtual)
            If resultado AndAlso posteriores IsNot Nothing Then
                ' The edited row's own period is removed so it is not updated twice, and the
                ' question appears only when other periods remain.
                posteriores.RemoveAll(Function(p) p.Ano = inssAtual.Ano And p.Mes = inssAtual.Mes)
                If posteriores.Count > 0 AndAlso MsgBox("Alterar também nas competências posteriores?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For Each p As INSS In posteriores
                        ' And evaluates both operands, so every later period is updated even after
                        ' a failure, and resultado ends False if any update failed.
                        resultado = resultado And negocio.UpdateINSS(registro, p.Ano, p.Mes, gbtela)
                    Next
                End If
            End If
        End If
        ' A failed save shows no message and leaves the form in edit state.
        If resultado Then
            Trava(Botoes.Inicio)
            CarregaGrid()
        End If
    End Sub

    Private Function AlimentaObjeto() As INSS
        Dim registro As New INSS
        ' A new row, or one with no current row, takes Ano and Mes; an alteration keeps the period
        ' of the row being edited.
        registro.Ano = If(inssAtual Is Nothing Or operacao = OperacaoNet.Novo, Ano, inssAtual.Ano)
        registro.Mes = If(inssAtual Is Nothing Or operacao = OperacaoNet.Novo, Mes, inssAtual.Mes)
        registro.Codigo = chapaAtual
        registro.Vinculo = CInt(vinculoTextBox.Text)
        registro.CNPJ = cnpjTextBox.Text
        registro.RAZAO = razaoTextBox.Text
        registro.CATEGORIA = CInt(Val(categoriaTextBox.Text))
        ' Thousands dots are removed and the decimal comma becomes a dot for Val: "1.234,56"
        ' becomes "1234.56", which gives 1234.56.
        registro.BaseINSS = CDec(Val(Replace(Replace(baseTextBox.Text, ".", ""), ",", ".")))
        registro.ValorINSS = CDec(Val(Replace(Replace(valorTextBox.Text, ".", ""), ",", ".")))
        ' The selected index 0 to 2 is stored as IndMV 1 to 3, the inverse of Carregar; no
        ' selection leaves IndMV unset.
        If indMVComboBox.SelectedIndex >= 0 Then registro.IndMV = indMVComboBox.SelectedIndex + 1
        registro.Descricao = descricaoTextBox.Text
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If inssAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The grid is reloaded only when the delete succeeds; a failure shows no message.
        If (New INSSBusiness).DeleteINSS(inssAtual, gbtela) Then CarregaGrid()
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Cancelling discards the typed values by reloading the focused grid row.
        Carregar(inssGridView.GetFocusedRow)
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vinculoTextBox.KeyPress, categoriaTextBox.KeyPress, cnpjTextBox.KeyPress
        ' The CNPJ box also accepts ".", "/" and "-" so a formatted number can be typed; the save
        ' checks the ClearDoc form of the text.
        If Utils.SoNumeros(Asc(e.KeyChar), If(sender Is cnpjTextBox, "./-", "")) = 0 Then e.Handled = True
    End Sub

    Private Sub Valores_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles baseTextBox.KeyPress, valorTextBox.KeyPress
        ' SoDecimal receives the box itself along with the key.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles vinculoTextBox.KeyDown, cnpjTextBox.KeyDown, razaoTextBox.KeyDown, categoriaTextBox.KeyDown, baseTextBox.KeyDown, valorTextBox.KeyDown, indMVComboBox.KeyDown, descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the description, the last field, goes to the save button; on every other
            ' field it moves to the next control.
            If sender Is descricaoTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub INSSForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set again here because the form was not yet visible when Load set it.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Any open INSSForm counts, including this one once it is open.
        If Application.OpenForms.OfType(Of INSSForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
