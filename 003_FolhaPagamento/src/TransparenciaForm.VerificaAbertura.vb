' Declares the form's text boxes, labels and toolbar buttons as WithEvents fields so handlers can
' attach to them, and reports whether any instance of this form is currently open.
Partial Class TransparenciaForm
    Inherits System.Windows.Forms.Form

    Private WithEvents secaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents descricaoSecaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip

    ''' <summary>
    ''' The Boolean result is returned boxed as Object, so callers must convert it before using it
    ''' as a condition.
    ''' </summary>
    Public Function VerificaAbertura() As Object
        ' Any stops at the first open TransparenciaForm, so a shown instance calling this on
        ' itself gets True.
        If Application.OpenForms.OfType(Of TransparenciaForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
