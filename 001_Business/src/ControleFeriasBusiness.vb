Imports System.Runtime.CompilerServices
Imports Dapper

''' <summary>
''' Each method runs one SQL statement on Banco through Dapper, filtered by the current Empresa and
''' Firma values. Failures are caught rather than thrown. Most read methods show a MsgBox and return
''' Nothing, or 0 for counts; ListPeriodoAquisitivo, the VerificaPeriodoAquisitivo methods,
''' VerificaPrescritoSaldo and LancamentoColetivoFuncionario return Nothing with no message. Every
''' write method returns False. Callers must therefore check for Nothing, 0 or False instead of
''' relying on exceptions.
''' </summary>
Public Class ControleFeriasBusiness
    Inherits Connection


    ''' <summary>
    ''' Returns every CHAPA in the Ano/Mes snapshot that passes the shared filter, in ascending
    ''' CHAPA order. DISTINCT collapses identical joined rows. The same WHERE clause is repeated in
    ''' Getlast, GetFirst, GetNext, GetPrevious and GetFuncionarioFerias, so an edit here must be
    ''' mirrored there or navigation will visit different CHAPAs than this list shows.
    ''' </summary>
    Public Function List() As List(Of ControleFerias)
        Try
            ' The IS NULL branch is required because NULL <> 'S' is unknown in SQL, not true, so
            ' rows with a NULL PENSAOJUDICIAL would otherwise be dropped. ATIVID = 1 and the
            ' listed TipMovto values are excluded.
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 ORDER BY A7.CHAPA ASC",
                            New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest CHAPA by running the shared query in descending order and taking the
    ''' first row. It returns Nothing when no CHAPA passes the filter or on error.
    ''' </summary>
    Public Function Getlast() As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 ORDER BY A7.CHAPA DESC",
                            New With {Empresa, Firma, Ano, Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Getlast: the query is ascending and the first row is the lowest CHAPA.
    ''' </summary>
    Public Function GetFirst() As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 ORDER BY A7.CHAPA ASC",
                            New With {Empresa, Firma, Ano, Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps forward from codigo. It keeps CHAPA values strictly greater than codigo and takes the
    ''' smallest. For CHAPAs 3, 7 and 12 with codigo = 7, the result is 12. With codigo = 12 the
    ''' result is Nothing, which marks the end of the list.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 AND A7.CHAPA > @Codigo ORDER BY A7.CHAPA ASC",
                            New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps backward from codigo. It keeps CHAPA values below codigo, sorts them descending and
    ''' takes the first. For CHAPAs 3, 7 and 12 with codigo = 7, the result is 3; with codigo = 3 it
    ''' is Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 AND A7.CHAPA < @Codigo ORDER BY A7.CHAPA DESC",
                            New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up one CHAPA under the same filter as the navigation methods. A CHAPA excluded by
    ''' ATIVID, TipMovto or PENSAOJUDICIAL comes back as Nothing even though it exists.
    ''' </summary>
    Public Function GetFuncionarioFerias(codigo As Integer) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT DISTINCT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 AND A7.CHAPA = @Codigo",
                            New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carrega o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every ControleFerias period of the CHAPA, newest AquisitivoInicial first. It does not
    ''' depend on Ano/Mes. can_conv is aliased so that it fills Convocacao.
    ''' </summary>
    Public Function GetControleFerias(codigo As Integer) As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("SELECT CHAPA AS Codigo, AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo, Prescrito, can_conv AS Convocacao FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo ORDER BY AquisitivoInicial DESC",
                                                  New With {Empresa, Firma, codigo}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the row matching both period dates exactly. If Aquisitivofinal is Nothing it is sent
    ''' as NULL, and under the usual ANSI null comparison "= NULL" matches no row, so the result is
    ''' Nothing.
    ''' </summary>
    Public Function VerificaControleFerias(codigo As Integer, AquisitivoInicial As Date, Aquisitivofinal As Date?) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo, Prescrito FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AquisitivoInicial = @AquisitivoInicial AND Aquisitivofinal = @Aquisitivofinal ORDER BY AquisitivoInicial DESC",
                                                  New With {Empresa, Firma, codigo, AquisitivoInicial, Aquisitivofinal}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the CHAPA's data for the current Ano/Mes with no ATIVID filter, so inactive CHAPAs are
    ''' returned along with DTDEMISSAO. The INNER JOIN to AFPAI06 on CGFUNCAO means a CHAPA whose
    ''' function has no AFPAI06 row in that month yields Nothing.
    ''' </summary>
    Public Function VerificaFuncionario(codigo As Integer) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT A9.NOME, A9.DIGITO, A7.DTAADMISSAO, A7.DTDEMISSAO, A7.ATIVID, A7.CGFUNCAO, A6.Periodicidade FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @Codigo",
                                                  New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs caller-built SQL with no parameters and keeps only the first mapped row, or Nothing if
    ''' there is none.
    ''' </summary>
    Public Function VerificaContFerias(sql As String) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)(sql).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The sql argument is inserted between the fixed conditions and ORDER BY, so it must be empty
    ''' or begin with its own " AND ...". Only ATIVID = 0 rows are listed, ordered by RHControle,
    ''' CGFUNCAO and CHAPA.
    ''' </summary>
    Public Function RelacaoVerificados(sql As String) As List(Of ControleFerias)
        Try
            ' The LEFT JOINs keep CHAPAs that have no verification, RHControle or function row,
            ' and ISNULL fills in the fallback labels. Verificado becomes -1 only when
            ' CFV.Verificado is 1. It becomes 0 otherwise, including when no
            ' ControleFeriasVerificacao row exists. -1 is the integer VB gives True.
            Return Banco.Query(Of ControleFerias)("SELECT A7.CHAPA AS Codigo, A9.NOME, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(RH.Nome, 'Não Informado') AS DescricaoRHControle, ISNULL(A7.CGFUNCAO, 0) AS CGFUNCAO, ISNULL( A6.DESCRICAO, 'Não Informado' ) AS DescricaoCGFUNCAO, CASE CFV.Verificado WHEN 1 THEN - 1 ELSE 0 END AS Verificado, ISNULL(CFV.DataVerificacao, '') AS DataVerificacao FROM AFPAI07 A7 LEFT JOIN ControleFeriasVerificacao CFV ON CFV.CodEmp = A7.CODEMP AND CFV.CodFirma = A7.CODFIRMA AND CFV.chapa = A7.CHAPA LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO LEFT JOIN RHControle RH ON RH.RHControle = A7.RHControle WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ATIVID = 0 AND A7.ANO = @Ano AND A7.MES = @Mes " & sql &
                " ORDER BY A7.RHControle, A7.CGFUNCAO, A7.CHAPA",
                                                  New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The caller's SQL must return a single integer. SingleOrDefault returns 0 for no row and
    ''' throws for more than one row, and that error is then reported as 0. An error therefore
    ''' cannot be told apart from a real zero count.
    ''' </summary>
    Public Function ContarContFerias(sql As String) As Integer
        Try
            Return Banco.Query(Of Integer)(sql).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao contar Controle de Férias!", vbCritical)
            Return 0
        End Try
    End Function
    Public Function Delete(sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            Banco.Execute(sql, parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same contract as Delete, but without parameters: the SQL must be complete text.
    ''' </summary>
    Public Function Insert(sql As String) As Boolean
        Try
            Banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The date is embedded as MM/dd/yyyy text and matched against AquisitivoInicial only. In this
    ''' ToString call the slash is the current culture's date separator. For example, 5 March 2023
    ''' gives "03/05/2023" when that separator is "/".
    ''' </summary>
    Public Function FaltasInjustificadas(AquisitivoInicial As Date, codigo As Integer) As ControleFerias
        Try
            Dim data As String = AquisitivoInicial.ToString("MM/dd/yyyy")
            Return Banco.Query(Of ControleFerias)("SELECT FaltasInjustificadas,	Afastado, Saldo FROM CONTROLEFERIAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AQUISITIVOINICIAL = '" & data & "'",
                                                  New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A row comes back only while the period is not flagged Prescrito (0 or NULL) and still has
    ''' Saldo &gt; 0. After UpdatePrescrito sets Prescrito = 1 on the same period, this method
    ''' returns Nothing for it.
    ''' </summary>
    Public Function AtualizaPrescrito(AquisitivoInicial As Date, codigo As Integer) As ControleFerias
        Try
            Dim data As String = AquisitivoInicial.ToString("MM/dd/yyyy")
            Return Banco.Query(Of ControleFerias)("SELECT LimitePagamento, Saldo FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AQUISITIVOINICIAL = '" & data & "' AND ( prescrito = 0 OR (prescrito IS NULL)) AND saldo > 0",
                                                  New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Both dates are written in invariant ISO form including the time, for example
    ''' "2023-03-05T00:00:00". The match therefore needs both stored dates to agree to the second.
    ''' </summary>
    Public Function FaltasInjustificadasEspecifico(AquisitivoInicial As Date, AquisitivoFinal As Date, codigo As Integer) As ControleFerias
        Try
            Dim data As String = AquisitivoInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim data2 As String = AquisitivoFinal.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Return Banco.Query(Of ControleFerias)("SELECT FaltasInjustificadas FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AquisitivoInicial = '" & data & "' AND AquisitivoFinal = '" & data2 & "'",
                                                  New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Like GetControleFerias, but it also reads DIGITO and Alt and has no ORDER BY, so rows arrive
    ''' in whatever order the database returns them.
    ''' </summary>
    Public Function ControleFeriasPeriodoList(codigo As Integer) As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("SELECT C.CHAPA AS Codigo, C.DIGITO, C.AquisitivoInicial, C.Aquisitivofinal, C.LimitePagamento, C.Afastado, C.Gozo, C.Pecunia, C.Saldo, C.Prescrito, C.Alt, C.can_conv AS Convocacao FROM ControleFerias AS C WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND C.CHAPA = @Codigo",
                                                  New With {Empresa, Firma, codigo}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts every row in CONTROLEFERIAS across all Empresa and Firma values, because there is no
    ''' WHERE clause.
    ''' </summary>
    Public Function CountControleFerias() As Integer
        Try
            Return Banco.Query(Of Integer)("SELECT COUNT(*) FROM CONTROLEFERIAS").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Contar Controle de Férias!", vbCritical)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Lists periods that start on or before the Data value. sql and Vinc20 are appended in that
    ''' order after the date condition, so each must be empty or start with " AND ...".
    ''' </summary>
    Public Function ControleFeriasList(sql As String, Vinc20 As String) As List(Of ControleFerias)
        Try
            ' Data is formatted as MM/dd/yyyy text, using the current culture's date separator,
            ' and compared with CF.aquisitivoinicial.
            Dim dataLimite As String = Data.ToString("MM/dd/yyyy")
            ' The LEFT JOIN to TbControleFeriasLancamento keeps periods with no posting, leaving
            ' the Gozo columns NULL. A period with several postings appears once per posting. The
            ' INNER JOIN to AFPAI35 drops CHAPAs whose SECAO has no row for that Ano/Mes.
            Return Banco.Query(Of ControleFerias)("SELECT A7.CHAPA AS Codigo, A9.NOME, A7.DIGITO, CF.AquisitivoInicial, CF.Aquisitivofinal, CF.LimitePagamento, A7.DTDEMISSAO, T.GozoInicial, T.GozoFinal, T.Gozo, T.Pecunia, CF.FaltasInjustificadas, CF.Afastado, CF.Saldo, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.SECAO, CONVERT (VARCHAR(10), A7.SECAO) + ' - ' + A35.DESCRICAO AS DescricaoSecao, A7.RHControle, A7.LocalTrabalho, A7.RHResp, A7.Especialidade FROM AFPAI07 A7 INNER JOIN ControleFerias CF ON CF.CODEMP = A7.CODEMP AND CF.CODFIRMA = A7.CODFIRMA AND CF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO LEFT JOIN TbControleFeriasLancamento T ON T.CODEMP = CF.CODEMP AND T.CODFIRMA = CF.CODFIRMA AND T.CHAPA = CF.CHAPA AND T.AquisitivoInicial = CF.AquisitivoInicial AND T.Aquisitivofinal = CF.Aquisitivofinal WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND CF.aquisitivoinicial <= '" & dataLimite & "' " & sql & Vinc20 &
                                                  " ORDER BY CF.AquisitivoInicial",
                                                  New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Same appending rules as ControleFeriasList. The inner query counts each CHAPA's surviving
    ''' rows with a windowed COUNT, and the outer query keeps only CHAPAs with at least minimo rows.
    ''' </summary>
    Public Function ControleFeriasVencidasList(sql As String, Vinc20 As String, Optional minimo As Integer = 0) As List(Of ControleFerias)
        Try
            Dim dataLimite As String = Data.ToString("MM/dd/yyyy")
            ' Example: with minimo = 2, a CHAPA that has three matching periods keeps all three
            ' rows, while a CHAPA with one period disappears. The default of 0 keeps everything.
            ' DescricaoProvimento is NULL for PROVIMENTO values outside 1 through 7.
            Return Banco.Query(Of ControleFerias)("SELECT * FROM ( SELECT COUNT (A7.CHAPA) OVER (PARTITION BY A7.CHAPA) AS Contar, A7.CHAPA AS Codigo, A9.NOME, A7.DIGITO, CF.AquisitivoInicial, CF.Aquisitivofinal, CF.LimitePagamento, A7.DTDEMISSAO, CF.Gozo, CF.Pecunia, CF.FaltasInjustificadas, CF.Afastado, CF.Saldo, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.SECAO, CONVERT (VARCHAR(10), A7.SECAO) + ' - ' + A35.DESCRICAO AS DescricaoSecao, A7.RHControle, A7.LocalTrabalho, A7.RHResp, A7.Especialidade, A6.PROVIMENTO, CASE A6.PROVIMENTO WHEN 1 THEN 'Comissão' WHEN 2 THEN 'Efetivo' WHEN 3 THEN 'Agente Político' WHEN 4 THEN 'Aposentado/Pensionista' WHEN 5 THEN 'Contrato com Prazo Determinado' WHEN 6 THEN 'Conselheiro Tutelar' WHEN 7 THEN 'Estagiário' END AS DescricaoProvimento FROM AFPAI07 A7 INNER JOIN ControleFerias CF ON CF.CODEMP = A7.CODEMP AND CF.CODFIRMA = A7.CODFIRMA AND CF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND CF.aquisitivoinicial <= '" & dataLimite & "' " & sql & Vinc20 &
                " ) UL WHERE CONTAR >= " & minimo & " ORDER BY AquisitivoInicial",
                                                  New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Overwrites Gozo, Pecunia, Saldo and can_conv for one period. Saldo is stored as given and is
    ''' not recalculated here.
    ''' </summary>
    Public Function UpdateGozoPecunia(Codigo As Integer, AquisitivoInicial As DateTime, Gozo As Integer, Pecunia As Integer, Saldo As Integer, Dias As Integer?) As Boolean
        Try
            ' A Nothing Dias is stored as 0; otherwise its value is stored. For example, Dias = 10
            ' writes can_conv = 10.
            Dim Can_Conv As Integer = IIf(IsNothing(Dias), 0, Dias)
            Dim Data As String = AquisitivoInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Values are concatenated into the statement text. Empresa and Firma are written as
            ' bare literals, and the date uses the invariant ISO form.
            Banco.Execute("UPDATE ControleFerias SET Gozo = " & Gozo & ", Pecunia = " & Pecunia & ", can_conv = " & Can_Conv & ", Saldo = " & Saldo & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND AQUISITIVOINICIAL = '" & Data & "'")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets Prescrito = 1 on the single period identified by CHAPA and its exact AquisitivoInicial.
    ''' </summary>
    Public Function UpdatePrescrito(Codigo As Integer, AquisitivoInicial As DateTime) As Boolean
        Try
            Dim Data As String = AquisitivoInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Banco.Execute("UPDATE ControleFerias SET Prescrito = 1 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND AQUISITIVOINICIAL = '" & Data & "'")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function UpdateAfastado(QtAfastado As Integer, QtAuxilio As Integer, Codigo As Integer, AquisitivoInicial As DateTime) As Boolean
        Try
            Dim Data As String = AquisitivoInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' In VB, + binds tighter than &, so the two counts are added before concatenation.
            ' QtAfastado = 3 and QtAuxilio = 2 write "Afastado = 5", not "32".
            Banco.Execute("UPDATE ControleFerias SET Afastado = " & QtAfastado + QtAuxilio & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND AQUISITIVOINICIAL = '" & Data & "'")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Replaces FaltasInjustificadas with QtFaltas instead of adding to the stored value.
    ''' </summary>
    Public Function UpdateFaltasInjustificadas(QtFaltas As Integer, Codigo As Integer, AquisitivoInicial As DateTime) As Boolean
        Try
            Dim Data As String = AquisitivoInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Banco.Execute("UPDATE ControleFerias SET FaltasInjustificadas = " & QtFaltas & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND AquisitivoInicial = '" & Data & "' ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same contract as Insert: it runs complete SQL, and True only means no exception was raised.
    ''' </summary>
    Public Function Update(sql As String) As Boolean
        Try
            Banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Keeps periods whose AquisitivoInicial year is strictly later than AqIni's year. The year is
    ''' sent as quoted text, which the database converts for the numeric comparison. For AqIni =
    ''' 2020-06-01, a period starting 2020-12-01 is excluded and one starting 2021-01-01 is
    ''' included.
    ''' </summary>
    Public Function PeriodoAquisitivoList(codigo As Integer, AqIni As Date) As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("Select AquisitivoInicial, AquisitivoFinal, LimitePagamento FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma  AND CHAPA = @Codigo AND year(AQUISITIVOINICIAL) > '" & Year(AqIni) & "'",
                                                  New With {Empresa, Firma, codigo}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar Controle de Férias!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns both date bounds of every period of the CHAPA, unordered. On error it returns
    ''' Nothing with no message.
    ''' </summary>
    Public Function ListPeriodoAquisitivo(codigo As Integer) As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("SELECT AquisitivoInicial, Aquisitivofinal FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & "").ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the period whose range contains DtDemissao, with both ends inclusive. If periods
    ''' overlap, only the first row returned is kept.
    ''' </summary>
    Public Function VerificaPeriodoAquisitivo(codigo As Integer, DtDemissao As Date) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT AquisitivoInicial, Aquisitivofinal FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial <= '" & DtDemissao.ToString("MM/dd/yyyy") & "' AND Aquisitivofinal >= '" & DtDemissao.ToString("MM/dd/yyyy") & "'").FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists ATIVID = 0 CHAPAs for the current Ano/Mes along with FeriasAut. Because the join is
    ''' INNER, the PENSAOJUDICIAL test in its ON clause filters exactly as it would in WHERE.
    ''' </summary>
    Public Function LancamentoColetivoFuncionario() As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("SELECT A7.CHAPA AS Codigo, A9.NOME, A7.CGFUNCAO, A7.DIGITO, A7.RHResp AS RHResponsavel, A2.FeriasAut FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.ATIVID = 0 ORDER BY A7.CHAPA",
                                                  New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the periods that contain Dt and are not yet flagged Prescrito. For one CHAPA the
    ''' result is normally 0 or 1, unless periods overlap.
    ''' </summary>
    Public Function ContarPeriodoAquisitivoPrescrito(codigo As Integer, Dt As Date) As Integer
        Try
            Return Banco.Query(Of Integer)("SELECT COUNT (*) FROM CONTROLEFERIAS WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AQUISITIVOINICIAL <= '" & Dt.ToString("MM/dd/yyyy") & "' AND AQUISITIVOFINAL >= '" & Dt.ToString("MM/dd/yyyy") & "' AND ( prescrito IS NULL OR prescrito = 0 )").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao contar Controle de Férias!", vbCritical)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Counts periods that ended on or before Dt, still have a nonzero Saldo and are not flagged
    ''' Prescrito. Unlike the method above, it does not require Dt to fall inside the period.
    ''' </summary>
    Public Function ContarPeriodoAquisitivoPrescritoSaldo(codigo As Integer, Dt As Date) As Integer
        Try
            Return Banco.Query(Of Integer)("SELECT COUNT (*) FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND Aquisitivofinal <= '" & Dt.ToString("MM/dd/yyyy") & "' AND Saldo <> 0 AND ( Prescrito IS NULL OR Prescrito = 0 )").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao contar Controle de Férias!", vbCritical)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Same range test as VerificaPeriodoAquisitivo, but it also returns Saldo. It does not test
    ''' Prescrito, despite its name.
    ''' </summary>
    Public Function VerificaPeriodoAquisitivoPrescrito(codigo As Integer, DtDemissao As Date) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT AquisitivoInicial, Aquisitivofinal, Saldo FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial <= '" & DtDemissao.ToString("MM/dd/yyyy") & "' AND Aquisitivofinal >= '" & DtDemissao.ToString("MM/dd/yyyy") & "'").FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns, oldest first, the rows that ContarPeriodoAquisitivoPrescritoSaldo counts, so the
    ''' list's Count matches that method's result for the same CHAPA and date.
    ''' </summary>
    Public Function VerificaPeriodoAquisitivoPrescritoSaldo(codigo As Integer, DtDemissao As Date) As List(Of ControleFerias)
        Try
            Return Banco.Query(Of ControleFerias)("SELECT AquisitivoInicial, Aquisitivofinal, Saldo FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AquisitivoFinal <= '" & DtDemissao.ToString("MM/dd/yyyy") & "' AND SALDO <> 0  and (prescrito is null or prescrito = 0)  ORDER BY AQUISITIVOINICIAL").ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sums Saldo of non-Prescrito periods that ended strictly before DtDemissao, so a period
    ''' ending on that date is left out. When nothing matches, SUM still yields one row with a NULL
    ''' Saldo, so an object is returned rather than Nothing.
    ''' </summary>
    Public Function VerificaPrescritoSaldo(codigo As Integer, DtDemissao As Date) As ControleFerias
        Try
            Return Banco.Query(Of ControleFerias)("SELECT SUM (saldo) AS Saldo FROM ControleFerias WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND Aquisitivofinal < '" & DtDemissao.ToString("MM/dd/yyyy") & "' AND ( prescrito is null or prescrito = 0 )").FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
