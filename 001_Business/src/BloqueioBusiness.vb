' Queries block records for the current [Shared] company, firm, year and month. List reads the
' CHAPA/CODVENDES pairs from AFWAI77 as Funcionario and Item, and VerificaBloqueioFuncao counts
' ItemBloqueadoFuncao rows for one function and item.
Imports Dapper

Public Class BloqueioBusiness
    Inherits Connection

    Public Function List() As List(Of Bloqueio)
        Try
            Dim result As List(Of Bloqueio) = banco.Query(Of Bloqueio)("SELECT chapa as Funcionario, codvendes as Item FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao listar itens bloquados!", 16, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A result of 0 means the item is not blocked for the function. An error returns 1,
    ''' so the item is treated as blocked.
    ''' </summary>
    Public Function VerificaBloqueioFuncao(item As Integer, funcao As Integer) As Integer
        Try
            ' COUNT(*) always returns exactly one row, so SingleOrDefault yields the count itself.
            ' Two rows for the same function and item give 2, not 1.
            Dim bloqueio As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ItemBloqueadoFuncao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CodFuncao = " & funcao & " AND Item = " & item).SingleOrDefault
            Return bloqueio
        Catch ex As Exception
            MsgBox("Erro ao verificar bloqueio do item na função!", 16)
            Return 1
        End Try
    End Function
End Class
