' Reads and writes the day rows of a work journey in the JORNADAHORARIO table. Each row ties a
' journey and a day code to a schedule in HORARIO. Every statement is limited to the current
' Empresa and firma values. Removal is a soft delete that sets DELETADO, so the reads that filter
' on DELETADO IS NULL stop returning the row. The table must already exist for the other methods
' to work, and their failures are caught and returned as False, -1 or Nothing instead of being
' raised.
Imports System.Data.SqlClient
Imports Dapper

Public Class JornadaHorarioBusiness
    Inherits Connection

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Counts all rows for the current company and firm. The Integer count is converted to the
    ''' Boolean result, so any nonzero count gives True, while zero or a failed query, such as one
    ''' on a missing table, gives False.
    ''' </summary>
    Public Function VerificaTabelaJornadaHorario() As Boolean

        Try

            Dim Contador As Integer = (From c In banco.Query(Of Integer)("SELECT COUNT(*) FROM JORNADAHORARIO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & firma & "")).FirstOrDefault()

            Return Contador

        Catch ex As Exception

            Return False

        End Try

    End Function
    ''' <summary>
    ''' Builds the table with an identity ID and a composite primary key. Returns False when the
    ''' statement fails, and that includes running it when the table already exists.
    ''' </summary>
    Public Function CreateTableJornadaHorario() As Boolean
        Try


            banco.Execute("CREATE TABLE JORNADAHORARIO ( ID INT NOT NULL IDENTITY (1, 1)," &
                          "CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, IDJORNADA INT, DIA INT NOT NULL, DiaDescricao VARCHAR (50), " &
                          "IDHORARIO INT NOT NULL, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime " &
                          "PRIMARY KEY (ID, CODEMP, CODFIRMA, IDJORNADA, IDHORARIO, DIA ))")


            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Inserts one active row for the current company and firm, taking IDJORNADA, DIA, DiaDescricao
    ''' and IDHORARIO from the entity. ID is filled by the identity column, and DELETADO stays null,
    ''' so the active-row filters count the new row.
    ''' </summary>
    Public Function Insert(jornadaHorario As JornadaHorario) As Boolean
        Try
            Dim DataAtual As String
            ' ISO 8601 text, which the server reads the same under any date format.
            DataAtual = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Turns the entity's properties into @ parameters and adds @UsuarioLogado, which is
            ' sent as an empty string when Usuario is Nothing, since the USUARIO column rejects
            ' nulls.
            Dim parametros As New DynamicParameters(jornadaHorario)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            banco.Execute("INSERT INTO JORNADAHORARIO" &
                          " ( " &
                          "CODEMP, CODFIRMA, IDJORNADA, DIA, DiaDescricao,IDHORARIO,Usuario, Maquina, DataHora" &
                          " ) " &
                          "VALUES" &
                          " ( " &
                          "" & Empresa & ", " & firma & ", @IDJORNADA, @DIA, @DiaDescricao, @IDHORARIO, " &
                          "@UsuarioLogado, " &
                          "'" & Environment.MachineName & "', " &
                          "'" & DataAtual & "'" &
                          " )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites DIA, DiaDescricao and the user, machine and time stamp on every row of the current
    ''' company and firm that has the entity's IDJORNADA and IDHORARIO. There is no DELETADO filter,
    ''' so soft-deleted rows with that pair are changed as well. If no row matches, nothing changes
    ''' but the method still returns True.
    ''' </summary>
    Public Function Update(jornadaHorario As JornadaHorario) As Boolean
        Try
            Dim DataAtual As String
            DataAtual = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(jornadaHorario)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            banco.Execute("UPDATE JORNADAHORARIO SET " &
                          "DIA = @DIA, " &
                          "DiaDescricao = @DiaDescricao, " &
                          "Usuario = @UsuarioLogado, " &
                          "Maquina = '" & Environment.MachineName & "', " &
                          "Datahora = '" & DataAtual & "' WHERE " &
                          "CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND IDJORNADA = @IDJORNADA AND IDHORARIO = @IDHORARIO", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the row matching ID, IDJORNADA and IDHORARIO with DELETADO = 1. The entity itself is
    ''' the parameter object, so it must carry all three values. After this, List, ListRelatorio and
    ''' VerificaRegistro no longer see the row.
    ''' </summary>
    Public Function Delete(jornadaHorario As JornadaHorario) As Boolean
        Try

            banco.Execute("UPDATE JORNADAHORARIO SET DELETADO = 1 WHERE " &
                          "CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND IDJORNADA = @IDJORNADA AND IDHORARIO = @IDHORARIO AND ID = @ID", jornadaHorario)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the active rows for a journey and day. For example, if journey 3 has an active row
    ''' with DIA 1, then IdJornada 3 and DIA 1 give 1. A failed query gives -1, which keeps an error
    ''' apart from an absent row (0).
    ''' </summary>
    Public Function VerificaRegistro(IdJornada As Integer, IdHorario As Integer, DIA As Integer) As Integer
        Try


            Dim Contador As Integer = (From c In banco.Query(Of Integer)("SELECT COUNT(*) " &
                                                                        "FROM " &
                                                                        "JORNADAHORARIO " &
                                                                        "WHERE " &
                                                                        "CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND IdJornada = @IdJornada " &
                                                                        " AND DIA = @DIA AND DELETADO IS NULL",
                                                                        New With {.IdJornada = IdJornada, .DIA = DIA})).SingleOrDefault()

            Return Contador

        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns one journey's active day rows ordered by DIA, joined with the journey's description
    ''' and type and the schedule's times. The WHERE tests JH columns, so a journey with no active
    ''' rows gives an empty list. A row whose IDHORARIO has no HORARIO match still appears, with
    ''' null times. Returns Nothing on failure.
    ''' </summary>
    Public Function List(IDJORNADA As Integer) As List(Of JornadaHorario)
        Try
            Dim Lista As List(Of JornadaHorario)
            Lista = banco.Query(Of JornadaHorario)("SELECT JH.ID,JH.IDJORNADA, j.DESCRICAO, J.TIPOJORNADA, J.TIPOJORNADADESCRICAO, " &
                                             "JH.DIA, JH.DiaDescricao, JH.IDHORARIO, H.ENTRADA, H.SAIDA, H.INICIOIntervalo, H.FIMIntervalo " &
                                             "FROM JORNADA J " &
                                             "LEFT JOIN JORNADAHORARIO JH ON JH.CODEMP = J.CODEMP AND JH.CODFIRMA = J.CODFIRMA AND JH.IDJORNADA = J.ID " &
                                             "LEFT JOIN HORARIO H ON H.CODEMP = JH.CODEMP AND H.CODFIRMA = JH.CODFIRMA AND H.ID = JH.IDHORARIO " &
                                             "WHERE J.CODEMP = @EMPRESA AND J.CODFIRMA = @FIRMA AND JH.IDJORNADA = @IDJORNADA AND JH.DELETADO IS NULL " &
                                             "ORDER BY JH.DIA",
                                             New With {.EMPRESA = Empresa,
                                                      .FIRMA = firma,
                                                      .IDJORNADA = IDJORNADA}).ToList()
            Return Lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every journey of the company and firm with its active day rows, ordered by IDHORARIO.
    ''' A journey that has no JORNADAHORARIO rows keeps one row from the LEFT JOIN with all JH
    ''' fields null, because JH.DELETADO IS NULL is then true.
    ''' </summary>
    Public Function ListRelatorio() As List(Of JornadaHorario)
        Try
            Dim Lista As List(Of JornadaHorario)
            Lista = banco.Query(Of JornadaHorario)("SELECT JH.IDJORNADA, j.DESCRICAO, J.TIPOJORNADA, J.TIPOJORNADADESCRICAO, " &
                                             "JH.DIA, JH.DiaDescricao,JH.IDHORARIO, H.ENTRADA, H.SAIDA, H.INICIOIntervalo, H.FIMIntervalo " &
                                             "FROM JORNADA J " &
                                             "LEFT JOIN JORNADAHORARIO JH ON JH.CODEMP = J.CODEMP AND JH.CODFIRMA = J.CODFIRMA AND JH.IDJORNADA = J.ID " &
                                             "LEFT JOIN HORARIO H ON H.CODEMP = JH.CODEMP AND H.CODFIRMA = JH.CODFIRMA AND H.ID = JH.IDHORARIO " &
                                             "WHERE J.CODEMP = @EMPRESA AND J.CODFIRMA = @FIRMA " &
                                             " AND JH.DELETADO IS NULL " &
                                             "ORDER BY JH.IDHORARIO",
                                             New With {.EMPRESA = Empresa,
                                                      .FIRMA = firma}).ToList()
            Return Lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the day choices, with Codigo as the value and Descricao as the label. Codes 1 to 5
    ''' cover Monday to Friday, then they jump to 8, 9 and 10, so from Saturday on the label number
    ''' differs from Codigo: Sabado is labelled 6 but has Codigo 8. If building fails, the function
    ''' ends without a Return and gives Nothing.
    ''' </summary>
    Public Function AlimentaHorario() As List(Of ComboBox)
        Dim ListaDias As List(Of ComboBox)
        Try
            ListaDias = New List(Of ComboBox)
            ListaDias.Add(New ComboBox With {.Codigo = 1, .Descricao = "1 - Segunda-Feira"})
            ListaDias.Add(New ComboBox With {.Codigo = 2, .Descricao = "2 - Terça-Feira"})
            ListaDias.Add(New ComboBox With {.Codigo = 3, .Descricao = "3 - Quarta-Feira"})
            ListaDias.Add(New ComboBox With {.Codigo = 4, .Descricao = "4 - Quinta-Feira"})
            ListaDias.Add(New ComboBox With {.Codigo = 5, .Descricao = "5 - Sexta-Feira"})
            ListaDias.Add(New ComboBox With {.Codigo = 8, .Descricao = "6 - Sabado"})
            ListaDias.Add(New ComboBox With {.Codigo = 9, .Descricao = "7 - Domingo"})
            ListaDias.Add(New ComboBox With {.Codigo = 10, .Descricao = "8 - Dia Variável"})

            Return ListaDias

        Catch ex As Exception

        End Try
    End Function

End Class
