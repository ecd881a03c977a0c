' Manages the MonitoracaoBiologica table, whose rows link an IDServicoSaude to an
' IDProfissionalSaude with DATAINICIO and DATAFIM, using Dapper on the banco connection inherited
' from Connection. Rows get their ID from the table's identity column and are never removed:
' Delete sets DELETADO to 1. Every record-returning read, and VerificaRegistro, filter on DELETADO
' IS NULL, so rows from Insert, which leaves DELETADO unset, are visible and Delete hides them.
' Insert and Update add the current user, machine name and timestamp as audit columns. GetFirst,
' GetPrevious, GetNext and GetLast walk the visible rows in ID order, and the two list methods
' join in names from ServicoSaude and ProfissionalSaude.
Imports System.Data.SqlClient
Imports Dapper


Public Class ResponsavelMonitoracaoBiologicaBusiness
    Inherits Connection

#Region "Verifica Tabela"
    ''' <summary>
    ''' Returns True when the count query runs, even on an empty table, and False when it throws, as
    ''' when the table does not exist. The count itself is discarded.
    ''' </summary>
    Public Function VerificaTabelaMonitoracaoBiologica() As Boolean
        Try
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM MonitoracaoBiologica").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' ID is an IDENTITY column, so the database numbers rows and Insert does not send it; the
    ''' primary key spans ID, IDServicoSaude and IDProfissionalSaude. DATAFIM is stored as text of
    ''' up to 23 characters while DATAINICIO is a DATE, so DATAFIM values are matched as strings.
    ''' </summary>
    Public Function CreateTableMonitoracaoBiologica() As Boolean
        Try
            banco.Execute("CREATE TABLE MonitoracaoBiologica (IDServicoSaude INT NOT NULL,
                                                            ID INT NOT NULL IDENTITY (1, 1),
                                                            IDProfissionalSaude INT NOT NULL,
                                                            DATAINICIO Date,
                                                            DATAFIM VARCHAR (23),
                                                            DELETADO BIT,
                                                            MAQUINA VARCHAR (50) NOT NULL,
                                                            USUARIO VARCHAR (50) NOT NULL,
                                                            DATAHORA datetime PRIMARY KEY ( ID, IDServicoSaude, IDProfissionalSaude )
                                                            )")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


#Region "GetLast"
    ''' <summary>
    ''' Highest visible ID. Soft-deleted rows are skipped, so this can be lower than the value
    ''' GeraCodigo returns.
    ''' </summary>
    Public Function GetLast() As ResponsavelMonitoracaoBiologica
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT ID, IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM FROM MonitoracaoBiologica WHERE DELETADO IS NULL ORDER BY ID DESC").FirstOrDefault
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

#Region "GetFirst"
    ''' <summary>
    ''' Lowest visible ID. Unlike GetLast, a failed query here also shows an error message.
    ''' </summary>
    Public Function GetFirst() As ResponsavelMonitoracaoBiologica
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT ID, IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM FROM MonitoracaoBiologica WHERE DELETADO IS NULL ORDER BY ID").FirstOrDefault
            Return resp
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
#End Region

#Region "GetNext"
    ''' <summary>
    ''' Nearest visible row with a greater ID. With visible IDs 2 and 5 and ID 4 deleted, GetNext(2)
    ''' returns ID 5, and past the last row it returns Nothing.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer) As ResponsavelMonitoracaoBiologica
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT ID, IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM FROM MonitoracaoBiologica WHERE DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC", New With {.codigo = codigo}).FirstOrDefault
            Return resp
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
#End Region

#Region "GetPrevious"
    ''' <summary>
    ''' Mirror of GetNext: with the same rows, GetPrevious(5) returns ID 2, and GetPrevious(2)
    ''' returns Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer) As ResponsavelMonitoracaoBiologica
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT ID, IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM FROM MonitoracaoBiologica WHERE DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC", New With {.codigo = codigo}).FirstOrDefault()
            Return resp
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
#End Region

