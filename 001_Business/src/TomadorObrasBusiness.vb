Imports Dapper
Imports DevExpress.XtraEditors

''' <summary>
''' Data access for the TomadorObra table through the banco connection inherited from Connection. A
''' row counts as active when Deletado is null or 0, and every read except VerificaCodigo and
''' GeraCodigo filters on that rule.
''' </summary>
Public Class TomadorObrasBusiness : Inherits Connection

#Region "CREATE"

    ''' <summary>
    ''' Função para verificar se a tabela existe
    ''' </summary>
    ''' <returns>Retorna verdadeiro se a tabela existir </returns>
    ''' <remarks></remarks>
    Public Function VerificaTabelaTomadorObra() As Boolean
        ' Returns true when the count query succeeds, even if the table is empty. Any error gives
        ' false.
        Try
            'Executa a query de verificação
            Dim SQL As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM TomadorObra").FirstOrDefault
            'Retorna verdadeiro se a consulta for executada com sucesso
            Return True
        Catch ex As Exception
            'Caso aconteça algum erro retorna falso
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Função para criar a tabela 
    ''' </summary>
    ''' <returns>Retorna verdadeiro se a tabela for criada</returns>
    ''' <remarks></remarks>
    Public Function CreateTableTomadorObra() As Boolean
        Try
            'Executa o comando para criar a tabela
            Dim SQL = "CREATE TABLE TomadorObra ( ID INT NOT NULL IDENTITY (1, 1), Tipo INT, Numero nvarchar (14), NomeTomador nvarchar (255), CodigoGPS bigint, " &
                      "Responsavel nvarchar (255), CPF nvarchar (11), NumeroProf nvarchar (20), TipoProf nvarchar (20), UfProf nvarchar (2), DataEmissao datetime, " &
                      "Endereco nvarchar (255), NumeroCasa nvarchar (10), CEP nvarchar (8), Complemento nvarchar (100), Bairro nvarchar (100), CodMun nvarchar (10), " &
                      "email nvarchar (100), dddCeluar INT, Celular nvarchar (9), dddTelefone INT, Telefone nvarchar (8), CNAEPrep nvarchar (50), RAT money, FAP money, " &
                      "CAEPF INT, ControlePonto INT, ContrataAprendiz BIT, TipoContratacao INT, NProcesso nvarchar (50), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, " &
                      "USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))"
            ' Fails if the table already exists, and the catch then turns that into false. MAQUINA
            ' and USUARIO are NOT NULL, so every insert must fill them.
            banco.Execute(SQL)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "SELECT"

    ''' <summary>
    ''' Função para selecionar um registro específico filtrando pelo codigo
    ''' </summary>
    ''' <param name="codigo">Codigo usado para filtrar</param>
    ''' <returns>Retorna o objeto populado com os dados retornados do banco</returns>
    ''' <remarks></remarks>
    Public Function [GetTomadorObras](ByVal codigo As Integer) As TomadorObras
        ' A deleted row is filtered out, so Nothing here means the ID is missing, the row is
        ' deleted or the query failed.
        Dim result As TomadorObras
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE Id = @ID AND (Deletado is null or Deletado = 0) ORDER BY Id DESC "
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL, New With {.ID = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Função para verificar se existe um registro já cadastrado com a mesma descrição
    ''' </summary>
    ''' <param name="numero">Numero do registro a verificar</param>
    ''' <returns>Retorna um numero de acordo com os registros encontrados</returns>
    ''' <remarks></remarks>
    Public Function VerificaCodigo(ByVal numero As String) As Integer
        ' The count includes soft-deleted rows, so a Numero used only by a deleted record still
        ' counts as taken.
        Dim result As Integer
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT COUNT(*) FROM TomadorObra WHERE Numero = @Numero"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of Integer)(SQL, New With {.Numero = numero}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar CJPJ!", MsgBoxStyle.Critical)
            ' On error the result is 1 after the message, so a caller testing for a count above
            ' zero treats the Numero as already registered.
            result = 1
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Função para gerar um codigo sequencial
    ''' </summary>
    ''' <returns>Retorna o proximo codigo da sequencia</returns>
    ''' <remarks></remarks>
    Public Function GeraCodigo() As Integer?
        ' Returns the highest ID as it stands, including soft-deleted rows, with nothing added. An
        ' empty table gives Nothing.
        Dim result As Integer?
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT MAX (ID) FROM TomadorObra"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of Integer?)(SQL).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            ' -1 marks an error, and the message box has already been shown to the user.
            Return -1
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Função para retornar uma lista com todos os registros da tabela
    ''' </summary>
    ''' <returns>Retorna uma lista de objetos já populados com os dados retornados do banco </returns>
    ''' <remarks></remarks>
    Public Function List() As List(Of TomadorObras)
        ' An empty table gives an empty list, while an error gives Nothing, so callers must handle
        ' both.
        Dim result As List(Of TomadorObras)
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE (Deletado is null or Deletado = 0)"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL).ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same rows as List, plus readable descriptions for the report. Unknown codes map to ''
    ''' through ELSE, but ContrataAprendiz has no ELSE, so a null or unexpected value leaves its
    ''' description null. The LEFT JOINs into the FolhaAuxiliar database keep records with no
    ''' matching GPS code or IBGE city. Under the default null concatenation setting, their
    ''' CodigoGPSDescricao or CodMunDescricao comes out null. The WHERE clause uses an unqualified
    ''' Deletado, which resolves to TomadorObra only while neither joined table has a column of that
    ''' name.
    ''' </summary>
    Public Function ListRelatorio() As List(Of TomadorObras)
        Dim result As List(Of TomadorObras)
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT T.ID, T.Tipo, CASE T.Tipo WHEN 0 THEN 'CNPJ' WHEN 1 THEN 'CEI' ELSE '' END AS TipoDescricao, " &
                      "T.Numero, T.NomeTomador, T.CodigoGPS, CONVERT (VARCHAR(10), T.CodigoGPS) + ' - ' + P.Descricao AS CodigoGPSDescricao, " &
                      "T.Responsavel, T.CPF, T.NumeroProf, T.TipoProf, " &
                      "T.UfProf, T.DataEmissao, T.Endereco, " &
                      "T.NumeroCasa, T.CEP, T.Complemento, " &
                      "T.Bairro, T.CodMun, CONVERT (VARCHAR(10), T.CodMun) + ' - ' + C.Cidade AS CodMunDescricao, " &
                      "C.Estado AS UFIBGE, T.email, " &
                      "T.dddCeluar, T.Celular, T.dddTelefone, " &
                      "T.Telefone, T.CNAEPrep, T.RAT, " &
                      "T.FAP, " &
                      "T.CAEPF, CASE T.CAEPF " &
                      "WHEN 1 THEN '1 - Contribuinte Individual' " &
                      "WHEN 2 THEN '2 - Produtor Rural' " &
                      "WHEN 3 THEN '3 - Segurado Especial' " &
                      "ELSE '' END AS CAEPFDescricao, " &
                      "T.ControlePonto, CASE T.ControlePonto " &
                      "WHEN 0 THEN '0 - Sem Informação (Somente para empresas sem vínculo)' " &
                      "WHEN 1 THEN '1 - Estabelecimento não adotou sistema de controle de ponto  porque em nenhum mês do ano-base possuía mais de 10 trabalhadores celetistas ativos.' " &
                      "WHEN 2 THEN '2 - Estabelecimento adotou sistema manual.' " &
                      "WHEN 3 THEN '3 - Estabelecimento adotou sistema mecânico.' " &
                      "WHEN 4 THEN '4 - Estabelecimento adotou Sistema de Registro Eletrônico de Ponto - SREP (Portaria 1.510/2009).' " &
                      "WHEN 5 THEN '5 - Estabelecimento adotou sistema não eletrônico alternativo previsto no art.1º da Portaria 373/2011.' " &
                      "ELSE '' END AS ControlePontoDescricao, " &
                      "T.ContrataAprendiz, CASE T.ContrataAprendiz " &
                      "WHEN 0 THEN 'Não' " &
                      "WHEN 1 THEN 'Sim' " &
                      "END AS ContrataAprendizDescricao, " &
                      "T.TipoContratacao, CASE T.TipoContratacao " &
                      "WHEN 1 THEN '1 - Dispensado de acordo com lei' " &
                      "WHEN 2 THEN '2 - Dispensado, mesmo que parcialmente, em virtude do processo judicial' " &
                      "WHEN 3 THEN '3 - Obrigado' " &
                      "ELSE '' END AS TipoContratacaoDescricao, T.NProcesso " &
                  "FROM TomadorObra T " &
                  "LEFT JOIN [FolhaAuxiliar].[dbo].PagamentoGPS P ON P.CodigoReceita = T.CodigoGPS " &
                  "LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = T.CodMun " &
                  "WHERE (Deletado is null or Deletado = 0)"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL).ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' The return type is not declared, so this returns Object. On error the message is shown and
    ''' Nothing is returned.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Dim result As String
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT NomeTomador FROM TomadorObra WHERE ID = @codigo and (Deletado is null or Deletado = 0)"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of String)(SQL, New With {.codigo = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Função para retornar um registro apartir do ultimo
    ''' </summary>
    ''' <returns>Retorna o objeto com o ultimo registro populado</returns>
    ''' <remarks></remarks>
    Public Function GetLast() As TomadorObras
        ' Gives the highest active ID, which is the newest record while IDs come from the identity
        ' column. Returns Nothing when no active rows exist.
        Dim result As TomadorObras
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE (Deletado is null or Deletado = 0) ORDER BY Id DESC "
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Função para retornar um registro apartir do primeiro
    ''' </summary>
    ''' <returns>Retorna o objeto com o primeiro registro populado</returns>
    ''' <remarks></remarks>
    Public Function GetFirst() As TomadorObras
        ' Gives the lowest active ID, or Nothing when no active rows exist.
        Dim result As TomadorObras
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE (Deletado is null or Deletado = 0) ORDER BY Id ASC "
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Função para retornar um registro apartir do anterior passando o codigo de referencia
    ''' </summary>
    ''' <param name="codigo">Codigo usado para filtrar</param>
    ''' <returns>Retorna um objeto com os dados do registro anterior recebido do banco</returns>
    ''' <remarks></remarks>
    Public Function GetPrevious(ByVal codigo As Integer) As TomadorObras
        ' Takes the nearest lower active ID, skipping gaps and deleted rows. For example, with
        ' active IDs 3, 7 and 9, a codigo of 9 gives 7. Below the first record it returns Nothing.
        Dim result As TomadorObras
        Try
            'Query SQL para executar no banco 
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE (Deletado is null or Deletado = 0) AND ID < @codigo ORDER BY ID DESC"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL, New With {.codigo = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Função para retornar um registro apartir do próximo passando o codigo de referencia
    ''' </summary>
    ''' <param name="codigo">Codigo usado para filtrar</param>
    ''' <returns>Retorna um objeto com os dados do registro posterior recebido do banco</returns>
    ''' <remarks></remarks>
    Public Function GetNext(ByVal codigo As Integer) As TomadorObras
        ' Takes the nearest higher active ID. With active IDs 3, 7 and 9, a codigo of 3 gives 7.
        ' Past the last record it returns Nothing.
        Dim result As TomadorObras
        Try
            'Query SQL para executar no banco
            Dim SQL = "SELECT ID, Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso FROM TomadorObra WHERE (Deletado is null or Deletado = 0) AND ID > @codigo ORDER BY ID ASC"
            'Executa o comando SQL populando o objeto com os campos da tabela
            result = banco.Query(Of TomadorObras)(SQL, New With {.codigo = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "INSERT"

    ''' <summary>
    ''' Função para inserir um novo registro na tabela do banco
    ''' </summary>
    ''' <param name="TomadorObras">Objeto com os dados a serem inseridos no banco</param>
    ''' <returns>Retorna verdadeiro se a gravação do registro ocorreu com sucesso</returns>
    ''' <remarks></remarks>
    Public Function Insert(ByVal TomadorObras As TomadorObras) As Boolean
        Try
            ' The audit timestamp is built in the client's local time and goes into the SQL as
            ' text. It does not come from the database server clock.
            Dim dataAtual = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            'Query SQL para executar no banco
            Dim SQL = "INSERT INTO TomadorObra ( " &
                        "Tipo, Numero, NomeTomador, CodigoGPS, Responsavel, CPF, NumeroProf, TipoProf, UfProf, DataEmissao, Endereco, NumeroCasa, " &
                        "CEP, Complemento, Bairro, CodMun, email, dddCeluar, Celular, dddTelefone, Telefone, CNAEPrep, RAT, FAP, CAEPF, " &
                        "ControlePonto, ContrataAprendiz, TipoContratacao, NProcesso, MAQUINA, USUARIO, DATAHORA " &
                    ") VALUES ( " &
                        "@Tipo, @Numero, @NomeTomador, @CodigoGPS, @Responsavel, @CPF, @NumeroProf, @TipoProf, @UfProf, @DataEmissao, @Endereco, @NumeroCasa, " &
                        "@CEP, @Complemento, @Bairro, @CodMun, @email, @dddCeluar, @Celular, @dddTelefone, @Telefone, @CNAEPrep, @RAT, @FAP, @CAEPF, " &
                        "@ControlePonto, @ContrataAprendiz, @TipoContratacao, @NProcesso,'" & Environment.MachineName & "','" & Replace([Shared].Usuario, "'", "''") & "','" & dataAtual &
                    "' )"
            ' Deletado is not set here, so new rows start null and count as active. USUARIO has
            ' its single quotes doubled so a name with an apostrophe stays inside the literal. The
            ' object's ID is not inserted, because the identity column assigns it.
            banco.Execute(SQL, TomadorObras)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "UPDATE"

    ''' <summary>
    ''' Função para atualizar um registro já existente no banco
    ''' </summary>
    ''' <param name="TomadorObras">Objeto com os dados a serem atualizados no banco</param>
    ''' <returns>Retorna verdadeiro caso o update for realizado com sucesso</returns>
    ''' <remarks></remarks>
    Public Function Update(ByVal TomadorObras As TomadorObras) As Boolean
        Try
            ' Same audit timestamp format as Insert, so DATAHORA reflects the last change.
            Dim dataAtual = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            'Query SQL para executar no banco
            Dim SQL = "UPDATE TomadorObra SET " &
                        "Tipo = @Tipo, Numero = @Numero, NomeTomador = @NomeTomador, CodigoGPS = @CodigoGPS, Responsavel = @Responsavel, CPF = @CPF, " &
                        "NumeroProf = @NumeroProf, TipoProf = @TipoProf, UfProf = @UfProf, DataEmissao = @DataEmissao, Endereco = @Endereco, " &
                        "NumeroCasa = @NumeroCasa, CEP = @CEP, Complemento = @Complemento, Bairro = @Bairro, CodMun = @CodMun, email = @email, " &
                        "dddCeluar = @dddCeluar, Celular = @Celular, dddTelefone = @dddTelefone, Telefone = @Telefone, CNAEPrep = @CNAEPrep, " &
                        "RAT = @RAT, FAP = @FAP, CAEPF = @CAEPF, ControlePonto = @ControlePonto, ContrataAprendiz = @ContrataAprendiz, " &
                        "TipoContratacao = @TipoContratacao, NProcesso = @NProcesso, MAQUINA = '" & Environment.MachineName & "', USUARIO = '" & Replace([Shared].Usuario, "'", "''") & "', DATAHORA = '" & dataAtual & "' WHERE Id = @ID"
            ' Matches by ID without checking Deletado, so a deleted row can still be updated. The
            ' affected row count is ignored, so a missing ID still returns true.
            banco.Execute(SQL, TomadorObras)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "DELETE"

    ''' <summary>
    ''' Função para deletar um registro já existente no banco
    ''' </summary>
    ''' <param name="TomadorObras">Objeto com os dados a serem deletados no banco</param>
    ''' <returns>Retorna verdadeiro caso o registro for deletado com sucesso</returns>
    ''' <remarks></remarks>
    Public Function Delete(ByVal TomadorObras As TomadorObras) As Boolean
        Try
            ' Soft delete: the row stays in the table and the audit columns record who deleted it
            ' and when.
            Dim dataAtual = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            'Query SQL para executar no banco
            Dim SQL = "UPDATE TomadorObra SET Deletado = 1, MAQUINA = '" & Environment.MachineName & "', USUARIO = '" & Replace([Shared].Usuario, "'", "''") & "', DATAHORA = '" & dataAtual & "' WHERE Id = @ID"
            ' Only the ID property of the object is used. A missing ID matches no rows and still
            ' returns true.
            banco.Execute(SQL, TomadorObras)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
