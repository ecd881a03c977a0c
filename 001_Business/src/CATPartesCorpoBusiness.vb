' Reads, adds, edits and removes the body parts linked to a CAT record in the CATPartesCorpo
' table, taking descriptions from the lookup table FolhaAuxiliar Tabela13. Every query runs
' through the banco connection, and Dapper maps the columns onto CATPartesCorpo objects. Deletion
' normally sets Deletado to 1 instead of removing the row, and List reads only rows where Deletado
' is null, so removed parts drop out of view. DeleteCompleto is the exception: it physically
' erases every part of a CAT.
Imports Dapper
Imports System.Data.SqlClient

Public Class CATPartesCorpoBusiness
    Inherits Connection

    Public Function List(codigo As Integer) As List(Of CATPartesCorpo)
        Try
            ' The inner join drops any part whose CodParteAtingida has no row in Tabela13.
            ' Descricao is built as code plus " - " plus the text. The CASE turns Lateralidade 0
            ' to 3 into labels such as "2. Direita", and any other value gives a null label
            ' because the CASE has no ELSE.
            Dim result As List(Of CATPartesCorpo) = banco.Query(Of CATPartesCorpo)("SELECT C.ID, C.Lateralidade, C.CodParteAtingida, C.CodParteAtingida + ' - ' + T.Descricao AS Descricao, CASE C.Lateralidade WHEN 0 THEN '0. Não Aplicável ' WHEN 1 THEN '1. Esquerda' WHEN 2 THEN '2. Direita' WHEN 3 THEN '3. Ambas' END AS LateralidadeDescricao FROM CATPartesCorpo C INNER JOIN [FolhaAuxiliar].[dbo].tabela13 T ON T.CODIGO = C.CodParteAtingida WHERE CodigoCAT = @CodigoCAT AND Deletado IS NULL", New With {.CodigoCAT = codigo}).ToList()
            Return result

        Catch ex As Exception
            ' Shows a message and returns Nothing rather than an empty list, so callers must
            ' check for it.
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try

    End Function

    Public Function ListPesquisaForm() As List(Of CATPartesCorpo)
        Try
            ' This fills only CodParteAtingida and Descricao on each object, giving the full
            ' Tabela13 list for a search form.
            Dim result As List(Of CATPartesCorpo) = banco.Query(Of CATPartesCorpo)("SELECT Codigo AS CodParteAtingida, Descricao FROM [FolhaAuxiliar].[dbo].Tabela13").ToList()
            Return result

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetDescricao(codigo As String) As String
        Try
            Dim retorno As String = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela13 WHERE Codigo = @Codigo", New With {.codigo = codigo}).FirstOrDefault()
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaRegistro(codigo As Integer) As Integer
        Try
            ' COUNT always returns exactly one row, so the result is 0 or 1 for an existing ID.
            ' The value -1 signals that the query failed, not that the row is missing.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM CATPartesCorpo WHERE ID = @CODIGO AND Deletado IS NULL", New With {.codigo = codigo}).SingleOrDefault()
            Return retorno
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Insert(dados As CATPartesCorpo) As Boolean
        Try
            ' The date is formatted with its time fixed to T00:00:00, so the stored DataHora keeps
            ' only the day of the change, not the clock time.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)

            ' The CATPartesCorpo properties become the parameters, and the three audit values are
            ' added next to them. Deletado is taken from the object as it is.
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("Usuario", Usuario)
            parametros.Add("DataHora", DataHora)

            banco.Execute("INSERT INTO CATPartesCorpo ( CodigoCAT, CodParteAtingida, Lateralidade, Deletado, Maquina, Usuario, DataHora ) VALUES ( @CodigoCAT, @CodParteAtingida, @Lateralidade, @Deletado, @Maquina, @Usuario, @DataHora ) ", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(dados As CATPartesCorpo) As Boolean
        Try
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(dados)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("Usuario", Usuario)
            parametros.Add("DataHora", DataHora)

            banco.Execute("UPDATE CATPartesCorpo SET CodParteAtingida = @CodParteAtingida, Lateralidade = @Lateralidade, Deletado = @Deletado, Maquina = @Maquina, Usuario = @Usuario, DataHora = @DataHora WHERE ID = @ID", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(dados As CATPartesCorpo) As Boolean
        Try
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(dados)
            parametros.Add("Maquina", System.Environment.MachineName)
            parametros.Add("Usuario", Usuario)
            parametros.Add("DataHora", DataHora)

            ' This is a soft delete keyed by ID that also stamps machine, user and date. The row
            ' stays in the table but List no longer returns it.
            banco.Execute("UPDATE CATPartesCorpo SET Deletado = 1, Maquina = @Maquina, Usuario = @Usuario, DataHora = @DataHora WHERE ID = @ID ", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCompleto(codigo As CATPartesCorpo) As Boolean
        Try
            ' This removes the rows outright for every part sharing the given object's CodigoCAT,
            ' whatever their Deletado state.
            banco.Execute("DELETE FROM CATPartesCorpo WHERE CodigoCAT = @CodigoCAT ", codigo)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
