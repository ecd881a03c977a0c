' Reads and writes an employee's maternity-extension pay entries, one row per item code. It works
' on TbSalarioProMaternidade and the parallel TbSalarioProMaternidade_calcular table, using Dapper
' over the inherited banco connection. Every statement is scoped to [Shared].Empresa and
' [Shared].Firma, and most also to [Shared].Ano, Mes and Movimento, so those must be set before a
' call. Insert and Update pair with Get on the main table, while InsertCalcular and UpdateCalcular
' pair with GetCalcular on the _calcular table. Failures show a critical message box and return
' Nothing or False instead of throwing.
Imports Dapper

Public Class SalarioProMaternidadeBusiness
    Inherits Connection

    ''' <summary>
    ''' The optional flags add period and movement filters as inlined text, and passing False for
    ''' both returns entries across all periods and movements. Unlike the other readers shown, these
    ''' selects read no CodTab column, even though Insert writes Codtab.
    ''' </summary>
    Public Function [Get](funcionario As Integer, Optional item As Integer? = Nothing, Optional FiltraAnoMes As Boolean = True, Optional FiltraMovimento As Boolean = True) As List(Of SalarioProMaternidade)
        Try
            Dim Cmd As String = ""
            ' With Mes 3 and Movimento 2, the text becomes " and Ano = <Ano> and Mes = 3 and Movto
            ' = 2", and it is joined in just before the chapa condition.
            If FiltraAnoMes Then Cmd += " and Ano = " & [Shared].Ano & " and Mes = " & [Shared].Mes
            If FiltraMovimento Then Cmd += " and Movto = " & [Shared].Movimento
            ' A Nothing item lists every item code, and otherwise only rows whose codvendes equals
            ' item come back. When nothing matches, the result is an empty list rather than
            ' Nothing.
            If item Is Nothing Then
                Return banco.Query(Of SalarioProMaternidade)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas, Movto as Movimento from TbSalarioProMaternidade where Codemp = @Empresa and codfirma = @Firma " & Cmd & " and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario}).ToList()
            Else
                Return banco.Query(Of SalarioProMaternidade)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas, Movto as Movimento from TbSalarioProMaternidade where Codemp = @Empresa and codfirma = @Firma " & Cmd & " and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario, .Item = item}).ToList()
            End If
        Catch ex As Exception
            ' Nothing comes back only after this message, so a caller can separate a failure from
            ' an empty result.
            MsgBox("Erro ao carregar salário prorrogação maternidade!", MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads one entry for the year and month the caller passes, while the movement still comes
    ''' from [Shared]. It returns Nothing when no row matches, and only the first row when several
    ''' do.
    ''' </summary>
    Public Function GetAnterior(anoAnterior As Integer, mesAnterior As Integer, funcionario As Integer, item As Integer) As SalarioProMaternidade
        Try
            Return banco.Query(Of SalarioProMaternidade)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas, Movto as Movimento from TbSalarioProMaternidade where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = anoAnterior, .Mes = mesAnterior, .Movimento = [Shared].Movimento, .Funcionario = funcionario, .Item = item}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar salário prorrogação maternidade anterior!", MsgBoxStyle.Critical, "GetAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Always limited to the current [Shared] period and movement, passed as parameters, and reads
    ''' the _calcular table that InsertCalcular fills. Item works as in Get.
    ''' </summary>
    Public Function GetCalcular(funcionario As Integer, Optional item As Integer? = Nothing) As List(Of SalarioProMaternidade)
        Try
            If item Is Nothing Then
                Return banco.Query(Of SalarioProMaternidade)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas, Movto as Movimento from TbSalarioProMaternidade_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Funcionario = funcionario}).ToList()
            Else
                Return banco.Query(Of SalarioProMaternidade)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas, Movto as Movimento from TbSalarioProMaternidade_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Funcionario = funcionario, .Item = item}).ToList()
            End If
        Catch ex As Exception
            MsgBox("Erro ao carregar salário prorrogação maternidade!", MsgBoxStyle.Critical, "GetCalcular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts a row keyed by the current company, firm, period and movement, plus the employee
    ''' code and item code. It also stores the employee's Digito and the item's CodigoTabela.
    ''' </summary>
    Public Function Insert(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("INSERT INTO tbsalarioProMaternidade (CODEMP, CODFIRMA, ANO, MES, Movto, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES,Codtab) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor,@CodigoTabela)",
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

            ' The affected row count converts to Boolean: 0 gives False and 1 or more gives True.
            Return i
        Catch ex As Exception
            MsgBox("Erro ao inserir salário pro maternidade!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites only hours and value for the row with this key. If no row matches, Execute returns
    ''' 0, so the result is False with no message, whereas an error also shows one.
    ''' </summary>
    Public Function Update(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("Update tbsalarioProMaternidade set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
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
            MsgBox("Erro ao alterar salário pro maternidade!", MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the same columns as Insert into tbsalarioProMaternidade_calcular, the table that
    ''' GetCalcular and UpdateCalcular use.
    ''' </summary>
    Public Function InsertCalcular(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("INSERT INTO tbsalarioProMaternidade_calcular (CODEMP, CODFIRMA, ANO, MES, Movto, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES,Codtab) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor,@CodigoTabela)",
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
            MsgBox("Erro ao inserir salário pro maternidade!", MsgBoxStyle.Critical, "InsertCalcular")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates hours and value in the _calcular table, using the same key and the same
    ''' False-on-zero-rows result as Update.
    ''' </summary>
    Public Function UpdateCalcular(funcionarioAtual As Funcionario, itemAtual As Item, horas As Decimal, valor As Decimal) As Boolean
        Try
            Dim i As Integer = banco.Execute("Update tbsalarioProMaternidade_calcular set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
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
            MsgBox("Erro ao alterar salário pro maternidade!", MsgBoxStyle.Critical, "UpdateCalcular")
            Return False
        End Try
    End Function

End Class
