' Declares, as private WithEvents fields of a Windows Forms form, a tool strip, two tool strip
' buttons, a separator, four text boxes and four labels, so that handlers with Handles clauses can
' receive their events.
Partial Class FPPE96
    Inherits System.Windows.Forms.Form

    Public Sub VB6_AddADODataBinding()
    End Sub

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it moves any Handles-bound
    ''' handlers to that instance.
    ''' </summary>
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
End Class
