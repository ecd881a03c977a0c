Imports Business

''' <summary>
''' The web payslip logins (user = CPF, password) of the period's employees. Choosing one releases
''' the web payslip for the employee (AFPAI091), opens a message record for the period (AFPAI11)
''' when there is none, and hands the employee's code back in codigo.
''' </summary>
Public Class HolerithSenhaWebForm

    Public codigo As String

    Private Sub HolerithSenhaWebForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Carregar("")
    End Sub

    Private Sub Carregar(ByVal filtro As String)
        Dim lista = (New HolerithBusiness).ListTBwebsenha(filtro)
        senhaDataGridView.DataSource = If(lista, New List(Of Holerith)).Select(Function(h) New With {.Funcionario = h.Codigo, h.Digito, .Usuario = h.CPF, .Senha = h.SENHA}).ToList
        situacaoLabel.Text = (New HolerithBusiness).VerificaTBwebsenha(filtro) & " login(s) cadastrado(s)"
    End Sub

    ''' <summary>
    ''' Up to 9 digits is an employee code, more is a CPF; only digits reach the filter.
    ''' </summary>
    Private Function Filtro() As String
        Dim texto As String = Utils.ExtrairNumero(filtroTextBox.Text)
        If texto = "" Then Return ""
        If texto.Length <= 9 Then Return " AND TB.CHAPA = " & CLng(texto)
        Return " AND TB.CPF = '" & texto & "'"
    End Function

    Private Sub filtrarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filtrarButton.Click
        Carregar(Filtro())
    End Sub

    Public Function Selecionar(ByVal funcionario As Integer) As Boolean
        Dim negocio As New HolerithBusiness
        If negocio.VerificaAFPAI091(funcionario) = 0 AndAlso Not negocio.InsertAFPAI091(funcionario) Then Return False
        If negocio.GetFuncionario(funcionario) Is Nothing AndAlso Not negocio.InsertAFPAI11(funcionario, "") Then Return False
        codigo = funcionario
        Return True
    End Function

    Private Sub selecionarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecionarButton.Click, senhaDataGridView.CellDoubleClick
        If senhaDataGridView.CurrentRow Is Nothing Then
            MsgBox("Selecione um funcionário!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Selecionar(senhaDataGridView.CurrentRow.Cells("Funcionario").Value) Then
            DialogResult = DialogResult.OK
            Close()
        Else
            MsgBox("Erro ao liberar o holerith web do funcionário!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Private Sub filtroTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles filtroTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then filtrarButton.PerformClick()
    End Sub

    Private Sub filtroTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles filtroTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub
End Class
