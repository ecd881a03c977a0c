' Loads the payroll record of one employee for the company, firm, year and month held in [Shared].
' It joins the monthly contract row of AFPAI07 with the personal data of AFPAI09 in a single
' Dapper query. The column aliases rename database columns to the property names of
' TempoContribuicao, so the mapping depends on those aliases matching.
Imports Connections
Imports Model
Imports Dapper
Imports System.Data.SqlClient
Public Class TempoContribuicaoBusiness
    Inherits Connection


    ''' <summary>
    ''' Returns an empty list when the chapa has no AFPAI07 row for the current period, and Nothing
    ''' when the query throws, so callers must check for both.
    ''' </summary>
    Public Function List(codigo As Integer) As List(Of TempoContribuicao)
        Try
            ' The LEFT JOIN keeps the AFPAI07 row even when AFPAI09 has no match, which leaves
            ' CPF, RG, PIS, Nome and the other A9 fields null. Sexo maps 'F' to Feminino and any
            ' other value, null included, to Masculino. FimComissao becomes the literal
            ' '01/01/9999' only when fxsal_fc_calc is 1 and no end date is stored; otherwise it is
            ' the stored value, which may be null.
            Dim ItemTemp = banco.Query(Of TempoContribuicao)("SELECT A7.CHAPA AS CODIGO, A9.CPF, A9.RG, A9.PIS, 
                                                    A9.NOME, A9.dtnasc AS DataNascimento, A7.dtaadmissao AS DataAdmissao,
                                                    CASE A9.SEXO WHEN 'F' THEN 'Feminino' ELSE 'Masculino' END AS Sexo,
                                                    A7.cgfuncao, A7.SECAO, A7.fxsal, A7.funcaoComissao, A7.ativid AS Atividade,
                                                    A7.dtdemissao AS DataDemissao, A7.tipoPrev AS TipoPrevidencia, A7.VincRais AS VinculoRais,  
                                                    A7.RegimeJuridico, A7.INSS, A7.DTFGTS AS DataFGTS, A7.DEMFGTS, A7.OCORRENCIA, A7.Patronal,
                                                    A7.tipmovto AS TipoMovimento, A7.FXSalFuncaoComissao, A7.Joresp AS CargaHoraria, A7.CATEGORIA,
                                                    A7.Calculo AS Calcular, A7.CALC_AFAST AS CalcularAfastado, A7.data_comissionada AS InicioComissao, 
                                                    CASE WHEN A7.fxsal_fc_calc = 1 AND A7.dtFimComissao IS NULL THEN '01/01/9999' ELSE A7.DtFimComissao END AS FimComissao,
                                                    A9.Qualificacao, A7.TipSal AS TipoSalario, A7.qtd_proc, dt_quinquenio AS DataQuinquenio,
                                                    dt_progressao AS DataProgressao, A7.TipoAvisoPrevio, A7.DataAvisoPrevio, A7.TetoConstitucional,
                                                    A7.salariofcomissao AS SalarioFuncaoComissao, A7.MultiploVinculoPREV, A7.MultiploVinculoIRRF, A7.Retencao, A7.IRRF,
                                                    A9.Preliminar, A7.DiaDesligamentoTrabalhado, A7.Salario, A7.CategoriaEsocial, DtIniAbono, A7.PrevidenciaComplementar
                                                    FROM AFPAI07 A7
                                                    LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA 
                                                                        AND A7.CHAPA = A9.CHAPA
                                                    WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma
                                                    AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @codigo", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}).ToList
            Return ItemTemp

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


End Class
