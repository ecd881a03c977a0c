' Lists CAT records for the current company and firm, each paired with the name of the AFPAI09
' employee whose Chapa equals the record's Acidentado.
Imports Dapper

Public Class AtestadoMedicoBusiness
    Inherits Connection

#Region "Queries"

#Region "Selects"

    Public Function ListPesquisa() As List(Of AtestadoMedico)
        Try
            ' The inner join drops CAT rows with no matching employee. Only the AFPAI09 side is
            ' filtered by company and firm.
            Dim sql As String = "SELECT CAT.Codigo, AFPAI09.Nome, CAT.EMITENTE, CAT.TIPOCAT, CAT.EMPREGADOR, CAT.ACIDENTADO, " & _
                "CAT.DATAACIDENTE, CAT.HORAACIDENTE FROM CAT INNER JOIN AFPAI09 ON cat.Acidentado = AFPAI09.Chapa " & _
                "WHERE AFPAI09.codemp = @codemp AND AFPAI09.codfirma = @codFirma"

            Dim list As List(Of AtestadoMedico) = banco.Query(Of AtestadoMedico)(sql, New With {.codemp = [Shared].Empresa, .codfirma = [Shared].Firma}).ToList

            Return list

        Catch ex As Exception

            ' A failure yields an empty list rather than Nothing.
            Return New List(Of AtestadoMedico)

        End Try
    End Function

#End Region

#End Region

End Class
