Public Class TbRescisaoBusiness
    Inherits Connection

    Public Function VerificaBaseCalculo(codigo As Integer) As TbRescisao
        Try
            ' Reads the base for this chapa in the session company, firm, year and month. Gives
            ' Nothing when there is no row or on error, which is shown.
            Dim b = banco.Query(Of TbRescisao)("SELECT BaseCalculo FROM TbRescisao WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & " AND Ano = " & [Shared].Ano & " AND Mes = " & [Shared].Mes & " AND Chapa = " & codigo & "").FirstOrDefault
            Return b
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class
