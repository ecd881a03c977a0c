Imports Business
Imports Stimulsoft.Report

''' <summary>
''' The payroll-loan exchange with ConsigNet, in the layouts of its sibling IntegracaoSIAMCForm:
''' the return file brings the instalments to deduct (they become fixed entries of the period and
''' ConsigNet rows); the registration file sends the employees with their bases and margin; the
''' deductions file sends back what the calculation deducted.
''' </summary>
Public Class IntegracaoConsigNetForm

    ''' <summary>
    ''' Holds the lines of the last return file read. Importar walks this list, so CarregarRetorno
    ''' must load it first. It starts empty.
    ''' </summary>
    Dim integracaoList As New List(Of IntegracaoConsigNet)

    Private Sub IntegracaoConsigNetForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' Import stays disabled until CarregarRetorno loads a file with at least one usable line.
        importarButton.Enabled = False
        ' The instalments already imported for the period.
        Dim importados = (New IntegracaoConsigNetBusiness).VerificaConsigNet
        ' When VerificaConsigNet gives Nothing, the grid and the label keep their design contents.
        If importados IsNot Nothing Then
            ' The projection chooses the grid columns and renames CodigoEvento to Item and
            ' ValorDescontoCalculo to Valor.
            integracaoDataGridView.DataSource = importados.Select(Function(i) New With {i.Unidade, i.Matricula, i.CPF, .Item = i.CodigoEvento, .Valor = i.ValorDescontoCalculo}).ToList
            situacaoLabel.Text = importados.Count & " desconto(s) importado(s) na competência " & Mes & "/" & Ano
        End If
    End Sub

    ''' <summary>
    ''' Fixed-width return lines: unidade (2), matrícula (12), CPF (11), item (10), value (15, with
    ''' a decimal point), current instalment (3), instalments (3), contract (12).
    ''' </summary>
    Public Function LerRetorno(ByVal arquivo As String) As List(Of IntegracaoConsigNet)
        Dim lista As New List(Of IntegracaoConsigNet)
        For Each linha As String In System.IO.File.ReadAllLines(arquivo, System.Text.Encoding.Default)
            ' 56 is the end of the instalment-count field (2+12+11+10+15+3+3). Shorter lines,
            ' blank ones included, are skipped without notice.
            If linha.Length < 56 Then Continue For
            Dim item As New IntegracaoConsigNet
            item.Unidade = linha.Substring(0, 2)
            ' Leading zeros are dropped, so "000000001234" becomes "1234" and an all-zero field
            ' becomes an empty string. The item code is treated the same way.
            item.Matricula = linha.Substring(2, 12).TrimStart("0"c)
            item.CPF = linha.Substring(14, 11)
            ' Each line runs its own lookup by CPF. If no employee matches, NOME stays unset, and
            ' such lines sort first in the grid.
            Dim funcionario = (New FuncionarioBusiness).GetCPF(item.CPF)
            If funcionario IsNot Nothing Then item.NOME = funcionario.Nome
            item.CodigoEvento = linha.Substring(25, 10).TrimStart("0"c)
            ' Val reads a dot as the decimal point, skips leading spaces and stops at the first
            ' other character. "000000000123.45" gives 123.45, while a decimal comma would cut off
            ' the cents.
            item.ValorDescontar = Val(linha.Substring(35, 15))
            item.ParcelaAtual = linha.Substring(50, 3)
            item.ParcelaTotal = linha.Substring(53, 3)
            ' The contract number is optional and is read only from lines of at least 68
            ' characters.
            If linha.Length >= 68 Then item.NRContrato = linha.Substring(56, 12)
            lista.Add(item)
        Next
        Return lista
    End Function

    Private Sub carregarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carregarButton.Click
        Using dialogo As New OpenFileDialog
            dialogo.Filter = "Arquivos de texto (*.txt)|*.txt|Todos os Arquivos|*.*"
            ' Cancelling the dialog keeps the current list, grid and button state.
            If dialogo.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            CarregarRetorno(dialogo.FileName)
        End Using
    End Sub

    Public Sub CarregarRetorno(ByVal arquivo As String)
        ' The previous list is replaced entirely. An error reading the file propagates to the
        ' caller without touching the grid.
        integracaoList = LerRetorno(arquivo)
        integracaoDataGridView.DataSource = integracaoList.OrderBy(Function(x) x.NOME).Select(Function(i) New With {i.Unidade, i.Matricula, i.NOME, i.CPF, .Item = i.CodigoEvento, .Valor = i.ValorDescontar, .Parcela = i.ParcelaAtual & "/" & i.ParcelaTotal}).ToList
        situacaoLabel.Text = integracaoList.Count & " desconto(s) no arquivo"
        importarButton.Enabled = integracaoList.Count > 0
    End Sub

    ''' <summary>
    ''' Each instalment becomes (or changes) the employee's fixed entry of the item and its ConsigNet
    ''' row. The import stops at the first failure; the rows before it stay saved.
    ''' </summary>
    Public Function Importar() As Boolean
        Dim negocio As New IntegracaoConsigNetBusiness
        ' The Max with 1 keeps a valid maximum when the list is empty.
        integracaoProgressBar.Maximum = Math.Max(integracaoList.Count, 1)
        integracaoProgressBar.Value = 0
        For Each item In integracaoList
            Dim ok As Boolean
            ' Matched by matrícula and item code, the fixed entry is updated if it exists and
            ' inserted otherwise. The ConsigNet row is then handled the same way, but only if the
            ' first step succeeded.
            If negocio.VerificaVariaveisCodItem(item.Matricula, item.CodigoEvento) > 0 Then
                ok = negocio.Update(item)
            Else
                ok = negocio.Insert(item)
            End If
            If ok Then
                If negocio.CountConsigNet(item.Matricula, item.CodigoEvento) > 0 Then
                    ok = negocio.UpDateConsigNet(item)
                Else
                    ok = negocio.InsertConsigNet(item)
                End If
            End If
            ' Returning at the first failure leaves the progress bar at that position. Earlier
            ' items stay written.
            If Not ok Then Return False
            integracaoProgressBar.Value += 1
            ' DoEvents repaints the bar during the loop, which also lets other UI events run while
            ' the import is in progress.
            Application.DoEvents()
        Next
        Return True
    End Function

    Private Sub importarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importarButton.Click
        If Importar() Then
            MsgBox("Registros Importados com Sucesso. Verifique a tela de Lançamentos Fixos", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Function Numero(ByVal valor As Object, ByVal tamanho As Integer) As String
        Dim v As Decimal = If(IsNumeric(valor), CDec(valor), 0)
        ' Writes cents with no separator, zero-padded on the left: 123.45 at width 15 gives
        ' "000000000012345". Decimal Math.Round rounds half to even, so 10.005 gives 1000. A
        ' negative value keeps its minus sign after the padding zeros.
        Return Math.Round(v * 100).ToString("0").PadLeft(tamanho, "0"c)
    End Function

    Private Function Texto(ByVal valor As String, ByVal tamanho As Integer) As String
        ' Cuts or space-pads the text to exactly tamanho characters. Nothing becomes all blanks.
        Return Strings.Left(If(valor, ""), tamanho).PadRight(tamanho)
    End Function

    Private Function Data(ByVal valor As Date?) As String
        ' A missing date is written as eight zeros, so the line keeps its fixed width.
        Return If(valor.HasValue, valor.Value.ToString("ddMMyyyy"), "00000000")
    End Function

    Private Function CompetenciaEncerrada() As Boolean
        ' Only an answer of exactly "N" blocks generation. Any other answer lets it proceed.
        If (New MovimentoBusiness).VerificaEncerrado(Ano, Mes) = "N" Then
            MsgBox("Não é possivel Gerar Dados com a competência ainda aberta!", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The registration file ARQUIVO_{ano}I{mes}.txt: one line per employee paid in the period,
    ''' with gross earnings, deductions and the margin left (earnings less deductions).
    ''' </summary>
    Public Function GerarDadosCadastrais(ByVal pasta As String) As String
        Dim negocio As New IntegracaoConsigNetBusiness
        Dim registros = negocio.VerificaFuncionario
        ' Nothing from the query makes the function return Nothing, which the button reports as an
        ' error.
        If registros Is Nothing Then Return Nothing
        Dim linhas As New List(Of String)
        For Each item In registros
            ' The sums come back as objects. Convert.ToString followed by the comma-to-dot swap
            ' lets Val read "1500,75" as 1500.75, and Nothing becomes "" and therefore 0.
            Dim proventos As Decimal = Val(Convert.ToString(negocio.VerificaVencimento(item.Matricula)).Replace(",", "."))
            Dim descontos As Decimal = Val(Convert.ToString(negocio.VerificaDesconto(item.Matricula)).Replace(",", "."))
            ' The layout is unit 2 (& "" turns Nothing into empty), matrícula 12, CPF 11, name
            ' 120, three dates of 8, link 60, situation 50 and three 15-digit cents fields, for
            ' 324 characters in all.
            linhas.Add((item.Unidade & "").PadLeft(2, "0"c) & item.Matricula.PadLeft(12, "0"c) & Texto(item.CPF, 11) & Texto(item.NOME, 120) &
                       Data(item.DataNascimento) & Data(item.DataAdmissao) & Data(item.DataDemissao) & Texto(item.Vinculo, 60) & Texto(item.SituacaoFuncional, 50) &
                       Numero(proventos, 15) & Numero(descontos, 15) & Numero(proventos - descontos, 15))
        Next
        ' Mes 3 gives a name ending in I03.txt.
        Dim arquivo As String = System.IO.Path.Combine(pasta, "ARQUIVO_" & Ano & "I" & Mes.ToString.PadLeft(2, "0"c) & ".txt")
        ' UTF8Encoding(False) writes no byte-order mark. Widths are counted in characters, so
        ' accented names take more bytes than their field width.
        System.IO.File.WriteAllLines(arquivo, linhas, New System.Text.UTF8Encoding(False))
        Return arquivo
    End Function

    ''' <summary>
    ''' The deductions file LAYOUT_{ano}F{mes}.txt: each imported instalment with the amount the
    ''' calculation deducted, or zero and the reason when it was not deducted.
    ''' </summary>
    Public Function GerarDescontosEfetuados(ByVal pasta As String) As String
        Dim negocio As New IntegracaoConsigNetBusiness
        Dim registros = negocio.VerificaRetornoFuncionario
        If registros Is Nothing Then Return Nothing
        Dim linhas As New List(Of String)
        For Each item In registros
            ' A non-numeric or zero result is written as zeros by Numero, and the line carries the
            ' not-deducted reason.
            Dim descontado = negocio.VerificaDescontoCalculo(item.Matricula, item.CodigoEvento)
            Dim motivo As String = If(IsNumeric(descontado) AndAlso CDec(descontado) <> 0, "", "DESCONTO NAO EFETUADO")
            ' The layout is unit 2, matrícula 12, CPF 11, item 10, value 15, then 12 zeros in the
            ' contract position and a 60-character reason, for 122 characters in all.
            linhas.Add((item.Unidade & "").PadLeft(2, "0"c) & item.Matricula.PadLeft(12, "0"c) & Texto(item.CPF, 11) & item.CodigoEvento.PadLeft(10, "0"c) &
                       Numero(descontado, 15) & "".PadLeft(12, "0"c) & Texto(motivo, 60))
        Next
        Dim arquivo As String = System.IO.Path.Combine(pasta, "LAYOUT_" & Ano & "F" & Mes.ToString.PadLeft(2, "0"c) & ".txt")
        System.IO.File.WriteAllLines(arquivo, linhas, New System.Text.UTF8Encoding(False))
        Return arquivo
    End Function

    Private Function EscolhePasta() As String
        Using dialogo As New FolderBrowserDialog
            ' Cancelling returns Nothing, and both callers then stop without showing a message.
            If dialogo.ShowDialog(Me) <> DialogResult.OK Then Return Nothing
            Return dialogo.SelectedPath
        End Using
    End Function

    Private Sub gerarDadosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarDadosButton.Click
        If Not CompetenciaEncerrada() Then Exit Sub
        Dim pasta = EscolhePasta()
        If pasta Is Nothing Then Exit Sub
        Dim arquivo = GerarDadosCadastrais(pasta)
        MsgBox(If(arquivo Is Nothing, "Erro ao gerar o arquivo!", "Arquivo gerado: " & arquivo), MsgBoxStyle.Information)
    End Sub

    Private Sub gerarDescontosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarDescontosButton.Click
        ' This check runs before the closed-period check, so with nothing imported the user sees
        ' this message first.
        If (New IntegracaoConsigNetBusiness).VerificaRegistroConsigNet = 0 Then
            MsgBox("Nenhum desconto importado na competência!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not CompetenciaEncerrada() Then Exit Sub
        Dim pasta = EscolhePasta()
        If pasta Is Nothing Then Exit Sub
        Dim arquivo = GerarDescontosEfetuados(pasta)
        MsgBox(If(arquivo Is Nothing, "Erro ao gerar o arquivo!", "Arquivo gerado: " & arquivo), MsgBoxStyle.Information)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ConsigNet.mrt")
        ' With the template's databases cleared, the report reads only the lists registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' Uses the same query as the deductions file, registered under the name Funcionario.
        report.RegData("Funcionario", (New IntegracaoConsigNetBusiness).VerificaRetornoFuncionario)
        report.Compile()
        report.Show()
    End Sub

    Public Function VerificaAbertura()
        ' Looks for any open instance of this form type, this one included once it is shown.
        If Application.OpenForms.OfType(Of IntegracaoConsigNetForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
