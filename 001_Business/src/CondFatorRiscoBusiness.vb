' Manages the AmbienteTrabalhoFatorRisco table through Dapper calls on the inherited banco
' connection. It can check that the table exists, drop and create it, and read and write its rows.
' Rows belong to a work environment through IDAmbienteTrabalho. List and VerificaCondFatorRisco
' only see rows whose DELETADO is null, and DeleteUpdate hides a row by setting DELETADO to 1
' instead of removing it. Insert and Update stamp each write with the current user, machine name
' and time. Most failures become False or Nothing, but GeraCodigo shows a message box and
' VerificaCondFatorRisco rethrows.
Imports Dapper

Public Class CondFatorRiscoBusiness
    Inherits Connection


#Region "Subirotinas"
#Region "Tabelas"
    Public Function VerificaTabelaAmbienteTrabalhoFatorRisco() As Boolean
        Try
            ' The count is discarded; only whether the query throws matters, so any failure, not
            ' just a missing table, yields False.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoFatorRisco").FirstOrDefault

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DropAmbienteTrabalhoFatorRisco() As Boolean
        Try
            banco.Execute("DROP TABLE AmbienteTrabalhoFatorRisco")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CreateTableAmbienteTrabalhoFatorRisco() As Boolean
        Try
            ' ID is an identity column, so Insert leaves it out; the primary key is the pair (ID,
            ' IDAmbienteTrabalho), and MAQUINA and USUARIO must be filled on every insert.
            banco.Execute("CREATE TABLE AmbienteTrabalhoFatorRisco ( ID INT NOT NULL IDENTITY (1, 1), IDAmbienteTrabalho INT, IDFatorRisco INT, TpAval INT, IntConc nvarchar (10), LimTol nvarchar (10), UnMed INT, TecMedicao nvarchar (40), Insalubridade nvarchar (1), Periculosidade nvarchar (1), AposentEsp nvarchar (1), utilizEPC nvarchar (1), eficEpc nvarchar (1), utilizEPI nvarchar (1), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY ( ID, IDAmbienteTrabalho ))")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    Public Function List(ByVal IDAmbienteTrabalho As String) As List(Of CondFatorRisco)
        Try
            ' The inner join with Tabela23 in FolhaAuxiliar drops any row whose IDFatorRisco has
            ' no match there. DescricaoIDFatorRisco joins code and description, so code 5 with
            ' description "X" gives "5 - X".
            Dim dados = banco.Query(Of CondFatorRisco)("SELECT A.ID, A.IDAmbienteTrabalho, A.IDFatorRisco, A.TpAval, A.IntConc, A.LimTol, A.UnMed, A.TecMedicao, A.Insalubridade, A.Periculosidade, A.AposentEsp, A.utilizEPC, A.eficEpc, A.utilizEPI, CONVERT (VARCHAR(10), T23.Codigo) + ' - ' + T23.DESCRICAO AS DescricaoIDFatorRisco FROM AmbienteTrabalhoFatorRisco A INNER JOIN [FolhaAuxiliar].[dbo].Tabela23 T23 ON T23.ID = A.IDFatorRisco WHERE A.IDAmbienteTrabalho = @IDAmbienteTrabalho AND A.DELETADO IS NULL", New With {.IDAmbienteTrabalho = IDAmbienteTrabalho}).ToList

            Return dados
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GeraCodigo() As Integer?
        Try
            ' MAX over an empty table yields NULL, so the result is Nothing rather than 0; it is
            ' the highest existing ID, not the next one.
            Dim dados As Integer? = banco.Query(Of Integer?)("SELECT MAX(ID) FROM AmbienteTrabalhoFatorRisco").SingleOrDefault
            Return dados
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Function Insert(fatorRisco As CondFatorRisco) As Boolean
        Try
            ' The invariant culture keeps the digits and separators of the timestamp independent
            ' of the machine's regional settings.
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The object's properties supply the @ parameters, and the three log values are added
            ' alongside them.
            Dim parametros As New DynamicParameters(fatorRisco)
            ' Appending "" turns a Nothing user into an empty string, so the NOT NULL USUARIO
            ' column still gets a value.
            parametros.Add("UsuarioLog", [Shared].Usuario & "")
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", datahora)
            banco.Execute(
                "INSERT INTO AmbienteTrabalhoFatorRisco ( IDAmbienteTrabalho, IDFatorRisco, TpAval, IntConc, LimTol, UnMed, TecMedicao, Insalubridade, Periculosidade, AposentEsp, utilizEPC, eficEpc, utilizEPI, USUARIO, MAQUINA, DATAHORA ) VALUES ( @IDAmbienteTrabalho, @IDFatorRisco, @TpAval, @IntConc, @LimTol, @UnMed, @TecMedicao, @Insalubridade, @Periculosidade, @AposentEsp, @utilizEPC, @eficEpc, @utilizEPI, @UsuarioLog, @MaquinaLog, @DataHoraLog )",
                parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function Update(fatorRisco As CondFatorRisco) As Boolean
        Try
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(fatorRisco)
            parametros.Add("UsuarioLog", [Shared].Usuario & "")
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", datahora)
            ' The row must match both IDAmbienteTrabalho and ID, and IDAmbienteTrabalho itself is
            ' never changed. DELETADO is not touched, so a soft-deleted row stays hidden after an
            ' update.
            banco.Execute(
                "UPDATE AmbienteTrabalhoFatorRisco SET IDFatorRisco = @IDFatorRisco, TpAval = @TpAval, IntConc = @IntConc, LimTol = @LimTol, UnMed = @UnMed, TecMedicao = @TecMedicao, Insalubridade = @Insalubridade, Periculosidade = @Periculosidade, AposentEsp = @AposentEsp, utilizEPC = @utilizEPC, eficEpc = @eficEpc, utilizEPI = @utilizEPI, USUARIO = @UsuarioLog, MAQUINA = @MaquinaLog, DATAHORA = @DataHoraLog WHERE IDAmbienteTrabalho = @IDAmbienteTrabalho AND ID = @ID",
                parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function DeleteUpdate(fatorRisco As CondFatorRisco) As Boolean
        Try
            ' This matches on ID alone, not on the ID and IDAmbienteTrabalho pair that forms the
            ' key.
            banco.Execute("UPDATE AmbienteTrabalhoFatorRisco SET DELETADO = 1 WHERE ID = @ID", fatorRisco)


            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With no As clause, the count is returned typed as Object.
    ''' </summary>
    Function VerificaCondFatorRisco(ByVal codigo As String)
        Try
            ' This returns the count of active rows; a failure of the query is passed on to the
            ' caller.
            Dim dados As Integer = banco.Query(Of Integer)("SELECT COUNT (IDAmbienteTrabalho) FROM AmbienteTrabalhoFatorRisco WHERE IDAmbienteTrabalho = @Codigo AND DELETADO IS NULL", New With {.Codigo = codigo}).FirstOrDefault
            Return dados
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

End Class
