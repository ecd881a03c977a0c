' Reads and writes the RHResp table through Dapper, mapping column RHResp to Codigo, Nome to
' Descricao and Responsavel as is. GetFirst, GetLast, GetPrevious and GetNext let a screen step
' through records in code order: the caller passes the current code and gets the neighbouring row,
' or Nothing at either end. Insert takes an explicit code, so a caller reads the current maximum
' with GeraCodigo and can test a code with VerificaCodigo first. Insert and Update also stamp the
' machine name, the logged user and the current time. Errors are caught, and the caller gets
' Nothing, False, -1 or 1, sometimes after a message box.
Imports Dapper

Public Class RHResponsavelBusiness
    Inherits Connection


    Public Sub New()
        MyBase.New()
    End Sub
    Public Function GetRHResponsavel(codigo As Integer) As RHResponsavel
        Try
            ' FirstOrDefault yields Nothing when no row has this code. A database error shows a
            ' message and also returns Nothing, so callers cannot tell the two apart.
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp where RHResp = @codigo", New With {.codigo = codigo}).FirstOrDefault()
            Return RHRESP

        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As RHResponsavel
        Try
            ' Sorting descending and taking the first row gives the highest code. On an empty
            ' table the result is Nothing.
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp ORDER BY RHResp DESC").FirstOrDefault()
            Return RHRESP

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As RHResponsavel

        Try
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp ORDER BY RHResp ASC").FirstOrDefault()
            Return RHRESP

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As Integer) As RHResponsavel
        Try
            ' Takes the nearest lower code. With codes 3, 7 and 9, passing 8 returns 7, and
            ' passing 3 returns Nothing because the start has been reached.
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp where RHResp < @codigo ORDER BY RHResp DESC", New With {.codigo = codigo}).FirstOrDefault()
            Return RHRESP

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As RHResponsavel
        Try
            ' Takes the nearest higher code. With codes 3, 7 and 9, passing 7 returns 9, and
            ' passing 9 returns Nothing.
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp where RHResp > @codigo ORDER BY RHResp ASC", New With {.codigo = codigo}).FirstOrDefault()
            Return RHRESP

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of RHResponsavel)
        Try
            ' No ORDER BY, so the row order is whatever the database returns. On failure the
            ' result is Nothing rather than an empty list.
            Dim RHRESP = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao,Responsavel from RHResp").ToList()
            Return RHRESP
        Catch ex As Exception
            MsgBox("Erro ao carregar a lista de responsáveis!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal rhResponsavel As RHResponsavel) As Boolean
        Try
            ' Dapper exposes the object's properties, such as Codigo, Descricao and Responsavel,
            ' as @ parameters. The audit user is added under its own name, UsuarioLogado. The
            ' statement below writes the time in the invariant yyyy-MM-ddTHH:mm:ss form, so it
            ' does not depend on the machine's culture.
            Dim parametros As New DynamicParameters(rhResponsavel)
            parametros.Add("UsuarioLogado", Usuario)
            ' The code is inserted explicitly, so the caller must pick a free one, e.g. via
            ' GeraCodigo and VerificaCodigo.
            banco.Execute("INSERT INTO RHResp (RHResp,Nome,Responsavel,MAQUINA,USUARIO,DATAHORA) Values (@Codigo,@Descricao,@Responsavel,'" & Environment.MachineName & "', @UsuarioLogado, '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "') ", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal rhResponsavel As RHResponsavel) As Boolean
        Try
            Dim parametros As New DynamicParameters(rhResponsavel)
            parametros.Add("UsuarioLogado", Usuario)
            ' The row is matched on @Codigo. True is returned even when no row has that code,
            ' because the affected-row count from Execute is not checked.
            banco.Execute("Update RHResp set Nome = @descricao, Responsavel = @Responsavel, " &
                        "Maquina = '" & Environment.MachineName & "', Usuario = @UsuarioLogado, Datahora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' Where RHResp = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Declared without As, so callers get the Boolean back as Object.
    ''' </summary>
    Public Function Delete(ByVal rhResponsavel As RHResponsavel)
        Try
            ' Only the Codigo property is used, as the key to delete.
            banco.Execute("DELETE FROM RHResp WHERE RHResp = @Codigo", rhResponsavel)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' MAX returns NULL on an empty table, which becomes Nothing here. A failure returns
            ' -1, so callers must handle three kinds of result.
            Dim CODIGO = banco.Query(Of Nullable(Of Integer))("SELECT MAX(RHRESP) FROM RHRESP").SingleOrDefault()

            Return CODIGO

        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            ' Returns 0 when the code is free and 1 when it is taken. On error it returns 1, so a
            ' failed check counts as taken.
            Dim teste = banco.Query(Of Integer)("SELECT COUNT (*) FROM RHRESP WHERE RHRESP = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault()
            Return teste
        Catch ex As Exception
            MsgBox("Erro ao verificar o código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Overload that takes the code as text. Unlike the Integer version, it shows a message box
    ''' when the query fails.
    ''' </summary>
    Public Function GetPrevious(RHResp As String) As RHResponsavel
        Try
            Dim rhresponsavel = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp WHERE RHResp < @RHResp ORDER BY RHResp DESC", New With {.RHResp = RHResp}).FirstOrDefault()
            Return rhresponsavel
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Public Function GetNext(RHResp As String) As RHResponsavel
        Try
            Dim rhresponsavel = banco.Query(Of RHResponsavel)("SELECT RHResp as Codigo, Nome as Descricao, Responsavel FROM RHresp WHERE RHResp > @RHResp ORDER BY RHResp ASC", New With {.RHResp = RHResp}).FirstOrDefault()
            Return rhresponsavel
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns Nothing when no row matches and an empty string when the query fails.
    ''' </summary>
    Public Function GetDescricao(codigo As String) As String
        Try
            Dim teste As String = banco.Query(Of String)("Select Nome from RHRESP WHERE RHRESP = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault()
            Return teste
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do RHRESP!", MsgBoxStyle.Critical, "GetDescricao")
            Return ""
        End Try
    End Function

End Class
