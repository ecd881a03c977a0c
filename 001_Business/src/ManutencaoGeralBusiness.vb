' Synchronises payroll item configuration between two competence periods (a year and month) for
' the current company and firm, and runs a few maintenance queries and updates on the current
' period. FaltaItem lists item codes that exist in a source period's AFPAI03 but not in the target
' period. InsereItem copies such a code's row, plus its dependent rows in AFPAI50, AFWAI08,
' AFWAI09, AFPAI36 and ItemSubelemento, writing the target year and month into each copy. The
' Diferente methods list codes whose rows exist in both periods but differ, and the matching
' Update methods overwrite the target rows with the source values one code at a time. Every query
' is filtered by the current Empresa and Firma and runs on banco through Dapper; failures are
' caught inside each method and reported as False or Nothing.
Imports Dapper
Imports System.Data.OleDb
Imports System.Data.SqlClient
''' <summary>
''' Holds no state of its own beyond the two nested result shapes. Each method builds its SQL from
''' its arguments and the current Empresa, Firma, Ano and Mes, then runs it on banco. Source-period
''' arguments are always named AnoDe/MesDe and target-period arguments AnoPara/MesPara.
''' </summary>
Public Class ManutencaoGeralBusiness
    Inherits Connection
    ''' <summary>
    ''' Row shape returned by DadosFaltandoeSocial. Dapper fills it by matching column names to
    ''' property names, so the select list there and these property names must stay in step.
    ''' </summary>
    Public Class DadosParaEsocial
        Public Property Chapa As Integer
        ''' <summary>
        ''' Comes from a LEFT JOIN, so it is Nothing when AFPAI09 has no row for the chapa.
        ''' </summary>
        Public Property Nome As String
        ''' <summary>
        ''' Nothing when no AFPAI06 row matches the employee's CGFUNCAO in the same period; an empty
        ''' string is also possible, and either one puts the row in the result.
        ''' </summary>
        Public Property CBO As String
        ''' <summary>
        ''' Read straight from AFPAI07 as text. The query treats null, 0 and empty as missing, so
        ''' one of those values here is one possible reason the row was listed.
        ''' </summary>
        Public Property CategoriaEsocial As String
        ''' <summary>
        ''' Nothing when TrabalhadorJornada has no row for the employee in that period, which on its
        ''' own is enough to list the employee.
        ''' </summary>
        Public Property IDJORNADA As String
    End Class
    ''' <summary>
    ''' Row shape returned by BuscaFuncionariosSaude, with one instance per employee per month
    ''' found.
    ''' </summary>
    Public Class DadosTempoCovid
        Public Property Chapa As Integer
        Public Property Nome As String
        Public Property Ano As Integer
        Public Property Mes As Integer
        ''' <summary>
        ''' Not in that query's select list, so Dapper leaves it at False; any other value has to be
        ''' set by whoever uses the list.
        ''' </summary>
        Public Property FullTime As Boolean
    End Class

    ''' <summary>
    ''' Returns every AFPAI03 item of the current period with its reference value, formula and
    ''' base-calculation columns joined in. Unlike the rest of the class, it passes the period as
    ''' Dapper parameters instead of concatenating it into the text.
    ''' </summary>
    Public Function ItensList() As List(Of Item)
        Try
            ' The empty list is replaced by the query result, so a period with no items yields an
            ' empty list rather than Nothing.
            Dim lista As New List(Of Item)()
            ' The three LEFT JOINs use the full key (company, firm, year, month, code), so an item
            ' with no row in AFWAI08, AFWAI09 or itembasecalculo still comes back, with those
            ' properties left at their defaults. If a joined table has several rows for one code,
            ' the item repeats once per combination; for example, two AFWAI09 rows and one
            ' itembasecalculo row give that item twice. The aliases must match Item property
            ' names, since Dapper ignores a column with no matching property.
            lista = banco.Query(Of Item)("SELECT a3.codvendes AS Codigo, a3.lanc AS Lancamento, " _
                                         & "a3.Geral, a3.codtab AS CodigoTabela, a3.ANIV_CALC AS CalculaAniversario, " _
                                         & "a3.IncINSS AS IncideINSS, a3.IncRPPS AS IncideRPPS, a3.IncIRRF AS IncideIRRF, a3.IncFGTS AS IncideFGTS, " _
                                         & "a3.BREMUN, a3.RecalcularBP, a3.Variavel, a3.ValorIntegral, aw8.Valor AS ValorReferencia, " _
                                         & "aw9.Operador, aw9.Qtd AS Divisor, aw9.Variavel AS VariavelFormula, aw9.PORC AS Porcentagem, " _
                                         & "ibc.Parametro, a3.variavelLP as VariavelLicencaPremio, a3.VariavelFerias, " _
                                         & "a3.AuxDoencaAcidTrabalho, a3.unificaAuxilioDoenca, a3.unificalicencamaternidade, " _
                                         & "a3.propts as ProporcionalTempoServico, a3.proporcionalferiaslicencapremio, " _
                                         & "a3.horas_mes13, a3.salariomaternidade, a3.CALC_AFASTADO as CalculaAfastado, a3.OPCAO13 AS OP13, " _
                                         & "a3.Rescisao, a3.calculaLicencaMaternidade, a3.calculaAuxilioDoenca, a3.BaseAnterior, a3.BaseCargoEfetivo, " _
                                         & "a3.Proporcional, a3.jan_fev as CaculaJaneiroFevereiro, a3.nov_dez as CalculaNovembroDezembro, a3.Admissao, " _
                                         & "a3.ANIV_VINCULO_01, a3.ANIV_VINCULO_02, a3.ANIV_VINCULO_03, aw8.ReferenciaSAL as ReferenciaSalarial, " _
                                         & "a3.recalcular, a3.TetoConstitucional, a3.calcular99, a3.Prioridade " _
                                         & "FROM AFPAI03 a3 " _
                                         & "LEFT JOIN AFWAI08 aw8 " _
                                         & "ON a3.codemp = aw8.codemp AND a3.codfirma = aw8.codfirma AND a3.ano = aw8.ano AND a3.mes = aw8.mes AND a3.codvendes = aw8.codvendes " _
                                         & "LEFT JOIN AFWAI09 aw9 " _
                                         & "ON a3.codemp = aw9.codemp AND a3.codfirma = aw9.codfirma AND a3.ano = aw9.ano AND a3.mes = aw9.mes AND a3.codvendes = aw9.codvendes " _
                                         & "LEFT JOIN itembasecalculo ibc " _
                                         & "ON a3.codemp = ibc.codemp and a3.codfirma = ibc.codfirma and a3.ano = ibc.ano and a3.mes = ibc.mes and a3.codvendes = ibc.codvendes " _
                                         & "WHERE a3.codemp = @empresa AND a3.codfirma = @firma AND a3.ano = @ano AND a3.mes = @mes", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).ToList()

            Return lista
        Catch ex As Exception
            ' Any failure returns Nothing with no message, so callers must handle Nothing as well
            ' as an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets LANC to 'F' and Geral to 'V' for one item code in the current period.
    ''' </summary>
    Public Function ItemUpdate99(ByVal codigo As Integer) As Boolean
        Try
            ' The result is True only when Execute reports at least one affected row. A code with
            ' no row in the period therefore gives False without a message box.
            Return banco.Execute("UPDATE AFPAI03 SET lanc = 'F', Geral = 'V'" & "" _
                                 & " WHERE codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes" _
                                 & " and Codvendes = " & codigo & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}) <> 0

        Catch ex As Exception
            ' The message box appears only for exceptions, not for the zero-rows case above.
            MsgBox("Erro ao atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - ItemUpdate99")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Marks one item code of the current period with INCINSS = 'S'. It follows the same
    ''' True-only-when-rows-affected rule as ItemUpdate99.
    ''' </summary>
    Public Function ItemUpdateINSS(ByVal codigo As Integer) As Boolean
        Try
            Return banco.Execute("UPDATE AFPAI03 SET INCINSS = 'S'" & "" _
                                 & " WHERE codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes" _
                                 & " and Codvendes = " & codigo & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}) <> 0

        Catch ex As Exception
            ' As in ItemUpdate99, the message box only covers exceptions; a False from a missing
            ' row is silent.
            MsgBox("Erro ao atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - ItemUpdateINSS")
            Return False
        End Try
    End Function
    ' Sincroniza 
    Public Function FaltaItem(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        ' Returns the codes present in the source period's AFPAI03 that have no AFPAI03 row in the
        ' target period for the same company and firm. These are the codes for which InsereItem's
        ' unconditional AFPAI03 copy has no target row to meet. For example, source codes 10, 20
        ' and 30 with only 20 in the target give 10 and 30.
        Try
            Dim lista As New List(Of Integer)
            ' The NOT EXISTS subquery matches on CODVENDES only, so any target row for the code
            ' excludes it, whatever its other columns hold. A target period that already has every
            ' code gives an empty list.
            lista = banco.Query(Of Integer)("SELECT CODVENDES" _
             & " FROM AFPAI03 a3" _
             & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe _
             & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFPAI03 b3" _
             & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
             & " AND b3.CODVENDES = a3.CODVENDES ))").ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens que faltam inserir!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - FaltaItem")
            ' Nothing here, after the message box, is distinct from an empty list, which means
            ' nothing is missing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies one item code from the source period into the target period: first the AFPAI03 row,
    ''' then each dependent table in turn. The AFPAI03 insert is not guarded by any check in this
    ''' method.
    ''' </summary>
    Public Function InsereItem(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            ' Reused for each dependent table. It holds the count of source rows for the code when
            ' the target has none for that code, and 0 otherwise.
            Dim RegistroFaltanteAdicionado As Integer = 0
            ' INSERT ... SELECT copies every listed column of the source row and substitutes only
            ' ANO, MES and CODVENDES, the last with the same value the WHERE already fixes.
            ' Usuario, Maquina and DataHora are copied as they are, not refreshed. With no source
            ' row nothing is inserted, and execution continues.
            banco.Execute("INSERT INTO AFPAI03" _
                          & " (" _
                          & " CODEMP, CODFIRMA, ANO, MES, CODVENDES, Prioridade, DESDET, DESRES, Natureza, CodTab, natRubr," _
                          & " TipoVerba, Ativo, GeraAudesp, LANC, Geral, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02," _
                          & " ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, valorintegral, ocultohollerith," _
                          & " calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca," _
                          & " UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons," _
                          & " MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase," _
                          & " ProporcionalFeriasLicencaPremio, INCINSS, INCrpps, INCFGTS, INCIRRF, TetoConstitucional," _
                          & " DataAudesp, REMUN, Rescisao, codIncSIND, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO," _
                          & " Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho," _
                          & " CLASSIFICA, Observacao, SubElemento, IncorporarSB, Usuario, Maquina, DataHora" _
                          & " )" _
                          & " SELECT CODEMP, CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", Prioridade," _
                          & " DESDET, DESRES, Natureza, CodTab, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, Geral," _
                          & " ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev," _
                          & " horas_mes13, nov_dez, valorintegral, ocultohollerith, calculalicencamaternidade," _
                          & " unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca," _
                          & " AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial," _
                          & " RecalcularBP, Recalcular, Siope, SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS," _
                          & " INCrpps, INCFGTS, INCIRRF, TetoConstitucional, DataAudesp, REMUN, Rescisao, codIncSIND, " _
                          & " VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional," _
                          & " BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, CLASSIFICA," _
                          & " Observacao, SubElemento, IncorporarSB, Usuario, Maquina, DataHora" _
                          & " FROM AFPAI03 a3" _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe _
                          & " AND a3.CODVENDES = " & codigo & "")

            ' ----------------------------- INSERIR AFPAI50-----------------------------
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
              & " FROM AFPAI50 a3" _
              & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.CODVENDES = " & codigo _
              & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFPAI50 b3" _
              & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
              & " AND b3.CODVENDES = a3.CODVENDES ))").FirstOrDefault

            ' The count above is non-zero only when the target has no AFPAI50 row for this code at
            ' all, because the NOT EXISTS compares CODVENDES and not ITEM. If the source has items
            ' A and B and the target already has A, the count is 0 and B is not added.
            If RegistroFaltanteAdicionado > 0 Then
                ' Copies every source AFPAI50 row for the code in one statement, keeping ITEM and
                ' PROPORCIONAL.
                banco.Execute("INSERT INTO AFPAI50" _
                                      & " (CODEMP, CODFIRMA, ANO, MES, CODVENDES, ITEM, PROPORCIONAL)" _
                                      & " SELECT CODEMP, CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", ITEM, PROPORCIONAL" _
                                      & " FROM AFPAI50 a50" _
                                      & " WHERE a50.CODEMP = " & Empresa & " AND a50.CODFIRMA = " & Firma _
                                      & " AND a50.ANO = " & AnoDe & " AND a50.MES = " & MesDe & " AND a50.CODVENDES = " & codigo & "")
            End If
            '-----------------------INSERIR AFWAI08-----------------------
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
              & " FROM AFWAI08 a3" _
              & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.CODVENDES = " & codigo _
              & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFWAI08 b3" _
              & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
              & " AND b3.CODVENDES = a3.CODVENDES ))").FirstOrDefault

            ' Same gate as for AFPAI50: any existing AFWAI08 row for the code in the target period
            ' blocks the copy.
            If RegistroFaltanteAdicionado > 0 Then
                ' Brings VALOR, SalMin and ReferenciaSal across, so the target starts with the
                ' source period's reference values.
                banco.Execute("INSERT INTO AFWAI08" _
                 & " (CODEMP, CODFIRMA, ANO, MES, CODVENDES, VALOR, SalMin, ReferenciaSal)" _
                 & " SELECT w8.CODEMP, w8.CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", w8.VALOR, w8.SalMin, w8.ReferenciaSal" _
                 & " FROM AFWAI08 w8" _
                 & " WHERE w8.CODEMP = " & Empresa & " AND w8.CODFIRMA = " & Firma & " AND w8.ANO = " & AnoDe & " AND w8.MES = " & MesDe _
                 & " AND w8.CODVENDES = " & codigo & "")
            End If

            '-----------------------------------INSERIR AFWAI09-----------------------------
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
              & " FROM AFWAI09 a3" _
              & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.CODVENDES = " & codigo _
              & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFWAI09 b3" _
              & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
              & " AND b3.CODVENDES = a3.CODVENDES ))").FirstOrDefault

            ' Same all-or-nothing gate for AFWAI09, keyed by code only.
            If RegistroFaltanteAdicionado > 0 Then
                ' Copies the formula columns OPERADOR, QTD, VARIAVEL and PORC for every source row
                ' of the code.
                banco.Execute("INSERT INTO AFWAI09" _
                    & " (CODEMP, CODFIRMA, ANO, MES, CODVENDES, OPERADOR, QTD, VARIAVEL, PORC)" _
                    & " SELECT w9.CODEMP, w9.CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", w9.OPERADOR, w9.QTD, w9.VARIAVEL, w9.PORC" _
                    & " FROM AFWAI09 w9" _
                    & " WHERE w9.CODEMP = " & Empresa & " AND w9.CODFIRMA = " & Firma & " AND w9.ANO = " & AnoDe & " AND w9.MES = " & MesDe _
                    & " AND w9.CODVENDES = " & codigo & "")
            End If

            '-----------------------------------------------------inserir afpai36-----------------------------------
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
             & " FROM AFPAI36 a3" _
             & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.CODVENDES = " & codigo _
             & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFPAI36 b3" _
             & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
             & " AND b3.CODVENDES = a3.CODVENDES ))").FirstOrDefault

            ' Same gate for AFPAI36; target rows for the code, if any, are left untouched.
            If RegistroFaltanteAdicionado > 0 Then
                ' Copies the account and revenue columns of each source AFPAI36 row under the
                ' target year and month.
                banco.Execute("INSERT INTO AFPAI36" _
                    & " ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD," _
                    & " DV, RECEITA, FichaReceita, DigitoReceita )" _
                    & " SELECT a36.CODEMP, a36.CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", a36.FICHA_REC, a36.DIG_REC, a36.FICHA_DESP, a36.DIG_DESP, a36.ELEMENTO," _
                    & " a36.COD, a36.DV, a36.RECEITA, a36.FichaReceita, a36.DigitoReceita" _
                    & " FROM AFPAI36 a36" _
                    & " WHERE a36.CODEMP = " & Empresa & " AND a36.CODFIRMA = " & Firma & " AND a36.ANO = " & AnoDe & " AND a36.MES = " & MesDe _
                    & " AND a36.CODVENDES = " & codigo & "")
            End If

            ' ItemSubelemento is keyed by Item rather than CODVENDES, and codigo is used as that
            ' Item value in both the count and the copy.
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
               & " FROM ItemSubelemento a3" _
               & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.Item = " & codigo _
               & " AND ( NOT EXISTS ( SELECT Item FROM ItemSubelemento b3" _
               & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
               & " AND b3.Item = a3.Item ))").FirstOrDefault

            ' Skipped when the target already has any ItemSubelemento row for this Item, as with
            ' the other dependent tables.
            If RegistroFaltanteAdicionado > 0 Then
                ' Copies Subelemento, Descricao and TipMovto for each source row of the Item.
                banco.Execute("INSERT INTO ItemSubelemento" _
                   & " (CODEMP, CODFIRMA, ANO, MES, Item, Subelemento, Descricao, TipMovto)" _
                   & " SELECT its.CODEMP, its.CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", its.Subelemento, its.Descricao, its.TipMovto" _
                   & " FROM ItemSubElemento its" _
                   & " WHERE its.CODEMP = " & Empresa & " AND its.CODFIRMA = " & Firma & " AND its.ANO = " & AnoDe & " AND its.MES = " & MesDe & " AND its.Item = " & codigo & "")
            End If


            ' Reached whenever no statement throws, even when the source had no rows to copy, so
            ' True does not prove that anything was inserted.
            Return True
        Catch ex As Exception
            ' Statements that already ran before the exception are not undone by this method.
            ' Calling it again for the same code repeats the AFPAI03 insert and skips dependent
            ' tables that now have rows.
            MsgBox("Erro ao Inserir item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - InsereItem")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Lists source-period codes whose AFPAI03 row also exists in the target period but differs in
    ''' at least one listed column. Codes missing from the target are not included; FaltaItem
    ''' reports those.
    ''' </summary>
    Public Function Diferente03(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' Each comparison uses <>, so a column that is NULL on either side does not count as a
            ' difference. A Prioridade of 1 against 2 lists the code, but an Observacao of NULL
            ' against text does not. Key columns and ANO/MES are never compared.
            lista = banco.Query(Of Integer)("SELECT CODVENDES" _
                                            & " FROM AFPAI03 a3" _
                                            & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & "" _
                                            & " AND ( EXISTS ( " _
                                            & "SELECT CODVENDES" _
                                            & " FROM AFPAI03 b3" _
                                            & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
                                            & " AND b3.CODVENDES = a3.CODVENDES" _
                                            & " AND ( b3.Prioridade <> a3.Prioridade OR b3.DESDET <> a3.DESDET OR b3.DESRES <> a3.DESRES OR" _
                                            & " b3.Natureza <> a3.Natureza OR b3.CodTab <> a3.CodTab OR b3.natRubr <> a3.natRubr OR b3.TipoVerba <> a3.TipoVerba OR" _
                                            & " b3.Ativo <> a3.Ativo OR b3.GeraAudesp <> a3.GeraAudesp OR b3.LANC <> a3.LANC OR b3.Geral <> a3.Geral OR" _
                                            & " b3.ANIV_CALC <> a3.ANIV_CALC OR b3.OPCAO13 <> a3.OPCAO13 OR b3.ANIV_VINCULO_01 <> a3.ANIV_VINCULO_01 OR" _
                                            & " b3.ANIV_VINCULO_02 <> a3.ANIV_VINCULO_02 OR b3.ANIV_VINCULO_03 <> a3.ANIV_VINCULO_03 OR b3.Admissao <> a3.Admissao OR" _
                                            & " b3.jan_fev <> a3.jan_fev OR b3.horas_mes13 <> a3.horas_mes13 OR b3.nov_dez <> a3.nov_dez OR b3.valorintegral <> a3.valorintegral OR" _
                                            & " b3.ocultohollerith <> a3.ocultohollerith OR b3.calculalicencamaternidade <> a3.calculalicencamaternidade OR" _
                                            & " b3.unificalicencamaternidade <> a3.unificalicencamaternidade OR b3.propts <> a3.propts OR b3.CalculaAuxilioDoenca <> a3.CalculaAuxilioDoenca OR" _
                                            & " b3.UnificaAuxilioDoenca <> a3.UnificaAuxilioDoenca OR b3.AuxDoencaAcidTrabalho <> a3.AuxDoencaAcidTrabalho OR" _
                                            & " b3.Transparencia <> a3.Transparencia OR b3.TransparenciaBruto <> a3.TransparenciaBruto OR b3.MargemCons <> a3.MargemCons OR b3.MargemComp <> a3.MargemComp OR" _
                                            & " b3.Atuarial <> a3.Atuarial OR b3.RecalcularBP <> a3.RecalcularBP OR b3.Recalcular <> a3.Recalcular OR b3.Siope <> a3.Siope OR b3.SalarioBase <> a3.SalarioBase OR" _
                                            & " b3.ProporcionalFeriasLicencaPremio <> a3.ProporcionalFeriasLicencaPremio OR b3.INCINSS <> a3.INCINSS OR" _
                                            & " b3.INCrpps <> a3.INCrpps OR b3.INCFGTS <> a3.INCFGTS OR b3.INCIRRF <> a3.INCIRRF OR b3.TetoConstitucional <> a3.TetoConstitucional OR" _
                                            & " b3.DataAudesp <> a3.DataAudesp OR b3.REMUN <> a3.REMUN OR b3.Rescisao <> a3.Rescisao OR b3.codIncSIND <> a3.codIncSIND OR" _
                                            & " b3.VARIAVEL <> a3.VARIAVEL OR b3.VariavelFerias <> a3.VariavelFerias OR b3.VariavelLP <> a3.VariavelLP OR" _
                                            & " b3.SalarioMaternidade <> a3.SalarioMaternidade OR b3.CALC_AFASTADO <> a3.CALC_AFASTADO OR b3.Proporcional <> a3.Proporcional OR" _
                                            & " b3.BaseSalarioMinimo <> a3.BaseSalarioMinimo OR b3.BaseAnterior <> a3.BaseAnterior OR b3.BaseCargoEfetivo <> a3.BaseCargoEfetivo OR" _
                                            & " b3.BREMUN <> a3.BREMUN OR b3.Receita <> a3.Receita OR b3.CancelaEmpenho <> a3.CancelaEmpenho OR b3.CLASSIFICA <> a3.CLASSIFICA OR" _
                                            & " b3.Observacao <> a3.Observacao OR b3.SubElemento <> a3.SubElemento OR b3.BaseCargoEfetivo <> a3.BaseCargoEfetivo OR" _
                                            & " b3.IncorporarSB <> a3.IncorporarSB OR b3.Usuario <> a3.Usuario OR b3.Maquina <> a3.Maquina OR b3.DataHora <> a3.DataHora" _
                                            & " )))").ToList()
            ' Each code appears once, because it comes from one source row.
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Diferente03")
            ' Returns Nothing after the message, so callers must tell this apart from an empty
            ' list, which means no differences were found.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works in the opposite direction to the other Diferente methods: it scans target-period
    ''' AFPAI50 rows and keeps those whose (CODVENDES, ITEM) pair has no row in the source period.
    ''' </summary>
    Public Function Diferente50(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' Dapper maps only the first column, CODVENDES, into an Integer list, so a code
            ' repeats once per unmatched item. PROPORCIONAL is not compared. If a code has items 1
            ' and 2 in the source and 1 and 3 in the target, only the target row for item 3 is
            ' found; the missing item 2 is not detected here, but Update50's full replace covers
            ' both cases.
            lista = banco.Query(Of Integer)("SELECT c3.CODVENDES, c3.ITEM" _
                        & " FROM AFPAI50 c3" _
                        & " WHERE c3.CODEMP = " & Empresa & " AND c3.CODFIRMA = " & Firma & " AND c3.ANO = " & AnoPara & " AND c3.mes = " & MesPara _
                        & " AND NOT EXISTS (" _
                        & " SELECT a3.*" _
                        & " FROM AFPAI50 a3" _
                        & " INNER JOIN AFPAI50 b3 ON " _
                        & "a3.CODVENDES = b3.CODVENDES AND a3.CODEMP = b3.CODEMP AND a3.CODFIRMA = b3.CODFIRMA AND b3.ANO = " & AnoDe & " AND b3.mes = " & MesDe _
                        & " WHERE a3.CODEMP = c3.CODEMP AND a3.CODFIRMA = c3.CODFIRMA AND a3.CODVENDES = c3.CODVENDES AND a3.ITEM = c3.ITEM AND a3.ANO = c3.Ano AND a3.mes = c3.MES" _
                        & " AND a3.ITEM = b3.ITEM" _
                        & ")").ToList()
            ' Returns an empty list when every target item has a source counterpart, including
            ' when the target period has no AFPAI50 rows at all.
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Diferente50")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists source-period codes whose AFWAI08 row differs from the target row in VALOR, SalMin or
    ''' ReferenciaSal. Codes with no target row are left out, and a NULL on either side is not
    ''' counted as a difference.
    ''' </summary>
    Public Function DiferenteW08(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' A code repeats once for each source row that finds a differing target row.
            lista = banco.Query(Of Integer)("SELECT a3.Codvendes FROM AFWAI08 a3" _
                                            & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & "" _
                                            & " AND ( EXISTS (" _
                                            & " SELECT *" _
                                            & " FROM AFWAI08 b3" _
                                            & " WHERE b3.Codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.codvendes = a3.CODVENDES" _
                                            & " AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara _
                                            & " AND ( b3.VALOR <> a3.VALOR OR b3.SalMin <> a3.SalMin OR b3.ReferenciaSal <> a3.ReferenciaSal )" _
                                            & "))").ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - DiferenteW08")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for AFWAI09, comparing OPERADOR, QTD, VARIAVEL and PORC. The &lt;&gt;
    ''' comparisons ignore NULLs, and codes without a target row are not listed.
    ''' </summary>
    Public Function DiferenteW09(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' Returns CODVENDES values from the source side, so they feed UpdateW09 directly.
            lista = banco.Query(Of Integer)("SELECT a3.Codvendes FROM AFWAI09 a3" _
                                            & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & "" _
                                            & " AND ( EXISTS (" _
                                            & " SELECT *" _
                                            & " FROM AFWAI09 b3" _
                                            & " WHERE b3.Codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.codvendes = a3.CODVENDES" _
                                            & " AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara _
                                            & " AND ( b3.OPERADOR <> a3.OPERADOR OR b3.QTD <> a3.QTD OR b3.VARIAVEL <> a3.VARIAVEL OR b3.PORC <> a3.PORC )" _
                                            & "))").ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - DiferenteW09")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same pattern for AFPAI36, comparing the ten account and revenue columns. A NULL on either
    ''' side is not counted as a difference.
    ''' </summary>
    Public Function Diferente36(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' Codes that appear only in the source period are not returned; InsereItem handles
            ' those.
            lista = banco.Query(Of Integer)("SELECT a3.Codvendes FROM AFPAI36 a3" _
                                            & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & "" _
                                            & " AND ( EXISTS ( SELECT *" _
                                            & " FROM AFPAI36 b3" _
                                            & " WHERE b3.Codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.codvendes = a3.CODVENDES" _
                                            & " AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara _
                                            & " AND (  b3.FICHA_REC <> a3.FICHA_REC OR b3.DIG_REC <> a3.DIG_REC OR b3.FICHA_DESP <> a3.FICHA_DESP OR" _
                                            & " b3.DIG_DESP <> a3.DIG_DESP OR b3.ELEMENTO <> a3.ELEMENTO OR b3.COD <> a3.COD OR b3.DV <> a3.DV OR" _
                                            & " b3.RECEITA <> a3.RECEITA OR b3.FichaReceita <> a3.FichaReceita OR b3.DigitoReceita <> a3.DigitoReceita" _
                                            & ")))").ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Diferente36")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for ItemSubelemento, keyed by Item and comparing Subelemento, Descricao and
    ''' TipMovto.
    ''' </summary>
    Public Function DiferenteItemSubElemento(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer) As Generic.List(Of Integer)
        Try
            Dim lista As New List(Of Integer)
            ' Returns Item values, which are used as the codigo argument of UpdateItemSubElemento.
            lista = banco.Query(Of Integer)("SELECT a3.Item FROM ItemSubelemento a3" _
                                            & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & "" _
                                            & " AND ( EXISTS ( SELECT *" _
                                            & " FROM ItemSubelemento b3" _
                                            & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.Item = a3.Item" _
                                            & " AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara _
                                            & " AND (  b3.Subelemento <> a3.Subelemento OR b3.Descricao <> a3.Descricao OR b3.TipMovto <> a3.TipMovto" _
                                            & ")))").ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar itens divergentes nas competencias selecionadas!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - DiferenteItemSubElemento")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the target period's AFPAI03 row for one code with every listed column of the
    ''' source row, using T-SQL UPDATE ... FROM with a self-join.
    ''' </summary>
    Public Function Update03(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            ' The inner join needs rows in both periods. If either is missing, no row changes, yet
            ' the method still returns True because the affected-row count from Execute is not
            ' checked.
            banco.Execute("UPDATE a3 SET" _
                          & " a3.DESDET = b3.DESDET, a3.DESRES = b3.DESRES, a3.Prioridade = b3.Prioridade, a3.Natureza = b3.Natureza," _
                          & " a3.CodTab = b3.CodTab, a3.natRubr = b3.natRubr, a3.TipoVerba = b3.TipoVerba, a3.Ativo = b3.Ativo," _
                          & " a3.GeraAudesp = b3.GeraAudesp, a3.LANC = b3.LANC, a3.Geral = b3.Geral, a3.ANIV_CALC = b3.ANIV_CALC," _
                          & " a3.OPCAO13 = b3.OPCAO13, a3.ANIV_VINCULO_01 = b3.ANIV_VINCULO_01, a3.ANIV_VINCULO_02 = b3.ANIV_VINCULO_02," _
                          & " a3.ANIV_VINCULO_03 = b3.ANIV_VINCULO_03, a3.Admissao = b3.Admissao, a3.jan_fev = b3.jan_fev, a3.horas_mes13 = b3.horas_mes13," _
                          & " a3.nov_dez = b3.nov_dez, a3.valorintegral = b3.valorintegral, a3.ocultohollerith = b3.ocultohollerith," _
                          & " a3.calculalicencamaternidade = b3.calculalicencamaternidade, a3.unificalicencamaternidade = b3.unificalicencamaternidade," _
                          & " a3.propts = b3.propts, a3.CalculaAuxilioDoenca = b3.CalculaAuxilioDoenca, a3.UnificaAuxilioDoenca = b3.UnificaAuxilioDoenca," _
                          & " a3.AuxDoencaAcidTrabalho = b3.AuxDoencaAcidTrabalho, a3.Transparencia = b3.Transparencia, a3.TransparenciaBruto = b3.TransparenciaBruto," _
                          & " a3.MargemCons = b3.MargemCons, a3.MargemComp = b3.MargemComp, a3.Atuarial = b3.Atuarial," _
                          & " a3.RecalcularBP = b3.RecalcularBP, a3.Recalcular = b3.Recalcular, a3.Siope = b3.Siope, a3.SalarioBase = b3.SalarioBase," _
                          & " a3.ProporcionalFeriasLicencaPremio = b3.ProporcionalFeriasLicencaPremio, a3.INCINSS = b3.INCINSS, a3.INCrpps = b3.INCrpps," _
                          & " a3.INCFGTS = b3.INCFGTS, a3.INCIRRF = b3.INCIRRF, a3.TetoConstitucional = b3.TetoConstitucional, a3.DataAudesp = b3.DataAudesp," _
                          & " a3.REMUN = b3.REMUN, a3.Rescisao = b3.Rescisao, a3.codIncSIND = b3.codIncSIND, a3.VARIAVEL = b3.VARIAVEL," _
                          & " a3.VariavelFerias = b3.VariavelFerias, a3.VariavelLP = b3.VariavelLP, a3.SalarioMaternidade = b3.SalarioMaternidade," _
                          & " a3.CALC_AFASTADO = b3.CALC_AFASTADO, a3.Proporcional = b3.Proporcional, a3.BaseSalarioMinimo = b3.BaseSalarioMinimo," _
                          & " a3.BaseAnterior = b3.BaseAnterior, a3.BaseCargoEfetivo = b3.BaseCargoEfetivo, a3.BREMUN = b3.BREMUN," _
                          & " a3.Receita = b3.Receita, a3.CancelaEmpenho = b3.CancelaEmpenho, a3.CLASSIFICA = b3.CLASSIFICA," _
                          & " a3.Observacao = b3.Observacao, a3.SubElemento = b3.SubElemento," _
                          & " a3.IncorporarSB = b3.IncorporarSB, a3.Usuario = b3.Usuario, a3.Maquina = b3.Maquina, a3.DataHora = b3.DataHora" _
                          & " FROM AFPAI03 a3" _
                          & " INNER JOIN AFPAI03 b3 ON b3.codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.Ano = " & AnoDe & " AND b3.MES = " & MesDe _
                          & " AND b3.Codvendes = a3.CODVENDES" _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoPara & " AND a3.MES = " & MesPara _
                          & " AND a3.CODVENDES = " & codigo & "")
            ' Returns True whether or not a row was actually updated.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Update03")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the target period's AFPAI50 rows for one code with the source rows, rather than
    ''' updating matching items in place.
    ''' </summary>
    Public Function Update50(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            ' The delete must come first: it clears the code in the target, so the NOT EXISTS
            ' check below always passes and every source item is copied.
            banco.Execute("DELETE FROM AFPAI50" _
                        & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & AnoPara & " AND MES = " & MesPara _
                        & " AND CODVENDES = " & codigo & "")
            ' After the delete, this holds the number of source AFPAI50 rows for the code.
            Dim RegistroFaltanteAdicionado As Integer = 0
            ' For example, 3 source items against 2 target items gives a delete of 2, a count of 3
            ' and an insert of 3. A source with no rows gives a count of 0, and the target ends
            ' with none.
            RegistroFaltanteAdicionado = banco.Query(Of Integer)("SELECT COUNT (*)" _
              & " FROM AFPAI50 a3" _
              & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoDe & " AND a3.MES = " & MesDe & " AND a3.CODVENDES = " & codigo _
              & " AND ( NOT EXISTS ( SELECT CODVENDES FROM AFPAI50 b3" _
              & " WHERE b3.CODEMP = a3.CODEMP AND b3.CODFIRMA = a3.CODFIRMA AND b3.ANO = " & AnoPara & " AND b3.MES = " & MesPara & "" _
              & " AND b3.CODVENDES = a3.CODVENDES ))").FirstOrDefault
            ' The delete and insert are separate statements; if the insert throws, the target is
            ' left with no rows for the code and False is returned.
            If RegistroFaltanteAdicionado > 0 Then

                ' Copies ITEM and PROPORCIONAL for every source row of the code under the target
                ' year and month.
                banco.Execute("INSERT INTO AFPAI50" _
                            & " (CODEMP, CODFIRMA, ANO, MES, CODVENDES, ITEM, PROPORCIONAL)" _
                            & " SELECT CODEMP, CODFIRMA, " & AnoPara & ", " & MesPara & ", " & codigo & ", ITEM, PROPORCIONAL" _
                            & " FROM AFPAI50 a50" _
                            & " WHERE a50.CODEMP = " & Empresa & " AND a50.CODFIRMA = " & Firma _
                            & " AND a50.ANO = " & AnoDe & " AND a50.MES = " & MesDe & " AND a50.CODVENDES = " & codigo & "")
            End If
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Update50")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies VALOR, SalMin and ReferenciaSal from the source AFWAI08 row into the target row of
    ''' the same code. Only rows present in both periods change; nothing is inserted or deleted.
    ''' </summary>
    Public Function UpdateW08(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            ' The join matches on code only, with no per-row key, so a target row is paired with
            ' whatever source rows share its company, firm and code.
            banco.Execute("UPDATE a3 SET" _
                          & " a3.VALOR = b3.VALOR, a3.SalMin = b3.SalMin, a3.ReferenciaSal = b3.ReferenciaSal" _
                          & " FROM AFWAI08 a3" _
                          & " INNER JOIN AFWAI08 b3 ON b3.codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.Codvendes = a3.CODVENDES" _
                          & " AND b3.Ano = " & AnoDe & " AND b3.MES = " & MesDe _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoPara & " AND a3.MES = " & MesPara _
                          & " AND a3.CODVENDES = " & codigo & "")
            ' Returns True even when the join found no pair and nothing changed.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - UpdateW08")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same in-place copy for AFWAI09's formula columns, limited to codes that have rows in both
    ''' periods.
    ''' </summary>
    Public Function UpdateW09(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            banco.Execute("UPDATE a3 SET" _
                          & " a3.OPERADOR = b3.OPERADOR, a3.QTD = b3.QTD, a3.VARIAVEL = b3.VARIAVEL, a3.PORC = b3.PORC" _
                          & " FROM AFWAI09 a3" _
                          & " INNER JOIN AFWAI09 b3 ON b3.codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.Codvendes = a3.CODVENDES" _
                          & " AND b3.Ano = " & AnoDe & " AND b3.MES = " & MesDe _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoPara & " AND a3.MES = " & MesPara _
                          & " AND a3.CODVENDES = " & codigo & "")
            ' Returns True regardless of the affected-row count.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - UpdateW09")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same in-place copy for AFPAI36's account and revenue columns; target rows with no source
    ''' counterpart stay as they are.
    ''' </summary>
    Public Function Update36(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            banco.Execute("UPDATE a3 SET" _
                          & " a3.FICHA_REC = b3.FICHA_REC, a3.DIG_REC = b3.DIG_REC, a3.FICHA_DESP = b3.FICHA_DESP, a3.DIG_DESP = b3.DIG_DESP, a3.ELEMENTO = b3.ELEMENTO, a3.COD = b3.COD," _
                          & " a3.DV = b3.DV, a3.RECEITA = b3.RECEITA, a3.FichaReceita = b3.FichaReceita, a3.DigitoReceita = b3.DigitoReceita" _
                          & " FROM AFPAI36 a3" _
                          & " INNER JOIN AFPAI36 b3 ON b3.codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.Codvendes = a3.CODVENDES" _
                          & " AND b3.Ano = " & AnoDe & " AND b3.MES = " & MesDe _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoPara & " AND a3.MES = " & MesPara _
                          & " AND a3.CODVENDES = " & codigo & "")
            ' Returns True even when no target row matched.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - Update36")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same in-place copy for ItemSubelemento, joined and filtered on Item instead of CODVENDES.
    ''' </summary>
    Public Function UpdateItemSubElemento(ByVal AnoDe As Integer, ByVal MesDe As Integer, ByVal AnoPara As Integer, ByVal MesPara As Integer, ByVal codigo As Integer) As Boolean
        Try
            banco.Execute("UPDATE a3 SET" _
                          & " a3.Subelemento = b3.Subelemento, a3.Descricao = b3.Descricao, a3.TipMovto = b3.TipMovto" _
                          & " FROM ItemSubelemento a3" _
                          & " INNER JOIN ItemSubelemento b3 ON b3.codemp = a3.CODEMP AND b3.codfirma = a3.CODFIRMA AND b3.Item = a3.Item" _
                          & " AND b3.Ano = " & AnoDe & " AND b3.MES = " & MesDe _
                          & " WHERE a3.CODEMP = " & Empresa & " AND a3.CODFIRMA = " & Firma & " AND a3.ANO = " & AnoPara & " AND a3.MES = " & MesPara _
                          & " AND a3.Item = " & codigo & "")
            ' Returns True regardless of whether a row was updated.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Atualizar item!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - UpdateItemSubElemento")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists current-period employees in AFPAI07 whose eSocial data is incomplete, ordered by
    ''' chapa.
    ''' </summary>
    Public Function DadosFaltandoeSocial() As Generic.List(Of DadosParaEsocial)
        Try
            Dim lista As New List(Of DadosParaEsocial)
            ' An employee qualifies when ATIVID is neither 1 nor 3 and ProvedorPensao is NULL, and
            ' at least one of these holds: the category is NULL, 0 or empty; no TrabalhadorJornada
            ' row exists; or the CBO from AFPAI06 is NULL or empty. For example, an employee with
            ' a category and a CBO but no jornada row is listed with IDJORNADA Nothing. AFPAI09 is
            ' joined without year and month, so it is matched by company, firm and chapa alone.
            lista = BANCO.Query(Of DadosParaEsocial)("SELECT a7.Chapa, a9.Nome, a6.CBO, a7.CategoriaEsocial, TJ.IDJORNADA" _
                                                     & " FROM AFPAI07 a7" _
                                                     & " LEFT JOIN AFPAI09 a9 ON a9.CHAPA = a7.CHAPA AND a9.CODEMP = a7.CODEMP AND a9.CODFIRMA = a7.CODFIRMA" _
                                                     & " LEFT JOIN AFPAI06 a6 ON a6.CODEMP = a7.CODEMP AND a6.CODFIRMA = a7.CODFIRMA AND a6.ANO = a7.ANO AND a6.MES = a7.MES AND a6.CODFUN = a7.CGFUNCAO" _
                                                     & " LEFT JOIN TrabalhadorJornada TJ ON TJ.CODEMP = a7.CODEMP AND TJ.CODFIRMA = a7.CODFIRMA AND TJ.ANO = a7.ANO AND TJ.MES = a7.MES AND TJ.CHAPA = a7.CHAPA" _
                                                     & " WHERE a7.CODEMP = " & Empresa & " AND a7.CODFIRMA = " & Firma & " AND a7.ANO = " & Ano & " AND a7.MES = " & Mes _
                                                     & " AND ( a7.ATIVID <> 1 AND a7.ATIVID <> 3 )" _
                                                     & " AND a7.ProvedorPensao IS NULL" _
                                                     & " AND ((" _
                                                     & " a7.CategoriaEsocial IS NULL OR a7.CategoriaEsocial = 0 OR a7.CategoriaEsocial = ''" _
                                                     & " )" _
                                                     & " OR TJ.IDJORNADA IS NULL" _
                                                     & " OR (a6.CBO IS NULL OR a6.CBO = '')" _
                                                     & ")" _
                                                     & " ORDER BY a7.CHAPA").ToList()
            ' An empty list means every employee in scope has all three values.
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar Dados que estão faltando para e-Social", MsgBoxStyle.Critical, "DadosFaltandoeSocial")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets Tipo to 'FI' on the current-period AFWAI07 entry for one employee (chapa) and item
    ''' code.
    ''' </summary>
    Public Function UpdateLancamentoFixo(ByVal funcionario As Integer, ByVal item As Integer) As Boolean
        Try
            ' The affected-row count is not checked, so a pair with no entry still returns True.
            BANCO.Execute("UPDATE AFWAI07 SET Tipo = 'FI'" _
                          & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes _
                          & " AND CHAPA = " & funcionario & " AND CODVENDES = " & item & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro ao carregar lançamentos fixos!", MsgBoxStyle.Critical, "ManutencaoGeralBusiness - UpdateLancamentoFixo")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists monthly AFPAI07 records of employees whose section appears in AFPAI35 with AreaAtuacao
    ''' = 1, ordered by chapa, year and month so each employee's months are contiguous.
    ''' </summary>
    Public Function BuscaFuncionariosSaude() As Generic.List(Of DadosTempoCovid)
        Try
            Dim lista As New List(Of DadosTempoCovid)
            ' The section list is read from one fixed year and month of AFPAI35 written into the
            ' query, not from each record's own period. AND binds tighter than OR, so the period
            ' filter means "the earlier year from month 6 on, or any month of the later year":
            ' month 5 of the earlier year is excluded and month 1 of the later year is included.
            ' The current Ano and Mes are not used, and ATIVID 1 is excluded.
            lista = BANCO.Query(Of DadosTempoCovid)("SELECT a7.CHAPA, a9.Nome, a7.ANO, a7.MES" _
                                                    & " FROM AFPAI07 a7" _
                                                    & " LEFT JOIN AFPAI09 a9 ON a9.CODEMP = a7.CODEMP AND a9.CODFIRMA = a7.CODFIRMA AND a9.CHAPA = a7.CHAPA" _
                                                    & " WHERE a7.SECAO IN (" _
                                                    & " SELECT a35.SECAO" _
                                                    & " FROM AFPAI35 a35" _
                                                    & " WHERE a35.CODEMP = a7.CODEMP AND a35.CODFIRMA = a7.CODFIRMA" _
                                                    & " AND a35.ANO = 2022 AND a35.MES = 3 AND a35.AreaAtuacao = 1" _
                                                    & " )" _
                                                    & " AND ( a7.ANO = 2020 AND a7.MES >= 6 OR (a7.ANO = 2021))" _
                                                    & " AND a7.CODEMP = " & Empresa & " AND a7.CODFIRMA = " & Firma & " AND a7.ATIVID <> 1" _
                                                    & " ORDER BY a7.CHAPA, a7.Ano, a7.Mes").ToList()
            Return lista
        Catch ex As Exception
            ' Failures return Nothing with no message box, unlike most of the class.
            Return Nothing
        End Try
    End Function
End Class
