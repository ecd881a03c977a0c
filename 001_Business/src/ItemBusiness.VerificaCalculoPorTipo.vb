' Reads and copies payroll item setup and counts rows for one calculation period, always scoped by
' the class-level Empresa, Firma, Ano and Mes values and run through the Dapper connection banco.
' One method copies an AFPAI03 item into another firma, one loads a single Item with its reference
' value, formula and base-calculation parameter, and the rest return COUNT(*) for the period. Each
' count comes in a pair: the plain form uses the class-level Ano and Mes, and the Manutencao form
' takes Ano and Mes as arguments. Every method catches all exceptions and returns a fallback
' instead of throwing.
Imports Dapper
Imports DevExpress.LookAndFeel
Imports System.Data.OleDb
Imports Business.[Shared]

Partial Public Class ItemBusiness
    Inherits Connection

#Region "Atualizar dados"

    ''' <summary>
    ''' Copies the AFPAI03 rows of item codigo in the current Empresa, Firma, Ano and Mes into firma
    ''' firmaDestino. ANO and MES stay as in the source, and CODTAB is fixed to 97. Example: codigo
    ''' 150, Item 900, firmaDestino 2 gives a firma 2 row with CODVENDES 900 and Prioridade 900, the
    ''' other columns copied from item 150. DESRES takes descricao and DESDET takes
    ''' descricaoResumida.
    ''' </summary>
    Function ClonarAFPAI03Manutencao(firmaDestino As Integer, codigo As Integer, descricao As String, descricaoResumida As String, Item As Integer) As Boolean
        Try
            Dim dataHora As String = Now().ToString("yyyy/MM/dd HH:mm:ss")
            ' The Integer arguments and context values are written into the SQL text as literals.
            ' Only the two strings are sent as Dapper parameters, so quotes or other characters in
            ' the descriptions reach the database unchanged.
            banco.Execute("INSERT INTO AFPAI03 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, INCINSS, INCFGTS, INCIRRF, BREMUN, VARIAVEL, REMUN, DESDET, CODTAB, LANC, GERAL, VARIAVEL_COD13, RECEITA, ANIV_CALC, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, CALC_AFASTADO, OPCAO13, CLASSIFICA, CNPJSIND, SubElemento, OrdemCalc1, OrdemCalc2, OrdemCalc3, Ferias, Tipo, CancelaEmpenho, Rescisao, Prioridade, valorintegral, ocultohollerith, calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, Transparencia, TransparenciaBruto, MargemCons, SalarioBase, Atuarial, incrpps, AuxDoencaAcidTrabalho, MargemComp, recalcular, calcular99, RecalcularBP, VariavelFerias, VariavelLP, Admissao, jan_fev, horas_mes13, TetoConstitucional, TipoVerba, GeraAudesp, nov_dez, BaseAnterior, BaseCargoEfetivo, Siope, ProporcionalFeriasLicencaPremio, SalarioMaternidade, natRubr, codIncCP, codIncIRRF, codIncFGTS, codIncSIND, codIncPisPasep, repDSR, rep13, repFerias, repAviso, observacao, Proporcional, Natureza, Ativo, BaseSalarioMinimo, IncorporarSB, NaoCalcula12 )
                          SELECT CODEMP, " & firmaDestino & " AS CODFIRMA, ANO, MES, " & Item & " AS CODVENDES, @descricao AS DESRES, INCINSS, INCFGTS, INCIRRF, BREMUN, VARIAVEL, REMUN, @descricaoResumida AS DESDET, 97 AS CODTAB, LANC, GERAL, VARIAVEL_COD13, RECEITA, ANIV_CALC, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, CALC_AFASTADO, OPCAO13, CLASSIFICA, CNPJSIND, SubElemento, OrdemCalc1, OrdemCalc2, OrdemCalc3, Ferias, Tipo, CancelaEmpenho, Rescisao, " & Item & " as Prioridade, valorintegral, ocultohollerith, calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, Transparencia, TransparenciaBruto, MargemCons, SalarioBase, Atuarial, incrpps, AuxDoencaAcidTrabalho, MargemComp, recalcular, calcular99, RecalcularBP, VariavelFerias, VariavelLP, Admissao, jan_fev, horas_mes13, TetoConstitucional, TipoVerba, GeraAudesp, nov_dez, BaseAnterior, BaseCargoEfetivo, Siope, ProporcionalFeriasLicencaPremio, SalarioMaternidade, natRubr, codIncCP, codIncIRRF, codIncFGTS, codIncSIND, codIncPisPasep, repDSR, rep13, repFerias, repAviso, observacao, Proporcional, Natureza, Ativo, BaseSalarioMinimo, IncorporarSB, NaoCalcula12
                          FROM
                          	AFPAI03
                          WHERE
                          	CODEMP = " & Empresa & "
                          AND CODFIRMA = " & Firma & "
                          AND ANO = " & Ano & "
                          AND MES = " & Mes & "
                          AND CODVENDES = " & codigo & "", New With {Key .descricao = descricao, Key .descricaoResumida = descricaoResumida} _
                      )
            ' True only means Execute did not throw. If no source row matches codigo, nothing is
            ' inserted and the result is still True.
            Return True
        Catch ex As Exception
            ' Any failure returns False, and the exception is discarded, so callers cannot see the
            ' cause. A rejected insert is one such failure.
            Return False
        End Try
    End Function


#End Region

#Region "Retornar dados"


    ''' <summary>
    ''' Loads one Item for the current period and codvendes. The SQL aliases map columns onto Item
    ''' property names, so a renamed alias silently leaves that property at its default. The left
    ''' joins keep the item even when AFWAI08, AFWAI09 or itembasecalculo have no matching row;
    ''' those fields then come back empty. If a joined table has several rows for the key, several
    ''' rows return and FirstOrDefault keeps only the first.
    ''' </summary>
    Function ConteudoItem(codvendes As Integer) As Item
        Try
            Dim sql As New Item

            sql = banco.Query(Of Item)("SELECT a3.codvendes AS Codigo, a3.lanc AS Lancamento, a3.Geral, a3.codtab AS CodigoTabela, a3.ANIV_CALC AS CalculaAniversario, a3.IncINSS AS IncideINSS, a3.IncRPPS AS IncideRPPS, a3.IncIRRF AS IncideIRRF, a3.IncFGTS AS IncideFGTS, a3.BREMUN, a3.RecalcularBP, a3.Variavel, a3.ValorIntegral, aw8.Valor AS ValorReferencia, aw9.Operador, aw9.Qtd AS Divisor, aw9.Variavel AS VariavelFormula, aw9.PORC AS Porcentagem, ibc.Parametro, a3.variavelLP as VariavelLicencaPremio, a3.VariavelFerias, a3.AuxDoencaAcidTrabalho, a3.unificaAuxilioDoenca, a3.unificalicencamaternidade, a3.propts as ProporcionalTempoServico, a3.proporcionalferiaslicencapremio, a3.horas_mes13, a3.salariomaternidade, a3.CALC_AFASTADO as CalculaAfastado, a3.OPCAO13 AS OP13, a3.Rescisao, a3.calculaLicencaMaternidade, a3.calculaAuxilioDoenca, a3.BaseAnterior, a3.BaseCargoEfetivo, a3.Proporcional, a3.jan_fev as CaculaJaneiroFevereiro, a3.nov_dez as CalculaNovembroDezembro, a3.Admissao, a3.ANIV_VINCULO_01, a3.ANIV_VINCULO_02, a3.ANIV_VINCULO_03, aw8.ReferenciaSAL as ReferenciaSalarial, a3.recalcular, a3.TetoConstitucional, a3.calcular99, a3.Prioridade
                FROM AFPAI03 a3 LEFT JOIN AFWAI08 aw8 ON a3.codemp = aw8.codemp AND a3.codfirma = aw8.codfirma AND a3.ano = aw8.ano AND a3.mes = aw8.mes AND a3.codvendes = aw8.codvendes LEFT JOIN AFWAI09 aw9 ON a3.codemp = aw9.codemp AND a3.codfirma = aw9.codfirma AND a3.ano = aw9.ano AND a3.mes = aw9.mes AND a3.codvendes = aw9.codvendes LEFT JOIN itembasecalculo ibc ON a3.codemp = ibc.codemp and a3.codfirma = ibc.codfirma and a3.ano = ibc.ano and a3.mes = ibc.mes and a3.codvendes = ibc.codvendes WHERE a3.codemp = @empresa AND a3.codfirma = @firma AND a3.ano = @ano AND a3.mes = @mes AND a3.codvendes = " & codvendes, New With {Key .empresa = Empresa, Key .firma = Firma, Key .ano = Ano, Key .mes = Mes}).FirstOrDefault()

            ' Nothing here means no AFPAI03 row matched. The catch also returns Nothing, so a
            ' missing item and a query error look the same to the caller.
            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI07A rows for the class-level Empresa, Firma, Ano and Mes.
    ''' </summary>
    Function VerificaCalculoAutonomo() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes).FirstOrDefault

            Return sql
        Catch ex As Exception
            ' In a function returning Integer, Nothing becomes 0, so a failed query reads the same
            ' as a period with no rows. Every count method below shares this behaviour.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Ano and Mes parameters shadow the class-level members, so the query uses the caller's
    ''' period while Empresa and Firma still come from the context. Example: Mes = 12 counts month
    ''' 12 whatever month the context holds.
    ''' </summary>
    Function VerificaCalculoAutonomoManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes).FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts VALORES rows for the class-level period. It returns 0 both when none exist and when
    ''' the query fails.
    ''' </summary>
    Function VerificaCalculoFGTS() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes).FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same VALORES count, but for the Ano and Mes passed in, which shadow the class-level values.
    ''' </summary>
    Function VerificaCalculoFGTSManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes).FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts BasesItemIR rows that have a matching Movimento row on company, firm, year, month and
    ''' ID = IdMovimento. Rows must have Desconto65 above '0' and a Movimento.IDTipoCalculo of 10,
    ''' 11 or 12. Because of the inner join, base rows without a matching Movimento are not counted.
    ''' </summary>
    Function VerificaCalculoAposentado() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same Desconto65 count for IDTipoCalculo 10, 11 and 12, using the caller's Ano and Mes. The
    ''' B. prefix on ANO and MES makes the filters read from BasesItemIR.
    ''' </summary>
    Function VerificaCalculoAposentadoManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same Desconto65 test as VerificaCalculoAposentado, but it counts only Movimento rows with
    ''' IDTipoCalculo 20, 21 or 22.
    ''' </summary>
    Function VerificaCalculoAposentado13() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Period-argument form of VerificaCalculoAposentado13. It differs from
    ''' VerificaCalculoAposentadoManutencao only in the IDTipoCalculo set, 20 to 22 instead of 10 to
    ''' 12.
    ''' </summary>
    Function VerificaCalculoAposentado13Manutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts joined BasesItemIR and Movimento rows for the class-level period where MolestiaGrave
    ''' is above '0' and IDTipoCalculo is 10, 11 or 12.
    ''' </summary>
    Function VerificaCalculoMolestia() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' MolestiaGrave count for IDTipoCalculo 10 to 12, with Ano and Mes taken from the arguments
    ''' instead of the context.
    ''' </summary>
    Function VerificaCalculoMolestiaManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' MolestiaGrave count restricted to IDTipoCalculo 20, 21 and 22 for the class-level period.
    ''' </summary>
    Function VerificaCalculoMolestia13() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' MolestiaGrave count for IDTipoCalculo 20 to 22 in the period passed by the caller. Empresa
    ''' and Firma still come from the context.
    ''' </summary>
    Function VerificaCalculoMolestia13Manutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts joined rows for the class-level period where DescontoSimp is above '0' and
    ''' IDTipoCalculo is 10, 11 or 12. The query shape matches the Desconto65 and MolestiaGrave
    ''' counts; only the tested column differs.
    ''' </summary>
    Function VerificaCalculoDesconto() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DescontoSimp count for IDTipoCalculo 10 to 12, using the caller's Ano and Mes.
    ''' </summary>
    Function VerificaCalculoDescontoManutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (10, 11, 12)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DescontoSimp count restricted to IDTipoCalculo 20, 21 and 22 for the class-level period.
    ''' </summary>
    Function VerificaCalculoDesconto13() As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DescontoSimp count for IDTipoCalculo 20 to 22 in the period given as arguments. As with
    ''' every count here, a failure returns 0.
    ''' </summary>
    Function VerificaCalculoDesconto13Manutencao(Ano As Integer, Mes As Integer) As Integer
        Try
            Dim sql As Integer

            sql = banco.Query(Of Integer)("SELECT COUNT(*) FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = " & Empresa & " AND B.CODFIRMA = " & Firma & " AND B.Ano = " & Ano & " AND B.MES = " & Mes & " AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (20, 21, 22)").FirstOrDefault

            Return sql
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


#End Region

End Class
