' Queries payroll tables through Dapper on the connection inherited from Connection, returning
' firm header data, item definitions, per-person item values, calculation periods and contribution
' bases. The company filter always comes from [Shared].Empresa, and GetFirma also reads
' [Shared].Firma, Ano and Mes, so callers must set those shared values first; every other filter
' arrives as an argument. Several methods take a table name that is spliced into the SQL text, so
' one query can read differently named tables with the same columns. Every method catches its own
' exceptions, shows a message box and returns Nothing, 0 or 1 instead of throwing, so callers must
' check what comes back.
Imports Dapper
Public Class ManadBusiness
    Inherits Connection


    ''' <summary>
    ''' Pega o nome da Firma
    ''' </summary>
    Function GetFirma() As Manad
        ' Returns one Manad for the firm, year and month held in [Shared], or Nothing when no row
        ' matches or the query fails.
        Try
            Dim f As Manad
            ' The INNER JOIN on the city name drops the firm entirely when its Cidade has no
            ' CidadeIBGE row, while the LEFT JOIN keeps the firm with a null DescricaoLotacao when
            ' its LotacaoTributaria code is missing from Tabela10.
            f = banco.Query(Of Manad)("SELECT A2.NOMFIRMA AS NOME, A2.UF, A2.CEP, A2.CGC AS CNPJ, A2.Codempcei, A2.inscest, CD.CodigoIBGECidade, A2.LotacaoTributaria AS CodigoLotacao, T10.Descricao AS DescricaoLotacao FROM AFPAI02 A2 INNER JOIN FolhaAuxiliar.dbo.CidadeIBGE CD ON CD.Cidade = A2.Cidade LEFT JOIN FolhaAuxiliar.dbo.Tabela10 T10 ON T10.Codigo = A2.LotacaoTributaria WHERE A2.CODEMP = @Empresa AND A2.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes",
                New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault()
            Return f
        Catch ex As Exception
            MsgBox("Erro ao carregar Contribuinte", MsgBoxStyle.Critical, "GetFirma[ManadBusiness]")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every item defined for [Shared].Empresa in the given year and month, across all firms,
    ''' since CODFIRMA is not filtered.
    ''' </summary>
    Function ListItensRubricas(Ano As Integer, Mes As Integer) As List(Of Item)
        Try
            Dim f As List(Of Item)

            ' Both joins are LEFT, so an item with no subelement still appears with null
            ' Subelemento, Geral and ContaFinanceira. The mapping table is matched on the last 8
            ' characters of Categoria, so a Categoria ending in the subelement code links to it.
            Dim Sql As String = "SELECT A3.Codvendes AS Codigo, A3.Desdet AS CodigoDescricao, I.Subelemento, FA.Geral, FA.ContaFinanceira FROM AFPAI03 A3 LEFT JOIN ItemSubelemento I ON I.CODEMP = A3.CODEMP AND I.CODFIRMA = A3.CODFIRMA AND I.ANO = A3.ANO AND I.MES = A3.MES AND I.Item = A3.CODVENDES LEFT JOIN FolhaAuxiliar.dbo.DeParaDespesaFolha19 FA ON RIGHT (FA.Categoria, 8) = I.Subelemento WHERE A3.CODEMP = @Empresa AND A3.Ano = @Ano AND A3.Mes = @Mes"

            f = banco.Query(Of Item)(Sql, New With {.empresa = [Shared].Empresa, .ano = Ano, .mes = Mes}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao listar os Itens", MsgBoxStyle.Critical, "ListItensRubricas")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the item values of one person (chapa) in one movement, together with the incidence
    ''' flags and CODTAB of each item's definition.
    ''' </summary>
    Function BuscaItensFunc(Tabela As String, Codfirma As Integer, Ano As Integer, Mes As Integer, Movto As Integer, chapa As Integer) As List(Of Item)
        Try
            Dim f As List(Of Item)

            ' Tabela is pasted into the FROM clause as alias A12, so the caller chooses which
            ' movement table is read. The INNER JOIN drops any value whose item has no AFPAI03 row
            ' for the same company, firm, year and month.
            Dim Sql As String = "SELECT A12.Codvendes AS codigo, A12.valvendes AS valor, A3.INCINSS AS IncideINSS, A3.INCIRRF AS IncideIRRF, A3.incrpps AS IncideRPPS, A3.incfgts AS IncideFGTS, A3.CODTAB AS CodigoTabela FROM " & Tabela & " A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODVENDES = A12.CODVENDES AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Chapa"

            f = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, .Firma = Codfirma, Ano, Mes, .Movimento = Movto, .Chapa = chapa}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao listar os Itens do funcionário atual", MsgBoxStyle.Critical, "BuscaItensFunc")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads item values from CalculoAutonomo, where the chapa argument is matched against CodAut;
    ''' only Codigo and Valor are filled, so incidence fields of each Item keep their defaults.
    ''' </summary>
    Function BuscaItensAutonomo(Codfirma As Integer, Ano As Integer, Mes As Integer, chapa As Integer) As List(Of Item)
        Try
            Dim f As List(Of Item)

            ' Valor > 0 leaves out zero and negative amounts, so an item with no value never
            ' appears.
            Dim Sql As String = "SELECT codvendes AS Codigo, Valor FROM CalculoAutonomo WHERE CodEmp = @Empresa AND Codfirma = @Firma AND Ano = @Ano AND Mes = @Mes AND CodAut = @Chapa AND Valor > 0"

            f = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, .Firma = Codfirma, Ano, Mes, .Chapa = chapa}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao listar os Itens do funcionário atual", MsgBoxStyle.Critical, "BuscaItensFunc")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns each item code found in the given table for the company and year, one row per code
    ''' in ascending order, across all months and firms.
    ''' </summary>
    Function ItensCalculados(Ano As Integer, tabela As String) As List(Of Item)
        Try
            Dim f As List(Of Item)

            Dim Sql As String = "Select DISTINCT A12.Codvendes As Codigo FROM " & tabela & " A12 LEFT JOIN AFPAI03 A3 On A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa And A12.ANO = @Ano ORDER BY A12.CODVENDES"

            f = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, Ano}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao listar os Itens", MsgBoxStyle.Critical, "ItensCalculados")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns one subelement row for an item, or Nothing when the item has no ItemSubelemento row
    ''' or the query fails.
    ''' </summary>
    Function SubelementosItensCalculados(DeParaTabela As String, Item As Integer) As Item
        Try
            Dim F As Item

            ' DeParaTabela names the mapping table inside FolhaAuxiliar.dbo, pasted into the SQL
            ' text. Year and month are not filtered, so rows from every period are considered.
            Dim Sql As String = "SELECT DISTINCT I.Subelemento, I.item, I.CODFIRMA, FA.Geral, FA.ContaFinanceira FROM ItemSubelemento I LEFT JOIN FolhaAuxiliar.dbo." & DeParaTabela & " FA ON RIGHT (FA.Categoria, 8) = I.Subelemento LEFT JOIN AFPAI03 A3 ON A3.CODVENDES = I.Item WHERE I.CODEMP = @Empresa AND I.Item = @Item ORDER BY I.CODFIRMA"
            ' ORDER BY CODFIRMA with FirstOrDefault keeps the row of the lowest firm code when
            ' several firms map the item.
            F = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, Item}).FirstOrDefault
            Return F
        Catch ex As Exception
            MsgBox("Erro ao buscar subelementos", MsgBoxStyle.Critical, "SubelementosItensCalculados")
            Return Nothing
        End Try
    End Function
    Function DataCriacaoItem(Item As Integer) As Item
        Try
            Dim I As Item
            ' The month minimum is taken within the earliest year, so the pair is the first stored
            ' period. For example, rows 2019/11 and 2020/03 give Ano 2019 and Mes 11.
            Dim Sql As String = "SELECT MIN (MES) AS Mes, MIN (ANO) AS Ano FROM AFPAI03 WHERE CODEMP = @Empresa AND CODVENDES = @Item AND ANO = (SELECT MIN (ANO) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODVENDES = @Item)"
            ' An aggregate without GROUP BY yields one row even when the item is absent, so that
            ' row carries null Mes and Ano instead of there being no row.
            I = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, Item}).FirstOrDefault
            Return I
        Catch ex As Exception
            MsgBox("Erro ao pegar datas de criacao dos itens", MsgBoxStyle.Critical, "DataCriacaoItem")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns Desdet for the item in that company, year and month, or Nothing when the item is not
    ''' defined in that month.
    ''' </summary>
    Function DescricaoItem(ano As Integer, mes As Integer, Item As Integer) As String
        Try
            Dim D As String
            ' The year and the month are filtered, so the description of the requested month is
            ' returned.
            Dim Sql As String = "SELECT Desdet AS CodigoDescricao FROM AFPAI03 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes AND CODVENDES = @Item"
            D = banco.Query(Of String)(Sql, New With {[Shared].Empresa, .Ano = ano, .Mes = mes, Item}).FirstOrDefault
            Return D
        Catch ex As Exception
            MsgBox("Erro ao pegar datas de criacao dos itens", MsgBoxStyle.Critical, "DataCriacaoItem")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the earliest Ano and Mes stored in AFPAI07A for the given chapa, read the same way
    ''' as DataCriacaoItem.
    ''' </summary>
    Function DataAutonomo(autonomo As Integer) As Item
        Try
            Dim I As Item
            ' As in DataCriacaoItem, the month minimum is taken within the earliest
            ' year.
            Dim Sql As String = "SELECT MIN (Ano) AS Ano, MIN (MES) AS Mes FROM AFPAI07A WHERE CODEMP = @Empresa AND CHAPA = @chapa AND Ano = (SELECT MIN (Ano) FROM AFPAI07A WHERE CODEMP = @Empresa AND CHAPA = @chapa)"
            I = banco.Query(Of Item)(Sql, New With {[Shared].Empresa, .chapa = autonomo}).FirstOrDefault
            Return I
        Catch ex As Exception
            MsgBox("Erro ao pegar datas de criacao dos itens", MsgBoxStyle.Critical, "DataCriacaoItem")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the movements of the company from the start period through the end period, both ends
    ''' included, with the table name of each movement's calculation type.
    ''' </summary>
    Function BuscaTpCalc(AnoIni As Integer, MesIni As Integer, AnoFim As Integer, MesFim As Integer) As List(Of Manad)
        Try
            Dim F As List(Of Manad)
            ' Each period becomes Ano * 100 + Mes so a range crossing a year boundary compares as
            ' one number. For example, Ano 1 Mes 11 to Ano 2 Mes 2 gives 111 to 202; Ano 1 Mes 12
            ' (112) and Ano 2 Mes 1 (201) fall inside, while Ano 2 Mes 3 (203) does not. The LEFT
            ' JOIN keeps a movement whose type has no TipoCalculo row, with a null Tabela.
            Dim Sql As String = "SELECT M.IDTipoCalculo, M.CodFirma, TC.Tabela, M.Ano, M.Mes, M.Pagamento, M.Movto FROM Movimento M LEFT JOIN TipoCalculo TC ON TC.ID = M.IDTipoCalculo WHERE CodEmp = @Empresa AND ( Ano * 100 + Mes >= @Anoini * 100 + @Mesini AND Ano * 100 + Mes <= @Anofim * 100 + @Mesfim ) ORDER BY M.Ano, M.Mes, M.CodFirma"
            F = banco.Query(Of Manad)(Sql, New With {[Shared].Empresa, .Anoini = AnoIni, .Mesini = MesIni, .Anofim = AnoFim, .Mesfim = MesFim}).ToList
            Return F
        Catch ex As Exception
            MsgBox("Erro ao buscar tipo de calculo", MsgBoxStyle.Critical, "BuscaTpCalc")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns each item value from AFPAI12 for one person and movement, ordered by item code;
    ''' codigo is compared with CHAPA.
    ''' </summary>
    Function VerificaIRRF(codigo As String, Ano As Integer, Mes As Integer, codfirma As Integer, movto As Integer) As List(Of Calculo)
        Try
            Dim f As List(Of Calculo)
            Dim SQL As String

            SQL = "Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI12 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES "
            f = banco.Query(Of Calculo)(SQL, New With {[Shared].Empresa, .Firma = codfirma, Ano, Mes, .Movimento = movto, codigo}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao buscar base IRRF!", MsgBoxStyle.Critical, "VerificaIRRF")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as VerificaIRRF, read from AFPAI20 instead of AFPAI12.
    ''' </summary>
    Function VerificaIRRFRec(codigo As String, Ano As Integer, Mes As Integer, codfirma As Integer, movto As Integer) As List(Of Calculo)
        Try
            Dim f As List(Of Calculo)
            Dim SQL As String

            SQL = "Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI20 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES "
            f = banco.Query(Of Calculo)(SQL, New With {[Shared].Empresa, .Firma = codfirma, Ano, Mes, .Movimento = movto, codigo}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao buscar base IRRF!", MsgBoxStyle.Critical, "VerificaIRRFRec")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as VerificaIRRF, read from AFPAI16 instead of AFPAI12.
    ''' </summary>
    Function VerificaIRRF_13(codigo As String, Ano As Integer, Mes As Integer, codfirma As Integer, movto As Integer) As List(Of Calculo)
        Try
            Dim f As List(Of Calculo)
            Dim SQL As String

            SQL = "Select CODVENDES As Item, VALVENDES As Valor FROM AFPAI16 WHERE CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Codigo And MOVTO = @Movimento ORDER BY CODVENDES "
            f = banco.Query(Of Calculo)(SQL, New With {[Shared].Empresa, .Firma = codfirma, Ano, Mes, .Movimento = movto, codigo}).ToList
            Return f
        Catch ex As Exception
            MsgBox("Erro ao buscar base IRRF!", MsgBoxStyle.Critical, "VerificaIRRF_13")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts items of the firm in the given year and month whose CODTAB is '21', so a result above
    ''' zero means at least one exists.
    ''' </summary>
    Function VerificaExisteIRRFSob13Separado(Ano As Integer, Mes As Integer, codfirma As Integer) As Integer
        Try
            Dim Sql As String = "SELECT COUNT(*) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '21'"
            Dim I As Integer
            ' COUNT(*) always returns exactly one row, so SingleOrDefault cannot meet several rows
            ' here.
            I = banco.Query(Of Integer)(Sql, New With {[Shared].Empresa, .Firma = codfirma, Ano, Mes}).SingleOrDefault

            Return I
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' On failure it returns 1, so a caller testing for a count above zero treats an error
            ' the same as an existing item.
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Returns the INCIRRF flag and CODTAB of one item in the given firm and period, or Nothing
    ''' when the item is not defined there.
    ''' </summary>
    Function verificaDescricaoItem(Codigoitem As String, Ano As Integer, Mes As Integer, codfirma As Integer) As Item
        Try
            Dim F As Item

            ' The IRRF flag goes into IncideINSS: ManadForm's IRRF base for K250 reads it there.
            Dim Sql As String = "SELECT INCIRRF AS IncideINSS, CODTAB AS CodigoTabela FROM AFPAI03 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND codvendes = @Codigoitem"
            F = banco.Query(Of Item)(Sql, New With {.empresa = [Shared].Empresa, .firma = codfirma, .ano = Ano, .mes = Mes, .codigoItem = Codigoitem}).FirstOrDefault
            Return F
        Catch ex As Exception
            MsgBox("Erro ao carregar!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the Baseprev of one person in one movement, or 0 when no row matches, since
    ''' FirstOrDefault of Decimal gives 0.
    ''' </summary>
    Function BuscaBasePrev(tipocalc As Integer, codigo As Integer, codfirma As Integer, Ano As Integer, Mes As Integer, movto As Integer) As Decimal
        Try
            Dim B As Decimal

            ' Calculation types 20, 21 and 22 read VALORES_13; every other type reads VALORES with
            ' the same filters.
            If tipocalc = 20 Or tipocalc = 21 Or tipocalc = 22 Then
                Dim Sql As String = "SELECT Baseprev FROM VALORES_13 WHERE Chapa = @Codigo AND CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @movto"
                B = banco.Query(Of Decimal)(Sql, New With {.Codigo = codigo, [Shared].Empresa, .Firma = codfirma, Ano, Mes, movto}).FirstOrDefault
            Else
                Dim Sql As String = "SELECT Baseprev FROM VALORES WHERE Chapa = @Codigo AND CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @movto"
                B = banco.Query(Of Decimal)(Sql, New With {.Codigo = codigo, [Shared].Empresa, .Firma = codfirma, Ano, Mes, movto}).FirstOrDefault
            End If

            Return B
        Catch ex As Exception
            MsgBox("Erro ao buscar base da previdencia social!", MsgBoxStyle.Critical, "BuscaBasePrev")
            ' Nothing becomes 0 as a Decimal, so a failed query cannot be told apart from a
            ' missing base.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up ChapaFirma2 for a given ChapaFirma1 in the named table.
    ''' </summary>
    Function GetTrocaDeChapas(tabela As String, chapa As Integer) As Integer
        Try
            Dim F As Integer
            ' The table name is wrapped in brackets inside the SQL text, so a name holding spaces
            ' still works as one identifier.
            Dim Sql As String = "Select ChapaFirma2 FROM [" & tabela & "] Where ChapaFirma1 = @Chapa"
            F = banco.Query(Of Integer)(Sql, New With {chapa}).FirstOrDefault
            Return F
        Catch ex As Exception
            MsgBox("Erro ao encontrar chapa de firma diferente", MsgBoxStyle.Critical, "GetTrocaDeChapas")
            ' Returns 0 here and also when no row matches, so callers see the same 0 for a missing
            ' entry and for a failure.
            Return 0
        End Try
    End Function
End Class
