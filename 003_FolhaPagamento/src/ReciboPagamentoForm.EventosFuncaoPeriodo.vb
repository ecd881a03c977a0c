' Handles the field events of this form for its function range and period, and counts an
' employee's five-year service blocks. Each function code box accepts only keys that
' Utils.SoNumeros accepts. Each text change looks up a description for the code using the current
' Ano and Mes. Enter on an empty code box opens a search dialog seeded with the same Ano and Mes.
' Leaving either period combo while no calculation type is selected copies its text to the other
' combo, updates Mes and Ano, and reloads the calculation types.
Imports Business
Imports Stimulsoft.Report


Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form


    Private WithEvents descricaoFuncaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcaoFinalTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The toolstrip gets focus first so that selecting the print item takes effect, and the form
    ''' opens ready to print.
    ''' </summary>
    Private Sub ReciboPagamentoForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.botoesToolStrip.Focus()
        Me.imprimirButton.Select()
    End Sub

    Private Sub ReciboPagamentoForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The id is the part of the selected value before the first dash, so "3-Mensal" stores 3.
        ' An empty leading part stores 0.
        Dim Split2() As String = Split(tipoCalculoComboBox.SelectedValue, "-")
        If Split2(0) = "" Then
            IDTipoCalculo = 0
        Else
            IDTipoCalculo = Split2(0)
        End If
    End Sub

    Private Sub funcaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoInicialTextBox.TextChanged
        ' The description is fetched again on every change, including each keystroke, against the
        ' period currently in Ano and Mes.
        Me.descricaoFuncaoInicialTextBox.Text = New FuncaoBusiness().GetSingleRecibo(Me.funcaoInicialTextBox.Text, Me.Ano, Me.Mes)

        ' The employee and section groups stay locked while either function code has text. They
        ' reopen only when both boxes are empty.
        If Me.funcaoInicialTextBox.Text <> "" Or Me.funcaoFinalTextBox.Text <> "" Then
            funcionarioGroupBox.Enabled = False
            secaoGroupBox.Enabled = False
        Else

            funcionarioGroupBox.Enabled = True
            secaoGroupBox.Enabled = True
        End If

    End Sub

    Private Sub funcaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoFinalTextBox.TextChanged
        Me.descricaoFuncaoFinalTextBox.Text = New FuncaoBusiness().GetSingleRecibo(Me.funcaoFinalTextBox.Text, Me.Ano, Me.Mes)


        ' This repeats the rule in the initial box's handler, so the two must be kept in step.
        If Me.funcaoInicialTextBox.Text <> "" Or Me.funcaoFinalTextBox.Text <> "" Then
            funcionarioGroupBox.Enabled = False
            secaoGroupBox.Enabled = False
        Else
            funcionarioGroupBox.Enabled = True
            secaoGroupBox.Enabled = True
        End If

    End Sub

    Private Sub funcaoInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoInicialTextBox.KeyDown
        ' The search dialog opens only when the box is empty. If the box already has a code, Enter
        ' just moves focus.
        If Me.funcaoInicialTextBox.Text = "" Then
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                Dim pesquisa As New PesquisaFuncaoForm()
                pesquisa.Ano = Me.Ano
                pesquisa.Mes = Me.Mes

                pesquisa.gbTela = "ReciboPagamentoForm"
                Dim resultPesquisa As DialogResult = pesquisa.ShowDialog()
                ' Writing the chosen code here raises TextChanged, which fills the description and
                ' locks the groups.
                Me.funcaoInicialTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If

        ' Enter moves focus along the chain: initial code, then final code, then the print button.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.funcaoFinalTextBox.Focus()
        End If

    End Sub

    Private Sub funcaoFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoFinalTextBox.KeyDown
        If Me.funcaoFinalTextBox.Text = "" Then
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                Dim pesquisa As New PesquisaFuncaoForm()
                pesquisa.Ano = Me.Ano
                pesquisa.Mes = Me.Mes

                pesquisa.gbTela = "ReciboPagamentoForm"
                Dim resultPesquisa As DialogResult = pesquisa.ShowDialog()
                Me.funcaoFinalTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.botoesToolStrip.Focus()
            Me.imprimirButton.Select()
        End If

    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        Dim ch As Short = Asc(e.KeyChar)
        ch = Utils.SoNumeros(ch, "")
        ' A zero result from Utils.SoNumeros marks the key as rejected, and setting Handled stops
        ' it from reaching the box.
        If ch = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        Dim ch As Short = Asc(e.KeyChar)
        ch = Utils.SoNumeros(ch, "")
        If ch = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub periodoInicialComboBox_Leave(sender As Object, e As EventArgs) Handles periodoInicialComboBox.Leave
        ' Runs only while no calculation type is selected. The text is read as month/year, so
        ' "03/2024" sets Mes 3 and Ano 2024. Both periods are set equal before the calculation
        ' types for that month are loaded. Text without a slash, or none, changes no period.
        If tipoCalculoComboBox.SelectedIndex = -1 Then
            Dim Grupo() As String = Split(Me.periodoInicialComboBox.Text, "/")
            Me.periodoFinalComboBox.Text = Me.periodoInicialComboBox.Text
            If UBound(Grupo) < 1 Then Exit Sub
            Me.Mes = Grupo(0)
            Me.Ano = Grupo(1)
            Me.AlimentaTipocalculo(Ano, Mes)
            Me.TipoCalculo()
        End If

    End Sub

    Private Sub periodoFinalComboBox_Leave(sender As Object, e As EventArgs) Handles periodoFinalComboBox.Leave
        ' This mirrors the initial combo's Leave handler with the roles swapped, so both periods
        ' end up equal.
        If tipoCalculoComboBox.SelectedIndex = -1 Then
            Dim Grupo() As String = Split(Me.periodoFinalComboBox.Text, "/")
            Me.periodoInicialComboBox.Text = Me.periodoFinalComboBox.Text
            If UBound(Grupo) < 1 Then Exit Sub
            Me.Mes = Grupo(0)
            Me.Ano = Grupo(1)
            Me.AlimentaTipocalculo(Ano, Mes)
            Me.TipoCalculo()
        End If
    End Sub

    ''' <summary>
    ''' Service time comes from CalculoForm.TEMPO_SERVICO, using the admission date and the
    ''' lowest-Codigo item whose CodigoTabela is "02". First() throws if no such item exists.
    ''' </summary>
    Public Function BuscaQtdQuinquenio(funcionario As Integer) As Integer
        Dim func As Funcionario = New FuncionarioBusiness().GetFuncionario(funcionario)
        Dim itms As List(Of Item) = New ItemBusiness().List(Nothing)
        Dim item As Item = (From y In itms Where y.CodigoTabela = "02" Order By y.Codigo Select y).First()
        Dim resultTempo = New CalculoForm().TEMPO_SERVICO(func, item, func.DataAdmissao, Me.Name)
        Dim qtdQuinquenio As Integer = 0

        ' Repeated subtraction counts whole blocks of five. A value of 12 leaves 2 and returns 2,
        ' and any value below 5 returns 0.
        Do While resultTempo >= 5
            resultTempo = resultTempo - 5
            qtdQuinquenio = qtdQuinquenio + 1
        Loop

        Return qtdQuinquenio
    End Function

End Class
