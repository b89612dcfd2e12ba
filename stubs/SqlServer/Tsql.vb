' Stand-in for SQL Server: reads T-SQL (tokens, statements, IF/BEGIN/END) and rewrites an expression or
' DML statement into SQLite's dialect (TOP, ISNULL, {fn now()}, DATEADD/DATEDIFF, NEWID, scope_identity,
' dbo. prefixes, '+' on text, COLLATE ..._CI_..., M/D/YYYY date strings).
Imports System.Text.RegularExpressions

''' <summary>
''' Source text goes through Tokenize into a flat token list, and Parse groups those tokens into
''' plain statements, IF nodes and BEGIN...END blocks. Each plain statement or condition is then
''' handed to a Translator. Translate first rewrites the flat list in Prep (names, ODBC braces, TOP
''' to LIMIT), then nests parentheses into a node tree and emits it, turning a '+' chain of text
''' into a '||' join. The Translator reads parameter and column kinds from the Session it was built
''' with, and records which parameters it used.
''' </summary>
Public Enum TK
    Word
    QIdent
    Str
    Num
    Param
    Op
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Sub New(kind As TK, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> TK.Word Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsOp(s As String) As Boolean
        Return Kind = TK.Op AndAlso Text = s
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.Word OrElse Kind = TK.QIdent
        End Get
    End Property
    ' The token as SQLite source text.
    Public Function Sql() As String
        Select Case Kind
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.QIdent : Return Q(Text)
            Case Else : Return Text
        End Select
    End Function
    Public Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
End Class

Public Class Stmt
    Public Toks As List(Of Tok)          ' a plain statement
    Public Cond As List(Of Tok)          ' IF condition
    Public Body As List(Of Stmt)         ' IF branch, or a BEGIN ... END block
    Public ElseBody As List(Of Stmt)
End Class

Public Module Tsql
    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            Dim nx = If(i + 1 < n, s(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso s(i) <> ControlChars.Lf : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) OrElse c = "["c OrElse c = """"c Then
                Dim kind = If(c = "["c OrElse c = """"c, TK.QIdent, TK.Str)
                If c = "N"c OrElse c = "n"c Then i += 1
                Dim close = If(s(i) = "["c, "]"c, s(i))
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = close Then
                        If i + 1 < n AndAlso s(i + 1) = close Then
                            sb.Append(close) : i += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                If i >= n Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                i += 1
                r.Add(New Tok(kind, sb.ToString()))
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim st = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse "_@#$".IndexOf(s(i)) >= 0) : i += 1 : End While
                r.Add(New Tok(If(c = "@"c, TK.Param, TK.Word), s.Substring(st, i - st)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim st = i
                While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                If i + 1 < n AndAlso (s(i) = "e"c OrElse s(i) = "E"c) AndAlso (Char.IsDigit(s(i + 1)) OrElse "+-".IndexOf(s(i + 1)) >= 0) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(s(i)) : i += 1 : End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(st, i - st)))
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If Array.IndexOf({"<=", ">=", "<>", "!=", "!<", "!>", "||"}, two) >= 0 Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' ---- statements -------------------------------------------------------------------------------
    Private ReadOnly Starters As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "USE", "SET", "DECLARE", "EXEC",
        "EXECUTE", "IF", "BEGIN", "PRINT", "TRUNCATE", "ELSE", "END"}

    ' Splits a batch: statements need no separator, a new one starts at a statement keyword outside
    ' brackets (UPDATE ... SET, INSERT ... SELECT, UNION SELECT, ALTER ... DROP COLUMN stay together).
    Public Function Parse(t As List(Of Tok)) As List(Of Stmt)
        Dim p = 0
        Return Block(t, p, False)
    End Function

    Private Function Block(t As List(Of Tok), ByRef p As Integer, untilEnd As Boolean) As List(Of Stmt)
        Dim list As New List(Of Stmt)
        Do
            While p < t.Count AndAlso t(p).IsOp(";") : p += 1 : End While
            If p >= t.Count Then
                If untilEnd Then Throw New SqlError(102, "Incorrect syntax near the end of the batch: END expected.")
                Exit Do
            End If
            If t(p).IsWord("END") AndAlso untilEnd Then p += 1 : Exit Do
            If t(p).IsWord("END", "ELSE") Then Throw New SqlError(156, "Incorrect syntax near the keyword '" & t(p).Text.ToUpperInvariant() & "'.")
            list.Add(Statement(t, p))
        Loop
        Return list
    End Function

    Private Function Statement(t As List(Of Tok), ByRef p As Integer) As Stmt
        If p >= t.Count Then Throw New SqlError(102, "Incorrect syntax near the end of the batch.")
        If t(p).IsWord("BEGIN") AndAlso Not (p + 1 < t.Count AndAlso t(p + 1).IsWord("TRAN", "TRANSACTION")) Then
            p += 1
            Return New Stmt With {.Body = Block(t, p, True)}
        End If
        If t(p).IsWord("IF") Then
            p += 1
            Dim s As New Stmt With {.Cond = Simple(t, p, True)}
            s.Body = New List(Of Stmt) From {Statement(t, p)}
            While p < t.Count AndAlso t(p).IsOp(";") : p += 1 : End While
            If p < t.Count AndAlso t(p).IsWord("ELSE") Then
                p += 1
                s.ElseBody = New List(Of Stmt) From {Statement(t, p)}
            End If
            Return s
        End If
        Return New Stmt With {.Toks = Simple(t, p, False)}
    End Function

    Private Function Simple(t As List(Of Tok), ByRef p As Integer, isCond As Boolean) As List(Of Tok)
        Dim st = p, depth = 0, caseDepth = 0, seenSet = False, seenValues = False
        Dim first = If(isCond, "", t(p).Text.ToUpperInvariant())
        If Not isCond Then p += 1
        While p < t.Count
            Dim k = t(p)
            If k.IsOp("(") Then
                depth += 1
            ElseIf k.IsOp(")") Then
                depth -= 1
            ElseIf k.IsWord("CASE") Then
                caseDepth += 1
            ElseIf k.IsWord("END") AndAlso caseDepth > 0 Then
                caseDepth -= 1
            ElseIf depth = 0 AndAlso caseDepth = 0 Then
                If k.IsOp(";") Then Exit While
                If k.Kind = TK.Word AndAlso Starters.Contains(k.Text) Then
                    Dim prev = t(p - 1)
                    Dim nxt = If(p + 1 < t.Count, t(p + 1), New Tok(TK.Op, ""))
                    Dim keep = False
                    Select Case k.Text.ToUpperInvariant()
                        Case "SET" : keep = first = "UPDATE" AndAlso Not seenSet
                        Case "SELECT" : keep = prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") OrElse (first = "INSERT" AndAlso Not seenValues) OrElse (first = "CREATE" AndAlso prev.IsWord("AS"))
                        Case "ALTER", "DROP" : keep = first = "ALTER" AndAlso nxt.IsWord("COLUMN", "CONSTRAINT")
                        Case "DELETE", "UPDATE" : keep = prev.IsWord("ON")
                    End Select
                    If Not keep Then Exit While
                End If
                If k.IsWord("SET") Then seenSet = True
                If k.IsWord("VALUES") Then seenValues = True
            End If
            p += 1
        End While
        Return t.GetRange(st, p - st)
    End Function

    ' Splits toks(from..until-1) at commas outside brackets.
    Public Function SplitTop(t As List(Of Tok), from As Integer, until As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok), depth = 0
        For i = from To until - 1
            If t(i).IsOp("(") Then depth += 1
            If t(i).IsOp(")") Then depth -= 1
            If depth = 0 AndAlso t(i).IsOp(",") Then
                r.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(t(i))
            End If
        Next
        If cur.Count > 0 Then r.Add(cur)
        Return r
    End Function

    Public Function CloseOf(t As List(Of Tok), open As Integer) As Integer
        Dim depth = 0
        For i = open To t.Count - 1
            If t(i).IsOp("(") Then depth += 1
            If t(i).IsOp(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax: missing ')'.")
    End Function

    Public Function RawText(t As IEnumerable(Of Tok)) As String
        Return String.Join(" ", t.Select(Function(x) x.Sql()))
    End Function

    ' ---- dates --------------------------------------------------------------------------------------
    Private ReadOnly UsDate As New Regex("^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.(\d{1,3}))?)?\s*([AaPp][Mm])?)?\s*$")

    ' "M/D/YYYY[ h:m[:s[.fff]] [AM|PM]]" as a US-English server reads it. Returns False when the text
    ' is not of that shape; throws when it is but names no real date (month 31, hour 25).
    Public Function TryUsDate(s As String, ByRef d As DateTime) As Boolean
        Dim m = UsDate.Match(s)
        If Not m.Success Then Return False
        Dim g = Function(i As Integer) If(m.Groups(i).Success, Integer.Parse(m.Groups(i).Value), 0)
        Dim mon = g(1), day = g(2), yr = g(3), hr = g(4)
        If m.Groups(8).Success Then
            If hr > 12 Then Throw New SqlError(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.")
            hr = hr Mod 12
            If m.Groups(8).Value.ToUpperInvariant() = "PM" Then hr += 12
        End If
        If mon < 1 OrElse mon > 12 OrElse yr < 1753 OrElse day < 1 OrElse day > DateTime.DaysInMonth(yr, mon) OrElse hr > 23 OrElse g(5) > 59 OrElse g(6) > 59 Then
            Throw New SqlError(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.")
        End If
        ' Milliseconds are kept exactly as written, whereas SQL Server's datetime rounds them to
        ' steps of .000, .003 or .007 seconds.
        Dim ms = If(m.Groups(7).Success, Integer.Parse(m.Groups(7).Value.PadRight(3, "0"c)), 0)
        d = New DateTime(yr, mon, day, hr, g(5), g(6), ms)
        Return True
    End Function
End Module

' Rewrites one T-SQL statement (or expression) into SQLite text. Text parameters are wrapped in
' TSDATE(), which turns an M/D/YYYY string into ISO text and leaves every other value alone, so that
' dates sent as strings compare with the stored ISO dates.
Public Class Translator
    Private ReadOnly s As Session
    Public ReadOnly UsedParams As New HashSet(Of String)
    Public UsesSysDatabases As Boolean
    ' Text values compare case-insensitively, as in a ..._CI_AS database, also where no column
    ' collation reaches the compare (ISNULL(col, '') = @p). Off for DEFAULT expressions.
    Public Ci As Boolean = True

    Private Class Node
        Public T As Tok                  ' a token, or Nothing for a bracket group
        Public Kids As List(Of Node)
    End Class

    Public Sub New(session As Session)
        s = session
    End Sub

    Public Function Translate(toks As List(Of Tok)) As String
        Dim t = Prep(toks)
        Dim p = 0
        Return EmitSeq(Tree(t, p))
    End Function

    ' Names, ODBC escapes and TOP, on the token list.
    Public Function Prep(src As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < src.Count
            Dim k = src(i)
            If k.IsOp("{") Then
                i += 1
                If i < src.Count AndAlso src(i).IsWord("fn") Then i += 1
                Continue While
            End If
            If k.IsOp("}") Then i += 1 : Continue While
            If Not k.IsName Then r.Add(k) : i += 1 : Continue While
            ' a dotted name: drop "db.dbo." / "dbo." / "db.." in front, map the catalog views
            Dim parts As New List(Of Tok) From {k}
            Dim j = i + 1
            While j + 1 < src.Count AndAlso src(j).IsOp(".")
                If src(j + 1).IsName Then
                    parts.Add(src(j + 1)) : j += 2
                ElseIf src(j + 1).IsOp(".") Then
                    parts.Add(Nothing) : j += 1
                Else
                    Exit While
                End If
            End While
            For q = parts.Count - 2 To 0 Step -1
                If parts(q) Is Nothing OrElse parts(q).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) Then
                    parts = parts.GetRange(q + 1, parts.Count - q - 1) : Exit For
                End If
            Next
            Dim full = String.Join(".", parts.Select(Function(x) x.Text)).ToLowerInvariant()
            Select Case full
                Case "information_schema.columns" : r.Add(New Tok(TK.Word, "INFORMATION_SCHEMA_COLUMNS"))
                Case "information_schema.tables" : r.Add(New Tok(TK.Word, "INFORMATION_SCHEMA_TABLES"))
                Case "sysobjects", "sys.objects", "sys.tables" : r.Add(New Tok(TK.Word, "sysobjects"))
                Case "sysdatabases", "sys.databases"
                    r.Add(New Tok(TK.Word, "sysdatabases")) : UsesSysDatabases = True
                Case Else
                    For q = 0 To parts.Count - 1
                        If q > 0 Then r.Add(New Tok(TK.Op, "."))
                        r.Add(parts(q))
                    Next
            End Select
            i = j
        End While
        ' SELECT [DISTINCT] TOP n | TOP (n)  ->  ... LIMIT n at the end of that SELECT
        For idx = r.Count - 1 To 0 Step -1
            If Not r(idx).IsWord("SELECT") Then Continue For
            Dim q = idx + 1
            If q < r.Count AndAlso r(q).IsWord("DISTINCT", "ALL") Then q += 1
            If q + 1 >= r.Count OrElse Not r(q).IsWord("TOP") Then Continue For
            Dim count = If(r(q + 1).IsOp("("), r(q + 2), r(q + 1))
            r.RemoveRange(q, If(r(q + 1).IsOp("("), 4, 2))
            If r(q).IsWord("PERCENT") Then Throw New SqlError(102, "TOP ... PERCENT is not supported by this server.")
            Dim depth = 0, e = q
            While e < r.Count
                If r(e).IsOp("(") Then depth += 1
                If r(e).IsOp(")") Then
                    If depth = 0 Then Exit While
                    depth -= 1
                End If
                e += 1
            End While
            r.InsertRange(e, {New Tok(TK.Word, "LIMIT"), count})
        Next
        Return r
    End Function

    Private Function Tree(t As List(Of Tok), ByRef p As Integer) As List(Of Node)
        Dim r As New List(Of Node)
        While p < t.Count
            If t(p).IsOp(")") Then Return r
            If t(p).IsOp("(") Then
                p += 1
                r.Add(New Node With {.Kids = Tree(t, p)})
                If p >= t.Count Then Throw New SqlError(102, "Incorrect syntax: missing ')'.")
            Else
                r.Add(New Node With {.T = t(p)})
            End If
            p += 1
        End While
        Return r
    End Function

    Private Function IsOperand(n As Node) As Boolean
        Return n.T Is Nothing OrElse n.T.Kind <> TK.Op
    End Function

    ' An operand starting at i: a call f(...), a dotted name a.b, or one token / group.
    Private Function UnitEnd(nodes As List(Of Node), i As Integer) As Integer
        Dim e = i + 1
        If nodes(i).T IsNot Nothing AndAlso nodes(i).T.IsName Then
            While e + 1 < nodes.Count AndAlso nodes(e).T IsNot Nothing AndAlso nodes(e).T.IsOp(".") AndAlso nodes(e + 1).T IsNot Nothing AndAlso nodes(e + 1).T.IsName
                e += 2
            End While
            If e < nodes.Count AndAlso nodes(e).T Is Nothing Then e += 1
        End If
        Return e
    End Function

    ' "S" text, "N" number or date, "?" unknown: decides whether '+' joins text.
    Private Function KindOf(nodes As List(Of Node), i As Integer, e As Integer) As Char
        Dim t = nodes(i).T
        If t Is Nothing Then
            Return If(nodes(i).Kids.Count = 1, KindOf(nodes(i).Kids, 0, 1), "?"c)
        End If
        Select Case t.Kind
            Case TK.Str : Return "S"c
            Case TK.Num : Return "N"c
            Case TK.Param
                Dim v = s.Lookup(t.Text)
                Return If(v Is Nothing, "?"c, If(v.Kind = "S"c, "S"c, "N"c))
            Case TK.Word, TK.QIdent
                If nodes(e - 1).T Is Nothing Then Return "?"c   ' a call
                Return s.ColumnKind(nodes(e - 1).T.Text)
        End Select
        Return "?"c
    End Function

    Private Function EmitSeq(nodes As List(Of Node)) As String
        Dim sb As New StringBuilder
        Dim i = 0
        While i < nodes.Count
            Dim t = nodes(i).T
            If t IsNot Nothing AndAlso t.IsWord("COLLATE") AndAlso i + 1 < nodes.Count AndAlso nodes(i + 1).T IsNot Nothing Then
                ' Any collation name containing _CI maps to NOCASE and every other name to BINARY,
                ' so accent sensitivity and code page are not modelled. SQLite's NOCASE also folds
                ' only ASCII letters.
                sb.Append(If(nodes(i + 1).T.Text.ToUpperInvariant().Contains("_CI"), "COLLATE NOCASE ", "COLLATE BINARY "))
                i += 2 : Continue While
            End If
            If Not IsOperand(nodes(i)) Then
                sb.Append(t.Text).Append(" "c) : i += 1 : Continue While
            End If
            Dim units As New List(Of Tuple(Of Integer, Integer))
            Dim e = UnitEnd(nodes, i)
            units.Add(Tuple.Create(i, e))
            While e + 1 < nodes.Count AndAlso nodes(e).T IsNot Nothing AndAlso nodes(e).T.IsOp("+") AndAlso IsOperand(nodes(e + 1)) AndAlso
                  Not (nodes(e + 1).T IsNot Nothing AndAlso nodes(e + 1).T.Kind = TK.Word AndAlso IsKeyword(nodes(e + 1).T))
                Dim e2 = UnitEnd(nodes, e + 1)
                units.Add(Tuple.Create(e + 1, e2))
                e = e2
            End While
            If units.Count > 1 Then
                Dim kinds = units.Select(Function(u) KindOf(nodes, u.Item1, u.Item2)).ToList()
                If kinds.Contains("S"c) AndAlso Not kinds.Contains("N"c) Then
                    sb.Append("TSDATE(").Append(String.Join(" || ", units.Select(Function(u) EmitUnit(nodes, u.Item1, u.Item2, True)))).Append(If(Ci, ") COLLATE NOCASE ", ") "))
                Else
                    ' A '+' chain that mixes text and numbers is emitted as SQLite '+', which
                    ' treats non-numeric text as 0. SQL Server instead converts the text to a
                    ' number and raises a conversion error when it is not one.
                    sb.Append(String.Join(" + ", units.Select(Function(u) EmitUnit(nodes, u.Item1, u.Item2, False)))).Append(" "c)
                End If
            Else
                sb.Append(EmitUnit(nodes, i, e, False)).Append(" "c)
            End If
            i = e
        End While
        Return sb.ToString().TrimEnd()
    End Function

    Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "IN", "IS", "NULL", "LIKE", "BETWEEN", "ORDER", "GROUP",
        "BY", "HAVING", "AS", "ON", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "SET", "VALUES", "INTO", "CASE",
        "WHEN", "THEN", "ELSE", "END", "DISTINCT", "EXISTS", "UNION", "ALL", "LIMIT", "ASC", "DESC"}

    Private Function IsKeyword(t As Tok) As Boolean
        Return t.Kind = TK.Word AndAlso Keywords.Contains(t.Text)
    End Function

    Private Function EmitUnit(nodes As List(Of Node), i As Integer, e As Integer, inChain As Boolean) As String
        Dim t = nodes(i).T
        If t Is Nothing Then Return "(" & EmitSeq(nodes(i).Kids) & ")"
        If t.Kind = TK.Word AndAlso e = i + 2 AndAlso nodes(i + 1).T Is Nothing AndAlso Not IsKeyword(t) Then
            Return EmitCall(t.Text, nodes(i + 1).Kids)
        End If
        If e > i + 1 Then
            Dim sb As New StringBuilder
            For q = i To e - 1
                sb.Append(If(nodes(q).T Is Nothing, "(" & EmitSeq(nodes(q).Kids) & ")", nodes(q).T.Sql()))
            Next
            Return sb.ToString()
        End If
        Select Case t.Kind
            Case TK.Param
                ' @@IDENTITY maps to the same last_insert_rowid() as SCOPE_IDENTITY() does below.
                ' In SQL Server the two differ when a trigger inserts into a table with an
                ' identity column.
                If t.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then Return "last_insert_rowid()"
                If t.Text.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase) Then Return "changes()"
                UsedParams.Add(t.Text)
                Dim v = s.Lookup(t.Text)
                If inChain OrElse v Is Nothing OrElse v.Kind <> "S"c Then Return t.Text
                Return "TSDATE(" & t.Text & ")" & If(Ci, " COLLATE NOCASE", "")
            Case TK.Str
                Dim d As DateTime
                Try
                    If TryUsDate(t.Text, d) Then Return "'" & Values.Iso(d) & "'"
                Catch ex As SqlError
                End Try
                Return t.Sql() & If(Ci AndAlso Not inChain, " COLLATE NOCASE", "")
            Case Else
                Return t.Sql()
        End Select
    End Function

    Private Function EmitCall(name As String, args As List(Of Node)) As String
        Dim parts = SplitArgs(args)
        Select Case name.ToLowerInvariant()
            Case "isnull"
                If parts.Count = 2 AndAlso parts(1).Count = 1 AndAlso parts(1)(0).T IsNot Nothing AndAlso parts(1)(0).T.Kind = TK.Str Then
                    Dim num As Double
                    Dim txt = parts(1)(0).T.Text.Trim()
                    If txt <> "" AndAlso Double.TryParse(txt, NumberStyles.Float, CultureInfo.InvariantCulture, num) Then
                        Return "IFNULL(" & EmitSeq(parts(0)) & ", " & txt & ")"
                    End If
                End If
                ' SQLite's IFNULL returns the replacement value with its own type. SQL Server's
                ' ISNULL converts the replacement to the type and length of the first argument,
                ' which can truncate text.
                Return "IFNULL(" & EmitSeq(args) & ")"
            Case "now", "getdate", "current_timestamp" : Return "TSNOW()"
            Case "newid" : Return "TSNEWID()"
            Case "scope_identity" : Return "last_insert_rowid()"
            Case "len" : Return "length(rtrim(" & EmitSeq(args) & "))"
            Case "datediff", "dateadd"
                If parts.Count <> 3 OrElse parts(0).Count <> 1 OrElse parts(0)(0).T Is Nothing Then Throw New SqlError(174, "The " & name & " function requires 3 argument(s).")
                Return "TS" & name.ToUpperInvariant() & "('" & parts(0)(0).T.Text.ToLowerInvariant() & "', " & EmitSeq(parts(1)) & ", " & EmitSeq(parts(2)) & ")"
            Case Else
                Return name & "(" & EmitSeq(args) & ")"
        End Select
    End Function

    Private Function SplitArgs(nodes As List(Of Node)) As List(Of List(Of Node))
        Dim r As New List(Of List(Of Node)) From {New List(Of Node)}
        For Each n In nodes
            If n.T IsNot Nothing AndAlso n.T.IsOp(",") Then
                r.Add(New List(Of Node))
            Else
                r(r.Count - 1).Add(n)
            End If
        Next
        Return r
    End Function
End Class
