''' <summary>
''' Reads Tabela25 in the FolhaAuxiliar database as code and description pairs. List has no ORDER
''' BY, so the rows come back in whatever order the database returns them. GetNome returns the
''' Descricao column of the first row with the given code. It returns Nothing when the code is
''' missing or after an error message.
''' </summary>
Public Class Tabela25Business
    Inherits Connection

    Public Function List() As List(Of Tabela25)
        Try
            Dim l = banco.Query(Of Tabela25)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela25").ToList
            Return l
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(codigo As String)
        Try
            Dim l = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela25 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class
