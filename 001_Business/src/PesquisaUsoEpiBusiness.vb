' Reads and writes the UsoEPI and MovimentoEPI tables, and lists employees from AFPAI07 joined to
' AFPAI09, all through Dapper calls on the inherited banco connection. Employee listings take
' their year and month from [Shared].Ano and [Shared].Mes, so the period must be set before Listar
' is called. UsoEPI rows are navigated by their Codigo values with first, last, next and previous
' lookups, and can be counted, inserted and deleted. MovimentoEPI rows are inserted, deleted,
' counted and summed by movement type. Each method catches its own exceptions and returns a
' fallback (0, False or Nothing), and most also show the error in a MsgBox.
Imports Dapper

Public Class PesquisaUsoEpiBusiness
    Inherits Connection
    ''' <summary>
    ''' Returns the highest Codigo in UsoEPI. Any exception returns 0 and shows no message, so a
    ''' failure looks the same as a zero result.
    ''' </summary>
    Public Function MaxCodigo() As Integer
        Try

            Dim cQuery As String
            Dim max As Integer
            cQuery = "SELECT max(Codigo) FROM UsoEPI"
            max = banco.Query(Of Integer)(cQuery, Nothing).SingleOrDefault()

            Return max

        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Tipo picks both the SQL and the in-memory filter. Tipo 1, 3, 4 and 5 share one query. Tipo 2
    ''' adds a join to Secretaria_Secao, which keeps only sections listed there for the same
    ''' company, firm, year and month. Any other Tipo leaves the query text empty. Rows with ATIVID
    ''' = 1 are always excluded.
    ''' </summary>
    Public Function Listar(ByVal Tipo As Integer, Optional ByVal codigo As Integer? = Nothing) As List(Of PesquisaUsoEpi)
        Try
            Dim Pesquisa = ""

            If Tipo = 1 Or Tipo = 3 Or Tipo = 4 Or Tipo = 5 Then
                Pesquisa = "SELECT AFPAI09.CHAPA, AFPAI09.Nome as NomeFuncionario, " _
                & "AFPAI07.Secao, AFPAI07.CgFuncao as Funcao, AFPAI07.LocalTrabalho as LocalTrabalho FROM AFPAI07 " _
                & "INNER JOIN AFPAI09 ON AFPAI07.CODEMP = AFPAI09.CODEMP AND AFPAI07.CODFIRMA = AFPAI09.CODFIRMA AND AFPAI07.CHAPA = AFPAI09.CHAPA " _
                & "WHERE AFPAI07.Ano = @ano AND AFPAI07.mes = @mes AND AFPAI07.ATIVID <> 1 ORDER BY AFPAI09.CHAPA"

            End If

            If Tipo = 2 Then
                Pesquisa = "SELECT AFPAI09.CHAPA, AFPAI09.Nome as NomeFuncionario, " _
                & "AFPAI07.Secao, AFPAI07.CgFuncao as Funcao, AFPAI07.LocalTrabalho as LocalTrabalho FROM AFPAI07 " _
                & "INNER JOIN AFPAI09 ON AFPAI07.CODEMP = AFPAI09.CODEMP AND AFPAI07.CODFIRMA = AFPAI09.CODFIRMA AND AFPAI07.CHAPA = AFPAI09.CHAPA " _
                & "INNER JOIN Secretaria_Secao on Secretaria_Secao.CodEmp = AFPAI09.CodEmp AND Secretaria_Secao.Codfirma = AFPAI09.Codfirma AND " _
                & "Secretaria_Secao.Ano = AFPAI07.Ano AND Secretaria_Secao.mes = AFPAI07.Mes AND Secretaria_Secao.Secao = AFPAI07.Secao " _
                & "WHERE AFPAI07.Ano = @ano AND AFPAI07.mes = @mes AND AFPAI07.ATIVID <> 1"
            End If

            Dim cQuery As String
            Dim Usoepis As List(Of PesquisaUsoEpi)
            cQuery = Pesquisa
            ' The whole period is fetched first and then narrowed in memory by the Tipo blocks
            ' below. Tipo 2 has no block, so codigo is ignored for it.
            Usoepis = banco.Query(Of PesquisaUsoEpi)(cQuery, New With {.ano = [Shared].Ano, .mes = [Shared].Mes}).ToList()

            ' Tipo 1 filters on Chapa. Rows with no Chapa are dropped first. If codigo is given,
            ' for example 123, only rows whose Chapa is 123 remain. If codigo is Nothing, every
            ' row with a Chapa is returned.
            If Tipo = 1 Then

                Usoepis = Usoepis.Where(Function(x) Not IsNothing(x.Chapa)).ToList()

                If Not IsNothing(codigo) Then

                    Usoepis = Usoepis.Where(Function(x) x.Chapa = codigo).ToList()

                End If
            End If

            ' Same pattern as Tipo 1, but on Secao.
            If Tipo = 3 Then

                Usoepis = Usoepis.Where(Function(x) Not IsNothing(x.Secao)).ToList()

                If Not IsNothing(codigo) Then

                    Usoepis = Usoepis.Where(Function(x) x.Secao = codigo).ToList()

                End If
            End If

            ' Same pattern, on Funcao (mapped from AFPAI07.CgFuncao).
            If Tipo = 4 Then

                Usoepis = Usoepis.Where(Function(x) Not IsNothing(x.Funcao)).ToList()

                If Not IsNothing(codigo) Then

                    Usoepis = Usoepis.Where(Function(x) x.Funcao = codigo).ToList()

                End If
            End If

            ' Same pattern, on LocalTrabalho.
            If Tipo = 5 Then

                Usoepis = Usoepis.Where(Function(x) Not IsNothing(x.LocalTrabalho)).ToList()

                If Not IsNothing(codigo) Then

                    Usoepis = Usoepis.Where(Function(x) x.LocalTrabalho = codigo).ToList()

                End If
            End If

            Return Usoepis

        Catch ex As Exception
            ' On error the user sees the full exception text and the caller receives Nothing
            ' rather than an empty list, so callers must check for Nothing.
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds one UsoEPI row linking CodigoEPI, Codigo and Chapa. Returns True when at least one row
    ''' was affected. No duplicate check is made here; ContarUsoEpi can detect an existing identical
    ''' row.
    ''' </summary>
    Public Function Insert(ByVal usoEpi As PesquisaUsoEpi) As Boolean
        Try

            Dim retorno As Boolean
            Dim cQuery As String

            cQuery = "insert into UsoEpi (CodigoEPI,Codigo,CHAPA) " _
            & "values (@CodigoEPI,@Codigo,@CHAPA)"

            retorno = banco.Execute(cQuery, New With {.codigoEpi = usoEpi.CodigoEPI, .codigo = usoEpi.Codigo, .chapa = usoEpi.Chapa}) <> 0

            Return retorno

        Catch ex As Exception
            MsgBox("Erro contar o registro!", vbInformation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts UsoEPI rows that match all three of CodigoEPI, Codigo and Chapa. A result above 0
    ''' means this exact link already exists.
    ''' </summary>
    Public Function ContarUsoEpi(ByVal usoEpi As PesquisaUsoEpi) As Integer
        Try
            Dim cQuery As String
            Dim valor As Integer
            cQuery = "Select count(*) " _
            & "FROM usoepi " _
            & "where codigoepi = @codigoepi and codigo = @codigo and chapa = @chapa"
            valor = banco.Query(Of Integer)(cQuery, New With {.codigoEpi = usoEpi.CodigoEPI, .codigo = usoEpi.Codigo, .chapa = usoEpi.Chapa}).SingleOrDefault()

            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Removes every UsoEPI row for the Codigo/CodigoEPI pair, whatever its Chapa. Returns True if
    ''' any row was deleted.
    ''' </summary>
    Public Function Delete(ByVal codigo As Integer, ByVal codigoEpi As Integer) As Boolean
        Try
            Dim retorno As Boolean
            Dim cQuery As String
            cQuery = "DELETE FROM UsoEPI " _
                    & "WHERE UsoEPI.CodigoEPI = @CodigoEPI and UsoEPI.codigo = @codigo"

            retorno = banco.Execute(cQuery, New With {.codigoEpi = codigoEpi, .codigo = codigo}) <> 0

            Return retorno

        Catch ex As Exception
            MsgBox("Erro contar o registro!", vbInformation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Groups by CodigoEPI, takes each group's highest Codigo, and keeps the group whose highest
    ''' Codigo is largest. Example: rows (5, EPI 2), (7, EPI 2) and (6, EPI 3) give groups 7 and 6,
    ''' so the result is Codigo 7 with CodigoEPI 2. An empty table returns Nothing.
    ''' </summary>
    Public Function GetLast() As PesquisaUsoEpi
        Try

            Dim cQuery As String
            Dim usoEpi As PesquisaUsoEpi
            cQuery = "SELECT top 1 max(Codigo) as codigo, CodigoEPI " _
                    & "FROM UsoEPI GROUP BY CodigoEPI ORDER BY codigo desc"
            usoEpi = banco.Query(Of PesquisaUsoEpi)(cQuery).SingleOrDefault()


            Return usoEpi

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetLast using min. With the same rows, the groups are 5 (EPI 2) and 6 (EPI 3), so
    ''' the result is Codigo 5 with CodigoEPI 2.
    ''' </summary>
    Public Function GetFirst() As PesquisaUsoEpi
        Try

            Dim cQuery As String
            Dim usoEpi As PesquisaUsoEpi
            cQuery = "SELECT top 1 min(Codigo) as codigo, CodigoEPI " _
                    & "FROM UsoEPI GROUP BY CodigoEPI ORDER BY codigo asc"
            usoEpi = banco.Query(Of PesquisaUsoEpi)(cQuery).SingleOrDefault()


            Return usoEpi

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the row with the smallest Codigo strictly greater than the given one, or Nothing
    ''' past the end. When several rows share that Codigo, TOP 1 picks one of them, so its CodigoEPI
    ''' is not fixed.
    ''' </summary>
    Public Function GetNext(ByVal Codigo As Integer) As PesquisaUsoEpi
        Try

            Dim cQuery As String
            Dim usoEpi As PesquisaUsoEpi
            cQuery = "SELECT top 1 (Codigo) as codigo, CodigoEPI " _
                    & "FROM UsoEPI where codigo > @codigo ORDER BY codigo asc"
            usoEpi = banco.Query(Of PesquisaUsoEpi)(cQuery, New With {.codigo = Codigo}).SingleOrDefault()

            Return usoEpi

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetNext. Returns the largest Codigo strictly below the given one, or Nothing
    ''' before the first.
    ''' </summary>
    Public Function GetPrevious(ByVal Codigo As Integer) As PesquisaUsoEpi
        Try

            Dim cQuery As String
            Dim usoEpi As PesquisaUsoEpi
            cQuery = "SELECT top 1 (Codigo) as codigo, CodigoEPI " _
                    & "FROM UsoEPI where codigo < @codigo ORDER BY codigo desc"
            usoEpi = banco.Query(Of PesquisaUsoEpi)(cQuery, New With {.codigo = Codigo}).SingleOrDefault()

            Return usoEpi

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the employees linked to one Codigo/CodigoEPI pair, with their names. The inner join
    ''' drops UsoEPI rows whose Chapa has no AFPAI09 row. The join uses CHAPA only, so each AFPAI09
    ''' row with that CHAPA produces its own result row.
    ''' </summary>
    Public Function List(ByVal codigo As Integer, ByVal codigoEpi As Integer) As List(Of PesquisaUsoEpi)
        Try

            Dim cQuery As String
            Dim usoEpi As List(Of PesquisaUsoEpi)

            cQuery = "SELECT UsoEPI.CodigoEPI as CodigoEPI, UsoEPI.Codigo as Codigo, UsoEPI.Chapa as Chapa, " _
                   & "AFPAI09.NOME as NomeFuncionario FROM UsoEPI Inner Join AFPAI09 on UsoEPI.Chapa = AFPAI09.CHAPA " _
                   & "where UsoEPI.CodigoEPI = @codigoEpi and UsoEPI.Codigo = @codigo"
            usoEpi = banco.Query(Of PesquisaUsoEpi)(cQuery, New With {.codigo = codigo, .codigoEpi = codigoEpi}).ToList()

            Return usoEpi

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes a movement without CHAPA, Nome or DTESTIMADA. quantidadeEntrada is stored in the
    ''' Valor column. In this Boolean function, Return Nothing in the Catch yields False.
    ''' </summary>
    Public Function InsereMovimentoEpi(ByVal codigoMovimetacao As Integer, ByVal movimentacaoCodigoEpi As Integer,
                                        ByVal tipo As Integer, ByVal dataMovimentacao As DateTime, _
                                        ByVal fornecedor As String, ByVal notaFiscal As String, _
                                        ByVal quantidadeEntrada As Decimal) As Boolean
        Try

            Dim retorno As Boolean
            Dim cQuery As String

            cQuery = "INSERT into movimentoEPI (CODIGO,CODIGOEPI,TIPOMOVIMENTO,DATAMOVIMENTO,FORNECEDOR,NF,Valor) " _
                    & "VALUES (@codigoMovimetacao, @movimentacaoCodigoEpi, @tipo, @dataMovimentacao, @fornecedor, " _
                    & "@notaFiscal, @quantidadeEntrada)"

            retorno = banco.Execute(cQuery, New With {.codigoMovimetacao = codigoMovimetacao, .movimentacaoCodigoEpi = movimentacaoCodigoEpi, _
                                                   .tipo = tipo, .dataMovimentacao = dataMovimentacao, _
                                                   .fornecedor = fornecedor, .notaFiscal = notaFiscal, _
                                                   .quantidadeEntrada = quantidadeEntrada}) <> 0

            Return retorno

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes every MovimentoEPI row with that Codigo. Returns True if at least one row went.
    ''' </summary>
    Public Function DeletaMovimentoEpi(ByVal codigoMovimetacao As Integer) As Boolean
        Try

            Dim retorno As Boolean
            Dim cQuery As String

            cQuery = "Delete from MovimentoEPI where Codigo = @codigoMovimetacao"

            retorno = banco.Execute(cQuery, New With {.codigoMovimetacao = codigoMovimetacao}) <> 0

            Return retorno

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reading into Integer? turns the NULL that MAX gives on an empty table into 0. Example: no
    ''' rows gives 0, and codes 1 and 4 give 4. On error, Return Nothing yields 0.
    ''' </summary>
    Public Function MaxCodigoMovimentoEpi() As Integer
        Try

            Dim valor As Integer
            Dim cQuery As String

            cQuery = "Select max(Codigo) From MovimentoEPI"

            valor = banco.Query(Of Integer?)(cQuery, Nothing).SingleOrDefault().GetValueOrDefault()


            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts movements for one CodigoEPI and chapa. Any value above 0 means at least one movement
    ''' exists for that pair.
    ''' </summary>
    Public Function VerificaEquipamento(ByVal codigoEpi As Integer, ByVal chapa As Integer) As Integer
        Try

            Dim valor As Integer
            Dim cQuery As String

            cQuery = "Select count(*) From MovimentoEPI where CodigoEPI = @codigoEpi and chapa = @chapa"

            valor = banco.Query(Of Integer)(cQuery, New With {.codigoEpi = codigoEpi, .chapa = chapa}).SingleOrDefault()

            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Joins MovimentoEPI to cadepi on the EPI code and sorts by datamovimento descending, so
    ''' FirstOrDefault gives the most recent movement for the pair. Returns Nothing if there is
    ''' none. Select * lets Dapper fill the MovimentoUsoEpiDatas members whose names match columns
    ''' and ignore the other columns.
    ''' </summary>
    Public Function BuscaDatas(ByVal codigoEpi As Integer, ByVal chapa As Integer) As MovimentoUsoEpiDatas
        Try

            Dim valor As MovimentoUsoEpiDatas
            Dim cQuery As String

            cQuery = "Select * " _
                   & "From MovimentoEPI, cadepi where CodigoEPI = " _
                   & " @codigoEpi " _
                   & " and chapa = " _
                   & " @chapa " _
                   & " AND cadepi.codigo = MovimentoEPI.codigoepi order by datamovimento desc"

            valor = banco.Query(Of MovimentoUsoEpiDatas)(cQuery, New With {.codigoEpi = codigoEpi, .chapa = chapa}).FirstOrDefault()


            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums Valor over movements of type 1 for one EPI. The Decimal? read turns the NULL sum of no
    ''' rows into 0. Example: values 10 and 5 give 15.
    ''' </summary>
    Public Function SomaValorTipoMovimento1(ByVal codigoEpi As Integer) As Decimal
        Try

            Dim valor As Decimal
            Dim cQuery As String

            cQuery = "Select sum(Valor) from MovimentoEPI where TipoMovimento = 1 and CodigoEPI = " _
                    & " @Codigoepi"

            valor = banco.Query(Of Decimal?)(cQuery, New With {.codigoEpi = codigoEpi}).SingleOrDefault().GetValueOrDefault()


            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same as SomaValorTipoMovimento1, but for TipoMovimento = 2. Keeping the two sums separate
    ''' lets totals per type be compared, for example 15 against 4.
    ''' </summary>
    Public Function SomaValorTipoMovimento2(ByVal codigoEpi As Integer) As Decimal
        Try

            Dim valor As Decimal
            Dim cQuery As String

            cQuery = "Select sum(Valor) from MovimentoEPI where TipoMovimento = 2 and CodigoEPI = " _
                    & " @Codigoepi"


            valor = banco.Query(Of Decimal?)(cQuery, New With {.codigoEpi = codigoEpi}).SingleOrDefault().GetValueOrDefault()


            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Full movement insert, including CHAPA, Nome and the estimated date DTESTIMADA. The caller
    ''' supplies CODIGO, so MaxCodigoMovimentoEpi can be used to pick a value above the existing
    ''' ones. Returns True when a row was written; on error, Return Nothing yields False.
    ''' </summary>
    Public Function InsereMovimentoEpi2(ByVal CODIGO As Integer, ByVal CODIGOEPI As Integer, ByVal TIPOMOVIMENTO As Integer, ByVal DATAMOVIMENTO As DateTime, ByVal FORNECEDOR As String, ByVal NF As String, ByVal CHAPA As Integer, ByVal Nome As String, ByVal DTESTIMADA As DateTime, ByVal Valor As Decimal) As Boolean
        Try

            Dim retorno As Boolean
            Dim cQuery As String

            cQuery = "INSERT into MovimentoEPI (CODIGO,CODIGOEPI,TIPOMOVIMENTO,DATAMOVIMENTO,FORNECEDOR,NF,CHAPA,Nome,DTESTIMADA,Valor) " _
                    & "VALUES (@CODIGO,@CODIGOEPI,@TIPOMOVIMENTO,@DATAMOVIMENTO,@FORNECEDOR,@NF,@CHAPA,@Nome,@DTESTIMADA,@Valor)"

            retorno = banco.Execute(cQuery, New With {.CODIGO = CODIGO, .CODIGOEPI = CODIGOEPI, _
                                                   .TIPOMOVIMENTO = TIPOMOVIMENTO, .DATAMOVIMENTO = DATAMOVIMENTO, _
                                                   .FORNECEDOR = FORNECEDOR, .NF = NF, _
                                                   .CHAPA = CHAPA, .NOME = Nome, _
                                                   .DTESTIMADA = DTESTIMADA, .VALOR = Valor}) <> 0

            Return retorno

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts movements for one CodigoEpi through the Codigouso column, which ties a movement to a
    ''' usage code. Errors return 0 after the message.
    ''' </summary>
    Public Function ContaMovimento(ByVal CodigoEpi As Integer, ByVal CodigoUso As Integer) As Integer
        Try

            Dim valor As Integer
            Dim cQuery As String

            cQuery = "Select Count(*) from MovimentoEPI where Codigoepi = @CodigoEpi and Codigouso = @CodigoUso"

            valor = banco.Query(Of Integer)(cQuery, New With {.CodigoEpi = CodigoEpi, .CodigoUso = CodigoUso}).SingleOrDefault()

            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts UsoEPI rows for a Codigo/CodigoEPI pair across all chapas. This is the same set of
    ''' rows that Delete removes for that pair.
    ''' </summary>
    Public Function ContarUsoEpi2(ByVal CodigoEpi As Integer, ByVal Codigo As Integer) As Integer
        Try
            Dim cQuery As String
            Dim valor As Integer

            cQuery = "Select Count(*) from UsoEPI where Codigoepi = @CodigoEpi and Codigo = @Codigo"
            valor = banco.Query(Of Integer)(cQuery, New With {.codigoEpi = CodigoEpi, .codigo = Codigo}).SingleOrDefault

            Return valor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

End Class
