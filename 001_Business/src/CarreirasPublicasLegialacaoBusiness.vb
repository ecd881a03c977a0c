' Probes whether CARREIRASPUBLICASLEGISLACAO can be queried: the count is discarded, True is
' returned when the query runs and False when it throws.
Imports Dapper

Public Class CarreirasPublicasLegialacaoBusiness
    Inherits Connection

    Public Function VerificaTabelaBancoLegislacao() As Boolean
        Try
            Dim numero = banco.Query(Of Integer)("SELECT COUNT(*) FROM CARREIRASPUBLICASLEGISLACAO WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " ").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
