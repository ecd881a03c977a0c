' A small SQL Server stand-in: turns the T-SQL the program sends into SQLite statements
' (tokens -> nested nodes -> rewrites of functions, '+', TOP, names, UPDATE/DELETE with joins, DDL).
Imports System.Globalization
Imports System.Text

''' <summary>One token or a parenthesised group / CASE...END block.</summary>
Public Class Nd
    Public K As Char   ' i ident, s string, n number/raw literal, p param, o operator, g group, c case, "," ";"
    Public T As String
    Public Parts As List(Of String), Br As List(Of Boolean)
    Public Kids As List(Of Nd)
    Public Ci As Boolean
    Function Up() As String
        Return If(K = "i"c AndAlso Parts.Count = 1 AndAlso Not Br(0), Parts(0).ToUpperInvariant(), "")
    End Function
    Shared Function Id(name As String) As Nd
        Return New Nd With {.K = "i"c, .Parts = New List(Of String) From {name}, .Br = New List(Of Boolean) From {False}}
    End Function
    Shared Function Op(t As String) As Nd
        Return New Nd With {.K = "o"c, .T = t}
    End Function
    Shared Function Str(t As String) As Nd
        Return New Nd With {.K = "s"c, .T = t}
    End Function
    Shared Function Grp(kids As List(Of Nd)) As Nd
        Return New Nd With {.K = "g"c, .Kids = kids}
    End Function
    Function LastPart() As String
        Return Parts(Parts.Count - 1)
    End Function
End Class

''' <summary>One SQLite statement to run; Kind: q (results/count), x (silent), clone (SELECT * INTO copy), fix (triggers of a table).
''' Somas: for each SELECT item, "tables|column" where it is SUM/MIN/MAX of one column, else Nothing.</summary>
Public Class TStmt
    Public Sql As String, Kind As String = "q", A As String, B As String, Somas As List(Of String)
End Class

Public Module Translator
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Kw As New HashSet(Of String)(Split("SELECT DISTINCT TOP FROM WHERE AND OR NOT ON AS WHEN THEN ELSE END BETWEEN IN IS LIKE ORDER GROUP BY HAVING UNION ALL SET VALUES INTO JOIN INNER LEFT RIGHT OUTER FULL CROSS ASC DESC LIMIT INSERT UPDATE DELETE EXISTS ESCAPE OVER PARTITION COLLATE WITH CASE EXCEPT INTERSECT OFFSET ROWS FETCH"))
    Private ReadOnly Cmp As New HashSet(Of String) From {"=", "<", ">", "<=", ">=", "<>", "!=", "!<", "!>"}
    Private ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "ifnull"}, {"LEN", "tlen"}, {"LEFT", "tleft"}, {"RIGHT", "tright"}, {"REPLICATE", "treplicate"},
        {"CHARINDEX", "tcharindex"}, {"PATINDEX", "tpatindex"}, {"YEAR", "tyear"}, {"MONTH", "tmonth"}, {"DAY", "tday"},
        {"GETDATE", "tgetdate"}, {"DATEFROMPARTS", "tdatefromparts"}, {"ISDATE", "tisdate"}, {"QUOTENAME", "tquotename"},
        {"REVERSE", "treverse"}, {"SPACE", "tspace"}, {"SUBSTRING", "substr"}, {"CEILING", "ceil"}, {"FORMAT", "tformat"}, {"SYSDATETIME", "tgetdate"}}

    ' ---------------- tokens ----------------
    Public Function Tokenize(sql As String, prm As Dictionary(Of String, Object)) As List(Of Nd)
        Dim root As New List(Of Nd), stack As New Stack(Of List(Of Nd))
        Dim cur = root, i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then i += 1 : Continue While
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
                Continue While
            End If
            If (c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 1 : c = "'"c
            If c = "'"c Then
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                ' A string with no closing quote is accepted here and runs to the end of the text,
                ' whereas SQL Server reports an unclosed quotation mark.
                i += 1
                cur.Add(Nd.Str(sb.ToString()))
                Continue While
            End If
            If c = "("c Then
                Dim g = Nd.Grp(New List(Of Nd))
                cur.Add(g) : stack.Push(cur) : cur = g.Kids : i += 1
                Continue While
            End If
            If c = ")"c Then
                ' A closing parenthesis with no opener is dropped silently here, whereas SQL
                ' Server reports a syntax error for it.
                If stack.Count > 0 Then cur = stack.Pop()
                i += 1
                Continue While
            End If
            If c = ","c OrElse c = ";"c Then cur.Add(New Nd With {.K = c, .T = c}) : i += 1 : Continue While
            If c = "@"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "@"c OrElse sql(j) = "#"c OrElse sql(j) = "$"c) : j += 1 : End While
                Dim name = sql.Substring(i + 1, j - i - 1)
                i = j
                Dim v As Object = Nothing
                If prm Is Nothing OrElse Not prm.TryGetValue(name, v) Then Throw New SqlErr(137, "Must declare the scalar variable ""@" & name & """.")
                cur.Add(Literal(v))
                Continue While
            End If
            If Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim j = i
                If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                    j += 2
                    While j < n AndAlso Uri.IsHexDigit(sql(j)) : j += 1 : End While
                    cur.Add(New Nd With {.K = "n"c, .T = "X'" & sql.Substring(i + 2, j - i - 2) & "'"})
                    i = j : Continue While
                End If
                While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse ((sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) AndAlso j + 2 < n AndAlso Char.IsDigit(sql(j + 2)))) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j)) : j += 1 : End While
                End If
                cur.Add(New Nd With {.K = "n"c, .T = sql.Substring(i, j - i)})
                i = j : Continue While
            End If
            If Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "["c OrElse c = """"c OrElse c = "`"c Then
                Dim nd As Nd = Nd.Id("") : nd.Parts.Clear() : nd.Br.Clear()
                Do
                    If i < n AndAlso (sql(i) = "["c OrElse sql(i) = """"c OrElse sql(i) = "`"c) Then
                        Dim close = If(sql(i) = "["c, "]"c, sql(i)), sb As New StringBuilder
                        i += 1
                        While i < n
                            If sql(i) = close Then
                                If i + 1 < n AndAlso sql(i + 1) = close Then sb.Append(close) : i += 2 : Continue While
                                Exit While
                            End If
                            sb.Append(sql(i)) : i += 1
                        End While
                        i += 1
                        nd.Parts.Add(sb.ToString()) : nd.Br.Add(True)
                    ElseIf i < n AndAlso sql(i) = "*"c Then
                        nd.Parts.Add("*") : nd.Br.Add(False) : i += 1
                    Else
                        Dim j = i
                        While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "#"c OrElse sql(j) = "$"c) : j += 1 : End While
                        nd.Parts.Add(sql.Substring(i, j - i)) : nd.Br.Add(False)
                        i = j
                    End If
                    If i < n AndAlso sql(i) = "."c AndAlso Not (i + 1 < n AndAlso Char.IsDigit(sql(i + 1)) AndAlso nd.Parts.Count = 0) Then
                        i += 1
                        If i < n AndAlso sql(i) = "."c Then nd.Parts.Add("dbo") : nd.Br.Add(False) : i += 1
                        Continue Do
                    End If
                    Exit Do
                Loop
                cur.Add(nd)
                Continue While
            End If
            Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
            If (c = "<"c OrElse c = ">"c OrElse c = "!"c) AndAlso two.Length = 2 AndAlso Char.IsWhiteSpace(two(1)) Then
                Dim j = i + 1
                While j < n AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                If j < n AndAlso (sql(j) = "="c OrElse (c = "<"c AndAlso sql(j) = ">"c)) Then two = c & sql(j) : i = j - 1
            End If
            If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" OrElse two = "||" Then
                cur.Add(Nd.Op(two)) : i += 2
            Else
                cur.Add(Nd.Op(c.ToString())) : i += 1
            End If
        End While
        Return GroupCase(root)
    End Function

    Public Function Literal(v As Object) As Nd
        If Funcs.IsNul(v) Then Return Nd.Id("NULL")
        If TypeOf v Is String Then Return Nd.Str(CStr(v))
        If TypeOf v Is Byte() Then Return New Nd With {.K = "n"c, .T = "X'" & BitConverter.ToString(CType(v, Byte())).Replace("-", "") & "'"}
        If TypeOf v Is Double Then Return New Nd With {.K = "n"c, .T = CDbl(v).ToString("R", Inv)}
        If TypeOf v Is Date Then Return Nd.Str(Funcs.Canon(CDate(v)))
        If TypeOf v Is Boolean Then Return New Nd With {.K = "n"c, .T = If(CBool(v), "1", "0")}
        Return New Nd With {.K = "n"c, .T = Convert.ToString(v, Inv)}
    End Function

    Private Function GroupCase(l As List(Of Nd)) As List(Of Nd)
        Dim res As New List(Of Nd), i = 0
        While i < l.Count
            Dim x = l(i)
            If x.K = "g"c Then x.Kids = GroupCase(x.Kids)
            If x.Up() = "CASE" Then
                Dim depth = 0, j = i
                While j < l.Count
                    Dim u = l(j).Up()
                    If u = "CASE" Then depth += 1
                    If u = "END" Then
                        depth -= 1
                        If depth = 0 Then Exit While
                    End If
                    j += 1
                End While
                ' A CASE with no matching END takes in every token to the end of its enclosing
                ' list here, whereas SQL Server reports a syntax error.
                res.Add(New Nd With {.K = "c"c, .Kids = GroupCase(l.GetRange(i + 1, Math.Min(j, l.Count) - i - 1))})
                i = j + 1
                Continue While
            End If
            res.Add(x) : i += 1
        End While
        Return res
    End Function

    ' ---------------- emitting ----------------
    Public Function Emit(l As IEnumerable(Of Nd)) As String
        Dim sb As New StringBuilder
        For Each x In l
            If sb.Length > 0 Then sb.Append(" "c)
            sb.Append(Emit1(x))
        Next
        Return sb.ToString()
    End Function

    Public Function Emit1(x As Nd) As String
        Select Case x.K
            Case "s"c : Return "'" & x.T.Replace("'", "''") & "'" & If(x.Ci, " COLLATE TCI", "")
            Case "g"c : Return "(" & Emit(x.Kids) & ")"
            Case "c"c : Return "CASE " & Emit(x.Kids) & " END"
            Case "i"c
                Dim sb As New StringBuilder
                For k = 0 To x.Parts.Count - 1
                    If k > 0 Then sb.Append("."c)
                    If x.Br(k) Then sb.Append("[" & x.Parts(k) & "]") Else sb.Append(x.Parts(k))
                Next
                Return sb.ToString()
            Case Else : Return x.T
        End Select
    End Function

    ' ---------------- expression rewrites ----------------
    Private Function SplitArgs(l As List(Of Nd)) As List(Of List(Of Nd))
        Dim res As New List(Of List(Of Nd)) From {New List(Of Nd)}
        For Each x In l
            If x.K = ","c Then res.Add(New List(Of Nd)) Else res(res.Count - 1).Add(x)
        Next
        Return res
    End Function

    Private Function JoinArgs(a As List(Of List(Of Nd))) As List(Of Nd)
        Dim res As New List(Of Nd)
        For k = 0 To a.Count - 1
            If k > 0 Then res.Add(New Nd With {.K = ","c, .T = ","})
            res.AddRange(a(k))
        Next
        Return res
    End Function

    Private Function IsOperand(x As Nd) As Boolean
        If x.K = "s"c OrElse x.K = "n"c OrElse x.K = "p"c OrElse x.K = "g"c OrElse x.K = "c"c Then Return True
        Return x.K = "i"c AndAlso Not Kw.Contains(x.Up())
    End Function

    Public Function Tr(l As List(Of Nd), db As String) As List(Of Nd)
        Dim res As New List(Of Nd)
        Dim i = 0
        While i < l.Count
            Dim x = l(i)
            If x.K = "i"c Then FixName(x, db)
            If x.K = "i"c AndAlso x.Parts.Count = 1 AndAlso Not x.Br(0) AndAlso i + 1 < l.Count AndAlso l(i + 1).K = "g"c Then
                res.Add(x)
                res.Add(Func(x, l(i + 1), db))
                i += 2
                Continue While
            End If
            If x.K = "g"c OrElse x.K = "c"c Then x.Kids = Tr(x.Kids, db)
            If x.K = "c"c Then CaseNumerico(x.Kids)
            res.Add(x) : i += 1
        End While
        ' TOP n -> LIMIT n
        For k = 0 To res.Count - 2
            If res(k).Up() = "TOP" AndAlso k > 0 AndAlso (res(k - 1).Up() = "SELECT" OrElse res(k - 1).Up() = "DISTINCT") Then
                Dim nn = res(k + 1)
                res.RemoveRange(k, 2)
                ' TOP n PERCENT loses PERCENT, so n is used as a plain row count, unlike SQL
                ' Server, which returns n percent of the rows.
                If k < res.Count AndAlso res(k).Up() = "PERCENT" Then res.RemoveAt(k)
                res.Add(Nd.Id("LIMIT")) : res.Add(nn)
                Exit For
            End If
        Next
        For k = res.Count - 2 To 1 Step -1
            If res(k).Up() = "LIKE" AndAlso res(k + 1).K = "s"c AndAlso res(k + 1).T.Contains("[") AndAlso IsOperand(res(k - 1)) AndAlso res(k - 1).K <> "g"c Then
                Dim args As New List(Of Nd) From {res(k - 1), New Nd With {.K = ","c, .T = ","}, res(k + 1)}
                res.RemoveRange(k - 1, 3)
                res.Insert(k - 1, Nd.Id("tlike")) : res.Insert(k, Nd.Grp(args))
            End If
        Next
        res = Plus(res)
        For k = 0 To res.Count - 1
            Dim nearCmp = (k > 0 AndAlso res(k - 1).K = "o"c AndAlso Cmp.Contains(res(k - 1).T)) OrElse (k + 1 < res.Count AndAlso res(k + 1).K = "o"c AndAlso Cmp.Contains(res(k + 1).T))
            If res(k).K = "s"c AndAlso nearCmp Then res(k).Ci = True
            If res(k).K = "n"c AndAlso nearCmp AndAlso Not res(k).T.StartsWith("X") AndAlso Not (k > 0 AndAlso res(k - 1).K = "o"c AndAlso res(k - 1).T = "-") Then res(k) = New Nd With {.K = "n"c, .T = "CAST(" & res(k).T & " AS NUMERIC)"}
        Next
        QualifyOrderBy(res)
        Return res
    End Function

    ''' <summary>ORDER BY x where the select list has T.x (no alias): SQL Server means that column.</summary>
    Private Sub QualifyOrderBy(l As List(Of Nd))
        Dim ob = -1
        For k = 0 To l.Count - 2
            If l(k).Up() = "ORDER" AndAlso l(k + 1).Up() = "BY" Then ob = k + 2
        Next
        If ob < 0 OrElse l.Count = 0 OrElse l(0).Up() <> "SELECT" Then Return
        Dim fr = TopIndex(l, "FROM")
        If fr < 0 Then Return
        Dim map As New Dictionary(Of String, Nd)(StringComparer.OrdinalIgnoreCase), aliases As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each item In SplitArgs(l.GetRange(1, fr - 1))
            Dim it = item.Where(Function(z) z.Up() <> "DISTINCT" AndAlso z.Up() <> "ALL").ToList()
            If it.Count = 1 AndAlso it(0).K = "i"c AndAlso it(0).Parts.Count >= 2 AndAlso Not map.ContainsKey(it(0).LastPart()) Then map(it(0).LastPart()) = it(0)
            If it.Count >= 2 AndAlso it(it.Count - 1).K = "i"c Then aliases.Add(it(it.Count - 1).LastPart())
        Next
        For k = ob To l.Count - 1
            Dim x = l(k)
            If x.K = "i"c AndAlso x.Parts.Count = 1 AndAlso Not aliases.Contains(x.Parts(0)) AndAlso map.ContainsKey(x.Parts(0)) AndAlso Not (k + 1 < l.Count AndAlso l(k + 1).K = "g"c) Then
                Dim q = map(x.Parts(0))
                l(k) = New Nd With {.K = "i"c, .Parts = New List(Of String)(q.Parts), .Br = New List(Of Boolean)(q.Br)}
            End If
        Next
    End Sub

    Private Sub FixName(x As Nd, db As String)
        If x.Parts.Count >= 2 Then
            Dim p0 = x.Parts(0).ToUpperInvariant()
            If x.Parts.Count = 3 AndAlso x.Parts(1).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then
                If p0 = "MASTER" OrElse p0 = db.ToUpperInvariant() Then
                    x.Parts.RemoveRange(0, 2) : x.Br.RemoveRange(0, 2)
                ElseIf p0 = "FOLHAAUXILIAR" Then
                    x.Parts.RemoveAt(1) : x.Br.RemoveAt(1)
                End If
            ElseIf p0 = "DBO" AndAlso x.Parts.Count = 2 Then
                x.Parts.RemoveAt(0) : x.Br.RemoveAt(0)
            ElseIf p0 = "INFORMATION_SCHEMA" AndAlso x.Parts.Count = 2 Then
                x.Parts(0) = "temp" : x.Parts(1) = "information_schema_" & x.Parts(1).ToLowerInvariant() : x.Br(0) = False
            End If
        End If
    End Sub

    Private Function Func(name As Nd, g As Nd, db As String) As Nd
        Dim u = name.Up()
        Select Case u
            Case "CONVERT", "TRY_CONVERT"
                Dim a = SplitArgs(g.Kids)
                If a.Count >= 2 Then
                    Dim t = Emit(a(0)).Replace(" ", "")
                    a(0) = New List(Of Nd) From {Nd.Str(t)}
                    For k = 1 To a.Count - 1 : a(k) = Tr(a(k), db) : Next
                    name.Parts(0) = "tconvert"
                    Return Nd.Grp(JoinArgs(a))
                End If
            Case "CAST", "TRY_CAST"
                Dim k = g.Kids.FindLastIndex(Function(z) z.Up() = "AS")
                If k > 0 Then
                    Dim t = Emit(g.Kids.GetRange(k + 1, g.Kids.Count - k - 1)).Replace(" ", "")
                    name.Parts(0) = "tconvert"
                    Dim e = Tr(g.Kids.GetRange(0, k), db)
                    Return Nd.Grp(New List(Of Nd) From {Nd.Str(t), New Nd With {.K = ","c, .T = ","}, Nd.Grp(e)})
                End If
            Case "DATEDIFF", "DATEADD"
                Dim a = SplitArgs(g.Kids)
                If a.Count = 3 Then
                    a(0) = New List(Of Nd) From {Nd.Str(If(a(0).Count = 1 AndAlso a(0)(0).K = "i"c, a(0)(0).LastPart(), If(a(0).Count = 1 AndAlso a(0)(0).K = "s"c, a(0)(0).T, Emit(a(0)))))}
                    a(1) = Tr(a(1), db) : a(2) = Tr(a(2), db)
                    name.Parts(0) = "t" & u.ToLowerInvariant()
                    Return Nd.Grp(JoinArgs(a))
                End If
            Case "ROUND"
                If SplitArgs(g.Kids).Count = 3 Then name.Parts(0) = "tround"
            Case "YEAR", "MONTH", "DAY"
                ' CAST gives the result INTEGER affinity, so a string compared with it converts as in SQL Server.
                name.Parts(0) = "CAST"
                g.Kids = New List(Of Nd) From {Nd.Id("t" & u.ToLowerInvariant()), Nd.Grp(Tr(g.Kids, db)), Nd.Id("AS"), Nd.Id("INTEGER")}
                Return g
        End Select
        Dim r As String = Nothing
        If u <> "" AndAlso Renames.TryGetValue(u, r) Then name.Parts(0) = r
        g.Kids = Tr(g.Kids, db)
        Return g
    End Function

    ''' <summary>T-SQL '+' becomes tadd(a, b), which concatenates strings and adds numbers.</summary>
    Private Function Plus(l As List(Of Nd)) As List(Of Nd)
        Dim has = False
        For k = 1 To l.Count - 2
            If l(k).K = "o"c AndAlso l(k).T = "+" AndAlso IsOperand(l(k - 1)) Then has = True : Exit For
        Next
        If Not has Then Return l
        Dim res As New List(Of Nd), i = 0
        While i < l.Count
            Dim e = ReadTerm(l, i)
            If e < 0 Then res.Add(l(i)) : i += 1 : Continue While
            Dim acc = l.GetRange(i, e - i), j = e
            Dim changed = False
            While j + 1 < l.Count AndAlso l(j).K = "o"c AndAlso (l(j).T = "+" OrElse l(j).T = "-")
                Dim e2 = ReadTerm(l, j + 1)
                If e2 < 0 Then Exit While
                Dim term = l.GetRange(j + 1, e2 - j - 1)
                If l(j).T = "+" Then
                    Dim args As New List(Of Nd)(acc)
                    args.Add(New Nd With {.K = ","c, .T = ","})
                    args.AddRange(term)
                    acc = New List(Of Nd) From {Nd.Id("tadd"), Nd.Grp(args)}
                Else
                    acc.Add(Nd.Op("-")) : acc.AddRange(term)
                End If
                j = e2
            End While
            res.AddRange(acc)
            i = j
        End While
        Return res
    End Function

    ''' <summary>End (exclusive) of a multiplicative term starting at i, or -1.</summary>
    Private Function ReadTerm(l As List(Of Nd), i As Integer) As Integer
        Dim k = i
        Do
            While k < l.Count AndAlso l(k).K = "o"c AndAlso (l(k).T = "-" OrElse l(k).T = "+" OrElse l(k).T = "~")
                k += 1
            End While
            If k >= l.Count OrElse Not IsOperand(l(k)) Then Return -1
            k += 1
            If l(k - 1).K = "i"c AndAlso k < l.Count AndAlso l(k).K = "g"c Then k += 1
            If k + 1 < l.Count AndAlso l(k).K = "o"c AndAlso "*/%&|^".Contains(l(k).T) AndAlso l(k).T.Length = 1 Then
                k += 1
                Continue Do
            End If
            Return k
        Loop
    End Function

    ' ---------------- statements ----------------
    Public Function SplitStatements(l As List(Of Nd)) As List(Of List(Of Nd))
        Dim res As New List(Of List(Of Nd)), cur As New List(Of Nd)
        Dim starts As New HashSet(Of String)(Split("INSERT UPDATE DELETE CREATE ALTER DROP DECLARE EXEC EXECUTE TRUNCATE USE PRINT"))
        For k = 0 To l.Count - 1
            Dim x = l(k)
            If x.K = ";"c Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Nd)
                Continue For
            End If
            If cur.Count > 0 AndAlso starts.Contains(x.Up()) AndAlso cur(cur.Count - 1).Up() <> "ON" AndAlso Not (cur(0).Up() = "WITH" AndAlso cur(cur.Count - 1).K = "g"c) AndAlso Not (x.Up() = "DELETE" AndAlso cur(0).Up() = "CREATE") Then
                res.Add(cur) : cur = New List(Of Nd)
            End If
            cur.Add(x)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Public Function Translate(sql As String, prm As Dictionary(Of String, Object), db As String) As List(Of TStmt)
        Dim res As New List(Of TStmt)
        For Each st In SplitStatements(Tokenize(sql, prm))
            Statement(Tr(st, db), res)
        Next
        Return res
    End Function

    Private Function TopIndex(l As List(Of Nd), word As String, Optional from As Integer = 0) As Integer
        For k = from To l.Count - 1
            If l(k).Up() = word Then Return k
        Next
        Return -1
    End Function

    Private Function Q(sql As String, Optional kind As String = "q") As TStmt
        Return New TStmt With {.Sql = sql, .Kind = kind}
    End Function

    Private Sub Statement(l As List(Of Nd), res As List(Of TStmt))
        If l.Count = 0 Then Return
        Dim first = l(0).Up()
        Select Case first
            Case "SELECT"
                Dim into = TopIndex(l, "INTO"), fr = TopIndex(l, "FROM")
                If into > 0 AndAlso (fr < 0 OrElse into < fr) AndAlso into + 1 < l.Count Then
                    Dim target = Emit1(l(into + 1))
                    Dim cols = l.GetRange(1, into - 1)
                    Dim rest = l.GetRange(into + 2, l.Count - into - 2)
                    If cols.Count = 1 AndAlso ((cols(0).K = "i"c AndAlso cols(0).LastPart() = "*") OrElse cols(0).T = "*") AndAlso rest.Count >= 2 AndAlso rest(1).K = "i"c Then
                        Dim c = Fix(l(into + 1)), src = Fix(rest(1))
                        res.Add(New TStmt With {.Kind = "clone", .A = c.A & "|" & c.B, .B = src.A & "|" & src.B})
                        res.Add(Fix(l(into + 1)))
                        res.Add(Q("INSERT INTO " & target & " SELECT " & Emit(cols) & " " & Emit(rest)))
                    Else
                        res.Add(Q("CREATE TABLE " & target & " AS SELECT " & Emit(cols) & " " & Emit(rest)))
                    End If
                    Return
                End If
            Case "INSERT"
                If l.Count > 1 AndAlso l(1).Up() <> "INTO" Then l.Insert(1, Nd.Id("INTO"))
            Case "UPDATE"
                UpdateStmt(l, res) : Return
            Case "DELETE"
                DeleteStmt(l, res) : Return
            Case "CREATE"
                If l.Count > 3 AndAlso l(1).Up() = "TABLE" Then CreateTable(l, res) : Return
                l.RemoveAll(Function(z) z.Up() = "CLUSTERED" OrElse z.Up() = "NONCLUSTERED")
            Case "ALTER"
                If l.Count > 3 AndAlso l(1).Up() = "TABLE" Then AlterTable(l, res)
                Return
            Case "TRUNCATE"
                res.Add(Q("DELETE FROM " & Emit1(l(l.Count - 1)))) : Return
            ' Each of these statements becomes a silent SELECT 1 that carries none of its own
            ' text, whereas SQL Server runs them: it declares variables, executes procedures,
            ' switches database, prints and begins or ends transactions.
            Case "SET", "USE", "BEGIN", "COMMIT", "ROLLBACK", "PRINT", "DECLARE", "EXEC", "EXECUTE", "GO"
                res.Add(Q("SELECT 1", "x")) : Return
        End Select
        res.Add(New TStmt With {.Sql = Emit(l), .Somas = Somas(l)})
    End Sub

    ''' <summary>SQL Server gives SUM, MIN and MAX of a column that column's type (a DECIMAL sum keeps
    ''' its scale): for each SELECT item, "tables|column" (the tables it may come from, comma
    ''' separated) where the item is such an aggregate, in ISNULL or not, else Nothing.</summary>
    Private Function Somas(l As List(Of Nd)) As List(Of String)
        Dim fr = TopIndex(l, "FROM")
        If l.Count = 0 OrElse l(0).Up() <> "SELECT" OrElse fr < 0 Then Return Nothing
        Dim fim = l.Count
        For Each w In {"WHERE", "GROUP", "ORDER", "HAVING", "UNION", "LIMIT"}
            Dim k = TopIndex(l, w, fr)
            If k > 0 AndAlso k < fim Then fim = k
        Next
        Dim fromL = l.GetRange(fr + 1, fim - fr - 1)
        Dim res As New List(Of String)
        For Each item In SplitArgs(l.GetRange(1, fr - 1))
            res.Add(Nothing)
            Dim e = item.Where(Function(z) z.Up() <> "DISTINCT").ToList()
            If e.Count >= 2 AndAlso e(e.Count - 1).K = "i"c AndAlso e(e.Count - 2).Up() = "AS" Then
                e.RemoveRange(e.Count - 2, 2)
            ElseIf e.Count = 3 AndAlso e(2).K = "i"c AndAlso Not Kw.Contains(e(2).Up()) Then
                e.RemoveAt(2)
            End If
            While e.Count = 2 AndAlso e(1).K = "g"c AndAlso (e(0).Up() = "IFNULL" OrElse e(0).Up() = "COALESCE")
                e = SplitArgs(e(1).Kids)(0)
            End While
            If e.Count <> 2 OrElse e(1).K <> "g"c OrElse Not {"SUM", "MIN", "MAX"}.Contains(e(0).Up()) Then Continue For
            Dim a = e(1).Kids
            If a.Count <> 1 OrElse a(0).K <> "i"c OrElse a(0).LastPart() = "*" Then Continue For
            Dim tabelas As New List(Of String)
            If a(0).Parts.Count >= 2 Then
                Dim t = FindTable(fromL, a(0).Parts(a(0).Parts.Count - 2))
                If t IsNot Nothing Then tabelas.Add(t)
            Else
                For k = 0 To fromL.Count - 1
                    If fromL(k).K = "i"c AndAlso (k = 0 OrElse fromL(k - 1).Up() = "JOIN" OrElse fromL(k - 1).K = ","c) Then tabelas.Add(Emit1(fromL(k)))
                Next
            End If
            If tabelas.Count > 0 Then res(res.Count - 1) = String.Join(",", tabelas) & "|" & a(0).LastPart()
        Next
        Return res
    End Function

    ''' <summary>SQL Server types a CASE by the highest-precedence type among its results: with a
    ''' number among them, a string result converts to a number too ('' gives 0).</summary>
    Private Sub CaseNumerico(l As List(Of Nd))
        Dim resultados As New List(Of Integer), numero = False
        For k = 0 To l.Count - 2
            Dim u = l(k).Up()
            If (u = "THEN" OrElse u = "ELSE") AndAlso (k + 2 >= l.Count OrElse l(k + 2).Up() = "WHEN" OrElse l(k + 2).Up() = "ELSE") Then
                resultados.Add(k + 1)
                If l(k + 1).K = "n"c AndAlso Not l(k + 1).T.StartsWith("X") Then numero = True
            End If
        Next
        If Not numero Then Return
        For Each k In resultados
            Dim d As Double, t = If(l(k).T, "").Trim()
            If l(k).K = "s"c AndAlso (t = "" OrElse Double.TryParse(t, NumberStyles.Float, Inv, d)) Then l(k) = New Nd With {.K = "n"c, .T = If(t = "", "0", t)}
        Next
    End Sub

    Private Function SetList(l As List(Of Nd), s As Integer, e As Integer) As List(Of KeyValuePair(Of String, String))
        Dim res As New List(Of KeyValuePair(Of String, String))
        For Each a In SplitArgs(l.GetRange(s, e - s))
            Dim eq = a.FindIndex(Function(z) z.K = "o"c AndAlso z.T = "=")
            If eq < 1 Then Continue For
            Dim tgt = a(eq - 1)
            res.Add(New KeyValuePair(Of String, String)(If(tgt.K = "i"c, "[" & tgt.LastPart() & "]", Emit1(tgt)), Emit(a.GetRange(eq + 1, a.Count - eq - 1))))
        Next
        Return res
    End Function

    ''' <summary>Finds the table behind alias/name in a FROM list; returns its emitted name or Nothing.</summary>
    Private Function FindTable(from As List(Of Nd), aka As String) As String
        For k = 0 To from.Count - 1
            Dim x = from(k)
            If x.K <> "i"c Then Continue For
            If k > 0 AndAlso from(k - 1).K = "o"c Then Continue For
            Dim nx = If(k + 1 < from.Count, from(k + 1), Nothing)
            If nx IsNot Nothing AndAlso nx.Up() = "AS" Then nx = If(k + 2 < from.Count, from(k + 2), Nothing)
            Dim prevOk = k = 0 OrElse from(k - 1).Up() = "JOIN" OrElse from(k - 1).K = ","c
            If Not prevOk Then Continue For
            If nx IsNot Nothing AndAlso nx.K = "i"c AndAlso Not Kw.Contains(nx.Up()) Then
                If nx.LastPart().Equals(aka, StringComparison.OrdinalIgnoreCase) Then Return Emit1(x)
            ElseIf x.LastPart().Equals(aka, StringComparison.OrdinalIgnoreCase) Then
                Return Emit1(x)
            End If
        Next
        Return Nothing
    End Function

    Private Sub UpdateStmt(l As List(Of Nd), res As List(Of TStmt))
        Dim st = TopIndex(l, "SET"), fr = TopIndex(l, "FROM", Math.Max(st, 0)), wh = TopIndex(l, "WHERE", Math.Max(st, 0))
        If st < 2 Then res.Add(Q(Emit(l))) : Return
        Dim setEnd = If(fr > 0, fr, If(wh > 0, wh, l.Count))
        Dim sets = SetList(l, st + 1, setEnd)
        Dim tgt = l(1)
        If fr < 0 Then
            Dim sb As New StringBuilder("UPDATE " & Emit(l.GetRange(1, st - 1)) & " SET ")
            sb.Append(String.Join(", ", sets.Select(Function(p) p.Key & " = " & p.Value)))
            If wh > 0 Then sb.Append(" " & Emit(l.GetRange(wh, l.Count - wh)))
            res.Add(Q(sb.ToString())) : Return
        End If
        Dim fromL = l.GetRange(fr + 1, If(wh > fr, wh, l.Count) - fr - 1)
        Dim whereS = If(wh > fr, Emit(l.GetRange(wh + 1, l.Count - wh - 1)), "1=1")
        Dim table = If(tgt.K = "i"c, FindTable(fromL, tgt.LastPart()), Nothing)
        If table Is Nothing Then
            res.Add(Q("UPDATE " & Emit1(tgt) & " SET " & String.Join(", ", sets.Select(Function(p) p.Key & " = " & p.Value)) & " FROM " & Emit(fromL) & " WHERE " & whereS))
            Return
        End If
        Dim al = Emit1(Nd.Id(tgt.LastPart()))
        Dim inner As New StringBuilder("SELECT " & al & ".rowid AS __rid")
        For k = 0 To sets.Count - 1 : inner.Append(", " & sets(k).Value & " AS __e" & k) : Next
        inner.Append(" FROM " & Emit(fromL) & " WHERE " & whereS)
        Dim sb2 As New StringBuilder("UPDATE " & table & " AS __u SET ")
        sb2.Append(String.Join(", ", sets.Select(Function(p, k) p.Key & " = __s.__e" & k)))
        sb2.Append(" FROM (" & inner.ToString() & ") AS __s WHERE __u.rowid = __s.__rid")
        res.Add(Q(sb2.ToString()))
    End Sub

    Private Sub DeleteStmt(l As List(Of Nd), res As List(Of TStmt))
        Dim k = 1
        If k < l.Count AndAlso l(k).Up() = "FROM" Then k += 1
        If k >= l.Count Then res.Add(Q(Emit(l))) : Return
        Dim tgt = l(k)
        Dim fr = TopIndex(l, "FROM", k + 1), wh = TopIndex(l, "WHERE", k + 1)
        If fr < 0 OrElse (wh > 0 AndAlso wh < fr) Then
            res.Add(Q("DELETE FROM " & Emit(l.GetRange(k, l.Count - k)))) : Return
        End If
        Dim fromL = l.GetRange(fr + 1, If(wh > fr, wh, l.Count) - fr - 1)
        Dim whereS = If(wh > fr, Emit(l.GetRange(wh + 1, l.Count - wh - 1)), "1=1")
        Dim table = FindTable(fromL, tgt.LastPart())
        If table Is Nothing Then table = Emit1(tgt)
        res.Add(Q("DELETE FROM " & table & " WHERE rowid IN (SELECT " & Emit1(Nd.Id(tgt.LastPart())) & ".rowid FROM " & Emit(fromL) & " WHERE " & whereS & ")"))
    End Sub

    Private Function TypeText(typ As Nd, g As Nd) As String
        Dim t = Emit1(typ)
        If typ.K = "i"c AndAlso typ.Br(0) Then t = typ.LastPart()
        If g IsNot Nothing AndAlso Not Emit(g.Kids).Equals("max", StringComparison.OrdinalIgnoreCase) Then t &= "(" & Emit(g.Kids).Replace(" ", "") & ")"
        Return t
    End Function

    Private Function NeedsCi(t As String) As Boolean
        Dim u = t.ToUpperInvariant()
        Return u.Contains("CHAR") OrElse u.Contains("TEXT") OrElse u.Contains("DATE") OrElse u.Contains("TIME") OrElse u.Contains("UNIQUEIDENTIFIER") OrElse u = "SYSNAME"
    End Function

    ''' <summary>One column definition in SQLite form; pk tells whether it holds PRIMARY KEY.</summary>
    Private Function ColumnDef(a As List(Of Nd), forAlter As Boolean, ByRef pk As Boolean, Optional ByRef pkCols As String = Nothing) As String
        Dim name = Emit1(a(0)), k = 1
        Dim typ = "", g As Nd = Nothing
        If k < a.Count AndAlso a(k).K = "i"c Then
            Dim tn = a(k) : k += 1
            If k < a.Count AndAlso a(k).K = "g"c Then g = a(k) : k += 1
            typ = TypeText(tn, g)
        End If
        Dim ident = False, notNull = False, mods As New StringBuilder
        While k < a.Count
            Dim u = a(k).Up()
            Select Case u
                Case "IDENTITY"
                    ident = True : typ &= " IDENTITY" : k += 1
                    If k < a.Count AndAlso a(k).K = "g"c Then typ &= "(" & Emit(a(k).Kids).Replace(" ", "") & ")" : k += 1
                Case "NOT"
                    If k + 1 < a.Count AndAlso a(k + 1).Up() = "NULL" Then notNull = True : k += 2 Else k += 1
                Case "PRIMARY"
                    k += 2
                    ' "col type PRIMARY KEY (other)" keys the table on the listed columns
                    If k < a.Count AndAlso a(k).K = "g"c Then pkCols = Emit(cg_kids(a(k))) : k += 1 Else mods.Append(" PRIMARY KEY") : pk = True
                Case "UNIQUE"
                    mods.Append(" UNIQUE") : k += 1
                Case "DEFAULT"
                    k += 1
                    Dim e As New List(Of Nd)
                    If k < a.Count AndAlso a(k).K = "o"c Then e.Add(a(k)) : k += 1
                    If k < a.Count Then e.Add(a(k)) : k += 1
                    If k < a.Count AndAlso e.Count > 0 AndAlso e(e.Count - 1).K = "i"c AndAlso a(k).K = "g"c Then e.Add(a(k)) : k += 1
                    Dim d = Emit(e)
                    If d.ToLowerInvariant().Contains("getdate") OrElse d.ToLowerInvariant().Contains("current_timestamp") Then d = "CURRENT_TIMESTAMP"
                    mods.Append(" DEFAULT " & d)
                ' A column's COLLATE name is skipped, and character and date columns get TCI from
                ' NeedsCi instead, whereas SQL Server uses the named collation.
                Case "COLLATE", "CONSTRAINT"
                    k += 2
                ' REFERENCES and CHECK clauses are skipped, so no foreign key or check rule
                ' reaches SQLite, unlike SQL Server, which enforces them on every insert and
                ' update.
                Case "REFERENCES"
                    k += 2
                    If k < a.Count AndAlso a(k).K = "g"c Then k += 1
                Case "CHECK"
                    k += 2
                Case Else
                    k += 1
            End Select
        End While
        Dim sb As New StringBuilder(name & " " & typ)
        If NeedsCi(typ) Then sb.Append(" COLLATE TCI")
        ' For ALTER TABLE ADD, NOT NULL is not emitted, so the new column accepts nulls, unlike
        ' SQL Server, which enforces NOT NULL on an added column.
        If notNull AndAlso Not ident AndAlso Not forAlter Then sb.Append(" NOT NULL")
        sb.Append(mods.ToString())
        Return sb.ToString()
    End Function

    Private Sub CreateTable(l As List(Of Nd), res As List(Of TStmt))
        Dim name = l(2)
        Dim g = l.FirstOrDefault(Function(z) z.K = "g"c)
        If g Is Nothing Then res.Add(Q(Emit(l))) : Return
        Dim defs As New List(Of String), pk = False, pkCols As String = Nothing
        For Each a In SplitArgs(g.Kids)
            If a.Count = 0 Then Continue For
            Dim u = a(0).Up()
            If u = "CONSTRAINT" OrElse u = "PRIMARY" OrElse u = "UNIQUE" OrElse u = "FOREIGN" OrElse u = "CHECK" OrElse u = "INDEX" Then
                Dim kIdx = a.FindIndex(Function(z) z.Up() = "PRIMARY" OrElse z.Up() = "UNIQUE")
                Dim cg = a.FindIndex(Math.Max(kIdx, 0), Function(z) z.K = "g"c)
                ' Only PRIMARY KEY and UNIQUE table entries that have a column group are kept;
                ' FOREIGN KEY, CHECK and INDEX entries are dropped, so SQL Server's enforcement of
                ' them is not imitated.
                If kIdx >= 0 AndAlso cg > 0 Then
                    Dim cols = Emit(cg_kids(a(cg)))
                    If a(kIdx).Up() = "PRIMARY" Then pkCols = cols Else defs.Add("UNIQUE (" & cols & ")")
                End If
                Continue For
            End If
            defs.Add(ColumnDef(a, False, pk, pkCols))
        Next
        If pkCols IsNot Nothing AndAlso Not pk Then defs.Add("PRIMARY KEY (" & pkCols & ")")
        res.Add(Q("CREATE TABLE " & Emit1(name) & " (" & String.Join(", ", defs) & ")"))
        res.Add(Fix(name))
    End Sub

    ''' <summary>A "fix" step (date and IDENTITY triggers) for a table node: A = schema, B = table.</summary>
    Private Function Fix(x As Nd) As TStmt
        Dim sch = If(x.K = "i"c AndAlso x.Parts.Count >= 2, x.Parts(x.Parts.Count - 2), "main")
        Return New TStmt With {.Kind = "fix", .A = sch, .B = If(x.K = "i"c, x.LastPart(), x.T)}
    End Function

    Private Function cg_kids(g As Nd) As List(Of Nd)
        Return g.Kids.Where(Function(z) z.Up() <> "ASC" AndAlso z.Up() <> "DESC").ToList()
    End Function

    Private Sub AlterTable(l As List(Of Nd), res As List(Of TStmt))
        Dim name = Emit1(l(2)), verb = l(3).Up()
        If verb = "ADD" Then
            Dim rest = l.GetRange(4, l.Count - 4)
            ' Adding a constraint or key through ALTER TABLE gives only a silent SELECT 1 and
            ' leaves the table unchanged, unlike SQL Server, which adds and enforces it.
            If rest.Count > 0 AndAlso (rest(0).Up() = "CONSTRAINT" OrElse rest(0).Up() = "PRIMARY" OrElse rest(0).Up() = "FOREIGN") Then res.Add(Q("SELECT 1", "x")) : Return
            If rest.Count > 0 AndAlso rest(0).Up() = "COLUMN" Then rest.RemoveAt(0)
            For Each a In SplitArgs(rest)
                If a.Count = 0 Then Continue For
                Dim pk = False
                ' PRIMARY KEY and UNIQUE on an added column are stripped, so SQLite does not
                ' enforce them as SQL Server would.
                Dim def = ColumnDef(a, True, pk).Replace(" PRIMARY KEY", "").Replace(" UNIQUE", "")
                res.Add(Q("ALTER TABLE " & name & " ADD COLUMN " & def, "x"))
                If def.ToUpperInvariant().Contains(" IDENTITY") Then res.Add(Q("UPDATE " & name & " SET " & Emit1(a(0)) & " = rowid", "x"))
            Next
            res.Add(Fix(l(2)))
        ElseIf verb = "DROP" AndAlso l.Count > 5 AndAlso l(4).Up() = "COLUMN" Then
            res.Add(Q("ALTER TABLE " & name & " DROP COLUMN " & Emit(l.GetRange(5, l.Count - 5)), "x"))
        Else
            ' Other ALTER TABLE forms, such as ALTER COLUMN or DROP CONSTRAINT, leave the table as
            ' it was, whereas SQL Server changes it.
            res.Add(Q("SELECT 1", "x"))
        End If
    End Sub
End Module
