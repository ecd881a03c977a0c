' Reads and writes sick-leave benefit rows in two tables, tbAuxilioDoenca and
' tbAuxilioDoenca_calcular, using Dapper queries on the inherited banco connection. Every
' statement is scoped by the inherited Empresa and Firma values and an employee code, and most
' also use the shared Ano, Mes and Movimento context. Column aliases in each SELECT map the rows
' onto AuxilioDoenca properties. Reads return a list, or a single row or Nothing. Writes turn the
' affected-row count into a Boolean. Every method catches its own exceptions, shows a MsgBox, and
' returns Nothing or False instead of rethrowing.
Imports Dapper

Public Class AuxilioDoencaBusiness
    Inherits Connection

    Public Function [Get](funcionario As Integer, Optional item As Integer? = Nothing, Optional FiltraAnoMes As Boolean = True, Optional FiltraMovimento As Boolean = True) As List(Of AuxilioDoenca)

        Try
            Dim sql As String = ""
            ' The fragment starts with " and", so it only works when appended after the fixed
            ' WHERE conditions. Only constant text is concatenated here, and the values still
            ' travel as parameters.
            If FiltraAnoMes Then sql += " and Ano = @Ano and Mes = @Mes"
            If FiltraMovimento Then sql += " and Movto = @Movimento"

            If item IsNot Nothing Then
                ' Filtering by codvendes narrows the result to one item. It can still return
                ' several rows when the period or movement filters are off.
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas from tbAuxilioDoenca where Codemp = @Empresa and codfirma = @Firma " & sql & " and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario, .Item = item}).ToList
            Else
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, Movto as Movimento, codvendes as Item, valvendes as Valor, hvendes as Horas from tbAuxilioDoenca where Codemp = @Empresa and codfirma = @Firma " & sql & " and chapa = @Funcionario", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario}).ToList
            End If

        Catch ex As Exception
            MsgBox("Erro ao carregar auxílio doença!", MsgBoxStyle.Critical, "Get")
            ' On failure this returns Nothing, not an empty list, so callers must test for Nothing
            ' before iterating.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike Get, the SQL has no year or month condition. It returns every period stored for the
    ''' employee under the current Movimento. Ano and Mes are passed in the parameter object but
    ''' never referenced.
    ''' </summary>
    Public Function GetAnual(funcionario As Integer, Optional item As Integer? = Nothing) As List(Of AuxilioDoenca)

        Try
            If item IsNot Nothing Then
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca where Codemp = @Empresa and codfirma = @Firma and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario, .Item = item}).ToList
            Else
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca where Codemp = @Empresa and codfirma = @Firma and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario}).ToList
            End If

        Catch ex As Exception
            MsgBox("Erro ao carregar auxílio doença!", MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up one item for an explicitly given year and month instead of the shared Ano and Mes.
    ''' Movimento still comes from context. FirstOrDefault yields Nothing when no row matches, and
    ''' also on error.
    ''' </summary>
    Public Function GetAnterior(anoAnterior As Integer, mesAnterior As Integer, funcionario As Integer, item As Integer) As AuxilioDoenca

        Try
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = anoAnterior, .Mes = mesAnterior, .Movimento = Movimento, .Funcionario = funcionario, .Item = item}).FirstOrDefault


        Catch ex As Exception
            MsgBox("Erro ao carregar auxílio doença anterior!", MsgBoxStyle.Critical, "GetAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like Get with both filters on, but reads tbAuxilioDoenca_calcular. Note that the
    ''' branch order is reversed: a missing item returns all items for the current period.
    ''' </summary>
    Public Function GetCalcular(funcionario As Integer, Optional item As Integer? = Nothing) As List(Of AuxilioDoenca)

        Try
            If item Is Nothing Then
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario}).ToList
            Else
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario, .Item = item}).ToList
            End If

        Catch ex As Exception
            MsgBox("Erro ao carregar auxílio doença!", MsgBoxStyle.Critical, "GetCalular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A null year falls back to [Shared].Ano. No month filter is applied, so every month of that year is returned.
    ''' </summary>
    Public Function GetCalcularAnual(funcionario As Integer, Optional item As Integer? = Nothing, Optional Ano As Integer? = Nothing) As List(Of AuxilioDoenca)

        Try
            ' The Ano parameter shadows the inherited Ano member. The anonymous object below
            ' therefore sends the nullable parameter, filled here from [Shared].Ano when absent.
            If Ano Is Nothing Then Ano = [Shared].Ano

            If item Is Nothing Then
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario}).ToList
            Else
                Return banco.Query(Of AuxilioDoenca)("select Ano, Mes, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from tbAuxilioDoenca_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionario, .Item = item}).ToList
            End If

        Catch ex As Exception
            MsgBox("Erro ao carregar auxílio doença!", MsgBoxStyle.Critical, "GetCalular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row for the current company, firm, period and movement. Returning the Integer
    ''' count as Boolean maps 1 affected row to True and 0 to False. No existence check is made
    ''' first, so calling it for a key that already exists relies on the database to reject or
    ''' duplicate the row.
    ''' </summary>
    Public Function Insert(funcionarioAtual As Funcionario, itemAtual As Item, Horas As Decimal, Valor As Decimal) As Boolean

        Try
            ' Digito is written only on insert. The update methods never change it.
            Dim linha As Integer = banco.Execute("Insert into TbAuxilioDoenca (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Digito = funcionarioAtual.Digito, .Item = itemAtual.Codigo, .Horas = Horas, .Valor = Valor})
            Return linha

        Catch ex As Exception
            MsgBox("Erro ao inserir auxílio doença!", MsgBoxStyle.Critical, "Insert")
            ' A failure returns False, the same value as a statement that affected no rows, so the
            ' caller can tell the two apart only through the message box.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches on the full key: company, firm, year, month, movement, employee and item. If no row
    ''' matches, 0 rows are affected and False comes back; nothing is inserted in that case.
    ''' </summary>
    Public Function Update(funcionarioAtual As Funcionario, itemAtual As Item, Horas As Decimal, Valor As Decimal) As Boolean

        Try
            Dim linha As Integer = banco.Execute("Update TbAuxilioDoenca set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Horas = Horas, .Valor = Valor, .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Item = itemAtual.Codigo})
            Return linha

        Catch ex As Exception
            MsgBox("Erro ao alterar auxílio doença!", MsgBoxStyle.Critical, "Update")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Insert, but targets tbAuxilioDoenca_calcular with the same columns and context
    ''' values.
    ''' </summary>
    Public Function InsertCalcular(funcionarioAtual As Funcionario, itemAtual As Item, Horas As Decimal, Valor As Decimal) As Boolean

        Try
            Dim linha As Integer = banco.Execute("Insert into TbAuxilioDoenca_calcular (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Funcionario, @Digito, @Item, @Horas, @Valor)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Digito = funcionarioAtual.Digito, .Item = itemAtual.Codigo, .Horas = Horas, .Valor = Valor})
            Return linha

        Catch ex As Exception
            MsgBox("Erro ao inserir auxílio doença!", MsgBoxStyle.Critical, "InsertCalcular")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Update on tbAuxilioDoenca_calcular. It overwrites both hours and value for the
    ''' matching key.
    ''' </summary>
    Public Function UpdateCalcular(funcionarioAtual As Funcionario, itemAtual As Item, Horas As Decimal, Valor As Decimal) As Boolean

        Try
            Dim linha As Integer = banco.Execute("Update TbAuxilioDoenca_calcular set hvendes = @Horas, valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Horas = Horas, .Valor = Valor, .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Item = itemAtual.Codigo})
            Return linha

        Catch ex As Exception
            MsgBox("Erro ao alterar auxílio doença!", MsgBoxStyle.Critical, "UpdateCalcular")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Selects only Horas and Valor, so the other AuxilioDoenca properties stay at their defaults
    ''' on the returned object. A result of Nothing means no row exists for this item in the current
    ''' period, which lets a caller choose between Insert and Update.
    ''' </summary>
    Public Function existeItem(funcionarioAtual As Funcionario, item As Integer) As AuxilioDoenca

        Try
            Return banco.Query(Of AuxilioDoenca)("SELECT hvendes as Horas, valvendes as Valor From tbauxiliodoenca WHERE Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Item = item}).FirstOrDefault

        Catch ex As Exception
            MsgBox("Erro ao Contar se existe item Salário Base + Adicional no auxílio doença!", MsgBoxStyle.Critical, "existeItem")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Changes only valvendes and leaves hvendes as stored. It takes the item code as a plain
    ''' Integer rather than an Item object. Like Update, it returns False when no row matches.
    ''' </summary>
    Public Function UpdateValorTotal(funcionarioAtual As Funcionario, item As Integer, valor As Decimal) As Boolean

        Try
            Dim linha As Integer = banco.Execute("Update tbAuxilioDoenca set valvendes = @Valor where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {.Valor = valor, .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Funcionario = funcionarioAtual.Codigo, .Item = item})
            Return linha

        Catch ex As Exception
            MsgBox("Erro ao alterar item Salário Base + Adicional na tbauxiliodoenca!", MsgBoxStyle.Critical, "UpdateValorTotal")
            Return False
        End Try
    End Function

End Class
