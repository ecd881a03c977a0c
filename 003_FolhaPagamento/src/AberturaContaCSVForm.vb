' Builds a semicolon-separated CSV of employee records for bank account opening and reports which
' employees lack data the bank needs. The user must first run the selection dialog. That dialog
' reloads all employee records from AberturaContaCSVBusiness and stores the chosen section and
' employee codes, and only after it does generation become available. Generation filters the
' stored list by those codes, sorts it by name and writes one line per employee into a folder the
' user picks, while collecting each employee's missing fields. If any employee has gaps, they are
' shown in a Stimulsoft report instead of the success message.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports Business

Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Security.Cryptography

''' <summary>
''' The selection handler fills the four fields below and the generate handler reads them, so the
''' selection must run before generation.
''' </summary>
Public Class AberturaContaCSVForm

    ''' <summary>
    ''' This list is reloaded in full on every selection. Generation then replaces it with the
    ''' filtered, name-sorted subset, and that subset stays here until the next selection.
    ''' </summary>
    Private funcionarioList As New List(Of AberturaContaCSV)
    Private funcionariosSelecionadosList As New List(Of Integer)
    ''' <summary>
    ''' Employee codes chosen in the dialog, compared against Chapa. This field keeps its previous
    ''' value when the dialog returns no employee list.
    ''' </summary>
    Private funcionariosSelecionados As IEnumerable(Of Integer)
    ''' <summary>
    ''' Section codes chosen in the dialog, compared against Secao. This field keeps its previous
    ''' value when the dialog returns no section list.
    ''' </summary>
    Private secoesSelecionadas As IEnumerable(Of Integer)

    ''' <summary>
    ''' Centres the form on the primary screen's working area and keeps generation disabled until a
    ''' selection exists. Label1 is visible in that state, and Label2 becomes visible after a valid
    ''' selection.
    ''' </summary>
    Private Sub AberturaContaCSVForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Activate()
        GerarButton.Enabled = False
        BBRadioButton.Checked = True
        Label1.Visible = True
        Label2.Visible = False
    End Sub

    ''' <summary>
    ''' Reports whether any instance of this form is currently open. The return type is undeclared,
    ''' so the Boolean comes back as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim f2 As Boolean
        If Application.OpenForms.OfType(Of AberturaContaCSVForm)().Any Then
            f2 = True
        Else
            f2 = False
        End If

        Return f2
    End Function

    Private Sub SelecaoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelecaoButton.Click
        informacaoLabel.Text = ""
        ' The reload happens before the dialog opens, so generation starts from the complete data
        ' set rather than from a previously filtered list.
        funcionarioList = New AberturaContaCSVBusiness().BuscaDados()

        Dim selecao As New SelecaoForm()
        ' Passes this form's name to the dialog.
        selecao.gbtela = Name
        selecao.ShowDialog()

        If selecao.funcionarioList IsNot Nothing Then
            funcionariosSelecionados = From x In selecao.funcionarioList Where x.Selecionado Select x.Codigo
            ' ToList materialises the query here, so later Count and Contains calls do not re-run
            ' it against the dialog's list after the dialog is disposed.
            funcionariosSelecionados = funcionariosSelecionados.ToList
        End If

        If selecao.secaoList IsNot Nothing Then
            secoesSelecionadas = From x In selecao.secaoList Where x.Selecionado Select x.Codigo
            secoesSelecionadas = secoesSelecionadas.ToList
        End If
        selecao.Dispose()

        ' Generation stays disabled only when both the section and the employee selections are
        ' missing or empty. Either one alone is enough to enable it.
        If (funcionariosSelecionados Is Nothing OrElse funcionariosSelecionados.Count = 0) And (secoesSelecionadas Is Nothing OrElse secoesSelecionadas.Count = 0) Then
            GerarButton.Enabled = False
            MsgBox("Abra a Seleção e informe as Seções/Funcionários Desejados e Clique em Salvar.", MsgBoxStyle.Information, "Selecione os Funcionários")
            Return
        Else
            GerarButton.Enabled = True
            Label1.Visible = False
            Label2.Visible = True
            Return
        End If

    End Sub

    Private Sub GerarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GerarButton.Click

        Try

            Dim folder As String = ""
            Dim Inconsistido As String
            Dim countControle As Integer
            Inconsistido = ""
            countControle = 0

            ' Cancelling the folder dialog returns without touching the list, and the labels go
            ' back to the state after a selection.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                folder = FolderBrowserDialog1.SelectedPath
                Label1.Visible = False
                Label2.Visible = False
            Else
                Label1.Visible = False
                Label2.Visible = True
                Return
            End If

            ' The section filter runs first and the employee filter runs on its result, so
            ' choosing both keeps only the employees that match both.
            If secoesSelecionadas IsNot Nothing AndAlso secoesSelecionadas.Count > 0 Then
                funcionarioList = funcionarioList.Where(Function(x) secoesSelecionadas.Contains(x.Secao)).ToList
            End If

            If funcionariosSelecionados IsNot Nothing AndAlso funcionariosSelecionados.Count > 0 Then
                funcionarioList = funcionarioList.Where(Function(x) funcionariosSelecionados.Contains(x.Chapa)).ToList
            End If

            Application.DoEvents()

            GeradorProgressBar.EditValue = 0
            GeradorProgressBar.Properties.Maximum = funcionarioList.Count
            informacaoLabel.Text = "Exportando dados dos Funcionários para planilha do excel..."
            Application.DoEvents()

            Dim sb As New StringBuilder


            Inconsistido = "ATENÇÃO! Os Funcionários listados abaixo estão com as seguintes informações faltando para serem cadastradas:" & vbCrLf
            ' Sorting by name orders both the CSV lines and the report entries alphabetically.
            funcionarioList = funcionarioList.OrderBy(Function(x) x.Nome).ToList

            ' Each pass appends exactly one semicolon-terminated field per column, empty when data
            ' is missing, so every line has 29 fields in fixed positions whatever data is absent.
            ' No header row is written.
            For Each c2 In funcionarioList

                Dim linha As String = ""
                Dim LinhaInconsistente As Boolean = False
                Dim txtInconsistidoFunc As String = ""

                ' This prefix is compared with its fixed length after the loop body to detect
                ' whether any missing field was appended for this employee.
                txtInconsistidoFunc = txtInconsistidoFunc & vbCrLf & c2.Nome & "(" & c2.Chapa & "). Faltando: "
                linha = linha & Utils.RemoveAcent(c2.Nome.ToUpper) & ";"

                If c2.CPF IsNot Nothing Then
                    linha = linha & c2.CPF & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "CPF | "
                End If

                If c2.Naturalidade IsNot Nothing Then
                    linha = linha & Utils.RemoveAcent(c2.Naturalidade.ToUpper) & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Naturalidade | "
                End If

                If c2.DataNascimento IsNot Nothing Then
                    ' Dates use day/month/year with two-digit day and month, so the fifth day of
                    ' the third month prints as 05/03 before the year.
                    linha = linha & Format(c2.DataNascimento, "dd/MM/yyyy") & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "DataNascimento | "
                End If

                If c2.Nacionalidade <> Nothing Then
                    linha = linha & c2.Nacionalidade & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Nacionalidade | "
                End If

                If c2.Sexo IsNot Nothing Then
                    linha = linha & c2.Sexo & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Sexo | "
                End If

                If c2.Situacao <> Nothing Then
                    linha = linha & c2.Situacao & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Situação(Brasileiro?) | "
                End If

                ' The document type is written without a missing-data check, and so are
                ' CapacidadeCivil, CodigoOcupacao and NivelCargo.
                linha = linha & c2.TipoDocumento & ";"

                If c2.NumeroDocumento IsNot Nothing AndAlso c2.NumeroDocumento <> "" Then
                    linha = linha & Utils.ExtrairNumero(c2.NumeroDocumento) & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "NúmeroRG | "
                End If

                If c2.OrgaoEmissor IsNot Nothing AndAlso c2.OrgaoEmissor <> "" Then
                    linha = linha & c2.OrgaoEmissor.ToUpper & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "ÓrgãoEmissorRG | "
                End If

                If c2.DataEmissao IsNot Nothing Then
                    linha = linha & Format(c2.DataEmissao, "dd/MM/yyyy") & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "DataEmissãoRG | "
                End If

                If c2.EstadoCivil <> 0 Then
                    linha = linha & c2.EstadoCivil & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "EstadoCivil | "
                End If

                If c2.GrauInstrucao <> Nothing Then
                    linha = linha & c2.GrauInstrucao & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "GrauInstrução | "
                End If

                linha = linha & c2.CapacidadeCivil & ";"

                If c2.CEP IsNot Nothing AndAlso c2.CEP <> "" Then
                    linha = linha & c2.CEP & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "CEP | "
                End If

                If c2.Logradouro IsNot Nothing AndAlso c2.Logradouro <> "" Then
                    linha = linha & Utils.RemoveAcent(c2.Logradouro.ToUpper) & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Endereço | "
                End If

                If c2.Bairro IsNot Nothing AndAlso c2.Bairro <> "" Then
                    linha = linha & Utils.RemoveAcent(c2.Bairro.ToUpper) & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Bairro | "
                End If

                ' A missing address number writes 0 and sets LinhaInconsistente. The complement
                ' column is filled only in that case, and the missing number is reported only when
                ' the complement is also absent.
                If c2.Numero IsNot Nothing AndAlso c2.Numero <> "" Then
                    linha = linha & c2.Numero & ";"
                Else
                    linha = linha & "0;"
                    LinhaInconsistente = True
                End If

                If LinhaInconsistente Then
                    If c2.Complemento IsNot Nothing And c2.Complemento <> "" Then
                        linha = linha & Utils.RemoveAcent(c2.Complemento.ToUpper) & ";"
                    Else
                        linha = linha & ";"
                        txtInconsistidoFunc = txtInconsistidoFunc & "Número do Endereço | "
                    End If

                Else
                    ' When a number exists, the complement column is left empty.
                    linha = linha & ";"
                End If

                If c2.Cidade IsNot Nothing AndAlso c2.Cidade <> "" Then
                    linha = linha & Utils.RemoveAcent(c2.Cidade.ToUpper) & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Cidade | "
                End If

                If c2.UF IsNot Nothing AndAlso c2.UF <> "" Then
                    linha = linha & c2.UF.ToUpper & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "UF | "
                End If

                ' Missing phone data leaves the column empty but is not reported as a gap.
                If c2.DDD IsNot Nothing Then
                    linha = linha & c2.DDD & ";"
                Else
                    linha = linha & ";"
                End If

                If c2.Celular IsNot Nothing Then
                    linha = linha & c2.Celular & ";"
                Else
                    linha = linha & ";"
                End If

                ' This column is always left empty.
                linha = linha & ";"

                linha = linha & c2.CodigoOcupacao & ";"

                If c2.InicioEmprego IsNot Nothing Then
                    linha = linha & Format(c2.InicioEmprego, "dd/MM/yyyy") & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "DataAdimissão | "
                End If

                If c2.NaturezaOcupacao <> Nothing Then
                    linha = linha & c2.NaturezaOcupacao & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "CategoriaEsocial | "
                End If

                ' The income lookup runs once per employee inside the loop, so a large selection
                ' makes one business call per record.
                c2.Rendimento = New AberturaContaCSVBusiness().BuscaRendimentos(c2.Chapa)
                If c2.Rendimento IsNot Nothing Then
                    ' A period is swapped for a comma before both the zero test and the output, so
                    ' text such as 1500.5 becomes 1500,5. A zero income is still written to the
                    ' file but is also reported as missing for the current year in
                    ' Business.Shared.Ano.
                    Dim rendimento = Replace(c2.Rendimento.ToString, ".", ",")
                    If Convert.ToDecimal(rendimento) = 0 Then
                        txtInconsistidoFunc = txtInconsistidoFunc & "Não existe Rendimentos calculados em " & Business.[Shared].Ano & " | "
                    End If
                    linha = linha & rendimento & ";"
                Else
                    linha = linha & ";"
                    txtInconsistidoFunc = txtInconsistidoFunc & "Não existe Rendimentos calculados em " & Business.[Shared].Ano & " | "
                End If

                linha = linha & c2.NivelCargo & ";"

                txtInconsistidoFunc = txtInconsistidoFunc & vbCrLf
                ' An employee named ANA with Chapa 12 and no gaps has text equal to a line break,
                ' "ANA(12). Faltando: " and a line break. The lengths then match, so that employee
                ' is neither added to the report nor counted.
                Dim txtlength As Integer = ("" & vbCrLf & c2.Nome & "(" & c2.Chapa & "). Faltando: " & vbCrLf).ToString.Length
                If Not txtInconsistidoFunc.Length = txtlength Then
                    Inconsistido = Inconsistido & txtInconsistidoFunc
                    countControle += 1
                End If

                sb.AppendLine(linha)

                With GeradorProgressBar
                    .EditValue += 1
                End With
                ' Processing window messages on each row lets the progress bar repaint during the
                ' loop, and the form also handles user input meanwhile.
                Application.DoEvents()

            Next

            Dim NomeArq As Object = New AberturaContaCSVBusiness().BuscaCidade()
            Dim BancoData As String = Now.ToString("ddMMyyyy")
            ' The file name is the text returned by BuscaCidade followed by today's date as eight
            ' digits without separators and the .csv extension.
            Dim caminho As String = folder & "\" & NomeArq & "" & BancoData & ".csv"

            ' An existing file with the same name is removed, so generating twice on one day
            ' replaces the earlier file.
            If File.Exists(caminho) Then
                File.Delete(caminho)
            End If
            ' The StringBuilder is written with StreamWriter's default encoding.
            Using xlsw As New System.IO.StreamWriter(caminho)
                xlsw.Write(sb)
                xlsw.Close()
            End Using

            ' The CSV is written whether or not gaps were found. This branch only decides between
            ' the inconsistency report and a success message with the file name, folder and total.
            If countControle > 0 Then
                Inconsistido = Inconsistido & vbCrLf & vbCrLf & "O arquivo CSV foi gerado no caminho escolhido, porém não será validado pelo Banco até que as informações que estão faltando sejam preenchidas. " & vbCrLf & "As informações podem ser preenchidas à mão diretamente no arquvido CSV (de acordo com o leiaute disponibilizado pelo banco). Ou então, preenchidas dentro do sistema, sendo necessário gerar o arquivo CSV novamente após as devidas alterações."
                Inconsistido = Inconsistido & vbCrLf & vbCrLf & "Total de Funcionários Selecionados: " & funcionarioList.Count & vbCrLf & "Total de Funcionários com Erros: " & countControle & vbCrLf & "Para Controle, favor SALVAR este Relatório antes de FECHAR!"
                RelatorioInconsistencia(Inconsistido)
                informacaoLabel.Text = "Arquivo Gerado com Inconsistências"
            Else
                MsgBox("Arquivo CSV Gerado com SUCESSO! " & vbCrLf & "Nome do arquivo: " & NomeArq & "" & BancoData & ".csv" & vbCrLf & "Local do arquivo: " & folder & vbCrLf & "Total de Funcionários: " & funcionarioList.Count, MsgBoxStyle.Information, "SUCESSO")
                informacaoLabel.Text = "Arquivo Gerado com Sucesso"
            End If

        Catch ex As Exception
            MsgBox("Erro ao Gerar Arquivo CSV! Contate o Suporte.", MsgBoxStyle.Critical, "GerarButton")
        End Try


    End Sub

    ''' <summary>
    ''' Loads the report template from a fixed local path, sets its usuario variable to the current
    ''' user and places the whole inconsistency text into the inconsisText component. It then
    ''' compiles the report and shows it with True passed to Show.
    ''' </summary>
    Public Sub RelatorioInconsistencia(Inconsistencia As String)


        Try

            Dim StiReport1 As New StiReport

            StiReport1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_AberturaContaMassiva.mrt")

            StiReport1.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

            ' If the template has no component with this name, DirectCast yields Nothing and the
            ' next line throws, which lands in the catch below.
            Dim ERROText As StiText = DirectCast(StiReport1.GetComponentByName("inconsisText"), StiText)
            ERROText.Text.Value = Inconsistencia

            StiReport1.Compile()
            StiReport1.Show(True)

            Return

        Catch ex As Exception
            MsgBox("Não foi encontrado o relatório de Inconsistencia dos dados de funcionário para e-Social!" & vbCrLf & vbCrLf & "Contate o Suporte da MILELOR Sistemas.", MsgBoxStyle.Critical, "RelatorioInconsistencia")
            Return
        End Try

    End Sub

End Class
