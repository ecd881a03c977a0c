' Writes entries to the TbLog audit table and reads them back through Dapper on the inherited
' banco connection, scoped by the current Empresa and Firma and often Ano and Mes. GravaTbLog
' turns the Tipo and TipoC codes into labels. For Tipo 6 it recomputes the net value from
' calculation rows, then inserts a row, or for Tipo 11 deletes Tipo 9 rows of the current period.
' The read methods feed lists and counts to callers, and LogValoresList flags item values that
' changed between consecutive entries. Failures are absorbed: most methods return Nothing, and
' some first show a message box.
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class LogBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns True when the insert or delete affected at least one row. It returns False on the
    ''' "calcular" screen or when any step throws.
    ''' </summary>
    Public Function GravaTbLog(ByVal Tipo As String, ByVal Codigo As String, ByVal Digito As String, ByVal Nome As String, ByVal TipoC As String, ByVal Item As Integer, ByVal Horas As String, ByVal Valor As Decimal, ByVal ValorLiq As Decimal, ByVal gbtela As String)
        Try
            Dim TipoCalculo As String = ""
            Dim tipoDesc As String = ""
            Dim ItemDesc As String = ""

            Dim listaCalculo As New List(Of Calculo)
            ' A non-numeric Horas throws and ends in the error message. Empty text is logged as 0
            ' and fractions are kept, e.g. "6,5" stays 6,5.
            Dim HorasValor As Decimal = If(String.IsNullOrWhiteSpace(Horas), 0D, CDec(Horas))

            ' Checked before the Tipo branches, so on this screen nothing is written or deleted,
            ' not even for Tipo 11.
            If gbtela = "calcular" Then
                Return False
            End If

            ' Codes without a label here, such as 4 or 11, leave TipoCalculo empty, and the row is
            ' stored with an empty Descricao.
            If Tipo = "1" Then
                TipoCalculo = "Encerramento Mensal"
            End If
            If Tipo = "2" Then
                TipoCalculo = "Estorno de Encerramento Mensal"
            End If
            If Tipo = "3" Then
                TipoCalculo = "Geraçao de Empenhos"
            End If
            If Tipo = "5" Then
                TipoCalculo = "Cálculo Mensal Geral"
            End If
            If Tipo = "6" Then
                TipoCalculo = "Cálculo Mensal Individual"
            End If
            If Tipo = "7" Then
                TipoCalculo = "Resumo Contábil"
            End If
            If Tipo = "8" Then
                TipoCalculo = "Resumo por Departamento"
            End If
            If Tipo = "9" Then
                TipoCalculo = "Líquido Bancário"
            End If
            If Tipo = "10" Then
                TipoCalculo = "Cálculo Mensal Detalhado"
            End If

            ' A Nothing TipoC compares equal to "" in Visual Basic, so it also gets the monthly
            ' label. Any other value, such as "X", leaves tipoDesc empty.
            If TipoC = "" Then
                tipoDesc = "01 - Folha Mensal"
            ElseIf TipoC = "D" Then
                tipoDesc = "02 - 13º Salário"
            ElseIf TipoC = "REC" Then
                tipoDesc = "03 - Rescisório"
            End If

            ItemDesc = ""

            Dim TotalProventos As Decimal?
            Dim TotalDescontos As Decimal?

            ' For Tipo 6 the ValorLiq passed in is replaced. Rows with Item below 500 are summed
            ' as proventos, and rows from 500 up are summed as descontos. For example, item 1 at
            ' 1000 and item 510 at 150 give 850. CInt(Codigo) throws on a non-numeric code. An
            ' unmatched TipoC keeps the empty list, so ValorLiq becomes 0.
            If Tipo = "6" Then

                If TipoC = "" Then
                    listaCalculo = New CalculoBusiness().GetCalculoMensal(CInt(Codigo), Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                ElseIf TipoC = "D" Then
                    listaCalculo = New CalculoBusiness().GetCalculo13(CInt(Codigo), Nothing)
                ElseIf TipoC = "REC" Then
                    listaCalculo = New CalculoBusiness().GetCalculoRescisorio(CInt(Codigo), Nothing)
                End If

                ' Each total is set to an explicit 0 when no row falls in its range, so the
                ' subtraction below always has two values.
                If listaCalculo.Where(Function(x) x.Item < 500).Count > 0 Then
                    TotalProventos = listaCalculo.Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
                Else
                    TotalProventos = 0
                End If
                If listaCalculo.Where(Function(x) x.Item >= 500).Count > 0 Then
                    TotalDescontos = listaCalculo.Where(Function(x) x.Item >= 500).Sum(Function(x) x.Valor)
                Else
                    TotalDescontos = 0
                End If

                ValorLiq = TotalProventos - TotalDescontos
            ElseIf Tipo = "10" Then
                ' Only Tipo 10 stores an item description; every other type stores an empty
                ' ItemDescricao.
                ItemDesc = New ItemBusiness().GetDescricaoDetalhada(Item)
            End If


            ' Tipo 11 writes nothing. It removes the current period's Tipo 9 rows and returns
            ' False when there were none to delete.
            If Tipo = "11" Then
                Return banco.Execute("Delete From TbLog Where CodEmp = @Empresa and CodFirma = @Firma and Ano = @Ano and Mes = @Mes and Tipo = 9", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}) <> 0
            Else
                ' The columns cross over here: Valor receives ValorLiq, Valvendes receives Valor,
                ' Hvendes receives HorasValor and CodVendes receives Item. A Nothing Codigo,
                ' Digito, Nome or Usuario is stored as an empty string. Data and Hora come from
                ' the local clock, with Hora as a short time string.
                Return banco.Execute("Insert Into TbLog (Tipo, Descricao, CodEmp, CodFirma, Movimento, Ano, Mes, Valor, Data, Hora, Chapa, Digito, Nome, NomeMaquina, Usuario, TipoCalculo, CodVendes, ItemDescricao, Hvendes, Valvendes) values (@Tipo, @Descricao, @Empresa, @Firma, @Movimento, @Ano, @Mes, @ValorLiquido, @DataAtual, @HoraAtual, @Chapa, @Digito, @Nome, @NomeMaquina, @Usuario, @TipoCalculo, @CodVendes, @ItemDescricao, @Hvendes, @Valor)", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes, .CodVendes = Item, .Hvendes = HorasValor, .ValorLiquido = ValorLiq, .DataAtual = Today.Date, .HoraAtual = Now.ToShortTimeString, .Valor = Valor, .Tipo = Tipo, .Descricao = TipoCalculo, .Chapa = If(Codigo, ""), .Digito = If(Digito, ""), .Nome = If(Nome, ""), .NomeMaquina = Environment.MachineName, .Usuario = If(Usuario, ""), .TipoCalculo = tipoDesc, .ItemDescricao = If(ItemDesc, "")}) <> 0
            End If

        Catch ex As Exception
            ' Conversion and database errors both end here. The False returned matches the
            ' "calcular" case, so callers cannot tell the two apart.
            MsgBox("Erro ao gravar log!", MsgBoxStyle.Critical, "GravaTbLog")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of log rows for the current Ano and Mes as a string, or Nothing on
    ''' failure.
    ''' </summary>
    Public Function VerificaMes()
        Try
            Dim Quantidade As String = banco.Query(Of String)("select COUNT (Mes) from TbLog where codemp = @Empresa and codfirma = @Firma and ano = @Ano and Mes = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
            Return Quantidade
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Gives each logged month of the current year once, in ascending order. The list is empty when
    ''' there are none.
    ''' </summary>
    Public Function VerificaMesquantidade() As List(Of String)
        Try
            Dim Mes As List(Of String) = banco.Query(Of String)("select DISTINCT mes FROM TbLog where codemp = @Empresa and codfirma = @Firma and ano = @Ano order by mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano}).ToList
            Return Mes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ExercicoList()
        Try
            ' The local Ano hides the context Ano for the rest of this method, but the query only
            ' filters by Empresa and Firma.
            Dim Ano As List(Of String) = banco.Query(Of String)("SELECT DISTINCT ANO FROM TbLog WHERE CODEMP = @Empresa AND CODFIRMA = @Firma ORDER BY ANO ASC", New With {.Empresa = Empresa, .Firma = Firma}).ToList
            Return Ano
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaMesAtualiza(ano)
        Try
            ' Reads afpai02 rather than TbLog. The ano parameter hides the context Ano, so the
            ' count is for the year passed in.
            Dim Mes As String = banco.Query(Of String)("select count(mes) from afpai02 where codemp = @Empresa and codfirma = @Firma and ano = @Ano", New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).FirstOrDefault
            Return Mes
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function VerificaMesquantidadeAtualiza(ano) As List(Of String)
        Try
            ' Unlike VerificaMesquantidade there is no DISTINCT, so a month with several afpai02
            ' rows appears several times.
            Dim Mes As List(Of String) = banco.Query(Of String)("select mes from afpai02 where codemp = @Empresa and codfirma = @Firma and ano = @Ano order by mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano}).ToList
            Return Mes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaVerba()
        Try
            ' Code 0 and null codes are excluded. DISTINCT covers the code and description pair,
            ' so a code logged under two descriptions comes back twice. The rows are untyped
            ' Dapper results.
            Dim vendes = banco.Query("SELECT DISTINCT (CodVendes), 
                                            ItemDescricao
                                       FROM TbLog
                                       WHERE CodEmp = @Empresa AND 
                                             CodFirma = @Firma AND 
                                             (CodVendes IS NOT NULL) AND 
                                             CodVendes <> 0
                                       ORDER BY CodVendes", New With {.Empresa = Empresa, .Firma = Firma}).ToList
            Return vendes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function LogList(sql As String) As List(Of CalculoValores01)
        Try
            ' Runs the caller's SQL text as given, with no parameters, and maps result columns to
            ' CalculoValores01 by name.
            Dim log = banco.Query(Of CalculoValores01)(sql).ToList
            Return log
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function LogValoresList(tipoCalculo As String, anoInicial As String, mes As String, funcionario As String) As List(Of CalculoValores02)
        Try
            Dim sqlFunc As String = ""
            Dim sqlAno As String = ""
            Dim sqlMes As String = ""
            Dim sqlTipocalculo As String = ""

            ' An empty argument drops its filter entirely. For example, mes "" returns every month
            ' of the chosen year.
            If anoInicial <> "" Then sqlAno = " AND Ano = @Ano"
            If mes <> "" Then sqlMes = " AND Mes = @Mes"
            If tipoCalculo <> "" Then sqlTipocalculo = " AND TipoCalculo = @TipoCalculo"
            If funcionario <> "" Then sqlFunc = " AND Chapa = @Chapa "


            ' LAG pairs each entry with the previous one for the same Chapa and CodVendes, ordered
            ' by date and then time. If item 10 was logged at 100 and then 120, the second row is
            ' "VALOR ALTERADO". The first entry in each group is "OK". The window only sees rows
            ' that pass the filters, so with a Mes filter the first entry of the month is "OK"
            ' even if the prior month differed.
            Dim Valores As List(Of CalculoValores02) = banco.Query(Of CalculoValores02)("
WITH DadosOrdenados AS (
    SELECT 
        Chapa AS Codigo,
        CONVERT(DATE, Data) AS Data,
        FORMAT(CONVERT(TIME, Hora), 'hh\:mm\:ss') AS Hora,
        CodVendes AS item,
        CASE 
            WHEN CodVendes = 0 THEN 'Valor Líquido'
            ELSE ItemDescricao 
        END AS ItemDescricao,
        Valvendes AS Valor,
        Valor AS ValorLiquido,
        Usuario,
        NomeMaquina,
        LAG(Valvendes) OVER (PARTITION BY Chapa, CodVendes ORDER BY CONVERT(DATE, Data), CONVERT(TIME, Hora)) AS ValorAnterior
    FROM TbLog
    WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Movimento = @Movimento " & sqlAno & sqlMes & sqlTipocalculo & sqlFunc & "
)
SELECT 
    Codigo,
    Data,
    Hora,
    item,
    ItemDescricao,
    Valor,
    ValorLiquido,
    Usuario,
    NomeMaquina,
    CASE 
        WHEN ValorAnterior IS NULL THEN 'OK'
        WHEN Valor <> ValorAnterior THEN 'VALOR ALTERADO'
        ELSE 'OK'
    END AS Status
FROM DadosOrdenados
ORDER BY Data, Hora, item;
", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = anoInicial, .Mes = mes, .TipoCalculo = tipoCalculo, .Chapa = funcionario}).ToList
            Return Valores

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function List(Ano As String, Mes As String) As List(Of Log)
        Try
            Dim Sql As String

            ' Lists each employee once for the period, skipping rows with a null or 0 Chapa or an
            ' empty Nome.
            Sql = "SELECT DISTINCT Chapa, Nome FROM TbLog WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND NOT (Chapa IS NULL) AND Chapa <> 0 AND Nome <> '' ORDER BY Chapa"

            Dim ListLog As List(Of Log) = banco.Query(Of Log)(Sql, New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList
            Return ListLog
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(ByVal codigo As String, Ano As String, Mes As String) As String
        Try
            ' SingleOrDefault gives Nothing when no row matches. It throws when the same Chapa
            ' carries two different names in the period, which leads to the message and an empty
            ' string.
            Dim strNome As String = banco.Query(Of String)("SELECT DISTINCT Nome FROM TbLog WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @ano AND Mes = @mes AND Chapa = @codigo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .codigo = codigo}).SingleOrDefault
            Return strNome
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", vbCritical, "GetNome")
            Return ""
        End Try
    End Function


End Class
