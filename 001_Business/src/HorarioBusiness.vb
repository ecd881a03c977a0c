' Reads and writes work-schedule rows in the HORARIO table through Dapper on the connection
' inherited from Connection. Every query is scoped to the current company and firm held in
' [Shared].Empresa and [Shared].Firma. Deletion only sets DELETADO to 1, and the read queries keep
' only rows where DELETADO IS NULL. Navigation (first, last, next, previous) works by ordering on
' ID. Failures are caught and turned into Nothing, False, -1 or an empty string, sometimes after a
' message box.
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class HorarioBusiness
    Inherits Connection

    Public Sub CriaTabela()
        Try
            ' The composite key (CODEMP, CODFIRMA, ID) lets each company/firm pair number its own
            ' schedules independently. Any exception, such as the one raised when the table
            ' already exists, is discarded, so the method can be called on every start.
            banco.Execute("CREATE TABLE HORARIO ( CODEMP INT, CODFIRMA INT, ID INT, DESCRICAO nvarchar (100), ENTRADA VARCHAR (5), SAIDA VARCHAR (5), DURACAO INT, INICIOIntervalo VARCHAR (5), FIMIntervalo VARCHAR (5), DURACAOIntervalo INT, FLEXIVEL BIT, TIPOINTERVALO INT, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (CODEMP, CODFIRMA,ID))")
        Catch ex As Exception

        End Try
    End Sub

    Public Function GetLast() As Horario
        Try
            Dim objRet As Horario
            ' Descending order plus FirstOrDefault yields the highest active ID, or Nothing when
            ' the firm has no active rows.
            objRet = banco.Query(Of Horario)("Select ID,Descricao,Entrada, Saida, Duracao,InicioIntervalo,FimIntervalo, DuracaoIntervalo,Flexivel,TIPOINTERVALO FROM Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL ORDER BY ID DESC ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
            Return objRet
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As Horario
        Try
            Dim objRet As Horario
            objRet = banco.Query(Of Horario)("Select ID,Descricao,Entrada, Saida, Duracao,InicioIntervalo,FimIntervalo, DuracaoIntervalo,Flexivel,TIPOINTERVALO FROM Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL ORDER BY ID ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
            Return objRet
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As Horario
        Try
            Dim obRet As Horario
            ' Takes the smallest active ID above codigo; with active IDs 1, 3 and 7, GetNext(3)
            ' returns 7 and GetNext(7) returns Nothing.
            obRet = banco.Query(Of Horario)("Select ID,Descricao,Entrada, Saida, Duracao,InicioIntervalo,FimIntervalo, DuracaoIntervalo,Flexivel,TIPOINTERVALO FROM Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return obRet
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As Integer) As Horario
        Try
            Dim obRet As Horario
            ' Mirror of GetNext: with active IDs 1, 3 and 7, GetPrevious(3) returns 1 and
            ' GetPrevious(1) returns Nothing.
            obRet = banco.Query(Of Horario)("Select ID,Descricao,Entrada, Saida, Duracao,InicioIntervalo,FimIntervalo, DuracaoIntervalo,Flexivel,TIPOINTERVALO FROM Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return obRet
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function GeraCodigo() As Integer?
        Try
            ' Returns the current maximum ID, not a new one. There is no DELETADO filter, so
            ' soft-deleted rows count: with IDs 1, 3 and 7 where 7 is deleted, the result is still
            ' 7. With no rows, MAX yields NULL and the result is Nothing. On error the result is
            ' -1.
            Return banco.Query(Of Integer?)("SELECT MAX(ID) FROM HORARIO WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault
        Catch ex As System.Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function


    Public Function Delete(horario As Horario) As Boolean
        Try
            ' @ID is bound from the Horario's ID property. The result is True even when no row
            ' matched.
            banco.Execute("UPDATE HORARIO SET DELETADO = 1 WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ID = @ID", horario)
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    Public Function [Get](codigo As String)
        Try
            Dim objRet As Horario
            ' The declared return type is omitted, so the result is an Object holding a Horario or
            ' Nothing.
            objRet = banco.Query(Of Horario)("Select * from Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL and ID = @codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return objRet
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Count(codigo As Integer)
        Try
            Dim objRet As Integer
            ' Because ID is part of the primary key, the count is 0 or 1 for the current firm. The
            ' result is -1 on error.
            objRet = banco.Query(Of Integer)("Select count(*) from Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL and id = @codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).SingleOrDefault
            Return objRet
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Insert(horario As Horario) As Boolean
        Try
            ' Invariant-culture ISO text, so the stored DATAHORA does not depend on the machine's
            ' regional settings.
            Dim dataAgora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters copies the Horario's properties as named parameters. UsuarioAtual
            ' is added separately so it cannot clash with a USUARIO property.
            Dim parametros As New DynamicParameters(horario)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' DELETADO is not listed, so new rows stay NULL there and are visible to the read
            ' queries. A duplicate ID for the same firm violates the key and makes the method
            ' return False.
            banco.Execute("INSERT INTO Horario ( CODEMP, CODFIRMA, ID, DESCRICAO, ENTRADA, SAIDA, DURACAO, INICIOIntervalo, FIMIntervalo, DURACAOIntervalo, FLEXIVEL, TIPOINTERVALO, MAQUINA, USUARIO, DATAHORA ) " &
                           "VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @ID, @DESCRICAO, @ENTRADA, @SAIDA, @DURACAO, @INICIOIntervalo, @FIMIntervalo, @DURACAOIntervalo, @FLEXIVEL, @TIPOINTERVALO, '" & Environment.MachineName & "', @UsuarioAtual, '" & dataAgora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(horario As Horario) As Boolean
        Try
            Dim dataAgora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(horario)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' The WHERE clause has no DELETADO condition, so soft-deleted rows are updated too.
            ' DELETADO itself is never changed here.
            banco.Execute("UPDATE Horario " &
                            "SET descricao = @descricao, entrada = @entrada, saida = @saida, duracao = @duracao, inicioIntervalo = @inicioIntervalo, fimIntervalo = @fimIntervalo, duracaoIntervalo = @duracaoIntervalo, flexivel = @flexivel, TIPOINTERVALO = @TIPOINTERVALO, Usuario = @UsuarioAtual, Maquina = '" & Environment.MachineName & "', Datahora = '" & dataAgora & "' " &
                            "WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ID = @ID", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List()
        Try
            Dim objRet As List(Of Horario)
            ' The CASE turns TipoIntervalo 1 or 2 into display text. Any other value leaves
            ' TipoDescricao NULL.
            objRet = banco.Query(Of Horario)("SELECT ID, Descricao, Entrada, Saida, Duracao, InicioIntervalo, FimIntervalo, DuracaoIntervalo, Flexivel, TipoIntervalo, CASE TipoIntervalo WHEN 1 THEN '1 - Intervalo em Horário Fixo' WHEN 2 THEN '2 - Intervalo em Horário Variável' END AS TipoDescricao from Horario where codemp = @empresa and codfirma = @firma AND DELETADO IS NULL", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList
            Return objRet
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetSingle(codigo As String) As String
        Try
            Dim nome As String
            ' Unlike the other lookups, this one also finds soft-deleted rows. It returns Nothing
            ' when the ID is absent and "" on error.
            nome = banco.Query(Of String)("SELECT DESCRICAO FROM HORARIO where codemp = @empresa and codfirma = @firma AND ID = @codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return nome
        Catch ex As System.Exception
            Return ""
        End Try
    End Function

    Public Function GetHorario(codigo As Integer) As List(Of Horario)
        Try
            Dim nome As List(Of Horario)
            ' Filtering on the full key gives a list of zero or one element.
            nome = banco.Query(Of Horario)("Select ID,Descricao,Entrada, Saida, Duracao,InicioIntervalo,FimIntervalo, DuracaoIntervalo,Flexivel,TIPOINTERVALO FROM Horario where codemp = @empresa and codfirma = @firma AND ID =@CODIGO AND DELETADO IS NULL ORDER BY ID  ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).ToList
            Return nome
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function
End Class
