' Stand-in for SQL Server (not the real server): listens on 127.0.0.1 and speaks TDS 7.x as far as
' System.Data.SqlClient uses it (PRELOGIN without encryption, LOGIN7, SQL batches, RPC
' sp_executesql, attention), handing each statement to SQLite (Sql.vb); one database file
' <catalog>.db per catalog name in the data folder; one thread per client connection.
' Start (before the program; the port is the one src/IniAsset.xml names):
'   dotnet build stubs/SqlServer && dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll <port> <data-folder>
'   or: dotnet run --project stubs/SqlServer -- <port> <data-folder>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Threading

Module Program
    Private Folder As String
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS

    Sub Main(args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer <port> <data-folder>")
            Environment.Exit(2)
        End If
        Folder = args(1)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1," & args(0) & ", data in " & Path.GetFullPath(Folder))
        Dim spid = 50
        Do
            Dim client = listener.AcceptTcpClient()
            spid += 1
            Dim id = spid
            Dim t As New Thread(Sub() Serve(client, id)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Class Conn
        Public S As NetworkStream
        Public Spid As Integer
        Public PacketSize As Integer = 4096
        Public Db As Database
    End Class

    Private Sub Serve(client As TcpClient, spid As Integer)
        Dim c As New Conn With {.S = client.GetStream(), .Spid = spid}
        Try
            Do
                Dim type, status As Byte
                Dim msg = ReadMessage(c.S, type, status)
                If msg Is Nothing Then Exit Do
                Dim w As New TokenWriter
                Try
                    ' A pooled connection taken up again asks for a reset; this server keeps no
                    ' session state beyond the catalog, so it only acknowledges it.
                    If (status And &H18) <> 0 Then w.EnvChange(18, New Byte() {}, New Byte() {})
                    Select Case type
                        Case &H12 : w = Prelogin()
                        Case &H10 : Login(c, msg, w)
                        Case &H1
                            Dim p = HeadersEnd(msg)
                            WriteResults(w, c.Db.Run(Encoding.Unicode.GetString(msg, p, msg.Length - p), New Dictionary(Of String, Object)), False)
                        Case &H3 : Rpc(c, msg, w)
                        Case &H6 : w.Done(&HFD, &H20, 0, 0)   ' attention: acknowledged, nothing is running
                        ' Any other message type, such as the transaction manager request that
                        ' SqlClient sends for BeginTransaction, gets error 50000 in this stub,
                        ' while SQL Server carries it out.
                        Case Else
                            w.ErrorToken(50000, "TDS message type " & type & " is not supported by this stand-in.")
                            w.Done(&HFD, &H2, 0, 0)
                    End Select
                Catch ex As Exception When TypeOf ex IsNot IOException
                    w = New TokenWriter
                    w.ErrorToken(50000, ex.Message)
                    w.Done(&HFD, &H2, 0, 0)
                End Try
                Send(c, &H4, w.ToArray())
            Loop
        Catch ex As IOException
        Finally
            If c.Db IsNot Nothing Then c.Db.Close()
            client.Close()
        End Try
    End Sub

    ' ---------- packets ----------

    Private Function ReadExact(s As Stream, n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        Do While got < n
            Dim k = s.Read(b, got, n - got)
            If k = 0 Then Return Nothing
            got += k
        Loop
        Return b
    End Function

    ''' <summary>One client message: its packets' data joined until the end-of-message bit.</summary>
    Private Function ReadMessage(s As Stream, ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim data As New MemoryStream
        Dim first = True
        Do
            Dim h = ReadExact(s, 8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = h(2) * 256 + h(3)
            Dim body = ReadExact(s, len - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return data.ToArray()
        Loop
    End Function

    Private Sub Send(c As Conn, type As Byte, data As Byte())
        Dim max = c.PacketSize - 8
        Dim pos = 0
        Dim id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = type : p(1) = CByte(If(last, 1, 0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And 255)
            p(4) = CByte(c.Spid >> 8) : p(5) = CByte(c.Spid And 255) : p(6) = id
            Array.Copy(data, pos, p, 8, n)
            c.S.Write(p, 0, p.Length)
            pos += n
            id = CByte((id + 1) Mod 256)
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>Where the request's text starts after its ALL_HEADERS block.</summary>
    Private Function HeadersEnd(msg As Byte()) As Integer
        Return If(msg.Length >= 4, BitConverter.ToInt32(msg, 0), 0)
    End Function

    ' ---------- login ----------

    Private Function Prelogin() As TokenWriter
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS (off)
        Dim w As New TokenWriter
        Dim opts = {(0, 6), (1, 1), (2, 1), (3, 0), (4, 1)}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            w.B(CByte(o.Item1)) : w.B(CByte(off >> 8)) : w.B(CByte(off And 255)) : w.B(0) : w.B(CByte(o.Item2))
            off += o.Item2
        Next
        w.B(&HFF)
        w.Raw({11, 0, 8, &H34, 0, 0})
        w.Raw({2, 0, 0})
        Return w
    End Function

    ''' <summary>
    ''' The login's user name and password are never read, so every login succeeds. A catalog with
    ''' no file yet is opened as a new empty database, because SQLite creates the file, while SQL
    ''' Server refuses a database that does not exist with error 4060. The language is always
    ''' reported as British, whatever language the client asked for.
    ''' </summary>
    Private Sub Login(c As Conn, msg As Byte(), w As TokenWriter)
        Dim field = Function(off As Integer) Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, off), BitConverter.ToUInt16(msg, off + 2) * 2)
        Dim tds = BitConverter.ToUInt32(msg, 4)
        Dim size = BitConverter.ToInt32(msg, 8)
        Dim catalog = field(68)
        If catalog = "" Then catalog = "master"
        If catalog.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
            w.ErrorToken(4060, "Cannot open database """ & catalog & """ requested by the login. The login failed.")
            w.Done(&HFD, &H2, 0, 0)
            Return
        End If
        c.Db = New Database(Folder, catalog)
        w.EnvChange(1, Encoding.Unicode.GetBytes(catalog), Encoding.Unicode.GetBytes("master"), True)
        w.EnvChange(7, Collation, New Byte() {})
        w.EnvChange(2, Encoding.Unicode.GetBytes("British"), New Byte() {}, True)
        ' LOGINACK: interface T-SQL, the client's TDS version, program name and version 11.0.2100
        Dim prog = "SQL Server stand-in"
        w.B(&HAD) : w.U16(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        w.B(1)
        w.Raw(BitConverter.GetBytes(If(tds >= &H74000004UI, &H74000004UI, tds)).Reverse().ToArray())
        w.BVarChar(prog)
        w.Raw({11, 0, 8, &H34})
        If size >= 512 AndAlso size <= 32767 Then
            w.EnvChange(4, Encoding.Unicode.GetBytes(size.ToString()), Encoding.Unicode.GetBytes("4096"), True)
            c.PacketSize = size
        End If
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ' ---------- requests ----------

    ''' <summary>RPC: sp_executesql (procedure id 10) with the statement, the parameter
    ''' declarations and the parameter values.</summary>
    Private Sub Rpc(c As Conn, msg As Byte(), w As TokenWriter)
        Dim r As New Reader(msg, HeadersEnd(msg))
        Dim nameLen = r.U16()
        Dim proc = If(nameLen = &HFFFF, "#" & r.U16(), r.Ucs2(nameLen))
        r.U16()
        ' Only sp_executesql is run; any other procedure name gets error 2812, which SQL Server
        ' gives only when the procedure does not exist. The second parameter, the declarations, is
        ' read past and never used, so each value keeps the type it was sent with instead of being
        ' converted to its declared type.
        If proc <> "#10" AndAlso Not proc.ToLowerInvariant().EndsWith("sp_executesql") Then
            w.ErrorToken(2812, "Could not find stored procedure '" & proc & "'.")
            w.Done(&HFE, &H2, 0, 0)
            Return
        End If
        Dim sql As String = Nothing
        Dim params As New Dictionary(Of String, Object)
        Dim i = 0
        Do While r.Pos < msg.Length
            Dim name = r.Ucs2(r.B()).ToLowerInvariant()
            r.B()
            Dim v = r.Value()
            If i = 0 Then sql = CStr(v)
            If i >= 2 Then params(name) = v
            i += 1
        Loop
        WriteResults(w, c.Db.Run(sql, params), True)
    End Sub

    Private Sub WriteResults(w As TokenWriter, results As List(Of Object), inProc As Boolean)
        Dim failed = False
        For i = 0 To results.Count - 1
            Dim more = i < results.Count - 1 OrElse inProc
            Dim err = TryCast(results(i), SqlError)
            If err IsNot Nothing Then
                w.ErrorToken(err.Number, err.Message)
                If Not inProc Then w.Done(&HFD, &H2, 0, 0)
                failed = True
                Continue For
            End If
            Dim r = DirectCast(results(i), StatementResult)
            If r.Names IsNot Nothing Then
                w.ColMetadata(r.Names, r.Types)
                For Each row In r.Rows
                    w.Row(row, r.Types)
                Next
            End If
            Dim cmd = Array.IndexOf({"SELECT", "", "INSERT", "DELETE", "UPDATE"}, r.Verb)
            Dim status = If(more, 1, 0) Or If(cmd >= 0 AndAlso r.RowCount >= 0, &H10, 0)
            w.Done(If(inProc, &HFF, &HFD), status, If(cmd >= 0, &HC1 + cmd, 0), r.RowCount)
        Next
        If inProc Then
            w.B(&H79) : w.I32(0)   ' RETURNSTATUS
            w.Done(&HFE, If(failed, &H2, 0), 0, 0)
        ElseIf results.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
    End Sub

    ''' <summary>Reads the client's request data: lengths, text and typed parameter values
    ''' (as values for SQLite: Long, Double, String, date as sortable text).</summary>
    Private Class Reader
        Private ReadOnly D As Byte()
        Public Pos As Integer
        Public Sub New(d As Byte(), pos As Integer)
            Me.D = d
            Me.Pos = pos
        End Sub
        Public Function B() As Byte
            Pos += 1
            Return D(Pos - 1)
        End Function
        Public Function U16() As Integer
            Pos += 2
            Return BitConverter.ToUInt16(D, Pos - 2)
        End Function
        Public Function Bytes(n As Integer) As Byte()
            Dim a(n - 1) As Byte
            Array.Copy(D, Pos, a, 0, n)
            Pos += n
            Return a
        End Function
        Public Function Ucs2(chars As Integer) As String
            Return Encoding.Unicode.GetString(Bytes(chars * 2))
        End Function

        ''' <summary>A parameter's TYPE_INFO and value, for the types that AddWithValue sends:
        ''' String, Integer, Long, Double, Decimal, Boolean and Date.</summary>
        Public Function Value() As Object
            Dim t = B()
            Select Case t
                Case &HE7   ' NVARCHAR: max length, collation, then the text (PLP when max)
                    Dim max = U16()
                    Bytes(5)
                    Dim data As Byte()
                    If max = &HFFFF Then
                        data = Plp()
                    Else
                        Dim n = U16()
                        data = If(n = &HFFFF, Nothing, Bytes(n))
                    End If
                    Return If(data Is Nothing, Nothing, Encoding.Unicode.GetString(data))
                Case &H26, &H68, &H6D, &H6F, &H6A, &H6C   ' INTN BITN FLTN DATETIMN DECIMALN NUMERICN
                    B()
                    Dim scale = 0
                    If t = &H6A OrElse t = &H6C Then B() : scale = B()
                    Dim n = B()
                    If n = 0 Then Return Nothing
                    Dim d = Bytes(n)
                    Select Case t
                        Case &H26 : Return If(n = 1, CLng(d(0)), If(n = 2, CLng(BitConverter.ToInt16(d, 0)), If(n = 4, CLng(BitConverter.ToInt32(d, 0)), BitConverter.ToInt64(d, 0))))
                        Case &H68 : Return If(d(0) <> 0, 1L, 0L)
                        Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(d, 0)), BitConverter.ToDouble(d, 0))
                        Case &H6F   ' days since 1900-01-01 and 1/300 s since midnight
                            Return Database.Iso(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, 4) / 0.3)))
                        Case Else   ' sign byte, then the scaled magnitude
                            Dim v = CDec(New BigInteger(d.Skip(1).Concat({CByte(0)}).ToArray())) / CDec(BigInteger.Pow(10, scale))
                            If d(0) = 0 Then v = -v
                            ' A decimal parameter becomes a Long or a Double, so a fractional
                            ' value passes through binary floating point, where SQL Server keeps
                            ' the exact decimal value.
                            Return If(Decimal.Truncate(v) = v, CObj(CLng(v)), CObj(CDbl(v)))
                    End Select
            End Select
            Throw New NotSupportedException("parameter type 0x" & t.ToString("X2") & " is not supported by this stand-in")
        End Function

        Private Function Plp() As Byte()
            Dim total = BitConverter.ToUInt64(Bytes(8), 0)
            If total = UInt64.MaxValue Then Return Nothing
            Dim m As New MemoryStream
            Do
                Dim n = BitConverter.ToInt32(Bytes(4), 0)
                If n = 0 Then Exit Do
                m.Write(Bytes(n), 0, n)
            Loop
            Return m.ToArray()
        End Function
    End Class

    ' ---------- tokens ----------

    Private Class TokenWriter
        Private ReadOnly M As New MemoryStream
        Public Sub B(v As Byte)
            M.WriteByte(v)
        End Sub
        Public Sub Raw(v As Byte())
            M.Write(v, 0, v.Length)
        End Sub
        Public Sub U16(v As Integer)
            Raw(BitConverter.GetBytes(CUShort(v)))
        End Sub
        Public Sub I32(v As Integer)
            Raw(BitConverter.GetBytes(v))
        End Sub
        Public Sub BVarChar(s As String)
            B(CByte(s.Length)) : Raw(Encoding.Unicode.GetBytes(s))
        End Sub
        Public Function ToArray() As Byte()
            Return M.ToArray()
        End Function

        ''' <summary>ENVCHANGE; text values go with their length in characters.</summary>
        Public Sub EnvChange(type As Byte, nw As Byte(), old As Byte(), Optional text As Boolean = False)
            Dim d = If(text, 2, 1)
            B(&HE3) : U16(3 + nw.Length + old.Length)
            B(type)
            B(CByte(nw.Length \ d)) : Raw(nw)
            B(CByte(old.Length \ d)) : Raw(old)
        End Sub

        Public Sub Done(token As Byte, status As Integer, cmd As Integer, count As Long)
            B(token) : U16(status) : U16(cmd) : Raw(BitConverter.GetBytes(Math.Max(count, 0)))
        End Sub

        Public Sub ErrorToken(number As Integer, message As String)
            Dim server = "127.0.0.1"
            B(&HAA) : U16(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4)
            I32(number) : B(1) : B(16)
            U16(message.Length) : Raw(Encoding.Unicode.GetBytes(message))
            BVarChar(server) : BVarChar("") : I32(1)
        End Sub

        Public Sub ColMetadata(names As List(Of String), types As List(Of String))
            B(&H81) : U16(names.Count)
            For i = 0 To names.Count - 1
                I32(0) : U16(&H9)   ' user type; nullable, updatability unknown
                Dim t = types(i)
                Select Case Kind(t)
                    Case "int" : B(&H26) : B(4)
                    Case "bigint" : B(&H26) : B(8)
                    Case "bit" : B(&H68) : B(1)
                    Case "decimal"
                        Dim m = RegularExpressions.Regex.Match(t, "\(\s*(\d+)")
                        B(&H6A) : B(17) : B(CByte(If(m.Success, CInt(m.Groups(1).Value), If(t.Contains("money"), 19, 18)))) : B(CByte(Database.Scale(t)))
                    Case "float" : B(&H6D) : B(8)
                    Case "datetime" : B(&H6F) : B(8)
                    Case Else
                        Dim m = RegularExpressions.Regex.Match(t, "\(\s*(\d+)\s*\)")
                        B(&HE7) : U16(If(m.Success, Math.Min(CInt(m.Groups(1).Value) * 2, 8000), 8000)) : Raw(Collation)
                End Select
                BVarChar(names(i))
            Next
        End Sub

        Public Sub Row(values As Object(), types As List(Of String))
            B(&HD1)
            For i = 0 To values.Length - 1
                Dim v = values(i)
                Dim k = Kind(types(i))
                If v Is Nothing Then
                    If k = "nvarchar" Then U16(&HFFFF) Else B(0)
                    Continue For
                End If
                Select Case k
                    Case "int" : B(4) : I32(CInt(v))
                    Case "bigint" : B(8) : Raw(BitConverter.GetBytes(CLng(v)))
                    Case "bit" : B(1) : B(CByte(If(CBool(v), 1, 0)))
                    Case "float" : B(8) : Raw(BitConverter.GetBytes(CDbl(v)))
                    Case "decimal"
                        Dim d = CDec(v)
                        Dim scaled = New BigInteger(Decimal.Round(Math.Abs(d) * CDec(10 ^ Database.Scale(types(i)))))
                        Dim mag = scaled.ToByteArray()
                        Dim buf(15) As Byte
                        Array.Copy(mag, buf, Math.Min(mag.Length, 16))
                        B(17) : B(CByte(If(d < 0, 0, 1))) : Raw(buf)
                    Case "datetime"
                        Dim dt = CDate(v)
                        Dim days = (dt.Date - New DateTime(1900, 1, 1)).Days
                        Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then days += 1 : ticks = 0
                        B(8) : I32(days) : Raw(BitConverter.GetBytes(CUInt(ticks)))
                    Case Else
                        Dim bytes = Encoding.Unicode.GetBytes(CStr(v))
                        U16(bytes.Length) : Raw(bytes)
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Any type outside these six, such as smallint, tinyint, date or uniqueidentifier, is
        ''' described to the client as nvarchar and sent as its text, where SQL Server sends the
        ''' column's own type.
        ''' </summary>
        Private Shared Function Kind(type As String) As String
            Select Case Database.BaseType(type)
                Case "int" : Return "int"
                Case "bigint" : Return "bigint"
                Case "bit" : Return "bit"
                Case "decimal", "numeric", "money" : Return "decimal"
                Case "float" : Return "float"
                Case "datetime" : Return "datetime"
                Case Else : Return "nvarchar"
            End Select
        End Function
    End Class
End Module
