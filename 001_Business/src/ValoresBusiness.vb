Imports Dapper


''' <summary>
''' Reads and writes rows of the VALORES table (and, in some methods, VALORES_13, AFPAI12, AFPAI16
''' and related tables) through Dapper on the banco connection inherited from Connection. Most
''' queries are scoped to the company, firm, year, month and movement currently held in [Shared], so
''' those values must be set before any call. Errors are swallowed: each method returns Nothing,
''' False or 0, and some also show a MsgBox.
''' </summary>
Public Class ValoresBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the VISIBLE row of one employee (chapa) for the current [Shared] period. With
    ''' OutrosMovimentos True it instead totals that employee's rows from every movement other than
    ''' [Shared].Movimento in the same month.
    ''' </summary>
    Public Function [Get](codigoFuncionario As Integer, Optional OutrosMovimentos As Boolean = False) As Valores

        ' Any exception shows a critical MsgBox naming the employee and returns Nothing, so
        ' callers see the same result for a failure and for a missing row.
        Try

            Dim valores As Valores

            ' Only three columns are read, aliased to the Valores property names so that Dapper
            ' can map them. All other properties keep their defaults.
            If Not OutrosMovimentos Then
                ' FirstOrDefault yields Nothing when the employee has no row for the current
                ' movement. If several rows match, only the first one the database returns is
                ' used.
                valores = banco.Query(Of Valores)("SELECT Valor_Patro13 AS ValorPatronal13, baseprev AS BasePrevidencia, valor_func AS ValorFuncional FROM valores WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto = @Movimento AND chapa = @Funcionario ", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario}).FirstOrDefault()
            Else
                ' Because SUM runs over the whole filtered set, this query always returns exactly
                ' one row, and ISNULL turns an empty set into zeros. Example: current Movimento 1,
                ' and rows for movements 1, 2 and 3 with baseprev 100, 40 and 60 give
                ' BasePrevidencia 100 (40 + 60); with no other movements every field is 0, never
                ' Nothing.
                valores = banco.Query(Of Valores)("SELECT ISNULL(SUM(Valor_Patro13), 0) AS ValorPatronal13, ISNULL(SUM(baseprev), 0) AS BasePrevidencia, ISNULL(SUM(valor_func), 0) AS ValorFuncional FROM valores WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto <> @Movimento AND chapa = @Funcionario", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario}).FirstOrDefault()
            End If

            Return valores

        Catch ex As Exception

            MsgBox("Erro ao carregar valores do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Get")
            Return Nothing

        End Try


    End Function

    ''' <summary>
    ''' Removes the employee's rows for the current period and movement. It returns True only when
    ''' at least one row was deleted.
    ''' </summary>
    Public Function Delete(codigoFuncionario As Integer, Optional rescisao As String = Nothing) As Boolean

        Try

            ' A Nothing rescisao deletes every matching row whatever its Rescisao value. Any other
            ' string restricts the delete to rows whose Rescisao equals it exactly.
            If rescisao Is Nothing Then
                ' Execute returns the affected row count, so deleting nothing returns False
                ' without any message. A database error also returns False, but after a MsgBox.
                Return banco.Execute("delete from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario}) <> 0
            Else
                Return banco.Execute("delete from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and Rescisao = @Rescisao", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario, .Rescisao = rescisao}) <> 0
            End If

        Catch ex As Exception

            MsgBox("Erro ao deletar valores do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Delete")
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Adds one VALORES row built from the valores object. It returns True when the insert affected
    ''' a row.
    ''' </summary>
    Public Function Insert(valores As Valores) As Boolean
        Try
            ' Empresa, Firma, Ano, Mes and Movimento are concatenated into the statement text from
            ' [Shared], not read from valores. Every @name must exist as a property on Valores,
            ' because Dapper binds each parameter from the property of that name.
            Return banco.Execute("INSERT INTO VALORES(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, VINCRAIS, BASEFGTS, FGTS, BASEPREV, VALOR_PATRO, VALOR_FUNC, VALOR_TXADM, TIPOPREV, BASEPREV13, VALOR_PATRO13, VALOR_FUNC13, VALOR_TXADM13, MOVTO, DEDUCAO, Rescisao, TaxaAtuarial, taxaAtuarial13, BasePrevFunc, BasePrev13Func, vrSalFam, vrSalMat, BaseIR, BasePrevComplFunc, BasePrevComplPatro, ValorPrevComplFunc, ValorPrevComplPatro) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Funcionario, @Digito, @Secao, @VinculoRAIS, @BaseFGTS, @FGTS, @BasePrevidencia, @ValorPatronal, @ValorFuncional, @ValorTaxaAdministrativa, @TipoPrevidencia, @BasePrevidencia13, @ValorPatronal13, @ValorFuncional13, @ValorTaxaAdministrativa13, " & [Shared].Movimento & ",@Deducao, @Rescisao, @TaxaAtuarial, @TaxaAtuarial13, @BasePrevidenciaFunc, @BasePrevidenciaFunc13, @VrSalFam, @VrSalMat, @BaseIR, @BasePrevComplementarFunc, @BaseprevComplementarPatro, @ValorPrevComplementarFunc, @ValorPrevComplementarPatro )", valores) <> 0
        Catch ex As Exception
            MsgBox("Erro ao inserir valores do funcionario: " & valores.Funcionario, MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Like Get with OutrosMovimentos True, but without summing. It returns the first row from any
    ''' other movement of the current month. There is no ORDER BY, so which movement supplies the
    ''' values is up to the database, and Nothing is returned when no other movement exists.
    ''' </summary>
    Public Function Get2(codigoFuncionario As Integer) As Valores

        Try

            Dim valores = banco.Query(Of Valores)("select baseprev AS BasePrevidencia,valor_func AS ValorFuncional from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes=@mes and movto <> @Movimento and chapa = @Funcionario", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Funcionario = codigoFuncionario}).FirstOrDefault()

            Return valores

        Catch ex As Exception

            MsgBox("Erro ao carregar valores do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Get")
            Return Nothing

        End Try


    End Function

    ''' <summary>
    ''' Lists the VALORES rows of every employee for the current movement. Mes is selected so that
    ''' results spanning several months can be told apart.
    ''' </summary>
    Public Function List(Optional MesDiferente? As Boolean = False) As List(Of Valores)

        Try

            Dim valores As List(Of Valores)

            ' MesDiferente is a nullable Boolean. False takes this branch, but an explicit Nothing
            ' makes Not MesDiferente Nothing, which VB treats as False, so Nothing falls through
            ' to the all-months query.
            If Not MesDiferente Then
                valores = banco.Query(Of Valores)("select chapa as Funcionario, BasePrev as BasePrevidencia, BasePrev13 as BasePrevidencia13, TipoPrev as TipoPrevidencia, Valor_Patro13 as ValorPatronal13, Valor_Patro as ValorPatronal, Deducao, Valor_Func as ValorFuncional, Valor_Func13 AS ValorFuncional13, TaxaAtuarial, Valor_TXADM13 as ValorTaxaAdministrativa13, taxaAtuarial13 as TaxaAtuarial13, vincrais as VinculoRAIS, Rescisao, Mes from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento}).ToList()
            Else
                ' Drops the mes filter. It returns every month of the current year for the current
                ' movement.
                valores = banco.Query(Of Valores)("select chapa as Funcionario, BasePrev as BasePrevidencia, BasePrev13 as BasePrevidencia13, TipoPrev as TipoPrevidencia, Valor_Patro13 as ValorPatronal13, Valor_Patro as ValorPatronal, Deducao, Valor_Func as ValorFuncional, Valor_Func13 AS ValorFuncional13, TaxaAtuarial, Valor_TXADM13 as ValorTaxaAdministrativa13, taxaAtuarial13 as TaxaAtuarial13, vincrais as VinculoRAIS, Rescisao, Mes from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and movto = @Movimento", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Movimento}).ToList()
            End If



            Return valores

        Catch ex As Exception

            MsgBox("Erro ao carregar valores", MsgBoxStyle.Critical, "List")
            ' On error the caller gets Nothing rather than an empty list, so callers must check
            ' for Nothing before iterating.
            Return Nothing

        End Try


    End Function

    ''' <summary>
    ''' Overwrites Valor_Patro for one employee's current-period row, but only where TipoPrev
    ''' matches tipoPrevidencia. A mismatched type updates nothing and returns False.
    ''' </summary>
    Public Function UpdateValorPatronal(codigoFuncionario As Integer, valor As Decimal, tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            ' The anonymous object's member names (valor, codigoFuncionario, Empresa, …,
            ' tipoPrevidencia) are what the @parameters bind to. Dapper passes the TipoPrevidencia
            ' enum as its underlying numeric value.
            Dim linhasAfetadas As Integer = banco.Execute("UPDATE Valores SET Valor_Patro = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia})
            Return linhasAfetadas <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same filter and return rule as UpdateValorPatronal, but writes Valor_func.
    ''' </summary>
    Public Function UpdateValorFuncional(codigoFuncionario As Integer, valor As Decimal, tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            Dim linhasAfetadas As Integer = banco.Execute("UPDATE Valores SET Valor_func = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia})
            Return linhasAfetadas <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same filter and return rule as UpdateValorPatronal, but writes the FGTS column.
    ''' </summary>
    Public Function UpdateFGTS(codigoFuncionario As Integer, valor As Decimal, tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            Dim linhasAfetadas As Integer = banco.Execute("UPDATE Valores SET FGTS = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia})
            Return linhasAfetadas <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same filter and return rule as UpdateValorPatronal, but writes TaxaAtuarial.
    ''' </summary>
    Public Function UpdateTaxaAtuarial(codigoFuncionario As Integer, valor As Decimal, tipoPrevidencia As TipoPrevidencia) As Boolean
        Try
            Dim linhasAfetadas As Integer = banco.Execute("UPDATE Valores SET TaxaAtuarial = @valor WHERE CHAPA = @codigoFuncionario and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto=@Movimento and TipoPrev = @tipoPrevidencia", New With {valor, codigoFuncionario, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, tipoPrevidencia})
            Return linhasAfetadas <> 0
        Catch ex As Exception
            MsgBox("Erro ao efetuar update nos valores de 13º", MsgBoxStyle.Critical, "UpdateValorPatronal")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the VALORES rows for employee codigo in the given Ano and Mes. Only the company, firm
    ''' and movement come from [Shared].
    ''' </summary>
    Public Function VerificaValores(codigo As String, Ano As Integer, Mes As Integer) As Integer
        Try
            ' Empresa, Firma, the Ano and Mes arguments and Movimento are concatenated into the
            ' text, and only the employee code is a parameter. COUNT(*) always returns one row, so
            ' 0 means no rows, and a failure also yields 0 after a MsgBox.
            Dim result As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Codigo  AND MOVTO = " & [Shared].Movimento & "", New With {.Codigo = codigo}).SingleOrDefault()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Valores!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the VINCRAIS value of the employee's current-period row. It returns 0 when there is
    ''' no row.
    ''' </summary>
    Public Function VerificaVinculoRais(codigo As String) As Integer
        Try
            ' SingleOrDefault throws when more than one row matches, which lands in the Catch and
            ' also returns 0, after a MsgBox.
            Dim result = banco.Query(Of Integer)("SELECT VINCRAIS FROM VALORES WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @Codigo ", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento, .Codigo = codigo}).SingleOrDefault()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar VinculoRais!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' With no As clause the result is Object. It holds a Valores with the FGTS, social-security
    ''' and IR bases of the employee's non-termination row (Rescisao = 'Não') for the given Ano and
    ''' Mes, or Nothing when there is none or the query fails. Failures show no message.
    ''' </summary>
    Public Function VerificaBaseValores(codigo As String, Ano As Integer, Mes As Integer)
        Try
            Dim result = banco.Query(Of Valores)("SELECT BaseFGTS, FGTS, BASEPREV AS BasePrevidencia, VALOR_FUNC AS ValorFuncional, BASEPREVFUNC AS BasePrevidenciaFunc, BASEIR AS BaseIR FROM VALORES WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @codigo AND Rescisao = 'Não'", New With {[Shared].Empresa, [Shared].Firma, .Ano = Ano, .Mes = Mes, [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as VerificaBaseValores, restricted to the row with Rescisao = 'Sim'. Callers can
    ''' therefore read the two kinds of row separately.
    ''' </summary>
    Public Function VerificaBaseValoresRescisao(codigo As String, Ano As Integer, Mes As Integer)
        Try
            Dim result = banco.Query(Of Valores)("SELECT BaseFGTS, FGTS, BASEPREV AS BasePrevidencia, VALOR_FUNC AS ValorFuncional, BASEPREVFUNC AS BasePrevidenciaFunc, BASEIR AS BaseIR FROM VALORES WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @codigo AND Rescisao = 'Sim'", New With {[Shared].Empresa, [Shared].Firma, .Ano = Ano, .Mes = Mes, [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns read from VALORES_13 instead, with no Rescisao filter. It returns Nothing when
    ''' nothing matches or on error.
    ''' </summary>
    Public Function VerificaBaseValores_13(codigo As String, Ano As Integer, Mes As Integer)
        Try
            Dim result = banco.Query(Of Valores)("SELECT BaseFGTS, FGTS, BASEPREV AS BasePrevidencia, VALOR_FUNC AS ValorFuncional, BASEPREVFUNC AS BasePrevidenciaFunc, BASEIR AS BaseIR FROM VALORES_13 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @codigo", New With {[Shared].Empresa, [Shared].Firma, .Ano = Ano, .Mes = Mes, [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns one Valores per VALORES row of the current month that belongs to a different
    ''' movement whose Movimento row has idtipocalculo 12. An employee may therefore appear more
    ''' than once.
    ''' </summary>
    Public Function VerificaValoresNaPrev() As List(Of Valores)
        Try
            ' The INNER JOIN with Movimento both checks the movement's calculation type and drops
            ' VALORES rows whose movement has no Movimento record.
            Dim result As List(Of Valores) = banco.Query(Of Valores)("Select baseprev AS BasePrevidencia, valor_func AS ValorFuncional, chapa AS Funcionario FROM valores V INNER JOIN Movimento M On m.codemp = v.codemp And m.codfirma = v.codfirma And m.ano = v.ano And m.mes = v.mes And m.movto = v.movto And m.idtipocalculo = 12 WHERE V.codemp = @Empresa And V.codfirma = @Firma And V.ano = @Ano And V.mes = @Mes And V.movto <> @Movimento", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, [Shared].Movimento}).ToList()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Valores!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the full per-employee report query over VALORES, and the caller's Sql text becomes the
    ''' whole WHERE clause. That text must be valid SQL that refers to the aliases used here (V, A7,
    ''' A9, A2 and so on).
    ''' </summary>
    Public Function VerificaTodosFuncionario(Sql As String)
        Try
            ' INNER JOINs drop employees lacking a matching AFPAI09, AFPAI07, CATEGORIA, AFPAI35
            ' or AFPAI02 row, while the LEFT JOINs leave their description columns NULL. A6
            ' contributes no selected column, so only the caller's Sql can use it, yet each
            ' matching A6 row still produces its own result row. Columns whose alias has no
            ' Valores property are ignored by Dapper.
            Dim result As List(Of Valores) = banco.Query(Of Valores)("SELECT V.CHAPA AS Codigo, A7.ANO, A7.MES, A9.NOME, A9.CPF, V.SECAO, A35.DESCRICAO AS DescricaoSecao, V.DEDUCAO, V.BASEPREV AS BasePrevidencia, V.BASEPREVFUNC AS BasePrevidenciaFunc, V.BASEPREV13 AS BasePrevidencia13, V.BasePrev13Func AS BasePrevidenciaFunc13, V.VALOR_PATRO AS ValorPatronal, V.VALOR_PATRO13 AS ValorPatronal13, V.VALOR_FUNC AS ValorFuncional, V.VALOR_FUNC13 AS ValorFuncional13, V.Rescisao, V.TIPOPREV AS TipoPrevidencia, V.TaxaAtuarial, V.TaxaAtuarial13, V.VALOR_TXADM, V.VALOR_TXADM13, A7.VINCRAIS, VR.DESCRICAO AS DescricaoVinculoRais, A7.FuncaoComissao, A7.CGFUNCAO, A2.DEDUCAO_FMSS, A2.CODFPAS, A2.CODEMPSAT, A2.TaxaAtuarial AS TXAtuarial, TA.TpPlanRP, CASE TA.TpPlanRP WHEN 0 THEN '0 - Sem segregação da massa' WHEN 1 THEN '1 - Fundo em capitalização' WHEN 2 THEN '2 - Fundo em repartição' WHEN 3 THEN '3 - Mantido pelo Tesouro' END AS DescricaoSegregacao, A7.CATEGORIA, C.DESCRICAO AS DescricaoCategoria, A7.OCORRENCIA, O.DESCRICAO AS DescricaoOcorrencia, A7.CategoriaEsocial, A7.FXSAL AS FaixaSalarial FROM VALORES V INNER JOIN AFPAI09 A9 ON A9.CODEMP = V.CODEMP AND A9.CODFIRMA = V.CODFIRMA AND A9.CHAPA = V.CHAPA INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA INNER JOIN CATEGORIA C ON C.CODIGO = A7.CATEGORIA LEFT JOIN OCORRENCIA O ON O.CODIGO = A7.OCORRENCIA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO LEFT JOIN TrabalhadorAdmissao TA ON TA.CODEMP = A7.CODEMP AND TA.CODFIRMA = A7.CODFIRMA AND TA.CHAPA = A7.CHAPA LEFT JOIN VINCULO VR ON VR.CODIGO = A7.VINCRAIS LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE " & Sql & "").ToList()
            Return result
        Catch ex As Exception
            ' Returns Nothing (not an empty list) on any error, including bad caller SQL, without
            ' a message.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same joins and caller-supplied WHERE, but reads VALORES_13. The 13th-salary, Rescisao and
    ''' VALOR_TXADM13 columns are absent, so those Valores properties stay at their defaults.
    ''' </summary>
    Public Function VerificaTodosFuncionario13(Sql As String)
        Try
            Dim result As List(Of Valores) = banco.Query(Of Valores)("SELECT V.CHAPA AS Codigo, A7.ANO, A7.MES, A9.NOME, A9.CPF, V.SECAO, A35.DESCRICAO AS DescricaoSecao, V.DEDUCAO, V.BASEPREV AS BasePrevidencia, V.BASEPREVFUNC AS BasePrevidenciaFunc, V.VALOR_PATRO AS ValorPatronal, V.VALOR_FUNC AS ValorFuncional, V.TIPOPREV AS TipoPrevidencia, V.TaxaAtuarial, V.VALOR_TXADM, A7.VINCRAIS, VR.DESCRICAO AS DescricaoVinculoRais, A7.FuncaoComissao, A7.CGFUNCAO, A2.DEDUCAO_FMSS, A2.CODFPAS, A2.CODEMPSAT, A2.TaxaAtuarial AS TXAtuarial, TA.TpPlanRP, CASE TA.TpPlanRP WHEN 0 THEN '0 - Sem segregação da massa' WHEN 1 THEN '1 - Fundo em capitalização' WHEN 2 THEN '2 - Fundo em repartição' WHEN 3 THEN '3 - Mantido pelo Tesouro' END AS DescricaoSegregacao, A7.CATEGORIA, C.DESCRICAO AS DescricaoCategoria, A7.OCORRENCIA, O.DESCRICAO AS DescricaoOcorrencia, A7.CategoriaEsocial, A7.FXSAL AS FaixaSalarial FROM VALORES_13 V INNER JOIN AFPAI09 A9 ON A9.CODEMP = V.CODEMP AND A9.CODFIRMA = V.CODFIRMA AND A9.CHAPA = V.CHAPA INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA INNER JOIN CATEGORIA C ON C.CODIGO = A7.CATEGORIA LEFT JOIN OCORRENCIA O ON O.CODIGO = A7.OCORRENCIA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO LEFT JOIN TrabalhadorAdmissao TA ON TA.CODEMP = A7.CODEMP AND TA.CODFIRMA = A7.CODFIRMA AND TA.CHAPA = A7.CHAPA LEFT JOIN VINCULO VR ON VR.CODIGO = A7.VINCRAIS LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE " & Sql & "").ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Its query text is identical to VerificaTodosFuncionario's, reading VALORES with all columns.
    ''' </summary>
    Public Function VerificaTodosFuncionarioMensal(Sql As String)
        Try
            Dim result As List(Of Valores) = banco.Query(Of Valores)("SELECT V.CHAPA AS Codigo, A7.ANO, A7.MES, A9.NOME, A9.CPF, V.SECAO, A35.DESCRICAO AS DescricaoSecao, V.DEDUCAO, V.BASEPREV AS BasePrevidencia, V.BASEPREVFUNC AS BasePrevidenciaFunc, V.BASEPREV13 AS BasePrevidencia13, V.BasePrev13Func AS BasePrevidenciaFunc13, V.VALOR_PATRO AS ValorPatronal, V.VALOR_PATRO13 AS ValorPatronal13, V.VALOR_FUNC AS ValorFuncional, V.VALOR_FUNC13 AS ValorFuncional13, V.Rescisao, V.TIPOPREV AS TipoPrevidencia, V.TaxaAtuarial, V.TaxaAtuarial13, V.VALOR_TXADM, V.VALOR_TXADM13, A7.VINCRAIS, VR.DESCRICAO AS DescricaoVinculoRais, A7.FuncaoComissao, A7.CGFUNCAO, A2.DEDUCAO_FMSS, A2.CODFPAS, A2.CODEMPSAT, A2.TaxaAtuarial AS TXAtuarial, TA.TpPlanRP, CASE TA.TpPlanRP WHEN 0 THEN '0 - Sem segregação da massa' WHEN 1 THEN '1 - Fundo em capitalização' WHEN 2 THEN '2 - Fundo em repartição' WHEN 3 THEN '3 - Mantido pelo Tesouro' END AS DescricaoSegregacao, A7.CATEGORIA, C.DESCRICAO AS DescricaoCategoria, A7.OCORRENCIA, O.DESCRICAO AS DescricaoOcorrencia, A7.CategoriaEsocial, A7.FXSAL AS FaixaSalarial FROM VALORES V INNER JOIN AFPAI09 A9 ON A9.CODEMP = V.CODEMP AND A9.CODFIRMA = V.CODFIRMA AND A9.CHAPA = V.CHAPA INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA INNER JOIN CATEGORIA C ON C.CODIGO = A7.CATEGORIA LEFT JOIN OCORRENCIA O ON O.CODIGO = A7.OCORRENCIA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO LEFT JOIN TrabalhadorAdmissao TA ON TA.CODEMP = A7.CODEMP AND TA.CODFIRMA = A7.CODFIRMA AND TA.CHAPA = A7.CHAPA LEFT JOIN VINCULO VR ON VR.CODIGO = A7.VINCRAIS LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE " & Sql & "").ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Its query text is also identical to VerificaTodosFuncionario's, reading VALORES rather than
    ''' VALORES_13.
    ''' </summary>
    Public Function VerificaTodosFuncionario13Mensal(Sql As String)
        Try
            Dim result As List(Of Valores) = banco.Query(Of Valores)("SELECT V.CHAPA AS Codigo, A7.ANO, A7.MES, A9.NOME, A9.CPF, V.SECAO, A35.DESCRICAO AS DescricaoSecao, V.DEDUCAO, V.BASEPREV AS BasePrevidencia, V.BASEPREVFUNC AS BasePrevidenciaFunc, V.BASEPREV13 AS BasePrevidencia13, V.BasePrev13Func AS BasePrevidenciaFunc13, V.VALOR_PATRO AS ValorPatronal, V.VALOR_PATRO13 AS ValorPatronal13, V.VALOR_FUNC AS ValorFuncional, V.VALOR_FUNC13 AS ValorFuncional13, V.Rescisao, V.TIPOPREV AS TipoPrevidencia, V.TaxaAtuarial, V.TaxaAtuarial13, V.VALOR_TXADM, V.VALOR_TXADM13, A7.VINCRAIS, VR.DESCRICAO AS DescricaoVinculoRais, A7.FuncaoComissao, A7.CGFUNCAO, A2.DEDUCAO_FMSS, A2.CODFPAS, A2.CODEMPSAT, A2.TaxaAtuarial AS TXAtuarial, TA.TpPlanRP, CASE TA.TpPlanRP WHEN 0 THEN '0 - Sem segregação da massa' WHEN 1 THEN '1 - Fundo em capitalização' WHEN 2 THEN '2 - Fundo em repartição' WHEN 3 THEN '3 - Mantido pelo Tesouro' END AS DescricaoSegregacao, A7.CATEGORIA, C.DESCRICAO AS DescricaoCategoria, A7.OCORRENCIA, O.DESCRICAO AS DescricaoOcorrencia, A7.CategoriaEsocial, A7.FXSAL AS FaixaSalarial FROM VALORES V INNER JOIN AFPAI09 A9 ON A9.CODEMP = V.CODEMP AND A9.CODFIRMA = V.CODFIRMA AND A9.CHAPA = V.CHAPA INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA INNER JOIN CATEGORIA C ON C.CODIGO = A7.CATEGORIA LEFT JOIN OCORRENCIA O ON O.CODIGO = A7.OCORRENCIA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO LEFT JOIN TrabalhadorAdmissao TA ON TA.CODEMP = A7.CODEMP AND TA.CODFIRMA = A7.CODFIRMA AND TA.CHAPA = A7.CHAPA LEFT JOIN VINCULO VR ON VR.CODIGO = A7.VINCRAIS LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE " & Sql & "").ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the employee's AFPAI12 entries with CodTab '08' for the current year and month, each
    ''' paired with DEDUCAO from VALORES.
    ''' </summary>
    Public Function VerificaValoresDeducao(codigo As Integer)
        Try
            ' The join does not match on movto, so an employee with VALORES rows in several
            ' movements yields one result per movement for each AFPAI12 entry.
            Dim result = banco.Query(Of Valores)("SELECT A12.Chapa AS Codigo, A12.VALVENDES, V.DEDUCAO FROM AFPAI12 A12 INNER JOIN VALORES V ON A12.chapa = V.CHAPA AND A12.CODEMP = V.CODEMP AND A12.CODFIRMA = V.CODFIRMA AND A12.ANO = V.ANO AND A12.MES = V.MES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CodTab = '08' AND A12.CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Codigo = codigo}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as VerificaValoresDeducao, except it selects AFPAI12 entries with CodTab '97'.
    ''' </summary>
    Public Function VerificaValoresDeducaoSalarioFamilia(codigo As Integer)
        Try
            Dim result = banco.Query(Of Valores)("SELECT A12.Chapa AS Codigo, A12.VALVENDES, V.DEDUCAO FROM AFPAI12 A12 INNER JOIN VALORES V ON A12.chapa = V.CHAPA AND A12.CODEMP = V.CODEMP AND A12.CODFIRMA = V.CODFIRMA AND A12.ANO = V.ANO AND A12.MES = V.MES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CodTab = '97' AND A12.CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Codigo = codigo}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the employee's AFPAI16 entries with CODVENDES 598 for the current year and month. The
    ''' result is Object, so on error it is Nothing rather than 0.
    ''' </summary>
    Public Function VerificaValoresFuncionalPatronal_13(codigo As Integer)
        Try
            Dim result = banco.Query(Of Integer)("SELECT COUNT (CODVENDES) FROM AFPAI16 WHERE  CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @codigo AND ANO = @Ano AND MES = @Mes AND CODVENDES = 598", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .codigo = codigo}).SingleOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a Valores carrying only VALVENDES from the employee's first AFPAI16 entry with
    ''' CODVENDES 572. It returns Nothing when there is none or on error.
    ''' </summary>
    Public Function VerificaValoresSalarioFechamento_13(codigo As Integer) As Valores
        Try
            Dim result = banco.Query(Of Valores)("SELECT VALVENDES FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = 572", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Executes caller-built SQL that must return a single scalar. Zero rows gives 0, and more than
    ''' one row makes SingleOrDefault throw, which the Catch also turns into 0.
    ''' </summary>
    Public Function VerificaValorItem(SQL As String)
        Try
            Dim result As Decimal = banco.Query(Of Decimal)(SQL).SingleOrDefault()
            Return result
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Integer counterpart of VerificaValorItem, with the same 0 result for no rows, several rows
    ''' or an error.
    ''' </summary>
    Public Function ContarItem(SQL As String)
        Try
            Dim result As Integer = banco.Query(Of Integer)(SQL).SingleOrDefault()
            Return result
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Maps the rows of arbitrary caller SQL onto Firma objects by column name. It returns Nothing
    ''' on failure.
    ''' </summary>
    Public Function VerificaRegistrosList(sql As String) As List(Of Firma)
        Try
            Dim result As List(Of Firma) = banco.Query(Of Firma)(sql).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the calculation types attached to the current [Shared] movement, ordered by
    ''' IDTipoCalculo. Each element is a Dapper dynamic row exposing IDTipoCalculo, Descricao and
    ''' ID.
    ''' </summary>
    Public Function VerificaTipoCalculo()
        Try
            ' The untyped Query overload is used, so the results are not mapped to a class, and
            ' all filter values are concatenated from [Shared].
            Dim result As List(Of Object) = banco.Query("SELECT M.IDTipoCalculo, T.Descricao, M.ID FROM Movimento M" _
                                                        & " INNER JOIN TipoCalculo T ON T.ID = M.IDTipoCalculo" _
                                                        & " WHERE CodEmp = " & [Shared].Empresa _
                                                        & " AND CodFirma = " & [Shared].Firma _
                                                        & " AND Ano = " & [Shared].Ano _
                                                        & " AND Mes = " & [Shared].Mes _
                                                        & " AND Movto = " & [Shared].Movimento _
                                                        & " ORDER BY M.IDTipoCalculo").ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums Valvendes for one employee over codes below 500, choosing the source table from the
    ''' calculation type. Example: entries of 1000 (code 1), 200 (code 10) and 50 (code 598) give
    ''' 1200.
    ''' </summary>
    Public Function BuscaRemuneracaoBruta(tipocalc As Integer, funcionario As Valores) As Decimal
        Try

            Dim Tabela As String = ""

            ' Only 12 and 16 have their own tables (AFPAI12 and AFPAI16). Every other value,
            ' including 0 or an unknown type, reads AFPAI20.
            If tipocalc = 12 Then
                Tabela = "AFPAI12"
            ElseIf tipocalc = 16 Then
                Tabela = "AFPAI16"
            Else
                Tabela = "AFPAI20"
            End If

            ' @ANO, @MES and @Codigo are bound from funcionario's Ano, Mes and Codigo properties,
            ' so those must be filled before the call. The table name and the company and firm are
            ' concatenated into the text.
            Dim result As Decimal = banco.Query(Of Decimal)("SELECT SUM (Valvendes) FROM " & Tabela & " WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ano = @ANO AND mes = @MES AND chapa = @Codigo AND codvendes < 500", funcionario).FirstOrDefault

            Return result

        Catch ex As Exception

            ' Any failure, or no matching entries, ends with 0, so a zero result does not tell the
            ' caller which case occurred.
            Return 0

        End Try

    End Function

End Class
