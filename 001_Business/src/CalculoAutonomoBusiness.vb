Imports Dapper
Imports System.Data.OleDb
Imports System.Data.Common
Imports Model

''' <summary>
''' Data access for autonomous-worker payroll calculations, run through Dapper on the inherited
''' banco connection. Nearly every query is scoped by the company and firm in [Shared].Empresa and
''' [Shared].Firma, and most also by [Shared].Ano and [Shared].Mes, so those values must be set
''' before any method is called. Calculation rows are kept in AFPAI07A and the per-code values in
''' CalculoAutonomo.
''' </summary>
Public Class CalculoAutonomoBusiness
    Inherits Connection

    Public Function VerificaTabelaAFPAI07A() As Integer
        Try

            ' The count is read but discarded. The method only reports whether the query ran: -1
            ' when it completes and 0 when it throws.
            Dim _verifica As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault()
            Return -1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function AlteraTableAFPAI07A() As Boolean
        Try
            ' Adds the CodCateg column that List, Insert and Update read and write. Any failure of
            ' the ALTER, such as the column already being present, comes back as False rather than
            ' an exception.
            banco.Execute("ALTER TABLE AFPAI07A ADD CodCateg int")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaMovimentacao(ByVal codigo As Integer) As Integer
        Dim movimentacao As Integer

        Try

            ' Counts this worker's rows in any month other than the current [Shared].Mes, across
            ' all years and not only [Shared].Ano. On failure the method returns 1, the same value
            ' as a single matching row.
            movimentacao = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CODIGO AND MES <> @Mes",
                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Mes = [Shared].Mes, .Codigo = codigo}).SingleOrDefault()

            Return movimentacao

        Catch ex As Exception
            MsgBox("Erro ao verificar movimentação!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    Public Function VerificaCalculoAutonomo(ByVal codigo As Integer) As Integer
        Dim calculo As Integer

        Try

            ' Counts rows for this worker in exactly the current year and month. Like the other
            ' checks, a failure shows a message and returns 1, so callers cannot tell an error
            ' from one existing row.
            calculo = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES AND CHAPA = @CODIGO",
                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).SingleOrDefault()

            Return calculo

        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    Public Function VerificaCalAutonomo() As Integer
        Dim calculo As Integer

        Try

            ' Counts every AFPAI07A row for the company and firm, regardless of worker or period.
            calculo = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma",
                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).SingleOrDefault()

            Return calculo

        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    Public Function [Delete](ByVal codigo As Integer) As Boolean
        Try
            ' Removes the worker's AFPAI07A rows in every year and month. Only the worker code is
            ' a bound parameter; company and firm are spliced into the SQL text.
            banco.Execute("DELETE FROM AFPAI07A WHERE Codemp = " & [Shared].Empresa & " AND Codfirma = " & [Shared].Firma & " AND CHAPA = @Codigo", New With {.Codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCalculo(ByVal codigo As Integer) As Boolean
        Try
            ' Narrower than Delete: only the row for the current [Shared].Ano and [Shared].Mes is
            ' removed.
            banco.Execute("DELETE FROM AFPAI07A WHERE Codemp = " & [Shared].Empresa & " AND Codfirma = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo", New With {.Codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteAutonono(ByVal codigo As Integer) As Boolean
        Try
            ' Clears the CalculoAutonomo rows that GravaCalculoAutonomo writes for this worker and
            ' period, which are codes 2000 to 2003.
            banco.Execute("DELETE FROM CalculoAutonomo WHERE Codemp = " & [Shared].Empresa & " AND Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and CodAut = @Codigo", New With {.Codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of CalculoAutonomo)
        Dim Autonomo As List(Of CalculoAutonomo)

        Try
            ' CHAPA is aliased to Codigo so that Dapper maps it onto the model property. The
            ' result is empty when the period has no rows and Nothing when the query fails, after
            ' a message box.
            Autonomo = banco.Query(Of CalculoAutonomo)("SELECT CHAPA AS Codigo, DIGITO, NOME, DATA, CATEGORIA, CodCateg, OCORRENCIA, RENDIMENTO, INSS, INSSP, LIQUIDO, DESCRICAO, IRRF, ISS FROM AFPAI07A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CHAPA",
                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()
            Return Autonomo
        Catch ex As Exception
            MsgBox("Erro ao Listar os registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Public Function GetCalculoAutonomo(ByVal codigo As Integer) As CalculoAutonomo
        Dim Autonomo As CalculoAutonomo

        Try
            ' FirstOrDefault yields Nothing when the worker has no calculation in the current
            ' period. Callers use that result the same way as the Nothing returned on error.
            Autonomo = banco.Query(Of CalculoAutonomo)("SELECT CHAPA AS Codigo, DIGITO, NOME, DATA, CATEGORIA, CodCateg, OCORRENCIA, RENDIMENTO, INSS, INSSP, LIQUIDO, DESCRICAO, IRRF, ISS FROM AFPAI07A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo",
                                    New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault()
            Return Autonomo
        Catch ex As Exception
            MsgBox("Erro ao Carrega Calculo do Autônomo !", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetAutonomo(ByVal codigo As Integer) As CalculoAutonomo
        Dim Autonomo As CalculoAutonomo

        Try
            ' Reads from AFPAI09A rather than AFPAI07A and fills only Codigo, DIGITO and NOME. The
            ' other properties keep their defaults, and the lookup ignores year and month.
            Autonomo = banco.Query(Of CalculoAutonomo)("SELECT CHAPA AS Codigo, DIGITO, NOME FROM AFPAI09A WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CODIGO",
                                    New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).FirstOrDefault()
            Return Autonomo
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal autonomo As Model.CalculoAutonomo) As Boolean
        Try

            ' Dapper binds each @name to the property of the same name on autonomo. Company, firm,
            ' year and month come from [Shared], not from the model.
            banco.Execute("INSERT INTO AFPAI07A ( CHAPA, DIGITO, NOME, DATA, CATEGORIA, CodCateg, OCORRENCIA, RENDIMENTO, INSS, INSSP, LIQUIDO, DESCRICAO, IRRF, CODEMP, CODFIRMA, ANO, MES, iss ) VALUES ( @Codigo, @DIGITO, @NOME, @DATA, @CATEGORIA, @CodCateg, @OCORRENCIA, @RENDIMENTO, @INSS, @INSSP, @LIQUIDO, @DESCRICAO, @IRRF, " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @ISS )", autonomo)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal autonomo As Model.CalculoAutonomo) As Boolean
        Try
            ' CHAPA is both set and matched from @Codigo, so this statement cannot change a
            ' worker's code. It only rewrites the other columns of the row in the current period.
            banco.Execute("UPDATE AFPAI07A SET CHAPA = @Codigo, DIGITO = @DIGITO, NOME = @NOME, DATA = @DATA, CATEGORIA = @CATEGORIA, CodCateg = @CodCateg, OCORRENCIA = @OCORRENCIA, RENDIMENTO = @RENDIMENTO, INSS = @INSS, INSSP = @INSSP, LIQUIDO = @LIQUIDO, DESCRICAO = @DESCRICAO, IRRF = @IRRF, iss = @iss WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo", autonomo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GravaCalculoAutonomo(ByVal codigo As Integer, ByVal rendimentoTextBox As String, ByVal funcionalTextBox As String, ByVal IRRFTextBox As String, ByVal ISSTextBox As String) As Boolean

        Dim fechada As Boolean = False
        Dim transacao As IDbTransaction = Nothing
        Try
            ' Remembers whether this method opened the connection, so that the Finally block
            ' closes it only in that case.
            fechada = banco.State = ConnectionState.Closed
            If fechada Then banco.Open()
            ' Every statement below passes transacao. The delete and all four inserts therefore
            ' commit together or are rolled back together.
            transacao = banco.BeginTransaction()
            ' Existing rows for this worker and period are deleted before inserting. Saving again
            ' replaces the four values instead of adding duplicates.
            Dim existecalculoaut As List(Of Object) = banco.Query("Select * from CalculoAutonomo where Codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and CodAut = " & codigo & "", Nothing, transacao).ToList()
            If existecalculoaut.Count > 0 Then
                banco.Execute("DELETE FROM CalculoAutonomo WHERE Codemp = " & [Shared].Empresa & " AND Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and CodAut = @Codigo", New With {.Codigo = codigo}, transacao)
            End If

            ' Definição das variáveis
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Converts Brazilian-formatted text to a dot-decimal string. For example, "1.234,56"
            ' loses its thousand separators to become "1234,56", then the comma becomes a dot,
            ' giving "1234.56". Text that already uses a dot decimal, such as "12.50", would lose
            ' its dot and become "1250".
            Dim valor As String = Replace(rendimentoTextBox, ".", "")
            valor = Replace(valor, ",", ".")
            ' Written into HORAS as the quoted literal '0' on all four rows.
            Dim deposito As Integer = 0
            ' Code 2000 holds the rendimento value. The three inserts that follow use 2001 for
            ' funcional, 2002 for IRRF and 2003 for ISS, and each shares the same datahora,
            ' machine name and user.
            banco.Execute("INSERT INTO CALCULOAUTONOMO (CODEMP,CODFIRMA,ANO,MES,CODAUT,CODVENDES,HORAS,VALOR,MAQUINA,USUARIO,DATAHORA) VALUES (" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & ",2000,'" & deposito & "',@Valor,@Maquina,@Usuario,'" & datahora & "')", New With {.Valor = valor, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario}, transacao)

            valor = Replace(funcionalTextBox, ".", "")
            valor = Replace(valor, ",", ".")
            banco.Execute("INSERT INTO CALCULOAUTONOMO (CODEMP,CODFIRMA,ANO,MES,CODAUT,CODVENDES,HORAS,VALOR,MAQUINA,USUARIO,DATAHORA) VALUES (" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & ",2001,'" & deposito & "',@Valor,@Maquina,@Usuario,'" & datahora & "')", New With {.Valor = valor, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario}, transacao)

            valor = Replace(IRRFTextBox, ".", "")
            valor = Replace(valor, ",", ".")
            banco.Execute("INSERT INTO CALCULOAUTONOMO (CODEMP,CODFIRMA,ANO,MES,CODAUT,CODVENDES,HORAS,VALOR,MAQUINA,USUARIO,DATAHORA) VALUES (" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & ",2002,'" & deposito & "',@Valor,@Maquina,@Usuario,'" & datahora & "')", New With {.Valor = valor, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario}, transacao)

            valor = Replace(ISSTextBox, ".", "")
            valor = Replace(valor, ",", ".")
            banco.Execute("INSERT INTO CALCULOAUTONOMO (CODEMP,CODFIRMA,ANO,MES,CODAUT,CODVENDES,HORAS,VALOR,MAQUINA,USUARIO,DATAHORA) VALUES (" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & codigo & ",2003,'" & deposito & "',@Valor,@Maquina,@Usuario,'" & datahora & "')", New With {.Valor = valor, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario}, transacao)

            transacao.Commit()
            Return True

        Catch ex As Exception
            ' Any failure in the delete or the inserts rolls back the whole batch. Nothing partial
            ' is left, and the caller only sees False.
            If transacao IsNot Nothing Then transacao.Rollback()
            Return False
        Finally
            If transacao IsNot Nothing Then transacao.Dispose()
            ' A connection that was already open on entry is left open for the caller.
            If fechada AndAlso banco.State <> ConnectionState.Closed Then banco.Close()
        End Try

    End Function

    Public Function SomaBaseInssOutrasEmpresa(ByVal codigo As Integer) As Decimal

        Try
            ' Sums BASEINSS for this worker and period, limited to TipoTrabalhador = 2. Any
            ' exception is swallowed and returned as 0, so an error looks like a zero base.
            Dim BaseINSS As Decimal = banco.Query(Of Decimal)("SELECT SUM (BASEINSS) FROM tbinssemp WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ano = " & [Shared].Ano & " AND mes = " & [Shared].Mes & " AND chapa = " & codigo & " AND TipoTrabalhador = 2", Nothing).FirstOrDefault()

            Return BaseINSS

        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function VerificaAutonomoMes(ByVal ano As Integer, ByVal mes As Integer, ByVal Sql As String) As List(Of CalculoAutonomo)
        Dim Funcionarios As List(Of CalculoAutonomo)
        Try
            ' Sql is appended directly after the month filter, so it must be a complete condition
            ' fragment beginning with a space. For example, with mes = 3 and Sql = " AND A7.CHAPA
            ' = 10", the clause ends "A7.MES = 3 AND A7.CHAPA = 10". The LEFT JOINs keep workers
            ' that have no AFPAI09A or Secretaria match, and their secretariat fields come back
            ' null. Year and month are taken from the arguments, not from [Shared].
            Funcionarios = banco.Query(Of CalculoAutonomo)("SELECT A7.CHAPA As Codigo, A7.NOME, A7.RENDIMENTO, A7.INSS, A7.INSSP, A7.IRRF, A7.LIQUIDO, A7.ISS, A9.CodSecretaria, S.DESCRICAO AS Secretaria " &
                                                            "FROM AFPAI07A A7 " &
                                                            "LEFT JOIN Afpai09A A9 On A9.CODEMP = A7.CODEMP And A9.CODFIRMA = A7.CODFIRMA And A9.CHAPA = A7.CHAPA " &
                                                            "LEFT JOIN Secretaria S ON S.Secretaria = A9.CodSecretaria " &
                                                            "WHERE A7.CODEMP = " & [Shared].Empresa & " And A7.CODFIRMA = " & [Shared].Firma & " And A7.ANO = " & ano & " AND A7.MES = " & mes & Sql).ToList()

            Return Funcionarios
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaAutonomoAno(ByVal ano As Integer, ByVal Sql As String) As List(Of CalculoAutonomo)
        Dim Funcionarios As List(Of CalculoAutonomo)
        Try
            ' Totals each worker's values over the whole year. ISNULL turns a null sum into 0. Sql
            ' lands between the year filter and GROUP BY, so it may only add WHERE conditions.
            ' Unlike the monthly query, the secretariat name here is read from A9.Secretaria
            ' rather than joined from the Secretaria table.
            Funcionarios = banco.Query(Of CalculoAutonomo)("SELECT A7.CHAPA AS Codigo, A7.NOME, ISNULL(SUM(A7.RENDIMENTO), 0) AS RENDIMENTO, ISNULL(SUM(A7.INSS), 0) AS INSS, ISNULL(SUM(A7.INSSP), 0) AS INSSP, ISNULL(SUM(A7.IRRF), 0) AS IRRF, ISNULL(SUM(A7.LIQUIDO), 0) AS LIQUIDO, ISNULL(SUM(A7.ISS), 0) AS ISS, A9.CodSecretaria, A9.Secretaria FROM AFPAI07A A7 LEFT JOIN Afpai09A A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A7.CODEMP = " & [Shared].Empresa & " AND A7.CODFIRMA = " & [Shared].Firma & " AND A7.ANO = " & ano & Sql & " GROUP BY A7.CHAPA, A7.NOME, A9.CodSecretaria, A9.Secretaria").ToList()
            Return Funcionarios
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
