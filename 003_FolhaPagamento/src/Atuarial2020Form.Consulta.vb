' Queries the data for an actuarial export and shows it on this form's grids. Clicking the query
' button first counts spouse records with the placeholder birth date and offers to set them to
' null. It then fills six form-level lists (active, retired and pensioner members, plus the
' deceased of each group) in a fixed order, sharing one progress bar. The lists are filtered,
' bound to their grids, and the export button is enabled to match. Loading the form warns when the
' logged-in competency month is not December.
Imports Business

Partial Public Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when any Atuarial2020Form is in the application's open forms, including this
    ''' instance once it has been shown. The result is an untyped Boolean.
    ''' </summary>
    Public Function VerificaAbertura()

        If System.Windows.Forms.Application.OpenForms.OfType(Of Atuarial2020Form).Any Then
            Return True

        Else
            Return False


        End If
    End Function

#Region " Parts "

#End Region

#Region " Events "

    Private Sub Atuarial2020Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The month is compared as text against "12", so only December skips the warning. The form
        ' opens in every case.
        If [Shared].Mes.ToString <> "12" Then

            MsgBox("As informações que serão geradas para o cálculo atuarial tem como referência a competência logado. Portanto é recomendado que os dados sejam gerados no mês de Dezembro do ano em que se deseja gerar as informações!", MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub consultarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consultarButton.Click

        Dim funcionarios As Integer
        ' Number of spouse records whose birth date is '01/01/1900'. A count of zero skips the
        ' correction prompt entirely.
        funcionarios = New Business.FuncionarioBusiness().VerificaDtNasConj

        If funcionarios > 0 Then

            ' Answering No does not stop the query; the records are left unchanged and loading
            ' continues.
            If MsgBox("Foram encontrados " & funcionarios & " registros de cônjuges com data de nascimento '01/01/1900'." + vbNewLine + vbNewLine + "Alguma conversão de dados efetuada anteriormente pode ter gerado esta data ao invés de valor nulo. Caso essa quantidade de registros com a data mencionada, realmente esteja incorreta, é recomendado permitir que o sistema faça uma manutenção no banco de dados!" + vbNewLine + "Deseja que o sistema corrija essa informação alterando os registros em que constam essa data para nulo? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                If New FuncionarioBusiness().AlteraDtNasConj Then

                    MsgBox("Registros alterados com sucesso. O sistema dará continuidade na geração dos dados!", MsgBoxStyle.Information)

                Else

                    ' A failed correction ends the click here, so the grids, label and export
                    ' button keep their previous state.
                    Exit Sub

                End If
            End If


        End If

        ' The label is updated before each query so the user can see which of the six sequential
        ' loads is running.
        informacaoLabel.Text = "Consultando informações dos Ativos para exportação..."

        ativos = New AtuarialBusiness().GetSeguradosAtivos20(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos Aposentados para exportação..."

        aposentados = New AtuarialBusiness().GetAposentados20(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos Pensionistas para exportação..."

        pensionistas = New AtuarialBusiness().GetPensionistas20(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos Ativos falecidos exonerados para exportação..."

        ativoFalecidos = New AtuarialBusiness().GetAtivosFalecidos(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos Aposentados falecidos para exportação..."

        aposentadoFalecidos = New AtuarialBusiness().GetAposentadosFalecidos(atuarialProgressBar)

        informacaoLabel.Text = "Consultando informações dos pensionistas falecidos para exportação..."

        pensionistaFalecidos = New AtuarialBusiness().GetPensionistasFalecidos(atuarialProgressBar)


        ' With the box unchecked, active members earning nothing are dropped. For example, three
        ' rows with pay 1500, 0 and 2000 keep two; with the box checked, all three stay.
        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then

            ativos = ativos.Where(Function(x) x.RemuneracaoMensal > 0).ToList

        End If

        ' Retirees and pensioners are always filtered by a positive benefit, whatever the checkbox
        ' says.
        aposentados = aposentados.Where(Function(x) x.ValorAposentadoria > 0).ToList
        pensionistas = pensionistas.Where(Function(x) x.ValorBeneficio > 0).ToList

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then

            ' Deceased lists follow the checkbox the same way as their living counterparts, except
            ' that only the living retiree and pensioner lists are filtered unconditionally.
            ativoFalecidos = ativoFalecidos.Where(Function(x) x.RemuneracaoMensal > 0).ToList

        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then

            aposentadoFalecidos = aposentadoFalecidos.Where(Function(x) x.ValorAposentadoria > 0).ToList

        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then

            pensionistaFalecidos = pensionistaFalecidos.Where(Function(x) x.ValorBeneficio > 0).ToList

        End If


        ' A grid is bound only when its list has rows. With an empty result the grid is cleared,
        ' so a repeated query leaves no earlier rows on screen.
        If ativos IsNot Nothing AndAlso ativos.Count > 0 Then

            Me.ativosGridControl.DataSource = ativos

        Else

            Me.ativosGridControl.DataSource = Nothing

        End If

        If aposentados IsNot Nothing AndAlso aposentados.Count > 0 Then

            Me.aposentadosGridControl.DataSource = aposentados

        Else

            Me.aposentadosGridControl.DataSource = Nothing

        End If

        If pensionistas IsNot Nothing AndAlso pensionistas.Count > 0 Then

            Me.pensionistasGridControl.DataSource = pensionistas

        Else

            Me.pensionistasGridControl.DataSource = Nothing

        End If

        If ativoFalecidos IsNot Nothing AndAlso ativoFalecidos.Count > 0 Then

            Me.ativoFalecidosGridControl.DataSource = ativoFalecidos

        Else

            Me.ativoFalecidosGridControl.DataSource = Nothing

        End If

        If aposentadoFalecidos IsNot Nothing AndAlso aposentadoFalecidos.Count > 0 Then

            Me.aposentadoFalecidosGridControl.DataSource = aposentadoFalecidos

        Else

            Me.aposentadoFalecidosGridControl.DataSource = Nothing

        End If

        If pensionistaFalecidos IsNot Nothing AndAlso pensionistaFalecidos.Count > 0 Then

            Me.pensionistaFalecidosGridControl.DataSource = pensionistaFalecidos

        Else

            Me.pensionistaFalecidosGridControl.DataSource = Nothing

        End If


        ' Only the three living lists decide whether export is allowed. A result holding only
        ' deceased rows still disables the button and shows the "no records" message.
        If (ativos IsNot Nothing AndAlso ativos.Count > 0) _
            Or (aposentados IsNot Nothing AndAlso aposentados.Count > 0) _
            Or (pensionistas IsNot Nothing AndAlso pensionistas.Count > 0) Then

            informacaoLabel.Text = "Informações prontas para serem exportadas"
            Me.exportarButton.Enabled = True

        Else

            informacaoLabel.Text = "Não foram encontrados registros para exportação"
            Me.exportarButton.Enabled = False

        End If

    End Sub

#End Region

End Class
