' Reads the severance entries for one employee from MOVREC through Dapper on the inherited banco
' connection. Company, firm, year and month come from the shared values, and the results can
' optionally be narrowed to a single item code.
Imports Dapper

Public Class LancamentoRescisorioBusiness
    Inherits Connection
    Public Sub New()

    End Sub
    Public Function List(ByVal codigoFuncionario As Integer, Optional ByVal codigoItem As Integer? = Nothing) As List(Of LancamentoRescisorio)
        Try
            ' With no item code, the CODVENDES filter is left out, so every item the employee has
            ' in the period comes back.
            If Not codigoItem.HasValue Then
                ' The column aliases map the table columns onto the LancamentoRescisorio
                ' properties.
                Return banco.Query(Of LancamentoRescisorio)("SELECT chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, movto as Movimento FROM MOVREC WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Funcionario",
                                                                     New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .funcionario = codigoFuncionario}).ToList
            Else
                Return banco.Query(Of LancamentoRescisorio)("SELECT chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, movto as Movimento FROM MOVREC WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Funcionario AND CODVENDES = @Item",
                                                                     New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario, .Item = codigoItem}).ToList
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar lançamento rescisórios do funcionário: " & codigoFuncionario, vbCritical, "Get")
            ' Any failure shows a critical message box and returns Nothing instead of an empty
            ' list, so callers must check for Nothing.
            Return Nothing
        End Try
    End Function
End Class
