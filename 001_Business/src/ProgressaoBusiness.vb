Imports Dapper

Public Class ProgressaoBusiness
    Inherits Connection

    ''' <summary>
    ''' An empty list means no progression for this employee dated today. Nothing means the query
    ''' failed after the message was shown.
    ''' </summary>
    Public Function VerificaFuncionario(codigo As String, dataTextBox As String) As List(Of String)
        'Essa função checará se existe alguma progressao no banco de dados com o código indicado na data de hoje

        'Criar variável com a data do momento para ser usada na consulta ao banco de dados 
        Try
            ' Today as ISO 8601 text, read the same under any date format, which the server
            ' compares with data_progressao.
            Dim dataDeHoje = Now.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            Dim r As List(Of String) = banco.Query(Of String)("Select * from Progressao where codemp = @Empresa and codfirma = @Firma and chapa = @Codigo and data_progressao = @DataDeHoje",
                                                              New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo, .DataDeHoje = dataDeHoje}).ToList
            Return r
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function Insert(progressao As Progressao) As Boolean
        Try
            ' Dapper fills @Codigo, @Funcao and the other parameters from Progressao properties of
            ' the same names, so renaming a property breaks the insert. True means only that no
            ' exception occurred.
            Dim r = Dapper.SqlMapper.Execute(banco, "Insert into Progressao (codemp, codfirma, chapa, funcao, data_progressao, faixa_anterior, faixa_atual, salario_anterior, salario_atual, data_registro, motivo) values (" & [Shared].Empresa & ", " & [Shared].Firma & ", @Codigo, @Funcao, @DataProgressao, @FaixaAnterior, @FaixaAtual, @SalarioAnterior, @SalarioAtual, @DataRegistro, @Motivo)", progressao)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class
