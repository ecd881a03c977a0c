' Manages the employer settings record and two lookup tables, legal nature codes and tax
' classification codes, through Dapper calls on the banco connection, which is not declared in
' this class. Schema methods create the tables and add two columns to InformacaoEmpregador. Seed
' methods fill each lookup table in a single batch, and the Verifica methods either return a row
' count or only report whether a query could run. Reads map result columns onto
' InformacaoEmpregador objects, and writes use such an object as the parameter source. Every
' method catches all exceptions and reports failure only as False, Nothing or zero, so callers
' never see the error itself.
Imports Dapper

''' <summary>
''' Relies on the base Connection for the banco connection. No method here opens, closes or disposes
''' it, and there is no transaction, so each statement stands on its own.
''' </summary>
Public Class InformacaoEmpregadorBusiness
    Inherits Connection
    ''' <summary>
    ''' Creates the employer table with every column nullable and no primary key, so nothing stops
    ''' several rows from existing. Calling it when the table already exists makes the server reject
    ''' the statement, and the method then returns False. A False result can therefore mean "already
    ''' there" as well as "could not connect".
    ''' </summary>
    Public Function CreateTableInformacao() As Boolean
        Try
            ' ClassificacaoTributaria is INT and NaturezaJuridica is nvarchar(5), the same types
            ' as the CODIGO columns of the two lookup tables created below, so their values can be
            ' compared directly. No foreign key ties them together.
            banco.Execute("CREATE TABLE InformacaoEmpregador ( " & _
                                                            "ClassificacaoTributaria INT NULL, " & _
                                                            "NaturezaJuridica nvarchar (5) NULL, " & _
                                                            "CodigoMunicipio nvarchar (10) NULL, " & _
                                                            "Contato INT NULL, " & _
                                                            "Cooperativa INT NULL, " & _
                                                            "Construtora INT NULL, " & _
                                                            "Desoneracao INT NULL, " & _
                                                            "MultTabRubr VARCHAR (1) NULL, " & _
                                                            "Situacao INT NULL, " & _
                                                            "IndEntEd VARCHAR (1) NULL, " & _
                                                            "IndEtt VARCHAR (1) NULL, " & _
                                                            "NrRegEtt nvarchar (30) NULL, " & _
                                                            "IdeEFR VARCHAR (1) NULL, " & _
                                                            "CNPJEFR nvarchar (20) NULL, " & _
                                                            "NomeEnte nvarchar (50) NULL, " & _
                                                            "UF nvarchar (2) NULL, " & _
                                                            "RPPS VARCHAR (1) NULL, " & _
                                                            "Subteto INT NULL, " & _
                                                            "ValorSubteto nvarchar (14) NULL, " & _
                                                            "SIAFI nvarchar (50) NULL, " & _
                                                            "Ambiente INT NULL, " & _
                                                            "CaminhoXML VARCHAR (100), " & _
                                                            "VersaoeSocial VARCHAR (15)" & _
                                                            ")")
            ' Reaching this line only means Execute did not throw. The affected row count it
            ' returns is ignored, as it is in every Execute call in this class.
            Return True
        Catch ex As Exception
            ' The exception is discarded, so the reason for the failure is lost to the caller.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds RazaoSocial and CNPJEmpregador, which CreateTableInformacao does not create. It must
    ''' therefore run after CreateTableInformacao. Running it a second time fails because the
    ''' columns already exist, and then it returns False.
    ''' </summary>
    Public Function AlteraTableInformacaoEmpregador() As Boolean
        Try
            ' A single ALTER adds both columns in one statement. If either column name is already
            ' present, the statement is rejected as a whole and neither column is added.
            banco.Execute("ALTER TABLE InformacaoEmpregador " &
                        "ADD RazaoSocial nvarchar (50), " &
                        "CNPJEmpregador nvarchar (14)")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the legal nature lookup table. CODIGO is NOT NULL but has no key or unique
    ''' constraint, so the table itself does not block duplicate codes.
    ''' </summary>
    Public Function CreateTableNaturezaJuridica() As Boolean
        Try
            ' CODIGO is nvarchar(5), which is wide enough for the four-character codes that
            ' InsertNatureza stores.
            banco.Execute("CREATE TABLE NaturezaJuridica (" &
                          "CODIGO nvarchar(5) NOT NULL, " &
                          "DESCRICAO nvarchar(255) NULL, " &
                          "GRUPO nvarchar(255) NULL" &
                          ") ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the tax classification lookup table with an integer code and a text description. As
    ''' with the other tables, it returns False if the table already exists.
    ''' </summary>
    Public Function CreateTableClassificacao() As Boolean
        Try
            ' CODIGO is declared int even though InsertClassificacao supplies the codes as N'…'
            ' string literals, so the server has to convert each value when it inserts it.
            banco.Execute("CREATE TABLE ClassificacaoTributaria (" &
                          "CODIGO int NOT NULL, " &
                          "DESCRICAO varchar(255) NULL " &
                          ") ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns one employer record, or Nothing if the table is empty or the query fails. The two
    ''' cases look the same to the caller.
    ''' </summary>
    Public Function GetInformacaoEmpregador() As InformacaoEmpregador
        Try
            ' Dapper matches result columns to InformacaoEmpregador properties by name, ignoring
            ' case, which is why the upper-case column names still bind. The query also names six
            ' columns related to the thirteenth salary and vacations that neither schema method
            ' here creates, so it only succeeds against a table that already has them. When
            ' several rows exist, ORDER BY … DESC with FirstOrDefault picks the one with the
            ' highest classification; for example, with rows classified 1 and 99, the 99 row is
            ' returned.
            Dim InformacaoEmpregador = banco.Query(Of InformacaoEmpregador)("SELECT CONTATO, CODIGOMUNICIPIO, CLASSIFICACAOTRIBUTARIA, NATUREZAJURIDICA, " &
                                "COOPERATIVA, CONSTRUTORA, DESONERACAO, MULTTABRUBR, SITUACAO, " &
                                "INDENTED, INDETT, NRREGETT, IDEEFR, CNPJEFR, NOMEENTE, UF, RPPS, " &
                                "SUBTETO, VALORSUBTETO, SIAFI, AMBIENTE, CaminhoXML, VersaoeSocial, " &
                                "CNPJEFR, cnpjEmpregador, razaoSocial, ParcelaUnica13, geraApenas13Salario, " &
                                "gera13Ano, NaoGeraAdiantamento13Salario, gera13AnoAdiantamento, " &
                                "NaoGeraFeriasESocial FROM INFORMACAOEMPREGADOR ORDER BY CLASSIFICACAOTRIBUTARIA DESC").FirstOrDefault

            ' Dapper's default buffered Query reads every row into memory before FirstOrDefault
            ' takes the first one. This costs little when the table holds only a few rows.
            Return InformacaoEmpregador
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads only the two opt-out flags. Every other property of the returned object keeps its type
    ''' default, so callers must read only NaoGeraAdiantamento13Salario and NaoGeraFeriasESocial
    ''' from it.
    ''' </summary>
    Public Function VerificaAdiantamento13() As InformacaoEmpregador
        Try
            ' There is no ORDER BY here. When the table holds several rows, which row
            ' FirstOrDefault returns is up to the server and may differ from the row
            ' GetInformacaoEmpregador returns.
            Dim InformacaoEmpregador = banco.Query(Of InformacaoEmpregador)("SELECT " &
                                "NaoGeraAdiantamento13Salario, NaoGeraFeriasESocial " &
                                "FROM InformacaoEmpregador").FirstOrDefault

            Return InformacaoEmpregador
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a new employer row every time it is called. Nothing here checks for an existing row
    ''' first, so callers that want a single record must check VerificaRegistro before choosing
    ''' between Insert and Update.
    ''' </summary>
    Public Function Insert(informacaoEmpregador As InformacaoEmpregador) As Boolean
        Try
            ' Dapper fills each @name with the value of the same-named property of
            ' informacaoEmpregador. For this to work, the object must expose a property for each
            ' of the 31 placeholders, and the table must have every listed column, including the
            ' six that the schema methods here do not add.
            banco.Execute("INSERT INTO INFORMACAOEMPREGADOR ( CONTATO, CODIGOMUNICIPIO, CLASSIFICACAOTRIBUTARIA, NATUREZAJURIDICA, " &
                        "COOPERATIVA, CONSTRUTORA, DESONERACAO, MULTTABRUBR, SITUACAO, INDENTED, INDETT, NRREGETT, " &
                        "IDEEFR, CNPJEFR, NOMEENTE, UF, RPPS, SUBTETO, VALORSUBTETO, SIAFI, AMBIENTE, CaminhoXML, " &
                        "VersaoeSocial, cnpjEmpregador, razaoSocial, ParcelaUnica13, geraApenas13Salario, gera13Ano, " &
                        "NaoGeraAdiantamento13Salario, gera13AnoAdiantamento, NaoGeraFeriasESocial) " &
                        "VALUES ( @CONTATO ,@CODIGOMUNICIPIO ,@CLASSIFICACAOTRIBUTARIA ,@NATUREZAJURIDICA ," &
                        "@COOPERATIVA ,@CONSTRUTORA ,@DESONERACAO ,@MULTTABRUBR ,@SITUACAO ,@INDENTED ,@INDETT ," &
                        "@NRREGETT ,@IDEEFR ,@CNPJEFR ,@NOMEENTE ,@UF ,@RPPS ,@SUBTETO ,@VALORSUBTETO ,@SIAFI ," &
                        "@AMBIENTE, @CaminhoXML, @VersaoeSocial, @cnpjEmpregador, @razaoSocial, @ParcelaUnica13, " &
                        "@geraApenas13Salario, @gera13Ano, @NaoGeraAdiantamento13Salario, @gera13AnoAdiantamento, " &
                        "@NaoGeraFeriasESocial)", informacaoEmpregador)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Updates rows by municipality code, which in effect serves as the record key. As a result,
    ''' Update cannot change CodigoMunicipio: a new code matches no row.
    ''' </summary>
    Public Function Update(informacaoEmpregador As InformacaoEmpregador) As Boolean
        Try
            ' CODIGOMUNICIPIO is set to the same value the WHERE clause matches on, so it only
            ' ever rewrites itself. If the stored code is '100' and the object carries '200', zero
            ' rows change. If several rows share a code, all of them are overwritten. A row whose
            ' code is NULL is never matched, because comparing with NULL is never true.
            banco.Execute("UPDATE INFORMACAOEMPREGADOR SET " &
                        "CODIGOMUNICIPIO = @CODIGOMUNICIPIO, " &
                        "CLASSIFICACAOTRIBUTARIA = @CLASSIFICACAOTRIBUTARIA, " &
                        "NATUREZAJURIDICA = @NATUREZAJURIDICA, " &
                        "CONTATO = @CONTATO, " &
                        "COOPERATIVA = @COOPERATIVA, " &
                        "CONSTRUTORA = @CONSTRUTORA, " &
                        "DESONERACAO = @DESONERACAO, " &
                        "MULTTABRUBR = @MULTTABRUBR, " &
                        "SITUACAO = @SITUACAO, " &
                        "INDENTED = @INDENTED, " &
                        "INDETT = @INDETT, " &
                        "NRREGETT = @NRREGETT, " &
                        "IDEEFR = @IDEEFR, " &
                        "CNPJEFR = @CNPJEFR, " &
                        "NOMEENTE = @NOMEENTE, " &
                        "UF = @UF, " &
                        "RPPS = @RPPS, " &
                        "SUBTETO = @SUBTETO, " &
                        "VALORSUBTETO = @VALORSUBTETO, " &
                        "SIAFI = @SIAFI, " &
                        "AMBIENTE = @AMBIENTE, " &
                        "CaminhoXML = @CaminhoXML, " &
                        "VersaoeSocial = @VersaoeSocial, " &
                        "cnpjEmpregador = @cnpjEmpregador, " &
                        "razaoSocial = @razaoSocial, " &
                        "ParcelaUnica13 = @ParcelaUnica13, " &
                        "geraApenas13Salario = @geraApenas13Salario, " &
                        "gera13Ano = @gera13Ano, " &
                        "NaoGeraAdiantamento13Salario = @NaoGeraAdiantamento13Salario, " &
                        "gera13AnoAdiantamento = @gera13AnoAdiantamento, " &
                        "NaoGeraFeriasESocial = @NaoGeraFeriasESocial " &
                        "WHERE CODIGOMUNICIPIO = @CODIGOMUNICIPIO", informacaoEmpregador)
            ' Returns True even when zero rows matched, because the affected count from Execute is
            ' not checked. A True result therefore does not prove that anything was saved.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of employer rows, which lets a caller choose between Insert (when the
    ''' count is zero) and Update.
    ''' </summary>
    Public Function VerificaRegistro() As Integer
        Try
            ' COUNT(*) always yields exactly one row, so FirstOrDefault always has a value to
            ' return on success.
            Dim cont As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM INFORMACAOEMPREGADOR ").FirstOrDefault()
            Return cont
        Catch ex As Exception
            ' In a function returning Integer, Nothing becomes 0. A failed query, such as one
            ' against a missing table, is therefore indistinguishable from an empty table.
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Checks only that the employer table can be queried. An empty table still gives True, so the
    ''' result shows whether the table exists and can be reached, not whether it holds data.
    ''' </summary>
    Public Function VerificaInformacao() As Boolean
        Try
            ' The count is read into retorno but never examined. Only whether the query throws
            ' affects the result.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM InformacaoEmpregador ").SingleOrDefault()

            ' Reached regardless of the count, including zero.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Probes the legal nature table in the same way. False is the result a missing table produces,
    ''' and True says nothing about whether InsertNatureza has already run.
    ''' </summary>
    Public Function VerificaNatureza() As Boolean
        Try
            ' As in VerificaInformacao, the count is discarded. An empty table and a fully seeded
            ' one both give True.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM NaturezaJuridica ").FirstOrDefault()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Seeds the legal nature table with a fixed list of codes, each with a description and a group
    ''' label. Nothing checks for existing rows and the table has no unique key, so calling it twice
    ''' stores every code twice.
    ''' </summary>
    Public Function InsertNatureza() As Boolean
        Try
            ' All the INSERTs travel as one command text, since the multi-line literal keeps its
            ' line breaks, and those only add whitespace between statements. No transaction is
            ' opened here, so if one statement fails, the rows already inserted by this code are
            ' not rolled back. The trailing spaces inside several descriptions and group labels
            ' are stored exactly as written. Each GRUPO value starts with its group number, from
            ' '1 -' to '5 -', which matches the first digit of the codes in that group.
            banco.Execute("INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1015', N'Órgão Público do Poder Executivo Federal', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1023', N'Órgão Público do Poder Executivo Estadual ou do Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1031', N'Órgão Público do Poder Executivo Municipal', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1040', N'Órgão Público do Poder Legislativo Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1058', N'Órgão Público do Poder Legislativo Estadual ou do Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1066', N'Órgão Público do Poder Legislativo Municipal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1074', N'Órgão Público do Poder Judiciário Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1082', N'Órgão Público do Poder Judiciário Estadual ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1104', N'Autarquia Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1112', N'Autarquia Estadual ou do Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1120', N'Autarquia Municipal', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1139', N'Fundação Pública de Direito Público Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1147', N'Fundação Pública de Direito Público Estadual ou do Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1155', N'Fundação Pública de Direito Público Municipal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1163', N'Órgão Público Autônomo Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1171', N'Órgão Público Autônomo Estadual ou do Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1180', N'Órgão Público Autônomo Municipal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1198', N'Comissão Polinacional ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1201', N'Fundo Público ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1210', N'Consórcio Público de Direito Público (Associação Pública)', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1228', N'Consórcio Público de Direito Privado', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1236', N'Estado ou Distrito Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1244', N'Município ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1252', N'Fundação Pública de Direito Privado Federal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1260', N'Fundação Pública de Direito Privado Estadual ou do Distrito Federal', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'1279', N'Fundação Pública de Direito Privado Municipal ', N'1 -  Administração Pública ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2011', N'Empresa Pública ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2038', N'Sociedade de Economia Mista ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2046', N'Sociedade Anônima Aberta', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2054', N'Sociedade Anônima Fechada ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2062', N'Sociedade Empresária Limitada', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2070', N'Sociedade Empresária em Nome Coletivo', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2089', N'Sociedade Empresária em Comandita Simples', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2097', N'Sociedade Empresária em Comandita por Ações ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2127', N'Sociedade em Conta de Participação', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2135', N'Empresário (Individual) ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2143', N'Cooperativa ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2151', N'Consórcio de Sociedades', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2160', N'Grupo de Sociedades ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2178', N'Estabelecimento, no Brasil, de Sociedade Estrangeira', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2194', N'Estabelecimento, no Brasil, de Empresa Binacional Argentino-Brasileira', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2216', N'Empresa Domiciliada no Exterior ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2224', N'Clube/Fundo de Investimento ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2232', N'Sociedade Simples Pura ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2240', N'Sociedade Simples Limitada ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2259', N'Sociedade Simples em Nome Coletivo ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2267', N'Sociedade Simples em Comandita Simples', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2275', N'Empresa Binacional ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2283', N'Consórcio de Empregadores', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2291', N'Consórcio Simples ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2305', N'Empresa Individual de Responsabilidade Limitada (de Natureza Empresária)', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2313', N'Empresa Individual de Responsabilidade Limitada (de Natureza Simples) ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2321', N'Sociedade Unipessoal de Advogados', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'2330', N'Cooperativas de Consumo ', N'2 - Entidades Empresariais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3034', N'Serviço Notarial e Registral (Cartório)', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3069', N'Fundação Privada', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3077', N'Serviço Social Autônomo', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3085', N'Condomínio Edilício ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3107', N'Comissão de Conciliação Prévia ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3115', N'Entidade de Mediação e Arbitragem ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3131', N'Entidade Sindical ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3204', N'Estabelecimento, no Brasil, de Fundação ou Associação Estrangeiras ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3212', N'Fundação ou Associação Domiciliada no Exterior ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3220', N'Organização Religiosa ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3239', N'Comunidade Indígena', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3247', N'Fundo Privado ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3255', N'Órgão de Direção Nacional de Partido Político ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3263', N'Órgão de Direção Regional de Partido Político ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3271', N'Órgão de Direção Local de Partido Político', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3280', N'Comitê Financeiro de Partido Político', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3298', N'Frente Plebiscitária ou Referendária ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3306', N'Organização Social (OS) ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3310', N'Demais Condomínios', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'3999', N'Associação Privada ', N'3 - Entidades sem Fins Lucrativos ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4014', N'Empresa Individual Imobiliária ', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4022', N'Segurado Especial', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4081', N'Contribuinte individual ', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4090', N'Candidato a Cargo Político Eletivo ', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4111', N'Leiloeiro', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'4124', N'Produtor Rural (Pessoa Física)', N'4 - Pessoas Físicas ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'5010', N'Organização Internacional ', N'5 - Organizações Internacionais e Outras Instituições Extraterritoriais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'5029', N'Representação Diplomática Estrangeira ', N'5 - Organizações Internacionais e Outras Instituições Extraterritoriais ');
                           INSERT INTO NaturezaJuridica (CODIGO, DESCRICAO, GRUPO) VALUES (N'5037', N'Outras Instituições Extraterritoriais ', N'5 - Organizações Internacionais e Outras Instituições Extraterritoriais ')")
            ' True means the whole batch ran without an exception; the number of rows actually
            ' inserted is not checked.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks that the tax classification table can be queried, in the same way as the other
    ''' Verifica probes. The count is ignored, so an empty table returns True.
    ''' </summary>
    Public Function VerificaClassificacao() As Boolean
        Try
            ' The table name is written in a different case here than in CreateTableClassificacao.
            ' The query works as long as the database resolves names without regard to case.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM classificacaoTributaria ").SingleOrDefault()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Seeds the tax classification table with 19 codes. The codes are not consecutive: for
    ''' example, 5 and 12 are absent, and the list jumps from 22 to 60. Calling it twice duplicates
    ''' every row, because CODIGO has no unique constraint.
    ''' </summary>
    Public Function InsertClassificacao() As Boolean
        Try
            ' Each code is written as a string literal such as N'10' and is converted to int when
            ' stored in the int CODIGO column. This is how
            ' InformacaoEmpregador.ClassificacaoTributaria, also an INT, can hold the same values.
            ' As in InsertNatureza, the statements are sent together without a transaction.
            banco.Execute("INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'1', N'Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária substituída');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'2', N'Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária não substituída ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'3', N'Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária substituída e não substituída');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'4', N'MEI - Micro Empreendedor Individual ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'6', N'Agroindústria ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'7', N'Produtor Rural Pessoa Jurídica ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'8', N'Consórcio Simplificado de Produtores Rurais');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'9', N'Órgão Gestor de Mão de Obra ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'10', N'Entidade Sindical a que se refere a Lei 12.023/2009 ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'11', N'Associação Desportiva que mantém Clube de Futebol Profissional');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'13', N'Banco, caixa econômica, sociedade de crédito, financiamento e investimento e demais empresas relacionadas no parágrafo 1º do art. 22 da Lei 8.212./91 ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'14', N'Sindicatos em geral, exceto aquele classificado no código [10] ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'21', N'Pessoa Física, exceto Segurado Especial ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'22', N'Segurado Especial ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'60', N'Missão Diplomática ou Repartição Consular de carreira estrangeira');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'70', N'Empresa de que trata o Decreto 5.436/2005 ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'80', N'Entidade Beneficente de Assistência Social isenta de contribuições sociais ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'85', N'Ente Federativo, Órgãos da União, Autarquias e Fundações Públicas ');
                           INSERT INTO ClassificacaoTributaria (CODIGO, DESCRICAO) VALUES (N'99', N'Pessoas Jurídicas em Geral ')")

            ' Reached once Execute completes without throwing; the number of rows inserted is not
            ' verified.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
