' Reads the CodigoTabela table of the FolhaAuxiliar database in three ways: a description by code,
' the whole list, or a count that checks whether a code exists.
Imports Dapper
Imports Model
Public Class CodigoTabelaBusiness
     Inherits Connection

    ''' <summary>
    ''' Returns Nothing when no row matches and an empty string when the query throws.
    ''' </summary>
    Public Function GetNome(Codigo As String) As String
        Try
            Const sql As String = "SELECT Descricao FROM [FolhaAuxiliar].[dbo].CodigoTabela WHERE Codigo = @Codigo"
            Return banco.Query(Of String)(sql, New With {.Codigo = Codigo}).FirstOrDefault
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Public Function List() As List(Of CodigoTabela)
        Try
            ' Obs is aliased to Observacao so Dapper fills the CodigoTabela property of that name.
            Const sql As String = "SELECT Codigo, Descricao, Obs AS Observacao FROM [FolhaAuxiliar].[dbo].CodigoTabela ORDER BY Codigo"
            Return banco.Query(Of CodigoTabela)(sql).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns how many rows carry the code, so 0 means absent and any positive count means
    ''' present. A failure also returns 0 after the message box, so callers see it as absent.
    ''' </summary>
    Public Function VerificaCodigoTabela(Codigo As Integer) As Integer
        Try
            Const sql As String = "SELECT COUNT (*) FROM [FolhaAuxiliar].[dbo].CodigoTabela WHERE Codigo = @Codigo"
            Return banco.Query(Of Integer)(sql, New With {.Codigo = Codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Código Tabela!", 16)
            Return 0
        End Try
    End Function
End Class
