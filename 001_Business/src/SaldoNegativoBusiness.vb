' Records one negative-balance row for an employee in saldoNegativo. The row is tagged with the
' current [Shared] company, firm, period and movement, and it copies the employee's code, digit
' and name. A failure shows a message naming the employee and returns False.
Imports Dapper

Public Class SaldoNegativoBusiness
    Inherits Connection

    Public Function Insert(funcionario As Funcionario, valorNegativo As Decimal) As Boolean
        Try
            Dim retorno As Integer = banco.Execute("Insert into saldoNegativo(CodEmp,CodFirma,Ano, Mes, chapa, Digito, Nome, ValorNegativo, Movimento) values (@Empresa,@Firma,@Ano, @Mes, @Funcionario, @Digito, @Nome, @ValorNegativo, @Movimento)",
                                               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = funcionario.Codigo,
                                                         .Digito = funcionario.Digito, .Nome = funcionario.Nome, .ValorNegativo = valorNegativo, .Movimento = [Shared].Movimento})
            ' The inserted row count converts to Boolean, so 1 row returns True and 0 returns
            ' False.
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao inserir saldo negativo para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome & "", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

End Class
