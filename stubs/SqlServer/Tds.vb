' A small SQL Server stand-in: the TDS side (packets, PRELOGIN, LOGIN7, SQL batches, RPC sp_executesql,
' result tokens) that Mono's System.Data.SqlClient speaks. The statements run in Engine (Db.vb).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Speaks the server side of TDS over one TCP connection per Session. Run reads whole messages,
''' reassembling packets until the end-of-message bit, and dispatches PRELOGIN, LOGIN7, SQL batches,
''' RPC calls and attention by packet type. Replies are built as tokens in the memory buffer w and
''' reach the socket only when Flush splits them into packets of the size agreed at login. Batch
''' text and sp_executesql text go to Engine.Run, and its result sets and row counts are written
''' back as COLMETADATA, ROW and DONE tokens. RPC parameters are decoded from their TDS type bytes
''' into Long, Double, Decimal, String, byte arrays or dates passed through Funcs.Canon.
''' </summary>
Public Enum Kind
    Int
    BigInt
    SmallInt
    TinyInt
    Bit
    Dec
    Float
    DateTime
    NVarChar
    VarBinary
End Enum

Public Class Col
    Public Name As String, K As Kind, Prec As Byte = 18, Scale As Byte = 0, Max As Boolean
End Class

Public Class ResultSet
    Public Cols As New List(Of Col), Rows As New List(Of Object())
End Class

''' <summary>What one statement gave: a result set or a row count.</summary>
Public Class StmtResult
    Public Rs As ResultSet, Count As Long, HasCount As Boolean
End Class

Public Class SqlErr
    Inherits Exception
    Public Number As Integer
    Sub New(n As Integer, msg As String)
        MyBase.New(msg)
        Number = n
    End Sub
End Class

