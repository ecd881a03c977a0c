' Reads and writes one employee's calculation rows through Dapper over the banco connection. The
' tables are the monthly ones (AFPAI12, AFPAI12_calcular), the 13th-salary one (AFPAI16) and the
' termination one (AFPAI20). Each statement scopes rows by the class's Empresa, Firma, Ano and Mes
' values, and by Movimento except in the MantemCalculo flag update. The employee's chapa and
' either codvendes (item code) or codtab (table code) narrow it further. These context values are
' read at call time, so they decide which period's rows are touched. Nullable horas, valor and
' fxirrf arguments choose which columns a statement writes, and failures are caught inside each
' method.
Imports Business.cn.Utils
Imports Business.cn
Imports Dapper

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Looks up the hours and value stored for one item code of the employee, choosing the table
    ''' from tabela: 12 is AFPAI12, 16 is AFPAI16 and 20 is AFPAI20.
    ''' </summary>
    Public Function VerificaOndeTemCalculo(funcionarioAtual As Funcionario, item As Integer, tabela As Integer) As Calculo
        Try
            ' This starting object is what the caller gets when tabela matches none of 12, 16 or
            ' 20. For example, tabela = 13 returns an empty Calculo rather than Nothing.
            Dim calc As New Calculo()
            ' Dapper maps the hvendes and valvendes columns onto Calculo through the Horas and
            ' Valor aliases. FirstOrDefault yields Nothing when no row matches, so a known table
            ' with no row returns Nothing.
            If tabela = 12 Then
                calc = banco.Query(Of Calculo)("SELECT hvendes as Horas, valvendes as Valor From AFPAI12 WHERE Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionarioAtual.Codigo, .Item = item}).FirstOrDefault()
            ElseIf tabela = 16 Then
                calc = banco.Query(Of Calculo)("SELECT hvendes as Horas, valvendes as Valor From AFPAI16 WHERE Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionarioAtual.Codigo, .Item = item}).FirstOrDefault()

            ElseIf tabela = 20 Then
                calc = banco.Query(Of Calculo)("SELECT hvendes as Horas, valvendes as Valor From AFPAI20 WHERE Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionarioAtual.Codigo, .Item = item}).FirstOrDefault()
            End If

            ' Callers must tell apart three outcomes: an empty Calculo for an unknown table,
            ' Nothing for a missing row, and Nothing after an error.
            Return calc
        Catch ex As Exception
            ' Any query error is shown to the user here and reported to the caller as Nothing, the
            ' same as a missing row.
            MsgBox("Erro ao verificar se existe item de salário base calculado",
                    MsgBoxStyle.Critical, "Verificana12")
            Return Nothing
        End Try
    End Function

 #Region "UpdateByCodTab"
    ''' <summary>
    ''' Updates the monthly AFPAI12 rows by codtab rather than by item code, so one call can change
    ''' several rows. The result is True when Execute reports at least one affected row: three
    ''' matches give 3, which is True, and no match gives 0, which is False with no message.
    ''' </summary>
    Public Function UpdateByCodTab(funcionario As Funcionario, codigoTabela As String, valor? As Decimal, horas? As Decimal) As Boolean
        Try
            If valor Is Nothing Then
                ' valor is Nothing here, so only hvendes is written. If horas is also Nothing,
                ' this branch still runs and sends horas as Nothing for hvendes.
                Return banco.Execute("update AFPAI12 set hvendes = @Horas where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <>
                        0
            ElseIf horas Is Nothing Then
                ' Reached only when valor has a value and horas is Nothing, so hvendes keeps its
                ' stored amount.
                Return banco.Execute("update AFPAI12 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Valor = valor, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <> 0
            Else
                ' Both values are present, so both columns are written in one statement.
                Return banco.Execute("update AFPAI12 set hvendes = @Horas, valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Valor = valor,
                    .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes,
                    .Movimento = Movimento, .Funcionario = funcionario.Codigo,
                    .CodigoTabela = codigoTabela}) <> 0
            End If
        Catch ex As Exception
            ' A database error shows this message and returns False, the same result as matching
            ' no rows. Only the message tells the two apart.
            MsgBox("Erro ao alterar calculo mensal para o funcionário: " &
                    funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical,
                    "UpdateByCodTab")
            Return False
        End Try
    End Function
#End Region

#Region "UpdateByCodTabRescisao"
    ''' <summary>
    ''' Same three-way column choice as UpdateByCodTab, applied to the termination table AFPAI20 and
    ''' matched by codtab.
    ''' </summary>
    Public Function UpdateByCodTabRescisao(funcionario As Funcionario, codigoTabela As String, valor? As Decimal, horas? As Decimal) As Boolean
        Try
            If valor Is Nothing Then
                Return banco.Execute("update AFPAI20 set hvendes = @Horas where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <>
                        0
            ElseIf horas Is Nothing Then
                Return banco.Execute("update AFPAI20 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Valor = valor, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <> 0
            Else
                Return banco.Execute("update AFPAI20 set hvendes = @Horas, valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Valor = valor,
                    .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes,
                    .Movimento = Movimento, .Funcionario = funcionario.Codigo,
                    .CodigoTabela = codigoTabela}) <> 0
            End If
        Catch ex As Exception
            MsgBox("Erro ao alterar calculo Rescisão para o funcionário: " &
                    funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical,
                    "UpdateByCodTabRescisao")
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Same three-way column choice as UpdateByCodTab, applied to the 13th-salary table AFPAI16 and
    ''' matched by codtab.
    ''' </summary>
    Public Function UpdateByCodTab13(funcionario As Funcionario, codigoTabela As String, valor? As Decimal, horas? As Decimal) As Boolean
        Try
            If valor Is Nothing Then
                Return banco.Execute("update AFPAI16 set hvendes = @Horas where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <>
                        0
            ElseIf horas Is Nothing Then
                Return banco.Execute("update AFPAI16 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Valor = valor, .Empresa = Empresa,
                    .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                    .Funcionario = funcionario.Codigo, .CodigoTabela = codigoTabela}) <> 0
            Else
                Return banco.Execute("update AFPAI16 set hvendes = @Horas, valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codtab = @CodigoTabela",
                    New With {.Horas = horas, .Valor = valor,
                    .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes,
                    .Movimento = Movimento, .Funcionario = funcionario.Codigo,
                    .CodigoTabela = codigoTabela}) <> 0
            End If
        Catch ex As Exception
            MsgBox("Erro ao alterar calculo 13º Salário para o funcionário: " &
                    funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical,
                    "UpdateByCodTab13")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates one AFPAI16 row matched by item code (codvendes). valor is always required, while
    ''' horas and fxirrf decide how many columns change.
    ''' </summary>
    Public Function Update13(funcionario As Funcionario, item As Item, horas? As Decimal, valor As Decimal, fxirrf? As Decimal) As Boolean
        Try
            ' Only when both horas and fxirrf are Nothing does the update touch valvendes alone.
            ' Digito and codtab are then left as stored.
            If horas Is Nothing And fxirrf Is Nothing Then
                Return banco.Execute("update AFPAI16 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                    New With {.Digito = funcionario.Digito, .Horas = horas, .Valor = valor, .FaixaIRRF = fxirrf,
                    .CodigoTabela = item.CodigoTabela, .Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                    .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario.Codigo,
                    .Item = item.Codigo}) <> 0
            Else
                ' Runs when at least one of horas or fxirrf has a value. Every listed column is
                ' rewritten, so with horas = 8 and fxirrf Nothing, fxirrf is written from Nothing.
                Return banco.Execute("update AFPAI16 set digito = @Digito,hvendes = @Horas, valvendes = @Valor, fxirrf = @FaixaIRRF, codtab = @CodigoTabela where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                    New With {.Digito = funcionario.Digito, .Horas = horas, .Valor = valor,
                    .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela,
                    .Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                    .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario.Codigo,
                    .Item = item.Codigo}) <> 0
            End If
        Catch ex As Exception
            MsgBox("Erro ao alterar calculo 13º para o funcionário: " & funcionario.Codigo &
                       " - " & funcionario.Nome & ", item: " &
                       item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function

#Region "InsertCalcular"
    ''' <summary>
    ''' Inserts a monthly working row into AFPAI12_calcular with every column filled. All numbers
    ''' here are non-nullable, so hvendes and fxirrf always receive a value, zero included. codtab
    ''' comes from the item.
    ''' </summary>
    Public Function InsertCalcular(funcionario As Funcionario, item As Item, horas As Decimal, valor As Decimal, fxirrf As Decimal) As Boolean
        Try
            Return banco.Execute("insert into AFPAI12_calcular (codemp,codfirma,ano,mes,movto,chapa,digito,codvendes,hvendes,valvendes,fxirrf,codtab) VALUES (@Empresa,@Firma,@Ano,@Mes,@Movimento,@Funcionario,@Digito,@Item,@Horas,@Valor,@FaixaIRRF,@CodigoTabela)",
                                New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                                .Mes = Mes, .Movimento = Movimento,
                                .Funcionario = funcionario.Codigo, .Digito = funcionario.Digito, .Item = item.Codigo, .Horas = horas,
                                .Valor = valor, .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela}) <> 0
        Catch ex As Exception
            MsgBox("Erro ao inserir calculo mensal para o funcionário: " & funcionario.Codigo &
                " - " & funcionario.Nome & ", item: " & item.Codigo & " - " &
                item.DescricaoDetalhada, MsgBoxStyle.Critical, "InsertCalcular")
            Return False
        End Try
    End Function
#End Region

#Region "UpdateCalcular"
    ''' <summary>
    ''' Rewrites every data column of an existing AFPAI12_calcular row found by the same keys
    ''' InsertCalcular writes. False with no message means no row matched that employee and item for
    ''' the current period and movement.
    ''' </summary>
    Public Function UpdateCalcular(funcionario As Funcionario, item As Item, horas As Decimal, valor As Decimal, fxirrf As Decimal) As Boolean

        Try
            Return banco.Execute("update AFPAI12_calcular set digito = @Digito,hvendes = " &
                    "@Horas, valvendes = @Valor, fxirrf = @FaixaIRRF, codtab = " &
                    "@CodigoTabela where codemp = @Empresa and codfirma = @Firma and " &
                    "ano = @Ano and mes = @Mes and movto = @Movimento and chapa = " &
                    "@Funcionario and codvendes = @Item", New With {
                                        .Digito = funcionario.Digito, .Horas = horas, .Valor = valor,
                                        .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela,
                                        .Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                                        .Mes = Mes, .Movimento = Movimento,
                                        .Funcionario = funcionario.Codigo, .Item = item.Codigo}) <> 0
        Catch ex As Exception
            ' The message, not the False result, separates an error from a simple no-match.
            MsgBox("Erro ao alterar calculo mensal para o " &
            "funcionário: " & funcionario.Codigo & " - " & funcionario.Nome &
            ", item: " & item.Codigo & " - " & item.DescricaoDetalhada,
            MsgBoxStyle.Critical, "UpdateCalcular")
            Return False
        End Try

    End Function
#End Region

#Region "InsertRescisao"
    ''' <summary>
    ''' Inserts a termination row into AFPAI20. Which of hvendes, fxirrf and codtab appear in the
    ''' column list depends on whether horas and fxirrf are given.
    ''' </summary>
    Public Function InsertRescisao(funcionario As Funcionario, item As Item, horas? As Decimal, valor As Decimal, Optional fxirrf? As Decimal = Nothing) As Boolean
        Try
            ' When fxirrf is omitted, the fxirrf column is left out of the insert, while hvendes
            ' and codtab are still written. horas is given in this branch.
            If fxirrf Is Nothing And horas IsNot Nothing Then
                Return banco.Execute("insert into AFPAI20 (codemp,codfirma,ano,mes,movto,chapa,digito,codvendes,hvendes,valvendes,codtab) VALUES (@Empresa,@Firma,@Ano,@Mes,@Movimento,@Funcionario,@Digito,@Item,@Horas,@Valor,@CodigoTabela)",
                                New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                                .Mes = Mes, .Movimento = Movimento,
                                .Funcionario = funcionario.Codigo, .Digito = funcionario.Digito, .Item = item.Codigo, .Horas = horas,
                                .Valor = valor, .CodigoTabela = item.CodigoTabela}) <> 0

            ElseIf fxirrf Is Nothing And horas Is Nothing Then
                ' With neither horas nor fxirrf, the row gets only the keys, digito and valvendes.
                ' hvendes, fxirrf and codtab are left to whatever the table supplies for omitted
                ' columns.
                Return banco.Execute("insert into AFPAI20 (codemp,codfirma,ano,mes,movto,chapa,digito,codvendes,valvendes) VALUES (@Empresa,@Firma,@Ano,@Mes,@Movimento,@Funcionario,@Digito,@Item,@Valor)",
                                  New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                                  .Mes = Mes, .Movimento = Movimento,
                                  .Funcionario = funcionario.Codigo, .Digito = funcionario.Digito, .Item = item.Codigo, .Valor = valor}) <> 0
            Else
                ' Taken whenever fxirrf has a value, whatever horas is. With fxirrf = 2 and horas
                ' Nothing, hvendes is inserted from Nothing.
                Return banco.Execute("insert into AFPAI20 (codemp, codfirma, ano, mes, movto, chapa, digito, codvendes, hvendes, valvendes, fxirrf, codtab) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor, @FaixaIRRF, @CodigoTabela)",
                                  New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano,
                                  .Mes = Mes, .Movimento = Movimento,
                                  .Funcionario = funcionario.Codigo, .Digito = funcionario.Digito, .Item = item.Codigo, .Horas = horas,
                                  .Valor = valor, .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela}) <> 0

            End If
        Catch ex As Exception
            MsgBox("Erro ao inserir calculo rescisório para o funcionário: " & funcionario.Codigo &
                " - " & funcionario.Nome & ", item: " & item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "InsertRescisao")
            Return False
        End Try
    End Function
    #End Region

#Region "UpdateRescisao"
    ''' <summary>
    ''' Updates one AFPAI20 row by item code. A full rewrite happens only when both horas and fxirrf
    ''' are given.
    ''' </summary>
    Public Function UpdateRescisao(funcionario As Funcionario, item As Item, horas? As Decimal, valor As Decimal, fxirrf? As Decimal) As Boolean
        Try
            ' `And` is not short-circuiting, but both operands are plain null checks, so
            ' evaluating both has no side effect.
            If horas IsNot Nothing And fxirrf IsNot Nothing Then
                Return banco.Execute("update AFPAI20 set digito = @Digito,hvendes = @Horas, valvendes = @Valor, fxirrf = @FaixaIRRF, codtab = @CodigoTabela where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                                       New With {.Digito = funcionario.Digito, .Horas = horas, .Valor = valor,
                                       .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela,
                                       .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                                       .Funcionario = funcionario.Codigo, .Item = item.Codigo}) <> 0
            Else
                ' Any case missing horas or fxirrf lands here and changes only valvendes. With
                ' horas = 8 and fxirrf Nothing, the 8 is not written. The extra members of the
                ' anonymous object are not referenced by this SQL.
                Return banco.Execute("update AFPAI20 set valvendes = @Valor where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                                           New With {.Digito = funcionario.Digito, .Horas = horas, .Valor = valor,
                                           .FaixaIRRF = fxirrf, .CodigoTabela = item.CodigoTabela,
                                           .Empresa = Empresa, .Firma = Firma,
                                           .Ano = Ano, .Mes = Mes, .Movimento = Movimento,
                                           .Funcionario = funcionario.Codigo, .Item = item.Codigo}) <> 0
            End If
        Catch ex As Exception
            MsgBox("Erro ao alterar calculo rescisório para o funcionário: " & funcionario.Codigo &
                           " - " & funcionario.Nome & ", item: " &
                           item.Codigo & " - " & item.DescricaoDetalhada, MsgBoxStyle.Critical, "UpdateRescisao")
            Return False
        End Try
    End Function
    #End Region

    #Region "UpdateRescisaoMantercalculo"
    ''' <summary>
    ''' Sets the MantemCalculo flag on an employee's termination rows; codigo is used as the chapa.
    ''' The filter has no movto condition, so every AFPAI20 row of that employee in the current
    ''' Empresa, Firma, Ano and Mes gets the flag, whatever the movement.
    ''' </summary>
    Public Function UpdateRescisaoMantercalculo(codigo As Integer, MantemCalculo As Integer) As Boolean
        Try
            ' Only 1 sets the flag. Any other number, such as 2 or -1, clears it to 0.
            If MantemCalculo = 1 Then
                ' The affected-row count from Execute is discarded, so matching no rows still
                ' leads to True below.
                banco.Execute("update AFPAI20 set MantemCalculo = 1 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Funcionario = codigo})
            Else
                banco.Execute("update AFPAI20 set MantemCalculo = 0 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Funcionario = codigo})
            End If

            ' True only means no exception was raised, not that any row changed.
            Return True
        Catch ex As Exception
            ' Unlike the other methods, an error here shows no message. The caller sees only
            ' False.
            Return False
        End Try
    End Function
    #End Region

End Class
