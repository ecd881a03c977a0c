' Manages RespRegAmb rows, each linking a health professional ID to a period from DataInicio to
' DataTermino for the company held in Empresa. VerificaTabelaRespRegAmb reports whether the
' company has any rows, and CreateTableRespRegAmb builds the table. Rows are never physically
' removed. DeleteUpdate sets DELETADO = 1, and List, VerificaID and VerificaRegistro only see rows
' where DELETADO is NULL. Insert leaves ID to the identity column and DELETADO unset, so every new
' row starts active.
Imports Dapper

Public Class RespRegAmbBusiness
    Inherits Connection
    Public Sub New()
        MyBase.New()
    End Sub
    Public Function VerificaTabelaRespRegAmb() As Boolean
        Try
            ' Returns False both when the company has no rows and when the query fails, for
            ' example if the table does not exist.
            Dim teste = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespRegAmb WHERE CODEMP = " & Empresa & "").FirstOrDefault()
            If teste = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CreateTableRespRegAmb() As Boolean
        Try
            ' ID is an identity starting at 1 and stepping by 1. MAQUINA and USUARIO are NOT NULL,
            ' so every insert must supply them. If the table already exists, CREATE fails and the
            ' method returns False.
            banco.Execute("CREATE TABLE RespRegAmb ( ID INT NOT NULL IDENTITY (1, 1), " &
                          "CODEMP INT NOT NULL, IDProfissionalSaude INT, DataInicio datetime, " &
                          "DataTermino datetime, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' Returns the highest ID among this company's rows, or Nothing if it has none. ID
            ' itself is an identity shared by all companies.
            Dim CODIGO = banco.Query(Of Nullable(Of Integer))("SELECT MAX(ID) FROM RespRegAmb WHERE CODEMP = " & Empresa & "").SingleOrDefault()
            Return CODIGO
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function List() As List(Of RespRegAmb)
        Try
            ' The inner join drops any row whose professional ID has no match in
            ' ProfissionalSaude. NomeProfissionalSaude joins the ID and the name, so ID 12 gives
            ' "12 - " followed by the name.
            Dim lista = banco.Query(Of RespRegAmb)("SELECT R.ID, R.IDProfissionalSaude, R.DataInicio, R.DataTermino, " &
                                                  "CONVERT ( VARCHAR (10), R.IDProfissionalSaude ) + ' - ' + P.NOME AS NomeProfissionalSaude " &
                                                  "FROM RespRegAmb R INNER JOIN ProfissionalSaude P ON P.ID = R.IDProfissionalSaude " &
                                                  "WHERE R.CODEMP = @Empresa AND R.DELETADO IS NULL",
                                                  New With {.Empresa = Empresa}).ToList()
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal responsavel As RespRegAmb) As Boolean
        Try
            Dim data As String
            ' Uses the invariant ISO-style timestamp, so the text does not depend on the machine's
            ' culture.
            data = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("UsuarioLogado", Usuario)
            ' CODEMP comes from Empresa. ID and DELETADO are omitted, so the identity and NULL
            ' (active) apply.
            banco.Execute("INSERT INTO RespRegAmb ( CODEMP, IDProfissionalSaude, " &
                          "DataInicio, DataTermino, USUARIO, MAQUINA, DATAHORA ) VALUES " &
                          "( " & Empresa & ", @IDProfissionalSaude, @DataInicio, @DataTermino, @UsuarioLogado, '" & Environment.MachineName & "', '" & data & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal responsavel As RespRegAmb) As Boolean
        Try
            Dim data As String
            data = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("UsuarioLogado", Usuario)
            ' The WHERE clause needs both the company and the ID, so a row from another company is
            ' never changed. DELETADO is left as it was.
            banco.Execute("UPDATE RespRegAmb SET IDProfissionalSaude = @IDProfissionalSaude, " &
                          "DataInicio = @DataInicio, DataTermino = @DataTermino, USUARIO = @UsuarioLogado, MAQUINA = '" & Environment.MachineName & "', " &
                          "DATAHORA = '" & data & "' WHERE CODEMP = " & Empresa & " AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(ByVal responsavel As RespRegAmb) As Boolean
        Try
            ' Soft delete, matched on ID alone. The row stays in the table but disappears from
            ' List and from both checks.
            banco.Execute("UPDATE RespRegAmb SET DELETADO = 1 WHERE ID = @ID", responsavel)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaID(ByVal ID As Integer) As Integer
        Try
            ' Counts active rows with this ID. A failure returns 1, so the row is treated as
            ' existing.
            Dim teste = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespRegAmb WHERE DELETADO IS NULL AND ID = @ID",
                                             New With {.ID = ID}).SingleOrDefault()
            Return teste
        Catch ex As Exception
            MsgBox("Erro ao verificar!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function VerificaRegistro(ByVal ID As Integer, ByVal DataInicio As Date, ByVal DataTermino As String) As Integer
        Try
            ' The end date matches when it is equal, or when the stored value is NULL and the
            ' argument is null or empty. For example, stored NULL and argument "" gives ISNULL('',
            ' '') = '', so the row is counted. A failure returns -1 here, unlike the 1 returned by
            ' VerificaID.
            Dim teste = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespRegAmb WHERE ID = @ID AND DataInicio = @DataInicio AND (DataTermino = @DataTermino OR (DataTermino IS NULL AND ISNULL(@DataTermino, '') = '')) AND DELETADO IS NULL",
                                             New With {.id = ID, .datainicio = DataInicio, .DataTermino = DataTermino}).SingleOrDefault()
            Return teste
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Class