Public Class Session
    Private ReadOnly cli As TcpClient, s As NetworkStream
    Public Database As String = "Master"
    Private pkt As Integer = 4096
    Private w As New MemoryStream
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub New(c As TcpClient)
        cli = c
        s = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim typ As Byte
                Dim msg = ReadMessage(typ)
                If msg Is Nothing Then Exit Do
                Select Case typ
                    Case &H12 : Prelogin()
                    Case &H10 : Login(msg)
                    Case 1 : Batch(msg)
                    Case 3 : Rpc(msg)
                    Case 6 : Done(&HFD, &H20, 0, 0) : Flush()
                    Case Else : Done(&HFD, 0, 0, 0) : Flush()
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            cli.Close()
        End Try
    End Sub

    Private Function ReadMessage(ByRef typ As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not ReadFull(h, 8) Then Return Nothing
            typ = h(0)
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadFull(body, len - 8) Then Return Nothing
            ms.Write(body, 0, len - 8)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(b As Byte(), n As Integer) As Boolean
        Dim o = 0
        While o < n
            Dim r = s.Read(b, o, n - o)
            If r <= 0 Then Return False
            o += r
        End While
        Return True
    End Function

    ' ---- writing ----
    Private Sub B(v As Integer)
        w.WriteByte(CByte(v And &HFF))
    End Sub
    Private Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Private Sub U32(v As Long)
        U16(CInt(v And &HFFFF)) : U16(CInt((v >> 16) And &HFFFF))
    End Sub
    Private Sub U64(v As Long)
        U32(v And &HFFFFFFFFL) : U32((v >> 32) And &HFFFFFFFFL)
    End Sub
    Private Sub Bytes(b() As Byte)
        w.Write(b, 0, b.Length)
    End Sub
    Private Sub BVarChar(t As String)
        If t.Length > 255 Then t = t.Substring(0, 255)
        B(t.Length) : Bytes(Encoding.Unicode.GetBytes(t))
    End Sub
    Private Sub USVarChar(t As String)
        If t.Length > 30000 Then t = t.Substring(0, 30000)
        U16(t.Length) : Bytes(Encoding.Unicode.GetBytes(t))
    End Sub

    Private Sub Flush()
        Dim data = w.ToArray()
        w = New MemoryStream
        Dim max = pkt - 8, o = 0, id = 1
        Do
            Dim n = Math.Min(max, data.Length - o)
            Dim last = o + n >= data.Length
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            s.Write(h, 0, 8)
            s.Write(data, o, n)
            o += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

    Private Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : U64(count)
    End Sub

    Private Sub ErrorToken(n As Integer, msg As String)
        Dim body As New MemoryStream, save = w
        w = body
        U32(n) : B(1) : B(If(n = 0, 0, 16)) : USVarChar(msg) : BVarChar("SQLSTUB") : BVarChar("") : U32(1)
        w = save
        B(&HAA) : U16(CInt(body.Length)) : Bytes(body.ToArray())
    End Sub

    Private Sub EnvChange(type As Integer, nv As String, ov As String)
        B(&HE3) : U16(3 + 2 * (nv.Length + ov.Length)) : B(type) : BVarChar(nv) : BVarChar(ov)
    End Sub

    ' ---- PRELOGIN / LOGIN7 ----
    Private Sub Prelogin()
        ' options: VERSION, ENCRYPTION (NOT_SUP), INSTOPT, THREADID, MARS
        Dim hdr = 5 * 5 + 1
        ' The ENCRYPTION option is answered as not supported, so this stub never encrypts the
        ' session, unlike SQL Server, which can negotiate TLS.
        Dim opts As Byte()() = {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim off = hdr
        For i = 0 To 4
            B(i) : B(off >> 8) : B(off And &HFF) : B(0) : B(opts(i).Length)
            off += opts(i).Length
        Next
        B(&HFF)
        For Each o In opts : Bytes(o) : Next
        Flush()
    End Sub

    ''' <summary>
    ''' Unlike SQL Server, this stub checks no user name or password from the LOGIN7 record, so any
    ''' login succeeds as long as Engine.Open accepts the database name.
    ''' </summary>
    Private Sub Login(m As Byte())
        Dim ps = BitConverter.ToInt32(m, 8)
        If ps >= 512 AndAlso ps <= 32767 Then pkt = ps
        Dim dbOff = BitConverter.ToUInt16(m, 68), dbLen = BitConverter.ToUInt16(m, 70)
        Dim db = If(dbLen > 0, Encoding.Unicode.GetString(m, dbOff, dbLen * 2), "Master")
        Try
            Engine.Open(db)
        Catch ex As Exception
            ErrorToken(4060, "Cannot open database """ & db & """ requested by the login. The login failed.")
            Done(&HFD, 2, 0, 0) : Flush()
            Return
        End Try
        Database = db
        EnvChange(1, db, "master")
        B(&HE3) : U16(1 + 1 + 5 + 1) : B(7) : B(5) : Bytes(Collation) : B(0)
        Dim prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4) : B(1) : B(&H74) : B(0) : B(0) : B(4) : BVarChar(prog) : B(15) : B(0) : B(7) : B(&HD0)
        EnvChange(4, pkt.ToString(), pkt.ToString())
        Done(&HFD, 0, 0, 0)
        Flush()
    End Sub

    ' ---- requests ----
    Private Sub Batch(m As Byte())
        Dim p = If(m.Length >= 4, BitConverter.ToInt32(m, 0), 0)
        If p < 4 OrElse p > m.Length Then p = 0
        Dim sql = Encoding.Unicode.GetString(m, p, m.Length - p)
        Reply(sql, Nothing, False)
    End Sub

    Private Sub Rpc(m As Byte())
        Dim p = BitConverter.ToInt32(m, 0)
        If p < 4 OrElse p > m.Length Then p = 0
        Dim nl = BitConverter.ToUInt16(m, p) : p += 2
        Dim name As String
        If nl = &HFFFF Then
            Dim id = BitConverter.ToUInt16(m, p) : p += 2
            name = If(id = 10, "sp_executesql", "proc" & id)
        Else
            name = Encoding.Unicode.GetString(m, p, nl * 2) : p += nl * 2
        End If
        p += 2
        Dim vals As New List(Of Object), names As New List(Of String)
        While p < m.Length
            Dim pl = m(p) : p += 1
            If pl = &HFF OrElse pl = &H80 Then Exit While
            names.Add(Encoding.Unicode.GetString(m, p, pl * 2).TrimStart("@"c)) : p += pl * 2
            p += 1
            vals.Add(ReadValue(m, p))
        End While
        Dim lname = name.ToLowerInvariant()
        If lname.EndsWith("sp_executesql") AndAlso vals.Count > 0 Then
            Dim prm As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            ' The second sp_executesql argument, the parameter declaration list, is skipped, so
            ' declared types are not checked against the values as SQL Server does.
            For i = 2 To vals.Count - 1 : prm(names(i)) = vals(i) : Next
            Reply(CStr(vals(0)), prm, True)
        ElseIf lname.EndsWith("sp_reset_connection") Then
            B(&H79) : U32(0) : Done(&HFE, 0, 0, 0) : Flush()
        Else
            ' Any procedure other than sp_executesql and sp_reset_connection is refused with error
            ' 2812, whereas SQL Server would run any existing procedure.
            ErrorToken(2812, "Could not find stored procedure '" & name & "'.")
            Done(&HFE, 2, 0, 0) : Flush()
        End If
    End Sub

    Private Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p) : p += 1
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : p += 1 : Return CLng(m(p - 1))
            Case &H32 : p += 1 : Return CLng(m(p - 1))
            Case &H34 : p += 2 : Return CLng(BitConverter.ToInt16(m, p - 2))
            Case &H38 : p += 4 : Return CLng(BitConverter.ToInt32(m, p - 4))
            Case &H7F : p += 8 : Return BitConverter.ToInt64(m, p - 8)
            Case &H3E : p += 8 : Return BitConverter.ToDouble(m, p - 8)
            Case &H3B : p += 4 : Return CDbl(BitConverter.ToSingle(m, p - 4))
            Case &H3D : p += 8 : Return OldDate(m, p - 8, 8)
            Case &H3A : p += 4 : Return OldDate(m, p - 4, 4)
            Case &H3C : p += 8 : Return Money(m, p - 8, 8)
            Case &H7A : p += 4 : Return Money(m, p - 4, 4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                p += 1
                Dim l = m(p) : p += 1
                If l = 0 Then Return DBNull.Value
                p += l
                Select Case t
                    Case &H26
                        Select Case l
                            Case 1 : Return CLng(m(p - 1))
                            Case 2 : Return CLng(BitConverter.ToInt16(m, p - 2))
                            Case 4 : Return CLng(BitConverter.ToInt32(m, p - 4))
                            Case Else : Return BitConverter.ToInt64(m, p - 8)
                        End Select
                    Case &H68 : Return CLng(If(m(p - 1) <> 0, 1, 0))
                    Case &H6D : Return If(l = 4, CDbl(BitConverter.ToSingle(m, p - 4)), BitConverter.ToDouble(m, p - 8))
                    Case &H6E : Return Money(m, p - l, l)
                    Case &H6F : Return OldDate(m, p - l, l)
                    Case Else : Dim g(15) As Byte : Array.Copy(m, p - 16, g, 0, 16) : Return New Guid(g).ToString().ToUpperInvariant()
                End Select
            Case &H6A, &H6C
                p += 1
                Dim sc = m(p + 1) : p += 2
                Dim l = m(p) : p += 1
                If l = 0 Then Return DBNull.Value
                Dim raw(15) As Byte
                Array.Copy(m, p + 1, raw, 0, Math.Min(16, l - 1))
                Dim v As New Decimal(BitConverter.ToInt32(raw, 0), BitConverter.ToInt32(raw, 4), BitConverter.ToInt32(raw, 8), m(p) <> 1, sc)
                p += l
                Return v
            Case &H28
                Dim l = m(p) : p += 1
                If l = 0 Then Return DBNull.Value
                Dim days = m(p) Or (CInt(m(p + 1)) << 8) Or (CInt(m(p + 2)) << 16) : p += 3
                Return Funcs.Canon(New Date(1, 1, 1).AddDays(days))
            Case &H29, &H2A, &H2B
                Dim sc = m(p) : p += 1
                Dim l = m(p) : p += 1
                If l = 0 Then Return DBNull.Value
                Dim tl = If(sc <= 2, 3, If(sc <= 4, 4, 5))
                Dim ticks As Long = 0
                For i = tl - 1 To 0 Step -1 : ticks = ticks * 256 + m(p + i) : Next
                Dim tod = TimeSpan.FromTicks(ticks * CLng(Math.Pow(10, 7 - sc)))
                If t = &H29 Then p += l : Return tod.ToString("hh\:mm\:ss")
                Dim days = m(p + tl) Or (CInt(m(p + tl + 1)) << 8) Or (CInt(m(p + tl + 2)) << 16)
                p += l
                Return Funcs.Canon(New Date(1, 1, 1).AddDays(days).Add(tod))
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim max = BitConverter.ToUInt16(m, p) : p += 2
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                If isText Then p += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    Dim total = BitConverter.ToUInt64(m, p) : p += 8
                    If total = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
                    Dim ms As New MemoryStream
                    Do
                        Dim cl = BitConverter.ToInt32(m, p) : p += 4
                        If cl = 0 Then Exit Do
                        ms.Write(m, p, cl) : p += cl
                    Loop
                    data = ms.ToArray()
                Else
                    Dim l = BitConverter.ToUInt16(m, p) : p += 2
                    If l = &HFFFF Then Return DBNull.Value
                    data = New Byte(l - 1) {}
                    Array.Copy(m, p, data, 0, l) : p += l
                End If
                If Not isText Then Return data
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                ' Non-Unicode text is decoded as Latin-1 whatever collation the client sent, while
                ' SQL Server uses the code page of that collation.
                Return Encoding.GetEncoding(28591).GetString(data)
            Case &H23, &H63, &H22
                p += 4
                If t <> &H22 Then p += 5
                Dim l = BitConverter.ToInt32(m, p) : p += 4
                If l < 0 Then Return DBNull.Value
                Dim d(l - 1) As Byte : Array.Copy(m, p, d, 0, l) : p += l
                If t = &H22 Then Return d
                Return If(t = &H63, Encoding.Unicode.GetString(d), Encoding.GetEncoding(28591).GetString(d))
            Case Else
                Throw New SqlErr(8016, "Unsupported parameter type 0x" & Hex(t) & ".")
        End Select
    End Function

    Private Shared Function OldDate(m As Byte(), p As Integer, l As Integer) As Object
        If l = 4 Then Return Funcs.Canon(New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2)))
        Dim d = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, p + 4) / 0.3))
        Return Funcs.Canon(d)
    End Function

    Private Shared Function Money(m As Byte(), p As Integer, l As Integer) As Object
        Dim v As Long = If(l = 4, BitConverter.ToInt32(m, p), (CLng(BitConverter.ToInt32(m, p)) << 32) Or BitConverter.ToUInt32(m, p + 4))
        Return v / 10000.0
    End Function

    ' ---- replies ----
    Private Sub Reply(sql As String, prm As Dictionary(Of String, Object), isRpc As Boolean)
        Dim err As SqlErr = Nothing
        Dim res = Engine.Run(Me, sql, prm, err)
        Dim tok = If(isRpc, &HFF, &HFD)
        For i = 0 To res.Count - 1
            Dim r = res(i)
            Dim more = If(i < res.Count - 1 OrElse err IsNot Nothing OrElse isRpc, 1, 0)
            If r.Rs IsNot Nothing Then
                WriteRs(r.Rs)
                Done(tok, &H10 Or more, &HC1, r.Rs.Rows.Count)
            Else
                Done(tok, If(r.HasCount, &H10, 0) Or more, If(r.HasCount, &HC3, 0), r.Count)
            End If
        Next
        If err IsNot Nothing Then
            ErrorToken(err.Number, err.Message)
            If Not isRpc Then Done(&HFD, 2, 0, 0)
        ElseIf res.Count = 0 AndAlso Not isRpc Then
            Done(&HFD, 0, 0, 0)
        End If
        If isRpc Then B(&H79) : U32(0) : Done(&HFE, If(err IsNot Nothing, 2, 0), 0, 0)
        Flush()
    End Sub

    Private Sub WriteRs(rs As ResultSet)
        B(&H81) : U16(rs.Cols.Count)
        For Each c In rs.Cols
            U32(0) : U16(&H9)
            Select Case c.K
                Case Kind.Int : B(&H26) : B(4)
                Case Kind.BigInt : B(&H26) : B(8)
                Case Kind.SmallInt : B(&H26) : B(2)
                Case Kind.TinyInt : B(&H26) : B(1)
                Case Kind.Bit : B(&H68) : B(1)
                Case Kind.Dec : B(&H6A) : B(17) : B(c.Prec) : B(c.Scale)
                Case Kind.Float : B(&H6D) : B(8)
                Case Kind.DateTime : B(&H6F) : B(8)
                Case Kind.NVarChar : B(&HE7) : U16(If(c.Max, &HFFFF, 8000)) : Bytes(Collation)
                Case Kind.VarBinary : B(&HA5) : U16(If(c.Max, &HFFFF, 8000))
            End Select
            BVarChar(If(c.Name, ""))
        Next
        For Each row In rs.Rows
            B(&HD1)
            For j = 0 To rs.Cols.Count - 1
                WriteVal(rs.Cols(j), row(j))
            Next
        Next
    End Sub

    Private Sub WriteVal(c As Col, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.K
            Case Kind.Int, Kind.BigInt, Kind.SmallInt, Kind.TinyInt
                If isNull Then B(0) : Return
                Dim n = Funcs.ToLong(v)
                Select Case c.K
                    Case Kind.Int : B(4) : U32(n And &HFFFFFFFFL)
                    Case Kind.BigInt : B(8) : U64(n)
                    Case Kind.SmallInt : B(2) : U16(CInt(n And &HFFFF))
                    Case Else : B(1) : B(CInt(n And &HFF))
                End Select
            Case Kind.Bit
                If isNull Then B(0) : Return
                B(1) : B(If(Funcs.ToDouble(v) <> 0, 1, 0))
            Case Kind.Float
                If isNull Then B(0) : Return
                B(8) : Bytes(BitConverter.GetBytes(Funcs.ToDouble(v)))
            Case Kind.Dec
                If isNull Then B(0) : Return
                Dim d As Decimal
                Try
                    d = Math.Round(If(TypeOf v Is Decimal, CDec(v), CDec(Funcs.ToDouble(v))), c.Scale, MidpointRounding.AwayFromZero)
                    d = Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale)))
                Catch ex As OverflowException
                    B(0) : Return
                End Try
                Dim bits = Decimal.GetBits(d)
                B(17) : B(If(Funcs.ToDouble(v) < 0, 0, 1)) : U32(bits(0) And &HFFFFFFFFL) : U32(bits(1) And &HFFFFFFFFL) : U32(bits(2) And &HFFFFFFFFL) : U32(0)
            Case Kind.DateTime
                Dim d = If(isNull, Nothing, Funcs.ToDate(v))
                If d Is Nothing Then B(0) : Return
                Dim dt As Date = d
                Dim days = (dt.Date - New Date(1900, 1, 1)).Days
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks > 25919999 Then ticks = 25919999
                B(8) : U32(days And &HFFFFFFFFL) : U32(ticks)
            Case Kind.NVarChar
                If isNull Then
                    If c.Max Then U64(-1) Else U16(&HFFFF)
                    Return
                End If
                Dim data = Encoding.Unicode.GetBytes(Funcs.ToStr(v))
                If c.Max Then
                    U64(data.Length)
                    If data.Length > 0 Then U32(data.Length) : Bytes(data)
                    U32(0)
                Else
                    U16(data.Length) : Bytes(data)
                End If
            Case Kind.VarBinary
                Dim data = If(isNull, Nothing, If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(Funcs.ToStr(v))))
                If c.Max Then
                    If data Is Nothing Then U64(-1) : Return
                    U64(data.Length)
                    If data.Length > 0 Then U32(data.Length) : Bytes(data)
                    U32(0)
                Else
                    If data Is Nothing Then U16(&HFFFF) : Return
                    U16(data.Length) : Bytes(data)
                End If
        End Select
    End Sub
End Class
