' Reads and writes expense records in the CADDOT table through the inherited `banco` connection,
' using Dapper to bind parameters and map columns to `FichaDespesa` properties. SQL aliases rename
' each column (FICHA to CODIGO, CATECO to CATEGORIAECONOMICA, and so on) so the mapped names match
' the object's properties. Most methods catch every exception and return False, Nothing or a
' fallback value, and some also show a message box. `VerificaTabelaCADDOT` and `AlteraTableCADDOT`
' can be called before the CRUD methods to detect the table and add the PLANO, RECURSO, CODAPLIC
' and CONVAPLIC columns that the later queries read and write.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Dapper

Public Class FichaDespesaBusiness
    Inherits Connection


    ''' <summary>
    ''' Returns True whenever the count query runs without an exception; the count itself is
    ''' discarded, so an empty table still gives True.
    ''' </summary>
    Public Function VerificaTabelaCADDOT() As Boolean

        Try

            Dim verificaCaddot = banco.Query(Of Integer)("SELECT COUNT(*) FROM CADDOT").FirstOrDefault
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Any failure of the ALTER statement returns False with no message, so the caller cannot tell
    ''' why it failed.
    ''' </summary>
    Public Function AlteraTableCADDOT() As Boolean

        Try

            banco.Execute("ALTER TABLE CADDOT ADD PLANO INT, RECURSO smallint, CODAPLIC INT, CONVAPLIC INT")
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing both when no row has this FICHA and when the query throws; only the second
    ''' case shows a message box.
    ''' </summary>
    Public Function GetFichaDespesa(ByVal codigo As Integer) As FichaDespesa
        Try
            Dim fichaDespesa = banco.Query(Of FichaDespesa)(" SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA, UNORCA AS UNIDADEORCAMENTARIA , CDPROG AS PROGRAMA, ELDESP AS ELEMENTODISPESA, ITEM, UNDGEST AS UNIDADEGESTORA, PLANO, RECURSO, CODAPLIC AS APLICACAO, CONVAPLIC AS CONVENIO FROM CADDOT WHERE FICHA = @CODIGO", New With {.CODIGO = codigo}).FirstOrDefault
            Return fichaDespesa
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetLast() As FichaDespesa
        Try
            ' The ORDER BY uses the CODIGO alias rather than the FICHA column, so the row with the
            ' highest converted code comes first.
            Dim fichaDespesa = banco.Query(Of FichaDespesa)("SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA, UNORCA AS UNIDADEORCAMENTARIA , CDPROG AS PROGRAMA, ELDESP AS ELEMENTODISPESA, ITEM, UNDGEST AS UNIDADEGESTORA, PLANO, RECURSO, CODAPLIC AS APLICACAO, CONVAPLIC AS CONVENIO FROM CADDOT  ORDER BY codigo DESC").FirstOrDefault
            Return fichaDespesa
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function List() As List(Of FichaDespesa)
        Try

            Dim fichaDespesa = banco.Query(Of FichaDespesa)(" SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA,UNORCA AS UNIDADEORCAMENTARIA,ELDESP AS ELEMENTODISPESA,ITEM,UNDGEST AS UNIDADEGESTORA,PLANO,Recurso,CODAPLIC AS APLICACAO,CONVAPLIC AS CONVENIO FROM caddot").ToList
            Return fichaDespesa

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal fichaDespesa As FichaDespesa) As Boolean
        Try
            ' Dapper fills each @name from the property of the same name on fichaDespesa, so every
            ' parameter here must have a matching property.
            banco.Execute("Insert Into CADDOT(FICHA,DIG,CATECO,UNORCA,ELDESP,ITEM,UNDGEST,PLANO,RECURSO,CODAPLIC,CONVAPLIC,CDPROG)" +
              "VALUES(@CODIGO,@DIGITO,@CATEGORIAECONOMICA,@UNIDADEORCAMENTARIA,@ELEMENTODISPESA,@ITEM,@UNIDADEGESTORA,@PLANO,@RECURSO,@APLICACAO,@CONVENIO,@PROGRAMA)", fichaDespesa)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(ByVal fichaDespesa As FichaDespesa) As Boolean
        Try
            ' Only the Codigo property is read; the other fields of fichaDespesa do not affect
            ' which rows are deleted.
            banco.Execute("DELETE FROM CADDOT WHERE FICHA = @CODIGO", fichaDespesa)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal fichaDespesa As FichaDespesa) As Boolean
        Try
            ' FICHA is used only as the key and DIG is not in the SET list, so an update cannot
            ' change a record's code or digit.
            banco.Execute("UPDATE CADDOT SET  CATECO = @CATEGORIAECONOMICA, UNORCA = @UNIDADEORCAMENTARIA, ELDESP = @ElementoDispesa, ITEM = @ITEM, UNDGEST = @UNIDADEGESTORA, PLANO = @PLANO, RECURSO = @RECURSO, CODAPLIC = @APLICACAO, CONVAPLIC = @CONVENIO, CDPROG = @PROGRAMA WHERE FICHA = @CODIGO", fichaDespesa)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of rows with this FICHA, for example 1 when code 5 exists and 0 when it
    ''' does not.
    ''' </summary>
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            Dim resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM CADDOT WHERE FICHA = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault
            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            ' On error it returns 1 rather than 0, so a caller that treats a non-zero result as
            ' "code already used" also blocks the code when the check fails.
            Return 1
        End Try

    End Function
    Public Function GetFirst() As FichaDespesa
        Try
            Dim fichaDespesa = banco.Query(Of FichaDespesa)("SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA, UNORCA AS UNIDADEORCAMENTARIA , CDPROG AS PROGRAMA, ELDESP AS ELEMENTODISPESA, ITEM, UNDGEST AS UNIDADEGESTORA, PLANO, RECURSO, CODAPLIC AS APLICACAO, CONVAPLIC AS CONVENIO FROM CADDOT  ORDER BY codigo ASC").FirstOrDefault
            Return fichaDespesa
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the nearest lower code: with fichas 3, 7 and 10, passing 7 filters to 3 and the
    ''' descending order returns 3. From the lowest code, the result is Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal ficha As Integer) As FichaDespesa
        Try

            Dim fichaDespesa = banco.Query(Of FichaDespesa)("SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA, UNORCA AS UNIDADEORCAMENTARIA , CDPROG AS PROGRAMA, ELDESP AS ELEMENTODISPESA, ITEM, UNDGEST AS UNIDADEGESTORA, PLANO, RECURSO, CODAPLIC AS APLICACAO, CONVAPLIC AS CONVENIO FROM CADDOT  WHERE FICHA < @FICHA ORDER BY convert(integer, FICHA) DESC", New With {.FICHA = ficha}).FirstOrDefault
            Return fichaDespesa

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Mirrors GetPrevious: with fichas 3, 7 and 10, passing 7 returns 10, and passing 10 returns
    ''' Nothing.
    ''' </summary>
    Public Function GetNext(ByVal ficha As Integer) As FichaDespesa
        Try

            Dim fichaDespesa = banco.Query(Of FichaDespesa)("SELECT convert(integer, FICHA) AS CODIGO, DIG AS DIGITO, CATECO AS CATEGORIAECONOMICA, UNORCA AS UNIDADEORCAMENTARIA , CDPROG AS PROGRAMA, ELDESP AS ELEMENTODISPESA, ITEM, UNDGEST AS UNIDADEGESTORA, PLANO, RECURSO, CODAPLIC AS APLICACAO, CONVAPLIC AS CONVENIO FROM CADDOT WHERE FICHA > @FICHA ORDER BY convert(integer, FICHA) ASC", New With {.FICHA = ficha}).FirstOrDefault
            Return fichaDespesa

        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetNome(ByVal codigo As String) As FichaDespesa
        Try
            ' Only Codigo, Digito and ElementoDispesa are selected, so every other property of the
            ' returned object keeps its default value.
            Dim fichaDespesa = banco.Query(Of FichaDespesa)("SELECT CONVERT (INTEGER, FICHA) AS CODIGO, DIG AS DIGITO, ELDESP AS ELEMENTODISPESA FROM CADDOT WHERE FICHA = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return fichaDespesa
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class
