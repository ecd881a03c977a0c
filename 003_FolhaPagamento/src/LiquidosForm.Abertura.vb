' Declares this form's input controls (range boxes for section, employee and agency, plus
' percentage and amount boxes) and offers a check for whether any instance is already open. On
' load, it centers the window and fills the calculation-type checklist from the business layer,
' ticking every entry. It then picks a default radio option from the shared company value.
Partial Public Class LiquidosForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents descricaoSecaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents secaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents vinculoTextBox As System.Windows.Forms.TextBox
    Private WithEvents percentualTextBox As System.Windows.Forms.TextBox
    Private WithEvents agenciaInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents descricaoAgenciaFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents agenciaFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents valorPagarTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label

    '    '*************************************************************************************
    '    '* ROTINA VERIFICA SE A ABERTURA FOI FEITA                                           *
    '    '*************************************************************************************
    Public Function VerificaAbertura()
        ' Any open instance counts, including this one once shown; the result is a boxed Boolean
        ' because no return type is declared.
        If Application.OpenForms.OfType(Of LiquidosForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub LiquidosForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal

        ' Centers on the primary screen's working area, e.g. (1366 - 800) / 2 = 283; an odd gap
        ' such as 565 / 2 = 282.5 rounds to the even 282 as an Integer.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()
        Application.EnableVisualStyles()

        ' A failure while filling the list only shows a warning, so loading still reaches the
        ' radio default.
        AlimentaTipocalculo()

        ' Value 21 selects the section option; any other value selects the plain one.
        If Business.[Shared].Empresa = 21 Then
            convenioSecaoRadioButton.Checked = True
        Else
            convenioRadioButton.Checked = True
        End If

    End Sub

    Private Sub AlimentaTipocalculo()
        Try
            Dim fichaFinanceiraBusiness = New Business.FichaFinanceiraBusiness
            ' Late-bound: each item must expose ID and Descricao, or the loop throws and keeps the
            ' items added so far.
            Dim retorno As Object = fichaFinanceiraBusiness.VerificaTipoCalculo
            Dim obj
            For Each obj In retorno
                tipoCalculoCheckedListBoxControl.Items.Add(obj.ID & " - " & obj.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
