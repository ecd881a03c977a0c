' Maintains AFPAI36 rows for the current company and firm, and in one method AFPAI03 rows as well.
' It uses the shared Empresa, Firma, Ano and Mes values together with the banco connection from
' Connection. Single rows keyed by CODVENDES are read, counted, inserted and updated for the
' current year and month, and they can be copied to another firm and item.
' ManutencaoContabilizacao copies accounting fields from one year and month to another for every
' matching item. Failures return False or Nothing, and only GetContabilizacao shows a message.
Imports Business.Shared
Imports Dapper
Public Class ContabilizacaoBusiness
    Inherits Connection

    ''' <summary>
    ''' Copies accounting columns from the source period into the destination period, pairing rows
    ''' by CODEMP, CODFIRMA and CODVENDES within the current Empresa and Firma. For example, with
    ''' source month 3 and destination month 4 of the same year, the month 4 row for item 7 receives
    ''' FICHA_REC, ELEMENTO, RECEITA and the other listed values from the month 3 row for item 7.
    ''' </summary>
    Public Function ManutencaoContabilizacao(anoDestino As String,
                                             mesDestino As String,
                                             anoOrigem As String,
                                             mesOrigem As String) As Boolean
        ' Both statements run in one transaction. If the second statement fails, False is returned
        ' and the first statement's changes are rolled back.
        Dim conexaoFechada As Boolean = banco.State = ConnectionState.Closed
        Try
            ' The connection must be open before BeginTransaction. The Finally block closes it
            ' only when this method opened it, so a connection that the caller already opened
            ' stays open afterwards.
            If conexaoFechada Then banco.Open()
            ' Leaving the Using block without reaching Commit disposes the transaction, which
            ' rolls it back.
            Using transacao = banco.BeginTransaction()

            ' AFPAI36 is joined to itself. Alias o is the source period and d is the destination
            ' period. Only o is filtered by company, firm, year and month, and d is tied to o
            ' through the join. Because d is the update target, a source item with no destination
            ' row leaves nothing to change.
            banco.Execute("UPDATE d
                            SET d.FICHA_REC = o.FICHA_REC,
                                d.DIG_REC = o.DIG_REC,
                                d.FICHA_DESP = o.FICHA_DESP,
                                d.DIG_DESP = o.DIG_DESP,
                                d.ELEMENTO = o.ELEMENTO,
                                d.COD = o.COD,
                                d.DV = o.DV,
                                d.RECEITA = o.RECEITA,
                                d.FichaReceita = o.FichaReceita,
                                d.DigitoReceita = o.DigitoReceita
                            FROM
	                            AFPAI36 o
                            LEFT JOIN AFPAI36 d ON o.codemp = d.codemp
                            AND o.codfirma = d.codfirma
                            AND d.ano = @anoDestino
                            AND d.mes = @mesDestino
                            AND o.codvendes = d.codvendes
                            WHERE
	                            o.codemp = @empresa
                            AND o.codfirma = @firma
                            AND o.ano = @anoOrigem
                            AND o.mes = @mesOrigem",
                           New With {
                               .anoDestino = anoDestino,
                               .mesDestino = mesDestino,
                               .empresa = Empresa,
                               .firma = Firma,
                               .anoOrigem = anoOrigem,
                               .mesOrigem = mesOrigem
                           }, transacao)


            ' Same self-join pairing on AFPAI03, carrying BREMUN, RECEITA and CancelaEmpenho into
            ' the destination period.
            banco.Execute("UPDATE d
                            SET d.BREMUN = o.BREMUN,
                             d.RECEITA = o.RECEITA,
                             d.CancelaEmpenho = o.CancelaEmpenho
                            FROM
	                            AFPAI03 o
                            LEFT JOIN AFPAI03 d ON o.codemp = d.codemp
                            AND o.codfirma = d.codfirma
                            AND d.ano = @anoDestino
                            AND d.mes = @mesDestino
                            AND o.codvendes = d.codvendes
                            WHERE
	                            o.codemp = @empresa
                            AND o.codfirma = @firma
                            AND o.ano = @anoOrigem
                            AND o.mes = @mesOrigem",
                           New With {
                               .anoDestino = anoDestino,
                               .mesDestino = mesDestino,
                               .empresa = Empresa,
                               .firma = Firma,
                               .anoOrigem = anoOrigem,
                               .mesOrigem = mesOrigem
                           }, transacao)

                ' Commit is the last step inside Using, so an exception from either Execute skips
                ' it and goes to the Catch, which returns False.
                transacao.Commit()
            End Using

            Return True
        Catch ex As Exception
            Return False
        Finally
            If conexaoFechada Then banco.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up one item of the current company, firm, year and month by CODVENDES. Nothing means
    ''' either that no row exists or that the query failed; a failure also shows a message box.
    ''' </summary>
    Public Function GetContabilizacao(item As Integer) As Contabilizacao
        Try
            Dim contabilizacao = banco.Query(Of Contabilizacao)("SELECT CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD, DV, RECEITA, FichaReceita, DigitoReceita FROM AFPAI36 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND Ano = @Ano AND MES = @Mes AND CODVENDES = @Item",
                                                      New With {
                                                          .Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .item = item
                                                      }).FirstOrDefault
            Return contabilizacao
        Catch ex As Exception
            MsgBox("Erro ao carregar Contabilização!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Company, firm, year and month come from the shared values placed into the SQL text. The
    ''' item's own columns are bound by Dapper from the Contabilizacao properties with the same
    ''' names. Any failure returns False.
    ''' </summary>
    Public Function Insert(item As Contabilizacao) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFPAI36 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, RECEITA, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, Elemento, Cod, DV, FichaReceita, DigitoReceita ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @CODVENDES, @RECEITA, @FICHA_REC, @DIG_REC, @FICHA_DESP, @DIG_DESP, @Elemento, @Cod, @DV, @FichaReceita, @DigitoReceita )", item)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The key is the shared company, firm, year and month plus the item's CODVENDES, and CODVENDES
    ''' itself is not changed. A key with no matching row affects nothing but still returns True.
    ''' </summary>
    Public Function Update(item As Contabilizacao) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            banco.Execute("UPDATE AFPAI36 SET RECEITA = @RECEITA, FICHA_REC = @FICHA_REC, DIG_REC = @DIG_REC, FICHA_DESP = @FICHA_DESP, DIG_DESP = @DIG_DESP, Elemento = @Elemento, Cod = @Cod, DV = @DV, FICHARECEITA = @FichaReceita, DIGITORECEITA = @DigitoReceita WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CODVENDES = @CODVENDES", item)
            Return True

        Catch
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Counts the rows for this item in the current period. No return type is declared, so the
    ''' count is returned as Object, and Nothing is returned on failure.
    ''' </summary>
    Public Function VerificaItem(Item As Integer)
        Try
            Dim cont = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI36 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @Item",
                                          New With {
                                              .Empresa = Empresa,
                                              .Firma = Firma,
                                              .Ano = Ano,
                                              .Mes = Mes,
                                              .item = Item
                                          }).SingleOrDefault
            Return cont
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the current firm's row for item into a new row whose CODFIRMA is the firma argument
    ''' and whose CODVENDES is codigo. Company, year and month are taken from the source row. For
    ''' example, ClonarAFPAI36(5, 200, 100) copies item 100 into firm 5 as item 200.
    ''' </summary>
    Public Function ClonarAFPAI36(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim Data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            ' The parameter firma hides the shared Firma, so the source firm is named in full as
            ' Business.Shared.Firma. If no source row matches, the INSERT inserts nothing and True
            ' is still returned.
            banco.Execute("INSERT INTO AFPAI36 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD, DV, RECEITA, FichaReceita, DigitoReceita )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & codigo & " AS CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD, DV, RECEITA, FichaReceita, DigitoReceita
                           FROM
                           	  AFPAI36
                           WHERE
                           	CODEMP = " & Empresa & "
                           AND CODFIRMA = " & Business.Shared.Firma & "
                           AND ANO = " & Ano & "
                           AND MES = " & Mes & "
                           AND CODVENDES = " & item & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Same copy with codigo and item swapped: codigo selects the source row and item becomes the
    ''' new CODVENDES. So ClonarAFPAI36Manutencao(5, 200, 100) copies item 200 into firm 5 as item
    ''' 100.
    ''' </summary>
    Public Function ClonarAFPAI36Manutencao(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim Data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            banco.Execute("INSERT INTO AFPAI36 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD, DV, RECEITA, FichaReceita, DigitoReceita )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & item & " AS CODVENDES, FICHA_REC, DIG_REC, FICHA_DESP, DIG_DESP, ELEMENTO, COD, DV, RECEITA, FichaReceita, DigitoReceita
                           FROM
                           	  AFPAI36
                           WHERE
                           	CODEMP = " & Empresa & "
                           AND CODFIRMA = " & Business.Shared.Firma & "
                           AND ANO = " & Ano & "
                           AND MES = " & Mes & "
                           AND CODVENDES = " & codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
