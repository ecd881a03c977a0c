' Loads one employee's tbinssemp rows for a month of the current [Shared].Ano and adds the eSocial
' group of each row's category from FolhaAuxiliar, covering both worker types at once because no
' TipoTrabalhador filter applies.
Imports Dapper
Imports Dapper.SqlMapper

Public Class INSSEmpresasBusiness
    Inherits Connection

    ''' <summary>
    ''' Mes defaults to [Shared].Mes when omitted, but the year is always [Shared].Ano, so callers
    ''' can ask for a different month but not a different year.
    ''' </summary>
    Public Function List(codigoFuncionario As Integer, Optional Mes As Integer? = Nothing) As List(Of INSSEmpresas)
        Try
            If Not Mes.HasValue Then
                Mes = [Shared].Mes
            End If

            ' The correlated subquery looks up each row's Categoria in Tabela1 by Codigo; when no
            ' code matches, GrupoESocial comes back NULL.
            Dim retorno = Query(Of INSSEmpresas)(banco, "Select chapa as Funcionario, baseINSS, valorINSS, descricao, Categoria, " +
                                                               "(SELECT Grupo FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = Categoria) AS GrupoESocial, IndMV " +
                                                               "FROM TbInssEmp WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND Ano = @ano AND mes = @Mes AND chapa = @Funcionario",
                                                        New With
                                                        {
                                                            .empresa = [Shared].Empresa,
                                                            .firma = [Shared].Firma,
                                                            .ano = [Shared].Ano,
                                                            .mes = Mes,
                                                            .funcionario = codigoFuncionario
                                                        }).ToList

            Return retorno

        Catch ex As Exception
            ' On failure this returns an empty list after showing the message.
            MsgBox("Erro ao carregar INSS de outras empresas!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Get")
            Return New List(Of INSSEmpresas)
        End Try
    End Function

End Class
