Imports System.Data.SqlClient
Imports Dapper

''' <summary>
''' Reads and updates employee data for payroll through Dapper calls on banco, mapping rows onto
''' Funcionario and related result types. Empresa, Firma, Ano and Mes act as ambient values, called
''' below the current company, firm and period; methods that take their own Ano, Mes or firm
''' arguments override them for that call. Period data sits in AFPAI07, which is matched on year and
''' month, while AFPAI09 is matched on company, firm and CHAPA alone. Most methods catch every
''' exception and return a fallback such as Nothing, "", 0, 1, -1 or a large number, so a failure
''' can look like a real result.
''' </summary>
Public Class FuncionarioBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the calculation view of one employee in the current period, or Nothing when the code
    ''' has no AFPAI07 row. The LEFT JOIN keeps the AFPAI07 row when no AFPAI09 row exists, leaving
    ''' the personal columns null. The CASE expressions still produce numbers in that case:
    ''' PensaoJudicial 'S' gives 1 and anything else, null included, gives 0, and SEXO 'F' gives 1
    ''' while anything else gives 2. FirstOrDefault takes the first row if the join ever returns
    ''' more than one.
    ''' </summary>
    Public Function GetFuncionario(ByVal codigo As String) As Funcionario
        Try
            ' When fxsal_fc_calc is 1 and dtFimComissao is null, FimComissao becomes the literal
            ' '01/01/9999' instead of null, so an open-ended commission still reports an end date;
            ' in every other case DtFimComissao passes through unchanged. GrupoESocial comes from
            ' a scalar subquery on another database, keyed by CategoriaEsocial. No match gives
            ' null, and more than one match raises an error that the Catch handles. The anonymous
            ' object supplies @EMPRESA, @FIRMA, @ANO, @MES and @CODIGO by name.
            Return banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc as DataNascimento, A7.cgfuncao, A9.molestiagrave, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc as CalculaComissionada, Case A9.PensaoJudicial when 'S' then 1 else 0 end as PensaoJudicial, A7.Alterado, A7.ativid as Atividade, A7.dtdemissao as DataDemissao, A7.tipoPrev as TipoPrevidencia, A7.VincRais as VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao as DataAdmissao, A7.tipmovto as TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp as CargaHoraria, A7.CATEGORIA, A7.Calculo as Calcular, A7.CALC_AFAST as CalcularAfastado, A7.data_comissionada as InicioComissao, case when A7.fxsal_fc_calc = 1 and A7.dtFimComissao is null then '01/01/9999' else A7.DtFimComissao end as FimComissao, A9.Qualificacao, A7.TipSal as TipoSalario, A7.qtd_proc, dt_quinquenio as DataQuinquenio, dt_progressao as DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao as SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF, A7.SECAO, A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, A7.CategoriaEsocial, (SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = CategoriaEsocial) AS GrupoESocial, DtIniAbono,A7.PrevidenciaComplementar FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND a7.CHAPA = @CODIGO", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault()
        Catch ex As Exception
            ' The error is reported in a critical message box and the method then returns Nothing,
            ' which the caller receives exactly as it would for an unknown code.
            MsgBox("Erro ao carregar funcionário!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List(ByVal todos As Boolean) As List(Of Funcionario)
        Try
            Dim sql As String = ""
            If todos = True Then

                ' Ambient Empresa, Firma, Ano and Mes are written into the text through their
                ' string conversion instead of being bound, which is why Query is called here with
                ' no parameter object.
                sql = "SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.molestiagrave, A7.cgfuncao, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc AS CalculaComissionada, CASE A9.PensaoJudicial WHEN 'S' THEN 1 ELSE 0 END AS PensaoJudicial, A7.Alterado, A7.ativid AS Atividade, A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao AS DataAdmissao, A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA, A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao, A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio, dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF, A7.SECAO, A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, A7.CategoriaEsocial, (SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = CategoriaEsocial) AS GrupoESocial, DtIniAbono,A7.PrevidenciaComplementar FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND ( A9.PensaoJudicial <> 'S' OR A9.PensaoJudicial IS NULL )"
            Else

                ' The appended clause keeps a row when Ativid is not 1, or when it is 1 and both
                ' YEAR and MONTH of dtDemissao equal the period. An Ativid 1 record with a null
                ' dtDemissao makes YEAR null and the comparison unknown, so the row is dropped. A
                ' null Ativid also fails both tests and is dropped.
                sql = "SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.molestiagrave, A7.cgfuncao, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc AS CalculaComissionada, CASE A9.PensaoJudicial WHEN 'S' THEN 1 ELSE 0 END AS PensaoJudicial, A7.Alterado, A7.ativid AS Atividade, A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao AS DataAdmissao, A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA, A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao, A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio, dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF, A7.SECAO, A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, A7.CategoriaEsocial, (SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = CategoriaEsocial) AS GrupoESocial, DtIniAbono,A7.PrevidenciaComplementar FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND ( A9.PensaoJudicial <> 'S' OR A9.PensaoJudicial IS NULL )" &
                     " AND ( A7.Ativid <> 1 OR ( Ativid = 1" &
                     " AND YEAR (dtDemissao) = " & Ano & " AND MONTH (dtDemissao) = " & Mes & "  ))"

            End If

            ' An empty period produces an empty list, not Nothing; Nothing only comes from the
            ' Catch below.
            Return banco.Query(Of Funcionario)(sql).ToList
        Catch ex As Exception
            ' Unlike GetFuncionario, a failure here shows nothing to the user; the Nothing result
            ' is the only sign of an error that reaches the caller.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns and activity rule as List, limited to records with A9.molestiagrave = 1. The
    ''' Ano and Mes parameters hide the ambient values of the same name, since Visual Basic names
    ''' ignore case, so the period written into the SQL comes from the arguments while Empresa and
    ''' Firma stay ambient. The molestiagrave test sits in the WHERE clause against a LEFT JOINed
    ''' table, so records without an AFPAI09 row are excluded here even though List keeps them.
    ''' </summary>
    Public Function ManutencaoFuncionarioMolestiaList(ByVal todos As Boolean, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Funcionario)
        Try
            Dim sql As String = ""
            If todos = True Then

                sql = "SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.molestiagrave, A7.cgfuncao, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc AS CalculaComissionada, CASE A9.PensaoJudicial WHEN 'S' THEN 1 ELSE 0 END AS PensaoJudicial, A7.Alterado, A7.ativid AS Atividade, A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao AS DataAdmissao, A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA, A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao, A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio, dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF, A7.SECAO, A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, A7.CategoriaEsocial, (SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = CategoriaEsocial) AS GrupoESocial, DtIniAbono,A7.PrevidenciaComplementar FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND ( A9.PensaoJudicial <> 'S' OR A9.PensaoJudicial IS NULL ) AND A9.molestiagrave = 1"
            Else

                ' The dismissal test also uses the arguments. With Ano = Y and Mes = 12 passed in,
                ' an Ativid 1 record is kept only if its dtDemissao falls in month 12 of Y.
                sql = "SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.molestiagrave, A7.cgfuncao, A7.fxsal, A7.funcaoComissao, A7.fxsal_fc_calc AS CalculaComissionada, CASE A9.PensaoJudicial WHEN 'S' THEN 1 ELSE 0 END AS PensaoJudicial, A7.Alterado, A7.ativid AS Atividade, A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais, A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal, A7.dtaadmissao AS DataAdmissao, A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA, A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao, A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio, dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional, A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF, A7.SECAO, A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, A7.CategoriaEsocial, (SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = CategoriaEsocial) AS GrupoESocial, DtIniAbono,A7.PrevidenciaComplementar FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND ( A9.PensaoJudicial <> 'S' OR A9.PensaoJudicial IS NULL ) AND A9.molestiagrave = 1" &
                     " AND ( A7.Ativid <> 1 OR ( Ativid = 1" &
                     " AND YEAR (dtDemissao) = " & Ano & " AND MONTH (dtDemissao) = " & Mes & "  ))"

            End If
            Return banco.Query(Of Funcionario)(sql).ToList
        Catch ex As Exception
            ' As in List, a failure returns Nothing with no message, so callers must tell it apart
            ' from an empty list themselves.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only the codes (CHAPA as Codigo) of current-period records that are not pension
    ''' records and whose ATIVID is not 1, in ascending order; every other Funcionario member keeps
    ''' its default. The INNER JOIN needs both an AFPAI09 and an AFPAI07 row, and a null ATIVID
    ''' fails the &lt;&gt; 1 test, so neither a record lacking AFPAI09 nor one with null activity
    ''' appears.
    ''' </summary>
    Public Function GetFuncionarioCovid() As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A9.CHAPA AS Codigo FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) AND A7.ATIVID <> 1 ORDER BY A7.CHAPA ASC", New With {Empresa, Firma, Ano, Mes}).ToList()
        Catch ex As Exception
            ' On error the user sees a message and the method returns Nothing rather than an empty
            ' list.
            MsgBox("Erro ao carregar os funcionário!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the name for a code in the current period. SingleOrDefault gives Nothing when no row
    ''' matches and throws when the join yields more than one row. The Catch turns that throw into a
    ''' message titled GetNome and an empty string, so a caller gets Nothing for an unknown code and
    ''' "" after any failure.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String) As String
        Try
            Return banco.Query(Of String)("SELECT Nome FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Finds current-period records by CPF with Dapper's untyped Query, so the value is a dynamic
    ''' row exposing Codigo, Digito and Nome, or Nothing when none match. DISTINCT removes
    ''' duplicates created by the join. When several codes share the CPF, FirstOrDefault keeps
    ''' whichever row the server returns first, because no ORDER BY is given. The function declares
    ''' no return type, so it returns Object, and the failure path returns an empty String rather
    ''' than a row.
    ''' </summary>
    Public Function GetCPF(ByVal CPF As String)
        Try
            Return banco.Query("SELECT DISTINCT A9.CHAPA AS Codigo, A9.Digito, A9.Nome FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CPF = @CPF", New With {Empresa, Firma, Ano, Mes, CPF}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar o funcionario!", MsgBoxStyle.Critical, "GetCPF")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetNome, but the ano and mes arguments hide the ambient period. Example:
    ''' GetNomePeriodo("15", Y, 2) reads code 15 in month 2 of year Y. If that code has no AFPAI07
    ''' row in that month, the result is Nothing even when the code exists in the current period.
    ''' </summary>
    Public Function GetNomePeriodo(ByVal codigo As String, ByVal ano As Integer, ByVal mes As Integer) As String
        Try
            Return banco.Query(Of String)("SELECT Nome FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo", New With {Empresa, Firma, ano, mes, codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNomePeriodo")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns a dynamic row with Nome and Digito for a code in the current period, or Nothing when
    ''' no row matches. More than one matching row makes SingleOrDefault throw, and like any other
    ''' error that ends in a message titled GetNomeDigito and an empty String.
    ''' </summary>
    Public Function GetNomeDigito(ByVal codigo As String)
        Try
            Return banco.Query("SELECT A9.Nome, A9.Digito FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo ", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNomeDigito")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Loads the full registration record of one employee in the current period. Person data comes
    ''' from AFPAI09, period data from AFPAI07, the function from AFPAI06 (optional), the salary
    ''' band from AFPAI19 (required) and spouse name and birth date from TbAtuario (optional).
    ''' AFPAI19 is INNER JOINed on FXSAL for the same period, so an employee whose band has no
    ''' AFPAI19 row comes back as Nothing, exactly like an unknown code. No PensaoJudicial filter
    ''' applies here, so pension records also load through this method.
    ''' </summary>
    Public Function GetFunc(ByVal codigo As String) As Funcionario
        Try
            ' Dapper fills members by column name or alias and skips columns with no matching
            ' member, so a misspelt alias leaves the property at its default instead of raising an
            ' error. The A6 columns CBO, FXINI and DescricaoFuncaoConfianca come from the AFPAI06
            ' row matched by CGFUNCAO and are null when that function has no row in the period.
            Return banco.Query(Of Funcionario)("SELECT A9.CHAPA AS Codigo, A9.DIGITO, A7.CodigoPref, A9.NOME, A9.DTNASC AS DataNascimento, " &
                                    "A9.CPF, A7.DTAADMISSAO AS DataAdmissao, A9.NomeSocial, A9.ESTCIVIL, A9.SEXO, A9.COR, A9.ALVARA, A9.DEFICIENTE, " &
                                    "A9.TIPODEFICIENCIA, A7.Cid, A9.molestiagrave, A9.CotaDeficiencia, A9.ObsDeficiencia, A9.INSTRAIS, A9.SuperiorCompleto, " &
                                    "A9.CodigoCidadeNaturalidade, A9.Naturalidade, A9.ufNaturalidade, A9.CodigoPais, A9.PaisNascimento, A9.NACRAIS, " &
                                    "A9.ANOCHEGRAIS, A9.NomePai, A9.NomeMae, A9.TipoLogradouro, A9.ENDERECO, A9.Numero, A9.Complemento, A9.BAIRRO, " &
                                    "A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.Rural, " &
                                    "A9.ResidenteFiscal, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.email, A9.RG, A9.RGOrgao, " &
                                    "A9.RGDtExp, A9.NTitulo, A9.ZTitulo, A9.STitulo, A9.Reservista, A9.NROPROF, A9.UFPROF, A9.CNHNumero, " &
                                    "A9.OrgaoCNH, A9.UFcnh, A9.DtExpedicaoCNH, A9.CNHValidade, A9.CNHCategoria, A9.dtPrimeiraCnh, A9.TipoInscricao, " &
                                    "A9.PIS, A9.NrDNI, A9.OrgaoDNI, A9.UFDNI, A9.DtExpedicaoDNI, A9.RegOrgaoClasse, A9.OrgaoEmissorClasse, " &
                                    "A9.DtExpedicaoClasse, A9.DtValidadeClasse, A9.HolerithWeb, A9.BloquearDVD, A7.TicketAlimentacao, " &
                                    "A7.Aposentado, A7.AssinaPonto, A7.Regime, A7.ATIVID AS Atividade, A7.TIPMOVTO, A7.DTDEMISSAO AS DataDemissao, " &
                                    "A7.dt_quinquenio, A7.dt_progressao, A9.Qualificacao, A9.Especificar, A7.ProvedorPensao, A7.EncerraPensao, " &
                                    "A7.TIPSAL, A7.DescricaoTarefa, A7.HSEMRAIS, A7.JORESP, A7.CALCULO, A7.CALC_AFAST, A7.qtd_proc, A7.TIPOPREV, " &
                                    "A7.INSS, A7.Patronal, A7.InssOutraEmpresa, A7.MultiploVinculoPREV, A7.RecebeAposentadoria, A7.IRRF, " &
                                    "A7.MultiploVinculoIRRF, A7.Retencao, A7.DtExameMedico, A7.ValExameMedico, A7.Seg, " &
                                    "A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.RecebendoSeguro, A7.RequereuSeguro, A7.CATEGORIA, A7.DEMFGTS, A7.OCORRENCIA, A7.DTFGTS, " &
                                    "A7.IdTomador, A7.VINCRAIS AS VinculoRAIS, A7.TIPOADM, A7.DEMRAIS, A7.TURNOTRAB, A7.GeraCaged, A7.TipoAdmissao, " &
                                    "A7.MotivoDesligamento, A7.Aprendiz, A7.MotivoRenuncia, A7.NaoGeraAposentado, A7.TETOCONSTITUCIONAL, " &
                                    "A7.PROCESSO, A7.CargoOrigem, A7.NrProcessoSisCAA, A7.NrRegistroSisCAA, " &
                                    "A7.RegraAposentadoriaSisCAA, A7.CategProfSiope, A7.CategoriaEsocial, A7.MotivoDesligamentoEsocial, " &
                                    "A7.NaoGerarEsocial, A7.RHControle, A7.RHResp, A7.Departamento, A7.SECAO, A7.LocalTrabalho, A7.Secretaria, A7.CGFUNCAO, A7.FUNCDESCR, " &
                                    "A7.DataLotacao, A6.CBO, A19.FAIXA, A19.VALOR, A7.FuncaoComissao, A7.DescricaoFComissao, " &
                                    "A7.data_comissionada, A6.FXINI, A7.DtFimComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FuncaoConfianca, " &
                                    "A6.DESCRICAO AS DescricaoFuncaoConfianca, A7.DtNomeacao, A7.codfunr, A7.dtini, " &
                                    "A7.portaria, A7.data_portaria, A7.observacao, " &
                                    "A9.CursoConcluido, A9.DtICursoConcluido, A9.DtFCursoConcluido, A7.Especialidade, A7.IDConvenios, " &
                                    "A7.BCOPAGTO, A7.AGENCIA, A7.Operacao, A7.NROCONTA, A7.TipoConta, " &
                                    "A9.SERIEPROF, A9.ano_conc, A9.num_conc, A9.classific_conc, A9.portariaNomeacao, " &
                                    "A7.FXSAL, A7.FxSalFuncaoComissao, A7.TIPOATS, A7.Entidade, " &
                                    "A7.Municipio, A7.BCOFGTS, A7.FGTSCONTA, A7.GUIA_FGTS, A7.GERA_RAIS, A7.TempoContribuicao, " &
                                    "A7.GeraAudesp, A7.CargoPolitico, A7.DataConcurso, A7.HEntrada, A7.HSaida, " &
                                    "A7.HSaidaInt, A7.HEntradaInt, A7.EncerraContrato, A7.dtfim, " &
                                    "A7.Ter, A7.Qua, A7.Qui, A7.Sex, A7.Sab, A7.Dom, A7.DVar, A7.Turno, A7.Matricula2, A7.OutroCargo, " &
                                    "A7.SubmetidoHorario, A7.DispensadoDePonto, A7.IniCurso, A7.FimCurso, A7.CursoEstagiario, " &
                                    "A7.Instituicao, A7.Situacao, A7.CodMunP, A7.OrgaoCedido, A7.CargoCedido, A7.DataIniPara, A7.DataFimPara, " &
                                    "A7.MenorAprendizGravida, A7.AmbienteTrabalho, A7.DiaDesligamentoTrabalhado, " &
                                    "T.Nomeconj, T.DtNasConj " &
                                    "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " &
                                    "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                    "INNER JOIN AFPAI19 A19 ON A19.CODEMP = A7.CODEMP AND A19.CODFIRMA = A7.CODFIRMA AND A19.ANO = A7.ANO AND " &
                                           "A19.MES = A7.MES AND A19.FAIXA = A7.FXSAL " &
                                    "LEFT JOIN TbAtuario T ON T.CodEmp = A7.CODEMP AND T.CodFirma = A7.CODFIRMA AND T.Ano = A7.ANO AND T.Mes = A7.MES AND T.Chapa = A7.CHAPA " &
                                    "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault()
        Catch ex As Exception
            ' A failure shows a critical message and returns Nothing, the same value as a code
            ' that was not found.
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same full registration query as GetFunc without a code condition. It adds the
    ''' non-pension filter and then appends the caller's sql and sqlFiltro fragments verbatim, with
    ''' one space between them. Which record counts as first depends entirely on those fragments:
    ''' FirstOrDefault takes the first row returned, and without an ORDER BY the server's row order
    ''' is unspecified. Example: an empty sql with sqlFiltro "ORDER BY A7.CHAPA" returns the lowest
    ''' code.
    ''' </summary>
    Public Function GetFirst(ByVal sql As String, ByVal sqlFiltro As String) As Funcionario
        Try

            ' The built text ends right after the pension condition, so sql has to begin with AND,
            ' OR or ORDER BY for the statement to parse. Only @Empresa, @Firma, @Ano and @Mes are
            ' bound, so the fragments cannot refer to any other parameter name. The INNER JOIN to
            ' AFPAI19 applies here too: a record whose FXSAL has no band row in the period can
            ' never be reached through these navigation methods.
            Dim sqlMontado = "SELECT A9.CHAPA AS Codigo, A9.DIGITO, A7.CodigoPref, A9.NOME, A9.DTNASC AS DataNascimento, " &
                                    "A9.CPF, A7.DTAADMISSAO AS DataAdmissao, A9.NomeSocial, A9.ESTCIVIL, A9.SEXO, A9.COR, A9.ALVARA, A9.DEFICIENTE, " &
                                    "A9.TIPODEFICIENCIA, A7.Cid, A9.molestiagrave, A9.CotaDeficiencia, A9.ObsDeficiencia, A9.INSTRAIS, A9.SuperiorCompleto, " &
                                    "A9.CodigoCidadeNaturalidade, A9.Naturalidade, A9.ufNaturalidade, A9.CodigoPais, A9.PaisNascimento, A9.NACRAIS, " &
                                    "A9.ANOCHEGRAIS, A9.NomePai, A9.NomeMae, A9.TipoLogradouro, A9.ENDERECO, A9.Numero, A9.Complemento, A9.BAIRRO, " &
                                    "A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.Rural, " &
                                    "A9.ResidenteFiscal, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.email, A9.RG, A9.RGOrgao, " &
                                    "A9.RGDtExp, A9.NTitulo, A9.ZTitulo, A9.STitulo, A9.Reservista, A9.NROPROF, A9.UFPROF, A9.CNHNumero, " &
                                    "A9.OrgaoCNH, A9.UFcnh, A9.DtExpedicaoCNH, A9.CNHValidade, A9.CNHCategoria, A9.dtPrimeiraCnh, A9.TipoInscricao, " &
                                    "A9.PIS, A9.NrDNI, A9.OrgaoDNI, A9.UFDNI, A9.DtExpedicaoDNI, A9.RegOrgaoClasse, A9.OrgaoEmissorClasse, " &
                                    "A9.DtExpedicaoClasse, A9.DtValidadeClasse, A9.HolerithWeb, A9.BloquearDVD, A7.TicketAlimentacao, " &
                                    "A7.Aposentado, A7.AssinaPonto, A7.Regime, A7.ATIVID AS Atividade, A7.TIPMOVTO, A7.DTDEMISSAO AS DataDemissao, " &
                                    "A7.dt_quinquenio, A7.dt_progressao, A9.Qualificacao, A9.Especificar, A7.ProvedorPensao, A7.EncerraPensao, " &
                                    "A7.TIPSAL, A7.DescricaoTarefa, A7.HSEMRAIS, A7.JORESP, A7.CALCULO, A7.CALC_AFAST, " &
                                    "A7.qtd_proc, A7.TIPOPREV, A7.INSS, A7.Patronal, A7.InssOutraEmpresa, A7.MultiploVinculoPREV, " &
                                    "A7.RecebeAposentadoria, A7.IRRF, A7.MultiploVinculoIRRF, A7.Retencao, A7.DtExameMedico, A7.ValExameMedico, A7.Seg, " &
                                    "A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.RecebendoSeguro, A7.RequereuSeguro, A7.CATEGORIA, A7.DEMFGTS, " &
                                    "A7.OCORRENCIA, A7.DTFGTS, A7.IdTomador, A7.VINCRAIS AS VinculoRAIS, A7.TIPOADM, A7.DEMRAIS, " &
                                    "A7.TURNOTRAB, A7.GeraCaged, A7.TipoAdmissao, A7.MotivoDesligamento, A7.Aprendiz, " &
                                    "A7.MotivoRenuncia, A7.NaoGeraAposentado, A7.TETOCONSTITUCIONAL, A7.PROCESSO, A7.CargoOrigem, " &
                                    "A7.NrProcessoSisCAA, " &
                                    "A7.NrRegistroSisCAA, A7.RegraAposentadoriaSisCAA, A7.CategProfSiope, A7.CategoriaEsocial, " &
                                    "A7.MotivoDesligamentoEsocial, A7.NaoGerarEsocial, A7.RHControle, A7.RHResp, A7.Departamento, " &
                                    "A7.SECAO, A7.LocalTrabalho, A7.Secretaria, A7.CGFUNCAO, A7.FUNCDESCR, " &
                                    "A7.DataLotacao, A6.CBO, A19.FAIXA, A19.VALOR, A7.FuncaoComissao, A7.DescricaoFComissao, " &
                                    "A7.data_comissionada, A6.FXINI, A7.DtFimComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, " &
                                    "A7.FuncaoConfianca, A6.DESCRICAO AS DescricaoFuncaoConfianca, A7.DtNomeacao, " &
                                    "A7.codfunr, A7.dtini, " &
                                    "A7.portaria, A7.data_portaria, A7.observacao, " &
                                    "A9.CursoConcluido, A9.DtICursoConcluido, A9.DtFCursoConcluido, A7.Especialidade, A7.IDConvenios, " &
                                    "A7.BCOPAGTO, A7.AGENCIA, A7.Operacao, A7.NROCONTA, A7.TipoConta, " &
                                    "A9.SERIEPROF, A9.ano_conc, A9.num_conc, A9.classific_conc, A9.portariaNomeacao, " &
                                    "A7.FXSAL, A7.FxSalFuncaoComissao, A7.TIPOATS, A7.Entidade, " &
                                    "A7.Municipio, A7.BCOFGTS, A7.FGTSCONTA, A7.GUIA_FGTS, A7.GERA_RAIS, A7.TempoContribuicao, " &
                                    "A7.GeraAudesp, A7.CargoPolitico, A7.DataConcurso, A7.HEntrada, A7.HSaida, " &
                                    "A7.HSaidaInt, A7.HEntradaInt, A7.EncerraContrato, A7.dtfim, " &
                                    "A7.Ter, A7.Qua, A7.Qui, A7.Sex, A7.Sab, A7.Dom, A7.DVar, A7.Turno, A7.Matricula2, A7.OutroCargo, " &
                                    "A7.SubmetidoHorario, A7.DispensadoDePonto, A7.IniCurso, A7.FimCurso, A7.CursoEstagiario, " &
                                    "A7.Instituicao, A7.Situacao, A7.CodMunP, A7.OrgaoCedido, A7.CargoCedido, A7.DataIniPara, A7.DataFimPara, " &
                                    "A7.MenorAprendizGravida, A7.AmbienteTrabalho, A7.DiaDesligamentoTrabalhado, " &
                                    "T.Nomeconj, T.DtNasConj " &
                                    "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " &
                                    "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                    "INNER JOIN AFPAI19 A19 ON A19.CODEMP = A7.CODEMP AND A19.CODFIRMA = A7.CODFIRMA AND A19.ANO = A7.ANO AND " &
                                           "A19.MES = A7.MES AND A19.FAIXA = A7.FXSAL " &
                                    "LEFT JOIN TbAtuario T ON T.CodEmp = A7.CODEMP AND T.CodFirma = A7.CODFIRMA AND T.Ano = A7.ANO AND T.Mes = A7.MES AND T.Chapa = A7.CHAPA " &
                                    "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " & sql & " " & sqlFiltro

            ' Only the four ambient scope values are passed; everything that selects a particular
            ' record comes from the concatenated fragments.
            Return banco.Query(Of Funcionario)(sqlMontado, New With {Empresa, Firma, Ano, Mes}).FirstOrDefault()
        Catch ex As Exception
            ' Nothing is also what a navigation past the end returns, so apart from this message
            ' box a caller cannot tell an error from having no further record.
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Holds the same statement as GetFirst; the caller's fragments are what make it fetch the next
    ''' record. Example: sql "AND A7.CHAPA &gt; 120" with sqlFiltro "ORDER BY A7.CHAPA" returns the
    ''' smallest code above 120, and Nothing once 120 is the highest code.
    ''' </summary>
    Public Function GetNext(ByVal sql As String, ByVal sqlFiltro As String) As Funcionario
        Try
            ' This column list and join chain is repeated in GetFunc, GetFirst, GetPrevious and
            ' Getlast. A column added to Funcionario must be added to each copy, or a record
            ' reached through one method will lack a value that another method fills.
            Dim sqlMontado = "SELECT A9.CHAPA AS Codigo, A9.DIGITO, A7.CodigoPref, A9.NOME, A9.DTNASC AS DataNascimento, " &
                                    "A9.CPF, A7.DTAADMISSAO AS DataAdmissao, A9.NomeSocial, A9.ESTCIVIL, A9.SEXO, A9.COR, A9.ALVARA, A9.DEFICIENTE, " &
                                    "A9.TIPODEFICIENCIA, A7.Cid, A9.molestiagrave, A9.CotaDeficiencia, A9.ObsDeficiencia, A9.INSTRAIS, A9.SuperiorCompleto, " &
                                    "A9.CodigoCidadeNaturalidade, A9.Naturalidade, A9.ufNaturalidade, A9.CodigoPais, A9.PaisNascimento, A9.NACRAIS, " &
                                    "A9.ANOCHEGRAIS, A9.NomePai, A9.NomeMae, A9.TipoLogradouro, A9.ENDERECO, A9.Numero, A9.Complemento, A9.BAIRRO, " &
                                    "A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.Rural, " &
                                    "A9.ResidenteFiscal, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.email, A9.RG, A9.RGOrgao, " &
                                    "A9.RGDtExp, A9.NTitulo, A9.ZTitulo, A9.STitulo, A9.Reservista, A9.NROPROF, A9.UFPROF, A9.CNHNumero, " &
                                    "A9.OrgaoCNH, A9.UFcnh, A9.DtExpedicaoCNH, A9.CNHValidade, A9.CNHCategoria, A9.dtPrimeiraCnh, A9.TipoInscricao, " &
                                    "A9.PIS, A9.NrDNI, A9.OrgaoDNI, A9.UFDNI, A9.DtExpedicaoDNI, A9.RegOrgaoClasse, A9.OrgaoEmissorClasse, " &
                                    "A9.DtExpedicaoClasse, A9.DtValidadeClasse, A9.HolerithWeb, A9.BloquearDVD, A7.TicketAlimentacao, " &
                                    "A7.Aposentado, A7.AssinaPonto, A7.Regime, A7.ATIVID AS Atividade, A7.TIPMOVTO, A7.DTDEMISSAO AS DataDemissao, " &
                                    "A7.dt_quinquenio, A7.dt_progressao, A9.Qualificacao, A9.Especificar, A7.ProvedorPensao, A7.EncerraPensao, " &
                                    "A7.TIPSAL, A7.DescricaoTarefa, A7.HSEMRAIS, A7.JORESP, A7.CALCULO, A7.CALC_AFAST, " &
                                    "A7.qtd_proc, A7.TIPOPREV, A7.INSS, A7.Patronal, A7.InssOutraEmpresa, A7.MultiploVinculoPREV, " &
                                    "A7.RecebeAposentadoria, A7.IRRF, A7.MultiploVinculoIRRF, A7.Retencao, A7.DtExameMedico, A7.ValExameMedico, A7.Seg, " &
                                    "A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.RecebendoSeguro, A7.RequereuSeguro, A7.CATEGORIA, A7.DEMFGTS, " &
                                    "A7.OCORRENCIA, A7.DTFGTS, A7.IdTomador, A7.VINCRAIS AS VinculoRAIS, A7.TIPOADM, A7.DEMRAIS, " &
                                    "A7.TURNOTRAB, A7.GeraCaged, A7.TipoAdmissao, A7.MotivoDesligamento, A7.Aprendiz, " &
                                    "A7.MotivoRenuncia, A7.NaoGeraAposentado, A7.TETOCONSTITUCIONAL, A7.PROCESSO, A7.CargoOrigem, " &
                                    "A7.NrProcessoSisCAA, " &
                                    "A7.NrRegistroSisCAA, A7.RegraAposentadoriaSisCAA, A7.CategProfSiope, A7.CategoriaEsocial, " &
                                    "A7.MotivoDesligamentoEsocial, A7.NaoGerarEsocial, A7.RHControle, A7.RHResp, A7.Departamento, " &
                                    "A7.SECAO, A7.LocalTrabalho, A7.Secretaria, A7.CGFUNCAO, A7.FUNCDESCR, " &
                                    "A7.DataLotacao, A6.CBO, A19.FAIXA, A19.VALOR, A7.FuncaoComissao, A7.DescricaoFComissao, " &
                                    "A7.data_comissionada, A6.FXINI, A7.DtFimComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, " &
                                    "A7.FuncaoConfianca, A6.DESCRICAO AS DescricaoFuncaoConfianca, A7.DtNomeacao, " &
                                    "A7.codfunr, A7.dtini, " &
                                    "A7.portaria, A7.data_portaria, A7.observacao, " &
                                    "A9.CursoConcluido, A9.DtICursoConcluido, A9.DtFCursoConcluido, A7.Especialidade, A7.IDConvenios, " &
                                    "A7.BCOPAGTO, A7.AGENCIA, A7.Operacao, A7.NROCONTA, A7.TipoConta, " &
                                    "A9.SERIEPROF, A9.ano_conc, A9.num_conc, A9.classific_conc, A9.portariaNomeacao, " &
                                    "A7.FXSAL, A7.FxSalFuncaoComissao, A7.TIPOATS, A7.Entidade, " &
                                    "A7.Municipio, A7.BCOFGTS, A7.FGTSCONTA, A7.GUIA_FGTS, A7.GERA_RAIS, A7.TempoContribuicao, " &
                                    "A7.GeraAudesp, A7.CargoPolitico, A7.DataConcurso, A7.HEntrada, A7.HSaida, " &
                                    "A7.HSaidaInt, A7.HEntradaInt, A7.EncerraContrato, A7.dtfim, " &
                                    "A7.Ter, A7.Qua, A7.Qui, A7.Sex, A7.Sab, A7.Dom, A7.DVar, A7.Turno, A7.Matricula2, A7.OutroCargo, " &
                                    "A7.SubmetidoHorario, A7.DispensadoDePonto, A7.IniCurso, A7.FimCurso, A7.CursoEstagiario, " &
                                    "A7.Instituicao, A7.Situacao, A7.CodMunP, A7.OrgaoCedido, A7.CargoCedido, A7.DataIniPara, A7.DataFimPara, " &
                                    "A7.MenorAprendizGravida, A7.AmbienteTrabalho, A7.DiaDesligamentoTrabalhado, " &
                                    "T.Nomeconj, T.DtNasConj " &
                                    "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " &
                                    "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                    "INNER JOIN AFPAI19 A19 ON A19.CODEMP = A7.CODEMP AND A19.CODFIRMA = A7.CODFIRMA AND A19.ANO = A7.ANO AND " &
                                           "A19.MES = A7.MES AND A19.FAIXA = A7.FXSAL " &
                                    "LEFT JOIN TbAtuario T ON T.CodEmp = A7.CODEMP AND T.CodFirma = A7.CODFIRMA AND T.Ano = A7.ANO AND T.Mes = A7.MES AND T.Chapa = A7.CHAPA " &
                                    "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " & sql & " " & sqlFiltro

            Return banco.Query(Of Funcionario)(sqlMontado, New With {Empresa, Firma, Ano, Mes}).FirstOrDefault()
        Catch ex As Exception
            ' On error the message refers to the next record and Nothing is returned.
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same statement again; the direction comes only from the fragments. Example: sql "AND
    ''' A7.CHAPA &lt; 120" with SqlFiltro "ORDER BY A7.CHAPA DESC" returns the largest code below
    ''' 120, and Nothing when 120 is the lowest code.
    ''' </summary>
    Public Function GetPrevious(ByVal SQL As String, ByVal SqlFiltro As String) As Funcionario
        Try
            ' The TbAtuario LEFT JOIN is keyed by company, firm, period and CHAPA. If it matched
            ' two rows, the query would return two rows for the same employee and FirstOrDefault
            ' would keep only one of them.
            Dim sqlMontado = "SELECT A9.CHAPA AS Codigo, A9.DIGITO, A7.CodigoPref, A9.NOME, A9.DTNASC AS DataNascimento, " &
                                    "A9.CPF, A7.DTAADMISSAO AS DataAdmissao, A9.NomeSocial, A9.ESTCIVIL, A9.SEXO, A9.COR, A9.ALVARA, A9.DEFICIENTE, " &
                                    "A9.TIPODEFICIENCIA, A7.Cid, A9.molestiagrave, A9.CotaDeficiencia, A9.ObsDeficiencia, A9.INSTRAIS, A9.SuperiorCompleto, " &
                                    "A9.CodigoCidadeNaturalidade, A9.Naturalidade, A9.ufNaturalidade, A9.CodigoPais, A9.PaisNascimento, A9.NACRAIS, " &
                                    "A9.ANOCHEGRAIS, A9.NomePai, A9.NomeMae, A9.TipoLogradouro, A9.ENDERECO, A9.Numero, A9.Complemento, A9.BAIRRO, " &
                                    "A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.Rural, " &
                                    "A9.ResidenteFiscal, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.email, A9.RG, A9.RGOrgao, " &
                                    "A9.RGDtExp, A9.NTitulo, A9.ZTitulo, A9.STitulo, A9.Reservista, A9.NROPROF, A9.UFPROF, A9.CNHNumero, " &
                                    "A9.OrgaoCNH, A9.UFcnh, A9.DtExpedicaoCNH, A9.CNHValidade, A9.CNHCategoria, A9.dtPrimeiraCnh, A9.TipoInscricao, " &
                                    "A9.PIS, A9.NrDNI, A9.OrgaoDNI, A9.UFDNI, A9.DtExpedicaoDNI, A9.RegOrgaoClasse, A9.OrgaoEmissorClasse, " &
                                    "A9.DtExpedicaoClasse, A9.DtValidadeClasse, A9.HolerithWeb, A9.BloquearDVD, A7.TicketAlimentacao, " &
                                    "A7.Aposentado, A7.AssinaPonto, A7.Regime, A7.ATIVID AS Atividade, A7.TIPMOVTO, A7.DTDEMISSAO AS DataDemissao, " &
                                    "A7.dt_quinquenio, A7.dt_progressao, A9.Qualificacao, A9.Especificar, A7.ProvedorPensao, A7.EncerraPensao, " &
                                    "A7.TIPSAL, A7.DescricaoTarefa, A7.HSEMRAIS, A7.JORESP, A7.CALCULO, A7.CALC_AFAST, " &
                                    "A7.qtd_proc, A7.TIPOPREV, A7.INSS, A7.Patronal, A7.InssOutraEmpresa, A7.MultiploVinculoPREV, " &
                                    "A7.RecebeAposentadoria, A7.IRRF, A7.MultiploVinculoIRRF, A7.Retencao, A7.DtExameMedico, A7.ValExameMedico, A7.Seg, " &
                                    "A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.RecebendoSeguro, A7.RequereuSeguro, A7.CATEGORIA, A7.DEMFGTS, " &
                                    "A7.OCORRENCIA, A7.DTFGTS, A7.IdTomador, A7.VINCRAIS AS VinculoRAIS, A7.TIPOADM, A7.DEMRAIS, " &
                                    "A7.TURNOTRAB, A7.GeraCaged, A7.TipoAdmissao, A7.MotivoDesligamento, A7.Aprendiz, " &
                                    "A7.MotivoRenuncia, A7.NaoGeraAposentado, A7.TETOCONSTITUCIONAL, A7.PROCESSO, A7.CargoOrigem, " &
                                    "A7.NrProcessoSisCAA, " &
                                    "A7.NrRegistroSisCAA, A7.RegraAposentadoriaSisCAA, A7.CategProfSiope, A7.CategoriaEsocial, " &
                                    "A7.MotivoDesligamentoEsocial, A7.NaoGerarEsocial, A7.RHControle, A7.RHResp, A7.Departamento, " &
                                    "A7.SECAO, A7.LocalTrabalho, A7.Secretaria, A7.CGFUNCAO, A7.FUNCDESCR, " &
                                    "A7.DataLotacao, A6.CBO, A19.FAIXA, A19.VALOR, A7.FuncaoComissao, A7.DescricaoFComissao, " &
                                    "A7.data_comissionada, A6.FXINI, A7.DtFimComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, " &
                                    "A7.FuncaoConfianca, A6.DESCRICAO AS DescricaoFuncaoConfianca, A7.DtNomeacao, " &
                                    "A7.codfunr, A7.dtini, " &
                                    "A7.portaria, A7.data_portaria, A7.observacao, " &
                                    "A9.CursoConcluido, A9.DtICursoConcluido, A9.DtFCursoConcluido, A7.Especialidade, A7.IDConvenios, " &
                                    "A7.BCOPAGTO, A7.AGENCIA, A7.Operacao, A7.NROCONTA, A7.TipoConta, " &
                                    "A9.SERIEPROF, A9.ano_conc, A9.num_conc, A9.classific_conc, A9.portariaNomeacao, " &
                                    "A7.FXSAL, A7.FxSalFuncaoComissao, A7.TIPOATS, A7.Entidade, " &
                                    "A7.Municipio, A7.BCOFGTS, A7.FGTSCONTA, A7.GUIA_FGTS, A7.GERA_RAIS, A7.TempoContribuicao, " &
                                    "A7.GeraAudesp, A7.CargoPolitico, A7.DataConcurso, A7.HEntrada, A7.HSaida, " &
                                    "A7.HSaidaInt, A7.HEntradaInt, A7.EncerraContrato, A7.dtfim, " &
                                    "A7.Ter, A7.Qua, A7.Qui, A7.Sex, A7.Sab, A7.Dom, A7.DVar, A7.Turno, A7.Matricula2, A7.OutroCargo, " &
                                    "A7.SubmetidoHorario, A7.DispensadoDePonto, A7.IniCurso, A7.FimCurso, A7.CursoEstagiario, " &
                                    "A7.Instituicao, A7.Situacao, A7.CodMunP, A7.OrgaoCedido, A7.CargoCedido, A7.DataIniPara, A7.DataFimPara, " &
                                    "A7.MenorAprendizGravida, A7.AmbienteTrabalho, A7.DiaDesligamentoTrabalhado, " &
                                    "T.Nomeconj, T.DtNasConj " &
                                    "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " &
                                    "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                    "INNER JOIN AFPAI19 A19 ON A19.CODEMP = A7.CODEMP AND A19.CODFIRMA = A7.CODFIRMA AND A19.ANO = A7.ANO AND " &
                                           "A19.MES = A7.MES AND A19.FAIXA = A7.FXSAL " &
                                    "LEFT JOIN TbAtuario T ON T.CodEmp = A7.CODEMP AND T.CodFirma = A7.CODFIRMA AND T.Ano = A7.ANO AND T.Mes = A7.MES AND T.Chapa = A7.CHAPA " &
                                    "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " & SQL & " " & SqlFiltro

            Return banco.Query(Of Funcionario)(sqlMontado, New With {Empresa, Firma, Ano, Mes}).FirstOrDefault()
        Catch ex As Exception
            ' Failure shows a message about the previous record and yields Nothing.
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reaches the last record only through the caller's fragments. Example: an empty SQL with
    ''' SqlFiltro "ORDER BY A7.CHAPA DESC" returns the highest code among non-pension records that
    ''' have a salary band row in the period.
    ''' </summary>
    Public Function Getlast(ByVal SQL As String, ByVal SqlFiltro As String) As Funcionario
        Try
            ' SQL and SqlFiltro follow the WHERE clause directly and in that order, so any sort
            ' clause must come last. An ORDER BY passed in SQL followed by a condition in
            ' SqlFiltro would place the condition after the ORDER BY, and the statement would not
            ' parse.
            Dim sqlMontado = "SELECT A9.CHAPA AS Codigo, A9.DIGITO, A7.CodigoPref, A9.NOME, A9.DTNASC AS DataNascimento, " &
                                    "A9.CPF, A7.DTAADMISSAO AS DataAdmissao, A9.NomeSocial, A9.ESTCIVIL, A9.SEXO, A9.COR, A9.ALVARA, A9.DEFICIENTE, " &
                                    "A9.TIPODEFICIENCIA, A7.Cid, A9.molestiagrave, A9.CotaDeficiencia, A9.ObsDeficiencia, A9.INSTRAIS, A9.SuperiorCompleto, " &
                                    "A9.CodigoCidadeNaturalidade, A9.Naturalidade, A9.ufNaturalidade, A9.CodigoPais, A9.PaisNascimento, A9.NACRAIS, " &
                                    "A9.ANOCHEGRAIS, A9.NomePai, A9.NomeMae, A9.TipoLogradouro, A9.ENDERECO, A9.Numero, A9.Complemento, A9.BAIRRO, " &
                                    "A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.Rural, " &
                                    "A9.ResidenteFiscal, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.email, A9.RG, A9.RGOrgao, " &
                                    "A9.RGDtExp, A9.NTitulo, A9.ZTitulo, A9.STitulo, A9.Reservista, A9.NROPROF, A9.UFPROF, A9.CNHNumero, " &
                                    "A9.OrgaoCNH, A9.UFcnh, A9.DtExpedicaoCNH, A9.CNHValidade, A9.CNHCategoria, A9.dtPrimeiraCnh, A9.TipoInscricao, " &
                                    "A9.PIS, A9.NrDNI, A9.OrgaoDNI, A9.UFDNI, A9.DtExpedicaoDNI, A9.RegOrgaoClasse, A9.OrgaoEmissorClasse, " &
                                    "A9.DtExpedicaoClasse, A9.DtValidadeClasse, A9.HolerithWeb, A9.BloquearDVD, A7.TicketAlimentacao, " &
                                    "A7.Aposentado, A7.AssinaPonto, A7.Regime, A7.ATIVID AS Atividade, A7.TIPMOVTO, A7.DTDEMISSAO AS DataDemissao, " &
                                    "A7.dt_quinquenio, A7.dt_progressao, A9.Qualificacao, A9.Especificar, A7.ProvedorPensao, A7.EncerraPensao, " &
                                    "A7.TIPSAL, A7.DescricaoTarefa, A7.HSEMRAIS, A7.JORESP, A7.CALCULO, A7.CALC_AFAST, " &
                                    "A7.qtd_proc, A7.TIPOPREV, A7.INSS, A7.Patronal, A7.InssOutraEmpresa, A7.MultiploVinculoPREV, " &
                                    "A7.RecebeAposentadoria, A7.IRRF, A7.MultiploVinculoIRRF, A7.Retencao, A7.DtExameMedico, A7.ValExameMedico, A7.Seg, " &
                                    "A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.RecebendoSeguro, A7.RequereuSeguro, A7.CATEGORIA, A7.DEMFGTS, " &
                                    "A7.OCORRENCIA, A7.DTFGTS, A7.IdTomador, A7.VINCRAIS AS VinculoRAIS, A7.TIPOADM, A7.DEMRAIS, " &
                                    "A7.TURNOTRAB, A7.GeraCaged, A7.TipoAdmissao, A7.MotivoDesligamento, A7.Aprendiz, " &
                                    "A7.MotivoRenuncia, A7.NaoGeraAposentado, A7.TETOCONSTITUCIONAL, A7.PROCESSO, A7.CargoOrigem, " &
                                    "A7.NrProcessoSisCAA, " &
                                    "A7.NrRegistroSisCAA, A7.RegraAposentadoriaSisCAA, A7.CategProfSiope, A7.CategoriaEsocial, " &
                                    "A7.MotivoDesligamentoEsocial, A7.NaoGerarEsocial, A7.RHControle, A7.RHResp, A7.Departamento, " &
                                    "A7.SECAO, A7.LocalTrabalho, A7.Secretaria, A7.CGFUNCAO, A7.FUNCDESCR, " &
                                    "A7.DataLotacao, A6.CBO, A19.FAIXA, A19.VALOR, A7.FuncaoComissao, A7.DescricaoFComissao, " &
                                    "A7.data_comissionada, A6.FXINI, A7.DtFimComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, " &
                                    "A7.FuncaoConfianca, A6.DESCRICAO AS DescricaoFuncaoConfianca, A7.DtNomeacao, " &
                                    "A7.codfunr, A7.dtini, " &
                                    "A7.portaria, A7.data_portaria, A7.observacao, " &
                                    "A9.CursoConcluido, A9.DtICursoConcluido, A9.DtFCursoConcluido, A7.Especialidade, A7.IDConvenios, " &
                                    "A7.BCOPAGTO, A7.AGENCIA, A7.Operacao, A7.NROCONTA, A7.TipoConta, " &
                                    "A9.SERIEPROF, A9.ano_conc, A9.num_conc, A9.classific_conc, A9.portariaNomeacao, " &
                                    "A7.FXSAL, A7.FxSalFuncaoComissao, A7.TIPOATS, A7.Entidade, " &
                                    "A7.Municipio, A7.BCOFGTS, A7.FGTSCONTA, A7.GUIA_FGTS, A7.GERA_RAIS, A7.TempoContribuicao, " &
                                    "A7.GeraAudesp, A7.CargoPolitico, A7.DataConcurso, A7.HEntrada, A7.HSaida, " &
                                    "A7.HSaidaInt, A7.HEntradaInt, A7.EncerraContrato, A7.dtfim, " &
                                    "A7.Ter, A7.Qua, A7.Qui, A7.Sex, A7.Sab, A7.Dom, A7.DVar, A7.Turno, A7.Matricula2, A7.OutroCargo, " &
                                    "A7.SubmetidoHorario, A7.DispensadoDePonto, A7.IniCurso, A7.FimCurso, A7.CursoEstagiario, " &
                                    "A7.Instituicao, A7.Situacao, A7.CodMunP, A7.OrgaoCedido, A7.CargoCedido, A7.DataIniPara, A7.DataFimPara, " &
                                    "A7.MenorAprendizGravida, A7.AmbienteTrabalho, A7.DiaDesligamentoTrabalhado, " &
                                    "T.Nomeconj, T.DtNasConj " &
                                    "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " &
                                    "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                    "INNER JOIN AFPAI19 A19 ON A19.CODEMP = A7.CODEMP AND A19.CODFIRMA = A7.CODFIRMA AND A19.ANO = A7.ANO AND " &
                                           "A19.MES = A7.MES AND A19.FAIXA = A7.FXSAL " &
                                    "LEFT JOIN TbAtuario T ON T.CodEmp = A7.CODEMP AND T.CodFirma = A7.CODFIRMA AND T.Ano = A7.ANO AND T.Mes = A7.MES AND T.Chapa = A7.CHAPA " &
                                    "WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " & SQL & " " & SqlFiltro

            Return banco.Query(Of Funcionario)(sqlMontado, New With {Empresa, Firma, Ano, Mes}).FirstOrDefault()
        Catch ex As Exception
            ' A failure shows a message about the last record and returns Nothing.
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the employee selection list for a screen. It picks a query by the screen name in
    ''' gbtela, then filters dismissed employees in memory. Each result is a new Funcionario
    ''' carrying display-ready values: a six-digit code, "function - description" text and an
    ''' activity label. Screen names not matched by any branch, such as "FrmRelGeral" or
    ''' "FrmIncidenciaPrev", fall through to the final Else query.
    ''' </summary>
    Public Function ListFuncionarioSelecao(ByVal gbtela As String) As List(Of Funcionario)
        Try
            ' func starts as a fresh object here and is replaced after each Add further down, so
            ' each list entry is an object of its own.
            Dim func As New Funcionario
            Dim listFunc As New List(Of Funcionario)
            Dim ListAux As List(Of Funcionario)
            Dim vinculoExcluido As Object = Nothing
            ' The branches differ in firm scope and pension handling; the in-memory dismissal
            ' filter below then applies to the results of whichever branch ran.
            If gbtela = "CalculoForm" Then
                ' CalculoForm covers the current firm and period. It keeps records whose VINCRAIS
                ' differs from the text of vinculoExcluido, or whose PensaoJudicial is not null. A
                ' null VINCRAIS makes the first test unknown, so such a record survives only
                ' through the pension test. Rows are ordered by firm and then code.
                ListAux = banco.Query(Of Funcionario)(CStr("SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND ( A7.VINCRAIS <> '" & vinculoExcluido & "' OR A9.PensaoJudicial IS NOT NULL ) ORDER BY A9.CODFIRMA, A9.CHAPA")).ToList()
            ElseIf gbtela = "FrmGeraBanco" Or gbtela = "frmwebsenha" Or gbtela = "HolerithMensagemWebForm" Or gbtela = "ReciboPagamentoForm" Or gbtela = "RelatorioFolhaPagamentoForm" Then
                ' These five screens receive every record of the current firm and period, pension
                ' records included, with no activity condition on the database side.
                ListAux = banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A9.CODEMP = " & Empresa & " AND A9.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " ORDER BY A9.CODFIRMA, A9.CHAPA").ToList()
            ElseIf gbtela = "TransparenciaForm" Then
                ' TransparenciaForm runs the same text as the preceding branch, so both branches
                ' must change together if their results are to stay alike.
                ListAux = banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A9.CODEMP = " & Empresa & " AND A9.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " ORDER BY A9.CODFIRMA, A9.CHAPA").ToList()
            ElseIf gbtela = "DependenteForm" Then
                ' The INNER JOIN to AFPAI08, limited to the same period, keeps only employees with
                ' at least one dependent row. DISTINCT then collapses the one-row-per-dependent
                ' result back to one row per employee.
                ListAux = banco.Query(Of Funcionario)("SELECT DISTINCT A7.CHAPA AS CODIGO, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = " & Ano & " AND A8.MES = " & Mes & " WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " ORDER BY A7.CHAPA").ToList()
            ElseIf gbtela = "LiquidosForm" Then
                ' LiquidosForm has no firm condition, so it lists every firm of the company for
                ' the period. This is why CODFIRMA is selected and why the ordering starts with
                ' the firm.
                ListAux = banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A9.CODEMP = " & Empresa & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " ORDER BY A9.CODFIRMA, A9.CHAPA").ToList()
            Else
                ' The default query also spans every firm of the company, but it keeps only
                ' records whose pensaojudicial is null or 'N'. Any other value is excluded, not
                ' only 'S'.
                ListAux = banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.VINCRAIS AS VinculoRAIS, A7.CGFUNCAO, A7.FUNCDESCR, A9.CODFIRMA, A7.ATIVID AS Atividade, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A9.CODEMP = " & Empresa & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND (A9.pensaojudicial IS NULL OR A9.pensaojudicial = 'N') ORDER BY A9.CODFIRMA, A9.CHAPA").ToList()
            End If

            If ListAux.Count > 0 Then
                For Each funcionarioAux In ListAux
                    ' FrmIncidenciaPrev and FrmSituacaoLicencaPremio bypass the dismissal filter
                    ' entirely, so they also see employees dismissed in other years.
                    If gbtela <> "FrmIncidenciaPrev" And gbtela <> "FrmSituacaoLicencaPremio" Then
                        ' Only records with Atividade 1 and a DataDemissao accepted by IsDate are
                        ' filtered; other activities, and Atividade 1 without a usable date,
                        ' always pass. IsDate also guards the Year and Month calls below, which
                        ' need a value that converts to a date.
                        If funcionarioAux.Atividade = 1 And IsDate(funcionarioAux.DataDemissao) Then
                            If gbtela = "ReciboPagamentoForm" Or gbtela = "FrmRelGeral" Then
                                ' For receipts and the general report, a dismissed record survives
                                ' only if it was dismissed in exactly the current year and month.
                                ' And binds tighter than Or, so the test reads: year < Ano, Or
                                ' year > Ano, Or (year = Ano And month <> Mes). Example with Ano =
                                ' Y and Mes = 5: a dismissal in month 5 of Y passes, while month 3
                                ' of Y or any month of Y - 1 is skipped.
                                If Year(funcionarioAux.DataDemissao) < Ano Or Year(funcionarioAux.DataDemissao) > Ano Or Year(funcionarioAux.DataDemissao) = Ano And Month(funcionarioAux.DataDemissao) <> Mes Then
                                    Continue For
                                End If
                            Else
                                ' Other screens keep a dismissed record whenever the dismissal
                                ' year equals Ano, whatever the month. For example, with Mes = 5 a
                                ' dismissal in month 11 of the same year still appears.
                                If Year(funcionarioAux.DataDemissao) < Ano Or Year(funcionarioAux.DataDemissao) > Ano Then
                                    Continue For
                                End If
                            End If

                        End If
                    End If

                    ' Format with "00000#" left-pads a numeric code to six digits: 42 becomes
                    ' "000042", while a seven-digit value such as 1234567 keeps all its digits.
                    func.Codigo = Format(funcionarioAux.Codigo, "00000#")
                    func.Digito = funcionarioAux.Digito
                    func.Nome = funcionarioAux.Nome
                    ' IIf evaluates both branches and returns VinculoRAIS when it is set and
                    ' Nothing otherwise, so the nullable Integer receives the same value it was
                    ' read with.
                    func.VinculoRAIS = CType(IIf(Not IsNothing(funcionarioAux.VinculoRAIS), funcionarioAux.VinculoRAIS, Nothing), Integer?)
                    ' Produces the combined text shown in the list, e.g. CGFUNCAO "015" and
                    ' FUNCDESCR "AUXILIAR" give "015 - AUXILIAR".
                    func.CGFUNCAO = funcionarioAux.CGFUNCAO + " - " + funcionarioAux.FUNCDESCR
                    func.CODFIRMA = funcionarioAux.CODFIRMA
                    ' Maps the activity code to a label: 0 gives "00-Ativo", 2 gives
                    ' "02-Afastado", 1 gives "01-Desligado " followed by the dismissal date text,
                    ' and any other value, 3 included, gives "03-Segurado". IIf evaluates every
                    ' argument, so the date conversion runs for all records, not only dismissed
                    ' ones.
                    func.AtividadeDescricao = CType(IIf(funcionarioAux.Atividade = 0, "00-Ativo",
                                                    IIf(funcionarioAux.Atividade = 2, "02-Afastado",
                                                    IIf(funcionarioAux.Atividade = 1, "01-Desligado " + CType(CObj(funcionarioAux.DataDemissao), String) & "", "03-Segurado"))), String)
                    listFunc.Add(func)
                    ' Replacing func after Add stops the next iteration from overwriting the
                    ' object already in the list; without this step every entry would end up
                    ' holding the last employee's values.
                    func = New Funcionario()
                Next
            End If


            Return listFunc
        Catch erro As Exception
            ' Any failure, including a query error in a branch, returns Nothing without a message;
            ' a successful run with no surviving rows returns an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Report overload of List. It returns FuncionarioRelatorio rows for the current firm and
    ''' period, with coded columns turned into Portuguese labels and pay totals taken from AFPAI12
    ''' for the movement in Movimento. Remuneracao, Descontos and Liquido are finished in the loop
    ''' after the query.
    ''' </summary>
    Public Function List() As List(Of FuncionarioRelatorio)

        ' NormaCriacaoCargo is built from a scalar subquery that turns AtosNormativo.Tipo into a
        ' label, followed by a space, the act number, '/' and the act year from HistoricoVagas;
        ' for example, Tipo 6 with number 120 gives 'Lei 120/' plus the year. If no act matches,
        ' the subquery is null, and under SQL Server's default null concatenation the whole value
        ' becomes null. More than one match raises an error, which the Catch reports.
        Try
            ' Remuneracao and Descontos are correlated subqueries over AFPAI12, matched to the
            ' joined VALORES row's company, firm, period, code and movement. Item codes below 500
            ' add to Remuneracao and codes from 500 up add to Descontos; isnull turns "no items"
            ' into 0. Example: items 10 = 2000.00, 20 = 300.00 and 510 = 220.00 give 2300.00 and
            ' 220.00. When no VALORES row joined, the subqueries compare against nulls and both
            ' totals are 0.
            Dim Lista As List(Of FuncionarioRelatorio)
            ' The WHERE clause tests only A9.Codfirma; the period is applied in the A7 join
            ' through @Ano and @Mes. Movimento is written into the VALORES join, so only that
            ' movement's values attach. HistoricoVagas and LOTACAOAGP can each match more than one
            ' row per employee, and DISTINCT drops only rows identical in every column, so such an
            ' employee can appear several times.
            Lista = banco.Query(Of FuncionarioRelatorio)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.NOME, A9.SuperiorCompleto AS Formacao, A9.UF, A9.Cidade, A9.CEP + EXT_CEP AS CEP, " &
                                                         "A9.ENDERECO AS Endereco, A9.Bairro, A9.DDD, A9.Telefone, A9.CelDDD AS DDDCelular, A9.CELFone AS Celular, " &
                                                         "A9.Numero, A9.Complemento, A9.Email, A9.DTNASC AS DataNascimento, A6.CBO, A9.PIS, A9.CPF, A9.RG, A9.rgorgao AS Orgao, " &
                                                         "A9.rgdtexp AS DataExpedicao, " &
                                                         "CASE A9.Qualificacao " &
                                                         "WHEN 1 THEN 'Companheiro' " &
                                                         "WHEN 2 THEN 'Cônjuge' " &
                                                         "WHEN 3 THEN 'Filho' " &
                                                         "WHEN 4 THEN 'Mãe' " &
                                                         "WHEN 5 THEN 'Pai' " &
                                                         "WHEN 6 THEN 'Outros' END AS QualificacaoPensao, " &
                                                         "A9.Qualificacao, A9.NROPROF AS CTPS, A9.SerieProf AS SerieCTPS, A9.NomeMae, A9.NomePai, " &
                                                         "A9.Naturalidade, A9.CodigoCidadeIBGE AS CodigoMunicipio, A9.UFPROF AS UFCTPS, " &
                                                         "CASE A9.SEXO WHEN 'M' THEN 'Masculino' WHEN 'F' THEN 'Feminino' ELSE '' END AS Sexo, " &
                                                         "A7.SECAO AS Secao, A35.descricao AS SecaoDescricao, A7.CGFUNCAO AS Funcao, A7.FUNCDESCR AS FuncaoDescricao, " &
                                                         "A7.FuncaoComissao, A7.DescricaoFComissao AS FuncaoComissaoDescricao, " &
                                                         "A7.data_Comissionada AS FuncaoComissaoDataInicial, A7.DtFimComissao AS FuncaoComissaoDataFinal, " &
                                                         "A7.DTAADMISSAO AS DataAdmissao, A7.fxsal AS FaixaSalarial1, A7.FxSalFuncaoComissao AS FaixaSalarial2, " &
                                                         "A7.SALARIO AS Salario1, A7.SalarioFComissao AS Salario2, A7.JORESP AS CargaHorariaMensal, " &
                                                         "A7.Dtdemissao AS DataDemissao, A7.Agencia, A7.Nroconta AS Conta, A7.VINCRAIS AS Vinculo, " &
                                                         "A7.Hsemrais AS CargaHorariaSemanal, CASE A7.TIPOPREV " &
                                                         "WHEN 1 THEN 'Federal' " &
                                                         "WHEN 2 THEN 'Própria' " &
                                                         "ELSE '' END AS TipoPrevidencia, A7.TipoConta,  " &
                                                         "A6.Regime, CASE A6.Regime WHEN 1 THEN 'CLT' WHEN 2 THEN 'Estatutário' ELSE '' END AS RegimeJuridico, " &
                                                         "A7.LocalTrabalho, A7.CategoriaEsocial, A7.CATEGORIA AS CategoriaSEFIP, LT.Nome AS LocalTrabalhoDescricao, " &
                                                         "CASE A9.INSTRAIS " &
                                                         "WHEN '01' THEN 'Analfabeto' " &
                                                         "WHEN '02' THEN 'Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)' " &
                                                         "WHEN '03' THEN '5º ano completo do Ensino Fundamental' " &
                                                         "WHEN '04' THEN 'Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)' " &
                                                         "WHEN '05' THEN 'Ensino Fundamental completo' " &
                                                         "WHEN '06' THEN 'Ensino médio incompleto' " &
                                                         "WHEN '07' THEN 'Ensino médio completo' " &
                                                         "WHEN '08' THEN 'Educação superior incompleta' " &
                                                         "WHEN '09' THEN 'Educação superior completa' " &
                                                         "WHEN '10' THEN 'Mestrado completo' " &
                                                         "WHEN '11' THEN 'Doutorado completo' " &
                                                         "ELSE '' END AS GrauInstrucao, " &
                                                         "CASE A9.ESTCIVIL " &
                                                         "WHEN 'S' THEN 'Solteiro (a)' " &
                                                         "WHEN 'C' THEN 'Casado (a)' " &
                                                         "WHEN 'M' THEN 'Companheiro (a)' " &
                                                         "WHEN 'V' THEN 'Viúvo (a)' " &
                                                         "WHEN 'D' THEN 'Separado (a)' " &
                                                         "WHEN 'E' THEN 'Desquitado (a)' " &
                                                         "WHEN 'I' THEN 'Divorciado (a)' " &
                                                         "ELSE '' END AS EstadoCivil, " &
                                                         "CASE A9.COR " &
                                                         "WHEN '0' THEN 'Indígena' " &
                                                         "WHEN '2' THEN 'Branca' " &
                                                         "WHEN '4' THEN 'Preta' " &
                                                         "WHEN '6' THEN 'Amarela' " &
                                                         "WHEN '8' THEN 'Parda' " &
                                                         "ELSE '' END AS RacaCor, " &
                                                         "CASE A9.DEFICIENTE " &
                                                         "WHEN '0' THEN 'Não é Portador' " &
                                                         "WHEN '1' THEN 'Física' " &
                                                         "WHEN '2' THEN 'Auditiva' " &
                                                         "WHEN '3' THEN 'Visual' " &
                                                         "WHEN '4' THEN 'Intelectual (Mental)' " &
                                                         "WHEN '5' THEN 'Múltipla' " &
                                                         "WHEN '6' THEN 'Reabilitado' " &
                                                         "WHEN '7' THEN 'Mobilidade Reduzida' " &
                                                         "ELSE '' END AS PortadorDeficiencia, " &
                                                         "CASE A9.NACRAIS " &
                                                         "WHEN 10 THEN 'Brasileiro' " &
                                                         "WHEN 20 THEN 'Naturalizado Brasileiro' " &
                                                         "WHEN 21 THEN 'Argentino' " &
                                                         "WHEN 22 THEN 'Boliviano' " &
                                                         "WHEN 23 THEN 'Chileno' " &
                                                         "WHEN 24 THEN 'Paraguaio' " &
                                                         "WHEN 25 THEN 'Uruguaio' " &
                                                         "WHEN 30 THEN 'Alemão' " &
                                                         "WHEN 31 THEN 'Belga' " &
                                                         "WHEN 32 THEN 'Britânico' " &
                                                         "WHEN 34 THEN 'Canadense' " &
                                                         "WHEN 35 THEN 'Espanhol' " &
                                                         "WHEN 36 THEN 'Norte Americano(EUA)' " &
                                                         "WHEN 37 THEN 'Francês' " &
                                                         "WHEN 38 THEN 'Suiço' " &
                                                         "WHEN 39 THEN 'Italiano' " &
                                                         "WHEN 41 THEN 'Japonês' " &
                                                         "WHEN 42 THEN 'Chinês' " &
                                                         "WHEN 43 THEN 'Coreano' " &
                                                         "WHEN 45 THEN 'Português' " &
                                                         "WHEN 48 THEN 'Outros Latino Americano' " &
                                                         "WHEN 49 THEN 'Outros Asiáticos' " &
                                                         "WHEN 50 THEN 'Outros' " &
                                                         "ELSE '' END AS Nacionalidade, " &
                                                         "CASE A9.PensaoJudicial WHEN 'S' THEN 'Sim' ELSE 'Não' END AS PensaoJudicial, " &
                                                         "CASE A7.ATIVID " &
                                                         "WHEN 0 THEN 'Ativo' " &
                                                         "WHEN 1 THEN 'Demitido' " &
                                                         "WHEN 2 THEN 'Afastado' " &
                                                         "WHEN 3 THEN 'Segurado' " &
                                                         "ELSE '' END AS Atividade, " &
                                                         "CASE A7.TIPMOVTO " &
                                                         "WHEN 1 THEN 'Emprego' " &
                                                         "WHEN 2 THEN 'Reemprego' " &
                                                         "WHEN 3 THEN 'Dispensado' " &
                                                         "WHEN 4 THEN 'Desligado' " &
                                                         "WHEN 5 THEN 'Demitido' " &
                                                         "WHEN 6 THEN 'Pensão por Morte' " &
                                                         "WHEN 7 THEN 'Aposentado' " &
                                                         "WHEN 8 THEN 'Transferido' " &
                                                         "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                         "WHEN 10 THEN 'Pensão' " &
                                                         "WHEN 11 THEN 'Auxílio Doença' " &
                                                         "WHEN 12 THEN 'Serviço Militar' " &
                                                         "WHEN 13 THEN 'Licença Maternidade' " &
                                                         "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                         "WHEN 15 THEN 'Afastamento Temporário' " &
                                                         "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                         "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                         "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                         "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                         "WHEN 20 THEN 'Estagiário' " &
                                                         "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                         "WHEN 22 THEN 'Reintegração' " &
                                                         "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                         "WHEN 24 THEN 'Ex-pensionista' " &
                                                         "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                         "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                         "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                         "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                         "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                         "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                         "ELSE '' END AS NaturezaAdmissao, " &
                                                         "A9.ano_conc AS AnoConcurso, A9.Num_Conc AS NumeroConcurso, C.DESCRICAO AS DescricaoConcurso, " &
                                                         "CASE A6.PROVIMENTO " &
                                                         "WHEN '1' THEN 'Comissão' " &
                                                         "WHEN '2' THEN 'Efetivo' " &
                                                         "WHEN '3' THEN 'Agente Político' " &
                                                         "WHEN '4' THEN 'Inativo Pensionista' " &
                                                         "WHEN '5' THEN 'Contrato com Prazo Determinado' " &
                                                         "WHEN '6' THEN 'Outros' " &
                                                         "WHEN '7' THEN 'Contrato com Prazo Indeterminado' ELSE 'Não Informado' END AS ProvimentoFuncao, " &
                                                         "CASE LP.ExercicioAtividade " &
                                                         "WHEN 1 THEN 'Efetivo' " &
                                                         "WHEN 2 THEN 'Efetivo em Comissão' " &
                                                         "WHEN 3 THEN 'Temporário' " &
                                                         "WHEN 4 THEN 'Aposentado' " &
                                                         "WHEN 5 THEN 'Exclusivamente em Comissão' " &
                                                         "WHEN 6 THEN 'Estável' " &
                                                         "WHEN 7 THEN 'Eletivo/Indicado' ELSE '' END AS ExercicioAtividade, " &
                                                         "( SELECT isnull(SUM(A12.Valvendes), 0) FROM AFPAI12 A12 WHERE A12.CODEMP = V.CODEMP AND A12.CODFIRMA = V.CODFIRMA AND A12.ANO = V.ANO AND A12.MES = V.MES AND A12.CHAPA = V.CHAPA AND A12.MOVTO = V.MOVTO AND A12.CODVENDES < 500 ) AS Remuneracao, " &
                                                         "( SELECT isnull(SUM(A12.Valvendes), 0) FROM AFPAI12 A12 WHERE A12.CODEMP = V.CODEMP AND A12.CODFIRMA = V.CODFIRMA AND A12.ANO = V.ANO AND A12.MES = V.MES AND A12.CHAPA = V.CHAPA AND A12.MOVTO = V.MOVTO AND A12.CODVENDES >= 500 ) AS Descontos, " &
                                                         "V.VALOR_PATRO AS ValorPatronal, V.VALOR_FUNC AS ValorFuncional, V.BASEPREV AS BasePrevidencia, " &
                                                         "( SELECT CASE AN.Tipo " &
                                                         "WHEN 1 THEN 'Constituição Estadual' " &
                                                         "WHEN 2 THEN 'Constituição Federal' " &
                                                         "WHEN 3 THEN 'Decreto' " &
                                                         "WHEN 4 THEN 'Emenda Constitucional' " &
                                                         "WHEN 5 THEN 'Instruções' " &
                                                         "WHEN 6 THEN 'Lei' " &
                                                         "WHEN 7 THEN 'Lei Complementar' " &
                                                         "WHEN 8 THEN 'Portaria' " &
                                                         "WHEN 9 THEN 'Regime Interno' " &
                                                         "WHEN 10 THEN 'Decreto Lei' " &
                                                         "WHEN 11 THEN 'Atos da Mesa' " &
                                                         "WHEN 12 THEN 'Lei Orgânica' " &
                                                         "WHEN 13 THEN 'Estatuto' " &
                                                         "WHEN 14 THEN 'Emenda Constitucional' " &
                                                         "WHEN 15 THEN 'Resolução' " &
                                                         "WHEN 16 THEN 'Medida Provisória' " &
                                                         "WHEN 17 THEN 'Acordo Coletivo de Trabalho (empresas)' " &
                                                         "WHEN 18 THEN 'Convenção' " &
                                                         "WHEN 19 THEN 'Ordem de Serviço' " &
                                                         "WHEN 20 THEN 'Convênio' " &
                                                         "WHEN 21 THEN 'Parecer' " &
                                                         "WHEN 22 THEN 'Ata de Assembleia' " &
                                                         "ELSE '' END FROM AtosNormativo AN " &
                                                         "WHERE AN.Tipo = HV.TipoAto AND AN.CODEMP = HV.CodEmp AND AN.CODFIRMA = HV.CodFirma AND AN.Numero = HV.NumeroAto AND AN.Ano = HV.AnoAto ) + ' ' + CONVERT (VARCHAR(10), HV.NumeroAto) + '/' + CONVERT (VARCHAR(10), HV.AnoAto) AS NormaCriacaoCargo, " &
                                                         "CONVERT (VARCHAR(10), T.IDJORNADA) + ' - ' + J.DESCRICAO AS JornadaTrabalho " &
                                                         "FROM AFPAI09 A9 " &
                                                         "INNER JOIN AFPAI07 A7 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.chapa AND A7.ANO = @Ano AND A7.MES = @Mes " &
                                                         "LEFT JOIN TrabalhadorJornada T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.ANO = A7.ANO AND T.MES = A7.MES AND T.CHAPA = A7.CHAPA " &
                                                         "LEFT JOIN JORNADA J ON J.CODEMP = T.CODEMP AND J.CODFIRMA = T.CODFIRMA AND J.ID = T.IDJORNADA AND J.DELETADO IS NULL " &
                                                         "LEFT JOIN VALORES V ON V.CODEMP = A7.CODEMP AND V.CODFIRMA = A7.CODFIRMA AND V.ANO = A7.ANO AND V.MES = A7.MES AND V.CHAPA = A7.CHAPA AND V.MOVTO = " & Movimento & " " &
                                                         "LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.SECAO = A35.SECAO AND A7.ANO = A35.ANO AND A7.MES = A35.MES " &
                                                         "LEFT JOIN LocalTrabalho LT ON A7.LocalTrabalho = LT.localtrabalho " &
                                                         "LEFT JOIN Concurso C ON A9.CODEMP = C.CODEMP AND A9.CODFIRMA = C.CODFIRMA AND A9.ano_conc = C.ANO AND A9.num_conc = C.NUMERO " &
                                                         "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND A7.CGFUNCAO = A6.CODFUN " &
                                                         "LEFT JOIN HistoricoVagas HV ON HV.Codfun = A6.CODFUN AND HV.CodEmp = A6.Codemp AND HV.CodFirma = A6.CODFIRMA AND HV.TipoAlteracao = 1 " &
                                                         "LEFT JOIN LOTACAOAGP LP ON LP.codemp = A7.codemp AND LP.CODFIRMA = A7.CODFIRMA " &
                                                         "AND LP.CHAPA = A7.CHAPA AND ( LP.FUNCAO = A7.CGFUNCAO OR LP.FUNCAO = A7.FUNCAOCOMISSAO ) AND LP.TPREGISTRO = 1 AND LP.FuncaoAtual = 1 WHERE A9.Codfirma = @Firma", New With {Ano, Mes, Firma}).ToList()


            ' Each total is rounded to two decimals by formatting it with FormatNumber and parsing
            ' the text back with CType. FormatNumber inserts the culture's group separator and
            ' CType reads it with the same culture, so the round trip returns the rounded number.
            For Each fun In Lista
                fun.Remuneracao = CType(FormatNumber(fun.Remuneracao, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), Decimal)
                fun.Descontos = CType(FormatNumber(fun.Descontos, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), Decimal)
                ' Liquido is taken from the already rounded values. Example: Remuneracao 1500.456
                ' and Descontos 300.111 become 1500.46 and 300.11, so Liquido is 1200.35.
                fun.Liquido = CType(FormatNumber(fun.Remuneracao - fun.Descontos, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), Decimal)

            Next

            Return Lista
        Catch ex As Exception
            ' The message shows the full exception text, stack included, before Nothing is
            ' returned.
            MsgBox("Erro ao listar!" + vbCrLf + ex.ToString(), MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns one row per employee and payroll item. The LEFT JOIN to AFPAI12 has no item or
    ''' movement filter, so an employee with eight items in the period yields eight rows repeating
    ''' the personal columns, and one with no items yields a single row with null item columns.
    ''' AFPAI03 supplies each item's descriptions for the same period. Quantity is converted to
    ''' decimal(18,1) and value to decimal(18,2).
    ''' </summary>
    Public Function ListValores() As List(Of FuncionarioValores)
        Try

            ' Several columns are unqualified (UF, Cidade, fxsal, salario, TipoConta and others).
            ' They resolve only while a single joined table has a column of that name; a joined
            ' table adding the same name would make the statement fail as ambiguous.
            Return banco.Query(Of FuncionarioValores)("SELECT a9.chapa AS Codigo, a9.Nome, UF, Cidade, CEP + EXT_CEP AS CEP, a9.endereco AS Endereco, a9.Bairro, DDD, Telefone, DTNASC AS DataNascimento, a6.CBO, PIS, CPF, RG, NROPROF AS CTPS, SerieProf AS SerieCTPS, UFPROF AS UFCTPS, CASE sexo WHEN 'M' THEN 'Masculino' WHEN 'F' THEN 'Feminino' ELSE '' END AS Sexo, a7.secao AS Secao, a35.descricao AS SecaoDescricao, a7.cgfuncao AS Funcao, a7.funcdescr AS FuncaoDescricao, a7.FuncaoComissao, a7.DescricaoFComissao AS FuncaoComissaoDescricao, a7.data_Comissionada AS FuncaoComissaoDataInicial, a7.DtFimComissao AS FuncaoComissaoDataFinal, a7.dtaadmissao AS DataAdmissao, fxsal AS FaixaSalarial, salario AS Salario, JORESP AS CargaHorariaMensal, Dtdemissao AS DataDemissao, Agencia, Nroconta AS Conta, vincrais AS Vinculo, Hsemrais AS CargaHorariaSemanal, CASE Tipoprev WHEN 1 THEN 'Federal' WHEN 2 THEN 'Própria' ELSE '' END AS TipoPrevidencia, TipoConta, RegimeJuridico, a7.LocalTrabalho, lt.nome AS LocalTrabalhoDescricao, CASE a9.instrais WHEN '01' THEN 'Analfabeto' WHEN '02' THEN 'Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)' WHEN '03' THEN '5º ano completo do Ensino Fundamental' WHEN '04' THEN 'Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)' WHEN '05' THEN 'Ensino Fundamental completo' WHEN '06' THEN 'Ensino médio incompleto' WHEN '07' THEN 'Ensino médio completo' WHEN '08' THEN 'Educação superior incompleta' WHEN '09' THEN 'Educação superior completa' WHEN '10' THEN 'Mestrado completo' WHEN '11' THEN 'Doutorado completo' ELSE '' END AS GrauInstrucao, CASE a9.estcivil WHEN 'S' THEN 'Solteiro (a)' WHEN 'C' THEN 'Casado (a)' WHEN 'M' THEN 'Companheiro (a)' WHEN 'V' THEN 'Viúvo (a)' WHEN 'D' THEN 'Separado (a)' WHEN 'E' THEN 'Desquitado (a)' WHEN 'I' THEN 'Divorciado (a)' ELSE '' END AS EstadoCivil, CASE a9.cor WHEN '0' THEN 'Indígena' WHEN '2' THEN 'Branca' WHEN '4' THEN 'Preta' WHEN '6' THEN 'Amarela' WHEN '8' THEN 'Parda' ELSE '' END AS RacaCor, CASE deficiente WHEN '0' THEN 'Não é Portador' WHEN '1' THEN 'Física' WHEN '2' THEN 'Auditiva' WHEN '3' THEN 'Visual' WHEN '4' THEN 'Intelectual (Mental)' WHEN '5' THEN 'Múltipla' WHEN '6' THEN 'Reabilitado' WHEN '7' THEN 'Mobilidade Reduzida' ELSE '' END AS PortadorDeficiencia, CASE a9.nacrais WHEN 10 THEN 'Brasileiro' WHEN 20 THEN 'Naturalizado Brasileiro' WHEN 21 THEN 'Argentino' WHEN 22 THEN 'Boliviano' WHEN 23 THEN 'Chileno' WHEN 24 THEN 'Paraguaio' WHEN 25 THEN 'Uruguaio' WHEN 30 THEN 'Alemão' WHEN 31 THEN 'Belga' WHEN 32 THEN 'Britânico' WHEN 34 THEN 'Canadense' WHEN 35 THEN 'Espanhol' WHEN 36 THEN 'Norte Americano(EUA)' WHEN 37 THEN 'Francês' WHEN 38 THEN 'Suiço' WHEN 39 THEN 'Italiano' WHEN 41 THEN 'Japonês' WHEN 42 THEN 'Chinês' WHEN 43 THEN 'Coreano' WHEN 45 THEN 'Português' WHEN 48 THEN 'Outros Latino Americano' WHEN 49 THEN 'Outros Asiáticos' WHEN 50 THEN 'Outros' ELSE '' END AS Nacionalidade, CASE a9.pensaojudicial WHEN 'S' THEN 'Sim' ELSE 'Não' END AS PensaoJudicial, CASE a7.ativid WHEN 0 THEN 'Ativo' WHEN 1 THEN 'Demitido' WHEN 2 THEN 'Afastado' WHEN 3 THEN 'Segurado' ELSE '' END AS Atividade, CASE A7.TIPMOVTO WHEN 1 THEN 'Emprego' WHEN 2 THEN 'Reemprego' WHEN 3 THEN 'Dispensado' WHEN 4 THEN 'Desligado' WHEN 5 THEN 'Demitido' WHEN 6 THEN 'Pensão por Morte' WHEN 7 THEN 'Aposentado' WHEN 8 THEN 'Transferido' WHEN 9 THEN 'Aposentadoria Especial' WHEN 10 THEN 'Pensão' WHEN 11 THEN 'Auxílio Doença' WHEN 12 THEN 'Serviço Militar' WHEN 13 THEN 'Licença Maternidade' WHEN 14 THEN 'Licença s/ Remuneração' WHEN 15 THEN 'Afastamento Temporário' WHEN 16 THEN 'Acidente de Trabalho' WHEN 17 THEN 'Aposentadoria por Invalidez' WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' WHEN 19 THEN 'Aposentadoria por Idade' WHEN 20 THEN 'Estagiário' WHEN 21 THEN 'Aposentadoria Compulsória' WHEN 22 THEN 'Reintegração' WHEN 23 THEN 'Falecido sem pensionista' WHEN 24 THEN 'Ex-pensionista' WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' WHEN 27 THEN 'Pensão por morte de servidor ativo' WHEN 28 THEN 'Pensão por morte de aposentado por idade' WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' ELSE '' END AS NaturezaAdmissao, a9.Ano_Conc AS AnoConcurso, a9.Num_Conc AS NumeroConcurso, c.descricao AS DescricaoConcurso, CASE a6.provimento WHEN '1' THEN 'Comissão' WHEN '2' THEN 'Efetivo' WHEN '3' THEN 'Agente Político' WHEN '4' THEN 'Inativo Pensionista' WHEN '5' THEN 'Contrato com Prazo Determinado' WHEN '6' THEN 'Outros' WHEN '7' THEN 'Contrato com Prazo Indeterminado' ELSE 'Não Informado' END AS ProvimentoFuncao, a12.codvendes as Item, a3.desres as ItemDescricaoResumida, a3.desdet as ItemDescricao, convert(decimal(18,1), a12.hvendes) as ItemQuantidade, convert(decimal(18,2), a12.valvendes) as ItemValor FROM afpai09 a9 INNER JOIN afpai07 a7 ON a9.codemp = a7.codemp AND a9.codfirma = a7.codfirma AND a9.chapa = a7.chapa AND a7.ano = @ano AND a7.mes = @mes LEFT JOIN afpai35 a35 ON a7.codemp = a35.codemp AND a7.codfirma = a35.codfirma AND a7.secao = a35.secao AND a7.ano = a35.ano AND a7.mes = a35.mes LEFT JOIN LocalTrabalho lt ON a7.localtrabalho = lt.localtrabalho LEFT JOIN Concurso c ON a9.codemp = c.codemp AND a9.codfirma = c.codfirma AND a9.ano_conc = c.ano AND a9.num_conc = c.numero LEFT JOIN AFPAI06 a6 ON a7.codemp = a6.codemp AND a7.codfirma = a6.codfirma AND a7.ano = a6.ANO AND a7.mes = a6.mes AND a7.cgfuncao = a6.codfun LEFT JOIN AFPAI12 a12 ON a12.codemp = a7.codemp AND a12.codfirma = a7.codfirma AND a12.ano = a7.ano AND a12.mes = a7.mes AND a12.chapa = a7.chapa LEFT JOIN AFPAI03 a3 ON a3.codemp = a7.codemp AND a3.codfirma = a7.codfirma AND a3.ano = a7.ano AND a3.mes = a7.mes AND a3.codvendes = a12.codvendes WHERE a9.Codfirma = @firma", New With {Ano, Mes, Firma}).ToList()

        Catch ex As Exception
            MsgBox("Erro ao listar!" + vbCrLf + ex.ToString(), MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function ListDependente(ByVal funcionario As Integer) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A7.CHAPA, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A8.PARENTESCO, A8.CODIGO, A8.NomDep FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A8.CHAPA = @CHAPA", New With {Empresa, Firma, Ano, Mes, .Chapa = funcionario}).ToList()
        Catch ex As Exception
            ' Failure returns Nothing with no message.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts current-period records that use salary band faixa; the count comes back through the
    ''' String return type. A failure returns 1, which becomes "1", the same text as one matching
    ''' record.
    ''' </summary>
    Public Function VerificaFaixaSalarial(ByVal faixa As String) As String
        Try
            Return banco.Query(Of String)("Select COUNT(*) FROM AFPAI07 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND FXSAL = @faixa", New With {Empresa, Firma, Ano, Mes, faixa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts current-period records with the given function and especialidade. A failure returns 0
    ''' after a message, the same value as no records.
    ''' </summary>
    Public Function VerificaCBO(ByVal funcao As String, ByVal especialidade As String) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CGfuncao = @FUNCAO AND ESPECIALIDADE = @ESPECIALIDADE ", New With {Empresa, Firma, Ano, Mes, funcao, especialidade}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ou verificar o CBO!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Public Function UpdateCBO(ByVal fucionario As Funcionario) As Boolean

        Try
            banco.Query("UPDATE AFPAI09 SET CBO = @CBO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "  AND CHAPA = @codigo AND DIGITO = @DIGITO", fucionario)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets FxSal from the object's FaixaSalarial for its codigo, limited to the current period.
    ''' Unlike the overload further down, it leaves the salary amount as it is. Returns True
    ''' whenever no exception occurs.
    ''' </summary>
    Public Function UpdateFaixaSalarial(ByVal fucionario As FuncionarioEstagioProbatorio) As Boolean

        Try
            banco.Query("UPDATE AFPAI07 SET FxSal = @FaixaSalarial WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @codigo", fucionario)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Counts the distinct codes in the current period whose rhResp equals the argument. DISTINCT
    ''' runs on the server and Count runs on the returned list. A failure returns 9999999 after a
    ''' message, so a caller comparing the result with zero sees a nonzero value.
    ''' </summary>
    Public Function VerificaVinculoRHResponsavel(ByVal rhResponsavel As String) As Integer
        Try
            Return banco.Query(Of Integer)("select distinct chapa from afpai07 where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and rhResp = @rhResponsavel", New With {Empresa, Firma, Ano, Mes, rhResponsavel}).Count
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionários vinculados ao RH Responsável selecionado!", MsgBoxStyle.Critical)
            Return 9999999
        End Try
    End Function

    ''' <summary>
    ''' Same count as VerificaVinculoRHResponsavel, applied to the rhControle column, with the same
    ''' 9999999 result on failure.
    ''' </summary>
    Public Function VerificaVinculoRHControle(ByVal rhControle As String) As Integer
        Try
            Return banco.Query(Of Integer)("select distinct chapa from afpai07 where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and rhControle = @rhControle", New With {Empresa, Firma, Ano, Mes, rhControle}).Count
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionários vinculados ao RH Controle selecionado!", MsgBoxStyle.Critical)
            Return 9999999
        End Try
    End Function

    ''' <summary>
    ''' Same distinct-code count for the secretaria column; failures also return 9999999.
    ''' </summary>
    Public Function VerificaVinculoSecretaria(ByVal secretaria As String) As Integer
        Try
            Return banco.Query(Of Integer)("select distinct chapa from afpai07 where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and secretaria = @secretaria", New With {Empresa, Firma, Ano, Mes, secretaria}).Count
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionários vinculados a secretaria selecionada!", MsgBoxStyle.Critical)
            Return 9999999
        End Try
    End Function

    ''' <summary>
    ''' Scoped only by company, across every firm and period. It counts rows rather than distinct
    ''' codes, so one employee linked to the convenio in twelve monthly records counts as 12.
    ''' </summary>
    Public Function VerificaVinculoConvenio(ByVal convenio As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CODEMP = @Empresa AND IDConvenios = @convenio", New With {Empresa, convenio}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionários vinculados ao convênio selecionado!", MsgBoxStyle.Critical)
            Return 9999999
        End Try
    End Function

    ''' <summary>
    ''' Distinct-code count for localTrabalho in the current firm and period. A failure returns -1
    ''' without a message, so a negative result is the only sign of an error.
    ''' </summary>
    Public Function VerificaLocalTrabalho(ByVal localTrabalho As String) As Integer
        Try
            Return banco.Query(Of Integer)("select distinct chapa from afpai07 where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and localTrabalho = @localTrabalho", New With {Empresa, Firma, Ano, Mes, localTrabalho}).Count
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Counts TbAtuario rows anywhere in the table whose DtNasConj equals the literal '01/01/1900'.
    ''' AlteraDtNasConj clears exactly the rows matched by this condition, so this count gives the
    ''' number that update will touch if nothing changes in between. A failure returns 999 after a
    ''' message.
    ''' </summary>
    Public Function VerificaDtNasConj() As Integer
        Try
            Return banco.Query(Of Integer)("select count(*) from TbAtuario where DtNasConj = '01/01/1900'").FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar data de nascimento de cônjuges!", MsgBoxStyle.Critical)
            Return 999
        End Try
    End Function

    ''' <summary>
    ''' Same condition as VerificaCBO, but SingleOrDefault reads the count, and a failure returns
    ''' 99999 instead of 0.
    ''' </summary>
    Public Function VerificaVinculoEspecialidade(ByVal funcao As String, ByVal especialidade As String) As Integer
        Try
            Return banco.Query(Of Integer)("select count(*) from afpai07 where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and cgfuncao = @funcao and especialidade = @especialidade", New With {Empresa, Firma, Ano, Mes, funcao, especialidade}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionários vinculados a especialidade selecionada!", MsgBoxStyle.Critical)
            Return 99999
        End Try
    End Function

    ''' <summary>
    ''' Sets DtNasConj to null on every TbAtuario row holding '01/01/1900', across all companies and
    ''' periods. Returns True whenever no error is raised, including when no row matched.
    ''' </summary>
    Public Function AlteraDtNasConj() As Boolean
        Try
            banco.Execute("update TbAtuario set DtNasConj = null where DtNasConj = '01/01/1900'")
            Return True
        Catch ex As Exception
            MsgBox("Erro ao alterar data de nascimento de cônjuges!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With a null code, every record of the current firm and period gets Alterado set to the
    ''' argument; with a code, only that CHAPA does. Execute returns the affected-row count, so True
    ''' means at least one row changed, and a code with no record returns False without a message.
    ''' </summary>
    Public Function AlteracaoCalculo(ByVal codigoFuncionario As Integer?, ByVal alterado As String) As Boolean
        Try
            If (codigoFuncionario Is Nothing) Then
                Return banco.Execute("update afpai07 set Alterado = @Alterado where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {alterado, Empresa, Firma, Ano, Mes}) <> 0
            Else
                Return banco.Execute("update afpai07 set Alterado = @Alterado where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and Chapa = @CodigoFuncionario", New With {alterado, Empresa, Firma, Ano, Mes, codigoFuncionario}) <> 0
            End If
        Catch ex As Exception
            MsgBox("Erro na função AlteracaoCalculo!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets Alterado to '' for every record of the current firm and period. True is returned
    ''' whenever the statement runs without error, whatever the number of rows it changed.
    ''' </summary>
    Public Function AlteracaoCalculoExclusao() As Boolean
        Try
            Dim Request As Integer
            Request = banco.Execute("update afpai07 set alterado = '' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro na função AlteracaoCalculo!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears Alterado for one code in the current firm and period; like the period-wide version,
    ''' it returns True whenever no error is raised.
    ''' </summary>
    Public Function AlteracaoCalculoExclusaoCodigo(Codigo As Integer) As Boolean
        Try
            Dim Request As Integer
            Request = banco.Execute("update afpai07 set alterado = '' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "AND CHAPA = " & Codigo & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro na função AlteracaoCalculo!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets ativid for one code in the current period. Returns False when no row matched, and also
    ''' after an error, which additionally shows a message naming the code.
    ''' </summary>
    Public Function UpdateAtividade(ByVal codigoFuncionario As Integer,
                                    ByVal atividade As Integer) As Boolean
        Try
            Dim valor = banco.Execute("update afpai07 set ativid=@Atividade where codemp=@Empresa and codfirma=@Firma and ano=@Ano and mes=@Mes and chapa=@Funcionario", New With {atividade, Empresa, Firma, Ano, Mes, .Funcionario = codigoFuncionario})

            Return If(valor = 0, False, True)
        Catch ex As Exception
            MsgBox("Erro ao alterar atividade do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "UpdateAtividade")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates the band code and the salary amount in the same statement, so both columns of that
    ''' record change together. False when no row matched or on error.
    ''' </summary>
    Public Function UpdateFaixaSalarial(ByVal codigoFuncionario As Integer,
                                        ByVal faixaSalarial As String,
                                        ByVal salario As Decimal) As Boolean
        Try
            Dim valor = banco.Execute("update afpai07 set fxsal = @faixaSalarial, salario = @salario where codemp=@Empresa and codfirma=@Firma and ano=@Ano and mes=@Mes and chapa=@Funcionario", New With {faixaSalarial, salario, Empresa, Firma, Ano, Mes, .Funcionario = codigoFuncionario})

            Return If(valor = 0, False, True)
        Catch ex As Exception
            MsgBox("Erro ao alterar atividade do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "UpdateAtividade")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Executes whatever statement text it receives. Any exception is discarded and reported only
    ''' as False, with no message.
    ''' </summary>
    Public Function UpdateString(ByVal sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the other current-period records in the firm that share the current employee's CPF,
    ''' excluding its own code, with the highest code first. A null CPF binds as null and never
    ''' compares equal, so the list is empty; the a9.cpf condition also drops records with no
    ''' AFPAI09 row.
    ''' </summary>
    Public Function GetMultiploVinculo(ByVal funcionarioAtual As Funcionario) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO,A7.DIGITO, A9.CPF,A9.RG,A9.PIS,A9.NOME, A7.funcaoComissao as FuncaoComissionada, A7.fxsal_fc_calc as CalculaComissionada, Case a9.PensaoJudicial when 'S' then 1 else 0 end as PensaoJudicial, a7.Alterado, a7.ativid as Atividade, a7.dtdemissao as DataDemissao, a7.tipoPrev as TipoPrevidencia, a7.VincRais as VinculoRais FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES and A7.chapa <> @Funcionario and a9.cpf = @CPF ORDER BY CODIGO DESC", New With {Empresa, Firma, Ano, Mes, .Funcionario = funcionarioAtual.Codigo, funcionarioAtual.CPF}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao carregar múltiplos vinculos!", MsgBoxStyle.Critical, "GetMultiploVinculo")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Checks that a code exists in AFPAI09 for the current company and firm, with no period
    ''' involved. Only Codigo is filled; Nothing means absent or failed, the failure showing an
    ''' information message.
    ''' </summary>
    Public Function GetAdvertencia(ByVal codigo As Integer) As Funcionario
        Try
            Return banco.Query(Of Funcionario)("SELECT CHAPA as Codigo FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma  AND CHAPA = @Codigo", New With {Empresa, Firma, codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a row only when the code was dismissed before the current period: dismissal year
    ''' below Ano, or the same year with month below Mes. Example with Ano = Y and Mes = 6: month 5
    ''' of Y or any month of Y - 1 returns a row, while month 6 of Y or a null dismissal date
    ''' returns Nothing.
    ''' </summary>
    Public Function VerificaAdvertenciaDemitido(ByVal codigo As Integer) As Funcionario
        Try
            Return banco.Query(Of Funcionario)("SELECT A9.CHAPA AS Codigo, A7.ativid, A7.dtdemissao FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @EMPRESA AND A9.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND ((YEAR(A7.DTDEMISSAO) < " & Ano & ") OR ( YEAR (A7.DTDEMISSAO) = " & Ano & " AND MONTH (A7.DTDEMISSAO) < " & Mes & " )) AND A9.CHAPA = @CODIGO", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the codes of current-period records whose Alterado equals the argument, as a List(Of
    ''' String) typed as Object. A Nothing argument is replaced by "" before binding, so it matches
    ''' the empty value written by AlteracaoCalculoExclusao, never null. A failure shows a message
    ''' and returns Nothing.
    ''' </summary>
    Public Function VerificaAlteraçãoCalculo(ByVal Alterado As String)
        Try
            Return banco.Query(Of String)("SELECT CHAPA AS Codigo FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Alterado = @Alterado", New With {Empresa, Firma, Ano, Mes, .Alterado = If(Alterado, "")}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao verificar se o funcionário teve alteração calculo!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the Digito of a code from AFPAI09, which carries no period. SingleOrDefault gives
    ''' Nothing for an unknown code and throws on duplicates; that case also ends as Nothing, after
    ''' a message.
    ''' </summary>
    Public Function VerificaEstagioProbatorio(ByVal codigo As String) As String
        Try
            Return banco.Query(Of String)("SELECT Digito FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @firma AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Digito do Funcionario!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the admission date only for a current-period record with Ativid 0 or 2, as text made
    ''' by CStr under the current culture. The query is typed as Date?, so a null column maps to an
    ''' empty value instead of failing, and both that case and a missing record give Nothing. A
    ''' failure returns 1, which the String return type turns into "1".
    ''' </summary>
    Public Function VerificaDtaAdmissaoEstagioProbatorio(ByVal codigo As String) As String
        Try
            Dim Valor = banco.Query(Of Date?)("Select DtaAdmissao FROM AFPAI07 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND (Ativid = 0 or Ativid = 2) and chapa = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
            Return If(Valor.HasValue, CStr(Valor.Value), Nothing)
        Catch ex As Exception
            MsgBox("Erro ao verificar Data Admissão!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Reads the admission date of a code in the period given by the arguments, which hide the
    ''' ambient Ano and Mes. With no matching row, Query(Of Date).SingleOrDefault returns Date's
    ''' default value rather than Nothing. The function declares no return type, so the result is
    ''' Object, and a failure returns the Integer 1 after a message.
    ''' </summary>
    Public Function VerificaDtaAdmissaoTempoServico(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Return banco.Query(Of Date)("Select DtaAdmissao FROM AFPAI07 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND Chapa = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Data Admissão!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Lists active (Ativid 0) and afastado (Ativid 2) records of the current period, with cargo
    ''' data from AFPAI06 and band data from AFPAI19. Both are INNER JOINs, so a record whose
    ''' function or band has no row in the period is left out. The caller's sql goes between the
    ''' activity test and ORDER BY A7.CHAPA, so it must be empty or start with AND or OR. Failures
    ''' return Nothing silently.
    ''' </summary>
    Public Function FormularioModRelaçãoMod(ByVal funcionario As FuncionarioEstagioProbatorio, ByVal sql As String)

        Try
            Dim cfi = banco.Query(Of FuncionarioEstagioProbatorio)("SELECT " +
                                        "A7.CHAPA AS CODIGO, " +
                                        "A9.NOME, " +
                                        "A9.PensaoJudicial AS EstagioPensaoJudicial, " +
                                        "A6.CODFUN AS CodigoCargo, " +
                                        "A6.DESCRICAO CargoDescricao, " +
                                        "A6.PROVIMENTO AS ProvimentoFuncao, " +
                                        "A19.FAIXA AS RefFaixa, " +
                                        "A19.OBSERVACAO AS RefObservacao, " +
                                        "A7.RHControle, " +
                                        "A7.LocalTrabalho " +
                                    "FROM " +
                                        "AFPAI07 A7 " +
                                        "LEFT JOIN AFPAI09 A9 ON " +
                                            "A9.CODEMP = A7.CODEMP AND " +
                                            "A9.CODFIRMA = A7.CODFIRMA AND " +
                                            "A9.CHAPA = A7.CHAPA " +
                                        "INNER JOIN AFPAI06 A6 ON " +
                                            "A6.CODEMP = A7.CODEMP AND " +
                                            "A6.CODFIRMA = A7.CODFIRMA AND " +
                                            "A6.ANO = A7.ANO AND " +
                                            "A6.MES = A7.MES AND " +
                                            "A6.CODFUN = A7.CGFUNCAO " +
                                        "INNER JOIN AFPAI19 A19 ON " +
                                            "A19.CODEMP = A7.CODEMP AND " +
                                            "A19.CODFIRMA = A7.CODFIRMA AND " +
                                            "A19.ANO = A7.ANO AND " +
                                            "A19.MES = A7.MES AND " +
                                            "A19.FAIXA = A7.FXSAL " +
                                    "WHERE A7.CODEMP = @Empresa AND " +
                                        "A7.CODFIRMA = @Firma AND " +
                                        "A7.ANO = @Ano AND " +
                                        "A7.MES = @Mes AND " +
                                        "(A7.Ativid = 0 OR " +
                                         "A7.Ativid = 2) " & sql & " " & "ORDER BY A7.CHAPA ", New With {Empresa, Firma, Ano, Mes}).ToList()
            Return cfi
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function EstagioProbatorioBuscaFuncionario(ByVal funcionario As FuncionarioEstagioProbatorio, ByVal sql As String, ByVal AnoRef As String, ByVal MesRef As String)

        Try
            ' AFPAI07 is LEFT JOINed, but the WHERE clause tests A7.ativid and A7.dtaadmissao,
            ' which are null when no record matched, so evaluations without an AFPAI07 row in the
            ' period drop out. Rows also need promovido 'S', a null data_progressao, and tipo 1 or
            ' tipo 2 with seq 6. The caller's sql follows these conditions and precedes ORDER BY
            ' A.Chapa, so it must start with AND or OR.
            Dim cfi = banco.Query(Of FuncionarioEstagioProbatorio)("SELECT DISTINCT " + _
                                        "A.CHAPA AS Codigo, " + _
                                        "A9.NOME, " + _
                                        "A7.cgfuncao AS CodigoFuncao, " + _
                                        "A7.TIPOPREV AS TipoPrev, " + _
                                        "A6.descricao AS FuncaoDescricao, " + _
                                        "LT.LOCALTRABALHO, " + _
                                        "LT.NOME AS LocalTrabalhoDescricao, " + _
                                        "A7.FXSAL AS FaixaSalarial, " + _
                                        "A.Tipo, " + _
                                        "A7.DtaAdmissao AS DataAdmissao " + _
                                    "FROM " + _
                                        "Avaliacao A " + _
                                        "LEFT JOIN AFPAI07 A7 ON " + _
                                            "A.CODEMP = A7.CODEMP AND " + _
                                            "A.CODFIRMA = A7.CODFIRMA AND " + _
                                            "A.CHAPA = A7.CHAPA AND A7.ANO = @Ano AND A7.MES = @Mes " +
                                        "LEFT JOIN AFPAI09 A9 ON " + _
                                            "A.CODEMP = A9.CODEMP AND " + _
                                            "A.CODFIRMA = A9.CODFIRMA AND " + _
                                            "A.CHAPA = A9.CHAPA " + _
                                        "LEFT JOIN LOCALTRABALHO LT ON " + _
                                            "A7.LOCALTRABALHO = LT.localtrabalho " +
                                        "LEFT JOIN AFPAI06 A6 ON " + _
                                            "A.CODEMP = A6.CODEMP AND " + _
                                            "A.CODFIRMA = A6.CODFIRMA AND " + _
                                            "A6.ANO = A7.ANO AND " + _
                                            "A6.MES = A7.MES AND " + _
                                            "A6.CODFUN = A7.CGFUNCAO " + _
                                    "WHERE " + _
                                    "A.CODEMP = @Empresa AND " + _
                                    "A.CODFIRMA = @Firma AND " + _
                                    "YEAR (A.dtfim) = @Ano AND " + _
                                    "MONTH (A7.dtaadmissao) = @Mes AND " + _
                                    "A7.ativid <> 1 AND " + _
                                    "A.promovido = 'S' AND " + _
                                    "data_progressao IS NULL AND ( A.tipo = 1 OR " +
                                    "(A.tipo = 2 AND A.seq = 6)) " & sql & " " + _
                                    "ORDER BY A.Chapa", New With {Empresa, Firma, .Ano = AnoRef, .Mes = MesRef}).ToList()
            Return cfi
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaCGFuncao(ByVal codigo As String, ByVal AnoRef As String, ByVal MesRef As String) As String
        Try
            Return banco.Query(Of String)("select cgfuncao from afpai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Codigo", New With {Empresa, Firma, .Ano = AnoRef, .Mes = MesRef, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The untyped Query returns a dynamic row, so the caller gets a row object with a TIPOPREV
    ''' member, not the bare value, or Nothing when no record matches. A failure instead returns the
    ''' Integer 1 through the undeclared Object return type.
    ''' </summary>
    Public Function VerificaTipoPrevidencia(ByVal codigo As String)
        Try
            Return banco.Query("SELECT TIPOPREV FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Tipo Previdencia!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns a dynamic row with a DTDEMISSAO member for the code in the current period.
    ''' SingleOrDefault throws if the code has two records, and that error, like any other, yields
    ''' the Integer 1 after a message.
    ''' </summary>
    Public Function VerificaDataDemissao(ByVal codigo As String)
        Try
            Return banco.Query("SELECT DTDEMISSAO FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Tipo Previdencia!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns the first AFWAI07 row for the code and item in the given period whose QUANTIDADE and
    ''' PARCELAS are both nonzero, as a dynamic row with those two members. The Ano and Mes
    ''' arguments hide the ambient period. Nothing means no such row or a failure.
    ''' </summary>
    Public Function VerificaParcelas(ByVal codigo As String, ByVal Item As String, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Return banco.Query("SELECT QUANTIDADE, PARCELAS FROM AFWAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND QUANTIDADE <> 0 AND PARCELAS <> 0 AND CODVENDES = @Item", New With {Empresa, Firma, Ano, Mes, codigo, Item}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Parcelas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds an item's reference for one code in the given period by trying up to three sources in
    ''' order and stopping at the first that yields a row: AFWAI07, then AFTAI10, then the AFPAI19
    ''' band linked to the employee's FXSAL. Each lookup returns a dynamic row, so the caller
    ''' receives a row object with a ReferenciaItem member, or Nothing when no source matched.
    ''' </summary>
    Public Function VerificaReferenciaItem(ByVal codigo As String, ByVal Item As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal codtabela As String)
        Try
            Dim Valor = banco.Query("SELECT ReferenciaItem FROM AFWAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND ReferenciaItem IS NOT NULL AND CODVENDES = @Item", New With {Empresa, Firma, Ano, Mes, codigo, Item}).FirstOrDefault
            If Valor Is Nothing Then
                ' Runs only when AFWAI07 had no row with a non-null ReferenciaItem for this item.
                Valor = banco.Query("SELECT ReferenciaItem FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND ReferenciaItem IS NOT NULL AND CODVENDES = @Item", New With {Empresa, Firma, Ano, Mes, codigo, Item}).FirstOrDefault
            End If
            If Valor Is Nothing Then
                ' The band lookup applies only when codtabela is "01" and Empresa is 61; any other
                ' combination returns Nothing at this point.
                If codtabela = "01" And Empresa = 61 Then
                    ' If the employee has no AFPAI07 row in the period, faixa is Nothing and binds
                    ' as null. FAIXA = NULL never matches, so Valor stays Nothing.
                    Dim faixa = banco.Query(Of String)("SELECT fxsal from afpai07 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault()

                    ' The alias gives this row the same member name, ReferenciaItem, as the two
                    ' earlier lookups, so callers read one name whichever source answered.
                    Valor = banco.Query("SELECT Referencia As ReferenciaItem FROM AFPAI19 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Referencia IS NOT NULL AND FAIXA = @Faixa", New With {Empresa, Firma, Ano, Mes, faixa}).FirstOrDefault
                End If
            End If
            Return Valor
        Catch ex As Exception
            MsgBox("Erro ao verificar Referencia do Item no Lançamento!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a dynamic row with DataFGTS for the code in the period given by the arguments, or
    ''' Nothing when there is no record or an error occurs.
    ''' </summary>
    Public Function VerificaDataFGTS(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Return banco.Query("SELECT DTFGTS AS DataFGTS FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar DataFGTS!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Collects distinct employees of the company, across every firm, that have a record in the
    ''' given year. A record qualifies when it has no dismissal date or one in that year or later,
    ''' was admitted no later than the current date, and has a null pensaojudicial, so 'N' is
    ''' excluded as well. CATEGORIA becomes '00' when the function's PROVIMENTO is 7. The INNER JOIN
    ''' to AFPAI06 drops records whose function has no row for that month.
    ''' </summary>
    Public Function funcionariosManad(ByVal Ano As Integer) As List(Of Funcionario)
        Try
            ' No month is fixed, so each monthly record is a candidate. DISTINCT merges them only
            ' when every selected column agrees, so a change of category or section during the
            ' year yields one row per combination. AFPAI35 is joined without a month, so a section
            ' present in several months also matches several rows, which DISTINCT merges only when
            ' the descriptions agree.
            Return banco.Query(Of Funcionario)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.PIS, " +
                                "A9.DTNASC AS DataNascimento, " +
                                "CASE WHEN A6.PROVIMENTO = 7 THEN '00' ELSE A7.CATEGORIA END AS CATEGORIA, " +
                                "A7.CODFIRMA, A7.DTAADMISSAO AS DataAdmissao, " +
                                "A7.DTDEMISSAO AS DataDemissao, A35.SECAO, " +
                                "A35.DESCRICAO AS SecaoDescricao " +
                                "FROM AFPAI07 A7 " +
                                "INNER JOIN AFPAI09 A9 ON " +
                                "A9.CODEMP = A7.CODEMP AND " +
                                "A9.CODFIRMA = A7.CODFIRMA AND " +
                                "A9.CHAPA = A7.CHAPA " +
                                "INNER JOIN AFPAI06 A6 ON " +
                                "A6.CODEMP = A7.CODEMP AND " +
                                "A6.CODFIRMA = A7.CODFIRMA AND " +
                                "A6.CODFUN = A7.CGFUNCAO AND " +
                                "A6.ANO = A7.ANO AND " +
                                "A6.MES = A7.MES " +
                                "LEFT JOIN AFPAI35 A35 ON " +
                                "A35.CODEMP = A7.CODEMP AND " +
                                "A35.CODFIRMA = A7.CODFIRMA AND " +
                                "A35.ANO = A7.ANO AND " +
                                "A35.SECAO = A7.SECAO " +
                                "WHERE A9.CODEMP = @Empresa AND " +
                                "A7.ANO = @Ano AND " +
                                "( A7.DTDEMISSAO IS NULL OR " +
                                "YEAR (A7.DTDEMISSAO) >= @Ano ) AND " +
                                "A7.DTAADMISSAO <= GETDATE() " +
                                "AND A9.pensaojudicial IS NULL", New With {Empresa, Ano}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar funcionarios para Manad", MsgBoxStyle.Critical, "funcionariosManad")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the period records of one firm, with codfirma overriding the ambient Firma through
    ''' .Firma, plus CBO and description from the matching AFPAI06 function. The dismissal and
    ''' admission conditions sit in the INNER JOIN's ON clause, which for an inner join filters
    ''' exactly as WHERE would. Records dismissed before Ano, admitted after the current date, or
    ''' whose function has no AFPAI06 row are left out.
    ''' </summary>
    Public Function GetFuncionarioManad(ByVal codfirma As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.CODFIRMA, A6.CBO, A7.OCORRENCIA, A7.Tipoprev AS TipoPrevidencia, " +
                                "A6.DESCRICAO AS FUNCDESCR " +
                                "FROM AFPAI07 A7 " +
                                "INNER JOIN AFPAI06 A6 ON " +
                                "A6.CODEMP = A7.CODEMP AND " +
                                "A6.CODFUN = A7.CGFUNCAO AND " +
                                "A6.CODFIRMA = A7.CODFIRMA AND " +
                                "A6.ANO = A7.ANO AND " +
                                "A6.MES = A7.MES AND " +
                                "( A7.DTDEMISSAO IS NULL OR " +
                                "YEAR (A7.DTDEMISSAO) >= @Ano ) AND " +
                                "A7.DTAADMISSAO <= GETDATE() " +
                                "WHERE A7.CODEMP = @Empresa AND " +
                                "A7.CODFIRMA = @Firma AND " +
                                "A7.ANO = @Ano AND " +
                                "A7.MES = @Mes " +
                                "ORDER BY A7.CHAPA", New With {Empresa, .Firma = codfirma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar funcionário atual para gerar arquivo", MsgBoxStyle.Critical, "GetFuncionario")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same shape as funcionariosManad but reads AFPAI07A and AFPAI09A, across every firm of the
    ''' company for the year, with no dismissal, admission or pension condition. DISTINCT merges
    ''' rows from different months only when all selected columns agree.
    ''' </summary>
    Public Function autonomosManad(ByVal Ano As Integer) As List(Of Funcionario)

        Try
            Return banco.Query(Of Funcionario)("SELECT DISTINCT A7.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.PIS, " + _
                                "A9.DTNASC AS DataNascimento, A7.CATEGORIA " +
                                "FROM AFPAI07A A7 " + _
                                "INNER JOIN AFPAI09A A9 ON " + _
                                "A9.CODEMP = A7.CODEMP AND " + _
                                "A9.CODFIRMA = A7.CODFIRMA AND " + _
                                "A9.CHAPA = A7.CHAPA " + _
                                "WHERE A9.CODEMP = @Empresa AND " + _
                                "A7.ANO = @Ano", New With {Empresa, Ano}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar autônomos para Manad", MsgBoxStyle.Critical, "autonomosManad")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the records of one firm for the given year and month from AFPAI07A and AFPAI09A. CBO
    ''' comes from AFPAI09A, RENDIMENTO is returned as RendimentoAutonomo, INSS and IRRF come along,
    ''' and rows are ordered by firm and code.
    ''' </summary>
    Public Function GetAutonomosManad(ByVal codfirma As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A7.CHAPA AS Codigo, A7.CODFIRMA, A9.CBO, A7.OCORRENCIA, A7.CATEGORIA, " +
                            "A7.RENDIMENTO AS RendimentoAutonomo, A7.INSS, A7.IRRF " +
                            "FROM AFPAI07A A7 " +
                            "INNER JOIN AFPAI09A A9 ON " +
                            "A9.CODEMP = A7.CODEMP AND " +
                            "A9.CODFIRMA = A7.CODFIRMA AND " +
                            "A9.CHAPA = A7.CHAPA " +
                            "WHERE A9.CODEMP = @Empresa AND " +
                            "A7.CODFIRMA = @Firma AND " +
                            "A7.ANO = @Ano AND " +
                            "A7.MES = @Mes " +
                            "ORDER BY A7.CODFIRMA, A7.CHAPA", New With {Empresa, .Firma = codfirma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar autônomos para Manad", MsgBoxStyle.Critical, "autonomosManad")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the Ocorrencia of one current-period record. With no row, Query(Of
    ''' Integer).SingleOrDefault yields 0. The function declares no return type, so success gives a
    ''' boxed Integer and failure gives Nothing after an information message.
    ''' </summary>
    Public Function VerificaOcorrencia(ByVal codigo As Integer)
        Try
            Return banco.Query(Of Integer)("SELECT Ocorrencia FROM AFPAI07 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CHAPA = @CODIGO", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads ano_conc, num_conc and classific_conc from AFPAI09 for the code, with no period, into
    ''' a Funcionario holding only those members. These are the three values VerificaConcursoList
    ''' compares. Nothing means absent or failed, with no message.
    ''' </summary>
    Public Function VerificaConcurso(ByVal codigo As Integer) As Funcionario
        Try
            Return banco.Query(Of Funcionario)("SELECT ANO_CONC, NUM_CONC, CLASSIFIC_CONC FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {Empresa, Firma, codigo}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the codes of other people in the firm, excluding codigo, whose AFPAI09 record holds
    ''' the same three concurso values. An empty list means no one else holds that combination. No
    ''' period applies.
    ''' </summary>
    Public Function VerificaConcursoList(ByVal codigo As Integer, ByVal ANO_CONC As Integer, ByVal NUM_CONC As Integer, ByVal CLASSIFIC_CONC As Integer) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT CHAPA AS Codigo FROM AFPAI09 WHERE CHAPA <> @Codigo AND CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO_CONC = @ANO_CONC AND NUM_CONC = @NUM_CONC AND CLASSIFIC_CONC = @CLASSIFIC_CONC", New With {Empresa, Firma, codigo, ANO_CONC, NUM_CONC, CLASSIFIC_CONC}).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a Funcionario holding only CGFUNCAO for the code in the current period, or Nothing
    ''' when there is no record or an error occurs.
    ''' </summary>
    Public Function VerificaConcursoCgFuncao(ByVal codigo As Integer) As Funcionario
        Try
            Return banco.Query(Of Funcionario)("SELECT CGFUNCAO FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists CNH number, validity and category for current-period records whose ATIVID is not 1; a
    ''' null ATIVID also fails that test. The caller's sql follows that condition directly, so it
    ''' must be empty or start with AND, OR or ORDER BY.
    ''' </summary>
    Public Function ListFuncionarioCNH(ByVal sql As String) As List(Of CNH)
        Try

            Return banco.Query(Of CNH)("SELECT A9.CHAPA AS Codigo, " + _
                                "A9.DIGITO, A9.NOME, " + _
                                "A9.CNHNumero, " + _
                                "A9.CNHValidade, " + _
                                "A9.CNHCategoria FROM " + _
                                "AFPAI09 A9 INNER JOIN AFPAI07 A7 ON " + _
                                "A7.CODEMP = A9.CODEMP AND " + _
                                "A7.CODFIRMA = A9.CODFIRMA AND " + _
                                "A7.CHAPA = A9.CHAPA " + _
                                "WHERE A9.CODEMP = @Empresa AND " + _
                                "A9.CODFIRMA = @Firma AND " + _
                                "A7.ANO = @Ano AND " + _
                                "A7.MES = @Mes AND " + _
                                "A7.ATIVID <> 1 " + sql + "", New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs a complete statement built by the caller, with no bound parameters, and maps the first
    ''' row onto Funcionario. Nothing covers both "no row" and any error.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal sql As String) As Funcionario
        Try
            Return banco.Query(Of Funcionario)(sql).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns MAX(CHAPA) in AFPAI09 for the current company and the given firm. A firm with no
    ''' rows makes MAX null, which reaches the caller as Nothing through Integer?. A failure returns
    ''' -1 after a message.
    ''' </summary>
    Public Function GeraCodigo(ByVal firma As String) As Integer?
        Try
            Return banco.Query(Of Integer?)("SELECT MAX(CHAPA) FROM AFPAI09 WHERE CODEMP = " & Empresa & " AND CODFIRMA = @firma", New With {firma}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI09 rows for the current company, the given firm and the given code, the same
    ''' firm and code pair that Clonar_AFPAI09 writes to. A failure returns 0 after an information
    ''' message, the same value as "not found".
    ''' </summary>
    Public Function VerificaExisteFuncionario(ByVal firma As Integer, ByVal novoCodigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("select count(*) FROM AFPAI09 where codemp = " & Empresa & " and codfirma = " & firma & " and chapa = " & novoCodigo & "").SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar firma!", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies one AFPAI09 row with INSERT ... SELECT. The source is code codigo in [Shared].Firma
    ''' of the current company; the copy gets firma as CODFIRMA and novoCodigo as CHAPA, with every
    ''' other listed column copied unchanged. If the source row does not exist, nothing is inserted
    ''' and the method still returns True; False means the statement raised an error.
    ''' </summary>
    Public Function Clonar_AFPAI09(ByVal firma As Integer, ByVal novoCodigo As Integer, ByVal codigo As Integer)
        Try
            ' The INSERT column list and the SELECT list pair up by position, not by name, so a
            ' column added to one list has to go into the same position in the other.
            banco.Execute("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, ENDERECO, BAIRRO, " + _
                          "CIDADE, UF, CEP, EXT_CEP, DDD," + _
                          "TELEFONE, DTNASC, CBO, PIS, CPF, RG, " + _
                          "NROPROF, SERIEPROF, UFPROF, " + _
                          "INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, " + _
                          "SEXO, COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, " + _
                          "AUTONOMO, NomeMae, TipoInscricao, Numero, Complemento, RGOrgao, RGDtExp, " + _
                          "NTitulo, ZTitulo, STitulo, CNHNumero, CNHValidade, CNHCategoria, " + _
                          "celddd, celfone, email, molestiagrave, HolerithWeb, PensaoJudicial, BloquearDVD, maquina, usuario, datahora, ano_conc, num_conc, classific_conc, NomePai, SuperiorCompleto, PaisNascimento, Naturalidade, RegOrgaoClasse, OrgaoEmissorClasse, DtExpedicaoClasse, DtValidadeClasse, OrgaoCNH, DtExpedicaoCNH, Reservista, ObsDeficiencia, Rural, CursoConcluido, DtICursoConcluido, DtFCursoConcluido, Qualificacao, Especificar, portariaNomeacao) " + _
                          "Select CODEMP, " & firma & " AS CODFIRMA, " & novoCodigo & " AS CHAPA, " + _
                          "DIGITO, NOME, ENDERECO, BAIRRO, " + _
                          "CIDADE, UF, CEP, EXT_CEP, DDD, " + _
                          "TELEFONE, DTNASC, CBO, PIS, CPF, RG, " + _
                          "NROPROF, SERIEPROF, UFPROF, " + _
                          "INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, " + _
                          "SEXO, COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, " + _
                          "AUTONOMO, NomeMae, TipoInscricao, Numero, Complemento, RGOrgao, RGDtExp, " + _
                          "NTitulo, ZTitulo, STitulo, CNHNumero, CNHValidade, CNHCategoria, " + _
                          "celddd, celfone, email,molestiagrave,HolerithWeb,PensaoJudicial,BloquearDVD,maquina, usuario,datahora,ano_conc,num_conc,classific_conc,NomePai,SuperiorCompleto,PaisNascimento, Naturalidade,RegOrgaoClasse,OrgaoEmissorClasse,DtExpedicaoClasse,DtValidadeClasse,OrgaoCNH, DtExpedicaoCNH,Reservista,ObsDeficiencia,Rural,CursoConcluido,DtICursoConcluido,DtFCursoConcluido, Qualificacao,Especificar,portariaNomeacao" + _
                          " from afpai09 where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Copies only the current-period AFPAI07 row of codigo from [Shared].Firma into firma under
    ''' novoCodigo; other months of the source employee are not copied. Returns True whenever no
    ''' error is raised, including when the source row was missing and nothing was inserted.
    ''' </summary>
    Public Function Clonar_AFPAI07(ByVal firma As Integer, ByVal novoCodigo As Integer, ByVal codigo As Integer)
        Try
            ' As in Clonar_AFPAI09, the two column lists must keep identical order and length: a
            ' column placed at a different position would receive another column's value, or the
            ' insert would fail if the types differ.
            banco.Execute("INSERT INTO AFPAI07 (CODEMP,CODFIRMA,ANO,MES,CHAPA,DIGITO,SECAO,ATIVID,TIPMOVTO,DTAADMISSAO,CGFUNCAO,FUNCDESCR,FXSAL,SALARIO,TIPSAL,MESANT,ANOANT,JORESP,INSS,IRRF,CALCULO,DTDEMISSAO," +
                                   "DTFGTS,BCOFGTS,FGTSCONTA,CATEGORIA,DEMFGTS, BCOPAGTO,AGENCIA,NROCONTA,VINCRAIS,HSEMRAIS," +
                                   "TURNOTRAB,TIPOADM,DEMRAIS,GERA_RAIS,CALC_AFAST,TIPOATS,GUIA_FGTS,TipoPrev,OCORRENCIA,DTOPREGIME," +
                                   "TempoContribuicao,OptanteFGTS,RetornoFGTS,TipoAdmissao,MotivoDesligamento, Aprendiz,GeraCaged,GeraAudesp,CargoPolitico," +
                                   "MotivoRenuncia,MultiploVinculoIRRF,Retencao,TipoConta,RegimeJuridico,TipoContrato,DtExameMedico," +
                                   "ValExameMedico,TempAntAnuenio,TipoAvisoPrevio,DataAvisoPrevio,Patronal,Alterado, Departamento,CodigoPref,ProvedorPensao," +
                                   "EncerraPensao,AssinaPonto,DataConcurso,TicketAlimentacao,HEntrada,HSaida,HSaidaInt,HEntradaInt,FuncaoComissao," +
                                   "DescricaoFComissao,FxSalFuncaoComissao,SalarioFComissao,MultiploVinculoPREV, anoantII,mesantII,sextaparteII," +
                                   "sextaparteI,anuenioII,LocalTrabalho,RHControle,RHResp,Especialidade,EncerraContrato,codfunr,dtini,dtfim,portaria,observacao,maquina,usuario," +
                                   "datahora,dt_quinquenio,data_comissionada,data_portaria,qtd_proc, FuncaoConfianca,DataIniPara,DataFimPara,CedidoDe,OrgaoDe," +
                                   "DataIniDe,DataFimDe,DataLotacao,FuncaoGoverno,FormaProvimento,ExercicioAtividade,CargoRemunerado,Situacao,CodMunDe,CodMunP," +
                                   "AudespAgente,AudespLotacao,PeriodoInicialI,PeriodoFinalI, PeriodoInicialII,PeriodoFinalII,MatriculaI,MatriculaII,ObservacaoI," +
                                   "ObservacaoII,descfunr,Seg,Ter,Qua,Qui,Sex,Sab,Dom,DVar,Turno,Matricula2,OutroCargo,RecebendoSeguro," +
                                   "RequereuSeguro,Secretaria,SubmetidoHorario,DispensadoDePonto,Aposentado, Regime,Cid,IniCurso,FimCurso,CursoEstagiario," +
                                   "Instituicao,OrgaoCedido,CargoCedido,Entidade,Municipio,fxsal_fc_calc,dt_progressao,DtNomeacao,LT,LTComissao,LTConfianca,TETOCONSTITUCIONAL," +
                                   "PROCESSO,CargoOrigem,AudespPensao,NaoGeraAposentado,DtFimComissao) " +
                                   "Select CODEMP," & firma & " as CODFIRMA,ANO,MES," & novoCodigo & " as CHAPA,DIGITO,SECAO,ATIVID,TIPMOVTO,DTAADMISSAO,CGFUNCAO,FUNCDESCR,FXSAL,SALARIO,TIPSAL,MESANT,ANOANT,JORESP,INSS,IRRF,CALCULO,DTDEMISSAO," +
                                   "DTFGTS,BCOFGTS,FGTSCONTA,CATEGORIA,DEMFGTS, BCOPAGTO,AGENCIA,NROCONTA,VINCRAIS,HSEMRAIS," +
                                   "TURNOTRAB,TIPOADM,DEMRAIS,GERA_RAIS,CALC_AFAST,TIPOATS,GUIA_FGTS,TipoPrev,OCORRENCIA,DTOPREGIME," +
                                   "TempoContribuicao,OptanteFGTS,RetornoFGTS,TipoAdmissao,MotivoDesligamento, Aprendiz,GeraCaged,GeraAudesp,CargoPolitico," +
                                   "MotivoRenuncia,MultiploVinculoIRRF,Retencao,TipoConta,RegimeJuridico,TipoContrato,DtExameMedico," +
                                   "ValExameMedico,TempAntAnuenio,TipoAvisoPrevio,DataAvisoPrevio,Patronal,Alterado, Departamento,CodigoPref,ProvedorPensao," +
                                   "EncerraPensao,AssinaPonto,DataConcurso,TicketAlimentacao,HEntrada,HSaida,HSaidaInt,HEntradaInt,FuncaoComissao," +
                                   "DescricaoFComissao,FxSalFuncaoComissao,SalarioFComissao,MultiploVinculoPREV, anoantII,mesantII,sextaparteII," +
                                   "sextaparteI,anuenioII,LocalTrabalho,RHControle,RHResp,Especialidade,EncerraContrato,codfunr,dtini,dtfim,portaria,observacao,maquina,usuario," +
                                   "datahora,dt_quinquenio,data_comissionada,data_portaria,qtd_proc, FuncaoConfianca,DataIniPara,DataFimPara,CedidoDe,OrgaoDe," +
                                   "DataIniDe,DataFimDe,DataLotacao,FuncaoGoverno,FormaProvimento,ExercicioAtividade,CargoRemunerado,Situacao,CodMunDe,CodMunP," +
                                   "AudespAgente,AudespLotacao,PeriodoInicialI,PeriodoFinalI, PeriodoInicialII,PeriodoFinalII,MatriculaI,MatriculaII,ObservacaoI," +
                                   "ObservacaoII,descfunr,Seg,Ter,Qua,Qui,Sex,Sab,Dom,DVar,Turno,Matricula2,OutroCargo,RecebendoSeguro," +
                                   "RequereuSeguro,Secretaria,SubmetidoHorario,DispensadoDePonto,Aposentado, Regime,Cid,IniCurso,FimCurso,CursoEstagiario," +
                                   "Instituicao,OrgaoCedido,CargoCedido,Entidade,Municipio,fxsal_fc_calc,dt_progressao,DtNomeacao,LT,LTComissao,LTConfianca,TETOCONSTITUCIONAL," +
                                   "PROCESSO,CargoOrigem,AudespPensao,NaoGeraAposentado,DtFimComissao" +
                                   " from afpai07 where codemp=" & Empresa & " and codfirma=" & [Shared].Firma & " and ano=" & Ano & " and mes=" & Mes & " and chapa=" & codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "Validações para exclusão de funcionários"
    ''' <summary>
    ''' Counts current-period records of the code with ATIVID 1 and a DTDEMISSAO that ISDATE
    ''' accepts. A failure returns 0 after an information message, the same value as a code that is
    ''' not dismissed.
    ''' </summary>
    Public Function CountFuncionarioDesligado(ByVal Codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & Codigo & " AND ATIVID = 1 AND ISDATE(DTDEMISSAO) = 1").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao contar Funcionário!", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists code, digit and name of records dismissed in the current period, meaning ATIVID 1 with
    ''' dismissal year and month equal to the period, ordered by name. Nothing is passed as the
    ''' parameter object because every value is already in the text. A failure returns Nothing
    ''' silently.
    ''' </summary>
    Public Function ListFuncionarioRescisao() As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND A7.ATIVID = 1 AND ( YEAR (A7.DTDEMISSAO) = " & Ano & " AND MONTH (A7.DTDEMISSAO) = " & Mes & " ) ORDER BY A9.NOME", Nothing).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Writes PrevidenciaComplementar for one code in the current firm and period. Returns True
    ''' whenever no error is raised, even if no row matched; an error shows a message and returns
    ''' False.
    ''' </summary>
    Public Function UpdatePrevComplementar(Codigo As Integer, PreviCompl As Integer) As Boolean
        Try
            Dim Request As Integer
            Request = banco.Execute("update afpai07 set PrevidenciaComplementar = " & PreviCompl & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "AND CHAPA = " & Codigo & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro ao gravar!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class
