' Reads and writes course records in tbcadcurso for one employee (chapa, returned as Codigo),
' always limited to the company and firm in [Shared].Empresa and [Shared].Firma. GetFirst,
' Getlast, GetNext and GetPrevious step from employee to employee by chapa. GetCadastroCurso lists
' one employee's courses, and ListFuncionario lists the employees who have courses. Every read
' skips rows whose dtini is null, and InsertRelatorio writes exactly such rows. SomaHoras,
' ContarHoras and the two Verifica methods total hours per employee, year and natureza. Write
' failures return False without any message.
Imports Dapper
Imports Model

Public Class CadastroCursoBusiness
    Inherits Connection

    Public Function Getlast() As CadastroCurso

        Try

            ' Sorts by chapa descending, then exercicio and dtini ascending, so the result is the
            ' earliest course of the highest chapa. FirstOrDefault gives Nothing when no row
            ' matches.
            Return banco.Query(Of CadastroCurso)("SELECT Chapa AS Codigo, Digito, Cod, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao, Pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND dtini IS NOT NULL ORDER BY chapa DESC, exercicio, dtini", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma
                        }).FirstOrDefault

        Catch ex As Exception

            ' The caller gets Nothing both on error and when no row exists, and must check for it
            ' before use.
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing

        End Try

    End Function

    Public Function GetFirst() As CadastroCurso

        Try

            ' Sorts by lowest chapa, then by the earliest exercicio and dtini for that employee.
            Return banco.Query(Of CadastroCurso)("SELECT Chapa AS Codigo, Digito, Cod, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao, Pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND dtini IS NOT NULL ORDER BY chapa ASC, exercicio, dtini", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma
                        }).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing

        End Try

    End Function

    Public Function GetNext(codigo As Integer) As CadastroCurso

        Try

            ' The filter is strictly greater than the current chapa, so stepping moves by
            ' employee, not by course row. With employees 10, 15 and 22 and codigo 15, it returns
            ' the first course of 22. From 22 it returns Nothing.
            Return banco.Query(Of CadastroCurso)("SELECT Chapa AS Codigo, Digito, Cod, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao, Pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND chapa > @Codigo AND dtini IS NOT NULL ORDER BY chapa ASC, exercicio, dtini", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma,
                    .Codigo = codigo
                        }).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing

        End Try

    End Function

    Public Function GetPrevious(codigo As Integer) As CadastroCurso

        Try

            ' Only chapa sorts descending, while exercicio and dtini stay ascending. The result is
            ' therefore the earliest course of the nearest lower employee.
            Return banco.Query(Of CadastroCurso)("SELECT Chapa AS Codigo, Digito, Cod, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao, Pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND chapa < @Codigo AND dtini IS NOT NULL ORDER BY chapa DESC, exercicio, dtini", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma,
                    .Codigo = codigo
                        }).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing

        End Try

    End Function

    Public Function GetCadastroCurso(codigo As Integer) As List(Of CadastroCurso)

        Try

            ' The CASE turns natureza 1–5 into the label text in NaturezaDescricao. Any other
            ' value gives an empty string. Rows come in order of year, then start date.
            Return banco.Query(Of CadastroCurso)("SELECT Chapa AS Codigo, Digito, Cod, Exercicio, Natureza, CASE natureza WHEN 1 THEN '1 - Carga horária mínima de 30 horas (2,5 pontos)' WHEN 2 THEN '2 - Carga horária mínima de 180 horas (3,0 pontos)' WHEN 3 THEN '3 - Carga horária mínima de 360 horas (6,0 pontos)' WHEN 4 THEN '4 - Cursos de capacitação e/ou aperfeiçoamento (25,0 à 100,0 pontos)' WHEN 5 THEN '5 - Paletra(s) da Semana do Servidor Público (20,0 ou 25,0 pontos cada)' ELSE '' END AS NaturezaDescricao, DtIni, DtFim, Horas, Descricao, Pontos FROM tbcadcurso WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND dtini IS NOT NULL ORDER BY exercicio, dtini", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma,
                    .Codigo = codigo
                       }).ToList

        Catch ex As Exception

            ' On error the result is Nothing, not an empty list.
            MsgBox("Erro ao Listar Cursos!", vbCritical)
            Return Nothing

        End Try

    End Function

    '############# Listar Funcionário ##################

    Public Function ListFuncionario() As List(Of CadastroCurso)

        Try

            ' The INNER JOIN to AFPAI09 adds NOME and drops employees with no matching AFPAI09
            ' row. DISTINCT leaves one row per chapa. These objects carry no Cod, Digito or course
            ' data.
            Return banco.Query(Of CadastroCurso)("SELECT DISTINCT C.Chapa AS Codigo, A9.NOME FROM tbcadcurso C INNER JOIN AFPAI09 A9 ON A9.CODEMP = C.codemp AND A9.CODFIRMA = C.codfirma AND A9.CHAPA = C.chapa WHERE C.codemp = @Empresa AND C.codfirma = @Firma AND C.dtini IS NOT NULL ORDER BY C.CHAPA", New With {
            .Empresa = [Shared].Empresa,
                    .Firma = [Shared].Firma}).ToList

        Catch ex As Exception

            MsgBox("Erro ao Listar Cursos!", vbCritical)
            Return Nothing

        End Try

    End Function

    Public Function Insert(curso As CadastroCurso) As Boolean

        Try

            ' The other values are bound by name from curso's properties. Cod is not in the column
            ' list.
            banco.Execute("INSERT INTO tbcadcurso ( Codemp, Codfirma, Chapa, Digito, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao, Pontos ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @Codigo, @Digito, @Exercicio, @Natureza, @DtIni, @DtFim, @Horas, @Descricao, @Pontos )", curso)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function


    Public Function InsertRelatorio(codigo As Integer, digito As Integer, exercicio As Integer, natureza As Integer) As Boolean

        Try

            ' Writes a placeholder row with null dates, zero hours and no Pontos. Because every
            ' read here requires dtini IS NOT NULL, this row never appears in navigation, lists or
            ' hour totals.
            banco.Execute("INSERT INTO tbcadcurso ( Codemp, Codfirma, Chapa, Digito, Exercicio, Natureza, DtIni, DtFim, Horas, Descricao ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & codigo & ", " & digito & ", " & exercicio & ", " & natureza & ", Null, Null, 0, Null)")
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function
    Public Function Update(curso As CadastroCurso) As Boolean

        Try

            Dim situacao As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            ' The row is found by chapa, digito and cod within company and firm. Those three are
            ' not in the SET list, so they cannot change through Update.
            banco.Execute("UPDATE tbcadcurso SET " & "exercicio = @exercicio, natureza = @natureza, dtini = @dtini, dtfim = @dtfim, horas = @horas, descricao = @descricao, Pontos = @Pontos WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa = @Codigo AND digito = @Digito AND cod = @cod", curso)

            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function Delete(curso As CadastroCurso) As Boolean

        Try

            ' Needs the Cod value that the navigation and GetCadastroCurso queries select. A
            ' CadastroCurso from ListFuncionario has no Cod and so matches no row.
            banco.Execute("DELETE FROM tbcadcurso WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa = @Codigo AND digito = @Digito AND cod = @cod", curso)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function DeleteUpDate(curso As CadastroCurso) As Boolean

        Try

            ' Runs the same statement and key as Delete.
            banco.Execute("DELETE FROM tbcadcurso WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND chapa = @Codigo AND digito = @Digito AND cod = @cod", curso)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function SomaHoras(codigo As Integer, exercicio As Integer, natureza As Integer) As Decimal
        Try

            ' Adds up horas for one employee, year and natureza.
            Return banco.Query(Of Decimal)("Select sum(horas) from tbcadcurso where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio = @exercicio AND natureza = @natureza AND dtini is not null", New With {
            .Empresa = [Shared].Empresa,
            .Firma = [Shared].Firma,
            .Codigo = codigo,
            .exercicio = exercicio,
            .natureza = natureza}).SingleOrDefault

        Catch ex As Exception

            ' Return Nothing in a Decimal function gives 0, so an error looks the same as having
            ' no hours.
            Return Nothing

        End Try
    End Function

    Public Function ContarHoras(codigo As Integer, exercicio As Integer, natureza As Integer) As Integer
        Try

            ' Counts matching course rows rather than adding up hours. It returns 0 on error, the
            ' same as when there are no courses.
            Return banco.Query(Of Integer)("Select count(*) from tbcadcurso where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio = @exercicio AND natureza = @natureza AND dtini is not null", New With {
            .Empresa = [Shared].Empresa,
            .Firma = [Shared].Firma,
            .Codigo = codigo,
            .exercicio = exercicio,
            .natureza = natureza}).SingleOrDefault

        Catch ex As Exception

            Return 0

        End Try
    End Function

    Public Function VerificaHora(codigo As Integer, exercicio As Integer) As List(Of CadastroCurso)
        Try
            ' Fixed to natureza 4. Only Horas is filled in each returned object, one per course,
            ' and all other properties keep their defaults.
            Return banco.Query(Of CadastroCurso)("Select horas from tbcadcurso where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio = @exercicio AND natureza = 4 AND dtini is not null", New With {
            .Empresa = [Shared].Empresa,
            .Firma = [Shared].Firma,
            .Codigo = codigo,
            .exercicio = exercicio}).ToList

        Catch ex As Exception

            Return Nothing

        End Try
    End Function

    Public Function VerificaSemanaServidorHora(codigo As Integer, exercicio As Integer) As List(Of CadastroCurso)

        Try
            ' Fixed to natureza 5. isnull turns a null horas into 0, and Pontos is returned as
            ' stored.
            Return banco.Query(Of CadastroCurso)("Select isnull(horas,0) AS horas, pontos from tbcadcurso where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio = @exercicio AND natureza = 5 AND dtini is not null", New With {
            .Empresa = [Shared].Empresa,
            .Firma = [Shared].Firma,
            .Codigo = codigo,
            .exercicio = exercicio}).ToList

        Catch ex As Exception

            Return Nothing

        End Try

    End Function


End Class
