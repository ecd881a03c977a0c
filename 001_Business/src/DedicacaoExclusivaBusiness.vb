' Maintains exclusive-dedication records in the DedicacaoExclusiva table for the current company
' and firm (Shared.Empresa and Shared.Firma). Each record is identified by chapa, digito and
' exercicio, and chapa is exposed to callers as Codigo. The navigation methods move one employee
' (chapa) at a time and return that employee's earliest exercicio row. GetDedicacaoExclusiva then
' lists every exercicio for the chosen chapa. Insert, Update and Delete build their parameters
' from the object and add the company and firm, returning False on any error.
Imports Dapper

Public Class DedicacaoExclusivaBusiness
    Inherits Connection

    Public Function Getlast() As DedicacaoExclusiva

        Try
            ' The ordering takes the highest chapa and, within it, the earliest exercicio. For
            ' example, chapa 12 with 2020 and 2021 plus chapa 15 with 2019 returns 15/2019.
            Dim query As String = "SELECT Chapa AS Codigo, Digito, Exercicio " &
                                  "FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma " &
                                  "ORDER BY chapa DESC, Exercicio ASC"

            Dim result As DedicacaoExclusiva = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma}).FirstOrDefault

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function GetFirst() As DedicacaoExclusiva

        Try
            Dim query As String = "SELECT Chapa AS Codigo, Digito, Exercicio " &
                                  "FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma " &
                                  "ORDER BY chapa ASC, Exercicio ASC"

            Dim result As DedicacaoExclusiva = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma}).FirstOrDefault

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Because the test is chapa &gt; codigo, any other exercicio rows of the current chapa are
    ''' skipped, so each call moves to the next employee.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer) As DedicacaoExclusiva

        Try
            Dim query As String = "SELECT Chapa AS Codigo, Digito, Exercicio " &
                                  "FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma " &
                                  "AND chapa > @Codigo " &
                                  "ORDER BY chapa ASC, Exercicio ASC"

            Dim result As DedicacaoExclusiva = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma, codigo}).FirstOrDefault

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function GetPrevious(ByVal codigo As Integer) As DedicacaoExclusiva

        Try
            ' Mirror of GetNext: the nearest lower chapa, and within it the earliest exercicio.
            Dim query As String = "SELECT Chapa AS Codigo, Digito, Exercicio " &
                                  "FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma " &
                                  "AND chapa < @Codigo " &
                                  "ORDER BY chapa DESC, Exercicio ASC"

            Dim result As DedicacaoExclusiva = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma, codigo}).FirstOrDefault

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns all of one employee's exercicio rows in year order. The list is empty if the
    ''' employee has none, and Nothing on error.
    ''' </summary>
    Public Function GetDedicacaoExclusiva(ByVal codigo As Integer) As List(Of DedicacaoExclusiva)

        Try
            Dim query As String = "SELECT Chapa AS Codigo, Digito, Exercicio " &
                                  "FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma " &
                                  "AND chapa = @Codigo " &
                                  "ORDER BY Exercicio ASC"

            Dim result As List(Of DedicacaoExclusiva) = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma, codigo}).ToList

            Return result
        Catch ex As Exception
            MsgBox("Erro ao Listar Dedicação Exclusiva!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function ListFuncionario() As List(Of DedicacaoExclusiva)

        Try
            ' DISTINCT collapses the several exercicio rows of one employee into a single row of
            ' chapa and name. Employees without a matching AFPAI09 row in the same company and
            ' firm are dropped by the inner join.
            Dim query As String = "SELECT DISTINCT D.Chapa AS Codigo, A9.NOME FROM DedicacaoExclusiva D " &
                                  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = D.codemp AND A9.CODFIRMA = D.codfirma AND A9.CHAPA = D.chapa " &
                                  "WHERE D.codemp = @Empresa AND D.codfirma = @Firma"

            Dim result As List(Of DedicacaoExclusiva) = banco.Query(Of DedicacaoExclusiva)(query, New With {[Shared].Empresa, [Shared].Firma}).ToList

            Return result
        Catch ex As Exception
            MsgBox("Erro ao Listar Dedicação Exclusiva!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function Insert(ByVal dedicacao As DedicacaoExclusiva) As Boolean

        Try
            ' DynamicParameters picks up the object's own properties (Codigo, Digito, Exercicio).
            ' Empresa and Firma are added because the object does not carry the company scope.
            Dim parametros As New DynamicParameters(dedicacao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            banco.Execute("INSERT INTO DedicacaoExclusiva " &
                          "( codemp, codfirma, chapa, digito, exercicio ) " &
                          "VALUES ( @Empresa, @Firma, @Codigo, @Digito, @Exercicio )", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(ByVal dedicacao As DedicacaoExclusiva) As Boolean

        Try
            Dim dataAtualizacao As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            Dim parametros As New DynamicParameters(dedicacao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            ' Only exercicio changes. The row is found by its old value, passed as ExercicioAnt,
            ' so the object must carry both the old and new exercicio, or nothing is updated.
            banco.Execute("UPDATE DedicacaoExclusiva " &
                          "SET exercicio = @exercicio " &
                          "WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo " &
                          "AND digito = @Digito AND exercicio = @ExercicioAnt", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(ByVal dedicacao As DedicacaoExclusiva) As Boolean

        Try
            Dim parametros As New DynamicParameters(dedicacao)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            ' The delete matches the full key of company, firm, chapa, digito and exercicio. It
            ' returns True even when no row matched.
            banco.Execute("DELETE FROM DedicacaoExclusiva " &
                                  "WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo " &
                                  "AND digito = @Digito AND exercicio = @exercicio", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function ContarDedicacaoExclusiva(ByVal codigo As Integer, ByVal exercicio As Integer) As Integer

        Try
            ' A nonzero count means this chapa already has the given exercicio in the current
            ' company and firm. COUNT(*) always yields one row, so SingleOrDefault is safe here,
            ' and an error comes back as 0.
            Dim query As String = "Select count(*) From DedicacaoExclusiva where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio = @exercicio"
            Dim count As Integer = banco.Query(Of Integer)(query, New With {[Shared].Empresa, [Shared].Firma, codigo, exercicio}).SingleOrDefault

            Return count
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
