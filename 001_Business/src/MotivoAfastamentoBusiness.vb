' Lists every MOTIVOAFAST code and reason ordered by code, with no company or period filter.
Imports Dapper

Public Class MotivoAfastamentoBusiness
    Inherits Connection

    Public Function List() As List(Of MotivoAfastamento)
        Try
            Dim query As String = "SELECT CODIGO, MOTIVO FROM MOTIVOAFAST ORDER BY CODIGO"
            Dim retorno As List(Of MotivoAfastamento) = banco.Query(Of MotivoAfastamento)(query).ToList()
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            ' After the message, Nothing is returned, so callers must check before iterating.
            Return Nothing
        End Try
    End Function


End Class
