' Lets a screen step through the employees of the current company, firm, year and month in CHAPA
' order, and load each one's leave-control periods. GetFirst, GetLast, GetNext and GetPrevious
' share one query that joins AFPAI07 to AFPAI09 for the name and to AFPAI02 for the period's
' ferias_prescrita. They differ only in sort direction and in the CHAPA bound taken from the
' current record. GetLicencaPremio then reads the ControleFerias rows for the chosen CHAPA. Every
' method shows a message box and returns Nothing on error.
Imports Dapper
Imports System.Data.SqlClient

Public Class LicencaPremioBusiness
    Inherits Connection

    ''' <summary>
    ''' Gives the highest CHAPA that passes the filters, taken as the first row of the descending
    ''' order.
    ''' </summary>
    Public Function Getlast() As LicencaPremio
        Try

            ' DISTINCT collapses identical rows the joins may produce. Rows are dropped when
            ' PENSAOJUDICIAL is 'S', when ATIVID is 1 or when TipMovto is one of the listed codes.
            ' A NULL PENSAOJUDICIAL still passes because of the explicit IS NULL test.
            Dim registro = banco.Query(Of LicencaPremio)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 ORDER BY A7.CHAPA DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault

            Return registro

        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Gives the lowest CHAPA passing the same filters, via the ascending order.
    ''' </summary>
    Public Function GetFirst() As LicencaPremio
        Try

            Dim registro = banco.Query(Of LicencaPremio)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 ORDER BY A7.CHAPA ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault

            Return registro

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the smallest CHAPA above codigo. With CHAPAs 100, 105 and 110, GetNext(105) gives
    ''' 110, and GetNext(110) finds no row and returns Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As LicencaPremio

        Try

            Dim registro = banco.Query(Of LicencaPremio)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 AND A7.CHAPA > @Codigo ORDER BY A7.CHAPA ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, codigo}).FirstOrDefault

            Return registro

        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Mirrors GetNext. With CHAPAs 100, 105 and 110, GetPrevious(105) gives 100, and
    ''' GetPrevious(100) returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As LicencaPremio

        Try

            Dim registro = banco.Query(Of LicencaPremio)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A7.DTAADMISSAO, A2.ferias_prescrita FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( A9.PENSAOJUDICIAL <> 'S' OR A9.PENSAOJUDICIAL IS NULL ) AND A7.ATIVID <> 1 AND A7.TipMovto <> 6 AND A7.TipMovto <> 7 AND A7.TipMovto <> 9 AND A7.TipMovto <> 10 AND A7.TipMovto <> 17 AND A7.TipMovto <> 18 AND A7.TipMovto <> 19 AND A7.TipMovto <> 21 AND A7.TipMovto <> 23 AND A7.TipMovto <> 24 AND A7.CHAPA < @Codigo ORDER BY A7.CHAPA DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, codigo}).FirstOrDefault

            Return registro

        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Filters only by company, firm and CHAPA, not by year or month. Every stored period of the
    ''' employee is listed, latest AquisitivoInicial first.
    ''' </summary>
    Public Function GetLicencaPremio(codigo As Int32) As List(Of LicencaPremio)

        Try

            ' can_conv is renamed Convocacao so it maps onto the LicencaPremio property of that
            ' name; the other columns map by their own names.
            Dim list = banco.Query(Of LicencaPremio)("SELECT AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo, Prescrito, can_conv AS Convocacao FROM ControleFerias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo ORDER BY AquisitivoInicial DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, codigo}).ToList()

            Return list

        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", MsgBoxStyle.Critical)
            ' On failure callers receive Nothing, not an empty list.
            Return Nothing
        End Try

    End Function

End Class
