' Reads, inserts and updates one MarcacaoCalculoRescisorio row per employee number (Chapa) within
' the company, firm, year and month held in [Shared]. All three methods use the banco connection
' inherited from Connection, with Dapper binding parameters by name. The writes send each property
' back to the C, B, O and T column that GetMarcacao reads it from, so a field added to one
' statement must be added to the other two. Errors are handled differently: GetMarcacao passes
' them on, while Insert and Update report failure only through their Boolean result.
Imports Dapper

Public Class MarcacaoCalculoRescisorioBusiness
    Inherits Connection

    ''' <summary>
    ''' Columns are aliased to property names so Dapper can map them; C1 and B4 keep their column
    ''' names. Returns Nothing when no row matches and shows no message; when the query fails the
    ''' exception is passed on to the caller.
    ''' </summary>
    Public Function GetMarcacao(codigo As Integer) As MarcacaoCalculoRescisorio
        Try
            ' The query has no ORDER BY. If more than one row shares this key, FirstOrDefault
            ' keeps whichever row the database returns first.
            Dim retorno = banco.Query(Of MarcacaoCalculoRescisorio)("SELECT Chapa AS Codigo, C1, C2 AS SalarioProporcional, C3 AS FeriasProporcionais, C4 AS SobreFeriasProp, C5 AS FeriasVencidas, C6 AS SobreFeriasVencidas, C7 AS licencaPremio, C8 AS Ferias13sobreAvisoPrevio, C9 AS AvisoPrevioIndeEmpre, C10 AS FeriasVencidasDobro, C11 AS SobreFeriasVencidasDobro, C12 AS SalarioAvisoPrevioIndenizado, B1 AS BaseCalculoFinsResc, B2 AS BaseCalculoFeriasProp, B3 AS BaseCalculo13, B4, B5 AS BaseCalculada, B6 AS RemMesAntAfast, base_lp AS BaseCalculoLicPre, T AS TermoDeRescisao, O1 AS DataAvisoPrevio, O2 AS ManterCalculoMes, O3 AS Media13, O4 AS RescisaoProfessorEventual FROM MarcacaoCalculoRescisorio WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND Chapa = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so the
            ' caller sees where the query failed.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Writes a new row for marcacao.Codigo in the current [Shared] period. It returns True once
    ''' Execute completes and False on any exception.
    ''' </summary>
    Public Function Insert(marcacao As MarcacaoCalculoRescisorio) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The period key is placed directly into the SQL text from [Shared]. Chapa and every
            ' other value come from properties of marcacao, so each @name needs a matching
            ' property, with Codigo supplying Chapa.
            banco.Execute("INSERT INTO MarcacaoCalculoRescisorio ( CodEmp, CodFirma, Ano, Mes, Chapa, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10, C11, C12, B1, B2, B3, B4, B5, B6, base_lp, T, O1, O2, O3, O4 ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Codigo, @C1, @SalarioProporcional, @FeriasProporcionais, @SobreFeriasProp, @FeriasVencidas, @SobreFeriasVencidas, @LicencaPremio, @Ferias13sobreAvisoPrevio, @AvisoPrevioIndeEmpre, @FeriasVencidasDobro, @SobreFeriasVencidasDobro, @SalarioAvisoPrevioIndenizado, @BaseCalculoFinsResc, @BaseCalculoFeriasProp, @BaseCalculo13, @B4, @BaseCalculada, @RemMesAntAfast, @BaseCalculoLicPre, @TermoDeRescisao, @DataAvisoPrevio, @ManterCalculoMes, @Media13, @RescisaoProfessorEventual )", marcacao)
            Return True
        Catch ex As Exception
            ' Every exception becomes False without a message, so the caller cannot tell a failed
            ' connection from a rejected row.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites all mapped columns of the row that GetMarcacao would return for marcacao.Codigo.
    ''' </summary>
    Public Function Update(marcacao As MarcacaoCalculoRescisorio) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The affected-row count from Execute is not checked. Updating an employee with no row
            ' in the current period changes nothing and still returns True.
            banco.Execute("UPDATE MarcacaoCalculoRescisorio SET C1 = @C1, C2 = @salarioProporcional, C3 = @FeriasProporcionais, C4 = @SobreFeriasProp, C5 = @FeriasVencidas, C6 = @SobreFeriasVencidas, C7 = @LicencaPremio, C8 = @Ferias13sobreAvisoPrevio, C9 = @AvisoPrevioIndeEmpre, C10 = @FeriasVencidasDobro, C11 = @SobreFeriasVencidasDobro, C12 = @SalarioAvisoPrevioIndenizado, B1 = @BaseCalculoFinsResc, B2 = @BaseCalculoFeriasProp, B3 = @BaseCalculo13, B4 = @B4, B5 = @BaseCalculada, B6 = @RemMesAntAfast, base_lp = @BaseCalculoLicPre, T = @TermoDeRescisao, O1 = @DataAvisoPrevio, O2 = @ManterCalculoMes, O3 = @Media13, O4 = @RescisaoProfessorEventual WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & " AND Ano = " & [Shared].Ano & " AND Mes = " & [Shared].Mes & " AND Chapa = @Codigo", marcacao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
