' Loads employee medical exam records for the current company, firm, year and month from AFPAI07,
' adding names from AFPAI09. Only rows whose exam date the database accepts as a date are
' returned, and on failure a message box shows the exception text and the result is Nothing.
Imports Dapper


Public Class ExameMedicosBusiness
    Inherits Connection

    Public Function List() As List(Of ExameMedicos)

        Try

            ' DataExame and DataVencimento both read dtexamemedico. Because of the LEFT JOIN,
            ' NomeFuncionario is NULL when AFPAI09 has no matching row.
            Dim query = "SELECT AFPAI07.CHAPA as Codigo, AFPAI07.DIGITO as Digito, AFPAI09.NOME as NomeFuncionario, afpai07.valexamemedico as ValidadeMeses, AFPAI07.dtexamemedico as DataExame , afpai07.dtexamemedico as DataVencimento FROM AFPAI07 LEFT JOIN AFPAI09 ON AFPAI07.CODEMP = AFPAI09.CODEMP AND AFPAI07.CODFIRMA = AFPAI09.CODFIRMA AND AFPAI07.CHAPA = AFPAI09.CHAPA WHERE AFPAI07.codemp = @codemp AND AFPAI07.codfirma = @codFirma AND AFPAI07.ano = @ano AND AFPAI07.mes = @mes AND isdate(AFPAI07.dtexamemedico) = 1 "

            Dim retorno = banco.Query(Of ExameMedicos)(query, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()


            Return retorno

        Catch ex As Exception
            MsgBox("Erro ao carregar os exames médicos!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class
