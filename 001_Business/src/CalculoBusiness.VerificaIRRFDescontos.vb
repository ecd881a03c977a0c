Imports System.Data.SqlClient
Imports Dapper
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Counts the AFPAI20 rows of one employee in the given year and month. The Ano and Mes
    ''' parameters shadow the inherited properties, while Empresa and Firma still come from
    ''' inherited state.
    ''' </summary>
    Public Function VerificaRescisao(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            ' COUNT(*) always yields one row, so SingleOrDefault returns that count. Zero means
            ' the employee has no AFPAI20 items for that period.
            Dim result As Integer = banco.Query(Of Integer)("Select COUNT(*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " And CODFIRMA = " & Firma & " And ANO = " & Ano & " And MES = " & Mes & " And CHAPA = @Codigo", New With {.Codigo = codigo}).SingleOrDefault()

            Return result
        Catch ex As Exception
            ' A query failure also returns 0. Once the message is dismissed, callers cannot tell
            ' an error from an employee with no rows.
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists employees with AFTAI10 items of CodTab 29, 30 or 31 in the current period and
    ''' movement. Each is joined to its AFPAI07 row for the same month to get SECAO, and the list is
    ''' ordered by CHAPA.
    ''' </summary>
    Public Function verificaCalculoFerias(ByVal sql As String) As List(Of Funcionario)
        Try
            ' The sql argument goes between the filters and ORDER BY, so it must be either empty
            ' or a whole condition fragment that begins with AND. The year comes from
            ' [Shared].Ano, not the inherited Ano. An employee with Ativid 1 appears only when
            ' dtDemissao falls in that year and month. For example, one dismissed in month 3 is
            ' listed only when Mes is 3.
            Dim result As List(Of Funcionario) = banco.Query(Of Funcionario)("Select DISTINCT A10.CHAPA AS Codigo, A10.DIGITO, A7.SECAO FROM AFTAI10 A10 INNER JOIN AFPAI07 A7 On A7.CODEMP = A10.CODEMP And A7.CODFIRMA = A10.CODFIRMA And A7.ANO = A10.ANO And A7.MES = A10.MES And A7.CHAPA = A10.CHAPA WHERE A10.CODEMP = " & Empresa & " And A10.CODFIRMA = " & Firma & " And A10.ANO = " & [Shared].Ano & " And A10.MES = " & Mes & " And A10.movto = " & Movimento & " And ( A10.CodTab = 29 Or A10.CodTab = 30 Or A10.CodTab = 31 ) And ( A7.Ativid <> 1 Or ( Ativid = 1 And YEAR (dtDemissao) = " & [Shared].Ano & " And MONTH (dtDemissao) = " & Mes & " )) " & sql & " ORDER BY A10.CHAPA").ToList()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo de Féria!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gives the same count as VerificaRescisao, but against AFPAI16. The Ano and Mes parameters
    ''' again override the inherited values.
    ''' </summary>
    Public Function Verifica_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            Dim result As Integer = banco.Query(Of Integer)("Select COUNT(*) FROM AFPAI16 WHERE CODEMP = " & Empresa & " And CODFIRMA = " & Firma & " And ANO = " & Ano & " And MES = " & Mes & " And CHAPA = @Codigo", New With {.Codigo = codigo}).SingleOrDefault()

            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns item code and value pairs from AFPAI12 for one employee, year, month and the
    ''' inherited Movimento, in ascending CODVENDES order. Every value is bound as a parameter.
    ''' </summary>
    Public Function VerificaIRRF(ByVal calculo As Calculo, ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Calculo)
        Try
            Dim result As List(Of Calculo) = banco.Query(Of Calculo)("Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI12 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return result
        Catch ex As Exception
            ' Unlike the counting methods, a failure here shows no message. Callers get Nothing
            ' and must check for it before iterating.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the same item list as VerificaIRRF, read from AFPAI20 instead of AFPAI12.
    ''' </summary>
    Public Function VerificaIRRFRec(ByVal calculo As Calculo, ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Calculo)
        Try
            Dim result As List(Of Calculo) = banco.Query(Of Calculo)("Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI20 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks for any AFPAI20 row of the employee with this check digit outside the current
    ''' inherited period.
    ''' </summary>
    Public Function VerificaCalculoRescisao(ByVal codigo As String, ByVal digito As Integer) As Calculo
        Try
            ' Because of the OR, a row qualifies when either the year or the month differs. A row
            ' from another month of the same year matches, and so does the same month of another
            ' year. Only the current year and month together are excluded. With no match the
            ' result is Nothing, and with several, the row returned is up to the server.
            Dim result As Calculo = banco.Query(Of Calculo)("SELECT * FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND DIGITO = " & digito & " AND ( ANO <> " & Ano & " OR MES <> " & Mes & " )", New With {.Codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the same item list as VerificaIRRF, read from AFPAI16.
    ''' </summary>
    Public Function VerificaIRRF_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Calculo)
        Try
            Dim result As List(Of Calculo) = banco.Query(Of Calculo)("Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI16 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the function returns Object. The value is a List(Of Object)
    ''' of Dapper dynamic rows, each exposing Horas. Year and month come from inherited state, and
    ''' there is no MOVTO filter, so matching rows from every movement are returned.
    ''' </summary>
    Public Function VerificaHVENDES(ByVal codigo As String, ByVal codigoItem As String)
        Try
            Dim result As List(Of Object) = banco.Query("Select HVENDES As Horas FROM AFPAI12 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And CODVENDES = @codigoItem ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .codigoItem = codigoItem}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like VerificaHVENDES, read from AFPAI20.
    ''' </summary>
    Public Function VerificaHVENDESRec(ByVal codigo As String, ByVal codigoItem As String)
        Try
            Dim result As List(Of Object) = banco.Query("Select HVENDES As Horas FROM AFPAI20 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And CODVENDES = @codigoItem ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .codigoItem = codigoItem}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the hours of the CodTab 36 row, like VerificaHorasCodTab36. It differs in taking the
    ''' year from [Shared].Ano and in returning Nothing on error without a message.
    ''' </summary>
    Public Function VerificaQtdDiaFeriasVencidas(ByVal codigo As Integer) As Calculo
        Try
            ' The alias is lowercase horas. Dapper matches column names to members without regard
            ' to case, so it still fills Horas.
            Dim result As Calculo = banco.Query(Of Calculo)("SELECT HVENDES AS horas FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " AND CodTab = '36'").FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like VerificaHVENDES, read from AFPAI16.
    ''' </summary>
    Public Function VerificaHVENDES_13(ByVal codigo As String, ByVal codigoItem As String)
        Try
            Dim result As List(Of Object) = banco.Query("Select HVENDES As Horas FROM AFPAI16 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And CODVENDES = @codigoItem ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .codigoItem = codigoItem}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Horas and Valor for the employee's AFPAI12 items in the current period and movement.
    ''' The join to AFPAI03 on the item code lets the condition filter on AFPAI03 columns.
    ''' </summary>
    Public Function MensalVerificaPrev(ByVal codigo As Integer, ByVal SQLTab As String) As List(Of Calculo)
        Try
            ' SQLTab follows a trailing And, so it must be one complete condition. Without one,
            ' the query fails and the caller gets Nothing.
            Dim sql As List(Of Calculo) = banco.Query(Of Calculo)("Select HVendes As Horas, ValVendes As Valor FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 On A12.Codemp = A3.Codemp And A12.Codfirma = A3.Codfirma And A12.Ano = A3.ANo And A12.Mes = A3.mes And A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa And A3.Codfirma = @Firma And A3.Ano = @Ano And A3.mes = @Mes And A12.Movto = @Movimento And A12.Chapa = @Codigo And " & SQLTab & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums AFPAI12 values whose AFPAI03 item has a code below 500, whose CAMPO column is 'S' and
    ''' whose CodTab is not '04'. The Desconto methods take codes of 500 and up, so the two kinds of
    ''' sum never share an item.
    ''' </summary>
    Public Function VerificaCalculoMensalVencimentoSem13(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            ' CAMPO is placed into the SQL text as is, so it must be a column or expression that
            ' is valid in this join.
            Dim resultado As Decimal = banco.Query(Of Decimal)("Select SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 On A12.Codemp = A3.Codemp And A12.Codfirma = A3.Codfirma And A12.Ano = A3.ANo And A12.Mes = A3.mes And A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa And A3.Codfirma = @Firma And A3.Ano = @Ano And A3.mes = @Mes And " & CAMPO & " = 'S' AND A3.Codvendes < 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab <> '04'", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            ' In a Decimal function, Return Nothing yields 0, so a failure looks like an employee
            ' with no matching items.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same filters as VerificaCalculoMensalVencimentoSem13 but takes codes of 500 and up.
    ''' CodTab '04' items are left to the 13 variants.
    ''' </summary>
    Public Function VerificaCalculoMensalDescontoSem13(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            Dim resultado As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab <> '04' ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Splits the discount items by RecalcularBP. This method sums those with 0, while
    ''' VerificaItemDescontoRecalculo lists the codes of those with 1 so they can be handled one by
    ''' one. Rows with any other RecalcularBP value fall into neither.
    ''' </summary>
    Public Function SomaDescontosSemRecalculo(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            Dim resultado As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab <> '04' AND A3.RecalcularBP = 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only the item codes, mapped to Item.Codigo, for discount items flagged RecalcularBP
    ''' = 1. The other filters match SomaDescontosSemRecalculo.
    ''' </summary>
    Public Function VerificaItemDescontoRecalculo(ByVal codigo As String, ByVal CAMPO As String) As List(Of Item)
        Try
            Dim resultado As List(Of Item) = banco.Query(Of Item)("SELECT A12.CODVENDES AS Codigo FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab <> '04' AND A3.RecalcularBP = 1", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Makes the same split as SomaDescontosSemRecalculo, but keeps only CodTab '04' items instead
    ''' of excluding them.
    ''' </summary>
    Public Function SomaDescontosSemRecalculo13(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            Dim resultado As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab = '04' AND A3.RecalcularBP = 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of VerificaItemDescontoRecalculo for CodTab '04' items.
    ''' </summary>
    Public Function VerificaItemDescontoRecalculo13(ByVal codigo As String, ByVal CAMPO As String) As List(Of Item)
        Try
            Dim resultado As List(Of Item) = banco.Query(Of Item)("SELECT A12.CODVENDES AS Codigo FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab = '04' AND A3.RecalcularBP = 1", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Together with VerificaCalculoMensalVencimentoSem13, this covers the earnings codes below
    ''' 500. That method sums items outside CodTab '04', and this one sums only the items in it, so
    ''' adding the two gives the full earnings total for CAMPO.
    ''' </summary>
    Public Function VerificaCalculoMensalVencimento13(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            Dim resultado As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes < 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab = '04'", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Discount counterpart of the method above: codes of 500 and up, CodTab '04' only, with no
    ''' RecalcularBP split.
    ''' </summary>
    Public Function VerificaCalculoMensalDesconto13(ByVal codigo As String, ByVal CAMPO As String) As Decimal
        Try
            Dim resultado As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI03 A3 INNER JOIN AFPAI12 A12 ON A12.Codemp = A3.Codemp AND A12.Codfirma = A3.Codfirma AND A12.Ano = A3.ANo AND A12.Mes = A3.mes AND A12.Codvendes = A3.Codvendes WHERE A3.Codemp = @Empresa AND A3.Codfirma = @Firma AND A3.Ano = @Ano AND A3.mes = @Mes AND " & CAMPO & " = 'S' AND A3.Codvendes >= 500 AND A12.Movto = @Movimento AND A12.Chapa = @Codigo AND A3.CodTab = '04' ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the distinct ProvedorPensao values, mapped to Funcionario. It keeps employees whose
    ''' AFPAI09 row has PensaoJudicial 'S' and who have an AFPAI12 item with CodTab '99' in the
    ''' current period.
    ''' </summary>
    Public Function GetPensionistas() As List(Of Calculo)
        Try
            ' The WHERE tests A7 and A12 columns, so rows without a matching AFPAI07 or AFPAI12
            ' entry are dropped despite the RIGHT and LEFT joins. Movimento is not filtered, so
            ' items from any movement count.
            Dim resultado As List(Of Calculo) = banco.Query(Of Calculo)("SELECT DISTINCT A7.ProvedorPensao AS Funcionario FROM AFPAI07 A7 RIGHT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI12 A12 ON A12.CODEMP = A7.CODEMP AND A12.CODFIRMA = A7.CODFIRMA AND A12.ANO = A7.ANO AND A12.MES = A7.MES AND A12.CHAPA = A7.CHAPA WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A12.CodTab = '99' AND ( A9.PensaoJudicial IS NOT NULL AND A9.PensaoJudicial = 'S' )", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList()
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes every AFPAI12 item of the employee in the current period and movement except those
    ''' with CodTab 30 and 31, which are kept.
    ''' </summary>
    Public Function FeriasVendidas(ByVal codigo As Integer) As Boolean
        Try
            ' The affected-row count from Execute is discarded. True means the statement ran, even
            ' if it deleted nothing, and False means it failed.
            banco.Execute("DELETE FROM AFPAI12 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND chapa = @Codigo AND CodTab <> '31' AND CodTab <> '30' AND movto = @Movimento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads Lei173 from the first row of COVID19. There is no ORDER BY, so with several rows the
    ''' one read is up to the server. An empty table or an error gives 0.
    ''' </summary>
    Public Function LeiCovid19() As Integer
        Try
            Dim result As Integer = banco.Query(Of Integer)("Select Lei173 FROM COVID19").FirstOrDefault()
            Return result
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class
