Imports Dapper

''' <summary>
''' Data access for an employee's previous service periods in the TempoAnterior table, run with
''' Dapper on the inherited banco connection. Reads are limited to the session's [Shared].Empresa
''' and [Shared].Firma, while Update and Delete match on ID alone. Read methods show a message box
''' on failure, whereas write methods stay silent and report success as a Boolean.
''' </summary>
Public Class TempoAnteriorBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the periods stored for one employee (chapa). DTINI and DTFIM are aliased to Inicio
    ''' and Fim so Dapper fills the TempoAnterior properties with those names. An employee with no
    ''' rows gets an empty list, but a query failure gives Nothing, so callers must handle both.
    ''' </summary>
    Public Function List(ByVal codigoFuncionario As Integer) As List(Of TempoAnterior)
        Try
            Dim values As List(Of TempoAnterior) = banco.Query(Of TempoAnterior)("Select DTINI as Inicio, DTFIM as Fim," &
                                                                                         " ANO, MES, DIA, QUINQUENIO,sextaparte," &
                                                                                         " Matricula, FAIXASALARIAL From TempoAnterior" &
                                                                                         " where codemp = @Empresa and codfirma = @Firma and chapa = @Funcionario",
                                                                                         New With {Key .Empresa = [Shared].Empresa,
                                                                                                    .Firma = [Shared].Firma,
                                                                                                    .Funcionario = codigoFuncionario}).ToList()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao listar Tempo Anterior!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns and filter as List, but rows whose DTINI or DTFIM fails SQL Server's ISDATE are
    ''' dropped, so each returned period has a start and an end that the server reads as dates.
    ''' </summary>
    Public Function List_Torrorix(ByVal codigoFuncionario As Integer) As List(Of TempoAnterior)
        Try
            Dim values As List(Of TempoAnterior) = banco.Query(Of TempoAnterior)("Select DTINI as Inicio, DTFIM as Fim," &
                                                                                         " ANO, MES, DIA, QUINQUENIO,sextaparte," &
                                                                                         " Matricula, FAIXASALARIAL From TempoAnterior" &
                                                                                         " where codemp = @Empresa and codfirma = @Firma and chapa = @Funcionario" &
                                                                                         " AND ISDATE(DTINI) = 1" &
                                                                                         " AND ISDATE(DTFIM) = 1",
                                                                                         New With {Key .Empresa = [Shared].Empresa,
                                                                                                    .Firma = [Shared].Firma,
                                                                                                    .Funcionario = codigoFuncionario}).ToList()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao listar Tempo Anterior!", vbCritical, "List")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads ANO, MES, DIA, QUINQUENIO, SextaParte and FAIXASALARIAL for one employee, without the
    ''' period dates or Id. The function declares no return type, so success returns a List(Of
    ''' TempoAnterior) and a failure returns an empty string after the message.
    ''' </summary>
    Public Function VerificaDescricaoTempoAnterior(ByVal Codigo As Integer)
        Try

            Dim value = banco.Query(Of TempoAnterior)("SELECT ANO, MES, QUINQUENIO, SextaParte, FAIXASALARIAL, Dia FROM TEMPOANTERIOR WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Chapa = @Codigo",
                                                      New With {Key .empresa = [Shared].Empresa,
                                                                .firma = [Shared].Firma,
                                                                .codigo = Codigo
                                                                                                       }).ToList


            Return (value)
        Catch ex As Exception
            MsgBox("Erro ao carregar!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same columns as VerificaDescricaoTempoAnterior, but the sql argument is appended verbatim
    ''' after the Chapa condition, so it must continue the WHERE clause, for example " AND
    ''' QUINQUENIO = 1". An empty string leaves just the employee filter. Success returns a list and
    ''' failure returns an empty string.
    ''' </summary>
    Public Function VerificaTempoAnterior(ByVal Codigo As Integer, ByVal sql As String)
        Try

            Dim value = banco.Query(Of TempoAnterior)("SELECT ANO, MES, DIA, QUINQUENIO, SextaParte, FAIXASALARIAL FROM TEMPOANTERIOR WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA =  " & [Shared].Firma & " AND Chapa =  " & Codigo & " " & sql & "").ToList

            Return (value)
        Catch ex As Exception
            MsgBox("Erro ao carregar!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Keeps only the periods with Previdencia = 3, which ListTempoAnterior labels 'RPPS', and
    ''' returns them with CHAPA and CNPJ. An employee without such periods gets an empty list.
    ''' </summary>
    Public Function TempoAnteriorAtuarial(ByVal codigo As Integer) As List(Of TempoAnterior)
        Try
            Dim values As List(Of TempoAnterior) = banco.Query(Of TempoAnterior)("SELECT CHAPA, Previdencia, " &
                                                                                 "CNPJ, DTINI AS Inicio, DTFIM AS Fim" &
                                                                                 " FROM TempoAnterior WHERE CODEMP = @Empresa AND CODFIRMA = @Firma" &
                                                                                 " AND Previdencia = 3 AND CHAPA = @Codigo",
                                                                                              New With {Key .empresa = [Shared].Empresa,
                                                                                                        .firma = [Shared].Firma,
                                                                                                        .codigo = codigo}).ToList()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao listar Tempo Anterior Atuarial!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Listing for one employee with display columns computed in SQL. Id is included so a chosen
    ''' row can be reopened with GetTempoAnterior or passed to Update and Delete.
    ''' </summary>
    Public Function ListTempoAnterior(ByVal codigo As Integer) As List(Of TempoAnterior)
        Try
            ' SextaParteDescricao and QuinquenioDescricao are 'S' only for the value 1, and any
            ' other value, NULL included, gives 'N'. PrevidenciaDescricao maps 0 to an empty
            ' string, 1 and 2 to the two RGPS labels, and everything else to 'RPPS', so a NULL
            ' Previdencia shows 'RPPS' while 0 shows blank.
            Dim values As List(Of TempoAnterior) = banco.Query(Of TempoAnterior)("SELECT Id," &
                                                                                 " CHAPA AS Codigo," &
                                                                                 " MATRICULA," &
                                                                                 " ANO," &
                                                                                 " MES," &
                                                                                 " DIA," &
                                                                                 " DTINI AS Inicio," &
                                                                                 " DTFIM AS Fim," &
                                                                                 " SEXTAPARTE," &
                                                                                 " CASE SEXTAPARTE" &
                                                                                 " WHEN 1 THEN 'S' ELSE 'N' END AS SextaParteDescricao," &
                                                                                 " FAIXASALARIAL," &
                                                                                 " QUINQUENIO," &
                                                                                 " CASE QUINQUENIO" &
                                                                                 " WHEN 1 THEN 'S' ELSE 'N'" &
                                                                                 " END AS QuinquenioDescricao," &
                                                                                 " Previdencia, " &
                                                                                 "CASE Previdencia" &
                                                                                 " WHEN 0 THEN ''" &
                                                                                 " WHEN 1 THEN 'RGPS - Público'" &
                                                                                 " WHEN 2 THEN 'RGPS - Privado'" &
                                                                                 " ELSE 'RPPS'" &
                                                                                 " END AS PrevidenciaDescricao," &
                                                                                 " OBS AS Observacao," &
                                                                                 " Cnpj" &
                                                                                 " FROM TempoAnterior" &
                                                                                 " WHERE CODEMP = @Empresa" &
                                                                                 " AND CODFIRMA = @Firma" &
                                                                                 " AND CHAPA = @codigo",
                                                                                              New With {Key .empresa = [Shared].Empresa,
                                                                                                        .firma = [Shared].Firma,
                                                                                                        .codigo = codigo}).ToList()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao listar Tempo Anterior!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads one record by Id for editing, still limited to the current company and firm. An Id
    ''' from another firm or one that no longer exists yields Nothing, as does a query error after
    ''' the message.
    ''' </summary>
    Public Function GetTempoAnterior(ByVal Id As Integer) As TempoAnterior
        Try

            Dim value As TempoAnterior = banco.Query(Of TempoAnterior)("SELECT Id," &
                                                                                " CHAPA AS Codigo," &
                                                                                " MATRICULA," &
                                                                                " ANO," &
                                                                                " MES," &
                                                                                " DIA," &
                                                                                " DTINI AS Inicio," &
                                                                                " DTFIM AS Fim," &
                                                                                " SEXTAPARTE," &
                                                                                " QUINQUENIO," &
                                                                                " Previdencia, " &
                                                                                 "FAIXASALARIAL," &
                                                                                " OBS AS Observacao," &
                                                                                " Cnpj" &
                                                                         " FROM TempoAnterior WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND Id = " & Id & "").FirstOrDefault()

            Return value
        Catch ex As Exception
            MsgBox("Erro Ao Carregar", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a record whose @ parameters come from the tempo object's properties, while company,
    ''' firm, machine name, user and timestamp come from the session and environment. Any database
    ''' error returns False without a message, so the caller has to report it.
    ''' </summary>
    Public Function Insert(tempo As TempoAnterior) As Boolean
        Try
            ' The invariant culture and the pattern with a literal T give DATAHORA the same
            ' year-month-day T hours:minutes:seconds shape under any regional setting.
            Dim agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Apostrophes in the user name are doubled before it goes inside the quoted literal,
            ' so a name containing one is stored as typed.
            banco.Execute("INSERT INTO TempoAnterior" &
                                    " (CODEMP, CODFIRMA, CHAPA, MATRICULA, ANO, MES, DTINI, DTFIM, SEXTAPARTE, QUINQUENIO, OBS, MAQUINA, USUARIO, DATAHORA, PREVIDENCIA, DIA, FaixaSalarial, Cnpj)" &
                                    " VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", @Codigo, @MATRICULA, @ANO, @MES, @Inicio, @Fim, @SextaParte, @Quinquenio, @Observacao, '" & Environment.MachineName & "', '" & Replace([Shared].Usuario, "'", "''") & "', '" & agora & "', @Previdencia, @DIA, @FaixaSalarial, @Cnpj)", tempo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the row whose ID equals tempo.ID. This includes CODEMP and
    ''' CODFIRMA, which take the current session values, and MAQUINA, USUARIO and DATAHORA, which
    ''' are refreshed as in Insert. An ID matching no row changes nothing but still returns True,
    ''' and only a database error returns False.
    ''' </summary>
    Public Function Update(tempo As TempoAnterior) As Boolean
        Try
            Dim agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("Update TempoAnterior set" &
                                  " CODEMP = " & [Shared].Empresa & "," &
                                  " CODFIRMA = " & [Shared].Firma & "," &
                                  " CHAPA = @Codigo," &
                                  " MATRICULA = @MATRICULA," &
                                  " ANO = @ANO," &
                                  " MES = @MES," &
                                  " DTINI = @Inicio," &
                                  " DTFIM = @Fim," &
                                  " SEXTAPARTE = @SEXTAPARTE," &
                                  " QUINQUENIO = @QUINQUENIO," &
                                  " OBS = @Observacao," &
                                  " MAQUINA = '" & Environment.MachineName & "'," &
                                  " USUARIO = '" & Replace([Shared].Usuario, "'", "''") & "'," &
                                  " DATAHORA = '" & agora & "'," &
                                  " PREVIDENCIA = @Previdencia," &
                                  " DIA = @DIA," &
                                  " FaixaSalarial = @FaixaSalarial," &
                                  " Cnpj = @Cnpj" &
                          " where ID = @ID", tempo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes a record by ID alone, without the company and firm filter that the reads use. Like
    ''' Update, it returns True even when no row had that ID.
    ''' </summary>
    Public Function Delete(ID As Integer) As Boolean
        Try
            banco.Execute("Delete From TempoAnterior where ID = " & ID & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Totals one employee's previous days per regime. Each period adds DATEDIFF(dd, DTINI, DTFIM)
    ''' to TempoContribuicaoAntRGPS when Previdencia is 1 or 2, and to
    ''' TempoContribuicaoAntRPPSMunicipal when it is 3. A NULL or any other value adds to neither.
    ''' For example, periods of 100 days (1), 20 days (2) and 50 days (3) give 120 and 50.
    ''' </summary>
    Public Function TempoAnteriorList(ByVal codigo As Integer) As TempoAnterior
        Try
            ' The inner query also derives Previdencia2, two empty RPPS columns and
            ' CNPJEnteFederativoRPPS1, but the outer SELECT keeps only CHAPA and the two sums.
            ' Because the filter fixes one CHAPA, GROUP BY yields at most one row, and
            ' FirstOrDefault returns Nothing when there are no periods. DATEDIFF counts day
            ' boundaries, so a same-day period adds 0.
            Dim values As TempoAnterior = banco.Query(Of TempoAnterior)("SELECT TB.CHAPA," &
                                                                        " SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS," &
                                                                        " SUM ( TB.TempoContribuicaoAntRPPSMunicipal ) AS TempoContribuicaoAntRPPSMunicipal" &
                                                                        " FROM ( SELECT" &
                                                                        " T.CHAPA," &
                                                                        " T.Previdencia," &
                                                                        " CASE WHEN ( T.Previdencia = 1 OR T.Previdencia = 2 OR T.Previdencia = 3 ) THEN 1 ELSE 2" &
                                                                        " END AS Previdencia2," &
                                                                        " CASE WHEN T.Previdencia IS NULL THEN 0" &
                                                                        " WHEN T.Previdencia IN (1, 2) THEN DATEDIFF(dd, T.DTINI, T.DTFIM)" &
                                                                        " ELSE 0 END AS TempoContribuicaoAntRGPS," &
                                                                        " CASE WHEN T.Previdencia IS NULL THEN 0" &
                                                                        " WHEN T.Previdencia = 3 THEN DATEDIFF(dd, T.DTINI, T.DTFIM)" &
                                                                        " ELSE 0 END AS TempoContribuicaoAntRPPSMunicipal," &
                                                                        " '' AS TempoContribuicaoAntRPPSEstadual," &
                                                                        " '' AS TempoContribuicaoAntRPPSFederal," &
                                                                        " T.CNPJ AS CNPJEnteFederativoRPPS1" &
                                                                        " FROM TempoAnterior T" &
                                                                        " WHERE T.CODEMP = " & [Shared].Empresa & "" &
                                                                        " AND T.CODFIRMA = " & [Shared].Firma & "" &
                                                                        " AND T.CHAPA = " & codigo & "" &
                                                                        " ) AS TB GROUP BY TB.CHAPA").FirstOrDefault()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao listar Tempo Anterior!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

End Class
