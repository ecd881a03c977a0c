' Reads and writes per-band (FAIXA) values in the ProgressaoHorizontal table for the company,
' firm, year and month held in [Shared], so every query and command here is scoped to that current
' period and those values must be set before any call. Reads go through banco with Dapper and map
' the FAIXA column to Codigo. They also support record-by-record browsing: GetFirst and GetLast
' give the ends, and GetPrevious and GetNext step from a known band. Read failures show a message
' box and return Nothing or a sentinel value, while write failures return False without a message.
' VerificaFaixaAFPAI07 and UpdateAFPAI07 reach the AFPAI07 table through its FXSAL band column.
Imports System.Data.SqlClient
Imports Dapper
Public Class ProgressaoHorizontalBusiness
    Inherits Connection

    Public Function [Get](ByVal faixaSalarial As String) As ProgressaoHorizontal
        Try
            ' Selects only Valor, so the other properties of the returned object keep their
            ' defaults; when the current period has no such band, FirstOrDefault yields Nothing.
            Return banco.Query(Of ProgressaoHorizontal)("Select Valor FROM progressaohorizontal WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And FAIXA = @FaixaSalarial",
                                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .FaixaSalarial = faixaSalarial}).FirstOrDefault
        Catch ex As Exception
            ' The exception is swallowed after the message, so a caller cannot tell a failed query
            ' from a missing band, because both return Nothing.
            MsgBox("Erro ao carregar Progressao Horizontal!", MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Obter o último registro
    ''' </summary>
    ''' <returns>objeto progressao horizontal</returns>
    Public Function GetLast() As ProgressaoHorizontal
        Try
            ' Sorting by FAIXA descending and taking the first row gives the highest band of the
            ' period; an empty period yields Nothing.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                             "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES " +
                                             "ORDER BY FAIXA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As ProgressaoHorizontal
        Try
            ' Same columns as GetLast but in ascending order, so the lowest band comes back;
            ' together the two give the bounds for GetPrevious and GetNext navigation.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                             "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES " +
                                             "ORDER BY FAIXA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    Public Function GetPrevious(ByVal faixa As String) As ProgressaoHorizontal
        Try
            ' Takes the nearest band strictly below faixa. With bands 01, 03 and 05,
            ' GetPrevious("03") keeps only 01 and returns it, and GetPrevious("01") finds no row
            ' and returns Nothing, which marks the start of the list.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                             "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND FAIXA < @FAIXA " +
                                             "ORDER BY FAIXA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = faixa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ByVal faixa As String) As ProgressaoHorizontal
        Try
            ' Mirrors GetPrevious. With bands 01, 03 and 05, GetNext("03") keeps only 05 and
            ' returns it, and GetNext("05") returns Nothing at the end; the comparison follows the
            ' FAIXA column's own ordering.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                             "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND FAIXA > @FAIXA " +
                                             "ORDER BY FAIXA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = faixa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetProgressaoHorizontal(ByVal Faixa As String) As ProgressaoHorizontal
        Try
            ' Exact match on the band that returns all four mapped columns, whereas Get fills only
            ' Valor.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                          "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND FAIXA = @Faixa",
                                          New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = Faixa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Progressão Horizontal!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of ProgressaoHorizontal)
        Try
            ' Rows come back in no set order because there is no ORDER BY; a period with no rows
            ' gives an empty list, and an error gives Nothing.
            Return banco.Query(Of ProgressaoHorizontal)("SELECT FAIXA AS CODIGO, VALOR, LeiReferencia, Observacao FROM ProgressaoHorizontal " +
                                        "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES",
                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaCodigo(ByVal Faixa As String) As Integer
        Try
            ' COUNT(*) always returns one row, so the result is 0 or the number of rows holding
            ' this band in the period, and a nonzero value shows the band is already taken.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM ProgressaoHorizontal " +
                                        "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @Faixa",
                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = Faixa}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa!", MsgBoxStyle.Critical)
            ' Returning 1 on error makes a failed check read the same as "band already exists".
            Return 1
        End Try
    End Function

    Public Function VerificaProgressaoHorizontal(ByVal faixa As String) As String
        Try
            ' Returns the band text if the row exists and Nothing if it does not; SingleOrDefault
            ' throws when more than one row matches, which lands in the Catch.
            Return banco.Query(Of String)("SELECT Faixa FROM ProgressaoHorizontal " +
                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @faixa",
                                          New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = faixa}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial!", MsgBoxStyle.Critical)
            ' The Integer 1 is converted to the string "1", so on failure the caller gets a
            ' non-empty value, as if the band existed.
            Return 1
        End Try
    End Function

    Public Function VerificaFaixaAFPAI07(ByVal faixa As String) As Integer
        Try
            ' Counts AFPAI07 rows of the current period whose FXSAL equals faixa, returning 0 when
            ' none match and 1 on error, by the same rule as VerificaCodigo.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FXSAL = @faixa",
                                          New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Faixa = faixa}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function UpdateAFPAI07(ByVal faixa As String, valor As Decimal) As Boolean
        Try
            ' FXSAL is set to the same value the WHERE clause matches, so only SALARIO actually
            ' changes, for every AFPAI07 row of the period on this band.
            banco.Execute("UPDATE AFPAI07 SET FXSAL = @faixa, SALARIO = @valor WHERE CodEmp = @Empresa" +
                          " AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes" &
                          " AND FXSAL = @faixa",
                          New With {.Faixa = faixa, .Valor = valor, .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes})
            ' The affected-row count from Execute is ignored, so True comes back even when no row
            ' had this band.
            Return True
        Catch ex As Exception
            ' Unlike the reads, this shows no message box, so the caller must report the False.
            Return False
        End Try
    End Function

    Public Function Insert(ByVal progressao As ProgressaoHorizontal) As Boolean
        Try
            ' ISO 8601 text, which the server reads the same under any date format.
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from the object exposes its properties as parameters, which
            ' supplies @Codigo, @Valor, @LeiReferencia and @Observacao. The Adds below then
            ' provide the period keys and the audit fields that the object does not carry.
            Dim parametros As New DynamicParameters(progressao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            parametros.Add("Ano", [Shared].Ano)
            parametros.Add("Mes", [Shared].Mes)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Datahora", datahora)
            ' Codigo is written into the Faixa column, matching the FAIXA AS CODIGO alias in the
            ' reads, so a record read by this class can be saved back with the same band.
            banco.Execute("INSERT INTO ProgressaoHorizontal ( CodEmp, CodFirma, Ano, Mes, Faixa, Valor, LeiReferencia, Observacao, Maquina, Usuario, Datahora ) " &
                           "VALUES ( @Empresa, @Firma, @Ano, @Mes, @Codigo, @Valor, " &
                           "@LeiReferencia, @Observacao, @Maquina, @Usuario, @Datahora)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal progressao As ProgressaoHorizontal) As Boolean
        Try
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(progressao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            parametros.Add("Ano", [Shared].Ano)
            parametros.Add("Mes", [Shared].Mes)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Datahora", datahora)
            ' Faixa is the key and is not in the SET list, so Update cannot change a band's code;
            ' Maquina, Usuario and DataHora are restamped on each save.
            banco.Execute("UPDATE ProgressaoHorizontal SET valor = @Valor, LeiReferencia = @LeiReferencia, Observacao = @Observacao, " &
                          "Maquina = @Maquina, Usuario = @Usuario, DataHora = @Datahora " &
                          "WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes" &
                          " AND Faixa = @Codigo", parametros)
            ' True does not mean a row changed: a Codigo with no row in the period updates nothing
            ' and still returns True.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(ByVal progressao As ProgressaoHorizontal) As Boolean
        Try
            Dim parametros As New DynamicParameters(progressao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            parametros.Add("Ano", [Shared].Ano)
            parametros.Add("Mes", [Shared].Mes)
            ' Removes this band of the current period, with the band read from the object's Codigo.
            banco.Query("DELETE FROM ProgressaoHorizontal WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FAIXA = @CODIGO", parametros)
            ' True is returned whether or not any row matched the band.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
