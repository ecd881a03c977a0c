' Reads and writes the tbinssemp rows of one employee (chapa) under the company and firm held in
' [Shared], using Dapper calls on the connection banco inherited from Connection. Every method
' takes a gbtela string that picks the worker type. An empty string works on TipoTrabalhador 1,
' and so does Nothing, which VB compares equal to it; any other value works on TipoTrabalhador 2.
' Callers must pass the same gbtela to reads and writes to stay within one set of rows. Reads
' alias Seq to Vinculo and Chapa to Codigo, and writes bind those same INSS properties back to SEQ
' and CHAPA. Failures are caught inside each method, often shown in a message box, and reported as
' Nothing or False rather than thrown.
Imports Dapper
Imports Dapper.SqlMapper
Public Class INSSBusiness
    Inherits Connection

    ''' <summary>
    ''' Funcao para buscar dados do funcionario para montar o INSS ATUAL
    ''' <para>
    ''' Deve-se informar um codigo válido de funcionario.
    ''' </para>
    ''' </summary>
    Public Function GetChapaAtual(chapa As Integer, gbtela As String) As List(Of INSS)

        Try

            ' Returns only the rows for the current period, taking year and month from
            ' [Shared].Ano and [Shared].Mes. The employee can have several rows in one month, one
            ' per Vinculo, so the result is a list that may hold many rows or none.
            If gbtela = "" Then
                Dim retorno = (Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp where codemp = @empresa and codfirma = @firma and ano = @Ano and mes = @Mes and chapa = @funcionario and TipoTrabalhador = 1",
                                             New With {
                                .empresa = [Shared].Empresa,
                                .firma = [Shared].Firma,
                                .ano = [Shared].Ano,
                                .mes = [Shared].Mes,
                                .funcionario = chapa})).ToList
                Return retorno
            Else
                Dim retorno = (Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp where codemp = @empresa and codfirma = @firma and ano = @Ano and mes = @Mes and chapa = @funcionario and TipoTrabalhador = 2",
                                             New With {
                                .empresa = [Shared].Empresa,
                                .firma = [Shared].Firma,
                                .ano = [Shared].Ano,
                                .mes = [Shared].Mes,
                                .funcionario = chapa})).ToList
                Return retorno
            End If

        Catch ex As Exception
            ' On any query failure the caller receives Nothing instead of a list, so it must test
            ' for Nothing before iterating.
            MsgBox("Erro ao buscar informações do funcionário!", MsgBoxStyle.Information, "GetChapaAtual - INSSBusiness")
            Return Nothing
        End Try


    End Function

    Public Function VincPosteriores(chapa As Integer, gbtela As String, Optional dados As INSS = Nothing) As List(Of INSS)
        Try
            Dim retorno = New List(Of INSS)

            If dados Is Nothing Then
                If gbtela = "" Then
                    retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp WHERE codemp = @Empresa AND codfirma = @Firma AND ((ano = @Ano AND mes > @Mes) OR (ano > @Ano)) AND chapa = @Funcionario and TipoTrabalhador = 1", New With
                        {
                           .empresa = [Shared].Empresa,
                           .firma = [Shared].Firma,
                           .ano = [Shared].Ano,
                           .mes = [Shared].Mes,
                           .funcionario = chapa
                       }).ToList
                Else
                    retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp WHERE codemp = @Empresa AND codfirma = @Firma AND ((ano = @Ano AND mes > @Mes) OR (ano > @Ano)) AND chapa = @Funcionario and TipoTrabalhador = 2", New With
                        {
                           .empresa = [Shared].Empresa,
                           .firma = [Shared].Firma,
                           .ano = [Shared].Ano,
                           .mes = [Shared].Mes,
                           .funcionario = chapa
                       }).ToList
                End If
            Else
                If gbtela = "" Then
                    ' Here dados itself is the parameter object, so @Ano, @Mes, @Vinculo, @CNPJ,
                    ' @Razao and @CATEGORIA come from its properties, while company, firm and
                    ' chapa are written into the SQL text.
                    retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ((ano = @Ano AND mes >= @Mes) OR (ano > @Ano)) AND chapa = " & chapa & " AND seq = @Vinculo And CNPJ = @CNPJ And RAZAO = @Razao And CATEGORIA = @CATEGORIA and TipoTrabalhador = 1", dados).ToList
                Else
                    retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ((ano = @Ano AND mes >= @Mes) OR (ano > @Ano)) AND chapa = " & chapa & " AND seq = @Vinculo And CNPJ = @CNPJ And RAZAO = @Razao And CATEGORIA = @CATEGORIA and TipoTrabalhador = 2", dados).ToList
                End If
            End If

            Return retorno

        Catch ex As Exception
            ' Same failure contract as GetChapaAtual: a message box, then Nothing.
            MsgBox("Erro ao buscar informações do funcionário!", MsgBoxStyle.Information, "GetChapaAtual - INSSBusiness")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every period of the employee for the chosen worker type, with no year or month
    ''' filter. Rows are ordered by year, month and Vinculo, so the list reads chronologically.
    ''' </summary>
    Public Function List(chapa As Integer, gbtela As String) As List(Of INSS)
        Try
            If gbtela = "" Then
                Dim retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp where codemp = @empresa and codfirma = @firma and chapa = @funcionario and TipoTrabalhador = 1 ORDER BY ano, mes, seq",
                                             New With {
                                .empresa = [Shared].Empresa,
                                .firma = [Shared].Firma,
                                .ano = [Shared].Ano,
                                .mes = [Shared].Mes,
                                .funcionario = chapa}).ToList
                Return retorno
            Else
                Dim retorno = Query(Of INSS)(banco, "SELECT Ano, Mes, Seq As Vinculo, Chapa As Codigo, BaseINSS, ValorINSS, Descricao, CNPJ, RAZAO, CATEGORIA, IndMV FROM tbinssemp where codemp = @empresa and codfirma = @firma and chapa = @funcionario and TipoTrabalhador = 2 ORDER BY ano, mes, seq",
                                             New With {
                                .empresa = [Shared].Empresa,
                                .firma = [Shared].Firma,
                                .ano = [Shared].Ano,
                                .mes = [Shared].Mes,
                                .funcionario = chapa}).ToList
                Return retorno
            End If

        Catch ex As Exception
            ' Unlike the other readers, a failure here returns Nothing without showing any
            ' message.
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Inserts one row whose year and month come from the Ano and Mes arguments, not from dados.
    ''' SEQ, CHAPA and the amounts come from dados.Vinculo, dados.Codigo and its other properties,
    ''' and TipoTrabalhador is fixed by gbtela.
    ''' </summary>
    Public Function InsertINSS(dados As INSS, Ano As Integer, Mes As Integer, gbtela As String) As Boolean
        Try
            If gbtela = "" Then
                Execute(banco, "INSERT INTO tbinssemp (CODEMP, CODFIRMA, ANO, MES, SEQ, CHAPA, BASEINSS, VALORINSS, DESCRICAO, CNPJ, RAZAO, CATEGORIA, TipoTrabalhador, IndMV) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & Ano & ", " & Mes & ", @Vinculo, @Codigo, @Baseinss, @Valorinss, @Descricao, @Cnpj, @Razao, @Categoria, 1, @IndMV)", dados)
            Else
                Execute(banco, "INSERT INTO tbinssemp (CODEMP, CODFIRMA, ANO, MES, SEQ, CHAPA, BASEINSS, VALORINSS, DESCRICAO, CNPJ, RAZAO, CATEGORIA, TipoTrabalhador, IndMV) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & Ano & ", " & Mes & ", @Vinculo, @Codigo, @Baseinss, @Valorinss, @Descricao, @Cnpj, @Razao, @Categoria, 2, @IndMV)", dados)
            End If

            ' True only means Execute did not throw; the number of affected rows is not checked.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir novo registro", MsgBoxStyle.Critical, "INSSBusiness")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the amounts, description, CNPJ, Razao, Categoria and IndMV of the row keyed by
    ''' company, firm, the given Ano and Mes, dados.Vinculo, dados.Codigo and the gbtela worker
    ''' type. If no row has that key, nothing changes and it still returns True.
    ''' </summary>
    Public Function UpdateINSS(dados As INSS, Ano As Integer, Mes As Integer, gbtela As String) As Boolean
        Try
            If gbtela = "" Then
                Execute(banco, "UPDATE tbinssemp SET BASEINSS = @Baseinss, VALORINSS = @Valorinss, DESCRICAO = @Descricao, CNPJ = @Cnpj, RAZAO = @Razao, CATEGORIA = @Categoria, IndMV = @IndMV WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND SEQ = @Vinculo AND CHAPA = @Codigo AND TipoTrabalhador = 1", dados)
            Else
                Execute(banco, "UPDATE tbinssemp SET BASEINSS = @Baseinss, VALORINSS = @Valorinss, DESCRICAO = @Descricao, CNPJ = @Cnpj, RAZAO = @Razao, CATEGORIA = @Categoria, IndMV = @IndMV WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND SEQ = @Vinculo AND CHAPA = @Codigo AND TipoTrabalhador = 2", dados)
            End If

            Return True
        Catch ex As Exception
            MsgBox("Erro ao atualizar registro", MsgBoxStyle.Critical, "INSSBusiness")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes using the period held in dados.Ano and dados.Mes. Besides the Vinculo and Codigo
    ''' key, it also requires CNPJ and Categoria to match. A dados whose CNPJ or Categoria differ
    ''' from the stored row therefore deletes nothing, yet the method still returns True.
    ''' </summary>
    Public Function DeleteINSS(dados As INSS, gbtela As String) As Boolean
        Try
            If gbtela = "" Then
                Execute(banco, "DELETE FROM tbinssemp WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = @Ano AND MES = @Mes AND SEQ = @Vinculo AND CHAPA = @Codigo AND CNPJ = @CNPJ AND CATEGORIA = @CATEGORIA AND TipoTrabalhador = 1", dados)
            Else
                Execute(banco, "DELETE FROM tbinssemp WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = @Ano AND MES = @Mes AND SEQ = @Vinculo AND CHAPA = @Codigo AND CNPJ = @CNPJ AND CATEGORIA = @CATEGORIA AND TipoTrabalhador = 2", dados)

            End If

            Return True
        Catch ex As Exception
            MsgBox("Erro ao excluir registro", MsgBoxStyle.Critical, "INSSBusiness")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts rows under exactly the key UpdateINSS matches on: company, firm, Ano, Mes, Vinculo,
    ''' Codigo and worker type. A result of zero means an update would change nothing for that key.
    ''' </summary>
    Public Function VerificaExiste(dados As INSS, Ano As Integer, Mes As Integer, gbtela As String) As Integer
        Try
            If gbtela = "" Then
                Return Query(Of Integer)(banco, "SELECT COUNT(*) FROM tbinssemp WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND SEQ = @Vinculo AND CHAPA = @Codigo AND TipoTrabalhador = 1", dados).FirstOrDefault
            Else
                Return Query(Of Integer)(banco, "SELECT COUNT(*) FROM tbinssemp WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND SEQ = @Vinculo AND CHAPA = @Codigo AND TipoTrabalhador = 2", dados).FirstOrDefault
            End If


        Catch ex As Exception
            MsgBox("Erro ao contar se existe registro", MsgBoxStyle.Critical, "INSSBusiness")
            ' Nothing converts to 0 for an Integer return, so after the message a failed count
            ' reads the same as finding no row.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns all columns of the employee's current-period rows, using the same filter as
    ''' GetChapaAtual, so callers can use the list's count to see whether anything exists.
    ''' </summary>
    Public Function ExisteRegistro(chapa As Integer, gbtela As String) As List(Of INSS)
        Try
            If gbtela = "" Then
                Return Query(Of INSS)(banco, "SELECT * FROM tbinssemp where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and chapa = @funcionario and TipoTrabalhador = 1",
                                      New With {
                                          .empresa = [Shared].Empresa,
                                          .firma = [Shared].Firma,
                                          .ano = [Shared].Ano,
                                          .mes = [Shared].Mes,
                                          .funcionario = chapa
                                      }
                                      ).ToList
            Else
                Return Query(Of INSS)(banco, "SELECT * FROM tbinssemp where codemp = @empresa and codfirma = @firma and ano = @ano and mes = @mes and chapa = @funcionario and TipoTrabalhador = 2",
                                      New With {
                                          .empresa = [Shared].Empresa,
                                          .firma = [Shared].Firma,
                                          .ano = [Shared].Ano,
                                          .mes = [Shared].Mes,
                                          .funcionario = chapa
                                      }
                                      ).ToList
            End If


        Catch ex As Exception
            MsgBox("Erro contar se existe registro", MsgBoxStyle.Critical, "INSSBusiness")
            Return Nothing
        End Try
    End Function


End Class
