' Backs up, restores, drops and checks for two SQL Server databases: the one named by
' [Shared].Banco and a companion whose name is "eSocial" followed by the text after "Folha" in
' that name. It also keeps three backup folder paths in the Visual Basic per-user settings store.
' A restore first reads the server's default data folder (GetDefaultFolders) and the logical file
' names inside the backup (GetLogicalNames), then runs RESTORE with MOVE clauses built from both.
' Most public methods catch their own exceptions, show a MsgBox and return False, Nothing or 1;
' GetRegistro, GetDefaultFolders and GetLogicalNames return Nothing silently. Backup and
' BackupESocial open and close the passed connection themselves, so it must arrive closed; the
' other calls go through Dapper, which opens a closed connection for the call.
Imports System.Data.SqlClient
Imports Dapper
Public Class BackupBusiness : Inherits Connection
    ''' <summary>
    ''' Reads the three saved backup paths under application "Folha". A key that was never saved
    ''' comes back as an empty string, not Nothing.
    ''' </summary>
    Public Function GetRegistro() As Backup
        Try
            Dim obj As New Backup

            ' The section is spelled "padrao" here and "PADRAO" elsewhere; registry key names are
            ' case-insensitive, so both read the same section that SalvarRegistro writes.
            obj.CaminhoServidor = GetSetting("Folha", "padrao", "CaminhoServidorBkp", "")
            obj.CaminhoCompartilhado = GetSetting("Folha", "PADRAO", "CaminhoCompartilhadoBkp", "")
            obj.CaminhoLocal = GetSetting("Folha", "PADRAO", "CaminhoLocalBkp", "")

            Return obj
        Catch ex As Exception

            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Lists every database name on the server from sysdatabases. On failure it shows a message and
    ''' returns Nothing, so callers must check for Nothing before iterating.
    ''' </summary>
    Public Function GetBancos(ByVal sqlconn As SqlConnection) As List(Of String)
        Try
            Dim lista = (sqlconn.Query(Of String)("select [name] from sysdatabases")).ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Carregar os Bancos!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes a full backup of [Shared].Banco to a file on the server's disk, because BACKUP TO
    ''' DISK resolves the path on the SQL Server machine. Returns True only if the command
    ''' completed.
    ''' </summary>
    Public Function Backup(ByVal sqlconn As SqlConnection, ByVal caminhoServidor As String) As Boolean
        Try
            Dim com As New SqlCommand

            com.CommandText = "BACKUP DATABASE @banco TO DISK = @caminho"
            com.Parameters.AddWithValue("@banco", [Shared].Banco)
            ' caminhoServidor is joined with no separator, so it must end with a backslash. For
            ' example, "D:\Bkp\" with Banco "Folha01" gives "D:\Bkp\Folha01" plus the culture's
            ' short date with "/" removed, then ".bak". Two backups on the same day use the same
            ' file name.
            com.Parameters.AddWithValue("@caminho", caminhoServidor & [Shared].Banco & Replace(Now.ToShortDateString, "/", "") & ".bak")
            ' The timeout is in seconds, so this is effectively unlimited, and large backups are
            ' not cut off by the default 30 seconds.
            com.CommandTimeout = 99999999
            com.Connection = sqlconn

            ' Open throws if the connection is already open, which lands in the Catch and returns
            ' False.
            sqlconn.Open()
            com.ExecuteNonQuery()
            sqlconn.Close()

            Return True
        Catch ex As Exception
            MsgBox("Erro ao fazer Backup!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function BackupESocial(ByVal sqlconn As SqlConnection, ByVal caminhoServidor As String) As Boolean
        Try
            ' Split is case-sensitive and cuts at each "Folha". "Folha01" gives "", "01", so the
            ' name becomes "eSocial01". A name without "Folha" has no partes(1), so the method
            ' fails and returns False.
            Dim partes = Split([Shared].Banco, "Folha")
            Dim eSocial = "eSocial" + partes(1)

            Dim com As New SqlCommand

            com.CommandText = "BACKUP DATABASE @banco TO DISK = @caminho"
            com.Parameters.AddWithValue("@banco", eSocial)
            com.Parameters.AddWithValue("@caminho", caminhoServidor + eSocial + Replace(Now.ToShortDateString, "/", "") + ".bak")
            com.CommandTimeout = 99999999
            com.Connection = sqlconn

            sqlconn.Open()
            com.ExecuteNonQuery()
            sqlconn.Close()

            Return True
        Catch ex As Exception
            MsgBox("Erro ao fazer Backup!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Restores a backup file into [Shared].Banco. The file is read as caminhoServidor &amp; "\"
    ''' &amp; nomeArquivo, so caminhoServidor should not end with a backslash. No REPLACE option is
    ''' given, and DeleteBanco drops the same name beforehand.
    ''' </summary>
    Public Function RestaurarBackup(ByVal sqlconn As SqlConnection, ByVal caminhoServidor As String, ByVal nomeArquivo As String) As Boolean

        Try

            ' Both helpers return Nothing on error. Reading a member of Nothing here or below
            ' throws, and the outer Catch reports it and returns False.
            Dim dataFolder As String = GetDefaultFolders(sqlconn).DefaultData
            Dim logicalNames = GetLogicalNames(sqlconn, caminhoServidor, nomeArquivo)

            Try
                ' The data and log files both go to the default data folder, named after the
                ' database, as Banco.mdf and Banco_1.ldf.
                sqlconn.Execute("RESTORE DATABASE @banco FROM DISK = @arquivo 
                WITH FILE = 1, 
                MOVE @dataLogico TO @dataFisico, 
                MOVE @logLogico TO @logFisico", New With {.banco = [Shared].Banco, .arquivo = caminhoServidor & "\" & nomeArquivo, .dataLogico = logicalNames.dataLogicalName.ToString, .dataFisico = dataFolder & "\" & [Shared].Banco & ".mdf", .logLogico = logicalNames.logLogicalName.ToString, .logFisico = dataFolder & "\" & [Shared].Banco & "_1.ldf"}, commandTimeout:=999999999)

            Catch ex As Exception
                ' Runs only if the first RESTORE failed, retrying with the log file named "_1.log"
                ' instead of "_1.ldf". If this attempt also fails, its exception reaches the outer
                ' Catch.
                sqlconn.Execute("RESTORE DATABASE @banco FROM DISK = @arquivo 
                WITH FILE = 1, 
                MOVE @dataLogico TO @dataFisico, 
                MOVE @logLogico TO @logFisico", New With {.banco = [Shared].Banco, .arquivo = caminhoServidor & "\" & nomeArquivo, .dataLogico = logicalNames.dataLogicalName.ToString, .dataFisico = dataFolder & "\" & [Shared].Banco & ".mdf", .logLogico = logicalNames.logLogicalName.ToString, .logFisico = dataFolder & "\" & [Shared].Banco & "_1.log"}, commandTimeout:=999999999)


            End Try

            Return True
        Catch ex As Exception
            MsgBox("Erro ao Restaurar o banco!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Same two-attempt restore as RestaurarBackup, but the target database and both physical file
    ''' names use the "eSocial" name derived from [Shared].Banco.
    ''' </summary>
    Public Function RestaurarBackupEsocial(ByVal sqlconn As SqlConnection, ByVal caminhoServidor As String, ByVal nomeArquivo As String) As Boolean

        Try

            Dim dataFolder As String = GetDefaultFolders(sqlconn).DefaultData
            Dim logicalNames = GetLogicalNames(sqlconn, caminhoServidor, nomeArquivo)


            Dim partes = Split([Shared].Banco, "Folha")
            Dim eSocial = "eSocial" + partes(1)
            Try
                sqlconn.Execute("RESTORE DATABASE @banco FROM DISK = @arquivo 
                WITH FILE = 1, 
                MOVE @dataLogico TO @dataFisico, 
                MOVE @logLogico TO @logFisico", New With {.banco = eSocial, .arquivo = caminhoServidor & "\" & nomeArquivo, .dataLogico = logicalNames.dataLogicalName.ToString, .dataFisico = dataFolder & "\" & eSocial & ".mdf", .logLogico = logicalNames.logLogicalName.ToString, .logFisico = dataFolder & "\" & eSocial & "_1.ldf"}, commandTimeout:=999999999)

            Catch ex As Exception
                sqlconn.Execute("RESTORE DATABASE @banco FROM DISK = @arquivo 
                WITH FILE = 1, 
                MOVE @dataLogico TO @dataFisico, 
                MOVE @logLogico TO @logFisico", New With {.banco = eSocial, .arquivo = caminhoServidor & "\" & nomeArquivo, .dataLogico = logicalNames.dataLogicalName.ToString, .dataFisico = dataFolder & "\" & eSocial & ".mdf", .logLogico = logicalNames.logLogicalName.ToString, .logFisico = dataFolder & "\" & eSocial & "_1.log"}, commandTimeout:=999999999)


            End Try

            Return True
        Catch ex As Exception
            MsgBox("Erro ao Restaurar o banco!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns one late-bound row with DefaultData, DefaultLog and DefaultBackup read from the
    ''' instance's registry, or Nothing on any error. Only DefaultData is used in this class.
    ''' </summary>
    Public Function GetDefaultFolders(ByVal master As SqlConnection)
        Try
            ' When no default is set, the folder is taken from the master startup parameter.
            ' "-dC:\Data\master.mdf" drops its first two characters to give "C:\Data\master.mdf",
            ' length 18. The last "\" is 11th from the end, so the substring keeps 18 − 11 = 7
            ' characters, "C:\Data". A missing BackupDirectory falls back to the master log
            ' folder.
            Dim folders = (master.Query("declare @DefaultData nvarchar(512)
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
                isnull(@DefaultBackup, @MasterLog) DefaultBackup").FirstOrDefault)

            Return folders
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Returns one late-bound row with dataLogicalName and logLogicalName read from the backup
    ''' file, or Nothing on any error. RESTORE FILELISTONLY reaches a table only through INSERT ...
    ''' EXEC, so the declared columns must match what the server returns: SnapshotUrl from version
    ''' 13 (SQL Server 2016) on, the first 21 columns before it. The path goes into dynamic SQL, so
    ''' its single quotes are doubled first. Each SET takes a single value, so a backup with more
    ''' than one data or log file raises an error and also ends as Nothing.
    ''' </summary>
    Public Function GetLogicalNames(ByVal master As SqlConnection, ByVal caminhoServidor As String, ByVal nomeArquivo As String)
        Try
            ' The path is built the same way as in the restore methods, so the names come from the
            ' file that will be restored. Type is declared as varchar with no length, which T-SQL
            ' treats as one character, enough for 'D' and 'L'.
            Dim LogicalNames = (master.Query("DECLARE @Table TABLE (LogicalName varchar(128),[PhysicalName] varchar(128), [Type] varchar, [FileGroupName] varchar(128), [Size] varchar(128), 
            [MaxSize] varchar(128), [FileId]varchar(128), [CreateLSN]varchar(128), [DropLSN]varchar(128), [UniqueId]varchar(128), [ReadOnlyLSN]varchar(128), [ReadWriteLSN]varchar(128), 
            [BackupSizeInBytes]varchar(128), [SourceBlockSize]varchar(128), [FileGroupId]varchar(128), [LogGroupGUID]varchar(128), [DifferentialBaseLSN]varchar(128), [DifferentialBaseGUID]varchar(128), [IsReadOnly]varchar(128), [IsPresent]varchar(128), [TDEThumbprint]varchar(128), [SnapshotUrl]nvarchar(360)
            )
            DECLARE @Path varchar(1000)=REPLACE(@caminho, '''', '''''')
            DECLARE @LogicalNameData varchar(128),@LogicalNameLog varchar(128)
            IF CAST(PARSENAME(CONVERT(varchar(32), SERVERPROPERTY('ProductVersion')), 4) AS int) >= 13
            INSERT INTO @table
            EXEC('
            RESTORE FILELISTONLY 
               FROM DISK=''' +@Path+ '''
               ')
            ELSE
            INSERT INTO @table (LogicalName, PhysicalName, Type, FileGroupName, Size, MaxSize, FileId, CreateLSN, DropLSN, UniqueId, ReadOnlyLSN, ReadWriteLSN, BackupSizeInBytes, SourceBlockSize, FileGroupId, LogGroupGUID, DifferentialBaseLSN, DifferentialBaseGUID, IsReadOnly, IsPresent, TDEThumbprint)
            EXEC('RESTORE FILELISTONLY FROM DISK=''' +@Path+ '''')

               SET @LogicalNameData=(SELECT LogicalName FROM @Table WHERE Type='D')
               SET @LogicalNameLog=(SELECT LogicalName FROM @Table WHERE Type='L')

            SELECT @LogicalNameData as dataLogicalName,@LogicalNameLog as logLogicalName", New With {.caminho = caminhoServidor & "\" & nomeArquivo}).FirstOrDefault)
            Return LogicalNames
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Drops [Shared].Banco. QUOTENAME brackets the name inside the dynamic SQL. SINGLE_USER WITH
    ''' ROLLBACK IMMEDIATE first ends other sessions and rolls back their open transactions, since
    ''' DROP DATABASE fails while others are connected.
    ''' </summary>
    Public Function DeleteBanco(ByVal sqlconn As SqlConnection) As Boolean
        Try

            sqlconn.Execute("DECLARE @sql nvarchar(max) = N'alter database ' + QUOTENAME(@banco) + N' set single_user with rollback immediate;' + N'DROP DATABASE ' + QUOTENAME(@banco); EXEC(@sql)", New With {.banco = [Shared].Banco}, commandTimeout:=999999999)

            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar o banco de dados!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Same drop as DeleteBanco for the "eSocial" name. A [Shared].Banco without "Folha" fails at
    ''' partes(1) and returns False.
    ''' </summary>
    Public Function DeleteBancoESocial(ByVal sqlconn As SqlConnection) As Boolean
        Try
            Dim partes = Split([Shared].Banco, "Folha")
            Dim eSocial = "eSocial" + partes(1)

            sqlconn.Execute("DECLARE @sql nvarchar(max) = N'alter database ' + QUOTENAME(@banco) + N' set single_user with rollback immediate;' + N'DROP DATABASE ' + QUOTENAME(@banco); EXEC(@sql)", New With {.banco = eSocial}, commandTimeout:=999999999)

            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar o banco de dados!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the three paths to the section GetRegistro reads; it returns True unless SaveSetting
    ''' throws.
    ''' </summary>
    Public Function SalvarRegistro(ByVal backup As Backup) As Boolean
        Try

            SaveSetting("Folha", "PADRAO", "CaminhoServidorBkp", backup.CaminhoServidor)
            SaveSetting("Folha", "PADRAO", "CaminhoCompartilhadoBkp", backup.CaminhoCompartilhado)
            SaveSetting("Folha", "PADRAO", "CaminhoLocalBkp", backup.CaminhoLocal)


            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir o registro !" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns how many databases are named [Shared].Banco; since names are unique, that is 0 or 1.
    ''' </summary>
    Public Function VerificaBanco(ByVal sqlconn As SqlConnection) As Integer
        Try

            Dim quantidade = sqlconn.Query(Of Integer)("SELECT COUNT(*) FROM sysdatabases WHERE name = @banco", New With {.banco = [Shared].Banco}).SingleOrDefault

            Return quantidade
        Catch ex As Exception
            MsgBox("Erro ao verificar banco", MsgBoxStyle.Information)
            ' On error it returns 1, the same value as when the database exists, so a failed check
            ' reads as "present".
            Return 1
        End Try
    End Function


    ''' <summary>
    ''' Same existence check for the "eSocial" name. A failed name split or query also returns 1.
    ''' </summary>
    Public Function VerificaBancoESocial(ByVal sqlconn As SqlConnection) As Integer
        Try
            Dim partes = Split([Shared].Banco, "Folha")
            Dim eSocial = "eSocial" + partes(1)

            Dim bancoVerificao = sqlconn.Query(Of Integer)("SELECT COUNT(*) FROM sysdatabases WHERE name = @banco", New With {.banco = eSocial}).SingleOrDefault

            Return bancoVerificao
        Catch ex As Exception
            MsgBox("Erro ao verificar banco", MsgBoxStyle.Information)
            Return 1
        End Try
    End Function

End Class
