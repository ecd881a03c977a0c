' Reads and writes ItemBaseCalculo rows, each holding a parametro value for one codvendes item.
' Every statement is limited to the company, firm, year and month currently held in [Shared], so
' those shared values must be set before any call. VerificaItemBaseCalculo reports whether a row
' exists and GetItemBaseCalculo reads its parametro, while Insert, Update and Delete change the
' row. Every method catches all exceptions and returns 0, Nothing or False instead of raising
' them.
Imports Dapper

Public Class ItemBaseCalculoBusiness
    Inherits Connection

    Public Function VerificaItemBaseCalculo(codigo As Integer) As Integer

        Try

            ' COUNT always yields one row, so this returns the number of matching rows; because
            ' the catch also returns 0, a failed query looks the same as no row.
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM ItemBaseCalculo WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = codigo}).SingleOrDefault

        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function GetItemBaseCalculo(codigo As Integer) As ItemBaseCalculo

        Try

            ' Only parametro is selected, so the other properties of the returned object keep
            ' their defaults; FirstOrDefault gives Nothing when no row matches.
            Return banco.Query(Of ItemBaseCalculo)("SELECT parametro FROM ItemBaseCalculo WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = codigo}).FirstOrDefault

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function Insert(item As ItemBaseCalculo) As Boolean

        Try

            Dim Created As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The scope columns take their values from [Shared] and are placed in the SQL text,
            ' while only CodVendes and Parametro are bound from the item's properties.
            banco.Execute("INSERT INTO ItemBaseCalculo ( codemp, codfirma, ano, mes, codvendes, parametro ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma &
                          ", " & [Shared].Ano & ", " & [Shared].Mes & ", @CodVendes, @Parametro ) ", item)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(item As ItemBaseCalculo) As Boolean

        Try

            Dim Created As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Only parametro changes; if no row matches the key, Execute raises nothing and the
            ' method still returns True.
            banco.Execute("UPDATE ItemBaseCalculo SET parametro = @Parametro WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ano = " & [Shared].Ano & " AND mes = " & [Shared].Mes & " AND codvendes = @Codvendes", item)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(Codigo As Integer) As Boolean
        Try
            ' The item code is appended as text, e.g. Codigo 7 ends the statement with "codvendes
            ' = 7".
            banco.Execute("DELETE FROM ItemBaseCalculo WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ano = " & [Shared].Ano & " AND mes = " & [Shared].Mes & " AND codvendes = " & Codigo & "")

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
