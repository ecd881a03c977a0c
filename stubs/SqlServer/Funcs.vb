' A small SQL Server stand-in: the T-SQL functions, conversions, dates and the case- and
' trailing-space-insensitive collation (TCI), registered as SQLite user functions.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' Each registered SQLite function dispatches by its name to Call2, which works on the untyped
''' values SQLite passes, with dates held as yyyy-MM-dd HH:mm:ss text; where SQL Server raises a
''' conversion error these functions often return NULL instead.
''' </summary>
Public Module Funcs
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly YFirst As New Regex("^(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.,](\d+))?)?\s*([AaPp][Mm])?)?$")
    Private ReadOnly YLast As New Regex("^(\d{1,2})[-/.](\d{1,2})[-/.](\d{4}|\d{2})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.,](\d+))?)?\s*([AaPp][Mm])?)?$")
    Private ReadOnly Compact As New Regex("^(\d{4})(\d{2})(\d{2})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.,](\d+))?)?)?$")

    Public Function Canon(d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
    End Function

    ''' <summary>Reads a date the way a us_english login does ('MM/dd/yyyy', ISO, 'yyyy/MM/dd', 'yyyyMMdd'); dmy for style 103.</summary>
    Public Function ParseDate(s As String, Optional dmy As Boolean = False) As Date?
        s = s.Trim()
        If s.Length < 6 OrElse s.Length > 40 Then Return Nothing
        Dim y, mo, d As Integer, m = YFirst.Match(s)
        If m.Success Then
            y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
        Else
            m = YLast.Match(s)
            If m.Success Then
                Dim a = CInt(m.Groups(1).Value), b = CInt(m.Groups(2).Value)
                y = CInt(m.Groups(3).Value)
                If y < 100 Then y += If(y < 50, 2000, 1900)
                ' A first number above 12 is taken as the day even in mdy order, so 13/05/2020
                ' reads as 13 May 2020 where a us_english server raises a conversion error.
                If (dmy AndAlso b <= 12) OrElse a > 12 Then mo = b : d = a Else mo = a : d = b
            Else
                m = Compact.Match(s)
                If m.Success Then
                    y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
                Else
                    Dim r As Date
                    If Char.IsLetter(s(0)) AndAlso Date.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, r) Then Return r
                    Return Nothing
                End If
            End If
        End If
        If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse y < 1 OrElse d > Date.DaysInMonth(y, mo) Then Return Nothing
        Dim res = New Date(y, mo, d)
        If m.Groups.Count > 4 AndAlso m.Groups(4).Success Then
            Dim h = CInt(m.Groups(4).Value)
            If m.Groups(8).Success Then
                Dim pm = m.Groups(8).Value.ToUpperInvariant() = "PM"
                If h = 12 Then h = 0
                If pm Then h += 12
            End If
            If h > 23 Then Return Nothing
            ' Fractional seconds are read but dropped, and minutes above 59 carry into the hour,
            ' so 12:75 gives 13:15 instead of an error.
            res = res.AddHours(h).AddMinutes(CInt(m.Groups(5).Value))
            If m.Groups(6).Success Then res = res.AddSeconds(CInt(m.Groups(6).Value))
        End If
        Return res
    End Function

    Public Function IsNul(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function ToDate(v As Object) As Date?
        If IsNul(v) Then Return Nothing
        If TypeOf v Is Date Then Return CDate(v)
        If TypeOf v Is String Then
            If CStr(v).Trim() = "" Then Return New Date(1900, 1, 1)
            Return ParseDate(CStr(v))
        End If
        If TypeOf v Is Byte() Then Return Nothing
        Return New Date(1900, 1, 1).AddDays(ToDouble(v))
    End Function

    Public Function ToDouble(v As Object) As Double
        If IsNul(v) Then Return 0
        If TypeOf v Is String Then
            Dim d As Double
            If Double.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, d) Then Return d
            Return 0
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        If TypeOf v Is Date OrElse TypeOf v Is Byte() Then Return 0
        Return Convert.ToDouble(v, Inv)
    End Function

    Public Function ToLong(v As Object) As Long
        If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
        Dim d = ToDouble(v)
        If d > Long.MaxValue OrElse d < Long.MinValue Then Return 0
        Return CLng(Math.Truncate(d))
    End Function

    Public Function ToStr(v As Object) As String
        If IsNul(v) Then Return Nothing
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDbl(v).ToString("0.###############", Inv)
        If TypeOf v Is Decimal Then Return CDec(v).ToString(Inv)
        If TypeOf v Is Date Then Return Canon(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Return Convert.ToString(v, Inv)
    End Function

    Private Function IsNumber(v As Object, ByRef d As Double) As Boolean
        If IsNul(v) OrElse TypeOf v Is Byte() Then Return False
        If TypeOf v Is String Then Return Double.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, d)
        d = ToDouble(v)
        Return True
    End Function

    ''' <summary>T-SQL '+': strings concatenate, numbers add.</summary>
    Public Function Add(a As Object, b As Object) As Object
        If IsNul(a) OrElse IsNul(b) Then Return DBNull.Value
        If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
        If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
        Dim x, y As Double
        If IsNumber(a, x) AndAlso IsNumber(b, y) Then
            If TypeOf a Is String AndAlso CStr(a).Length >= 8 AndAlso (CStr(a).Contains("-") OrElse CStr(a).Contains("/")) AndAlso ToDate(a) IsNot Nothing Then Return Canon(ToDate(a).Value.AddDays(y))
            Dim r = x + y
            If Math.Floor(r) = r AndAlso Not (TypeOf a Is Double OrElse TypeOf b Is Double) AndAlso Math.Abs(r) < 9.0E+18 Then Return CLng(r)
            Return r
        End If
        If TypeOf a Is String AndAlso Not TypeOf b Is String AndAlso ToDate(a) IsNot Nothing AndAlso IsNumber(b, y) Then Return Canon(ToDate(a).Value.AddDays(y))
        ' A string that is neither numeric nor a date is joined to a number as text, so 'A' + 1
        ' gives A1 where SQL Server raises a conversion error.
        Return ToStr(a) & ToStr(b)
    End Function

    Private Function FormatStyle(d As Date, style As Integer) As String
        Select Case style
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 3 : Return d.ToString("dd/MM/yy", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 1 : Return d.ToString("MM/dd/yy", Inv)
            Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
            Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
            Case 108, 8 : Return d.ToString("HH:mm:ss", Inv)
            Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
            Case 112 : Return d.ToString("yyyyMMdd", Inv)
            Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
            Case 120, 20 : Return Canon(d)
            Case 121, 21, 126 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
            ' Any style not listed falls here, and day and hour are zero-padded (Jan 05 2020
            ' 01:05PM) where SQL Server's default style pads them with spaces.
            Case Else : Return d.ToString("MMM dd yyyy hh:mmtt", Inv)
        End Select
    End Function

    ''' <summary>CONVERT(type, v [, style]) and CAST(v AS type).</summary>
    Public Function Convert2(type As String, v As Object, style As Object) As Object
        If IsNul(v) Then Return DBNull.Value
        Dim t = type.ToLowerInvariant().Replace(" ", "")
        Dim n = -1, sc = -1, p = t.IndexOf("("c)
        If p > 0 Then
            Dim a = t.Substring(p + 1).TrimEnd(")"c).Split(","c)
            Integer.TryParse(a(0), n)
            If a.Length > 1 Then Integer.TryParse(a(1), sc)
            t = t.Substring(0, p)
        End If
        Dim st = If(IsNul(style), -1, CInt(ToLong(style)))
        Select Case t
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                Dim s As String
                If st >= 0 AndAlso ((TypeOf v Is String AndAlso CStr(v).Length >= 8) OrElse TypeOf v Is Date) AndAlso ToDate(v) IsNot Nothing Then
                    s = FormatStyle(ToDate(v).Value, st)
                Else
                    s = ToStr(v)
                End If
                If n < 0 AndAlso p < 0 Then n = 30
                If n > 0 AndAlso s.Length > n Then s = s.Substring(0, n)
                If n > 0 AndAlso (t = "char" OrElse t = "nchar") Then s = s.PadRight(n)
                Return s
            Case "int", "integer", "bigint", "smallint", "tinyint"
                Dim d As Double
                ' A string that is not a number gives NULL rather than an error, and one with a
                ' fraction such as 1.5 truncates to 1, which SQL Server rejects for int.
                If TypeOf v Is String AndAlso Not IsNumber(v, d) Then Return DBNull.Value
                Return ToLong(v)
            Case "bit"
                If TypeOf v Is String Then
                    Dim u = CStr(v).Trim().ToUpperInvariant()
                    If u = "TRUE" Then Return 1L
                    If u = "FALSE" Then Return 0L
                End If
                Return If(ToDouble(v) <> 0, 1L, 0L)
            Case "decimal", "numeric", "money", "smallmoney", "float", "real"
                Dim d As Double
                If Not IsNumber(v, d) Then Return DBNull.Value
                If sc >= 0 Then d = Math.Round(d, sc, MidpointRounding.AwayFromZero)
                If (t = "decimal" OrElse t = "numeric") AndAlso sc <= 0 AndAlso Math.Abs(d) < 9.0E+18 Then Return CLng(Math.Round(d, MidpointRounding.AwayFromZero))
                Return d
            Case "date", "datetime", "smalldatetime", "datetime2"
                Dim d As Date?
                If TypeOf v Is String Then d = ParseDate(CStr(v), st = 103 OrElse st = 104 OrElse st = 105 OrElse st = 3) Else d = ToDate(v)
                If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then d = New Date(1900, 1, 1)
                ' An unreadable date gives NULL, not SQL Server's conversion error.
                If d Is Nothing Then Return DBNull.Value
                Return Canon(If(t = "date", d.Value.Date, d.Value))
            Case "time"
                Dim d = ToDate(v)
                If d Is Nothing Then Return ToStr(v)
                Return d.Value.ToString("HH:mm:ss", Inv)
            Case Else
                Return v
        End Select
    End Function

    Public Function DateDiff2(part As String, a As Object, b As Object) As Object
        Dim x = ToDate(a), y = ToDate(b)
        If x Is Nothing OrElse y Is Nothing Then Return DBNull.Value
        Dim d1 = x.Value, d2 = y.Value
        Select Case part.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return CLng(d2.Year - d1.Year)
            Case "mm", "m", "month" : Return CLng((d2.Year * 12 + d2.Month) - (d1.Year * 12 + d1.Month))
            Case "hh", "hour" : Return CLng(Math.Floor((d2 - d1.Date).TotalHours) - Math.Floor((d1 - d1.Date).TotalHours))
            ' Minutes and seconds round the elapsed time instead of counting boundaries, so
            ' 10:00:59 to 10:01:00 gives 0 minutes where SQL Server gives 1.
            Case "mi", "n", "minute" : Return CLng(Math.Round((d2 - d1).TotalMinutes))
            Case "ss", "s", "second" : Return CLng(Math.Round((d2 - d1).TotalSeconds))
            ' Weeks are whole seven-day spans, not Sunday boundaries: Saturday to the next Sunday
            ' gives 0, SQL Server 1.
            Case "wk", "ww", "week" : Return CLng(Math.Floor((d2.Date - d1.Date).Days / 7))
            ' Any part not named above, quarter included, counts days; DateAdd2 likewise adds days
            ' for it.
            Case Else : Return CLng((d2.Date - d1.Date).Days)
        End Select
    End Function

    Public Function DateAdd2(part As String, n As Object, a As Object) As Object
        Dim x = ToDate(a)
        If x Is Nothing OrElse IsNul(n) Then Return DBNull.Value
        Dim k = CInt(ToLong(n))
        Select Case part.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return Canon(x.Value.AddYears(k))
            Case "mm", "m", "month" : Return Canon(x.Value.AddMonths(k))
            Case "hh", "hour" : Return Canon(x.Value.AddHours(k))
            Case "mi", "n", "minute" : Return Canon(x.Value.AddMinutes(k))
            Case "ss", "s", "second" : Return Canon(x.Value.AddSeconds(k))
            Case "wk", "ww", "week" : Return Canon(x.Value.AddDays(7 * k))
            Case Else : Return Canon(x.Value.AddDays(k))
        End Select
    End Function

    ''' <summary>The function bodies, by the registered name.</summary>
    Public Function Call2(name As String, a As Object()) As Object
        Try
            Select Case name
                Case "tadd" : Return Add(a(0), a(1))
                Case "tconvert" : Return Convert2(CStr(a(0)), a(1), If(a.Length > 2, a(2), Nothing))
                Case "tdate"
                    If IsNul(a(0)) OrElse TypeOf a(0) Is Byte() Then Return a(0)
                    Dim d = ToDate(a(0))
                    Return If(d Is Nothing, a(0), Canon(d.Value))
                Case "tgetdate" : Return Canon(Now)
                Case "tdatediff" : Return DateDiff2(CStr(a(0)), a(1), a(2))
                Case "tdateadd" : Return DateAdd2(CStr(a(0)), a(1), a(2))
                Case "tdatefromparts"
                    If IsNul(a(0)) OrElse IsNul(a(1)) OrElse IsNul(a(2)) Then Return DBNull.Value
                    Return Canon(New Date(CInt(ToLong(a(0))), CInt(ToLong(a(1))), CInt(ToLong(a(2)))))
                Case "tyear", "tmonth", "tday"
                    Dim d = ToDate(a(0))
                    If d Is Nothing Then Return DBNull.Value
                    Return CLng(If(name = "tyear", d.Value.Year, If(name = "tmonth", d.Value.Month, d.Value.Day)))
                Case "tisdate"
                    Return If(TypeOf a(0) Is String AndAlso ParseDate(CStr(a(0))) IsNot Nothing AndAlso Not Text.RegularExpressions.Regex.IsMatch(CStr(a(0)), "^\s*(1[3-9]|[23]\d)/"), 1L, 0L)
            End Select
            If IsNul(a(0)) Then Return DBNull.Value
            Dim s = ToStr(a(0))
            Select Case name
                Case "tlen" : Return CLng(s.TrimEnd(" "c).Length)
                Case "tleft", "tright"
                    If IsNul(a(1)) Then Return DBNull.Value
                    Dim n = Math.Max(0, Math.Min(s.Length, CInt(ToLong(a(1)))))
                    Return If(name = "tleft", s.Substring(0, n), s.Substring(s.Length - n))
                Case "treplicate"
                    If IsNul(a(1)) Then Return DBNull.Value
                    Return String.Concat(Enumerable.Repeat(s, Math.Max(0, CInt(ToLong(a(1))))))
                Case "tspace" : Return New String(" "c, Math.Max(0, CInt(ToLong(a(0)))))
                Case "tcharindex"
                    If IsNul(a(1)) Then Return DBNull.Value
                    Dim st = If(a.Length > 2 AndAlso Not IsNul(a(2)), Math.Max(1, CInt(ToLong(a(2)))), 1)
                    Dim t = ToStr(a(1))
                    If st > t.Length Then Return 0L
                    Return CLng(t.IndexOf(s, st - 1, StringComparison.OrdinalIgnoreCase) + 1)
                Case "tpatindex"
                    If IsNul(a(1)) Then Return DBNull.Value
                    Dim pat = LikeRegex(s)
                    If pat.EndsWith(".*$") Then pat = pat.Substring(0, pat.Length - 3)
                    If pat.StartsWith("^.*") Then pat = pat.Substring(3)
                    Dim m = Regex.Match(ToStr(a(1)), pat, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    Return CLng(If(m.Success, m.Index + 1, 0))
                Case "tlike"
                    If IsNul(a(1)) Then Return DBNull.Value
                    Return If(Regex.IsMatch(s, LikeRegex(ToStr(a(1))), RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1L, 0L)
                Case "tformat"
                    Dim f = ToStr(a(1)), ts As TimeSpan
                    If TypeOf a(0) Is String AndAlso s.Length <= 16 AndAlso s.Contains(":") AndAlso TimeSpan.TryParse(s, ts) Then Return ts.ToString(f, Inv)
                    If TypeOf a(0) Is String AndAlso ToDate(a(0)) IsNot Nothing Then Return ToDate(a(0)).Value.ToString(f, Inv)
                    Return ToDouble(a(0)).ToString(f, Inv)
                Case "tround"
                    Dim d = ToDouble(a(0)), n = If(a.Length > 1, CInt(ToLong(a(1))), 0)
                    Dim f = Math.Pow(10, n)
                    If a.Length > 2 AndAlso ToLong(a(2)) <> 0 Then d = Math.Truncate(d * f) / f Else d = Math.Round(d * f, MidpointRounding.AwayFromZero) / f
                    If TypeOf a(0) Is Long Then Return CLng(d)
                    Return d
                Case "tquotename" : Return "[" & s.Replace("]", "]]") & "]"
                Case "treverse" : Return StrReverse(s)
            End Select
        Catch ex As Exception
            ' A failure inside a function is logged and gives NULL, where SQL Server would stop
            ' the statement with an error.
            Console.Error.WriteLine("function " & name & ": " & ex.Message)
        End Try
        Return DBNull.Value
    End Function

    ''' <summary>A LIKE pattern (with [a-z] classes) as an anchored regular expression.</summary>
    Private Function LikeRegex(s As String) As String
        Dim re As New Text.StringBuilder("^"), i = 0
        While i < s.Length
            Dim ch = s(i)
            If ch = "%"c Then
                re.Append(".*")
            ElseIf ch = "_"c Then
                re.Append(".")
            ElseIf ch = "["c AndAlso s.IndexOf("]"c, i) > i Then
                Dim j = s.IndexOf("]"c, i)
                re.Append(s.Substring(i, j - i + 1).Replace("\", "\\")) : i = j
            Else
                re.Append(Regex.Escape(ch.ToString()))
            End If
            i += 1
        End While
        Return re.Append("$").ToString()
    End Function

    ''' <summary>SQL Server's default collation: case-insensitive, trailing spaces ignored; dates compare as dates.</summary>
    Public Function CompareCI(a As String, b As String) As Integer
        a = a.TrimEnd(" "c) : b = b.TrimEnd(" "c)
        Dim c = String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
        If c = 0 Then Return 0
        ' Date-like text compares by date, so 12/31/2019 sorts before 01/05/2020, the reverse of
        ' SQL Server's string order; two canonical yyyy-MM-dd HH:mm:ss values skip this and
        ' compare as text.
        If DateLike(a) AndAlso DateLike(b) AndAlso Not (a.Length = 19 AndAlso b.Length = 19 AndAlso a(4) = "-"c AndAlso b(4) = "-"c AndAlso a(10) = b(10)) Then
            Dim x = ParseDate(a), y = ParseDate(b)
            If x IsNot Nothing AndAlso y IsNot Nothing Then Return x.Value.CompareTo(y.Value)
        End If
        Dim r = Inv.CompareInfo.Compare(a, b, CompareOptions.IgnoreCase)
        Return If(r = 0, c, r)
    End Function

    Private Function DateLike(s As String) As Boolean
        Return s.Length >= 8 AndAlso s.Length <= 30 AndAlso Char.IsDigit(s(0)) AndAlso (s(2) = "/"c OrElse s(1) = "/"c OrElse s(4) = "-"c OrElse s(4) = "/"c)
    End Function

    Public Sub Register()
        For Each t In GetType(Funcs).Assembly.GetTypes()
            If t.GetCustomAttributes(GetType(SqliteFunctionAttribute), False).Length > 0 Then SqliteFunction.RegisterFunction(t)
        Next
    End Sub
End Module

''' <summary>Base of the registered functions: dispatches on the SQLite name.</summary>
Public MustInherit Class Fn
    Inherits SqliteFunction
    Private nm As String
    Public Overrides Function Invoke(args As Object()) As Object
        If nm Is Nothing Then nm = CType(Attribute.GetCustomAttribute(Me.GetType(), GetType(SqliteFunctionAttribute)), SqliteFunctionAttribute).Name
        Return Funcs.Call2(nm, args)
    End Function
End Class

<SqliteFunction(Name:="TCI", FuncType:=FunctionType.Collation)>
Public Class FCollate
    Inherits SqliteFunction
    Public Overrides Function Compare(a As String, b As String) As Integer
        Return Funcs.CompareCI(a, b)
    End Function
End Class

<SqliteFunction(Name:="tadd", Arguments:=2)> Public Class FAdd : Inherits Fn : End Class
<SqliteFunction(Name:="tconvert", Arguments:=-1)> Public Class FConvert : Inherits Fn : End Class
<SqliteFunction(Name:="tdate", Arguments:=1)> Public Class FDate : Inherits Fn : End Class
<SqliteFunction(Name:="tgetdate", Arguments:=0)> Public Class FGetDate : Inherits Fn : End Class
<SqliteFunction(Name:="tdatediff", Arguments:=3)> Public Class FDateDiff : Inherits Fn : End Class
<SqliteFunction(Name:="tdateadd", Arguments:=3)> Public Class FDateAdd : Inherits Fn : End Class
<SqliteFunction(Name:="tdatefromparts", Arguments:=3)> Public Class FDateFromParts : Inherits Fn : End Class
<SqliteFunction(Name:="tyear", Arguments:=1)> Public Class FYear : Inherits Fn : End Class
<SqliteFunction(Name:="tmonth", Arguments:=1)> Public Class FMonth : Inherits Fn : End Class
<SqliteFunction(Name:="tday", Arguments:=1)> Public Class FDay : Inherits Fn : End Class
<SqliteFunction(Name:="tisdate", Arguments:=1)> Public Class FIsDate : Inherits Fn : End Class
<SqliteFunction(Name:="tlen", Arguments:=1)> Public Class FLen : Inherits Fn : End Class
<SqliteFunction(Name:="tleft", Arguments:=2)> Public Class FLeft : Inherits Fn : End Class
<SqliteFunction(Name:="tright", Arguments:=2)> Public Class FRight : Inherits Fn : End Class
<SqliteFunction(Name:="treplicate", Arguments:=2)> Public Class FReplicate : Inherits Fn : End Class
<SqliteFunction(Name:="tspace", Arguments:=1)> Public Class FSpace : Inherits Fn : End Class
<SqliteFunction(Name:="tcharindex", Arguments:=-1)> Public Class FCharIndex : Inherits Fn : End Class
<SqliteFunction(Name:="tpatindex", Arguments:=2)> Public Class FPatIndex : Inherits Fn : End Class
<SqliteFunction(Name:="tlike", Arguments:=2)> Public Class FLike : Inherits Fn : End Class
<SqliteFunction(Name:="tformat", Arguments:=2)> Public Class FFormat : Inherits Fn : End Class
<SqliteFunction(Name:="tround", Arguments:=-1)> Public Class FRound : Inherits Fn : End Class
<SqliteFunction(Name:="tquotename", Arguments:=1)> Public Class FQuoteName : Inherits Fn : End Class
<SqliteFunction(Name:="treverse", Arguments:=1)> Public Class FReverse : Inherits Fn : End Class
