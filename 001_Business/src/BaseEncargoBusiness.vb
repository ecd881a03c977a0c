' Reads and writes BaseEncargos rows through Dapper on the inherited banco connection, filtered by
' the company and firm in [Shared] and, in every method except Verifica, by its year and month
' too. The read methods share one projection (CODIGO, FUNCIONARIO, DIGITO, SECAO, DESCRICAO,
' SALARIO), which Dapper maps onto BaseEncargo by column name. GetFirst, GetPrevious, GetNext and
' GetLast use it to page through records ordered by CHAPA. Writes take a BaseEncargo whose CODIGO
' is the CHAPA key. Most read failures show a MsgBox and return Nothing, while write failures
' return False without a message.
Imports Dapper

Public Class BaseEncargoBusiness : Inherits Connection

    ''' <summary>
    ''' Reads from AFPAI07 instead of BaseEncargos, with the same projection, so a CHAPA that has no
    ''' BaseEncargos row yet can still be read for the current period. It returns Nothing when no
    ''' row matches or when the query fails.
    ''' </summary>
    Public Function GetFuncionarioBaseEncargo(codigo As Integer) As BaseEncargo
        Try
            ' The LEFT JOINs keep the row when AFPAI09 or AFPAI35 has no match, and FUNCIONARIO or
            ' DESCRICAO then come back null. AFPAI35 is matched on the period and SECAO, but
            ' AFPAI09 only on company, firm and CHAPA.
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME AS FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE" & vbTab & "A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A7.CHAPA = @CODIGO ", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the stored BaseEncargos row for this CHAPA in the current period. The WHERE covers the
    ''' same company, firm, year, month and CHAPA key that Update and Delete use.
    ''' </summary>
    Public Function GetBaseEncargo(codigo As Integer) As BaseEncargo
        Try
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT b.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,b.DIGITO,b.SECAO,A35.DESCRICAO,b.SALARIO FROM BaseEncargos b LEFT JOIN AFPAI09 A9 ON b.CODEMP = A9.CODEMP AND b.CODFIRMA = A9.CODFIRMA AND b.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON b.CODEMP = A35.CODEMP AND b.CODFIRMA = A35.CODFIRMA AND b.ANO = A35.ANO AND b.MES = A35.MES AND b.SECAO = A35.SECAO WHERE b.CODEMP = @EMPRESA AND b.CODFIRMA = @FIRMA AND b.ANO = @ANO AND b.MES = @MES AND b.CHAPA = @CODIGO ", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As BaseEncargo
        Try
            ' Descending order on the CODIGO alias plus FirstOrDefault gives the highest CHAPA of
            ' the period. For example, among 100, 205 and 310 it returns 310, and an empty period
            ' gives Nothing.
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM BaseEncargos A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES order by codigo desc", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every row of the current period, highest CHAPA first. Unlike the single-row readers
    ''' it shows no message, and a failure returns Nothing rather than an empty list, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Function List() As List(Of BaseEncargo)
        Try
            Return banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM BaseEncargos A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES order by codigo desc", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(baseEncargo As BaseEncargo) As Boolean
        Try
            ' A DynamicParameters built from the object exposes its properties (CODIGO, DIGITO,
            ' SECAO, SALARIO) as parameters. The period keys are then added from [Shared], so the
            ' caller never sets them.
            Dim parametros As New DynamicParameters(baseEncargo)
            parametros.Add("EMPRESA", [Shared].Empresa)
            parametros.Add("FIRMA", [Shared].Firma)
            parametros.Add("ANO", [Shared].Ano)
            parametros.Add("MES", [Shared].Mes)
            ' A duplicate key or any other database error lands in the Catch and becomes False.
            ' verificaCodigo can be called first to find out whether the row already exists.
            banco.Execute("INSERT INTO BASEENCARGOS (CODEMP,CODFIRMA,ANO,MES,CHAPA,DIGITO,SECAO,SALARIO)VALUES(@EMPRESA,@FIRMA,@ANO,@MES,@CODIGO,@DIGITO,@SECAO,@SALARIO)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(baseEncargo As BaseEncargo) As Boolean
        Try
            Dim parametros As New DynamicParameters(baseEncargo)
            parametros.Add("EMPRESA", [Shared].Empresa)
            parametros.Add("FIRMA", [Shared].Firma)
            parametros.Add("ANO", [Shared].Ano)
            parametros.Add("MES", [Shared].Mes)
            ' Only DIGITO, SECAO and SALARIO change, while CHAPA and the period identify the row.
            ' True means no exception was raised, even if no row matched.
            banco.Query("UPDATE BASEENCARGOS SET DIGITO = @DIGITO,SECAO = @SECAO,SALARIO = @SALARIO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CHAPA = @CODIGO ", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(baseEncargo As BaseEncargo) As Boolean
        Try
            Dim parametros As New DynamicParameters(baseEncargo)
            parametros.Add("EMPRESA", [Shared].Empresa)
            parametros.Add("FIRMA", [Shared].Firma)
            parametros.Add("ANO", [Shared].Ano)
            parametros.Add("MES", [Shared].Mes)
            ' Only CODIGO from the object and the period keys select the row. The other bound
            ' properties play no part in the DELETE.
            banco.Execute("DELETE FROM BASEENCARGOS WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CHAPA = @CODIGO", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GetFirst() As BaseEncargo
        Try
            ' Ascending order gives the lowest CHAPA of the period, which is the starting point
            ' for stepping forward with GetNext.
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM BaseEncargos A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES order by codigo", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(chapa As String) As BaseEncargo
        Try
            ' Selects rows strictly below the given CHAPA, nearest first. With 100, 205 and 310
            ' stored, GetPrevious("205") returns 100 and GetPrevious("100") returns Nothing.
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM BaseEncargos A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES and A7.CHAPA < @codigo order by codigo desc", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = chapa}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(chapa As String) As BaseEncargo
        Try
            ' Mirrors GetPrevious: it selects rows strictly above the given CHAPA in ascending
            ' order. So GetNext("205") returns 310 and GetNext("310") returns Nothing.
            Dim item As BaseEncargo = banco.Query(Of BaseEncargo)("SELECT A7.CHAPA AS CODIGO,A9.NOME as FUNCIONARIO,A7.DIGITO,A7.SECAO,A35.DESCRICAO,A7.SALARIO FROM BaseEncargos A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES and A7.chapa > @codigo order by codigo asc", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = chapa}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function Verifica(chapa As String) As String
        Try
            ' Looks up AFPAI09 by company, firm and CHAPA only, with no year or month. For a
            ' String result Dapper reads the first selected column, so the value returned is
            ' DIGITO, and Nothing means no such CHAPA.
            Dim item As String = banco.Query(Of String)("SELECT DIGITO,NOME FROM AFPAI09 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CHAPA = @CHAPA ", New With {Key .empresa = [Shared].Empresa, .firma = [Shared].Firma, .chapa = chapa}).FirstOrDefault
            Return item
        Catch ex As Exception
            MsgBox("Código de funcionário não encontrado!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function verificaCodigo(chapa As String, digito As String) As Integer
        Try
            ' Counts rows of the current period with this CHAPA and DIGITO. 0 means the pair is
            ' not yet stored, and 1 or more means a row already exists.
            Dim item As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM BaseEncargos WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND chapa = @chapa AND digito = @digito AND mes = @mes AND ano = @ano", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .ano = [Shared].Ano, Key .mes = [Shared].Mes, Key .chapa = chapa, Key .digito = digito}).FirstOrDefault
            Return item
        Catch ex As Exception
            ' Any exception returns 10 instead of a count, and a caller that tests for a value
            ' above zero treats this the same as an existing row.
            Return 10
        End Try
    End Function
End Class
