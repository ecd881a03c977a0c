Public Class TbControleFeriasBusiness
    Inherits Connection

    ''' <summary>
    ''' Runs the caller's SQL text exactly as given and reads the first value of the first row as
    ''' Dias: the sum comes back without a column name. Nothing means a failed query.
    ''' </summary>
    Public Function VerificaSaldoDias(ByVal sql As String) As TbControleFerias
        Try
            Dim soma = CType(banco.Query(sql).First(), IDictionary(Of String, Object)).Values.First()
            Return New TbControleFerias With {.Dias = If(soma, 0)}
        Catch ex As Exception
            MsgBox("Erro ao Somar!", vbCritical)
            Return Nothing
        End Try
    End Function

    Public Function VerificaTbControleferias(ByVal sql As String) As Integer
        Try
            ' No row gives 0. Two or more rows throw, so that case, like any failure, returns -1.
            Dim t = banco.Query(Of Integer)(sql).SingleOrDefault
            Return t
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Insert, Update and Delete only run the given text. A failure shows no message and returns
    ''' False.
    ''' </summary>
    Public Function Insert(ByVal sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function
    Public Function Delete(ByVal sql As String, Optional parametros As Object = Nothing) As Boolean
        Try
            banco.Execute(sql, parametros)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function

End Class
