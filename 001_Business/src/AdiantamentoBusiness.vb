''' <summary>
''' Reads and writes of the salary-advance screen (AdiantamentoForm). VerificaAdiantamento comes from
''' CalculoBusiness: the rows of the period's monthly calculation (MOVTO 99), which the earnings and
''' deductions below are read from. The advance is written as a calculation row of the current
''' movement (the one the screen creates first).
''' </summary>
Public Class AdiantamentoBusiness
    Inherits CalculoBusiness

    ''' <summary>
    ''' Active employees (ATIVID 0) of the period, with Codigo, Digito and Nome; the argument is not read.
    ''' </summary>
    Public Function VerificaAdiantamentoFuncionario(adiantamento As Adiantamento) As List(Of Adiantamento)
        Try
            Return banco.Query(Of Adiantamento)("SELECT A7.CHAPA AS Codigo, A7.DIGITO AS Digito, A9.NOME AS Nome FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                                                "WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.ATIVID = 0 ORDER BY A7.CHAPA", New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar os funcionários do adiantamento!", MsgBoxStyle.Critical, "VerificaAdiantamentoFuncionario")
            Return New List(Of Adiantamento)
        End Try
    End Function

    ''' <summary>
    ''' Sum of the employee's monthly-calculation items below 500 (earnings); Nothing when none.
    ''' </summary>
    Public Function VerificaAdiantamentoVencimento(codigo As String) As Decimal?
        Return SomaCalculoMensal(codigo, "CODVENDES < 500")
    End Function

    ''' <summary>
    ''' Sum of the employee's monthly-calculation items from 500 up (deductions); Nothing when none.
    ''' </summary>
    Public Function VerificaAdiantamentoDesconto(codigo As String) As Decimal?
        Return SomaCalculoMensal(codigo, "CODVENDES >= 500")
    End Function

    ''' <summary>
    ''' The earnings the half-earnings mode halves: the same sum as VerificaAdiantamentoVencimento.
    ''' </summary>
    Public Function VerificaVencimento(codigo As String) As Decimal?
        Return SomaCalculoMensal(codigo, "CODVENDES < 500")
    End Function

    Private Function SomaCalculoMensal(codigo As String, faixa As String) As Decimal?
        Try
            Return banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = 99 AND CHAPA = @Codigo AND " & faixa, New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Removes the employee's rows of the current movement, so the advance is written once.
    ''' </summary>
    Public Function DeleteAdiantamento(codigo As String, nome As String) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, Movimento, codigo})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao excluir o adiantamento do funcionário: " & codigo & " - " & nome, MsgBoxStyle.Critical, "DeleteAdiantamento")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the advance as one calculation row (item, value) of the current movement.
    ''' </summary>
    Public Function InsertAdiantamento(nome As String, codigo As String, digito As String, item As Integer, valor As Decimal, descricao As String) As Boolean
        Try
            banco.Execute("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, VALVENDES) VALUES (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Codigo, @Digito, @Item, @Valor)", New With {Empresa, Firma, Ano, Mes, Movimento, codigo, digito, item, valor})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir o adiantamento (" & item & " - " & descricao & ") do funcionário: " & codigo & " - " & nome, MsgBoxStyle.Critical, "InsertAdiantamento")
            Return False
        End Try
    End Function

End Class
