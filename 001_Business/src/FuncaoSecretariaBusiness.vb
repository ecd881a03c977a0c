' Reads, counts, sums, inserts and deletes function-to-secretaria rows through Dapper on the
' inherited banco connection, with every query scoped by the inherited Empresa and Firma values.
' VerificaSecretaria checks whether a pairing exists and VerificaSomaVagas totals a function's
' vacancies. Most failures are swallowed and reported by the return value (Nothing, False or -1);
' VerificaSomaVagas rethrows instead.
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class FuncaoSecretariaBusiness
    Inherits Connection

    ''' <summary>
    ''' Joins each row to its Secretaria record on all three keys to build a label, so secretaria 3
    ''' described "Obras" yields "3 - Obras". On error a message box is shown and Nothing is
    ''' returned, so callers must test for Nothing before using the list.
    ''' </summary>
    Public Function GetFuncaoSecretaria(codigo As Integer) As List(Of FuncaoSecretaria)
        Try
            Dim FuncaoSecretaria = banco.Query(Of FuncaoSecretaria)("SELECT F.CODFUN, F.SECRETARIA, F.VAGAS, CONVERT (VARCHAR(10), F.SECRETARIA) + ' - ' + S.Descricao AS DescricaoSecretaria " &
                                                                     "FROM FUNCAOSECRETARIA F " &
                                                                     "INNER JOIN Secretaria S ON S.CodEmp = F.CODEMP AND S.CodFirma = F.CODFIRMA AND S.Secretaria = F.SECRETARIA " &
                                                                     "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.CODFUN = @Codigo " &
                                                                     "ORDER BY F.CODFUN", New With {
                                                   .Empresa = Empresa,
                                                   .Firma = Firma,
                                                   .Codigo = codigo
                                                    }).ToList

            Return FuncaoSecretaria
        Catch ex As Exception
            MsgBox("Erro ao Listar as Função da Secretaria!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns how many rows match the function and secretaria, so zero means the pairing is
    ''' absent.
    ''' </summary>
    Public Function VerificaSecretaria(codigo As Integer, secretaria As Integer) As Integer
        Try
            Dim valor = banco.Query(Of Integer)("SELECT COUNT (*) FROM FuncaoSecretaria " &
                                                "WHERE codemp = " & Empresa & " AND codfirma = " & Firma & " AND CodFun = " & codigo & " AND secretaria = " & secretaria & "").SingleOrDefault

            Return valor
        Catch ex As Exception
            ' The Boolean True becomes -1 as an Integer, which is distinct from the zero returned
            ' when no row matches.
            Return True
        End Try
    End Function

    Public Function VerificaSomaVagas(codigo As String) As Decimal
        Try
            ' ISNULL turns the NULL sum of an empty set into 0, so a function with no rows yields
            ' 0.
            Dim valor = banco.Query(Of Decimal)("SELECT ISNULL(SUM (Vagas), 0) FROM FuncaoSecretaria " &
                                                "WHERE codemp = @Empresa AND codfirma = @Firma AND CodFun = @Codigo",
                                                New With {
                                                    .Empresa = Empresa,
                                                    .Firma = Firma,
                                                    .Codigo = codigo
                                                }).SingleOrDefault

            Return valor
        Catch ex As Exception
            ' A failure is passed on to the caller so it is never read as a zero total.
            Throw
        End Try
    End Function

    Public Function Insert(funcao As FuncaoSecretaria) As Boolean
        Try
            ' Invariant culture keeps the timestamp's separators fixed whatever the machine
            ' locale, because the timestamp is spliced into the SQL as text.
            Dim DataHora As String = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' CODFUN, SECRETARIA and VAGAS are bound from funcao's properties, and Usuario is
            ' added alongside them.
            Dim parametros As New DynamicParameters(funcao)
            parametros.Add("Usuario", Usuario)

            banco.Execute("INSERT INTO FUNCAOSECRETARIA ( " &
                          " CODEMP, " &
                          " CODFIRMA, " &
                          " CODFUN, " &
                          " SECRETARIA, " &
                          " VAGAS, " &
                          " Usuario, " &
                          " Maquina, " &
                          " DataHora " &
                          " ) " &
                          " VALUES ( " &
                          " '" & Empresa & "', " &
                          " '" & Firma & "', " &
                          " @CODFUN, " &
                          " @SECRETARIA, " &
                          " @VAGAS, " &
                          " @Usuario, " &
                          " '" & Environment.MachineName & "', " &
                          " '" & DataHora & "' " &
                          " ) ",
                 parametros)

            Return True
        Catch ex As Exception
            ' Any failure is swallowed and reported only as False.
            Return False
        End Try
    End Function


    Public Function Delete(funcao As FuncaoSecretaria) As Boolean
        Try

            ' Removes every row of this company and firm that matches funcao's CODFUN and
            ' SECRETARIA. Other pairings of the same function are left in place.
            banco.Execute("DELETE FROM FuncaoSecretaria WHERE CODEMP = " & Empresa & " " &
                          "AND CODFIRMA = " & Firma & " " &
                          "AND CodFun = @CODFUN " &
                          "AND SECRETARIA = @SECRETARIA",
                           funcao)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
