' Reads and writes CATAgentesCausadores rows through Dapper on banco. Each row ties a CodigoCAT to
' a code from the [FolhaAuxiliar] Tabela14e15 lookup. Reads show a message box and return Nothing
' on failure, while writes return False without a message. Delete only flags a row through
' Deletado, which List then filters out, while DeleteCompleto removes every row of a CodigoCAT.
' Insert, Update and Delete also stamp the machine name, [Shared].Usuario and the current date.
Imports Dapper

Public Class CATAgentesCausadoresBusiness
    Inherits Connection

    Public Function List(ByVal codigo As Integer) As List(Of CATAgentesCausadores)
        Try
            ' The inner join drops any row whose code is missing from Tabela14e15. Descricao is
            ' built as the code, " - ", then the lookup text. Rows with Deletado set are excluded.
            ' A query that fails returns Nothing rather than an empty list, so callers must check
            ' for Nothing.
            Dim listaCAT = banco.Query(Of CATAgentesCausadores)("SELECT C.ID, C.CodAgenteCausador, C.CodAgenteCausador + ' - ' + T.Descricao AS Descricao, T.Tipo" &
                                                                " FROM CATAgentesCausadores C INNER JOIN [FolhaAuxiliar].[dbo].Tabela14e15 T ON T.CODIGO = C.CodAgenteCausador" &
                                                                " WHERE CodigoCAT = @CodigoCAT AND Deletado IS NULL", New With {.CodigoCAT = codigo}).ToList

            Return listaCAT
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function


    Public Function ListPesquisaForm() As List(Of CATAgentesCausadores)
        Try
            ' Codigo is aliased to CodAgenteCausador so Dapper fills that entity property; ID and
            ' CodigoCAT stay at their defaults.
            Dim listaCAT = banco.Query(Of CATAgentesCausadores)("SELECT Codigo AS CodAgenteCausador, Descricao, Tipo" &
                                                                " FROM [FolhaAuxiliar].[dbo].Tabela14e15").ToList

            Return listaCAT
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetAgenteCausador(ByVal codigo As String) As Object
        Try
            ' The untyped Query returns dynamic rows, so callers read Descricao and Tipo by name.
            ' FirstOrDefault gives Nothing for an unknown code, the same result as a failed query.
            Dim parts = banco.Query("SELECT Descricao, Tipo" &
                                    " FROM [FolhaAuxiliar].[dbo].Tabela14e15" &
                                    " WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return parts
        Catch ex As Exception
            MsgBox("Erro ao carregar Item!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function Insert(ByVal dados As CATAgentesCausadores) As Boolean
        Try
            ' The time is fixed at 00:00:00, so DataHora holds only the date. The invariant
            ' culture keeps the literal in yyyy-MM-dd form on any machine locale.
            Dim datahora = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            ' Every entity property becomes a parameter. Machine and user go in under the separate
            ' names MaquinaAtual and UsuarioAtual.
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("MaquinaAtual", System.Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            banco.Execute("INSERT INTO CATAgentesCausadores ( CodigoCAT, CodAgenteCausador, Deletado, Maquina, Usuario, DataHora )" &
                          " VALUES ( @CodigoCAT, @CodAgenteCausador, @Deletado, @MaquinaAtual, @UsuarioAtual, '" & datahora & "' ) ", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(ByVal dados As CATAgentesCausadores) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("MaquinaAtual", System.Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' Rewrites the code and Deletado from the entity, matched by ID, so the ID must come
            ' from a loaded row.
            banco.Execute("UPDATE CATAgentesCausadores SET CodAgenteCausador = @CodAgenteCausador, Deletado = @Deletado, Maquina = @MaquinaAtual, Usuario = @UsuarioAtual, DataHora = '" & datahora & "'" &
                          " WHERE ID = @ID", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(ByVal dados As CATAgentesCausadores) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("MaquinaAtual", System.Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' Soft delete: Deletado = 1 is enough for List to stop returning the row.
            banco.Execute("UPDATE CATAgentesCausadores SET Deletado = 1, Maquina = @MaquinaAtual, Usuario = @UsuarioAtual, DataHora = '" & datahora & "'" &
                          " WHERE ID = @ID ", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCompleto(codigo As CATAgentesCausadores) As Boolean
        Try
            ' Physically deletes all rows of the entity's CodigoCAT, flagged ones included; only
            ' CodigoCAT needs a value.
            banco.Execute("DELETE FROM CATAgentesCausadores WHERE CodigoCAT = @CodigoCAT ", codigo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
