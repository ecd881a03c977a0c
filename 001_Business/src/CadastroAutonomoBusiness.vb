' Holds all data access for the AFPAI09A records, using the Dapper connection and the Empresa and
' Firma values inherited from Connection. Insert, Update, Delete, List and the GetFirst,
' GetPrevious, GetNext and GetLast navigation methods are scoped to the current company and firm.
' GeraCodigo and VerificaCodigo read CHAPA across the whole table with no such filter. Selects
' alias CHAPA as Codigo, which is the property Insert, Update and Delete read back as @Codigo.
' Failures are caught locally: some methods show a MsgBox, some stay silent, and each returns its
' own fallback value.
Imports Dapper
Public Class CadastroAutonomoBusiness
    Inherits Connection

    Public Function VerificaTabelaAFPAI09A() As Integer
        Try
            Dim sql As String = "SELECT COUNT(*) FROM AFPAI09A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma}
            Dim result = banco.Query(Of Integer)(sql, parameters).SingleOrDefault
            Return -1
        Catch
            Return 0
        End Try
    End Function

    Public Function AlteraTableAFPAI09A() As Boolean
        Try
            ' Adds the DtInicio column that Insert, Update and the selects all reference; it
            ' throws, and so returns False, once the column already exists.
            Dim sql As String = "ALTER TABLE AFPAI09A ADD DtInicio datetime"
            banco.Execute(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' MAX over an empty table gives NULL, so the result is Nothing rather than 0. Any caller
    ''' deriving the next code has to handle Nothing separately from the -1 returned on error.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim result = banco.Query(Of Integer?)("SELECT MAX(CHAPA) FROM AFPAI09A").SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Counts CHAPA over every company and firm. A result above zero means the code is already in
    ''' use somewhere in the table, and the Catch returns 1 so a failed check also reads as taken.
    ''' </summary>
    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Dim query As String = "SELECT COUNT(*) FROM AFPAI09A WHERE CHAPA = @CODIGO"
            Dim parameters = New With {.CODIGO = codigo}
            Dim result = banco.Query(Of Integer)(query, parameters).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. On success that is the untyped Dapper
    ''' row holding PorcISS, or Nothing when no row matches.
    ''' </summary>
    Public Function VerificaPorcISS(codigo As Integer)
        Try
            Dim query As String = "SELECT PorcISS FROM AFPAI09A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}
            ' SingleOrDefault throws when more than one row matches; that exception lands in the
            ' Catch, which returns 1.
            Dim result = banco.Query(query, parameters).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    Public Function Insert(autonomo As CadastroAutonomo) As Boolean
        Try
            ' Column order here must line up with the VALUES list below. @CodEmpresa and @CodFirma
            ' come from the added parameters, while every other placeholder, including @Codigo for
            ' CHAPA, is read from a property of autonomo.
            Dim sql As String = "INSERT INTO AFPAI09A ( CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, ENDERECO, BAIRRO, CIDADE, UF, CEP, EXT_CEP, DDD, " _
                            & "TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF, SERIEPROF, UFPROF, " _
                            & "INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO, COR, DEFICIENTE, " _
                            & "ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid, TipMovto, DtContrat, " _
                            & "DtDeslig, Secretaria, LocalTrabalho, Secao, CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, " _
                            & "TipoLogradouro, Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial )" _
                            & " VALUES ( @CodEmpresa, @CodFirma, @Codigo, @DIGITO, @NOME, @ENDERECO, @BAIRRO, @CIDADE, @UF, @CEP, @EXT_CEP, " _
                            & "@DDD, @TELEFONE, @DTNASC, @DtInicio, @CBO, @PIS, @CPF, @RG, @NROPROF, @SERIEPROF, @UFPROF, @INSTRAIS, @NACRAIS, " _
                            & "@ANOCHEGRAIS, @ESTCIVIL, @SEXO, @COR, @DEFICIENTE, @ALVARA, @TIPODEFICIENCIA, @TipoInscricao, " _
                            & "@Ativid, @TipMovto, @DtContrat, @DtDeslig, @Secretaria, @LocalTrabalho, @Secao, @CodSecretaria, @PorcISS, @cod_fun, @Ativo, @Naturalidade, @PaisNascimento, @NomePai, @NomeMae, " _
                            & "@TipoLogradouro, @Numero, @Complemento, @CodigoCidade, @CodigoReceitaDirf, @GeraSefip, @NaoGerarEsocial )"

            ' The DynamicParameters template exposes the public properties of autonomo. The two
            ' Add calls supply the company and firm from the inherited Empresa and Firma, so
            ' values on the record itself never set CODEMP or CODFIRMA.
            Dim parameters As New DynamicParameters(autonomo)
            parameters.Add("CodEmpresa", Empresa)
            parameters.Add("CodFirma", Firma)
            banco.Execute(sql, parameters)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(autonomo As CadastroAutonomo) As Boolean
        Try
            ' Every column except the key is overwritten with the record's current values, so a
            ' property left unset on autonomo is written to the row as well. The WHERE clause keys
            ' on company, firm and Codigo, and the statement updates nothing if that code does not
            ' exist.
            Dim sql As String = "UPDATE AFPAI09A SET NOME = @NOME, ENDERECO = @ENDERECO, BAIRRO = @BAIRRO, CIDADE = @CIDADE," _
                           & " UF = @UF, CEP = @CEP, EXT_CEP = @EXT_CEP, DDD = @DDD, TELEFONE = @TELEFONE, DTNASC = @DTNASC, DtInicio = @DtInicio," _
                           & " CBO = @CBO, PIS = @PIS, CPF = @CPF, RG = @RG, NROPROF = @NROPROF, SERIEPROF = @SERIEPROF, UFPROF = @UFPROF," _
                           & " INSTRAIS = @INSTRAIS, NACRAIS = @NACRAIS, ANOCHEGRAIS = @ANOCHEGRAIS, ESTCIVIL = @ESTCIVIL, SEXO = @SEXO, COR = @COR," _
                           & " DEFICIENTE = @DEFICIENTE, ALVARA = @ALVARA, TIPODEFICIENCIA = @TIPODEFICIENCIA, TipoInscricao = @TipoInscricao," _
                           & " Ativid = @Ativid, TipMovto = @TipMovto, DtContrat = @DtContrat, DtDeslig = @DtDeslig, Secretaria = @Secretaria," _
                           & " LocalTrabalho = @LocalTrabalho, Secao = @Secao, CodSecretaria = @CodSecretaria, PorcISS = @PorcISS, cod_fun = @cod_fun, ATIVO = @ATIVO," _
                           & " Naturalidade = @Naturalidade, PaisNascimento = @PaisNascimento, NomePai = @NomePai, NomeMae = @NomeMae," _
                           & " TipoLogradouro = @TipoLogradouro, Numero = @Numero, Complemento = @Complemento, CodigoCidade = @CodigoCidade, " _
                           & "CodigoReceitaDirf = @CodigoReceitaDirf, GeraSefip = @GeraSefip, NaoGerarEsocial = @NaoGerarEsocial WHERE CODEMP = @CodEmpresa AND CODFIRMA = @CodFirma AND CHAPA = @Codigo"
            ' Parameters are built the same way as in Insert, so both statements read the key from
            ' the same properties.
            Dim parameters As New DynamicParameters(autonomo)
            parameters.Add("CodEmpresa", Empresa)
            parameters.Add("CodFirma", Firma)
            banco.Execute(sql, parameters)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(codigo As Integer) As Boolean
        Try
            ' Returns True even when no row matched, because Execute's affected-row count is not
            ' checked.
            Dim sql As String = "DELETE FROM AFPAI09A WHERE Codemp = @Empresa AND Codfirma = @Firma AND CHAPA = @Codigo"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}
            banco.Execute(sql, parameters)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of CadastroAutonomo)
        Try
            ' The CASE turns Ativo into the text AtivoDescricao, giving 'Ativo' for 1 and
            ' 'Inativo' for 0. Any other value, including NULL, gives NULL. Unlike the
            ' single-record selects, this one does not return Ativo itself.
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                            & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                            & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                            & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                            & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                            & " CodSecretaria, PorcISS, cod_fun, CASE Ativo WHEN 1 THEN 'Ativo' WHEN 0 THEN 'Inativo' END AS AtivoDescricao, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                            & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                            & " FROM AFPAI09A" _
                            & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma" _
                            & " ORDER BY CHAPA"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma}
            ' No matching rows give an empty list, while a failed query returns Nothing from the
            ' Catch.
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetAutonomo(codigo As Integer) As CadastroAutonomo
        Try
            ' Matches on company, firm and code, so a code that exists only under another company
            ' returns Nothing here even though VerificaCodigo counts it.
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                            & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                            & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                            & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                            & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                            & " CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                            & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                            & " FROM AFPAI09A" _
                            & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CODIGO"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .CODIGO = codigo}
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Public Function GetLast() As CadastroAutonomo
        Try
            ' Sorting CHAPA descending and taking the first row yields the highest code for the
            ' current company and firm.
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                          & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                          & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                          & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                          & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                          & " CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                          & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                          & " FROM AFPAI09A" _
                          & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma" _
                          & " ORDER BY CHAPA DESC"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma}
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Public Function GetFirst() As CadastroAutonomo
        Try
            ' Sorting ascending and taking the first row yields the lowest code, or Nothing when
            ' the company and firm have no records.
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                            & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                            & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                            & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                            & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                            & " CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                            & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                            & " FROM AFPAI09A" _
                            & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma" _
                            & " ORDER BY CHAPA ASC"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma}
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' codigo arrives as a String and is compared with CHAPA in SQL. With codes 3, 7 and 9,
    ''' GetPrevious("7") returns 3 and GetPrevious("3") returns Nothing, so Nothing marks the start
    ''' of the list.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As CadastroAutonomo
        Try
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                                 & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                                 & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                                 & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                                 & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                                 & " CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                                 & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                                 & " FROM AFPAI09A" _
                                 & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA < @CODIGO" _
                                 & " ORDER BY CHAPA DESC"
            ' The anonymous-type property names must match the @Empresa, @Firma and @CODIGO
            ' placeholders for Dapper to bind them.
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .CODIGO = codigo}
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' This mirrors GetPrevious. With codes 3, 7 and 9, GetNext("7") returns 9 and GetNext("9")
    ''' returns Nothing, so Nothing marks the end of the list.
    ''' </summary>
    Public Function GetNext(codigo As String) As CadastroAutonomo
        Try
            Dim sql As String = "SELECT CHAPA AS Codigo, DIGITO, NOME, ENDERECO, BAIRRO," _
                                 & " CIDADE, UF, CEP, EXT_CEP, DDD, TELEFONE, DTNASC, DtInicio, CBO, PIS, CPF, RG, NROPROF," _
                                 & " SERIEPROF, UFPROF, INSTRAIS, NACRAIS, ANOCHEGRAIS, ESTCIVIL, SEXO," _
                                 & " COR, DEFICIENTE, ALVARA, TIPODEFICIENCIA, TipoInscricao, Ativid," _
                                 & " TipMovto, DtContrat, DtDeslig, Secretaria, LocalTrabalho, Secao," _
                                 & " CodSecretaria, PorcISS, cod_fun, Ativo, Naturalidade, PaisNascimento, NomePai, NomeMae, TipoLogradouro," _
                                 & " Numero, Complemento, CodigoCidade, CodigoReceitaDirf, GeraSefip, NaoGerarEsocial" _
                                 & " FROM AFPAI09A" _
                                 & " WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA > @CODIGO" _
                                 & " ORDER BY CHAPA ASC"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .CODIGO = codigo}
            Dim result = banco.Query(Of CadastroAutonomo)(sql, parameters).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads AFPAI02, not AFPAI09A. It returns an untyped list of Dapper rows, one per distinct ANO
    ''' in ascending order, and returns Nothing on error without showing a message.
    ''' </summary>
    Public Function VerificaAno()
        Try
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma}
            Dim result = banco.Query("SELECT DISTINCT (ANO) FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY ANO", parameters).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaMes(ano As Integer)
        Try
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}
            ' No DISTINCT here, so a month appears once per matching row. Results are untyped
            ' Dapper rows ordered by MES.
            Dim result = banco.Query("SELECT MES FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano ORDER BY MES", parameters).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches, and returns "" after an error, including the case where
    ''' SingleOrDefault finds more than one row.
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim sql As String = "SELECT NOME FROM AFPAI09A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo"
            Dim parameters = New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}
            Dim result = banco.Query(Of String)(sql, parameters).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do autônomo!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try
    End Function

End Class
