Imports Dapper
Imports System.Data.SqlClient
Imports Business.[Shared]
Public Class LotacaoHistoricoBusiness
    Inherits Connection
    ' The lotação list brings its dates as dd/MM/yyyy text (CONVERT style 103), which this Dapper reads
    ' with the invariant culture (month first); each column with a ...Texto setter goes through it.
    Shared Sub New()
        ' Without IgnoreCase, a column returned as DATAEXERCICIO or FUNCAO would not find the
        ' property DataExercicio or Funcao. Public and Instance are needed because any flag set
        ' replaces GetProperty's default lookup.
        Const b = Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        ' For each result column, the map first asks for a property named column plus "Texto" and
        ' falls back to the plain name. So DataLotacao goes to DataLotacaoTexto when that exists.
        ' A column that matches neither gets no member and is not copied into the object. The map
        ' is registered once per process for the type, so it also covers GetLotacaoHistoricoAtual
        ' and GetLotacaoHistorico, where the same aliases arrive as datetime values.
        SqlMapper.SetTypeMap(GetType(LotacaoHistorico), New CustomPropertyTypeMap(GetType(LotacaoHistorico), Function(t, coluna) If(t.GetProperty(coluna & "Texto", b), t.GetProperty(coluna, b))))
    End Sub
    ''' <summary>
    ''' Lists the chapa numbers that have at least one LOTACAOAGP row for the current Empresa and
    ''' Firma, each with its NOME from AFPAI09. DISTINCT leaves one row per chapa and name, however
    ''' many lotação or histórico rows it has. The SQL argument is pasted right after the Firma
    ''' filter, so it must be empty or begin with AND, ORDER BY or a similar continuation of the
    ''' WHERE clause.
    ''' </summary>
    Public Function List(SQL As String) As List(Of LotacaoHistorico)
        Try
            Return banco.Query(Of LotacaoHistorico)("SELECT DISTINCT AP.CHAPA, A9.NOME FROM LOTACAOAGP AP INNER JOIN AFPAI09 A9 ON A9.CODEMP = AP.CODEMP AND A9.CODFIRMA = AP.CODFIRMA AND A9.CHAPA = AP.CHAPA WHERE AP.CODEMP = " & Empresa & " AND AP.CODFIRMA = " & Firma & " " & SQL & "").ToList
        Catch ex As Exception
            ' Style 64 is the Information icon. The user sees a box, and the caller gets Nothing
            ' instead of an empty list, so it must test for Nothing before iterating.
            MsgBox("Erro ao Listar o registro!", 64)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the current state of one chapa and funcao. The lotação row (TPREGISTRO 1) supplies
    ''' exercise date, lotação date, governo function, provimento, atividade, cargo and unit. Its
    ''' most recent histórico row supplies situação, aposentadoria, entity and municipality codes,
    ''' salary band and salary.
    ''' </summary>
    Public Function GetLotacaoHistoricoAtual(chapa As String, funcao As String) As LotacaoHistorico
        Try
            ' The LEFT JOIN pairs L with rows whose TPREGISTRO is one higher, that is 2, and that
            ' share chapa, funcao, DTEXERCICIO and DTLOTACAO. If a lotação's dates are changed,
            ' its histórico rows must get the same dates, or they stop matching here. With no
            ' histórico row the single result has every h. column Null. With three histórico rows,
            ' three joined rows come back, ORDER BY DataHistorico DESC puts the latest first, and
            ' TOP 1 keeps it.
            Return banco.Query(Of LotacaoHistorico)("SELECT TOP 1 l.chapa, l.funcao, " &
                                                    "l.dtexercicio as DataExercicio, " &
                                                    "l.dtlotacao as DataLotacao, " &
                                                    "h.dthistorico as DataHistorico, " &
                                                    "l.funcaogoverno, " &
                                                    "l.formaprovimento, " &
                                                    "l.exercicioAtividade, " &
                                                    "l.cargoRemunerado, " &
                                                    "l.undLotacao as unidadeLotacao, " &
                                                    "h.Situacao, " &
                                                    "h.TipoAposentadoria, " &
                                                    "h.codent AS CodigoEntidade, " &
                                                    "h.codmun AS CodigoMunicipio, " &
                                                    "h.muncedido AS MunicipioCedido, " &
                                                    "h.entcedido AS EntidadeCedido, " &
                                                    "h.faixasalarial, " &
                                                    "h.salario " &
                                                    "FROM lotacaoagp L " &
                                                    "LEFT JOIN lotacaoagp H " &
                                                    "ON L.codemp = H.codemp " &
                                                    "AND l.codfirma = h.codfirma " &
                                                    "AND l.chapa = h.chapa " &
                                                    "AND l.funcao = h.funcao " &
                                                    "AND l.tpregistro = h.tpregistro - 1 " &
                                                    "AND l.dtexercicio = h.dtexercicio " &
                                                    "AND l.dtlotacao = h.dtlotacao " &
                                                    "WHERE l.codemp = @empresa " &
                                                    "AND l.codfirma = @firma " &
                                                    "AND l.chapa = @chapa " &
                                                    "AND l.funcao = @funcao " &
                                                    "AND l.tpregistro = 1 " &
                                                    "ORDER BY dataHistorico DESC", New With {.empresa = Empresa, .firma = Firma, .chapa = chapa, .funcao = funcao}).FirstOrDefault
        Catch ex As Exception
            ' A query error and a missing lotação row both produce Nothing, so the caller cannot
            ' tell them apart.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the salary band and salary of the chapa from its AFPAI07 row for the shared Ano and
    ''' Mes. Nothing means no row for that period or a failed query.
    ''' </summary>
    Public Function LotacaoHistoricoFuncao(codigo As Integer) As LotacaoHistorico
        Try
            ' The anonymous object's names (.empresa, .codigo) differ from @Empresa and @Codigo
            ' only in case, which is how they are matched here.
            Return banco.Query(Of LotacaoHistorico)("SELECT A7.FXSAL AS FaixaSalarial, A7.SALARIO FROM AFPAI07 A7 WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @Codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as LotacaoHistoricoFuncao, but it takes the commission band and salary columns.
    ''' It aliases them to FaixaSalarial and Salario, so the returned object looks the same and only
    ''' the method called tells the two sources apart.
    ''' </summary>
    Public Function LotacaoHistoricoFuncaoComissao(codigo As Integer) As LotacaoHistorico
        Try
            Return banco.Query(Of LotacaoHistorico)("SELECT A7.FxSalFuncaoComissao AS FaixaSalarial, A7.SalarioFComissao AS Salario FROM AFPAI07 A7 WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @Codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every LOTACAOAGP row of one chapa ready for display. Codes become "NN - label" text,
    ''' an unknown code becomes an empty string, dates become dd/MM/yyyy text and DataAudesp becomes
    ''' Sim or Não. Because the values are labels, not codes, these objects cannot be handed back to
    ''' UPDATE or InsertLotacao as they are.
    ''' </summary>
    Public Function LotacaoHistoricoList(codigo As Integer, sql As String) As List(Of LotacaoHistorico)
        Try
            ' The sql argument is inserted after the chapa filter and before ORDER BY, so it must
            ' be empty or start with AND. Rows come newest lotação first, and within one lotação
            ' date, newest histórico first. The TipoRegistro labels show that TPREGISTRO 1 is a
            ' lotação and any other value a histórico. CONVERT style 103 turns day 5 of month 3
            ' into "05/03/" plus the four-digit year, and VARCHAR without a length defaults to 30
            ' characters in CONVERT, enough for those 10.
            Return banco.Query(Of LotacaoHistorico)("SELECT ID, " &
                                                    "Funcao, " &
                                                    "CASE TPREGISTRO " &
                                                    "WHEN 1 THEN '1 - Lotação' " &
                                                    "ELSE '2 - Histórico' " &
                                                    "END AS TipoRegistro, " &
                                                    "CONVERT (VARCHAR, DtEXercicio, 103) AS DataExercicio, " &
                                                    "CONVERT (VARCHAR, DtLotacao, 103) AS DataLotacao, " &
                                                    "CONVERT (VARCHAR, DtHistorico, 103) AS DataHistorico, " &
                                                    "CASE FuncaoGoverno " &
                                                    "WHEN 1 THEN '01 - LEGISLATIVA' " &
                                                    "WHEN 2 THEN '02 - JUDICIÁRIA' " &
                                                    "WHEN 3 THEN '03 - ESSENCIAL À JUSTIÇA' " &
                                                    "WHEN 4 THEN '04 - ADMINISTRAÇÃO' " &
                                                    "WHEN 5 THEN '05 - DEFESA NACIONAL' " &
                                                    "WHEN 6 THEN '06 - SEGURANÇA PÚBLICA' " &
                                                    "WHEN 7 THEN '07 - RELAÇÕES EXTERIORES' " &
                                                    "WHEN 8 THEN '08 - ASSISTÊNCIA SOCIAL' " &
                                                    "WHEN 9 THEN '09 - PREVIDÊNCIA SOCIAL' " &
                                                    "WHEN 10 THEN '10 - SAÚDE' " &
                                                    "WHEN 11 THEN '11 - TRABALHO' " &
                                                    "WHEN 12 THEN '12 - EDUCAÇÃO' " &
                                                    "WHEN 13 THEN '13 - CULTURA' " &
                                                    "WHEN 14 THEN '14 - DIREITOS DA CIDADANIA' " &
                                                    "WHEN 15 THEN '15 - URBANISMO' " &
                                                    "WHEN 16 THEN '16 - HABITAÇÃO' " &
                                                    "WHEN 17 THEN '17 - SANEAMENTO' " &
                                                    "WHEN 18 THEN '18 - GESTÃO AMBIENTAL' " &
                                                    "WHEN 19 THEN '19 - CIÊNCIA E TECNOLOGIA' " &
                                                    "WHEN 20 THEN '20 - AGRICULTURA' " &
                                                    "WHEN 21 THEN '21 - ORGANIZAÇÃO AGRÁRIA' " &
                                                    "WHEN 22 THEN '22 - INDÚSTRIA' " &
                                                    "WHEN 23 THEN '23 - COMÉRCIO E SERVIÇOS' " &
                                                    "WHEN 24 THEN '24 - COMUNICAÇÕES' " &
                                                    "WHEN 25 THEN '25 - ENERGIA' " &
                                                    "WHEN 26 THEN '26 - TRANSPORTE' " &
                                                    "WHEN 27 THEN '27 - DESPORTO E LAZER' " &
                                                    "WHEN 28 THEN '28 - ENCARGOS ESPECIAIS' " &
                                                    "WHEN 99 THEN '99 - RESERVA DE CONTIGÊNCIA' ELSE '' " &
                                                    "END AS FuncaoGoverno, " &
                                                    "CASE FormaProvimento " &
                                                    "WHEN 1 THEN '01 - Concurso público' " &
                                                    "WHEN 2 THEN '02 - Tempo determinado' " &
                                                    "WHEN 3 THEN '03 - Livre Provimento' " &
                                                    "WHEN 4 THEN '04 - Eleição/Indicação' " &
                                                    "ELSE '' " &
                                                    "END AS FormaProvimento, " &
                                                    "CASE ExercicioAtividade " &
                                                    "WHEN 1 THEN '01 - Efetivo' " &
                                                    "WHEN 2 THEN '02 - Efetivo em Comissão' " &
                                                    "WHEN 3 THEN '03 - Temporário' " &
                                                    "WHEN 4 THEN '04 - Aposentado' " &
                                                    "WHEN 5 THEN '05 - Exclusivamente em Comissão' " &
                                                    "WHEN 6 THEN '06 - Estável' " &
                                                    "WHEN 7 THEN '07 - Eletivo/Indicado' " &
                                                    "ELSE '' " &
                                                    "END AS ExercicioAtividade, " &
                                                    "CargoRemunerado, " &
                                                    "UndLotacao AS UnidadeLotacao, " &
                                                    "CASE Situacao " &
                                                    "WHEN 1 THEN '01 - Ativo' " &
                                                    "WHEN 2 THEN '02 - Aposentado' " &
                                                    "WHEN 3 THEN '03 - Cedido de' " &
                                                    "WHEN 4 THEN '04 - Cedido para' " &
                                                    "WHEN 5 THEN '05 - Demitido' " &
                                                    "WHEN 6 THEN '06 - Encerramento de Lotação' " &
                                                    "WHEN 7 THEN '07 - Exonerado' " &
                                                    "WHEN 8 THEN '08 - Falecido' " &
                                                    "WHEN 9 THEN '09 - Fim de cessão' " &
                                                    "WHEN 10 THEN '10 - Licença sem vencimento' " &
                                                    "WHEN 11 THEN '11 - Licença saúde superior a 15 dias' " &
                                                    "WHEN 12 THEN '12 - Reformado' " &
                                                    "WHEN 13 THEN '13 - Transferido para Reserva' " &
                                                    "WHEN 14 THEN '14 - Licença por Motivo de Doença em Pessoa da Família ' " &
                                                    "WHEN 15 THEN '15 - Licença por Motivo de Afastamento do Cônjuge ' " &
                                                    "WHEN 16 THEN '16 - Licença para o Serviço Militar ' " &
                                                    "WHEN 17 THEN '17 - Licença para Atividade Política ' " &
                                                    "WHEN 18 THEN '18 - Licença para Capacitação ' " &
                                                    "WHEN 19 THEN '19 - Licença Para Tratar Interesses Particulares ' " &
                                                    "WHEN 20 THEN '20 - Licença para desempenho de Mandato Classista ' " &
                                                    "WHEN 21 THEN '21 - Licença para Tratamento de Saúde ' " &
                                                    "WHEN 22 THEN '22 - Licença-Gestante ou Adotante ' " &
                                                    "WHEN 23 THEN '23 - Licença Paternidade ' " &
                                                    "WHEN 24 THEN '24 - Licença por acidente no exercício de suas atribuições ' " &
                                                    "WHEN 25 THEN '25 - Licença por doença profissional ' " &
                                                    "WHEN 26 THEN '26 - Licença sem Prejuízo de Vencimento' " &
                                                    "ELSE '' " &
                                                    "END AS Situacao, " &
                                                    "CASE TipoAposentadoria " &
                                                    "WHEN 1 THEN '01 - Compulsória' " &
                                                    "WHEN 2 THEN '02 - Invalidez' " &
                                                    "WHEN 3 THEN '03 - Voluntária' " &
                                                    "ELSE '' " &
                                                    "END AS TipoAposentadoria, " &
                                                    "CASE " &
                                                    "WHEN DataAudesp IS NULL THEN 'Não' " &
                                                    "ELSE 'Sim' " &
                                                    "END AS DataAudesp " &
                                                    "FROM LotacaoAGP " &
                                                    "WHERE " &
                                                    "codemp = @Empresa " &
                                                    "AND codfirma = @Firma " &
                                                    "AND chapa = @Codigo " & sql & " " &
                                                    "ORDER BY dtlotacao DESC, dthistorico DESC ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).ToList

        Catch ex As Exception
            ' Any failure, including a malformed sql fragment, gives Nothing rather than an empty
            ' list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Marks LOTACAOAGP rows as the current main, commission and confiança function by matching
    ''' Funcao against the three function columns of the AFPAI07 row for the shared Ano and Mes. The
    ''' statements only ever set flags to 1 and never reset them to 0, so flags set for another
    ''' period stay in place. The join does not look at TPREGISTRO, so lotação and histórico rows of
    ''' a matching function are both flagged.
    ''' </summary>
    Function UpdateFuncaoAtual()
        Try
            ' Each UPDATE runs as its own statement with no transaction. If the second one throws,
            ' the first stays committed and the third is skipped, and the empty Catch hides it.
            ' The declaration has no As type, so the caller always receives Nothing, whether the
            ' updates succeeded or not.
            banco.Execute("UPDATE L set L.FuncaoAtual = 1 " &
                          "from LotacaoAGP L " &
                          "Inner join AFPAI07 A7 " &
                          "on A7.codemp = L.Codemp " &
                          "and A7.Codfirma = L.Codfirma " &
                          "and A7.chapa = L.Chapa " &
                          "and A7.Cgfuncao = L.Funcao " &
                          "where A7.Ano = " & [Shared].Ano & " " &
                          "and A7.Mes = " & [Shared].Mes & "")

            ' A chapa whose commission function equals its main function gets both FuncaoAtual and
            ' FuncaoComissaoAtual set on the same row.
            banco.Execute("UPDATE L set L.FuncaoComissaoAtual = 1 " &
                          "from LotacaoAGP L " &
                          "Inner join AFPAI07 A7 " &
                          "on A7.codemp = L.Codemp " &
                          "and A7.Codfirma = L.Codfirma " &
                          "and A7.chapa = L.Chapa " &
                          "and A7.FuncaoComissao = L.Funcao " &
                          "where A7.Ano = " & [Shared].Ano & " " &
                          "and A7.Mes = " & [Shared].Mes & "")

            ' Same pattern for the confiança function column. An AFPAI07 value that matches no
            ' LOTACAOAGP Funcao simply updates nothing.
            banco.Execute("UPDATE L set L.FuncaoConfiancaAtual = 1 " &
                          "from LotacaoAGP L " &
                          "Inner join AFPAI07 A7 " &
                          "on A7.codemp = L.Codemp " &
                          "and A7.Codfirma = L.Codfirma " &
                          "and A7.chapa = L.Chapa " &
                          "and A7.FuncaoConfianca = L.Funcao " &
                          "where A7.Ano = " & [Shared].Ano & " " &
                          "and A7.Mes = " & [Shared].Mes & "")

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs a complete count query supplied by the caller and expects at most one integer. No row
    ''' gives 0. More than one row makes SingleOrDefault throw, which, like any SQL error, is turned
    ''' into -1, so -1 always means failure and never a count.
    ''' </summary>
    Public Function CountLotacaoHistorico(sql As String) As Integer
        Try
            Return banco.Query(Of Integer)(sql).SingleOrDefault()
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Counts lotação rows (TPREGISTRO 1) of one chapa and funcao with exactly these exercise and
    ''' lotação dates. A value above 0 means that key is taken, and -1 means the query failed.
    ''' </summary>
    Public Function ContarLotacaoHistorico(codigo As Integer, funcao As Integer, dataExercicio As Date, dataLotacao As Date) As Integer
        Try
            Dim DtExer As String
            ' The time part is dropped and midnight written instead, so the comparison only
            ' matches rows stored at midnight of that day. The year-month-day T form is read by
            ' SQL Server the same way whatever the session language or date format.
            DtExer = Format(dataExercicio, "yyyy-MM-dd'T'00:00:00")
            Dim DtLota As String
            DtLota = Format(dataLotacao, "yyyy-MM-dd'T'00:00:00")
            Return banco.Query(Of Integer)("select count(*) FROM LOTACAOAGP WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND FUNCAO = " & funcao & " AND TPREGISTRO = 1 AND DTEXERCICIO = '" & DtExer & "' AND DTLOTACAO = '" & DtLota & "'").SingleOrDefault()
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Executes the caller's statement as given. True only means no exception was raised, even if
    ''' no row was affected.
    ''' </summary>
    Function UpdateLotacao(sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every editable column of one lotação or histórico row and stamps machine, user and
    ''' time. The WHERE uses DtExercicioAnt and DtLotacaoAnt, the values before editing, because the
    ''' SET may change DTEXERCICIO and DTLOTACAO themselves. The caller must fill both old dates
    ''' plus ID, Chapa, Funcao and TPREGISTRO, and a mismatch on any of them changes no row yet
    ''' still returns True.
    ''' </summary>
    Function UPDATE(lotacao As LotacaoHistorico) As Boolean
        Try
            ' DynamicParameters built from the object exposes its public properties as parameters,
            ' so each @name in the statement needs a property of that name. UsuarioLogado is added
            ' separately and becomes an empty string when Usuario is Nothing.
            Dim parametros As New DynamicParameters(lotacao)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            ' MAQUINA and DATAHORA are written into the text, not passed as parameters. DATAHORA
            ' uses the invariant culture so the timestamp string has the same form on every
            ' workstation. DTINCLUSAO is also overwritten from the object, so it must carry the
            ' original inclusion date.
            banco.Execute("UPDATE LOTACAOAGP " &
                                   "SET DTEXERCICIO = @DataExercicio, " &
                                   "DTLOTACAO = @DataLotacao, " &
                                   "DTINCLUSAO = @DTINCLUSAO, " &
                                   "DTHISTORICO = @DataHistorico, " &
                                   "FUNCAOGOVERNO = @FUNCAOGOVERNO, " &
                                   "FORMAPROVIMENTO = @FORMAPROVIMENTO, " &
                                   "EXERCICIOATIVIDADE = @EXERCICIOATIVIDADE, " &
                                   "CARGOREMUNERADO = @CARGOREMUNERADO, " &
                                   "UNDLOTACAO = @UnidadeLotacao, " &
                                   "SITUACAO = @SITUACAO, " &
                                   "TIPOAPOSENTADORIA = @TIPOAPOSENTADORIA, " &
                                   "CODENT = @CODENT, " &
                                   "CODMUN = @CODMUN, " &
                                   "MUNCEDIDO = @MUNCEDIDO, " &
                                   "ENTCEDIDO = @ENTCEDIDO, " &
                                   "FUNCAOATUAL = @FUNCAOATUAL, " &
                                   "FUNCAOCOMISSAOATUAL = @FUNCAOCOMISSAOATUAL, " &
                                   "FUNCAOCONFIANCAATUAL = @FUNCAOCONFIANCAATUAL, " &
                                   "FAIXASALARIAL = @FAIXASALARIAL, " &
                                   "FUNCAOReadaptadaAtual = @FUNCAOReadaptadaAtual, " &
                                   "cnpjCess = @cnpjCess, " &
                                   "respRemun = @respRemun, " &
                                   "matricCed = @matricCed, " &
                                   "dtAdmCed = @dtAdmCed, " &
                                   "indRemunCargo = @indRemunCargo, " &
                                   "MAQUINA = '" & Environment.MachineName & "', " &
                                   "USUARIO = @UsuarioLogado, " &
                                   "DATAHORA = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' " &
                                   "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " " &
                                   "AND CHAPA = @Chapa AND FUNCAO = @Funcao AND TPREGISTRO = @TPREGISTRO AND DTEXERCICIO = @DtExercicioAnt AND DTLOTACAO = @DtLotacaoAnt AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' After a lotação's exercise or lotação date changes, this moves all its histórico rows
    ''' (TPREGISTRO 2, same chapa and funcao, old dates) to the new dates. That keeps the date
    ''' equality that GetLotacaoHistoricoAtual's join relies on. It touches every matching histórico
    ''' row, not one ID, and returns True even when none matched.
    ''' </summary>
    Function UPDATELotacaoHistórico(lotacao As LotacaoHistorico) As Boolean
        Try
            Dim parametros As New DynamicParameters(lotacao)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            banco.Execute("UPDATE LOTACAOAGP " &
                                   "SET DTEXERCICIO = @DataExercicio, " &
                                   "DTLOTACAO = @DataLotacao, " &
                                   "MAQUINA = '" & Environment.MachineName & "', " &
                                   "USUARIO = @UsuarioLogado, " &
                                   "DATAHORA = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' " &
                                   "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " " &
                                   "AND CHAPA = @CHAPA AND FUNCAO = @FUNCAO AND TPREGISTRO = 2 AND DTEXERCICIO = @DtExercicioAnt AND DTLOTACAO = @DtLotacaoAnt", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Inserts a row with the TPREGISTRO the object carries, so the same method can add a lotação
    ''' or a histórico. Empresa and Firma come from the shared context, not the object. SALARIO is
    ''' not in the column list, so the new row gets the column's default.
    ''' </summary>
    Function InsertLotacao(lotacao As LotacaoHistorico) As Boolean
        Try
            Dim parametros As New DynamicParameters(lotacao)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            ' Columns and VALUES are matched by position. A column added to the first list needs
            ' its value at the same position in the second, or every later value shifts into the
            ' wrong column.
            banco.Execute("INSERT INTO LOTACAOAGP " &
                                   "( CODEMP, " &
                                   "CODFIRMA, " &
                                   "CHAPA, " &
                                   "DTINCLUSAO, " &
                                   "FUNCAO, " &
                                   "TPREGISTRO, " &
                                   "DTEXERCICIO, " &
                                   "DTLOTACAO, " &
                                   "DTHISTORICO, " &
                                   "FUNCAOGOVERNO, " &
                                   "FORMAPROVIMENTO, " &
                                   "EXERCICIOATIVIDADE, " &
                                   "CARGOREMUNERADO, " &
                                   "UNDLOTACAO, " &
                                   "SITUACAO, " &
                                   "TIPOAPOSENTADORIA, " &
                                   "CODENT, " &
                                   "CODMUN, " &
                                   "MUNCEDIDO, " &
                                   "ENTCEDIDO, " &
                                   "DATAAUDESP, " &
                                   "FUNCAOATUAL, " &
                                   "FUNCAOCOMISSAOATUAL, " &
                                   "FUNCAOCONFIANCAATUAL, " &
                                   "FAIXASALARIAL, " &
                                   "FUNCAOReadaptadaAtual, " &
                                   "cnpjCess, " &
                                   "respRemun, " &
                                   "matricCed, " &
                                   "dtAdmCed, " &
                                   "indRemunCargo, " &
                                   "MAQUINA, " &
                                   "USUARIO, " &
                                   "DATAHORA ) " &
                                   "VALUES " &
                                   "( " & Empresa & ", " &
                                   "" & Firma & ", " &
                                   "@CHAPA, " &
                                   "@DTINCLUSAO, " &
                                   "@FUNCAO, " &
                                   "@TPREGISTRO, " &
                                   "@DataExercicio, " &
                                   "@DataLotacao, " &
                                   "@DataHistorico, " &
                                   "@FUNCAOGOVERNO, " &
                                   "@FORMAPROVIMENTO, " &
                                   "@EXERCICIOATIVIDADE, " &
                                   "@CARGOREMUNERADO, " &
                                   "@UnidadeLotacao, " &
                                   "@SITUACAO, " &
                                   "@TIPOAPOSENTADORIA, " &
                                   "@CODENT, " &
                                   "@CODMUN, " &
                                   "@MUNCEDIDO, " &
                                   "@ENTCEDIDO, " &
                                   "@DATAAUDESP, " &
                                   "@FUNCAOATUAL, " &
                                   "@FUNCAOCOMISSAOATUAL, " &
                                   "@FUNCAOCONFIANCAATUAL, " &
                                   "@FAIXASALARIAL, " &
                                   "@FUNCAOReadaptadaAtual, " &
                                   "@cnpjCess, " &
                                   "@respRemun, " &
                                   "@matricCed, " &
                                   "@dtAdmCed, " &
                                   "@indRemunCargo, " &
                                   "'" & Environment.MachineName & "', " &
                                   "@UsuarioLogado, " &
                                   "'" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds a histórico row whose TPREGISTRO is fixed at 2. Only chapa, funcao, the three dates,
    ''' DTINCLUSAO and the entity and municipality codes come from the object. The exercise and
    ''' lotação dates must equal those of the lotação it belongs to, or GetLotacaoHistoricoAtual
    ''' will not pair it.
    ''' </summary>
    Function InsertLotacaoHistórico(lotacao As LotacaoHistorico) As Boolean
        Try
            Dim parametros As New DynamicParameters(lotacao)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            ' The lotação-only columns are written as NULL or empty text, SITUACAO as 1 (shown as
            ' '01 - Ativo' by LotacaoHistoricoList), and the three function flags, SALARIO and
            ' FUNCAOReadaptadaAtual as 0. Other properties on the object, such as Situacao or
            ' Salario, are ignored here.
            banco.Execute("INSERT INTO LOTACAOAGP " &
                                   "( CODEMP, " &
                                   "CODFIRMA, " &
                                   "CHAPA, " &
                                   "DTINCLUSAO, " &
                                   "FUNCAO, " &
                                   "TPREGISTRO, " &
                                   "DTEXERCICIO, " &
                                   "DTLOTACAO, " &
                                   "DTHISTORICO, " &
                                   "FUNCAOGOVERNO, " &
                                   "FORMAPROVIMENTO, " &
                                   "EXERCICIOATIVIDADE, " &
                                   "CARGOREMUNERADO, " &
                                   "UNDLOTACAO, " &
                                   "SITUACAO, " &
                                   "TIPOAPOSENTADORIA, " &
                                   "CODENT, " &
                                   "CODMUN, " &
                                   "MUNCEDIDO, " &
                                   "ENTCEDIDO, " &
                                   "DATAAUDESP, " &
                                   "FUNCAOATUAL, " &
                                   "FUNCAOCOMISSAOATUAL, " &
                                   "FUNCAOCONFIANCAATUAL, " &
                                   "FAIXASALARIAL, " &
                                   "SALARIO, " &
                                   "FUNCAOReadaptadaAtual, " &
                                   "MAQUINA, " &
                                   "USUARIO, " &
                                   "DATAHORA ) " &
                                   "VALUES " &
                                   "( " & Empresa & ", " &
                                   "" & Firma & ", " &
                                   "@CHAPA, " &
                                   "@DTINCLUSAO, " &
                                   "@FUNCAO, " &
                                   "2, " &
                                   "@DataExercicio, " &
                                   "@DataLotacao, " &
                                   "@DataHistorico, " &
                                   "NULL, " &
                                   "NULL, " &
                                   "NULL, " &
                                   "NULL, " &
                                   "'', " &
                                   "1, " &
                                   "NULL, " &
                                   "@CODENT, " &
                                   "@CODMUN, " &
                                   "@MUNCEDIDO, " &
                                   "@ENTCEDIDO, " &
                                   "NULL, " &
                                   "0, " &
                                   "0, " &
                                   "0, " &
                                   "'', " &
                                   "0, " &
                                   "0, " &
                                   "'" & Environment.MachineName & "', " &
                                   "@UsuarioLogado, " &
                                   "'" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs a complete query supplied by the caller and returns its first row or Nothing. Columns
    ''' are matched through the Texto-first map registered in the shared constructor, so aliases
    ''' must match property names.
    ''' </summary>
    Public Function GetLotacaoHistorico(sql As String) As LotacaoHistorico
        Try
            Return banco.Query(Of LotacaoHistorico)(sql).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Removes one row by ID only, without the Empresa and Firma filters the other methods use.
    ''' Deleting a lotação row leaves its histórico rows in place. Query runs the statement at once,
    ''' and True only means no exception, even when no row had that ID.
    ''' </summary>
    Function Delete(id As Integer) As Boolean
        Try
            banco.Query("Delete FROM LotacaoAGP where id = " & id & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads employee data for one chapa in the shared Ano and Mes period: name and digit,
    ''' admission and dismissal dates, activity and function, and the LP fields. All three joins are
    ''' INNER, so a missing AFPAI07, AFPAI09 or AFPAI02 row for that period gives Nothing. Columns
    ''' without a matching property on LotacaoHistorico are left unmapped.
    ''' </summary>
    Function VerificaFuncionario(codigo As Integer) As LotacaoHistorico
        Try
            ' AFPAI02 is joined on company, firm, year and month only, not on chapa. Each AFPAI02
            ' row of that period yields one joined row, and FirstOrDefault keeps the first.
            Return banco.Query(Of LotacaoHistorico)("SELECT A9.CHAPA, " &
                                                    "A9.NOME, " &
                                                    "A9.DIGITO, " &
                                                    "A7.DTAADMISSAO, " &
                                                    "A7.DTDEMISSAO, " &
                                                    "A7.ATIVID, " &
                                                    "A7.CGFUNCAO, " &
                                                    "A2.TEMPO_LP, " &
                                                    "A2.DIAS_LP, " &
                                                    "A2.FALTAS_LP, " &
                                                    "A2.DataInicioLP, " &
                                                    "A2.LPAlteraPeriodo " &
                                                    "FROM AFPAI07 A7 " &
                                                    "INNER JOIN AFPAI09 A9 " &
                                                    "ON A9.CODEMP = A7.CODEMP " &
                                                    "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                    "AND A9.CHAPA = A7.CHAPA " &
                                                    "INNER JOIN AFPAI02 A2 " &
                                                    "ON A2.CODEMP = A7.CODEMP " &
                                                    "AND A2.CODFIRMA = A7.CODFIRMA " &
                                                    "AND A2.ANO = A7.ANO " &
                                                    "AND A2.MES = A7.MES " &
                                                    "WHERE " &
                                                    "A7.CODEMP = @Empresa " &
                                                    "AND A7.CODFIRMA = @Firma " &
                                                    "AND A7.ANO = @Ano " &
                                                    "AND A7.MES = @Mes " &
                                                    "AND A7.CHAPA = @Codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            ' Style 16 is the Critical icon. The caller gets Nothing, the same as when no row
            ' matched.
            MsgBox("Erro ao carregar Controle de Férias!", 16)
            Return Nothing
        End Try
    End Function
End Class
