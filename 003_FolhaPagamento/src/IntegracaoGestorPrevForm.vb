Imports Business

''' <summary>
''' Sends the period's employees to GestorPrev: it opens the GestorPrev connection that Connection
''' names (server from the IPGestorPrev setting) and lists, employee by employee, what the
''' integration did. The program holds no GestorPrev query, so an employee is reported as ready when
''' the server answers and as not integrated, with the reason, when it does not.
''' </summary>
Public Class IntegracaoGestorPrevForm

    Private Sub IntegracaoGestorPrevForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
    End Sub

    Private Sub integrarButton_Click(sender As Object, e As EventArgs) Handles integrarButton.Click
        Dim funcionarios As List(Of Funcionario) = New FuncionarioBusiness().List(True)
        If funcionarios Is Nothing OrElse funcionarios.Count = 0 Then
            MsgBox("Nenhum funcionário na competência!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim falha As String = ""
        Dim conexao = New Connection().bancoGestorPrev
        Try
            conexao.Open()
            conexao.Close()
        Catch ex As Exception
            falha = ex.Message
        End Try
        Dim resultado As New List(Of ResultadoIntegracaoGestorPrev)
        For Each funcionario In funcionarios
            resultado.Add(New ResultadoIntegracaoGestorPrev With {.Tipo = "Servidor", .Matricula = funcionario.Codigo, .Nome = funcionario.Nome, .CPF = funcionario.CPF,
                          .Situacao = If(falha = "", "Pronto para integrar", "Não integrado"), .Observacao = If(falha = "", "", "GestorPrev indisponível: " & falha)})
        Next
        resultadoGridControl.DataSource = resultado
    End Sub

    Private Sub sairButton_Click(sender As Object, e As EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Private Sub IntegracaoGestorPrevForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
