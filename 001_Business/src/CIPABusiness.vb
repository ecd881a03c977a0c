' Loads, navigates and saves CIPA records in the CIPA table. Each query is filtered by the
' company, firm, year and month held in [Shared], so only records of the current period are seen
' or changed. GetFirst and GetLast take the lowest or highest CODIGO. GetNext and GetPrevious take
' the nearest code above or below a given one, which lets a caller step through the period's
' records one at a time. Insert and Update stamp each write with the machine name, the [Shared]
' user and the current time as text. Errors end as Nothing or False; GetFirst, GetNext and
' GetPrevious show a critical message box first.
Imports System.Data.SqlClient
Imports Dapper

Public Class CIPABusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the record with the highest CODIGO in the current period. Returns Nothing, without a
    ''' message, when the period is empty or the query throws.
    ''' </summary>
    Public Function GetLast() As CIPA
        Try

            Dim sql As String = "SELECT top 1 cipa.CODIGO as Codigo, cipa.NOME as Nome, cipa.DATA_ELEICAO as DataEleicao, cipa.INICIO_MANDATO as DataInicioMandato, cipa.TERMINO_MANDATO as DataFinalMandato, cipa.OBSERVACOES as Observacao, cipa.INICIO_TREINAMENTO as DataInicioTreinamento, cipa.TERMINO_TREINAMENTO as DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR as ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO as DescricaoTreinamento FROM cipa WHERE codemp = @codemp AND codfirma = @codFirma AND ano = @ano AND mes = @mes ORDER BY codigo desc"

            Dim Resultado = banco.Query(Of CIPA)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the lowest CODIGO in the current period; with codes 3, 7 and 9 it returns the record
    ''' coded 3. On an error it shows a message box before returning Nothing.
    ''' </summary>
    Public Function GetFirst() As CIPA
        Try

            Dim sql As String = "SELECT top 1 cipa.CODIGO as Codigo, cipa.NOME as Nome, cipa.DATA_ELEICAO as DataEleicao, cipa.INICIO_MANDATO as DataInicioMandato, cipa.TERMINO_MANDATO as DataFinalMandato, cipa.OBSERVACOES as Observacao, cipa.INICIO_TREINAMENTO as DataInicioTreinamento, cipa.TERMINO_TREINAMENTO as DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR as ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO as DescricaoTreinamento FROM cipa WHERE codemp = @codemp AND codfirma = @codFirma AND ano = @ano AND mes = @mes ORDER BY codigo asc"

            Dim Resultado = banco.Query(Of CIPA)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the record whose code comes right after ID. With codes 3, 7 and 9 and ID 7, codigo
    ''' &gt; 7 ordered ascending gives 9. With ID 9 nothing matches and Nothing is returned, which
    ''' marks the end. ID need not exist itself, so ID 5 gives 7.
    ''' </summary>
    Public Function GetNext(ByVal ID As Integer) As CIPA

        Try

            Dim sql As String = "SELECT top 1 cipa.CODIGO as Codigo, cipa.NOME as Nome, cipa.DATA_ELEICAO as DataEleicao, cipa.INICIO_MANDATO as DataInicioMandato, cipa.TERMINO_MANDATO as DataFinalMandato, cipa.OBSERVACOES as Observacao, cipa.INICIO_TREINAMENTO as DataInicioTreinamento, cipa.TERMINO_TREINAMENTO as DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR as ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO as DescricaoTreinamento FROM cipa WHERE codemp = @codemp AND codfirma = @codFirma AND ano = @ano AND mes = @mes and codigo > @codigo ORDER BY codigo asc"

            Dim Resultado = banco.Query(Of CIPA)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .Ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = ID}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Mirror of GetNext using codigo &lt; ID in descending order. With codes 3, 7 and 9, ID 7
    ''' gives 3, and ID 3 gives Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal ID As Integer) As CIPA

        Try

            Dim sql As String = "SELECT top 1 cipa.CODIGO as Codigo, cipa.NOME as Nome, cipa.DATA_ELEICAO as DataEleicao, cipa.INICIO_MANDATO as DataInicioMandato, cipa.TERMINO_MANDATO as DataFinalMandato, cipa.OBSERVACOES as Observacao, cipa.INICIO_TREINAMENTO as DataInicioTreinamento, cipa.TERMINO_TREINAMENTO as DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR as ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO as DescricaoTreinamento FROM cipa WHERE codemp = @codemp AND codfirma = @codFirma AND ano = @ano AND mes = @mes and codigo < @codigo ORDER BY codigo desc"

            Dim Resultado = banco.Query(Of CIPA)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = ID}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Deletes only the record coded cipa.Codigo in the current period. Rows in CIPA_Acoes are not
    ''' deleted by this statement. Returns True even when no row matched, because the affected-row
    ''' count is ignored.
    ''' </summary>
    Public Function Delete(ByVal cipa As CIPA) As Boolean
        Try
            Dim sql As String = "DELETE FROM CIPA WHERE CIPA.CODEMP = @CODEMP AND CIPA.CODFIRMA = @CODFIRMA AND CIPA.ANO = @Ano and cipa.MES = @mes and cipa.CODIGO = @CODIGO"

            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = cipa.Codigo})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns all records of the current period, unordered. The result is an empty list when there
    ''' are none and Nothing when the query throws.
    ''' </summary>
    Public Function List() As List(Of CIPA)

        Try

            Dim sql As String = "SELECT cipa.CODIGO AS Codigo, cipa.NOME AS Nome, cipa.DATA_ELEICAO AS DataEleicao, cipa.INICIO_MANDATO AS DataInicioMandato, cipa.TERMINO_MANDATO AS DataFinalMandato, cipa.OBSERVACOES AS Observacao, cipa.INICIO_TREINAMENTO AS DataInicioTreinamento, cipa.TERMINO_TREINAMENTO AS DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR AS ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO AS DescricaoTreinamento FROM cipa WHERE codemp = @codemp AND codfirma = @codFirma AND ano = @ano AND mes = @mes"

            Dim Resultado = banco.Query(Of CIPA)(sql, New With {.codEmp = [Shared].Empresa, .codFirma = [Shared].Firma, .Ano = [Shared].Ano, .mes = [Shared].Mes}).ToList
            Return Resultado

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Codigo comes from the caller and is not generated here, while the company, firm, year and
    ''' month come from [Shared]. Any database error, such as a rejected row, is swallowed and
    ''' reported as False.
    ''' </summary>
    Public Function Insert(ByVal cipa As CIPA) As Boolean
        Try

            Dim sql As String = "INSERT INTO CIPA( codemp, codfirma, ano, mes, codigo, nome, DATA_ELEICAO, INICIO_MANDATO, TERMINO_MANDATO, OBSERVACOES, INICIO_TREINAMENTO, TERMINO_TREINAMENTO, RESPONSAVEL_CAPACITADOR, DESCRICAO_TREINAMENTO, maquina, USUARIO, DATA_HORA) values ( @codemp, @codfirma, @ano, @mes, @codigo, @nome, @DATA_ELEICAO, @INICIO_MANDATO, @TERMINO_MANDATO, @OBSERVACOES, @INICIO_TREINAMENTO, @TERMINO_TREINAMENTO, @RESPONSAVEL_CAPACITADOR, @DESCRICAO_TREINAMENTO, @maquina, @USUARIO, @DATA_HORA )"

            ' DATA_HORA is sent as a string formatted dd/MM/yyyy HH:mm:ss, so a write at 14:05:09
            ' carries "14:05:09" after the day, month and year.
            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = cipa.Codigo, .nome = cipa.Nome, .DATA_ELEICAO = cipa.DataEleicao, .INICIO_MANDATO = cipa.DataInicioMandato, .TERMINO_MANDATO = cipa.DataFinalMandato, .OBSERVACOES = cipa.Observacao, .INICIO_TREINAMENTO = cipa.DataInicioTreinamento, .TERMINO_TREINAMENTO = cipa.DataTerminoTreinamento, .RESPONSAVEL_CAPACITADOR = cipa.ResponsavelCapacitor, .DESCRICAO_TREINAMENTO = cipa.DescricaoTreinamento, .maquina = Environment.MachineName(), .usuario = [Shared].Usuario, .DATA_HORA = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every data column and the three audit columns of the record keyed by the current
    ''' period plus Cipa.Codigo. The code appears only in the WHERE clause, so this method cannot
    ''' change it. Returns True even when no row matched.
    ''' </summary>
    Public Function Update(ByVal Cipa As CIPA) As Boolean
        Try

            Dim sql As String = "UPDATE CIPA set nome = @nome, DATA_ELEICAO = @DATA_ELEICAO, INICIO_MANDATO = @INICIO_MANDATO, TERMINO_MANDATO = @TERMINO_MANDATO, OBSERVACOES = @OBSERVACOES, INICIO_TREINAMENTO = @INICIO_TREINAMENTO, TERMINO_TREINAMENTO = @TERMINO_TREINAMENTO, RESPONSAVEL_CAPACITADOR = @RESPONSAVEL_CAPACITADOR, DESCRICAO_TREINAMENTO = @DESCRICAO_TREINAMENTO, MAQUINA = @MAQUINA, USUARIO = @USUARIO, DATA_HORA = @DATA_HORA WHERE codemp = @codemp and codfirma = @codFirma and ano = @ano and mes = @mes and codigo = @codigo"

            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = Cipa.Codigo, .nome = Cipa.Nome, .DATA_ELEICAO = Cipa.DataEleicao, .INICIO_MANDATO = Cipa.DataInicioMandato, .TERMINO_MANDATO = Cipa.DataFinalMandato, .OBSERVACOES = Cipa.Observacao, .INICIO_TREINAMENTO = Cipa.DataInicioTreinamento, .TERMINO_TREINAMENTO = Cipa.DataTerminoTreinamento, .RESPONSAVEL_CAPACITADOR = Cipa.ResponsavelCapacitor, .DESCRICAO_TREINAMENTO = Cipa.DescricaoTreinamento, .maquina = Environment.MachineName(), .usuario = [Shared].Usuario, .DATA_HORA = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up one record by code within the current period and returns Nothing when it is absent
    ''' or the query throws.
    ''' </summary>
    Public Function GetSingle(ByVal codigo As String) As CIPA
        Try
            Dim sql As String = "SELECT cipa.CODIGO AS Codigo, cipa.NOME AS Nome, cipa.DATA_ELEICAO AS DataEleicao, cipa.INICIO_MANDATO AS DataInicioMandato, cipa.TERMINO_MANDATO AS DataFinalMandato, cipa.OBSERVACOES AS Observacao, cipa.INICIO_TREINAMENTO AS DataInicioTreinamento, cipa.TERMINO_TREINAMENTO AS DataTerminoTreinamento, cipa.RESPONSAVEL_CAPACITADOR AS ResponsavelCapacitor, cipa.DESCRICAO_TREINAMENTO AS DescricaoTreinamento FROM cipa WHERE codemp = @codEmp AND codfirma = @codFirma AND ano = @ano AND mes = @mes and codigo = @codigo"

            ' FirstOrDefault returns the first row if the code is duplicated, rather than throwing
            ' as Single would.
            Return banco.Query(Of CIPA)(sql, New With {.codEmp = [Shared].Empresa, .codFirma = [Shared].Firma, .Ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
