' Prepares the rescission calculation window as it loads: it centers the form, shows
' media13CheckBox for company 39, disables the calculate and entries buttons when
' [Shared].Encerrado is set, applies ControlUserFormControl for this form, and fills the
' calculation type from MovimentoBusiness. Any load error is shown in a message box. Closing the
' form clears TipoCalc.
Imports FolhaPagamento.LancamentosManualForm
Imports Business


Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents calcularButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents lancamentosButton As System.Windows.Forms.ToolStripButton
    Private WithEvents consultarButton As System.Windows.Forms.ToolStripButton

    Public Function VerificaAbertura()
        ' Returns True whenever at least one CalculoForm, a different form class from this one, is
        ' open among Application.OpenForms.
        If (From f As CalculoForm In Application.OpenForms.OfType(Of CalculoForm)()).Any() Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub CalculoRescisaoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Activate()


            If [Shared].Empresa = 39 Then
                media13CheckBox.Visible = True
            End If

            If [Shared].Encerrado Then
                calcularButton.Enabled = False
                lancamentosButton.Enabled = False
            End If

            Dim var As String = "calculorescisao.frm"
            ControlUserFormControl(var)

            tipoCalculoTextBox.Text = New MovimentoBusiness().VerificaMovimentosRescisao()
            ' CInt throws if the returned text is not numeric. The Catch then shows the message
            ' and IdTipoCalculo is not assigned.
            IdTipoCalculo = CInt(tipoCalculoTextBox.Text)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub CalculoRescisaoForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

   
    Private Sub CalculoRescisaoForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            TipoCalc = ""
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

   
End Class
