' Reads and writes CAT records with Dapper over the inherited banco connection, and every query is
' filtered by the session values [Shared].Empresa and [Shared].Firma rather than by arguments.
' GetFirst, GetLast, GetNext and GetPrevious walk records in Codigo order, each returning the
' first row of an ordered query or Nothing past either end, so a screen can page from any code the
' other readers return. Most reads also join AFPAI02 or AFPAI07 on [Shared].Ano and [Shared].Mes,
' so a record is visible only when the firm or employee has a row for that period. GeraCodigo
' reports the highest code in use, from which a Codigo for Insert can be built. Most reads show a
' message box on failure, while the list methods and the writes fail silently with Nothing or
' False.
Imports System.Linq
Imports Dapper
''' <summary>
''' Holds no state of its own, so each call reads the [Shared] values at the moment it runs, and a
''' change of firm or period takes effect on the next call.
''' </summary>
Public Class CATBusiness
    Inherits Connection

    ''' <summary>
    ''' Fetches one CAT by Codigo together with the firm's NOMFIRMA. The inner join needs an AFPAI02
    ''' row for the session Ano and Mes, so a code that exists in CAT still returns Nothing when the
    ''' firm has no row for that period; an unknown code also returns Nothing. If AFPAI02 held
    ''' several rows for the same firm and period, the join would repeat the CAT and FirstOrDefault
    ''' keeps the first.
    ''' </summary>
    Public Function GetCAT(codigo As Integer) As CAT
        Try
            ' Parameters are bound by name from the anonymous object, so each @ name in the SQL
            ' needs a matching Key property; Dapper maps the returned columns onto CAT properties
            ' by name, NOMFIRMA included.
            Dim obj As CAT = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                 "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                 "WHERE C.CODEMP = @Empresa " &
                                                 "AND C.CODFIRMA = @Firma " &
                                                 "AND A2.ANO = @Ano " &
                                                 "AND A2.MES = @Mes " &
                                                 "AND CODIGO = @CodigoCAT",
                                                 New With {Key .Empresa = [Shared].Empresa,
                                                           Key .Firma = [Shared].Firma,
                                                           Key .Ano = [Shared].Ano,
                                                           Key .Mes = [Shared].Mes,
                                                           Key .CodigoCAT = codigo}).FirstOrDefault()
            Return obj
        Catch ex As Exception
            ' Any database or mapping error is shown to the user and turned into Nothing, so
            ' callers cannot tell a failure from a missing record.
            MsgBox("Erro Ao Carregar", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the CAT with the highest Codigo visible in the current period by sorting descending
    ''' and keeping the first row. For codes 3, 5 and 9 it returns 9; with no records it returns
    ''' Nothing.
    ''' </summary>
    Function GetLast() As CAT
        Try
            Dim obj As CAT = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                  "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                  "WHERE C.CODEMP = @Empresa " &
                                                  "AND C.CODFIRMA = @Firma " &
                                                  "AND A2.ANO = @Ano " &
                                                  "AND A2.MES = @Mes " &
                                                  "ORDER BY C.Codigo DESC",
                                                  New With {Key .Empresa = [Shared].Empresa,
                                                            Key .Firma = [Shared].Firma,
                                                            Key .Ano = [Shared].Ano,
                                                            Key .Mes = [Shared].Mes}).FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetLast with ascending order, so codes 3, 5 and 9 give 3, and an empty period
    ''' gives Nothing.
    ''' </summary>
    Function GetFirst() As CAT
        Try
            Dim obj As CAT = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                  "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                  "WHERE C.CODEMP = @Empresa " &
                                                  "AND C.CODFIRMA = @Firma " &
                                                  "AND A2.ANO = @Ano " &
                                                  "AND A2.MES = @Mes " &
                                                  "ORDER BY C.Codigo ASC",
                                                  New With {Key .Empresa = [Shared].Empresa,
                                                            Key .Firma = [Shared].Firma,
                                                            Key .Ano = [Shared].Ano,
                                                            Key .Mes = [Shared].Mes}).FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the record after a given code by keeping only codes strictly greater than it and
    ''' taking the smallest. With codes 3, 5 and 9, GetNext(5) returns 9 and GetNext(9) returns
    ''' Nothing, which marks the end. The given code need not exist, so GetNext(4) returns 5.
    ''' </summary>
    Function GetNext(codigo As Integer) As CAT
        Try
            Dim obj As CAT = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                 "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                 "WHERE C.CODEMP = @Empresa " &
                                                 "AND C.CODFIRMA = @Firma " &
                                                 "AND A2.ANO = @Ano " &
                                                 "AND A2.MES = @Mes " &
                                                 "AND CODIGO > @CodigoCAT " &
                                                 "ORDER BY CODIGO ASC",
                                                 New With {Key .Empresa = [Shared].Empresa,
                                                           Key .Firma = [Shared].Firma,
                                                           Key .Ano = [Shared].Ano,
                                                           Key .Mes = [Shared].Mes,
                                                           Key .CodigoCAT = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of GetNext: keeps codes strictly below the given one, sorts them descending and
    ''' takes the first. With codes 3, 5 and 9, GetPrevious(5) returns 3 and GetPrevious(3) returns
    ''' Nothing.
    ''' </summary>
    Function GetPrevious(codigo As Integer) As CAT
        Try
            Dim obj As CAT = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                 "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                 "WHERE C.CODEMP = @Empresa " &
                                                 "AND C.CODFIRMA = @Firma " &
                                                 "AND A2.ANO = @Ano " &
                                                 "AND A2.MES = @Mes " &
                                                 "AND CODIGO < @CodigoCAT " &
                                                 "ORDER BY CODIGO DESC",
                                                 New With {Key .Empresa = [Shared].Empresa,
                                                           Key .Firma = [Shared].Firma,
                                                           Key .Ano = [Shared].Ano,
                                                           Key .Mes = [Shared].Mes,
                                                           Key .CodigoCAT = codigo}).FirstOrDefault
            Return obj

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a light list for selection with only Codigo and an Acidentado label made of the
    ''' employee's CHAPA and NOME, for example 123 - name. It joins AFPAI09 instead of AFPAI02 and
    ''' has no Ano or Mes filter, so it spans all periods. A CAT whose Acidentado has no AFPAI09 row
    ''' is left out by the inner join.
    ''' </summary>
    Function List() As List(Of CAT)
        Try
            ' The label comes back in the Acidentado column, so on these objects that property
            ' holds display text rather than the bare employee code, and every other CAT property
            ' stays at its default.
            Dim lista As List(Of CAT) = banco.Query(Of CAT)("SELECT C.Codigo, CONVERT (VARCHAR(10), C.Acidentado) + ' - ' + A9.NOME AS Acidentado FROM CAT C " &
                                                           "INNER JOIN AFPAI09 A9 ON C.Acidentado = A9.CHAPA AND C.CODEMP = A9.CODEMP AND C.CodFirma = A9.CODFIRMA " &
                                                           "WHERE C.CODEMP = @Empresa " &
                                                           "AND C.CODFIRMA = @Firma",
                                                           New With {Key .Empresa = [Shared].Empresa,
                                                                     Key .Firma = [Shared].Firma}).ToList
            Return lista
        Catch ex As Exception
            ' Errors return Nothing without a message, so callers binding the result must handle
            ' Nothing as well as an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest Codigo already used by the current company and firm across all periods,
    ''' not the next free one; building a new code from it is left to the caller. MAX yields one row
    ''' even when the firm has no CAT, and that row's NULL becomes Nothing, so Nothing means no
    ''' records yet while -1 means the query failed. For codes 1, 4 and 7 the result is 7.
    ''' </summary>
    Function GeraCodigo() As Integer?
        Try
            Dim codigo As Integer? = banco.Query(Of Integer?)("SELECT MAX(Codigo) FROM CAT WHERE CODEMP = @Empresa AND CODFIRMA = @Firma",
                                                               New With {Key .Empresa = [Shared].Empresa,
                                                                         Key .Firma = [Shared].Firma}).SingleOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Looks up the current firm's employer data for the session period. The untyped Query returns
    ''' Dapper's dynamic rows, so the result is an Object whose CODFIRMA, NOMFIRMA and CgcEmpregador
    ''' members are resolved by name at run time; CGC is aliased so it reaches callers as
    ''' CgcEmpregador. Nothing is returned when AFPAI02 has no row for that Ano and Mes.
    ''' </summary>
    Function GetEmpregador()
        Try
            Dim obj = banco.Query("SELECT CODFIRMA, NOMFIRMA, CGC AS CgcEmpregador FROM AFPAI02 WHERE CODEMP = @Empresa " &
                                  "AND CODFIRMA = @Firma and ano = @ano and mes = @mes",
                                  New With {Key .Empresa = [Shared].Empresa,
                                            Key .Firma = [Shared].Firma,
                                            Key .Ano = [Shared].Ano,
                                            Key .Mes = [Shared].Mes}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every CAT of the current firm with its NOMFIRMA, using the same period join as GetCAT,
    ''' so the list matches what the navigation methods can reach. Row order is not set by the
    ''' query.
    ''' </summary>
    Function ListCAT() As List(Of CAT)
        Try
            Dim list As List(Of CAT) = banco.Query(Of CAT)("SELECT C.*, A2.NOMFIRMA FROM CAT C " &
                                                           "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " &
                                                           "WHERE C.CODEMP = @Empresa " &
                                                           "AND C.CODFIRMA = @Firma " &
                                                           "AND A2.ANO = @Ano " &
                                                           "AND A2.MES = @Mes",
                                                           New With {Key .Empresa = [Shared].Empresa,
                                                                     Key .Firma = [Shared].Firma,
                                                                     Key .Ano = [Shared].Ano,
                                                                     Key .Mes = [Shared].Mes}).ToList
            Return list
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Produces flat rows for the CAT report, one per pair of body part and causing agent: a CAT
    ''' with 2 entries in CATPartesCorpo and 3 in CATAgentesCausadores yields 6 rows. All joins are
    ''' inner, so a CAT lacking any part, agent, generating situation, FolhaAuxiliar lookup match,
    ''' or AFPAI07 row for the session Ano and Mes is dropped entirely. The period filter applies to
    ''' AFPAI07 only.
    ''' </summary>
    Function ListRelatorio() As List(Of CAT)
        Try
            ' Coded columns are turned into text in SQL: ESTCIVIL letters become marital status,
            ' with unknown letters giving an empty string; Rural 0 becomes Urbana and anything
            ' else Rural; CATEGORIA 2 becomes Trabalhador Avulso; TIPMOVTO 7 gives Aposentado SIM.
            ' Lateralidade 0 to 3 map to text, while any other value makes that CASE NULL, and
            ' DescricaoParteCorpo then comes back NULL under SQL Server's default NULL
            ' concatenation.
            Dim list As List(Of CAT) = banco.Query(Of CAT)("SELECT C.*, A9.NOME, A9.NomeMae, A9.ENDERECO, CASE A9.ESTCIVIL " &
                                                              "WHEN 'S' THEN 'Solteiro (a)' " &
                                                              "WHEN 'C' THEN 'Casado (a)' " &
                                                              "WHEN 'M' THEN 'Companheiro (a)' " &
                                                              "WHEN 'V' THEN 'Viúvo (a)' " &
                                                              "WHEN 'D' THEN 'Separado (a)' " &
                                                              "WHEN 'E' THEN 'Desquitado (a)' " &
                                                              "WHEN 'I' THEN 'Divorciado (a)' " &
                                                              "ELSE '' " &
                                                              "END AS EstadoCivil, " &
                                                              "A9.NROPROF, A9.SERIEPROF, A9.RG, A9.RGDtExp, A9.RGOrgao, A9.PIS, A9.BAIRRO, A9.CEP + '-' + A9.EXT_CEP AS CEP, A9.CIDADE, " &
                                                              "A9.UF AS UFAcidentado, + '(' + CONVERT (VARCHAR(2), A9.DDD) + ')' + CONVERT (VARCHAR(10), A9.TELEFONE) AS Telefone, A9.CBO, A9.DTNASC, " &
                                                              "A9.SEXO, CASE A9.Rural WHEN 0 THEN 'Urbana' ELSE 'Rural' END AS Area, A9.CHAPA, A7.SALARIO, A7.FUNCDESCR, " &
                                                              "CASE A7.CATEGORIA WHEN 2 THEN 'Trabalhador Avulso' ELSE 'Empregado' END AS Categoria, " &
                                                              "CASE A7.TIPMOVTO WHEN 7 THEN 'SIM' ELSE 'NAO' END AS Aposentado, " &
                                                              "CONVERT ( VARCHAR (10), CP.CodParteAtingida ) + ' - ' + T13.descricao + ' - ' + CONVERT ( VARCHAR (15), CASE CP.Lateralidade " &
                                                              "WHEN 0 THEN 'Não Aplicável' " &
                                                              "WHEN 1 THEN 'Esquerdo(a)' " &
                                                              "WHEN 2 THEN 'Direito(a)' " &
                                                              "WHEN 3 THEN 'Ambas' " &
                                                              "END ) AS DescricaoParteCorpo, T14.Descricao AS DescricaoAgenteCausador, T16.Descricao AS DescricaoSituacaoGeradora " &
                                                              "FROM CAT C " &
                                                              "INNER JOIN AFPAI07 A7 ON C.Acidentado = A7.CHAPA AND C.CODEMP = A7.CODEMP AND C.CodFirma = A7.CODFIRMA " &
                                                              "INNER JOIN AFPAI09 A9 ON C.Acidentado = A9.CHAPA AND C.CODEMP = A9.CODEMP AND C.CodFirma = A9.CODFIRMA " &
                                                              "INNER JOIN CATPartesCorpo CP ON CP.CodigoCAT = C.Codigo " &
                                                              "INNER JOIN [FolhaAuxiliar].[dbo].Tabela13 T13 ON T13.CODIGO = CP.CodParteAtingida " &
                                                              "INNER JOIN CATAgentesCausadores AC ON AC.CodigoCAT = C.Codigo " &
                                                              "INNER JOIN [FolhaAuxiliar].[dbo].Tabela14e15 T14 ON T14.Codigo = AC.CodAgenteCausador " &
                                                              "INNER JOIN [FolhaAuxiliar].[dbo].Tabela16 T16 ON T16.Codigo = C.CodSitGeradora " &
                                                              "WHERE C.CODEMP = @Empresa " &
                                                              "AND C.CODFIRMA = @Firma " &
                                                              "AND A7.ANO = @Ano " &
                                                              "AND A7.MES = @Mes",
                                                           New With {Key .Empresa = [Shared].Empresa,
                                                                     Key .Firma = [Shared].Firma,
                                                                     Key .Ano = [Shared].Ano,
                                                                     Key .Mes = [Shared].Mes}).ToList
            Return list
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Inserts a new CAT from the properties of dados, each @ name bound to the property of the
    ''' same name. CODEMP and CodFirma come from the current session, not from dados, while Codigo
    ''' must already be set on dados. Any failure returns False without a message, and True only
    ''' means the statement ran without error.
    ''' </summary>
    Function Insert(dados As CAT) As Boolean
        Try
            banco.Execute("INSERT INTO CAT ( CODEMP, CodFirma, Codigo, Emitente, TipoCAT, Empregador, Acidentado, DataAcidente, HoraAcidente, " &
                          "Apos, TipoAcidente, Afastamento, UltimoDia, LocalAcidente, EspecificacaoLocalAcidente, CNPJ, UF, Municipio, Parte, " &
                          "Agente, Descricao, Registro, Morte, Testemunha1, Endereco1, Bairro1, CEP1, Municipio1, UF1, Telefone1, Testemunha2, " &
                          "Endereco2, Bairro2, CEP2, Municipio2, UF2, Telefone2, DataEmissao, Responsavel, IniciatCat, NriNsc, NFCatOrig, " &
                          "DtCatOrig, TipoAcidenteeSocial, Dtobito, CodSitGeradora, CodMunic, TpLocaleSocial, DescLogradouro, NFLograd, CodPostal ) " &
                          "VALUES ( '" & [Shared].Empresa & "', '" & [Shared].Firma & "', @Codigo, @Emitente, @TipoCAT, @Empregador, @Acidentado, " &
                          "@DataAcidente, @HoraAcidente, @Apos, @TipoAcidente, @Afastamento, @UltimoDia, @LocalAcidente, @EspecificacaoLocalAcidente, " &
                          "@CNPJ, @UF, @Municipio, @Parte, @Agente, @Descricao, @Registro, @Morte, @Testemunha1, @Endereco1, @Bairro1, @CEP1, " &
                          "@Municipio1, @UF1, @Telefone1, @Testemunha2, @Endereco2, @Bairro2, @CEP2, @Municipio2, @UF2, @Telefone2, @DataEmissao, " &
                          "@Responsavel, @IniciatCat, @NriNsc, @NFCatOrig, @DtCatOrig, @TipoAcidenteeSocial, @Dtobito, @CodSitGeradora, @CodMunic, " &
                          "@TpLocaleSocial, @DescLogradouro, @NFLograd, @CodPostal )", dados)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' CODEMP and CodFirma are overwritten with the current session values. The target row is
    ''' picked by registros.Codigo within the current company and firm, and Codigo itself is never
    ''' changed. A failure returns False without a
    ''' message.
    ''' </summary>
    Function Update(registros As CAT) As Boolean
        ' The row count from Execute is ignored, so a Codigo that matches no row in the current
        ' company and firm still returns True.
        Try
            ' Every listed column is overwritten from registros, so a CAT loaded with only some
            ' properties, such as those from List, would write defaults over the fields it did not
            ' carry.
            banco.Execute("UPDATE CAT " &
                          "SET CODEMP = '" & [Shared].Empresa & "', " &
                          "CodFirma = '" & [Shared].Firma & "', " &
                          "Emitente = @Emitente, " &
                          "TipoCAT = @TipoCat, " &
                          "Empregador = @Empregador, " &
                          "Acidentado = @Acidentado, " &
                          "DataAcidente = @DataAcidente, " &
                          "HoraAcidente = @HoraAcidente, " &
                          "Apos = @Apos, " &
                          "TipoAcidente = @TipoAcidente, " &
                          "Afastamento = @Afastamento, " &
                          "UltimoDia = @UltimoDia, " &
                          "LocalAcidente = @LocalAcidente, " &
                          "EspecificacaoLocalAcidente = @EspecificacaoLocalAcidente, " &
                          "CNPJ = @CNPJ, " &
                          "UF = @UF, " &
                          "Municipio = @Municipio, " &
                          "Parte = @Parte, " &
                          "Agente = @Agente, " &
                          "Descricao = @Descricao, " &
                          "Registro = @Registro, " &
                          "Morte = @Morte, " &
                          "Testemunha1 = @Testemunha1, " &
                          "Endereco1 = @Endereco1, " &
                          "Bairro1 = @Bairro1, " &
                          "CEP1 = @CEP1, " &
                          "Municipio1 = @Municipio1, " &
                          "UF1 = @UF1, " &
                          "Telefone1 = @Telefone1, " &
                          "Testemunha2 = @Testemunha2, " &
                          "Endereco2 = @Endereco2, " &
                          "Bairro2 = @Bairro2, " &
                          "CEP2 = @CEP2, " &
                          "Municipio2 = @Municipio2, " &
                          "UF2 = @UF2, " &
                          "Telefone2 = @Telefone2, " &
                          "DataEmissao = @DataEmissao, " &
                          "Responsavel = @Responsavel, " &
                          "IniciatCat = @IniciatCat, " &
                          "NriNsc = @NriNsc, " &
                          "NFCatOrig = @NFCatOrig, " &
                          "DtCatOrig = @DtCatOrig, " &
                          "TipoAcidenteeSocial = @TipoAcidenteeSocial, " &
                          "Dtobito = @Dtobito, " &
                          "CodSitGeradora = @CodSitGeradora, " &
                          "CodMunic = @CodMunic, " &
                          "TpLocaleSocial = @TpLocaleSocial, " &
                          "DescLogradouro = @DescLogradouro, " &
                          "NFLograd = @NFLograd, " &
                          "CodPostal = @CodPostal " &
                          "WHERE Codigo = @Codigo " &
                          "AND CODEMP = '" & [Shared].Empresa & "' " &
                          "AND CodFirma = '" & [Shared].Firma & "'", registros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function Delete(codigo As CAT)
        Try
            banco.Execute("DELETE FROM CAT WHERE codigo = @Codigo " &
                          "AND CODEMP = '" & [Shared].Empresa & "' " &
                          "AND CodFirma = '" & [Shared].Firma & "'", codigo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the contact data of the employee whose CHAPA is given, within the current company and
    ''' firm and with no period filter. Phone and postal code are assembled in SQL, so DDD 11 and
    ''' TELEFONE 5551234 give 11-5551234, and CEP is joined to EXT_CEP with a hyphen. An unknown
    ''' CHAPA returns Nothing, and so does an error after its message.
    ''' </summary>
    Function GetFuncionario(codigo As String) As Funcionario
        Try
            Dim obj As Funcionario = banco.Query(Of Funcionario)("SELECT NOME, BAIRRO, CONVERT (VARCHAR(2), DDD) + '-' + CONVERT (VARCHAR(10), TELEFONE) AS TELEFONE, " &
                                                                 "CEP +'-'+ EXT_CEP AS CEP, CIDADE, ENDERECO, UF FROM AFPAI09 " &
                                                                 "WHERE CODEMP = @Empresa " &
                                                                 "AND CODFIRMA = @Firma " &
                                                                 "AND CHAPA = @Codigo", New With {Key .Empresa = [Shared].Empresa,
                                                                                                  Key .Firma = [Shared].Firma,
                                                                                                  Key .Codigo = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao Importar Funcionário!", vbInformation)
            Return Nothing
        End Try
    End Function

End Class
