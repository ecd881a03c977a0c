' Collects and checks the period, purpose code, worker option, destination and technician data
' typed on the MANAD generation form, then runs the generation. GerarButton_Click validates each
' field in turn and stops at the first bad one. Only once every check passes does it lock the
' form, reset the shared counters and lists through LimparVariaveis, and show a wait splash. It
' then calls CarregarDados and, only if that succeeds, GerarArquivo, which writes the file from
' the objects CarregarDados filled. The form is unlocked and a single success or error message is
' shown at the end.
Imports System.Math
Imports Business.Shared
Imports System.Data
Imports System.Windows.Forms

Partial Public Class ManadForm
    Inherits System.Windows.Forms.Form

    'Variaveis de Controle


    'Privadas

    Private Sub ManadForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, which excludes the taskbar: with
        ' a 1280-wide area and a 600-wide form, X is (1280 - 600) / 2 = 340.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Application.EnableVisualStyles()
        ' Starts with both worker kinds and purpose 61 selected, so the radio-button checks in
        ' GerarButton_Click pass unless the user clears them.
        Me.AmbosRadioButton.Checked = True
        Me.SessentaUmRadioButton.Checked = True
        Me.MesIniTextBox.Select()
        Me.MesIniTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding the Boolean. The result is True
    ''' whenever any ManadForm instance is open, including this one once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()
        'função que verifica se o formulario de cadastro da folhas já esta aberto
        If Application.OpenForms().OfType(Of ManadForm).Any Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Must run before CarregarDados on every generation, so that counters, the inconsistency log
    ''' and the lists from an earlier run don't carry over into the new file.
    ''' </summary>
    Public Sub LimparVariaveis()
        'zerar os contadores
        countB0 = 0
        countB50 = 0
        countB9 = 0
        countK001 = 0
        countK50 = 0
        countK100 = 0
        countK150 = 0
        countK200 = 0
        countK250 = 0
        countK300 = 0
        countK990 = 0
        count9900 = 0
        inconsis = False
        ' The inconsistency log restarts with only its header and separator line, and inconsis
        ' goes back to False.
        inconsisText = "LOG DE INCONSISTENCIAS DO GERADOR DE ARQUIVO MANAD:" & vbNewLine & "__________________________________________________________________"

        tipodecalculo = ""
        trabalhadorList = New List(Of Business.Funcionario)
        funcionariosList = New List(Of Business.Funcionario)
        autonomosList = New List(Of Business.Funcionario)
        itensList = New List(Of Business.Item)
        empresa = New Business.Manad
        responsavelInformacoes = New List(Of Business.ResponsavelInformacoesEletronica)
    End Sub

    Public Sub Trava(ByVal tr As Boolean)
        ' Auxiliar pra travar o form conforme progress bar
        'true->travado
        Me.Enabled = Not tr
    End Sub

    ''' <summary>
    ''' Each check below shows a message, focuses the offending field and exits before the form is
    ''' locked. A failed check therefore leaves the screen usable and runs nothing.
    ''' </summary>
    Private Sub GerarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GerarButton.Click

        If MesIniTextBox.Text = "" Then
            MsgBox("Informe um Mês Inicial!", MsgBoxStyle.Information)
            MesIniTextBox.Focus()
            Exit Sub
        End If

        ' The text is converted to a number because it is compared with an Integer. Text that is
        ' not numeric is rejected before the conversion.
        If Not IsNumeric(MesIniTextBox.Text) OrElse CDbl(MesIniTextBox.Text) > 12 OrElse CDbl(MesIniTextBox.Text) < 1 Then
            MsgBox("Informe um Mês Inicial válido!", MsgBoxStyle.Information)
            MesIniTextBox.Focus()
            Exit Sub
        End If

        If MesFimTextBox.Text = "" Then
            MsgBox("Informe um Mês Final!", MsgBoxStyle.Information)
            MesFimTextBox.Focus()
            Exit Sub
        End If

        If Not IsNumeric(MesFimTextBox.Text) OrElse CDbl(MesFimTextBox.Text) > 12 OrElse CDbl(MesFimTextBox.Text) < 1 Then
            MsgBox("Informe um Mês Final válido!", MsgBoxStyle.Information)
            MesFimTextBox.Focus()
            Exit Sub
        End If

        ' Compares the months as numbers, so "9" against "10" gives 9 > 10, which is False, and
        ' the range is accepted.
        If CDbl(MesIniTextBox.Text) > CDbl(MesFimTextBox.Text) Then
            MsgBox("Mês inicial maior que final. Informe um Mês Inicial válido!", MsgBoxStyle.Information)
            MesIniTextBox.Focus()
            Exit Sub
        End If

        If AnoIniTextBox.Text = "" Then
            MsgBox("Informe um Ano Inicial!", MsgBoxStyle.Information)
            AnoIniTextBox.Focus()
            Exit Sub
        End If

        ' Only an upper bound applies here, the current year. The lower bound of 2009 is checked
        ' further down.
        If Not IsNumeric(AnoIniTextBox.Text) OrElse CDbl(AnoIniTextBox.Text) > Year(Now) Then
            MsgBox("Informe um Ano Inicial válido!", MsgBoxStyle.Information)
            AnoIniTextBox.Focus()
            Exit Sub
        End If

        If AnoFimTextBox.Text = "" Then
            MsgBox("Informe um Ano Final!", MsgBoxStyle.Information)
            AnoFimTextBox.Focus()
            Exit Sub
        End If

        If Not IsNumeric(AnoFimTextBox.Text) OrElse CDbl(AnoFimTextBox.Text) > Year(Now) Then
            MsgBox("Informe um Ano Final válido!", MsgBoxStyle.Information)
            AnoFimTextBox.Focus()
            Exit Sub
        End If

        '--------------------------------------------------------
        If AnoIniTextBox.Text > AnoFimTextBox.Text Then
            MsgBox("Ano inicial maior que final. Informe um Ano Inicial válido!", MsgBoxStyle.Information)
            AnoIniTextBox.Focus()
            Exit Sub
        End If

        ' The start and end years must be identical, so a period always covers months MesIni to
        ' MesFim of one calendar year.
        If AnoIniTextBox.Text <> AnoFimTextBox.Text Then
            MsgBox("O período deve compreender um único ano! Ano Inicial = Ano Final", MsgBoxStyle.Information)
            AnoIniTextBox.Focus()
            Exit Sub
        End If

        ' The text is converted to a number for this comparison with 2009, so "2008" is rejected.
        If AnoIniTextBox.Text < 2009 Then
            MsgBox("O período informado não existe no sistema!", MsgBoxStyle.Information)
            AnoIniTextBox.Focus()
            Exit Sub
        End If


        'VALIDANDO QUAL O TIPO DE CALCULO - INCLUIR TRABALHADORES OU NAO


        If ApenasFuncioRadioButton.Checked = False And ApenasAutonoRadioButton.Checked = False And AmbosRadioButton.Checked = False Then
            MsgBox("Selecione quais Trabalhadores quer Informar...", MsgBoxStyle.Information)
            Exit Sub
        End If

        '-------------------------------------------------
        If SessentaUmRadioButton.Checked = False And SessentaDoisRadioButton.Checked = False And NoventaRadioButton.Checked = False Then

            MsgBox("Selecione quais Trabalhadores quer Informar...", MsgBoxStyle.Information)
            Exit Sub
        End If
        '-------------------------------------------------

        If DestinoTextBox.Text = "" Then
            MsgBox("Selecione um caminho do seu computador para salvar o arquivo gerado!", MsgBoxStyle.Information)
            BuscarDestinoButton.Focus()
            Exit Sub
        End If

        If NomeEmpresaTextBox.Text = "" Then
            MsgBox("Informe o Nome da Empresa!", MsgBoxStyle.Information)
            NomeEmpresaTextBox.Focus()
            Exit Sub
        End If

        ' An empty field also fails IsDate. Either case stops with the same message.
        If DataServicoTextBox.Text = "" Or IsDate(DataServicoTextBox.Text) = False Then
            MsgBox("Informe uma data válida de início do serviço!", MsgBoxStyle.Information)
            DataServicoTextBox.Focus()
            Exit Sub
        End If

        If TelEmpresaTextBox.Text = "" Then
            MsgBox("Informe o telefone da empresa!", MsgBoxStyle.Information)
            TelEmpresaTextBox.Focus()
            Exit Sub
        End If

        'Travar o form antes de gerar
        Trava(True)
        'limpar as variaveis
        Call LimparVariaveis()
        'carregar progress bar
        Try
            ' Only the splash setup sits inside this Try. If the splash fails, a message is shown
            ' and generation still goes on.
            Me.Enabled = False

            Me.Cursor = Cursors.WaitCursor
            Business.Shared.wkLabel1 = "Gerando Arquivo"
            Business.Shared.wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("Erro ao abrir tela de Carregamento!")
        End Try

        'Carrega objetos
        result = CarregarDados()

        'Gera arquivo a partir dos Objetos
        If result = True Then
            result = GerarArquivo()
        End If

        'Fim de progress bar
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        Application.DoEvents()
        ' Closes the splash opened before loading. This runs whether loading or writing failed or
        ' succeeded.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
        '--------------------
        Me.Enabled = True
        ' A loading failure shows its own message from CarregarDados first, then this generic
        ' error.
        If result = False Then
            MsgBox("Erro ao Gerar Arquivo!", MsgBoxStyle.Critical)
        Else
            MsgBox("Arquivo Gerado Com Sucesso!", MsgBoxStyle.Information)
        End If

        'Destrava a tela depois de gerar
        Me.Trava(False)
    End Sub

    ''' <summary>
    ''' Loads what GerarArquivo writes: the period typed on screen (DataInicial/DataFinal as
    ''' ddMMyyyy, first and last day), the purpose code of the checked option (61, 62 or 90), the
    ''' technician's name, start date and phone, the firm (ManadBusiness.GetFirma), the people
    ''' responsible for the electronic information, the workers of every competência of the period
    ''' (by the worker option, each once) and the items of the last month. Returns False, with a
    ''' message, when the firm or the period can't be read.
    ''' </summary>
    Private Function CarregarDados() As Boolean
        Try
            ' The texts were already validated as numeric in GerarButton_Click, so CInt converts
            ' them directly.
            AnoIni = CInt(AnoIniTextBox.Text)
            MesIni = CInt(MesIniTextBox.Text)
            AnoFim = CInt(AnoFimTextBox.Text)
            MesFim = CInt(MesFimTextBox.Text)
            ' Start date is the first day of the initial month: year 2010, month 2 gives
            ' "01022010".
            DataInicial = Format(New Date(AnoIni, MesIni, 1), "ddMMyyyy")
            ' Adding one month to the first day and stepping back one day gives the month's last
            ' day: 1 Feb 2010 becomes 1 Mar, then 28 Feb, giving "28022010". Leap years come out
            ' right too (29 Feb 2012).
            DataFinal = Format(New Date(AnoFim, MesFim, 1).AddMonths(1).AddDays(-1), "ddMMyyyy")
            ' 61 if that option is checked, otherwise 62 if checked, and 90 for any other state.
            CodigoFinalidade = If(SessentaUmRadioButton.Checked, 61, If(SessentaDoisRadioButton.Checked, 62, 90))
            Emp_Tec = NomeEmpresaTextBox.Text
            Dt_ini_Serv_inf = Utils.ExtrairNumero(DataServicoTextBox.Text)
            FoneEmp = Utils.ExtrairNumero(TelEmpresaTextBox.Text)

            ' Without a firm there is nothing to write, so loading stops here with False.
            empresa = New ManadBusiness().GetFirma()
            If empresa Is Nothing Then
                MsgBox("Contribuinte não encontrado na competência!", MsgBoxStyle.Information)
                Return False
            End If
            responsavelInformacoes = New ResponsavelInformacoesEletronicaBusiness().List()
            ' A Nothing result becomes an empty list so the writing code can iterate it without a
            ' null check.
            If responsavelInformacoes Is Nothing Then responsavelInformacoes = New List(Of ResponsavelInformacoesEletronica)

            trabalhadorList = New List(Of Business.Funcionario)
            ' Only each competência's Ano is passed to the worker queries.
            For Each competencia In New ManadBusiness().BuscaTpCalc(AnoIni, MesIni, AnoFim, MesFim)
                Dim lista As New List(Of Business.Funcionario)
                ' "Only autonomous" skips employees, "only employees" skips autonomous workers,
                ' and "both" loads both kinds. A Nothing result from either query adds nothing.
                If Not ApenasAutonoRadioButton.Checked Then lista.AddRange(If(New FuncionarioBusiness().funcionariosManad(competencia.Ano), New List(Of Business.Funcionario)))
                If Not ApenasFuncioRadioButton.Checked Then lista.AddRange(If(New FuncionarioBusiness().autonomosManad(competencia.Ano), New List(Of Business.Funcionario)))
                For Each trabalhador In lista
                    ' Keeps only the first worker seen for each Codigo. A worker with code 10
                    ' returned in two competências appears once, with the data from the earlier
                    ' competência.
                    If Not trabalhadorList.Any(Function(x) x.Codigo = trabalhador.Codigo) Then trabalhadorList.Add(trabalhador)
                Next
            Next
            ' Movement indicator: 0 when at least one worker was found, 1 when the period has
            ' none.
            Ind_Mov = If(trabalhadorList.Count > 0, 0, 1)

            ' Items come only from the final month of the period (AnoFim, MesFim), not from every
            ' month.
            itensList = New ManadBusiness().ListItensRubricas(AnoFim, MesFim)
            If itensList Is Nothing Then itensList = New List(Of Business.Item)
            Return True
        Catch ex As Exception
            ' Any exception while reading the period, including one from a business call, ends
            ' here and returns False. The caller then shows its generic error as well.
            MsgBox("Erro ao carregar os dados do período!", MsgBoxStyle.Critical, "CarregarDados")
            Return False
        End Try
    End Function

End Class
