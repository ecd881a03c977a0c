' Maintains the CBO table and browses it record by record, and also queries the CBO copy in
' FolhaAuxiliar for lookups. GetFirst, GetLast, GetPrevious and GetNext move through records in
' CODIGO order, and each returns Nothing when no record lies in that direction. Read errors in the
' navigation methods show a message box. Writes report success or failure only as a Boolean.
Imports Dapper
Imports System.Data.SqlClient

Public Class CBOBusiness
    Inherits Connection

    Public Function GetCBO(codigo As Integer) As CBO
        Try
            Dim CBO As CBO = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO WHERE CODIGO = @CODIGO", New With {.CODIGO = codigo}).FirstOrDefault()
            Return CBO
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As CBO
        Try
            Dim CBO As CBO = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO ORDER BY CODIGO DESC").FirstOrDefault()
            Return CBO
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetSingle(codigo As String) As String
        Try
            ' Dapper maps only the first column into a String, so TIPO is read but discarded and
            ' only DESCRICAO is returned. If no code matches, the result is Nothing, while a query
            ' error gives an empty string.
            Dim descricao As String = banco.Query(Of String)("SELECT DESCRICAO,TIPO FROM CBO WHERE CODIGO = @CODIGO ", New With {.CODIGO = codigo}).FirstOrDefault()
            Return descricao

        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetSingleFolhaAuxiliar(codigo As String) As String
        Try
            ' Only rows of type Ocupação or Família count. If the code matches more than one such
            ' row, SingleOrDefault throws, and the caller gets an empty string just as for an
            ' error.
            Dim descricao As String = banco.Query(Of String)("SELECT DESCRICAO FROM [FolhaAuxiliar].[dbo].CBO WHERE CODIGO = @CODIGO AND (TIPO = 'Ocupação' OR TIPO = 'Família') ", New With {.CODIGO = codigo}).SingleOrDefault()
            Return descricao

        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function List() As List(Of CBO)
        Try
            Dim result As List(Of CBO) = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO").ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListFolhaAuxiliar(gbTela As String) As List(Of CBO)
        Try
            Dim result As New List(Of CBO)
            ' The form name picks the sort order. Any other name returns the empty list created
            ' above.
            If gbTela = "CadastroAutonomoForm" Then
                result = banco.Query(Of CBO)("SELECT Codigo, Descricao, Tipo FROM [FolhaAuxiliar].[dbo].CBO ORDER BY DESCRICAO").ToList()
            ElseIf gbTela = "CadastroCargosFuncoesForm" Then
                ' Ocupação rows come first, then Família, then Sinonimo, each sorted by
                ' description. A Tipo outside these three gets a null rank, which SQL Server sorts
                ' ahead of all of them.
                result = banco.Query(Of CBO)("SELECT Codigo, Descricao, Tipo FROM [FolhaAuxiliar].[dbo].CBO ORDER BY CASE Tipo WHEN 'Ocupação' THEN 1 WHEN 'Família' THEN 2 WHEN 'Sinonimo' THEN 3 END, Descricao").ToList()
            End If
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Delete(cbo As CBO) As Boolean
        Try
            banco.Execute("DELETE FROM CBO WHERE CODIGO = @CODIGO", cbo)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Dim total As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM CBO WHERE CODIGO = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault()

            Return total
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            ' When the check fails, it reports 1, so the code looks already taken and a caller
            ' that rejects duplicates will not insert.
            Return 1
        End Try
    End Function

    Public Function Insert(cbo As CBO) As Boolean
        Try

            banco.Execute("INSERT INTO CBO(CODIGO,DESCRICAO,TIPO)VALUES(@CODIGO,@DESCRICAO,@TIPO)", cbo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Updade(cbo As CBO) As Boolean
        Try
            ' CODIGO is the key and is never changed by this method. Only DESCRICAO and TIPO are
            ' rewritten.
            banco.Execute("UPDATE CBO SET DESCRICAO = @DESCRICAO, TIPO = @TIPO WHERE CODIGO = @CODIGO", cbo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetFirst() As CBO
        Try
            Dim CBO As CBO = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO ORDER BY CODIGO ASC").FirstOrDefault()
            Return CBO
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As String) As CBO
        Try
            ' Sorting descending and taking the first row gives the nearest lower code. For
            ' example, with codes 10, 20 and 30, passing 30 returns 20, and passing 10 returns
            ' Nothing.
            Dim CBO As CBO = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO WHERE CODIGO < @CODIGO ORDER BY CODIGO DESC", New With {.CODIGO = codigo}).FirstOrDefault()
            Return CBO
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As String) As CBO
        Try
            Dim CBO As CBO = banco.Query(Of CBO)("SELECT CODIGO,DESCRICAO,TIPO FROM CBO WHERE CODIGO > @CODIGO ORDER BY CODIGO ASC", New With {.CODIGO = codigo}).FirstOrDefault()
            Return CBO
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
End Class
