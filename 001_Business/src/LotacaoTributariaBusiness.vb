Imports Dapper

Public Class LotacaoTributariaBusiness
    Inherits Connection
    ''' <summary>
    ''' Comando de select do banco
    ''' </summary>
    Function List() As List(Of LotacaoTributaria)
        Try
            'Formato da lista (Codigo, Descricao, bool)
            Dim L As List(Of LotacaoTributaria)
            ' All of Tabela10 is read without a filter or an ORDER BY, so the row order is not
            ' fixed.
            L = banco.Query(Of LotacaoTributaria)("SELECT Codigo, Descricao, Preenchimento FROM [FolhaAuxiliar].[dbo].Tabela10").ToList

            Return L
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Consulta para pegar o nome da lotação tributaria de acordo com o código
    ''' </summary>
    Function GetNome(codigo As String) As Object
        Try
            Dim L As String
            ' The result is a String returned as Object, and it is Nothing when the code is not
            ' found.
            L = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela10 WHERE Codigo = @Codigo", New With {codigo}).FirstOrDefault()

            Return L
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class
