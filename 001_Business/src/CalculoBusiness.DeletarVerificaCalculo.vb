' Deletes and counts payroll calculation rows for one employee number (Chapa) within the period
' held by the inherited Empresa, Firma, Ano, Mes and Movimento values, using Dapper queries on the
' shared banco connection. Deletar clears the rows of one calculation type plus the shared base
' tables inside a single transaction. The three Verifica functions count rows for the same scope,
' two of them in the very tables Deletar clears. Every method shows a MsgBox on error and returns
' False or 0 instead of rethrowing.
Imports Dapper

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' TipoCalculo "D" removes 13th-salary rows and an empty string removes monthly rows. Any other
    ''' value skips both branches but still runs the common deletes at the end. Returns True after
    ''' commit and False after rollback.
    ''' </summary>
    Public Function Deletar(TipoCalculo As String, CAlterado As String, codigoFuncionario As Integer, IdMovimento As Integer)
        Dim abriuConexao As Boolean = False
        Dim transacao As IDbTransaction = Nothing
        Try
            ' One anonymous object feeds every statement, and each SQL text uses only the names it
            ' mentions, so IdMovimento matters only for the Bases deletes.
            Dim parametros = New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Chapa = codigoFuncionario, .IdMovimento = IdMovimento}

            If TipoCalculo <> "" Then
                CAlterado = TipoCalculo
            Else
                CAlterado = "Mensal"
            End If

            ' Remembering whether this method opened the connection lets Finally close only a
            ' connection it opened, leaving a caller's already-open connection untouched.
            If banco.State <> ConnectionState.Open Then
                banco.Open()
                abriuConexao = True
            End If
            ' Every Execute below receives this transaction, so all deletes commit or roll back
            ' together.
            transacao = banco.BeginTransaction()

            If TipoCalculo = "D" Then
                ' The join keeps dependants' rows out: a row goes only when its AFPAI07 match has
                ' no PROVEDORPENSAO or one equal to the same Chapa. For Chapa 150, a
                ' PROVEDORPENSAO of 150 or NULL deletes, while 200 keeps it. A missing AFPAI07 row
                ' also yields NULL and deletes.
                banco.Execute("DELETE A16 FROM AFPAI16 A16 LEFT JOIN AFPAI07 A07 On A16.CODEMP = A07.CODEMP And A16.CODFIRMA = A07.CODFIRMA And A16.ANO = A07.ANO And A16.MES = A07.MES And A16.CHAPA = A07.CHAPA WHERE A16.CODEMP = @Empresa And A16.CODFIRMA = @Firma And A16.ANO = @Ano And A16.MES = @Mes And (( A16.CHAPA = @Chapa And A07.PROVEDORPENSAO Is NULL ) Or ( A16.CHAPA = @Chapa And A07.PROVEDORPENSAO Is Not NULL And A07.PROVEDORPENSAO = @Chapa )) And A16.MOVTO = @Movimento", parametros, transacao)
                banco.Execute("delete from VALORES_13 where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Chapa And MOVTO = @Movimento", parametros, transacao)
            ElseIf TipoCalculo = "" Then
                ' Here the AFPAI07 join does not narrow the delete, since the WHERE clause tests
                ' only A12 columns.
                banco.Execute("DELETE A12 FROM AFPAI12 A12 LEFT JOIN AFPAI07 A07 On A12.CODEMP = A07.CODEMP And A12.CODFIRMA = A07.CODFIRMA And A12.ANO = A07.ANO And A12.MES = A07.MES And A12.CHAPA = A07.CHAPA WHERE A12.CODEMP = @Empresa And A12.CODFIRMA = @Firma And A12.ANO = @Ano And A12.MES = @Mes And A12.CHAPA = @Chapa And A12.MOVTO = @Movimento", parametros, transacao)
                banco.Execute("delete from TbAuxilioDoenca where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And movto = @Movimento And CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbSalarioMaternidade where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And movto = @Movimento And CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbSalarioProMaternidade where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And movto = @Movimento And CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbMediaFerias where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And movto = @Movimento And CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbMediaLP where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And movto = @Movimento And CHAPA = @Chapa", parametros, transacao)
                ' Rows marked Rescisao = 'Sim' survive. Under standard SQL NULL comparison, rows
                ' whose Rescisao is NULL are kept as well.
                banco.Execute("delete from VALORES where CODEMP = @Empresa And CODFIRMA = @Firma And ANO = @Ano And MES = @Mes And CHAPA = @Chapa And MOVTO = @Movimento And Rescisao <> 'Sim'", parametros, transacao)
                banco.Execute("delete from TbSalarioMaternidade where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes  and movto = @Movimento and CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbSalarioProMaternidade where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes  and movto = @Movimento and CHAPA = @Chapa", parametros, transacao)
                banco.Execute("delete from TbAuxilioDoenca where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes and movto = @Movimento and CHAPA = @Chapa", parametros, transacao)
            End If

            ' The steps from here run for every TipoCalculo. SALDONEGATIVO stores the movement in
            ' a column named Movimento rather than MOVTO.
            banco.Execute("delete FROM SALDONEGATIVO where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes AND Movimento = @Movimento and chapa = @Chapa", parametros, transacao)

            ' The Bases tables are keyed by the IdMovimento argument, not Movimento, and the item
            ' tables are cleared before Bases itself.
            banco.Execute("delete FROM BasesItem where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes AND IdMovimento = @IdMovimento and chapa = @Chapa", parametros, transacao)
            banco.Execute("delete FROM BasesItemIR where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes AND IdMovimento = @IdMovimento and chapa = @Chapa", parametros, transacao)
            banco.Execute("delete FROM Bases where CODEMP = @Empresa AND CODFIRMA = @Firma and ANO = @Ano AND MES = @Mes AND IdMovimento = @IdMovimento and chapa = @Chapa", parametros, transacao)

            ' Reached only if every delete succeeded. Any exception before this skips the commit
            ' and goes to Catch.
            transacao.Commit()
            Return True
        Catch ex As Exception
            If transacao IsNot Nothing Then
                Try
                    ' A failing rollback is swallowed, so the user still sees the message and the
                    ' caller still gets False.
                    transacao.Rollback()
                Catch
                End Try
            End If
            MsgBox("Erro ao deletar calculo!", MsgBoxStyle.Critical, "Deletar")
            Return False
        Finally
            ' Finally also runs after both Return statements, so cleanup happens on success and
            ' failure.
            If transacao IsNot Nothing Then transacao.Dispose()
            If abriuConexao Then banco.Close()
        End Try
    End Function
    Public Function VerificaPlanoSaude() As Integer
        Try
            ' The scope is only company, year and month, without Firma, Movimento or Chapa.
            ' COUNT(*) returns one row, so SingleOrDefault yields that count.
            Dim quantidade As Integer = banco.Query(Of Integer)("Select count(*) from tbplanosaude where codemp = @Empresa and ano = @Ano and mes = @Mes", New With {.Empresa = Empresa, .Ano = Ano, .Mes = Mes}).SingleOrDefault()
            Return quantidade
        Catch ex As Exception
            MsgBox("Erro ao verificar plano de saúde!", MsgBoxStyle.Critical, "VerificaPlanoSaude")
            Return 0
        End Try
    End Function
    Public Function VerificaCalculo13(codigoFuncionario As Integer) As Integer
        Try
            ' Counts AFPAI16 rows, the table Deletar clears for "D". A nonzero result means a 13th
            ' calculation exists for this Chapa and movement. An error also returns 0, which looks
            ' the same as finding no rows.
            Dim quantidade As Integer = banco.Query(Of Integer)("SELECT COUNT(*)FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @Chapa", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Chapa = codigoFuncionario}).SingleOrDefault()
            Return quantidade
        Catch ex As Exception
            MsgBox("Erro ao verificar se calculo 13º foi efetuado!", MsgBoxStyle.Critical, "VerificaCalculo13")
            Return 0
        End Try
    End Function
    Public Function VerificaCalculoMensal(codigoFuncionario As Integer) As Integer
        Try
            ' Monthly counterpart on AFPAI12, the table Deletar clears when TipoCalculo is empty.
            Dim quantidade As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @Chapa", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Chapa = codigoFuncionario}).SingleOrDefault()
            Return quantidade
        Catch ex As Exception
            MsgBox("Erro ao verificar se calculo mensal foi efetuado!", MsgBoxStyle.Critical, "VerificaCalculoMensal")
            Return 0
        End Try
    End Function

End Class
