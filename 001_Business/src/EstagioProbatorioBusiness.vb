' Reads and writes evaluation rows in the AVALIACAO table for one employee code (Chapa), and
' queries related course-hour and warning tables, all through Dapper on the `banco` connection
' inherited from Connection. Every query is scoped to the current [Shared].Empresa and
' [Shared].Firma, so those must be set before any call. GetFirst, GetLast, GetPrevious and GetNext
' step through rows ordered by Chapa and return raw codes. ListEstagioProbatorio, List and
' VerificaConceito return lists, and the two List methods turn the codes into display text. Read
' failures show a message box and return Nothing, 0 or another fallback, while write failures
' silently return False.
Imports Dapper

Public Class EstagioProbatorioBusiness
    Inherits Connection

    Public Function GetLast() As EstagioProbatorio
        Try
            ' Column aliases such as Chapa AS Codigo and Dtini AS DataInicial let Dapper fill
            ' EstagioProbatorio properties by name, and DESC ordering puts the highest Chapa
            ' first.
            Dim Query As String = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao FROM AVALIACAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY CHAPA DESC"
            ' FirstOrDefault returns Nothing when the company and firm have no rows, which is the
            ' same value the Catch returns on error.
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As EstagioProbatorio
        Try
            Dim Query As String = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao FROM AVALIACAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY CHAPA ASC"
            ' ASC ordering makes FirstOrDefault pick the lowest Chapa.
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As Integer) As EstagioProbatorio
        Try
            ' CHAPA < @codigo with descending order finds the closest lower code: with stored
            ' codes 100, 140 and 160 and codigo 150, the result is 140.
            Dim Query As String = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao FROM AVALIACAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA < @codigo ORDER BY CODIGO DESC"
            ' Rows that share a Chapa but differ in Seq all pass the filter, so which of them is
            ' returned is not fixed by the ORDER BY.
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As EstagioProbatorio
        Try
            ' CHAPA > @codigo with ascending order finds the closest higher code: with codes 100,
            ' 140 and 160 and codigo 150, the result is 160. When codigo is already the highest,
            ' the result is Nothing.
            Dim Query As String = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao FROM AVALIACAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA > @codigo ORDER BY CODIGO ASC"
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function ListEstagioProbatorio(codigo As Integer) As List(Of EstagioProbatorio)
        Try
            ' Unlike the navigation queries, this one formats columns for display. For example,
            ' Tipo 2 with Descricao "X" becomes "2 - X", Promovido 'S' becomes "Sim", Conceito 'B'
            ' becomes "BOM", and any other code becomes an empty string.
            Dim Query = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, CONVERT(VARCHAR(10),tipo) + ' - ' + Descricao as Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados," &
                        "CASE Promovido WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS Promovido," &
                        " CASE Conceito WHEN 'E' THEN 'EXCELENTE' WHEN 'B' THEN 'BOM' WHEN 'R' THEN 'REGULAR' WHEN 'I' THEN 'INSATISFATÓRIO' ELSE '' END AS Conceito," &
                        " QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao" &
                        " FROM AVALIACAO" &
                        " WHERE CODEMP = @Empresa" &
                        " AND CODFIRMA = @Firma" &
                        " AND CHAPA = @Codigo" &
                        " ORDER BY chapa DESC"

            ' Returns every Seq row for the one Chapa. The result is an empty list when there are
            ' none and Nothing on error.
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).ToList

        Catch ex As Exception
            MsgBox("Erro ao listar os registros!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaAvaliacao(codigo As String, seq As String) As Integer
        Try
            Dim Query As String
            ' Counts the rows for one Chapa and Seq pair. A result above zero means that pair
            ' already exists, and an error also yields 0.
            Query = "SELECT COUNT (*) FROM Avaliacao WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Chapa = @Codigo AND seq = @Seq"
            Return banco.Query(Of Integer)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo, .Seq = seq}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Avaliação!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Public Function VerificaTipo(codigo As String) As Integer
        Try
            Dim Query As String
            ' Counts rows of Tipo 2 for the Chapa, across all of its Seq values.
            Query = "Select count(*) From Avaliacao where codemp = @Empresa and codfirma = @Firma and chapa = @Codigo and Tipo = 2"
            Return banco.Query(Of Integer)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Avaliação!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Public Function Insert(estagioProbatorio As EstagioProbatorio) As Boolean
        Try
            Dim Query As String
            ' Empresa and Firma are placed into the SQL text, while every other value is bound by
            ' name from the matching property of estagioProbatorio. data_progressao is not set
            ' here and is filled later by UpdateTipo1 or UpdateTipo2.
            Query = "INSERT INTO Avaliacao ( CODEMP, CODFIRMA, CHAPA, DIGITO, SEQ, TIPO, DESCRICAO, Dtini, DtFim, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs )" &
                    " VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @CODIGO, @DIGITO, @SEQ, @TIPO, @DESCRICAO, @DataInicial, @DataFinal, @Pontos, @Acumulados, @Promovido, @Conceito, @QtdExc, @QtdBom, @QtdReg, @QtdIns, @Observacao )"
            banco.Execute(Query, estagioProbatorio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(estagioProbatorio As EstagioProbatorio) As Boolean
        Try
            Dim Query As String
            ' The WHERE clause matches on the same @Seq that SET assigns, so the Seq value picks
            ' the row and cannot be changed by this method.
            Query = "UPDATE Avaliacao" &
                    " SET Seq = @Seq, Tipo = @Tipo, Descricao = @Descricao, dtini = @DataInicial, dtfim = @DataFinal, Conceito = @Conceito, Pontos = @Pontos, Acumulados = @Acumulados, Promovido = @Promovido," &
                    " QtdExc = @QtdExc, QtdBom = @QtdBom, qtdReg = @qtdReg, QtdIns = @QtdIns, Obs = @Observacao" &
                    " WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa = @Codigo AND seq = @Seq"
            banco.Execute(Query, estagioProbatorio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UpdateTipo1(estagioProbatorio As EstagioProbatorio) As Boolean
        Try
            Dim Query As String
            ' Writes DataProgressao only to the promoted Tipo 2 row with Seq 6 for the Chapa.
            ' Other rows stay unchanged, and Execute still succeeds when no row matches.
            Query = "UPDATE Avaliacao set data_progressao = @DataProgressao" &
                    " where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = @Codigo and seq = 6 and tipo = 2 and promovido = 'S'"
            banco.Execute(Query, estagioProbatorio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UpdateTipo2(estagioProbatorio As EstagioProbatorio, AnoRef As String) As Boolean
        Try
            Dim Query As String
            ' Targets the promoted Tipo 1 rows whose DtFim falls in the year AnoRef, which can be
            ' several rows for one Chapa.
            Query = "UPDATE Avaliacao set data_progressao = @DataProgressao" &
                    " where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = @Codigo and tipo = 1 and promovido = 'S' and year(dtfim) = @AnoRef"
            ' DynamicParameters takes all the properties of estagioProbatorio as parameters, so
            ' the extra AnoRef value, which is not one of its properties, can be added beside
            ' them.
            Dim parametros As New DynamicParameters(estagioProbatorio)
            parametros.Add("AnoRef", AnoRef)
            banco.Execute(Query, parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(estagioProbatorio As EstagioProbatorio) As Boolean
        Try
            Dim Query As String
            ' Removes exactly the row identified by Chapa and Seq, and returns True even when no
            ' row matched.
            Query = "DELETE FROM Avaliacao WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa = @Codigo AND seq = @Seq"
            banco.Execute(Query, estagioProbatorio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetEstagioProbatorio(codigo As Integer) As EstagioProbatorio
        Try
            ' There is no ORDER BY, so when the Chapa has several Seq rows, which one
            ' FirstOrDefault returns is not fixed.
            Dim Query As String = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao FROM AVALIACAO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CODIGO"
            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    Public Function GeraSeq(codigo As Integer) As Integer?
        Try
            ' Returns the current highest Seq, not the next one. When the Chapa has no rows, MAX
            ' yields NULL and the Integer? result is Nothing. -1 signals an error.
            Return banco.Query(Of Integer?)("SELECT MAX(seq) FROM Avaliacao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = @Codigo", New With {.codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function List() As List(Of EstagioProbatorio)
        Try
            ' The INNER JOIN with AFPAI09 keeps only evaluations that have a matching row there on
            ' company, firm and Chapa. NOME is filled only if EstagioProbatorio has a property by
            ' that name, because Dapper skips columns with no matching property.
            Dim Query = "SELECT A.Chapa AS Codigo, A9.NOME, A.Digito, A.Seq, A.Tipo, CONVERT (VARCHAR(10), A.tipo) + ' - ' + A.Descricao AS Descricao, A.Dtini AS DataInicial, A.DtFim AS DataFinal, A.Pontos, A.Acumulados," &
                        " CASE A.Promovido WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS Promovido," &
                        " CASE A.Conceito WHEN 'E' THEN 'EXCELENTE' WHEN 'B' THEN 'BOM' WHEN 'R' THEN 'REGULAR' WHEN 'I' THEN 'INSATISFATÓRIO' ELSE '' END AS Conceito," &
                        " A.QtdExc, A.QtdBom, A.QtdReg, A.QtdIns, A.Obs AS Observacao, A.data_progressao AS DataProgressao" &
                        " FROM AVALIACAO A INNER JOIN AFPAI09 A9" &
                        " ON A9.CODEMP = A.CODEMP AND A9.CODFIRMA = A.CODFIRMA AND A9.CHAPA = A.CHAPA" &
                        " WHERE A.CODEMP = @Empresa" &
                        " AND A.CODFIRMA = @Firma" &
                        " ORDER BY A.CHAPA "

            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaHoras(Codigo As String, DATAFIM As String, DATAINI As String) As Object
        Try
            Dim Query As String
            ' Returns the untyped Dapper rows of natureza 4 courses whose DtFim lies inclusively
            ' between DataIni and DataFim. The dates are passed as strings and converted by the
            ' database.
            Query = "SELECT horas FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND dtfim <= @DataFim AND dtfim >= @DataIni AND natureza = 4"
            Return banco.Query(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .DataFim = DATAFIM, .DataIni = DATAINI}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function VerificaHorasPontos(Codigo As String, DATAFIM As String, DATAINI As String) As Object
        Try
            Dim Query As String
            ' Like VerificaHoras but for natureza 5, and a NULL horas comes back as 0 so callers
            ' can add it up directly.
            Query = "SELECT isnull(horas, 0) as horas, pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND dtfim <= @DataFim AND dtfim >= @DataIni AND natureza = 5"
            Return banco.Query(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .DataFim = DATAFIM, .DataIni = DATAINI}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaTipo1(Codigo As String, DATAFIM As String, DATAINI As String) As Integer
        Try
            Dim Query As String
            ' Counts Tipo 1 warnings in the inclusive date range. Errors return 0 without a
            ' message, the same as finding no warnings.
            Query = "SELECT COUNT (*) FROM tbadvertencias WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND data <= @DataFim AND data >= @DataIni AND tipo = 1"
            Return banco.Query(Of Integer)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .DataFim = DATAFIM, .DataIni = DATAINI}).FirstOrDefault
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function VerificaTipo2(Codigo As String, DATAFIM As String, DATAINI As String) As Integer
        Try
            Dim Query As String
            ' Same count as VerificaTipo1, restricted to Tipo 2 warnings.
            Query = "SELECT COUNT (*) FROM tbadvertencias WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND data <= @DataFim AND data >= @DataIni AND tipo = 2"
            Return banco.Query(Of Integer)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .DataFim = DATAFIM, .DataIni = DATAINI}).FirstOrDefault
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function VerificaConceito(codigo As String) As List(Of EstagioProbatorio)
        Try
            ' Ordering by Seq returns a Chapa's Tipo 2 evaluations in sequence, and Promovido and
            ' Conceito stay as raw codes rather than display text.
            Dim Query = "SELECT Chapa AS Codigo, Digito, Seq, Tipo, Descricao, Dtini AS DataInicial, DtFim as DataFinal, Pontos, Acumulados, Promovido, Conceito, QtdExc, QtdBom, QtdReg, QtdIns, Obs AS Observacao, data_progressao AS DataProgressao" &
                        " FROM Avaliacao" &
                        " WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND Tipo = 2" &
                        " ORDER BY Seq"

            Return banco.Query(Of EstagioProbatorio)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).ToList

        Catch ex As Exception
            MsgBox("Erro ao verificar Conseito!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaTipo2Promovido(Codigo As String, ultimoDia As String) As Integer
        Try
            Dim Query As String
            ' Counts promoted Tipo 2 evaluations ended by ultimoDia that still have no
            ' data_progressao, meaning rows UpdateTipo1 has not yet stamped.
            Query = "select count(*) from avaliacao where codemp = @Empresa and codfirma = @Firma and chapa = @Codigo and dtfim <= @UltimoDia and tipo = 2 and promovido = 'S' and data_progressao is null"
            ' CDate throws on a string it cannot parse. The Catch then returns 0, the same as
            ' finding no matching rows.
            Return banco.Query(Of Integer)(Query, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .UltimoDia = CDate(ultimoDia)}).FirstOrDefault
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function VerificaItem(item As Object) As Object
        Try
            ' Reads INCINSS, INCRPPS and DESRES for item in the current [Shared].Ano and
            ' [Shared].Mes, and returns Nothing when there is no row.
            Return banco.Query("SELECT INCINSS, INCRPPS, DESRES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = item}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' The error path returns the Integer 1 instead of a row object, so callers receive a
            ' different type on failure.
            Return 1
        End Try
    End Function

End Class
