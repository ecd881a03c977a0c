' Reads and writes rows of the TBAdvertencias table through Dapper, and every query is filtered by
' the Empresa and Firma values, so each call sees only that pair's rows. The code treats CHAPA
' (exposed as CODIGO) together with COD (exposed as ID) as identifying one row, and one CHAPA can
' have several rows. GetFirst, GetPrevious, GetNext and GetLast step through rows in CHAPA order,
' while the list methods return whole sets. Read methods show a message box and return Nothing
' when the query throws. Write methods return False instead, and the Verifica methods return -1.
Imports Dapper

Public Class AdvertenciasBusiness : Inherits Connection

    Public Function GetLast() As Advertencias
        Try
            ' CODIGO in the ORDER BY is the alias of CHAPA, so sorting descending and taking the
            ' first row gives the highest CHAPA. With no rows for the pair, FirstOrDefault yields
            ' Nothing, the same as a failed query.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY CODIGO DESC", New With {Empresa, Firma}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            GetLast = Nothing
        End Try
    End Function

    Public Function GetFirst() As Advertencias
        Try
            ' Ascending order makes the first row the one with the lowest CHAPA, and an empty
            ' table again gives Nothing.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY CODIGO ASC", New With {Empresa, Firma}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            GetFirst = Nothing
        End Try
    End Function

    Public Function GetPrevious(ByVal codigo As Integer) As Advertencias
        Try
            ' Takes the nearest lower CHAPA: with CHAPA values 10, 40 and 60 and codigo 50, the
            ' rows below 50 sorted descending put 40 first. When codigo is already the lowest, the
            ' result is Nothing.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA < @codigo ORDER BY CODIGO DESC", New With {Empresa, Firma, codigo}).FirstOrDefault

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            GetPrevious = Nothing
        End Try
    End Function

    Public Function GetNext(ByVal codigo As Integer) As Advertencias
        Try
            ' Mirrors GetPrevious: with CHAPA values 10, 40 and 60 and codigo 50, the rows above
            ' 50 sorted ascending give 60, and the highest codigo gives Nothing.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA > @codigo ORDER BY CODIGO ASC", New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Critical)
            GetNext = Nothing
        End Try
    End Function

    Public Function GetAdvertencia(ByVal codigo As Integer) As Advertencias
        Try
            ' If this CHAPA has several rows, only one comes back, and with no ORDER BY which one
            ' is not fixed.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            GetAdvertencia = Nothing
        End Try
    End Function

    Public Function ListAdvertencia(ByVal codigo As Integer) As List(Of Advertencias)
        Try
            ' Builds display columns in SQL. Tipo 3 with Descricao 'Verbal' gives TipoDescricao '3
            ' - Verbal', and TempoServico 2 gives '2 - Interrupção'. A TempoServico outside 1 to 3
            ' leaves DescricaoTempoServico NULL.
            Return Me.banco.Query(Of Advertencias)("SELECT COD AS ID, CHAPA AS CODIGO, TIPO, Descricao, CONVERT (VARCHAR(10), Tipo) + ' - ' + Descricao AS TipoDescricao, DATA, DataFinal, TempoServico, CASE TempoServico WHEN 1 THEN '1 - Suspensão' WHEN 2 THEN '2 - Interrupção' WHEN 3 THEN '3 - Sem Efeito' END AS DescricaoTempoServico, OBSERVACAO FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo ", New With {Empresa, Firma, codigo}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            ListAdvertencia = Nothing
        End Try
    End Function

    Public Function advertenciasList() As List(Of Advertencias)
        Try
            ' The inner join to AFPAI09 on the same CODEMP, CODFIRMA and CHAPA adds NOME and
            ' DIGITO, so a row whose CHAPA has no AFPAI09 match is left out. Rows come grouped by
            ' CHAPA, then by TIPO.
            Return Me.banco.Query(Of Advertencias)("SELECT T.COD AS ID, T.CHAPA AS CODIGO, A9.NOME, A9.DIGITO, TIPO, T.Descricao, CONVERT (VARCHAR(10), T.Tipo) + ' - ' + T.Descricao AS TipoDescricao, T.DATA, T.DataFinal, T.TempoServico, CASE T.TempoServico WHEN 1 THEN '1 - Suspensão' WHEN 2 THEN '2 - Interrupção' WHEN 3 THEN '3 - Sem Efeito' END AS DescricaoTempoServico, T.OBSERVACAO FROM TBAdvertencias T INNER JOIN AFPAI09 A9 ON A9.CODEMP = T.CODEMP AND A9.CODFIRMA = T.CODFIRMA AND A9.CHAPA = T.CHAPA WHERE T.CODEMP = @Empresa AND T.CODFIRMA = @Firma ORDER BY T.CHAPA,T.TIPO", New With {Empresa, Firma}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            advertenciasList = Nothing
        End Try
    End Function

    Public Function List(Optional Codigo As Integer? = Nothing) As List(Of Advertencias)
        Try
            ' Without a Codigo, every row of the pair is returned. Both queries select fewer
            ' columns than ListAdvertencia and return COD under its own name rather than as ID.
            If Codigo.HasValue = True Then
                Return Me.banco.Query(Of Advertencias)("SELECT CHAPA AS Codigo, COD, TIPO, DATA, DataFinal, TempoServico FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {Empresa, Firma, Codigo}).ToList()
            Else
                Return Me.banco.Query(Of Advertencias)("SELECT CHAPA AS Codigo, COD, TIPO, DATA, DataFinal, TempoServico FROM TBAdvertencias WHERE CODEMP = @Empresa AND CODFIRMA = @Firma", New With {Empresa, Firma}).ToList()
            End If
        Catch ex As Exception
            MsgBox("Erro ao listar Advertências!", MsgBoxStyle.Critical, "List")
            List = Nothing
        End Try
    End Function

    Public Function Insert(ByVal advertencias As Advertencias) As Boolean
        Try
            ' Empresa and Firma are written into the SQL text, and the other values come from the
            ' matching properties of advertencias as Dapper parameters. COD is not in the column
            ' list, so the new row's COD is not set by this statement.
            Me.banco.Execute("INSERT INTO TBAdvertencias (CODEMP, CODFIRMA, CHAPA, TIPO, DESCRICAO, DATA, DataFinal, TempoServico, OBSERVACAO) VALUES ( " & Empresa & ", " & Firma & ",@CODIGO, @TIPO, @Descricao, @DATA, @DataFinal, @TempoServico, @OBSERVACAO )", advertencias)
            Insert = True
        Catch ex As Exception
            Insert = False
        End Try
    End Function

    Public Function Update(ByVal advertencias As Advertencias) As Boolean
        Try
            ' Only the row matching both CHAPA (CODIGO) and COD (ID) changes, and CHAPA itself is
            ' never written. If no row matches, zero rows are affected and the method still
            ' returns True.
            Me.banco.Execute("Update TBAdvertencias SET TIPO = @TIPO, DESCRICAO = @DESCRICAO, DATA = @DATA, DataFinal = @DataFinal, TempoServico = @TempoServico, OBSERVACAO = @OBSERVACAO WHERE CODEMP = " + CStr(Empresa) + " AND CODFIRMA = " + CStr(Firma) + " AND CHAPA = @CODIGO AND COD = @ID", advertencias)
            Update = True
        Catch ex As Exception
            Update = False
        End Try
    End Function

    Public Function UpdateData(ByVal dataInicial As Date, ByVal CODIGO As Integer, ByVal ID As Integer) As Boolean
        Try
            ' The date is sent as ISO 8601 text, which the server reads the same under any date
            ' format.
            Dim Data As String = dataInicial.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Only DataFinal changes, for the one row given by CHAPA and COD. As with Update, True
            ' means the statement ran, not that a row matched.
            Me.banco.Execute("Update TBAdvertencias SET DataFinal = '" + Data + "' WHERE CODEMP = " + CStr(Empresa) + " AND CODFIRMA = " + CStr(Firma) + " AND CHAPA = " + CStr(CODIGO) + " AND COD = " + CStr(ID) & "")
            UpdateData = True
        Catch ex As Exception
            UpdateData = False
        End Try
    End Function

    Public Function Delete(ByVal advertencias As Advertencias) As Boolean
        Try
            ' Removes the single row given by CHAPA and COD, while DeleteRegistro below removes
            ' all rows of the CHAPA.
            Me.banco.Execute("Delete from TBAdvertencias where CODEMP = " + CStr(Empresa) + " AND CODFIRMA = " + CStr(Firma) + " AND CHAPA = @codigo AND COD = @ID", advertencias)
            Delete = True
        Catch ex As Exception
            Delete = False
        End Try
    End Function

    Public Function DeleteRegistro(ByVal advertencias As Advertencias) As Boolean
        Try
            ' With no COD filter, every row with this CHAPA in the pair is deleted.
            Me.banco.Execute("Delete from TBAdvertencias where CODEMP = " + CStr(Empresa) + " AND CODFIRMA = " + CStr(Firma) + " AND CHAPA = @codigo", advertencias)
            DeleteRegistro = True
        Catch ex As Exception
            DeleteRegistro = False
        End Try
    End Function

    Public Function VerificaRegistro(ByVal codigo As Integer, ByVal ID As Integer) As Integer
        Try
            ' Returns how many rows match CHAPA and COD: 0 means absent, 1 means present, and -1
            ' from the catch means the query failed, so callers must treat -1 apart from 0.
            Dim result As Integer = Me.banco.Query(Of Integer)("SELECT COUNT(*) FROM TBAdvertencias WHERE " & " CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND COD = @Id",
                                                               New With {.Codigo = codigo, .Id = ID}).SingleOrDefault()
            VerificaRegistro = result
        Catch ex As Exception
            VerificaRegistro = -1
        End Try
    End Function

    Public Function VerificaTipo(ByVal codigo As Integer, ByVal ID As Integer, ByVal tipo As Integer) As Integer
        Try
            ' The same count as VerificaRegistro with TIPO added. For a row with CHAPA 7, COD 3
            ' and TIPO 2, asking for tipo 2 gives 1 and asking for tipo 1 gives 0.
            Dim result As Integer = Me.banco.Query(Of Integer)("SELECT COUNT(*) FROM TBAdvertencias WHERE " & " CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND COD = @Id AND TIPO = @TIPO",
                                                               New With {.Codigo = codigo, .Id = ID, .TIPO = tipo}).FirstOrDefault()
            VerificaTipo = result
        Catch ex As Exception
            VerificaTipo = -1
        End Try
    End Function
End Class
