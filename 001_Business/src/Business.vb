Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports Dapper

''' <summary>
''' Holiday records scoped to the inherited Empresa and Firma values. The navigation methods
''' (GetFirst, GetPrevious, GetNext, GetLast) each return one neighbouring row, so a caller can step
''' through the holidays in date order using the date of the row it currently shows.
''' </summary>
Public Class FeriadoBusiness
    Inherits Connection

    ''' <summary>
    ''' Looks up the holiday on exactly this date for the current company and firm. It returns
    ''' Nothing when there is no match or when the query fails; on failure it also shows a message.
    ''' </summary>
    Public Function GetFeriado(ByVal dataFeriado As DateTime) As Feriado
        Try
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DATAFERIADO = @DATAFERIADO ORDER BY convert(datetime,dataferiado,103) desc "
            ' Dapper binds the anonymous object's members to the @ parameters by name. It maps
            ' DATAFERIADO and DESCRICAO onto Feriado properties, and FirstOrDefault yields Nothing
            ' when no row matches.
            Dim cadastro As Feriado = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma, .dataFeriado = dataFeriado}).FirstOrDefault
            Return cadastro
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetLast() As Feriado
        Try
            ' The ORDER BY converts DATAFERIADO with style 103 (dd/mm/yyyy), so sorting is by
            ' calendar date. Descending order puts the latest holiday first, which FirstOrDefault
            ' then takes.
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY convert(datetime,dataferiado,103) desc"
            Dim cadastro As Feriado = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault
            Return cadastro
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function List() As List(Of Feriado)
        Try
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY convert(datetime,dataferiado,103) DESC"
            ' Every holiday for the company and firm, newest first. On failure this returns
            ' Nothing rather than an empty list, so callers must check for Nothing.
            Dim lista As List(Of Feriado) = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma}).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function Insert(ByVal feriado As Feriado) As Boolean
        Try
            ' Empresa and Firma are concatenated into the SQL text, while DATAFERIADO and
            ' DESCRICAO come from the feriado object's properties. Any exception, such as a
            ' duplicate date, only makes the method return False, with no message.
            banco.Execute("INSERT INTO FERIADO(CODEMP,CODFIRMA,DATAFERIADO,DESCRICAO)VALUES(" & Empresa & "," & Firma & ",@DATAFERIADO,@DESCRICAO)", feriado)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal feriado As Feriado) As Boolean
        Try
            ' Only DESCRICAO changes, because DATAFERIADO is part of the WHERE key. Moving a
            ' holiday to another date needs Delete followed by Insert. A key that matches no row
            ' still returns True, since Execute does not throw on zero affected rows.
            banco.Execute("UPDATE FERIADO SET DESCRICAO = @DESCRICAO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND DATAFERIADO = @DATAFERIADO", feriado)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Delete(ByVal feriado As Feriado) As Boolean
        Try
            ' Deletes by company, firm and the object's DATAFERIADO. It returns True even when
            ' nothing matched.
            banco.Execute("DELETE FROM FERIADO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND DATAFERIADO = @DATAFERIADO", feriado)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetFirst() As Feriado
        Try
            ' Same query as GetLast but ascending, so FirstOrDefault gives the earliest holiday.
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY convert(datetime,dataferiado,103) ASC"
            Dim cadastro As Feriado = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault
            Return cadastro
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function


    Public Function GetPrevious(ByVal dataFeriado As DateTime) As Feriado
        Try
            ' Takes the closest earlier holiday. With holidays A < B < C, GetPrevious(B) filters
            ' to A and returns A. GetPrevious(A) returns Nothing, which marks the start of the
            ' list.
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DATAFERIADO < @DATAFERIADO ORDER BY convert(datetime,dataferiado,103) DESC"
            Dim cadastro As Feriado = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma, .dataFeriado = dataFeriado}).FirstOrDefault
            Return cadastro
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ByVal dataFeriado As DateTime) As Feriado
        Try
            ' Mirror of GetPrevious: keep later dates, sort ascending, take the first. With A < B
            ' < C, GetNext(B) returns C, and GetNext(C) returns Nothing.
            Const sql As String = "SELECT DATAFERIADO,DESCRICAO FROM feriado WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DATAFERIADO > @DATAFERIADO ORDER BY convert(datetime,dataferiado,103) ASC"
            Dim cadastro As Feriado = banco.Query(Of Feriado)(sql, New With {.empresa = Empresa, .firma = Firma, .dataFeriado = dataFeriado}).FirstOrDefault
            Return cadastro
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


End Class

''' <summary>
''' Reads the FGTS code table. Unlike the other classes, it does not filter by company or firm.
''' </summary>
Public Class FGTSBusiness
    Inherits Connection

    Public Function List() As List(Of FGTS)
        Try
            Const sql As String = "SELECT CODIGO, DESCRICAO FROM FGTS ORDER BY CODIGO"
            ' All FGTS codes sorted by CODIGO. On failure it returns Nothing after an information
            ' message.
            Dim lista As List(Of FGTS) = banco.Query(Of FGTS)(sql).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    Public Function GetNome(ByVal codigo As String) As String
        Try
            Const Sql As String = "SELECT DESCRICAO FROM FGTS WHERE Codigo = @Codigo"
            ' SingleOrDefault gives Nothing when the code is absent. It throws when more than one
            ' row shares the code, and that case lands in the Catch, which returns "".
            Return banco.Query(Of String)(Sql, New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição FGTS!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try
    End Function


End Class

''' <summary>
''' Builds and stores the time-count sheet in TBAtribuicaoAula for the period held in
''' [Shared].Empresa, Firma, Ano and Mes. It reads staff from AFPAI07 and AFPAI09, and absences from
''' FALTAS and AFPAI99. Insert and Update then write one row per CHAPA.
''' </summary>
Public Class FichaContagemTempoBusiness
    Inherits Connection

    Public Function VerificaRegistros() As Integer
        Try
            Const SQL As String = "SELECT COUNT (CHAPA) FROM TBAtribuicaoAula WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes"
            ' Counts the CHAPA rows already saved for the current company, firm, year and month.
            ' Zero means the period has no sheet yet, and zero is also what a failure returns.
            Return banco.Query(Of Integer)(SQL, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao listar os Funcionário!", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' The SQL argument is appended straight after the fixed WHERE and before ORDER BY. It must
    ''' therefore be empty or start with a condition such as " AND ...".
    ''' </summary>
    Public Function ListFuncao(ByVal SQL As String) As List(Of FichaContagemTempo)
        Try

            ' ROUND(TOTAL, 2, 1) truncates instead of rounding, so 12.3456 becomes 12.34.
            ' ROW_NUMBER restarts for each FUNCDESCR, ordered by TOTAL descending. Three staff in
            ' one function with totals 30, 20 and 10 get Posicao 1, 2 and 3.
            Dim lista As List(Of FichaContagemTempo) = banco.Query(Of FichaContagemTempo)( _
            "SELECT CHAPA AS Codigo, ROUND(TOTAL, 2, 1) AS Sales, " & _
            "ROW_NUMBER () OVER ( " & _
            "PARTITION BY FUNCDESCR " & _
            "ORDER BY TOTAL DESC " & _
            ") AS Posicao, NOME, DTNASC, " & _
            "CGFUNCAO, FUNCDESCR, " & _
            "DTAADMISSAO, " & _
            "DIAS_ANT, " & _
            "DIAS_ATUAL, " & _
            "DiasAnterioresPeriodo, " & _
            "HORAS_ATUAL, " & _
            "FALTAS, " & _
            "Especialidade, " & _
            "TOTAL " & _
            "FROM TBAtribuicaoAula WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes " & SQL & " ORDER BY CGFUNCAO, TOTAL DESC",
            New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).ToList
            ' On any error this returns Nothing with no message shown.
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListFuncionario(ByVal sql As String) As List(Of FichaContagemTempo)
        Try
            ' Joins the period row in AFPAI07 to the AFPAI09 row with the same company, firm and
            ' CHAPA, adding NOME, DTNASC and CPF. Staff whose PensaoJudicial is anything other
            ' than 'N' or NULL are left out. The sql argument adds further AND conditions.
            Dim consulta As String = "SELECT A7.CHAPA AS Codigo, " & _
                                  "A9.NOME, " & _
                                  "A9.DTNASC, " & _
                                  "A7.CGFUNCAO, " & _
                                  "A7.FUNCDESCR, " & _
                                  "A7.DTAADMISSAO, " & _
                                  "A7.Especialidade, A9.CPF, " & _
                                  "A7.DTDEMISSAO, A7.ATIVID " & _
                                  "FROM AFPAI07 A7 " & _
                                  "INNER JOIN AFPAI09 A9 " & _
                                  "ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " & _
                                  "WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND ( PensaoJudicial = 'N' OR PensaoJudicial IS NULL ) " & sql & " ORDER BY A7.CHAPA"
            Return banco.Query(Of FichaContagemTempo)(consulta, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar os Funcionário!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaDiasTempoAnterior(ByVal CPF As String, ByVal Codigo As String) As List(Of FichaContagemTempo)
        Try
            ' Lists the other CHAPA codes registered under the same CPF, excluding the current
            ' code. The caller can use them to find earlier contracts of the same person.
            Const SQL As String = "SELECT CHAPA AS Codigo FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CPF = @CPF AND CHAPA <> @Codigo ORDER BY CHAPA"
            Return banco.Query(Of FichaContagemTempo)(SQL, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .CPF = CPF, .Codigo = Codigo}).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar os Funcionário!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaSeTemDTDEMISSAO(ByVal CPF As String) As FichaContagemTempo
        Try
            Const SQL As String = "SELECT CHAPA AS Codigo, " & _
                                  "DTAADMISSAO, " & _
                                  "DTDEMISSAO, " & _
                                  "CGFUNCAO, " & _
                                  "FUNCDESCR " & _
                                  "FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND DTDEMISSAO IS NULL"
            ' Returns the AFPAI07 row for the current period that has no DTDEMISSAO, or Nothing.
            ' The CPF argument is bound to both @CPF and @Codigo, but the query only uses @Codigo.
            Return banco.Query(Of FichaContagemTempo)(SQL, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .CPF = CPF, .ano = [Shared].Ano, .mes = [Shared].Mes, .Codigo = CPF}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao listar os Funcionário!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaNaoTemDTDEMISSAO(ByVal Codigo As String, ByVal data As Date, Optional ByVal professor As String = "") As List(Of FichaContagemTempo)
        Try
            ' Despite its name, ano holds the full date formatted with the invariant culture as
            ' yyyy-MM-ddT00:00:00. The time part is always midnight, so the comparison below drops
            ' the time of day.
            Dim ano As String = data.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            Const SQL As String = "SELECT CHAPA AS Codigo, " & _
                                  "DTAADMISSAO, " & _
                                  "DTDEMISSAO, " & _
                                  "CGFUNCAO, " & _
                                  "FUNCDESCR " & _
                                  "FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND NOT DTDEMISSAO IS NULL "
            ' The professor fragment is placed between NOT DTDEMISSAO IS NULL and the DTAADMISSAO
            ' condition. It must be empty or begin with AND. Only rows for this CHAPA that have a
            ' dismissal date and were admitted before the given day are returned.
            Return banco.Query(Of FichaContagemTempo)(SQL & professor & " AND DTAADMISSAO < @DataLimite", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = Codigo, .DataLimite = ano}).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar os Funcionário!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    Public Function VerificaCodigo(ByVal codigo As String) As Integer
        Try
            Const sql As String = "SELECT COUNT (*) FROM TBAtribuicaoAula WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo"
            ' Number of saved sheet rows for this CHAPA in the current period. The Catch returns
            ' 1, so a failed check looks the same to a caller as "already saved".
            Return banco.Query(Of Integer)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function VerificaFaltas(ByVal codigo As String) As Integer
        Try
            ' Adds up DIAS over positive FALTAS rows of tipofalta 1 or 2. No year or month filter
            ' is applied, so the sum covers all periods for the CHAPA. Errors give 0.
            Const Sql As String = "SELECT SUM (DIAS) FROM FALTAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND dias > 0 AND (tipofalta = 1 OR TIPOFALTA = 2)"
            Return banco.Query(Of Integer)(Sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function VerificaInicioRetorno(ByVal codigo As String) As Integer
        Try
            ' DATEDIFF with "D" counts days from INICIO to RETORNO, so a leave starting on day 1
            ' and returning on day 11 adds 10. Only rows with CODMOT 40 or 70 and ATS 1 or 2 are
            ' counted. Excluded rows, meaning those with a non-empty exclusao, are skipped.
            Const Sql As String = "SELECT SUM ( DATEDIFF(""D"", INICIO, RETORNO)) " & _
                                  "FROM AFPAI99 " & _
                                  "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma " & _
                                  "AND CHAPA = @Codigo " & _
                                  "AND (CODMOT = 40 OR CODMOT = 70) " & _
                                  "AND ( exclusao = '' OR exclusao IS NULL ) " & _
                                  "AND (ATS = 1 OR ATS = 2)"
            ' Ano and Mes are passed in the parameters, but the query does not use them. Any
            ' failure returns 0.
            Return banco.Query(Of Integer)(Sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            Return 0
        End Try
    End Function


    Public Function Insert(ByVal ficha As FichaContagemTempo) As Boolean
        Try
            ' d is formatted from the current time and not used afterwards.
            Dim d As String = Now.ToString("yyyy/MM/dd HH:mm:ss")

            ' Company, firm, year and month are written into the SQL as literals. Every @ name
            ' must exist as a property of ficha, for example Codigo for CHAPA. A failure, such as
            ' a second row for the same key, only returns False.
            banco.Execute("INSERT INTO TBAtribuicaoAula ( " & _
                          "CODEMP, " & _
                          "CODFIRMA, " & _
                          "ANO, " & _
                          "MES, " & _
                          "CHAPA, " & _
                          "NOME, " & _
                          "DTNASC, " & _
                          "CGFUNCAO, " & _
                          "FUNCDESCR, " & _
                          "DTAADMISSAO, " & _
                          "DIAS_ANT, " & _
                          "DIAS_ATUAL, " & _
                          "HORAS_ATUAL, " & _
                          "FALTAS, " & _
                          "TOTAL, " & _
                          "DiasAnterioresPeriodo, " & _
                          "Especialidade ) VALUES ( " & _
                          Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", " & _
                          "@Codigo, " &
                          "@Nome, " &
                          "@DTNASC, " &
                          "@CGFUNCAO, " &
                          "@FUNCDESCR, " &
                          "@DTAADMISSAO, " &
                          "@Dias_Ant, " &
                          "@DIAS_ATUAL, " &
                          "@HORAS_ATUAL, " &
                          "@Faltas, " &
                          "@Total, " &
                          "@DiasAnterioresPeriodo, " &
                          "@Especialidade )", ficha)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal ficha As FichaContagemTempo) As Boolean
        Try
            Dim d As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Overwrites every stored column for the row keyed by company, firm, year, month and
            ' CHAPA (@Codigo). The key columns are not in SET, so a row cannot be moved to another
            ' period or code. It returns True even when no row matched.
            banco.Execute("UPDATE TBAtribuicaoAula SET " & _
                          "NOME = @Nome, " & _
                          "DTNASC = @DTNASC, " & _
                          "CGFUNCAO = @CGFUNCAO, " & _
                          "FUNCDESCR = @FUNCDESCR, " & _
                          "DTAADMISSAO = @DTAADMISSAO, " & _
                          "DIAS_ANT = @Dias_Ant, " & _
                          "DIAS_ATUAL = @DIAS_ATUAL, " & _
                          "HORAS_ATUAL = @HORAS_ATUAL, " & _
                          "FALTAS = @Faltas, " & _
                          "TOTAL = @Total, " & _
                          "DiasAnterioresPeriodo = @DiasAnterioresPeriodo, " & _
                          "especialidade = @Especialidade " & _
                          "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Codigo", ficha)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
