' Reads and writes item rows of table AFPAI03, each keyed by CODEMP, CODFIRMA, ANO, MES and
' CODVENDES, plus a RelacaoItem table that maps an item code to a new code. Most methods take that
' key from the Empresa, Firma, Ano and Mes values and run SQL through Dapper on the banco
' connection. The two eSocial updates and ListManutencao take year and month as arguments instead.
' The relation methods work as a set: CriaRelacaoItemTable runs first, VerificaRelacao then
' chooses between InsertRelacao and UpdateRelacao, and GetItensFirma2 reads the mapping back.
' Every method catches its own exceptions and turns them into Nothing, False, 0 or 1, and only
' some of them show a message box.
Imports Dapper
Imports MySql.Data.MySqlClient

Partial Public Class ItemBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the code and detailed description of every firm 1 item for the current Ano and Mes,
    ''' with no filter on company. Ano and Mes are placed straight into the SQL text. Any failure
    ''' returns Nothing rather than an empty list, so callers must test for Nothing.
    ''' </summary>
    Public Function GetItensFirma1() As List(Of Item)
        Try
            Dim lista As List(Of Item) = banco.Query(Of Item)("select codvendes as Codigo, desdet as Descricao from afpai03 where codfirma = 1 and ano = " & Ano & " and mes = " & Mes).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists firm 2 items for the current Ano and Mes with a proposed target code in NovoCodigo.
    ''' ISNULL takes a saved RelacaoItem mapping first and otherwise the firm 1 item with the same
    ''' company, period and code. For example, item 105 mapped to 230 gives 230, an unmapped 105
    ''' that also exists in firm 1 gives 105, and an unmapped code absent from firm 1 gives null.
    ''' The RelacaoItem join ignores period, so one mapping applies to every month. If RelacaoItem
    ''' does not exist the query fails and Nothing is returned.
    ''' </summary>
    Public Function GetItensFirma2() As List(Of Item)
        Try
            Dim lista As List(Of Item) = banco.Query(Of Item)("SELECT f2.codvendes AS Codigo, f2.desdet AS Descricao, isnull(r.NovoCodigo, f1.codvendes) as NovoCodigo FROM afpai03 f2 LEFT JOIN afpai03 f1 ON f1.codemp = f2.codemp AND f1.codfirma = 1 AND f1.ano = f2.ano AND f1.mes = f2.mes AND f1.codvendes = f2.codvendes LEFT JOIN RelacaoItem r on f2.codvendes = r.codigo WHERE f2.codfirma = 2 AND f2.ano = " & Ano & " AND f2.mes = " & Mes).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding an Integer. It is the count
    ''' of matching sysobjects rows when the table already exists, otherwise whatever Execute
    ''' reports for the CREATE TABLE. After a failure it is 0, and the full exception text is shown.
    ''' The primary key on Codigo allows at most one NovoCodigo per code, which the other relation
    ''' methods depend on.
    ''' </summary>
    Public Function CriaRelacaoItemTable()
        Try
            ' Looks the table up in the SQL Server catalog first, because running CREATE TABLE on
            ' an existing table would throw and land in the Catch.
            Dim existe As Integer = banco.Query(Of Integer)("select count(*) from sysobjects where Upper(name) = 'RelacaoItem'").SingleOrDefault
            If existe = 0 Then
                existe = banco.Execute("CREATE TABLE RelacaoItem (Codigo int, NovoCodigo int, Primary Key (Codigo))")
            End If
            Return existe
        Catch ex As Exception
            MsgBox("Erro ao criar tabela de relação de itens!" & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Public Function InsertRelacao(item As Item) As Boolean
        Try
            Dim escrito = banco.Execute("INSERT INTO RelacaoItem (Codigo, NovoCodigo) values (@Codigo, @NovoCodigo)", item)
            Return (escrito)
        Catch ex As Exception
            MsgBox("Erro ao inserir!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one full AFPAI03 row for the current company, firm, year and month. CODVENDES comes
    ''' from item.Codigo and every other column from the item property of the same name. The column
    ''' list and the VALUES list are matched by position, so a new column must be added to both at
    ''' the same place. Returns True whenever no exception occurs; any error gives False with no
    ''' message.
    ''' </summary>
    Public Function Insert(item As Item) As Boolean
        Try
            ' Sent as ISO 8601 text, which the server reads the same under any date format.
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Key values, user, machine and time are concatenated as literals. Each single quote
            ' in the user name is doubled, so a name containing an apostrophe stays one string
            ' literal.
            banco.Execute("INSERT INTO AFPAI03 ( " &
                "CODEMP, CODFIRMA, ANO, MES, CODVENDES, Prioridade, DESDET, DESRES, Natureza, CodTab, natRubr, TipoVerba, Ativo, GeraAudesp, " &
                "LANC, Geral, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, " &
                "valorintegral, ocultohollerith, calculalicencamaternidade, unificalicencamaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, " &
                "AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase, " &
                "ProporcionalFeriasLicencaPremio, INCINSS, INCrpps, INCFGTS, INCIRRF, TetoConstitucional, REMUN, Rescisao, codIncSIND, codIncPisPasep, " &
                "VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, " &
                "BREMUN, Receita, CancelaEmpenho, CLASSIFICA, Observacao, SubElemento, IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao, Usuario, Maquina, DataHora ) VALUES ( " &
                Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @Codigo, @Prioridade, @DESDET, @DESRES, @Natureza, @CodTab, " &
                "@natRubr, @TipoVerba, @Ativo, @GeraAudesp, @LANC, @Geral, @ANIV_CALC, @OPCAO13, @ANIV_VINCULO_01, @ANIV_VINCULO_02, @ANIV_VINCULO_03, " &
                "@Admissao, @jan_fev, @horas_mes13, @nov_dez, @valorintegral, @ocultohollerith, @calculalicencamaternidade, @unificalicencamaternidade, " &
                "@propts, @CalculaAuxilioDoenca, @UnificaAuxilioDoenca, @AuxDoencaAcidTrabalho, @Transparencia, @TransparenciaBruto, @MargemCons, @MargemComp, " &
                "@Atuarial, @RecalcularBP, @Recalcular, @Siope, @SalarioBase, @ProporcionalFeriasLicencaPremio, @INCINSS, @INCrpps, @INCFGTS, @INCIRRF, " &
                "@TetoConstitucional, @REMUN, @Rescisao, @codIncSIND, @codIncPisPasep, @VARIAVEL, @VariavelFerias, @VariavelLP, @SalarioMaternidade, " &
                "@CALC_AFASTADO, @Proporcional, @BaseSalarioMinimo, @BaseAnterior, @BaseCargoEfetivo, @BREMUN, @Receita, @CancelaEmpenho, @CLASSIFICA, " &
                "@Observacao, @SubElemento, @IncorporarSB, @NaoCalcula12,@eConsignadoBanco,@ItemPensao, '" & Replace(Usuario, "'", "''") & "', '" &
                Environment.MachineName & "', '" & dataHora & "' )", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every non-key column of the row matching the current company, firm, year, month
    ''' and item.Codigo. It stamps Usuario, Maquina and DataHora the same way Insert does. The
    ''' result is True even when no row matched, because the affected count from Execute is not
    ''' read.
    ''' </summary>
    Public Function Update(item As Item) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("UPDATE AFPAI03 SET DESDET = @DESDET, DESRES = @DESRES, Prioridade = @Prioridade, Natureza = @Natureza, CodTab = @CodTab, " &
                          "natRubr = @natRubr, TipoVerba = @TipoVerba, Ativo = @Ativo, GeraAudesp = @GeraAudesp, LANC = @LANC, Geral = @Geral, " &
                          "ANIV_CALC = @ANIV_CALC, OPCAO13 = @OPCAO13, ANIV_VINCULO_01 = @ANIV_VINCULO_01, ANIV_VINCULO_02 = @ANIV_VINCULO_02, " &
                          "ANIV_VINCULO_03 = @ANIV_VINCULO_03, Admissao = @Admissao, jan_fev = @jan_fev, horas_mes13 = @horas_mes13, " &
                          "nov_dez = @nov_dez, valorintegral = @valorintegral, ocultohollerith = @ocultohollerith, calculalicencamaternidade = @calculalicencamaternidade, " &
                          "unificalicencamaternidade = @unificalicencamaternidade, propts = @propts, CalculaAuxilioDoenca = @CalculaAuxilioDoenca, " &
                          "UnificaAuxilioDoenca = @UnificaAuxilioDoenca, AuxDoencaAcidTrabalho = @AuxDoencaAcidTrabalho, Transparencia = @Transparencia, " &
                          "TransparenciaBruto = @TransparenciaBruto, MargemCons = @MargemCons, MargemComp = @MargemComp, Atuarial = @Atuarial, " &
                          "RecalcularBP = @RecalcularBP, Recalcular = @Recalcular, Siope = @Siope, SalarioBase = @SalarioBase, " &
                          "ProporcionalFeriasLicencaPremio = @ProporcionalFeriasLicencaPremio, INCINSS = @INCINSS, INCrpps = @INCrpps, INCFGTS = @INCFGTS, " &
                          "INCIRRF = @INCIRRF, TetoConstitucional = @TetoConstitucional, REMUN = @REMUN, Rescisao = @Rescisao, codIncSIND = @codIncSIND, " &
                          "codIncPisPasep = @codIncPisPasep, VARIAVEL = @VARIAVEL, VariavelFerias = @VariavelFerias, VariavelLP = @VariavelLP, " &
                          "SalarioMaternidade = @SalarioMaternidade, CALC_AFASTADO = @CALC_AFASTADO, Proporcional = @Proporcional, " &
                          "BaseSalarioMinimo = @BaseSalarioMinimo, BaseAnterior = @BaseAnterior, BaseCargoEfetivo = @BaseCargoEfetivo, BREMUN = @BREMUN, " &
                          "Receita = @Receita, CancelaEmpenho = @CancelaEmpenho, CLASSIFICA = @CLASSIFICA, Observacao = @Observacao, " &
                          "SubElemento = @SubElemento, IncorporarSB = @IncorporarSB, NaoCalcula12 = @NaoCalcula12,eConsignadoBanco = @eConsignadoBanco, ItemPensao = @itempensao, Usuario = '" & Replace(Usuario, "'", "''") & "', " &
                          "Maquina = '" & Environment.MachineName & "', DataHora = '" & dataHora & "' WHERE CODEMP = " &
                          Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CODVENDES = @Codigo", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deactivates rather than deletes: only Ativo is set to 0 for the given code in the current
    ''' period. The row stays in the results of List, whose query has no Ativo condition. Returns
    ''' True unless an exception occurs, whether or not a row matched.
    ''' </summary>
    Public Function UpdateInativar(codigo As Integer) As Boolean
        Try
            banco.Execute("UPDATE AFPAI03 SET Ativo = 0 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes &
                " AND CODVENDES = " & codigo & " ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes the target code of an existing mapping. Unlike Update, the affected-row count is
    ''' returned as Boolean, so a Codigo with no RelacaoItem row gives False without raising an
    ''' error.
    ''' </summary>
    Public Function UpdateRelacao(item As Item) As Boolean
        Try
            Dim escrito = banco.Execute("UPDATE RelacaoItem set NovoCodigo = @NovoCodigo where Codigo = @Codigo", item)
            Return (escrito)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets NatRubr on every row with this year, month and CODVENDES across all companies and
    ''' firms, because CODEMP and CODFIRMA are not in the WHERE clause. The Ano and Mes parameters
    ''' hide the Ano and Mes names used by the other methods (Visual Basic names ignore case), so
    ''' the arguments are used, not the current period. Returns True unless an exception occurs.
    ''' </summary>
    Public Function UpdateeSocialCodVendes(natureza As Integer, Ano As Integer, Mes As Integer, CodVendes As Integer) As Boolean
        Try
            Dim escrito = banco.Execute("UPDATE AFPAI03 SET NatRubr = " & natureza & " WHERE ANO = " & Ano & " AND MES = " & Mes & " AND CODVENDES = " & CodVendes & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like UpdateeSocialCodVendes but selects rows by CODTAB, which is bound as a parameter.
    ''' Nothing is sent as an empty string, so it matches rows whose CODTAB is empty text. A null
    ''' would not work here, since an equality test against null matches no row in SQL.
    ''' </summary>
    Public Function UpdateeSocialCodTab(natureza As Integer, Ano As Integer, Mes As Integer, CodTab As String) As Boolean
        Try
            Dim escrito = banco.Execute("UPDATE AFPAI03 SET NatRubr = " & natureza & " WHERE ANO = " & Ano & " AND MES = " & Mes & " AND CODTAB = @CodTab", New With {.CodTab = If(CodTab, "")})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns how many RelacaoItem rows hold item.Codigo, which is 0 or 1 because Codigo is the
    ''' primary key. On failure it shows a message and returns 1. A caller choosing between
    ''' InsertRelacao (on 0) and UpdateRelacao (otherwise) therefore takes the update path after an
    ''' error.
    ''' </summary>
    Public Function VerificaRelacao(item As Item) As Integer
        Try
            Dim existe As Integer = banco.Query(Of Integer)("select count(*) from RelacaoItem where Codigo = @Codigo", item).SingleOrDefault
            Return (existe)
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Loads every item of the current company, firm and year for the month passed in, or for the
    ''' current month when none is given. Dapper fills Item properties by column name, which is why
    ''' many columns carry an AS alias. The LEFT JOINs to AFWAI08, AFWAI09 and itembasecalculo use
    ''' the full five-part key. Items without rows in those tables still appear with those fields
    ''' empty, and several matching rows in one table repeat the item once per row.
    ''' </summary>
    Public Function List(Optional mes As Integer? = Nothing) As List(Of Item)
        Try
            Dim lista As New List(Of Item)
            ' mes is a Nullable(Of Integer); the two branches run the same SQL and differ only in
            ' where the month comes from.
            If mes IsNot Nothing Then
                lista = banco.Query(Of Item)("SELECT A3.CODVENDES AS Codigo, A3.DESRES AS Descricao, A3.LANC AS Lancamento, A3.GERAL, " &
                                             "A3.CODTAB AS CodigoTabela, A3.ANIV_CALC AS CalculaAniversario, A3.INCINSS AS IncideINSS, " &
                                             "A3.incrpps AS IncideRPPS, A3.INCIRRF AS IncideIRRF, A3.INCFGTS AS IncideFGTS, A3.BREMUN, " &
                                             "A3.RecalcularBP, A3.VARIAVEL, A3.valorintegral, AW8.VALOR AS ValorReferencia, AW9.OPERADOR, " &
                                             "AW9.QTD AS Divisor, AW9.VARIAVEL AS VariavelFormula, AW9.PORC AS Porcentagem, IBC.parametro, " &
                                             "A3.VariavelLP AS VariavelLicencaPremio, A3.VariavelFerias, A3.AuxDoencaAcidTrabalho, " &
                                             "A3.UnificaAuxilioDoenca, A3.unificalicencamaternidade, A3.propts AS ProporcionalTempoServico, " &
                                             "A3.ProporcionalFeriasLicencaPremio, A3.horas_mes13, A3.SalarioMaternidade, A3.CALC_AFASTADO AS CalculaAfastado, " &
                                             "A3.DESDET, A3.OPCAO13 AS OP13, A3.Rescisao, A3.calculalicencamaternidade, A3.CalculaAuxilioDoenca, " &
                                             "A3.BaseAnterior, A3.BaseCargoEfetivo, A3.Proporcional, A3.jan_fev AS CaculaJaneiroFevereiro, " &
                                             "A3.nov_dez AS CalculaNovembroDezembro, A3.Admissao, A3.ANIV_VINCULO_01, A3.ANIV_VINCULO_02, " &
                                             "A3.ANIV_VINCULO_03, AW8.ReferenciaSal AS ReferenciaSalarial, A3.recalcular, A3.TetoConstitucional, " &
                                             "A3.calcular99, A3.Prioridade, A3.IncorporarSB, A3.NaoCalcula12, A3.natRubr, A3.Ferias,A3.ItemPensao " &
                                             "FROM AFPAI03 A3 LEFT JOIN AFWAI08 AW8 ON A3.CODEMP = AW8.CODEMP AND A3.CODFIRMA = AW8.CODFIRMA " &
                                             "AND A3.ANO = AW8.ANO AND A3.MES = AW8.MES AND A3.CODVENDES = AW8.CODVENDES LEFT JOIN AFWAI09 AW9 " &
                                             "ON A3.CODEMP = AW9.CODEMP AND A3.CODFIRMA = AW9.CODFIRMA AND A3.ANO = AW9.ANO AND A3.MES = AW9.MES " &
                                             "AND A3.CODVENDES = AW9.CODVENDES LEFT JOIN itembasecalculo IBC ON A3.CODEMP = IBC.codemp " &
                                             "AND A3.CODFIRMA = IBC.codfirma AND A3.ANO = IBC.ano AND A3.MES = IBC.mes AND A3.CODVENDES = IBC.codvendes " &
                                             "WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes", New With {
                                             .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = mes}).ToList
            Else
                ' Inside this method the parameter mes hides the name Mes, because Visual Basic
                ' names ignore case. This branch therefore names [Shared].Mes explicitly to get a
                ' month other than the missing argument.
                lista = banco.Query(Of Item)("SELECT A3.CODVENDES AS Codigo, A3.DESRES AS Descricao, A3.LANC AS Lancamento, A3.GERAL, " &
                                             "A3.CODTAB AS CodigoTabela, A3.ANIV_CALC AS CalculaAniversario, A3.INCINSS AS IncideINSS, " &
                                             "A3.incrpps AS IncideRPPS, A3.INCIRRF AS IncideIRRF, A3.INCFGTS AS IncideFGTS, A3.BREMUN, " &
                                             "A3.RecalcularBP, A3.VARIAVEL, A3.valorintegral, AW8.VALOR AS ValorReferencia, AW9.OPERADOR, " &
                                             "AW9.QTD AS Divisor, AW9.VARIAVEL AS VariavelFormula, AW9.PORC AS Porcentagem, IBC.parametro, " &
                                             "A3.VariavelLP AS VariavelLicencaPremio, A3.VariavelFerias, A3.AuxDoencaAcidTrabalho, " &
                                             "A3.UnificaAuxilioDoenca, A3.unificalicencamaternidade, A3.propts AS ProporcionalTempoServico, " &
                                             "A3.ProporcionalFeriasLicencaPremio, A3.horas_mes13, A3.SalarioMaternidade, A3.CALC_AFASTADO AS CalculaAfastado, " &
                                             "A3.DESDET, A3.OPCAO13 AS OP13, A3.Rescisao, A3.calculalicencamaternidade, A3.CalculaAuxilioDoenca, " &
                                             "A3.BaseAnterior, A3.BaseCargoEfetivo, A3.Proporcional, A3.jan_fev AS CaculaJaneiroFevereiro, " &
                                             "A3.nov_dez AS CalculaNovembroDezembro, A3.Admissao, A3.ANIV_VINCULO_01, A3.ANIV_VINCULO_02, " &
                                             "A3.ANIV_VINCULO_03, AW8.ReferenciaSal AS ReferenciaSalarial, A3.recalcular, A3.TetoConstitucional, " &
                                             "A3.calcular99, A3.Prioridade, A3.IncorporarSB, A3.NaoCalcula12, A3.natRubr, A3.Ferias,A3.ItemPensao " &
                                             "FROM AFPAI03 A3 LEFT JOIN AFWAI08 AW8 ON A3.CODEMP = AW8.CODEMP AND A3.CODFIRMA = AW8.CODFIRMA " &
                                             "AND A3.ANO = AW8.ANO AND A3.MES = AW8.MES AND A3.CODVENDES = AW8.CODVENDES LEFT JOIN AFWAI09 AW9 " &
                                             "ON A3.CODEMP = AW9.CODEMP AND A3.CODFIRMA = AW9.CODFIRMA AND A3.ANO = AW9.ANO AND A3.MES = AW9.MES " &
                                             "AND A3.CODVENDES = AW9.CODVENDES LEFT JOIN itembasecalculo IBC ON A3.CODEMP = IBC.codemp " &
                                             "AND A3.CODFIRMA = IBC.codfirma AND A3.ANO = IBC.ano AND A3.MES = IBC.mes AND A3.CODVENDES = IBC.codvendes " &
                                             "WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes", New With {
                                             .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes}).ToList
            End If
            ' A period with no items yields an empty list; only an exception yields Nothing.
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as List, but year and month come from the arguments, which hide the Ano
    ''' and Mes names used elsewhere. Company and firm still come from the current context, so a
    ''' caller can read another period without changing those values.
    ''' </summary>
    Public Function ListManutencao(ano As Integer, mes As Integer) As List(Of Item)
        Try
            Dim lista As New List(Of Item)

            lista = banco.Query(Of Item)("SELECT A3.CODVENDES AS Codigo, A3.DESRES AS Descricao, A3.LANC AS Lancamento, A3.GERAL, " &
                                             "A3.CODTAB AS CodigoTabela, A3.ANIV_CALC AS CalculaAniversario, A3.INCINSS AS IncideINSS, " &
                                             "A3.incrpps AS IncideRPPS, A3.INCIRRF AS IncideIRRF, A3.INCFGTS AS IncideFGTS, A3.BREMUN, " &
                                             "A3.RecalcularBP, A3.VARIAVEL, A3.valorintegral, AW8.VALOR AS ValorReferencia, AW9.OPERADOR, " &
                                             "AW9.QTD AS Divisor, AW9.VARIAVEL AS VariavelFormula, AW9.PORC AS Porcentagem, IBC.parametro, " &
                                             "A3.VariavelLP AS VariavelLicencaPremio, A3.VariavelFerias, A3.AuxDoencaAcidTrabalho, " &
                                             "A3.UnificaAuxilioDoenca, A3.unificalicencamaternidade, A3.propts AS ProporcionalTempoServico, " &
                                             "A3.ProporcionalFeriasLicencaPremio, A3.horas_mes13, A3.SalarioMaternidade, A3.CALC_AFASTADO AS CalculaAfastado, " &
                                             "A3.DESDET, A3.OPCAO13 AS OP13, A3.Rescisao, A3.calculalicencamaternidade, A3.CalculaAuxilioDoenca, " &
                                             "A3.BaseAnterior, A3.BaseCargoEfetivo, A3.Proporcional, A3.jan_fev AS CaculaJaneiroFevereiro, " &
                                             "A3.nov_dez AS CalculaNovembroDezembro, A3.Admissao, A3.ANIV_VINCULO_01, A3.ANIV_VINCULO_02, " &
                                             "A3.ANIV_VINCULO_03, AW8.ReferenciaSal AS ReferenciaSalarial, A3.recalcular, A3.TetoConstitucional, " &
                                             "A3.calcular99, A3.Prioridade, A3.IncorporarSB, A3.NaoCalcula12, A3.natRubr, A3.Ferias,A3.ItemPensao " &
                                             "FROM AFPAI03 A3 LEFT JOIN AFWAI08 AW8 ON A3.CODEMP = AW8.CODEMP AND A3.CODFIRMA = AW8.CODFIRMA " &
                                             "AND A3.ANO = AW8.ANO AND A3.MES = AW8.MES AND A3.CODVENDES = AW8.CODVENDES LEFT JOIN AFWAI09 AW9 " &
                                             "ON A3.CODEMP = AW9.CODEMP AND A3.CODFIRMA = AW9.CODFIRMA AND A3.ANO = AW9.ANO AND A3.MES = AW9.MES " &
                                             "AND A3.CODVENDES = AW9.CODVENDES LEFT JOIN itembasecalculo IBC ON A3.CODEMP = IBC.codemp " &
                                             "AND A3.CODFIRMA = IBC.codfirma AND A3.ANO = IBC.ano AND A3.MES = IBC.mes AND A3.CODVENDES = IBC.codvendes " &
                                             "WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes", New With {
                                             .Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes}).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns code, description, firm and REMUN for each item of the current company, firm, year
    ''' and month. Results are ordered by CODVENDES, so the sequence is the same on every call. Any
    ''' failure returns Nothing.
    ''' </summary>
    Public Function ListItemSelecao() As List(Of Item)
        Try
            Dim lista As List(Of Item) = banco.Query(Of Item)("SELECT codvendes AS Codigo, desdet AS Descricao, CODFIRMA, remun AS Remuneracao " &
                                              "FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes " &
                                              "ORDER BY CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


End Class
