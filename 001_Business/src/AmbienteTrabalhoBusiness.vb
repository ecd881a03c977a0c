' Reads and writes work-environment records in AmbienteTrabalho through Dapper on the inherited
' banco connection. The navigation, lookup-by-code and list queries skip rows whose Deletado is
' set, and they move through records in Codigo order. Insert and Update stamp the user from
' [Shared].Usuario, the machine name and the local time. Delete only sets Deletado, so the row and
' its code stay in the table and still count for VeficaCodigo and GeraCodigo. Every method catches
' any exception and returns Nothing, False, -1 or an empty string.
Imports Dapper
Imports System.Linq

Public Class AmbienteTrabalhoBusiness
    Inherits Connection

    ''' <summary>
    ''' Takes the highest non-deleted Codigo. Returns Nothing when no live rows exist.
    ''' </summary>
    Public Function Getlast() As AmbienteTrabalho
        Try

            With Me

                Dim ambiente = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, Codigo, Descricao, DescricaoDetalhada, NrInsc AS CNPJ, LocalAmb AS LocalAmbiente FROM AmbienteTrabalho WHERE DELETADO IS NULL ORDER BY Codigo DESC")).FirstOrDefault()

                Return ambiente
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar último registro!", vbCritical)

            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As AmbienteTrabalho
        Try

            With Me

                Dim ambiente = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, Codigo, Descricao, DescricaoDetalhada, NrInsc AS CNPJ, LocalAmb AS LocalAmbiente FROM AmbienteTrabalho WHERE DELETADO IS NULL ORDER BY Codigo ASC")).FirstOrDefault()

                Return ambiente
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar primeiro registro!", vbCritical)

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the smallest live Codigo strictly above the given one, so gaps and deleted codes are
    ''' skipped. For example, with live codes 1, 2 and 5, GetNext(2) returns 5. From the last record
    ''' it returns Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As AmbienteTrabalho
        Try

            With Me

                Dim ambiente = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, Codigo, Descricao, DescricaoDetalhada, NrInsc AS CNPJ, LocalAmb AS LocalAmbiente FROM AmbienteTrabalho WHERE DELETADO IS NULL AND Codigo > @Codigo ORDER BY Codigo ASC", New With {.Codigo = codigo})).FirstOrDefault()

                Return ambiente
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar próximo registro!", vbCritical)

            Return Nothing
        End Try
    End Function

    Public Function GetAmbiente(codigo As Integer) As AmbienteTrabalho
        Try

            With Me

                Dim ambiente = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, Codigo, Descricao, DescricaoDetalhada, NrInsc AS CNPJ, LocalAmb AS LocalAmbiente FROM AmbienteTrabalho WHERE DELETADO IS NULL AND Codigo = @Codigo", New With {.Codigo = codigo})).FirstOrDefault()

                Return ambiente
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar próximo registro!", vbCritical)

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetNext downward. For example, with live codes 1, 2 and 5, GetPrevious(5) returns 2,
    ''' and GetPrevious(1) returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As AmbienteTrabalho
        Try

            With Me

                Dim ambiente = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, Codigo, Descricao, DescricaoDetalhada, NrInsc AS CNPJ, LocalAmb AS LocalAmbiente FROM AmbienteTrabalho WHERE DELETADO IS NULL AND Codigo < @Codigo ORDER BY Codigo DESC", New With {.Codigo = codigo})).FirstOrDefault()

                Return ambiente
            End With
        Catch ex As Exception

            MsgBox("Erro ao carregar registro anterior!", vbCritical)

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts rows with this Codigo, deleted ones included. A result of 0 means the code is unused,
    ''' and -1 means the query failed.
    ''' </summary>
    Public Function VeficaCodigo(codigo As Integer) As Integer
        Try
            With Me

                Dim retorno = (From a In banco.Query(Of Integer)("SELECT COUNT (*) FROM AmbienteTrabalho WHERE Codigo = @Codigo", New With {.Codigo = codigo})).SingleOrDefault()

                Return retorno
            End With
        Catch ex As Exception

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest Codigo, deleted rows included, or Nothing when there are none. Deleted
    ''' codes still count in VeficaCodigo. If codes 1 to 5 exist and 5 is deleted, this returns 5,
    ''' matching what is reported as taken.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            With Me

                Dim retorno = (From a In banco.Query(Of Integer?)("SELECT MAX(Codigo) FROM AmbienteTrabalho")).SingleOrDefault()

                Return retorno
            End With

        Catch ex As Exception

            ' Returning -1 on failure keeps an error distinct from Nothing, which means the table
            ' is empty.
            MsgBox("Erro ao gerar código!", vbCritical)

            Return -1
        End Try
        
    End Function

    Public Function Insert(ambiente As AmbienteTrabalho) As Boolean
        Try
            With Me

                ' Sent as ISO 8601 text in local time, which the server reads the same under any
                ' date format.
                Dim time As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                ' The parameter bag starts from the ambiente object's properties, which supply
                ' Codigo, Descricao, DescricaoDetalhada, LocalAmbiente and CNPJ. The three added
                ' values fill the audit columns.
                Dim parametros As New DynamicParameters(ambiente)
                parametros.Add("Usuario", [Shared].Usuario)
                parametros.Add("Maquina", Environment.MachineName)
                parametros.Add("DataHora", time)

                banco.Execute("INSERT INTO AmbienteTrabalho ( CODIGO, DESCRICAO, DescricaoDetalhada, LOCALAMB, NRINSC, USUARIO, MAQUINA, DATAHORA ) VALUES ( @CODIGO, @DESCRICAO, @DescricaoDetalhada, @LocalAmbiente, @CNPJ, @Usuario, @Maquina, @DataHora )", parametros)

                Return True
            End With
        Catch ex As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches the row by ID and never writes Codigo, so a record's code does not change here. The
    ''' audit columns are overwritten with the latest editor, machine and time.
    ''' </summary>
    Public Function Update(ambiente As AmbienteTrabalho) As Boolean
        Try
            With Me
                Dim time As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                Dim parametros As New DynamicParameters(ambiente)
                parametros.Add("Usuario", [Shared].Usuario)
                parametros.Add("Maquina", Environment.MachineName)
                parametros.Add("DataHora", time)

                banco.Execute("UPDATE AMBIENTETRABALHO SET DESCRICAO = @DESCRICAO, DescricaoDetalhada = @DescricaoDetalhada, LOCALAMB = @LocalAmbiente, NrInsc = @CNPJ, USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora WHERE ID = @ID", parametros)

                Return True
            End With
        Catch ex As Exception

            Return False
        End Try
    End Function

    Public Function Delete(ambiente As AmbienteTrabalho) As Boolean
        Try
            With Me
                ' Marks the row as deleted by ID instead of removing it. Only the ID property of
                ' ambiente is used.
                banco.Execute("UPDATE AmbienteTrabalho SET Deletado = - 1 WHERE ID = @ID", ambiente)

                Return True
            End With
        Catch ex As Exception

            Return False
        End Try

    End Function

    Public Function List() As List(Of AmbienteTrabalho)
        Try

            With Me

                ' Only ID, Codigo and Descricao are filled, and other properties keep their
                ' defaults.
                Dim lista = (From a In banco.Query(Of AmbienteTrabalho)("SELECT ID, CODIGO, DESCRICAO FROM AmbienteTrabalho WHERE DELETADO IS NULL")).ToList()

                Return lista
            End With
        Catch ex As Exception

            Return Nothing
        End Try


    End Function
    Public Function GetNome(codigo As String) As String
        Try
            With Me
                ' Looks up the row by ID, not by Codigo, and does not skip deleted rows. It
                ' returns Nothing when no row matches and "" on failure.
                Dim vmro638 = (From a In banco.Query(Of String)("SELECT Descricao FROM AmbienteTrabalho where ID = @codigo", New With {.codigo = codigo})).FirstOrDefault()

                Return vmro638
            End With
        Catch ex As Exception


            Return ""
        End Try
    End Function

End Class
