' Reads and writes the ESPECIALIDADE table through Dapper on the banco connection inherited from
' Connection, where each row is keyed by the pair FUNCAO and ESPECIALIDADE. GetFirst, Getlast,
' GetPrevious and GetNext walk the table in funcao-then-especialidade order, so a record screen
' can step from any current key pair to its neighbour. Insert and Update stamp each write with the
' [Shared] user, the machine name and the current time. Every method catches its own exceptions
' and returns a fallback (Nothing, an empty string, False or 1) instead of throwing, some after
' showing a message box.
Imports Dapper

Public Class EspecialidadeBusiness
    Inherits Connection

    Public Function GetEspecialidade(funcao As String, especialidade As String) As Especialidade
        Try
            ' Dapper fills the two parameters from the anonymous object's members, and
            ' FirstOrDefault gives Nothing when no row has that key pair.
            Dim Result = banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,Vagas,INATIVA,CBO FROM ESPECIALIDADE WHERE funcao = @funcao AND ESPECIALIDADE = @ESPECIALIDADE ORDER BY funcao,especialidade", New With {funcao, especialidade}).FirstOrDefault()
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetSingle(Especialidade As String) As String
        Try
            ' SingleOrDefault returns Nothing when no row matches, and throws when several funcao
            ' values share this especialidade code; the catch then turns that into an empty
            ' string.
            Dim result = banco.Query(Of String)("SELECT Nome FROM Especialidade WHERE Especialidade = @ESPECIALIDADE", New With {.Especialidade = Especialidade}).SingleOrDefault()

            Return result
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function Getlast() As Especialidade
        Try
            ' Sorting both key columns descending makes the first row the last record in the order
            ' that GetNext and GetPrevious follow.
            Dim Result = banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO FROM ESPECIALIDADE ORDER BY funcao DESC, especialidade DESC ").FirstOrDefault()
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Especialidade)
        Try
            ' A failed query returns Nothing rather than an empty list, so callers must check for
            ' Nothing before iterating.
            Return banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO FROM ESPECIALIDADE ORDER BY Funcao").ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListRelatorio() As List(Of Especialidade)
        Try
            ' The LEFT JOIN keeps specialties with no AFPAI06 row for the current
            ' [Shared].Empresa, Firma, Ano and Mes, leaving DescricaoFuncao empty, while the INNER
            ' JOIN drops any specialty whose CBO has no match in the CBO table.
            Return banco.Query(Of Especialidade)("SELECT E.FUNCAO, A6.DESCRICAO AS DescricaoFuncao, E.Especialidade, E.Nome, E.Vagas, E.inativa, E.CBO, C.DESCRICAO AS DescricaoCBO FROM Especialidade E LEFT JOIN AFPAI06 A6 ON A6.CODFUN = E.FUNCAO AND A6.CODEMP = @Empresa AND A6.CODFIRMA = @Firma AND A6.ANO = @Ano AND A6.MES = @Mes INNER JOIN CBO C ON C.CODIGO = E.CBO ORDER BY E.Funcao", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(especialidade As Especialidade) As Boolean
        Try
            ' Building DynamicParameters from the object exposes its properties as @FUNCAO, @NOME
            ' and the rest; the three audit values are added on top for the extra INSERT columns.
            Dim parametros As New DynamicParameters(especialidade)
            parametros.Add("USUARIO", [Shared].Usuario)
            parametros.Add("MAQUINA", Environment.MachineName)
            parametros.Add("DATAHORA", Now)
            banco.Execute("INSERT INTO ESPECIALIDADE(FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO,USUARIO,MAQUINA,DATAHORA) VALUES (@FUNCAO,@ESPECIALIDADE,@NOME,@VAGAS,@INATIVA,@CBO,@USUARIO,@MAQUINA,@DATAHORA)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(especialidade As Especialidade) As Boolean
        Try
            Dim parametros As New DynamicParameters(especialidade)
            parametros.Add("USUARIO", [Shared].Usuario)
            parametros.Add("MAQUINA", Environment.MachineName)
            parametros.Add("DATAHORA", Now)
            ' FUNCAO and ESPECIALIDADE appear only in the WHERE clause, so an update cannot move a
            ' record to another key pair; if no row has that pair, nothing changes and True is
            ' still returned.
            banco.Execute("UPDATE ESPECIALIDADE SET NOME = @NOME, VAGAS = @VAGAS, INATIVA = @INATIVA,CBO = @CBO ,USUARIO = @USUARIO, MAQUINA = @MAQUINA, datahora = @DATAHORA WHERE  FUNCAO = @FUNCAO AND ESPECIALIDADE = @ESPECIALIDADE  ", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(especialidade As Especialidade) As Boolean
        Try
            ' The entity itself is the parameter object, its Especialidade and Funcao properties
            ' filling the key; as with Update, zero deleted rows still returns True.
            banco.Execute("DELETE FROM ESPECIALIDADE WHERE ESPECIALIDADE = @ESPECIALIDADE AND FUNCAO = @FUNCAO", especialidade)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            ' Counts this especialidade code across all funcao values, so a code used under any
            ' funcao gives a nonzero result; a failed query returns 1, the same answer as one
            ' existing row.
            Dim Result = banco.Query(Of Integer)("SELECT COUNT(*) FROM ESPECIALIDADE WHERE ESPECIALIDADE = @Codigo", New With {.Codigo = codigo}).SingleOrDefault()
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", vbCritical)
            Return 1
        End Try
    End Function

    Public Function GetFirst() As Especialidade
        Try
            ' Ascending order on both key columns yields the first record of the navigation
            ' sequence, or Nothing when the table is empty.
            Dim result = banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO FROM ESPECIALIDADE ORDER BY funcao ASC, especialidade ASC ").FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(funcao As String, especialidade As String) As Especialidade
        Try
            ' Steps by funcao and then especialidade, so the other specialties of the same funcao
            ' are reached too.
            Dim Result = banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO FROM ESPECIALIDADE WHERE funcao < @funcao OR (funcao = @funcao AND especialidade < @especialidade) ORDER BY funcao DESC, especialidade DESC", New With {funcao, especialidade}).FirstOrDefault
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(funcao As String, especialidade As String) As Especialidade
        Try
            ' Mirror of GetPrevious: from funcao "02", especialidade "05", a row "02"/"07" is
            ' returned before any row of funcao "03", and only past the last especialidade of "02"
            ' does it move to the smallest especialidade of the next funcao. Nothing means the
            ' current pair is the last.
            Dim Result = banco.Query(Of Especialidade)("SELECT FUNCAO,ESPECIALIDADE,NOME,VAGAS,INATIVA,CBO FROM especialidade WHERE funcao > @funcao OR (funcao = @funcao AND especialidade > @especialidade) ORDER BY funcao ASC, especialidade ASC", New With {funcao, especialidade}).FirstOrDefault
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetDescricao(codigo As String, funcao As String) As String
        Try
            ' Filtering by funcao as well narrows the match to one key pair, unlike GetSingle and
            ' the one-argument GetEspecialidade.
            Dim Result = banco.Query(Of String)("SELECT Nome FROM Especialidade WHERE Especialidade = @Codigo AND Funcao = @Funcao", New With {.Codigo = codigo, funcao}).SingleOrDefault()
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do RHControle!", vbCritical, "GetDescricao")
            Return ""
        End Try
    End Function

    Public Function GetEspecialidade(codigo As String) As String
        Try
            ' Same query as GetSingle, but a failure shows a message before returning an empty
            ' string; a code found under more than one funcao makes SingleOrDefault throw and
            ' lands here too.
            Dim Result = banco.Query(Of String)("SELECT Nome FROM Especialidade WHERE Especialidade = @Codigo", New With {.Codigo = codigo}).SingleOrDefault()
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do RHControle!", vbCritical, "GetDescricao")
            Return ""
        End Try
    End Function

End Class
