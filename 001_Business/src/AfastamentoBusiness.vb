' Reads employee leave records from afpai99 through Dapper on the inherited banco connection,
' always scoped to the company and firm held in [Shared].Empresa and [Shared].Firma. Some queries
' also use the period in [Shared].Mes and [Shared].Ano: one finds the leave still open on the
' month's last day, and another lists leaves that start or return in that month. Other methods
' list non-excluded leaves, count service-time leaves, or run SQL text handed in by the caller.
' Every method catches any exception and returns Nothing, 1 or an empty string instead, some after
' showing a message box.
Imports Dapper
Imports System.Linq
Imports Microsoft.VisualBasic

Public Class AfastamentoBusiness
    Inherits Connection

    Public Function GetAfastamentoAtual(funcionario As String) As Afastamento
        Try

            ' CDate parses this text with the current culture, so it reads as the first of the
            ' month only under a day-first date order. For example, Mes 3 and Ano 2024 give
            ' "01/03/2024".
            Dim primeiroDia As Date = CDate("01/" & [Shared].Mes.ToString().PadLeft(2, "0") & "/" & [Shared].Ano)
            Dim ultimoDiaMes As Date

            ' Steps forward one month, then back one day, which handles month lengths and leap
            ' years. For example, 1 Feb 2024 becomes 1 Mar 2024 and then 29 Feb 2024.
            ultimoDiaMes = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, primeiroDia))

            With Me

                ' Only a leave whose inicio..retorno range holds the month's last day matches, and
                ' a null retorno counts as still open. With no ORDER BY, the row FirstOrDefault
                ' keeps is not fixed when several overlap.
                Dim funcionarioAtual = (From a In banco.Query(Of Afastamento)("select a99.codemp as Empresa, a99.codfirma as Firma, a99.codigo, chapa as funcionario, digito as funcionarioDigito, inicio, retorno, SAL13, a99.Tipo, exclusao, CODMOT as CodigoMotivo, mot.Tipo as MotivoTipo, a99.Ferias, a99.ats as AdicionalTempoServico from afpai99 a99 left join motivoafast mot on a99.codmot = mot.codigo where a99.codemp = @empresa and a99.codfirma = @firma and a99.chapa = @funcionario and a99.inicio <= @ultimoDiaMes and (a99.retorno is null or @ultimoDiaMes <= a99.retorno)", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .funcionario = funcionario, .ultimoDiaMes = ultimoDiaMes})).FirstOrDefault()

                Return funcionarioAtual
            End With
        Catch ex As Exception

            ' A failure returns Nothing, the same value as when no leave matches, so callers
            ' cannot tell the two apart.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Selects leaves whose inicio or retorno falls in the current month. SQL builds a yyyyMM value
    ''' from each date and compares it with Ano followed by the zero-padded Mes. For example, 2024
    ''' and 3 give 202403, which matches an inicio of 15 Mar 2024. A leave that starts before the
    ''' month and returns after it is not listed. A null retorno cannot match, so such rows match
    ''' only through inicio.
    ''' </summary>
    Public Function ListAtual(Optional codigoFuncionario As Integer? = Nothing) As List(Of Afastamento)
        Try
            With Me

                Dim list As List(Of Afastamento)

                ' With a code, only that chapa's leaves are returned. Without one, every employee
                ' of the company and firm is included. Neither branch filters on exclusao, so
                ' excluded leaves are returned too.
                If codigoFuncionario IsNot Nothing Then
                    list = (From a In banco.Query(Of Afastamento)("select a99.codemp as Empresa, a99.codfirma as Firma, a99.codigo, chapa as funcionario, digito as funcionarioDigito, inicio, retorno, SAL13, a99.Tipo, exclusao, CODMOT as CodigoMotivo, mot.Tipo as MotivoTipo, a99.Ferias, a99.ats as AdicionalTempoServico from afpai99 a99 left join motivoafast mot on a99.codmot = mot.codigo where a99.codemp=@Empresa and a99.codfirma=@Firma and a99.chapa = @Funcionario and ((convert(nvarchar(4), year(a99.inicio)) + RIGHT('00' + convert(nvarchar(2), month(a99.inicio)),2)=" & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0") & ") or (convert(nvarchar(4), year(a99.retorno)) + RIGHT('00' + convert(nvarchar(2), month(a99.retorno)),2)=" & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0") & "))", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = codigoFuncionario})).ToList()
                Else
                    list = (From a In banco.Query(Of Afastamento)("select a99.codemp as Empresa, a99.codfirma as Firma, a99.codigo, chapa as funcionario, digito as funcionarioDigito, inicio, retorno, SAL13, a99.Tipo, exclusao, CODMOT as CodigoMotivo, mot.Tipo as MotivoTipo, a99.Ferias, a99.ats as AdicionalTempoServico from afpai99 a99 left join motivoafast mot on a99.codmot = mot.codigo where codemp=@Empresa and codfirma=@Firma and ((convert(nvarchar(4), year(a99.inicio)) + RIGHT('00' + convert(nvarchar(2), month(a99.inicio)),2)=" & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0") & ") or (convert(nvarchar(4), year(a99.retorno)) + RIGHT('00' + convert(nvarchar(2), month(a99.retorno)),2)=" & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0") & "))", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma})).ToList()
                End If

                Return list
            End With
        Catch ex As Exception

            MsgBox("Erro ao listar afastamentos!", vbCritical, "List")

            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Ignores the period and returns every leave whose exclusao is null. Besides the ListAtual
    ''' columns, it fills NaoCalculo and CodigoESocial.
    ''' </summary>
    Public Function List(Optional codigoFuncionario As Integer? = Nothing) As List(Of Afastamento)
        Try
            With Me

                Dim lista As List(Of Afastamento)

                If codigoFuncionario IsNot Nothing Then
                    lista = (From a In banco.Query(Of Afastamento)("select a99.codemp as Empresa, a99.codfirma as Firma, a99.codigo, chapa as funcionario, digito as funcionarioDigito, inicio, retorno, SAL13, a99.Tipo, exclusao, CODMOT as CodigoMotivo, mot.Tipo as MotivoTipo, a99.Ferias, a99.ats as AdicionalTempoServico, mot.naocalculo AS NaoCalculo, a99.codmotesocial AS CodigoESocial from afpai99 a99 left join motivoafast mot on a99.codmot = mot.codigo where codemp=@Empresa and codfirma=@Firma and chapa = @Funcionario and exclusao is null", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = codigoFuncionario})).ToList()
                Else
                    lista = (From a In banco.Query(Of Afastamento)("select a99.codemp as Empresa, a99.codfirma as Firma, a99.codigo, chapa as funcionario, digito as funcionarioDigito, inicio, retorno, SAL13, a99.Tipo, exclusao, CODMOT as CodigoMotivo, mot.Tipo as MotivoTipo, a99.Ferias, a99.ats as AdicionalTempoServico, mot.naocalculo AS NaoCalculo, a99.codmotesocial AS CodigoESocial from afpai99 a99 left join motivoafast mot on a99.codmot = mot.codigo where codemp=@Empresa and codfirma=@Firma and exclusao is null", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma})).ToList()
                End If

                Return lista
            End With
        Catch ex As Exception

            MsgBox("Erro ao listar afastamentos!", vbCritical, "List")

            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the employee's non-excluded leaves whose ATS is 1 or 2. Zero means none.
    ''' </summary>
    Public Function VerificaAfastamento(codigo As Integer) As Integer
        Try
            With Me
                Dim pai99 As Integer = (From a In banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND (ATS = 1 OR ATS = 2) and exclusao is null")).SingleOrDefault()

                Return pai99
            End With
        Catch ex As Exception

            MsgBox("Erro ao verificar registro!", vbCritical)

            ' On failure it returns 1, the same value as a single matching row.
            Return 1
        End Try

    End Function
    ''' <summary>
    ''' Returns a List(Of Afastamento) on success but the string "" on failure, so callers must
    ''' check the runtime type. ATS is mapped to TempoServico here, not AdicionalTempoServico, and
    ''' excluded rows are included.
    ''' </summary>
    Public Function VerificaDescricaoAfastamento(Codigo As Integer) As Object
        Try
            With Me

                Dim pai99 = (From a In banco.Query(Of Afastamento)("SELECT Inicio, Retorno, ATS as TempoServico FROM AFPAI99 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Chapa = @Codigo", New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .CODIGO = Codigo})).ToList()


                Return pai99
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar!", vbCritical)

            Return ""
        End Try
    End Function

    Public Function VerificaAfastamentoControleFerias(Codigo As Integer) As List(Of Afastamento)
        Try
            With Me

                ' Keeps only non-excluded leaves with Ferias = 2, ordered by codigo. Only Inicio,
                ' Retorno, Ferias and CodigoMotivo are filled.
                Dim listAfast = (From a In banco.Query(Of Afastamento)("SELECT INICIO, RETORNO, Ferias, CODMOT AS CodigoMotivo FROM AFPAI99 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND Ferias = 2 AND exclusao IS NULL ORDER BY codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .CODIGO = Codigo})).ToList()

                Return listAfast
            End With
        Catch ex As Exception

            Return Nothing
        End Try
    End Function

    Public Function VerificaAuxilioControleFerias(sql As String) As List(Of Afastamento)
        Try
            With Me

                ' Runs the caller's SQL exactly as given, with no parameters. Dapper fills only
                ' the columns whose names match Afastamento properties.
                Dim listAfast = (From a In banco.Query(Of Afastamento)(sql)).ToList()

                Return listAfast
            End With
        Catch ex As Exception

            Return Nothing
        End Try
    End Function

    Public Function VerificaAuxilioLotacao(sql As String) As Afastamento
        Try
            With Me

                ' Same as VerificaAuxilioControleFerias, but keeps only the first row, or Nothing
                ' when there are none.
                Dim listAfast = (From a In banco.Query(Of Afastamento)(sql)).FirstOrDefault()

                Return listAfast
            End With
        Catch ex As Exception

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Matches on chapa and an exact retorno date within the current company and firm. chapa and
    ''' digito are not aliased, so they do not fill Funcionario or FuncionarioDigito.
    ''' </summary>
    Public Function VerificaAfastamentoData(Codigo As Integer, diaafast As Date?) As Afastamento
        Try
            With Me
                ' Writes the date month first and then embeds it as a quoted literal compared with
                ' retorno.
                Dim dia As String = Format(diaafast, "MM/dd/yyyy").ToString()

                Dim pai99 = (From a In banco.Query(Of Afastamento)("SELECT codemp as Empresa, codfirma as Firma, codigo, chapa, digito, inicio, retorno, SAL13, Tipo, exclusao, CODMOT as CodigoMotivo, Ferias, ats as AdicionalTempoServico " &
                " FROM afpai99 WHERE codemp = @Empresa AND codfirma = @Firma AND CHAPA = " & Codigo & " AND retorno = '" & dia & "' AND exclusao IS NULL ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma})).FirstOrDefault()

                Return pai99
            End With
        Catch ex As Exception

            MsgBox("Erro ao verificar Afastamento!", vbCritical, "VerificaAfastamentoData")

            Return Nothing
        End Try
    End Function

End Class
