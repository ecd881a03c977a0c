' Reads employee data and item sums from the AFPAI tables, and writes rows into AFWAI07 and
' ConsigNet through Dapper on the inherited banco connection. Every statement is limited to the
' Empresa, Firma, Ano and Mes held in the inherited Connection state, so those values must be set
' before any call. The AFWAI07 writes and their count are also limited to Movimento. Count and
' write methods share key columns: VerificaVariaveisCodItem counts by the key that Update matches,
' and CountConsigNet by the key that UpDateConsigNet matches. A zero count therefore means the
' paired update would change no row. Every method catches its own exceptions: writes return False,
' reads return Nothing, and only some show a message box first.
Imports System.Windows.Forms
Imports Dapper

''' <summary>
''' banco, Empresa, Firma, Ano, Mes, Movimento and Usuario are used here but not declared in this
''' class, so they come from Connection. The period values are shared by every method below.
''' </summary>
Public Class IntegracaoConsigNetBusiness
    Inherits Connection

    ''' <summary>
    ''' Adds one AFWAI07 row without checking for an existing one. VerificaVariaveisCodItem counts
    ''' rows by the key that Update matches on. The other three write methods return False without
    ''' the message shown in this one's Catch block.
    ''' </summary>
    Public Function Insert(integracao As IntegracaoConsigNet) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format. It is local time, not UTC.
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' When ParcelaAtual is "3" and ParcelaTotal is "12" as text, this yields "3/12". That
            ' goes to ReferenciaItem, while the two parts also go separately to QUANTIDADE and
            ' PARCELAS.
            Dim ReferenciaItem As String = integracao.ParcelaAtual + "/" + integracao.ParcelaTotal

            ' Dapper turns each public property of integracao into a parameter, which supplies
            ' @Matricula, @CodigoEvento and @ValorDescontar in the SQL. The Add calls below supply
            ' the further names the statement uses.
            Dim parametros As New DynamicParameters(integracao)
            ' If(x, "") sends an empty string when a value is Nothing, so these columns receive ''
            ' rather than NULL.
            parametros.Add("QuantidadeParcela", If(integracao.ParcelaAtual, ""))
            parametros.Add("TotalParcelas", If(integracao.ParcelaTotal, ""))
            parametros.Add("UsuarioSistema", If(Usuario, ""))
            parametros.Add("ReferenciaParcela", If(ReferenciaItem, ""))

            ' Period and movement values are spliced into the text as literals, while the row data
            ' goes in as parameters. CLASSE 'V', TIPO 'FI', TipoAto '0' and AnoAto '0' are fixed
            ' values. Update sets the same CLASSE and TIPO, so rows keep them after an update.
            banco.Execute("INSERT INTO AFWAI07 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, CODVENDES, CLASSE, TIPO, VALOR, QUANTIDADE, PARCELAS, MOVTO, MAQUINA, USUARIO, DATAHORA, TipoAto, AnoAto, ReferenciaItem ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @Matricula, @CodigoEvento, 'V', 'FI', @ValorDescontar, @QuantidadeParcela, @TotalParcelas, " & Movimento & ", '" & Environment.MachineName & "', @UsuarioSistema, '" & DataHora & "', '0', '0', @ReferenciaParcela )", parametros)

            Return True
        Catch ex As Exception
            ' Any failure, including a duplicate row, comes back as False after a message that
            ' shows the cause.
            MsgBox("Erro ao inserir Item!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes one ConsigNet row for the period, storing CodigoEvento as ITEM and ValorDescontar as
    ''' VALOR. No existing-row check is made; CountConsigNet counts by the same key columns.
    ''' </summary>
    Public Function InsertConsigNet(integracao As IntegracaoConsigNet) As Boolean
        Try
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("UsuarioSistema", If(Usuario, ""))

            banco.Execute("INSERT INTO ConsigNet ( CODEMP, CODFIRMA, ANO, MES, CHAPA, CPF, ITEM, VALOR, MAQUINA, USUARIO, DATAHORA ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @Matricula, @CPF, @CodigoEvento, @ValorDescontar, '" & Environment.MachineName & "', @UsuarioSistema, '" & DataHora & "')", parametros)

            Return True
        Catch ex As Exception
            ' No message is shown here, so the caller must act on False itself.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites CPF, VALOR and the machine, user and time columns of the ConsigNet row keyed by
    ''' period, CHAPA and ITEM. The key columns themselves are left unchanged.
    ''' </summary>
    Public Function UpDateConsigNet(integracao As IntegracaoConsigNet) As Boolean
        Try
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("UsuarioSistema", If(Usuario, ""))

            banco.Execute("UPDATE ConsigNet SET CPF = @CPF, VALOR = @ValorDescontar, maquina = '" & Environment.MachineName & "', usuario = @UsuarioSistema, DataHora = '" & DataHora & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Matricula AND ITEM = @CodigoEvento", parametros)

            ' Execute's affected-row count is not checked, so True comes back even when no row
            ' matched. CountConsigNet with the same Matricula and CodigoEvento tells whether such
            ' a row exists.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Updates the AFWAI07 row matched by period, Movimento, CHAPA and CODVENDES. CODVENDES and
    ''' Movto are set to the same values the WHERE clause matches, so the key never changes. A row
    ''' for a different item code needs Insert.
    ''' </summary>
    Public Function Update(integracao As IntegracaoConsigNet) As Boolean
        Try
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim ReferenciaItem As String = integracao.ParcelaAtual + "/" + integracao.ParcelaTotal

            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("QuantidadeParcela", If(integracao.ParcelaAtual, ""))
            parametros.Add("TotalParcelas", If(integracao.ParcelaTotal, ""))
            parametros.Add("UsuarioSistema", If(Usuario, ""))
            parametros.Add("ReferenciaParcela", If(ReferenciaItem, ""))

            banco.Execute("UPDATE AFWAI07 SET CODVENDES = @CodigoEvento, CLASSE = 'V', TIPO = 'FI', VALOR = @ValorDescontar, QUANTIDADE = @QuantidadeParcela, PARCELAS = @TotalParcelas, Movto = " & Movimento & ", maquina = '" & Environment.MachineName & "', usuario = @UsuarioSistema, DataHora = '" & DataHora & "', ReferenciaItem = @ReferenciaParcela WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND MOVTO = " & Movimento & " AND CHAPA = @Matricula AND CODVENDES = @CodigoEvento", parametros)

            Return True
        Catch ex As Exception
            ' Returns False with no message. True is returned even when no row matched, since the
            ' affected count is ignored.
            Return False
        End Try
    End Function

    '#### OPERACOES PARA IMPORTAR DA AF ####
    'RESGATA CASO VOCE ESTIVER IMPORTANDO PARA CORRIGIR (F5)
    Public Function VerificaVariaveisCodItem(ByVal codigo As String, item As Integer)
        Try
            ' Counts with the same seven key columns that Update's WHERE uses, so 0 means Update
            ' would change nothing. The values are bound as parameters here rather than spliced,
            ' but they are the same inherited values.
            Dim teste As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFWAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item AND MOVTO = @Movimento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item, .Movimento = Movimento}).SingleOrDefault

            Return teste
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            ' No return type is declared, so the function returns Object: the count comes back
            ' boxed, and on failure the caller gets Nothing after the message.
            Return Nothing
        End Try
    End Function
    ''#### PARA IMPORTAR VARIAVEIS DA AF ####
    Public Function VerificaFuncionario() As List(Of IntegracaoConsigNet)
        'VERIFICA AS VARIAVEIS QUE JA EXISTEM NA AF, PUXANDO OS FUNCIONARIOS
        Try


            ' Returns one row per employee having AFPAI12 entries with MOVTO = 99 in the period.
            ' DISTINCT collapses several such entries into one row as long as the joined columns
            ' agree. The AFPAI06 and TbAudesp joins are LEFT, so an employee without a matching
            ' row there is kept with Vinculo or Unidade NULL. An ATIVID outside 0 to 3 gives
            ' SituacaoFuncional ''. A PROVIMENTO outside 1 to 7 gives NULL, since that CASE has no
            ' ELSE. Rows with PensaoJudicial 'S' are dropped, while NULL is kept.
            Dim Query = banco.Query(Of IntegracaoConsigNet)("SELECT DISTINCT A12.CHAPA AS Matricula, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A7.DTDEMISSAO AS DataDemissao, A7.TIPMOVTO, " _
                                                            & "CASE A7.ATIVID WHEN 0 THEN 'Ativo' WHEN 1 THEN 'Desligado' WHEN 2 THEN 'Afastado' WHEN 3 THEN 'Segurado' ELSE '' END AS SituacaoFuncional, " _
                                                            & "A6.PROVIMENTO, CASE A6.PROVIMENTO WHEN 1 THEN 'Comissão' WHEN 2 THEN 'Efetivo' WHEN 3 THEN 'Agente Político' WHEN 4 THEN 'Aposentado/Pensionista' " _
                                                            & "WHEN 5 THEN 'Contrato com Prazo Determinado' WHEN 6 THEN 'Conselheiro Tutelar' WHEN 7 THEN 'Estagiário' END AS Vinculo, " _
                                                            & "A.TipoEntidade AS Unidade " _
                                                            & "FROM AFPAI12 A12  " _
                                                            & "INNER JOIN AFPAI09 A9  " _
                                                            & "ON A9.CODEMP = A12.CODEMP " _
                                                              & "AND A9.CODFIRMA = A12.CODFIRMA " _
                                                              & "AND A9.CHAPA = A12.CHAPA " _
                                                              & "AND A9.DIGITO = A12.DIGITO  " _
                                                            & "INNER JOIN AFPAI07 A7  " _
                                                            & "ON A7.CODEMP = A12.CODEMP " _
                                                              & "AND A7.CODFIRMA = A12.CODFIRMA " _
                                                              & "AND A7.ANO = A12.ANO " _
                                                              & "AND A7.MES = A12.MES " _
                                                              & "AND A7.CHAPA = A12.CHAPA  " _
                                                            & "LEFT JOIN AFPAI06 A6  " _
                                                            & "ON A6.CODEMP = A7.CODEMP " _
                                                              & "AND A6.CODFIRMA = A7.CODFIRMA " _
                                                              & "AND A6.ANO = A7.ANO " _
                                                              & "AND A6.MES = A7.MES " _
                                                              & "AND A6.CODFUN = A7.CGFUNCAO " _
                                                            & "LEFT JOIN TbAudesp A " _
                                                            & "ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma  " _
                                                            & "WHERE A12.CODEMP = " & Empresa & " " _
                                                            & "AND A12.CODFIRMA = " & Firma & " " _
                                                            & "AND A12.ANO = " & Ano & " " _
                                                            & "AND A12.MES = " & Mes & " " _
                                                            & "AND A12.MOVTO = 99 " _
                                                            & "AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " _
                                                            & "ORDER BY A12.CHAPA").ToList

            Return Query

        Catch ex As Exception
            ' On failure the caller gets Nothing, not an empty list, and no message is shown. A
            ' query with no rows gives an empty list.
            Return Nothing

        End Try
    End Function
    ' PARA VERIFICAR SE HOUVE ALGUM IMPORTACAO DO CONSIGNET NA MESMA DATA
    Public Function VerificaConsigNet() As List(Of IntegracaoConsigNet)
        Try


            ' Reads back the period's ConsigNet rows. ITEM returns as CodigoEvento. VALOR, which
            ' the write methods fill from ValorDescontar, returns in ValorDescontoCalculo. The
            ' TbAudesp LEFT JOIN leaves Unidade NULL when nothing matches.
            Dim Query = banco.Query(Of IntegracaoConsigNet)("SELECT A.TipoEntidade AS Unidade, C.CHAPA AS Matricula, C.CPF, C.ITEM AS CodigoEvento, C.VALOR AS ValorDescontoCalculo FROM ConsigNet C " _
                                                            & "LEFT JOIN TbAudesp A " _
                                                            & "ON C.CODEMP = A.CodEmp AND C.CODFIRMA = A.CodFirma  " _
                                                            & "WHERE C.CODEMP = @Empresa " _
                                                            & "AND C.CODFIRMA = @Firma " _
                                                            & "AND C.ANO = @Ano " _
                                                            & "AND C.MES = @Mes " _
                                                            & "ORDER BY C.CHAPA", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList

            Return Query

        Catch ex As Exception
            Return Nothing

        End Try
    End Function
    Public Function CountConsigNet(codigo As Integer, item As Integer) As Integer
        Try
            ' Counts ConsigNet rows by the key that UpDateConsigNet matches. codigo is an Integer
            ' here, while the other lookups take CHAPA as a String.
            Dim teste As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM ConsigNet WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND ITEM = @item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .item = item}).SingleOrDefault

            Return teste
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            ' The function is typed Integer, so Nothing becomes 0: after the message, a failed
            ' lookup returns the same value as a missing row.
            Return Nothing
        End Try
    End Function
    Public Function VerificaRegistroConsigNet() As Integer
        Try
            ' Counts every ConsigNet row for the period regardless of CHAPA or ITEM, so 0 means
            ' nothing is stored for that month. A failure also yields 0, after the message.
            Dim teste As Integer = banco.Query(Of Int32)("SELECT COUNT(*) FROM ConsigNet WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "").SingleOrDefault

            Return teste
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ' PARA VERIFICAR RETORNO DE ARQUIVO DE PAGAMENTO CONSIGNET
    Public Function VerificaRetornoFuncionario() As List(Of IntegracaoConsigNet)
        Try


            ' Works like VerificaConsigNet but adds NOME through an INNER JOIN on AFPAI09 by
            ' CODEMP, CODFIRMA and CHAPA only. A ConsigNet row with no such AFPAI09 row is left
            ' out. A CHAPA with several AFPAI09 rows is returned once per match. ITEM is selected
            ' twice, once under its own name and once as CodigoEvento.
            Dim Query = banco.Query(Of IntegracaoConsigNet)("SELECT A.TipoEntidade AS Unidade, C.CHAPA AS Matricula, A9.NOME, C.CPF, C.ITEM, C.ITEM AS CodigoEvento, C.VALOR AS ValorDescontoCalculo FROM ConsigNet C " _
                                                            & "LEFT JOIN TbAudesp A " _
                                                            & "ON C.CODEMP = A.CodEmp AND C.CODFIRMA = A.CodFirma  " _
                                                            & "INNER JOIN AFPAI09 A9 ON A9.CODEMP = C.CODEMP AND A9.CODFIRMA = C.CODFIRMA AND A9.CHAPA = C.CHAPA " _
                                                            & "WHERE C.CODEMP = " & Empresa & " " _
                                                            & "AND C.CODFIRMA = " & Firma & " " _
                                                            & "AND C.ANO = " & Ano & " " _
                                                            & "AND C.MES = " & Mes & " " _
                                                            & "ORDER BY C.CHAPA").ToList

            Return Query

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    '#### OPERACOES PARA IMPORTAR VARIAVEIS DA AF ####
    Public Function VerificaMargem(ByVal codigo As String) As Decimal
        Try
            ' Sums VALVENDES over the employee's MOVTO 99 entries with item codes below 500, with
            ' no AFPAI03 filter. COALESCE makes the result 0 when there are no such entries.
            ' Example: codes 10 and 20 worth 1500.00 and 300.00, plus code 510 worth 200.00, give
            ' 1800.00.
            Dim margem As Decimal = banco.Query(Of Decimal)("Select coalesce(sum(valvendes), 0) from afpai12 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = 99 and codvendes < 500", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).SingleOrDefault

            Return margem
        Catch ex As Exception
            MsgBox("Erro ao verificar margem!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' The Decimal return type turns Nothing into 0, so a failure returns the same 0 as an
            ' employee with no entries.
            Return Nothing
        End Try
    End Function
    Public Function VerificaVencimento(ByVal codigo As String)
        'PEGA O VALOR DO VENCIMENTO BASE
        Try
            ' Covers the same range as VerificaMargem but keeps only items whose AFPAI03 row for
            ' the period has MargemCons = 1, and SUM is not wrapped in COALESCE. In the
            ' VerificaMargem example, if only item 10 has MargemCons = 1, the result is 1500.00.
            Dim vencimento As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " _
                                                        & "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " _
                                                        & "WHERE A12.CODEMP = @Empresa " _
                                                        & "AND A12.CODFIRMA = @Firma " _
                                                        & "AND A12.ANO = @Ano " _
                                                        & "AND A12.MES = @Mes " _
                                                        & "AND A12.CHAPA = @Codigo " _
                                                        & "AND A12.MOVTO = 99 " _
                                                        & "AND A12.CODVENDES < 500 " _
                                                        & "AND A3.MargemCons = 1", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).SingleOrDefault

            Return vencimento
        Catch ex As Exception
            ' No return type is declared, so a failure reaches the caller as Nothing, with no
            ' message.
            Return Nothing
        End Try
    End Function
    Public Function VerificaCalculoVencimento(ByVal codigo As String)
        'PEGA O VALOR DO VENCIMENTO PARA O CALCULO SALARIAL, PODE DIFERIR DO BASE PARA CONSIGNAR
        Try
            ' The statement and parameters are identical to VerificaVencimento, so both return the
            ' same value for the same codigo. A change meant for one of them must also be made in
            ' the other.
            Dim calculoVencimento As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " _
                                                        & "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " _
                                                        & "WHERE A12.CODEMP = @Empresa " _
                                                        & "AND A12.CODFIRMA = @Firma " _
                                                        & "AND A12.ANO = @Ano " _
                                                        & "AND A12.MES = @Mes " _
                                                        & "AND A12.CHAPA = @Codigo " _
                                                        & "AND A12.MOVTO = 99 " _
                                                        & "AND A12.CODVENDES < 500 " _
                                                        & "AND A3.MargemCons = 1", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).SingleOrDefault

            Return calculoVencimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function VerificaDesconto(ByVal codigo As String)
        'PEGA TODOS OS DESCONTOS DO FUNCIONARIO, ITENS A PARTIR DE 500 E INCLUINDO FGTS E PREVIDENCIA
        Try
            ' Takes item codes from 500 up, the range VerificaVencimento leaves out. An item is
            ' kept when its AFPAI03 row has MargemCons = 1 or its CodTab is one of the six listed.
            ' Example: item 510 with MargemCons 0 and CodTab 11 counts, with CodTab 12 it does
            ' not, and item 300 never does. The inner join still requires an AFPAI03 row for the
            ' item in the period.
            Dim desconto As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " _
                                                        & "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " _
                                                        & "WHERE A12.CODEMP = @Empresa " _
                                                        & "AND A12.CODFIRMA = @Firma " _
                                                        & "AND A12.ANO = @Ano " _
                                                        & "AND A12.MES = @Mes " _
                                                        & "AND A12.CHAPA = @Codigo " _
                                                        & "AND A12.MOVTO = 99 " _
                                                        & "AND A12.CODVENDES >= 500 " _
                                                        & "AND ( A3.MargemCons = 1 " _
                                                        & "OR ( A12.CodTab = 11 " _
                                                        & "OR A12.CodTab = 13 " _
                                                        & "OR A12.CodTab = 20 " _
                                                        & "OR A12.CodTab = 14 " _
                                                        & "OR A12.CodTab = 21 " _
                                                        & "OR A12.CodTab = 23 ))", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).SingleOrDefault

            Return desconto
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the value of a single item, codigo's MOVTO 99 entry for code item, rather than a
    ''' sum, and only when AFPAI03 has that item for the period. The period is spliced in as
    ''' literals, while codigo and item are bound.
    ''' </summary>
    Public Function VerificaDescontoCalculo(ByVal codigo As String, item As String)
        'PEGA O OS CODVENDES (ABATIMENTO E DESCONTO) PARA O TOTAL DE DESCONTO PARA CONSIGNAR
        Try
            ' SingleOrDefault throws when more than one row matches. The AFWAI07 join has no MOVTO
            ' filter, so DISTINCT folds entries for the same item under two movements into one
            ' row. With no match the result is 0. Only items that also have an AFWAI07 entry
            ' for this employee and month are returned.
            Dim descontoCalculo As Decimal = banco.Query(Of Decimal)("SELECT DISTINCT A12.VALVENDES FROM AFPAI12 A12 " _
                                                        & "INNER JOIN AFWAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CODVENDES = A12.CODVENDES AND A7.CHAPA = A12.CHAPA " _
                                                        & "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " _
                                                        & "WHERE A12.CODEMP = " & Empresa & " " _
                                                        & "AND A12.CODFIRMA = " & Firma & " " _
                                                        & "AND A12.ANO = " & Ano & " " _
                                                        & "AND A12.MES = " & Mes & " " _
                                                        & "AND A12.CHAPA = @Codigo " _
                                                        & "AND A12.MOVTO = 99 " _
                                                        & "AND A12.CODVENDES = @Item", New With {.Codigo = codigo, .Item = item}).SingleOrDefault

            Return descontoCalculo
        Catch ex As Exception
            ' Any failure, including the multiple-row case, gives Nothing to the caller with no
            ' message, since no return type is declared.
            Return Nothing
        End Try
    End Function
End Class
