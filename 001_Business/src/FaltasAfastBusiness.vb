Imports Dapper

Public Class FaltasAfastBusiness
    Inherits Connection

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads leave records from AFPAI99 for the current company and firm, keeping only motive codes
    ''' 40, 70 and 90. The caller's Sql fragment goes between the motive filter and ORDER BY with no
    ''' separator added, so it must carry its own spacing: " AND CHAPA = '123' " produces "...
    ''' CODMOT = 90 ) AND CHAPA = '123' ORDER BY CHAPA". An empty fragment gives ")ORDER BY", which
    ''' still parses.
    ''' </summary>
    Public Function VerificaAfastamentos(Sql As String)
        Try
            Dim Resultado As System.Collections.Generic.List(Of FaltasAfast)
            ' Empresa and Firma are joined into the text as literal values, not as Dapper
            ' parameters, so they must already be in a form the SQL accepts.
            Resultado = banco.Query(Of FaltasAfast)("SELECT CHAPA AS CODIGO, INICIO, RETORNO, CODMOT, MOTIVO FROM AFPAI99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ( CODMOT = 40 OR CODMOT = 70 OR CODMOT = 90 )" & Sql & "ORDER BY CHAPA").ToList

            Return Resultado
        Catch ex As Exception
            ' No return type is declared, so the function returns Object. On any exception the
            ' caller gets a string rather than a list and must check which one came back.
            Return vbNullString
        End Try
    End Function

    ''' <summary>
    ''' Lists absences for the current company and firm, with the caller's Sql fragment placed the
    ''' same way as in VerificaAfastamentos. The CASE maps codes 1 to 9, but the WHERE keeps only
    ''' types 1 and 2, so DescricaoTipoFalta is only ever 'Justificada' or 'Injustificada'.
    ''' </summary>
    Public Function VerificaFaltas(Sql As String)
        Try
            Dim Resultado As System.Collections.Generic.List(Of FaltasAfast)
            Resultado = banco.Query(Of FaltasAfast)("SELECT CHAPA AS CODIGO, INICIO, RETORNO, DIAS, TIPOFALTA, CASE TIPOFALTA WHEN 1 THEN 'Justificada' WHEN 2 THEN 'Injustificada' WHEN 3 THEN 'Abonada' WHEN 4 THEN 'Folga Eleitoral' WHEN 5 THEN 'Nojo' WHEN 6 THEN 'Folga Aniversário' WHEN 7 THEN 'Folga Vacina' WHEN 8 THEN 'DSR' WHEN 9 THEN 'Acidente de Trabalho' END AS DescricaoTipoFalta FROM Faltas WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND (TIPOFALTA = 1 OR TIPOFALTA = 2)" & Sql & "ORDER BY CHAPA").ToList

            Return Resultado
        Catch ex As Exception
            ' As in VerificaAfastamentos, failure yields a string instead of a list.
            Return vbNullString
        End Try
    End Function

    ''' <summary>
    ''' Loads one employee's registration and position data for the current Ano and Mes, with codigo
    ''' passed as a parameter. The LEFT JOINs keep the employee when no workplace or RHControle row
    ''' matches, leaving LocalTrabalhoDesc and NomeRHControle null. The result is a list, normally
    ''' with at most one row per month record, and Nothing on error.
    ''' </summary>
    Function VerificaFuncionario(codigo As String) As List(Of FaltasAfast)
        Try
            Dim Resultado As System.Collections.Generic.List(Of FaltasAfast)

            Resultado = banco.Query(Of FaltasAfast)("SELECT A9.CHAPA AS Codigo, A9.NOME, A7.DTAADMISSAO AS DataAdmissao, A7.DTDEMISSAO AS DataDemissao, A7.CGFUNCAO AS Funcao, A7.FUNCDESCR AS FuncaoDescricao, A7.LocalTrabalho, LT.Nome AS LocalTrabalhoDesc, A7.RHControle, RC.Nome AS NomeRHControle FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN LocalTrabalho LT ON A7.LocalTrabalho = LT.localtrabalho LEFT JOIN RHCONTROLE RC ON A7.RHControle = RC.RHControle WHERE A7.CODEMP = " & [Shared].Empresa & " AND A7.CODFIRMA = " & [Shared].Firma & " AND A7.ANO = " & [Shared].Ano & " AND A7.MES = " & [Shared].Mes & " AND A7.CHAPA = @Codigo", New With {.Codigo = codigo}).ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns employees with at least one type-3 (Abonada) absence in the current year, matched to
    ''' the AFPAI07 row of the same year and month. The year is filtered but the month is not.
    ''' DISTINCT collapses the duplicate rows that arise when one monthly record joins to several
    ''' type-3 absences.
    ''' </summary>
    Function ListFuncionarioAbonada() As List(Of Funcionario)
        Try
            Dim Resultado As System.Collections.Generic.List(Of Funcionario)

            ' FimComissao becomes '01/01/9999' when commission calculation is on (fxsal_fc_calc =
            ' 1) and no end date is stored, so the commission counts as open-ended. The WHERE
            ' drops PensaoJudicial = 'S', so the mapped PensaoJudicial column is always 0 in this
            ' result.
            Resultado = banco.Query(Of Funcionario)("SELECT DISTINCT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.Preliminar, A7.cgfuncao, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc AS CalculaComissionada, CASE A9.PensaoJudicial WHEN 'S' THEN 1 ELSE 0 END AS PensaoJudicial, A7.Alterado, A7.ativid AS Atividade, A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao AS DataAdmissao, A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA, A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao, A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio, dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.IRRF, A7.SECAO, A7.Salario, A7.DiaDesligamentoTrabalhado, A7.CategoriaEsocial FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN Faltas F ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA AND A7.ANO = F.ANO AND A7.MES = F.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @fIRMA AND A7.ANO = @ANO AND F.TIPOFALTA = 3 AND ( A9.PensaoJudicial <> 'S' OR A9.PensaoJudicial IS NULL )", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano}).ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists type-3 absences with their descriptive labels, sorted by year, month and employee. The
    ''' caller's sql fragment follows the type filter, and a leading space is added before ORDER BY.
    ''' </summary>
    Public Function ListFuncAbonada(sql As String) As List(Of FaltasAfast)
        Try
            Dim Resultado As System.Collections.Generic.List(Of FaltasAfast)
            ' ROW_NUMBER restarts for each CHAPA, so an employee with three type-3 rows gets Abono
            ' values 1, 2 and 3. NOME is the same within a partition, so which row gets which
            ' number is not fixed. Each CASE renders codes as "N - label" and yields '' for
            ' unlisted values.
            Resultado = banco.Query(Of FaltasAfast)("SELECT F.CHAPA AS Codigo, A9.NOME, " &
                                                    " ROW_NUMBER () OVER ( PARTITION BY F.CHAPA ORDER BY NOME DESC " &
                                                        ") AS Abono, F.DIGITO, F.ANO, F.MES, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, " &
                                                        "F.HoraRetorno, F.Horas, F.TIPOFALTA, " &
                                                        "CASE F.TIPOFALTA WHEN 1 THEN '1 - Justificada' WHEN 2 THEN '2 - Injustificada' " &
                                                        "WHEN 3 THEN '3 - Abonada' WHEN 4 THEN '4 - Folga Eleitoral' WHEN 5 THEN '5 - Nojo' " &
                                                        "WHEN 6 THEN '6 - Folga Aniversário' WHEN 7 THEN '7 - Folga Vacina' WHEN 8 THEN '8 - DSR' " &
                                                        "WHEN 9 THEN '9 - Acidente de Trabalho' WHEN 10 THEN '10 - Gala' " &
                                                        "WHEN 11 THEN '11 - Doação de Sangue' WHEN 12 THEN '12 - Convocação da Justiça' " &
                                                        "WHEN 13 THEN '13 - Suspensão' WHEN 14 THEN '14 - Maternidade/Paternidade' " &
                                                        "ELSE '' END AS DescricaoTipoFalta, F.Especificacao, F.CID, F.NOMECID, " &
                                                        "F.CID1, F.NomeCid1, F.CID + ' - ' + F.NOMECID AS DescricaoNOMECID, " &
                                                        "F.CID1 + ' - ' + F.NomeCid1 AS DescricaoNomeCid1, F.FERIAS, " &
                                                        "CASE F.FERIAS WHEN 1 THEN '1 - Não Desconta' " &
                                                        "WHEN 2 THEN '2 - Desconta' " &
                                                        "ELSE '' END AS DescricaoFerias, " &
                                                        "F.LicencaPremio, " &
                                                        "CASE F.LicencaPremio WHEN 1 THEN '1 - Não Desconta' " &
                                                        "WHEN 2 THEN '2 - Desconta' " &
                                                        "ELSE '' END AS DescricaoLicencaPremio, F.DECIMOTERCEIRO, " &
                                                        "CASE F.DECIMOTERCEIRO WHEN 1 THEN '1 - Não Desconta' " &
                                                        "WHEN 2 THEN '2 - Desconta' " &
                                                        "ELSE '' END AS DescricaoDecimoTerceiro, F.ADICIONAL, " &
                                                        "CASE F.ADICIONAL WHEN 1 THEN '1 - Não Desconta' " &
                                                        "WHEN 2 THEN '2 - Desconta' " &
                                                        "ELSE '' END AS DescricaoAdicional, A9.SEXO " &
                                                        "FROM Faltas F " &
                                                        "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP " &
                                                        "AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                                                        "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.TIPOFALTA = 3 " & sql & " ORDER BY F.ANO, F.MES, F.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the name of an employee who has a type-3 absence and a record for the current Ano
    ''' and Mes. DISTINCT is needed because the Faltas join repeats the name once per matching
    ''' absence. SingleOrDefault returns Nothing when there is no match and throws when more than
    ''' one distinct name remains; the throw is handled by the Catch below.
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim Resultado As String
            Resultado = banco.Query(Of String)("SELECT DISTINCT Nome FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON " &
                                                    "A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND " &
                                                    "A7.CHAPA = A9.CHAPA INNER JOIN Faltas F ON A9.CODEMP = F.CODEMP AND " &
                                                    "A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                                                   "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND " &
                                                   "A7.MES = @Mes AND A9.CHAPA = @Codigo AND F.TIPOFALTA = 3", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).SingleOrDefault()

            Return Resultado
        Catch ex As Exception
            ' Any failure, including the multiple-row case, shows a blocking critical message box
            ' before returning an empty string, so this method needs an interactive UI.
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try
    End Function
End Class
