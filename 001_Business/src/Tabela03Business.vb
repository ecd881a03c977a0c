''' <summary>
''' Reads Tabela03 in the FolhaAuxiliar database. List returns every row with its name, description
''' and start and end dates, ordered by Codigo. GetNome gives the Nome of the first row with the
''' given code. Neither method filters by the session or by the dates. A missing code yields
''' Nothing, and an error shows a message box and also yields Nothing.
''' </summary>
Public Class Tabela03Business
    Inherits Connection

    Public Function List() As List(Of Tabela03)
        Try
            Dim l = banco.Query(Of Tabela03)("SELECT Codigo, Nome, Descricao, DataInicio, DataTermino FROM [FolhaAuxiliar].[dbo].Tabela03 ORDER BY Codigo").ToList
            Return l
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(codigo As String)
        Try
            Dim l = banco.Query(Of String)("SELECT Nome FROM [FolhaAuxiliar].[dbo].Tabela03 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class
