' Keeps HistoricoVagas records per CodFun within the [Shared] Empresa and Firma, and counts the
' AFPAI07 rows that use a code in the current [Shared] Ano and Mes. Reads go through Dapper and
' turn the numeric TipoAlteracao, Ato and TipoAto columns into labels inside the SQL, so the
' models carry both code and text. Writes come in pairs: the Sim variants set ATO to 1 and store
' the act fields, while the Não variants set ATO to 0 and leave those fields out or clear them.
' Inserts and updates stamp machine, [Shared] user and current time.
Imports Business.Helper
Imports Dapper

Public Class HistoricoVagasBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists every record for one CodFun in the current Empresa and Firma, grouped by TipoAlteracao
    ''' and, within each type, oldest DtInclusao first. An empty result gives an empty list, so
    ''' Nothing means the query failed.
    ''' </summary>
    Public Function ListHistorico(codigo As Integer) As List(Of HistoricoVagas)
        Try
            Dim returnSQL As List(Of HistoricoVagas)
            ' The CASE expressions treat unknown codes differently. A TipoAlteracao outside 1–4
            ' has no ELSE and yields NULL, while a TipoAto outside 1–20 yields an empty string.
            ' Ato gives 'Sim' only for 1, and 0, any other value or NULL give 'Não'. The same
            ' query text is repeated in GetHistorico, so any change to labels or columns here must
            ' be made there too.
            returnSQL = banco.Query(Of HistoricoVagas)("SELECT TipoAlteracao, " & _
                                                            "CASE TipoAlteracao " & _
                                                            "WHEN 1 THEN '01 - Criação de cargo' " & _
                                                            "WHEN 2 THEN '02 - Extinção de cargo' " & _
                                                            "WHEN 3 THEN '03 - Aumento de vaga' " & _
                                                            "WHEN 4 THEN '04 - Redução de vaga' " & _
                                                            "END AS DescricaoTipoAlteracao, " & _
                                                            "Vagas, " & _
                                                            "DATAHISTORICO, " & _
                                                            "CodFun, " & _
                                                            "Ato, " & _
                                                            "CASE Ato WHEN 1 THEN 'Sim' ELSE 'Não' END AS DescricaoAto, " & _
                                                            "TipoAto, " & _
                                                            "CASE TipoAto " & _
                                                            "WHEN 1 THEN '1 - Constituição Estadual' " & _
                                                            "WHEN 2 THEN '2 - Constituição Federal' " & _
                                                            "WHEN 3 THEN '3 - Decreto' " & _
                                                            "WHEN 4 THEN '4 - Emenda Constituciona' " & _
                                                            "WHEN 5 THEN '5 - Instruções' " & _
                                                            "WHEN 6 THEN '6 - Lei' " & _
                                                            "WHEN 7 THEN '7 - Lei Complementar' " & _
                                                            "WHEN 8 THEN '8 - Portaria' " & _
                                                            "WHEN 9 THEN '9 - Regime Interno' " & _
                                                            "WHEN 10 THEN '10 - Decreto Lei' " & _
                                                            "WHEN 11 THEN '11 - Atos da Mesa' " & _
                                                            "WHEN 12 THEN '12 - Lei Orgânica' " & _
                                                            "WHEN 13 THEN '13 - Estatuto' " & _
                                                            "WHEN 14 THEN '14 - Emenda Constitucional' " & _
                                                            "WHEN 15 THEN '15 - Resolução' " & _
                                                            "WHEN 16 THEN '16 - Medida Provisória' " & _
                                                            "WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)' " & _
                                                            "WHEN 18 THEN '18 - Convenção' " & _
                                                            "WHEN 19 THEN '19 - Ordem de Serviço' " & _
                                                            "WHEN 20 THEN '20 - Convênio' " & _
                                                            "ELSE '' " & _
                                                            "END AS DescricaoTipoAto, " & _
                                                            "NumeroAto, " & _
                                                            "AnoAto, " & _
                                                            "Data, " & _
                                                            "DtInclusao, " & _
                                                            "DataAudesp, " & _
                                                            "Id " & _
                                                            "FROM HistoricoVagas " & _
                                                            "WHERE CodEmp = @Empresa " & _
                                                            "AND CodFirma = @Firma " & _
                                                            "AND CodFun = @Codigo " & _
                                                            "ORDER BY TipoAlteracao, DtInclusao", _
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Codigo = codigo}).ToList()

            Return returnSQL
        Catch ex As Exception
            MsgBox("Erro ao Listar Histórico de Vagas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetHistorico(codigo As Integer) As HistoricoVagas
        Try
            Dim returnSQL As HistoricoVagas
            ' Takes a CodFun, as ListHistorico does, not a record Id, and returns only the first
            ' row of that ordered list, or Nothing when there is none. For example, with records
            ' of TipoAlteracao 3 and 1, the type 1 record comes back; among several type 1
            ' records, the one with the earliest DtInclusao is returned.
            returnSQL = banco.Query(Of HistoricoVagas)("SELECT TipoAlteracao, " & _
                                                            "CASE TipoAlteracao " & _
                                                            "WHEN 1 THEN '01 - Criação de cargo' " & _
                                                            "WHEN 2 THEN '02 - Extinção de cargo' " & _
                                                            "WHEN 3 THEN '03 - Aumento de vaga' " & _
                                                            "WHEN 4 THEN '04 - Redução de vaga' " & _
                                                            "END AS DescricaoTipoAlteracao, " & _
                                                            "Vagas, " & _
                                                            "DATAHISTORICO, " & _
                                                            "CodFun, " & _
                                                            "Ato, " & _
                                                            "CASE Ato WHEN 1 THEN 'Sim' ELSE 'Não' END AS DescricaoAto, " & _
                                                            "TipoAto, " & _
                                                            "CASE TipoAto " & _
                                                            "WHEN 1 THEN '1 - Constituição Estadual' " & _
                                                            "WHEN 2 THEN '2 - Constituição Federal' " & _
                                                            "WHEN 3 THEN '3 - Decreto' " & _
                                                            "WHEN 4 THEN '4 - Emenda Constituciona' " & _
                                                            "WHEN 5 THEN '5 - Instruções' " & _
                                                            "WHEN 6 THEN '6 - Lei' " & _
                                                            "WHEN 7 THEN '7 - Lei Complementar' " & _
                                                            "WHEN 8 THEN '8 - Portaria' " & _
                                                            "WHEN 9 THEN '9 - Regime Interno' " & _
                                                            "WHEN 10 THEN '10 - Decreto Lei' " & _
                                                            "WHEN 11 THEN '11 - Atos da Mesa' " & _
                                                            "WHEN 12 THEN '12 - Lei Orgânica' " & _
                                                            "WHEN 13 THEN '13 - Estatuto' " & _
                                                            "WHEN 14 THEN '14 - Emenda Constitucional' " & _
                                                            "WHEN 15 THEN '15 - Resolução' " & _
                                                            "WHEN 16 THEN '16 - Medida Provisória' " & _
                                                            "WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)' " & _
                                                            "WHEN 18 THEN '18 - Convenção' " & _
                                                            "WHEN 19 THEN '19 - Ordem de Serviço' " & _
                                                            "WHEN 20 THEN '20 - Convênio' " & _
                                                            "ELSE '' " & _
                                                            "END AS DescricaoTipoAto, " & _
                                                            "NumeroAto, " & _
                                                            "AnoAto, " & _
                                                            "Data, " & _
                                                            "DtInclusao, " & _
                                                            "DataAudesp, " & _
                                                            "Id " & _
                                                            "FROM HistoricoVagas " & _
                                                            "WHERE CodEmp = @Empresa " & _
                                                            "AND CodFirma = @Firma " & _
                                                            "AND CodFun = @Codigo " & _
                                                            "ORDER BY TipoAlteracao, DtInclusao", _
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Codigo = codigo}).FirstOrDefault()

            Return returnSQL
        Catch ex As Exception
            MsgBox("Erro ao Listar Histórico de Vagas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaVagas(CodigoFuncao As Integer) As List(Of HistoricoVagas)
        Try
            Dim returnSQL As List(Of HistoricoVagas)
            ' Loads only TipoAlteracao and Vagas, in the same order as ListHistorico, so every
            ' other property of the returned models stays at its default. A caller that needs
            ' labels, dates or Id must use ListHistorico instead. Nothing is returned only on
            ' error.
            returnSQL = banco.Query(Of HistoricoVagas)("SELECT TipoAlteracao, Vagas FROM HistoricoVagas WHERE CodEmp = @Empresa AND CodFirma = @Firma AND CodFun = @CodigoFuncao ORDER BY TipoAlteracao, DtInclusao", _
                                                       New With {.Empresa = [Shared].Empresa,
                                                                 .Firma = [Shared].Firma,
                                                                 .CodigoFuncao = CodigoFuncao}).ToList()

            Return returnSQL
        Catch ex As Exception
            MsgBox("Erro ao verificar Vagas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaFuncionario(CodigoFuncao As Integer) As Integer
        Try
            Dim returnSQL As Integer
            ' Counts AFPAI07 rows that carry the given code in CGFUNCAO for the [Shared] Empresa,
            ' Firma, Ano and Mes, excluding rows whose ATIVID is 1. Rows with a NULL ATIVID are
            ' excluded as well, because NULL <> 1 is not true in SQL. COUNT always yields one row,
            ' so SingleOrDefault returns the count. On error, Nothing becomes 0 for the Integer
            ' result.
            returnSQL = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CGFUNCAO = @CodigoFuncao AND ATIVID <> 1", _
                                                                             New With {.Empresa = [Shared].Empresa,
                                                                                       .Firma = [Shared].Firma,
                                                                                       .Ano = [Shared].Ano,
                                                                                       .Mes = [Shared].Mes,
                                                                                       .CodigoFuncao = CodigoFuncao}).SingleOrDefault()

            Return returnSQL
        Catch ex As Exception
            MsgBox("Erro ao verificar Vagas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaAUDESP(IdHistorico As Integer)
        Try
            ' Looks up one record by its Id rather than by CodFun. The untyped Dapper Query
            ' returns dynamic rows, so the result is the whole row object, and its DataAudesp
            ' member holds the value. The function declares no return type and therefore returns
            ' Object. A missing Id and a failed query both give Nothing.
            Dim returnSQL = banco.Query("SELECT DataAudesp FROM HistoricoVagas WHERE Id = @IdHistorico",
                                                           New With {.IdHistorico = IdHistorico}).FirstOrDefault()

            Return returnSQL
        Catch ex As Exception
            MsgBox("Erro ao verificar AUDESP!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a record with ATO fixed at 1. Dapper binds TIPOATO, NUMEROATO, ANOATO and DATA from
    ''' historico by property name, along with DTINCLUSAO, CODFUN, TIPOALTERACAO, VAGAS and
    ''' DATAHISTORICO. CODEMP and CODFIRMA come from [Shared] and are concatenated in as numbers.
    ''' DataAudesp is not written, so it starts with whatever the table supplies.
    ''' </summary>
    Public Function InsertSim(historico As HistoricoVagas) As Boolean
        Try

            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Each apostrophe in the user name is doubled so the name stays inside its literal,
            ' for example a'b becomes 'a''b'. The timestamp uses the invariant-culture ISO form,
            ' so its meaning does not depend on regional settings.
            banco.Execute("INSERT INTO HISTORICOVAGAS ( CODEMP, CODFIRMA, DTINCLUSAO, CODFUN, TIPOALTERACAO, ATO, TIPOATO, NUMEROATO, ANOATO, DATA, VAGAS, DATAHISTORICO, MAQUINA, USUARIO, DATAHORA ) VALUES ( " &
                           [Shared].Empresa & ", " & _
                           [Shared].Firma & ", " & _
                           "@DTINCLUSAO, " & _
                           "@CODFUN, " & _
                           "@TIPOALTERACAO, " & _
                           "1, " & _
                           "@TIPOATO, " & _
                           "@NUMEROATO, " & _
                           "@ANOATO, " & _
                           "@DATA, " & _
                           "@VAGAS, " & _
                           "@DATAHISTORICO, " & _
                           "'" & Environment.MachineName & "', " & _
                           "'" & Replace([Shared].Usuario, "'", "''") & "', " & _
                           "'" & dataAtual & "')", historico)


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like InsertSim, but with ATO fixed at 0 and the four act columns left out of the
    ''' column list. Those columns get the table's defaults rather than values from historico, even
    ''' when historico has them filled.
    ''' </summary>
    Public Function InsertNao(historico As HistoricoVagas) As Boolean
        Try

            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            banco.Execute("INSERT INTO HISTORICOVAGAS ( CODEMP, CODFIRMA, DTINCLUSAO, CODFUN, TIPOALTERACAO, ATO, VAGAS, DATAHISTORICO, MAQUINA, USUARIO, DATAHORA ) VALUES ( " &
                           [Shared].Empresa & ", " & _
                           [Shared].Firma & ", " & _
                           "@DTINCLUSAO, " & _
                           "@CODFUN, " & _
                           "@TIPOALTERACAO, " & _
                           "0, " & _
                           "@VAGAS, " & _
                           "@DATAHISTORICO, " & _
                           "'" & Environment.MachineName & "', " & _
                           "'" & Replace([Shared].Usuario, "'", "''") & "', " & _
                           "'" & dataAtual & "')", historico)


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the record whose ID matches historico's Id, setting ATO to 1 and taking the act
    ''' fields from historico. MAQUINA, USUARIO and DATAHORA are refreshed to the current machine,
    ''' user and time, while CODEMP, CODFIRMA, CODFUN and DTINCLUSAO are left unchanged. True is
    ''' returned even if no row had that Id, since the affected-row count is not checked.
    ''' </summary>
    Public Function UpdateSim(historico As HistoricoVagas) As Boolean
        Try

            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            banco.Execute("UPDATE HISTORICOVAGAS SET " &
                          "TIPOALTERACAO = @TIPOALTERACAO, " & _
                          "ATO = 1, " & _
                          "TIPOATO = @TIPOATO, " & _
                          "NUMEROATO = @NUMEROATO, " & _
                          "ANOATO = @ANOATO, " & _
                          "DATA = @DATA, " & _
                          "VAGAS = @VAGAS, " & _
                          "DATAHISTORICO = @DATAHISTORICO, " & _
                          "MAQUINA = '" & Environment.MachineName & "', " & _
                          "USUARIO = '" & Replace([Shared].Usuario, "'", "''") & "', " & _
                          "DATAHORA = '" & dataAtual & "' " & _
                          "WHERE ID = @Id", historico)


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets ATO to 0 and explicitly nulls TIPOATO, NUMEROATO, ANOATO and DATA, so a record switched
    ''' from the Sim form to the Não form does not keep the act data it had. TipoAlteracao, Vagas,
    ''' DataHistorico and the stamp columns are updated as in UpdateSim.
    ''' </summary>
    Public Function UpdateNao(historico As HistoricoVagas) As Boolean
        Try

            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            banco.Execute("UPDATE HISTORICOVAGAS SET " &
                          "TIPOALTERACAO = @TIPOALTERACAO, " & _
                          "ATO = 0, " & _
                          "TIPOATO = NULL, " & _
                          "NUMEROATO = NULL, " & _
                          "ANOATO = NULL, " & _
                          "DATA = NULL, " & _
                          "VAGAS = @VAGAS, " & _
                          "DATAHISTORICO = @DATAHISTORICO, " & _
                          "MAQUINA = '" & Environment.MachineName & "', " & _
                          "USUARIO = '" & Replace([Shared].Usuario, "'", "''") & "', " & _
                          "DATAHORA = '" & dataAtual & "' " & _
                          "WHERE ID = @Id", historico)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(IdHistorico As Integer) As Boolean
        Try
            ' The Integer Id is concatenated as a number, so the SQL text holds only digits and an
            ' optional minus sign. True comes back even when no row matched, and False only when
            ' Execute throws.
            banco.Execute("DELETE FROM HistoricoVagas WHERE Id = " & IdHistorico & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
