' A small SQL Server stand-in: the databases (one SQLite file each, FolhaAuxiliar attached), the
' schema of a new database, running translated statements, typed result sets, SQL Server error
' numbers, and the server administration the maintenance screens send (sysdatabases, BACKUP,
' RESTORE, DROP DATABASE, xp_instance_regread).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' Each database is one SQLite connection, opened on first use and kept under one lock; Run tries
''' the administration commands first, then translates the batch, runs each statement and turns
''' SQLite failures into SQL Server error numbers and reader output into typed result sets.
''' </summary>
Public Module Engine
    Public DataDir As String, SchemaDir As String
    Private ReadOnly Lk As New Object
    Private ReadOnly Conns As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)

    Public Function FilePath(db As String) As String
        Return Path.Combine(DataDir, db.ToLowerInvariant() & ".db")
    End Function

    Private ReadOnly Names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub Open(db As String)
        SyncLock Lk
            GetConn(db)
            If Not Names.ContainsKey(db) Then Names(db) = db
        End SyncLock
    End Sub

    Private Sub Exec(c As SqliteConnection, sql As String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function GetConn(db As String) As SqliteConnection
        Dim c As SqliteConnection = Nothing
        If Conns.TryGetValue(db, c) Then Return c
        Dim key = db.ToLowerInvariant()
        Dim isNew = Not File.Exists(FilePath(db))
        If key <> "master" AndAlso key <> "folhaauxiliar" Then GetConn("FolhaAuxiliar")
        c = New SqliteConnection("Data Source=" & FilePath(db))
        c.Open()
        Exec(c, "PRAGMA busy_timeout=10000")
        If key <> "master" AndAlso key <> "folhaauxiliar" Then Exec(c, "ATTACH DATABASE '" & FilePath("FolhaAuxiliar").Replace("'", "''") & "' AS FolhaAuxiliar")
        ' Only tables are listed, each with xtype 'U' and its SQLite rowid as id, so views and
        ' procedures that SQL Server would list never appear.
        Exec(c, "CREATE TEMP VIEW IF NOT EXISTS sysobjects AS SELECT name COLLATE TCI AS name, rowid AS id, 'U' AS xtype, 'U' AS type FROM main.sqlite_master WHERE type = 'table'")
        Exec(c, "CREATE TEMP VIEW IF NOT EXISTS information_schema_tables AS SELECT name COLLATE TCI AS TABLE_NAME, 'dbo' AS TABLE_SCHEMA, 'BASE TABLE' AS TABLE_TYPE FROM main.sqlite_master WHERE type = 'table'")
        ' DATA_TYPE holds the declared type whole, such as nvarchar(50), where SQL Server gives
        ' the bare name.
        Exec(c, "CREATE TEMP VIEW IF NOT EXISTS information_schema_columns AS SELECT m.name COLLATE TCI AS TABLE_NAME, p.name COLLATE TCI AS COLUMN_NAME, p.type AS DATA_TYPE, p.cid + 1 AS ORDINAL_POSITION, 'dbo' AS TABLE_SCHEMA FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table'")
        Conns(db) = c
        If isNew AndAlso key <> "master" Then ApplySchema(c, db)
        Return c
    End Function

    Private Sub CloseAll()
        For Each c In Conns.Values
            Try
                c.Close() : c.Dispose()
            Catch ex As Exception
            End Try
        Next
        Conns.Clear()
        SqliteConnection.ClearAllPools()
    End Sub

    Private Sub ApplySchema(c As SqliteConnection, db As String)
        If SchemaDir Is Nothing OrElse Not Directory.Exists(SchemaDir) Then Return
        Dim f = Directory.GetFiles(SchemaDir, "*.sql").FirstOrDefault(Function(x) Path.GetFileNameWithoutExtension(x).Equals(db, StringComparison.OrdinalIgnoreCase))
        If f Is Nothing Then f = Directory.GetFiles(SchemaDir, "*.sql").FirstOrDefault(Function(x) Path.GetFileNameWithoutExtension(x).Equals("Folha", StringComparison.OrdinalIgnoreCase))
        If f Is Nothing Then Return
        Dim bad = 0
        Exec(c, "BEGIN")
        For Each part In Regex.Split(File.ReadAllText(f), "^\s*GO\s*;?\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            Try
                For Each st In Translator.Translate(part, Nothing, db)
                    RunOne(c, st)
                Next
            Catch ex As Exception
                bad += 1
                Console.Error.WriteLine("schema " & Path.GetFileName(f) & ": " & ex.Message)
            End Try
        Next
        Exec(c, "COMMIT")
        If bad > 0 Then Console.Error.WriteLine("schema " & Path.GetFileName(f) & " applied to " & db & " with " & bad & " errors")
    End Sub

    ''' <summary>Runs one batch; stops at the first error, which goes to err.</summary>
    Public Function Run(s As Session, sql As String, prm As Dictionary(Of String, Object), ByRef err As SqlErr) As List(Of StmtResult)
        Dim res As New List(Of StmtResult)
        SyncLock Lk
            Try
                If Admin(s, sql, prm, res) Then Return res
                Dim c = GetConn(s.Database)
                If sql.IndexOf("sysdatabases", StringComparison.OrdinalIgnoreCase) >= 0 Then SysDatabases(c)
                For Each st In Translator.Translate(sql, prm, s.Database)
                    Dim r = RunOne(c, st)
                    If r IsNot Nothing Then res.Add(r)
                Next
            Catch ex As SqlErr
                err = ex
            Catch ex As SqliteException
                err = MapError(ex, sql)
            Catch ex As Exception
                err = New SqlErr(50000, ex.Message)
            End Try
        End SyncLock
        If err IsNot Nothing AndAlso Environment.GetEnvironmentVariable("SQLSTUB_LOG") IsNot Nothing Then Console.Error.WriteLine("error " & err.Number & " " & err.Message & " in: " & sql)
        Return res
    End Function

    Private Function RunOne(c As SqliteConnection, st As TStmt) As StmtResult
        If Environment.GetEnvironmentVariable("SQLSTUB_LOG") IsNot Nothing Then Console.Error.WriteLine(st.Kind & ": " & If(st.Sql, st.A & " " & st.B))
        Select Case st.Kind
            Case "fix" : FixTable(c, st.A, st.B) : Return Nothing
            Case "clone" : Clone(c, st.A.Split("|"c), st.B.Split("|"c)) : Return Nothing
        End Select
        Dim tipos = Somas(c, st.Somas)
        Using cmd = c.CreateCommand()
            cmd.CommandText = st.Sql
            Using r = cmd.ExecuteReader()
                If st.Kind = "x" Then Return Nothing
                If r.FieldCount > 0 Then Return New StmtResult With {.Rs = ReadRs(r, st.Sql, tipos)}
                Dim u = st.Sql.TrimStart().ToUpperInvariant()
                Dim dml = u.StartsWith("INSERT") OrElse u.StartsWith("UPDATE") OrElse u.StartsWith("DELETE")
                Return New StmtResult With {.Count = If(dml, Math.Max(0, r.RecordsAffected), 0), .HasCount = dml}
            End Using
        End Using
    End Function

    ''' <summary>The declared type of the DECIMAL or MONEY column each aggregate item sums, else Nothing.</summary>
    Private Function Somas(c As SqliteConnection, itens As List(Of String)) As String()
        If itens Is Nothing OrElse itens.All(Function(x) x Is Nothing) Then Return Nothing
        Dim res(itens.Count - 1) As String
        For i = 0 To itens.Count - 1
            If itens(i) Is Nothing Then Continue For
            Dim p = itens(i).Split("|"c)
            For Each t In p(0).Split(","c)
                Dim nome = t.Replace("[", "").Replace("]", "").Split("."c)
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "SELECT type FROM pragma_table_info(@t, @s) WHERE name = @c COLLATE NOCASE"
                    cmd.Parameters.AddWithValue("@t", nome(nome.Length - 1))
                    cmd.Parameters.AddWithValue("@s", If(nome.Length > 1, nome(0), "main"))
                    cmd.Parameters.AddWithValue("@c", p(1))
                    Dim tipo = Convert.ToString(cmd.ExecuteScalar()).ToUpperInvariant()
                    If tipo = "" Then Continue For
                    If Regex.IsMatch(tipo, "^(DECIMAL|NUMERIC|MONEY|SMALLMONEY)\b") Then res(i) = tipo
                    Exit For
                End Using
            Next
        Next
        Return res
    End Function

    Private Function ReadRs(r As SqliteDataReader, sql As String, Optional somas As String() = Nothing) As ResultSet
        Dim rs As New ResultSet, n = r.FieldCount
        Dim decl(n - 1) As String
        If somas IsNot Nothing AndAlso somas.Length <> n Then somas = Nothing
        For i = 0 To n - 1
            decl(i) = If(somas IsNot Nothing AndAlso somas(i) IsNot Nothing, somas(i), If(r.GetDataTypeName(i), "").ToUpperInvariant())
            ' SQLite names a plain column by its schema spelling; SQL Server by the spelling written
            ' in the statement, which Dapper's dynamic rows depend on.
            Dim nome = r.GetName(i)
            Dim lista = Regex.Match(If(sql, ""), "^\s*SELECT\s+(?:DISTINCT\s+)?(?:TOP\s*\(?\s*\d+\s*\)?\s+)?\*\s+FROM\s", RegexOptions.IgnoreCase)
            ' An alias (AS Sexo) names its column even where the same word stands before it (A9.SEXO).
            Dim apelido = Regex.Match(If(sql, ""), "(?<![\w@])AS\s+\[?(" & Regex.Escape(nome) & ")\]?(?![\w(])(?!\s*\))", RegexOptions.IgnoreCase)
            Dim escrito = If(lista.Success, Match.Empty, If(apelido.Success, apelido.Groups(1), Regex.Match(If(sql, ""), "(?<![\w@])" & Regex.Escape(nome) & "(?![\w])", RegexOptions.IgnoreCase)))
            rs.Cols.Add(New Col With {.Name = If(escrito.Success, escrito.Value, nome)})
        Next
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                Try
                    row(i) = r.GetValue(i)
                Catch ex As Exception
                    Try
                        row(i) = r.GetString(i)
                    Catch ex2 As Exception
                        row(i) = DBNull.Value
                    End Try
                End Try
            Next
            rs.Rows.Add(row)
        End While
        For i = 0 To n - 1
            SetKind(rs.Cols(i), decl(i), rs.Rows, i)
        Next
        Return rs
    End Function

    ''' <summary>Column type from the declared (schema) type, else from the values.</summary>
    Private Sub SetKind(c As Col, decl As String, rows As List(Of Object()), i As Integer)
        Dim m = Regex.Match(decl, "^\s*([A-Z0-9_]+)(?:\s*\(\s*(\d+)\s*(?:,\s*(\d+))?\s*\))?")
        Dim b = If(m.Success, m.Groups(1).Value, "")
        Select Case b
            Case "INT", "INTEGER" : c.K = Kind.Int
            Case "BIGINT" : c.K = Kind.BigInt
            Case "SMALLINT" : c.K = Kind.SmallInt
            Case "TINYINT" : c.K = Kind.TinyInt
            Case "BIT" : c.K = Kind.Bit
            Case "DECIMAL", "NUMERIC"
                c.K = Kind.Dec
                c.Prec = CByte(If(m.Groups(2).Success, Math.Min(38, CInt(m.Groups(2).Value)), 18))
                c.Scale = CByte(If(m.Groups(3).Success, Math.Min(CInt(c.Prec), CInt(m.Groups(3).Value)), 0))
            Case "MONEY" : c.K = Kind.Dec : c.Prec = 19 : c.Scale = 4
            Case "SMALLMONEY" : c.K = Kind.Dec : c.Prec = 10 : c.Scale = 4
            Case "FLOAT", "REAL", "DOUBLE" : c.K = Kind.Float
            Case "DATETIME", "DATE", "SMALLDATETIME", "DATETIME2" : c.K = Kind.DateTime
            Case "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "UNIQUEIDENTIFIER", "TIME", "XML", "SYSNAME", "CLOB"
                c.K = Kind.NVarChar
            Case "VARBINARY", "BINARY", "IMAGE", "BLOB" : c.K = Kind.VarBinary
            Case Else
                Infer(c, rows, i)
                Return
        End Select
        If c.K = Kind.Int AndAlso rows.Any(Function(r) Not Funcs.IsNul(r(i)) AndAlso (Funcs.ToLong(r(i)) > Integer.MaxValue OrElse Funcs.ToLong(r(i)) < Integer.MinValue)) Then c.K = Kind.BigInt
        If c.K = Kind.NVarChar AndAlso rows.Any(Function(r) TypeOf r(i) Is String AndAlso CStr(r(i)).Length > 4000) Then c.Max = True
        If c.K = Kind.VarBinary AndAlso rows.Any(Function(r) TypeOf r(i) Is Byte() AndAlso CType(r(i), Byte()).Length > 8000) Then c.Max = True
    End Sub

    ''' <summary>
    ''' Computed columns take their type from the rows returned, so a query's types can change with
    ''' its data: no rows or only NULLs give int, where SQL Server fixes the type from the
    ''' expression.
    ''' </summary>
    Private Sub Infer(c As Col, rows As List(Of Object()), i As Integer)
        Dim hasInt = False, hasReal = False, hasStr = False, hasBlob = False, allDate = True, big = False, scale = 2
        For Each r In rows
            Dim v = r(i)
            If Funcs.IsNul(v) Then Continue For
            If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is Boolean Then
                hasInt = True : allDate = False
                Dim l = Funcs.ToLong(v)
                If l > Integer.MaxValue OrElse l < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single Then
                hasReal = True : allDate = False
                Dim s = Funcs.ToStr(Math.Round(Funcs.ToDouble(v), 10))
                Dim p = s.IndexOf("."c)
                If p >= 0 Then scale = Math.Max(scale, s.Length - p - 1)
            ElseIf TypeOf v Is Byte() Then
                hasBlob = True : allDate = False
            ElseIf TypeOf v Is Date Then
            Else
                hasStr = True
                Dim s = CStr(v)
                If s = "" Then Continue For
                If Not (s.Length = 19 AndAlso s(4) = "-"c AndAlso s(10) = " "c AndAlso s(13) = ":"c) Then allDate = False
            End If
        Next
        If hasStr AndAlso allDate AndAlso Not hasInt AndAlso rows.Any(Function(r) TypeOf r(i) Is String AndAlso CStr(r(i)) <> "") Then
            c.K = Kind.DateTime
        ElseIf rows.Count > 0 AndAlso rows.All(Function(r) Funcs.IsNul(r(i)) OrElse TypeOf r(i) Is Date) AndAlso rows.Any(Function(r) TypeOf r(i) Is Date) Then
            c.K = Kind.DateTime
        ElseIf hasStr Then
            c.K = Kind.NVarChar
            c.Max = rows.Any(Function(r) Funcs.ToStr(r(i)) IsNot Nothing AndAlso Funcs.ToStr(r(i)).Length > 4000)
            If hasInt OrElse hasReal Then
                For Each r In rows : r(i) = If(Funcs.IsNul(r(i)), r(i), Funcs.ToStr(r(i))) : Next
            End If
        ElseIf hasBlob Then
            c.K = Kind.VarBinary : c.Max = True
        ElseIf hasReal Then
            ' Fractions are reported as decimal(38, s), s being the longest fraction seen within 2
            ' to 10: 1.5 and 2.125 give scale 3.
            c.K = Kind.Dec : c.Prec = 38 : c.Scale = CByte(Math.Min(10, scale))
        ElseIf big Then
            c.K = Kind.BigInt
        Else
            c.K = Kind.Int
        End If
    End Sub

    Private Function MapError(ex As SqliteException, sql As String) As SqlErr
        Dim msg = ex.Message.Trim()
        Dim nl = msg.LastIndexOf(vbLf)
        If nl >= 0 Then msg = msg.Substring(nl + 1).Trim()
        Dim m = Regex.Match(msg, "no such table: (?:\w+\.)?(.+)$")
        If m.Success Then
            If sql.TrimStart().StartsWith("DROP", StringComparison.OrdinalIgnoreCase) Then Return New SqlErr(3701, "Cannot drop the table '" & m.Groups(1).Value & "', because it does not exist or you do not have permission.")
            Return New SqlErr(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        End If
        m = Regex.Match(msg, "no such column: (?:.*\.)?(.+)$")
        If m.Success Then Return New SqlErr(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "has no column named (.+)$")
        If m.Success Then Return New SqlErr(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "(?:table|view|index) (?:\S+\.)?""?\[?([^\]"" ]+)\]?""? already exists")
        If m.Success Then Return New SqlErr(2714, "There is already an object named '" & m.Groups(1).Value & "' in the database.")
        m = Regex.Match(msg, "duplicate column name: (.+)$")
        If m.Success Then Return New SqlErr(2705, "Column names in each table must be unique. Column name '" & m.Groups(1).Value & "' is specified more than once.")
        m = Regex.Match(msg, "ambiguous column name: (?:.*\.)?(.+)$")
        If m.Success Then Return New SqlErr(209, "Ambiguous column name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then Return New SqlErr(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        ' Every uniqueness failure becomes 2627 with a primary key message, even where SQL Server
        ' would name a UNIQUE KEY constraint or raise 2601 for a unique index.
        If msg.Contains("UNIQUE constraint failed") Then Return New SqlErr(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key. (" & msg & ")")
        m = Regex.Match(msg, "no such function: (.+)$")
        If m.Success Then Return New SqlErr(195, "'" & m.Groups(1).Value & "' is not a recognized built-in function name.")
        If msg.Contains("syntax error") OrElse msg.Contains("incomplete input") OrElse msg.Contains("unrecognized token") Then Return New SqlErr(102, "Incorrect syntax: " & msg)
        Return New SqlErr(50000, msg)
    End Function

    ''' <summary>Triggers that keep dates in one form and fill IDENTITY columns.</summary>
    Private Sub FixTable(c As SqliteConnection, sch As String, table As String)
        Dim dates As New List(Of String), idents As New List(Of String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA [" & sch & "].table_info([" & table & "])"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim t = Convert.ToString(r.GetValue(2)).ToUpperInvariant(), nm = "[" & Convert.ToString(r.GetValue(1)) & "]"
                    If t.Contains("IDENTITY") Then idents.Add(nm)
                    If t.StartsWith("DATE") OrElse t.StartsWith("SMALLDATETIME") Then dates.Add(nm)
                End While
            End Using
        End Using
        Dim tn = "[" & table & "]", pre = "[" & sch & "].[__fix_"
        Exec(c, "DROP TRIGGER IF EXISTS " & pre & "i_" & table & "]")
        Exec(c, "DROP TRIGGER IF EXISTS " & pre & "u_" & table & "]")
        Dim sets As New List(Of String)
        ' IDENTITY is filled after the insert as the current maximum plus one, so an explicit
        ' value is kept without IDENTITY_INSERT, and numbers freed by deleting the highest rows
        ' are given out again; SQL Server does neither.
        For Each d In idents : sets.Add(d & " = ifnull(" & d & ", (SELECT ifnull(max(" & d & "), 0) + 1 FROM " & tn & "))") : Next
        For Each d In dates : sets.Add(d & " = tdate(" & d & ")") : Next
        If sets.Count > 0 Then Exec(c, "CREATE TRIGGER " & pre & "i_" & table & "] AFTER INSERT ON " & tn & " BEGIN UPDATE " & tn & " SET " & String.Join(", ", sets) & " WHERE rowid = NEW.rowid; END")
        If dates.Count > 0 Then Exec(c, "CREATE TRIGGER " & pre & "u_" & table & "] AFTER UPDATE OF " & String.Join(", ", dates) & " ON " & tn & " BEGIN UPDATE " & tn & " SET " & String.Join(", ", dates.Select(Function(d) d & " = tdate(" & d & ")")) & " WHERE rowid = NEW.rowid; END")
    End Sub

    Private Sub Clone(c As SqliteConnection, tgt As String(), src As String())
        Dim sql As String
        Using cmd = c.CreateCommand()
            cmd.CommandText = "SELECT sql FROM [" & src(0) & "].sqlite_master WHERE type = 'table' AND name = '" & src(1).Replace("'", "''") & "' COLLATE NOCASE"
            sql = TryCast(cmd.ExecuteScalar(), String)
        End Using
        If sql Is Nothing Then Throw New SqlErr(208, "Invalid object name '" & src(1) & "'.")
        Dim p = sql.IndexOf("("c)
        Exec(c, "CREATE TABLE [" & tgt(0) & "].[" & tgt(1) & "] " & sql.Substring(p))
    End Sub

    Private Sub SysDatabases(c As SqliteConnection)
        Exec(c, "CREATE TEMP TABLE IF NOT EXISTS sysdatabases (name nvarchar(128) COLLATE TCI, dbid int)")
        Exec(c, "DELETE FROM temp.sysdatabases")
        Dim names As New List(Of String) From {"master", "tempdb", "model", "msdb"}
        For Each f In Directory.GetFiles(DataDir, "*.db")
            Dim n = Path.GetFileNameWithoutExtension(f), known As String = Nothing
            If Engine.Names.TryGetValue(n, known) Then n = known
            If Not names.Contains(n, StringComparer.OrdinalIgnoreCase) Then names.Add(n)
        Next
        ' Each dbid is the name's position here, master 1 to msdb 4 and then the files in
        ' directory order, so an id can shift when a database is created or dropped.
        For i = 0 To names.Count - 1
            Exec(c, "INSERT INTO temp.sysdatabases VALUES ('" & names(i).Replace("'", "''") & "', " & (i + 1) & ")")
        Next
    End Sub

    ' ---------------- administration ----------------
    Private Function Value(tok As String, prm As Dictionary(Of String, Object)) As String
        tok = tok.Trim()
        Dim v As Object = Nothing
        If tok.StartsWith("@") Then Return If(prm IsNot Nothing AndAlso prm.TryGetValue(tok.Substring(1), v), Funcs.ToStr(v), Nothing)
        If tok.StartsWith("[") Then Return tok.Substring(1, tok.Length - 2).Replace("]]", "]")
        If tok.StartsWith("N'") OrElse tok.StartsWith("n'") Then tok = tok.Substring(1)
        If tok.StartsWith("'") Then Return tok.Substring(1, tok.Length - 2).Replace("''", "'")
        Return tok
    End Function

    Private Function LocalPath(p As String) As String
        p = p.Replace("\"c, "/"c)
        While p.Contains("//") : p = p.Replace("//", "/") : End While
        If Regex.IsMatch(p, "^[A-Za-z]:/") Then p = p.Substring(2)
        Return p
    End Function

    Private Function Row(ParamArray nv() As String) As StmtResult
        Dim rs As New ResultSet, vals As New List(Of Object)
        For k = 0 To nv.Length - 1 Step 2
            rs.Cols.Add(New Col With {.Name = nv(k), .K = Kind.NVarChar})
            vals.Add(nv(k + 1))
        Next
        rs.Rows.Add(vals.ToArray())
        Return New StmtResult With {.Rs = rs}
    End Function

    Private Const Arg = "(@\w+|\[(?:[^\]]|\]\])+\]|N?'(?:[^']|'')*'|[\w.]+)"

    Private Function Admin(s As Session, sql As String, prm As Dictionary(Of String, Object), res As List(Of StmtResult)) As Boolean
        If sql.IndexOf("xp_instance_regread", StringComparison.OrdinalIgnoreCase) >= 0 Then
            Dim d = DataDir.TrimEnd("/"c)
            ' The data directory answers every registry read, whatever key or value name the
            ' statement gives.
            res.Add(Row("DefaultData", d, "DefaultLog", d, "DefaultBackup", d))
            Return True
        End If
        Dim m = Regex.Match(sql, "RESTORE\s+FILELISTONLY", RegexOptions.IgnoreCase)
        If m.Success Then
            Dim p = If(prm IsNot Nothing AndAlso prm.ContainsKey("caminho"), Funcs.ToStr(prm("caminho")), Regex.Match(sql, "@Path\s+varchar\(\d+\)\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase).Groups(1).Value.Replace("''", "'"))
            If Not File.Exists(LocalPath(p)) Then Throw New SqlErr(3201, "Cannot open backup device '" & p & "'. Operating system error 2(The system cannot find the file specified.).")
            Dim n = Path.GetFileNameWithoutExtension(LocalPath(p))
            ' One row of two names built from the file name stands in for SQL Server's row per
            ' file: /bk/Folha.bak gives Folha and Folha_log.
            res.Add(Row("dataLogicalName", n, "logLogicalName", n & "_log"))
            Return True
        End If
        m = Regex.Match(sql, "^\s*BACKUP\s+DATABASE\s+" & Arg & "\s+TO\s+DISK\s*=\s*" & Arg, RegexOptions.IgnoreCase)
        If m.Success Then
            Dim db = Value(m.Groups(1).Value, prm), dest = LocalPath(Value(m.Groups(2).Value, prm))
            ' A database comes into being here when first named, as at login: the program's own
            ' database exists on a server before the program has opened it.
            Open(db)
            Dim dir = Path.GetDirectoryName(dest)
            If dir <> "" Then Directory.CreateDirectory(dir)
            ' The backup is a copy of the database file that replaces whatever is at the
            ' destination, where SQL Server would by default append a backup set.
            File.Copy(FilePath(db), dest, True)
            res.Add(New StmtResult)
            Return True
        End If
        m = Regex.Match(sql, "RESTORE\s+DATABASE\s+" & Arg & "\s+FROM\s+DISK\s*=\s*" & Arg, RegexOptions.IgnoreCase)
        If m.Success Then
            Dim db = Value(m.Groups(1).Value, prm), src = LocalPath(Value(m.Groups(2).Value, prm))
            If Not File.Exists(src) Then Throw New SqlErr(3201, "Cannot open backup device '" & src & "'. Operating system error 2(The system cannot find the file specified.).")
            ' Every connection to every database is closed and the file replaced even if the
            ' database is in use, where SQL Server refuses to restore a database with users.
            CloseAll()
            File.Copy(src, FilePath(db), True)
            Names(db) = db
            res.Add(New StmtResult)
            Return True
        End If
        m = Regex.Match(sql, "DROP\s+DATABASE\s+(?:'\s*\+\s*QUOTENAME\((@\w+)\)|" & Arg & ")", RegexOptions.IgnoreCase)
        If m.Success Then
            Dim db = Value(If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value), prm)
            If db Is Nothing OrElse Not File.Exists(FilePath(db)) Then Throw New SqlErr(3701, "Cannot drop the database '" & db & "', because it does not exist or you do not have permission.")
            ' As with RESTORE, a database in use is dropped anyway.
            CloseAll()
            File.Delete(FilePath(db))
            res.Add(New StmtResult)
            Return True
        End If
        Return False
    End Function
End Module
