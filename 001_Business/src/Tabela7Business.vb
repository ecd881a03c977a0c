''' <summary>
''' Reads Tabela7 in the FolhaAuxiliar database as code and description pairs, with List ordered by
''' Codigo. GetNome returns the Descricao column, not a name column, of the first row with the given
''' code. It returns Nothing when the code is missing or after a query error, which is shown in a
''' message box.
''' </summary>
Public Class Tabela7Business
    Inherits Connection

    Public Function List() As List(Of Tabela7)
        Try
            Dim l = banco.Query(Of Tabela7)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela7 ORDER BY Codigo").ToList
            Return l
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(codigo As String)
        Try
            Dim l = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela7 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class
