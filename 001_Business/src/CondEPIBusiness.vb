' Manages AmbienteTrabalhoEPI rows, which link an IDAmbienteTrabalho to EPI codes in IDEPI. It
' mirrors the activities business class: a table check and create, a List joined to CADEPI for
' descriptions, per-ambiente and per-pair counts, insert, and a soft delete through DELETADO. No
' query filters by company or firm, and failures are caught and returned as False, Nothing or -1.
Imports Dapper
Imports System.Data.SqlClient

Public Class CondEPIBusiness
    Inherits Connection

    Public Function VerificaTabelaAmbienteTrabalhoEPI() As Boolean

        Try

            ' Counts every row in the table. A non-zero count is True, and an empty or missing
            ' table is False because the failing query is caught.
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoEPI").FirstOrDefault

            Return result

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function CreateTableAmbienteTrabalhoEPI() As Boolean

        Try

            ' The key spans ID, IDAmbienteTrabalho and IDEPI, with ID filled by the identity seed.
            ' DELETADO is left NULL for active rows.
            banco.Execute("CREATE TABLE AmbienteTrabalhoEPI ( " &
                          "ID INT NOT NULL IDENTITY (1, 1), " &
                          "IDAmbienteTrabalho bigint, " &
                          "IDEPI INT, " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY ( " &
                          "ID, " &
                          "IDAmbienteTrabalho, " &
                          "IDEPI ))")

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function List(ByVal IDAmbienteTrabalho As String) As List(Of CondEPI)
        Try
            ' The inner join on CADEPI.CODIGO drops links to EPI codes missing from CADEPI. The
            ' label is IDEPI as text, then " - ", then the EPI description.
            Dim retorno = banco.Query(Of CondEPI)("SELECT A.ID, A.IDAmbienteTrabalho, A.IDEPI, " &
                                                                  "CONVERT (VARCHAR(10), A.IDEPI) + ' - ' + C.DESCRICAO AS DescricaoIDEPI " &
                                                                  "FROM AmbienteTrabalhoEPI A " &
                                                                  "INNER JOIN CADEPI C " &
                                                                  "ON C.CODIGO = A.IDEPI " &
                                                                  "WHERE IDAmbienteTrabalho = @IDAmbienteTrabalho AND A.DELETADO IS NULL",
                                                  New With {.IDAmbienteTrabalho = IDAmbienteTrabalho}).ToList
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' Whole-table maximum: Nothing when empty, -1 after an error.
            Dim retorno As Nullable(Of Integer) = banco.Query(Of Nullable(Of Integer))("SELECT MAX(ID) FROM AmbienteTrabalhoEPI").SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    Public Function VerificaCondEPI(ByVal codigo As String)
        Try
            ' Returns an Object holding the count of active EPI links for the ambiente, or False
            ' on error.
            Dim retorno = banco.Query(Of Integer)("SELECT COUNT (IDAmbienteTrabalho) FROM AmbienteTrabalhoEPI WHERE IDAmbienteTrabalho = @Codigo AND DELETADO IS NULL",
                                                  New With {.Codigo = codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaRegistro(ByVal codigo As String, ByVal IDAmbienteTrabalho As String)
        Try
            ' A non-zero count means this IDEPI is already actively linked to the ambiente.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoEPI " &
                                                             "WHERE IDEPI = @Codigo AND IDAmbienteTrabalho = @IDAmbienteTrabalho AND DELETADO IS NULL",
                                                 New With {.codigo = codigo, .IDAmbienteTrabalho = IDAmbienteTrabalho}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(ByVal condEPI As CondEPI) As Boolean
        Try
            ' The timestamp is passed as a DateTime parameter rather than an inlined string, so no
            ' text format or culture is involved.
            Dim datahora As DateTime = Now
            Dim parametros As New DynamicParameters(condEPI)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", datahora)
            banco.Execute("INSERT INTO AmbienteTrabalhoEPI ( " &
                          "IDAmbienteTrabalho, " &
                          "IDEPI, " &
                          "USUARIO, " &
                          "MAQUINA, " &
                          "DATAHORA ) " &
                          "VALUES ( " &
                          "@IDAmbienteTrabalho, " &
                          "@IDEPI, " &
                          "@UsuarioLog, " &
                          "@MaquinaLog, " &
                          "@DataHoraLog )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(ByVal condEPI As CondEPI) As Boolean
        Try
            ' Marks the row deleted by ID only. List and both counts then skip it.
            banco.Execute("UPDATE AmbienteTrabalhoEPI SET DELETADO = 1 WHERE ID = @ID", condEPI)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
