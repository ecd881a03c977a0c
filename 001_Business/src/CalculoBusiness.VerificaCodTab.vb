' Reads payroll data for one employee or one period through Dapper queries on the inherited banco
' connection. Every query is filtered by the class-level Empresa, Firma and Ano, most also by Mes,
' and one by Movimento, so callers must set those values before calling. The SQL is built by
' concatenating the values into the text, and Dapper maps the result columns onto Calculo or
' RelatorioFolhaPagamento by name, so each alias decides which member gets filled. Each method
' catches its own errors, shows a message box and returns Nothing.
Imports Business.Rescisao
Imports Dapper
Imports MySql.Data.MySqlClient

Partial Public Class CalculoBusiness
    Inherits Connection

#Region "Get/Sets"

    ''' <summary>
    ''' Both dates are nullable so an absent date can be held as Nothing instead of a default date
    ''' value.
    ''' </summary>
    Public Class Pensionista

        Public EncerraPensao As Date?
        Public DTDEMISSAO As Date?

    End Class

    Public Class ItemSB

        Public Property Item As Integer

    End Class

#End Region

#Region "Funções"

    ''' <summary>
    ''' Verifica a quantidade de meses do(s) movimento(s).  
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaQuantidadeMeses(ByVal codigo As Integer) As List(Of Calculo)

        Try

            ' There is no Mes filter here, so every month of year Ano is scanned. DISTINCT returns
            ' each month once: an employee with rows in months 1, 1 and 3 gives a two-item list.
            Dim sql = "SELECT DISTINCT (MES) " +
                      "FROM AFPAI12 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND CHAPA = " & codigo & ""

            ' When no rows match, the result is an empty list, not Nothing.
            Return banco.Query(Of Calculo)(sql, ).ToList

        Catch ex As Exception

            ' Like the CodTab lookups, this failure shows a message. It still returns Nothing
            ' rather than an empty list, so callers must check for Nothing.
            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    '''  Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaCodTab(ByVal codigo As Integer) As Calculo

        Try

            ' SELECT * fills every Calculo member whose name matches a column. CodTab is compared
            ' as the text '10', and the filter includes Mes, so only the current month is read.
            Dim sql = "SELECT * " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '10'"

            ' FirstOrDefault keeps only the first matching row and gives Nothing when the item
            ' does not exist for that employee and month.
            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            ' A failed query shows a message and, like a missing item, reaches the caller as
            ' Nothing.
            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaCodTab32(ByVal codigo As Integer) As Calculo

        Try

            ' Only VALVENDES is selected and aliased to Valor, so the returned Calculo carries
            ' just that value and its other members keep their defaults.
            Dim sql = "SELECT VALVENDES AS Valor " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '32'"

            ' Nothing comes back both when code 32 is absent and when the query fails, so callers
            ' cannot tell the two cases apart from the result.
            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaCodTab36(ByVal codigo As Integer) As Calculo

        Try

            ' This is the same single-value lookup as code 32, applied to code 36. It returns only
            ' the VALVENDES amount, and VerificaHorasCodTab36 reads the hours of the same row.
            Dim sql = "SELECT VALVENDES AS Valor " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '36'"

            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaCodTab76(ByVal codigo As Integer) As Calculo

        Try

            ' This is the same Valor-only pattern for code 76, and it has the same first-row and
            ' Nothing rules.
            Dim sql = "SELECT VALVENDES AS Valor " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '76'"

            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaHorasCodTab36(ByVal codigo As Integer) As Calculo

        Try

            ' It targets the same CodTab 36 row as VerificaCodTab36 but reads HVENDES into Horas.
            ' Getting both the value and the hours of that item takes two separate queries.
            Dim sql = "SELECT HVENDES AS Horas " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '36'"

            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Verifica o C?digo da Tabela do item de vencimento.
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaCodTab88(ByVal codigo As Integer) As Calculo

        Try

            ' This is the same Valor-only pattern for code 88.
            Dim sql = "SELECT VALVENDES AS Valor " +
                      "FROM AFPAI20 " +
                      "WHERE CODEMP = " & Empresa & " " +
                      "AND CODFIRMA = " & Firma & " " +
                      "AND ANO = " & Ano & " " +
                      "AND MES = " & Mes & " " +
                      "AND CHAPA = " & codigo & " " +
                      "AND CodTab = '88'"

            Return banco.Query(Of Calculo)(sql, ).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar Item de Vencimentos!", vbCritical)
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Retorna a lista de funcion?rios calculados no ano, m?s e movimento, para ser exporatdo na rescicao via sindicato
    ''' </summary>
    Public Function GetCalculadoRescicao() As List(Of Calculo)

        Try

            ' No CHAPA filter is applied; the query adds MOVTO = Movimento. DISTINCT on CHAPA,
            ' aliased to Funcionario, lists each employee once, so an employee with three items in
            ' the movement appears a single time.
            Dim sqlSelect = "SELECT DISTINCT CHAPA AS Funcionario " +
                            "FROM AFPAI20 " +
                            "WHERE CODEMP = " & Empresa & " " &
                            "AND CODFIRMA = " & Firma & " " &
                            "AND ANO = " & Ano & " " &
                            "AND MES = " & Mes & " " &
                            "AND MOVTO = " & Movimento & ""

            Return banco.Query(Of Calculo)(sqlSelect).ToList

        Catch ex As Exception

            ' The third argument sets the dialog title to the method name.
            MsgBox("Erro ao carregar funcionários calculados na Rescicao.",
                   MsgBoxStyle.Critical,
                   "GetCalculadoRescicao")

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Dados do funcion?rio para o recibo
    ''' </summary>
    ''' <param name="codigo"></param>
    ''' <returns></returns>
    Public Function VerificaFuncionario_REC(ByVal codigo As Integer) As List(Of RelatorioFolhaPagamento)

        Try

            ' The INNER JOINs to AFPAI09, AFPAI04 and TrabalhadorAdmissao require a matching row
            ' in each, so an employee missing any of them yields an empty list. FGTS and AFPAI35
            ' are LEFT JOINs, so their columns come back null when unmatched.
            ' TipoContratoDescricao is null for contract types other than 01, 02 and 03. CODAFAST
            ' maps DEMFGTS: 'S' gives '23', 'U1' to 'U3' give '05', 'I3' gives '04', and any other
            ' value, null included, gives '01'.
            Dim sqlSelect = "SELECT A7.CHAPA AS Codigo, A7.DIGITO, A9.NOME, A7.ANO, A7.MES, A9.PIS, A9.ENDERECO, " +
                            "A9.Numero, A9.BAIRRO, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.NROPROF, A9.SERIEPROF, " +
                            "A9.UFPROF, A9.CPF, A9.DTNASC AS DataNascimento, A9.NomeMae, T.TipoContrato, " +
                            "CASE T.TipoContrato " +
                            "WHEN '01' THEN '01 - Prazo indeterminado' " +
                            "WHEN '02' THEN '02 - Prazo determinado, definido em dias' " +
                            "WHEN '03' THEN '03 - Prazo determinado, vinculado à ocorrência de um fato' END AS TipoContratoDescricao, " +
                            "A7.DEMFGTS, A7.DEMFGTS + ' - ' + F.DESCRICAO AS DescricaoFGTS, " +
                            "CASE A7.DEMFGTS " +
                            "WHEN 'S' THEN '23' " +
                            "WHEN 'U1' THEN '05' " +
                            "WHEN 'U2' THEN '05' " +
                            "WHEN 'U3' THEN '05' " +
                            "WHEN 'I3' THEN '04' " +
                            "ELSE '01' END AS CODAFAST, A7.BCOPAGTO, A4.COD_BANCO, " +
                            "A7.AGENCIA, A7.NROCONTA, A7.CGFUNCAO, A7.FUNCDESCR, A7.SECAO, A35.DESCRICAO AS SecaoDescricao, " +
                            "A7.DTAADMISSAO AS DataAdmissao, A7.DTDEMISSAO AS DataDemissao, A7.DataAvisoPrevio, A7.CATEGORIA, " +
                            "A9.RG " +
                            "FROM AFPAI07 A7 " +
                            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                            "INNER JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO " +
                            "LEFT JOIN FGTS F ON F.CODIGO = A7.DEMFGTS " +
                            "INNER JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " +
                            "LEFT JOIN AFPAI35 A35 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.SECAO = A35.SECAO AND A7.ANO = A35.ANO AND A7.MES = A35.MES " +
                            "WHERE A7.CODEMP = " & Empresa & " " +
                            "AND A7.CODFIRMA = " & Firma & " " +
                            "AND A7.ANO = " & Ano & " " +
                            "AND A7.MES = " & Mes & " " +
                            "AND A7.CHAPA = " & codigo & ""

            ' One element is produced per joined row combination, so duplicate matches in a joined
            ' table repeat the same employee in the list.
            Return banco.Query(Of RelatorioFolhaPagamento)(sqlSelect).ToList

        Catch ex As Exception

            MsgBox("Erro ao carregar dados do funcionário para o recibo.", vbCritical)
            ' On error the caller receives Nothing rather than an empty list.
            Return Nothing

        End Try

    End Function

#End Region

End Class
