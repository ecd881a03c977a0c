' Reads and updates the SENHA table. GetLast fetches a CODIGO, VerificaEmpresa counts rows for the
' current company, and Updade writes that company's SENHA column. Errors show a message box and
' map to Nothing, 1 or False.
Imports Dapper

Public Class LiberacaoSistemaBusiness
    Inherits Connection

#Region "LiberacaoSistema Select"

    Public Function GetLast() As LiberacaoSistema
        Try
            ' With no WHERE or ORDER BY, the first row the database returns is used.
            Dim registro = banco.Query(Of LiberacaoSistema)("SELECT CODIGO FROM SENHA ").FirstOrDefault

            Return registro
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function VerificaEmpresa(empresa As Integer) As Integer
        Try
            ' Filters on [Shared].Empresa. On error it returns 1 after the message, the same value
            ' as a found row.
            Dim count = banco.Query(Of Integer)("SELECT COUNT(*) FROM SENHA WHERE CODIGO = @Empresa", New With {.Empresa = [Shared].Empresa}).SingleOrDefault
            Return count
        Catch ex As Exception
            MsgBox("Erro ao verificar Senha!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function


#End Region

#Region "LiberacaoSistema Atualiza"
    Public Function Updade(liberacaoSistema As LiberacaoSistema) As Boolean

        Try
            Dim parametros As New DynamicParameters(liberacaoSistema)
            parametros.Add("CodEmpresa", [Shared].Empresa)

            ' @SENHA comes from the object's property of that name, and @CodEmpresa comes from
            ' [Shared].Empresa.
            banco.Execute("UPDATE SENHA SET SENHA = @SENHA WHERE CODIGO = @CodEmpresa", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

End Class
