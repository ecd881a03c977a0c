' Maintains MovimentoCadastro records, each identified by its number within the company, firm,
' year and month held in [Shared]. GetFirst, GetLast, GetPrevious and GetNext give
' record-by-record navigation. Each orders by MOVIMENTO and takes the first row, returning Nothing
' past either end or on error. Insert, Update and Delete take the period key from [Shared] and the
' number, description and type from the passed object, returning False on any exception.
' VerificaMovimento is an existence count, and GetDescricao reads whichever record
' [Shared].Movimento currently selects.
Imports Dapper

Public Class MovimentoCadastroBusiness
    Inherits Connection

    Public Function GetMovimento(movimento As Integer) As MovimentoCadastro
        Try
            Dim query As String = "SELECT Movimento, Descricao, Data, Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES AND MOVIMENTO = @MOVIMENTO"
            ' FirstOrDefault yields Nothing when the number does not exist in the current period.
            Dim retorno As MovimentoCadastro = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes, .MOVIMENTO = movimento}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As MovimentoCadastro
        Try
            ' Descending order makes the first row the highest number. For example, with 1, 2 and
            ' 5 stored, this returns 5.
            Dim query As String = "SELECT Movimento, Descricao, Data, Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES ORDER BY MOVIMENTO DESC"
            Dim retorno As MovimentoCadastro = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As MovimentoCadastro
        Try
            ' Ascending order returns the lowest number. With 1, 2 and 5 stored, this returns 1.
            Dim query As String = "SELECT Movimento, Descricao, Data, Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES ORDER BY MOVIMENTO ASC"
            Dim retorno As MovimentoCadastro = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Carregar primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(movimento As String) As MovimentoCadastro
        Try
            ' A strict less-than with descending order gives the nearest lower record. From 5 with
            ' 1, 2 and 5 stored the result is 2, and from 1 it is Nothing.
            Dim query As String = "SELECT Movimento, Descricao, Data, Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES AND MOVIMENTO < @MOVIMENTO ORDER BY MOVIMENTO DESC"
            Dim retorno As MovimentoCadastro = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes, .MOVIMENTO = movimento}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetNext(movimento As String) As MovimentoCadastro
        Try
            ' The mirror of GetPrevious. From 2 the result is 5, and from 5 it is Nothing.
            Dim query As String = "SELECT Movimento, Descricao, Data, Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES AND MOVIMENTO > @MOVIMENTO ORDER BY MOVIMENTO ASC"
            Dim retorno As MovimentoCadastro = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes, .MOVIMENTO = movimento}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of MovimentoCadastro)
        Try
            ' ISNULL turns a NULL Tipo into an empty string in this list only. The single-record
            ' reads return Tipo as stored.
            Dim query As String = "SELECT Movimento, Descricao, Data, ISNULL(Tipo, '') AS Tipo FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Ano = @ANO AND MES = @MES ORDER BY MOVIMENTO DESC"
            Dim retorno As List(Of MovimentoCadastro) = banco.Query(Of MovimentoCadastro)(query, New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes}).ToList
            Return retorno
        Catch ex As Exception
            ' Unlike the navigation reads, a failure here shows no message and simply yields
            ' Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DATA is not taken from the object. It is stamped with the local time of the save as
    ''' ISO 8601 text, read the same under any date format.
    ''' </summary>
    Public Function Insert(movimento As MovimentoCadastro) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The date is embedded as text, while number, description and type bind from the
            ' properties of movimento by name.
            banco.Execute("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO, DATA, Tipo) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ",@movimento,@descricao,'" & data & "',@tipo)", movimento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(movimento As MovimentoCadastro) As Boolean
        Try
            ' Update also restamps DATA, so the column holds the time of the last save rather than
            ' of creation.
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim Descricao = movimento.Descricao
            ' Only description, date and type change. The number on the object selects the row,
            ' and no match still returns True.
            banco.Execute("UPDATE MovimentoCadastro SET DESCRICAO = @Descricao, DATA = '" & data & "', Tipo = @tipo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVIMENTO = @MOVIMENTO", movimento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(movimento As MovimentoCadastro) As Boolean
        Try
            ' The statement runs through Query, which buffers by default, so it executes here. Its
            ' empty result is discarded, and True is returned even when no row matched.
            banco.Query("DELETE FROM MovimentoCadastro WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVIMENTO = @MOVIMENTO", movimento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The count filters on company, firm, year, month and number. On error it
    ''' returns 1 after a message, the same result as one existing record.
    ''' </summary>
    Public Function VerificaMovimento(movimento As Integer)
        Try
            ' COUNT(*) always yields one row, so SingleOrDefault returns the count itself: 0 when
            ' the number is free in the period.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM MovimentoCadastro WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND MOVIMENTO = @MOVIMENTO ", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = [Shared].Ano, .MES = [Shared].Mes, .MOVIMENTO = movimento}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Movimento!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Year and month come from the arguments rather than [Shared], while company and firm still
    ''' come from [Shared].
    ''' </summary>
    Public Function VerificaMovimentoID(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            ' Returns dynamic rows holding the number and description of every other record in
            ' that month. The list is empty when the given number is the only record, and Nothing
            ' on error.
            Dim retorno = banco.Query("SELECT M.MOVIMENTO, M.DESCRICAO FROM MovimentoCadastro M WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVIMENTO <> @Movimento", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetDescricao()
        Try
            ' The record is selected by [Shared].Movimento, so that value must be set first. The
            ' result is a dynamic row with DESCRICAO and Tipo, or Nothing when absent or on error.
            Dim retorno = banco.Query("SELECT DESCRICAO, Tipo FROM MovimentoCadastro WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVIMENTO = @Movimento", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
