' Puts the lotação form into alteration mode for the record whose ID is in LBLID, after checking
' its DataAudesp and TpRegistro; a date with type 2 blocks editing, and a date with type 1 locks
' the Audesp fields.
Imports FolhaPagamento.EnumHelper
Imports Business
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If LBLID.Text = "" Then
            MsgBox("Selecione um registro para alterar.", vbInformation)
            Exit Sub
        End If

        Dim idLotacao As Integer
        ' Only an integer ID reaches the query string built below.
        If Not Integer.TryParse(LBLID.Text, idLotacao) Then
            MsgBox("Selecione um registro para alterar.", vbInformation)
            Exit Sub
        End If

        Dim lotacaoHistorico As LotacaoHistorico = New LotacaoHistoricoBusiness().GetLotacaoHistorico("Select DataAudesp, TpRegistro from LOTACAOAGP where ID = " & idLotacao & "")

        If IsDate(lotacaoHistorico.DataAudesp) And (lotacaoHistorico.TPREGISTRO = 2) Then
            MsgBox("XML do registro já foi gerado. Não é possível alterar.", vbInformation)
            Exit Sub
        End If

        ' Any other case, such as no date with type 2, gives 0 and leaves the Audesp fields
        ' unlocked.
        If IsDate(lotacaoHistorico.DataAudesp) And (lotacaoHistorico.TPREGISTRO = 1) Then
            TPREGISTRO = 1
        Else
            TPREGISTRO = 0
        End If

        operacao = OperacaoNet.Alteracao

        Trava(Botoes.Editar)
        SomeBotao()

        FraLotacao1.Enabled = False
        FraCadastro.Enabled = True

        If TPREGISTRO = 1 Then
            TravaCamposAudesp()
        Else
            DestravaCamposAudesp()
        End If
    End Sub


End Class
