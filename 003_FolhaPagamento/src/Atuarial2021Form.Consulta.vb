' Loads the actuarial data for the logged-in month into seven lists and grids, and enables export
' only when at least one list has rows. The Load handler warns when the month is not December. The
' Consultar handler clears every list, optionally resets placeholder spouse birth dates, and
' builds one month filter that it passes to each query. It then drops zero-value rows unless the
' checkbox is checked, and binds each grid.
Imports DevExpress.XtraEditors
Imports Business
Imports Business.ConstantesBusiness
Imports DevExpress.XtraPrinting

Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when any Atuarial2021Form is in Application.OpenForms, including this instance
    ''' once it is shown; otherwise returns False.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms().OfType(Of Atuarial2021Form).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Atuarial2021Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mes is compared as text, so only the exact string "12" skips the warning; loading still
        ' continues after the message.
        If [Shared].Mes.ToString <> "12" Then
            MsgBox("As informações que serão geradas para o cálculo atuarial tem como referência a competência logado. Portanto é recomendado que os dados sejam gerados no mês de Dezembro do ano em que se deseja gerar as informações!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub consultarButton_Click(sender As Object, e As EventArgs) Handles consultarButton.Click

        ' Clears all seven lists before requerying, so rows from a previous click cannot mix with
        ' the new results.
        ativos.Clear()
        aposentados.Clear()
        pensionistas.Clear()
        dependentesList.Clear()
        ativoFalecidos.Clear()
        aposentadoFalecidos.Clear()
        pensionistaFalecidos.Clear()

        ' VerificaDtNasConj returns a count; when it is zero or less, the repair prompt is
        ' skipped.
        Dim QtdRegistro As Integer = New FuncionarioBusiness().VerificaDtNasConj

        If QtdRegistro > 0 Then
            ' Answering No leaves the data untouched and generation continues.
            If MsgBox("Foram encontrados " & CStr(QtdRegistro) & " registros de cônjuges com data de nascimento '01/01/1900'." & vbNewLine & vbNewLine & "Alguma conversão de dados efetuada anteriormente pode ter gerado esta data ao invés de valor nulo. Caso essa quantidade de registros com a data mencionada, realmente esteja incorreta, é recomendado permitir que o sistema faça uma manutenção no banco de dados!" & vbNewLine & "Deseja que o sistema corrija essa informação alterando os registros em que constam essa data para nulo? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If New FuncionarioBusiness().AlteraDtNasConj Then
                    MsgBox("Registros alterados com sucesso. O sistema dará continuidade na geração dos dados!", MsgBoxStyle.Information)
                Else
                    ' When the update fails, the handler stops after the lists are cleared, but
                    ' the grids keep their old DataSource and the export button keeps its state.
                    Exit Sub
                End If
            End If
        End If

        Dim stringInsert = ""
        ' Builds an SQL fragment that every query below appends; with Mes = 6 it is "AND A7.MES =
        ' 6" when checked, and "AND A7.MES <= 6" (months 1 through 6) when unchecked.
        If gerarApenasMesAtualCheckBox.CheckState = CheckState.Checked Then
            stringInsert = "AND A7.MES = " & [Shared].Mes & ""
        Else
            stringInsert = "AND A7.MES <= " & [Shared].Mes & ""
        End If

        informacaoLabel.Text = "Consultando informações dos Ativos para exportação..."
        ' Every query shares the same progress bar and filter, and the label is set before each
        ' call so it names the step in progress.
        ativos = New AtuarialBusiness().GetSeguradosAtivos21(atuarialProgressBar, stringInsert)

        informacaoLabel.Text = "Consultando informações dos Aposentados para exportação..."
        aposentados = New AtuarialBusiness().GetAposentados21(atuarialProgressBar, stringInsert)

        informacaoLabel.Text = "Consultando informações dos Pensionistas para exportação..."
        pensionistas = New AtuarialBusiness().GetPensionistas21(atuarialProgressBar, stringInsert)

        informacaoLabel.Text = "Consultando informações dos Ativos falecidos exonerados para exportação..."
        ativoFalecidos = New AtuarialBusiness().GetAtivosFalecidos21(atuarialProgressBar, stringInsert)

        informacaoLabel.Text = "Consultando informações dos Aposentados falecidos para exportação..."
        aposentadoFalecidos = New AtuarialBusiness().GetAposentadosFalecidos21(atuarialProgressBar, stringInsert)

        informacaoLabel.Text = "Consultando informações dos Dependentes para exportação..."
        ' dependentesList is cleared above but not reassigned in this method, so its contents at
        ' binding time depend on what AlimentaDependente does.
        AlimentaDependente()

        informacaoLabel.Text = "Consultando informações dos pensionistas falecidos para exportação..."
        pensionistaFalecidos = New AtuarialBusiness().GetPensionistasFalecidos21(atuarialProgressBar, stringInsert)

        ' Unchecked removes rows whose amount field is zero or negative; checked keeps every row,
        ' including those with no value. Each list tests its own field: RemuneracaoMensal,
        ' ValorAposentadoria or ValorBeneficio.
        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            ativos = ativos.Where(Function(x) x.RemuneracaoMensal > 0).ToList
        End If
        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            aposentados = aposentados.Where(Function(x) x.ValorAposentadoria > 0).ToList
        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            pensionistas = pensionistas.Where(Function(x) x.ValorBeneficio > 0).ToList
        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            ativoFalecidos = ativoFalecidos.Where(Function(x) x.RemuneracaoMensal > 0).ToList
        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            aposentadoFalecidos = aposentadoFalecidos.Where(Function(x) x.ValorAposentadoria > 0).ToList
        End If

        If naoGerarTrabalhadoresCheckBox.CheckState = CheckState.Unchecked Then
            pensionistaFalecidos = pensionistaFalecidos.Where(Function(x) x.ValorBeneficio > 0).ToList
        End If

        ' A grid is rebound when its list has rows. An empty result clears that grid's
        ' previous DataSource.
        If Not ativos Is Nothing AndAlso ativos.Count > 0 Then ativosGridControl.DataSource = ativos Else ativosGridControl.DataSource = Nothing
        If Not aposentados Is Nothing AndAlso aposentados.Count > 0 Then aposentadosGridControl.DataSource = aposentados Else aposentadosGridControl.DataSource = Nothing
        If Not pensionistas Is Nothing AndAlso pensionistas.Count > 0 Then pensionistasGridControl.DataSource = pensionistas Else pensionistasGridControl.DataSource = Nothing
        If Not dependentesList Is Nothing AndAlso dependentesList.Count > 0 Then dependentesGridControl.DataSource = dependentesList Else dependentesGridControl.DataSource = Nothing
        If Not ativoFalecidos Is Nothing AndAlso ativoFalecidos.Count > 0 Then ativoFalecidosGridControl.DataSource = ativoFalecidos Else ativoFalecidosGridControl.DataSource = Nothing
        If Not aposentadoFalecidos Is Nothing AndAlso aposentadoFalecidos.Count > 0 Then aposentadoFalecidosGridControl.DataSource = aposentadoFalecidos Else aposentadoFalecidosGridControl.DataSource = Nothing
        If Not pensionistaFalecidos Is Nothing AndAlso pensionistaFalecidos.Count > 0 Then pensionistaFalecidosGridControl.DataSource = pensionistaFalecidos Else pensionistaFalecidosGridControl.DataSource = Nothing

        ' Each operand checks for Nothing with AndAlso, so using Or between the operands is
        ' null-safe. Export is enabled if any one list has rows; for example, six empty lists and
        ' one dependent still enable it.
        If (Not ativos Is Nothing AndAlso ativos.Count > 0) Or (Not aposentados Is Nothing AndAlso aposentados.Count > 0) Or (Not pensionistas Is Nothing AndAlso pensionistas.Count > 0) Or (Not dependentesList Is Nothing AndAlso dependentesList.Count > 0) Or (Not ativoFalecidos Is Nothing AndAlso ativoFalecidos.Count > 0) Or (Not aposentadoFalecidos Is Nothing AndAlso aposentadoFalecidos.Count > 0) Or (Not pensionistaFalecidos Is Nothing AndAlso pensionistaFalecidos.Count > 0) Then
            informacaoLabel.Text = "Informações prontas para serem exportadas"
            exportarButton.Enabled = True
        Else
            informacaoLabel.Text = "Não foram encontrados registros para exportação"
            ' Disabling the button when every list is empty keeps an earlier successful query from
            ' leaving export enabled.
            exportarButton.Enabled = False
        End If
    End Sub

End Class
