' Reads and updates the item table AFPAI03, and reads ItemESocial, through Dapper queries on the
' inherited banco connection. Most queries filter by company, firm, year and month taken from
' [Shared], so that context must be set before any call. VerificaItem and
' ListItemESocialErrorManutencao take year and month as arguments instead, and contarItemClonar
' uses no period. Reads map columns onto Model.Item or ItemeSocial through SQL aliases, or build
' "code - description" strings. Every method catches its own exceptions: most reads return
' Nothing, and the updates show a message box and return False.
Imports Dapper

Partial Public Class ItemBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the AFPAI03 row for one item in one month, or Nothing when no row matches or the
    ''' query fails. The aliases turn column names into Item property names, so a dropped or renamed
    ''' alias leaves that property at its default.
    ''' </summary>
    Public Function [Get](codigoItem As Integer, Optional mes As Integer? = Nothing) As Item
        Try
            ' The new Item is always replaced by the query result, and FirstOrDefault gives
            ' Nothing on no match, so callers must still check for Nothing.
            Dim result As New Model.Item

            ' Both branches run the same SQL and differ only in the month bound to @Mes. For
            ' example, Get(10, 3) reads month 3 of [Shared].Ano even when [Shared].Mes is 7.
            If mes.HasValue Then
                result = banco.Query(Of Item)("select codvendes as Codigo, lanc as Lancamento, Geral, codtab as CodigoTabela, ANIV_CALC as CalculaAniversario, IncINSS as IncideINSS, IncRPPS as IncideRPPS, IncIRRF as IncideIRRF, IncFGTS as IncideFGTS, BREMUN, RecalcularBP, Variavel, ValorIntegral, AuxDoencaAcidTrabalho, unificalicencamaternidade, propts as ProporcionalTempoServico, proporcionalferiaslicencapremio, Prioridade FROM AFPAI03 WHERE codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and codvendes = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, mes, .Item = codigoItem}).FirstOrDefault
            Else
                result = banco.Query(Of Item)("select codvendes as Codigo, lanc as Lancamento, Geral, codtab as CodigoTabela, ANIV_CALC as CalculaAniversario, IncINSS as IncideINSS, IncRPPS as IncideRPPS, IncIRRF as IncideIRRF, IncFGTS as IncideFGTS, BREMUN, RecalcularBP, Variavel, ValorIntegral, AuxDoencaAcidTrabalho, unificalicencamaternidade, propts as ProporcionalTempoServico, proporcionalferiaslicencapremio, Prioridade FROM AFPAI03 WHERE codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and codvendes = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Item = codigoItem}).FirstOrDefault
            End If
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads every month of [Shared].Ano with no month filter, so one item code can come back once
    ''' per stored month. For example, an item present in all twelve months yields twelve entries.
    ''' Unlike Get, this select has no Prioridade column, so that property keeps its default.
    ''' </summary>
    Public Function GetAnual(Optional codigoItem As Integer? = Nothing) As List(Of Item)
        Try
            Dim result As New List(Of Model.Item)
            If Not codigoItem.HasValue Then
                result = banco.Query(Of Item)("SELECT CODVENDES AS Codigo, LANC AS Lancamento, GERAL, CODTAB AS CodigoTabela, ANIV_CALC AS CalculaAniversario, INCINSS AS IncideINSS, IncRPPS AS IncideRPPS, INCIRRF AS IncideIRRF, INCFGTS AS IncideFGTS, BREMUN, RecalcularBP, VARIAVEL, valorintegral, AuxDoencaAcidTrabalho, unificalicencamaternidade, propts AS ProporcionalTempoServico, ProporcionalFeriasLicencaPremio FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano}).ToList
            Else
                result = banco.Query(Of Item)("SELECT CODVENDES AS Codigo, LANC AS Lancamento, GERAL, CODTAB AS CodigoTabela, ANIV_CALC AS CalculaAniversario, INCINSS AS IncideINSS, IncRPPS AS IncideRPPS, INCIRRF AS IncideIRRF, INCFGTS AS IncideFGTS, BREMUN, RecalcularBP, VARIAVEL, valorintegral, AuxDoencaAcidTrabalho, unificalicencamaternidade, propts AS ProporcionalTempoServico, ProporcionalFeriasLicencaPremio FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND CODVENDES = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, .Item = codigoItem}).ToList
            End If
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SingleOrDefault gives Nothing when no row matches and throws when more than one does. The
    ''' Catch turns that throw, like any other failure, into an empty string, so "" and Nothing mean
    ''' different outcomes.
    ''' </summary>
    Public Function GetDescricaoDetalhada(codigoItem As Integer) As String
        Try
            Dim descricao As String = banco.Query(Of String)("select desdet as DescricaoDetalhada FROM AFPAI03 WHERE codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and codvendes = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Item = codigoItem}).SingleOrDefault

            Return descricao
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Sets calcular99 for the current period, on one item when codigoItem is given and on all
    ''' items otherwise. condicaoAdicional is appended as raw SQL after the WHERE clause, so it must
    ''' begin with a connective such as AND; the default empty string adds nothing. With no declared
    ''' return type, the function returns Object holding a Boolean.
    ''' </summary>
    Public Function UpdateCALCULAR99(calcular99 As Integer, Optional codigoItem As Integer? = Nothing, Optional condicaoAdicional As String = "")
        Try
            Dim result As Boolean = Nothing
            If Not codigoItem.HasValue Then
                ' Execute returns the number of affected rows, and "<> 0" turns it into the
                ' result: 3 updated rows give True, 0 gives False.
                result = banco.Execute("update afpai03 set calcular99 = @calcular99 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & condicaoAdicional, New With {calcular99, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}) <> 0
            Else
                result = banco.Execute("update afpai03 set calcular99 = @calcular99 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and codvendes = @codigoItem " & condicaoAdicional, New With {calcular99, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigoItem}) <> 0
            End If
            Return result
        Catch ex As Exception
            MsgBox("Erro ao alterar campo Calcular99", MsgBoxStyle.Exclamation, "Item|UpdateCalcular99")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates CALCULAR99 only on current-period items with lanc 'F', geral 'D' and codtab 99 that
    ''' have an afwai08 row with the same company, firm, year, month and item and a valor above
    ''' zero. Because of the inner join, items with no afwai08 row, or only values of zero or less,
    ''' are left unchanged. Returns True when at least one row changed.
    ''' </summary>
    Public Function UpdateCALCULAR99FD(calcular99 As Boolean, Optional codigoItem As Integer? = Nothing, Optional condicaoAdicional As String = "")
        Try
            Dim result As Boolean = banco.Execute("UPDATE tb1 SET tb1.CALCULAR99 = @calcular99 FROM AFPAI03 tb1 " &
                                              "INNER JOIN afwai08 tb2 " &
                                              "ON tb1.codemp = tb2.codemp AND tb1.codfirma = tb2.codfirma AND tb1.ano = tb2.ano AND tb1.mes = tb2.mes AND tb1.codvendes = tb2.codvendes " &
                                              "WHERE tb1.CODEMP = @Empresa AND tb1.CODFIRMA = @Firma AND tb1.ANO = @Ano AND tb1.MES = @Mes AND tb1.lanc = 'F' AND tb1.geral = 'D' AND tb1.codtab = 99 AND tb2.valor > 0",
                                              New With {calcular99, [Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}) <> 0

            Return result
        Catch ex As Exception
            MsgBox("Erro ao alterar campo Calcular99", MsgBoxStyle.Exclamation, "Item|UpdateCalcular99FD")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the item with the given code in the current period as a "code - description" string.
    ''' CONVERT turns the numeric code into text so the + joins strings instead of adding numbers.
    ''' </summary>
    Public Function ListDirfPlanosaude(codigo As String) As List(Of String)
        Try
            Dim result As New List(Of String)
            result = banco.Query(Of String)("SELECT  CONVERT(VARCHAR(10), CodVendes) + ' - ' + DesDet as Codigo FROM afpai03 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codvendes = @Codigo", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}).ToList

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as ListDirfPlanosaude, with the rows sorted by code. It overloads the
    ''' Integer version below, so an Integer argument selects that version instead.
    ''' </summary>
    Public Function ListItemeSocial(codigo As String) As List(Of String)
        Try
            Dim result As New List(Of String)
            result = banco.Query(Of String)("SELECT CONVERT(VARCHAR(10), CodVendes) + ' - ' + DesDet as Codigo FROM afpai03 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codvendes = @Codigo ORDER BY codvendes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}).ToList

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every current-period item with a code of 500 or more and classifica 9, sorted by code,
    ''' in the same "code - description" form.
    ''' </summary>
    Public Function ListTodosItemDirfPlanosaude() As List(Of String)
        Try
            Dim result As New List(Of String)
            result = banco.Query(Of String)("SELECT CONVERT(VARCHAR(10), CodVendes) + ' - ' + DesDet as Codigo FROM afpai03 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codvendes >= 500 AND classifica = 9  ORDER BY codvendes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first current-period item whose CODTAB is '64', with DESRES mapped to
    ''' CodigoDescricao. Returns Nothing when there is no such item.
    ''' </summary>
    Public Function EstagioProgressãoAvaliaçãoNaoIncidencia() As Model.Item
        Try
            Dim result As Model.Item = Nothing
            result = banco.Query(Of Model.Item)("Select codvendes as Codigo, DESRES as CodigoDescricao from AFPAI03 where CODTAB = '64' and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Does the same as the previous method, but for CODTAB '65'.
    ''' </summary>
    Public Function EstagioProgressãoAvaliaçãoIncidencia() As Model.Item
        Try
            Dim result As Model.Item = Nothing
            result = banco.Query(Of Model.Item)("Select codvendes as Codigo, DESRES as CodigoDescricao from AFPAI03 where CODTAB = '65' and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object. The untyped Query yields one dynamic row
    ''' per CODTAB '64' item, carrying every AFPAI03 column, and callers read each column by name.
    ''' </summary>
    Public Function EstagioProbatorioProgressãoAvaliação()
        Try
            Dim result As List(Of Object) = Nothing
            result = banco.Query("Select * from AFPAI03 where CODTAB = '64' and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With Query(Of String), Dapper reads only the first column of each row. The list therefore
    ''' holds that first column for each CODTAB '65' row, not whole rows.
    ''' </summary>
    Public Function EstagioProbatorioProgressãoAvaliaçãoPrevidência() As List(Of String)
        Try
            Dim result = banco.Query(Of String)("Select * from AFPAI03 where CODTAB = '65' and codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The parameters are untyped, and ano and mes come from the caller while company and firm
    ''' still come from [Shared]. Returns a dynamic row with INCINSS, INCRPPS and DESRES, or Nothing
    ''' when the item is absent. On error it returns the integer 1, so callers must tell a row apart
    ''' from a number.
    ''' </summary>
    Public Function VerificaItem(item, ano, mes)
        Try
            Dim result = banco.Query("SELECT INCINSS, INCRPPS, DESRES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @item", New With {[Shared].Empresa, [Shared].Firma, ano, mes, item}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Returns the first item code with CODTAB '03' in the current period, or Nothing when there is
    ''' none.
    ''' </summary>
    Public Function VerificaItemClonar() As String
        Try
            Dim result = banco.Query(Of String)("SELECT CODVENDES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '03'", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' An error returns Nothing, so callers do not go on with a code that was never read.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' COUNT(*) always produces exactly one row, so SingleOrDefault always gets a value. Zero
    ''' matches give 0, not Nothing.
    ''' </summary>
    Public Function contarItemClonar() As Integer
        Try
            ' There is no ano or mes filter, so the count spans every period of the company and
            ' firm. An error returns -1, which no real count can be.
            Dim result As Integer = banco.Query(Of Integer?)("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CODTAB = '97'", New With {[Shared].Empresa, [Shared].Firma}).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns a dynamic row for the first CODTAB '19' item below code 500 in the current period,
    ''' and Nothing when none exists. On error it returns 1 instead of a row. ListItemAdiantamento
    ''' uses the same filter to return all such items.
    ''' </summary>
    Public Function VerificaItemCalculo()
        Try
            Dim result As Object = banco.Query("SELECT CODVENDES FROM AFPAI03 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codtab = '19' AND codvendes < 500", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault

            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Lists all current-period CODTAB 19 items below code 500, with desdet as CodigoDescricao. The
    ''' Return converts the query's IEnumerable into the declared List(Of Item).
    ''' </summary>
    Public Function ListItemAdiantamento() As List(Of Item)
        Try
            Dim result As IEnumerable(Of Item) = banco.Query(Of Item)("SELECT codvendes AS codigo, desdet AS CodigoDescricao FROM afpai03 WHERE codtab = 19 AND " &
                                "codemp = @Empresa AND CODFIRMA = @Firma AND ano = @Ano AND mes = @Mes AND codvendes < 500", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes})

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every current-period item with a code of 500 or more, whatever its table, sorted by
    ''' code. It covers the code range that ListItemAdiantamento excludes.
    ''' </summary>
    Public Function ListItemDesconto() As List(Of Item)
        Try
            Dim result As IEnumerable(Of Item) = banco.Query(Of Item)("SELECT CODVENDES AS Codigo, DESDET AS CodigoDescricao FROM AFPAI03 WHERE CODEMP = @Empresa" &
                                                                      " AND CODFIRMA = @Firma" &
                                                                      " AND ANO = @Ano" &
                                                                      " AND MES = @Mes" &
                                                                      " AND CODVENDES >= 500 ORDER BY CODVENDES", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes})

            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' When op is True, returns every ItemESocial row of the current period. When op is False,
    ''' returns only the rows where at least one of the four incidence codes is an empty string. A
    ''' NULL code does not equal '', so rows with only NULL codes are not returned in False mode.
    ''' </summary>
    Public Function ListItemESocialError(op As Boolean) As List(Of ItemeSocial)
        Try
            Dim result As List(Of ItemeSocial)
            If op = True Then
                result = banco.Query(Of ItemeSocial)("SELECT * FROM ItemESocial WHERE CodEmp = @Empresa" &
                                                         " AND CodFirma = @Firma" &
                                                         " AND Ano = @Ano" &
                                                         " AND Mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList

            Else
                result = banco.Query(Of ItemeSocial)("SELECT * FROM ItemESocial WHERE CodEmp = @Empresa" &
                                                         " AND CodFirma = @Firma" &
                                                         " AND Ano = @Ano" &
                                                         " AND Mes = @Mes" &
                                                         " AND ( CodIncCP = '' OR CodIncCPRP = '' OR CodIncIRRF = '' OR CodIncFGTS = '' )", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList

            End If
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListItemESocialErrorManutencao(op As Boolean, Ano As Integer, Mes As Integer) As List(Of ItemeSocial)
        Try
            Dim result As List(Of ItemeSocial)
            If op = True Then
                result = banco.Query(Of ItemeSocial)("SELECT * FROM ItemESocial WHERE CodEmp = @Empresa" &
                                                         " AND CodFirma = @Firma" &
                                                         " AND Ano = @Ano" &
                                                         " AND Mes = @Mes", New With {[Shared].Empresa, [Shared].Firma, Ano, Mes}).ToList

            Else
                result = banco.Query(Of ItemeSocial)("SELECT * FROM ItemESocial WHERE CodEmp = @Empresa" &
                                                         " AND CodFirma = @Firma" &
                                                         " AND Ano = @Ano" &
                                                         " AND Mes = @Mes" &
                                                         " AND ( CodIncCP = '' OR CodIncCPRP = '' OR CodIncIRRF = '' OR CodIncFGTS = '' )", New With {[Shared].Empresa, [Shared].Firma, Ano, Mes}).ToList

            End If
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' When Item is 0, returns active current-period items that have a non-empty natRubr. When Item
    ''' is 1, returns active items whose natRubr is NULL or empty. The two sets never overlap, and
    ''' together they cover every active item.
    ''' </summary>
    Public Function ListItemeSocial(Item As Integer) As List(Of Item)
        Try
            Dim result As List(Of Item) = Nothing
            If Item = 0 Then
                result = banco.Query(Of Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab FROM AFPAI03 WHERE " &
                                        "CODEMP = @Empresa AND " &
                                        "CODFIRMA = @Firma AND " &
                                        "ANO = @Ano AND " &
                                        "MES = @Mes AND " &
                                        "Ativo = 1 AND " &
                                        "( natRubr IS NOT NULL AND natRubr <> '' ) " &
                                        "ORDER BY CODVENDES", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList
            ElseIf Item = 1 Then
                result = banco.Query(Of Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab FROM AFPAI03 WHERE " &
                                        "CODEMP = @Empresa AND " &
                                        "CODFIRMA = @Firma AND " &
                                        "ANO = @Ano AND " &
                                        "MES = @Mes AND " &
                                        "Ativo = 1 AND " &
                                        "( natRubr IS NULL OR natRubr = '' ) " &
                                        "ORDER BY CODVENDES", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList
            End If
            ' Any Item value other than 0 or 1 runs no query and returns Nothing.
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
