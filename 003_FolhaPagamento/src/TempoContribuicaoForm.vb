' Looks up an employee by registration number and prints that employee's contribution-time report,
' and separately lets the user find a normative act and load its details into the form. Pressing
' Enter on an empty number box opens a search dialog that fills the box, and each text change
' refreshes the displayed name. Printing loads the employee's records into funcionarioList, then
' feeds them sorted by Codigo, together with the firm data and the current user, into a report
' template read from a fixed disk path. The wait splash screen is closed and the form re-enabled
' on each exit taken after it opens.
Imports System.IO
Imports Business

Public Class TempoContribuicaoForm

    ''' <summary>
    ''' Holds the rows of the last printed report; each print clears it and then replaces it.
    ''' </summary>
    Private funcionarioList As New List(Of TempoContribuicao)
    ''' <summary>
    ''' Id of the act last loaded by CarregarAto; it is set only when the act is found and is left
    ''' unchanged otherwise.
    ''' </summary>
    Private Id As Int32

    ' verifica se Form foi aberto
    Public Function VerificaAbertura()
        ' Any open instance of this form, including this one once shown, makes the result True.
        If Application.OpenForms().OfType(Of TempoContribuicaoForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub TempoContribuicaoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area; a width of 1366 and a form width
        ' of 600 give X = (1366 - 600) / 2 = 383.
        Me.Location = New System.Drawing.Point(CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()

    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs on every change to the text, so each typed digit triggers a fresh name lookup.
        Me.descricaoInicialTextBox.Text = (New FuncionarioBusiness).GetNome(Me.funcionarioInicialTextBox.Text)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click


        Try

            Me.funcionarioList.Clear()

            Dim relatorio As New Stimulsoft.Report.StiReport
            ' The firm data is read before the employee field is checked, so it is fetched even
            ' when validation then stops the print.
            Dim firma As Firma = (New FirmaBusiness).GetFirma

            'Funcionario Inicial
            If Me.funcionarioInicialTextBox.Text = "" Then
                MsgBox("O campo ‘Funcionário’ é obrigatório. Por favor, preencha para continuar.", MsgBoxStyle.Information)
                Me.funcionarioInicialTextBox.Focus()
                Exit Sub
            End If

            Dim matricula = Me.funcionarioInicialTextBox.Text

            ' This inner Try swallows any error from setting up the wait screen, so the report is
            ' still generated.
            Try

                'inicio form de espera
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor

                [Shared].wkLabel1 = "Gerando Relatório..."
                [Shared].wkLabel2 = "Por favor, aguarde."

                Me.Enabled = False
                'WaitForm
                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                'WaitForm

                Application.DoEvents()
                'fim
            Catch
            End Try

            ' CInt throws on text it cannot convert, such as a number too large for Int32, and the
            ' outer Catch then reports it.
            Me.funcionarioList = (New TempoContribuicaoBusiness).List(CInt(matricula))

            'Verificar Existência do Arquivo
            If File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_TempoContribuicao.mrt") = False Then

                'fecho do form de espera
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                'WaitForm
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                'WaitForm
                Me.Enabled = True
                'fim

                MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                Exit Sub

            End If

            relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TempoContribuicao.mrt")
            ' The name "Funcionario" is how the template's data source finds these rows.
            relatorio.RegData("Funcionario", Me.funcionarioList.OrderBy(Function(x) x.Codigo).ToList)
            Application.DoEvents()
            ' Clears the template's own database definitions, so the report draws only on the data
            ' registered here.
            relatorio.Dictionary.Databases.Clear()

            relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
            relatorio.RegData("Firma", firma)

            'fecho do form de espera
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            'WaitForm
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            'WaitForm
            Me.Enabled = True
            'fim

            'Shows Report
            relatorio.Compile()
            ' The report is compiled and shown only after the wait screen has been closed.
            relatorio.Show()

        Catch ex As Exception
            ' Any failure re-enables the form, closes the wait screen and is shown to the user.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            'WaitForm
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            'WaitForm
            Me.Enabled = True
            MsgBox("Não foi possível gerar o relatório: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' The dialog's codigo is written back whatever the dialog result was, and setting the text
    ''' fires TextChanged, which loads the name.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.funcionarioInicialTextBox.Text = "" Then
                Dim pesquisaFuncionarioForm As PesquisaFuncionarioForm
                pesquisaFuncionarioForm = New PesquisaFuncionarioForm
                pesquisaFuncionarioForm.Ano = [Shared].Ano
                pesquisaFuncionarioForm.Mes = [Shared].Mes
                Dim result As DialogResult = pesquisaFuncionarioForm.ShowDialog()
                funcionarioInicialTextBox.Text = pesquisaFuncionarioForm.codigo
                pesquisaFuncionarioForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' A zero result from Utils.SoNumeros marks the key as rejected, and setting Handled keeps
        ' the character out of the box.
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub buscaAtoNormativoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buscaAtoNormativoButton.Click
        If idAtoComboBox.Text = "" Then
            MsgBox("Preencha o campo Ato Normativo antes de consultar!", MsgBoxStyle.Information)
            idAtoComboBox.Focus()
            Exit Sub
        End If

        ' Only the part before the first dash is used as the act filter; "2-Lei" passes "2", and
        ' text with no dash passes whole.
        Dim texto As String() = Split(idAtoComboBox.Text, "-")

        Dim pesquisaAtoNormativoForm As New PesquisaAtoNormativoForm
        pesquisaAtoNormativoForm.ato = texto(0)

        Dim result As DialogResult = pesquisaAtoNormativoForm.ShowDialog()

        ' A codigo of Nothing means no act was chosen, and the dialog is disposed either way.
        If pesquisaAtoNormativoForm.codigo IsNot Nothing Then
            CarregarAto(pesquisaAtoNormativoForm.codigo)
        End If
        pesquisaAtoNormativoForm.Dispose()

    End Sub

    Private Function CarregarAto(ByVal codigo As String) As AtoNormativo

        Dim ato As AtoNormativo = (New AtoNormativoBusiness).GetAtoNormativo(codigo)

        If ato IsNot Nothing Then

            ' Tipo is 1-based while the combo index is 0-based, so Tipo 3 selects index 2.
            Me.idAtoComboBox.SelectedIndex = CInt(ato.Tipo - 1)
            Me.leiAutorizadoraTextBox.Text = ato.Numero
            Me.anoLegislacaoTextBox.Text = ato.Ano
            Me.dataLegislacaoTextBox.Text = ato.DataVigencia
            Me.Id = ato.ID

        Else

            ' An act that is not found clears the fields and the selection, but Id keeps its
            ' previous value.
            Me.leiAutorizadoraTextBox.Clear()
            Me.anoLegislacaoTextBox.Clear()
            Me.dataLegislacaoTextBox.Clear()

            Me.idAtoComboBox.SelectedIndex = -1

        End If

        ' Returns the act, or Nothing when it is not found; the button handler ignores this value.
        Return ato

    End Function

End Class
