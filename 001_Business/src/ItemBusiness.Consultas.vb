' Reads item rows from table AFPAI03 for one company and firm, usually limited to one year and
' month, and hands them back as lists, single Entities.Item objects, untyped rows or counts.
' Company and firm always come from Vars.Shared. The year and month come from Vars.Shared unless a
' method takes them as arguments, so callers must fill Vars.Shared before calling. Each method
' runs one query on banco through Dapper and turns any exception into a return value such as
' Nothing, "", 0, 1 or -1, some after a message box. No method relies on another having run first.
Imports Dapper
Imports MySql.Data.MySqlClient

Partial Public Class ItemBusiness : Inherits Connection

#Region "Select"

    ''' <summary>
    ''' Item picks between two filters on the active rows of the given period: 0 returns rows whose
    ''' natRubr is filled and 1 returns rows whose natRubr is NULL or empty, both ordered by
    ''' CODVENDES. Any other Item value runs no query and returns Nothing. Year and month come from
    ''' the arguments, while company and firm come from Vars.Shared.
    ''' </summary>
    Public Function ListItemESocialManutencao(Item As Integer, Ano As Integer, Mes As Integer) As List(Of Entities.Item)
        Try
            ' Starting at Nothing is what makes an unsupported Item value return Nothing rather
            ' than an empty list.
            Dim ListItem As List(Of Entities.Item) = Nothing

            ' The two natRubr conditions are complementary, so each active row of the period
            ' appears in exactly one of the two results.
            If Item = 0 Then ' esocial
                ' Dapper binds each property of the anonymous object to the @ placeholder with the
                ' same name, for example .Mes to @Mes.
                ListItem = banco.Query(Of Entities.Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab " &
                                                        "FROM AFPAI03 " &
                                                        "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Ativo = 1 AND ( natRubr IS NOT NULL AND natRubr <> '' ) " &
                                                        "ORDER BY CODVENDES",
                                                        New With {.Empresa = Vars.Shared.Empresa,
                                                                  .Firma = Vars.Shared.Firma,
                                                                  .Ano = Ano,
                                                                  .Mes = Mes}).ToList()
            ElseIf Item = 1 Then ' Econsignavel
                ListItem = banco.Query(Of Entities.Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab " &
                                                        "FROM AFPAI03 " &
                                                        "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Ativo = 1 AND ( natRubr IS NULL OR natRubr = '' ) " &
                                                        "ORDER BY CODVENDES",
                                                        New With {.Empresa = Vars.Shared.Empresa,
                                                                  .Firma = Vars.Shared.Firma,
                                                                  .Ano = Ano,
                                                                  .Mes = Mes}).ToList()

            End If

            Return ListItem
        Catch ex As Exception
            ' The exception is dropped with no message, so a failed query looks the same to the
            ' caller as an unsupported Item value.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same two filters as ListItemESocialManutencao, but the year and month come from Vars.Shared
    ''' rather than from arguments.
    ''' </summary>
    Public Function ListItemESocialAposentado(Item As Integer) As List(Of Entities.Item)
        Try
            Dim ListItem As List(Of Entities.Item) = Nothing

            If Item = 0 Then ' esocial
                ListItem = banco.Query(Of Entities.Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab " &
                                                        "FROM AFPAI03 " &
                                                        "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Ativo = 1 AND ( natRubr IS NOT NULL AND natRubr <> '' ) " &
                                                        "ORDER BY CODVENDES",
                                                        New With {.Empresa = Vars.Shared.Empresa,
                                                                  .Firma = Vars.Shared.Firma,
                                                                  .Ano = Vars.Shared.Ano,
                                                                  .Mes = Vars.Shared.Mes}).ToList()
            ElseIf Item = 1 Then ' Econsignavel
                ListItem = banco.Query(Of Entities.Item)("SELECT CODVENDES, NatRubr, Variavel, VariavelFerias, Rescisao, Natureza, CodTab " &
                                                        "FROM AFPAI03 " &
                                                        "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Ativo = 1 AND ( natRubr IS NULL OR natRubr = '' ) " &
                                                        "ORDER BY CODVENDES",
                                                        New With {.Empresa = Vars.Shared.Empresa,
                                                                  .Firma = Vars.Shared.Firma,
                                                                  .Ano = Vars.Shared.Ano,
                                                                  .Mes = Vars.Shared.Mes}).ToList()

            End If

            Return ListItem
        Catch ex As Exception
            ' Failures return Nothing silently, as in the method above.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the eSocial-related columns (natRubr, the incidence flags and CODTAB) of one item code
    ''' in the current Vars.Shared period. FirstOrDefault returns Nothing when the code has no row
    ''' and the first row in database order if there are several.
    ''' </summary>
    Public Function ItemeSocial(CodVendes As Integer) As Entities.Item
        Try
            Dim ListItem As Entities.Item = banco.Query(Of Entities.Item)("SELECT NatRubr, CodIncSIND, codIncPisPasep, Natureza, INCINSS, incrpps, INCIRRF, " &
                                          "INCFGTS, CODTAB FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @CodVendes",
                                          New With {.Empresa = Vars.Shared.Empresa,
                                                    .Firma = Vars.Shared.Firma,
                                                    .Ano = Vars.Shared.Ano,
                                                    .Mes = Vars.Shared.Mes,
                                                    .CodVendes = CodVendes}).FirstOrDefault

            Return ListItem
        Catch ex As Exception
            ' Unlike the list methods, this one tells the user before returning Nothing, so
            ' callers see Nothing both for a missing row and after an error.
            MsgBox("Erro ao Listar registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns and lookup as ItemeSocial, for an explicit year and month, so a period other
    ''' than the one in Vars.Shared can be read.
    ''' </summary>
    Public Function ItemeSocialManutencao(CodVendes As Integer, Ano As Integer, Mes As Integer) As Entities.Item
        Try
            Dim ListItem As Entities.Item = banco.Query(Of Entities.Item)("SELECT NatRubr, CodIncSIND, codIncPisPasep, Natureza, INCINSS, incrpps, INCIRRF, " &
                                          "INCFGTS, CODTAB FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @CodVendes",
                                          New With {.Empresa = Vars.Shared.Empresa,
                                                    .Firma = Vars.Shared.Firma,
                                                    .Ano = Ano,
                                                    .Mes = Mes,
                                                    .CodVendes = CodVendes}).FirstOrDefault

            Return ListItem
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every item of the current period with only two columns filled, aliased to codigo and
    ''' CodigoDescricao so that Dapper maps them onto those properties. The SQL is built by
    ''' concatenation from the Vars.Shared values.
    ''' </summary>
    Public Function ListItem(gbtela As String) As List(Of Entities.Item)
        Try

            Dim sql As String = ""
            Dim origem As String = ("")
            Dim aliquota As String = ("")
            Dim tabela As String = ("")

            If origem = "" Then
                tabela = "AFPAI12"
            End If
            If origem = "D" Then
                tabela = "AFPAI16"
            End If
            If origem = "REC" Then
                tabela = "AFPAI20"
            End If
            Dim tipo As Integer = 2
            tipo = 1

            ' Company, firm, year and month are written into the text as literals rather than
            ' bound as parameters, so the query depends on their string form.
            sql = "Select codvendes as codigo, desdet as CodigoDescricao from afpai03 where codemp = " & Vars.Shared.Empresa & " and CODFIRMA = " & Vars.Shared.Firma & " and ano = " & Vars.Shared.Ano & " and mes = " & Vars.Shared.Mes & " "

            ' For the variable-entries screen, rows whose lanc is 'F' are left out. Other gbtela
            ' values keep every row.
            If gbtela = "lancamentosvariaveis" Then
                sql &= " and lanc <> 'F'"
            End If
            ' Between them, this check and the next append the ordering for every gbtela value, so
            ' the list is always sorted by codvendes.
            If gbtela = "BaseCalculo" Then
                sql &= " order by codvendes"
            End If
            If gbtela <> "BaseCalculo" Then
                sql &= " order by codvendes"
            End If

            Dim lista As List(Of Entities.Item) = banco.Query(Of Entities.Item)(" " & sql & " ").ToList

            Return lista

        Catch ex As Exception
            ' Any failure returns Nothing with no message.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Looks up the Desdet text for a code that has CODTAB '19' and a code number below 500 in the
    ''' current period. For example, codigo "600" can never match and yields Nothing.
    ''' SingleOrDefault also yields Nothing when no row matches, and throws when more than one does.
    ''' </summary>
    Public Function GetDescricao(codigo As String) As String
        Try
            Dim Descricao As String = banco.Query(Of String)("SELECT Desdet FROM AFPAI03 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CODTAB = '19' AND codvendes = @CODIGO AND codvendes < 500",
                                                  New With {.EMPRESA = Vars.Shared.Empresa,
                                                            .FIRMA = Vars.Shared.Firma,
                                                            .ANO = Vars.Shared.Ano,
                                                            .MES = Vars.Shared.Mes,
                                                            .CODIGO = codigo}).SingleOrDefault
            Return Descricao
        Catch ex As Exception
            ' The throw from SingleOrDefault on duplicate rows ends here, so the caller gets ""
            ' after the message box.
            MsgBox("Erro ao carregar descrição!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so callers receive Object: an Entities.Item on success, Nothing
    ''' when the code has no row in the period, or "" after an error. The LEFT JOIN keys on company,
    ''' firm, code, year and month, so an item with no matching AFWAI09 row is still returned with
    ''' QTD empty. If there are several AFWAI09 rows, only the first one comes back.
    ''' </summary>
    Public Function GetDescricaoItem(item As String)
        Try
            Dim ListaItem As Entities.Item = banco.Query(Of Entities.Item)("SELECT A3.DESDET AS Descricao, A3.LANC AS Lancamento, A3.CODTAB, AF.QTD FROM AFPAI03 A3 " &
                                           "LEFT JOIN AFWAI09 AF ON A3.CODEMP = AF.CODEMP AND A3.CODFIRMA = AF.CODFIRMA AND A3.CODVENDES = AF.CODVENDES AND A3.ANO = AF.ANO AND A3.MES = AF.MES " &
                                           "WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODVENDES = @Item",
                                           New With {.Empresa = Vars.Shared.Empresa,
                                            .Firma = Vars.Shared.Firma,
                                            .Ano = Vars.Shared.Ano,
                                            .Mes = Vars.Shared.Mes,
                                            .Item = item}).FirstOrDefault

            Return ListaItem
        Catch ex As Exception
            ' The "" returned here is a String and not an Item, so callers have to check the type
            ' before using members.
            MsgBox("Erro ao carregar descrição do item!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The untyped Dapper Query returns dynamic rows, so the result is read late-bound by column
    ''' name (INCINSS, REMUN, TetoConstitucional and so on). FirstOrDefault gives Nothing when the
    ''' code has no row in the current period.
    ''' </summary>
    Public Function verificaIncidencias(codigo As String)
        Try
            Dim Incidencias = banco.Query("SELECT INCINSS, INCRPPS, INCFGTS, INCIRRF, REMUN, Variavel, VariavelFerias, VariavelLP, " &
                                                  "SalarioMaternidade, TetoConstitucional FROM AFPAI03 " &
                                                  "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND codvendes = @CODIGO",
                                                  New With {.EMPRESA = Vars.Shared.Empresa,
                                                            .FIRMA = Vars.Shared.Firma,
                                                            .ANO = Vars.Shared.Ano,
                                                            .MES = Vars.Shared.Mes,
                                                            .CODIGO = codigo}).FirstOrDefault
            ' Returned as Object; the "" in the catch is the only String result.
            Return Incidencias
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Counts rows with CODTAB '21' in the given year and month of the current company and firm.
    ''' Any value above zero means such an item exists.
    ''' </summary>
    Public Function VerificaExisteIRRFSob13Separado(Ano As Integer, Mes As Integer) As Integer
        Dim IRRF As Integer
        Try
            ' COUNT(*) always yields exactly one row, so SingleOrDefault returns the count, and 0
            ' when nothing matches.
            IRRF = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = " & Vars.Shared.Empresa & " AND CODFIRMA = " & Vars.Shared.Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CODTAB = '21'").SingleOrDefault
            Return IRRF
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' Failure returns 1, so a caller that tests for a count above zero treats a failed
            ' check as if the item existed.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts the rows of one code in the current company and firm from the current Vars.Shared
    ''' year onward, across every month. For example, rows in the current year and the next one both
    ''' add to the count, while earlier years are ignored.
    ''' </summary>
    Public Function VerificaItemCadastradoAno(codigo As Integer) As Integer
        Dim CodigoMes As Integer
        Try

            CodigoMes = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = " & Vars.Shared.Empresa & " AND CODFIRMA = " & Vars.Shared.Firma & " AND codvendes = " & codigo & " and ano >= " & Vars.Shared.Ano & "").SingleOrDefault
            Return CodigoMes
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' -1 marks a failure, separate from 0, which means the code is not registered from
            ' this year on.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Counts the rows of one code in the current period. 0 means absent, 1 means present once, and
    ''' -1 marks a failure after the message box.
    ''' </summary>
    Public Function ContarItem(codigo As Integer) As Integer
        Dim Count As Integer
        Try

            Count = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = " & Vars.Shared.Empresa & " AND CODFIRMA = " & Vars.Shared.Firma & " AND ANO = " & Vars.Shared.Ano & " AND MES = " & Vars.Shared.Mes & " AND CODVENDES = " & codigo & "").SingleOrDefault
            Return Count
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Runs SQL supplied by the caller and expects a single integer value back, such as a COUNT. A
    ''' query with no rows gives 0, and one with several rows throws inside SingleOrDefault, which
    ''' ends as -1.
    ''' </summary>
    Public Function CountItem(sql As String) As Integer
        Dim NumCont As Integer
        Try
            NumCont = banco.Query(Of Integer)(sql).SingleOrDefault
            Return NumCont
        Catch ex As Exception
            ' -1 is returned silently, with no message box, unlike the other count methods.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Executes any statement text the caller passes, not just inserts. It returns True if the
    ''' statement runs without an exception, even when no row was affected, and False otherwise.
    ''' </summary>
    Public Function InsertItem(sql As String) As Boolean
        Try

            banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the rows of one code in another firm of the current company, across every year and
    ''' month. A nonzero result means the code already exists in that firm.
    ''' </summary>
    Public Function VerificaItemClonar(firma As Integer, codigo As Integer) As Integer
        Dim NumCod As Integer
        Try
            NumCod = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI03 " & "WHERE CODEMP = " & Vars.Shared.Empresa & " AND CODFIRMA = " & firma & " AND CODVENDES = " & codigo & "").SingleOrDefault
            Return NumCod
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' Failure returns 1, which reads as "already exists" to a nonzero check.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts every row of the given firm without filtering on company, year or month, so rows of
    ''' any company with that firm number are counted.
    ''' </summary>
    Public Function VerificaItemInexistente(firma As Integer) As Integer
        Dim NumCod As Integer
        Try

            NumCod = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI03 " & "WHERE CODFIRMA = " & firma & "").SingleOrDefault
            Return NumCod
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' Failure returns 1, so a failed check looks like a firm that already has items.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns an Item with only Codigo filled when the code exists in the current period, and
    ''' Nothing when it does not or the query fails. Callers test the result against Nothing.
    ''' </summary>
    Public Function VerificaItemCadastrado(codigo As Integer) As Entities.Item
        Dim NumCod As Entities.Item
        Try

            NumCod = banco.Query(Of Entities.Item)("Select CODVENDES As Codigo " &
            "FROM AFPAI03 " &
            "WHERE CODEMP = " & Vars.Shared.Empresa & " And CODFIRMA = " & Vars.Shared.Firma & " And ANO = " & Vars.Shared.Ano & " And MES = " & Vars.Shared.Mes & " And CODVENDES = " & codigo & "").FirstOrDefault
            Return NumCod
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads two columns of one code for an explicit year and month: INCIRRF lands in the
    ''' IncideINSS property and CODTAB in CodigoTabela. The result is typed Object: the Item,
    ''' Nothing when no row matches, or "" after an error.
    ''' </summary>
    Public Function verificaDescricaoItem(item As Entities.Item, Codigoitem As String, Ano As Integer, Mes As Integer)
        Try
            Dim ListaItem As Entities.Item = banco.Query(Of Entities.Item)("Select INCIRRF As IncideINSS, CODTAB AS CodigoTabela FROM AFPAI03 " &
                                                             "WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And ANO = @ANO And MES = @MES And codvendes = @Codigoitem",
                                                             New With {.EMPRESA = Vars.Shared.Empresa,
                                                                       .FIRMA = Vars.Shared.Firma,
                                                                       .ANO = Ano,
                                                                       .MES = Mes,
                                                                       .Codigoitem = Codigoitem}).FirstOrDefault
            Return ListaItem
        Catch ex As Exception
            MsgBox("Erro ao carregar!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Lists the codes of all active items in the current period, each Item carrying only Codigo.
    ''' There is no ORDER BY, so the order is whatever the database returns.
    ''' </summary>
    Public Function VerificaItemUltimoDoisAnos() As List(Of Entities.Item)
        Try
            Dim objeto As List(Of Entities.Item) = banco.Query(Of Entities.Item)("SELECT CODVENDES AS Codigo FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Ativo = 1",
                                                   New With {.Empresa = Vars.Shared.Empresa,
                                                             .Firma = Vars.Shared.Firma,
                                                             .Ano = Vars.Shared.Ano,
                                                             .Mes = Vars.Shared.Mes}).ToList()

            Return objeto
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Joins the item to the CodigoTabela table through a three-part name, matching codTab to
    ''' Codigo, and returns its Desdet as CodigoDescricao alongside the table's Codigo and
    ''' Descricao. Because it is an INNER JOIN, an item whose codTab has no entry there comes back
    ''' as Nothing, the same as a missing item.
    ''' </summary>
    Public Function GetNome(codigo As String, Ano As Integer, Mes As Integer)
        Try

            Dim Descricao As Entities.Item = banco.Query(Of Entities.Item)("SELECT A3.Desdet as CodigoDescricao, C.Codigo, C.Descricao FROM AFPAI03 A3 " &
                                                                           "INNER JOIN [FolhaAuxiliar].[dbo].CodigoTabela C ON C.Codigo = A3.codTab " &
                                                                           "WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codVendes = @Codigo",
                                                  New With {.Empresa = Vars.Shared.Empresa,
                                                            .Firma = Vars.Shared.Firma,
                                                            .Ano = Ano,
                                                            .Mes = Mes,
                                                            .Codigo = codigo}).FirstOrDefault

            Return Descricao

        Catch ex As Exception
            MsgBox("Erro ao carregar Item do funcionario!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The argument is compared with codvendes, so this looks up an item code and returns that
    ''' row's codtab as an Integer. When no row matches, SingleOrDefault gives 0. Several rows
    ''' throw, which ends in the message box and Nothing.
    ''' </summary>
    Public Function VerificaCodigoTabela(CodigoTabela As Integer)
        Try
            Dim Item As Integer = banco.Query(Of Integer)("SELECT codtab FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND codvendes = @CodigoTabela",
                                                  New With {.Empresa = Vars.Shared.Empresa,
                                                            .Firma = Vars.Shared.Firma,
                                                            .Ano = Vars.Shared.Ano,
                                                            .Mes = Vars.Shared.Mes,
                                                            .CodigoTabela = CodigoTabela}).SingleOrDefault
            Return Item

        Catch ex As Exception
            MsgBox("Erro ao verificar Codigo Tabela!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works in the opposite direction to VerificaCodigoTabela: it finds the item code whose CODTAB
    ''' equals the argument in the current period. No match gives 0, and more than one matching item
    ''' throws inside SingleOrDefault, which leads to the message box and Nothing.
    ''' </summary>
    Public Function VerificaCODTAB(CodigoTabela As String)
        Try
            Dim CODITEM As Integer = banco.Query(Of Integer)("SELECT CODVENDES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = @CODTAB",
                                                  New With {.Empresa = Vars.Shared.Empresa,
                                                            .Firma = Vars.Shared.Firma,
                                                            .Ano = Vars.Shared.Ano,
                                                            .Mes = Vars.Shared.Mes,
                                                            .CODTAB = CodigoTabela}).SingleOrDefault
            Return CODITEM

        Catch ex As Exception
            MsgBox("Erro ao verificar Codigo Tabela!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the item with the highest CODVENDES in the current period, with almost every column
    ''' filled. The descending ORDER BY followed by FirstOrDefault picks the top row. An empty
    ''' period or a failed query returns Nothing, the latter after a message box.
    ''' </summary>
    Public Function Getlast() As Entities.Item
        Try
            Dim tabela As Entities.Item = banco.Query(Of Entities.Item)("SELECT CODVENDES AS Codigo, Prioridade, DESDET, DESRES, Natureza, " &
                                                    "CODTAB, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, GERAL, ANIV_CALC, OPCAO13, " &
                                                    "ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, " &
                                                    "nov_dez, valorintegral, OcultoHollerith, CalculaLicencaMaternidade, UnificaLicencaMaternidade, " &
                                                    "propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, " &
                                                    "TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, " &
                                                    "SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS, incrpps, INCFGTS, INCIRRF, REMUN, " &
                                                    "TetoConstitucional, Rescisao, CodIncSIND, codIncPisPasep, VARIAVEL, VariavelFerias, " &
                                                    "VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, " &
                                                    "BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, RECEITA, CLASSIFICA, Observacao, ItemSistema, " &
                                                    "IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CODVENDES DESC",
                                                  New With {.Empresa = Vars.Shared.Empresa,
                                                            .Firma = Vars.Shared.Firma,
                                                            .Ano = Vars.Shared.Ano,
                                                            .Mes = Vars.Shared.Mes}).FirstOrDefault
            Return tabela
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


#End Region

End Class
