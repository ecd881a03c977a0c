' Stores and reads internship data in the TrabalhadorEstagio table, one row per worker code within
' each company and branch, using the banco connection and the Empresa, Firma and Usuario values
' inherited from Connection. VerificaTabelaTrabalhadorEstagio and CreateTableTrabalhadorEstagio
' check for the table and build it. VerificaCodigo tells whether a row exists for a code, GetLast
' loads the active row, and Insert or Update writes it. Every method catches its own exceptions
' and turns them into a plain return value instead of raising them. Insert and Update stamp each
' row with the machine name, the user and the current time.
Imports Dapper
Public Class TrabalhadorEstagioBusiness
    Inherits Connection

    Public Function VerificaTabelaTrabalhadorEstagio() As Boolean
        Try
            ' Returns True only when the query succeeds and finds at least one row for the
            ' company. The Integer count converts to Boolean, so 0 gives False and 3 gives True. A
            ' missing table throws and also gives False, so an empty table and an absent one look
            ' the same.
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TrabalhadorEstagio WHERE CODEMP = " & Empresa & "").FirstOrDefault
            Return resultado
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CreateTableTrabalhadorEstagio() As Boolean
        Try
            ' Any failure returns False, including a table that already exists. ID is an identity
            ' column, but the key is (CODEMP, CODFIRMA, CHAPA), so each worker code holds one row
            ' per company and branch.
            banco.Execute("CREATE TABLE TrabalhadorEstagio ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT, CODFIRMA INT, CHAPA INT, NaturezaEst nvarchar (1), NivelEst nvarchar (1), AreaAtu nvarchar (50), NumeroApol nvarchar (30), DataPrevTerm DATE, CNPJEns nvarchar (14), RazaoEns nvarchar (100), EnderecoEns nvarchar (100), NumeroEns nvarchar (10), BairroEns nvarchar (90), CEPEns nvarchar (8), CodMunEns bigint, UFEns nvarchar (2), CNPJAg nvarchar (14), RazaoAg nvarchar (100), EnderecoAg nvarchar (100), NumeroAg nvarchar (10), BairroAg nvarchar (90), CEPAg nvarchar (8), CodMunAg bigint, UFAg nvarchar (2), CPFSup nvarchar (11), NomeSup nvarchar (70), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (CODEMP, CODFIRMA, Chapa))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetLast(ByVal codigo As Integer) As TrabalhadorEstagio
        Try
            ' The filter fixes CHAPA, which is in the key, so at most one row matches and the
            ' ORDER BY does not change the result. CHAPA is aliased to Codigo to fill that
            ' property. A soft-deleted row (DELETADO set) or any error gives Nothing.
            Dim resultado = banco.Query(Of TrabalhadorEstagio)("SELECT ID, CHAPA AS Codigo, NaturezaEst, NivelEst, AreaAtu, NumeroApol, DataPrevTerm, CNPJEns, RazaoEns, EnderecoEns, NumeroEns, BairroEns, CEPEns, CodMunEns, UFEns, CNPJAg, RazaoAg, EnderecoAg, NumeroAg, BairroAg, CEPAg, CodMunAg, UFAg, CPFSup, NomeSup FROM TrabalhadorEstagio WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND DELETADO IS NULL ORDER BY Chapa DESC", _
                                         New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault
            Return resultado
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            ' Counts rows for the code including soft-deleted ones, so a deleted row still reads
            ' as present, and an Insert for that code would break the key.
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TrabalhadorEstagio where CODEMP = @Empresa AND CODFIRMA = @Firma AND Chapa = @Codigo", _
                                      New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).SingleOrDefault
            Return resultado
        Catch ex As Exception
            ' After the message, a failure returns 1, the same answer as an existing code.
            MsgBox("Erro ao verificar Código!", vbCritical)
            Return 1
        End Try
    End Function
    Public Function Insert(ByVal trabalhador As TrabalhadorEstagio) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The properties of trabalhador become parameters, which supply @Codigo and the data
            ' columns. Usuario is added separately because it comes from the base class, not from
            ' the object.
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' DELETADO is left out, so it stays NULL and GetLast can find the row. A second insert
            ' for the same company, branch and code breaks the key and returns False.
            banco.Execute("INSERT INTO TrabalhadorEstagio ( CODEMP, CODFIRMA, CHAPA, NaturezaEst, NivelEst, AreaAtu, NumeroApol, DataPrevTerm, CNPJEns, RazaoEns, EnderecoEns, NumeroEns, BairroEns, CEPEns, CodMunEns, UFEns, CNPJAg, RazaoAg, EnderecoAg, NumeroAg, BairroAg, CEPAg, CodMunAg, UFAg, CPFSup, NomeSup, MAQUINA, USUARIO, DATAHORA ) " & _
                          "VALUES ( " & Empresa & ", " & Firma & ", @Codigo, @NaturezaEst, @NivelEst, @AreaAtu, @NumeroApol, @DataPrevTerm, @CNPJEns, @RazaoEns, @EnderecoEns, @NumeroEns, @BairroEns, @CEPEns, @CodMunEns, @UFEns, @CNPJAg, @RazaoAg, @EnderecoAg, @NumeroAg, @BairroAg, @CEPAg, @CodMunAg, @UFAg, @CPFSup, @NomeSup, '" & _
                          Environment.MachineName & "', @Usuario, '" & dataHora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal trabalhador As TrabalhadorEstagio) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' Only the data and audit columns change. DELETADO is left as it is, so a soft-deleted
            ' row stays hidden from GetLast. The affected-row count is ignored, so True comes back
            ' even when no row has that code.
            banco.Execute("UPDATE TrabalhadorEstagio SET NaturezaEst = @NaturezaEst, NivelEst = @NivelEst, AreaAtu = @AreaAtu, NumeroApol = @NumeroApol, DataPrevTerm = @DataPrevTerm, CNPJEns = @CNPJEns, RazaoEns = @RazaoEns, EnderecoEns = @EnderecoEns, NumeroEns = @NumeroEns, BairroEns = @BairroEns, CEPEns = @CEPEns, CodMunEns = @CodMunEns, UFEns = @UFEns, CNPJAg = @CNPJAg, RazaoAg = @RazaoAg, EnderecoAg = @EnderecoAg, NumeroAg = @NumeroAg, BairroAg = @BairroAg, CEPAg = @CEPAg, CodMunAg = @CodMunAg, UFAg = @UFAg, CPFSup = @CPFSup, NomeSup = @NomeSup, Usuario = @Usuario, Maquina = '" & Environment.MachineName & "', Datahora = '" & dataHora & "' " & _
                          "WHERE CODEMP = " & Empresa & " " & _
                          "AND CODFIRMA = " & Firma & " " & _
                          "AND CHAPA = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
