Imports Dapper

Public Class HolerithBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the code and name pairs stored for the current Empresa, Firma, Ano and Mes, sorted by
    ''' CHAPA. The LEFT JOIN keeps codes that have no AFPAI09 row, and their name comes back empty.
    ''' On error it shows a message and returns Nothing.
    ''' </summary>
    Public Function List() As List(Of Model.Holerith)
        Try
            Return banco.Query(Of Model.Holerith)("SELECT A11.CHAPA AS Codigo, A9.NOME FROM AFPAI11 A11 LEFT JOIN AFPAI09 A9 ON A9.CODEMP = A11.CODEMP AND A9.CODFIRMA = A11.CODFIRMA AND A9.CHAPA = A11.CHAPA " & _
                                                  "WHERE A11.CODEMP = " & Empresa & " AND A11.CODFIRMA = " & Firma & " AND A11.ANO = " & Ano & " AND A11.MES = " & Mes & " order by A11.CHAPA").ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the row with the lowest CHAPA in the current period. The column aliases let Dapper
    ''' fill Codigo and Mensagem. It returns Nothing both when the period is empty and after an
    ''' error.
    ''' </summary>
    Public Function GetFirst() As Model.Holerith
        Try
            Return banco.Query(Of Model.Holerith)("select Chapa AS Codigo, menhor as Mensagem From AFPAI11 where codemp = " & Empresa & " and codfirma = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " order by CHAPA").FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Does the same lookup as GetFirst but narrows it to one CHAPA. For codigo 15 the filter ends
    ''' in "and Chapa = 15". It returns Nothing when that code has no message.
    ''' </summary>
    Public Function GetFuncionario(codigo As Integer) As Model.Holerith
        Try
            Dim SQL As String = Nothing
            SQL = "select Chapa AS Codigo, menhor as Mensagem From AFPAI11 where codemp = " & Empresa & " and codfirma = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " and Chapa = " & codigo & ""
            Return banco.Query(Of Model.Holerith)(SQL).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao Carregar o Funcionário!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The SQL argument is appended right after the Mes value with no separator, so it must start
    ''' with a space, as in " AND A11.CHAPA &gt; 10". An empty string lists the whole period.
    ''' </summary>
    Public Function ListHolerith(SQL As String) As List(Of Model.Holerith)
        Try

            Return banco.Query(Of Model.Holerith)("SELECT A11.CHAPA AS Codigo, A9.NOME, A11.menhor AS Mensagem FROM AFPAI11 A11 LEFT JOIN AFPAI09 A9 ON A9.CODEMP = A11.CODEMP AND A9.CODFIRMA = A11.CODFIRMA AND A9.CHAPA = A11.CHAPA WHERE A11.CODEMP = " & Empresa & " AND A11.CODFIRMA = " & Firma & " AND A11.ANO = " & Ano & " AND A11.MES = " & Mes & SQL & "").ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function Insert(holerith As Model.Holerith) As Boolean
        Try
            ' Company and period values are concatenated into the text, while Dapper reads @Codigo
            ' and @Mensagem from the matching properties of holerith. Any exception returns False
            ' without a message.
            banco.Execute("INSERT INTO AFPAI11 ( CODEMP, CODFIRMA, ANO, MES, Chapa, Menhor) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @Codigo, @Mensagem )", holerith)
            Return True
        Catch Excp As Exception
            Return False
        End Try
    End Function

    Public Function Update(holerith As Model.Holerith) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Only menhor changes, on the row found by the current period plus holerith.Codigo. It
            ' returns True even when no row matched, because the affected count is ignored.
            banco.Execute("Update AFPAI11 set menhor = @Mensagem where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and chapa = @Codigo", holerith)
            Return True
        Catch Excp As Exception
            Return False
        End Try
    End Function

    Public Function Delete(Codigo As Integer) As Boolean
        Dim SQL As String = Nothing
        Try
            ' Removes one code's message for the current period and, like Update, reports True
            ' even if nothing was deleted.
            SQL = "DELETE FROM AFPAI11 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & Codigo & ""
            banco.Execute(SQL)
            Return True
        Catch Exc As Exception
            Return False
        End Try
    End Function

    Public Function DeleteTodos() As Boolean
        Dim SQL As String = Nothing
        Try
            ' There is no CHAPA filter, so every message of the current Empresa, Firma, Ano and
            ' Mes is removed.
            SQL = "DELETE FROM AFPAI11 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & ""
            banco.Execute(SQL)
            Return True
        Catch Exc As Exception
            Return False
        End Try
    End Function

    Public Function DeleteTodosFuncionario(Sql As String) As Boolean
        Try
            ' Deletes period messages whose CHAPA has an AFPAI07 row for that period with ATIVID
            ' not equal to 1 and has no tbselecaofuncionario row for 'HolerithMensagemWebForm'.
            ' The TB conditions in WHERE drop the rows that the FULL JOIN adds from the selection
            ' side. Sql follows a space, so it can add an AND condition.
            banco.Execute("DELETE TB FROM AFPAI11 TB INNER JOIN AFPAI07 A7 ON A7.CODEMP = TB.CODEMP AND A7.CODFIRMA = TB.CODFIRMA AND A7.CHAPA = TB.CHAPA AND A7.ANO = TB.ANO AND A7.MES = TB.MES AND A7.ATIVID <> 1 FULL JOIN tbselecaofuncionario SF ON A7.codemp = SF.codemp AND A7.CODFIRMA = SF.codfirma AND A7.ANO = SF.ano AND A7.MES = SF.mes AND A7.CHAPA = SF.codigo AND sf.formulario = 'HolerithMensagemWebForm' WHERE TB.CODEMP = " & Empresa & " AND TB.CODFIRMA = " & Firma & " AND TB.ANO = " & Ano & " AND TB.MES = " & Mes & " AND SF.codigo IS NULL " & Sql & "")
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function VerificaHolerith() As Integer
        Try
            ' Counts the period's messages. This method rethrows errors, so a failed query is not
            ' mistaken for zero.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI11 TB WHERE TB.CODEMP = " & Empresa & " AND TB.CODFIRMA = " & Firma & " AND TB.ANO = " & Ano & " AND TB.MES = " & Mes & "").SingleOrDefault()
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function VerificaTBwebsenha(Sql As String) As Integer
        Try
            ' The count is scoped by Empresa and Firma only, not by period. On error it shows
            ' ex.Message and returns 0, the same value as an empty table.
            Return banco.Query(Of Integer)("Select count(*) FROM TBwebsenha TB  Where TB.codemp = " & Empresa & " and TB.Codfirma = " & Firma & " " & Sql & "").SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao contar os logins!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Public Function VerificaAFPAI091(codigo As String) As Integer
        Try
            ' codigo is sent as a Dapper parameter, and any failure silently returns 0.
            Return banco.Query(Of Integer)("Select count(*) FROM AFPAI091 Where codemp = " & Empresa & " and Codfirma = " & Firma & " and chapa = @codigo", New With {.codigo = codigo}).SingleOrDefault()
        Catch ex As Exception
            Return 0
        End Try
    End Function


    Public Function ListTBwebsenha(SQL As String) As List(Of Model.Holerith)
        Try
            ' Returns login rows only for codes that have an AFPAI07 row in the current period
            ' with ATIVID not equal to 1. SQL is appended directly after "ATIVID <> 1", so it
            ' needs a leading space.
            Return banco.Query(Of Model.Holerith)("SELECT TB.CHAPA AS Codigo, TB.DIGITO, TB.CPF, TB.SENHA FROM TBwebsenha TB INNER JOIN AFPAI07 A7 ON A7.codemp = TB.codemp AND A7.codfirma = TB.codfirma AND A7.CHAPA = TB.chapa WHERE A7.CODEMP = " & Empresa & " AND A7.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND A7.ATIVID <> 1" & SQL & "").ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function InsertAFPAI091(codigo As Integer) As Boolean
        Try
            banco.Execute("INSERT INTO AFPAI091 ( CODEMP, CODFIRMA, Chapa ) VALUES ( " & Empresa & ", " & Firma & ",  " & codigo & " )")
            Return True
        Catch Excp As Exception
            Return False
        End Try
    End Function

    Public Function InsertAFPAI11(codigo As Integer, Mensagem As String) As Boolean
        Try
            ' Writes the same columns as Insert from separate arguments: the code is concatenated
            ' and Mensagem is passed as a parameter.
            banco.Execute("INSERT INTO AFPAI11 ( CODEMP, CODFIRMA, ANO, MES, Chapa, Menhor) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", " & codigo & ", @Mensagem )", New With {.Mensagem = Mensagem})
            Return True
        Catch Excp As Exception
            Return False
        End Try
    End Function
End Class
