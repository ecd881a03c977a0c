' Edits one employee's SIOPE qualification flags as a set of checkboxes, keyed by the public
' chapaAtual. Load reads the stored record into the boxes and then calls Trava, which sets the
' toolbar state and enables one of two group boxes by querying the employee's FUNDEB type. Alterar
' switches to edit mode. Salvar turns the boxes back into "S"/"N" flags and writes them for the
' current movement year. Cancelar reloads the stored values, discarding edits.
Imports System.Windows.Forms
Imports Business

Public Class SiopeDadosForm
    ''' <summary>
    ''' Must be set before the form is shown, because Load, Trava and Salvar all use it as the
    ''' employee key.
    ''' </summary>
    Public chapaAtual As Integer
    Dim operacao As EnumHelper.OperacaoNet = New EnumHelper.OperacaoNet
    Dim Dados As Business.SiopeDados = New Business.SiopeDados
    Dim result As Boolean

    Private Sub SiopeDadosForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary working area; for example, a 1920-wide area and an
        ' 800-wide form give x = (1920 - 800) / 2 = 560.
        Me.Location = New Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' Loading runs before Trava, so Trava's Limpar call can still clear boxes that were just
        ' loaded.
        CarregarDados()

        ' trava botões.
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Returns True when any SiopeDadosForm instance is open, including the one it is called on.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim frm = Application.OpenForms().OfType(Of SiopeDadosForm)()

        If frm.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the checkboxes from the stored record. They are cleared first, so a missing record
    ''' (Nothing) leaves every box unchecked.
    ''' </summary>
    Private Sub CarregarDados()
        Dim objBO As Business.SiopeDadosBusiness = New Business.SiopeDadosBusiness
        Dados = objBO.BuscaDados(chapaAtual)
        ' Setting the text fires funcionarioTextBox_TextChanged, which fills nomeTextBox with the
        ' employee's name.
        funcionarioTextBox.Text = chapaAtual
        Limpar()
        If Dados IsNot Nothing Then
            ' A box is checked only when its flag is exactly "S". Any other value, such as "N" or
            ' an empty one, leaves it unchecked.
            NivelMedioSuperiorCheckBox.Checked = IIf(Dados.NivelMedioSuperior = "S", True, False)
            PedagogiaCheckBox.Checked = IIf(Dados.Pedagogia = "S", True, False)
            CursoTecnicoCheckBox.Checked = IIf(Dados.CursoTecnico = "S", True, False)
            NotorioSaberCheckBox.Checked = IIf(Dados.NotorioSaber = "S", True, False)
            ComplementacaoPedagogicaCheckBox.Checked = IIf(Dados.ComplementacaoPedagogica = "S", True, False)
            OutrosLDBCheckBox.Checked = IIf(Dados.OutrosLDB = "S", True, False)
            ServicoPsicologiaCheckBox.Checked = IIf(Dados.ServicoPsicologia = "S", True, False)
            ServicoSocialCheckBox.Checked = IIf(Dados.ServicoSocial = "S", True, False)
            OutrosCheckBox.Checked = IIf(Dados.Outros = "S", True, False)


        End If

    End Sub


    ''' <summary>
    ''' Sets the toolbar state through Utils.Trava, then enables one group box from the employee's
    ''' FUNDEB type and sets the four buttons for the given mode.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame)
        Dim objBO As Business.SiopeDadosBusiness = New Business.SiopeDadosBusiness
        Dim tipo As SiopeDadosBusiness.TipoFundeb
        tipo = objBO.BuscaTipo(chapaAtual)
        If tipo IsNot Nothing Then
            ' When PagoComSiope is 0, Art61 is enabled and Limpar(30) clears the last three
            ' service boxes. When it is 1, Art1 is enabled and Limpar(70) clears the other six.
            ' Any other combination leaves both groups as they were.
            If tipo.GeraSiope = True And tipo.PagoComSiope = 0 Then
                Art61GroupBox.Enabled = True
                Art1GroupBox.Enabled = False
                Limpar(30)
            ElseIf tipo.GeraSiope = True And tipo.PagoComSiope = 1 Then
                Art61GroupBox.Enabled = False
                Art1GroupBox.Enabled = True
                Limpar(70)
            End If
        End If

        If botoes = EnumHelper.Botoes.Inicio Then
            alterarButton.Enabled = True
            cancelarButton.Enabled = False
            VoltarButton.Enabled = True
            salvarButton.Enabled = False

        ElseIf botoes = EnumHelper.Botoes.Editar Then
            alterarButton.Enabled = False
            cancelarButton.Enabled = True
            VoltarButton.Enabled = False
            salvarButton.Enabled = True


        End If


    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        Trava(EnumHelper.Botoes.Editar)
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
    End Sub

    Private Sub funcionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioTextBox.TextChanged
        Dim objeto As Business.FuncionarioBusiness = New Business.FuncionarioBusiness
        nomeTextBox.Text = objeto.GetNome(funcionarioTextBox.Text)
    End Sub

    Private Sub funcionarioTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioTextBox.KeyPress
        Dim key As Int16
        key = Asc(e.KeyChar)
        ' A zero from Utils.SoNumeros marks the key as rejected, and setting Handled stops the
        ' character from reaching the box.
        key = Utils.SoNumeros(key, "")

        If key = 0 Then
            e.Handled = True
        End If


    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' Chamar Rotina de Gravação
        Dados = AlimentaObjeto()

        ' Traz ano vigente 
        Dim objBi As Business.SiopeDadosBusiness = New Business.SiopeDadosBusiness
        Dim AnoMovimento As Integer
        AnoMovimento = objBi.BuscaAnoMovimento()
        Dim objBO As Business.SiopeDadosBusiness = New Business.SiopeDadosBusiness

        ' Inclusão em competências futuras ?
        If MsgBox("Deseja Salvar estas Informações Para Todas Competências?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            result = objBO.GravarDados(Dados, chapaAtual, True, AnoMovimento)
        Else
            result = objBO.GravarDados(Dados, chapaAtual, False, AnoMovimento)
        End If

        ' Only success shows a message. Either way, the form returns to the initial button state.
        If result = True Then
            MsgBox("Registro Gravado!", MsgBoxStyle.Information, "SUCESSO")
        End If

        Trava(EnumHelper.Botoes.Inicio)

    End Sub


    ''' <summary>
    ''' Mirrors CarregarDados: each checked box becomes "S" and each unchecked box becomes "N".
    ''' </summary>
    Private Function AlimentaObjeto()

        Dim objBO As Business.SiopeDados = New Business.SiopeDados
        With objBO
            .NivelMedioSuperior = IIf(NivelMedioSuperiorCheckBox.Checked, "S", "N")
            .Pedagogia = IIf(PedagogiaCheckBox.Checked, "S", "N")
            .CursoTecnico = IIf(CursoTecnicoCheckBox.Checked, "S", "N")
            .NotorioSaber = IIf(NotorioSaberCheckBox.Checked, "S", "N")
            .ComplementacaoPedagogica = IIf(ComplementacaoPedagogicaCheckBox.Checked, "S", "N")
            .OutrosLDB = IIf(OutrosLDBCheckBox.Checked, "S", "N")
            .ServicoPsicologia = IIf(ServicoPsicologiaCheckBox.Checked, "S", "N")
            .ServicoSocial = IIf(ServicoSocialCheckBox.Checked, "S", "N")
            .Outros = IIf(OutrosCheckBox.Checked, "S", "N")
        End With
        Return objBO


    End Function

    Private Sub VoltarButton_Click(sender As Object, e As EventArgs) Handles VoltarButton.Click
        Me.Close()
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' Reloading from storage undoes any unsaved changes before view mode is restored.
        CarregarDados()
        Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.alterarButton.Select()
    End Sub

    ''' <summary>
    ''' Op selects which boxes to clear: 0 clears all nine, 70 clears the first six, and 30 clears
    ''' the last three. Any other value clears nothing.
    ''' </summary>
    Private Sub Limpar(Optional ByVal Op As Int32 = 0)
        If Op = 0 Or Op = 70 Then
            Me.NivelMedioSuperiorCheckBox.Checked = False
            Me.PedagogiaCheckBox.Checked = False
            Me.CursoTecnicoCheckBox.Checked = False
            Me.NotorioSaberCheckBox.Checked = False
            Me.ComplementacaoPedagogicaCheckBox.Checked = False
            Me.OutrosLDBCheckBox.Checked = False
        End If
        If Op = 0 Or Op = 30 Then
            Me.ServicoPsicologiaCheckBox.Checked = False
            Me.ServicoSocialCheckBox.Checked = False
            Me.OutrosCheckBox.Checked = False
        End If

    End Sub
End Class
