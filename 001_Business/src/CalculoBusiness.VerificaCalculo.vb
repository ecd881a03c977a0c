' Payroll-calculation lookups for employees, identified by chapa, over the tables AFPAI12, AFPAI16
' and AFPAI20, plus one write that replaces a TbRescisao row. Most queries are filtered by the
' unqualified Empresa, Firma, Ano, Mes and Movimento values, while a few use the [Shared] values
' or the caller's year and month instead. The queries run through Dapper on banco and return
' counts, sums, single rows or lists. Every method except the shared helper catches its own
' exceptions, and some show a message box. A failure returns Nothing, which reads as 0 for Integer
' and Decimal results, so callers cannot tell an error from an empty result.
Imports System.Data.SqlClient
Imports Dapper
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

Partial Public Class CalculoBusiness
    Inherits Connection

#Region "DELETAR"

    ''' <summary>
    ''' Replaces the TbRescisao row for this employee in the current Empresa/Firma/Ano/Mes. It
    ''' returns True when both statements run, and False after showing a message box on any
    ''' exception.
    ''' </summary>
    Public Function DeleteInsertTbRescisao(Codigo As Integer, Digito As Integer, baseCalculoFinsResc As String, remMesAntAfast As String) As Boolean
        Try
            ' CDec parses using the current culture, and Replace then converts the Decimal back to
            ' text and turns a comma into a dot for the SQL literal. For example, under a
            ' comma-decimal culture, "1234,56" becomes 1234.56 and then "1234.56". Non-numeric
            ' text makes CDec throw before any SQL runs.
            Dim baseCalculoFinsResc2 As String = Replace(CDec(baseCalculoFinsResc), ",", ".")
            Dim remMesAntAfast2 As String = Replace(CDec(remMesAntAfast), ",", ".")

            ' The DELETE runs first so that the INSERT leaves one row per key. If the INSERT
            ' throws, the DELETE has already been executed and the method still returns False.
            banco.Execute("DELETE FROM TbRescisao WHERE CodEmp = " & Empresa & " AND CodFirma = " & Firma & " AND Ano = " & Ano & " AND Mes = " & Mes & " AND Chapa = " & Codigo & "")
            ' Both amounts are written as quoted string literals that already use a dot as the
            ' decimal separator.
            banco.Execute("INSERT INTO TbRescisao ( CodEmp, CodFirma, Ano, Mes, Chapa, Digito, BaseCalculo, RemMesAnt ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", " & Codigo & ", " & Digito & ", '" & baseCalculoFinsResc2 & "', '" & remMesAntAfast2 & "' )")

            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar TbRescisao!", MsgBoxStyle.Critical, "Deletar")
            Return False
        End Try

    End Function

#End Region

#Region "CONSULTAR"

    ''' <summary>
    ''' Reads the saldoNegativo flag for the [Shared] firm, not the instance Firma.
    ''' </summary>
    Public Function GeraSaldoNegativo() As Boolean?
        Try
            ' SingleOrDefault gives Nothing when no row exists or when the column is NULL. If more
            ' than one row matches, it throws, and the catch returns False.
            Dim query = banco.Query(Of Boolean?)("select saldoNegativo from calculo where codfirma = @Firma", New With {.Firma = [Shared].Firma}).SingleOrDefault

            Return query

        Catch ex As Exception
            MsgBox("Erro ao verificar se gera saldo negativo para mês posterior!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists the distinct item codes below 500 for this employee that appear in both AFPAI12 and
    ''' AFPAI12_CALCULAR for the same period. It covers periods from Ano/Mes onward but excludes the
    ''' current [Shared] period. It returns Nothing on any error.
    ''' </summary>
    Public Function VerificaItemCalculado(Ano As Integer, Mes As Integer, codigo As String)
        Try
            Dim XAno As String
            Dim XMes As String
            ' "0#" pads the month to two digits, for example 3 becomes "03", and leaves a
            ' four-digit year such as 2023 unchanged, so Ano 2023 with Mes 3 gives '202303'.
            XAno = Format(Ano, "0#")
            XMes = Format(Mes, "0#")
            ' The SQL builds the same YYYYMM text from each row's ano and mes by zero-padding mes
            ' with REPLICATE, so the >= and <> tests are plain string comparisons on that key.
            Dim query = banco.Query(Of Item)("SELECT A12.CODVENDES AS CODIGO" & _
                                                  " FROM AFPAI12 A12 INNER JOIN AFPAI12_CALCULAR A12C ON A12.CODEMP = A12C.CODEMP AND" & _
                                                                                                       " A12.CODFIRMA = A12C.CODFIRMA AND" & _
                                                                                                       " A12.CHAPA = A12C.CHAPA AND" & _
                                                                                                       " A12.ANO = A12C.ANO AND" & _
                                                                                                       " A12.MES = A12C.MES" & _
                                                  " WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.CHAPA = @codigo AND A12.CODVENDES < 500" & _
                                                    " AND ( RTRIM(A12.ano) + REPLICATE('0', 2 - LEN(A12.MES)) + RTrim(A12.MES)) >=  '" & XAno & XMes & "'" & _
                                                    " AND ( RTRIM(A12.ano) + REPLICATE('0', 2 - LEN(A12.MES)) + RTrim(A12.MES)) <>  '" & [Shared].Ano & Format([Shared].Mes, "0#") & "'" & _
                                                    " GROUP BY A12.CODVENDES", New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).ToList

            Return query

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first matching AFPAI12 row as a dynamic Dapper row that carries VALVENDES for
    ''' one item in the given period. It returns Nothing when no row matches or when the query
    ''' fails.
    ''' </summary>
    Public Function VerificaEstagioProbatorio(Ano As Integer, Mes As Integer, codigo As Integer, codvendes As String)
        Try

            Dim query = banco.Query("SELECT VALVENDES" & _
                                    " FROM afpai12" & _
                                    " WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND ano = @X AND mes = @Y" & _
                                    " AND codvendes = @codvendes", New With {.empresa = Empresa, .firma = Firma, .X = Ano, .Y = Mes, .codigo = codigo, .codvendes = codvendes}).FirstOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as VerificaEstagioProbatorio, but against afpai12_calcular.
    ''' </summary>
    Public Function VerificaEstagioProbatorio12_calcular(Ano As Integer, Mes As Integer, codigo As Integer, codvendes As String)
        Try

            Dim query = banco.Query("SELECT VALVENDES" & _
                                        " FROM afpai12_calcular" & _
                                        " WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND ano = @X AND mes = @Y" & _
                                        " AND codvendes = @codvendes", New With {.empresa = Empresa, .firma = Firma, .X = Ano, .Y = Mes, .codigo = codigo, .codvendes = codvendes}).FirstOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows with MOVTO = 99 in the current period for all employees of the firm. An
    ''' error shows a message box and returns 0.
    ''' </summary>
    Public Function VerificaAdiantamento() As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND ANO = " & Ano &
                                                " AND MES = " & Mes &
                                                " AND MOVTO = 99").SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar se geração do Adiantamento Salarial!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

#Region "Tipo Cálculo"

    ''' <summary>
    ''' Sums VALVENDES in AFPAI12 over item codes below 500 for the employee, period and current
    ''' Movimento. When nothing matches or an error occurs, the result is 0.
    ''' </summary>
    Public Function VerificaAdiantamentoVencimentoReciboPagamento_Mensal(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("Select sum(valvendes) from afpai12 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = @Movimento and codvendes < 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same sum as the monthly version, over item codes below 500, but read from AFPAI16.
    ''' </summary>
    Public Function VerificaAdiantamentoVencimentoReciboPagamento_13(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("Select sum(valvendes) from AFPAI16 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = @Movimento and codvendes < 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same sum over item codes below 500, read from AFPAI20.
    ''' </summary>
    Public Function VerificaAdiantamentoVencimentoReciboPagamento_REC(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("SELECT SUM (valvendes) FROM AFPAI20 WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND chapa = @codigo AND movto = @Movimento AND codvendes < 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of the monthly sum for item codes 500 and above in AFPAI12. Together the two
    ''' methods split every item code in the period into two disjoint totals.
    ''' </summary>
    Public Function VerificaAdiantamentoDescontoReciboPagamento_Mensal(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("Select sum(valvendes) from afpai12 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = @Movimento and codvendes >= 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums item codes 500 and above in AFPAI16 for the employee, period and Movimento. It returns
    ''' 0 when nothing matches or an error occurs.
    ''' </summary>
    Public Function VerificaAdiantamentoDescontoReciboPagamento_13(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("Select sum(valvendes) from AFPAI16 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = @Movimento and codvendes >= 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sums item codes 500 and above in AFPAI20 for the employee, period and Movimento. It returns
    ''' 0 when nothing matches or an error occurs.
    ''' </summary>
    Public Function VerificaAdiantamentoDescontoReciboPagamento_REC(codigo As String, Ano As Integer, Mes As Integer) As Decimal
        Try
            Dim query = banco.Query(Of Decimal)("Select sum(valvendes) from AFPAI20 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @codigo and movto = @Movimento and codvendes >= 500", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo, .movimento = Movimento}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


#End Region

    ''' <summary>
    ''' Lists the employee's AFPAI16 items for the period and current Movimento, ordered by item
    ''' code. Each item is paired with its AFPAI03 description and table code.
    ''' </summary>
    Public Function VerificaItemCalculo13(codigo As String, Ano As Integer, Mes As Integer)
        Try
            ' The INNER JOIN requires an AFPAI03 row with the same company, firm, year, month and
            ' item code, so items without that period's AFPAI03 entry are left out of the list.
            Dim query = banco.Query(Of ConsultaCalculo)("SELECT A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.FXINSS AS FaixaINSS, A16.FXIRRF AS FaixaIRRF," & _
                                                        " A16.TIPO, A16.LETRA, A3.CODTAB As CodTabela" & _
                                                        " FROM AFPAI16 A16" & _
                                                        " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP" & _
                                                            " AND A3.CODFIRMA = A16.CODFIRMA" & _
                                                            " AND A3.ANO = A16.ANO" & _
                                                            " AND A3.MES = A16.MES" & _
                                                            " AND A3.CODVENDES = A16.CODVENDES" & _
                                                        " WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento" & _
                                                        " ORDER BY A16.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .codigo = codigo}).ToList

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same listing as VerificaItemCalculo13, read from AFPAI12. It returns a List(Of
    ''' ConsultaCalculo), or Nothing on error.
    ''' </summary>
    Public Function VerificaItemCalculo(codigo As String, Ano As Integer, Mes As Integer)
        Try
            Dim query = banco.Query(Of ConsultaCalculo)("SELECT A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.FXINSS AS FaixaINSS, A12.FXIRRF AS FaixaIRRF," & _
                                                        " A12.TIPO, A12.LETRA, A3.CODTAB As CodTabela" & _
                                                        " FROM AFPAI12 A12" & _
                                                        " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP" & _
                                                            " AND A3.CODFIRMA = A12.CODFIRMA" & _
                                                            " AND A3.ANO = A12.ANO" & _
                                                            " AND A3.MES = A12.MES" & _
                                                            " AND A3.CODVENDES = A12.CODVENDES" & _
                                                        " WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento" & _
                                                        " ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .codigo = codigo}).ToList

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same listing read from AFPAI20, with the same AFPAI03 join, so unmatched items are dropped.
    ''' It returns Nothing on error.
    ''' </summary>
    Public Function VerificaItemRescisao(codigo As String, Ano As Integer, Mes As Integer)
        Try
            Dim query = banco.Query(Of ConsultaCalculo)("SELECT A20.CODVENDES AS Item, A3.desres AS Descricao, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.FXINSS AS FaixaINSS, A20.FXIRRF AS FaixaIRRF," & _
                                                        " A20.TIPO, A20.LETRA, A3.CODTAB As CodTabela" & _
                                                        " FROM AFPAI20 A20" & _
                                                        " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP" & _
                                                                            " AND A3.CODFIRMA = A20.CODFIRMA" & _
                                                                            " AND A3.ANO = A20.ANO" & _
                                                                            " AND A3.MES = A20.MES" & _
                                                                            " AND A3.CODVENDES = A20.CODVENDES" & _
                                                        " WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes" & _
                                                            " AND A20.CHAPA = @Codigo AND A20.MOVTO = @Movimento" & _
                                                        " ORDER BY A20.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .codigo = codigo}).ToList

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the employee's AFPAI12 rows in the given year and month for any item and any MOVTO. A
    ''' result greater than 0 means something was recorded for that period.
    ''' </summary>
    Public Function VerificaCalculo(codigo As String, Ano As Integer, Mes As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND ANO = " & Ano &
                                                " AND MES = " & Mes &
                                                " AND CHAPA = @codigo", New With {.codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows for the employee and item in every month of the [Shared] year.
    ''' </summary>
    Public Function VerificaCalculoItem(codigo As String, Ano As Integer, Item As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND ANO = " & [Shared].Ano &
                                                " AND CHAPA = @codigo" &
                                                " AND CODVENDES = " & Item & "", New With {.codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no month filter, so it counts the item's rows in every month of year Ano. For example,
    ''' an item recorded in March and July gives 2.
    ''' </summary>
    Public Function VerificaCalculoMensalItem(codigo As String, Item As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND CODVENDES = " & Item &
                                                " AND CHAPA = @codigo" &
                                                 " AND ANO = " & Ano & "", New With {.codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A base item enters an item's DSR base when the employee has it calculated in the year.
    ''' </summary>
    Public Shared Function ItemIntegraBaseDeCalculo(funcionario As Funcionario, item As Item, itemBase As Integer) As Boolean
        ' Builds a new CalculoBusiness for each call, so the company, firm and year filters come
        ' from that instance. A query error shows a message box and yields 0, which makes the
        ' result False.
        Return New CalculoBusiness().VerificaCalculoMensalItem(funcionario.Codigo, itemBase) > 0
    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows for the employee and item in one specific year and month, both passed by
    ''' the caller.
    ''' </summary>
    Public Function VerificaCalculoFeriasVencidas(codigo As String, Item As Integer, ano As Integer, mes As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa &
                                                " and codfirma = " & Firma &
                                                " and ano = " & ano &
                                                " AND MES = " & mes &
                                                " and chapa = @codigo" &
                                                " and codvendes = " & Item & "", New With {.codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' COUNT(VALVENDES) skips NULL values, so only AFPAI20 rows for the current period with CodTab
    ''' '32' and a non-null value are counted.
    ''' </summary>
    Public Function VerificaCalculoRescisaoCodtab32(codigo As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT (VALVENDES) FROM AFPAI20 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND ANO = " & Ano &
                                                " AND MES = " & Mes &
                                                " AND CHAPA = " & codigo &
                                                " AND CodTab = '32'").SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same count as the CodTab '32' check, for CodTab '88'. It returns 0 on error after showing a
    ''' message box.
    ''' </summary>
    Public Function VerificaCalculoRescisaoCodtab88(codigo As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT (VALVENDES) FROM AFPAI20 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND ANO = " & Ano &
                                                " AND MES = " & Mes &
                                                " AND CHAPA = " & codigo &
                                                " AND CodTab = '88'").SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI20 rows for the employee and item in every month of year Ano, with no month
    ''' filter.
    ''' </summary>
    Public Function VerificaCalculoRescisaoItem(codigo As String, Item As Integer) As Integer
        Try
            Dim query = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = " & Empresa &
                                                " AND CODFIRMA = " & Firma &
                                                " AND CODVENDES = " & Item &
                                                " AND CHAPA = @codigo" &
                                                " AND ANO = " & Ano & "", New With {.codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            MsgBox("Erro ao verificar Calculo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

#End Region

End Class
