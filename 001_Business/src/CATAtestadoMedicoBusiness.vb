' Reads and writes medical-attestation records in CAT_ATESTADO, each linked to an accident report
' in CAT, using Dapper over the inherited banco connection. Every query that returns attestations
' joins CAT and AFPAI02 and filters by the company, firm, year and month held in [Shared], so
' reads see only the current context. GetFirst, GetLast, GetNext and GetPrevious form a record
' navigator ordered by CodigoCAT: the caller passes the current record's code to step forward or
' back. Insert, Update and Delete bind CATAtestadoMedico properties to SQL parameters by name. The
' remaining methods fetch lookup data: CAT details, a health professional and Tabela17
' descriptions.
Imports Dapper

''' <summary>
''' Keeps no state of its own: each call builds its SQL and reads the [Shared] values at call time.
''' </summary>
Public Class CATAtestadoMedicoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the attestation with the highest CodigoCAT in the current context by sorting in
    ''' descending order and taking the first row. Returns Nothing when no row matches or an error
    ''' occurs.
    ''' </summary>
    Public Function GetLast() As CATAtestadoMedico
        Dim sql As String

        Try
            ' The CASE expressions turn CAT's numeric codes into labels, so Emitente 2 comes back
            ' as 'Médico'; a code outside the listed values yields NULL. The inner join to AFPAI02
            ' on ANO and MES supplies Empregador and drops any attestation whose employer has no
            ' AFPAI02 row for the current month.
            sql = "SELECT AM.*, " & _
                         "A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.Codigo, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT_ATESTADO AM " & _
                   "INNER JOIN CAT C ON AM.CodigoCAT = C.Codigo " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "ORDER BY AM.CodigoCAT DESC"

            ' Dapper fills each same-named CATAtestadoMedico property, so the aliases Empregador,
            ' Emitente and TipoCAT must match property names. FirstOrDefault gives Nothing for an
            ' empty result.
            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault()

        Catch ex As Exception
            ' Shows an alert and also returns Nothing, so callers still have to check the result.
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up one attestation by CodigoCAT, still limited to the current [Shared] context. A code
    ''' from another company, firm or month returns Nothing.
    ''' </summary>
    Public Function GetByCodigo(codigo As String) As CATAtestadoMedico
        Dim sql As String
        Try
            sql = "SELECT AM.*, " & _
                         "A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.Codigo, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT_ATESTADO AM " & _
                   "INNER JOIN CAT C ON AM.CodigoCAT = C.Codigo " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "AND AM.CodigoCAT = @Codigo"
            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault()
        Catch ex As Exception
            ' Errors are swallowed here, so a caller cannot tell a database failure from a missing
            ' record: both give Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads from CAT rather than CAT_ATESTADO, so it works for a CAT that has no attestation row
    ''' yet.
    ''' </summary>
    Public Function GetFromCAT(codigo As String) As CATAtestadoMedico
        Dim sql As String
        Try
            ' Only the employer, victim, accident date and time, and the two decoded labels are
            ' selected. AM.* and C.Codigo are absent, so every attestation field and Codigo keep
            ' their default values.
            sql = "SELECT A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT C " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "AND C.Codigo = @CodigoCAT"

            ' The argument is compared with C.Codigo through @CodigoCAT, not with any CAT_ATESTADO
            ' column.
            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .CodigoCAT = codigo}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like GetLast, but sorts in ascending order, so the first row has the lowest code.
    ''' </summary>
    Public Function GetFirst() As CATAtestadoMedico
        Dim sql As String

        Try
            sql = "SELECT AM.*, " & _
                         "A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.Codigo, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT_ATESTADO AM " & _
                   "INNER JOIN CAT C ON AM.CodigoCAT = C.Codigo " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "ORDER BY AM.CodigoCAT ASC"

            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault()

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps forward by taking the smallest CodigoCAT strictly greater than codigo. With codes 5, 8
    ''' and 12 and codigo 8, it returns 12. From 12 nothing remains, and Nothing marks the end. The
    ''' comparison follows the column's type in the database.
    ''' </summary>
    Public Function GetNext(codigo As String) As CATAtestadoMedico
        Dim sql As String

        Try
            sql = "SELECT AM.*, " & _
                         "A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.Codigo, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT_ATESTADO AM " & _
                   "INNER JOIN CAT C ON AM.CodigoCAT = C.Codigo " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "AND AM.CodigoCAT > @Codigo " & _
                   "ORDER BY AM.CodigoCAT ASC"

            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault()

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps back by taking the largest CodigoCAT strictly below codigo. With codes 5, 8 and 12 and
    ''' codigo 8, it returns 5. From 5 it returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As CATAtestadoMedico
        Dim sql As String

        Try
            sql = "SELECT AM.*, " & _
                         "A2.NOMFIRMA AS Empregador, " & _
                        "C.Acidentado, " & _
                        "C.Codigo, " & _
                        "C.DataAcidente, " & _
                        "C.HoraAcidente, " & _
                        "CASE C.Emitente " & _
                         "WHEN 0 THEN 'Empregador' " & _
                         "WHEN 1 THEN 'Sindicato' " & _
                         "WHEN 2 THEN 'Médico' " & _
                         "WHEN 3 THEN 'Segurado ou Dependente' " & _
                         "WHEN 4 THEN 'Autoridade Pública' " & _
                        "END AS Emitente, " & _
                        "CASE C.TipoCAT " & _
                         "WHEN 0 THEN 'Inicial' " & _
                         "WHEN 1 THEN 'Reabertura' " & _
                         "WHEN 2 THEN 'Comunicação de Óbito' " & _
                        "END AS TipoCAT " & _
                   "FROM CAT_ATESTADO AM " & _
                   "INNER JOIN CAT C ON AM.CodigoCAT = C.Codigo " & _
                   "INNER JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP AND A2.CODFIRMA = C.CodFirma " & _
                   "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND A2.ANO = @Ano AND A2.MES = @Mes " & _
                   "AND AM.CodigoCAT < @Codigo " & _
                   "ORDER BY AM.CodigoCAT DESC"

            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).FirstOrDefault()

        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each parameter must exist as a CATAtestadoMedico property for Dapper to bind it. Returns
    ''' True once Execute finishes, without checking the affected-row count.
    ''' </summary>
    Public Function Insert(Dados As CATAtestadoMedico) As Boolean
        Dim sql As String

        Try
            sql = "INSERT INTO CAT_ATESTADO " & _
                   "( CodigoCAT, UnidadeAtendimento, DataAtendimento, HoraAtendimento, DuracaoTratamento, Lesao, " & _
                   "Diagnostico, Cid, Obs, LOCAL, DataLocal, Medico, CRM, Recebida, CodigoUnidade, " & _
                   "NumeroCAT, Matricula, Servidor, CodCnes, CodigoMedico, Afastar, Internacao ) " & _
                   "VALUES ( @CodigoCAT, @UnidadeAtendimento, @DataAtendimento, @HoraAtendimento, @DuracaoTratamento, @Lesao, " & _
                   "@Diagnostico, @Cid, @Obs, @LOCAL, @DataLocal, @Medico, @CRM, @Recebida, @CodigoUnidade, " & _
                   "@NumeroCAT, @Matricula, @Servidor, @CodCnes, @CodigoMedico, @Afastar, @Internacao )"

            banco.Execute(sql, Dados)

            Return True

        Catch ex As Exception
            MsgBox("Erro ao Gravar!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column except CodigoCAT, which is never changed, on the rows matching
    ''' Dados.CodigoCAT. The match uses CodigoCAT alone, without the [Shared] company, firm or
    ''' period filters.
    ''' </summary>
    Public Function Update(Dados As CATAtestadoMedico) As Boolean
        Dim sql As String

        Try
            sql = "UPDATE CAT_ATESTADO " & _
                  "SET " & _
                  "UnidadeAtendimento = @UnidadeAtendimento, " & _
                  "DataAtendimento = @DataAtendimento, " & _
                  "HoraAtendimento = @HoraAtendimento, " & _
                  "DuracaoTratamento = @DuracaoTratamento, " & _
                  "Lesao = @Lesao, " & _
                  "Diagnostico = @Diagnostico, " & _
                  "Cid = @Cid, " & _
                  "Obs = @Obs, " & _
                  "LOCAL = @LOCAL, " & _
                  "DataLocal = @DataLocal, " & _
                  "Medico = @Medico, " & _
                  "CRM = @CRM, " & _
                  "Recebida = @Recebida, " & _
                  "CodigoUnidade = @CodigoUnidade, " & _
                  "NumeroCAT = @NumeroCAT, " & _
                  "Matricula = @Matricula, " & _
                  "Servidor = @Servidor, " & _
                  "CodCnes = @CodCnes, " & _
                  "CodigoMedico = @CodigoMedico, " & _
                  "Afastar = @Afastar, " & _
                  "Internacao = @Internacao " & _
                    "WHERE CodigoCAT = @CodigoCAT"

            banco.Execute(sql, Dados)

            ' True means the statement ran, not that a row changed: an unmatched CodigoCAT still
            ' returns True.
            Return True

        Catch ex As Exception
            MsgBox("Erro ao Atualizar!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only Dados.CodigoCAT appears in the SQL, and every CAT_ATESTADO row with that code is
    ''' removed.
    ''' </summary>
    Public Function Delete(Dados As CATAtestadoMedico) As Boolean

        Try
            Dim sql As String
            sql = "DELETE FROM CAT_ATESTADO WHERE CodigoCAT = @CodigoCAT"

            banco.Execute(sql, Dados)

            Return True

        Catch ex As Exception
            MsgBox("Erro Ao Excluir Registro!", MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns a partial CATAtestadoMedico that holds only Medico and CRM, taken from the
    ''' professional with the given ID. All other properties are left at their defaults.
    ''' </summary>
    Public Function GetMedico(codigo As String) As CATAtestadoMedico
        Try
            Dim sql As String
            ' TIPO = 1 limits the lookup to one kind of professional. The filter uses company and
            ' firm, but not year or month.
            sql = "SELECT NOME AS Medico, NUMEROINSCRICAO AS CRM " & _
                  "FROM ProfissionalSaude " & _
                  "WHERE TIPO = 1 AND CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @CodigoMedico"

            Return banco.Query(Of CATAtestadoMedico)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .CodigoMedico = codigo}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the Descricao for one Tabela17 code from the FolhaAuxiliar database. SingleOrDefault
    ''' gives Nothing for an unknown code and throws when a code matches several rows; the catch
    ''' turns that into Nothing as well.
    ''' </summary>
    Public Function GetTabela17(codigo As String) As String
        Try
            Dim sql As String
            sql = "SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela17 WHERE Codigo = @codigo"

            Return banco.Query(Of String)(sql, New With {.codigo = codigo}).SingleOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every Tabela17 row as a Lesao with Codigo and Descricao.
    ''' </summary>
    Public Function Tabela17() As List(Of Lesao)
        Try
            Dim sql As String
            sql = "SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela17"

            Return banco.Query(Of Lesao)(sql).ToList()
        Catch ex As Exception
            ' Returns Nothing on error rather than an empty list, so callers that bind the result
            ' must check for Nothing.
            Return Nothing
        End Try
    End Function


End Class
