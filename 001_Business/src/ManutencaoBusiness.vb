' Manages SQL Server databases through a connection the caller supplies, using Dapper: it checks
' whether a database name exists, drops a database, and restores one from a backup file on the
' server. A restore first reads the server's default data folder from registry values. It then
' reads the backup's data and log logical names with RESTORE FILELISTONLY. Finally it runs RESTORE
' DATABASE with MOVE clauses that place both files in that folder. Identifiers are bracket-quoted
' and string literals have their quotes doubled before being joined into SQL, and failures surface
' as message boxes plus return values.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports System.IO
Imports Dapper

''' <summary>
''' Each database method works on a SqlConnection passed in by the caller rather than opening its
''' own.
''' </summary>
Public Class ManutencaoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the count of sysdatabases rows with that name, so 0 means absent and 1 means
    ''' present; any error also returns 1, which callers cannot tell apart from "exists".
    ''' </summary>
    Public Function VerificaBancoManutencao(ByVal sqlconn As SqlClient.SqlConnection, ByVal Banco As String) As Integer
        Try

            Dim resultado As Integer = sqlconn.Query(Of Integer)("SELECT COUNT(*) FROM sysdatabases WHERE name = @banco", New With {.banco = Banco}).SingleOrDefault()

            Return resultado
        Catch ex As Exception
            MsgBox("Erro ao verificar banco", MsgBoxStyle.Information)
            Return 1
        End Try
    End Function

    Public Function DeleteBancoManutencao(ByVal sqlconn As SqlClient.SqlConnection, ByVal Banco As String) As Boolean
        Try

            ' Switching to single_user with rollback immediate rolls back and disconnects other
            ' sessions so DROP DATABASE is not blocked by open connections; both statements run as
            ' one batch.
            sqlconn.Execute("alter database " & QuoteName(Banco) & " set single_user with rollback immediate;DROP DATABASE " & QuoteName(Banco), commandTimeout:=999999999)

            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar o banco de dados!" & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical)

            Return False
        End Try
    End Function

    Public Function RestaurarBackupManutencao(ByVal sqlconn As SqlClient.SqlConnection, ByVal caminhoServidor As String,
                                              ByVal nomeArquivo As String) As Boolean
        Try
            Dim defaultDataPath As String
            ' The helpers return late-bound Object rows; if either returned Nothing, the member
            ' access throws and the outer Catch reports it and returns False.
            defaultDataPath = GetDefaultFolders(sqlconn).DefaultData
            Dim LogicalNames = GetLogicalNames(sqlconn, caminhoServidor, nomeArquivo)
            ' The database name is the file name up to its first dot, e.g. "Loja.v2.bak" restores
            ' as "Loja".
            Dim nomeBanco = Split(nomeArquivo, ".")

            Try


                ' Moves the data file to DefaultData\<name>.mdf and the log file to
                ' DefaultData\<name>_1.ldf.
                sqlconn.Execute("RESTORE DATABASE " & QuoteName(nomeBanco(0)) & " FROM DISK = '" & EscapeLiteral(caminhoServidor & "\" & nomeArquivo) & "' 
                WITH FILE = 1, 
                MOVE '" & EscapeLiteral(LogicalNames.dataLogicalName.ToString()) & "' TO '" & EscapeLiteral(defaultDataPath & "\" & nomeBanco(0) & ".mdf") & "', 
                MOVE '" & EscapeLiteral(LogicalNames.logLogicalName.ToString()) & "' TO '" & EscapeLiteral(defaultDataPath & "\" & nomeBanco(0) & "_1.ldf") & "'", commandTimeout:=999999999)


            Catch ex As Exception
                ' Retried only when the first restore throws, with the log file renamed to _1.log;
                ' if this also fails, the outer Catch handles it.
                sqlconn.Execute("RESTORE DATABASE " & QuoteName(nomeBanco(0)) & " FROM DISK = '" & EscapeLiteral(caminhoServidor & "\" & nomeArquivo) & "' 
                WITH FILE = 1, 
                MOVE '" & EscapeLiteral(LogicalNames.dataLogicalName.ToString()) & "' TO '" & EscapeLiteral(defaultDataPath & "\" & nomeBanco(0) & ".mdf") & "', 
                MOVE '" & EscapeLiteral(LogicalNames.logLogicalName.ToString()) & "' TO '" & EscapeLiteral(defaultDataPath & "\" & nomeBanco(0) & "_1.log") & "'", commandTimeout:=999999999)
            End Try

            Return True

        Catch ex As Exception
            MsgBox("Erro ao Anexar o banco!" & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns one dynamic row with DefaultData, DefaultLog and DefaultBackup, or Nothing on any
    ''' error.
    ''' </summary>
    Function GetDefaultFolders(master As SqlClient.SqlConnection)

        Try
            ' When a registry default is unset, the folder of master's files is derived from the
            ' startup arguments: e.g. "-dC:\Data\master.mdf" loses its first two characters, then
            ' is cut before the last backslash (18 minus 11 leaves "C:\Data"). DefaultBackup falls
            ' back to the master log folder.
            Dim obj = master.Query("declare @DefaultData nvarchar(512)
            exec master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer', N'DefaultData', @DefaultData output

            declare @DefaultLog nvarchar(512)
            exec master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer', N'DefaultLog', @DefaultLog output

            declare @DefaultBackup nvarchar(512)
            exec master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory', @DefaultBackup output

            declare @MasterData nvarchar(512)
            exec master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer\Parameters', N'SqlArg0', @MasterData output
            select @MasterData=substring(@MasterData, 3, 255)
            select @MasterData=substring(@MasterData, 1, len(@MasterData) - charindex('\', reverse(@MasterData)))

            declare @MasterLog nvarchar(512)
            exec master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer\Parameters', N'SqlArg2', @MasterLog output
            select @MasterLog=substring(@MasterLog, 3, 255)
            select @MasterLog=substring(@MasterLog, 1, len(@MasterLog) - charindex('\', reverse(@MasterLog)))

            select 
                isnull(@DefaultData, @MasterData) DefaultData, 
                isnull(@DefaultLog, @MasterLog) DefaultLog,
                isnull(@DefaultBackup, @MasterLog) DefaultBackup").FirstOrDefault

            Return obj

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Function GetLogicalNames(master As SqlClient.SqlConnection, caminhoServidor As String, nomeArquivo As String)

        Try
            ' The table variable mirrors RESTORE FILELISTONLY's columns; from major version 13 on,
            ' the output includes SnapshotUrl, so older servers insert every column except that
            ' one. The path is quote-escaped twice because it sits inside a literal nested in the
            ' EXEC string. A backup with more than one data or log file makes the SET subquery
            ' fail, so Nothing is returned.
            Dim obj = master.Query("DECLARE @Table TABLE (LogicalName varchar(128),[PhysicalName] nvarchar(260), [Type] varchar, [FileGroupName] varchar(128), [Size] varchar(128), 
            [MaxSize] varchar(128), [FileId]varchar(128), [CreateLSN]varchar(128), [DropLSN]varchar(128), [UniqueId]varchar(128), [ReadOnlyLSN]varchar(128), [ReadWriteLSN]varchar(128), 
            [BackupSizeInBytes]varchar(128), [SourceBlockSize]varchar(128), [FileGroupId]varchar(128), [LogGroupGUID]varchar(128), [DifferentialBaseLSN]varchar(128), [DifferentialBaseGUID]varchar(128), [IsReadOnly]varchar(128), [IsPresent]varchar(128), [TDEThumbprint]varchar(128), [SnapshotUrl]nvarchar(360)
            )
            DECLARE @Path varchar(1000)='" & EscapeLiteral(caminhoServidor & "\" & nomeArquivo) & "'
            DECLARE @LogicalNameData varchar(128),@LogicalNameLog varchar(128)
            IF CAST(PARSENAME(CONVERT(varchar(32), SERVERPROPERTY('ProductVersion')), 4) AS int) >= 13
            INSERT INTO @table
            EXEC('
            RESTORE FILELISTONLY 
               FROM DISK=''' +REPLACE(@Path, '''', '''''')+ '''
               ')
            ELSE
            INSERT INTO @table (LogicalName, PhysicalName, Type, FileGroupName, Size, MaxSize, FileId, CreateLSN, DropLSN, UniqueId, ReadOnlyLSN, ReadWriteLSN, BackupSizeInBytes, SourceBlockSize, FileGroupId, LogGroupGUID, DifferentialBaseLSN, DifferentialBaseGUID, IsReadOnly, IsPresent, TDEThumbprint)
            EXEC('RESTORE FILELISTONLY FROM DISK=''' +REPLACE(@Path, '''', '''''')+ '''')

               SET @LogicalNameData=(SELECT LogicalName FROM @Table WHERE Type='D')
               SET @LogicalNameLog=(SELECT LogicalName FROM @Table WHERE Type='L')

            SELECT @LogicalNameData as dataLogicalName,@LogicalNameLog as logLogicalName").FirstOrDefault

            Return obj

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Brackets the name and doubles any "]", e.g. "a]b" becomes "[a]]b]"; Nothing becomes "[]".
    ''' </summary>
    Private Shared Function QuoteName(ByVal valor As String) As String
        Return "[" & If(valor, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Doubles single quotes for use inside a '...' literal, e.g. "O'Neil" becomes "O''Neil";
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function EscapeLiteral(ByVal valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function

End Class
