' Stand-in for SQL Server: runs a batch's statements against SQLite files (one file per database in the
' data folder; master lists them). CREATE TABLE / ALTER TABLE / CREATE DATABASE / USE / DECLARE / SET / IF
' are handled here; other statements go to SQLite after Translator has rewritten them.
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

Public Enum ColType
    Int
    BigInt
    Float
    DateTime
    NVarChar
    NVarCharMax
    VarBinary
End Enum

Public Module Engine
    Public DataDir As String
    Public ReadOnly Lock As New Object

    Public Function DbPath(name As String) As String
        Return Path.Combine(DataDir, name & ".db")
    End Function

    ' The database's name as its file spells it, or Nothing.
    Public Function FindDb(name As String) As String
        If name.Equals("master", StringComparison.OrdinalIgnoreCase) Then Return "master"
        For Each f In Directory.GetFiles(DataDir, "*.db")
            Dim n = Path.GetFileNameWithoutExtension(f)
            If n.Equals(name, StringComparison.OrdinalIgnoreCase) Then Return n
        Next
        Return Nothing
    End Function

    Public Function AllDbs() As List(Of String)
        Dim r As New List(Of String) From {"master"}
        For Each f In Directory.GetFiles(DataDir, "*.db").OrderBy(Function(x) File.GetCreationTimeUtc(x))
            Dim n = Path.GetFileNameWithoutExtension(f)
            If Not n.Equals("master", StringComparison.OrdinalIgnoreCase) Then r.Add(n)
        Next
        Return r
    End Function
End Module

' Value conversions between SQLite values (Long, Double, String, Byte()) and SQL Server types.
Public Module Values
    Private ReadOnly IsoRx As New Regex("^\d{4}-\d{2}-\d{2}([ T]\d{2}:\d{2}(:\d{2}(\.\d{1,7})?)?)?$")
    Private ReadOnly IsoFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
                                               "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm"}
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Function Iso(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    Public Function IsIsoDate(s As String) As Boolean
        Return IsoRx.IsMatch(s)
    End Function

    Public Function ToDate(v As Object) As DateTime?
        If TypeOf v Is DateTime Then Return CType(v, DateTime)
        If TypeOf v IsNot String Then Return Nothing
        Dim s = CStr(v).Trim()
        If s = "" Then Return New DateTime(1900, 1, 1)
        Dim d As DateTime
        If IsoRx.IsMatch(s) AndAlso DateTime.TryParseExact(s, IsoFormats, Inv, DateTimeStyles.None, d) Then Return d
        Try
            If TryUsDate(s, d) Then Return d
        Catch ex As SqlError
        End Try
        Return Nothing
    End Function

    Public Function TryLong(v As Object, ByRef r As Long) As Boolean
        If TypeOf v Is Long Then r = CLng(v) : Return True
        If TypeOf v Is Double Then
            Dim d = CDbl(v)
            If d = Math.Floor(d) AndAlso Math.Abs(d) < 9.2E+18 Then r = CLng(d) : Return True
            Return False
        End If
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            If s = "" Then r = 0 : Return True
            Return Long.TryParse(s, NumberStyles.Integer, Inv, r)
        End If
        Return False
    End Function

    Public Function TryDouble(v As Object, ByRef r As Double) As Boolean
        If TypeOf v Is Long OrElse TypeOf v Is Double Then r = CDbl(v) : Return True
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            If s = "" Then r = 0 : Return True
            Return Double.TryParse(s, NumberStyles.Float, Inv, r)
        End If
        Return False
    End Function

    Public Function ToLong(v As Object) As Long
        Dim r As Long
        TryLong(v, r)
        Return r
    End Function

    Public Function ToDouble(v As Object) As Double
        Dim r As Double
        TryDouble(v, r)
        Return r
    End Function

    Public Function ToText(v As Object) As String
        ' A float becomes its round-trip text here. SQL Server's default float-to-varchar
        ' conversion keeps only six significant digits.
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
        ' Binary becomes 0x-prefixed hex text. SQL Server's default conversion keeps the raw bytes
        ' as characters instead.
        If TypeOf v Is Byte() Then Return "0x" & Convert.ToHexString(CType(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    ' "S" text, "N" number, "D" date, "?" unknown, from a declared column type.
    Public Function KindOfType(type As String) As Char
        Dim t = If(type, "").ToLowerInvariant()
        If t = "" Then Return "?"c
        If t.Contains("char") OrElse t.Contains("text") OrElse t.Contains("uniqueidentifier") OrElse t.Contains("xml") OrElse t = "sysname" Then Return "S"c
        If t.Contains("date") OrElse t.Contains("time") Then Return "D"c
        Return "N"c
    End Function

    ' The wire type of a result column: its declared type where every value fits it, else one
    ' that fits the values (ISO date text goes out as datetime).
    Public Function TypeFor(decl As String, rows As List(Of Object()), col As Integer) As ColType
        If decl IsNot Nothing AndAlso Array.IndexOf({"INTEGER", "REAL", "TEXT", "BLOB", ""}, decl) < 0 Then
            Dim b = decl.ToLowerInvariant()
            If b.IndexOf("("c) >= 0 Then b = b.Substring(0, b.IndexOf("("c))
            Dim ct As ColType? = Nothing
            Select Case KindOfType(b)
                Case "S"c : ct = If(b.EndsWith("max") OrElse b.Contains("text") OrElse b = "xml", ColType.NVarCharMax, ColType.NVarChar)
                ' Every date or time type, including date and time, goes out as datetime.
                Case "D"c : ct = ColType.DateTime
                Case "N"c
                    If b.Contains("binary") OrElse b = "image" Then
                        ct = ColType.VarBinary
                    ElseIf b.Contains("int") OrElse b = "bit" Then
                        ' bit, tinyint and smallint columns go out as int, because no bit or
                        ' small-integer wire type is offered.
                        ct = If(b = "bigint", ColType.BigInt, ColType.Int)
                    ElseIf b <> "sql_variant" Then
                        ' decimal, numeric, money and real columns go out as float, so readers get
                        ' a double rather than a decimal.
                        ct = ColType.Float
                    End If
            End Select
            If ct.HasValue AndAlso rows.All(Function(r) Fits(ct.Value, r(col))) Then
                If ct.Value = ColType.NVarChar AndAlso rows.Any(Function(r) r(col) IsNot Nothing AndAlso ToText(r(col)).Length > 4000) Then Return ColType.NVarCharMax
                Return ct.Value
            End If
        End If
        Dim hasInt = False, hasReal = False, hasText = False, hasBlob = False, allDates = True, big = False, longest = 0
        For Each r In rows
            Dim v = r(col)
            If v Is Nothing Then Continue For
            If TypeOf v Is Long Then
                hasInt = True
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                hasReal = True
            ElseIf TypeOf v Is Byte() Then
                hasBlob = True
            Else
                hasText = True
                longest = Math.Max(longest, CStr(v).Length)
                If Not IsoRx.IsMatch(CStr(v)) Then allDates = False
            End If
        Next
        If hasBlob AndAlso Not (hasInt OrElse hasReal OrElse hasText) Then Return ColType.VarBinary
        If hasText AndAlso allDates AndAlso Not (hasInt OrElse hasReal OrElse hasBlob) Then Return ColType.DateTime
        If hasText OrElse hasBlob Then Return If(longest > 4000 OrElse hasBlob, ColType.NVarCharMax, ColType.NVarChar)
        If hasReal Then Return ColType.Float
        If hasInt Then Return If(big, ColType.BigInt, ColType.Int)
        Return ColType.NVarChar
    End Function

    Private Function Fits(ct As ColType, v As Object) As Boolean
        If v Is Nothing Then Return True
        Dim l As Long, d As Double
        Select Case ct
            Case ColType.Int : Return TryLong(v, l) AndAlso l >= Integer.MinValue AndAlso l <= Integer.MaxValue
            Case ColType.BigInt : Return TryLong(v, l)
            Case ColType.Float : Return TryDouble(v, d)
            Case ColType.DateTime : Return ToDate(v).HasValue
            Case ColType.VarBinary : Return TypeOf v Is Byte()
            Case Else : Return TypeOf v IsNot Byte()
        End Select
    End Function

    ' A value assigned to a variable or column of the given type (SET @dt = '1/31/2011').
    Public Function ConvertTo(type As String, v As Object) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return Nothing
        Select Case KindOfType(type)
            Case "D"c
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim(), d As DateTime
                    If TryUsDate(s, d) Then Return Iso(d)
                    Dim parsed = ToDate(s)
                    If parsed.HasValue Then Return Iso(parsed.Value)
                End If
                Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
            Case "N"c
                Dim l As Long, d As Double
                ' Any integer fits. There is no range check for int, smallint or tinyint, where
                ' SQL Server raises an overflow. A bit also keeps the value given (5 stays 5),
                ' where SQL Server stores 1.
                If type.ToLowerInvariant().Contains("int") OrElse type.ToLowerInvariant() = "bit" Then
                    If TryLong(v, l) Then Return l
                    Throw New SqlError(245, "Conversion failed when converting the varchar value '" & ToText(v) & "' to data type int.")
                End If
                ' decimal, numeric and money variables hold a double with no rounding to a scale,
                ' since DECLARE dropped the parentheses.
                If TryDouble(v, d) Then Return d
                Throw New SqlError(8114, "Error converting data type varchar to " & type & ".")
            Case Else
                ' Text is kept at full length. SQL Server cuts a value assigned to a varchar(n)
                ' variable down to n characters, but DECLARE dropped the length here.
                Return ToText(v)
        End Select
    End Function

    ' SQLite functions behind the translated T-SQL.
    Public Function TsDate(v As Object) As Object
        If TypeOf v Is String Then
            Dim d As DateTime
            Try
                If TryUsDate(CStr(v), d) Then Return Iso(d)
            Catch ex As SqlError
            End Try
        End If
        Return v
    End Function

    Public Function DateAdd(part As String, n As Object, v As Object) As Object
        Dim d = ToDate(v)
        ' A date that can't be read gives NULL here, where SQL Server raises a conversion error.
        If Not d.HasValue OrElse n Is Nothing OrElse n Is DBNull.Value Then Return Nothing
        ' CInt rounds, so a count of 1.7 adds 2 units here, where SQL Server truncates it to 1.
        Dim k = CInt(ToDouble(n))
        Select Case part
            Case "year", "yy", "yyyy" : Return Iso(d.Value.AddYears(k))
            Case "quarter", "qq", "q" : Return Iso(d.Value.AddMonths(3 * k))
            Case "month", "mm", "m" : Return Iso(d.Value.AddMonths(k))
            Case "week", "wk", "ww" : Return Iso(d.Value.AddDays(7 * k))
            Case "day", "dd", "d", "dayofyear", "dy", "y", "weekday", "dw" : Return Iso(d.Value.AddDays(k))
            Case "hour", "hh" : Return Iso(d.Value.AddHours(k))
            Case "minute", "mi", "n" : Return Iso(d.Value.AddMinutes(k))
            Case "second", "ss", "s" : Return Iso(d.Value.AddSeconds(k))
            Case "millisecond", "ms" : Return Iso(d.Value.AddMilliseconds(k))
        End Select
        ' Parts that SQL Server also accepts, such as microsecond and nanosecond, end up here too.
        Throw New Exception("'" & part & "' is not a recognized dateadd option.")
    End Function

    ' Counts the boundaries crossed, as SQL Server does.
    Public Function DateDiff(part As String, a As Object, b As Object) As Object
        ' Returns a bigint with no overflow check. SQL Server's DATEDIFF returns int and fails
        ' once the count passes that range, for example milliseconds across about 25 days.
        Dim x = ToDate(a), y = ToDate(b)
        If Not x.HasValue OrElse Not y.HasValue Then Return Nothing
        Dim p = x.Value, q = y.Value
        Dim per = Function(size As Long) Math.Floor(q.Ticks / CDbl(size)) - Math.Floor(p.Ticks / CDbl(size))
        Select Case part
            Case "year", "yy", "yyyy" : Return CLng(q.Year - p.Year)
            Case "quarter", "qq", "q" : Return CLng((q.Year * 4 + (q.Month - 1) \ 3) - (p.Year * 4 + (p.Month - 1) \ 3))
            Case "month", "mm", "m" : Return CLng((q.Year * 12 + q.Month) - (p.Year * 12 + p.Month))
            Case "day", "dd", "d", "dayofyear", "dy", "y" : Return CLng((q.Date - p.Date).TotalDays)
            Case "week", "wk", "ww" : Return CLng((q.Date.AddDays(-q.DayOfWeek) - p.Date.AddDays(-p.DayOfWeek)).TotalDays / 7)
            Case "hour", "hh" : Return CLng(per(TimeSpan.TicksPerHour))
            Case "minute", "mi", "n" : Return CLng(per(TimeSpan.TicksPerMinute))
            Case "second", "ss", "s" : Return CLng(per(TimeSpan.TicksPerSecond))
            Case "millisecond", "ms" : Return CLng(per(TimeSpan.TicksPerMillisecond))
        End Select
        ' weekday (dw) ends up here, though SQL Server's DATEDIFF accepts it.
        Throw New Exception("'" & part & "' is not a recognized datediff option.")
    End Function
End Module

Public Class Session
    Implements IDisposable
    Public Db As String, LoginDb As String
    Private conn As SqliteConnection
    Private params As New Dictionary(Of String, PVal)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly vars As New Dictionary(Of String, PVal)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly varTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private colKinds As Dictionary(Of String, Char)
    Private noCount As Boolean
    Private current As String = ""

    Public Sub Open(name As String)
        Dim canon = FindDb(name)
        If canon Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim c As New SqliteConnection("Data Source=" & DbPath(canon) & ";Pooling=False")
        c.Open()
        c.CreateFunction(Of Object, Object)("TSDATE", AddressOf TsDate, True)
        c.CreateFunction(Of Object)("TSNOW", Function() Iso(DateTime.Now), False)
        c.CreateFunction(Of Object)("TSNEWID", Function() Guid.NewGuid().ToString().ToUpperInvariant(), False)
        c.CreateFunction(Of String, Object, Object, Object)("TSDATEADD", AddressOf Values.DateAdd, True)
        c.CreateFunction(Of String, Object, Object, Object)("TSDATEDIFF", AddressOf Values.DateDiff, True)
        Dim notSys = " AND name NOT LIKE 'sqlite!_%' ESCAPE '!'"
        Dim q = "'" & canon.Replace("'", "''") & "'"
        Using cmd = c.CreateCommand()
            ' These catalog views list only tables, all in schema dbo. INFORMATION_SCHEMA_COLUMNS
            ' has no length, precision or collation columns, sysobjects holds no views, procedures
            ' or constraints, and sysdatabases has only three columns.
            cmd.CommandText = "PRAGMA journal_mode = WAL;" &
                "CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT " & q & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, 'BASE TABLE' AS TABLE_TYPE FROM main.sqlite_master WHERE type = 'table'" & notSys & ";" &
                "CREATE TEMP VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT " & q & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, p.dflt_value AS COLUMN_DEFAULT, CASE p.""notnull"" WHEN 0 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE, replace(lower(CASE WHEN instr(p.type, '(') > 0 THEN substr(p.type, 1, instr(p.type, '(') - 1) ELSE p.type END), 'integer', 'int') AS DATA_TYPE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite!_%' ESCAPE '!';" &
                "CREATE TEMP VIEW sysobjects AS SELECT name COLLATE NOCASE AS name, rowid AS id, 'U' AS xtype, 'U' AS type FROM main.sqlite_master WHERE type = 'table'" & notSys & ";" &
                "CREATE TEMP TABLE sysdatabases (name nvarchar(128) COLLATE NOCASE, dbid int, filename nvarchar(260));"
            cmd.ExecuteNonQuery()
        End Using
        conn?.Dispose()
        conn = c : Db = canon : colKinds = Nothing
    End Sub

    ' A pooled connection handed out again: back to the login's database, no variables.
    Public Sub Reset()
        vars.Clear() : varTypes.Clear() : noCount = False
        If Db <> LoginDb Then Open(LoginDb)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conn?.Dispose()
    End Sub

    Public Function Lookup(name As String) As PVal
        Dim v As PVal = Nothing
        If params.TryGetValue(name, v) OrElse vars.TryGetValue(name, v) Then Return v
        Return Nothing
    End Function

    ' Kind of a column name across this database's tables ("?" if unknown or mixed).
    Public Function ColumnKind(name As String) As Char
        If colKinds Is Nothing Then
            colKinds = New Dictionary(Of String, Char)(StringComparer.OrdinalIgnoreCase)
            For Each r In Query("SELECT p.name, p.type FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table'")
                Dim k = KindOfType(CStr(r(1)))
                Dim old As Char
                colKinds(CStr(r(0))) = If(colKinds.TryGetValue(CStr(r(0)), old) AndAlso old <> k, "?"c, k)
            Next
        End If
        Dim v As Char
        Return If(colKinds.TryGetValue(name, v), v, "?"c)
    End Function

    Public Sub RunBatch(sql As String, ps As Dictionary(Of String, PVal), w As TdsWriter)
        params = ps
        Try
            RunList(Parse(Tokenize(sql)), w)
            w.Done(0, 0, 0)
        Catch ex As SqlError
            Console.Error.WriteLine("error " & ex.Number & ": " & ex.Message & vbLf & "  in: " & current.Replace(vbCr, "").Replace(vbLf, " "))
            w.Error(ex.Number, 16, ex.Message)
            w.Done(2, 0, 0)
        Catch ex As Exception
            Console.Error.WriteLine("failed: " & ex.ToString() & vbLf & "  in: " & current)
            w.Error(50000, 16, ex.Message)
            w.Done(2, 0, 0)
        End Try
        vars.Clear() : varTypes.Clear()
    End Sub

    Private Sub RunList(stmts As List(Of Stmt), w As TdsWriter)
        For Each s In stmts
            If s.Cond IsNot Nothing Then
                Dim tr As New Translator(Me)
                current = "IF " & RawText(s.Cond)
                Dim cond = "SELECT CASE WHEN " & tr.Translate(s.Cond) & " THEN 1 ELSE 0 END"
                If tr.UsesSysDatabases Then FillSysDatabases()
                If ToLong(Query(cond, tr.UsedParams)(0)(0)) = 1 Then
                    RunList(s.Body, w)
                ElseIf s.ElseBody IsNot Nothing Then
                    RunList(s.ElseBody, w)
                End If
            ElseIf s.Body IsNot Nothing Then
                RunList(s.Body, w)
            ElseIf s.Toks.Count > 0 Then
                current = RawText(s.Toks)
                RunOne(s.Toks, w)
            End If
        Next
    End Sub

    Private Sub RunOne(t As List(Of Tok), w As TdsWriter)
        Dim verb = t(0).Text.ToUpperInvariant()
        Dim nxt = If(t.Count > 1, t(1), New Tok(TK.Op, ""))
        Select Case verb
            Case "USE"
                Dim old = Db
                Open(nxt.Text)
                w.EnvChange(1, Db, old)
                w.Done(1, 0, 0)
            Case "SET"
                If nxt.Kind = TK.Param Then
                    If t.Count < 4 OrElse Not t(2).IsOp("=") Then Throw New SqlError(102, "Incorrect syntax near '" & nxt.Text & "'.")
                    Assign(nxt.Text, Eval(t.GetRange(3, t.Count - 3)))
                ElseIf nxt.IsWord("NOCOUNT") Then
                    noCount = t.Count > 2 AndAlso t(2).IsWord("ON")
                End If
                ' SET options other than NOCOUNT, such as DATEFORMAT or ANSI_NULLS, are accepted
                ' and ignored.
                w.Done(1, 0, 0)
            Case "DECLARE"
                DeclareVars(t)
                w.Done(1, 0, 0)
            Case "PRINT"
                ' PRINT sends nothing. SQL Server returns the printed text to the client as an
                ' informational message.
                w.Done(1, 0, 0)
            Case "EXEC", "EXECUTE"
                Dim name = t.Skip(1).TakeWhile(Function(x) x.IsName OrElse x.IsOp(".")).Where(Function(x) x.IsName).LastOrDefault()
                ' sp_dbcmptlevel is the only procedure accepted, and it changes nothing. Any other
                ' EXEC fails with 2812.
                If name Is Nothing OrElse Not name.Text.Equals("sp_dbcmptlevel", StringComparison.OrdinalIgnoreCase) Then
                    Throw New SqlError(2812, "Could not find stored procedure '" & If(name?.Text, "") & "'.")
                End If
                w.Done(1, 0, 0)
            Case "CREATE"
                If nxt.IsWord("DATABASE") Then
                    ' Any ON, LOG ON or COLLATE clauses after the name are ignored.
                    CreateDatabase(t(2).Text)
                    w.Done(1, 0, 0)
                ElseIf nxt.IsWord("TABLE") Then
                    CreateTable(t, w)
                Else
                    Exec(t, w)
                End If
                colKinds = Nothing
            Case "ALTER"
                If Not nxt.IsWord("TABLE") Then Throw New SqlError(102, "Incorrect syntax near '" & nxt.Text & "'.")
                AlterTable(t)
                colKinds = Nothing
                w.Done(1, 0, 0)
            Case "DROP"
                Exec(t, w)
                colKinds = Nothing
            Case "UPDATE"
                Exec(If(nxt.IsWord("TOP"), UpdateTop(t), t), w)
            Case Else
                Exec(t, w)
        End Select
    End Sub

    Private Sub Exec(t As List(Of Tok), w As TdsWriter)
        Dim tr As New Translator(Me)
        Dim sql = tr.Translate(t)
        If tr.UsesSysDatabases Then FillSysDatabases()
        Send(sql, tr.UsedParams, t(0).Text.ToUpperInvariant(), w)
    End Sub

    ' Runs one SQLite statement and writes its result set or row count.
    Private Sub Send(sql As String, used As IEnumerable(Of String), verb As String, w As TdsWriter)
        Dim names As New List(Of String), decls As New List(Of String), affected As Integer
        Dim rows = Query(sql, used, names, decls, affected)
        If names.Count > 0 Then
            Dim types = Enumerable.Range(0, names.Count).Select(Function(i) TypeFor(decls(i), rows, i)).ToArray()
            w.Result(names, types, rows)
            w.Done(If(noCount, 1, &H11), &HC1, rows.Count)
        Else
            Dim cmd = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, verb)
            If cmd >= 0 AndAlso Not noCount Then
                w.Done(&H11, &HC3 + cmd, affected)
            Else
                w.Done(1, 0, 0)
            End If
        End If
    End Sub

    Public Function Query(sql As String, Optional used As IEnumerable(Of String) = Nothing) As List(Of Object())
        Return Query(sql, used, New List(Of String), New List(Of String), 0)
    End Function

    Private Function Query(sql As String, used As IEnumerable(Of String), names As List(Of String), decls As List(Of String), ByRef affected As Integer) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            For Each name In If(used, Enumerable.Empty(Of String)())
                Dim v = Lookup(name)
                If v Is Nothing Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
                cmd.Parameters.AddWithValue(name, If(v.Value, DBNull.Value))
            Next
            Try
                Using rd = cmd.ExecuteReader()
                    For i = 0 To rd.FieldCount - 1
                        names.Add(rd.GetName(i))
                        Dim decl As String = Nothing
                        Try
                            decl = rd.GetDataTypeName(i)
                        Catch ex As Exception
                        End Try
                        decls.Add(decl)
                    Next
                    While rd.Read()
                        Dim row(rd.FieldCount - 1) As Object
                        For i = 0 To rd.FieldCount - 1
                            Dim v = rd.GetValue(i)
                            row(i) = If(v Is DBNull.Value, Nothing, v)
                        Next
                        rows.Add(row)
                    End While
                    affected = rd.RecordsAffected
                End Using
            Catch ex As SqliteException
                Console.Error.WriteLine("SQLite said: " & ex.Message & vbLf & "  for: " & sql.Replace(vbLf, " "))
                Throw MapError(ex.Message)
            End Try
        End Using
        Return rows
    End Function

    ' SQLite's message as the SQL Server error the code would get.
    Private Function MapError(msg As String) As SqlError
        Dim m = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Dim text = If(m.Success, m.Groups(1).Value, msg)
        Dim g = Function(p As String) Regex.Match(text, p)
        Dim x = g("^no such table: (?:\w+\.)?(.+)$")
        If x.Success Then Return New SqlError(208, "Invalid object name '" & x.Groups(1).Value & "'.")
        x = g("^no such column: ""?(?:[^ ""]+\.)?([^ ""]+)")
        If x.Success Then Return New SqlError(207, "Invalid column name '" & x.Groups(1).Value & "'.")
        x = g("^table ""?(.+?)""? already exists$")
        If x.Success Then Return New SqlError(2714, "There is already an object named '" & x.Groups(1).Value & "' in the database.")
        x = g("^duplicate column name: (.+)$")
        If x.Success Then Return New SqlError(2705, "Column names in each table must be unique. Column name '" & x.Groups(1).Value & "' is specified more than once.")
        x = g("^near ""(.+)"": syntax error$")
        If x.Success Then Return New SqlError(102, "Incorrect syntax near '" & x.Groups(1).Value & "'.")
        ' Any other SQLite failure keeps its SQLite text under number 50000, where SQL Server
        ' would raise its own number and message.
        Return New SqlError(50000, text)
    End Function

    Private Sub NonQuery(sql As String)
        Query(sql)
    End Sub

    Private Function Eval(expr As List(Of Tok)) As Object
        Dim tr As New Translator(Me)
        Dim sql = "SELECT " & tr.Translate(expr)
        If tr.UsesSysDatabases Then FillSysDatabases()
        Return Query(sql, tr.UsedParams)(0)(0)
    End Function

    Private Sub FillSysDatabases()
        Dim sb As New StringBuilder("DELETE FROM temp.sysdatabases;")
        Dim id = 0
        For Each n In AllDbs()
            ' Ids run 1, 5, 6, ... in the files' creation order. Unlike SQL Server, there are no
            ' rows for tempdb, model or msdb.
            id = If(id = 0, 1, If(id < 5, 5, id + 1))
            sb.Append("INSERT INTO temp.sysdatabases VALUES ('" & n.Replace("'", "''") & "', " & id & ", '" & DbPath(n).Replace("'", "''") & "');")
        Next
        NonQuery(sb.ToString())
    End Sub

    ' DECLARE @a type [= expr] [, @b type ...]
    Private Sub DeclareVars(t As List(Of Tok))
        Dim i = 1
        While i < t.Count
            Dim name = t(i).Text
            i += 1
            If i < t.Count AndAlso t(i).IsWord("AS") Then i += 1
            If i >= t.Count Then Throw New SqlError(102, "Incorrect syntax near '" & name & "'.")
            Dim type = t(i).Text.ToLowerInvariant()
            i += 1
            If i < t.Count AndAlso t(i).IsOp("(") Then i = CloseOf(t, i) + 1
            varTypes(name) = type
            vars(name) = New PVal(Nothing, KindOfType(type))
            If i < t.Count AndAlso t(i).IsOp("=") Then
                Dim e = i + 1, depth = 0
                While e < t.Count AndAlso Not (depth = 0 AndAlso t(e).IsOp(","))
                    If t(e).IsOp("(") Then depth += 1
                    If t(e).IsOp(")") Then depth -= 1
                    e += 1
                End While
                Assign(name, Eval(t.GetRange(i + 1, e - i - 1)))
                i = e
            End If
            If i < t.Count AndAlso t(i).IsOp(",") Then i += 1
        End While
    End Sub

    Private Sub Assign(name As String, value As Object)
        Dim type As String = Nothing
        If Not varTypes.TryGetValue(name, type) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        Dim k = KindOfType(type)
        vars(name) = New PVal(ConvertTo(type, value), If(k = "?"c, "N"c, k))
    End Sub

    Private Sub CreateDatabase(name As String)
        If name.IndexOfAny({"/"c, "\"c, ":"c, ChrW(0)}) >= 0 OrElse name.StartsWith(".") Then Throw New SqlError(102, "Incorrect syntax near '" & name & "'.")
        SyncLock Lock
            If FindDb(name) IsNot Nothing Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
            Using c As New SqliteConnection("Data Source=" & DbPath(name) & ";Pooling=False")
                c.Open()
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "PRAGMA journal_mode = WAL"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

    ' ---- tables ------------------------------------------------------------------------------------
    Private Class ColDef
        Public Name As String, Type As String = "sql_variant", Identity As Boolean, Seed As Long = 1
        Public NotNull As Boolean, Pk As Boolean, Unique As Boolean, WithValues As Boolean, DefaultSql As String
        Public Function Text(withDefault As Boolean) As String
            ' An identity column becomes the table's primary key and takes explicit values in
            ' INSERT. SQL Server enforces no uniqueness on an identity and rejects explicit values
            ' unless IDENTITY_INSERT is on.
            If Identity Then Return Tok.Q(Name) & " INTEGER PRIMARY KEY AUTOINCREMENT"
            Dim s = Tok.Q(Name) & " " & Type
            ' SQLite's NOCASE folds only ASCII letters and counts trailing spaces. A _CI_AS
            ' collation also folds the case of non-ASCII letters and ignores trailing spaces in
            ' comparisons.
            If KindOfType(Type) = "S"c Then s &= " COLLATE NOCASE"    ' the database is ..._CI_AS
            If NotNull Then s &= " NOT NULL"
            If Pk Then s &= " PRIMARY KEY"
            If Unique Then s &= " UNIQUE"
            If withDefault AndAlso DefaultSql IsNot Nothing Then s &= " DEFAULT (" & DefaultSql & ")"
            Return s
        End Function
    End Class

    ' [name] [type](n) [IDENTITY(seed,1)] [NOT] NULL [CONSTRAINT x] [DEFAULT (expr)] [COLLATE x] ...
    Private Function ColumnDef(it As List(Of Tok), tr As Translator) As ColDef
        Dim c As New ColDef With {.Name = it(0).Text}
        Dim i = 1
        If i < it.Count AndAlso it(i).IsName AndAlso Not it(i).IsWord("IDENTITY", "NOT", "NULL", "CONSTRAINT", "DEFAULT", "COLLATE", "PRIMARY", "UNIQUE") Then
            c.Type = it(i).Text.ToLowerInvariant()
            i += 1
            If i < it.Count AndAlso it(i).IsOp("(") Then
                Dim e = CloseOf(it, i)
                Dim args = String.Join("", it.GetRange(i + 1, e - i - 1).Select(Function(x) x.Text))
                c.Type &= If(args.Equals("max", StringComparison.OrdinalIgnoreCase), "max", "(" & args & ")")
                i = e + 1
            End If
        End If
        While i < it.Count
            Dim k = it(i)
            If k.IsWord("IDENTITY") Then
                c.Identity = True
                i += 1
                If i < it.Count AndAlso it(i).IsOp("(") Then
                    ' Only the seed is read. The increment is ignored, so each new identity is one
                    ' above the last.
                    c.Seed = Long.Parse(it(i + 1).Text)
                    i = CloseOf(it, i) + 1
                End If
            ElseIf k.IsWord("NOT") AndAlso i + 1 < it.Count AndAlso it(i + 1).IsWord("NULL") Then
                c.NotNull = True : i += 2
            ElseIf k.IsWord("CONSTRAINT", "COLLATE") Then
                ' A COLLATE clause is skipped, so a text column with a case-sensitive collation
                ' still gets NOCASE.
                i += 2
            ElseIf k.IsWord("DEFAULT") AndAlso i + 1 < it.Count Then
                Dim st = i + 1, e = i + 2
                If it(st).IsOp("(") Then
                    e = CloseOf(it, st) + 1
                ElseIf it(st).IsOp("-") OrElse it(st).IsOp("+") Then
                    e = st + 2
                ElseIf e < it.Count AndAlso it(e).IsOp("(") Then
                    e = CloseOf(it, e) + 1
                End If
                c.DefaultSql = tr.Translate(it.GetRange(st, e - st))
                i = e
            ElseIf k.IsWord("PRIMARY") Then
                c.Pk = True : i += 2
            ElseIf k.IsWord("UNIQUE") Then
                c.Unique = True : i += 1
            ElseIf k.IsWord("WITH") AndAlso i + 1 < it.Count AndAlso it(i + 1).IsWord("VALUES") Then
                c.WithValues = True : i += 2
            Else
                i += 1      ' NULL, CLUSTERED, ROWGUIDCOL, ...
            End If
        End While
        Return c
    End Function

    ' CREATE TABLE name (columns, constraints) [ON [PRIMARY]] [TEXTIMAGE_ON [PRIMARY]]
    Private Sub CreateTable(src As List(Of Tok), w As TdsWriter)
        Dim tr As New Translator(Me) With {.Ci = False}
        Dim t = tr.Prep(src)
        Dim name = t(2).Text
        If t.Count < 4 OrElse Not t(3).IsOp("(") Then Throw New SqlError(102, "Incorrect syntax near '" & name & "'.")
        Dim close = CloseOf(t, 3)
        Dim defs As New List(Of String)
        Dim identity As String = Nothing, seed As Long = 1
        For Each item In SplitTop(t, 4, close)
            If item(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                Dim k = If(item(0).IsWord("CONSTRAINT"), 2, 0)
                Dim g = item.FindIndex(Function(x) x.IsOp("("))
                If k < item.Count AndAlso item(k).IsWord("PRIMARY", "UNIQUE") AndAlso g > 0 Then
                    Dim cols = item.GetRange(g + 1, CloseOf(item, g) - g - 1).Where(Function(x) x.IsName AndAlso Not x.IsWord("ASC", "DESC")).Select(Function(x) x.Text).ToList()
                    Dim isIdentityKey = item(k).IsWord("PRIMARY") AndAlso cols.Count = 1 AndAlso identity IsNot Nothing AndAlso cols(0).Equals(identity, StringComparison.OrdinalIgnoreCase)
                    If Not isIdentityKey Then defs.Add(If(item(k).IsWord("PRIMARY"), "PRIMARY KEY (", "UNIQUE (") & String.Join(", ", cols.Select(AddressOf Tok.Q)) & ")")
                End If
                Continue For       ' foreign keys and checks are not kept
            End If
            Dim c = ColumnDef(item, tr)
            If c.Identity Then identity = c.Name : seed = c.Seed
            defs.Add(c.Text(True))
        Next
        Send("CREATE TABLE " & Tok.Q(name) & " (" & vbLf & "  " & String.Join("," & vbLf & "  ", defs) & vbLf & ")", Nothing, "CREATE", w)
        If identity IsNot Nothing AndAlso seed <> 1 Then
            NonQuery("INSERT INTO sqlite_sequence (name, seq) VALUES ('" & name.Replace("'", "''") & "', " & (seed - 1) & ")")
        End If
    End Sub

    ' ALTER TABLE t ADD col type ... | ADD CONSTRAINT x DEFAULT (v) FOR col | DROP COLUMN a, b | ALTER COLUMN col type
    Private Sub AlterTable(src As List(Of Tok))
        Dim tr As New Translator(Me) With {.Ci = False}
        Dim t = tr.Prep(src)
        Dim table = t(2).Text
        Dim verb = If(t.Count > 4, t(3).Text.ToUpperInvariant(), "")
        If verb = "ADD" Then
            For Each it In SplitTop(t, 4, t.Count)
                If it(0).IsWord("CONSTRAINT") AndAlso it.Count > 2 AndAlso it(2).IsWord("DEFAULT") Then
                    Dim f = it.FindIndex(Function(x) x.IsWord("FOR"))
                    If f < 0 OrElse f + 1 >= it.Count Then Throw New SqlError(102, "Incorrect syntax near 'DEFAULT'.")
                    Dim expr = tr.Translate(it.GetRange(3, f - 3))
                    EditColumn(table, it(f + 1).Text, Function(old) WithoutDefault(old) & " DEFAULT (" & expr & ")")
                ElseIf it(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                    ' keys and checks are not kept
                Else
                    Dim c = ColumnDef(it, tr)
                    ' SQL Server leaves existing rows NULL in a new nullable column with a default
                    Dim later = c.DefaultSql IsNot Nothing AndAlso Not c.NotNull AndAlso Not c.WithValues
                    NonQuery("ALTER TABLE " & Tok.Q(table) & " ADD COLUMN " & c.Text(Not later))
                    If later Then EditColumn(table, c.Name, Function(old) RawText(old) & " DEFAULT (" & c.DefaultSql & ")")
                End If
            Next
        ElseIf verb = "DROP" AndAlso t(4).IsWord("COLUMN") Then
            For Each it In SplitTop(t, 5, t.Count)
                ' A column that has a default is dropped as well. SQL Server refuses until that
                ' column's default constraint is dropped.
                NonQuery("ALTER TABLE " & Tok.Q(table) & " DROP COLUMN " & Tok.Q(it(0).Text))
            Next
        ElseIf verb = "DROP" AndAlso t(4).IsWord("CONSTRAINT") Then
            ' defaults and keys are not kept by name
        ElseIf verb = "ALTER" AndAlso t(4).IsWord("COLUMN") Then
            ' Only the column's text in the schema changes. Existing values are not converted to
            ' the new type, where SQL Server converts them or fails, and a new NOT NULL is not
            ' checked against rows that hold NULL.
            Dim c = ColumnDef(t.GetRange(5, t.Count - 5), tr)
            EditColumn(table, c.Name, Function(old) c.Text(False) & DefaultOf(old))
        Else
            Throw New SqlError(102, "Incorrect syntax near '" & verb & "'.")
        End If
    End Sub

    Private Shared Function DefaultEnd(old As List(Of Tok), i As Integer) As Integer
        If i + 1 >= old.Count Then Return old.Count
        If old(i + 1).IsOp("(") Then Return CloseOf(old, i + 1) + 1
        If old(i + 1).IsOp("-") Then Return i + 3
        Return i + 2
    End Function

    Private Shared Function WithoutDefault(old As List(Of Tok)) As String
        Dim i = old.FindIndex(Function(x) x.IsWord("DEFAULT"))
        If i < 0 Then Return RawText(old)
        Return RawText(old.Take(i).Concat(old.Skip(DefaultEnd(old, i))))
    End Function

    Private Shared Function DefaultOf(old As List(Of Tok)) As String
        Dim i = old.FindIndex(Function(x) x.IsWord("DEFAULT"))
        If i < 0 Then Return ""
        Return " " & RawText(old.GetRange(i, DefaultEnd(old, i) - i))
    End Function

    ' Rewrites one column of a table's stored CREATE TABLE text (SQLite's documented way to change a
    ' column's default: writable_schema plus a new schema_version).
    Private Sub EditColumn(table As String, col As String, change As Func(Of List(Of Tok), String))
        Dim found = Query("SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = '" & table.Replace("'", "''") & "' COLLATE NOCASE")
        If found.Count = 0 Then Throw New SqlError(4902, "Cannot find the object """ & table & """ because it does not exist or you do not have permissions.")
        Dim t = Tokenize(CStr(found(0)(1)))
        Dim open = t.FindIndex(Function(x) x.IsOp("("))
        Dim items As New List(Of String), hit = False
        For Each it In SplitTop(t, open + 1, CloseOf(t, open))
            If it(0).IsName AndAlso it(0).Text.Equals(col, StringComparison.OrdinalIgnoreCase) Then
                items.Add(change(it)) : hit = True
            Else
                items.Add(RawText(it))
            End If
        Next
        If Not hit Then Throw New SqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & col & "' does not exist in table '" & table & "'.")
        Dim name = CStr(found(0)(0))
        Dim sql = "CREATE TABLE " & Tok.Q(name) & " (" & vbLf & "  " & String.Join("," & vbLf & "  ", items) & vbLf & ")"
        ' rows older than the column read its default from the schema: give them their own value first
        NonQuery("UPDATE " & Tok.Q(name) & " SET " & Tok.Q(col) & " = " & Tok.Q(col))
        Dim version = ToLong(Query("PRAGMA schema_version")(0)(0))
        NonQuery("BEGIN; PRAGMA writable_schema = ON; UPDATE sqlite_master SET sql = '" & sql.Replace("'", "''") & "' WHERE type = 'table' AND name = '" & name.Replace("'", "''") &
                 "'; PRAGMA schema_version = " & (version + 1) & "; PRAGMA writable_schema = OFF; COMMIT;")
    End Sub

    ' UPDATE TOP (n) t SET ... [WHERE c]  ->  UPDATE t SET ... WHERE rowid IN (SELECT rowid FROM t [WHERE c] LIMIT n)
    Private Function UpdateTop(t As List(Of Tok)) As List(Of Tok)
        Dim paren = t(2).IsOp("(")
        Dim n = If(paren, t(3), t(2))
        Dim k = If(paren, 5, 3)
        Dim setAt = t.FindIndex(k, Function(x) x.IsWord("SET"))
        If setAt < 0 Then Throw New SqlError(102, "Incorrect syntax near 'TOP'.")
        Dim whereAt = -1, depth = 0
        For i = setAt To t.Count - 1
            If t(i).IsOp("(") Then depth += 1
            If t(i).IsOp(")") Then depth -= 1
            If depth = 0 AndAlso t(i).IsWord("WHERE") Then whereAt = i : Exit For
        Next
        Dim tbl = t.GetRange(k, setAt - k)
        Dim w = Function(s As String) New Tok(TK.Word, s)
        Dim r As New List(Of Tok) From {t(0)}
        r.AddRange(t.GetRange(k, If(whereAt < 0, t.Count, whereAt) - k))
        r.AddRange({w("WHERE"), w("rowid"), w("IN"), New Tok(TK.Op, "("), w("SELECT"), w("rowid"), w("FROM")})
        r.AddRange(tbl)
        If whereAt >= 0 Then r.AddRange(t.GetRange(whereAt, t.Count - whereAt))
        r.AddRange({w("LIMIT"), n, New Tok(TK.Op, ")")})
        Return r
    End Function
End Class