#Region "GeraCodigo"
    ''' <summary>
    ''' Returns the highest ID present in the table, deleted rows included, rather than a new ID. An
    ''' empty table gives Nothing, and a failure gives -1 after a message box.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Dim iReturn As Integer?
        Try
            iReturn = banco.Query(Of Integer?)("SELECT MAX(ID) FROM MonitoracaoBiologica").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            iReturn = -1
        End Try
        Return iReturn
    End Function
#End Region

    Public Function Insert(ByVal responsavelMonitoracaoBiologica As ResponsavelMonitoracaoBiologica) As Boolean
        Try

            ' The audit timestamp is sent as ISO 8601 text, read the same under any date format.
            Dim agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' DynamicParameters starts from the object's properties, and the Add calls append the
            ' audit values. MAQUINA and USUARIO are NOT NULL in the table, so these additions are
            ' needed for the insert to succeed.
            Dim parametros As New DynamicParameters(responsavelMonitoracaoBiologica)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", agora)

            ' ID is left out so the identity column assigns it. DELETADO is left out too, which
            ' keeps it NULL so the new row appears in every filtered read.
            banco.Execute("INSERT INTO MonitoracaoBiologica ( IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM, Usuario, Maquina, DataHora ) VALUES ( @IDServicoSaude, @IDProfissionalSaude, @DATAINICIO, @DATAFIM, @Usuario, @Maquina, @DataHora)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal responsavelMonitoracaoBiologica As ResponsavelMonitoracaoBiologica) As Boolean
        Try

            Dim agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Each update overwrites the audit columns with the latest user, machine and time, so
            ' only the last edit is recorded.
            Dim parametros As New DynamicParameters(responsavelMonitoracaoBiologica)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("Datahora", agora)

            ' The row is located by ID and IDServicoSaude, so this method cannot change an
            ' assignment's service, while IDProfissionalSaude can change.
            banco.Execute("UPDATE MonitoracaoBiologica SET IDProfissionalSaude = @IDProfissionalSaude, DATAINICIO = @DATAINICIO, DATAFIM = @DATAFIM,
                                                   Usuario = @Usuario,
                                                   Maquina = @Maquina,
                                                   Datahora = @Datahora
                                                   WHERE ID = @ID AND IDServicoSaude = @IDServicoSaude", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#Region "Delete"
    ''' <summary>
    ''' Soft delete: the row stays in the table with DELETADO = 1, and all three key columns must
    ''' match the argument. Returns True even when no row matched.
    ''' </summary>
    Public Function Delete(ByVal responsavelMonitoracaoBiologica As ResponsavelMonitoracaoBiologica) As Boolean
        Try
            banco.Execute("UPDATE MonitoracaoBiologica SET DELETADO = 1 WHERE ID = @ID AND IDServicoSaude = @IDServicoSaude AND IDProfissionalSaude = @IDProfissionalSaude", responsavelMonitoracaoBiologica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region


#Region "GetMonitoracaoBiologica"
    ''' <summary>
    ''' codigo is matched against IDServicoSaude. The method returns that service's visible row with
    ''' the lowest ID, or Nothing.
    ''' </summary>
    Public Function GetMonitoracaoBiologica(ByVal codigo As Integer) As ResponsavelMonitoracaoBiologica
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT ID,IDServicoSaude, IDProfissionalSaude, DATAINICIO, DATAFIM FROM MonitoracaoBiologica WHERE IDServicoSaude = @Codigo AND DELETADO IS NULL ORDER BY ID", New With {.codigo = codigo}).FirstOrDefault()
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Counts visible rows for the same service with exactly this start date and end text. A result
    ''' of 0 means no such row, a positive count means the combination exists, and -1 means the
    ''' query failed. DATAFIM is compared as a string, so it must be formatted exactly as it was
    ''' stored.
    ''' </summary>
    Public Function VerificaRegistro(ByVal codigo As String, ByVal DATAINICIO As Date, ByVal DATAFIM As String) As Integer
        Try
            Dim resp = banco.Query(Of Integer)("SELECT COUNT(*) FROM MonitoracaoBiologica WHERE IDServicoSaude = @CODIGO AND DATAINICIO = @DATAINICIO AND DATAFIM = @DATAFIM AND DELETADO IS NULL", New With {.codigo = codigo, .datainicio = DATAINICIO, .datafim = DATAFIM}).SingleOrDefault
            Return resp
        Catch ex As Exception
            Return -1
        End Try
    End Function


#Region " List Grid"
    ''' <summary>
    ''' Returns the raw names in NomeServicoSaude and NomeProfissionalSaude, which are NULL for
    ''' assignments with no matching row. A failure returns Nothing rather than an empty list.
    ''' </summary>
    Public Function ListResponsavel() As List(Of ResponsavelMonitoracaoBiologica)
        Try
            ' Soft-deleted assignments are left out. The LEFT JOINs keep assignments whose service
            ' or professional has no row.
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT MT.ID, MT.IDServicoSaude, SS.NOME AS NomeServicoSaude, MT.IDProfissionalSaude, PF.NOME AS NomeProfissionalSaude, MT.DATAINICIO, MT.DATAFIM FROM MonitoracaoBiologica MT LEFT JOIN ServicoSaude SS ON MT.IDServicoSaude = SS.ID LEFT JOIN PROFISSIONALSAUDE PF ON MT.IDProfissionalSaude = PF.ID WHERE MT.DELETADO IS NULL").ToList
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Uses INNER JOINs, so unlike ListResponsavel it drops assignments whose service or
    ''' professional row is missing. It builds each display name as the ID, a dash and the name, so
    ''' service 5 named ABC becomes 5 - ABC.
    ''' </summary>
    Public Function List() As List(Of ResponsavelMonitoracaoBiologica)
        Try
            Dim resp = banco.Query(Of ResponsavelMonitoracaoBiologica)("SELECT M.ID, M.IDServicoSaude, CONVERT ( VARCHAR (10), M.IDServicoSaude ) + ' - ' + S.NOME AS NomeServicoSaude, M.IDProfissionalSaude, CONVERT ( VARCHAR (10), M.IDProfissionalSaude ) + ' - ' + P.NOME AS NomeProfissionalSaude, M.DATAINICIO, M.DATAFIM FROM MonitoracaoBiologica M INNER JOIN ServicoSaude S ON S.ID = M.IDServicoSaude INNER JOIN ProfissionalSaude P ON P.ID = M.IDProfissionalSaude WHERE M.DELETADO IS NULL").ToList
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function




End Class
