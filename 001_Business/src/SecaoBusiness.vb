' Reads and maintains section records in AFPAI35, plus related rows in AFPAI07 and AFPAI51,
' through Dapper calls on the inherited banco connection. Every query is filtered by company and
' firm codes and by a year and month. Methods without period arguments bind the ANO and MES in
' scope, while the Recibo, Descricao and Convenio variants take the period from their arguments.
' Read methods catch errors, most of them show a message box, and they return Nothing, an empty
' string or zero. The three Manutencao methods copy settings from an origin period to a
' destination period and report the outcome only as True or False.
Imports Dapper
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports MyCollections = System.Collections.Generic

Public Class SecaoBusiness

    Inherits Connection

#Region "CRUD"

    ''' <summary>
    ''' Aliases SECAO to CODIGO so Dapper maps it onto the Secao type, with rows ordered by code. An
    ''' error is swallowed without any message and yields Nothing, so callers must check for Nothing
    ''' before using the list.
    ''' </summary>
    Public Function List() As MyCollections.List(Of Secao)
        Try
            Dim result = banco.Query(Of Secao)("SELECT SECAO AS CODIGO, DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO ASC", New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ANO, .MES = MES})

            Return result.ToList()
        Catch ex As Exception

            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Visual Basic names ignore case, so ANO and MES in the parameter object bind to the Ano and
    ''' Mes arguments rather than to the class-level period, and this lists the sections of the
    ''' requested month. Unlike List, a failure shows a message before returning Nothing.
    ''' </summary>
    Public Function ListRecibo(ByVal Ano As Integer, ByVal Mes As Integer) As MyCollections.List(Of Secao)
        Try
            Dim result = banco.Query(Of Secao)("SELECT SECAO AS CODIGO, DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO ASC", New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ANO, .MES = MES})

            Return result.ToList()
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Takes the code as a string, while VerificaSecao and GetSecaoDepartamento take an integer for
    ''' the same SECAO column, and reads the description from the current period.
    ''' </summary>
    Public Function GetSingle(ByVal codigo As String) As String
        Try
            Dim result = banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES and SECAO = @CODIGO  ",
                New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ANO, .MES = MES, .CODIGO = codigo})

            ' SingleOrDefault gives Nothing when no row matches. If more than one row matches it
            ' throws, and that path shows a message and returns an empty string.
            Return result.SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Does the same lookup as GetSingle but for the given year and month, so a description can be
    ''' read from a period other than the current one. No match gives Nothing, while several matches
    ''' or an error give an empty string after a message.
    ''' </summary>
    Public Function GetSingleRecibo(ByVal codigo As String, ByVal ano As Integer, ByVal mes As Integer) As String
        Try
            Dim result = banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES and SECAO = @CODIGO  ",
                New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ano, .MES = mes, .CODIGO = codigo})

            Return result.SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Copies the accounting fields, Departamento and Convenio of each origin section onto the
    ''' section with the same code in the destination period. Although the join is a left join, an
    ''' UPDATE can only change destination rows that exist. For example, if the origin has sections
    ''' 1 and 2 and the destination only has 1, one row is updated and section 2 is not created. Any
    ''' error is swallowed and reported only as False.
    ''' </summary>
    Public Function ManutencaoContabil(anoDestino As String, mesDestino As String, anoOrigem As String, mesOrigem As String) As Boolean
        Try
            banco.Execute("update d set 
                            d.DESCRICAO= o.DESCRICAO, d.FICHA_FIXO= o.FICHA_FIXO, 
                             d.DIG_FIXO= o.DIG_FIXO, d.ELDESP_FIXO= o.ELDESP_FIXO, 
                             d.FICHA_VAR= o.FICHA_VAR, d.DIG_VAR= o.DIG_VAR, 
                             d.ELDESP_VAR= o.ELDESP_VAR, d.FICHA_RES= o.FICHA_RES, 
                             d.DIG_RES= o.DIG_RES, d.ELDESP_RES= o.ELDESP_RES, 
                             d.FORN_PESSOAL= o.FORN_PESSOAL, d.DIG_FOR_PESSOAL= o.DIG_FOR_PESSOAL, 
                             d.FICHA_OBRIGACOES= o.FICHA_OBRIGACOES, d.DIG_OBRIG= o.DIG_OBRIG, 
                             d.ELDESP_OBRIGACOES= o.ELDESP_OBRIGACOES, d.FORN_INSS= o.FORN_INSS, 
                             d.DIG_INSS= o.DIG_INSS, d.FORN_FMSS= o.FORN_FMSS, d.DIG_FMSS= o.DIG_FMSS, 
                             d.FORN_FGTS= o.FORN_FGTS, d.DIG_FGTS= o.DIG_FGTS, 
                             d.FICHA_INTERF= o.FICHA_INTERF, d.DIG_INTERF= o.DIG_INTERF, 
                             d.ELDESP_INTERF= o.ELDESP_INTERF, d.FICHA_FGTS= o.FICHA_FGTS, 
                             d.DIGF_FGTS= o.DIGF_FGTS, d.ELDESP_FGTS= o.ELDESP_FGTS, 
                             d.FICHA_ADM= o.FICHA_ADM, d.DIGF_ADM= o.DIGF_ADM, 
                             d.ELDESP_ADM= o.ELDESP_ADM, d.FORN_ADM= o.FORN_ADM, 
                             d.DIG_ADM= o.DIG_ADM, d.FICHA_Atu= o.FICHA_Atu, 
                             d.DIGF_Atu= o.DIGF_Atu, d.ELDESP_Atu= o.ELDESP_Atu, 
                             d.FORN_Atu= o.FORN_Atu, d.DIG_Atu= o.DIG_Atu, 
                             d.Departamento= o.Departamento, d.Convenio= o.Convenio 
                            from AFPAI35 o left join AFPAI35 d ON
                             o.codemp = d.codemp and o.codfirma = d.codfirma and 
                             d.ano = @anoDestino and d.mes = @mesDestino and o.secao = d.secao 
                            where o.codemp = @empresa and o.codfirma = @firma and o.ano = @anoOrigem and o.mes = @mesOrigem",
                              New With {.anoDestino = anoDestino, .mesDestino = mesDestino, .empresa = [Shared].EMPRESA, .firma = [Shared].FIRMA, .anoOrigem = anoOrigem, .mesOrigem = mesOrigem})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the Siope settings in two passes: first the section-level fields and Convenio in
    ''' AFPAI35, matched by section, then the per-row fields in AFPAI07, matched by chapa. As in
    ''' ManutencaoContabil, only destination rows that already exist are changed.
    ''' </summary>
    Public Function ManutencaoSiope(anoDestino As String, mesDestino As String, anoOrigem As String, mesOrigem As String) As Boolean
        Try
            banco.Execute("update d set 
                            d.GeraSiope= o.GeraSiope, d.TpCategSiope= o.TpCategSiope, d.PagoComSiope = o.PagoComSiope, d.Convenio = o.Convenio
                            from AFPAI35 o left join AFPAI35 d ON
                             o.codemp = d.codemp and o.codfirma = d.codfirma and 
                             d.ano = @anoDestino and d.mes = @mesDestino and o.secao = d.secao 
                            where o.codemp = @empresa and o.codfirma = @firma and o.ano = @anoOrigem and o.mes = @mesOrigem",
                              New With {.anoDestino = anoDestino, .mesDestino = mesDestino, .empresa = [Shared].EMPRESA, .firma = [Shared].FIRMA, .anoOrigem = anoOrigem, .mesOrigem = mesOrigem})

            ' Runs only if the first update did not throw. An exception in either statement skips
            ' whatever follows it and returns False.
            banco.Execute("update d set 
                            d.GeraSiope= o.GeraSiope, d.TpCategSiope= o.TpCategSiope, d.PagoComSiope = o.PagoComSiope, d.LocalTrabalho = o.LocalTrabalho, d.CategProfSiope = o.CategProfSiope
                            from AFPAI07 o left join AFPAI07 d ON
                             o.codemp = d.codemp and o.codfirma = d.codfirma and 
                             d.ano = @anoDestino and d.mes = @mesDestino and o.chapa = d.chapa 
                            where o.codemp = @empresa and o.codfirma = @firma and o.ano = @anoOrigem and o.mes = @mesOrigem",
                              New With {.anoDestino = anoDestino, .mesDestino = mesDestino, .empresa = [Shared].EMPRESA, .firma = [Shared].FIRMA, .anoOrigem = anoOrigem, .mesOrigem = mesOrigem})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Synchronises AFPAI51 rows, keyed by section and CODVENDES, from the origin period into the
    ''' destination period as an update followed by an insert, so the destination ends up holding
    ''' every origin pair.
    ''' </summary>
    Public Function ManutencaoContabilizacao(anoDestino As String, mesDestino As String, anoOrigem As String, mesOrigem As String) As Boolean
        Try


            ' Updates destination rows that already have a matching section and CODVENDES. Secao
            ' and CODVENDES are assigned values the join already makes equal, so only FICHA,
            ' DIGITO, ELDESP, FORN and DIGFORN actually change.
            banco.Execute("UPDATE d
                            SET d.Secao = o.Secao,
                             d.CODVENDES = o.CODVENDES,
                             d.FICHA = o.Ficha,
                             d.DIGITO = o.DIGITO,
                             d.ELDESP = o.ELDESP,
                             d.FORN = o.FORN,
                             d.DIGFORN = o.DIGFORN
                            FROM
	                            AFPAI51 o
                            INNER JOIN AFPAI51 d ON o.codemp = d.codemp
                            AND o.codfirma = d.codfirma
                            AND d.ano = @anoDestino
                            AND d.mes = @mesDestino
                            AND o.secao = d.secao
                            AND o.codvendes = d.codvendes
                            WHERE
	                            o.codemp = @empresa
                            AND o.codfirma = @firma
                            AND o.ano = @anoOrigem
                            AND o.mes = @mesOrigem",
                              New With {.anoDestino = anoDestino, .mesDestino = mesDestino, .empresa = [Shared].EMPRESA, .firma = [Shared].FIRMA, .anoOrigem = anoOrigem, .mesOrigem = mesOrigem})

            ' Inserts only the origin rows for which the left join found no destination match,
            ' detected by d.secao being null, and stamps them with the destination year and month.
            ' Because existing matches are excluded, running the method again adds no duplicates.
            ' For example, if the origin has (10,5) and (10,7) and the destination has (10,5), the
            ' update refreshes (10,5) and this insert adds (10,7).
            banco.Execute("insert into afpai51 (CODEMP, CODFIRMA, ANO, MES, SECAO, CODVENDES, FICHA, DIGITO, ELDESP, FORN, DIGFORN) select
                            o.CODEMP, o.CODFIRMA, @anoDestino, @mesDestino, o.SECAO, o.CODVENDES, o.FICHA, o.DIGITO, o.ELDESP, o.FORN, o.DIGFORN FROM
	                            AFPAI51 o
                            LEFT JOIN AFPAI51 d ON o.codemp = d.codemp
                            AND o.codfirma = d.codfirma
                            AND d.ano = @anoDestino
                            AND d.mes = @mesDestino
                            AND o.secao = d.secao
                            AND o.codvendes = d.codvendes
                            WHERE
	                            o.codemp = @empresa
                            AND o.codfirma = @firma
                            AND o.ano = @anoOrigem
                            AND o.mes = @mesOrigem
                            AND d.secao is null",
                              New With {.anoDestino = anoDestino, .mesDestino = mesDestino, .empresa = [Shared].EMPRESA, .firma = [Shared].FIRMA, .anoOrigem = anoOrigem, .mesOrigem = mesOrigem})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaSecao(ByVal codigo As Integer) As Integer
        Try
            ' Returns the count of matching rows. On a database error it shows a message and
            ' returns 0.
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECAO = @CODIGO",
            New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ANO, .MES = MES, .CODIGO = codigo})

            ' COUNT(*) always yields exactly one row, so SingleOrDefault returns the count, which
            ' is 0 when the section is absent.
            Return result.SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns only the code and description of the section in the current period, mapped onto
    ''' Secao. FirstOrDefault makes duplicate rows give the first one instead of throwing, and no
    ''' match gives Nothing.
    ''' </summary>
    Public Function GetSecaoDepartamento(ByVal codigo As Integer) As Secao
        Try
            Dim result = banco.Query(Of Secao)("SELECT SECAO AS CODIGO, DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES and SECAO = @CODIGO  ",
                New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = ANO, .MES = MES, .CODIGO = codigo})

            ' Errors here show a message box and return Nothing.
            Return result.FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' With no declared return type, the result is typed Object. It holds the description for the
    ''' given period, or Nothing when no row matches or the query fails.
    ''' </summary>
    Public Function GetSecaoDescricao(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim result = banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECAO = @CODIGO  ",
                New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = Ano, .MES = Mes, .CODIGO = codigo})

            Return result.FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The non-generic Query returns dynamic rows, so the result is a late-bound object exposing
    ''' DESCRICAO and Convenio. It is Nothing when the section is absent in that period or when the
    ''' query fails.
    ''' </summary>
    Public Function GetSecaoConvenio(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim result = banco.Query("SELECT DESCRICAO, Convenio FROM AFPAI35 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECAO = @CODIGO  ",
                New With {.EMPRESA = EMPRESA, .FIRMA = FIRMA, .ANO = Ano, .MES = Mes, .CODIGO = codigo})

            Return result.FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Takes the section as a string and has no period arguments, so Ano and Mes here resolve to
    ''' the class-level period. The result is a dynamic row exposing GeraSiope and TpCategSiope, or
    ''' Nothing.
    ''' </summary>
    Public Function GetGeraSiope(ByVal Secao As String)
        Try
            Dim result = banco.Query("SELECT GeraSiope, TpCategSiope FROM AFPAI35 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND SECAO = @Secao",
                                     New With {.Empresa = EMPRESA, .Firma = FIRMA, .Ano = Ano, .Mes = Mes, .Secao = Secao})

            Return result.FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
#End Region

End Class
