' Stand-in for SQL Server (not the real server): reads each T-SQL statement the way SQL Server reads
' it, runs it on SQLite through Microsoft.Data.Sqlite and reads every result set whole, with the
' T-SQL type of each column. Tables keep their declared T-SQL types in the SQLite schema; triggers
' convert what is stored into a datetime, bit, int, decimal, money or float column as SQL Server
' converts it (datetimes are kept as sortable 'yyyy-MM-dd HH:mm:ss.fff' text). Text from the
' program is read day first (the program's en-AU culture), as under a British login language.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>What one statement gave: a result set read whole (Names Is Nothing when it has none),
''' the rows it changed and the command kind for the DONE token.</summary>
Public Class StatementResult
    Public Names As List(Of String)
    Public Types As List(Of String)
    Public Rows As New List(Of Object())
    Public RowCount As Long = -1
    Public Verb As String
End Class

Public Class Database
    Private ReadOnly Db As SqliteConnection
    Private ReadOnly Catalog As String
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly AU As New CultureInfo("en-AU")
    ' table -> columns (name, declared type, identity)
    Private Tables As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    Private SchemaVersion As Long = -1

    Public Sub New(folder As String, catalog As String)
        Me.Catalog = catalog
        IO.Directory.CreateDirectory(folder)
        Db = New SqliteConnection("Data Source=" & IO.Path.Combine(folder, catalog & ".db") & ";Pooling=False")
        Db.Open()
        Db.CreateCollation("TSQL", Function(a, b) String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), Inv, CompareOptions.IgnoreCase))
        ' A conversion error inside SQLite reaches MapError as "number:message".
        Dim guard = Function(f As Func(Of Object)) As Object
                        Try
                            Return f()
                        Catch ex As SqlError
                            Throw New Exception(ex.Number & ":" & ex.Message)
                        End Try
                    End Function
        Db.CreateFunction(Of Object, String, Object)("tsconv", Function(v, t) guard(Function() Conv(v, t)), True)
        ' MONTH and DAY are the only date parts added. YEAR and DATEPART are not, and SQLite has
        ' neither, so they fail here where SQL Server runs them.
        Db.CreateFunction(Of Object, Object)("month", Function(v) guard(Function() DatePart(v, "m")), True)
        Db.CreateFunction(Of Object, Object)("day", Function(v) guard(Function() DatePart(v, "d")), True)
        Using c = Db.CreateCommand()
            c.CommandText = "PRAGMA journal_mode=WAL"
            c.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        Db.Close()
    End Sub

    ''' <summary>Runs a batch statement by statement. Stops at the first failing statement, whose
    ''' SqlError is the last item of the list.</summary>
    Public Function Run(sql As String, params As Dictionary(Of String, Object)) As List(Of Object)
        ' The first error of any kind ends the batch here. SQL Server goes on with the rest of a
        ' batch after many statement errors, such as a constraint violation.
        Dim results As New List(Of Object)
        For Each stmt In SplitStatements(Tokenize(sql))
            Try
                results.Add(RunStatement(stmt, params))
            Catch ex As SqlError
                results.Add(ex)
                Exit For
            Catch ex As SqliteException
                results.Add(MapError(ex))
                Exit For
            Catch ex As Exception
                results.Add(New SqlError(50000, ex.Message))
                Exit For
            End Try
        Next
        Return results
    End Function

    Private Function RunStatement(toks As List(Of Tok), params As Dictionary(Of String, Object)) As StatementResult
        LoadSchema()
        Dim res As New StatementResult With {.Verb = toks(0).Text.ToUpperInvariant()}
        If IsWord(toks, 0, "CREATE") AndAlso IsWord(toks, 1, "TABLE") Then
            CreateTable(toks)
            Return res
        End If
        toks = Translate(toks)
        Dim text = Emit(toks)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = text
            For Each p In params
                If toks.Exists(Function(t) t.Kind = "p"c AndAlso t.Text = p.Key) Then cmd.Parameters.AddWithValue(p.Key, If(p.Value, DBNull.Value))
            Next
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    res.RowCount = r.RecordsAffected
                    Return res
                End If
                res.Names = New List(Of String)
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    r.GetValues(row)
                    res.Rows.Add(row)
                End While
                res.RowCount = res.Rows.Count
                res.Verb = "SELECT"
                Dim items = SelectItems(toks)
                If items IsNot Nothing AndAlso items.Count <> r.FieldCount Then items = Nothing
                Dim decl = DeclTypes(text)
                res.Types = New List(Of String)
                For i = 0 To r.FieldCount - 1
                    Dim name = Regex.Replace(r.GetName(i), ":\d+$", "")   ' SQLite's suffix for a name met twice in a nested join
                    Dim type = decl(i)
                    If type Is Nothing Then
                        ' An expression: typed by the columns in it, else by its values; no alias, no name.
                        If items IsNot Nothing Then
                            type = ExprType(items(i), toks)
                            If Not HasAlias(items(i)) Then name = ""
                        ElseIf Not Regex.IsMatch(name, "^[A-Za-z_#@][\w#@$]*$") Then
                            name = ""
                        End If
                        If type IsNot Nothing AndAlso Not Converts(res.Rows, i, type) Then type = Nothing
                        If type Is Nothing Then type = ValueType(res.Rows, i)
                    End If
                    res.Names.Add(name)
                    res.Types.Add(type)
                    For Each row In res.Rows
                        row(i) = If(IsNull(row(i)), Nothing, ToClr(row(i), type))
                    Next
                Next
            End Using
        End Using
        Return res
    End Function

    ' ---------- schema ----------

    Private Sub LoadSchema()
        Dim v As Long
        Using c = Db.CreateCommand()
            c.CommandText = "PRAGMA schema_version"
            v = CLng(c.ExecuteScalar())
            If v = SchemaVersion Then Return
            Tables.Clear()
            Dim names As New List(Of String)
            c.CommandText = "SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite_%'"
            Using r = c.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
            For Each t In names
                Dim cols As New List(Of String())
                c.CommandText = "PRAGMA table_info(""" & t.Replace("""", """""") & """)"
                Using r = c.ExecuteReader()
                    While r.Read()
                        Dim ident = r.GetString(2) = "INTEGER" AndAlso r.GetInt32(5) = 1
                        cols.Add({r.GetString(1), If(ident, "int", r.GetString(2).ToLowerInvariant()), If(ident, "1", "")})
                    End While
                End Using
                Tables(t) = cols
            Next
        End Using
        SchemaVersion = v
    End Sub

    ''' <summary>The declared type of each result column that is a plain column of a table
    ''' (Nothing for an expression), with its length, precision and scale.</summary>
    Private Function DeclTypes(sql As String) As String()
        Dim stmt As SQLitePCL.sqlite3_stmt = Nothing
        If SQLitePCL.raw.sqlite3_prepare_v2(Db.Handle, sql, stmt) <> 0 Then Return New String(255) {}
        Try
            Dim n = SQLitePCL.raw.sqlite3_column_count(stmt)
            Dim types(Math.Max(n - 1, 0)) As String
            For i = 0 To n - 1
                Dim t = SQLitePCL.raw.sqlite3_column_decltype(stmt, i).utf8_to_string()
                types(i) = If(t Is Nothing, Nothing, If(t = "INTEGER", "int", t.ToLowerInvariant()))
            Next
            Return types
        Finally
            stmt.Dispose()
        End Try
    End Function

    ''' <summary>CREATE TABLE [dbo].[t] ([col] [type] (n) NULL, [id] [int] IDENTITY (1, 1) ...):
    ''' the declared types are kept; an IDENTITY column becomes SQLite's autoincrement key.</summary>
    Private Sub CreateTable(toks As List(Of Tok))
        toks = DropDbo(toks)
        Dim name = toks(2).Text
        If Tables.ContainsKey(name) Then Throw New SqlError(2714, "There is already an object named '" & name & "' in the database.")
        Dim defs As New List(Of String)
        Dim conv As New List(Of String)
        Dim i = 4
        Do While i < toks.Count AndAlso toks(i).Text <> ")"
            Dim col = toks(i).Text
            Dim type = toks(i + 1).Text.ToLowerInvariant()
            i += 2
            If i < toks.Count AndAlso toks(i).Text = "(" Then
                Dim args As New List(Of String)
                i += 1
                Do While toks(i).Text <> ")"
                    If toks(i).Text <> "," Then args.Add(toks(i).Text)
                    i += 1
                Loop
                type &= "(" & String.Join(",", args) & ")"
                i += 1
            End If
            Dim rest As New List(Of String)
            Dim depth = 0
            Do While i < toks.Count AndAlso Not (depth = 0 AndAlso (toks(i).Text = "," OrElse toks(i).Text = ")"))
                If toks(i).Text = "(" Then depth += 1
                If toks(i).Text = ")" Then depth -= 1
                rest.Add(toks(i).Text.ToUpperInvariant())
                i += 1
            Loop
            If toks(i).Text = "," Then i += 1
            Dim restText = " " & String.Join(" ", rest) & " "
            Dim def = Quote(col) & " "
            ' Of the words after a column's type, only IDENTITY, PRIMARY KEY and NOT NULL are
            ' kept. A DEFAULT, CHECK, UNIQUE or FOREIGN KEY clause is dropped, so SQLite neither
            ' fills nor enforces it as SQL Server would. IDENTITY's seed and increment are ignored
            ' in favour of SQLite's autoincrement, and LoadSchema reads the column back as int
            ' whatever type it was declared with.
            If restText.Contains(" IDENTITY ") Then
                def &= "INTEGER PRIMARY KEY AUTOINCREMENT"
            Else
                def &= type
                If Regex.IsMatch(type, "char|text") Then def &= " COLLATE TSQL"
                If restText.Contains(" PRIMARY KEY ") Then def &= " PRIMARY KEY"
                If type <> "text" AndAlso type <> "ntext" Then conv.Add(Quote(col) & " = tsconv(" & Quote(col) & ", '" & type & "')")
            End If
            If restText.Contains(" NOT NULL ") Then def &= " NOT NULL"
            defs.Add(def)
        Loop
        Dim q = Quote(name)
        Dim script As New List(Of String) From {"CREATE TABLE " & q & " (" & String.Join(", ", defs) & ")"}
        If conv.Count > 0 Then
            Dim setList = String.Join(", ", conv)
            For Each ev In {"INSERT", "UPDATE"}
                script.Add("CREATE TRIGGER " & Quote(name & "_" & ev.ToLowerInvariant() & "_tsconv") & " AFTER " & ev & " ON " & q &
                           " BEGIN UPDATE " & q & " SET " & setList & " WHERE rowid = NEW.rowid; END")
            Next
        End If
        Using tx = Db.BeginTransaction()
            For Each s In script
                Using c = Db.CreateCommand()
                    c.Transaction = tx
                    c.CommandText = s
                    c.ExecuteNonQuery()
                End Using
            Next
            tx.Commit()
        End Using
    End Sub

    ' ---------- T-SQL to SQLite ----------

    Private Class Tok
        Public Kind As Char   ' s string, i name or word, q [quoted] name, n number, p @param, o operator
        Public Text As String
        Public Sub New(kind As Char, text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub
    End Class

    Private Shared Function Tokenize(sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok)
        Dim i = 0
        Do While i < sql.Length
            Dim c = sql(i)
            Dim nx = If(i + 1 < sql.Length, sql(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                Do While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : Loop
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, sql.Length, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                Do While i < sql.Length
                    If sql(i) = "'"c Then
                        If i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            Exit Do
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                Loop
                i += 1
                toks.Add(New Tok("s"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim e = sql.IndexOf(close, i + 1)
                If e < 0 Then e = sql.Length
                toks.Add(New Tok("q"c, sql.Substring(i + 1, e - i - 1)))
                i = e + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim m = Regex.Match(sql.Substring(i), "^(\d*\.?\d*([eE][-+]?\d+)?)")
                toks.Add(New Tok("n"c, m.Value))
                i += m.Length
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                Dim j = i + 1
                Do While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_#@$".Contains(sql(j))) : j += 1 : Loop
                Dim w = sql.Substring(i, j - i)
                toks.Add(If(c = "@"c, New Tok("p"c, w.ToLowerInvariant()), New Tok("i"c, w)))
                i = j
            Else
                Dim two = If(i + 1 < sql.Length, sql.Substring(i, 2), "")
                If {"<=", ">=", "<>", "!="}.Contains(two) Then
                    toks.Add(New Tok("o"c, two))
                    i += 2
                Else
                    toks.Add(New Tok("o"c, c.ToString()))
                    i += 1
                End If
            End If
        Loop
        Return toks
    End Function

    Private Shared Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim all As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        For Each t In toks
            ' Statements are divided only at semicolons. T-SQL also lets a statement begin right
            ' after the last one with no semicolon between them; here such a statement stays in
            ' the same token list as the one before it.
            If t.Kind = "o"c AndAlso t.Text = ";" Then
                If cur.Count > 0 Then all.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If cur.Count > 0 Then all.Add(cur)
        Return all
    End Function

    Private Shared Function Emit(toks As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each t In toks
            If sb.Length > 0 Then sb.Append(" "c)
            Select Case t.Kind
                Case "s"c : sb.Append("'" & t.Text.Replace("'", "''") & "'")
                Case "q"c : sb.Append(Quote(t.Text))
                Case Else : sb.Append(t.Text)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Shared Function Quote(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Shared Function IsWord(toks As List(Of Tok), i As Integer, ParamArray words() As String) As Boolean
        Return i >= 0 AndAlso i < toks.Count AndAlso toks(i).Kind = "i"c AndAlso words.Any(Function(w) String.Equals(toks(i).Text, w, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function IsOp(toks As List(Of Tok), i As Integer, op As String) As Boolean
        Return i >= 0 AndAlso i < toks.Count AndAlso toks(i).Kind = "o"c AndAlso toks(i).Text = op
    End Function

    Private Shared Function IsName(toks As List(Of Tok), i As Integer) As Boolean
        Return i >= 0 AndAlso i < toks.Count AndAlso (toks(i).Kind = "q"c OrElse toks(i).Kind = "i"c)
    End Function

    ''' <summary>Index of the parenthesis closing the one at i.</summary>
    Private Shared Function CloseOf(toks As List(Of Tok), i As Integer) As Integer
        Dim depth = 0
        For j = i To toks.Count - 1
            If IsOp(toks, j, "(") Then depth += 1
            If IsOp(toks, j, ")") Then depth -= 1
            If depth = 0 Then Return j
        Next
        Return toks.Count - 1
    End Function

    Private Shared Function DropDbo(toks As List(Of Tok)) As List(Of Tok)
        Dim res As New List(Of Tok)
        For i = 0 To toks.Count - 1
            If IsName(toks, i) AndAlso toks(i).Text.ToLowerInvariant() = "dbo" AndAlso IsOp(toks, i + 1, ".") Then
                i += 1
            Else
                res.Add(toks(i))
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Only CONVERT, the FROM clause, literals compared with datetime columns and an INSERT with no
    ''' column list are rewritten. The rest of the text, TOP or GETDATE() for instance, goes to
    ''' SQLite as written, and what SQLite does not know fails with its own error where SQL Server
    ''' would run it.
    ''' </summary>
    Private Function Translate(toks As List(Of Tok)) As List(Of Tok)
        toks = DropDbo(toks)
        Dim i = 0
        Do While i < toks.Count
            If IsWord(toks, i, "CONVERT") AndAlso IsOp(toks, i + 1, "(") Then
                ' CONVERT(type, expr[, style]) -> tsconv(expr, 'type')
                Dim e = CloseOf(toks, i + 1)
                Dim inner = toks.GetRange(i + 2, e - i - 2)
                Dim parts = SplitTop(inner, Function(t) t.Kind = "o"c AndAlso t.Text = ",")
                Dim typeToks = parts(0), expr = parts(1)
                Dim repl As New List(Of Tok) From {New Tok("i"c, "tsconv"), New Tok("o"c, "(")}
                repl.AddRange(expr)
                repl.Add(New Tok("o"c, ","))
                ' A third argument of CONVERT, the style, is never read (parts(2) is dropped), so
                ' the value converts as if no style were given, while SQL Server formats dates and
                ' numbers by that style.
                repl.Add(New Tok("s"c, String.Join("", typeToks.Select(Function(t) t.Text)).ToLowerInvariant()))
                repl.Add(New Tok("o"c, ")"))
                toks.RemoveRange(i, e - i + 1)
                toks.InsertRange(i, repl)
            ElseIf IsWord(toks, i, "FROM") Then
                Dim j = i + 1
                Dim joined = FromClause(toks, j)
                toks.RemoveRange(i + 1, j - i - 1)
                toks.InsertRange(i + 1, joined)
            End If
            i += 1
        Loop
        DateOperands(toks)
        ' INSERT INTO t VALUES (...) fills every column but the IDENTITY one, in order.
        Dim ti = If(IsWord(toks, 1, "INTO"), 2, 1)
        If IsWord(toks, 0, "INSERT") AndAlso IsName(toks, ti) AndAlso Not IsOp(toks, ti + 1, "(") AndAlso Tables.ContainsKey(toks(ti).Text) Then
            Dim cols As New List(Of Tok) From {New Tok("o"c, "(")}
            For Each c In Tables(toks(ti).Text)
                If c(2) = "" Then
                    If cols.Count > 1 Then cols.Add(New Tok("o"c, ","))
                    cols.Add(New Tok("q"c, c(0)))
                End If
            Next
            cols.Add(New Tok("o"c, ")"))
            toks.InsertRange(ti + 1, cols)
        End If
        Return toks
    End Function

    Private Shared Function SplitTop(toks As List(Of Tok), sep As Func(Of Tok, Boolean)) As List(Of List(Of Tok))
        Dim parts As New List(Of List(Of Tok)) From {New List(Of Tok)}
        Dim depth = 0
        For Each t In toks
            If t.Kind = "o"c AndAlso t.Text = "(" Then depth += 1
            If t.Kind = "o"c AndAlso t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso sep(t) Then
                parts.Add(New List(Of Tok))
            Else
                parts(parts.Count - 1).Add(t)
            End If
        Next
        Return parts
    End Function

    ' FROM a RIGHT OUTER JOIN b INNER JOIN c ON x ON y: T-SQL binds the inner join to b first, so
    ' it is written out as a RIGHT OUTER JOIN (b INNER JOIN c ON x) ON y for SQLite.
    Private Shared ReadOnly JoinWords As String() = {"JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS"}
    Private Shared ReadOnly ClauseEnd As String() = {"ON", "JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "LIMIT"}

    Private Shared Function FromClause(toks As List(Of Tok), ByRef i As Integer) As List(Of Tok)
        Dim res = TableSource(toks, i)
        Do While IsWord(toks, i, JoinWords) OrElse IsOp(toks, i, ",")
            res.AddRange(JoinOperand(toks, i))
        Loop
        Return res
    End Function

    ''' <summary>The join words at i, the table after them, any joins nested into it, and its ON.</summary>
    Private Shared Function JoinOperand(toks As List(Of Tok), ByRef i As Integer) As List(Of Tok)
        Dim res As New List(Of Tok)
        Do While IsWord(toks, i, "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER")
            res.Add(toks(i)) : i += 1
        Loop
        res.Add(toks(i)) : i += 1   ' JOIN or ,
        Dim right = TableSource(toks, i)
        If IsWord(toks, i, JoinWords) Then
            Do While IsWord(toks, i, JoinWords)
                right.AddRange(JoinOperand(toks, i))
            Loop
            right.Insert(0, New Tok("o"c, "("))
            right.Add(New Tok("o"c, ")"))
        End If
        res.AddRange(right)
        If IsWord(toks, i, "ON") Then
            res.Add(toks(i)) : i += 1
            Dim depth = 0
            Do While i < toks.Count
                If depth = 0 AndAlso (IsWord(toks, i, ClauseEnd) OrElse IsOp(toks, i, ",") OrElse IsOp(toks, i, ")")) Then Exit Do
                If IsOp(toks, i, "(") Then depth += 1
                If IsOp(toks, i, ")") Then depth -= 1
                res.Add(toks(i)) : i += 1
            Loop
        End If
        Return res
    End Function

    Private Shared Function TableSource(toks As List(Of Tok), ByRef i As Integer) As List(Of Tok)
        Dim res As New List(Of Tok)
        If IsOp(toks, i, "(") Then
            Dim e = CloseOf(toks, i)
            res.AddRange(toks.GetRange(i, e - i + 1))
            i = e + 1
        Else
            Do While IsName(toks, i) AndAlso IsOp(toks, i + 1, ".")
                res.Add(toks(i)) : res.Add(toks(i + 1)) : i += 2
            Loop
            If i < toks.Count Then res.Add(toks(i)) : i += 1
        End If
        If IsWord(toks, i, "AS") Then res.Add(toks(i)) : i += 1
        If IsName(toks, i) AndAlso Not IsWord(toks, i, ClauseEnd) AndAlso Not IsWord(toks, i, "OUTER") Then res.Add(toks(i)) : i += 1
        Return res
    End Function

    ''' <summary>Where a datetime column meets a literal or parameter (=, &lt;, BETWEEN ...), the
    ''' literal is read as a date, as SQL Server converts it to the column's type.</summary>
    Private Sub DateOperands(toks As List(Of Tok))
        Dim dateCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each t In Tables.Values
            For Each c In t
                If c(1).StartsWith("datetime") Then dateCols.Add(c(0))
            Next
        Next
        Dim isDateCol = Function(j As Integer) IsName(toks, j) AndAlso dateCols.Contains(toks(j).Text) AndAlso Not IsOp(toks, j + 1, "(") AndAlso Not IsOp(toks, j + 1, ".")
        Dim isValue = Function(j As Integer) j >= 0 AndAlso j < toks.Count AndAlso (toks(j).Kind = "s"c OrElse toks(j).Kind = "p"c)
        Dim wrap As New HashSet(Of Integer)
        For i = 1 To toks.Count - 2
            Dim t = toks(i)
            If t.Kind = "o"c AndAlso {"=", "<", ">", "<=", ">=", "<>", "!="}.Contains(t.Text) Then
                If isDateCol(i - 1) AndAlso isValue(i + 1) Then wrap.Add(i + 1)
                If isValue(i - 1) AndAlso DateColAfter(toks, i + 1, isDateCol) Then wrap.Add(i - 1)
            ElseIf IsWord(toks, i, "BETWEEN") AndAlso i + 3 < toks.Count Then
                Dim x = If(IsWord(toks, i - 1, "NOT"), i - 2, i - 1)
                Dim a = i + 1
                Dim andAt = If(IsOp(toks, a + 1, "."), a + 3, a + 1)
                Dim b = andAt + 1
                If isDateCol(x) Then
                    If isValue(a) Then wrap.Add(a)
                    If isValue(b) Then wrap.Add(b)
                ElseIf isValue(x) AndAlso (DateColAfter(toks, a, isDateCol) OrElse DateColAfter(toks, b, isDateCol)) Then
                    wrap.Add(x)
                End If
            End If
        Next
        For Each j In wrap.OrderByDescending(Function(k) k)
            toks.InsertRange(j + 1, {New Tok("o"c, ","), New Tok("s"c, "datetime"), New Tok("o"c, ")")})
            toks.InsertRange(j, {New Tok("i"c, "tsconv"), New Tok("o"c, "(")})
        Next
    End Sub

    Private Shared Function DateColAfter(toks As List(Of Tok), j As Integer, isDateCol As Func(Of Integer, Boolean)) As Boolean
        Do While IsName(toks, j) AndAlso IsOp(toks, j + 1, ".") : j += 2 : Loop
        Return isDateCol(j)
    End Function

    ' ---------- result column types ----------

    ''' <summary>The items of the outer SELECT list, or Nothing when the statement is no plain
    ''' SELECT or one item is a *.</summary>
    Private Shared Function SelectItems(toks As List(Of Tok)) As List(Of List(Of Tok))
        If Not IsWord(toks, 0, "SELECT") Then Return Nothing
        Dim s = 1
        If IsWord(toks, s, "DISTINCT", "ALL") Then s += 1
        Dim depth = 0
        Dim e = toks.Count
        For j = s To toks.Count - 1
            If IsOp(toks, j, "(") Then depth += 1
            If IsOp(toks, j, ")") Then depth -= 1
            If depth = 0 AndAlso IsWord(toks, j, "FROM") Then e = j : Exit For
        Next
        Dim items = SplitTop(toks.GetRange(s, e - s), Function(t) t.Kind = "o"c AndAlso t.Text = ",")
        If items.Exists(Function(it) it.Count = 0 OrElse IsOp(it, it.Count - 1, "*")) Then Return Nothing
        Return items
    End Function

    Private Shared Function HasAlias(item As List(Of Tok)) As Boolean
        Dim n = item.Count
        Return n >= 2 AndAlso IsName(item, n - 1) AndAlso Not IsWord(item, n - 1, "END") AndAlso (item(n - 2).Kind <> "o"c OrElse IsOp(item, n - 2, ")"))
    End Function

    ''' <summary>An expression's type as SQL Server gives it: CONVERT gives its target; otherwise the type of highest precedence among the
    ''' columns it names (SUM of a decimal stays decimal).</summary>
    Private Function ExprType(item As List(Of Tok), stmt As List(Of Tok)) As String
        If IsOp(item, 1, "(") Then
            If IsWord(item, 0, "tsconv") Then Return item(CloseOf(item, 1) - 1).Text
        End If
        Dim inStmt = stmt.Where(Function(t) IsNameTok(t) AndAlso Tables.ContainsKey(t.Text)).Select(Function(t) t.Text).ToList()
        Dim best As String = Nothing
        For j = 0 To item.Count - 1
            If Not IsName(item, j) OrElse IsOp(item, j + 1, "(") OrElse IsOp(item, j + 1, ".") OrElse IsWord(item, j - 1, "AS") Then Continue For
            Dim owners = If(IsOp(item, j - 1, "."), New List(Of String) From {item(j - 2).Text}, inStmt)
            For Each t In owners
                If Not Tables.ContainsKey(t) Then Continue For
                Dim col = Tables(t).Find(Function(c) String.Equals(c(0), item(j).Text, StringComparison.OrdinalIgnoreCase))
                If col IsNot Nothing AndAlso (best Is Nothing OrElse Rank(col(1)) > Rank(best)) Then best = col(1)
            Next
        Next
        If best IsNot Nothing AndAlso Regex.IsMatch(best, "^(decimal|numeric)") Then
            If IsWord(item, 0, "SUM") Then best = "decimal(38," & Scale(best) & ")"
        End If
        Return best
    End Function

    Private Shared Function IsNameTok(t As Tok) As Boolean
        Return t.Kind = "i"c OrElse t.Kind = "q"c
    End Function

    Private Shared Function Rank(type As String) As Integer
        Dim b = BaseType(type)
        Dim order = {"bit", "int", "bigint", "money", "decimal", "numeric", "float", "datetime"}
        Return Array.IndexOf(order, b)
    End Function

    ''' <summary>The type of a column of values with no declared type.</summary>
    Private Shared Function ValueType(rows As List(Of Object()), i As Integer) As String
        Dim vals = rows.Select(Function(r) r(i)).Where(Function(v) Not IsNull(v)).ToList()
        If vals.Count = 0 Then Return "int"
        If vals.All(Function(v) TypeOf v Is Long) Then Return If(vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint")
        If vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return "float"
        If vals.All(Function(v) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")) Then Return "datetime"
        Return "nvarchar"
    End Function

    Private Shared Function Converts(rows As List(Of Object()), i As Integer, type As String) As Boolean
        Try
            For Each r In rows
                If Not IsNull(r(i)) Then ToClr(r(i), type)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' ---------- values ----------

    Public Shared Function BaseType(type As String) As String
        Dim p = type.IndexOf("("c)
        Return If(p < 0, type, type.Substring(0, p)).Trim().ToLowerInvariant()
    End Function

    Public Shared Function Scale(type As String) As Integer
        Dim b = BaseType(type)
        If b.EndsWith("money") Then Return 4
        Dim m = Regex.Match(type, "\(\s*\d+\s*,\s*(\d+)\s*\)")
        Return If(m.Success, CInt(m.Groups(1).Value), 0)
    End Function

    Private Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Shared Function Iso(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    ''' <summary>A stored or given value as the T-SQL type's .NET value (Integer, Long, Boolean,
    ''' Decimal, Double, Date or String), converted as SQL Server converts it.</summary>
    Private Shared Function ToClr(v As Object, type As String) As Object
        Dim s = TryCast(v, String)
        Dim text = If(s Is Nothing, Nothing, s.Trim())
        Select Case BaseType(type)
            Case "datetime"
                If s IsNot Nothing Then Return ParseDate(s)
                Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v, Inv))
            Case "bit"
                If text IsNot Nothing Then
                    If text.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
                    If text.Equals("false", StringComparison.OrdinalIgnoreCase) OrElse text = "" Then Return False
                    Dim d As Double
                    If Not Double.TryParse(text, NumberStyles.Float, Inv, d) Then Throw ConvError(s, "bit")
                    Return d <> 0
                End If
                Return Convert.ToDouble(v, Inv) <> 0
            Case "int", "bigint"
                Dim n As Long
                If text IsNot Nothing Then
                    If text <> "" AndAlso Not Long.TryParse(text, NumberStyles.Integer, Inv, n) Then Throw ConvError(s, BaseType(type))
                Else
                    n = CLng(Math.Truncate(Convert.ToDouble(v, Inv)))
                End If
                If BaseType(type) = "bigint" Then Return n
                If n < Integer.MinValue OrElse n > Integer.MaxValue Then Throw New SqlError(8115, "Arithmetic overflow error converting expression to data type int.")
                Return CInt(n)
            Case "decimal", "numeric", "money"
                Dim d As Decimal
                If text IsNot Nothing Then
                    If Not Decimal.TryParse(text, NumberStyles.Float, Inv, d) Then Throw New SqlError(8114, "Error converting data type varchar to numeric.")
                Else
                    d = Convert.ToDecimal(v, Inv)
                End If
                ' Only the scale is applied and the precision is never checked, so 12345.678 goes
                ' into a decimal(5,2) column as 12345.68, where SQL Server raises arithmetic
                ' overflow error 8115.
                Return Math.Round(d, Scale(type), MidpointRounding.AwayFromZero) + New Decimal(0, 0, 0, False, CByte(Scale(type)))
            Case "float"
                If text IsNot Nothing Then
                    Dim d As Double
                    If text = "" Then Return 0.0
                    If Not Double.TryParse(text, NumberStyles.Float, Inv, d) Then Throw New SqlError(8114, "Error converting data type varchar to float.")
                    Return d
                End If
                Return Convert.ToDouble(v, Inv)
            Case Else
                If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
                Dim str = Convert.ToString(v, Inv)
                ' char(n) is kept padded to n; longer text is refused, bar trailing blanks.
                Dim m = Regex.Match(type, "char\((\d+)\)")
                If Not m.Success Then Return str
                Dim n = CInt(m.Groups(1).Value)
                If str.TrimEnd(" "c).Length > n Then Throw New SqlError(8152, "String or binary data would be truncated.")
                Return If(BaseType(type).EndsWith("varchar"), str.Substring(0, Math.Min(n, str.Length)), str.PadRight(n))
        End Select
    End Function

    Private Shared Function ConvError(s As String, type As String) As SqlError
        Return New SqlError(245, "Conversion failed when converting the varchar value '" & s & "' to data type " & type & ".")
    End Function

    ''' <summary>tsconv(value, 'type'): the value as stored in SQLite for a column of that type.</summary>
    Private Shared Function Conv(v As Object, type As String) As Object
        If IsNull(v) Then Return Nothing
        Dim c = ToClr(v, type)
        ' Datetimes are stored with the whole milliseconds given, so 12:00:00.001 stays .001 in
        ' the table and in comparisons. SQL Server rounds a datetime to 1/300 s on conversion,
        ' giving .000; here that rounding happens only when Row sends the value.
        If TypeOf c Is DateTime Then Return Iso(CDate(c))
        If TypeOf c Is Boolean Then Return If(CBool(c), 1L, 0L)
        If TypeOf c Is Integer Then Return CLng(c)
        If TypeOf c Is Decimal Then Return If(Decimal.Truncate(CDec(c)) = CDec(c), CObj(CLng(c)), CObj(CDbl(c)))
        Return c
    End Function

    Private Shared Function DatePart(v As Object, part As String) As Object
        If IsNull(v) Then Return Nothing
        Dim d = CDate(ToClr(v, "datetime"))
        Return CLng(If(part = "m", d.Month, d.Day))
    End Function

    ''' <summary>Date text as SQL Server reads it: year first ('2026/12/05', '1999-11-11 00:00:00')
    ''' or day first ('5/12/2026 1:04:05 PM'), with an optional time h:m[:s[:ms or .fff]] [AM|PM].</summary>
    Private Shared Function ParseDate(s As String) As DateTime
        Dim t = s.Trim()
        If t = "" Then Return New DateTime(1900, 1, 1)
        Dim y, mo, d As Integer
        Dim rest As String = ""
        ' Year-first text is always read as year, month, day. Under a British (dmy) login, SQL
        ' Server reads datetime text such as '2026-12-05 10:00' as year, day, month, which is 12
        ' May. Only the yyyymmdd form and the form with a T before the time are read the same
        ' under every language.
        Dim m = Regex.Match(t, "^(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})(?:[ T]+(.*))?$")
        If m.Success Then
            y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
            rest = m.Groups(4).Value
        Else
            m = Regex.Match(t, "^(\d{1,2})[-/.](\d{1,2})[-/.](\d{2}|\d{4})(?:\s+(.*))?$")
            If m.Success Then
                d = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : y = CInt(m.Groups(3).Value)
                If y < 100 Then y += If(y < 50, 2000, 1900)
                rest = m.Groups(4).Value
            ElseIf Regex.IsMatch(t, "^\d{8}(\s|$)") Then
                y = CInt(t.Substring(0, 4)) : mo = CInt(t.Substring(4, 2)) : d = CInt(t.Substring(6, 2))
                rest = t.Substring(8)
            ElseIf Regex.IsMatch(t, "^\d{1,2}:") Then
                y = 1900 : mo = 1 : d = 1 : rest = t
            Else
                Dim p As DateTime
                If DateTime.TryParse(t, AU, DateTimeStyles.None, p) Then Return p
                Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
            End If
        End If
        Dim ms As Double = 0
        rest = rest.Trim()
        If rest <> "" Then
            Dim tm = Regex.Match(rest, "^(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:([:.])(\d{1,3})\d*)?)?\s*([AaPp][Mm])?$")
            If Not tm.Success Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
            Dim h = CInt(tm.Groups(1).Value)
            If tm.Groups(6).Success Then
                If h > 12 Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
                h = (h Mod 12) + If(tm.Groups(6).Value.ToUpperInvariant() = "PM", 12, 0)
            End If
            Dim frac = 0
            If tm.Groups(5).Success Then frac = If(tm.Groups(4).Value = ":", CInt(tm.Groups(5).Value), CInt(tm.Groups(5).Value.PadRight(3, "0"c)))
            ms = ((h * 60 + CInt(tm.Groups(2).Value)) * 60 + If(tm.Groups(3).Success, CInt(tm.Groups(3).Value), 0)) * 1000.0 + frac
            If h > 23 OrElse CInt(tm.Groups(2).Value) > 59 Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        If y < 1753 OrElse mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(y, mo) Then
            Throw New SqlError(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.")
        End If
        Return New DateTime(y, mo, d).AddMilliseconds(ms)
    End Function

    ''' <summary>SQLite's message in SQL Server's words and number, where SQL Server has them.</summary>
    Private Function MapError(ex As SqliteException) As SqlError
        Dim msg = ex.Message
        Dim m = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        If m.Success Then msg = m.Groups(1).Value
        m = Regex.Match(msg, "^(\d+):(.*)$", RegexOptions.Singleline)
        If m.Success Then Return New SqlError(CInt(m.Groups(1).Value), m.Groups(2).Value)
        m = Regex.Match(msg, "^no such table: (?:\w+\.)?(.+)$")
        If m.Success Then Return New SqlError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "^ambiguous column name: (.+)$")
        If m.Success Then Return New SqlError(209, "Ambiguous column name '" & m.Groups(1).Value.Split("."c).Last() & "'.")
        m = Regex.Match(msg, "^no such column: (.+)$")
        If m.Success Then Return New SqlError(207, "Invalid column name '" & m.Groups(1).Value.Split("."c).Last() & "'.")
        m = Regex.Match(msg, "^NOT NULL constraint failed: (\w+)\.(\w+)$")
        If m.Success Then Return New SqlError(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & Catalog & ".dbo." & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        If Regex.IsMatch(msg, "has \d+ columns but \d+ values were supplied|\d+ values for \d+ columns") Then
            Return New SqlError(213, "Column name or number of supplied values does not match table definition.")
        End If
        m = Regex.Match(msg, "near ""(.*)"": syntax error")
        If m.Success Then Return New SqlError(102, "Incorrect syntax near '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "table ""?(\w+)""? already exists")
        If m.Success Then Return New SqlError(2714, "There is already an object named '" & m.Groups(1).Value & "' in the database.")
        Return New SqlError(50000, msg)
    End Function
End Class
