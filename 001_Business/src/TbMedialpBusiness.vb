' Deletes and inserts TbMedialp rows for one employee, scoped to the company, firm, year and month
' held in [Shared]. Those [Shared] values are read when each call runs, so they must be set before
' Delete or Insert is used. Both methods turn the affected-row count from Execute into a Boolean.
' On any exception they show a message box and return False.
Imports System.Windows.Forms
Imports Dapper

Public Class TbMedialpBusiness
    Inherits Connection

    Public Function Delete(ByVal codigoFuncionario As Integer) As Boolean

        Try

            ' The filter has no item or digit column, so every row for this employee in the
            ' current company, firm, year and month is removed in one statement.
            Dim query As Integer = banco.Execute("Delete from TbMedialp where codemp = @Empresa and codfirma = @Firma and ano= @Ano and mes = @Mes and chapa = @Funcionario", New With {
                                                 .Empresa = [Shared].Empresa,
                                                 .Firma = [Shared].Firma,
                                                 .Ano = [Shared].Ano,
                                                 .Mes = [Shared].Mes,
                                                 .Funcionario = codigoFuncionario
                                                 })
            ' The Integer row count converts implicitly to Boolean: zero rows deleted gives False,
            ' and one or more gives True. A False result can therefore mean that nothing matched
            ' as well as that the delete failed.
            Return (query)

        Catch ex As Exception

            ' Errors are reported to the user here instead of being thrown, so the caller only
            ' sees False.
            MsgBox("Erro ao deletar medialp do funcionário: " & codigoFuncionario & "!", MsgBoxStyle.Exclamation, "Delete")
            Return (False)

        End Try
    End Function

    Public Function Insert(funcionarioAtual As Funcionario, itemAtual As Item, valorMedio As Decimal) As Boolean

        Try

            ' Company, firm, year, month and movement come from [Shared]. The employee code and
            ' digit come from funcionarioAtual, and the item code, detailed description and table
            ' code come from itemAtual. HVenDes is always written as the literal '0', and
            ' VALVENDES receives valorMedio.
            Dim query As Integer = banco.Execute("Insert into TbMediaLP(CODEMP,CODFIRMA,Ano,Mes,Chapa,Digito,
                    CODVENDES, DesVenDes, HVenDes, VALVENDES, CodTab, Movto)
                    values(@Empresa, @Firma, @Ano, @Mes, @Funcionario, @Digito,
                    @Item, @DescricaoDetalhada, '0', @ValorMedio, @CodigoTabela, @Movimento)", New With {
                                                                                                          .Empresa = [Shared].Empresa,
                                                                                                          .Firma = [Shared].Firma,
                                                                                                          .Ano = [Shared].Ano,
                                                                                                          .Mes = [Shared].Mes,
                                                                                                          .Funcionario = funcionarioAtual.Codigo,
                                                                                                          .Digito = funcionarioAtual.Digito,
                                                                                                          .Item = itemAtual.Codigo,
                                                                                                          .DescricaoDetalhada = itemAtual.DescricaoDetalhada,
                                                                                                          .ValorMedio = valorMedio,
                                                                                                          .CodigoTabela = itemAtual.CodigoTabela,
                                                                                                          .Movimento = [Shared].Movimento
                                                                                                          })

            ' A single-row insert reports one affected row, which converts to True.
            Return (query)

        Catch ex As Exception

            ' The parameter object is built inside the Try block. Any exception, including a null
            ' funcionarioAtual or itemAtual, lands here and returns False.
            MsgBox("Erro ao inserir Média Licenca Prêmio!", MsgBoxStyle.Exclamation, "Insert")
            Return (False)

        End Try
    End Function

End Class
