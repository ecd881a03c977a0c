' Reads and writes a firm's payroll settings, stored as AFPAI02 rows keyed by company, firm, year
' and month, along with the company-level AFPAI01 rows and the shared BRAZAO table. Each method
' runs one Dapper query or command through the inherited banco connection, and most of them take
' the current period and codes from [Shared]. SQL columns are aliased to Firma property names so
' Dapper can fill objects by name, and Update binds the same names in the other direction. Every
' method catches its own failures: reads return Nothing (0 for Integer results), often after a
' message box, and writes return False.
Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary>
''' Holds no state of its own. The banco connection comes from Connection, and the key values are
''' read from [Shared] at each call, so a change to the shared period affects the next call
''' immediately.
''' </summary>
Public Class FirmaBusiness
    Inherits Connection

    ''' <summary>
    ''' Loads the full editable settings row of the current firm in the current period. The aliases
    ''' match the names that Update binds back, so an object from here can be edited and passed to
    ''' Update unchanged.
    ''' </summary>
    Public Function GetLast() As Firma
        Try
            ' CONVERT with style 103 reads DataInicioLP as dd/mm/yyyy text, so a stored
            ' "05/03/2020" becomes 5 March, not 3 May. FirstOrDefault returns Nothing when the
            ' firm has no row for the period.
            Dim firma = banco.Query(Of Firma)("SELECT CODFIRMA, NOMFIRMA AS NOME, CGC AS CNPJ, ARREDOND AS ARREDONDAMENTO, TIPOIDENT AS TipoIdentificacao, CODRE AS CodigoRE, ATECONPR AS CodigoCNAE, INSCEST AS InscricaoESTADUAL, CODEMPCEI AS CodigoEmpresaCEI, CODEMPSAT AS CodigoEmpresaSAT, PROPR AS QuantidadeProprietario, EMail, TpLogradouro, ENDER AS ENDERECO, Numero, BAIRRO, Complemento, CodigoCidadeIBGE, CIDADE, UF AS ESTADO, CEP, DDD, DDDFONE AS TELEFONE, ControlePonto, ANO_TMP01, ANO_TMP02, ANO_TMP03, ANO_TMP04, ANO_TMP05, ANO_TMP06, ANO_TMP07, ANO_TMP08, ANO_TMP09, ANO_TMP10, ANO_TMP11, ANO_TMP12, ANO_TMP13, ANO_TMP14, ANO_TMP15, PCT_TMP01, PCT_TMP02, PCT_TMP03, PCT_TMP04, PCT_TMP05, PCT_TMP06, PCT_TMP07, PCT_TMP08, PCT_TMP09, PCT_TMP10, PCT_TMP11, PCT_TMP12, PCT_TMP13, PCT_TMP14, PCT_TMP15, menhor AS Hollerith, TEMPO_LP AS AnoLicencaPremio, DIAS_LP AS DiaLicencaPremio, FALTAS_LP AS FaltaPermitida, lcaut AS LancamentoAutomatico, BackupDiarioAutomatico, LPAlteraPeriodo AS PeriodoMomentoExcedeFalta, CONVERT (datetime, DataInicioLP, 103) AS DataInicioContagem, EmpenhoBruto, EmpenhoLiquido, CodSMARCont AS SMARPorcentagem, Mensal, Rescisao, DecimoTerceiro, CNPJSindical, feriasaut AS FeriasAutomatica, Ferias_prescrita AS LancamentoPeriodoPrescrito, FaltaFinalSemana, Faltas AS FaltaMesCorrente, contApr, NrProcJudApr, ContEntEd, NrInscEntEd, contPCD, nrProcJudPCD, TIPO_PREV AS TipoPrevidencia, INSS AS INSSPorcentagemPatronal, RECOLPAT_INSS AS INSSIsencaoPatronal, GeraSalFamilia AS INSSGeraSalarioFamiliaSEFIP, DedSFINSS AS INSSDeduzSalarioFamilia, PatAdi13RGPS AS INSSPatronalAdiantamento, ALIQSAT AS AliquotaRAT, FAP, RATAjustado, retencao_obrigacao AS gerarObrigacoesPatronais, FMSS AS RPPSPorcentagemPatronal, FMSS_Valor AS RPPSPatronalValor, ADMINIST AS RPPSTaxaAdministrativa, TaxaAtuarial AS RPPSDeficitAtuarial, TaxaAtuarialValor AS RPPSDeficitAtuarialValor, DEDUCAO_FMSS AS RPPSDeduzSalarioFamilia, RPPSDeduzSalarioMaternidade, RECOLPAT_FMSS AS RPPSInsencaoPatronal, FGTS_ESTATUT AS RPPSRecolherFGTS, IdadeSF AS RPPSSalarioFamilia, CalculaMaternidade AS RPPSCalculaMaternidade, ProrrogacaoMaternidade, PatAdi13RPPS AS RPPSPatronalAdiantamento, IPREM AS RPPSBaseApenasIncidente, ObgPatronal AS ObrigacaoPatronal, Adiantamento13, MesFechamento13, QuinquenioPErcentual, QuinquenioPosterior, FaixaPosterior, LotacaoTributaria, CODFPAS AS CodigoFPAS, CODTERC AS CodigoTERCEIRO, PERCFPAS AS PorcentagemFPAS, ApenasIRRF13ad, CodEstabelecimento, PatronalComplementar, FuncionalComplementar, DiferencaComplementar, DataComplementar FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()
            Return firma
        Catch ex As Exception
            ' The error is reduced to a message box and Nothing. A caller sees the same result for
            ' a failed query as for a missing row.
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same column list as GetLast. The only difference is that the firm code comes from
    ''' the argument rather than from [Shared].Firma, so another firm of the current company and
    ''' period can be loaded without changing the shared selection.
    ''' </summary>
    Public Function GetFirmaCancelar(CodFirma As String) As Firma
        Try
            Dim firma = banco.Query(Of Firma)("SELECT CODFIRMA, NOMFIRMA AS NOME, CGC AS CNPJ, ARREDOND AS ARREDONDAMENTO, TIPOIDENT AS TipoIdentificacao, CODRE AS CodigoRE, ATECONPR AS CodigoCNAE, INSCEST AS InscricaoESTADUAL, CODEMPCEI AS CodigoEmpresaCEI, CODEMPSAT AS CodigoEmpresaSAT, PROPR AS QuantidadeProprietario, EMail, TpLogradouro, ENDER AS ENDERECO, Numero, BAIRRO, Complemento, CodigoCidadeIBGE, CIDADE, UF AS ESTADO, CEP, DDD, DDDFONE AS TELEFONE, ControlePonto, ANO_TMP01, ANO_TMP02, ANO_TMP03, ANO_TMP04, ANO_TMP05, ANO_TMP06, ANO_TMP07, ANO_TMP08, ANO_TMP09, ANO_TMP10, ANO_TMP11, ANO_TMP12, ANO_TMP13, ANO_TMP14, ANO_TMP15, PCT_TMP01, PCT_TMP02, PCT_TMP03, PCT_TMP04, PCT_TMP05, PCT_TMP06, PCT_TMP07, PCT_TMP08, PCT_TMP09, PCT_TMP10, PCT_TMP11, PCT_TMP12, PCT_TMP13, PCT_TMP14, PCT_TMP15, menhor AS Hollerith, TEMPO_LP AS AnoLicencaPremio, DIAS_LP AS DiaLicencaPremio, FALTAS_LP AS FaltaPermitida, lcaut AS LancamentoAutomatico, BackupDiarioAutomatico, LPAlteraPeriodo AS PeriodoMomentoExcedeFalta, CONVERT (datetime, DataInicioLP, 103) AS DataInicioContagem, EmpenhoBruto, EmpenhoLiquido, CodSMARCont AS SMARPorcentagem, Mensal, Rescisao, DecimoTerceiro, CNPJSindical, feriasaut AS FeriasAutomatica, Ferias_prescrita AS LancamentoPeriodoPrescrito, FaltaFinalSemana, Faltas AS FaltaMesCorrente, contApr, NrProcJudApr, ContEntEd, NrInscEntEd, contPCD, nrProcJudPCD, TIPO_PREV AS TipoPrevidencia, INSS AS INSSPorcentagemPatronal, RECOLPAT_INSS AS INSSIsencaoPatronal, GeraSalFamilia AS INSSGeraSalarioFamiliaSEFIP, DedSFINSS AS INSSDeduzSalarioFamilia, PatAdi13RGPS AS INSSPatronalAdiantamento, ALIQSAT AS AliquotaRAT, FAP, RATAjustado, retencao_obrigacao AS gerarObrigacoesPatronais, FMSS AS RPPSPorcentagemPatronal, FMSS_Valor AS RPPSPatronalValor, ADMINIST AS RPPSTaxaAdministrativa, TaxaAtuarial AS RPPSDeficitAtuarial, TaxaAtuarialValor AS RPPSDeficitAtuarialValor, DEDUCAO_FMSS AS RPPSDeduzSalarioFamilia, RPPSDeduzSalarioMaternidade, RECOLPAT_FMSS AS RPPSInsencaoPatronal, FGTS_ESTATUT AS RPPSRecolherFGTS, IdadeSF AS RPPSSalarioFamilia, CalculaMaternidade AS RPPSCalculaMaternidade, ProrrogacaoMaternidade, PatAdi13RPPS AS RPPSPatronalAdiantamento, IPREM AS RPPSBaseApenasIncidente, ObgPatronal AS ObrigacaoPatronal, Adiantamento13, MesFechamento13, QuinquenioPErcentual, QuinquenioPosterior, FaixaPosterior, LotacaoTributaria, CODFPAS AS CodigoFPAS, CODTERC AS CodigoTERCEIRO, PERCFPAS AS PorcentagemFPAS, ApenasIRRF13ad, CodEstabelecimento,PatronalComplementar, FuncionalComplementar, DiferencaComplementar, DataComplementar FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @CodFirma AND ANO = @Ano AND MES = @Mes",
                                New With {.Empresa = [Shared].Empresa, .CodFirma = CodFirma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar os dados da Firma!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the firm together with the company name from AFPAI01, which is joined on company, year
    ''' and month, and the BRAZAO column.
    ''' </summary>
    Public Function GetFirma() As Firma
        Try
            ' BRAZAO is added with a comma, which makes it a cross join, so each firm row repeats
            ' once per BRAZAO row and FirstOrDefault keeps the first. If BRAZAO is empty the join
            ' produces no rows and the method returns Nothing even though the firm exists. For
            ' example, with one firm row and zero BRAZAO rows the result is 1 × 0 = 0 rows.
            Dim firma = banco.Query(Of Firma)("SELECT A2.CODFIRMA AS Codigo, A2.CODEMP, A2.ANO, A2.MES, A2.NOMFIRMA AS NOME, A1.NOMEMP AS NomeEmpresa, A2.ENDER AS Endereco, A2.BAIRRO, A2.CIDADE, A2.Numero, A2.UF AS Estado, A2.CEP, A2.ATECONPR AS CodigoCNAE, A2.CGC AS CNPJ, A2.DDD, A2.DDDFONE AS Telefone, A2.EMail, BRAZAO, A2.ObgPatronal AS ObrigacaoPatronal, A2.FGTS_ESTATUT AS RPPSRecolherFGTS, A2.FMSS AS RPPSPorcentagemPatronal, A2.FMSS_Valor AS RPPSPatronalValor, A2.DEDUCAO_FMSS AS RPPSDeduzSalarioFamilia, A2.RPPSDeduzSalarioMaternidade, A2.DedSFINSS AS INSSDeduzSalarioFamilia, A2.RECOLPAT_INSS AS INSSIsencaoPatronal, A2.INSS AS INSSPorcentagemPatronal, A2.TaxaAtuarial AS RPPSDeficitAtuarial, TaxaAtuarialValor AS RPPSDeficitAtuarialValor, A2.PatAdi13RPPS AS RPPSPatronalAdiantamento, A2.PatAdi13RGPS AS INSSPatronalAdiantamento, A2.CalculaMaternidade AS RPPSCalculaMaternidade, A2.ProrrogacaoMaternidade AS ProrrogacaoMaternidade, A2.RatAjustado, A2.ALIQSAT AS AliquotaRAT, A2.ADMINIST AS RPPSTaxaAdministrativa, A2.Adiantamento13, A2.QuinquenioPercentual, A2.MesFechamento13, A2.Complemento, A2.IdadeSF AS IdadeSalarioFamilia, A2.TIPO_PREV, A2.FaixaPosterior, A2.ApenasIRRF13ad, A2.CodEstabelecimento, A2.PatronalComplementar, A2.FuncionalComplementar, A2.DiferencaComplementar, A2.DataComplementar  FROM AFPAI02 A2 INNER JOIN AFPAI01 A1 ON A1.CODEMP = A2.CODEMP AND A1.ANO = A2.ANO AND A1.MES = A2.MES, BRAZAO WHERE A2.CODEMP = @Empresa AND A2.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes",
                                 New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar os dados da empresa!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Like GetFirma, but the year and month come from the arguments instead of [Shared], so a firm
    ''' can be read for a different period. It has no AFPAI01 join, so NomeEmpresa stays unfilled.
    ''' </summary>
    Public Function GetFirmaRecibo(ano As Integer, mes As Integer) As Firma
        Try
            ' The cross join with BRAZAO carries the same rule as in GetFirma: with no BRAZAO row
            ' the query finds nothing and the method returns Nothing.
            Dim firma = banco.Query(Of Firma)("SELECT CODFIRMA AS Codigo, CODEMP, ANO, MES, NOMFIRMA AS NOME, ENDER AS Endereco, Bairro, CIDADE, Numero, UF AS Estado, CEP, CGC AS CNPJ, DDD, DDDFONE AS Telefone, EMail, Ano, BRAZAO, ObgPatronal AS ObrigacaoPatronal, FGTS_ESTATUT AS RPPSRecolherFGTS, FMSS AS RPPSPorcentagemPatronal, FMSS_Valor AS RPPSPatronalValor, Deducao_Fmss AS RPPSDeduzSalarioFamilia, RPPSDeduzSalarioMaternidade, DedSFINSS AS INSSDeduzSalarioFamilia, RECOLPAT_INSS AS INSSIsencaoPatronal, INSS AS INSSPorcentagemPatronal, TaxaAtuarial AS RPPSDeficitAtuarial, TaxaAtuarialValor AS RPPSDeficitAtuarialValor, PatAdi13RPPS AS RPPSPatronalAdiantamento, PatAdi13RGPS AS INSSPatronalAdiantamento, CalculaMaternidade AS RPPSCalculaMaternidade, ProrrogacaoMaternidade AS ProrrogacaoMaternidade, RATAJUSTADO, ALIQSAT AS AliquotaRAT, ADMINIST AS RPPSTaxaAdministrativa, Adiantamento13, QuinquenioPercentual, MesFechamento13, Complemento, IdadeSF AS IdadeSalarioFamilia, TIPO_PREV, FaixaPosterior, ApenasIRRF13ad, CodEstabelecimento, PatronalComplementar, FuncionalComplementar, DiferencaComplementar, DataComplementar   FROM AFPAI02, BRAZAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ",
                                 New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = ano, .Mes = mes}).FirstOrDefault()
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar os dados da empresa!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads a narrower set of firm fields plus TamanhoFonte from AFPAI01, with no BRAZAO join.
    ''' Because of that, the result does not depend on whether the BRAZAO table has rows.
    ''' </summary>
    Public Function GetFirmaSemBrazao() As Firma
        Try
            Dim firma = banco.Query(Of Firma)("SELECT A2.CODFIRMA AS Codigo, A2.NOMFIRMA AS NOME, A2.ENDER AS Endereco, A2.Bairro, A2.CIDADE, A2.Numero, A2.UF AS Estado, A2.CEP, A2.CGC AS CNPJ, A2.DDDFONE AS Telefone, A2.Ano, A2.ObgPatronal AS ObrigacaoPatronal, A2.FGTS_ESTATUT AS RPPSRecolherFGTS, A2.FMSS AS RPPSPorcentagemPatronal, A2.FMSS_Valor AS RPPSPatronalValor, A2.Deducao_Fmss AS RPPSDeduzSalarioFamilia, A2.RPPSDeduzSalarioMaternidade, A2.DedSFINSS AS INSSDeduzSalarioFamilia, A2.RECOLPAT_INSS AS INSSIsencaoPatronal, A2.INSS AS INSSPorcentagemPatronal, A2.RATAJUSTADO, A2.ALIQSAT AS AliquotaRAT, A2.ADMINIST AS RPPSTaxaAdministrativa, A2.Adiantamento13, A2.QuinquenioPercentual, A2.MesFechamento13, A2.Complemento, A2.TIPO_PREV, A1.TamanhoFonte FROM AFPAI02 A2 INNER JOIN AFPAI01 A1 ON A1.CODEMP = A2.CODEMP AND A1.ANO = A2.ANO AND A1.MES = A2.MES WHERE A2.CODEMP = @Empresa AND A2.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes",
                                 New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar os dados da empresa!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the firm's data for a report. Several coded columns are turned into display text
    ''' inside SQL, so these objects carry words such as "Sim" or "Geral" where Update expects the
    ''' stored single-letter codes.
    ''' </summary>
    Public Function RelatorioList() As List(Of Firma)
        Try
            ' Each CASE maps a stored letter to a label, and any other value, including NULL,
            ' becomes an empty string. For example, TIPO_PREV 'P' gives 'Própria' and 'X' gives
            ' ''. Tabela04 is joined twice, once for the FPAS code and once for the third-party
            ' code. Each description is built as code + ' - ' + DESCRICAO, so CODFPAS 515 with
            ' description D gives "515 - D". If no lookup row matches, DESCRICAO is NULL, and
            ' under SQL Server's default null concatenation the whole text is NULL.
            Dim firma = banco.Query(Of Firma)("SELECT CODFIRMA, NOMFIRMA AS NOME, CGC AS CNPJ, ARREDOND AS ARREDONDAMENTO, TIPOIDENT AS TipoIdentificacao, CODRE AS CodigoRE, ATECONPR AS CodigoCNAE, INSCEST AS InscricaoESTADUAL, CODEMPCEI AS CodigoEmpresaCEI, CODEMPSAT AS CodigoEmpresaSAT, PROPR AS QuantidadeProprietario, EMail, TpLogradouro, ENDER AS ENDERECO, Numero, BAIRRO, Complemento, CodigoCidadeIBGE, CIDADE, UF AS ESTADO, CEP, DDD, DDDFONE AS TELEFONE, ControlePonto, ANO_TMP01, ANO_TMP02, ANO_TMP03, ANO_TMP04, ANO_TMP05, ANO_TMP06, ANO_TMP07, ANO_TMP08, ANO_TMP09, ANO_TMP10, ANO_TMP11, ANO_TMP12, ANO_TMP13, ANO_TMP14, ANO_TMP15, PCT_TMP01, PCT_TMP02, PCT_TMP03, PCT_TMP04, PCT_TMP05, PCT_TMP06, PCT_TMP07, PCT_TMP08, PCT_TMP09, PCT_TMP10, PCT_TMP11, PCT_TMP12, PCT_TMP13, PCT_TMP14, PCT_TMP15, menhor AS Hollerith, TEMPO_LP AS AnoLicencaPremio, DIAS_LP AS DiaLicencaPremio, FALTAS_LP AS FaltaPermitida, lcaut AS LancamentoAutomatico, LPAlteraPeriodo AS PeriodoMomentoExcedeFalta, CONVERT (datetime, DataInicioLP, 103) AS DataInicioContagem, EmpenhoBruto, EmpenhoLiquido, CodSMARCont AS SMARPorcentagem, Mensal, Rescisao, DecimoTerceiro, CNPJSindical, feriasaut AS FeriasAutomatica, Ferias_prescrita AS LancamentoPeriodoPrescrito, FaltaFinalSemana, Faltas AS FaltaMesCorrente, contApr, NrProcJudApr, ContEntEd, NrInscEntEd, contPCD, nrProcJudPCD, CASE TIPO_PREV WHEN 'G' THEN 'Geral' WHEN 'P' THEN 'Própria' WHEN 'M' THEN 'Mista' ELSE '' END AS TipoPrevidencia, INSS AS INSSPorcentagemPatronal, CASE RECOLPAT_INSS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS INSSIsencaoPatronal, GeraSalFamilia AS INSSGeraSalarioFamiliaSEFIP, CASE DedSFINSS WHEN 'P' THEN 'Pessoal' WHEN 'O' THEN 'Obrigações' WHEN 'N' THEN 'Não Deduz' ELSE '' END AS INSSDeduzSalarioFamilia, CASE PatAdi13RGPS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS INSSPatronalAdiantamento, ALIQSAT AS AliquotaRAT, FAP, RATAjustado, retencao_obrigacao AS gerarObrigacoesPatronais, FMSS AS RPPSPorcentagemPatronal, FMSS_Valor AS RPPSPatronalValor, ADMINIST AS RPPSTaxaAdministrativa, TaxaAtuarial AS RPPSDeficitAtuarial, TaxaAtuarialValor AS RPPSDeficitAtuarialValor, CASE DEDUCAO_FMSS WHEN 'P' THEN 'Pessoal' WHEN 'O' THEN 'Obrigações' WHEN 'N' THEN 'Não Deduz' ELSE '' END AS RPPSDeduzSalarioFamilia, CASE RPPSDeduzSalarioMaternidade WHEN 'P' THEN 'Pessoal' WHEN 'O' THEN 'Obrigações' WHEN 'N' THEN 'Não Deduz' ELSE '' END AS RPPSDeduzSalarioMaternidade, CASE RECOLPAT_FMSS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS RPPSInsencaoPatronal, CASE FGTS_ESTATUT WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS RPPSRecolherFGTS, IdadeSF AS RPPSSalarioFamilia, CalculaMaternidade AS RPPSCalculaMaternidade, ProrrogacaoMaternidade, CASE PatAdi13RPPS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS RPPSPatronalAdiantamento, IPREM AS RPPSBaseApenasIncidente, ObgPatronal AS ObrigacaoPatronal, Adiantamento13, MesFechamento13, QuinquenioPErcentual, QuinquenioPosterior, FaixaPosterior, LotacaoTributaria, CONVERT ( VARCHAR (10), LotacaoTributaria ) + ' - ' + T10.DESCRICAO AS DescricaoLotacaoTributaria, CODFPAS AS CodigoFPAS, CONVERT (VARCHAR(10), CODFPAS) + ' - ' + T4.DESCRICAO AS DescricaoFPAS, CODTERC AS CodigoTERCEIRO, CONVERT (VARCHAR(10), CODTERC) + ' - ' + T.DESCRICAO AS DescricaoFPASTerceiro, PERCFPAS AS PorcentagemFPAS, ApenasIRRF13ad, CodEstabelecimento, PatronalComplementar, FuncionalComplementar, DiferencaComplementar, DataComplementar   FROM AFPAI02 A2 LEFT JOIN [FolhaAuxiliar].[dbo].Tabela04 T4 ON T4.CodigoFPAS = A2.CODFPAS LEFT JOIN [FolhaAuxiliar].[dbo].Tabela04 T ON T.CodigoFPAS = A2.CODTERC LEFT JOIN [FolhaAuxiliar].[dbo].Tabela10 T10 ON T10.Codigo = A2.LotacaoTributaria WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes",
                                New With {.Empresa = [Shared].Empresa,
                                .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
            ' Returned as a list even though the filter names one firm. More than one element
            ' appears only if the lookup joins match several rows.
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao listas á firma!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every firm of the current company and period, with no firm filter, for choosing a firm
    ''' or printing a summary.
    ''' </summary>
    Public Function List() As List(Of Firma)
        Try
            ' The comma join with BRAZAO applies here too: each firm appears once per BRAZAO row,
            ' and the list is empty when BRAZAO has no rows.
            Dim firma = banco.Query(Of Firma)("SELECT CODFIRMA AS Codigo, NOMFIRMA AS NOME, ENDER AS Endereco, Bairro, CIDADE, UF AS Estado, CEP, CGC AS CNPJ, DDDFONE AS Telefone, Ano, BRAZAO, ObgPatronal as ObrigacaoPatronal, FGTS_ESTATUT as RPPSRecolherFGTS, FMSS AS RPPSPorcentagemPatronal, FMSS_Valor AS RPPSPatronalValor, Deducao_Fmss as RPPSDeduzSalarioFamilia, RPPSDeduzSalarioMaternidade, DedSFINSS AS INSSDeduzSalarioFamilia, RECOLPAT_INSS AS INSSIsencaoPatronal, INSS AS INSSPorcentagemPatronal, RATAJUSTADO, ALIQSAT AS AliquotaRAT, ADMINIST AS RPPSTaxaAdministrativa, Adiantamento13, IdadeSF as IdadeSalarioFamilia FROM AFPAI02, BRAZAO WHERE CODEMP = @EMPRESA AND ANO = @ANO AND MES = @MES",
                               New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar firmas!", vbCritical, "List")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Only CODFIRMA is filled in each object. DISTINCT removes repeated codes, so the list's Count
    ''' is the number of firms the company has in the period.
    ''' </summary>
    Public Function QtdFirmasList() As List(Of Firma)
        Try
            Dim firma = banco.Query(Of Firma)("SELECT DISTINCT CODFIRMA FROM AFPAI02 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes",
                                              New With {.Empresa = [Shared].Empresa,
                                              .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao verificar firmas!", vbCritical, "List")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes every editable field of a firm back to its row in the current period. The firm is
    ''' identified by firma.CODFIRMA, and company, year and month come from [Shared].
    ''' </summary>
    Public Function Update(ByVal firma As Firma) As Boolean
        Try
            ' Dapper binds each @name to the Firma property with that name, so renaming a property
            ' or an alias on one side breaks the pairing. The company, year and month are
            ' concatenated into the SQL text rather than bound as parameters.
            banco.Execute("UPDATE AFPAI02 SET NOMFIRMA = @NOME, CGC = @CNPJ, ARREDOND = @ARREDONDAMENTO, TIPOIDENT = @TipoIdentificacao, CODRE = @CodigoRE, ATECONPR = @CodigoCNAE, INSCEST = @InscricaoESTADUAL, CODEMPCEI = @CodigoEmpresaCEI, CODEMPSAT = @CodigoEmpresaSAT, PROPR = @QuantidadeProprietario, EMail = @EMail, TpLogradouro = @TpLogradouro, ENDER = @ENDERECO, Numero = @Numero, BAIRRO = @BAIRRO, Complemento = @Complemento, CodigoCidadeIBGE = @CodigoCidadeIBGE, CIDADE = @CIDADE, UF = @ESTADO, CEP = @CEP, DDD = @DDD, DDDFONE = @TELEFONE, ControlePonto = @ControlePonto, ANO_TMP01 = @ANO_TMP01, ANO_TMP02 = @ANO_TMP02, ANO_TMP03 = @ANO_TMP03, ANO_TMP04 = @ANO_TMP04, ANO_TMP05 = @ANO_TMP05, ANO_TMP06 = @ANO_TMP06, ANO_TMP07 = @ANO_TMP07, ANO_TMP08 = @ANO_TMP08, ANO_TMP09 = @ANO_TMP09, ANO_TMP10 = @ANO_TMP10, ANO_TMP11 = @ANO_TMP11, ANO_TMP12 = @ANO_TMP12, ANO_TMP13 = @ANO_TMP13, ANO_TMP14 = @ANO_TMP14, ANO_TMP15 = @ANO_TMP15, PCT_TMP01 = @PCT_TMP01, PCT_TMP02 = @PCT_TMP02, PCT_TMP03 = @PCT_TMP03, PCT_TMP04 = @PCT_TMP04, PCT_TMP05 = @PCT_TMP05, PCT_TMP06 = @PCT_TMP06, PCT_TMP07 = @PCT_TMP07, PCT_TMP08 = @PCT_TMP08, PCT_TMP09 = @PCT_TMP09, PCT_TMP10 = @PCT_TMP10, PCT_TMP11 = @PCT_TMP11, PCT_TMP12 = @PCT_TMP12, PCT_TMP13 = @PCT_TMP13, PCT_TMP14 = @PCT_TMP14, PCT_TMP15 = @PCT_TMP15, menhor = @Hollerith, TEMPO_LP = @AnoLicencaPremio, DIAS_LP = @DiaLicencaPremio, FALTAS_LP = @FaltaPermitida, lcaut = @LancamentoAutomatico, BackupDiarioAutomatico = @BackupDiarioAutomatico, LPAlteraPeriodo = @PeriodoMomentoExcedeFalta, DataInicioLP = @DataInicioContagem, EmpenhoBruto = @EmpenhoBruto, EmpenhoLiquido = @EmpenhoLiquido, CodSMARCont = @SMARPorcentagem, Mensal = @Mensal, Rescisao = @Rescisao, DecimoTerceiro = @DecimoTerceiro, CNPJSindical = @CNPJSindical, feriasaut = @FeriasAutomatica, ferias_prescrita = @LancamentoPeriodoPrescrito, FaltaFinalSemana = @FaltaFinalSemana, Faltas = @FaltaMesCorrente, contApr = @contApr, NrProcJudApr = @NrProcJudApr, ContEntEd = @ContEntEd, NrInscEntEd = @NrInscEntEd, contPCD = @contPCD, nrProcJudPCD = @nrProcJudPCD, TIPO_PREV = @TipoPrevidencia, INSS = @INSSPorcentagemPatronal, RECOLPAT_INSS = @INSSIsencaoPatronal, GeraSalFamilia = @INSSGeraSalarioFamiliaSEFIP, DedSFINSS = @INSSDeduzSalarioFamilia, PatAdi13RGPS = @INSSPatronalAdiantamento, ALIQSAT = @AliquotaRAT, FAP = @FAP, RATAjustado = @RATAjustado, retencao_obrigacao = @gerarObrigacoesPatronais, FMSS = @RPPSPorcentagemPatronal, FMSS_Valor = @RPPSPatronalValor, ADMINIST = @RPPSTaxaAdministrativa, TaxaAtuarial = @RPPSDeficitAtuarial, TaxaAtuarialValor = @RPPSDeficitAtuarialValor, DEDUCAO_FMSS = @RPPSDeduzSalarioFamilia, RPPSDeduzSalarioMaternidade = @RPPSDeduzSalarioMaternidade, RECOLPAT_FMSS = @RPPSInsencaoPatronal, FGTS_ESTATUT = @RPPSRecolherFGTS, IdadeSF = @RPPSSalarioFamilia, CalculaMaternidade = @RPPSCalculaMaternidade, ProrrogacaoMaternidade = @ProrrogacaoMaternidade, PatAdi13RPPS = @RPPSPatronalAdiantamento, IPREM = @RPPSBaseApenasIncidente, ObgPatronal = @ObrigacaoPatronal, Adiantamento13 = @Adiantamento13, MesFechamento13 = @MesFechamento13, QuinquenioPErcentual = @QuinquenioPErcentual, QuinquenioPosterior = @QuinquenioPosterior, FaixaPosterior = @FaixaPosterior, LotacaoTributaria = @LotacaoTributaria, CODFPAS = @CodigoFPAS, CODTERC = @CodigoTERCEIRO, PERCFPAS = @PorcentagemFPAS, ApenasIRRF13ad = @ApenasIRRF13ad, CodEstabelecimento = @CodEstabelecimento, PatronalComplementar = @PatronalComplementar, FuncionalComplementar = @FuncionalComplementar, DiferencaComplementar = @DiferencaComplementar, DataComplementar = @DataComplementar WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = @CODFIRMA AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & "",
                           firma)

            ' The count of affected rows from Execute is ignored, so True is returned even when no
            ' row matched the WHERE clause. For example, a CODFIRMA that does not exist in the
            ' current period still returns True.
            Return True
        Catch ex As Exception
            ' Returns False without any message, so showing the error is the caller's job.
            Return False
        End Try
    End Function
    Public Function UpdateBrasao(ByVal firma As Firma) As Boolean
        Try
            banco.Execute("UPDATE Brazao SET Brazao = @Brazao", firma)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes only the CGC column of the current firm in the current period. All other fields stay
    ''' as they are, unlike Update, which rewrites the whole row.
    ''' </summary>
    Public Function UpdateInformcaoEmpregador(cnpj As String) As Boolean
        Try
            banco.Execute("UPDATE AFPAI02 SET CGC = @CNPJ WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES",
                          New With {.Empresa = [Shared].Empresa,
                                    .Firma = [Shared].Firma,
                                    .Ano = [Shared].Ano,
                                    .Mes = [Shared].Mes,
                                    .CNPJ = cnpj})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts how many different CNPJ values the firms of the current company and period have.
    ''' </summary>
    Public Function ContarCNPJ() As String
        Try
            ' GROUP BY CGC returns one row per distinct value, with NULL forming its own group,
            ' and Count counts those rows. For example, three firms with CNPJs A, A and B give 2.
            Dim firma = banco.Query(Of String)("SELECT CGC FROM AFPAI02 WHERE CODEMP = @EMPRESA  AND ANO = @ANO AND MES = @MES GROUP BY CGC",
                                                   New With {.EMPRESA = [Shared].Empresa,
                                                   .ANO = [Shared].Ano, .MES = [Shared].Mes}).Count
            ' The Integer count is returned through the String result type, so a count of 2
            ' reaches the caller as the text "2".
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts rows for the current company and firm in the period given by the arguments. A result
    ''' above zero means the firm already exists in that month.
    ''' </summary>
    Public Function VerificaFirma(ano As Integer, mes As Integer) As Integer
        Try
            Dim firma = banco.Query(Of Integer)("SELECT count(*) FROM AFPAI02 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES",
                                               New With {.EMPRESA = [Shared].Empresa, .FIRMA = [Shared].Firma, .ANO = ano, .MES = mes}).SingleOrDefault
            ' count(*) always returns exactly one row, so SingleOrDefault gets a value. When there
            ' is no match that value is 0.
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao verificar firma!", vbInformation)
            ' Nothing in an Integer function becomes 0, so after the message a failure looks like
            ' "firm not found".
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Checks whether the given firm code exists in the current company and period. The code is
    ''' bound as a parameter, while the company, year and month are concatenated into the SQL text.
    ''' </summary>
    Public Function VerificaExisteFirma(firma As String) As Integer
        Try
            Dim f = banco.Query(Of Integer)("select count(*) from afpai02 where codemp =" & [Shared].Empresa & " and codfirma = @Firma and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & "",
                                            New With {.Firma = firma}).SingleOrDefault
            ' A result of 0 means the code is free in this period. Any value of 1 or more means it
            ' is taken.
            Return f
        Catch ex As Exception
            MsgBox("Erro ao verificar firma!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an untyped Dapper row with the CNPJ and address columns, so callers read the fields
    ''' by column name.
    ''' </summary>
    Public Function VerificaEnderecoFirma()
        Try
            Dim firma = banco.Query("SELECT CGC, ENDER, CIDADE, BAIRRO, CEP, Numero, complemento FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
            ' FirstOrDefault gives Nothing when the firm has no row in the period.
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao verificar firma!", vbInformation)
            ' On error this returns 0 instead of a row or Nothing. A caller can therefore receive
            ' a row object, Nothing, or the number 0.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Counts the rows in the BRAZAO table. A result of 0 explains why GetFirma, GetFirmaRecibo and
    ''' List come back empty.
    ''' </summary>
    Public Function VerificaBrasao() As Integer
        Try
            Dim firma = banco.Query(Of Integer)("SELECT COUNT(*) FROM BRAZAO").SingleOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fetches the whole AFPAI01 row of the current company and period as an untyped row, including
    ''' every column that SELECT * returns.
    ''' </summary>
    Public Function VerificaDeducao()
        Try
            ' FirstOrDefault gives Nothing when the company has no AFPAI01 row for the period.
            Dim firma = banco.Query("SELECT * FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes",
                              New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads only the feriasaut flag of the current firm in the current period.
    ''' </summary>
    Public Function VerificaFeriasAutomatica()
        Try
            ' SingleOrDefault returns Nothing when there is no row. More than one matching row
            ' raises an exception, which the Catch turns into Nothing.
            Dim firma = banco.Query(Of String)("SELECT feriasaut AS FeriasAutomatica FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).SingleOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the income-tax brackets, rates and deductions, together with the limits from AFPAI01,
    ''' into a Firma so that calculations can read them as properties. The table is indexed by
    ''' company and period, not by firm.
    ''' </summary>
    Public Function BuscaDeducaoCalculo() As Firma
        Try
            ' The numbered columns belong together: each FXIRRF_n is read with the ALIQIRRF_n and
            ' DEDIRRF_n of the same number n.
            Dim firma = banco.Query(Of Firma)("SELECT TETOIR, FXIRRF_01, ALIQIRRF_01, DEDIRRF_01, FXIRRF_02, ALIQIRRF_02, DEDIRRF_02, FXIRRF_03, ALIQIRRF_03, DEDIRRF_03, DEDIRDEP, MINIR, FXIRRF_04, ALIQIRRF_04, DEDIRRF_04, FXIRRF_05, ALIQIRRF_05, DEDIRRF_05, MINIMO_IR, SMTAB_03, SMTAB_04, ALIQTAB_03, ALIQTAB_04 FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes",
                               New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
            Return firma
        Catch ex As Exception
            MsgBox("Erro ao carregar Dedução do calculo!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an untyped row with the Faltas and FaltaFinalSemana settings of the current firm, or
    ''' Nothing when the firm has no row in the period.
    ''' </summary>
    Public Function VerificaFaltas()
        Try
            Dim firma = banco.Query("SELECT Faltas, FaltaFinalSemana FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes",
                                    New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma,
                                              .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the highest year in AFPAI02 across all companies and firms, because the query has no
    ''' WHERE clause.
    ''' </summary>
    Public Function VerificaAnoMax() As Integer
        Try
            ' MAX always returns one row, so SingleOrDefault returns that value.
            Dim firma = banco.Query(Of Integer)("SELECT MAX (Ano) FROM AFPAI02").SingleOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the highest month recorded in the given year, again across all companies and firms.
    ''' Combined with VerificaAnoMax, this locates the latest period in the table.
    ''' </summary>
    Public Function VerificaMesMax(ano As Integer) As Integer
        Try
            ' The year is concatenated into the SQL text, so the argument must be a valid Integer
            ' before the call.
            Dim firma = banco.Query(Of Integer)("SELECT MAX (Mes) FROM AFPAI02 WHERE ANO = " & ano & "").SingleOrDefault
            Return firma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads CodEstabelecimento from the first row found for the current year and month. Company
    ''' and firm are not filtered, and with no ORDER BY the database chooses which row comes first.
    ''' </summary>
    Public Function GetCodEstabelecimento() As Integer
        Try
            ' First throws when the period has no rows. The Catch turns that into Nothing, which
            ' becomes 0 for the Integer result.
            Dim CodEstabelecimento = banco.Query(Of Integer)("SELECT CodEstabelecimento FROM AFPAI02 Where Ano = " & [Shared].Ano & " AND Mes = " & [Shared].Mes & "").First
            Return CodEstabelecimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same as GetCodEstabelecimento, but for the year and month passed in, with the same choice of
    ''' an arbitrary first row and the same result of 0 for an empty period.
    ''' </summary>
    Public Function GetCodEstabelecimentoManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim CodEstabelecimento = banco.Query(Of Integer)("SELECT CodEstabelecimento FROM AFPAI02 Where Ano = " & Ano & " AND Mes = " & Mes & "").First
            Return CodEstabelecimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Runs SQL text supplied by the caller and maps each result row to Firma by column name. Only
    ''' columns whose names or aliases match Firma properties get filled.
    ''' </summary>
    Public Function VerificaRegistrosList(sql As String) As List(Of Firma)
        Try
            Dim Firmas = banco.Query(Of Firma)(sql).ToList
            ' Returns an empty list when the SQL matches no rows, and Nothing when the SQL fails.
            Return Firmas
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the most recent AFPAI01 row, ordered by year and then month, as an untyped row with
    ''' company code, company name and DATA. Company is not filtered.
    ''' </summary>
    Public Function GetNome()
        Try
            ' The descending sort on ANO and then MES means a row from 2021 month 1 comes before a
            ' row from 2020 month 12.
            Dim Nome = banco.Query("SELECT CODEMP, NOMEMP, DATA FROM AFPAI01 ORDER BY ANO DESC, MES DESC").FirstOrDefault
            Return Nome
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Looks up the name of the given firm code in the current company and period. The result is
    ''' Nothing when the code has no row there.
    ''' </summary>
    Public Function GetNomeFirma(firma As String)
        Try
            Dim nome = banco.Query(Of String)("select nomfirma from afpai02 where codemp = " & [Shared].Empresa & " and codfirma = @Firma and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & "",
                                              New With {.Firma = firma}).FirstOrDefault
            Return nome
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the RAT adjusted rate of the current firm. The return type is not declared, so the
    ''' Decimal reaches callers as an Object.
    ''' </summary>
    Public Function GetRAT()
        Try
            ' All four keys are concatenated into the SQL text. FirstOrDefault over Decimal gives
            ' 0 when the row is missing, so a missing firm looks the same as a zero rate.
            Dim RAT = banco.Query(Of Decimal)("SELECT RATAjustado FROM AFPAI02 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & "").FirstOrDefault
            Return RAT
        Catch ex As Exception
            ' On error this returns Nothing rather than the Decimal 0, so callers that compare
            ' types can tell a failed query apart from a missing row.
            Return Nothing
        End Try
    End Function
End Class
