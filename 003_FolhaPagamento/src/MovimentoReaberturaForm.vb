' Shows the reopening records for the movement whose id the caller puts in codigo, and adds a new
' one. Load fetches the list for codigo into the grid. Confirm needs a reason, builds a record
' stamped with the current time, inserts it through the business layer, sets verifica and closes
' the form. Print fills a Stimulsoft report with firm data and the reopening list.
Imports Business

Public Class MovimentoReaberturaForm
    ''' <summary>
    ''' Stays False unless an insert succeeds, so the caller can read it after the form closes.
    ''' </summary>
    Public verifica As Boolean
    ''' <summary>
    ''' Must be set before the form loads, since Load and AlimentaObjeto both read it.
    ''' </summary>
    Public codigo As String

    Private movimentoReaberturaList As List(Of MovimentoReabertura) = New List(Of MovimentoReabertura)
    Private movimentoReaberturaAtual As MovimentoReabertura = New MovimentoReabertura

    Private Sub MovimentoReaberturaForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        movimentoReaberturaList = New MovimentoReaberturaBusiness().GetMovimento(codigo)
        reaberturaGridControl.DataSource = movimentoReaberturaList
    End Sub

    Private Sub confirmarButton_Click(sender As Object, e As EventArgs) Handles confirmarButton.Click

        ' Only an exactly empty box is rejected, so a reason of spaces is accepted.
        If motivoTextBox.Text = "" Then
            MsgBox("O motivo da reabertura obrigatório!", MsgBoxStyle.Information)
            motivoTextBox.Focus()
            Exit Sub
        End If

        movimentoReaberturaAtual = AlimentaObjeto()

        Dim resultado As Boolean = New MovimentoReaberturaBusiness().Insert(movimentoReaberturaAtual)
        If resultado = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        Else
            verifica = resultado
            motivoTextBox.Clear()
            ' The grid is updated just before Close, so the new row is seldom seen.
            movimentoReaberturaList.Add(movimentoReaberturaAtual)
            reaberturaGridControl.DataSource = movimentoReaberturaList
            reaberturaGridView.RefreshData()
            Close()
        End If

    End Sub

    Function AlimentaObjeto() As MovimentoReabertura
        ' ISO 8601 text, which the server reads the same under any date format.
        Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Dim objEntidade As MovimentoReabertura = New MovimentoReabertura
        With objEntidade
            .IDMovimento = codigo
            .Motivo = motivoTextBox.Text
            .Data = data
        End With
        Return objEntidade
    End Function

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        Dim relatorio As New Stimulsoft.Report.StiReport
        Dim dadosFirma As Firma = New FirmaBusiness().GetFirma()
        ' This list is not filtered by codigo.
        Dim Reabertura As List(Of MovimentoReabertura) = New MovimentoReaberturaBusiness().ListMovimentoReabertura()

        relatorio.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReaberturaMovimento.mrt")

        ' Drops the template's own connections so the data from RegData is used.
        relatorio.Dictionary.Databases.Clear()

        relatorio.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        relatorio.RegData("Firma", dadosFirma)
        relatorio.RegData("Reabertura", Reabertura)

        relatorio.Compile()
        relatorio.Show()

    End Sub

End Class
