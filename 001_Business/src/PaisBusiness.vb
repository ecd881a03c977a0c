' Reads country codes and descriptions from Tabela6 in the FolhaAuxiliar database, addressed by
' its three-part name through the inherited banco connection.
Imports Business.Connection
Imports Dapper

Public Class PaisBusiness
    Inherits Connection

    Public Function List() As List(Of Pais)
        Try

            ' There is no ORDER BY, so rows come back in whatever order the server returns.
            Dim pais As List(Of Pais) = banco.Query(Of Pais)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela6").ToList
            Return pais

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(ByVal codigo As String)

        Try

            ' An unknown code gives Nothing. The result is typed Object because the function has
            ' no As clause.
            Dim SinglePais As String = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela6 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return SinglePais
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class
