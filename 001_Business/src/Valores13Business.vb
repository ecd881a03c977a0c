' Reads and changes rows of the valores_13 table through Dapper calls on the inherited banco
' connection. Every query is scoped by the ambient [Shared].Empresa, Firma, Ano and Movimento
' values, and all but List's all-months branch by [Shared].Mes too, so those must be set before
' any call. Each method catches its own exceptions, shows a critical MsgBox and returns Nothing or
' False. Callers therefore cannot tell a failure from an empty result.
Imports Dapper
Imports System.Collections.Generic

Partial Public Class Valores13Business
    Inherits Connection

    ''' <summary>
    ''' Returns one employee's row for the current company, firm, year, month and movement.
    ''' </summary>
    Public Function [Get](ByVal codigoFuncionario As Integer) As Valores13
        Try
            ' FirstOrDefault yields Nothing when no row matches. The catch also returns Nothing,
            ' so a Nothing result can mean either no data or an error.
            Return banco.Query(Of Valores13)("select chapa as Funcionario, BasePrev as BasePrevidencia, TipoPrev as TipoPrevidencia, Valor_Patro13 as ValorPatronal13, Valor_Patro as ValorPatronal from valores_13 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .movimento = [Shared].Movimento, .funcionario = codigoFuncionario}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar valores do 13º do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every employee's row for the current context, or an empty list when nothing matches.
    ''' </summary>
    Public Function List(Optional ByVal MesDiferente? As Boolean = False) As List(Of Valores13)
        Try
            ' MesDiferente is a nullable Boolean. A False argument takes this month-filtered
            ' branch. A Nothing argument makes Not MesDiferente Nothing, which If treats as False,
            ' so it goes to the Else branch like True.
            If Not MesDiferente Then
                Return banco.Query(Of Valores13)("select chapa as Funcionario, BasePrev as BasePrevidencia, TipoPrev as TipoPrevidencia, Valor_Patro as ValorPatronal, vincrais as VinculoRAIS, baseFGTS, FGTS, Valor_Func as ValorFuncional, valor_TXADM as ValorTaxaAdministrativa, TaxaAtuarial, vincrais as VinculoRAIS, Mes from valores_13 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento}).ToList
            Else
                ' Drops the mes filter, so the list holds rows from every month of the year for
                ' this movement. The selected Mes column tells them apart.
                Return banco.Query(Of Valores13)("select chapa as Funcionario, BasePrev as BasePrevidencia, TipoPrev as TipoPrevidencia, Valor_Patro as ValorPatronal, vincrais as VinculoRAIS, baseFGTS, FGTS, Valor_Func as ValorFuncional, valor_TXADM as ValorTaxaAdministrativa, TaxaAtuarial, vincrais as VinculoRAIS, Mes from valores_13 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Movimento}).ToList
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar valores do 13º", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes the employee's row in the current context.
    ''' </summary>
    Public Function Delete(ByVal codigoFuncionario As Integer) As Boolean
        Try
            ' Execute returns the affected row count, so 0 rows gives False and 2 rows gives True.
            Return banco.Execute("delete from valores_13 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario}) <> 0
        Catch ex As Exception
            MsgBox("Erro ao deletar valores do 13º do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row built from the ambient context plus the properties of valores13.
    ''' </summary>
    Public Function Insert(ByVal valores13 As Valores13) As Boolean
        Try
            ' The context values are concatenated into the SQL text. Every @name is bound by
            ' Dapper from a same-named property of valores13, so the type must expose Funcionario,
            ' Digito, BasePrevidenciaFunc and the rest.
            Return banco.Execute("insert into valores_13 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, VINCRAIS, BASEFGTS, FGTS, BASEPREV, VALOR_PATRO, VALOR_FUNC, VALOR_TXADM, TIPOPREV, MOVTO, DEDUCAO, TaxaAtuarial, BasePrevFunc, vrSalFam, vrSalMat, BaseIR, BasePrevComplFunc, BasePrevComplPatro, ValorPrevComplFunc, ValorPrevComplPatro) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Funcionario, @Digito, @SECAO, @VinculoRais, @BASEFGTS, @FGTS, @BASEPREVIDENCIA, @VALORPATRONAL, @VALORFUNCIONAL, @ValorTaxaAdministrativa, @TIPOPREVIDENCIA, " & [Shared].Movimento & ", @DEDUCAO, @TaxaAtuarial, @BasePrevidenciaFunc, @VrSalFam, @VrSalMat, @BaseIR,@BasePrevComplementarFunc, @BaseprevComplementarPatro, @ValorPrevComplementarFunc, @ValorPrevComplementarPatro)", valores13) <> 0
        Catch ex As Exception
            MsgBox("Erro ao inserir valores do 13º do funcionario: " & valores13.Funcionario, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets Valor_Patro only on the row whose TipoPrev also matches tipoPrevidencia. A row under
    ''' another type is left untouched and the method returns False.
    ''' </summary>
    Public Function UpdateValorPatronal(ByVal codigoFuncionario As Integer, ByVal valor As Decimal, ByVal tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            ' Supplies the filter values as properties of an anonymous object. The result is True
            ' when at least one row changed.
            Return banco.Execute("UPDATE Valores_13 SET Valor_Patro = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia}) <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same filter and return rule as UpdateValorPatronal, but writes Valor_Func.
    ''' </summary>
    Public Function UpdateValorFuncional(ByVal codigoFuncionario As Integer, ByVal valor As Decimal, ByVal tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            Return banco.Execute("UPDATE Valores_13 SET Valor_Func = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia}) <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same filter and return rule as UpdateValorPatronal, but writes the FGTS column.
    ''' </summary>
    Public Function UpdateFGTS(ByVal codigoFuncionario As Integer, ByVal valor As Decimal, ByVal tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            ' A mismatch on any of the seven filter columns updates nothing and returns False,
            ' with no message shown.
            Return banco.Execute("UPDATE Valores_13 SET FGTS = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia}) <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateFGTS")
            Return False
        End Try
    End Function

End Class
