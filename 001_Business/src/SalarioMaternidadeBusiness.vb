' Reads and writes an employee's maternity-pay entries, one row per item code. It works on
' TbSalarioMaternidade and on a parallel TbSalarioMaternidade_calcular table with the same
' columns, using Dapper over the inherited banco connection. Every statement is scoped to
' [Shared].Empresa and [Shared].Firma, and most also to [Shared].Ano, Mes and Movimento, so those
' shared values must be set before a call. The selects alias the stored column names (codvendes,
' valvendes, hvendes, CodTab, Movto) onto the properties Dapper fills. No method rethrows: a
' failure shows a critical message box and returns Nothing from readers or False from writers, so
' callers must test for those.
Option Explicit On
Imports Dapper

Public Class SalarioMaternidadeBusiness
    Inherits Connection

    ''' <summary>
    ''' Builds the optional period and movement filters into Cmd before choosing one of two queries.
    ''' When both flags are False, the result covers every period and movement stored for the
    ''' employee.
    ''' </summary>
    Public Function [Get](funcionario As Integer, Optional item As Integer? = Nothing, Optional FiltraAnoMes As Boolean = True, Optional FiltraMovimento As Boolean = True) As List(Of SalarioMaternidade)
        Try
            Dim Cmd As String = ""
            ' The period values are inlined as text rather than sent as parameters. With Mes 3 and
            ' Movimento 1, Cmd becomes " and Ano = <Ano> and mes = 3 and Movto = 1", and it is
            ' spliced in just before the chapa condition.
            If FiltraAnoMes Then Cmd += " and Ano = " & [Shared].Ano & " and mes = " & [Shared].Mes
            If FiltraMovimento Then Cmd += " and Movto = " & [Shared].Movimento

            ' A Nothing item returns every item code of the employee, while a value narrows the
            ' rows to that codvendes. Both branches give an empty list, not Nothing, when no row
            ' matches.
            If item Is Nothing Then
                Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade where Codemp = @Empresa and codfirma = @Firma " & Cmd & " and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario}).ToList()
            Else
                Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade where Codemp = @Empresa and codfirma = @Firma " & Cmd & " and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario, .Item = item}).ToList()
            End If
        Catch ex As Exception
            ' Nothing is returned only after this message, which lets a caller tell a failure
            ' apart from an empty result.
            MsgBox("Erro ao carregar salário maternidade!", MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches one entry for a year and month given by the caller, while still taking Movimento
    ''' from [Shared], so the earlier period is read under the current movement. FirstOrDefault
    ''' yields Nothing when no row matches; if several rows match, only the first returned is used.
    ''' </summary>
    Public Function GetAnterior(anoAnterior As Integer, mesAnterior As Integer, funcionario As Integer, item As Integer) As SalarioMaternidade
        Try
            Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = anoAnterior, .Mes = mesAnterior, .Movimento = [Shared].Movimento, .Funcionario = funcionario, .Item = item}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar salário maternidade anterior!", MsgBoxStyle.Critical, "GetAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has the same shape as Get, but reads the _calcular table and is always fixed to the current
    ''' [Shared] period and movement, with those values passed as parameters. It offers no flags to
    ''' widen the range.
    ''' </summary>
    Public Function GetCalcular(funcionario As Integer, Optional item As Integer? = Nothing) As List(Of SalarioMaternidade)
        Try
            If item Is Nothing Then
                Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Funcionario = funcionario}).ToList()
            Else
                Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Funcionario = funcionario, .Item = item}).ToList()
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar salário maternidade!", MsgBoxStyle.Critical, "GetCalcular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes a new row for the current company, firm, period and movement. It takes Codigo and
    ''' Digito from the employee and Codigo and CodigoTabela from the item, while hours and value
    ''' come from the arguments.
    ''' </summary>
    Public Function Insert(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("INSERT INTO tbsalarioMaternidade (CODEMP, CODFIRMA, ANO, MES, Movto, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, Codtab) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor, @CodigoTabela)",
                New With {.Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Digito = funcionarioAtual.Digito,
                          .Item = itemAtual.Codigo,
                          .Horas = horas,
                          .Valor = valor,
                          .CodigoTabela = itemAtual.CodigoTabela})

            ' Execute returns the number of affected rows, which converts to Boolean on return: 0
            ' becomes False and 1 or more becomes True.
            Return i
        Catch ex As Exception
            MsgBox("Erro ao inserir salário maternidade!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes only hours and value, and leaves Digito and Codtab as stored. Its where clause uses
    ''' the same key columns that Insert writes. A key with no row makes Execute return 0, so the
    ''' method returns False without showing a message box, unlike a failure.
    ''' </summary>
    Public Function Update(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("Update tbsalarioMaternidade set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                New With {.Horas = horas,
                          .Valor = valor,
                          .Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Item = itemAtual.Codigo})

            Return i
        Catch ex As Exception
            MsgBox("Erro ao alterar salário maternidade!", MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes a bare item code instead of an Item and rewrites only valvendes, leaving hvendes as
    ''' stored. It returns False both when no row matches and after an error.
    ''' </summary>
    Public Function UpdateValorTotal(funcionarioAtual As Funcionario, item As Integer, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("Update tbsalarioMaternidade set valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                New With {.Valor = valor,
                          .Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Item = item})

            Return i
        Catch ex As Exception
            MsgBox("Erro ao alterar item Salário Base + Adicional na tbsalariomaternidade!", MsgBoxStyle.Critical, "UpdateValorTotal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads only Horas and Valor, so the other properties of the returned object keep their
    ''' defaults. Nothing means there is no row for this item in the current period, so one call
    ''' both tests existence and yields the stored figures.
    ''' </summary>
    Public Function existeItem(funcionarioAtual As Funcionario, item As Integer) As SalarioMaternidade
        Try

            Return banco.Query(Of SalarioMaternidade)("SELECT hvendes as Horas, valvendes as Valor From tbsalarioMaternidade WHERE Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                New With {.Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Item = item}).FirstOrDefault()

        Catch ex As Exception
            MsgBox("Erro ao Contar se existe item Salário Base + Adicional no salário maternidade!", MsgBoxStyle.Critical, "existeItem")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Insert column for column but writes to tbsalarioMaternidade_calcular. Rows written
    ''' here are the ones GetCalcular reads and UpdateCalcular changes.
    ''' </summary>
    Public Function InsertCalcular(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("INSERT INTO tbsalarioMaternidade_calcular (CODEMP, CODFIRMA, ANO, MES, Movto, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, Codtab) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor,@CodigoTabela)",
                New With {.Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Digito = funcionarioAtual.Digito,
                          .Item = itemAtual.Codigo,
                          .Horas = horas,
                          .Valor = valor,
                          .CodigoTabela = itemAtual.CodigoTabela})

            Return i
        Catch ex As Exception
            MsgBox("Erro ao inserir salário maternidade!", MsgBoxStyle.Critical, "InsertCalcular")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Update on the _calcular table, with the same key columns and the same False result
    ''' when no row matches.
    ''' </summary>
    Public Function UpdateCalcular(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("Update tbsalarioMaternidade_calcular set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                New With {.Horas = horas,
                          .Valor = valor,
                          .Empresa = [Shared].Empresa,
                          .Firma = [Shared].Firma,
                          .Ano = [Shared].Ano,
                          .Mes = [Shared].Mes,
                          .Movimento = [Shared].Movimento,
                          .Funcionario = funcionarioAtual.Codigo,
                          .Item = itemAtual.Codigo})

            Return i
        Catch ex As Exception
            MsgBox("Erro ao alterar salário maternidade!", MsgBoxStyle.Critical, "UpdateCalcular")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the same rows as Get with its defaults and no item, but passes the period and
    ''' movement as parameters. An empty list means there are no entries, and Nothing follows an
    ''' error message.
    ''' </summary>
    Public Function List(funcionario As Integer) As List(Of SalarioMaternidade)
        Try
            Return banco.Query(Of SalarioMaternidade)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, CodTab as CodigoTabela, Movto as Movimento from TbSalarioMaternidade where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Codigo = funcionario}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao listar salário maternidade!", MsgBoxStyle.Critical, "list")
            Return Nothing
        End Try
    End Function

End Class
