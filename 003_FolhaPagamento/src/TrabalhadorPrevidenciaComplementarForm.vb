''' <summary>
''' Lets the user view and change one employee's supplementary pension flag. Codigo must be set
''' before the form is shown, because Load fetches the employee with it and ticks the checkbox from
''' that record. Saving sends 1 or 0 for the same Codigo and closes the form only when the update
''' reports success.
''' </summary>
Public Class TrabalhadorPrevidenciaComplementarForm

    Public trabalhador As New Business.Funcionario
    Public Codigo As String

    ''' <summary>
    ''' Returns True as soon as any instance of this form appears in Application.OpenForms, which
    ''' includes this form once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim counter As Integer = 0
        For Each openForm As TrabalhadorPrevidenciaComplementarForm In Application.OpenForms.OfType(Of TrabalhadorPrevidenciaComplementarForm)()
            counter += 1

            If counter = 1 Then
                Return True
            End If

        Next
        Return False
    End Function

    Private Sub TrabalhadorPrevidenciaComplementarForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.WindowState = Windows.Forms.FormWindowState.Normal
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()
        Application.EnableVisualStyles()

        Dim business As New Business.FuncionarioBusiness
        trabalhador = business.GetFuncionario(Codigo)
        ' When no employee is found, the form stays open with the checkbox untouched.
        If trabalhador Is Nothing Then
            MsgBox("Falha na identificação do funcionário em alteração. Campo Chapa não pode ficar vazio. Saia e entre nesta tela novamente. Se o problema persistir contate o suporte.", MsgBoxStyle.Critical)
            Return
        End If
        Carregar(trabalhador)
    End Sub

    Public Sub Carregar(trabalhador As Business.Funcionario)
        PrevidenciaComplementarCheckBox.CheckState = trabalhador.PrevidenciaComplementar

    End Sub

    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        Dim valor As Integer
        ' An Indeterminate checkbox is saved as 0, the same as unchecked.
        If PrevidenciaComplementarCheckBox.CheckState = Windows.Forms.CheckState.Checked Then
            valor = 1
        Else
            valor = 0
        End If

        Dim business As New Business.FuncionarioBusiness
        Dim resultado As Boolean = business.UpdatePrevComplementar(Codigo, valor)
        ' On failure the form stays open, so the user can retry or go back.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Return
        End If
        Me.Close()
    End Sub

    Private Sub voltarButton_Click(sender As System.Object, e As System.EventArgs) Handles voltarButton.Click
        Me.Close()
    End Sub
End Class
