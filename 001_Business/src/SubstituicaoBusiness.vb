' Loads and changes replacement records in the Substituto table, always filtered by the current
' Empresa, Firma, Ano and Mes values, so each company, branch and month has its own record set.
' Column aliases in each SELECT map the replaced-employee columns (Chapa, Nome, Cargo and so on)
' and the replacing-employee columns (the same names ending in 1) onto Substituicao properties.
' GetFirst, GetLast, GetPrevious and GetNext let a form step through records in Codigo order.
' GeraCodigo and VerificarCodigo query the whole table without the company and month filter. Reads
' show a message box on error. Writes just return False.
Imports Dapper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType

Public Class SubstituicaoBusiness
    Inherits Connection

    ''' <summary>
    ''' The ORDER BY changes nothing here because all matching rows share one Codigo. FirstOrDefault
    ''' gives Nothing when the code is absent in the current month.
    ''' </summary>
    Public Function GetSubstituicao(ByVal codigo As Integer) As Substituicao
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CODIGO = @CODIGO ORDER BY CODIGO DESC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .CODIGO = codigo}).FirstOrDefault
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao Carregar!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sorting descending and taking the first row gives the highest Codigo, or Nothing when the
    ''' month has no records.
    ''' </summary>
    Public Function GetLast() As Substituicao
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO DESC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes}).FirstOrDefault
            Return resultado

        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sorting ascending and taking the first row gives the lowest Codigo for the current month.
    ''' </summary>
    Public Function GetFirst() As Substituicao
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODIGO ASC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes}).FirstOrDefault
            Return resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Keeps the codes below the given one and sorts them descending, so the first row is the
    ''' nearest lower code. With codes 3, 5 and 9, passing "5" gives 3 and passing "3" gives
    ''' Nothing. The string is converted to integer in SQL, so a non-numeric value makes the query
    ''' fail and show the error message.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As String) As Substituicao
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CODIGO < convert(integer, @codigo) ORDER BY CODIGO DESC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .codigo = codigo}).FirstOrDefault
            Return resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetPrevious. Codes above the given one sorted ascending give the nearest higher
    ''' code. With codes 3, 5 and 9, passing "5" gives 9 and passing "9" gives Nothing.
    ''' </summary>
    Public Function GetNext(ByVal codigo As String) As Substituicao
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CODIGO > convert(integer, @codigo) ORDER BY CODIGO ASC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .codigo = codigo}).FirstOrDefault
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every record of the current company, branch and month in no set order, an empty list
    ''' when there are none, or Nothing on error.
    ''' </summary>
    Public Function List() As List(Of Substituicao)
        Try
            Dim resultado = banco.Query(Of Substituicao)("SELECT Codigo,Chapa AS CodigoSubstituido,Nome AS NomeSubstituido,Cargo AS CargoSubstituido,FxSalarial AS FaixaSalarialSubstituido ,Salario AS SalarioSubstituido,Chapa1 AS CodigoSubstituto,Nome1 AS NomeSubstituto,Cargo1 AS CargoSubstituto,DtInicial,DtFinal,FxSalarial1 AS FaixaSalarialSubstituto,Salario1 AS SalarioSubstituto FROM Substituto WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes}).ToList
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao listar registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The four context values are concatenated into the statement text, while the record fields
    ''' are bound by Dapper from the Substituicao properties with matching names. The caller must
    ''' set Codigo beforehand. Any failure, such as a duplicate key, returns False without a
    ''' message.
    ''' </summary>
    Public Function Insert(ByVal substituicao As Substituicao) As Boolean
        Try
            banco.Execute("INSERT INTO Substituto ( CODEMP, CODFIRMA, ANO, MES, Codigo, Chapa, Nome, Cargo, FxSalarial, Salario, Chapa1, Cargo1, Nome1, DtInicial, DtFinal, FxSalarial1, Salario1 ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @Codigo, @CodigoSubstituido, @NomeSubstituido, @CargoSubstituido, @FaixaSalarialSubstituido, @SalarioSubstituido, @CodigoSubstituto, @CargoSubstituto, @NomeSubstituto, @DtInicial, @DtFinal, @FaixaSalarialSubstituto, @SalarioSubstituto ) ", substituicao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Codigo together with the context values selects the row and is never changed. The other
    ''' columns are overwritten from the object. True is returned even when no row matched.
    ''' </summary>
    Public Function Update(ByVal substituicao As Substituicao) As Boolean
        Try
            banco.Execute("Update Substituto SET Chapa = @CodigoSubstituido, Nome = @NomeSubstituido, Cargo = @CargoSubstituido, FxSalarial = @FaixaSalarialSubstituido, Salario = @SalarioSubstituido, Chapa1 = @CodigoSubstituto, Nome1 = @NomeSubstituto, Cargo1 = @CargoSubstituto, DtInicial= @DtInicial, DtFinal= @DtFinal, FxSalarial1 = @FaixaSalarialSubstituto, Salario1 = @SalarioSubstituto WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND Codigo = @Codigo", substituicao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the Codigo property of the passed object is read. It is combined with the current
    ''' context values to pick the row.
    ''' </summary>
    Public Function Delete(ByVal substituicao As Substituicao) As Boolean
        Try
            banco.Execute("DELETE FROM Substituto WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND Codigo = @Codigo", substituicao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the current highest Codigo across the whole table, not a next free value and not
    ''' limited to the current company or month. With codes 4 and 7 anywhere in the table it returns
    ''' 7. An empty table makes MAX return NULL, which becomes 0. On error it returns -1.
    ''' </summary>
    Public Function GeraCodigo() As Integer
        Try
            Dim consulta As Integer? = banco.Query(Of Integer?)("SELECT MAX (CODIGO) FROM Substituto ").SingleOrDefault
            If Not consulta.HasValue Then
                consulta = 0
            End If
            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao gerar código", vbCritical)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Counts rows with this Codigo across all companies and months, so a nonzero result means the
    ''' code is already in use somewhere. On error it returns 1, which the caller cannot tell apart
    ''' from the code being taken.
    ''' </summary>
    Public Function VerificarCodigo(ByVal codigo As Integer) As Integer
        Try
            Dim consulta = banco.Query(Of Integer)("SELECT COUNT(*) FROM Substituto where CODIGO = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault
            Return consulta
        Catch erro As Exception
            MsgBox("Erro ao verificar código!", vbCritical)
            Return 1
        End Try
    End Function
End Class
