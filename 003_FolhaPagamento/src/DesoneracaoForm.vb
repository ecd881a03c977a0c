Imports Business
Imports EnumHelper

''' <summary>
''' The payroll tax relief indicator (Desoneracao) of the employer's eSocial settings: shows it and
''' changes it in the InformacaoEmpregador row.
''' </summary>
Public Class DesoneracaoForm

    ''' <summary>
    ''' Shows the employer's CNPJ and company name and the stored relief indicator, and lets the
    ''' user change only that indicator. Carregar reads the single employer row and picks the combo
    ''' item whose text begins with the stored code. The alter button unlocks the combo only when
    ''' that row exists. Save writes the first word of the chosen item back through Update, and
    ''' cancel reloads from the database.
    ''' </summary>
    Dim operacao As OperacaoNet
    Dim informacaoAtual As InformacaoEmpregador

    Private Sub DesoneracaoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        Carregar()
        Trava(Botoes.Inicio)
    End Sub

    Private Sub Carregar()
        informacaoAtual = (New InformacaoEmpregadorBusiness).GetInformacaoEmpregador
        ' Cleared first, so a missing row, a blank code or an unmatched code leaves nothing
        ' selected.
        desoneracaoComboBox.SelectedIndex = -1
        If informacaoAtual Is Nothing Then
            empregadorLabel.Text = "Informações do empregador não cadastradas."
            Exit Sub
        End If
        empregadorLabel.Text = informacaoAtual.CnpjEmpregador & " " & informacaoAtual.RazaoSocial
        For i As Integer = 0 To desoneracaoComboBox.Items.Count - 1
            ' The trailing space makes stored "1" match "1 - ..." but not "10 - ...". If several
            ' items match, the last one wins.
            If Trim(informacaoAtual.Desoneracao) <> "" AndAlso desoneracaoComboBox.Items(i).ToString.StartsWith(Trim(informacaoAtual.Desoneracao) & " ") Then desoneracaoComboBox.SelectedIndex = i
        Next
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Utils.Trava handles the toolbar and frame. The combo is enabled only in edit mode.
        desoneracaoComboBox.Enabled = (estado = Botoes.Editar)
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Without a stored row there is nothing to update, so edit mode is never entered.
        If informacaoAtual Is Nothing Then
            MsgBox("Cadastre antes as informações do empregador!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        desoneracaoComboBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If desoneracaoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Desoneração obrigatorio em branco!", MsgBoxStyle.Information)
            desoneracaoComboBox.Focus()
            Exit Sub
        End If
        ' Keeps the text before the first space, e.g. "2 - texto" stores "2", the same prefix
        ' Carregar matches on.
        informacaoAtual.Desoneracao = Split(desoneracaoComboBox.Text, " ")(0)
        ' If the update fails, the form stays in edit mode. informacaoAtual already holds the new
        ' code until a cancel reloads it.
        If Not (New InformacaoEmpregadorBusiness).Update(informacaoAtual) Then
            MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Carregar()
        Trava(Botoes.Inicio)
    End Sub

    Private Sub desoneracaoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles desoneracaoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter only moves focus to the save button; it does not save.
            salvarButton.Select()
        End If
    End Sub

    Public Function VerificaAbertura()
        ' Counts any open DesoneracaoForm, including this instance.
        If Application.OpenForms.OfType(Of DesoneracaoForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
