Imports Business
Imports Stimulsoft.Report

''' <summary>
''' Reads the statements of income of a DIRF file (records RESPO, DECPJ, IDREC, BPFDEC and the
''' monthly value records that follow each beneficiary), lists them, prints them and publishes
''' each one in the web database named in TbWebServidor (ComprovanteRendimentoBusiness.SobeDados).
''' </summary>
Public Class ComprovanteRendimentoForm

    ''' <summary>
    ''' Statements read from the last opened file; Abrir replaces the whole list, and the grid, the
    ''' printout and the upload all read from it.
    ''' </summary>
    Dim comprovanteList As New List(Of ComprovanteRendimento)
    ' The monthly records of the DIRF layout, each one a group of the model.
    ReadOnly grupos As String() = {"RTRT", "RTPO", "RTDP", "RTIRF", "RTPA", "RIDAC", "RIIRP", "RIAP", "RIMOG", "RIP65"}
    ''' <summary>
    ''' Indexed by month minus one; AlimentaGrupo appends a name to a group code to build a property
    ''' name, so RTRT with month 1 looks up RTRTJaneiro.
    ''' </summary>
    ReadOnly meses As String() = {"Janeiro", "Fevereiro", "Marco", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}

    Private Sub ComprovanteRendimentoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' Sending and printing stay off until Carregar finds at least one statement.
        enviarButton.Enabled = False
        imprimirButton.Enabled = False
    End Sub

    ''' <summary>
    ''' DIRF values are whole numbers in cents ("123456" is 1.234,56); an empty field is Nothing.
    ''' </summary>
    Private Function Valor(ByVal campo As String) As String
        ' A blank or non-numeric field gives Nothing, which AlimentaGrupo leaves out of the year's
        ' total.
        If Trim(campo) = "" OrElse Not IsNumeric(campo) Then Return Nothing
        ' For example "123456" becomes 1234.56, returned as text in the current culture's format,
        ' which AlimentaGrupo parses back with CDec.
        Return (CDec(campo) / 100).ToString
    End Function

    ''' <summary>
    ''' Builds one statement per BPFDEC record, copying in the header values read so far, so DIRF,
    ''' RESPO, DECPJ and IDREC must come before the beneficiaries they apply to. RIO and group
    ''' records go to the latest beneficiary and are dropped before the first one. Unmatched record
    ''' types are skipped.
    ''' </summary>
    Public Function LerDirf(ByVal arquivo As String) As List(Of ComprovanteRendimento)
        Dim lista As New List(Of ComprovanteRendimento)
        Dim cabecalho As New ComprovanteRendimento
        Dim atual As ComprovanteRendimento = Nothing
        For Each linha As String In System.IO.File.ReadAllLines(arquivo, System.Text.Encoding.Default)
            Dim campo As String() = linha.Split("|"c)
            ' Lines without a pipe, such as blank lines, carry no record.
            If campo.Length < 2 Then Continue For
            ' Upper-cased so record types match in any case, including the group codes in grupos.
            Dim tipo As String = UCase(campo(0))
            Select Case tipo
                Case "DIRF"
                    cabecalho.Exercicio = campo(1)
                    If campo.Length > 2 Then cabecalho.AnoCalendario = campo(2)
                Case "RESPO"
                    cabecalho.ResponsavelCPF = campo(1)
                    cabecalho.ResponsavelNome = campo(2)
                Case "DECPJ"
                    cabecalho.DeclaranteCNPJ = campo(1)
                    cabecalho.DeclaranteRazaoSocial = campo(2)
                Case "IDREC"
                    cabecalho.IDREC = campo(1)
                Case "BPFDEC"
                    ' The header values are copied at this moment, so a header record that comes
                    ' later only reaches beneficiaries read after it.
                    atual = New ComprovanteRendimento With {.AnoCalendario = cabecalho.AnoCalendario, .Exercicio = cabecalho.Exercicio,
                        .ResponsavelCPF = cabecalho.ResponsavelCPF, .ResponsavelNome = cabecalho.ResponsavelNome, .DeclaranteCNPJ = cabecalho.DeclaranteCNPJ,
                        .DeclaranteRazaoSocial = cabecalho.DeclaranteRazaoSocial, .IDREC = cabecalho.IDREC, .BeneficiarioCPF = campo(1), .BeneficiarioNome = campo(2)}
                    lista.Add(atual)
                Case "RIO"
                    If atual IsNot Nothing Then
                        atual.RIOValor = Valor(campo(1))
                        If campo.Length > 2 Then atual.RIODescricao = campo(2)
                    End If
                Case "INF"
                    ' INF records come at the end, each one naming its beneficiary's CPF.
                    Dim beneficiario = lista.FirstOrDefault(Function(c) c.BeneficiarioCPF = campo(1))
                    If beneficiario IsNot Nothing AndAlso campo.Length > 2 Then beneficiario.INF = campo(2)
                Case Else
                    If atual IsNot Nothing AndAlso grupos.Contains(tipo) Then AlimentaGrupo(atual, tipo, campo)
            End Select
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Fills one group's twelve months and 13th salary; its Meses property is the year's total.
    ''' </summary>
    Private Sub AlimentaGrupo(ByVal comprovante As ComprovanteRendimento, ByVal grupo As String, ByVal campo As String())
        ' Properties are found by name through reflection, so a built name with no matching
        ' property is skipped without error.
        Dim tipo As Type = GetType(ComprovanteRendimento)
        Dim total As Decimal = 0
        For i As Integer = 1 To 13
            ' A record with fewer than 14 fields sets the missing months to Nothing.
            Dim v As String = If(campo.Length > i, Valor(campo(i)), Nothing)
            ' Fields 1 to 12 are January to December and field 13 is the 13th salary, so RTPO with
            ' i = 13 targets RTPO13.
            Dim nome As String = grupo & If(i = 13, "13", meses(i - 1))
            If tipo.GetProperty(nome) IsNot Nothing Then tipo.GetProperty(nome).SetValue(comprovante, v)
            ' Only the twelve months add up: with January 1000.00, February 1000.00 and the rest
            ' blank, the total is 2000.00 whatever the 13th holds.
            If i < 13 And v IsNot Nothing Then total += CDec(v)
        Next
        Dim propMeses = tipo.GetProperty(grupo & "Meses")
        If propMeses IsNot Nothing Then propMeses.SetValue(comprovante, total.ToString)
        ' Copies RTRT's 13th salary, set in the loop above, into RSTE13.
        If grupo = "RTRT" Then comprovante.RSTE13 = tipo.GetProperty("RTRT13").GetValue(comprovante)
    End Sub

    Private Sub Carregar()
        ' Projects each statement into an anonymous row; ToList is needed because a DataGridView
        ' binds to a list, not to a lazy query.
        comprovanteDataGridView.DataSource = comprovanteList.Select(Function(c) New With {.CPF = c.BeneficiarioCPF, .Nome = c.BeneficiarioNome,
            .Rendimentos = c.RTRTMeses, .Previdencia = c.RTPOMeses, .IRRF = c.RTIRFMeses, .Salario13 = c.RTRT13}).ToList
        situacaoLabel.Text = comprovanteList.Count & " comprovante(s)"
        enviarButton.Enabled = comprovanteList.Count > 0
        imprimirButton.Enabled = comprovanteList.Count > 0
    End Sub

    Private Sub abrirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abrirButton.Click
        Using dialogo As New OpenFileDialog
            dialogo.Title = "Arquivo da DIRF"
            dialogo.Filter = "Arquivos texto (*.txt)|*.txt|Todos (*.*)|*.*"
            If dialogo.ShowDialog <> DialogResult.OK Then Exit Sub
            Abrir(dialogo.FileName)
        End Using
    End Sub

    Public Sub Abrir(ByVal arquivo As String)
        arquivoTextBox.Text = arquivo
        comprovanteList = LerDirf(arquivo)
        If comprovanteList.Count = 0 Then MsgBox("Nenhum beneficiário encontrado no arquivo!", MsgBoxStyle.Information)
        Carregar()
    End Sub

    Private Sub enviarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enviarButton.Click
        ' Nothing from BuscarBancoMySql means no web server is configured, and nothing is sent.
        Dim conexao As MySqlBanco = (New MySqlConnectionBusiness).BuscarBancoMySql
        If conexao Is Nothing Then
            MsgBox("Servidor web não cadastrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim erros As Integer = 0
        envioProgressBar.Maximum = comprovanteList.Count
        envioProgressBar.Value = 0
        For Each comprovante In comprovanteList
            ' Each statement goes up through its own SobeDados call; a failure is counted and the
            ' loop moves on to the next one.
            If Not (New ComprovanteRendimentoBusiness).SobeDados(comprovante, conexao) Then erros += 1
            envioProgressBar.Value += 1
            Application.DoEvents()
        Next
        If erros = 0 Then
            MsgBox(comprovanteList.Count & " comprovante(s) enviado(s)!", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao enviar " & erros & " comprovante(s)!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\comprovanteRendimento.mrt")
        ' The template's own connections are removed, so its data comes only from the list
        ' registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("ComprovanteRendimento", comprovanteList)
        report.Compile()
        report.Show()
    End Sub

    Public Function VerificaAbertura()
        ' This form counts itself when it is open, so the answer is True whenever any instance
        ' exists.
        If Application.OpenForms.OfType(Of ComprovanteRendimentoForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class
