' Reads a bank return file chosen by the user and shows its payments sorted by name in a grid.
' Each line whose 14th character is "A" becomes an ArquivoRetornoBanco holding a name and a
' payment value. Loading the grid enables the print button. Printing sends that same list, along
' with the Firma record, to a Stimulsoft report, so it always prints the last file read.
Imports Business
Imports Stimulsoft.Report

Public Class ArquivoRetornoBancoForm

    ''' <summary>
    ''' Holds the record being filled; a new instance replaces it after each add, so list entries
    ''' never share one object.
    ''' </summary>
    Private retornoBanco As New ArquivoRetornoBanco
    Private retornoBancoList As New List(Of ArquivoRetornoBanco)

    '/// <summary>
    '/// Verifica se tela já está aberta.
    '/// </summary>
    Public Function VerificaAbertura()
        '/// Verifica se tela já está aberta e retorna para um outra tela
        If Application.OpenForms.OfType(Of ArquivoRetornoBancoForm).Any Then
            ' True for any open instance, which includes this one once it is shown.
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ArquivoRetornoBancoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '/// Centraliza o Form
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, e.g. (1920 - 800) / 2 = 560 for
        ' x.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)

        Activate()
    End Sub

    Private Sub consultarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consultarButton.Click

        OpenFileDialog1.Filter = "Arquivos de texto (*.ret;*.ret)|*.ret;*.ret|Todos os Arquivos|*.*;*.*"
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Cleared so that reading a second file replaces the earlier entries instead of
            ' appending to them.
            retornoBancoList.Clear()
            Dim RegistroHeaderOLD, RegistroCLOUD As String
            RegistroHeaderOLD = ""
            RegistroCLOUD = ""
            Dim arquivo As String = OpenFileDialog1.FileName
            If (IO.File.Exists(arquivo)) Then

                retornoBancoProgressBar.EditValue = 0
                ' The maximum is the file's line count and the loop adds one per line, so the bar
                ' ends full.
                retornoBancoProgressBar.Properties.Maximum = IO.File.ReadAllLines(arquivo).Length
                Using objReader As New System.IO.StreamReader(arquivo, System.Text.Encoding.Default)
                    Dim linha = objReader.ReadLine
                    While linha IsNot Nothing

                        ' Any line shorter than 14 characters makes Substring throw.
                        Select Case linha.Substring(13, 1)
                            Case "A"
                                Dim valorPagamento As Decimal
                                ' The name is the 30 characters starting at the 44th, padding
                                ' included.
                                retornoBanco.Nome = linha.Substring(43, 30).ToString
                                ' Joins 12 integer digits and 2 decimal digits with a comma, e.g.
                                ' "000000012345" and "67" give 12345.67 when the current culture
                                ' uses a comma as its decimal separator.
                                valorPagamento = CType(linha.Substring(120, 12) + "," + linha.Substring(132, 2), Decimal)
                                retornoBanco.ValorPagamento = valorPagamento
                                retornoBancoList.Add(retornoBanco)
                                retornoBanco = New ArquivoRetornoBanco
                        End Select
                        retornoBancoProgressBar.EditValue += 1
                        linha = objReader.ReadLine
                    End While
                    objReader.Close()
                End Using

                '/// Atualiza grid.
                retornoGridControl.DataSource = retornoBancoList.OrderBy(Function(x) x.Nome).ToList
                retornoGridView.BestFitColumns()
                retornoGridControl.Refresh()


            Else
                MessageBox.Show("Arquivo não existe")
            End If
        End If

    End Sub

#Region " Grid "

    Private Sub retornoGridView_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles retornoGridView.DataSourceChanged
        ' Printing is possible only while the grid has rows.
        If retornoGridView.RowCount > 0 Then
            imprimirButton.Enabled = True
        Else
            imprimirButton.Enabled = False
        End If
    End Sub

#End Region

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        If retornoBancoList.Count > 0 Then
            '/// Criando objeto Report do Stimulsoft
            Dim report As New Stimulsoft.Report.StiReport

            '/// Criando objeto negocio Firma.
            Dim firmaNegocio As FirmaBusiness = New FirmaBusiness
            Dim firmaObj As Firma = firmaNegocio.GetFirma

            '/// Local do arquivo de relatório.

            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RetornoBancoBradesco.mrt")

            '/// Limpar os Bancos de Dados do mesmo.
            report.Dictionary.Databases.Clear()

            '/// Registrar os dados no Stimulsoft.
            report.RegData("Firma", firmaObj)
            ' Sorted the same way as the grid, so the report matches the screen.
            report.RegData("Bradesco", retornoBancoList.OrderBy(Function(x) x.Nome).ToList)

            ' The report must be compiled before Show can render it.
            report.Compile()
            report.Show()
        End If
    End Sub
End Class
