' Manages the Laboratorios table with soft deletion: DeleteUpdate sets DELETADO to 1, and every
' read filters on DELETADO IS NULL, so deleted rows disappear from lists, lookups and navigation.
' Insert and Update also stamp the logged user, the machine name and the current time on each
' write. GetFirst, GetLast, GetPrevious and GetNext step through active rows in ID order for
' record-by-record browsing. Failures return False or Nothing, and some also show a message box.
Imports System.Data.OleDb
Imports Dapper
Imports MySql.Data.MySqlClient
Public Class CadastroLaboratorioBusiness
    Inherits Connection
    Public Function VerificaTabelaLaboratorios() As Boolean
        Try
            ' Any exception, such as a missing table, is caught below and reported as False, the
            ' same as an empty result.
            Dim quantidade As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Laboratorios WHERE CODEMP = " & Empresa & "").FirstOrDefault
            If quantidade <> 0 Then Return True Else Return False
        Catch
            Return False
        End Try
    End Function

    Public Function CreateTableLaboratorios() As Boolean
        Try
            ' IDENTITY(1, 1) numbers IDs from 1 upward. DELETADO is left NULL for active rows.
            ' MAQUINA and USUARIO are NOT NULL, so every insert must supply them. This fails, and
            ' returns False, if the table already exists.
            banco.Execute("CREATE TABLE Laboratorios ( ID INT NOT NULL IDENTITY (1, 1), CNPJ nvarchar (14), RazaoSocial nvarchar (255), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch
            Return False
        End Try
    End Function
    Public Function VerificaCNPJ(CNPJ As String) As Integer
        Try
            ' Counts only active rows, so a CNPJ from a soft-deleted laboratory can be registered
            ' again. On error it returns 1, the same answer as one existing match.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM Laboratorios WHERE DELETADO IS NULL AND CNPJ = @CNPJ", New With {.CNPJ = CNPJ}, Nothing, True).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar CNPJ!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function Insert(Laboratorio As CadastroLaboratorio) As Boolean
        Try
            ' Invariant culture gives the form yyyy-MM-ddTHH:mm:ss regardless of regional
            ' settings.
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters exposes the laboratory's properties as @CNPJ and @RazaoSocial, and
            ' the extra UsuarioLogado parameter carries the inherited Usuario.
            Dim parametros As New DynamicParameters(Laboratorio)
            parametros.Add("UsuarioLogado", Usuario)
            banco.Execute("INSERT INTO Laboratorios ( CNPJ, RazaoSocial, USUARIO, MAQUINA, DATAHORA ) VALUES ( @CNPJ, @RazaoSocial, @UsuarioLogado, '" & System.Environment.MachineName & "', '" & data & "' )", parametros)
            Return True
        Catch
            Return False
        End Try
    End Function
    Public Function Update(Laboratorio As CadastroLaboratorio) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(Laboratorio)
            parametros.Add("UsuarioLogado", Usuario)
            ' Overwrites the audit columns with the current user, machine and time. The row is
            ' chosen by the object's ID.
            banco.Execute("UPDATE Laboratorios SET CNPJ = @CNPJ, RazaoSocial = @RazaoSocial, USUARIO = @UsuarioLogado, MAQUINA = '" & System.Environment.MachineName & "', DATAHORA = '" & data & "' WHERE ID = @ID", parametros)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(Laboratorio As CadastroLaboratorio) As Boolean
        Try
            ' Soft delete: the row stays in the table but drops out of every DELETADO IS NULL
            ' query in this class.
            banco.Execute("UPDATE Laboratorios SET DELETADO = 1 WHERE ID = @ID", Laboratorio)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of CadastroLaboratorio)
        Try
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE DELETADO IS NULL ORDER BY ID ").ToList
        Catch
            Return Nothing
        End Try
    End Function
    Public Function GetLaboratorio(CNPJ As String) As CadastroLaboratorio
        Try
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE CNPJ = @CNPJ AND DELETADO IS NULL", New With {.CNPJ = CNPJ}, Nothing, True).FirstOrDefault
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As CadastroLaboratorio
        Try
            ' The highest active ID comes first, so FirstOrDefault returns the newest row, or
            ' Nothing when the table has no active rows.
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE DELETADO IS NULL ORDER BY ID DESC").FirstOrDefault
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As CadastroLaboratorio
        Try
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE DELETADO IS NULL ORDER BY ID ASC").FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As String) As CadastroLaboratorio
        Try
            ' Takes the nearest active ID below codigo. With active IDs 2, 5 and 9, codigo "5"
            ' returns ID 2, and codigo "2" returns Nothing.
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE DELETADO IS NULL AND ID < @codigo ORDER BY ID DESC", New With {.codigo = codigo}, Nothing, True).FirstOrDefault
        Catch
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As String) As CadastroLaboratorio
        Try
            ' Takes the nearest active ID above codigo. With active IDs 2, 5 and 9, codigo "9"
            ' returns Nothing.
            Return banco.Query(Of CadastroLaboratorio)("SELECT ID, CNPJ, RazaoSocial FROM Laboratorios WHERE DELETADO IS NULL AND ID > @codigo ORDER BY ID ASC", New With {.codigo = codigo}, Nothing, True).FirstOrDefault
        Catch
            MsgBox("Erro ao carregar proximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(CNPJ As String)
        Try
            ' Returns an untyped row holding ID and RazaoSocial. SingleOrDefault throws when two
            ' active rows share the CNPJ, which is caught here as a message and Nothing.
            Return banco.Query("SELECT ID, RazaoSocial FROM Laboratorios WHERE CNPJ = @CNPJ AND DELETADO IS NULL", New With {.CNPJ = CNPJ}, Nothing, True).SingleOrDefault
        Catch
            MsgBox("Erro ao carregar nome!", MsgBoxStyle.Critical, "GetNome")
            Return Nothing
        End Try
    End Function
    Public Function GetLaboratorioCNPJ(ID As String) As CadastroLaboratorio
        Try
            ' Only CNPJ is selected, so the returned object's other properties keep their
            ' defaults.
            Return banco.Query(Of CadastroLaboratorio)("SELECT CNPJ FROM Laboratorios WHERE ID = @ID AND DELETADO IS NULL", New With {.ID = ID}, Nothing, True).FirstOrDefault
        Catch
            Return Nothing
        End Try
    End Function
End Class
