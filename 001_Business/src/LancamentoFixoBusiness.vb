' Reads and writes the AFWAI07 entries (one per chapa and codvendes item) of a single company,
' firm, year and month, running Dapper queries on the inherited banco connection. Every query
' takes its scope from [Shared].Empresa, Firma, Ano and Mes, so that state must be set before any
' call, and inserts and updates also stamp [Shared].Movimento and [Shared].Usuario. Read methods
' show a message box on failure and return Nothing, which callers cannot tell apart from "no row".
' Write methods return False silently on failure. The first, last, next and previous lookups let a
' screen step through employees in chapa order.
Imports Dapper

Public Class LancamentoFixoBusiness

    Inherits Connection

    Public Function [Get](codigoFuncionario As Integer, codigoItem As Integer, Optional TodosMovimentos As Boolean = False) As LancamentoFixo

        Try

            Dim DataInicio As DateTime
            Dim DataFinal As DateTime

            ' The month window runs from day 1 to the last day. Adding one month and then
            ' subtracting one day gives the real month end, so Mes = 2 in a leap year ends on day
            ' 29.
            DataInicio = DateSerial([Shared].Ano, [Shared].Mes, 1)

            DataFinal = DataInicio.AddMonths(1).AddDays(-1)

            If Not TodosMovimentos Then

                ' The pair of date tests keeps rows whose DataInicio..Limite span overlaps the
                ' window. A NULL Limite or DataInicio makes the comparison unknown in SQL, so such
                ' rows are not returned.
                Return banco.Query(Of LancamentoFixo)("Select chapa as Funcionario, codvendes as Item, Tipo, Classe, Valor from afwai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario and codvendes = @Item and movto = @Movimento and @PrimeiroDia <= Limite and @UltimoDia >= DataInicio", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario, .Item = codigoItem, .Movimento = [Shared].Movimento, .PrimeiroDia = DataInicio, .UltimoDia = DataFinal}).FirstOrDefault()

            Else

                ' Without the movto filter several rows can match, one per movimento. There is no
                ' ORDER BY, so the database decides which row FirstOrDefault returns.
                Return banco.Query(Of LancamentoFixo)("Select chapa as Funcionario, codvendes as Item, Tipo, Classe, decimoterceiro, Valor, Quantidade, movto as Movimento, PENSAO, DIGPENSAO as DigitoPensao, CODPENSAO as CodigoPensao, Limite from afwai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario and codvendes = @Item and @PrimeiroDia <= Limite and @UltimoDia >= DataInicio", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario, .Item = codigoItem, .PrimeiroDia = DataInicio, .UltimoDia = DataFinal}).FirstOrDefault()

            End If


        Catch ex As Exception

            ' The message names the item and employee. Returning Nothing makes an error look the
            ' same as no match to the caller.
            MsgBox("Erro ao carregar lançamentos fixos do item: " & codigoItem & " para o funcionário: " & codigoFuncionario, MsgBoxStyle.Critical, "GetLancamentoFixo")
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Sets the entry to class 'V', type 'FI' with the given value. It returns True only when at
    ''' least one row changed, so a missing entry gives False and nothing is inserted.
    ''' </summary>
    Public Function AtualizaPlanoSaude(codigoFuncionario As Integer, codigoItem As Integer, valorDeducao As Decimal) As Boolean

        Try

            ' No movto filter is used, so every movimento's row for this employee and item in the
            ' month is overwritten. The value travels as the @valor parameter, and the scope
            ' values are joined into the text.
            Return banco.Execute("update AFWAI07 set Classe = 'V', Tipo = 'FI',Valor = @valor where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and chapa = " & codigoFuncionario & " and codvendes = " & codigoItem & "", New With {.valor = valorDeducao}) <> 0

        Catch ex As Exception

            MsgBox("Erro ao atualizar plano de saúde!", MsgBoxStyle.Critical, "AtualizaPlanoSaude")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns every entry of the month for all employees and movimentos, in no guaranteed order,
    ''' or Nothing after an error message.
    ''' </summary>
    Public Function List() As List(Of LancamentoFixo)

        Try

            Return banco.Query(Of LancamentoFixo)("Select chapa as Funcionario, codvendes as Item, Tipo, Classe, decimoterceiro, Valor, Quantidade, movto as Movimento, PENSAO, DIGPENSAO as DigitoPensao, CODPENSAO as CodigoPensao, Limite, DataInicio from afwai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()

        Catch ex As Exception

            MsgBox("Erro ao carregar lançamentos fixos!", MsgBoxStyle.Critical, "List")

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same as List but narrowed to one chapa. An employee with no entries yields an empty list,
    ''' not Nothing.
    ''' </summary>
    Public Function ListFuncionario(codigoFuncionario As Integer) As List(Of LancamentoFixo)

        Try

            Return banco.Query(Of LancamentoFixo)("Select chapa as Funcionario, codvendes as Item, Tipo, Classe, decimoterceiro, Valor, Quantidade, movto as Movimento, PENSAO, DIGPENSAO as DigitoPensao, CODPENSAO as CodigoPensao, Limite, DataInicio from afwai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario}).ToList()

        Catch ex As Exception

            MsgBox("Erro ao carregar lançamentos fixos do funcionário: " & codigoFuncionario, MsgBoxStyle.Critical, "ListFuncionario")

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns one employee's entries in codvendes order for the edit grid. The inner join on
    ''' AFPAI03 drops any entry whose item has no AFPAI03 row for the same year and month.
    ''' </summary>
    Public Function GetFuncionario(codigo As Integer) As List(Of LancamentoFixo)

        Try

            ' DescricaoItem joins the item code and AFPAI03.DesDet, for example item 12 gives "12
            ' - " followed by the description. DataInicio values at or before the 1900-01-01 floor
            ' come back as NULL so they read as empty.
            Return banco.Query(Of LancamentoFixo)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, CONVERT (VARCHAR(10), AF.CodVendes) + ' - ' + A3.DesDet AS DescricaoItem, AF.CLASSE, AF.Tipo, AF.Valor, AF.PENSAO, AF.DIGPENSAO, AF.DecimoTerceiro, AF.CODPENSAO AS CodigoPensao, CASE WHEN AF.DataInicio <= '1900-01-01' THEN NULL ELSE AF.DataInicio END as DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, AF.ContratoConsignado  FROM AFWAI07 AF INNER JOIN AFPAI03 A3 ON A3.CODEMP = AF.CODEMP AND A3.CODFIRMA = AF.CODFIRMA AND A3.ANO = AF.ANO AND A3.MES = AF.MES AND A3.CODVENDES = AF.CODVENDES WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.CHAPA = @Codigo ORDER BY AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).ToList()

        Catch ex As Exception

            MsgBox("Erro ao Listar Funcionário!", MsgBoxStyle.Critical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Lists each employee (chapa and NOME) with entries this month, once each thanks to DISTINCT.
    ''' An employee is kept when the AFPAI07 row for the month has ATIVID 0 or 2, or has ATIVID 1
    ''' with DTDEMISSAO in this same year and month.
    ''' </summary>
    Public Function LancamentoFixoList() As List(Of LancamentoFixo)

        Try

            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, A9.NOME FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON A7.CODEMP = AF.CODEMP AND A7.CODFIRMA = AF.CODFIRMA AND A7.ANO = AF.ANO AND A7.MES = AF.MES AND A7.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND ((A7.ATIVID = 0 OR A7.ATIVID = 2) OR ( A7.ATIVID = 1 AND YEAR (A7.DTDEMISSAO) = @Ano AND MONTH (A7.DTDEMISSAO) = @Mes ))", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()

        Catch ex As Exception

            MsgBox("Erro ao carregar lançamentos fixos!", MsgBoxStyle.Critical, "List")

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the entry of the highest chapa, and within it the lowest codvendes. Unlike
    ''' LancamentoFixoList, no ATIVID filter applies; only matching AFPAI09 and AFPAI07 rows are
    ''' needed.
    ''' </summary>
    Public Function Getlast() As LancamentoFixo

        Try

            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, AF.CLASSE, AF.Tipo, AF.Valor, AF.PENSAO, AF.DIGPENSAO, AF.DecimoTerceiro, AF.CODPENSAO AS CodigoPensao, AF.DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, AF.ContratoConsignado  FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes ORDER BY AF.CHAPA DESC, AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Mirror of Getlast: the lowest chapa, and within it the lowest codvendes.
    ''' </summary>
    Public Function GetFirst() As LancamentoFixo

        Try

            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, AF.CLASSE, AF.Tipo, AF.Valor, AF.PENSAO, AF.DIGPENSAO, AF.DecimoTerceiro, AF.CODPENSAO AS CodigoPensao, AF.DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, Af.ContratoConsignado FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes ORDER BY AF.CHAPA ASC, AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Steps to the first chapa strictly above codigo, returning that employee's lowest item. Past
    ''' the last employee it returns Nothing, which the caller sees the same way as an error.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As LancamentoFixo

        Try

            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, AF.CLASSE, AF.Tipo, AF.Valor, AF.PENSAO, AF.DIGPENSAO, AF.DecimoTerceiro, AF.CODPENSAO AS CodigoPensao, AF.DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, AF.ContratoConsignado  FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.CHAPA > @Codigo ORDER BY AF.CHAPA ASC, AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Steps to the nearest chapa strictly below codigo. The chapa sort is descending, but within
    ''' that employee codvendes stays ascending, so the lowest item comes first.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As LancamentoFixo

        Try

            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, AF.CLASSE, AF.Tipo, AF.Valor, AF.PENSAO, AF.DIGPENSAO, AF.DecimoTerceiro, AF.CODPENSAO AS CodigoPensao, AF.DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, Af.ContratoConsignado FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.CHAPA < @Codigo ORDER BY AF.CHAPA DESC, AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Adds one entry for the current scope and movimento. It returns True whenever Execute does
    ''' not throw, and False on any exception, with no message, unlike the read methods.
    ''' </summary>
    Public Function Insert(lancamento As LancamentoFixo) As Boolean

        Try

            ' DataHora gets ISO 8601 text, read the same under any date format. HH is the 24-hour
            ' clock on local time.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Every public property of lancamento becomes a parameter, so names such as @Codigo,
            ' @Item, @DataFinal and @Observacao must exist on LancamentoFixo. The logged-in user
            ' is added separately because it comes from shared state, not from the entry.
            Dim parametros As New DynamicParameters(lancamento)
            parametros.Add("UsuarioLogado", [Shared].Usuario)

            ' Company, firm, year, month and movimento are joined in as numbers, while the machine
            ' name and the DataHora text go between single quotes. All other columns are bound
            ' from parametros.
            banco.Execute("INSERT INTO AFWAI07 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, " & "CLASSE, Tipo, Valor, PENSAO, DIGPENSAO, CODPENSAO, DecimoTerceiro, DataInicio, LIMITE, Secao, " & "QUANTIDADE, PARCELAS, obs, CodigoDependente, TipoAto, NroAto, AnoAto, DataAto, Movto, maquina, " & "usuario, DataHora, ReferenciaItem, ContratoConsignado) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Codigo, @DIGITO, @Item, @CLASSE, @Tipo, @Valor, @PENSAO, @DIGPENSAO, @CodigoPensao, " & "@DecimoTerceiro, @DataInicio, @DataFinal, @Secao, @Quantidade, @Parcelas, @Observacao, @CodigoDependente, @TipoAto, @NroAto, @AnoAto, @DataAto, " & [Shared].Movimento & ", '" & System.Environment.MachineName & "', @UsuarioLogado, '" & DataHora & "', @ReferenciaItem, @ContratoConsignado)", parametros)

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function Update(lancamento As LancamentoFixo) As Boolean

        Try

            ' Same invariant ISO text as in Insert, so stored timestamps compare the same way for
            ' both paths.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(lancamento)
            parametros.Add("UsuarioLogado", [Shared].Usuario)

            ' True is returned even when no row matched the old item code, because the affected
            ' count is ignored.
            banco.Execute("UPDATE AFWAI07 SET DIGITO = @DIGITO, CODVENDES = @Item, CLASSE = @CLASSE, Tipo = @Tipo, Valor = @Valor, " & "PENSAO = @PENSAO, DIGPENSAO = @DIGPENSAO, CODPENSAO = @CodigoPensao, DecimoTerceiro = @DecimoTerceiro, " & "DataInicio = @DataInicio, LIMITE = @DataFinal, Secao = @Secao, QUANTIDADE = @Quantidade, PARCELAS = @Parcelas, " & "obs = @Observacao, CodigoDependente = @CodigoDependente, TipoAto = @TipoAto, NroAto = @NroAto, AnoAto = @AnoAto, " & "DataAto = @DataAto, Movto = " & [Shared].Movimento & ", maquina = '" & System.Environment.MachineName & "', usuario = @UsuarioLogado, DataHora = '" & DataHora & "', ReferenciaItem = @ReferenciaItem, ContratoConsignado = @ContratoConsignado " & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo AND CODVENDES = @AntigoCODIVENDES", parametros)

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Deletes the entries for the employee and item in the scoped month. Lancamento is passed
    ''' directly as the parameter object, so only its Codigo and Item properties are used. No movto
    ''' filter applies, so rows of every movimento for that pair go, and zero deleted rows still
    ''' returns True.
    ''' </summary>
    Public Function Delete(lancamento As LancamentoFixo) As Boolean

        Try

            banco.Execute("DELETE FROM AFWAI07 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo AND CODVENDES = @Item", lancamento)

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Builds the report rows in chapa then item order, with codes turned into labels. An unlisted
    ''' CLASSE or TIPO code becomes an empty string.
    ''' </summary>
    Public Function RelatorioList() As List(Of LancamentoFixo)

        Try

            ' NomePencionista is the AFPAI09 name whose chapa equals AF.PENSAO, and
            ' DescricaoPencao is the first AFPAI03 description for AF.CODPENSAO. Either is NULL
            ' when nothing matches. The inner join on AFPAI03 drops entries without an item
            ' description.
            Return banco.Query(Of LancamentoFixo)("SELECT DISTINCT AF.CHAPA AS Codigo, A9.NOME, AF.CODVENDES AS Item, " & "CONVERT (VARCHAR(10), AF.CodVendes) + ' - ' + A3.DesDet AS DescricaoItem, " & "CASE AF.CLASSE WHEN 'V' THEN 'Valor' WHEN 'P' THEN 'Percentual' WHEN 'H' THEN 'Horas' WHEN 'Q' " & "THEN 'Quantidade' ELSE '' END AS CLASSE, CASE AF.TIPO WHEN 'FI' THEN 'Fixo Interno' WHEN 'FF' THEN " & "'Fixo Firmas' WHEN 'CM' THEN 'Cálculo Mensal' WHEN 'SL' THEN 'Sobre Liquido' ELSE '' END AS TIPO, AF.Valor, AF.PENSAO, " & "( SELECT NOME FROM AFPAI09 B WHERE B.CODEMP = AF.CODEMP AND B.CODFIRMA = AF.CODFIRMA AND B.CHAPA = AF.PENSAO ) AS NomePencionista, AF.DecimoTerceiro, AF.CODPENSAO " & "AS CodigoPensao, ( SELECT TOP 1 b.DESDET FROM AFPAI03 B WHERE B.CODEMP = AF.CODEMP AND B.CODFIRMA = AF.CODFIRMA AND B.ANO = AF.ANO AND B.MES = AF.MES AND B.CODVENDES = AF.CODPENSAO ) AS DescricaoPencao, " & "AF.DataInicio, AF.LIMITE AS DataFinal, AF.Secao, AF.Quantidade, AF.Parcelas, AF.obs AS Observacao, " & "AF.CodigoDependente, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.ReferenciaItem, AF.ContratoConsignado FROM AFWAI07 AF INNER JOIN AFPAI09 A9 ON AF.CODEMP = A9.CODEMP AND AF.CODFIRMA = A9.CODFIRMA " & "AND AF.CHAPA = A9.CHAPA INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO " & "AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = AF.CODEMP AND " & "A3.CODFIRMA = AF.CODFIRMA AND A3.ANO = AF.ANO AND A3.MES = AF.MES AND A3.CODVENDES = AF.CODVENDES WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA" & " = @Firma AND AF.ANO = @Ano " & "AND AF.MES = @Mes ORDER BY AF.CHAPA ASC, AF.CODVENDES ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()

        Catch ex As Exception

            MsgBox("Erro ao carregar o relatório!", MsgBoxStyle.Critical)

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' With no declared return type the result is Object: a dynamic row with NOME and DIGITO,
    ''' Nothing when the chapa is not found or fails the same ATIVID test as LancamentoFixoList, or
    ''' "" after an error. Callers must allow for all three.
    ''' </summary>
    Public Function GetNome(codigo As Integer)

        Try

            Return banco.Query("SELECT A9.NOME, A9.DIGITO" & " FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = " & "A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = " & "@Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo AND ((A7.ATIVID = 0 OR A7.ATIVID = 2) OR ( A7.ATIVID " & "= 1 AND YEAR (A7.DTDEMISSAO) = @Ano AND MONTH (A7.DTDEMISSAO) = @Mes )) ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNome")

            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Counts the rows for this employee and item across all movimentos, so 0 means the pair is
    ''' free in the month. After an error it returns Nothing instead of a count.
    ''' </summary>
    Public Function VerificaItem(codigo As Integer, item As Integer)

        Try

            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFWAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo, .Item = item}).SingleOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Finds an existing entry for the chapa, item and digito and returns its Movto with the
    ''' DESCRICAO of the matching MovimentoCadastro row, so a caller can report which movimento
    ''' already holds it. Nothing is returned when none exists, or after an error message.
    ''' </summary>
    Public Function VerificaItemCadastro(codigo As String, item As Integer, digito As Integer)

        Try

            ' The inner join means an entry whose movimento has no MovimentoCadastro row for the
            ' same year and month is not reported.
            Return banco.Query("SELECT AF.Movto, M.DESCRICAO FROM AFWAI07 AF INNER JOIN MovimentoCadastro M ON AF.CODEMP = M.CODEMP AND AF.CODFIRMA = M.CODFIRMA AND AF.ANO = M.ANO AND AF.MES = M.MES AND AF.Movto = M.MOVIMENTO WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.CODVENDES = @Item AND AF.CHAPA = @Codigo AND AF.DIGITO = @Digito", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo, .Item = item, .Digito = digito}).FirstOrDefault()

        Catch ex As Exception

            MsgBox("Erro ao verificar cadastro do Item!", MsgBoxStyle.Critical)

            Return Nothing
        End Try

    End Function

End Class
