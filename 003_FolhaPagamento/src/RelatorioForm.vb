Imports Business
Imports Stimulsoft.Report

''' <summary>
''' The employee register report (FuncionarioBusiness.List): every employee with personal,
''' function and contract data, filtered by name, shown and printed.
''' </summary>
Public Class RelatorioForm

    ''' <summary>
    ''' Holds every employee loaded when the form opens; each filter pass reads from this list and
    ''' never reloads it.
    ''' </summary>
    Dim funcionarioList As New List(Of FuncionarioRelatorio)

    Private Sub RelatorioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' A Nothing result becomes an empty list, so filtering still works and the print button
        ' stays disabled.
        funcionarioList = If((New FuncionarioBusiness).List, New List(Of FuncionarioRelatorio))
        Filtrar()
    End Sub

    Public Function Selecionados() As List(Of FuncionarioRelatorio)
        ' The filter ignores case and surrounding spaces, and an empty box matches every employee;
        ' for example " sil" becomes "SIL" and matches a NOME of "Silva". Results are sorted by
        ' name.
        Dim texto As String = UCase(Trim(filtroTextBox.Text))
        Return funcionarioList.Where(Function(f) texto = "" OrElse UCase(f.NOME).Contains(texto)).OrderBy(Function(f) f.NOME).ToList
    End Function

    Private Sub Filtrar()
        Dim lista = Selecionados()
        funcionariosDataGridView.DataSource = lista
        situacaoLabel.Text = lista.Count & " funcionário(s)"
        ' Printing is only possible while at least one employee matches.
        imprimirButton.Enabled = lista.Count > 0
    End Sub

    Private Sub filtroTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles filtroTextBox.TextChanged
        Filtrar()
    End Sub

    Private Sub filtroTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles filtroTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then funcionariosDataGridView.Focus()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Funcionario.mrt")
        ' The template's own connections are removed, so the report takes its data from the
        ' sources registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' Recomputed from the current filter text, so the printout matches the rows in the grid.
        report.RegData("Funcionario", Selecionados())
        report.Compile()
        report.Show()
    End Sub

    Public Function VerificaAbertura()
        ' True while any RelatorioForm is open, this one included.
        If Application.OpenForms.OfType(Of RelatorioForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
