' Lets the user view and edit one establishment-size value kept through CagedBusiness. On load the
' last stored record is fetched and shown. Trava then switches the toolbar and frame between the
' idle state and the edit state. Saving builds a Caged from the combo box and either inserts or
' updates it, depending on what VerificaDados reports. The caged field holds the record between
' load, save and cancel, and operacao records which button began the edit.
Imports Business


Public Class CagedForm

    Private operacao As EnumHelper.OperacaoNet
    Dim caged As Business.Caged

    Private Sub CagedForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area, e.g. (1920 - 800) / 2 = 560 for
        ' x.
        Me.Location = New System.Drawing.Point((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' GetLast may yield Nothing, and Carregar then clears the selection instead.
        caged = New Business.CagedBusiness().GetLast()
        Carregar(caged)
        Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.alterarButton.Select()
    End Sub

    Private Sub Carregar(ByVal caged As Business.Caged)


        If caged IsNot Nothing Then
            porteEstabelecimentoComboBox.Text = caged.PorteEstabelecimento
        Else
            porteEstabelecimentoComboBox.SelectedIndex = -1
        End If

    End Sub

    Public Function AlimentaObjeto() As Caged

        Dim caged As New Business.Caged()

        caged.PorteEstabelecimento = porteEstabelecimentoComboBox.Text


        Return caged

    End Function

    Private Sub Trava(botoes As EnumHelper.Botoes)
        Call Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar Then
            If operacao = EnumHelper.OperacaoNet.Novo Then
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
            End If
        End If
    End Sub


    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)

        Me.porteEstabelecimentoComboBox.Focus()

    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' An index of -1 means nothing is chosen, so the save stops before any database call.
        If porteEstabelecimentoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo porte do estabelecimento obrigatório em branco!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            porteEstabelecimentoComboBox.Focus()
            Return
        End If

        caged = AlimentaObjeto()
        Dim mensagem As Boolean

        ' A status of 0 leads to Insert, and any other value leads to UpDate.
        Dim status As Integer = New Business.CagedBusiness().VerificaDados(caged)
        If status = 0 Then 'Registro não existe
            mensagem = New Business.CagedBusiness().Insert(caged)
        Else
            mensagem = New Business.CagedBusiness().UpDate(caged)
        End If

        ' On failure the form stays in edit mode, so the user can retry or cancel.
        If mensagem = False Then 'Caso haja erro
            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly) 'Erro ao salvar
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(Me.principalPanel, Nothing)
        Me.porteEstabelecimentoComboBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns True whenever any CagedForm is open, including this one once it is shown.
    ''' </summary>
    Function VerificaAbertura()

        If Application.OpenForms.OfType(Of CagedForm).Any Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        'Verificar Registro Existe
        Dim status As Integer = New Business.CagedBusiness().VerificaDados(caged)
        If status = 1 Then 'Registro existe
            caged = New Business.CagedBusiness().GetLast()
            Carregar(caged)
        Else
            porteEstabelecimentoComboBox.SelectedIndex = -1
        End If

        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub porteEstabelecimentoComboBox_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles porteEstabelecimentoComboBox.KeyDown

        ' Delete clears the choice, and Enter moves focus to the Save button.
        Select Case e.KeyCode
            Case Keys.Delete
                porteEstabelecimentoComboBox.SelectedIndex = -1
            Case Keys.Enter
                Me.botoesToolStrip.Focus()
                Me.salvarButton.Select()
        End Select

    End Sub
End Class
