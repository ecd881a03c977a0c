' Records reinstatement events for workers in the TrabalhadorReintegracao table, scoped by the
' inherited Empresa and Firma values. Its key is the identity ID alone, so a worker can have
' several rows, and GetLast picks the newest active one by highest ID. VerificaCodigo, Insert and
' Update address rows by worker code. Every method turns its errors into a return value instead of
' raising them.
Imports Dapper
Public Class TrabalhadorReintegracaoBusiness
    Inherits Connection

    Public Function VerificaTabelaTrabalhadorReintegracao() As Boolean
        Try
            ' True only when the table exists and holds at least one row for the company, across
            ' all of its branches.
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TrabalhadorReintegracao WHERE CODEMP = " & Empresa & "").FirstOrDefault
            Return resultado
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CreateTableTrabalhadorReintegracao() As Boolean
        Try
            ' ID alone is the key, so repeated inserts for the same worker never collide.
            banco.Execute("CREATE TABLE TrabalhadorReintegracao ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT, CODFIRMA INT, Trabalhador bigint, TpReint nvarchar (1), NrProcJud nvarchar (20), NrLeiAnistia nvarchar (13), IndPagtoJuizo nvarchar (1), DataReintegracao datetime, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetLast(ByVal codigo As Integer) As TrabalhadorReintegracao
        Try
            ' ORDER BY ID DESC with FirstOrDefault returns the most recently inserted row whose
            ' DELETADO is NULL. With rows of IDs 4, 9 and 12, where 12 is soft-deleted, it returns
            ' 9.
            Dim resultado = banco.Query(Of TrabalhadorReintegracao)("SELECT ID, Trabalhador AS Codigo, TpReint, NrProcJud, NrLeiAnistia, IndPagtoJuizo, DataReintegracao FROM TrabalhadorReintegracao WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND Trabalhador = @Codigo AND DELETADO IS NULL ORDER BY ID DESC", _
                                         New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault
            Return resultado
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            ' Counts every row of the worker, deleted or not. A failure shows a message and
            ' returns 1, which then reads as an existing record.
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TrabalhadorReintegracao WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND Trabalhador = @Codigo", _
                                      New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).SingleOrDefault
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbCritical)
            Return 1
        End Try
    End Function
    Public Function Insert(ByVal trabalhador As TrabalhadorReintegracao) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' DataReintegracao comes from the object's properties like the other fields, and ID is
            ' filled by the identity column.
            banco.Execute("INSERT INTO TrabalhadorReintegracao ( CODEMP, CODFIRMA, Trabalhador, TpReint, NrProcJud, NrLeiAnistia, IndPagtoJuizo, MAQUINA, USUARIO, DATAHORA, DataReintegracao ) " & _
                          "VALUES ( " & Empresa & ", " & Firma & ", @Codigo, @TpReint, @NrProcJud, @NrLeiAnistia, @IndPagtoJuizo, '" & _
                          Environment.MachineName & "', @Usuario, '" & dataHora & "', @DataReintegracao )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal trabalhador As TrabalhadorReintegracao) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' ID is not in the filter, so every row of the worker in this company and branch gets
            ' the same values, including older and soft-deleted rows. True comes back even when no
            ' row matched.
            banco.Execute("UPDATE TrabalhadorReintegracao SET TpReint = @TpReint, NrProcJud = @NrProcJud, NrLeiAnistia = @NrLeiAnistia, IndPagtoJuizo = @IndPagtoJuizo, Usuario = @Usuario, Maquina = '" & Environment.MachineName & "', Datahora = '" & dataHora & "', DataReintegracao = @DataReintegracao " & _
                          "WHERE CODEMP = " & Empresa & " " & _
                          "AND CODFIRMA = " & Firma & " " & _
                          "AND Trabalhador = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
