' Reads the Incidencias lookup table through Dapper: listing entries by calculation type and
' fetching a description by code. Errors are shown in a message box, and the caller receives
' Nothing.
Imports Dapper

Public Class IncidenciasBusiness
    Inherits Connection
    Public Function List(tipoCalculo As String) As List(Of Incidencias)
        Try
            Dim objRet As List(Of Incidencias)
            ' Obs is aliased to Observacao so Dapper can map it onto that property. Unlike
            ' Horario, this table is not scoped by company.
            objRet = banco.Query(Of Incidencias)("SELECT Id, Codigo, Descricao, FundamentoLegal, Obs AS Observacao, TpCalc FROM Incidencias WHERE TpCalc = @tipoCalculo ORDER BY Codigo", New With {.tipoCalculo = tipoCalculo}).ToList
            Return objRet
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(codigo As String)
        Try
            Dim nome As String
            ' Returns Nothing both when the code is absent and on error.
            nome = banco.Query(Of String)("SELECT Descricao FROM Incidencias WHERE Codigo = @Codigo", New With {.codigo = codigo}).FirstOrDefault
            Return nome
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class
