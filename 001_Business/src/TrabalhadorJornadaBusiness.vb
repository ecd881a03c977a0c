' Keeps one workday record per worker for the current period in TRABALHADORJORNADA, keyed by
' company, branch, year, month and worker code; those values come from the inherited Empresa,
' Firma, Ano and Mes. The check methods tell whether the table has rows for the period or for one
' worker, and CreateTableProfissional builds the table. Insert, Update and GetTrabalhadorJornada
' write and read a single row. All of them depend on Ano and Mes, so a row saved under one period
' is not seen once those values change. Errors are caught and turned into False or Nothing.
Imports Dapper
Public Class TrabalhadorJornadaBusiness
    Inherits Connection

    Public Function VerificaTabelaProfissional() As Boolean
        Try
            ' True means the query ran and found at least one row for the whole period. Zero rows
            ' and a missing table both give False.
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TRABALHADORJORNADA WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "").FirstOrDefault
            Return resultado
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The key is (CODEMP, CODFIRMA, ANO, MES, CHAPA). Any failure
    ''' returns False, including a table that already exists.
    ''' </summary>
    Function CreateTableProfissional() As Boolean
        Try
            ' No method in this class writes or filters on DELETADO, so it stays NULL in every row
            ' inserted here.
            banco.Execute("CREATE TABLE " & _
                          "TRABALHADORJORNADA ( " & _
                          "CODEMP INT NOT NULL, " & _
                          "CODFIRMA INT NOT NULL, " & _
                          "ANO INT NOT NULL, " & _
                          "MES INT NOT NULL, " & _
                          "CHAPA INT NOT NULL, " & _
                          "IDJORNADA INT NOT NULL, " & _
                          "CARTAOPONTO BIT, " & _
                          "HORARIOTRABALHO BIT, " & _
                          "DELETADO BIT, " & _
                          "MAQUINA VARCHAR (50) NOT NULL, " & _
                          "USUARIO VARCHAR (50) NOT NULL, " & _
                          "DATAHORA datetime PRIMARY KEY (CODEMP, CODFIRMA, ANO, MES, CHAPA))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaJornada(codigo As Integer) As Boolean
        Try
            ' The whole key is in the filter, so the count is 0 or 1 and converts to False or
            ' True. An error also gives False, the same answer as no row.
            Return banco.Query(Of Integer)("select count(*) from TrabalhadorJornada where codemp = " & Empresa & _
                                        " and codfirma = " & Firma & _
                                        " and ano = " & Ano & _
                                        " and mes = " & Mes & _
                                        " and chapa = @Codigo", New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Insert(ByVal trabalhadorJornada As TrabalhadorJornada) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' @Codigo, @IDJORNADA, @CARTAOPONTO and @HORARIOTRABALHO come from the properties of
            ' trabalhadorJornada, while the period and audit values are written into the SQL text.
            Dim parametros As New DynamicParameters(trabalhadorJornada)
            parametros.Add("Usuario", Usuario)
            ' The row goes under the current Ano and Mes. Inserting the same worker twice in one
            ' period breaks the key and returns False.
            banco.Execute("INSERT INTO TRABALHADORJORNADA ( CODEMP, CODFIRMA, ANO, MES, CHAPA, IDJORNADA, CARTAOPONTO, HORARIOTRABALHO, MAQUINA, USUARIO, DATAHORA ) " & _
                          "VALUES (" & Empresa & "," & Firma & "," & Ano & "," & Mes & ", @Codigo, @IDJORNADA, @CARTAOPONTO, @HORARIOTRABALHO,'" & Environment.MachineName & "',@Usuario,'" & dataHora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function Update(ByVal trabalhadorJornada As TrabalhadorJornada) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhadorJornada)
            parametros.Add("Usuario", Usuario)
            ' Matches only the row for the current period, so rows for other months keep their
            ' values. When nothing matches it still returns True, because the affected count is
            ' not checked.
            banco.Execute("UPDATE TRABALHADORJORNADA " & _
                          "SET IDJORNADA = @IDJORNADA, " & _
                          "CARTAOPONTO = @CARTAOPONTO, " & _
                          "HORARIOTRABALHO = @HORARIOTRABALHO, " & _
                          "Maquina = '" & Environment.MachineName & "', " & _
                          "Usuario = @Usuario, " & _
                          "Datahora = '" & dataHora & "' " & _
                          "WHERE CODEMP = " & Empresa & " " & _
                          "AND CODFIRMA = " & Firma & " " & _
                          "AND ANO = " & Ano & " " & _
                          "AND MES = " & Mes & " " & _
                          "AND CHAPA = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetTrabalhadorJornada(ByVal codigo As Integer) As TrabalhadorJornada
        Try
            ' Returns Nothing when the worker has no row for the period or the query fails.
            ' DELETADO is not checked, so any stored row is returned.
            Dim resultado = banco.Query(Of TrabalhadorJornada)("SELECT CHAPA AS Codigo, IDJORNADA, CARTAOPONTO, HORARIOTRABALHO FROM TRABALHADORJORNADA " & _
                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", _
                                                               New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = codigo}).FirstOrDefault
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
