' Builds, for the selected company, firm and year, the actuarial list of pension records whose
' situation (the Demrais codes below) is dated in that year. One query loads the rows, and a loop
' then finishes each row in place and advances the caller's progress bar. The loop reformats
' dates, fills the instituidor fields from FuncionarioBusiness, maps codes, and takes the amounts
' from CalculoBusiness. Company, firm, year and month come from [Shared], so it must be set before
' the call.
Imports Dapper

Partial Public Class AtuarialBusiness
    Inherits Connection

    Public Function GetPensionistasFalecidos21(ByVal progressBar As DevExpress.XtraEditors.ProgressBarControl,
                                               ByVal sqlMes As String) As List(Of AtuarialPensionistaFalecidos)
        Try
            ' Rows must have ATIVID 1, TIPOPREV 2, TIPMOVTO 6 or 10, no 'S' in pensaojudicial, and
            ' one of eight Demrais codes. The INNER JOIN drops rows with no AFPAI01 row for the
            ' same company, year and month. Unmatched CASE values fall back: TpPlanRP outside 0 to
            ' 3 gives NULL, while TipoEntidade gives Poder 1 and Tipo 1. Style 103 reads DTNASC as
            ' day/month/year.
            Dim registros = banco.Query(Of AtuarialPensionistaFalecidos)("SELECT " &
                "A7.ANO , " &
                "A7.MES , " &
                "A2.CodigoCidadeIBGE AS CodigoEnteIBGE , " &
                "C.Cidade AS NomeEnte , " &
                "C.Estado AS UFEnte , " &
                "1 AS ComposicaoMassa , " &
                "CASE TAd.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS ComposicaoMassa2 , " &
                "A2.CGC AS CNPJ , " &
                "A2.NOMFIRMA AS NomeEntidade , " &
                "CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS Poder , " &
                "CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo , " &
                "A7.ProvedorPensao AS InstituidorMatricula , " &
                "A9.CPF AS PensionistaCPF , " &
                "A7.CHAPA AS PensionistaMatricula , " &
                "CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS PensionistaSexo , " &
                "CONVERT (DATE, A9.DTNASC, 103) AS PensionistaNascimento , " &
                "A7.Demrais , " &
                "A7.DTDEMISSAO AS DataSituacao , " &
                "A9.Qualificacao , " &
                "A7.DTAADMISSAO AS InicioPensao , " &
                "CASE A9.TIPODEFICIENCIA WHEN 0 THEN 1 ELSE 2 END AS CondicaoPensionista , " &
                "'' AS identificadorParidade , " &
                "CASE WHEN EncerraPensao IS NULL THEN 1 ELSE 2 END AS DuracaoBeneficio , " &
                "A7.EncerraPensao , " &
                "2 AS PrevidenciaComplementar , " &
                "A1.TetoConstitucional " &
            "FROM AFPAI07 A7 " &
                "LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND " &
                           "A7.CODFIRMA = A9.CODFIRMA AND " &
                           "A7.CHAPA = A9.CHAPA " &
                "LEFT JOIN TrabalhadorAdmissao TAd ON TAd.CODEMP = A9.CODEMP AND " &
                               "TAd.CODFIRMA = A9.CODFIRMA AND " &
                               "TAd.CHAPA = A9.CHAPA " &
                "LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP AND " &
                           "A7.CODFIRMA = A2.CODFIRMA AND " &
                           "A7.ANO = A2.ANO AND " &
                           "A7.MES = A2.MES " &
                "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND " &
                           "A7.CODFIRMA = A6.CODFIRMA AND " &
                           "A7.ANO = A6.ANO AND " &
                           "A7.MES = A6.MES AND " &
                           "((A7.fxsal_fc_calc = 1 AND A7.FuncaoComissao = A6.CODFUN) OR " &
                           "((A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL) AND A7.CGFUNCAO = A6.CODFUN)) " &
                "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND " &
                           "A1.ANO = A7.ANO AND " &
                           "A1.MES = A7.MES " &
                "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma " &
                "LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE " &
            "WHERE A7.CODEMP = @Empresa AND " &
                  "A7.CODFIRMA = @Firma AND " &
                  "A7.ANO = @Ano " & sqlMes & " AND " &
                  "(YEAR (A7.DTDEMISSAO) = @Ano) AND " &
                  "A7.ATIVID = 1 AND " &
                  "(A7.DEMRAIS = 10 OR A7.DEMRAIS = 11 OR A7.DEMRAIS = 12 OR A7.DEMRAIS = 20 OR A7.DEMRAIS = 21 OR A7.DEMRAIS = 60 OR A7.DEMRAIS = 62 OR A7.DEMRAIS = 64) AND " &
                  "(pensaojudicial <> 'S' OR pensaojudicial IS NULL) AND " &
                  "(A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 10) AND " &
                  "A7.TIPOPREV = 2 ", New With {.Empresa = [Shared].Empresa,
                                                .Firma = [Shared].Firma,
                                                .Ano = [Shared].Ano,
                                                .Mes = [Shared].Mes}).ToList

            ' The maximum equals the row count and each pass adds one, so the bar is full when the
            ' loop ends.
            Dim cb = progressBar
            cb.EditValue = 0
            cb.Properties.Maximum = registros.Count

            For Each registro In registros
                ' Lets the UI repaint during the per-row lookups, which each make further calls.
                Application.DoEvents()

                ' Dates are parsed culture-independently and rewritten in the current culture's
                ' short date form; empty strings are left as they are.
                If registro.PensionistaNascimento <> "" Then registro.PensionistaNascimento = Convert.ToDateTime(registro.PensionistaNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                If registro.InicioPensao <> "" Then registro.InicioPensao = Convert.ToDateTime(registro.InicioPensao, Globalization.CultureInfo.InvariantCulture).ToShortDateString()

                Dim instituidor As Funcionario
                ' Without a provider registration, the instituidor fields keep their defaults.
                If registro.InstituidorMatricula IsNot Nothing Then
                    instituidor = (New FuncionarioBusiness()).GetFuncionario(registro.InstituidorMatricula)

                    ' Atividade 1 or 2 gives 1, and any other value gives 2.
                    If instituidor.Atividade = 1 Or instituidor.Atividade = 2 Then
                        registro.IndentificacaoInstituidorA1 = 1
                    Else
                        registro.IndentificacaoInstituidorA1 = 2
                    End If

                    registro.InstituidorMatricula = registro.InstituidorMatricula
                    registro.InstituidorCPF = instituidor.CPF
                    registro.InstituidorPIS = instituidor.PIS
                    registro.InstituidorSexo = instituidor.Sexo

                    If instituidor.DataNascimento.HasValue Then registro.InstituidorDataNascimento = Convert.ToDateTime(instituidor.DataNascimento).ToShortDateString()
                    ' The instituidor's DataDemissao is what fills the death date.
                    If instituidor.DataDemissao.HasValue Then registro.InstituidorDataFalecimento = Convert.ToDateTime(instituidor.DataDemissao).ToShortDateString()
                End If

                ' Qualificacao 1 or 2 gives 1, 3 gives 2, 4 or 5 gives 4, and 6 gives 6. Other
                ' values leave TipoRelacaoPenSeg unset.
                If registro.Qualificacao = 1 Or registro.Qualificacao = 2 Then
                    registro.TipoRelacaoPenSeg = 1
                ElseIf registro.Qualificacao = 3 Then
                    registro.TipoRelacaoPenSeg = 2
                ElseIf registro.Qualificacao = 4 Or registro.Qualificacao = 5 Then
                    registro.TipoRelacaoPenSeg = 4
                ElseIf registro.Qualificacao = 6 Then
                    registro.TipoRelacaoPenSeg = 6
                End If

                ' DuracaoBeneficio is 2 only when the query found an EncerraPensao. DateDiff
                ' "yyyy" counts year boundaries crossed, so 31/12/2020 to 01/01/2021 gives 1.
                If registro.DuracaoBeneficio = 2 Then registro.TempoDeducaoBeneficio = DateDiff("yyyy", registro.InicioPensao, Convert.ToDateTime(registro.EncerraPensao, Globalization.CultureInfo.InvariantCulture))

                ' This group and the one after it split the eight Demrais codes allowed by the
                ' WHERE clause into situation 12 and situation 13.
                If registro.Demrais = "10" Or
                   registro.Demrais = "11" Or
                   registro.Demrais = "12" Or
                   registro.Demrais = "20" Or
                   registro.Demrais = "21" Then
                    registro.Situacao = 12
                End If

                If registro.Demrais = "60" Or
                   registro.Demrais = "62" Or
                   registro.Demrais = "64" Then
                    registro.Situacao = 13
                End If

                registro.ValorBeneficio = (New CalculoBusiness()).ValorPensao(registro.PensionistaMatricula)
                ' CalculoBusiness returns "-1" when there is no value, and it is written out as
                ' the comma-decimal zero "0,00". The same holds for the two amounts below.
                If registro.ValorBeneficio = "-1" Then registro.ValorBeneficio = "0,00"

                registro.ValorTotalPensao = (New CalculoBusiness()).ValorTotalPensao(registro.PensionistaMatricula)
                If registro.ValorTotalPensao = "-1" Then registro.ValorTotalPensao = "0,00"

                registro.ValorPercentualQuota = ""

                registro.ValorContribuicao = (New CalculoBusiness()).ValorContribuicao(registro.PensionistaMatricula)
                If registro.ValorContribuicao = "-1" Then registro.ValorContribuicao = "0,00"

                ' Compensation and pro rata are always zero here, and the quota percentage is left
                ' blank.
                registro.ValorCompensacao = "0,00"
                registro.ValorProRata = "0,00"

                Application.DoEvents()
                Dim cb2 = progressBar
                cb2.EditValue += 1
            Next

            Return registros
        Catch ex As Exception
            ' Any failure in the query, a date conversion or a lookup returns Nothing instead of a
            ' partial list, so callers must check for it.
            Return Nothing
        End Try
    End Function

End Class
