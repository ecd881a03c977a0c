' Reads and writes rows of the LocalTrabalho table through Dapper on the inherited `banco`
' connection, mapping them to LocalTrabalho objects. The lookups by key (first, last, previous,
' next) all order by the LocalTrabalho column, so a screen can step through records in key order.
' Read methods show a critical MsgBox on failure and return Nothing, an empty string or a sentinel
' number. Write methods show nothing and just return False. Inserts and updates also stamp machine
' name, user and time onto the row.
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class LocalTrabalhoBusiness
    Inherits Connection

    Public Function [Get](ByVal codigo As String) As Business.LocalTrabalho
        Try
            ' The aliases rename LocalTrabalho to Codigo and Nome to Descricao so Dapper can fill
            ' the entity's properties. FirstOrDefault gives Nothing when no row has this key.
            Return banco.Query(Of LocalTrabalho)("Select LocalTrabalho as Codigo, Nome as Descricao, SegmentoAtuacao, Bairro, Endereco, Numero, Distrito, CodigoINEP from LocalTrabalho where localTrabalho = @codigo", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As LocalTrabalho
        Try
            ' Ascending order puts the lowest key first. An empty table gives Nothing.
            Return banco.Query(Of LocalTrabalho)("SELECT LOCALTRABALHO AS CODIGO, NOME AS DESCRICAO, SegmentoAtuacao, BAIRRO, ENDERECO, NUMERO, DISTRITO, CODIGOINEP FROM LOCALTRABALHO ORDER BY LOCALTRABALHO ASC").FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(ByVal codigo As String) As Business.LocalTrabalho
        Try
            ' Taking keys strictly below the current one in descending order makes the first row
            ' the nearest lower key. For example, with keys 3, 5 and 8 and codigo 5 this returns
            ' 3. On the lowest key it returns Nothing.
            Return banco.Query(Of LocalTrabalho)("SELECT LOCALTRABALHO AS CODIGO, NOME AS DESCRICAO, SegmentoAtuacao, BAIRRO, ENDERECO, NUMERO, DISTRITO, CODIGOINEP FROM LOCALTRABALHO WHERE LOCALTRABALHO < @CODIGO ORDER BY LOCALTRABALHO DESC", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ByVal codigo As String) As Business.LocalTrabalho
        Try
            ' This mirrors GetPrevious. With keys 3, 5 and 8 and codigo 5 this returns 8, and on
            ' the highest key it returns Nothing.
            Return banco.Query(Of LocalTrabalho)("SELECT LOCALTRABALHO AS CODIGO, NOME AS DESCRICAO, SegmentoAtuacao, BAIRRO, ENDERECO, NUMERO, DISTRITO, CODIGOINEP FROM LOCALTRABALHO WHERE LOCALTRABALHO > @CODIGO ORDER BY LOCALTRABALHO ASC", New With {.codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As Business.LocalTrabalho
        Try
            ' Descending order puts the highest key first, so this is the last record in the same
            ' order the navigation methods use.
            Return banco.Query(Of LocalTrabalho)("Select LocalTrabalho as Codigo, Nome as Descricao, SegmentoAtuacao, Bairro, Endereco, Numero, Distrito, CodigoINEP from LocalTrabalho order by localtrabalho desc").FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetLocalTrabalho(ByVal codigo As Integer) As Business.LocalTrabalho
        Try
            ' Same mapping as Get, but the key comes in as an Integer.
            Return banco.Query(Of LocalTrabalho)("Select LocalTrabalho as Codigo, Nome as Descricao, SegmentoAtuacao, Bairro, Endereco, Numero, Distrito, CodigoINEP from LocalTrabalho WHERE LocalTrabalho = @Codigo ORDER BY LocalTrabalho", New With {.codigo = codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Business.LocalTrabalho)
        Try
            ' The CASE turns SegmentoAtuacao values 1 to 9 into a display label in
            ' DescricaoSegmentoAtuacao; any other value gives NULL there. On failure this returns
            ' Nothing rather than an empty list.
            Return banco.Query(Of LocalTrabalho)("SELECT LocalTrabalho AS Codigo, Nome AS Descricao, SegmentoAtuacao, CASE SegmentoAtuacao WHEN 1 THEN '1 - Creche' WHEN 2 THEN '2 - Pre-escola' WHEN 3 THEN '3 - Fundamental 1' WHEN 4 THEN '4 - Fundamental 2' WHEN 5 THEN '5 - Medio' WHEN 6 THEN '6 - Profissional' WHEN 7 THEN '7 - Administrativo' WHEN 8 THEN '8 - EJA' WHEN 9 THEN '9 - Especial' END AS DescricaoSegmentoAtuacao, Bairro, Endereco, Numero, Distrito, CodigoINEP FROM LocalTrabalho ORDER BY localtrabalho").ToList
        Catch ex As Exception
            MsgBox("Erro ao listar!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal localTrabalho As LocalTrabalho) As Boolean
        Try
            ' Built from the entity, so its properties become @codigo, @descricao and the other
            ' parameters in the SQL, and the audit values are added next to them.
            Dim parametros As New DynamicParameters(localTrabalho)
            parametros.Add("maquina", System.Environment.MachineName)
            parametros.Add("usuario", [Shared].Usuario)
            parametros.Add("dataHora", Now)
            banco.Execute("insert into localtrabalho (localTrabalho, Nome, SegmentoAtuacao, Bairro, Endereco, Numero, Distrito, CodigoINEP, maquina, usuario, dataHora) values (@codigo, @descricao, @SegmentoAtuacao, @bairro, @endereco, @numero, @distrito, @CodigoINEP, @maquina, @usuario, @dataHora)", parametros)

            Return True
        Catch ex As Exception
            ' No message is shown here, so the caller must report the failure when it gets False.
            Return False
        End Try
    End Function

    Public Function Update(ByVal localTrabalho As LocalTrabalho) As Boolean
        Try
            Dim parametros As New DynamicParameters(localTrabalho)
            parametros.Add("maquina", System.Environment.MachineName)
            parametros.Add("usuario", [Shared].Usuario)
            parametros.Add("dataHora", Now)
            ' The key column is only used in the WHERE and is never changed. The affected-row
            ' count is not checked, so a missing key still returns True.
            banco.Execute("update localtrabalho set Nome = @descricao, SegmentoAtuacao = @SegmentoAtuacao, Bairro = @Bairro, Endereco = @Endereco, Numero = @Numero, Distrito = @Distrito, CodigoINEP = @CodigoINEP, maquina = @maquina, usuario = @usuario, dataHora = @dataHora where localTrabalho = @codigo", parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(ByVal codigo As Integer) As Boolean
        Try
            ' Returns True even when no row had this key, because only an exception counts as
            ' failure.
            banco.Execute("delete from localtrabalho where localtrabalho = @codigo", New With {.codigo = codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Verifica(ByVal codigo As Integer) As Integer
        Try
            ' A count of 0 means the key is free. The 99 returned on failure is nonzero, so a
            ' caller that treats any nonzero count as taken also blocks when the check fails.
            Return banco.Query(Of Integer)("select count(*) from localtrabalho where LocalTrabalho = @codigo", New With {.codigo = codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 99
        End Try
    End Function

    Public Function VerificaCodigoINEP(ByVal codigo As Integer) As Integer
        Try
            ' Same count-and-sentinel pattern as Verifica, applied to the CodigoINEP column.
            Return banco.Query(Of Integer)("select count(*) from Localtrabalho where codigoINEP = @codigo", New With {.codigo = codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 99
        End Try
    End Function


    Public Function GeraCodigo() As Integer?
        Try
            ' MAX over an empty table is NULL, which comes back as Nothing through Integer?. A
            ' failure returns -1 instead.
            Return banco.Query(Of Integer?)("SELECT MAX(LocalTrabalho) FROM Localtrabalho").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function


    Public Function GetDescricao(ByVal codigo As String) As String
        Try
            ' Gives Nothing when no row matches and "" on failure. SingleOrDefault raises an error
            ' if more than one row matches, and that also ends in the Catch.
            Return banco.Query(Of String)("Select Nome as Descricao from LocalTrabalho WHERE LocalTrabalho = @Codigo", New With {.codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do Local Trabalho!", MsgBoxStyle.Critical, "GetDescricao")
            Return ""
        End Try
    End Function

    Public Function VerificaLocaltrabalho(ByVal codigo As String) As String
        Try
            ' Same lookup as GetDescricao, so Nothing means no row has this key, while "" means
            ' the query failed.
            Return banco.Query(Of String)("Select Nome from LocalTrabalho WHERE LocalTrabalho = @Codigo", New With {.codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do Local Trabalho!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

End Class
