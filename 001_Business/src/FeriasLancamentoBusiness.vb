' Reads and writes vacation entries in TbControleFeriasLancamento through Dapper on the `banco`
' connection inherited from Connection. Every fixed query is scoped by the company and firm in
' [Shared], and some also by its current year and month. Several methods take SQL built by the
' caller, and the sum readers return their totals packed into a FeriasLancamento's Gozo and
' Pecunia. Most failures show a message box and return Nothing, False or 0, so callers must check
' for those values rather than catch exceptions.
Imports System.Collections.Generic
Imports Dapper
Imports System.Linq
Imports MySql.Data.MySqlClient

Public Class FeriasLancamentoBusiness
    Inherits Connection

    Public Function GetByPagamento(ByVal codigoFuncionario As Integer) As FeriasLancamento
        Try
            Dim obj = banco.Query(Of FeriasLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal, datapagamento " &
                                                        "from tbcontroleferiaslancamento where codemp = @Empresa and codfirma = @Firma and Year(datapagamento) = @Ano and Month(datapagamento) = @Mes and chapa = @Funcionario",
                                      New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .funcionario = codigoFuncionario}).FirstOrDefault()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "GetByPagamento")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Keeps an entry when its enjoyment start or end month is the current period. Each date is
    ''' turned into year digits plus a two-digit month and compared with [Shared].Ano followed by
    ''' the month padded with PadLeft. For example, month 3 becomes "03" on both sides, so an entry
    ''' that starts in one month and ends in the next is listed in both months.
    ''' </summary>
    Public Function ListAtual() As List(Of FeriasLancamento)
        Try
            Dim obj = banco.Query(Of FeriasLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal, datapagamento " &
                                                        "from tbcontroleferiaslancamento where codemp = @Empresa and codfirma = @Firma and " &
                                                        "((convert(nvarchar(4), year(gozoinicial)) + RIGHT('00' + convert(nvarchar(2), month(gozoinicial)),2) = " & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0"c) & ") or " &
                                                        "(convert(nvarchar(4), year(gozofinal)) + RIGHT('00' + convert(nvarchar(2), month(gozofinal)),2) = " & [Shared].Ano & [Shared].Mes.ToString().PadLeft(2, "0"c) & "))",
                                      New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs whatever query the caller passes, with optional parameters, and maps the columns to
    ''' FeriasLancamento by name.
    ''' </summary>
    Public Function FeriasLancamentoList(ByVal quer As String, Optional parametros As Object = Nothing) As List(Of FeriasLancamento)
        Try
            Dim obj = banco.Query(Of FeriasLancamento)(quer, parametros).ToList()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "FeriasLancamentoList")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The query must return at least one row; on an empty result First throws, and the method
    ''' returns Nothing after the message.
    ''' </summary>
    Public Function SumFeriasLancamento(ByVal quer As String) As FeriasLancamento
        Try
            ' The sums come back without column names, so they are read by position.
            Dim soma = CType(banco.Query(quer).First(), IDictionary(Of String, Object)).Values.ToList()
            ' A null sum becomes 0. If the query has only one column, ElementAtOrDefault gives
            ' Nothing and Pecunia is 0.
            Return New FeriasLancamento With {.Gozo = If(soma(0), 0), .Pecunia = If(soma.ElementAtOrDefault(1), 0)}
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "SumFeriasLancamento")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With no employee, this lists every entry of the company and firm; with one, it lists only
    ''' that employee's entries. Unlike the other fixed queries, both branches also read
    ''' tipoconcessao.
    ''' </summary>
    Public Function List(Optional codigoFuncionario As Integer? = Nothing) As List(Of FeriasLancamento)
        Try
            Dim obj As List(Of FeriasLancamento)
            If Not codigoFuncionario.HasValue Then
                obj = banco.Query(Of FeriasLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal, datapagamento, tipoconcessao " & _
                                                      "from tbcontroleferiaslancamento where codemp = @Empresa and codfirma = @Firma",
                            New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList()
            Else
                obj = banco.Query(Of FeriasLancamento)("select chapa as funcionario, aquisitivoInicial, aquisitivoFinal, gozoInicial, gozoFinal, datapagamento, tipoconcessao " & _
                                                      "from tbcontroleferiaslancamento where codemp = @Empresa and codfirma = @Firma and chapa = @Funcionario",
                            New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = codigoFuncionario}).ToList()
            End If
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same positional read as SumFeriasLancamento, except that the query must return at least two
    ''' columns. With only one column, soma(1) throws, and the method shows "Erro ao Somar!" and
    ''' returns Nothing.
    ''' </summary>
    Public Function VerificaSaldoGozoPecunia(ByVal quer As String) As FeriasLancamento
        Try
            Dim soma = CType(banco.Query(quer).First(), IDictionary(Of String, Object)).Values.ToList()
            Return New FeriasLancamento With {.Gozo = If(soma(0), 0), .Pecunia = If(soma(1), 0)}
        Catch ex As Exception
            MsgBox("Erro ao Somar!", MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the entry matching both the acquisition start and the enjoyment start, formatting the
    ''' dates as MM/dd/yyyy literals. On failure it returns Nothing without any message, so "not
    ''' found" and "error" look the same to the caller.
    ''' </summary>
    Public Function GetFeriasLancamento1(ByVal codigo As Integer, ByVal AqIni As Date, GozoIni As Date) As FeriasLancamento
        Try
            Dim AquisitivoInicial As String = AqIni.ToString(("MM/dd/yyyy"))
            Dim GozoInicial As String = GozoIni.ToString(("MM/dd/yyyy"))
            Dim obj = banco.Query(Of FeriasLancamento)("SELECT Item, GozoInicial, GozoFinal, Gozo, Pecunia, " & _
                                                       "DataPagamento, DataComunicacao, TipoConcessao, Portaria, observacao " & _
                                                       "FROM TbControleFeriasLancamento WHERE CODEMP = @Empresa And CODFIRMA = @Firma " & _
                                                       "And CHAPA = @Codigo AND AquisitivoInicial = '" & AquisitivoInicial & "' " & _
                                                       "AND GozoInicial = '" & GozoInicial & "' ORDER BY GozoInicial", _
                                                       New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault()
            Return obj
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same lookup keyed by the whole acquisition period; when several entries share it, ORDER BY
    ''' plus FirstOrDefault returns the one with the earliest enjoyment start.
    ''' </summary>
    Public Function GetFeriasLancamento(ByVal codigo As Integer, ByVal AqIni As Date, AqFim As Date) As FeriasLancamento
        Try
            Dim AquisitivoInicial As String = AqIni.ToString(("MM/dd/yyyy"))
            Dim AquisitivoFinal As String = AqFim.ToString(("MM/dd/yyyy"))
            Dim obj = banco.Query(Of FeriasLancamento)("SELECT Item, GozoInicial, GozoFinal, Gozo, Pecunia, " & _
                                                       "DataPagamento, DataComunicacao, TipoConcessao, Integral, Portaria, observacao " & _
                                                       "FROM TbControleFeriasLancamento WHERE CODEMP = @Empresa And CODFIRMA = @Firma " & _
                                                       "And CHAPA = @Codigo AND AquisitivoInicial = '" & AquisitivoInicial & "' " & _
                                                       "AND AquisitivoFinal = '" & AquisitivoFinal & "' ORDER BY GozoInicial", _
                                                       New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias Lançamento!", MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists all entries of one acquisition period in enjoyment order, with two display columns
    ''' computed in SQL. DescricaoDataPagamento is the month without padding, a slash and the year,
    ''' so month 3 gives "3/" followed by the year. DescricaoTipoConcessao labels codes 1 to 3 and
    ''' is empty for any other code.
    ''' </summary>
    Public Function VerificaLancamento(ByVal codigo As Integer, ByVal AqIni As Date) As List(Of FeriasLancamento)
        Try
            Dim AquisitivoInicial As String = AqIni.ToString(("MM/dd/yyyy"))
            Dim obj = banco.Query(Of FeriasLancamento)("SELECT FaltasInjustificadas, Afastado, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, CONVERT ( VARCHAR (2), MONTH (DataPagamento)) + '/' + CONVERT ( CHAR (4), YEAR (DataPagamento)) AS DescricaoDataPagamento, DataComunicacao, TipoConcessao, " & _
                                                       "CASE TipoConcessao WHEN 1 THEN '1 - Férias Gozadas' WHEN 2 THEN '2 - Férias Vendidas' WHEN 3 THEN '3 - Férias Gozadas e Vendidas' ELSE '' END AS DescricaoTipoConcessao " & _
                                                       "FROM TbControleFeriasLancamento WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AquisitivoInicial = @AquisitivoInicial ORDER BY GozoInicial", _
                                                       New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo, .AquisitivoInicial = AquisitivoInicial}).ToList()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias Lançamento!", MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object: the first matching row as a Dapper
    ''' dynamic row, or Nothing. It filters by acquisition start only, not by employee.
    ''' </summary>
    Public Function VerificaGozoInicial(ByVal AqIni As Date)
        Try
            Dim AquisitivoInicial As String = AqIni.ToString(("MM/dd/yyyy"))
            Dim obj = banco.Query("SELECT GozoInicial FROM TbControleFeriasLancamento WHERE Codemp = @Empresa AND CodFirma = @Firma AND AquisitivoInicial = @AqInicial",
                                  New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .AqInicial = AquisitivoInicial}).FirstOrDefault()
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias Lançamento!", MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Update and Insert run the given statement as is and report only success or failure; the
    ''' exception is discarded.
    ''' </summary>
    Public Function Update(ByVal sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(ByVal sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Like Update, but the statement may take Dapper parameters.
    ''' </summary>
    Public Function Delete(ByVal sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            banco.Execute(sql, parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns Object: a dynamic row whose single unnamed column holds the highest Item for the
    ''' employee's acquisition period. Because max always yields a row, the column holds null when
    ''' the period has no entries.
    ''' </summary>
    Public Function SelecionaItem(ByVal codigo As Integer, ByVal DataIni As Date)
        Try
            Dim AquisitivoInicial As String = DataIni.ToString(("MM/dd/yyyy"))
            Dim obj = banco.Query("SELECT max(Item) FROM TbControleFeriasLancamento WHERE CODEMP = @Empresa And " & _
                                  "CODFIRMA = @Firma And Chapa = @Codigo And AquisitivoInicial = '" & DataIni.ToString(("MM/dd/yyyy")) & "'",
                                  New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault()

            Return obj
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the period's entries marked Integral = 'Sim'. An error also returns 0, which reads
    ''' the same as "none".
    ''' </summary>
    Public Function VerificaTbControleFeriasLancamento(ByVal codigo As Integer, ByVal AquisitivoInicial As Date) As Integer
        Try
            Dim obj = banco.Query(Of Integer)("SELECT COUNT (*) FROM TbControleFeriasLancamento WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial = '" & AquisitivoInicial.ToString(("MM/dd/yyyy")) & "' AND Integral = 'Sim'").SingleOrDefault()
            Return obj
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The entries paid on a date to the employees of a function in the current period: what the
    ''' screen's mass change of the payment date works on.
    ''' </summary>
    Public Function ListPagamentoFuncao(ByVal funcao As Integer, ByVal pagamento As Date) As List(Of FeriasLancamento)
        ' The join keeps only employees whose AFPAI07 row for the [Shared] year and month has the
        ' given CGFUNCAO. The payment date must match exactly, and chapa comes back as Codigo so
        ' UpdatePagamento can key on it.
        Try
            Return banco.Query(Of FeriasLancamento)("SELECT L.CHAPA AS Codigo, L.Item, L.AquisitivoInicial, L.AquisitivoFinal, L.GozoInicial, L.GozoFinal, L.Gozo, L.Pecunia, L.DataPagamento " &
                                                    "FROM TbControleFeriasLancamento L INNER JOIN AFPAI07 A7 ON A7.CODEMP = L.CODEMP AND A7.CODFIRMA = L.CODFIRMA AND A7.CHAPA = L.CHAPA " &
                                                    "WHERE L.CODEMP = @Empresa AND L.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CGFUNCAO = @Funcao AND L.DataPagamento = @Pagamento ORDER BY L.CHAPA",
                                                    New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcao = funcao, .Pagamento = pagamento}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao listar lançamentos de Férias!", MsgBoxStyle.Critical, "ListPagamentoFuncao")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Moves each entry's payment to the new date, and the employee's vacation items (tables 29, 30
    ''' and 31) of the old payment month to the new month under the given payroll.
    ''' </summary>
    Public Function UpdatePagamento(ByVal lancamentos As List(Of FeriasLancamento), ByVal novaData As Date, ByVal movimento As Integer) As Boolean
        ' Each lancamento must still carry its old payment date, because the old year and month
        ' used to find the AFTAI10 rows come from it.
        Try
            For Each lancamento In lancamentos
                ' One parameter object serves both statements; Dapper sends only the names each
                ' SQL text uses.
                Dim parametros = New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = lancamento.Codigo, .Item = lancamento.Item, .AquisitivoInicial = lancamento.aquisitivoInicial,
                                           .Ano = lancamento.datapagamento.Year, .Mes = lancamento.datapagamento.Month, .NovaData = novaData, .NovoAno = novaData.Year, .NovoMes = novaData.Month, .Movimento = movimento}
                ' The entry is located by employee, acquisition start and Item, so only that one
                ' entry gets the new date.
                banco.Execute("UPDATE TbControleFeriasLancamento SET DataPagamento = @NovaData WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND AquisitivoInicial = @AquisitivoInicial AND Item = @Item", parametros)
                ' Moves the rows from the old payment month to the new one and sets MOVTO. For
                ' example, moving an entry paid in month 5 to a date in month 6 moves those rows
                ' from month 5 to month 6. If the new date is in the same month, only MOVTO
                ' changes. A second entry of the same employee and old month finds nothing left to
                ' move.
                banco.Execute("UPDATE AFTAI10 SET ANO = @NovoAno, MES = @NovoMes, MOVTO = @Movimento WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND ANO = @Ano AND MES = @Mes AND CODTAB IN (29, 30, 31)", parametros)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
