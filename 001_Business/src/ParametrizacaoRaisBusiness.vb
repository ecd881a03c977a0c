' Reads the code and description pairs of Parametrizacao_RAIS through the inherited banco
' connection, either as a list sorted by code or as a single description.
Imports Business.Connection
Imports Dapper

Public Class ParametrizacaoRaisBusiness
    Inherits Connection

    Public Function List() As List(Of ParametrizacaoRais)
        Try

            Dim ParametrizacaoRais As List(Of ParametrizacaoRais) = banco.Query(Of ParametrizacaoRais)("SELECT Codigo, Descricao FROM Parametrizacao_RAIS ORDER BY Codigo").ToList
            Return ParametrizacaoRais

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Without an As clause the description is returned as Object. An unknown code gives Nothing,
    ''' and an error shows a message before returning Nothing.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Try

            Dim SingleParametrizacaoRais As String = banco.Query(Of String)("SELECT Descricao FROM Parametrizacao_RAIS WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return SingleParametrizacaoRais
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class
