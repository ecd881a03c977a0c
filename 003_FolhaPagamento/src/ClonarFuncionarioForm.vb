Imports Business

''' <summary>
''' Copies the employee set in Codigo (AFPAI09 and the AFPAI07 row of the [Shared] period) to a new
''' code, in this firm or another one.
''' </summary>
Public Class ClonarFuncionarioForm

#Region "Atributos"
    ''' <summary>
    ''' Set by the caller before the form is shown. Load reads it to fill the source code and name,
    ''' and clonarButton_Click uses it as the employee to copy.
    ''' </summary>
    Public Codigo As Integer
#End Region

#Region "Métodos"

    Private Sub ClonarFuncionarioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        codigoTextBox.Text = Codigo
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(Codigo)
        ' The destination firm defaults to [Shared].Firma. Setting it fires
        ' firmaTextBox_TextChanged, which already runs SugereCodigo.
        firmaTextBox.Text = [Shared].Firma
        SugereCodigo()
        firmaTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Offers the code after the highest one of the destination firm.
    ''' </summary>
    Private Sub SugereCodigo()
        ' With an empty firm, the previous suggestion stays.
        If firmaTextBox.Text = "" Then Exit Sub
        Dim maior As Integer? = (New FuncionarioBusiness).GeraCodigo(firmaTextBox.Text)
        ' A highest code of 41 gives 42; Nothing or a negative value gives 1.
        If maior.HasValue AndAlso maior.Value >= 0 Then novoCodigoTextBox.Text = maior.Value + 1 Else novoCodigoTextBox.Text = 1
    End Sub

    Private Sub clonarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clonarButton.Click
        ' The order of checks is: a name found for the source, both fields filled, the new code
        ' free in the destination firm, then the user's confirmation.
        If nomeTextBox.Text = "" Then
            MsgBox("Funcionário não encontrado para clonar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If firmaTextBox.Text = "" Then
            MsgBox("Campo Firma obrigatorio em branco!", MsgBoxStyle.Information)
            firmaTextBox.Focus()
            Exit Sub
        End If
        If novoCodigoTextBox.Text = "" Then
            MsgBox("Campo Novo Código obrigatorio em branco!", MsgBoxStyle.Information)
            novoCodigoTextBox.Focus()
            Exit Sub
        End If

        Dim firma As Integer = CInt(firmaTextBox.Text)
        Dim novoCodigo As Integer = CInt(novoCodigoTextBox.Text)
        Dim negocio As New FuncionarioBusiness
        If negocio.VerificaExisteFuncionario(firma, novoCodigo) > 0 Then
            MsgBox("Código Já existente!", MsgBoxStyle.Information)
            novoCodigoTextBox.Focus()
            Exit Sub
        End If
        If MsgBox("Confirma clonar o funcionário " & Codigo & " para o código " & novoCodigo & " da firma " & firma & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The personal record goes first; the period record needs it.
        If negocio.Clonar_AFPAI09(firma, novoCodigo, Codigo) AndAlso negocio.Clonar_AFPAI07(firma, novoCodigo, Codigo) Then
            MsgBox("Funcionário clonado com sucesso!", MsgBoxStyle.Information)
            ' After a success, a fresh suggestion is read for the destination firm.
            SugereCodigo()
        Else
            MsgBox("Erro ao clonar funcionário!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Private Sub firmaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles firmaTextBox.TextChanged
        ' Each change to the firm gives a new suggestion, so the new code follows the firm typed.
        SugereCodigo()
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles firmaTextBox.KeyPress, novoCodigoTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles firmaTextBox.KeyDown, novoCodigoTextBox.KeyDown
        ' Enter on the firm moves to the next control in tab order; on the new code it selects
        ' Clonar without clicking it.
        If e.KeyCode = Keys.Enter Then
            If sender Is novoCodigoTextBox Then
                botoesToolStrip.Focus()
                clonarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of ClonarFuncionarioForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
