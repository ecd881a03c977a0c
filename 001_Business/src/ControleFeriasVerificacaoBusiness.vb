' Reads and writes the per-employee vacation-check record through the inherited `banco` connection
' using Dapper, with lookups scoped to the current company and firm from `[Shared]`. Read errors
' show a message box and return Nothing, while the two execute methods run caller-supplied SQL and
' report only success or failure.
Imports Dapper
Public Class ControleFeriasVerificacaoBusiness

    Inherits Connection

    Public Function GetFeriasVerificacao(codigo As Integer) As ControleFeriasVerificacao
        Try
            ' FirstOrDefault yields Nothing when the employee has no row, so a caller gets Nothing
            ' both for a missing record and, after the message box, for a query error.
            Return banco.Query(Of ControleFeriasVerificacao)("SELECT Verificado, DataVerificacao FROM ControleFeriasVerificacao WHERE CodEmp = @Empresa AND CodFirma = @Firma AND chapa = @Codigo", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias Verificação!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaControleFeriasVerificacao(codigo As Integer) As Integer
        Try
            ' Counts the employee's record in the current company and firm; a query error also
            ' returns 0, the same as no record.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM ControleFeriasVerificacao WHERE CodEmp = @Empresa AND CodFirma = @Firma AND CHAPA = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Runs whatever SQL and parameters the caller passes, so company and firm scoping is entirely
    ''' the caller's job; any exception is swallowed and becomes False.
    ''' </summary>
    Public Function UpdateCF(sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            banco.Execute(sql, parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same body as UpdateCF: nothing here checks that the statement is actually an INSERT.
    ''' </summary>
    Public Function InsertCF(sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            banco.Execute(sql, parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
