' Reads premium-leave entries from tblicencapremiolancamento for the current company and firm.
' ListAtual returns the entries whose leave starts or ends in the [Shared] year and month, and
' List returns every entry of one employee. Errors show a message box and return Nothing.
Imports Dapper
Imports System.Data.SqlClient

Public Class LicencaPremioLancamentoBusiness
    Inherits Connection

    Public Function ListAtual() As List(Of LicencaPremioLancamento)

        Try

            ' Mes 7 becomes "07" and is appended after Ano, giving the year-plus-month text the
            ' query compares with.
            Dim periodo = [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0"c)

            ' The SQL builds the same year-plus-two-digit-month text from gozoInicial and
            ' gozoFinal. A leave that starts before the month and ends after it therefore matches
            ' neither test.
            Dim list = banco.Query(Of LicencaPremioLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal from tblicencapremiolancamento where codemp=@Empresa and codfirma=@Firma  and ((convert(nvarchar(4), year(gozoinicial)) + RIGHT('00' + convert(nvarchar(2), month(gozoinicial)),2)=@Periodo) or (convert(nvarchar(4), year(gozofinal)) + RIGHT('00' + convert(nvarchar(2), month(gozofinal)),2)=@Periodo))", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, periodo}).ToList
            Return list
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Licença Prêmio!", MsgBoxStyle.Critical, "ListAtual")
            Return Nothing
        End Try
    End Function

    Public Function List(codigoFuncionario As Int32) As List(Of LicencaPremioLancamento)

        Try

            ' Adds datapagamento and pecunia to the columns. There is no ORDER BY, so rows come in
            ' whatever order the database returns.
            Dim lista = banco.Query(Of LicencaPremioLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal, datapagamento, pecunia
            from tblicencapremiolancamento where codemp=@Empresa and codfirma=@Firma  and chapa = @codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigoFuncionario}).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Licença Prêmio!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function
End Class
