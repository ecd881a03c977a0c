' Reports whether this form is already open, and on load either prints the report for one preset
' employee while hidden or centers the form for interactive use.
Option Explicit On

Partial Public Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

    Private WithEvents motivoDesligamentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Private WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip

    Public Function VerificaAbertura()
        ' Any open instance counts, including this one once shown.
        If Application.OpenForms().OfType(Of RelatorioGeralFuncionarioForm).Any Then
            VerificaAbertura = True
        Else
            VerificaAbertura = False
        End If
    End Function

    Private Sub RelatorioGeralFuncionarioForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If funcionarioInicial <> "" Then
            Me.Visible = False
            ' The round trip through CInt normalizes the text, so "007" becomes "7".
            funcionarioInicialTextBox.Text = CStr(CInt(funcionarioInicial))
            funcionarioFinalTextBox.Text = CStr(CInt(funcionarioInicial))
            todosRadioButton.Checked = True
            fichaRegistroRadioButton.Checked = True
            ' Calls the print handler directly, with False as sender, instead of waiting for a
            ' click.
            imprimirButton_Click(False, Nothing)
        Else
            Me.WindowState = FormWindowState.Normal
            ' On a 1920-wide working area with an 800-wide form, x is 560.
            Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
            Me.Activate()
        End If
        Application.EnableVisualStyles()
    End Sub

End Class
