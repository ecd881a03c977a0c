Imports Dapper
Imports System.Data.SqlClient

''' <summary>
''' Data access for the Movimento table and its lookups (MovimentoCadastro, TipoCalculo, AFPAI01,
''' AFPAI02), done through Dapper calls on banco. Most queries are scoped by Empresa and Firma. They
''' also use a period and movement number taken from [Shared] (Mes, Movimento) or from the
''' unqualified Ano, so that state must be set before calling them. Failures are caught and turned
''' into Nothing, False, 0 or 1 instead of being thrown, except in VerificaMovimentosRescisao.
''' </summary>
Public Class MovimentoBusiness
    Inherits Connection

#Region "GET"

    ''' <summary>
    ''' Reads the ENCERRADO flag of the movement in [Shared].Movimento for the given year and month,
    ''' within the current company and firm. FirstOrDefault yields Nothing when no row matches, so
    ''' Nothing means either that no such movement exists or that the query failed; only a failure
    ''' also shows a critical message box. With no declared return type, the result is an Object
    ''' holding the flag text: 'S' after UpdateEncerramento or UpdateS, 'N' after InsertMovimento,
    ''' UpdateReabrir or UpdateN.
    ''' </summary>
    Function VerificaEncerrado(ByVal ano As Integer, ByVal mes As Integer)
        Try
            Dim encerrado As String = banco.Query(Of String)("SELECT ENCERRADO FROM MOVIMENTO " & _
                                    "WHERE CODEMP = @Empresa " & _
                                    "AND CODFIRMA = @Firma " & _
                                    "AND ANO = @Ano " & _
                                    "AND MES = @Mes  " & _
                                    "AND MOVTO = @Movimento", _
                                     New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return encerrado
        Catch ex As Exception
            MsgBox("Erro ao verificar encerramento da competência!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds the PortalTransparencia bit column that Movimento(), Update and VerificaMovimentoTransp
    ''' read or write. It returns True only when the ALTER succeeds. Once the column exists, SQL
    ''' Server rejects a second ADD of the same name, so later calls return False and leave the
    ''' table as it is.
    ''' </summary>
    Function AlteraTableEncerrado() As Boolean
        Try
            banco.Execute("ALTER TABLE Movimento ADD PortalTransparencia bit ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists every movement of the current company and firm for Ano and [Shared].Mes, whatever its
    ''' movement number. The LEFT JOIN keeps rows that have no MovimentoCadastro entry, with
    ''' DESCRICAO null. The MOVTO and GerouEmpenho aliases map those columns onto the Movimento and
    ''' Empenho properties. A failure returns Nothing rather than an empty list, so callers must
    ''' handle both.
    ''' </summary>
    Function GetLast() As List(Of Movimento)
        Try
            Dim Movimento As List(Of Movimento) = banco.Query(Of Movimento)("SELECT E.ID,E.ENCERRADO, E.ANO, E.MES, E.MOVTO AS MOVIMENTO, M.DESCRICAO, E.Fechamento, E.Pagamento, E.Trabalhadores,E.Natureza, E.GerouEmpenho AS Empenho " & _
                                       "FROM Movimento E " & _
                                       "LEFT JOIN MovimentoCadastro M ON E.CODEMP = M.CODEMP AND E.CODFIRMA = M.CODFIRMA AND E.ANO = M.ANO AND E.MES = M.MES AND E.MOVTO = M.MOVIMENTO " & _
                                       "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.ANO = @Ano AND E.MES = @Mes",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same projection and LEFT JOIN as GetLast, but the year condition is built from the arguments
    ''' instead of the shared period. It returns Nothing on any failure.
    ''' </summary>
    Function BuscaMovimento(ByVal ano, mes) As List(Of Movimento)
        Try
            Dim Movimento As List(Of Movimento) = banco.Query(Of Movimento)("SELECT E.ID,E.ENCERRADO, E.ANO, E.MES, E.MOVTO AS MOVIMENTO, M.DESCRICAO, E.Fechamento, E.Pagamento, E.Trabalhadores,E.Natureza, E.GerouEmpenho AS Empenho " & _
                                       "FROM Movimento E " & _
                                       "LEFT JOIN MovimentoCadastro M ON E.CODEMP = M.CODEMP AND E.CODFIRMA = M.CODFIRMA AND E.ANO = M.ANO AND E.MES = M.MES AND E.MOVTO = M.MOVIMENTO " & _
                                       "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.ANO = " & ano & mes & "",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Extends the BuscaMovimento projection with the calculation type text and
    ''' PortalTransparencia. The INNER JOIN on TipoCalculo drops rows whose IdTipoCalculo is null or
    ''' unknown, such as a row added by Insert before UpdateMovimento assigns a type. TipoCalculo is
    ''' built as ID, ' - ', description; for example, ID 11 becomes '11 - ' followed by its
    ''' description. Rows are ordered by year, month, movement number descending, then type.
    ''' </summary>
    Function Movimento(ano, mes, tipoCalculo) As List(Of Movimento)
        Try
            Dim Movimentos As List(Of Movimento) = banco.Query(Of Movimento)("SELECT E.ID,E.ENCERRADO, E.ANO, E.MES, E.MOVTO AS MOVIMENTO, " & _
                                         "	CONVERT (VARCHAR(10), T.ID) + ' - ' + T.Descricao as TipoCalculo, E.Fechamento, E.Pagamento, E.Trabalhadores, E.Natureza, E.PortalTransparencia, E.GerouEmpenho AS Empenho " & _
                                         "FROM Movimento E " & _
                                         "LEFT JOIN MovimentoCadastro M ON E.CODEMP = M.CODEMP AND E.CODFIRMA = M.CODFIRMA AND E.ANO = M.ANO AND E.MES = M.MES AND E.MOVTO = M.MOVIMENTO " & _
                                         "INNER JOIN TipoCalculo T ON T.ID = E.IdTipoCalculo " & _
                                         "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.ANO = " & ano & mes & tipoCalculo & "" & _
                                         "order by ano,mes,MOVTO DESC,IdTipoCalculo",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).ToList()
            Return Movimentos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns one dynamic row (Movimento, DESCRICAO) per movement number in the given year and
    ''' month, highest number first. DISTINCT collapses the several Movimento rows that one movement
    ''' has when it holds more than one calculation type. Unlike GetLast, the join to
    ''' MovimentoCadastro matches only company, firm and movement number, not year and month.
    ''' Movements without a cadastro row are left out.
    ''' </summary>
    Function MovimentoList(ano, mes)
        Try
            Dim Movimentos As List(Of Object) = banco.Query("SELECT DISTINCT Movto AS Movimento, C.DESCRICAO " & _
                                       "FROM Movimento M " & _
                                       "INNER JOIN MovimentoCadastro C ON C.CODEMP = M.CodEmp AND C.CODFIRMA = M.CodFirma AND C.MOVIMENTO = M.Movto " & _
                                       "WHERE M.CodEmp = @Empresa AND M.CodFirma = @Firma AND M.ANO = @Ano AND M.MES = @Mes " & _
                                       "ORDER BY M.MOVTO DESC ",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes}).ToList()
            Return Movimentos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the distinct AFPAI01 years of the current company as strings, in ascending order. Firm
    ''' is not part of this filter.
    ''' </summary>
    Function ExercicoList()
        Try
            Dim AFPAIAno As List(Of String) = banco.Query(Of String)("SELECT DISTINCT ANO FROM AFPAI01 WHERE CODEMP = @Empresa ORDER BY ANO ASC", New With {.Empresa = Empresa}).ToList
            Return AFPAIAno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a list with exactly one element: the latest AFPAI01 year of the company that has an
    ''' entry for [Shared].Mes. MAX always yields one row, so when nothing matches the list holds a
    ''' single Nothing rather than being empty.
    ''' </summary>
    Function Exercicio()
        Try
            Dim Exercicios As List(Of String) = banco.Query(Of String)("SELECT MAX(ANO) FROM AFPAI01 WHERE CODEMP = @Empresa  AND MES = @MES", New With {.Empresa = Empresa, .Mes = [Shared].Mes}).ToList
            Return Exercicios
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Latest AFPAI01 month for the company and the current Ano. MAX returns one row even when
    ''' nothing matches, so SingleOrDefault does not throw here, and the result is Nothing when the
    ''' year has no months.
    ''' </summary>
    Function Mes()
        Try
            Dim MesAtual As String = banco.Query(Of String)("SELECT MAX(Mes) FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano", New With {.Empresa = Empresa, .Ano = Ano}).SingleOrDefault
            Return MesAtual
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as Mes, but for the year passed in instead of the current Ano.
    ''' </summary>
    Function MesAtualiza(ByVal ano)
        Try
            Dim Mes As String = banco.Query(Of String)("SELECT MAX(Mes) FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano", New With {.Empresa = Empresa, .Ano = ano}).SingleOrDefault
            Return Mes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the AFPAI02 month rows of the company and firm for the current Ano and returns the
    ''' count as text, '0' when there are none. Nothing comes back only when the query fails.
    ''' VerificaMesAtualiza below does the same for a given year.
    ''' </summary>
    Function VerificaMes()
        Try
            Dim ContaMes As String = banco.Query(Of String)("select count(mes) from afpai02" & _
                                       " where codemp = @Empresa and codfirma = @Firma and ano = @Ano",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano}).FirstOrDefault()
            Return ContaMes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Function VerificaMesAtualiza(ByVal ano)
        Try
            Dim VerificaMes As String = banco.Query(Of String)("select count(mes) from afpai02" & _
                                       " where codemp = @Empresa and codfirma = @Firma and ano = @Ano",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).FirstOrDefault()
            Return VerificaMes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the AFPAI02 months themselves, in ascending order, for the same scope as
    ''' VerificaMes, so the list's Count matches that count. An empty list means no months; Nothing
    ''' means the query failed. The Atualiza variant below takes the year as an argument.
    ''' </summary>
    Function VerificaMesquantidade() As List(Of String)
        Try
            Dim VerificaMes As List(Of String) = banco.Query(Of String)("select mes from afpai02" & _
                                       " where codemp = @Empresa and codfirma = @Firma and ano = @Ano order by mes",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano}).ToList()
            Return VerificaMes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Function VerificaMesquantidadeAtualiza(ByVal ano) As List(Of String)
        Try
            Dim VerificaMes As List(Of String) = banco.Query(Of String)("select mes from afpai02" & _
                                       " where codemp = @Empresa and codfirma = @Firma and ano = @Ano order by mes",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).ToList()
            Return VerificaMes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Every calculation type as an 'ID - descricao' string, ordered by ID. This is the same text
    ''' format Movimento() returns in TipoCalculo; for example, ID 40 yields '40 - ' followed by its
    ''' description.
    ''' </summary>
    Function TipoCalculo()
        Try
            Dim CalculoTipo As List(Of String) = banco.Query(Of String)("SELECT CONVERT(varchar(10), ID) + ' - ' + descricao as Descricao FROM TipoCalculo " & _
                                                                        "ORDER BY ID").ToList
            Return CalculoTipo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "UPDATE"
    ''' <summary>
    ''' Writes the given ENCERRADO value to the row matching ID plus company, firm, year, month and
    ''' movement. Only the value 'N' clears [Shared].Encerrado; any other value updates the row but
    ''' leaves the shared flag unchanged. The flag is touched only after Execute returns, so a
    ''' failed update leaves it as it was and returns False. A filter that matches no row still
    ''' returns True.
    ''' </summary>
    Function UpdateReabrir(ByVal ID As String, ByVal movimento As String, ByVal ano As String, ByVal mes As String, ByVal encerrado As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE Movimento SET ENCERRADO = @Encerrado WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento and ID = @ID",
                          New With {.Encerrado = encerrado, .Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes, .Movimento = movimento, .ID = ID})
            If encerrado = "N" Then [Shared].Encerrado = False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirror of UpdateReabrir, with the same filter, where only 'S' sets [Shared].Encerrado to
    ''' True. UpdateS and UpdateN change the same column without touching the shared flag, so only
    ''' these two methods keep the flag in step with the row.
    ''' </summary>
    Function UpdateEncerramento(ByVal ID As String, ByVal movimento As String, ByVal ano As String, ByVal mes As String, ByVal encerrado As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE Movimento SET Encerrado = @Encerrado WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento and ID = @ID",
                          New With {.Encerrado = encerrado, .Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes, .Movimento = movimento, .ID = ID})
            If encerrado = "S" Then [Shared].Encerrado = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "CRUD"

    ''' <summary>
    ''' Counts Movimento rows with this ID and exactly these payment date, closing date and nature;
    ''' company and firm are not filtered. A failed query shows a message and returns 1, the same
    ''' value as one match, so a caller that treats a non-zero count as an existing record will not
    ''' go ahead after an error.
    ''' </summary>
    Function VerificaCodigo(id As String, fechamento As Date, pagamento As Date, natureza As String) As Integer
        Try
            Dim count As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Movimento " & _
                                                        "where ID = @Id AND Pagamento = @Pagamento AND Fechamento = @Fechamento AND NATUREZA = @Natureza",
                                                        New With {.Id = id, .Pagamento = pagamento, .Fechamento = fechamento, .Natureza = natureza}).FirstOrDefault()
            Return count
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbCritical + vbOKOnly)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Adds a movement for the current company, firm, Ano, [Shared].Mes and [Shared].Movimento.
    ''' Only PAGAMENTO, FECHAMENTO and NATUREZA come from the passed object, which DynamicParameters
    ''' exposes as parameters; the audit and key fields are added alongside. IdTipoCalculo and
    ''' ENCERRADO are not in the column list. A row inserted here is the kind that
    ''' VerificaMovimentoTipocalculoNull counts and UpdateMovimento later completes through its
    ''' 'IdTipoCalculo is null' filter.
    ''' </summary>
    Function Insert(movimento As Movimento) As Boolean
        Try
            ' The ISO 8601 form with 'T', formatted with the invariant culture, gives a text that
            ' SQL Server reads as the same date and time whatever the machine's regional settings
            ' or the session's date format.
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(movimento)
            parametros.Add("Usuario", Usuario)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("DataHora", data)
            parametros.Add("Empresa", Empresa)
            parametros.Add("Firma", Firma)
            parametros.Add("AnoMovimento", Ano)
            parametros.Add("MesMovimento", [Shared].Mes)
            parametros.Add("Movto", [Shared].Movimento)
            banco.Execute("INSERT INTO Movimento ( " & _
                                        "CODEMP, CODFIRMA, ANO, MES, MOVTO, " & _
                                        "PAGAMENTO, FECHAMENTO, NATUREZA, " & _
                                        "USUARIO, MAQUINA, DATAHORA " & _
                                        ") VALUES ( " & _
                                        "@Empresa, @Firma, @AnoMovimento, @MesMovimento, @Movto, " & _
                                        "@PAGAMENTO, @FECHAMENTO, @NATUREZA, " & _
                                        "@Usuario, @Maquina, @DataHora " & _
                                        ")", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites dates, nature, PortalTransparencia and the audit fields of the row identified by
    ''' ID, movement, year and month. Company and firm are not in the filter, so ID carries the
    ''' row's identity. The passed object must provide PAGAMENTO, FECHAMENTO, NATUREZA and
    ''' PortalTransparencia, because those parameter values come from it through DynamicParameters.
    ''' Any database error returns False.
    ''' </summary>
    Function Update(movimento As Movimento, ByVal ID As String, ByVal movime As String, ByVal ano As String, ByVal mes As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(movimento)
            parametros.Add("Usuario", Usuario)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("DataHora", data)
            parametros.Add("IdMovimento", ID)
            parametros.Add("Movto", movime)
            parametros.Add("AnoMovimento", ano)
            parametros.Add("MesMovimento", mes)
            banco.Execute("Update Movimento SET " & _
                                        "PAGAMENTO = @PAGAMENTO, FECHAMENTO = @FECHAMENTO, NATUREZA = @NATUREZA, PortalTransparencia = @PortalTransparencia, " & _
                                        "USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora " & _
                                        "WHERE ID = @IdMovimento AND MOVTO = @Movto AND ANO = @AnoMovimento AND MES = @MesMovimento", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets GerouEmpenho to 1 for the row with this ID, with no other filter. MovEmpenho and
    ''' MovimentoEmpenho treat any non-null GerouEmpenho as set, and UpdateReabrirEmpenho returns it
    ''' to null.
    ''' </summary>
    Function UpdateEmpenho(ByVal ID As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE Movimento SET GerouEmpenho = 1 WHERE ID = @ID", New With {.ID = ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets ENCERRADO to 'S' by ID alone. It lacks the company, firm and period filter that
    ''' UpdateEncerramento uses and leaves [Shared].Encerrado untouched. UpdateN below does the same
    ''' with 'N'.
    ''' </summary>
    Function UpdateS(ByVal ID As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE Movimento SET ENCERRADO = 'S' WHERE ID = @ID", New With {.ID = ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function UpdateN(ByVal ID As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE Movimento SET ENCERRADO = 'N' WHERE ID = @ID", New With {.ID = ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears GerouEmpenho to null rather than 0, because MovEmpenho and MovimentoEmpenho select
    ''' rows on 'is not null', and a 0 would still be picked up there.
    ''' </summary>
    Function UpdateReabrirEmpenho(ByVal ID As String) As Boolean
        Try
            banco.Execute("UPDATE Movimento SET GerouEmpenho = null WHERE ID = @ID", New With {.ID = ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the first dynamic row (GerouEmpenho, Pagamento, Fechamento) for the given
    ''' calculation type in the current company, firm, period and movement. It returns Nothing when
    ''' no row exists or the query fails. GerouEmpenho inside the row stays null until UpdateEmpenho
    ''' runs.
    ''' </summary>
    Function VerificaEmpenhoCalculo(ByVal idtipocalculo As String)
        Try
            Dim GeraEmpenho As Object = banco.Query("SELECT GerouEmpenho, Pagamento, Fechamento FROM MOVIMENTO where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & _
                                                     " and idtipocalculo = @idtipocalculo And Movto = @Movimento",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .idtipocalculo = idtipocalculo, .Movimento = [Shared].Movimento}).FirstOrDefault()
            Return GeraEmpenho
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns GerouEmpenho as text only when it is set for this calculation type in the current
    ''' movement. Nothing covers both an unset flag and a failed query.
    ''' </summary>
    Function MovEmpenho(ByVal IdTipoCalculo As String)
        Try
            Dim MovGeraEmpenho As String = banco.Query(Of String)("SELECT GerouEmpenho FROM MOVIMENTO where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and Movto = @Movimento and GerouEmpenho is not null and IdTipoCalculo = @IdTipoCalculo",
                                         New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .IdTipoCalculo = IdTipoCalculo}).FirstOrDefault
            Return MovGeraEmpenho
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as MovEmpenho without the type parameter: it returns the first dynamic row whose
    ''' GerouEmpenho is set. Any further condition is supplied by the caller as SQL text placed
    ''' after the fixed conditions.
    ''' </summary>
    Function MovimentoEmpenho(ByVal IdTipoCalculo As String)
        Try
            Dim MovGeraEmpenho As Object = banco.Query("SELECT GerouEmpenho FROM MOVIMENTO where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and Movto = @Movimento and GerouEmpenho is not null " & IdTipoCalculo & "",
                                             New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return MovGeraEmpenho
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds another calculation type in the current movement whose ID starts with the same digit
    ''' as the given one. For example, TipoCalculo 31 gives the digit '3', so a row typed 30
    ''' matches, while the 31 row itself is excluded by the '&lt;&gt;' test. The comparison is on
    ''' text, so type 3 would also match 30 or 31. The result is Nothing when there is no such row;
    ''' otherwise only Id (from IdTipoCalculo) and Descricao are filled.
    ''' </summary>
    Function VerificaCalculo(ByVal TipoCalculo As Integer) As Movimento
        Try
            Dim Movimento As Movimento = banco.Query(Of Movimento)("SELECT M.IdTipoCalculo as Id, T.Descricao FROM Movimento M " & _
                                                                   "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                   "WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & _
                                                                   "AND movto = @Movimento AND SUBSTRING ( CONVERT (VARCHAR, IdTipoCalculo), 1, 1 ) = '" & Mid(TipoCalculo, 1, 1) & "' AND IdTipoCalculo <> " & TipoCalculo & "",
                                             New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first calculation type in the current movement whose ID starts with the digit 1
    ''' (such as 1, 10 or 11), with Id and Descricao filled. It returns Nothing when there is none
    ''' or on failure.
    ''' </summary>
    Function VerificaTipoCalculo40(ByVal TipoCalculo As Integer) As Movimento
        Try
            Dim Movimento As Movimento = banco.Query(Of Movimento)("SELECT M.IdTipoCalculo As Id, T.Descricao FROM Movimento M " & _
                                                                    "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                    "WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto = @Movimento AND SUBSTRING ( CONVERT (VARCHAR, IdTipoCalculo), 1, 1 ) = '1'",
                                                                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the type-40 row of the current movement with Id and Descricao filled. It returns
    ''' Nothing when the movement has no type-40 calculation.
    ''' </summary>
    Function VerificaTipoCalculo1() As Movimento
        Try
            Dim Movimento As Movimento = banco.Query(Of Movimento)("SELECT M.IdTipoCalculo as Id, T.Descricao FROM Movimento M " & _
                                                                   "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                   "WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto = @Movimento AND IdTipoCalculo = 40",
                                                                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists (IdTipoCalculo, Descricao, Id) for each calculation type of the current movement in
    ''' the given year and month, ascending by type. The INNER JOIN leaves out rows whose type is
    ''' still null.
    ''' </summary>
    Function VerificaTipoCalculo(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim Movimento As List(Of Object) = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M " & _
                                                                   "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                   "WHERE CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & _
                                                                   "AND M.Movto = @Movimento " & _
                                                                   "ORDER BY M.IdTipoCalculo",
                                                                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns IdTipoCalculo and Id pairs whose type is in the caller's list. The argument text
    ''' follows 'IN' directly, so it must carry its own parentheses, for example '(10, 11)'. Unlike
    ''' VerificaTipoCalculo, there is no join to TipoCalculo, so a type without a TipoCalculo row
    ''' still appears.
    ''' </summary>
    Function VerificaTipoCalculoManutencao(ByVal Ano As Integer, ByVal Mes As Integer, ByVal tipoCalculo As String)
        Try
            Dim Movimento As List(Of Object) = banco.Query("SELECT IdTipoCalculo, Id FROM Movimento " & _
                                                                   "WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes " & _
                                                                   "AND Movto = @Movimento " & _
                                                                   "AND IDTipoCalculo IN " & tipoCalculo & "",
                                                                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as VerificaTipoCalculo but limited to one type. The list is empty when the current
    ''' movement lacks that type in the given period.
    ''' </summary>
    Function VerificaTipoCalculoID(ByVal Ano As Integer, ByVal Mes As Integer, ByVal TipoCalculo As Integer)
        Try
            Dim Movimento As List(Of Object) = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M " & _
                                                                   "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                   "WHERE CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & _
                                                                   "AND M.Movto = @Movimento " & _
                                                                   "AND M.IdTipoCalculo = @TipoCalculo",
                                                                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .TipoCalculo = TipoCalculo}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns as VerificaTipoCalculo, but over every movement number of the current month. A
    ''' type used in two movements therefore appears twice.
    ''' </summary>
    Function VerificaTpCalcTodosMovimentos()
        Try
            Dim Movimento As List(Of Object) = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M " & _
                                                                   "INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo " & _
                                                                   "WHERE CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & _
                                                                   "ORDER BY M.IdTipoCalculo",
                                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes}).ToList()
            Return Movimento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks for a type-11 row in the current month under any movement number that is still open,
    ''' treating a null ENCERRADO the same as 'N'. It returns a dynamic row holding movto, or
    ''' Nothing when there is none.
    ''' </summary>
    Function VerificaMovimentoTipocalculo11()
        Try
            Dim Moviment As Object = banco.Query("SELECT movto FROM MOVIMENTO where codemp = @Empresa " & _
                                                                    "and codfirma = @Firma and ano = @Ano and mes = @Mes and idtipocalculo = 11 and (encerrado is null or encerrado  = 'N')",
                                                                   New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes}).FirstOrDefault
            Return Moviment
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Type-10 counterpart that requires ENCERRADO to be exactly 'S', so a row with a null flag
    ''' does not count as closed here.
    ''' </summary>
    Function VerificaMovimentoTipocalculo10()
        Try
            Dim Moviment As Object = banco.Query("SELECT movto FROM MOVIMENTO where codemp = @Empresa " & _
                                                                    "and codfirma = @Firma and ano = @Ano and mes = @Mes and idtipocalculo = 10 and Encerrado = 'S'",
                                                                   New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes}).FirstOrDefault
            Return Moviment
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts rows of the given type in the current movement. COUNT always yields one row, so 0
    ''' means the type is absent. A failure also yields 0, because the False in the handler converts
    ''' to 0 for this Integer result.
    ''' </summary>
    Function VerificaMovimento(ByVal IdTipoCalculo As String) As Integer
        Try
            Dim Moviments As Integer
            Moviments = banco.Query(Of Integer)("SELECT COUNT(*) FROM Movimento where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and IdTipoCalculo = @IdTipoCalculo",
                                             New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .IdTipoCalculo = IdTipoCalculo}).FirstOrDefault()
            Return Moviments
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts all rows of the current movement regardless of type; for example, 2 when it holds a
    ''' type-10 and a type-40 calculation. The result is 0 both when there are no rows and on
    ''' failure.
    ''' </summary>
    Function VerificaMovimentoID() As Integer
        Try
            Dim Moviments As Integer
            Moviments = banco.Query(Of Integer)("SELECT COUNT(*) FROM Movimento where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento",
                                             New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            Return Moviments
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns a dynamic row holding PortalTransparencia for the given type, or Nothing when no row
    ''' matches. On failure it returns the Boolean False, so a missing row and a failed query come
    ''' back as different kinds of value.
    ''' </summary>
    Function VerificaMovimentoTransp(ByVal IdTipoCalculo As String)
        Try
            Dim MovimentoT As Object
            MovimentoT = banco.Query("Select PortalTransparencia from Movimento where codemp = @Empresa and codfirma = @Firma and ANO = @Ano and mes = @Mes " & _
                                     "and movto = @Movimento and IdTipoCalculo = @IdTipoCalculo ORDER BY ano DESC, mes DESC",
                                           New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .IdTipoCalculo = IdTipoCalculo}).FirstOrDefault
            Return MovimentoT
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads DissidioColetivo for the given type in the current movement. The value is written from
    ''' the Diss argument of InsertMovimento, UpdateMovimento and UpdateMov. The result is 0 both
    ''' when no row exists and on failure.
    ''' </summary>
    Function VerificaDissidioColetivo(ByVal IdTipoCalculo As Integer) As Integer
        Try
            Dim Dissid As Integer = banco.Query(Of Integer)("Select DissidioColetivo FROM Movimento where codemp = @Empresa and codfirma = @Firma and ANO = @Ano and mes = @Mes and movto = @Movimento and IdTipoCalculo = @IdTipoCalculo ",
                                           New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .IdTipoCalculo = IdTipoCalculo}).FirstOrDefault
            Return Dissid
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts rows of the current movement that still have no calculation type, which are exactly
    ''' the rows UpdateMovimento would fill. It also returns 0 on failure.
    ''' </summary>
    Function VerificaMovimentoTipocalculoNull() As Integer
        Try
            Dim Moviments As Integer
            Moviments = banco.Query(Of Integer)("SELECT COUNT(*) FROM Movimento where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and IdTipoCalculo is null",
                                             New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            Return Moviments
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "INSERT NOVO CALCULO"

    ''' <summary>
    ''' Creates an open ('N') row with nature 'Normal' and the given type for the current company,
    ''' firm, Ano, [Shared].Mes and [Shared].Movimento. The date arguments are parsed by CDate using
    ''' the current culture; a text it cannot parse throws inside the Try, so nothing is inserted
    ''' and the method returns False.
    ''' </summary>
    Function InsertMovimento(ByVal DataFec As String, ByVal DataPag As String, ByVal Trabalhadores As Integer, ByVal TipoCalculo As Integer, ByVal Diss As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Fechamento As String = CDate(DataFec).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Pagamento As String = CDate(DataPag).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("INSERT INTO Movimento(CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, " & _
                          "FECHAMENTO, PAGAMENTO, TRABALHADORES, NATUREZA, USUARIO, MAQUINA, DATAHORA, IdTipoCalculo, DissidioColetivo) " & _
                           "VALUES ( @Empresa, @Firma, @Ano, @Mes, 'N', @Movimento, " & _
                           "@DataFechamento, @DataPagamento, @Trabalhadores, 'Normal', @Usuario, @Maquina, @DataHora, @TipoCalculo, @Diss )",
                           New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .DataFechamento = Fechamento, .DataPagamento = Pagamento, .Trabalhadores = Trabalhadores, .TipoCalculo = TipoCalculo, .Diss = Diss, .Usuario = Usuario, .Maquina = System.Environment.MachineName, .DataHora = data})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Assigns a type, dates, workers and dissídio value to the rows of the current movement whose
    ''' IdTipoCalculo is still null, such as a row left by Insert. Once typed, those rows no longer
    ''' match the filter, so a second call updates nothing yet still returns True. UpdateMov below
    ''' changes a row that already has a type.
    ''' </summary>
    Function UpdateMovimento(ByVal TipoCalculo As Integer, ByVal DataFec As String, ByVal DataPag As String, ByVal Trabalhadores As Integer, ByVal Diss As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Fechamento As String = CDate(DataFec).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Pagamento As String = CDate(DataPag).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("Update Movimento SET IDTipoCalculo = @TipoCalculo, FECHAMENTO = @Fechamento, Pagamento = @Pagamento, Trabalhadores = @Trabalhadores, " & _
                          "USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora,DissidioColetivo = @Diss " & _
                          "WHERE codemp = @Empresa AND codfirma = @Firma AND ANO = @Ano AND MES = @Mes AND movto = @Movimento AND IdTipoCalculo is null",
                          New With {.TipoCalculo = TipoCalculo, .Fechamento = Fechamento, .Pagamento = Pagamento, .Trabalhadores = Trabalhadores, .Usuario = Usuario, .Maquina = System.Environment.MachineName, .DataHora = data, .Diss = Diss, .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes dates, workers, DissidioColetivo and the audit fields of the row that already holds
    ''' TipoCalculo in the current movement. The type itself stays the same because it is part of
    ''' the filter.
    ''' </summary>
    Function UpdateMov(ByVal TipoCalculo As Integer, ByVal DataFec As String, ByVal DataPag As String, ByVal Trabalhadores As Integer, ByVal Diss As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Fechamento As String = CDate(DataFec).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Pagamento As String = CDate(DataPag).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("Update Movimento SET FECHAMENTO = @Fechamento, Pagamento = @Pagamento, Trabalhadores = @Trabalhadores, " & _
                          "USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora,DissidioColetivo = @Diss " & _
                          "WHERE codemp = @Empresa AND codfirma = @Firma AND ANO = @Ano AND MES = @Mes AND movto = @Movimento AND IDTipoCalculo = @TipoCalculo",
                          New With {.Fechamento = Fechamento, .Pagamento = Pagamento, .Trabalhadores = Trabalhadores, .Usuario = Usuario, .Maquina = System.Environment.MachineName, .DataHora = data, .Diss = Diss, .Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .TipoCalculo = TipoCalculo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Returns only the calculation types of one movement number, mapped onto the TipoCalculo
    ''' property. The period comes from [Shared].Ano and [Shared].Mes unless both optional values
    ''' are non-zero. For example, (0, 0) or a year with month 0 keeps the shared period, while two
    ''' non-zero values replace it. If either argument is Nothing, the comparison yields Nothing,
    ''' which the If treats as False, so the shared period is kept.
    ''' </summary>
    Public Function GetByMovimento(ByVal Movimento As Integer, Optional ByVal AnoIncorpora As Integer? = 0, Optional ByVal MesIncorpora As Integer? = 0) As List(Of Movimento)
        Try
            ' These locals shadow any outer Ano and Mes, so the query below uses the period chosen
            ' here.
            Dim Ano As Integer = [Shared].Ano
            Dim Mes As Integer = [Shared].Mes
            If AnoIncorpora <> 0 And MesIncorpora <> 0 Then
                Ano = AnoIncorpora
                Mes = MesIncorpora
            End If

            Dim Movimentos As List(Of Movimento) = banco.Query(Of Movimento)("SELECT IDTipoCalculo As TipoCalculo FROM movimento WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto = @Movimento",
                                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return Movimentos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the Movimento ID of the row for the given type in the current period and movement.
    ''' FirstOrDefault on Integer yields 0 when no row matches, and the error path also returns 0
    ''' after its message, so the value alone cannot tell a missing row from a failure.
    ''' </summary>
    Function GetIdMovimento(ByVal tipocalculo As Integer) As Integer
        Try
            Dim Movimento As Integer = banco.Query(Of Integer)("SELECT ID FROM Movimento " & _
                                                               "WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes " & _
                                                               "AND Movto = @Movto AND IDTipoCalculo = @IdTipocalculo",
                                                 New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movto = [Shared].Movimento, .idTipoCalculo = tipocalculo}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            MsgBox("Erro ao carregar id do Movimento.", vbOKOnly Or vbInformation, "GetIdMovimento")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetIdMovimento, but the year and month come from the arguments; the movement
    ''' number still comes from [Shared].Movimento.
    ''' </summary>
    Function GetIdMovimentoManutencao(ByVal tipocalculo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            Dim Movimento As Integer = banco.Query(Of Integer)("SELECT ID FROM Movimento " & _
                                                               "WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes " & _
                                                               "AND Movto = @Movto AND IDTipoCalculo = @IdTipocalculo",
                                                 New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movto = [Shared].Movimento, .idTipoCalculo = tipocalculo}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            MsgBox("Erro ao carregar id do Movimento.", vbOKOnly Or vbInformation, "GetIdMovimentoManutencao")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns 30 or 31 when the current movement has a row of either type, and 0 when it has
    ''' neither. If both exist, the value returned is whichever row the database yields first, since
    ''' the query has no ORDER BY. Unlike the other methods, a failure is passed up to the caller,
    ''' and the bare Throw keeps the original stack trace.
    ''' </summary>
    Function VerificaMovimentosRescisao() As Integer
        Try
            Dim Movimento As Integer = banco.Query(Of Integer)("SELECT IDTipoCalculo FROM Movimento " & _
                                                               "WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes " & _
                                                               "AND Movto = @Movimento AND ( IDTipoCalculo = 30 OR IDTipoCalculo = 31 )",
                                                 New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            Return Movimento
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
