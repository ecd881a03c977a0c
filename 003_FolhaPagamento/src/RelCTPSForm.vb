' Prints work-card receipts for a range of employee codes. On load, the form fills both ends of
' the range with the code in the public field and shows each employee's name. The print button
' checks the range and the date, then filters the employee list by code. It orders that list by
' name or by code and passes it to a report template read from disk, together with the firm data,
' the date and the user. The date box's key handler blocks rejected keys and adds the slashes
' while the user types.
Imports Business.Data
Imports Business

Public Class RelCTPSForm

    ''' <summary>
    ''' Set this before the form is shown, because Load copies it into both ends of the range.
    ''' </summary>
    Public codigo As String

    Private Sub RelCTPSForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        'Centraliza o formulário
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        'Coloca o formulário em primeiro plano
        Me.Activate()

        dataTextBox.Text = Now.ToString("dd/MM/yyyy")
        funcionarioInicialTextBox.Text = Me.codigo
        funcionarioFinalTextBox.Text = Me.codigo
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)

    End Sub


    ''' <summary>
    ''' One receipt for each employee of the range, with his work card, dated as the screen says.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' The order of the two codes is not checked here. A reversed range passes this test and is
        ' caught later as an empty result.
        If Not IsNumeric(funcionarioInicialTextBox.Text) Or Not IsNumeric(funcionarioFinalTextBox.Text) Then
            MsgBox("Campo Funcionário inválido!", MsgBoxStyle.Information)
            funcionarioInicialTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(dataTextBox.Text) Then
            MsgBox("Campo Data inválido!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If
        Dim funcionarioList As List(Of RelatorioGeralFuncionario) = New RelatorioGeralFuncionarioBusiness().VerificaFuncionarioCTPS()
        ' The range is inclusive. From 5 to 12 keeps codes 5 through 12. From 12 to 5 keeps none,
        ' which leads to the message below.
        funcionarioList = funcionarioList.Where(Function(x) x.Codigo >= CInt(funcionarioInicialTextBox.Text) And x.Codigo <= CInt(funcionarioFinalTextBox.Text)).ToList()
        If funcionarioList.Count = 0 Then
            MsgBox("Não existem Registros com as opções selecionadas!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The template is checked before Load so that a missing file gives a message instead of an
        ' error.
        If Not IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_ReciboCTPS.mrt") Then
            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ReciboCTPS.mrt")
        If nomeRadioButton.Checked Then
            report.RegData("Funcionario", funcionarioList.OrderBy(Function(x) x.NOME).ToList())
        Else
            report.RegData("Funcionario", funcionarioList.OrderBy(Function(x) x.Codigo).ToList())
        End If
        report.RegData("Firma", New FirmaBusiness().GetFirma())
        ' The date goes to the report exactly as typed, without reformatting.
        report.Dictionary.Variables("data").Value = dataTextBox.Text
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Compile()
        report.Show()
    End Sub

    Private Sub anoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim codigo As Short = Asc(e.KeyChar)
        ' A result of 0 means the key is rejected, and the next line suppresses it.
        codigo = Utils.SoNumeros(codigo, "")
        If codigo = 0 Then e.Handled = True

        '' coloca o caracter "/" só na máscara
        If (Len(dataTextBox.Text) = 2 Or Len(dataTextBox.Text) = 5) And codigo <> Keys.Back And codigo <> 0 Then
            dataTextBox.Text = dataTextBox.Text + "/"
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1
        End If
    End Sub

End Class
