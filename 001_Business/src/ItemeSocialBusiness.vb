Imports System.Data.SqlClient
Imports Dapper


''' <summary>
''' Reads and writes rows of the ItemESocial table through Dapper's Query and Execute on the
''' inherited banco connection. Most statements are scoped to the company, firm, year and month held
''' in [Shared]. The variants ending in Manutencao take year and month as arguments instead, so they
''' can work on a period other than the current one. Read methods return lists or single records and
''' give Nothing on failure, usually after a message box. Write methods return Boolean and swallow
''' exceptions. Insert and Update compose CodRubr from the item code, calculation type,
''' establishment code and incidence codes. Deletion is either a hard DELETE or a soft delete that
''' sets DELETADO = 1, which the list queries exclude with DELETADO IS NULL.
''' </summary>
Public Class ItemeSocialBusiness : Inherits Connection

#Region "Listar Itens Esocial"
    ''' <summary>
    ''' Returns the non-deleted rows for one CodVendes in the current period, sorted by ID then
    ''' calculation type. Display columns are built in SQL by joining the calculation type and the
    ''' nature lookup. Because both joins are LEFT JOINs, a row with no match is still returned, but
    ''' its description is NULL, since concatenating NULL in SQL Server yields NULL. DISTINCT drops
    ''' duplicate rows that a lookup holding several rows per code would produce.
    ''' </summary>
    Public Function ListItem(codigo As Integer) As List(Of ItemeSocial)

        ' Any exception shows a message and returns Nothing, so callers must check for Nothing. A
        ' query that matches no rows instead gives an empty list.
        Try
            Dim list = banco.Query(Of ItemeSocial)("SELECT DISTINCT " _
                & "I.ID, CONVERT ( VARCHAR (10), I.IDTipoCalculo ) + ' - ' + TP.Descricao AS TipoCalculoDescricao, " _
                & "I.IDTipoCalculo, " _
                & "I.CodVendes, " _
                & "I.CodRubr, " _
                & "I.NatRubr, " _
                & "CONVERT (VARCHAR(10), I.NatRubr) + ' - ' + T3.Nome AS NaturezaRubricaDescricao, " _
                & "I.CodIncCP, " _
                & "I.CodIncIRRF, " _
                & "I.CodIncFGTS, " _
                & "I.CodIncSind, " _
                & "I.codIncPisPasep, " _
                & "I.CodIncCPRP " _
                & "FROM ItemeSocial I " _
                & "LEFT JOIN TipoCalculo TP ON TP.ID = I.IDTipoCalculo " _
                & "LEFT JOIN [FolhaAuxiliar].[dbo].TABELA03 T3 ON T3.CODIGO = I.NatRubr " _
                & "WHERE I.CODEMP = @Empresa AND I.CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES AND I.CODVENDES = @Codigo AND I.DELETADO IS NULL " _
                & "ORDER BY I.ID,I.IDTipoCalculo ",
                   New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).ToList()

            Return list
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Fetches the non-deleted row with this ID in the current period. Unlike ListItem, the
    ''' calculation type is joined with INNER JOIN, so a row whose IDTipoCalculo has no match in
    ''' TipoCalculo is not returned. CodIncCPRP is not selected, so that property keeps its default
    ''' value on the returned object.
    ''' </summary>
    Public Function List(id As Integer) As List(Of ItemeSocial)

        Try
            Dim lista = banco.Query(Of ItemeSocial)("SELECT " _
                & "I.ID, CONVERT ( VARCHAR (10), I.IDTipoCalculo ) + ' - ' + TP.Descricao AS TipoCalculoDescricao, " _
                & "I.IDTipoCalculo, " _
                & "I.CodVendes, " _
                & "I.CodRubr, " _
                & "I.NatRubr, " _
                & "CONVERT (VARCHAR(10), I.NatRubr) + ' - ' + T3.Nome AS NaturezaRubricaDescricao, " _
                & "I.CodIncCP, " _
                & "I.CodIncIRRF, " _
                & "I.CodIncFGTS, " _
                & "I.CodIncSind, " _
                & "I.codIncPisPasep " _
                & "FROM ItemeSocial I INNER JOIN " _
                & "TipoCalculo TP ON TP.ID = I.IDTipoCalculo " _
                & "LEFT JOIN [FolhaAuxiliar].[dbo].TABELA03 T3 ON T3.CODIGO = I.NatRubr WHERE I.CODEMP = @Empresa AND I.CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES AND I.ID = @id AND I.DELETADO IS NULL ORDER BY I.ID ",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .id = id}).ToList()

            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the first row in the current period that has this calculation type and CodVendes, or
    ''' Nothing when none exists. There is no DELETADO filter, so soft-deleted rows are found too.
    ''' Deletado is selected so the caller can tell such rows apart, for example to avoid inserting
    ''' a duplicate pair.
    ''' </summary>
    Public Function VerificaItemeSocial(IDTipoCalculo As Integer, CodVendes As Integer) As ItemeSocial

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, codIncPisPasep, Deletado FROM ItemESocial WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND IDTipoCalculo = @IDTipoCalculo AND CodVendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .IDTipoCalculo = IDTipoCalculo, .CodVendes = CodVendes}).FirstOrDefault()
        Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same lookup as VerificaItemeSocial, but the year and month come from the arguments instead
    ''' of [Shared]. Company and firm still come from [Shared].
    ''' </summary>
    Public Function VerificaItemeSocialManutencao(IDTipoCalculo As Integer, CodVendes As Integer, Ano As Integer, Mes As Integer) As ItemeSocial

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, codIncPisPasep, Deletado FROM ItemESocial WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND IDTipoCalculo = @IDTipoCalculo AND CodVendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .IDTipoCalculo = IDTipoCalculo, .CodVendes = CodVendes}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs exactly the same query with the same parameters as VerificaItemeSocial. Only the method
    ''' name differs.
    ''' </summary>
    Public Function VerificaItemeSocial_13Salario(IDTipoCalculo As Integer, CodVendes As Integer) As ItemeSocial

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Deletado FROM ItemESocial WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND IDTipoCalculo = @IDTipoCalculo AND CodVendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .IDTipoCalculo = IDTipoCalculo, .CodVendes = CodVendes}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs the same query as VerificaItemeSocialManutencao, using the year and month passed in.
    ''' </summary>
    Public Function VerificaItemeSocial_13SalarioManutencao(IDTipoCalculo As Integer, CodVendes As Integer, Ano As Integer, Mes As Integer) As ItemeSocial

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Deletado FROM ItemESocial WHERE CodEmp = @Empresa AND CodFirma = @Firma AND Ano = @Ano AND Mes = @Mes AND IDTipoCalculo = @IDTipoCalculo AND CodVendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .IDTipoCalculo = IDTipoCalculo, .CodVendes = CodVendes}).FirstOrDefault()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' IDTipoCalculo is not a bound parameter. The string is inserted verbatim between the month
    ''' condition and the CodVendes condition. The caller must therefore pass text that is valid SQL
    ''' at that position, such as a condition that begins with AND. All matching rows are returned,
    ''' including soft-deleted ones.
    ''' </summary>
    Public Function VerificaItemeSocialDeletar(CodVendes As Integer, IDTipoCalculo As String) As List(Of ItemeSocial)

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Deletado FROM ItemESocial WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & IDTipoCalculo & " AND codvendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .CodVendes = CodVendes}).ToList()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same as VerificaItemeSocialDeletar, with the period taken from the Ano and Mes arguments.
    ''' IDTipoCalculo is again spliced into the WHERE clause as raw SQL text.
    ''' </summary>
    Public Function VerificaItemeSocialDeletarManutencao(CodVendes As Integer, IDTipoCalculo As String, Ano As Integer, Mes As Integer) As List(Of ItemeSocial)

        Try
            Dim item = banco.Query(Of ItemeSocial)("SELECT ID, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Deletado FROM ItemESocial WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes " & IDTipoCalculo & " AND codvendes = @CodVendes",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .CodVendes = CodVendes}).ToList()
            Return item
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns NatRubr for the row with this id in the current period. The result is Nothing when
    ''' no row matches, when the column is NULL, or on any error. Unlike the other readers, an error
    ''' here shows no message box. Soft-deleted rows are not excluded.
    ''' </summary>
    Public Function VerificaNaturezaRubrica(id As Integer) As String


        Try

            Dim NaturezaRubrica = banco.Query(Of String)("SELECT NatRubr FROM ItemESocial WHERE CodEmp = @Empresa AND CodFirma = @firma AND ANO = @ANO AND MES = @MES AND id = @id",
               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .id = id}).FirstOrDefault()

            Return NaturezaRubrica
        Catch ex As Exception
            Return Nothing
        End Try


    End Function

#End Region

#Region "Cadastrar"

    Public Function Insert(IDTipoCalculo As Integer, codvendes As Integer, NatRubr As String, codIncCP As String, codIncCPRP As String, codIncIRRF As String, codIncFGTS As String, codIncSIND As String, CodIncPisPasep As String, CodigoEstabelecimento As Integer) As Boolean
        Try

            ' The invariant culture and explicit pattern keep the timestamp text the same whatever
            ' the machine's regional settings are.
            Dim datacad As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' "0000#" pads to at least five digits and "0#" to at least two. Example: codvendes
            ' 12, type 3, establishment 1, and codes CP "11", CPRP "00", FGTS "11", IRRF "11",
            ' PisPasep "11" give "00012.03-1-11-00-11-11-11". CodIncSind is not part of the code,
            ' and the order is CP, CPRP, FGTS, IRRF, PisPasep.
            Dim Coditem As String = Format(codvendes, "0000#") + "." + Format(IDTipoCalculo, "0#") & "-" & CodigoEstabelecimento & "-" & codIncCP & "-" & codIncCPRP & "-" & codIncFGTS & "-" & codIncIRRF & "-" & CodIncPisPasep
            ' The period and the two integer keys are placed directly in the VALUES text, while
            ' the string values travel as parameters. True is returned whenever Execute does not
            ' throw.
            banco.Execute("INSERT INTO ItemESocial ( CodEmp, CodFirma, Ano, Mes, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Usuario, Maquina, DataHora ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", " & IDTipoCalculo & ", " & codvendes & ", @CodRubr, @NatRubr, @CodIncCP, @CodIncCPRP, @CodIncIRRF, @CodIncFGTS, @CodIncSind, @CodIncPisPasep, @Usuario, @Maquina, @DataHora )",
               New With {.CodRubr = Coditem, .NatRubr = NatRubr, .CodIncCP = codIncCP, .CodIncCPRP = codIncCPRP, .CodIncIRRF = codIncIRRF, .CodIncFGTS = codIncFGTS, .CodIncSind = codIncSIND, .CodIncPisPasep = CodIncPisPasep, .Usuario = [Shared].Usuario, .Maquina = Environment.MachineName, .DataHora = datacad})
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function InsertManutencao(IDTipoCalculo As Integer, codvendes As Integer, NatRubr As String, codIncCP As String, codIncCPRP As String, codIncIRRF As String, codIncFGTS As String, codIncSIND As String, CodIncPisPasep As String, CodigoEstabelecimento As Integer, Ano As Integer, Mes As Integer) As Boolean
        Try
            Dim datahoraatual As DateTime = DateTime.Now
            ' Clamps the day so that the DateTime constructor below cannot fail. Example: run on
            ' the 31st for Ano 2023, Mes 2, DaysInMonth gives 28, so the day becomes 28. An
            ' invalid month makes DaysInMonth throw, and the method returns False.
            Dim dia As Integer = Math.Min(datahoraatual.Day, Date.DaysInMonth(Ano, Mes))
            ' The audit timestamp takes the target period's date with the current time of day.
            ' This keeps DataHora inside the month being maintained.
            Dim _data As New DateTime(Ano, Mes, dia, datahoraatual.Hour, datahoraatual.Minute, datahoraatual.Second)
            Dim datacad As String = _data.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Uses the same CodRubr layout as Insert.
            Dim Coditem As String = Format(codvendes, "0000#") + "." + Format(IDTipoCalculo, "0#") & "-" & CodigoEstabelecimento & "-" & codIncCP & "-" & codIncCPRP & "-" & codIncFGTS & "-" & codIncIRRF & "-" & CodIncPisPasep
            banco.Execute("INSERT INTO ItemESocial ( CodEmp, CodFirma, Ano, Mes, IDTipoCalculo, CodVendes, CodRubr, NatRubr, CodIncCP, CodIncCPRP, CodIncIRRF, CodIncFGTS, CodIncSind, CodIncPisPasep, Usuario, Maquina, DataHora ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & Ano & ", " & Mes & ", " & IDTipoCalculo & ", " & codvendes & ", @CodRubr, @NatRubr, @CodIncCP, @CodIncCPRP, @CodIncIRRF, @CodIncFGTS, @CodIncSind, @CodIncPisPasep, @Usuario, @Maquina, @DataHora )",
               New With {.CodRubr = Coditem, .NatRubr = NatRubr, .CodIncCP = codIncCP, .CodIncCPRP = codIncCPRP, .CodIncIRRF = codIncIRRF, .CodIncFGTS = codIncFGTS, .CodIncSind = codIncSIND, .CodIncPisPasep = CodIncPisPasep, .Usuario = [Shared].Usuario, .Maquina = Environment.MachineName, .DataHora = datacad})
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Editar"

    ''' <summary>
    ''' The row is selected by ID alone. Ano and Mes only shape the audit timestamp, using the same
    ''' day clamping as InsertManutencao. CodRubr is not rewritten, unlike in Update(ItemeSocial),
    ''' so it keeps the value composed when the row was written.
    ''' </summary>
    Public Function UpdateManutencao(NatRubr As String, codIncCP As String, codIncCPRP As String, codIncIRRF As String, codIncFGTS As String, codIncSIND As String, CodIncPisPasep As String, Id As Integer, Ano As Integer, Mes As Integer) As Boolean
        Try

            Dim datahoraatual As DateTime = DateTime.Now
            Dim dia As Integer = Math.Min(datahoraatual.Day, Date.DaysInMonth(Ano, Mes))
            Dim _data As New DateTime(Ano, Mes, dia, datahoraatual.Hour, datahoraatual.Minute, datahoraatual.Second)
            Dim datacad As String = _data.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("UPDATE ItemESocial SET NatRubr = @NatRubr, CodIncCP = @CodIncCP, CodIncCPRP = @CodIncCPRP, codIncIRRF = @CodIncIRRF, codIncFGTS = @CodIncFGTS, CodIncSind = @CodIncSind, CodIncPisPasep = @CodIncPisPasep, Usuario = @Usuario, Maquina = @Maquina, DataHora = @DataHora WHERE ID = " & Id & "",
               New With {.NatRubr = NatRubr, .CodIncCP = codIncCP, .CodIncCPRP = codIncCPRP, .CodIncIRRF = codIncIRRF, .CodIncFGTS = codIncFGTS, .CodIncSind = codIncSIND, .CodIncPisPasep = CodIncPisPasep, .Usuario = [Shared].Usuario, .Maquina = Environment.MachineName, .DataHora = datacad})
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same statement as UpdateManutencao, but stamped with the current date and time. The row is
    ''' matched by ID only, with no period or company scope.
    ''' </summary>
    Public Function Update(NatRubr As String, codIncCP As String, codIncCPRP As String, codIncIRRF As String, codIncFGTS As String, codIncSIND As String, CodIncPisPasep As String, Id As Integer) As Boolean
        Try

            Dim datacad As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("UPDATE ItemESocial SET NatRubr = @NatRubr, CodIncCP = @CodIncCP, CodIncCPRP = @CodIncCPRP, codIncIRRF = @CodIncIRRF, codIncFGTS = @CodIncFGTS, CodIncSind = @CodIncSind, CodIncPisPasep = @CodIncPisPasep, Usuario = @Usuario, Maquina = @Maquina, DataHora = @DataHora WHERE ID = " & Id & "",
               New With {.NatRubr = NatRubr, .CodIncCP = codIncCP, .CodIncCPRP = codIncCPRP, .CodIncIRRF = codIncIRRF, .CodIncFGTS = codIncFGTS, .CodIncSind = codIncSIND, .CodIncPisPasep = CodIncPisPasep, .Usuario = [Shared].Usuario, .Maquina = Environment.MachineName, .DataHora = datacad})
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Deletar"

    ''' <summary>
    ''' Permanently removes the row with this ID, whatever its period or company. True is returned
    ''' even when no row matched.
    ''' </summary>
    Public Function Delete(Id As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM ItemESocial WHERE ID = " & Id & "")
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function DeleteUpdate(itemeSocial As ItemeSocial) As Boolean
        Try

            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros = New DynamicParameters(itemeSocial)
            parametros.Add("UsuarioAlteracao", [Shared].Usuario)
            parametros.Add("MaquinaAlteracao", Environment.MachineName)
            parametros.Add("DataHoraAlteracao", datahora)

            ' Execute returns the affected row count. It is stored here but not inspected.
            Dim id = banco.Execute("Update ItemeSocial " & "SET " & "USUARIO = @UsuarioAlteracao, " & "MAQUINA = @MaquinaAlteracao, " & "DATAHORA =@DataHoraAlteracao, " & "DELETADO = 1 " & " WHERE " & " CODEMP = " & [Shared].Empresa & " AND " & "CODFIRMA = " & [Shared].Firma & " AND " & "ANO = " & [Shared].Ano & " AND " & "MES = " & [Shared].Mes & " AND " & "ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Soft delete by ID only, with no period scope and no audit columns. Unlike DeleteUpdate, it
    ''' returns True only when at least one row was affected.
    ''' </summary>
    Public Function DeleteItem(itemeSocial As ItemeSocial) As Boolean
        Try

            Dim sql = "update itemeSocial set deletado = 1 where id = @id"

            Dim eItensExcluido = banco.Execute(sql, New With {.id = itemeSocial.ID}) <> 0

            Return eItensExcluido
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Function DeleteTodos(Optional Todos As Boolean? = False) As Boolean
        Try
            If Todos Then
                banco.Execute("DELETE FROM ItemESocial WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & "")
            Else
                banco.Execute("DELETE FROM ItemESocial WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & " AND Ano = " & [Shared].Ano & " AND Mes = " & [Shared].Mes & "")
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same as DeleteTodos, but without the optional argument, and the non-global branch uses the
    ''' Ano and Mes passed in.
    ''' </summary>
    Public Function DeleteTodosManutencao(Todos As Boolean, Ano As Integer, Mes As Integer) As Boolean
        Try
            If Todos Then
                banco.Execute("DELETE FROM ItemESocial WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & "")
            Else
                banco.Execute("DELETE FROM ItemESocial WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & " AND Ano = " & Ano & " AND Mes = " & Mes & "")
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Editar"
    Public Function Update(itemeSocial As ItemeSocial) As Boolean
        Try

            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The establishment code for CodRubr is read here rather than passed in as Insert
            ' expects it.
            Dim coddoitem = New FirmaBusiness().GetCodEstabelecimento()

            itemeSocial.NatRubr = itemeSocial.NatRubr
            ' The description is rebuilt on the passed object. NaturezaRubricaDescricao is not one
            ' of the columns set by the UPDATE below.
            If Not itemeSocial.NatRubr Is Nothing Then

                Dim NatRub = New Tabela03Business().GetNome(itemeSocial.NatRubr)
                itemeSocial.NaturezaRubricaDescricao = itemeSocial.NatRubr & " - " & NatRub

            End If

            ' The trimmed values are written back, so both the parameters and CodRubr use them.
            ' Any incidence code that is Nothing throws here, and the method returns False without
            ' touching the database.
            itemeSocial.CodIncCP = itemeSocial.CodIncCP.Trim()
            itemeSocial.CodIncCPRP = itemeSocial.CodIncCPRP.Trim()
            itemeSocial.CodIncFGTS = itemeSocial.CodIncFGTS.Trim()
            itemeSocial.CodIncIRRF = itemeSocial.CodIncIRRF.Trim()
            itemeSocial.CodIncSind = itemeSocial.CodIncSind.Trim()
            itemeSocial.CodIncPisPasep = itemeSocial.CodIncPisPasep.Trim()

            ' Uses the same layout as in Insert, for example "00012.03-1-11-00-11-11-11".
            Dim Coditem As String = Format(itemeSocial.CodVendes, "0000#") + "." + Format(itemeSocial.IdTipoCalculo, "0#") & "-" & coddoitem.ToString.Trim & "-" & itemeSocial.CodIncCP.Trim() & "-" & itemeSocial.CodIncCPRP.Trim() & "-" & itemeSocial.CodIncFGTS.Trim() & "-" & itemeSocial.CodIncIRRF.Trim() & "-" & itemeSocial.CodIncPisPasep.Trim()

            ' The object supplies @IDTipoCalculo, @CodVendes, @NatRubr, the incidence codes and
            ' @ID. The new CodRubr and the audit values are added under separate names.
            Dim parametros = New DynamicParameters(itemeSocial)
            parametros.Add("CodRubrAlteracao", Coditem.Trim)
            parametros.Add("UsuarioAlteracao", [Shared].Usuario)
            parametros.Add("MaquinaAlteracao", Environment.MachineName)
            parametros.Add("DataHoraAlteracao", datahora)

            ' Unlike Update(NatRubr, ...), this can also change IDTipoCalculo and CodVendes. It
            ' only affects a row in the current period, and True is returned even if the ID
            ' belongs to another period.
            Dim id = banco.Execute("Update ItemeSocial " & "SET " & "IDTipoCalculo = @IDTipoCalculo, " & "CodVendes = @CodVendes, " & "CodRubr = @CodRubrAlteracao, " & "NatRubr = @NatRubr, " & "CodIncCP = @CodIncCP, " & "CodIncCPRP = @CodIncCPRP, " & "CodIncIRRF = @CodIncIRRF, " & "CodIncFGTS = @CodIncFGTS, " & "CodIncSind = @CodIncSind, " & "CodIncPisPasep = @CodIncPisPasep, " & "USUARIO = @UsuarioAlteracao, " & "MAQUINA = @MaquinaAlteracao, " & "DATAHORA = @DataHoraAlteracao WHERE " & "CODEMP = " & [Shared].Empresa & " AND " & "CODFIRMA = " & [Shared].Firma & " AND " & "ANO = " & [Shared].Ano & " AND " & "MES = " & [Shared].Mes & " AND " & "ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Relatorio"

    ''' <summary>
    ''' Lists every non-deleted item of the current period for a report. The INNER JOIN with AFPAI03
    ''' on company, firm, year, month and CodVendes keeps only items that have a matching row there.
    ''' Without DISTINCT, several matching rows would repeat the item. CodigoItem joins CodVendes
    ''' with that row's DESDET.
    ''' </summary>
    Public Function ItemRelatorioList() As List(Of ItemeSocial)

        ' An error shows a message box and returns Nothing, as in ListItem.
        Try
            Dim list = banco.Query(Of ItemeSocial)("SELECT " _
                & "CONVERT (VARCHAR(10), I.CODVENDES) + ' - ' + A3.DESDET AS CodigoItem, " _
                & "I.ID, " _
                & "CONVERT ( VARCHAR (10), I.IDTipoCalculo ) + ' - ' + TP.Descricao AS TipoCalculoDescricao, " _
                & "I.IDTipoCalculo, " _
                & "I.CodVendes, " _
                & "I.CodRubr, " _
                & "I.NatRubr, " _
                & "CONVERT (VARCHAR(10), I.NatRubr) + ' - ' + T3.Nome AS NaturezaRubricaDescricao, " _
                & "I.CodIncCP, " _
                & "I.CodIncCpRP, " _
                & "I.CodIncIRRF, " _
                & "I.CodIncFGTS, " _
                & "I.CodIncSind, " _
                & "I.CodIncPisPasep " _
                & "FROM ItemeSocial I LEFT JOIN " _
                & "TipoCalculo TP ON TP.ID = I.IDTipoCalculo " _
                & "LEFT JOIN [FolhaAuxiliar].[dbo].TABELA03 T3 ON T3.CODIGO = I.NatRubr " _
                & "INNER JOIN AFPAI03 A3 ON A3.CODEMP = I.CODEMP AND A3.CODFIRMA = I.CODFIRMA AND A3.ANO = I.ANO " _
                & "AND A3.MES = I.MES AND A3.CODVENDES = I.CODVENDES " _
                & "WHERE I.CODEMP = @Empresa AND I.CODFIRMA = @Firma AND I.ANO = @Ano " _
                & "AND I.MES = @Mes AND I.DELETADO IS NULL " _
                & "ORDER BY I.ID, I.IDTipoCalculo",
                                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList()

            Return list
        Catch ex As Exception
            MsgBox("Erro ao Listar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

#End Region

End Class
