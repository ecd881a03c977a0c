' Reads and writes the records flagged PensaoJudicial = 'S', which are split across two tables:
' AFPAI09 holds personal, document and address columns, and AFPAI07 holds the per-year-and-month
' columns such as section, provider and bank account. The two are joined on CODEMP, CODFIRMA and
' CHAPA. Every query is scoped by the Empresa, Firma, Ano and Mes values in scope at call time,
' and Dapper maps result columns onto CadastroPensao by name, so aliases like CHAPA AS Codigo
' decide which property gets filled. A record appears in reads only when both tables hold a row
' for it for the current Ano and Mes, so saving needs both the AFPAI09 and the AFPAI07 write. Read
' failures show a message box and return Nothing or a sentinel count, while write failures just
' return False.
Imports Dapper
Public Class CadastroPensaoBusiness
    Inherits Connection

    ''' <summary>
    ''' Loads one record by CHAPA for the current Ano and Mes. FirstOrDefault returns Nothing when
    ''' CHAPA is not flagged 'S' or has no AFPAI07 row for that month.
    ''' </summary>
    Public Function GetPensao(ByVal codigo As Integer) As CadastroPensao
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao, A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO, A7.ProvedorPensao, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carrega o Pensionista!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetPensao, but adds display text for the qualification, the section
    ''' description and the provider's name.
    ''' </summary>
    Public Function ListPensao(ByVal codigo As Integer) As CadastroPensao
        Try
            ' The CASE maps Qualificacao 3 to '03 - Filho'. Any value outside 1 to 5, including
            ' NULL, falls to '06 - Outros'. The inner join on AFPAI35 means a SECAO with no
            ' AFPAI35 row for the same Ano and Mes yields Nothing here even when GetPensao finds
            ' the record. NomeProvedor is NULL when no AFPAI09 row carries ProvedorPensao as its
            ' CHAPA.
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao,CASE A9.Qualificacao WHEN 1 THEN '01 - Companheiro' WHEN 2 THEN '02 - Cônjuge' WHEN 3 THEN '03 - Filho' when 4 then '04 - Mãe' when 5 then '05 - Pai' ELSE '06 - Outros' END AS DescQualificacao,	A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO,a35.DESCRICAO as DescricaoSecao, A7.ProvedorPensao,(SELECT NOME FROM AFPAI09 WHERE codemp = @empresa and codfirma = @firma and chapa = A7.ProvedorPensao) as NomeProvedor, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A9.CODEMP AND A35.CODFIRMA = A9.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carregar o Pensionista!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Highest CHAPA in the current month, found by sorting descending and taking the first row.
    ''' Returns Nothing when no record is flagged 'S' for that month.
    ''' </summary>
    Public Function GetLast() As CadastroPensao
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao, A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO, A7.ProvedorPensao, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes ORDER BY A9.CHAPA DESC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lowest CHAPA in the current month, found by sorting ascending and taking the first row.
    ''' </summary>
    Public Function GetFirst() As CadastroPensao
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao, A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO, A7.ProvedorPensao, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes ORDER BY A9.CHAPA ASC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Nearest CHAPA below codigo, from a strict less-than test sorted descending. With CHAPAs 5, 8
    ''' and 12 and codigo 8, the result is 5. At the first record the result is Nothing, so callers
    ''' must handle reaching the start of the list.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As String) As CadastroPensao
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao, A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO, A7.ProvedorPensao, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA < @CODIGO ORDER BY A9.CHAPA DESC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetPrevious, using greater-than sorted ascending. With CHAPAs 5, 8 and 12 and
    ''' codigo 8, it returns 12, and it returns Nothing past 12.
    ''' </summary>
    Public Function GetNext(ByVal codigo As String) As CadastroPensao
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A9.CPF, A9.RG, A9.RGOrgao, A9.RGDtExp AS DataExpedicao, A9.Qualificacao, A9.Especificar, A9.ENDERECO, A9.NUMERO, A9.Complemento, A9.BAIRRO, A9.CodigoCidadeIBGE, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A9.celddd, A9.celfone, A9.EMail, A7.SECAO, A7.ProvedorPensao, A7.EncerraPensao, A9.GerarTransparencia, A7.IDConvenios, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.TipoConta FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA > @CODIGO ORDER BY A9.CHAPA ASC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Grid listing that fills only Codigo, DIGITO, NOME and ATIVID. ATIVID 0 shows as '0 - Ativo',
    ''' and any value outside 0 to 2 shows as '3 - Segurado'. Rows written by InsertAFPAI07 or
    ''' UpdateAFPAI07 carry ATIVID 0, so they list as '0 - Ativo'.
    ''' </summary>
    Public Function List() As List(Of CadastroPensao)
        Try
            Return banco.Query(Of CadastroPensao)("SELECT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, CASE A7.ATIVID WHEN 0 THEN '0 - Ativo' WHEN 1 THEN '1 - Desligado' WHEN 2 THEN '2 - Afastado' ELSE '3 - Segurado' END AS ATIVID FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.PensaoJudicial = 'S' AND A7.ANO = @Ano AND A7.MES = @Mes ORDER BY A9.CHAPA ASC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar!", vbOKOnly + vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI09 rows with this CHAPA under CODEMP, without a CODFIRMA filter, so a CHAPA used
    ''' by any firm of the company counts. Zero means the code is free.
    ''' </summary>
    Public Function GeraCodigo(ByVal codigo As Integer) As Nullable(Of Integer)
        Try
            Return banco.Query(Of Nullable(Of Integer))("SELECT COUNT(*) FROM AFPAI09 WHERE CODEMP = @Empresa AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbOKOnly + vbCritical)
            ' -1 marks a failure and cannot be confused with a real count.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Writes the personal row. DynamicParameters takes each CadastroPensao property as a
    ''' parameter, and Empresa and Firma are added since the object lacks them.
    ''' </summary>
    Public Function InsertAFPAI09(ByVal pensao As CadastroPensao) As Boolean
        Try
            Dim parametros As New DynamicParameters(pensao)
            parametros.Add("Empresa", Empresa)
            parametros.Add("Firma", Firma)
            ' DIGITO is fixed to '1' and PensaoJudicial to 'S'. Without that flag, no read in this
            ' class would return the row.
            banco.Execute("INSERT INTO AFPAI09 ( CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, CPF, RG, RGOrgao, RGDtExp, Qualificacao, Especificar, ENDERECO, Numero, Complemento, BAIRRO, CodigoCidadeIBGE, CIDADE, UF, CEP, EXT_CEP, DDD, Telefone, CElDDD, CElFone, Email, PensaoJudicial, GerarTransparencia ) VALUES ( @Empresa, @Firma, @Codigo, '1', @Nome, @DataNascimento, @CPF, @RG, @RGOrgao, @DataExpedicao, @Qualificacao, @Especificar, @ENDERECO, @Numero, @Complemento, @BAIRRO, @CodigoCidadeIBGE, @CIDADE, @UF, @CEP, @EXT_CEP, @DDD, @Telefone, @CElDDD, @CElFone, @Email, 'S', @GerarTransparencia )", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the month row for the current Ano and Mes. It must exist alongside the AFPAI09 row,
    ''' or the inner joins hide the record.
    ''' </summary>
    Public Function InsertAFPAI07(ByVal pensao As CadastroPensao) As Boolean
        Try
            Dim parametros As New DynamicParameters(pensao)
            parametros.Add("Empresa", Empresa)
            parametros.Add("Firma", Firma)
            parametros.Add("Ano", Ano)
            parametros.Add("Mes", Mes)
            ' CALCULO 'N' and TIPMOVTO, ATIVID and CGFUNCAO at 0 are set here rather than taken
            ' from the object.
            banco.Execute("INSERT INTO AFPAI07 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, SECAO, ProvedorPensao, EncerraPensao, IDConvenios, BCOPAGTO, AGENCIA, NROCONTA, TipoConta, CALCULO, TIPMOVTO, ATIVID, CGFUNCAO ) VALUES ( @Empresa, @Firma, @Ano, @Mes, @Codigo, '1', @DataAdmissao, @SECAO, @ProvedorPensao, @EncerraPensao, @IDConvenios, @BCOPAGTO, @AGENCIA, @NROCONTA, @TipoConta, 'N', 0, 0, 0 )", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites every personal column for the CHAPA across all of AFPAI09 for this Empresa and
    ''' Firma. The key itself is never changed.
    ''' </summary>
    Public Function UpdateAFPAI09(ByVal pensao As CadastroPensao) As Boolean
        Try
            Dim parametros As New DynamicParameters(pensao)
            parametros.Add("Empresa", Empresa)
            parametros.Add("Firma", Firma)
            ' PensaoJudicial is reset to 'S' on every save, which keeps the record inside the
            ' filter of the read queries.
            banco.Execute("UPDATE AFPAI09 SET NOME = @Nome, DTNASC = @DataNascimento, CPF = @CPF, RG = @RG, RGOrgao = @RGOrgao, RGDtExp = @DataExpedicao, Qualificacao = @Qualificacao, Especificar = @Especificar, ENDERECO = @ENDERECO, Numero = @Numero, Complemento = @Complemento, BAIRRO = @BAIRRO, CodigoCidadeIBGE = @CodigoCidadeIBGE, CIDADE = @CIDADE, UF = @UF, CEP = @CEP, EXT_CEP = @EXT_CEP, DDD = @DDD, TELEFONE = @Telefone, CElDDD = @CElDDD, CElFone = @CElFone, Email = @Email, PensaoJudicial = 'S', GerarTransparencia = @GerarTransparencia WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates only the current Ano and Mes row. Other months keep their values, and if no row
    ''' exists for this month, nothing is written yet True is still returned.
    ''' </summary>
    Public Function UpdateAFPAI07(ByVal pensao As CadastroPensao) As Boolean
        Try
            Dim parametros As New DynamicParameters(pensao)
            parametros.Add("Empresa", Empresa)
            parametros.Add("Firma", Firma)
            parametros.Add("Ano", Ano)
            parametros.Add("Mes", Mes)
            ' The same fixed CALCULO, CGFUNCAO, ATIVID and TIPMOVTO values as the insert are
            ' rewritten, so an update returns these columns to their insert state.
            banco.Execute("UPDATE AFPAI07 SET DTAADMISSAO = @DataAdmissao, SECAO = @SECAO, ProvedorPensao = @ProvedorPensao, EncerraPensao = @EncerraPensao, IDConvenios = @IDConvenios, BCOPAGTO = @BCOPAGTO, AGENCIA = @AGENCIA, NROCONTA = @NROCONTA, TipoConta = @TipoConta, CALCULO = 'N', CGFUNCAO = 0, ATIVID = 0, TIPMOVTO = 0 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes the personal row for this CHAPA under the current Empresa and Firma.
    ''' </summary>
    Public Function DeleteAFPAI09(ByVal codigo As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the update, there is no Ano or Mes filter, so rows for every month of this CHAPA are
    ''' removed.
    ''' </summary>
    Public Function DeleteAFPAI07(ByVal codigo As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows for this CHAPA across all months. A nonzero result signals existing rows
    ''' there.
    ''' </summary>
    Public Function VerificaCalculo(ByVal codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbOKOnly + vbCritical)
            ' Returning 1 on error makes a failed check read as if one row exists.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI04 rows matching the company, COD_BANCO = codigoBanco and CODBANCO = codigo. The
    ''' error path returns 1, as in the other checks.
    ''' </summary>
    Public Function VerificaConta(ByVal codigo As Integer, ByVal codigoBanco As Integer)
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI04 WHERE CODEMPRESA = @Empresa AND COD_BANCO = @CodigoBanco AND CODBANCO = @Codigo", New With {.Empresa = Empresa, .Codigo = codigo, .CodigoBanco = codigoBanco}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbOKOnly + vbCritical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI09 rows with this CHAPA for the current Empresa and Firma, regardless of
    ''' PensaoJudicial. This lets a caller detect a CHAPA already used by any record before
    ''' inserting.
    ''' </summary>
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbOKOnly + vbCritical)
            Return 1
        End Try
    End Function
End Class
