' Checks whether an item code already has rows in AFPAI16 or AFPAI20 by counting matches,
' optionally narrowed to a year and month and, through a join to Movimento, to one calculation
' type. It also deletes an item's rows for one period across nine tables, counts an item code's
' AFPAI03 rows, and copies an item's AFPAI03 rows under another firm and code. Every query is
' scoped by the Empresa and Firma values in scope or on [Shared]. The count methods report any
' exception as a count of 1. Delete and ClonarAFPAI03 report success as a Boolean and swallow
' exceptions.
Imports Dapper
Imports Model

Partial Public Class ItemBusiness
    Inherits Connection

#Region "Verificações de cálculo"

    ''' <summary>
    ''' Picks one of three AFPAI16 counts. With AnoMesAtual False, rows of the given year in any
    ''' month count. With it True and TipoCalculo nonzero, only rows whose Movimento row shares
    ''' MOVTO, ANO and MES and has that IDTipoCalculo count. With it True and TipoCalculo 0, rows of
    ''' that exact year and month count without the join.
    ''' </summary>
    Public Function VerificaCalculo13ItemManutencao(item As Integer, AnoMesAtual As Boolean, TipoCalculo As Integer, Ano As Integer, Mes As Integer) As Integer
        Try
            Dim existe As Integer
            If AnoMesAtual = False Then
                ' COUNT always yields one row, so SingleOrDefault returns the count itself, and 0
                ' when nothing matches.
                existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND Ano = " & Ano & " AND CODVENDES = " & item & "").SingleOrDefault
            Else
                If TipoCalculo <> 0 Then
                    ' The inner join drops AFPAI16 rows with no matching Movimento row, so they
                    ' are not counted even in the requested month. For example, with TipoCalculo
                    ' 3, only rows whose movement has IDTipoCalculo 3 count.
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 A16 INNER JOIN Movimento MV ON MV.Movto = A16.MOVTO AND MV.Ano = A16.ANO AND MV.Mes = A16.MES WHERE A16.CODEMP = " & Empresa & " AND A16.CODFIRMA = " & Firma & " AND A16.CODVENDES = " & item & " AND A16.Ano = " & Ano & " AND A16.Mes = " & Mes & " AND MV.IDTipoCalculo = " & TipoCalculo & "").SingleOrDefault
                Else
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES = " & item & " AND ANO = " & Ano & " AND MES = " & Mes & "").SingleOrDefault
                End If
            End If
            Return existe
        Catch ex As Exception
            ' A failure returns 1, the same as one found row, so a caller testing for a nonzero
            ' count treats an error as an existing calculation.
            MsgBox("Erro ao verificar registro!", vbCritical)
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Counts AFPAI16 rows at or after the given period. With Mes 6, a row in the same year with
    ''' MES 7 counts and one with MES 5 does not, while any row in a later year counts whatever its
    ''' month.
    ''' </summary>
    Public Function VerificaCalculo13ItemInativar(item As Integer, Ano As Integer, Mes As Integer) As Integer
        Try
            Dim existe As Integer
            existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ((ANO > " & Ano & ") OR ( ANO = " & Ano & " AND MES >= " & Mes & " )) AND CODVENDES = " & item & "").SingleOrDefault
            Return existe
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", vbCritical)
            Return 1
        End Try

    End Function
    ''' <summary>
    ''' Same three-way count over AFPAI20, but the period comes from [Shared].Ano and [Shared].Mes
    ''' rather than from parameters. With the default False, every period counts, with no year
    ''' filter. Passing Nothing for AnoMesAtual makes the comparison Nothing, which If treats as not
    ''' true, so the period branch runs. A Nothing TipoCalculo likewise selects the query without
    ''' the join.
    ''' </summary>
    Public Function VerificaCalculoRescisaoItem(item As Integer, Optional AnoMesAtual As Boolean? = False, Optional TipoCalculo As Integer? = 0) As Integer
        Try
            Dim existe As Integer
            If AnoMesAtual <> True Then
                existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES = " & item & "").SingleOrDefault
            Else
                If TipoCalculo <> 0 Then
                    ' Joins Movimento on MOVTO, ANO and MES so the count is limited to one
                    ' calculation type within the shared period.
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 A20 INNER JOIN Movimento MV ON MV.Movto = A20.MOVTO AND MV.Ano = A20.ANO AND MV.Mes = A20.MES WHERE A20.CODEMP = " & Empresa & " AND A20.CODFIRMA = " & Firma & " AND A20.CODVENDES = " & item & " AND A20.Ano = " & [Shared].Ano & " AND A20.Mes = " & [Shared].Mes & " AND MV.IDTipoCalculo = " & TipoCalculo & "").SingleOrDefault
                Else
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES = " & item & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & "").SingleOrDefault
                End If
            End If
            Return existe
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", vbCritical)
            Return 1
        End Try

    End Function
    ''' <summary>
    ''' Mirrors VerificaCalculoRescisaoItem with the period passed in. Unlike the AFPAI16 version,
    ''' AnoMesAtual False here ignores Ano entirely and counts the item's rows in every period.
    ''' </summary>
    Public Function VerificaCalculoRescisaoItemManutencao(item As Integer, AnoMesAtual As Boolean, TipoCalculo As Integer, Ano As Integer, Mes As Integer) As Integer
        Try
            Dim existe As Integer
            If AnoMesAtual = False Then
                existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES = " & item & "").SingleOrDefault
            Else
                If TipoCalculo <> 0 Then
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 A20 INNER JOIN Movimento MV ON MV.Movto = A20.MOVTO AND MV.Ano = A20.ANO AND MV.Mes = A20.MES WHERE A20.CODEMP = " & Empresa & " AND A20.CODFIRMA = " & Firma & " AND A20.CODVENDES = " & item & " AND A20.Ano = " & Ano & " AND A20.Mes = " & Mes & " AND MV.IDTipoCalculo = " & TipoCalculo & "").SingleOrDefault
                Else
                    existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES = " & item & " AND ANO = " & Ano & " AND MES = " & Mes & "").SingleOrDefault
                End If
            End If
            Return existe
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", vbCritical)
            Return 1
        End Try

    End Function
    ''' <summary>
    ''' Same at-or-after period test as VerificaCalculo13ItemInativar, applied to AFPAI20.
    ''' </summary>
    Public Function VerificaCalculoRescisaoItemInativar(item As Integer, Ano As Integer, Mes As Integer) As Integer
        Try
            Dim existe As Integer
            existe = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ((ANO > " & Ano & ") OR ( ANO = " & Ano & " AND MES >= " & Mes & " )) AND CODVENDES = " & item & "").SingleOrDefault
            Return existe
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", vbCritical)
            Return 1
        End Try

    End Function

#End Region


    ''' <summary>
    ''' Removes the item's rows for the Ano and Mes in scope from nine tables, one statement at a
    ''' time. If any statement throws, deletions already run stay applied, the rest are skipped, and
    ''' False is returned. Rows in other periods are untouched.
    ''' </summary>
    Function Delete(Codigo As Integer) As Boolean
        Try
            banco.Execute("Delete FROM AFWAI08 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            banco.Execute("Delete FROM AFWAI09 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            banco.Execute("Delete FROM AFPAI36 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            banco.Execute("Delete FROM AFPAI03 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")
            banco.Execute("Delete FROM AFPAI12 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            banco.Execute("Delete FROM AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")


            banco.Execute("Delete FROM AFWAI07 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")


            banco.Execute("Delete FROM AFPAI50 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            ' ItemESocial is cleared with the same company, firm, period and code filter as the
            ' AFxxx tables.
            banco.Execute("Delete FROM ItemESocial where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CODVENDES = " & Codigo & "")

            Return True
        Catch x As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns how many AFPAI03 rows use this code across all years and months, so 0 means the code
    ''' is unused. It returns -1 after an error message, and callers must tell that apart from a
    ''' real count.
    ''' </summary>
    Public Function GeraCodigo(codigo As Integer) As Integer?
        Dim cod As Integer?

        Try
            ' Uses bound parameters taken from [Shared] rather than the unqualified Empresa and
            ' Firma used elsewhere.
            cod = banco.Query(Of Integer?)("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CODVENDES = @Codigo",
                                           New With {Key .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault

            Return cod
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Copies every AFPAI03 row of Item for the Empresa, [Shared].Firma, Ano and Mes in scope with
    ''' INSERT ... SELECT. Each copy gets the new firm and code, DESRES set from descricao, DESDET
    ''' set from descricaoResumida, and CODTAB forced to 99. All other columns are copied unchanged.
    ''' </summary>
    Public Function ClonarAFPAI03(firma As Integer, codigo As Integer, descricao As String, descricaoResumida As String, Item As Integer) As Boolean
        Try
            Dim DataHora As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            ' The firm and code are placed into the SELECT list as literals. The descriptions are
            ' bound as parameters, with Nothing turned into an empty string.
            banco.Execute("INSERT INTO AFPAI03 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, INCINSS, INCFGTS, INCIRRF, BREMUN, VARIAVEL, REMUN, DESDET, CODTAB, LANC, GERAL, VARIAVEL_COD13, RECEITA, ANIV_CALC, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, CALC_AFASTADO, OPCAO13, CLASSIFICA, CNPJSIND, SubElemento, OrdemCalc1, OrdemCalc2, OrdemCalc3, Ferias, Tipo, CancelaEmpenho, Rescisao, Prioridade, valorintegral, ocultohollerith, calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, Transparencia, TransparenciaBruto, MargemCons, SalarioBase, Atuarial, incrpps, AuxDoencaAcidTrabalho, MargemComp, recalcular, calcular99, RecalcularBP, VariavelFerias, VariavelLP, Admissao, jan_fev, horas_mes13, TetoConstitucional, TipoVerba, GeraAudesp, nov_dez, BaseAnterior, BaseCargoEfetivo, Siope, ProporcionalFeriasLicencaPremio, SalarioMaternidade, natRubr, codIncCP, codIncIRRF, codIncFGTS, codIncSIND, codIncPisPasep, repDSR, rep13, repFerias, repAviso, observacao, Proporcional, Natureza, Ativo, BaseSalarioMinimo, IncorporarSB, NaoCalcula12 )
                          SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & codigo & " AS CODVENDES, @Descricao AS DESRES, INCINSS, INCFGTS, INCIRRF, BREMUN, VARIAVEL, REMUN, @DescricaoResumida AS DESDET, 99 AS CODTAB, LANC, GERAL, VARIAVEL_COD13, RECEITA, ANIV_CALC, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, CALC_AFASTADO, OPCAO13, CLASSIFICA, CNPJSIND, SubElemento, OrdemCalc1, OrdemCalc2, OrdemCalc3, Ferias, Tipo, CancelaEmpenho, Rescisao, Prioridade, valorintegral, ocultohollerith, calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, Transparencia, TransparenciaBruto, MargemCons, SalarioBase, Atuarial, incrpps, AuxDoencaAcidTrabalho, MargemComp, recalcular, calcular99, RecalcularBP, VariavelFerias, VariavelLP, Admissao, jan_fev, horas_mes13, TetoConstitucional, TipoVerba, GeraAudesp, nov_dez, BaseAnterior, BaseCargoEfetivo, Siope, ProporcionalFeriasLicencaPremio, SalarioMaternidade, natRubr, codIncCP, codIncIRRF, codIncFGTS, codIncSIND, codIncPisPasep, repDSR, rep13, repFerias, repAviso, observacao, Proporcional, Natureza, Ativo, BaseSalarioMinimo, IncorporarSB, NaoCalcula12
                          FROM
                          	AFPAI03
                          WHERE
                          	CODEMP = " & Empresa & "
                          AND CODFIRMA = " & [Shared].Firma & "
                          AND ANO = " & Ano & "
                          AND MES = " & Mes & "
                          AND CODVENDES = " & Item & "",
                          New With {.Descricao = If(descricao, ""), .DescricaoResumida = If(descricaoResumida, "")})
            ' The affected row count is not checked, so a source item with no row in that period
            ' inserts nothing yet still returns True.
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function

End Class
