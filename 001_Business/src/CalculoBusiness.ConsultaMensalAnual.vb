' Reads payroll calculation rows for the current company and firm into Calculo objects, using
' Dapper queries over AFPAI12, AFPAI12_calcular and AFPAI16. Every method takes its company and
' firm from the [Shared] context. Unless it is given explicit values, each method also takes its
' year, month and movto from [Shared], so that context must be set before any call. Most methods
' follow one pattern: with no employee they return all rows of the period, with an employee but no
' item they add a chapa filter, and with both they also filter on codvendes. On any exception each
' method shows a critical message box and returns Nothing, so callers must tell Nothing apart from
' the empty list that a query matching no rows yields.
Imports Business.Data.Repository
Imports Business.Entity.Entity
Imports System.Data.SqlClient
Imports Business.Entity
Imports Dapper

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns AFPAI12 rows for the resolved period, or for every period, narrowed by employee and
    ''' item. The year and month start from [Shared]. They may be replaced first by the
    ''' incorporation values and then by Ano and Mes. AnoMes = False drops the period filter
    ''' entirely.
    ''' </summary>
    Public Function GetCalculoMensal(Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing, Optional ByVal AnoMes As Boolean = True,
                                     Optional ByVal Movimento As Boolean = True, Optional ByVal AnoIncorpora As Int32? = 0, Optional ByVal MesIncorpora As Int32? = 0,
                                     Optional ByVal MovtoIncorpora As Int32? = 0, Optional ByVal Ano As Int32? = Nothing, Optional ByVal Mes As Int32? = Nothing) As List(Of Calculo)

        Try
            ' Extra SQL text appended to each query. It stays empty, so no movto filter applies,
            ' unless an incorporation movto or the shared movto is chosen below. The number is
            ' written into the SQL text rather than passed as a Dapper parameter.
            Dim movtoincorporacao As String = ""
            ' These shared defaults can be overwritten in a fixed order: first by the
            ' incorporation values, then by an explicit Ano and Mes.
            Dim anoExercicio As Int32 = [Shared].Ano
            Dim mesExercicio As Int32 = [Shared].Mes
            '#Incorporacao
            If (AnoIncorpora <> 0) And (MesIncorpora <> 0) And (MovtoIncorpora <> 0) Then
                ' Incorporation mode needs all three incorporation values to be nonzero. With the
                ' default zeros, or with any of them Nothing, the condition is not True and the
                ' shared period stays.
                anoExercicio = AnoIncorpora
                mesExercicio = MesIncorpora
                movtoincorporacao = " and movto = " & MovtoIncorpora
            End If
            ' This check runs after the incorporation block. So with Movimento = True, the
            ' default, the shared movto replaces the incorporation movto even when all three
            ' incorporation values were given. Example: AnoIncorpora = Y, MesIncorpora = 3 and
            ' MovtoIncorpora = 2 with Movimento left True queries year Y, month 3, but with movto
            ' [Shared].Movimento. Pass Movimento = False to keep movto 2.
            If Movimento = True Then movtoincorporacao = " and movto = " & [Shared].Movimento
            ' An explicit Ano and Mes override both the shared period and the incorporation
            ' period. If either is omitted it is Nothing. The nullable comparison then yields
            ' Nothing, which If treats as not True, so the earlier values are kept.
            If Ano <> 0 And Mes <> 0 Then
                anoExercicio = Ano
                mesExercicio = Mes
            End If
            '#Incorporacao
            Dim calculos As New List(Of Calculo)
            ' Period branch: filters on the resolved ano and mes. The three inner branches differ
            ' only in the chapa and codvendes filters they add.
            If AnoMes = True Then
                If funcionario Is Nothing Then
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & movtoincorporacao, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = anoExercicio, .Mes = mesExercicio}).ToList
                ElseIf item Is Nothing Then
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & movtoincorporacao & " and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = anoExercicio, .Mes = mesExercicio, .Funcionario = funcionario}).ToList
                Else
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & movtoincorporacao & " and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = anoExercicio, .Mes = mesExercicio, .Funcionario = funcionario, .Item = item}).ToList
                End If
            Else
                ' No period filter here: rows from every year and month come back, limited only by
                ' company, firm and any appended movto text.
                If funcionario Is Nothing Then
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma " & movtoincorporacao, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList
                ElseIf item Is Nothing Then
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma " & movtoincorporacao & " and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario}).ToList
                Else
                    calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                                    "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma " & movtoincorporacao & " and chapa = @Funcionario and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = funcionario, .Item = item}).ToList
                End If
            End If
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensal")
            ' Returning Nothing instead of a list is the only way a failure reaches the caller.
            ' The message box is the only trace of the exception.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads one employee's AFPAI12 rows for a year and month passed by the caller, always limited
    ''' to the shared movto. Unlike GetCalculoMensal, it takes no incorporation or item options.
    ''' </summary>
    Public Function GetCalculoManutencaoMensal(ByVal Codigo As Int32, ByVal Ano As Int32, ByVal Mes As Int32) As List(Of Calculo)

        Try
            Dim calculos As New List(Of Calculo)
            ' Every filter here is a Dapper parameter, so no SQL text is assembled from values.
            calculos = banco.Query(Of Calculo)("select chapa as Funcionario, ano, mes, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                              "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Codigo", _
                                              New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .Codigo = Codigo}).ToList
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & Codigo & "!", MsgBoxStyle.Critical, "GetCalculoManutencaoMensal")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads AFPAI12_calcular instead of AFPAI12, always for the shared year, month and movto. The
    ''' ano and mes columns are not selected, so the returned objects' Ano and Mes properties are
    ''' not filled by the query.
    ''' </summary>
    Public Function GetCalculoMensalCalcular(Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing) As List(Of Calculo)

        Try
            Dim calculos As New List(Of Calculo)

            If funcionario Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento}).ToList
            ElseIf item Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " &
                                                  "and chapa = @Funcionario",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario}).ToList
            Else
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " &
                                                  "and chapa = @Funcionario and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).ToList
            End If
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensalCalcular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like GetCalculoMensalCalcular but with no month filter, so it returns rows from every
    ''' month of one year. Because mes is not selected, rows for the same employee and item from
    ''' different months cannot be told apart by month.
    ''' </summary>
    Public Function GetCalculoAnualCalcular(Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing, Optional ByVal Ano As Int32? = Nothing) As List(Of Calculo)

        Try
            Dim calculos As New List(Of Calculo)
            ' An omitted Ano falls back to the shared year. Passing one lets the caller read
            ' another year of AFPAI12_calcular with the shared movto.
            If Ano Is Nothing Then Ano = [Shared].Ano
            If funcionario Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = Ano,
                                                             .Movimento = [Shared].Movimento}).ToList
            ElseIf item Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento " &
                                                  "and chapa = @Funcionario",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = Ano,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario}).ToList
            Else
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, codtab as CodigoTabela, " &
                                                  "movto as Movimento from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento " &
                                                  "and chapa = @Funcionario and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = Ano,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).ToList
            End If
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensalCalcular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the sum of valvendes in AFPAI12_calcular for one employee and item over the six
    ''' months just before the shared month. The window crosses into the previous year when needed.
    ''' The current month is excluded, and the total is returned as is, not divided by six.
    ''' </summary>
    Public Function GetCalculoMensalCalcularMedia(ByVal funcionario As Int32, ByVal item As Int32) As Decimal?

        Try
            Dim Media As Decimal? = 0
            Dim Mes As Int32
            Dim Ano As Int32
            ' MesIni and AnoIni mark the first month of the window, six months back. Example:
            ' shared month 9 of year Y gives MesIni 3 of Y. The first OR branch of the query keeps
            ' months 3 to 8 of Y, and the second is off because AnoIni equals Ano.
            If [Shared].Mes > 6 Then
                Mes = [Shared].Mes - 6
                Ano = [Shared].Ano
            Else
                ' Months 1 to 6 start the window in the previous year. Shared month 4 gives month
                ' 10 of Y-1, so the query covers months 10 to 12 of Y-1 and months 1 to 3 of Y.
                ' Shared month 6 gives month 12 of Y-1 plus months 1 to 5 of Y.
                Mes = [Shared].Mes + 6
                Ano = [Shared].Ano - 1
            End If
            ' The term (@AnoIni < @Ano or mes >= @MesIni) applies the lower bound in the current
            ' year only when the window starts there. When the window starts in the prior year,
            ' the second OR branch supplies the months from MesIni through 12 of that year. The
            ' query returns one aggregate row, which SingleOrDefault reads.
            Media = banco.Query(Of Decimal)("select sum(valvendes) from AFPAI12_calcular where Codemp = @Empresa and codfirma = @Firma and ((ano = @Ano and mes < @Mes and (@AnoIni < @Ano or mes > = @MesIni)) or " &
                                            "(ano = @AnoIni and @AnoIni < @Ano and mes > = @MesIni)) and movto = @Movimento and chapa = @Funcionario and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .AnoIni = Ano,
                                                             .MesIni = Mes,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).SingleOrDefault
            Return Media
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensalCalcular")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads AFPAI12 rows for a year and month chosen by the caller, under the shared movto. codtab
    ''' is not selected, so CodigoTabela is not filled. Ano and Mes are not read from the row
    ''' either; the hvendes column is mapped to Horas.
    ''' </summary>
    Public Function GetCalculoMensalAnterior(ByVal anoAnterior As Int32, ByVal mesAnterior As Int32, Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing) As List(Of Calculo)

        Try
            Dim calculos As New List(Of Calculo)

            If funcionario Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, hvendes as Horas, " &
                                                  "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = anoAnterior,
                                                             .Mes = mesAnterior,
                                                             .Movimento = [Shared].Movimento}).ToList
            ElseIf item Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, hvendes as Horas, " &
                                                  "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " &
                                                  "and chapa = @Funcionario",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = anoAnterior,
                                                             .Mes = mesAnterior,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario}).ToList
            Else
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, hvendes as Horas, " &
                                                  "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " &
                                                  "and chapa = @Funcionario and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = anoAnterior,
                                                             .Mes = mesAnterior,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).ToList
            End If
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensalAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads a whole year of AFPAI12 for the shared year and movto. Unlike the AFPAI12_calcular
    ''' annual reader, it selects Mes, so the rows can be grouped by month.
    ''' </summary>
    Public Function GetCalculoAnual(Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing) As List(Of Calculo)

        Try
            Dim lista As New List(Of Calculo)
            ' Only this first branch requires both arguments to be Nothing. An item given without
            ' an employee falls through to the last branch. There, @Funcionario is null passes
            ' every chapa, so GetCalculoAnual(item:=5) returns item 5 for all employees.
            If funcionario Is Nothing And item Is Nothing Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, " &
                                                "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Movimento = [Shared].Movimento}).ToList
            ElseIf item Is Nothing Then
                ' Employee given, item Nothing: returns every item of that employee across all
                ' months of the shared year.
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, " &
                                                "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento " &
                                                "and chapa = @Funcionario",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario}).ToList
            Else
                ' Reached with an item and with or without an employee. The null test on
                ' @Funcionario is what lets the item-only case work without a separate query.
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, " &
                                                "movto as Movimento from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento " &
                                                "and (@Funcionario is null or chapa = @Funcionario) and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).ToList
            End If
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensal")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the employees that have at least one AFPAI16 row in the shared year, month and movto.
    ''' DISTINCT removes repeats, and only Funcionario is filled in each returned Calculo.
    ''' </summary>
    Public Function GetCalculados13() As List(Of Calculo)

        Try
            Dim lista As List(Of Calculo) = banco.Query(Of Calculo)("select distinct chapa as Funcionario " &
                                                                    "from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento",
                                                                    New With {.Empresa = [Shared].Empresa,
                                                                              .Firma = [Shared].Firma,
                                                                              .Ano = [Shared].Ano,
                                                                              .Mes = [Shared].Mes,
                                                                              .Movimento = [Shared].Movimento}).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar funcionários calculados no 13º", MsgBoxStyle.Critical, "GetCalculos13")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Applies the same employee and item narrowing as the AFPAI12 readers to AFPAI16, for the
    ''' shared year, month and movto. GetCalculados13 returns the chapa values present in the same
    ''' table and period.
    ''' </summary>
    Public Function GetCalculo13(Optional ByVal funcionario As Int32? = Nothing, Optional ByVal item As Int32? = Nothing) As List(Of Calculo)

        Try
            Dim calculos As New List(Of Calculo)
            If funcionario Is Nothing Then
                ' ano and mes are used as filters but not selected, while CodTab is mapped to
                ' CodigoTabela, so each returned object carries its table code but no period.
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento, CodTab AS CodigoTabela from AFPAI16 " &
                                                  "where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento}).ToList
            ElseIf item Is Nothing Then
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento, CodTab AS CodigoTabela from AFPAI16 " &
                                                  "where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario}).ToList
            Else
                calculos = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento, CodTab AS CodigoTabela from AFPAI16 " &
                                                  "where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " &
                                                  "and chapa = @Funcionario and codvendes = @Item",
                                                   New With {.Empresa = [Shared].Empresa,
                                                             .Firma = [Shared].Firma,
                                                             .Ano = [Shared].Ano,
                                                             .Mes = [Shared].Mes,
                                                             .Movimento = [Shared].Movimento,
                                                             .Funcionario = funcionario,
                                                             .Item = item}).ToList
            End If
            Return calculos
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculo13")
            Return Nothing
        End Try
    End Function

End Class
