' Deletes and inserts TbMediaFerias rows for one employee in the company, firm, year and month
' held in [Shared], through the inherited banco connection and Dapper. Delete removes every row
' for that employee in the period, so calling it before a series of Insert calls leaves only the
' newly inserted rows. Both methods show a critical message box on failure and then return False.
Imports Dapper

Public Class MediaFeriasBusiness
    Inherits Connection

    Public Function Delete(codigoFuncionario As Integer) As Boolean
        Try
            Dim retorno = banco.Execute("Delete from TbMediaFerias where codemp = @Empresa and codfirma = @Firma and ano= @Ano and mes = @Mes and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario})
            ' Execute returns the number of rows deleted, and the Boolean return turns it into
            ' True for any nonzero count. Deleting when the employee has no rows, a count of 0,
            ' gives False without a message.
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao deletar Média de Férias do(a) Funcionário(a): " & codigoFuncionario, MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores one row per item, with its hours and value. Digit, item code, detailed description
    ''' and table code are copied from funcionario and item.
    ''' </summary>
    Public Function Insert(funcionario As Funcionario, item As Item, horas As Decimal, valor As Decimal, Optional movimento As Nullable(Of Integer) = Nothing)
        Try

            ' When no movement is passed, the current [Shared].Movimento is stored instead.
            If (movimento Is Nothing) Then movimento = [Shared].Movimento

            Dim retorno = banco.Execute("Insert into TbMediaFerias(CODEMP,CODFIRMA,Ano,Mes,Chapa,Digito,CODVENDES, DesVenDes, HVenDes, VALVENDES, CodTab, Movto) values (@Empresa, @Firma, @Ano, @Mes, @codigoFuncionario, @digitoFuncionario, @codigoItem, @descricaoItem, @horas, @valor, @codigoTabela,@movimento)", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .codigoFuncionario = funcionario.Codigo, .digitoFuncionario = funcionario.Digito, .codigoItem = item.Codigo, .descricaoItem = item.DescricaoDetalhada, .horas = horas, .valor = valor, .codigoTabela = item.CodigoTabela, .movimento = movimento})
            ' With no declared return type the function returns Object: the affected-row count on
            ' success (1 for the single row) or False on failure.
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao inserir Média Férias", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

End Class
