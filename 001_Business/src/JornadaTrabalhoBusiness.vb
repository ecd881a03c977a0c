' Manages work journeys in the JORNADA table for the current Empresa and firma. It creates and
' alters the table, moves through records by ID, looks records up, and inserts, updates and
' soft-deletes them. Navigation and lookups skip rows with DELETADO set, while GeraCodigo's
' MAX(ID) still counts them. The CREATE TABLE statement has no horNoturno column, yet every read
' and write here uses it, so AlteraTableJORNADA must run after CreateTableJornada before the other
' queries can succeed. Failures are caught and turned into False, 0, -1, an empty string or
' Nothing, some after showing a message box.
Imports Dapper
Public Class JornadaTrabalhoBusiness
    Inherits Connection

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Counts the journeys of the current company and firm, soft-deleted ones included. A failed
    ''' query also gives 0, so to the caller a missing table looks the same as an empty one.
    ''' </summary>
    Public Function VerificaTabelaJornada() As Integer
        Try


            Dim Contador As Integer = (From c In banco.Query(Of Integer)("SELECT COUNT(*) FROM JORNADA WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & firma & "")).SingleOrDefault()

            Return Contador

        Catch ex As Exception

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Adds the horNoturno bit column that the SELECT, INSERT and UPDATE statements below depend
    ''' on. Returns False when the statement fails, including when the column already exists.
    ''' </summary>
    Public Function AlteraTableJORNADA() As Boolean
        Try

            banco.Execute("ALTER TABLE JORNADA ADD horNoturno bit")

            Return True

        Catch ex As Exception

            Return False

        End Try
    End Function

    ''' <summary>
    ''' Creates JORNADA keyed by company, firm and identity ID, without horNoturno. Returns False on
    ''' any failure, including when the table already exists.
    ''' </summary>
    Public Function CreateTableJornada() As Boolean
        Try

            banco.Execute("CREATE TABLE JORNADA ( " &
                          "CODEMP INT Not NULL, " &
                          "CODFIRMA INT Not NULL, " &
                          "ID INT Not NULL IDENTITY (1, 1), " &
                          "DESCRICAO VARCHAR (255) Not NULL, TIPOJORNADA INT Not NULL, " &
                          "TIPOJORNADADESCRICAO VARCHAR (100) , " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) Not NULL, " &
                          "USUARIO VARCHAR (50) Not NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY (CODEMP, CODFIRMA, ID))")


            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gets the active journey with the highest ID, or Nothing when there is none or the query
    ''' fails. Unlike GetFirst, GetNext and GetPrevious, it shows no message on error.
    ''' </summary>
    Public Function GetLast() As JornadaTrabalho
        Dim jornadaTrabalho As JornadaTrabalho
        Try
            jornadaTrabalho = banco.Query(Of JornadaTrabalho)("Select ID,Descricao,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                              " FROM JORNADA" &
                                                              " WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And DELETADO Is NULL" &
                                                              " ORDER BY ID DESC",
                                                              New With {.EMPRESA = Empresa,
                                                                        .FIRMA = firma}).FirstOrDefault()
            Return jornadaTrabalho
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gets the active journey with the lowest ID. Returns Nothing when the company and firm have
    ''' no active journey.
    ''' </summary>
    Public Function GetFirst() As JornadaTrabalho
        Try
            Dim jornadaTrabalho As JornadaTrabalho
            jornadaTrabalho = banco.Query(Of JornadaTrabalho)("Select ID,DESCRICAO,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                              " FROM JORNADA" &
                                                              " WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And DELETADO Is NULL" &
                                                              " ORDER BY ID",
                                                              New With {.EMPRESA = Empresa,
                                                                        .FIRMA = firma}).FirstOrDefault()
            Return jornadaTrabalho
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gets the first active ID above codigo, stepping over gaps left by deletes. With active IDs
    ''' 2, 5 and 7, codigo 5 gives 7, and codigo 7 gives Nothing, which tells the caller it has
    ''' reached the end.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As JornadaTrabalho
        Try
            Dim jornadaTrabalho As JornadaTrabalho
            jornadaTrabalho = banco.Query(Of JornadaTrabalho)("Select ID,DESCRICAO,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                              " FROM JORNADA" &
                                                              " WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And DELETADO Is NULL And ID > @CODIGO" &
                                                              " ORDER BY ID ASC",
                                                              New With {.EMPRESA = Empresa,
                                                                        .FIRMA = firma,
                                                                        .CODIGO = codigo}).FirstOrDefault()
            Return jornadaTrabalho
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like GetNext in the other direction, taking the largest active ID below codigo. With
    ''' active IDs 2, 5 and 7, codigo 5 gives 2, and codigo 2 gives Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As JornadaTrabalho
        Dim jornadaTrabalho As JornadaTrabalho
        Try
            jornadaTrabalho = banco.Query(Of JornadaTrabalho)("Select ID,DESCRICAO,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                              " FROM JORNADA" &
                                                              " WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And DELETADO Is NULL And ID < @CODIGO" &
                                                              " ORDER BY ID DESC",
                                                              New With {.EMPRESA = Empresa,
                                                                        .FIRMA = firma,
                                                                        .CODIGO = codigo}).FirstOrDefault()
            Return jornadaTrabalho
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the description of an active journey. It gives Nothing when no active row has that
    ''' ID, and an empty string after a message when the query fails, so callers must handle both
    ''' results.
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim Nome As String
            Nome = banco.Query(Of String)("SELECT DESCRICAO FROM JORNADA" &
                                          " WHERE CODEMP = @EMPRESA And CODFIRMA = @FIRMA And DELETADO Is NULL And ID = @CODIGO",
                                          New With {.EMPRESA = Empresa,
                                                    .FIRMA = firma,
                                                    .CODIGO = codigo}).FirstOrDefault()
            Return Nome
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição da Jornada!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the current highest ID, soft-deleted rows included, not a new one. With IDs 1 to 4
    ''' where 4 is deleted, it still gives 4. A company and firm with no rows gives Nothing, because
    ''' MAX over no rows is NULL. A failure gives -1 after a message.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try

            Dim Cod As Integer? = (From c In banco.Query(Of Integer?)("Select MAX(ID)" &
                                                                      " FROM JORNADA" &
                                                                      " WHERE CODEMP = " & Empresa & " And CODFIRMA = " & firma & "")).SingleOrDefault()

            Return Cod
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function Insert(jornadaTrabalho As JornadaTrabalho) As Boolean
        Try
            Dim DataAtual As String
            DataAtual = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(jornadaTrabalho)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            banco.Execute("INSERT INTO JORNADA" &
                          " (CODEMP,CODFIRMA,DESCRICAO,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno,Usuario,Maquina,DataHora)" &
                          "values" &
                          "(" & Empresa & "," & firma & ",@DESCRICAO,@TIPOJORNADA,@TIPOJORNADADESCRICAO,@horNoturno,@UsuarioLogado,'" & Environment.MachineName & "','" & DataAtual & "' )", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the description, type, night flag and audit fields of the row with the entity's
    ''' ID. There is no DELETADO filter, so a soft-deleted journey is updated too, and True comes
    ''' back even when no row matches.
    ''' </summary>
    Public Function Update(jornadaTrabalho As JornadaTrabalho) As Boolean
        Try
            Dim DataAtual As String
            DataAtual = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(jornadaTrabalho)
            parametros.Add("UsuarioLogado", If(Usuario, ""))
            banco.Execute("UPDATE JORNADA SET DESCRICAO = @DESCRICAO," &
                          "TIPOJORNADA = @TIPOJORNADA," &
                          "TIPOJORNADADESCRICAO = @TIPOJORNADADESCRICAO," &
                          "horNoturno = @horNoturno, " &
                          "Usuario = @UsuarioLogado, " &
                              "Maquina = '" & Environment.MachineName & "', " &
                              "Datahora = '" & DataAtual & "'" &
                          " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND ID = @ID", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft-deletes by the entity's ID, using the entity as the parameter object. The
    ''' JORNADAHORARIO rows that point to this journey are not touched here.
    ''' </summary>
    Public Function Delete(jornadaTrabalho As JornadaTrabalho) As Boolean
        Try

            banco.Execute("UPDATE JORNADA" &
                          " SET DELETADO = 1" &
                          " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND ID = @ID", jornadaTrabalho)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when an active journey has that ID, 0 when it is missing or deleted, and -1 when
    ''' the query fails.
    ''' </summary>
    Public Function VerificaRegistro(codigo As Integer) As Integer
        Try


            Dim Contador As Integer = (From c In banco.Query(Of Integer)("SELECT COUNT(*)" &
                                                                        " FROM JORNADA" &
                                                                        " WHERE " &
                                                                        " CODEMP = " & Empresa & " AND CODFIRMA = " & firma & " AND ID = @codigo AND DELETADO IS NULL",
                                                                         New With {.codigo = codigo})).SingleOrDefault()

            Return Contador

        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Loads one active journey by ID. Returns Nothing when it is absent, deleted, or the query
    ''' fails.
    ''' </summary>
    Public Function GetJornadaTrabalho(codigo As Integer) As JornadaTrabalho
        Dim jornadaTrabalho As JornadaTrabalho
        Try
            jornadaTrabalho = banco.Query(Of JornadaTrabalho)("SELECT ID,Descricao,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                              " FROM JORNADA" &
                                                              " WHERE CODEMP = @EMPRESA AND" &
                                                              " CODFIRMA = @FIRMA AND" &
                                                              " DELETADO IS NULL AND ID = @CODIGO" &
                                                              " ORDER BY ID DESC",
                                                              New With {.EMPRESA = Empresa,
                                                              .FIRMA = firma,
                                                              .CODIGO = codigo}).FirstOrDefault()
            Return jornadaTrabalho
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns all active journeys ordered by ID. The list is empty when there are none, and the
    ''' result is Nothing on failure.
    ''' </summary>
    Public Function List() As List(Of JornadaTrabalho)
        Try
            Dim Lista As List(Of JornadaTrabalho)
            Lista = banco.Query(Of JornadaTrabalho)("SELECT ID,Descricao,TIPOJORNADA,TIPOJORNADADESCRICAO,horNoturno" &
                                                    " FROM JORNADA" &
                                                    " WHERE" &
                                                    " CODEMP = @EMPRESA AND" &
                                                    " CODFIRMA = @FIRMA AND" &
                                                    " DELETADO IS NULL" &
                                                    " ORDER BY ID",
                                                    New With {.EMPRESA = Empresa,
                                                              .FIRMA = firma}).ToList()
            Return Lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
