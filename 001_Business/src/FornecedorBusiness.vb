' Reads and writes supplier rows in the CADFOR table through Dapper on the inherited banco
' connection. Each query aliases COD, DV and RZSOC to CODIGO, DIGITO and RAZAOSOCIAL, so rows map
' by name onto Fornecedor. Lookups return one record or Nothing, and GetFirst, GetPrevious,
' GetNext and GetLast step through records in COD order. GeraCodigo and VerificaCodigo help pick a
' code before Insert. Read failures show a message box and return a fallback value, while Insert,
' Update and Delete signal failure only by returning False.
Imports Dapper
Public Class FornecedorBusiness
    Inherits Connection

    Public Function GetFornecedor(ByVal codigo As Integer) As Fornecedor

        Try

            ' FirstOrDefault yields Nothing when no row has this code, and the catch also returns
            ' Nothing, so only the message box tells a failed query apart from a missing supplier.
            Dim fornecedor = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO,DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR WHERE COD = @CODIGO ", New With {.CODIGO = codigo}).FirstOrDefault

            Return fornecedor

        Catch ex As Exception

            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function

    Public Function GetLast() As Fornecedor

        Try

            ' Sorting by COD descending and taking the first row gives the highest code; an empty
            ' table gives Nothing.
            Dim fornecedor = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR ORDER BY COD DESC").FirstOrDefault

            Return fornecedor

        Catch ex As Exception

            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function
    Public Function GetNome(ByVal codigo As Integer) As Fornecedor

        Try

            ' Same query as GetFornecedor; only the failure message and its Critical style differ.
            Dim fornecedor = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR WHERE COD = @CODIGO", New With {.CODIGO = codigo}).FirstOrDefault

            Return fornecedor

        Catch ex As Exception

            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)

            Return Nothing

        End Try

    End Function

    Public Function List() As List(Of Fornecedor)

        Try

            Dim fornecedor = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR ORDER BY CODIGO ASC").ToList

            Return fornecedor

        Catch ex As Exception

            ' On failure this shows a message and returns an empty list.
            MsgBox("Erro ao carregar lista de fornecedores!", MsgBoxStyle.Critical)

            Return New List(Of Fornecedor)

        End Try
    End Function
    Public Function GeraCodigo() As Integer
        Try

            ' Returns the current highest code rather than the next free one, so any increment is
            ' left to the caller; -1 marks a failed query.
            Dim codigo = banco.Query(Of Integer)("SELECT MAX(cod) FROM CADFOR").SingleOrDefault

            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código", MsgBoxStyle.Critical)

            Return -1
        End Try
    End Function


    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try

            ' COUNT(*) is 0 when the code is free and 1 or more when it is taken; the catch
            ' returns 1, so a failed check reads as an existing code.
            Dim codigos = banco.Query(Of Integer)("SELECT COUNT(*) FROM CADFOR WHERE COD = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault

            Return codigos
        Catch ex As Exception
            MsgBox("Erro ao verificar código", MsgBoxStyle.Critical)

            Return 1
        End Try

    End Function


    Public Function Insert(ByVal fornecedores As Fornecedor) As Boolean

        Try

            ' Dapper fills @CODIGO, @DIGITO and @RAZAOSOCIAL from the Fornecedor properties of the
            ' same names, so the object must already carry its code.
            banco.Execute("INSERT INTO CADFOR(COD, DV, RZSOC) VALUES (@CODIGO, @DIGITO, @RAZAOSOCIAL)", fornecedores)

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function
    Public Function Update(ByVal fornecedores As Fornecedor) As Boolean

        Try

            ' COD only selects the row, so a code cannot be changed here; a code with no row
            ' updates nothing and still returns True.
            banco.Execute("UPDATE CADFOR SET DV = @DIGITO, RZSOC = @RAZAOSOCIAL WHERE COD = @CODIGO", fornecedores)

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function Delete(ByVal fornecedores As Fornecedor) As Boolean

        Try
            ' Only CODIGO is read from the object; deleting a code that has no row still returns
            ' True.
            banco.Execute("DELETE FROM CADFOR WHERE COD = @CODIGO", fornecedores)

            Return True
        Catch ex As Exception

            Return False

        End Try

    End Function
    Public Function GetFirst() As Fornecedor
        Try


            ' Ascending order makes the first row the lowest code.
            Dim tipo = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR ORDER BY COD ASC").FirstOrDefault

            Return tipo
        Catch ex As Exception

            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Information)

            Return Nothing
        End Try

    End Function


    Public Function GetPrevious(cod As String) As Fornecedor
        Try

            ' Picks the nearest lower code: with codes 3, 5 and 8 and cod "5" this returns 3,
            ' while cod "3" finds no row and returns Nothing.
            Dim cod_res = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR  WHERE COD < @COD ORDER BY COD DESC", New With {.COD = cod}).FirstOrDefault

            Return cod_res

        Catch ex As Exception

            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function

    Public Function GetNext(cod As String) As Fornecedor

        Try

            ' Mirrors GetPrevious: with codes 3, 5 and 8 and cod "5" this returns 8, and cod "8"
            ' returns Nothing.
            Dim cod_res = banco.Query(Of Fornecedor)("SELECT COD AS CODIGO, DV AS DIGITO, RZSOC AS RAZAOSOCIAL FROM CADFOR  WHERE COD > @COD ORDER BY COD ASC", New With {.COD = cod}).FirstOrDefault

            Return cod_res

        Catch ex As Exception

            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function
End Class
