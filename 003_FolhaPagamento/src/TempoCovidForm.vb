Imports Business
Imports EnumHelper

''' <summary>
''' The period of Complementary Law 173/2020 that an employee's service time does not count for
''' time-based benefits (TempoServicoCovid, mirrored in AFPAI07.Lei191). chapaAtual, set by the
''' launcher or FPPE45, selects the employee; one record per employee.
''' </summary>
Public Class TempoCovidForm

#Region "Atributos"
    ''' <summary>
    ''' chapaAtual must be set before loading; it is the single key for the name, admission date and
    ''' stored record.
    ''' </summary>
    Public chapaAtual As Integer
    Dim operacao As OperacaoNet
    ' The law's own period, offered when the employee has no record yet.
    ReadOnly inicioLei As Date = New Date(2020, 5, 28)
    ReadOnly fimLei As Date = New Date(2021, 12, 31)
#End Region

#Region "Métodos"

    Private Sub TempoCovidForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        codigoTextBox.Text = chapaAtual
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(chapaAtual)
        Dim admissao As Funcionario = (New TempoCovidBusiness).BuscaAdmissao(chapaAtual)
        ' The admission date is shown before Carregar runs, because Carregar reads it back from
        ' this box to choose the default start.
        If admissao IsNot Nothing AndAlso admissao.DataAdmissao.HasValue Then admissaoTextBox.Text = admissao.DataAdmissao.Value.ToString("dd/MM/yyyy")
        Carregar()
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Private Sub Carregar()
        ' Loads the employee's only record, or fills defaults when none exists.
        Dim registro As TempoCovid = (New TempoCovidBusiness).BuscaDados(chapaAtual)
        If registro Is Nothing Then
            ' Nothing stored: the law's period, from the admission when that came later.
            leiCheckBox.Checked = False
            Dim inicio As Date = inicioLei
            ' The default start is the later of the law's start and the admission date, so an
            ' employee admitted after the law began has the period start on the admission day.
            If IsDate(admissaoTextBox.Text) AndAlso CDate(admissaoTextBox.Text) > inicio Then inicio = CDate(admissaoTextBox.Text)
            dataIniTextBox.Text = inicio.ToString("dd/MM/yyyy")
            dataFimTextBox.Text = fimLei.ToString("dd/MM/yyyy")
        Else
            ' Only a stored Lei191 of 1 checks the box; any other value leaves it unchecked.
            leiCheckBox.Checked = (registro.Lei191 = 1)
            dataIniTextBox.Text = If(registro.DataIni.HasValue, registro.DataIni.Value.ToString("dd/MM/yyyy"), "")
            dataFimTextBox.Text = If(registro.DataFim.HasValue, registro.DataFim.Value.ToString("dd/MM/yyyy"), "")
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The form has no grid; view and edit mode differ only in whether these three fields can
        ' be changed.
        leiCheckBox.Enabled = editar
        dataIniTextBox.ReadOnly = Not editar
        dataFimTextBox.ReadOnly = Not editar
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' A blank name means the employee lookup found nothing, so editing is refused.
        If nomeTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A stored record is changed; otherwise saving creates it.
        operacao = If((New TempoCovidBusiness).VerificaFuncionario(chapaAtual) Is Nothing, OperacaoNet.Novo, OperacaoNet.Alteracao)
        Trava(Botoes.Editar)
        leiCheckBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The dates are required and checked only when the flag is on. With the flag off, the
        ' record is saved with whatever dates parse.
        If leiCheckBox.Checked Then
            If dataIniTextBox.Text = "" Or Not IsDate(dataIniTextBox.Text) Then
                MsgBox("Campo Início obrigatorio em branco!", MsgBoxStyle.Information)
                dataIniTextBox.Focus()
                Exit Sub
            End If
            If dataFimTextBox.Text = "" Or Not IsDate(dataFimTextBox.Text) Then
                MsgBox("Campo Fim obrigatorio em branco!", MsgBoxStyle.Information)
                dataFimTextBox.Focus()
                Exit Sub
            End If
            If CDate(dataFimTextBox.Text) < CDate(dataIniTextBox.Text) Then
                MsgBox("Data final não pode ser menor que a data inicial!", MsgBoxStyle.Information)
                dataFimTextBox.Focus()
                Exit Sub
            End If
        End If

        Dim registro As TempoCovid = AlimentaObjeto()
        Dim negocio As New TempoCovidBusiness
        ' The mode chosen in alterarButton_Click decides whether the record is inserted or
        ' updated.
        Dim resultado As Boolean = If(operacao = OperacaoNet.Novo, negocio.Inserir(registro), negocio.Alterar(registro))
        ' The employee's period rows carry the same flag, which the calculation reads.
        If resultado Then resultado = negocio.Alterar07(registro)
        ' A failure in either write shows the same error, and the form stays in edit mode.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            Carregar()
        End If
    End Sub

    Private Function AlimentaObjeto() As TempoCovid
        Dim registro As New TempoCovid
        registro.Chapa = chapaAtual
        registro.Lei191 = If(leiCheckBox.Checked, 1, 0)
        ' A date that does not parse leaves its property unset.
        If IsDate(dataIniTextBox.Text) Then registro.DataIni = CDate(dataIniTextBox.Text)
        If IsDate(dataFimTextBox.Text) Then registro.DataFim = CDate(dataFimTextBox.Text)
        Return registro
    End Function

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Reloading before locking puts back the stored values, or the defaults when no record
        ' exists.
        Carregar()
        Trava(Botoes.Inicio)
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataIniTextBox.TextChanged, dataFimTextBox.TextChanged
        If Not CType(sender, TextBox).ReadOnly Then Utils.TextBoxData(sender)
    End Sub

    Private Sub Datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataIniTextBox.KeyPress, dataFimTextBox.KeyPress
        ' Only keys that SoNumeros accepts reach the date boxes.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles leiCheckBox.KeyDown, dataIniTextBox.KeyDown, dataFimTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the end date moves to Save; on the other fields it moves to the next
            ' control.
            If sender Is dataFimTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub TempoCovidForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    ''' <summary>
    ''' Returns True when any TempoCovidForm is already open.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TempoCovidForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class
