' Reads and writes the RHControle table through the inherited banco connection, aliasing the key
' and name columns to Codigo and Descricao so rows map onto the RHControle model. GetFirst,
' GetPrevious, GetNext and GetLast step through records in ascending key order, and each returns
' Nothing past either end. Failures never propagate: reads show a message box and return a
' fallback value, and writes return False. Insert and Update stamp the current user, machine and
' time on the row.
Imports System.Data.SqlClient
Imports Dapper

Public Class RHControleBusiness
    Inherits Connection

    Public Function GetRHControle(ByVal codigo As Integer) As RHControle
        Try
            ' FirstOrDefault gives Nothing when no row has that key.
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle WHERE RHCONTROLE = @CODIGO", New With
                                              {.Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As RHControle
        Try
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle order by rhcontrole asc").FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(ByVal codigo As String) As RHControle
        Try
            ' Returns the nearest lower key: with keys 1, 3 and 7 and codigo "7", the descending
            ' order puts 3 first. Text that SQL Server cannot convert to an integer raises an
            ' error and lands in the Catch.
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle where RHControle < convert(integer, @codigo) " +
                                                        "order by rhcontrole desc", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ByVal codigo As String) As RHControle
        Try
            ' Mirror of GetPrevious: with keys 1, 3 and 7 and codigo "3" it returns 7, and from 7
            ' it returns Nothing.
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle where RHControle > convert(integer, @codigo) " +
                                                        "order by rhcontrole asc", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar proximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As RHControle
        Try
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle order by rhcontrole desc").FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of RHControle)
        Try
            Return banco.Query(Of RHControle)("Select RHControle as Codigo, Nome as Descricao, Responsavel from RHControle").ToList
        Catch ex As Exception
            ' Returns Nothing, not an empty list, and shows no message, so callers must test for
            ' Nothing.
            Return Nothing
        End Try


    End Function

    Public Function Insert(ByVal rhControle As RHControle) As Boolean
        Try
            ' The model's properties seed the parameters for @Codigo, @Descricao and @Responsavel,
            ' and the audit fields are added beside them, with an empty string when Usuario is
            ' Nothing.
            Dim parametros As New DynamicParameters(rhControle)
            parametros.Add("Usuario", If(Usuario, ""))
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", Now)
            ' The database does not generate the key here; it comes from the model's Codigo.
            banco.Execute("Insert Into RHControle (RHControle,Nome,Responsavel,Usuario,Maquina,DataHora)values(@Codigo,@Descricao,@Responsavel,@Usuario,@Maquina,@DataHora )",
                         parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal rhControle As RHControle) As Boolean
        Try
            Dim parametros As New DynamicParameters(rhControle)
            parametros.Add("Usuario", If(Usuario, ""))
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", Now)
            ' If no row matches Codigo, zero rows change and True is still returned.
            banco.Execute("Update RHControle set Nome = @descricao, Responsavel = @Responsavel, Usuario = @Usuario, Maquina = @Maquina, Datahora = @DataHora where RHControle = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(ByVal rhControle As RHControle) As Boolean
        Try
            banco.Execute("DELETE FROM RHControle WHERE RHControle = @Codigo", rhControle)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' MAX yields NULL on an empty table, which gives Nothing; with keys 1, 3 and 7 it
            ' gives 7. Returning -1 on failure keeps an error apart from an empty table.
            Return banco.Query(Of Integer?)("SELECT MAX(rhcontrole) FROM RHCONTROLE ").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    Public Function VerificarCodigo(ByVal codigo As Integer) As Integer
        Try
            ' Returning 1 on failure makes a failed check read as a code already in use.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM RHCONTROLE where RHCONTROLE = @CODIGO", New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function GetDescricao(ByVal codigo As String) As String
        Try
            ' SingleOrDefault gives Nothing for an unknown code, and more than one match throws,
            ' which the Catch turns into an empty string.
            Return banco.Query(Of String)("Select Nome as Descricao from RHControle WHERE RHCONTROLE = @CODIGO", New With {.Codigo = codigo}).SingleOrDefault

        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do RHControle!", MsgBoxStyle.Critical, "GetDescricao")
            Return ""
        End Try
    End Function

    Public Function VerificaRHControle(ByVal codigo As String) As String
        Try
            Return banco.Query(Of String)("Select Nome from RHControle WHERE RHCONTROLE = @CODIGO", New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do RHControle!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
End Class
