' Reads and writes rows of the RISCO table through Dapper calls on the inherited banco connection,
' one query per method. Rows are ordered by Codigo, so GetFirst, GetLast, GetPrevious and GetNext
' step through the records by code, and Codigo also picks the row to update or delete. Every
' method catches its own exceptions and reports failure only through its return value, some after
' a message box.
Imports System.Data.SqlClient
Imports Dapper

Public Class CadastroRiscoBusiness
    Inherits Connection

#Region "Métodos de Leitura"

    ''' <summary>
    ''' Returns Nothing both when no row has this code and when the query fails; only the failure
    ''' shows a message.
    ''' </summary>
    Public Function GetRisco(codigo As Integer) As CadastroRisco
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO WHERE Codigo = @codigo", New With {codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Carregar Registro Selecionado!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As CadastroRisco
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO ORDER BY Codigo DESC").FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As CadastroRisco
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO ORDER BY Codigo ASC").FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Largest code below the given one: with codes 3, 5 and 9, GetPrevious(9) returns record 5 and
    ''' GetPrevious(3) returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As CadastroRisco
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO WHERE Codigo < @codigo ORDER BY Codigo DESC", New With {codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As CadastroRisco
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO WHERE Codigo > @codigo ORDER BY Codigo ASC", New With {codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A failure gives Nothing, while an empty table gives an empty list.
    ''' </summary>
    Public Function List() As List(Of CadastroRisco)
        Try
            Return Me.banco.Query(Of CadastroRisco)("SELECT * FROM RISCO").ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "Métodos de Gravação"

    ''' <summary>
    ''' Codigo is written from the record itself, so it must already be set; any database error ends
    ''' in False with no message.
    ''' </summary>
    Public Function Insert(registro As CadastroRisco) As Boolean
        Try
            Me.banco.Execute("INSERT INTO RISCO (Atuacao,Cod_Atuacao,Codigo,Descricao,Tipo,Fonte,Trajetoria,Danos,Medidas,Obs) Values (@Atuacao,@Cod_Atuacao,@Codigo,@Descricao,@Tipo,@Fonte,@Trajetoria,@Danos,@Medidas,@Obs) ", registro)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Atuacao, Cod_Atuacao and Codigo stay unchanged; Codigo only selects the row, and True comes
    ''' back even when no row matched.
    ''' </summary>
    Public Function Update(registro As CadastroRisco) As Boolean
        Try
            Me.banco.Execute("Update RISCO set Descricao = @Descricao, Tipo = @Tipo, Fonte = @Fonte, Trajetoria = @Trajetoria, Danos = @Danos, Medidas = @Medidas, Obs = @Obs WHERE Codigo = @Codigo", registro)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(registro As CadastroRisco)
        Try
            Me.banco.Execute("DELETE FROM RISCO WHERE Codigo = @Codigo", registro)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Métodos Utilitários"

    ''' <summary>
    ''' Gives the current highest code, not a new one; on an empty table MAX yields NULL, returned
    ''' as Nothing, and an error gives -1.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Return Me.banco.Query(Of Integer?)("SELECT MAX(Codigo) FROM RISCO").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' A count of 0 means the code is free; an error returns 1, the same answer as a taken code.
    ''' </summary>
    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Return Me.banco.Query(Of Integer)("SELECT COUNT (*) FROM RISCO WHERE Codigo = @CODIGO", New With {codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar o código!", vbCritical)
            Return 1
        End Try
    End Function

#End Region

End Class
