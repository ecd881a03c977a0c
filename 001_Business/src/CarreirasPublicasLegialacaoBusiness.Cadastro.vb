' Keeps the links between CARREIRASPUBLICAS careers and AtosNormativo acts in
' CARREIRASPUBLICASLEGISLACAO, scoped by [Shared].Empresa and [Shared].Firma, with Dapper over
' banco. It can create the table, write links, list them with a readable act type, and count
' matching links. Removal sets DELETADO, and the listings and checks filter on DELETADO IS NULL. A
' link is identified by its career and act IDs, so the entity must carry both before any write.
Imports Dapper

Partial Public Class CarreirasPublicasLegialacaoBusiness
    Inherits Connection

    ''' <summary>
    ''' The table is created first and then given a composite key of company, firm, career and act,
    ''' allowing one row per pair. If the table already exists, the first statement throws and the
    ''' method returns False. With that key in place, InsertLegislacao must reuse a flagged row
    ''' rather than insert a second one.
    ''' </summary>
    Public Function CreateTableCarreiraPublicaLegislacao() As Boolean
        Try
            banco.Execute("CREATE TABLE CARREIRASPUBLICASLEGISLACAO ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, IDCARREIRAPUBLICA INT NOT NULL, IDAtosNormativo INT NOT NULL, SITUACAO VARCHAR (50) NOT NULL, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime )")
            banco.Execute("ALTER TABLE CARREIRASPUBLICASLEGISLACAO ADD PRIMARY KEY (CODEMP, CODFIRMA,IDCARREIRAPUBLICA, IDAtosNormativo)")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' CODEMP and CODFIRMA come from the [Shared] session values, not from the entity. DELETADO is
    ''' left null, which is how every listing and check recognises an active link. Re-linking a pair
    ''' that was soft deleted reactivates its existing row instead of inserting a new one.
    ''' </summary>
    Public Function InsertLegislacao(carreirasPublicasLegislacao As CarreirasPublicasLegislacao) As Boolean
        Try

            ' Unlike the other writes, the stamp keeps the current hour, minute and second.
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(carreirasPublicasLegislacao)
            parametros.Add("MaquinaAtual", System.Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)

            ' Matches only a flagged row for this pair. Execute returns the number of rows
            ' changed, so 1 means an old link was revived with the new Situacao.
            Dim reativados = banco.Execute("UPDATE CARREIRASPUBLICASLEGISLACAO SET DELETADO = NULL, Situacao = @Situacao, USUARIO = @UsuarioAtual, MAQUINA = @MaquinaAtual, DATAHORA = '" & datahora & "' WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND IDCARREIRAPUBLICA = @IDCARREIRAPUBLICA AND IDAtosNormativo = @IDAtosNormativo AND DELETADO IS NOT NULL", parametros)
            ' Zero means no flagged row exists. If an active row for the pair already exists, the
            ' INSERT collides with the composite key, and the catch shows the message and returns
            ' False.
            If reativados = 0 Then
                banco.Execute("INSERT INTO CARREIRASPUBLICASLEGISLACAO (CODEMP, CODFIRMA,IDCARREIRAPUBLICA, IDAtosNormativo,Situacao ,MAQUINA, USUARIO, DATAHORA) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ",@IDCARREIRAPUBLICA,@IDAtosNormativo, @Situacao, @MaquinaAtual, @UsuarioAtual,'" & datahora & "' )", parametros)
            End If

            Return True
        Catch ex As Exception
            MsgBox("Erro ao Salvar o registro!", vbCritical)
            Return False
        End Try
    End Function

    Public Function UpdateLegislacao(carreirasPublicasLegislacao As CarreirasPublicasLegislacao) As Boolean
        Try

            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(carreirasPublicasLegislacao)
            parametros.Add("MaquinaAtual", System.Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' Changes only Situacao and the audit columns. The filter ignores DELETADO and the row
            ' count is discarded, so a flagged row is updated without being revived, and True is
            ' returned even when no row matched.
            banco.Execute("Update CARREIRASPUBLICASLEGISLACAO SET Situacao = @Situacao, USUARIO = @UsuarioAtual,MAQUINA = @MaquinaAtual, DATAHORA ='" & datahora & "'  WHERE  CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND IDCARREIRAPUBLICA = @IDCARREIRAPUBLICA  AND IDAtosNormativo = @IDAtosNormativo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteLegislacao(carreirasPublicasLegislacao As CarreirasPublicasLegislacao) As Boolean
        Try
            ' Soft delete. Unlike Insert and Update, it leaves USUARIO, MAQUINA and DATAHORA as
            ' they were. The entity itself is the parameter object for the two IDs.
            banco.Execute("UPDATE CARREIRASPUBLICASLEGISLACAO SET DELETADO = 1 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "  AND IDCARREIRAPUBLICA = @IDCARREIRAPUBLICA  AND IDAtosNormativo = @IDAtosNormativo", carreirasPublicasLegislacao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetLast(ByVal numero As String) As CarreirasPublicasLegislacao
        Try
            ' The numeric Tipo is returned as it is, with its text in Descricao; for example, Tipo
            ' 6 yields 'Lei'. The WHERE tests columns of A, so careers with no linked act drop out
            ' as with an inner join. DELETADO is not filtered, so flagged links can be returned.
            ' With several matches and no ORDER BY, FirstOrDefault takes whichever row the server
            ' returns first. Any failure returns Nothing.
            Dim carreira = banco.Query(Of CarreirasPublicasLegislacao)("SELECT A.ID AS IDAtosNormativo, CP.ID AS IDCARREIRAPUBLICA, Tipo," & _
            " CASE Tipo" & _
            " WHEN 1 THEN 'Constituição Estadual'" & _
            " WHEN 2 THEN 'Constituição Federal'" & _
            " WHEN 3 THEN 'Decreto'" & _
            " WHEN 4 THEN 'Emenda Constitucional'" & _
            " WHEN 5 THEN 'Instruções'" & _
            " WHEN 6 THEN 'Lei'" & _
            " WHEN 7 THEN 'Lei Complementar'" & _
            " WHEN 8 THEN 'Portaria'" & _
            " WHEN 9 THEN 'Regime Interno'" & _
            " WHEN 10 THEN 'Decreto Lei'" & _
            " WHEN 11 THEN 'Atos da Mesa'" & _
            " WHEN 12 THEN 'Lei Orgânica'" & _
            " WHEN 13 THEN 'Estatuto'" & _
            " WHEN 14 THEN 'Emenda Constitucional'" & _
            " WHEN 15 THEN 'Resolução'" & _
            " WHEN 16 THEN 'Medida Provisória'" & _
            " WHEN 17 THEN 'Acordo Coletivo de Trabalho (empresas)'" & _
            " WHEN 18 THEN 'Convenção'" & _
            " WHEN 19 THEN 'Ordem de Serviço'" & _
            " WHEN 20 THEN 'Convênio'" & _
            " ELSE '' END AS Descricao," & _
            " Numero, Ano, DataPublicacao AS Data, DataVigencia,CPL.SITUACAO" & _
            " FROM CARREIRASPUBLICAS CP" & _
            " LEFT JOIN CARREIRASPUBLICASLEGISLACAO CPL ON CP.CODEMP = CPL.CODEMP AND CP.CODFIRMA = CPL.CODFIRMA AND CP.ID = CPL.IDCARREIRAPUBLICA" & _
            " LEFT JOIN AtosNormativo A ON A.CODEMP = CPL.CODEMP AND A.CODFIRMA = CPL.CODFIRMA AND A.ID = CPL.IDAtosNormativo" & _
            " WHERE A.codemp = @EMPRESA AND A.codfirma = @FIRMA AND NUMERO = @NUMERO", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .numero = numero}).FirstOrDefault

            Return carreira
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function List(ID As Integer) As List(Of CarreirasPublicasLegislacao)
        Try
            ' Tipo is replaced by a "number - text" label; for example, 7 becomes '7 - Lei
            ' Complementar'. The filters on A and on CPL.DELETADO in the WHERE keep only active
            ' links to existing acts. A career with no links gives an empty list, and a failure
            ' gives Nothing.
            Dim carreiras = banco.Query(Of CarreirasPublicasLegislacao)("SELECT A.ID AS IDAtosNormativo, CP.ID AS IDCARREIRAPUBLICA," & _
                                 " CASE Tipo" & _
                                 " WHEN 1 THEN '1 - Constituição Estadual'" & _
                                 " WHEN 2 THEN '2 - Constituição Federal'" & _
                                 " WHEN 3 THEN '3 - Decreto'" & _
                                 " WHEN 4 THEN '4 - Emenda Constitucional'" & _
                                 " WHEN 5 THEN '5 - Instruções'" & _
                                 " WHEN 6 THEN '6 - Lei'" & _
                                 " WHEN 7 THEN '7 - Lei Complementar'" & _
                                 " WHEN 8 THEN '8 - Portaria'" & _
                                 " WHEN 9 THEN '9 - Regime Interno'" & _
                                 " WHEN 10 THEN '10 - Decreto Lei'" & _
                                 " WHEN 11 THEN '11 - Atos da Mesa'" & _
                                 " WHEN 12 THEN '12 - Lei Orgânica'" & _
                                 " WHEN 13 THEN '13 - Estatuto'" & _
                                 " WHEN 14 THEN '14 - Emenda Constitucional'" & _
                                 " WHEN 15 THEN '15 - Resolução'" & _
                                 " WHEN 16 THEN '16 - Medida Provisória'" & _
                                 " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" & _
                                 " WHEN 18 THEN '18 - Convenção'" & _
                                 " WHEN 19 THEN '19 - Ordem de Serviço'" & _
                                 " WHEN 20 THEN '20 - Convênio'" & _
                                 " ELSE '' END AS Tipo," & _
                                 " Numero, Ano, DataPublicacao AS Data, DataVigencia, CPL.SITUACAO" & _
                                 " FROM CARREIRASPUBLICAS CP" & _
                                 " LEFT JOIN CARREIRASPUBLICASLEGISLACAO CPL ON CP.CODEMP = CPL.CODEMP AND CP.CODFIRMA = CPL.CODFIRMA AND CP.ID = CPL.IDCARREIRAPUBLICA" & _
                                 " LEFT JOIN AtosNormativo A ON A.CODEMP = CPL.CODEMP AND A.CODFIRMA = CPL.CODFIRMA AND A.ID = CPL.IDAtosNormativo" & _
                                 " WHERE A.codemp = @EMPRESA AND A.codfirma = @FIRMA AND CP.ID = @ID AND CPL.DELETADO IS NULL" & _
                                 " ORDER BY A.ID", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ID = ID}).ToList

            Return carreiras
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CarreirasPublicasLegislacaoList() As List(Of CarreirasPublicasLegislacao)
        Try
            ' Here DELETADO IS NULL sits in the join condition and the WHERE tests CP. This keeps
            ' every active career even when it has no active link, as a single row with empty act
            ' columns. Rows are ordered by career and then by act.
            Dim carreiras = banco.Query(Of CarreirasPublicasLegislacao)("SELECT A.ID AS IDAtosNormativo, CP.DESCRICAO, CP.ID AS IDCARREIRAPUBLICA," & _
                                 " CASE Tipo" & _
                                 " WHEN 1 THEN '1 - Constituição Estadual'" & _
                                 " WHEN 2 THEN '2 - Constituição Federal'" & _
                                 " WHEN 3 THEN '3 - Decreto'" & _
                                 " WHEN 4 THEN '4 - Emenda Constitucional'" & _
                                 " WHEN 5 THEN '5 - Instruções'" & _
                                 " WHEN 6 THEN '6 - Lei'" & _
                                 " WHEN 7 THEN '7 - Lei Complementar'" & _
                                 " WHEN 8 THEN '8 - Portaria'" & _
                                 " WHEN 9 THEN '9 - Regime Interno'" & _
                                 " WHEN 10 THEN '10 - Decreto Lei'" & _
                                 " WHEN 11 THEN '11 - Atos da Mesa'" & _
                                 " WHEN 12 THEN '12 - Lei Orgânica'" & _
                                 " WHEN 13 THEN '13 - Estatuto'" & _
                                 " WHEN 14 THEN '14 - Emenda Constitucional'" & _
                                 " WHEN 15 THEN '15 - Resolução'" & _
                                 " WHEN 16 THEN '16 - Medida Provisória'" & _
                                 " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" & _
                                 " WHEN 18 THEN '18 - Convenção'" & _
                                 " WHEN 19 THEN '19 - Ordem de Serviço'" & _
                                 " WHEN 20 THEN '20 - Convênio'" & _
                                 " ELSE '' END AS Tipo," & _
                                 " A.Numero, A.Ano, A.DataPublicacao AS Data, A.DataVigencia, CPL.SITUACAO" & _
                                 " FROM CARREIRASPUBLICAS CP" & _
                                 " LEFT JOIN CARREIRASPUBLICASLEGISLACAO CPL ON CP.CODEMP = CPL.CODEMP AND CP.CODFIRMA = CPL.CODFIRMA AND CP.ID = CPL.IDCARREIRAPUBLICA AND CPL.DELETADO IS NULL" & _
                                 " LEFT JOIN AtosNormativo A ON A.CODEMP = CPL.CODEMP AND A.CODFIRMA = CPL.CODFIRMA AND A.ID = CPL.IDAtosNormativo" & _
                                 " WHERE CP.codemp = @EMPRESA AND CP.codfirma = @FIRMA AND CP.DELETADO IS NULL" & _
                                 " ORDER BY CP.ID, A.ID", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList

            Return carreiras
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaRegistro(ByVal IDAtosNormativo As Integer, codigo As Integer) As Integer
        Try
            ' Counts active links for the pair; with the composite key, at most one row can match.
            ' A failure returns -1, which callers can tell apart from 0.
            Dim valor = banco.Query(Of Integer)("SELECT COUNT(*) FROM CARREIRASPUBLICASLEGISLACAO WHERE  CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND IDAtosNormativo =@IDAtosNormativo AND IDCARREIRAPUBLICA = @CODIGO AND DELETADO IS NULL", New With {.IDAtosNormativo = IDAtosNormativo, .codigo = codigo}).SingleOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function VerificaCodigo(ByVal codigo As Integer, ByVal IDAtosNormativo As Integer) As Integer
        Try
            ' The WHERE on CPL columns turns the left join into an inner match. A count is
            ' returned only when the career exists in CARREIRASPUBLICAS and holds an active link
            ' to the act. A failure returns 0, the same as no link.
            Dim valor = banco.Query(Of Integer)("SELECT COUNT (*) FROM CARREIRASPUBLICAS CP" & _
                                                " LEFT JOIN CARREIRASPUBLICASLEGISLACAO CPL ON CP.CODEMP = CPL.CODEMP AND CP.CODFIRMA = CPL.CODFIRMA AND CP.ID = CPL.IDCARREIRAPUBLICA" & _
                                                " WHERE CPL.CODEMP = " & [Shared].Empresa & " AND CPL.CODFIRMA = " & [Shared].Firma & " AND CPL.IDAtosNormativo = @IDAtosNormativo AND CPL.IDCARREIRAPUBLICA = @Codigo AND CPL.DELETADO IS NULL", New With {.codigo = codigo, .IDAtosNormativo = IDAtosNormativo}).SingleOrDefault
            Return valor
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function VerificaTipo(ByVal codigo As Integer, ByVal IDAtosNormativo As Integer, ByVal tipo As String) As Integer
        Try
            ' Same check as VerificaCodigo, and the act's TIPO must also equal the given string. A
            ' failure also returns 0.
            Dim valor = banco.Query(Of Integer)("SELECT COUNT (*) FROM CARREIRASPUBLICAS CP" & _
                                                " LEFT JOIN CARREIRASPUBLICASLEGISLACAO CPL ON CP.CODEMP = CPL.CODEMP AND CP.CODFIRMA = CPL.CODFIRMA AND CP.ID = CPL.IDCARREIRAPUBLICA" & _
                                                " LEFT JOIN AtosNormativo A ON A.CODEMP = CPL.CODEMP AND A.CODFIRMA = CPL.CODFIRMA AND A.ID = CPL.IDAtosNormativo" & _
                                                " WHERE CPL.CODEMP = @EMPRESA AND CPL.CODFIRMA = @FIRMA AND CPL.IDAtosNormativo = @IDAtosNormativo AND CPL.IDCARREIRAPUBLICA = @CODIGO AND A.TIPO = @TIPO AND CPL.DELETADO IS NULL", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo, .IDAtosNormativo = IDAtosNormativo, .TIPO = tipo}).SingleOrDefault
            Return valor
        Catch ex As Exception
            Return 0
        End Try
    End Function


End Class
