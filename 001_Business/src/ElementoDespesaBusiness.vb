' Maintains the ELEMDESP table of expense elements, keyed by CODIGO alone with no company or year
' filter. Single-record lookups return one ElementoDespesa or Nothing. GetFirst, GetPrevious,
' GetNext and GetLast step through the codes in ascending order for record-by-record browsing.
' Insert, Update and Delete pass the object itself as Dapper parameters, so its CODIGO and
' DESCRICAO properties fill the placeholders. Reads report errors in a message box and return
' Nothing, while writes return False without a message.
Imports System.Data.SqlClient
Imports Dapper

Public Class ElementoDespesaBusiness
    Inherits Connection

    Public Function GetElementoDespesa(codigo As Integer) As ElementoDespesa
        Try
            Dim elementoDespesa As ElementoDespesa = banco.Query(Of ElementoDespesa)("SELECT CODIGO,DESCRICAO FROM ELEMDESP WHERE CODIGO = @CODIGO", New With {Key .CODIGO = codigo}).
                FirstOrDefault
            Return elementoDespesa
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try

    End Function
    Public Function GetLast() As ElementoDespesa
        Try
            ' Ordering by CODIGO descending makes FirstOrDefault return the highest code, or
            ' Nothing when the table is empty.
            Dim elementoDespesa As ElementoDespesa = banco.Query(Of ElementoDespesa)("SELECT CODIGO,DESCRICAO FROM ELEMDESP ORDER BY CODIGO DESC").FirstOrDefault
            Return elementoDespesa

        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try

    End Function
    Public Function List() As List(Of ElementoDespesa)

        Try
            ' On failure this returns Nothing rather than an empty list, so callers must handle
            ' both cases.
            Dim elementoDespesas As List(Of ElementoDespesa) = banco.Query(Of ElementoDespesa)("SELECT CODIGO, DESCRICAO FROM ELEMDESP").ToList
            Return elementoDespesas


        Catch ex As Exception
            MsgBox("Erro ao carregar a lista de Elementos de Despesa!", vbInformation)
            Return Nothing
        End Try

    End Function
    Public Function Insert(elementoDespesa As ElementoDespesa) As Boolean
        Try
            banco.Execute("INSERT INTO ELEMDESP(CODIGO,DESCRICAO)VALUES(@CODIGO,@DESCRICAO)", elementoDespesa)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(elementoDespesa As ElementoDespesa) As Boolean
        Try
            ' Deleting a code that does not exist runs without error and still returns True.
            banco.Execute("DELETE FROM ELEMDESP WHERE CODIGO = @CODIGO", elementoDespesa)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function Update(elementoDespesa As ElementoDespesa) As Boolean

        Try
            banco.Execute("UPDATE ELEMDESP SET DESCRICAO = @DESCRICAO WHERE CODIGO = @CODIGO", elementoDespesa)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            ' COUNT(*) gives 0 when the code is free; a failed query returns 1, so the code is
            ' treated as taken.
            Dim qtd As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ELEMDESP WHERE CODIGO = @CODIGO", New With {Key .CODIGO = codigo}).SingleOrDefault
            Return qtd

        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function GetFirst() As ElementoDespesa
        Try
            Dim elementoDespesa As ElementoDespesa = banco.Query(Of ElementoDespesa)("SELECT CODIGO,DESCRICAO FROM ELEMDESP ORDER BY CODIGO ASC").
                                    FirstOrDefault
            Return elementoDespesa
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", vbInformation)
            Return Nothing
        End Try

    End Function

    Public Function GetPrevious(codigo As String) As ElementoDespesa
        Try
            ' Takes the largest code below the given one: with codes 1, 3 and 7, GetPrevious("3")
            ' returns 1 and GetPrevious("1") returns Nothing.
            Dim elementoDespesa As ElementoDespesa = banco.Query(Of ElementoDespesa)("SELECT CODIGO,DESCRICAO FROM ELEMDESP WHERE CODIGO < @CODIGO ORDER BY CODIGO DESC",
                                                    New With {Key .CODIGO = codigo}).FirstOrDefault
            Return elementoDespesa
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbInformation)
            Return Nothing
        End Try

    End Function

    Public Function GetNext(codigo As String) As ElementoDespesa
        Try
            ' Takes the smallest code above the given one: with codes 1, 3 and 7, GetNext("3")
            ' returns 7 and GetNext("7") returns Nothing, which marks the end of the table.
            Dim elementoDespesa As ElementoDespesa = banco.Query(Of ElementoDespesa)("SELECT CODIGO,DESCRICAO FROM ELEMDESP WHERE CODIGO > @CODIGO ORDER BY CODIGO ASC",
                                                 New With {Key .CODIGO = codigo}).FirstOrDefault
            Return elementoDespesa
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", vbInformation)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' With no declared return type the result is an Object holding the description, or Nothing
    ''' when the code is missing or the query fails.
    ''' </summary>
    Public Function GetNome(codigo As String)
        Try
            Dim descricao As String = banco.Query(Of String)("SELECT Descricao FROM ELEMDESP WHERE Codigo = @Codigo", New With {Key .Codigo = codigo}).FirstOrDefault
            Return descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try

    End Function

End Class
