Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edit form for one salary base per badge. The navigation buttons load a record through Carregar.
''' Novo and Alterar unlock the fields through Trava. Salvar validates the fields, then inserts or
''' updates through BaseEncargoBusiness. The fields operacao and editando carry the current mode
''' from one handler to the next.
''' </summary>
Public Class BaseEncargoForm

#Region "Atributos"
    ''' <summary>
    ''' Set only by the Novo and Alterar buttons and never reset here, so after a save or cancel it
    ''' keeps the last mode. Trava, Salvar, Cancelar and the badge lookup read it.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' True only while the last call to Trava received Botoes.Editar. It gates the employee lookup
    ''' in codigoTextBox_TextChanged.
    ''' </summary>
    Dim editando As Boolean
#End Region

#Region "Métodos"

    Private Sub BaseEncargoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' The "/" operator yields a Double that is converted back to Integer. With a working width
        ' of 1366 and a form width of 800, the left edge is 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Carregar runs before Trava, and editando is still False here. So filling the badge does
        ' not start the employee lookup.
        Carregar((New BaseEncargoBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' The salary comes as text from a decimal column; a point or a comma may mark its decimals.
    ''' </summary>
    Private Function LeValor(ByVal texto As String) As Decimal
        ' Text that is Nothing becomes "" through & "", so Nothing, empty and blank text all give
        ' 0 instead of a parse error.
        If Trim(texto & "") = "" Then Return 0
        ' When both marks appear, the points are taken as thousands separators and dropped, so
        ' "1.234,56" becomes "1234,56".
        If InStr(texto, ",") > 0 And InStr(texto, ".") > 0 Then texto = texto.Replace(".", "")
        ' The remaining comma becomes the decimal point and parsing ignores the machine culture,
        ' so "1234,56" gives 1234.56. Any other character makes Decimal.Parse throw.
        Return Decimal.Parse(texto.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Nothing clears the form. The section description is not set here; secaoTextBox_TextChanged
    ''' fills it when the section changes.
    ''' </summary>
    Private Sub Carregar(ByVal registro As BaseEncargo)
        If registro IsNot Nothing Then
            ' This assignment fires codigoTextBox_TextChanged, which does nothing unless a new
            ' record is being edited.
            codigoTextBox.Text = registro.Codigo
            digitoTextBox.Text = registro.Digito
            funcionarioTextBox.Text = registro.Funcionario
            secaoTextBox.Text = registro.Secao
            ' FormatNumber follows the current culture. In a culture that uses a comma for
            ' decimals the box shows "1.234,56", which LeValor reads back as 1234.56.
            salarioTextBox.Text = FormatNumber(LeValor(registro.Salario), 2)
        Else
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava switches the toolbar and frame for the given state. The rest of this method
        ' adds what is specific to this form.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        editando = (estado = Botoes.Editar)
        ' The badge is the key of Update and Delete, so it is locked while a record is altered.
        codigoTextBox.ReadOnly = (editando And operacao = OperacaoNet.Alteracao)
        ' A grey background marks the locked badge. A white one means it can be typed.
        codigoTextBox.BackColor = If(codigoTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        digitoTextBox.Clear()
        funcionarioTextBox.Clear()
        secaoTextBox.Clear()
        secaoDescricaoTextBox.Clear()
        salarioTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Builds a record from whatever the boxes hold at the moment. Salvar and Excluir both use it,
    ''' so the key comes from the screen.
    ''' </summary>
    Private Function AlimentaObjeto() As BaseEncargo
        Dim registro As New BaseEncargo
        registro.Codigo = codigoTextBox.Text
        registro.Digito = digitoTextBox.Text
        registro.Funcionario = funcionarioTextBox.Text
        registro.Secao = secaoTextBox.Text
        registro.Descricao = secaoDescricaoTextBox.Text
        ' The salary is stored as invariant text: "1.234,56" gives 1234.56 and is saved as
        ' "1234.56".
        registro.Salario = LeValor(salarioTextBox.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        ' Trava runs before Limpar, so when the badge is cleared the lookup runs in Novo mode and
        ' blanks the dependent fields.
        Trava(Botoes.Editar)
        Limpar()
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' operacao must already be Alteracao when Trava runs, or the badge would stay editable.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        secaoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first empty field stops the save and takes the focus.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Chapa obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' The digit is filled only by the employee lookup, so an empty one means an unknown badge.
        If digitoTextBox.Text = "" Then
            MsgBox("Código de funcionário não encontrado!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If secaoTextBox.Text = "" Then
            MsgBox("Campo Seção obrigatório em branco!", MsgBoxStyle.Information)
            secaoTextBox.Focus()
            Exit Sub
        End If
        If salarioTextBox.Text = "" Then
            MsgBox("Campo Salário obrigatório em branco!", MsgBoxStyle.Information)
            salarioTextBox.Focus()
            Exit Sub
        End If

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' Only a new record is checked. A count above zero means the badge and digit pair is
            ' already stored.
            If (New BaseEncargoBusiness).verificaCodigo(codigoTextBox.Text, digitoTextBox.Text) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New BaseEncargoBusiness).Insert(AlimentaObjeto())
        Else
            resultado = (New BaseEncargoBusiness).Update(AlimentaObjeto())
        End If

        ' On failure the form stays in edit mode, so the user can correct the fields and save
        ' again.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' On success the form returns to browsing with the saved values still on screen.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The record to delete is built from the boxes, not read again from storage.
        If Not (New BaseEncargoBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a deletion the newest remaining record is shown, or a blank form if none is
            ' left.
            Carregar((New BaseEncargoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As BaseEncargo = Nothing
        ' For an existing record, edits are discarded by reloading it by badge. CInt throws if the
        ' badge text is not numeric.
        If operacao <> OperacaoNet.Novo And codigoTextBox.Text <> "" Then registro = (New BaseEncargoBusiness).GetBaseEncargo(CInt(codigoTextBox.Text))
        ' Trava runs before Carregar so that reloading the badge does not start the lookup.
        Trava(Botoes.Inicio)
        ' GetLast is called only when no record was reloaded, as for Novo, an empty badge or a
        ' badge not found.
        Carregar(If(registro, (New BaseEncargoBusiness).GetLast))
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New BaseEncargoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Without a loaded badge there is no position to move from.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As BaseEncargo = (New BaseEncargoBusiness).GetPrevious(codigoTextBox.Text)
        ' Nothing at either end leaves the current record on screen.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As BaseEncargo = (New BaseEncargoBusiness).GetNext(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New BaseEncargoBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_BaseEncargo.mrt")
        ' The connections saved in the template are removed, so only the objects registered below
        ' feed the report.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("BaseEncargo", (New BaseEncargoBusiness).List)
        ' Compile has to come after all RegData calls and before Show.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' While a new base is typed, the employee's digit, name, section and salary of the period follow the badge.
        If Not editando Or operacao <> OperacaoNet.Novo Then Exit Sub
        ' An empty badge skips the lookup and blanks the digit.
        digitoTextBox.Text = If(codigoTextBox.Text = "", "", (New BaseEncargoBusiness).Verifica(codigoTextBox.Text))
        Dim funcionario As BaseEncargo = Nothing
        ' CInt is reached only when a digit was found, so an unknown badge never queries the
        ' employee.
        If digitoTextBox.Text <> "" Then funcionario = (New BaseEncargoBusiness).GetFuncionarioBaseEncargo(CInt(codigoTextBox.Text))
        funcionarioTextBox.Text = If(funcionario Is Nothing, "", funcionario.Funcionario)
        secaoTextBox.Text = If(funcionario Is Nothing, "", funcionario.Secao)
        salarioTextBox.Text = If(funcionario Is Nothing, "", FormatNumber(LeValor(funcionario.Salario), 2))
    End Sub

    Private Sub secaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoTextBox.TextChanged
        ' Every change of section, whether typed, picked or loaded, refreshes its description.
        secaoDescricaoTextBox.Text = If(secaoTextBox.Text = "", "", (New SecaoBusiness).GetSingle(secaoTextBox.Text))
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, secaoTextBox.KeyPress
        ' A zero from Utils.SoNumeros rejects the key, and Handled drops the character before it
        ' reaches the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub salarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles salarioTextBox.KeyPress
        ' The sender is passed so the check can look at the text already in the box.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty badge opens the employee search.
            If codigoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.ShowDialog()
                ' A cancelled search leaves codigo as Nothing and the badge empty. A chosen code
                ' fires the lookup in Novo mode.
                If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
                ' ShowDialog does not dispose the dialog, so it is disposed here.
                pesquisa.Dispose()
            End If
            secaoTextBox.Focus()
        End If
    End Sub

    Private Sub secaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If secaoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaSecaoForm
                pesquisa.ShowDialog()
                If pesquisa.codigo IsNot Nothing Then secaoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            salarioTextBox.Focus()
        End If
    End Sub

    Private Sub salarioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salarioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter on the salary moves the focus to Salvar, so the next Enter can trigger the
            ' save.
            salvarButton.Select()
        End If
    End Sub

    Private Sub BaseEncargoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        ' Focus is set again here because Load runs before the form is visible.
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True whenever any BaseEncargoForm is open, including the calling one. There is no
        ' declared return type, so the result is an Object.
        Return Application.OpenForms.OfType(Of BaseEncargoForm).Any
    End Function
#End Region
End Class
