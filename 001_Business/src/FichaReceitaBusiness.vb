Imports Dapper

''' <summary>
''' Each query aliases the CADRUBRC columns to the FichaReceita property names so Dapper can map
''' them. Failures never propagate: reads return Nothing, writes return False.
''' </summary>
Public Class FichaReceitaBusiness
    Inherits Connection

    ''' <summary>
    ''' Looks up one record by its code. When no row matches, FirstOrDefault yields Nothing, so a
    ''' caller cannot tell "not found" from a failed query by the return value alone.
    ''' </summary>
    Public Function GetFichaReceita(ByVal codigo As Integer) As FichaReceita
        Try
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                               "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC WHERE FICHA = @CODIGO"

            ' The anonymous object's codigo property supplies the @CODIGO parameter, and the
            ' select aliases fill the FichaReceita properties.
            Dim item = banco.Query(Of FichaReceita)(sql, New With {.codigo = codigo}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the record with the highest code, used as the "last" end for record navigation
    ''' alongside GetFirst, GetPrevious and GetNext.
    ''' </summary>
    Public Function GetLast() As FichaReceita
        Try

            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                               "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC ORDER BY CODIGO DESC"

            ' The rows come back sorted by code descending, so the first one is the highest code.
            ' An empty table gives Nothing.
            Dim item = banco.Query(Of FichaReceita)(sql).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the code as a String, unlike GetFichaReceita, and is meant for filling a code's
    ''' description.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String) As FichaReceita
        Try
            ' Only code, digit and rubric are loaded. The other properties keep their defaults.
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA " &
                                "FROM CADRUBRC WHERE FICHA = @Codigo"

            Dim item = banco.Query(Of FichaReceita)(sql, New With {.codigo = codigo}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every record with all mapped columns.
    ''' </summary>
    Public Function List() As List(Of FichaReceita)
        Try
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                               "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC"
            ' ToList materialises the rows. An empty table gives an empty list, which is distinct
            ' from the Nothing returned on error.
            Dim lista = banco.Query(Of FichaReceita)(sql).ToList()
            Return lista
        Catch ex As Exception
            ' An error yields Nothing, not an empty list, and no message is shown.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Dapper reads each @ parameter from the FichaReceita property of the same name, so the
    ''' property names must stay in step with the parameter names in this statement.
    ''' </summary>
    Public Function Insert(ByVal fichaReceita As FichaReceita) As Boolean
        Try
            Dim sql As String = "INSERT INTO CADRUBRC(FICHA,DV,RUBR,CODORC,RECURSO,CODAPLIC,CONVAPLIC,PLANO)" &
                                "VALUES(@CODIGO,@DIGITO,@RUBRICA,@UNIDADEORCAMENTARIA,@RECURSO,@APLICACAO,@CONVENIO,@PLANO)"
            ' The affected-row count is ignored. True means only that no exception was raised.
            banco.Execute(sql, fichaReceita)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the Codigo property of the passed object is used, to select the row to remove.
    ''' </summary>
    Public Function Delete(ByVal fichaReceita As FichaReceita) As Boolean
        Try
            Dim sql As String = "DELETE FROM CADRUBRC WHERE FICHA = @CODIGO"
            ' True only means the statement ran. The affected-row count is discarded, so deleting
            ' a missing code still returns True.
            banco.Execute(sql, fichaReceita)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every non-key column is overwritten from the passed object, so the object must be fully
    ''' loaded. An object filled by GetNome carries defaults that would replace the stored values.
    ''' </summary>
    Public Function Update(ByVal fichaReceita As FichaReceita) As Boolean
        Try
            ' FICHA is only in the WHERE clause, so this cannot change a record's code.
            Dim sql As String = "UPDATE CADRUBRC SET DV = @DIGITO, RUBR = @RUBRICA, " &
                                "CODORC = @UNIDADEORCAMENTARIA, RECURSO = @RECURSO, " &
                                "CODAPLIC = @APLICACAO, CONVAPLIC = @CONVENIO, PLANO = @PLANO " &
                                "WHERE FICHA = @CODIGO"
            banco.Execute(sql, fichaReceita)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns how many rows use the given code. Zero means the code is free, and any positive
    ''' count means it is taken.
    ''' </summary>
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            Dim sql As String = "SELECT COUNT(*) FROM CADRUBRC WHERE FICHA = @CODIGO"

            ' COUNT(*) always yields exactly one row, so SingleOrDefault returns that count.
            Dim value = banco.Query(Of Integer)(sql, New With {.codigo = codigo}).SingleOrDefault()
            Return value
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbCritical)
            ' On failure this returns 1, the same as a single match, so a failed check reads as
            ' the code already being in use.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns the record with the lowest code, the "first" end of record navigation.
    ''' </summary>
    Public Function GetFirst() As FichaReceita
        Try
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                               "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC ORDER BY CODIGO ASC"

            Dim item = banco.Query(Of FichaReceita)(sql).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the nearest record below the given code. For example, with codes 3, 5 and 8 and ficha
    ''' "5", the filter leaves 3, and the descending sort puts 3 first. At the lowest code nothing
    ''' matches and Nothing is returned.
    ''' </summary>
    Public Function GetPrevious(ByVal ficha As String) As FichaReceita
        Try
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                                "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC WHERE FICHA < @FICHA " &
                                "ORDER BY codigo DESC"

            ' The String argument is passed as @FICHA and compared against FICHA in the database.
            Dim item = banco.Query(Of FichaReceita)(sql, New With {Key .FICHA = ficha}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the nearest record above the given code. With codes 3, 5 and 8 and ficha "5", the
    ''' filter leaves 8, and the ascending sort returns it. At the highest code the result is
    ''' Nothing.
    ''' </summary>
    Public Function GetNext(ByVal ficha As String) As FichaReceita
        Try
            Dim sql As String = "SELECT FICHA AS CODIGO, DV AS DIGITO, RUBR AS RUBRICA, " &
                                "CODORC AS UnidadeOrcamentaria, RECURSO, CODAPLIC AS APLICACAO, " &
                                "CONVAPLIC AS CONVENIO, PLANO FROM CADRUBRC WHERE FICHA > @FICHA " &
                                "ORDER BY CODIGO ASC"

            ' This uses the same parameter binding as GetPrevious. Only the comparison direction
            ' and the sort order differ.
            Dim item = banco.Query(Of FichaReceita)(sql, New With {Key .FICHA = ficha}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", vbInformation)
            Return Nothing
        End Try
    End Function

End Class
