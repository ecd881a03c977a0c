Imports Business

Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Private WithEvents imprimirToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents imprimirRelatorioButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirCarreirasToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents imprimirCarreiraRelButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Returns a boxed Boolean, since no return type is declared. It is True when any instance of
    ''' this form is in Application.OpenForms, and that includes this instance once it has been
    ''' shown.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim lista As List(Of CadastroCargosFuncoesForm) = Application.OpenForms().OfType(Of CadastroCargosFuncoesForm)().ToList()
        If lista.Any Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

    Private Sub CadastroCargosFuncoesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The state is reset to Normal first so that Width and Height below are the normal size,
        ' not a maximized or minimized one.
        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, which leaves out the taskbar. The
        ' "/" gives a Double that is rounded to Integer, so for a width of 1366 and a form of 800
        ' the X position is 283.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()

        ' The first record is kept in cargos and shown at once, so the form never opens blank.
        cargos = New CargosFuncoesBusiness().GetFirst()
        Carregar(cargos)

        ' The buttons are set to their starting state only after the record is loaded.
        Trava(EnumHelper.Botoes.Inicio)

        ' The strip takes focus first, so that selecting a button on it shows as the active item.
        botoesToolStrip.Focus()
        novoButton.Select()

        TravaHistorico(BotoesHistorico.Inicio)

        ' The history frame starts disabled.
        historicoPrincipalFrame1.Enabled = False

    End Sub

#Region "Trava e vagas"

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e os painéis (frames) das abas.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, principalFrame1)
        For Each frame In {principalFrame2, principalFrame3, principalFrame4, principalFrame5}
            frame.Visible = principalFrame.Visible
        Next
    End Sub

    ''' <summary>
    ''' The vacancy-history toolbar and its entry box: the box is open only while a history entry
    ''' is being written.
    ''' </summary>
    Private Sub TravaHistorico(ByVal botoes As BotoesHistorico)
        Utils.TravaHistorico(historicoToolStrip, botoes, historicoPrincipalFrame)
        cadastroHistoricoGroupBox.Enabled = (botoes = BotoesHistorico.Editar)
    End Sub

    Private Sub LimparHistoricoVagas()
        Utils.Limpar(cadastroHistoricoGroupBox, Nothing)
    End Sub

    ''' <summary>
    ''' With a vacancy history, the position's vacancies are what it adds up to: creation (01) and
    ''' increase (03) add their vacancies, extinction (02) and reduction (04) take them away.
    ''' </summary>
    Private Sub AtualizaVagas()
        If Val(codigoTextBox.Text) = 0 Then Exit Sub
        Dim historicoVagas = New Business.HistoricoVagasBusiness().VerificaVagas(CInt(Val(codigoTextBox.Text)))
        If historicoVagas Is Nothing OrElse historicoVagas.Count = 0 Then Exit Sub
        Dim total As Integer = 0
        For Each h In historicoVagas
            If h.TipoAlteracao = 1 Or h.TipoAlteracao = 3 Then total += If(h.Vagas, 0)
            If h.TipoAlteracao = 2 Or h.TipoAlteracao = 4 Then total -= If(h.Vagas, 0)
        Next
        vagasTextBox.Text = total
    End Sub

    ''' <summary>
    ''' The vacancies show in red when the position has more active employees this month than
    ''' vacancies.
    ''' </summary>
    Private Sub VerificaVagas()
        Dim ocupadas As Integer = 0
        If Val(codigoTextBox.Text) <> 0 Then ocupadas = New Business.HistoricoVagasBusiness().VerificaFuncionario(CInt(Val(codigoTextBox.Text)))
        vagasTextBox.ForeColor = If(Val(vagasTextBox.Text) > 0 And ocupadas > Val(vagasTextBox.Text), Color.Red, SystemColors.WindowText)
    End Sub

#End Region

End Class
