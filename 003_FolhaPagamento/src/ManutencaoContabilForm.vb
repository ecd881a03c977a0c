' Copies accounting setup from a source competence (year and month) to a destination competence.
' The confirm handler first checks that at least one maintenance type is ticked, that all four
' fields are filled, and that both competences exist through FirmaBusiness.VerificaFirma. It then
' runs each ticked operation in turn and records a success flag for each. A single summary message
' follows. The key handler limits the four year/month boxes to what Utils.SoNumeros accepts, and
' VerificaAbertura reports whether a form of this type is already open.
Imports System.Windows.Forms

Imports Business


Public Class ManutencaoContabilForm

    Private Sub confirmaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confirmaButton.Click

        ' All four boxes must be unchecked to stop here. Ticking any one of them is enough to
        ' continue.
        If secaoCheckBox.Checked = False And itemCheckBox.Checked = False And ItemContabilizacaoCheckBox.Checked = False And SiopeCheckBox.Checked = False Then
            MsgBox("Favor selecionar o tipo de manutenção desejada!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If anoOrigemTextBox.Text = "" Then
            MsgBox("Campo Ano de origem obrigatório em branco!", MsgBoxStyle.Information)
            anoOrigemTextBox.Focus()
            Exit Sub
        End If

        If mesOrigemTextBox.Text = "" Then
            MsgBox("Campo Mês de origem obrigatório em branco!", MsgBoxStyle.Information)
            mesOrigemTextBox.Focus()
            Exit Sub
        End If

        If anoDestinoTextBox.Text = "" Then
            MsgBox("Campo Ano de destino obrigatório em branco!", MsgBoxStyle.Information)
            anoDestinoTextBox.Focus()
            Exit Sub
        End If

        If mesDestinoTextBox.Text = "" Then
            MsgBox("Campo Mês de destino obrigatório em branco!", MsgBoxStyle.Information)
            mesDestinoTextBox.Focus()
            Exit Sub
        End If


        ' VerificaFirma returning 0 is read as "competence not found". CInt assumes the text is
        ' numeric, which the KeyPress filter below is meant to ensure.
        If (New FirmaBusiness).VerificaFirma(CInt(anoOrigemTextBox.Text), CInt(mesOrigemTextBox.Text)) = 0 Then
            MsgBox("Competência de origem não encontrada!", MsgBoxStyle.Information)
            anoOrigemTextBox.Focus()
            Exit Sub
        End If

        If (New FirmaBusiness).VerificaFirma(CInt(anoDestinoTextBox.Text), CInt(mesDestinoTextBox.Text)) = 0 Then
            MsgBox("Competência de destino não encontrada!", MsgBoxStyle.Information)
            anoDestinoTextBox.Focus()
            Exit Sub
        End If

        ' The flags start True so that skipped operations never count as failures in the final
        ' summary.
        Dim resultadoSecao As Boolean = True
        Dim resultadoItem As Boolean = True
        Dim resultadoItemContabilizacao As Boolean = True
        Dim resultadoSiope As Boolean = True


        If secaoCheckBox.Checked = True Then

            ' Every business call takes the destination year and month first, then the origin year
            ' and month.
            resultadoSecao = (New SecaoBusiness).ManutencaoContabil(anoDestinoTextBox.Text, mesDestinoTextBox.Text, anoOrigemTextBox.Text, mesOrigemTextBox.Text)

            If resultadoSecao = False Then
                MsgBox("Ocorreu um erro ao efetuar a importação dos dados da seção!", MsgBoxStyle.Critical)
            End If

            ' This second section step runs even when the first one failed. A failure in either
            ' step sets resultadoSecao to False, so two error boxes can appear.
            If (New SecaoBusiness).ManutencaoContabilizacao(anoDestinoTextBox.Text, mesDestinoTextBox.Text, anoOrigemTextBox.Text, mesOrigemTextBox.Text) = False Then
                resultadoSecao = False
                MsgBox("Ocorreu um erro ao efetuar a importação dos dados da seção!", MsgBoxStyle.Critical)
            End If

        End If

        If itemCheckBox.Checked = True Then
            resultadoItem = (New ItemSubElementoBusiness).ManutencaoContabil(anoDestinoTextBox.Text, mesDestinoTextBox.Text, anoOrigemTextBox.Text, mesOrigemTextBox.Text)
            If resultadoItem = False Then
                MsgBox("Ocorreu um erro ao efetuar a importação dos subelementos!", MsgBoxStyle.Critical)
            End If
        End If

        If ItemContabilizacaoCheckBox.Checked = True Then

            resultadoItemContabilizacao = (New ContabilizacaoBusiness).ManutencaoContabilizacao(anoDestinoTextBox.Text, mesDestinoTextBox.Text, anoOrigemTextBox.Text, mesOrigemTextBox.Text)
            If resultadoItemContabilizacao = False Then
                MsgBox("Ocorreu um erro ao efetuar a importação da contabilização do item!", MsgBoxStyle.Critical)
            End If
        End If


        If SiopeCheckBox.Checked = True Then

            ' The SIOPE step has its own flag but shows the same error text as the section step.
            resultadoSiope = (New SecaoBusiness).ManutencaoSiope(anoDestinoTextBox.Text, mesDestinoTextBox.Text, anoOrigemTextBox.Text, mesOrigemTextBox.Text)

            If resultadoSiope = False Then
                MsgBox("Ocorreu um erro ao efetuar a importação dos dados da seção!", MsgBoxStyle.Critical)
            End If

        End If

        ' Operations are not rolled back. If one fails, those that succeeded before or after it
        ' stay applied, and only this summary reports the mixed outcome.
        If resultadoItem = True And resultadoSecao = True And resultadoItemContabilizacao = True And resultadoSiope = True Then
            MsgBox("Manutenção efetuada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Manutenção efetuada com erros... Favor informar a Exemplo Software!", MsgBoxStyle.Information)
        End If


    End Sub

    Private Sub ManutencaoContabilForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal

        ' Centres the form on the primary screen's working area. For example, a width of 1920 and
        ' a form width of 600 give X = (1920 - 600) / 2 = 660.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()
    End Sub

    ''' <summary>
    ''' A single handler serves all four year/month boxes.
    ''' </summary>
    Private Sub anoOrigemTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles anoOrigemTextBox.KeyPress, anoDestinoTextBox.KeyPress, mesOrigemTextBox.KeyPress, mesDestinoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        ' A result of 0 from SoNumeros means the key is rejected, so it is marked handled and
        ' never reaches the box.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Public Function VerificaAbertura()
        ' Application.OpenForms includes the calling instance itself, so this returns True
        ' whenever any ManutencaoContabilForm is open. The function is declared without a type, so
        ' the Boolean comes back as Object.
        If (From Form In Application.OpenForms.OfType(Of ManutencaoContabilForm)()).Any Then
            Return True
        End If

        Return False
    End Function
End Class
