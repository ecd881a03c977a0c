' Shows and edits the text of a Homologacao record. On load, the last record from
' HomologacaoBusiness fills the text box. Alterar records the operation in operacao and switches
' the toolbar to Editar mode. Salvar and Cancelar read operacao to decide what to do, and each
' step calls Utils.Trava to switch the toolbar between Inicio and Editar.
Imports Business

Public Class HomologacaoForm

    Private operacao As EnumHelper.OperacaoNet = Nothing
    Private homologacao As String

    Private Sub HomologacaoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area; for example, a 1920-wide area and
        ' an 800-wide form give x = 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()

        Dim bus As New HomologacaoBusiness

        Dim obj As Homologacao = bus.GetLast()
        ' Carregar leaves the text box unchanged when GetLast returns Nothing.
        Carregar(obj)

        Utils.Trava(botoesToolStrip, EnumHelper.Botoes.Inicio, principalFrame, Nothing)
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Private Sub Carregar(homologacao As Homologacao)
        If homologacao IsNot Nothing Then
            homologacaoTextBox.Text = homologacao.Homologacao
        End If
    End Sub

    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Salvar and Cancelar check this value, and neither of them resets operacao afterwards.
        operacao = EnumHelper.OperacaoNet.Alteracao

        Utils.Trava(botoesToolStrip, EnumHelper.Botoes.Editar, principalFrame, Nothing)

    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar Then
            If operacao = EnumHelper.OperacaoNet.Novo Then
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
            End If
        End If

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim bus As New HomologacaoBusiness
        Dim listObjetos As List(Of Homologacao) = bus.List()

        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' List() must return at least one item, since First and Last throw on an empty list;
            ' outside Novo the last record, as shown on load, is restored.
            Carregar(listObjetos.Last)
        Else
            Carregar(bus.GetLast())
        End If

        Utils.Trava(botoesToolStrip, EnumHelper.Botoes.Inicio, principalFrame, Nothing)
    End Sub

    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        Dim obj As Homologacao = AlimentaObjeto()
        Dim resultado As Boolean

        ' Only Alteracao calls Updade; for any other operation resultado keeps its default of
        ' False, and the error message is shown.
        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            resultado = New HomologacaoBusiness().Updade(obj)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Utils.Trava(botoesToolStrip, EnumHelper.Botoes.Inicio, principalFrame, Nothing)
        End If
    End Sub

    Private Sub HomologacaoForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This repeats the focus calls from Load, because focus set before the form is visible may
        ' not take effect.
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Public Function AlimentaObjeto() As Homologacao
        Dim obj As New Homologacao

        obj.Homologacao = homologacaoTextBox.Text

        Return obj
    End Function

    Public Function VerificaAbertura()
        ' Counts any open HomologacaoForm, including this instance; with no declared return type,
        ' the Boolean is returned as Object.
        Dim open = Application.OpenForms.OfType(Of HomologacaoForm).Any

        If open Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
