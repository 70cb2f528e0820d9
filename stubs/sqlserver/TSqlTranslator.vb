' Stand-in for SQL Server: turns the T-SQL the program (and DataSet\script.sql) sends into SQLite SQL, and supplies the T-SQL functions SQLite lacks.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Module TSqlTranslator
    Private Enum TokKind
        Blank   ' white space and comments
        Str     ' '...' (an N prefix is dropped)
        Name    ' [name] or "name"
        Word    ' identifier or keyword
        Num
        Var     ' @name, @@name
        Sym     ' operators and punctuation
    End Enum

    Private Class Tok
        Public Kind As TokKind
        Public Text As String
        Public Done As Boolean      ' made by the translator: not rewritten again
        Public IsText As Boolean    ' a function whose result is text (for + to ||)

        Public Sub New(kind As TokKind, text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub

        Public Function IsWord(ParamArray words As String()) As Boolean
            If Kind <> TokKind.Word Then Return False
            For Each w In words
                If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Function IsSym(s As String) As Boolean
            Return Kind = TokKind.Sym AndAlso Text = s
        End Function

        ''' <summary>The name without [ ] or " ".</summary>
        Public ReadOnly Property Bare As String
            Get
                If Kind = TokKind.Name Then Return Text.Substring(1, Text.Length - 2)
                Return Text
            End Get
        End Property
    End Class

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly OdbcLiteral As New Regex("\G\{\s*(?:d|t|ts)\s*N?('(?:[^']|'')*')\s*\}", RegexOptions.IgnoreCase)
    Private ReadOnly OdbcFunction As New Regex("\G\{\s*fn\s+", RegexOptions.IgnoreCase)

    ' Words that end an operand when + is judged (see PlusToConcat).
    Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "CASE", "WHEN", "THEN", "ELSE", "END", "AS", "ON", "LIKE", "IN",
        "IS", "BETWEEN", "ORDER", "GROUP", "BY", "HAVING", "SET", "VALUES", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER",
        "CROSS", "FULL", "UNION", "ALL", "DISTINCT", "LIMIT", "OFFSET", "ASC", "DESC", "OVER", "PARTITION", "INTO",
        "INSERT", "UPDATE", "DELETE", "EXISTS", "WITH", "COLLATE", "ESCAPE", "ROWS", "RANGE", "DEFAULT", "CHECK",
        "CREATE", "TABLE", "VIEW", "REFERENCES", "IF", "EXCEPT", "INTERSECT"}

    ' Functions (after renaming) whose result is text.
    Private ReadOnly TextFunctions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "tsql_left", "tsql_right", "tsql_stuff", "tsql_parsename", "tsql_format", "tsql_concat", "substr", "substring",
        "ltrim", "rtrim", "trim", "replace", "upper", "lower", "string_agg", "group_concat"}

    ' Statements that start a new statement in a batch written without ';'.
    Private ReadOnly StatementWords As String() = {"INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "TRUNCATE", "IF"}
    Private ReadOnly SetOptions As String() = {"ANSI_NULLS", "QUOTED_IDENTIFIER", "NOCOUNT", "ANSI_PADDING", "ANSI_WARNINGS",
        "ARITHABORT", "IDENTITY_INSERT", "XACT_ABORT", "DATEFORMAT", "CONCAT_NULL_YIELDS_NULL", "NUMERIC_ROUNDABORT",
        "TRANSACTION", "LANGUAGE", "DATEFIRST"}

    ''' <summary>
    ''' Turns one T-SQL batch (no GO) into SQLite SQL text (several statements may be separated by ;).
    ''' columnsOf gives a table's column names (for a trigger's inserted and deleted rows).
    ''' </summary>
    Public Function Translate(sql As String, columnsOf As Func(Of String, List(Of String))) As String
        Dim parts As New List(Of String)
        Dim all = Tokenize(sql)
        Dim f = NextSig(all, -1)
        ' CREATE TRIGGER stands alone in its batch.
        If f >= 0 AndAlso all(f).IsWord("CREATE") AndAlso IsWordAt(all, NextSig(all, f), "TRIGGER") Then Return TranslateCreateTrigger(all, f, columnsOf)
        For Each stmt In SplitStatements(all)
            Dim s = TranslateStatement(stmt)
            If s.Trim() <> "" Then parts.Add(s)
        Next
        Return String.Join(";" & vbLf, parts)
    End Function

    ' ---------------------------------------------------------------- tokens

    Private Function Tokenize(sql As String) As List(Of Tok)
        Dim list As New List(Of Tok)
        Dim n = sql.Length
        Dim i = 0
        Dim fnBraces = 0
        While i < n
            Dim c = sql(i)
            Dim start = i
            Dim nx = If(i + 1 < n, sql(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                While i < n AndAlso Char.IsWhiteSpace(sql(i))
                    i += 1
                End While
                list.Add(New Tok(TokKind.Blank, sql.Substring(start, i - start)))
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso sql(i) <> ChrW(10)
                    i += 1
                End While
                list.Add(New Tok(TokKind.Blank, sql.Substring(start, i - start)))
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
                list.Add(New Tok(TokKind.Blank, sql.Substring(start, i - start)))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                If c <> "'"c Then i += 1
                Dim s = i
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            i += 1
                        Else
                            Exit While
                        End If
                    End If
                    i += 1
                End While
                i = Math.Min(i + 1, n)
                list.Add(New Tok(TokKind.Str, sql.Substring(s, i - s)))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            i += 1
                        Else
                            Exit While
                        End If
                    End If
                    i += 1
                End While
                i = Math.Min(i + 1, n)
                list.Add(New Tok(TokKind.Name, sql.Substring(start, i - start)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c)
                    i += 1
                End While
                list.Add(New Tok(TokKind.Word, sql.Substring(start, i - start)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c)
                    i += 1
                End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i))
                        i += 1
                    End While
                End If
                list.Add(New Tok(TokKind.Num, sql.Substring(start, i - start)))
            ElseIf c = "@"c Then
                i += 1
                If i < n AndAlso sql(i) = "@"c Then i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c)
                    i += 1
                End While
                list.Add(New Tok(TokKind.Var, sql.Substring(start, i - start)))
            ElseIf c = "{"c AndAlso OdbcLiteral.Match(sql, i).Success Then
                ' {d 'yyyy-MM-dd'}, {ts '...'}: the quoted text alone
                Dim m = OdbcLiteral.Match(sql, i)
                list.Add(New Tok(TokKind.Str, m.Groups(1).Value))
                i += m.Length
            ElseIf c = "{"c AndAlso OdbcFunction.Match(sql, i).Success Then
                ' {fn name(...)}: the call alone
                i += OdbcFunction.Match(sql, i).Length
                fnBraces += 1
            ElseIf c = "}"c AndAlso fnBraces > 0 Then
                fnBraces -= 1
                i += 1
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" Then
                    list.Add(New Tok(TokKind.Sym, two))
                    i += 2
                ElseIf two = "!<" OrElse two = "!>" Then
                    list.Add(New Tok(TokKind.Sym, If(two = "!<", ">=", "<=")))
                    i += 2
                Else
                    list.Add(New Tok(TokKind.Sym, c.ToString()))
                    i += 1
                End If
            End If
        End While
        Return list
    End Function

    ''' <summary>Tokens for text the translator writes; they are not rewritten again.</summary>
    Private Function Made(text As String, Optional isText As Boolean = False) As List(Of Tok)
        Dim list = Tokenize(text)
        For Each x In list
            x.Done = True
        Next
        If isText AndAlso list.Count > 0 Then list(0).IsText = True
        Return list
    End Function

    Private Function Render(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each x In t
            sb.Append(x.Text)
        Next
        Return sb.ToString()
    End Function

    Private Function NextSig(t As List(Of Tok), i As Integer) As Integer
        Dim j = i + 1
        While j < t.Count AndAlso t(j).Kind = TokKind.Blank
            j += 1
        End While
        Return If(j < t.Count, j, -1)
    End Function

    Private Function PrevSig(t As List(Of Tok), i As Integer) As Integer
        Dim j = i - 1
        While j >= 0 AndAlso t(j).Kind = TokKind.Blank
            j -= 1
        End While
        Return j
    End Function

    Private Function IsWordAt(t As List(Of Tok), i As Integer, ParamArray words As String()) As Boolean
        Return i >= 0 AndAlso i < t.Count AndAlso t(i).IsWord(words)
    End Function

    Private Function IsSymAt(t As List(Of Tok), i As Integer, s As String) As Boolean
        Return i >= 0 AndAlso i < t.Count AndAlso t(i).IsSym(s)
    End Function

    ''' <summary>Index of the ')' that closes the '(' at open (the last token when unbalanced).</summary>
    Private Function CloseOf(t As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For j = open To t.Count - 1
            If t(j).IsSym("(") Then d += 1
            If t(j).IsSym(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    ''' <summary>The comma-separated parts between open and close, as [start, end) pairs.</summary>
    Private Function SplitArgs(t As List(Of Tok), open As Integer, close As Integer) As List(Of Integer())
        Dim parts As New List(Of Integer())
        Dim s = open + 1
        Dim d = 0
        For j = open + 1 To close - 1
            If t(j).IsSym("(") Then d += 1
            If t(j).IsSym(")") Then d -= 1
            If d = 0 AndAlso t(j).IsSym(",") Then
                parts.Add({s, j})
                s = j + 1
            End If
        Next
        parts.Add({s, close})
        Return parts
    End Function

    Private Function Slice(t As List(Of Tok), a As Integer, b As Integer) As List(Of Tok)
        Return t.GetRange(a, Math.Max(0, b - a))
    End Function

    Private Function Trimmed(t As List(Of Tok)) As List(Of Tok)
        Dim a = 0, b = t.Count
        While a < b AndAlso t(a).Kind = TokKind.Blank
            a += 1
        End While
        While b > a AndAlso t(b - 1).Kind = TokKind.Blank
            b -= 1
        End While
        Return t.GetRange(a, b - a)
    End Function

    ' ---------------------------------------------------------------- statements

    ''' <summary>
    ''' Splits at ';' and, for scripts written without ';', before a statement word at the outer level
    ''' (CREATE, INSERT, ..., SET options, a second SELECT). After WITH or an IF guard the next verb
    ''' belongs to it.
    ''' </summary>
    Private Function SplitStatements(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        Dim first As Tok = Nothing
        Dim verbPending = False
        Dim sawValues = False
        For i = 0 To t.Count - 1
            Dim x = t(i)
            If x.IsSym("(") Then depth += 1
            If x.IsSym(")") Then depth -= 1
            If depth = 0 AndAlso x.IsSym(";") Then
                result.Add(cur)
                cur = New List(Of Tok)
                first = Nothing
                sawValues = False
                Continue For
            End If
            If depth = 0 AndAlso x.IsWord("VALUES") Then sawValues = True
            If depth = 0 AndAlso x.Kind = TokKind.Word Then
                If first Is Nothing Then
                    first = x
                    verbPending = x.IsWord("WITH", "IF")
                ElseIf verbPending AndAlso x.IsWord("SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "TRUNCATE") Then
                    verbPending = False
                Else
                    Dim p = PrevSig(t, i)
                    Dim starts = x.IsWord(StatementWords) AndAlso Not IsWordAt(t, p, "ON", "FOR", "AFTER", "OF", "INSTEAD", "OR", "TABLE", "VIEW", "INDEX", "EXISTS", "NOT")
                    If first.IsWord("ALTER") AndAlso x.IsWord("DROP", "ALTER") Then starts = False
                    If x.IsWord("SET") AndAlso IsWordAt(t, NextSig(t, i), SetOptions) AndAlso Not IsSymAt(t, NextSig(t, NextSig(t, i)), "=") Then starts = True
                    ' a SELECT not joined by UNION and the like, and not the source of INSERT ... SELECT
                    If x.IsWord("SELECT") AndAlso Not IsWordAt(t, p, "UNION", "ALL", "EXCEPT", "INTERSECT", "AS") AndAlso
                       Not (first.IsWord("INSERT") AndAlso Not sawValues) Then starts = True
                    If starts Then
                        result.Add(cur)
                        cur = New List(Of Tok)
                        first = x
                        sawValues = False
                        verbPending = x.IsWord("IF")
                    End If
                End If
            End If
            cur.Add(x)
        Next
        result.Add(cur)
        Return result
    End Function

    Private Function TranslateStatement(t As List(Of Tok)) As String
        While t.Count > 0 AndAlso t(t.Count - 1).Kind = TokKind.Blank
            t.RemoveAt(t.Count - 1)
        End While
        DropSchema(t)
        Dim f = NextSig(t, -1)
        If f < 0 Then Return ""
        Dim w2 = NextSig(t, f)
        Dim w3 = NextSig(t, w2)

        ' SET ANSI_NULLS ON, SET NOCOUNT ON, ...: nothing to do in SQLite.
        If t(f).IsWord("SET") Then Return ""
        If t(f).IsWord("TRUNCATE") AndAlso IsWordAt(t, w2, "TABLE") Then
            ' DELETE FROM leaves the AUTOINCREMENT counter in sqlite_sequence as it was, so new
            ' rows keep numbering after the removed ones. SQL Server's TRUNCATE TABLE resets the
            ' identity seed.
            t(f).Text = "DELETE"
            t(w2).Text = "FROM"
            Return Render(t)
        End If
        If t(f).IsWord("IF") Then Return TranslateIf(t, f)
        If t(f).IsWord("CREATE") AndAlso IsWordAt(t, w2, "TABLE") Then Return TranslateCreateTable(t, w2)
        If t(f).IsWord("CREATE") AndAlso IsWordAt(t, w2, "UNIQUE", "CLUSTERED", "NONCLUSTERED", "INDEX") Then Return TranslateCreateIndex(t, f)
        If (t(f).IsWord("CREATE") AndAlso (IsWordAt(t, w2, "VIEW") OrElse (IsWordAt(t, w2, "OR") AndAlso IsWordAt(t, NextSig(t, w3), "VIEW")))) OrElse
           (t(f).IsWord("ALTER") AndAlso IsWordAt(t, w2, "VIEW")) Then Return TranslateCreateView(t, f)

        TranslateExpr(t)
        Return Render(t)
    End Function

    ''' <summary>Drops the dbo. schema prefix: [dbo].[x] and dbo.x become [x] and x.</summary>
    Private Sub DropSchema(t As List(Of Tok))
        Dim i = 0
        While i < t.Count - 1
            If (t(i).Kind = TokKind.Word OrElse t(i).Kind = TokKind.Name) AndAlso t(i).Bare.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso t(i + 1).IsSym(".") Then
                t.RemoveRange(i, 2)
            Else
                i += 1
            End If
        End While
    End Sub

    ''' <summary>Queries and data statements: functions, TOP, [alias] = expr, and + between strings.</summary>
    Private Sub TranslateExpr(t As List(Of Tok))
        RewriteFunctions(t)
        FixSelects(t)
        PlusToConcat(t, 0, t.Count)
        NoCaseOperands(t)
    End Sub

    ''' <summary>
    ''' A string literal or parameter compared with =, &lt;&gt;, &lt; ... gets COLLATE NOCASE, so the
    ''' comparison ignores case like SQL Server's default collation even when the other side is an
    ''' expression (Coalesce(col, '')) that loses the column's NOCASE. Numbers are not affected.
    ''' </summary>
    Private Sub NoCaseOperands(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            Dim x = t(i)
            If x.Kind = TokKind.Sym AndAlso (x.Text = "=" OrElse x.Text = "<>" OrElse x.Text = "!=" OrElse x.Text = "<" OrElse x.Text = ">" OrElse x.Text = "<=" OrElse x.Text = ">=") Then
                For Each j In {NextSig(t, i), PrevSig(t, i)}
                    If j >= 0 AndAlso (t(j).Kind = TokKind.Str OrElse t(j).Kind = TokKind.Var) AndAlso Not IsWordAt(t, NextSig(t, j), "COLLATE") Then
                        ' Trailing spaces stay significant in these SQLite comparisons, so 'a '
                        ' does not equal 'a'. SQL Server ignores trailing spaces when comparing
                        ' with = and <>.
                        t.InsertRange(j + 1, Made(" COLLATE NOCASE"))
                        If j < i Then i += 4
                    End If
                Next
            End If
            i += 1
        End While
    End Sub

    ' ---------------------------------------------------------------- functions

    Private Sub RewriteFunctions(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            Dim x = t(i)
            If x.Done Then
                i += 1
                Continue While
            End If
            If x.Kind = TokKind.Var Then
                If x.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                    t.RemoveAt(i)
                    t.InsertRange(i, Made("last_insert_rowid()"))
                ElseIf x.Text.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase) Then
                    t.RemoveAt(i)
                    ' changes() counts only the rows changed by the last INSERT, UPDATE or DELETE.
                    ' SQL Server's @@ROWCOUNT also reports the rows a SELECT returned.
                    t.InsertRange(i, Made("changes()"))
                End If
            ElseIf x.Kind = TokKind.Word Then
                Dim o = NextSig(t, i)
                If x.IsWord("CURRENT_TIMESTAMP") Then
                    t.RemoveAt(i)
                    t.InsertRange(i, Made("datetime('now','localtime')"))
                ElseIf IsSymAt(t, o, "(") Then
                    Dim c = CloseOf(t, o)
                    Dim name = x.Text.ToUpperInvariant()
                    Select Case name
                        Case "ISNULL"
                            x.Text = "ifnull"
                        Case "LEN", "LEFT", "RIGHT", "CHARINDEX", "STUFF", "PARSENAME", "FORMAT", "CONCAT", "YEAR", "MONTH", "DAY"
                            x.Text = "tsql_" & name.ToLowerInvariant()
                            x.IsText = TextFunctions.Contains(x.Text)
                        Case "DATEADD", "DATEDIFF"
                            x.Text = "tsql_" & name.ToLowerInvariant()
                            Dim a = NextSig(t, o)
                            If a >= 0 AndAlso (t(a).Kind = TokKind.Word OrElse t(a).Kind = TokKind.Name) Then
                                t(a) = New Tok(TokKind.Str, "'" & t(a).Bare.ToLowerInvariant() & "'")
                            End If
                        Case "GETDATE", "SYSDATETIME"
                            t.RemoveRange(i, c - i + 1)
                            t.InsertRange(i, Made("datetime('now','localtime')"))
                        Case "SCOPE_IDENTITY"
                            x.Text = "last_insert_rowid"
                        Case "CAST"
                            ' CAST(x AS type): the last AS at the outer level of the parentheses
                            Dim asAt = -1
                            Dim d = 0
                            For j = o + 1 To c - 1
                                If t(j).IsSym("(") Then d += 1
                                If t(j).IsSym(")") Then d -= 1
                                If d = 0 AndAlso t(j).IsWord("AS") Then asAt = j
                            Next
                            If asAt > 0 Then
                                Dim repl = ConvertTokens(Slice(t, o + 1, asAt), Slice(t, asAt + 1, c), Nothing)
                                t.RemoveRange(i, c - i + 1)
                                t.InsertRange(i, repl)
                                Continue While
                            End If
                        Case "CONVERT"
                            Dim args = SplitArgs(t, o, c)
                            If args.Count >= 2 Then
                                Dim style = If(args.Count > 2, Slice(t, args(2)(0), args(2)(1)), Nothing)
                                Dim repl = ConvertTokens(Slice(t, args(1)(0), args(1)(1)), Slice(t, args(0)(0), args(0)(1)), style)
                                t.RemoveRange(i, c - i + 1)
                                t.InsertRange(i, repl)
                                Continue While
                            End If
                        Case "STRING_AGG"
                            ' STRING_AGG(x, sep) WITHIN GROUP (ORDER BY ...) -> string_agg(x, sep ORDER BY ...)
                            x.Text = "string_agg"
                            x.IsText = True
                            Dim w = NextSig(t, c)
                            Dim g = NextSig(t, w)
                            Dim p = NextSig(t, g)
                            If IsWordAt(t, w, "WITHIN") AndAlso IsWordAt(t, g, "GROUP") AndAlso IsSymAt(t, p, "(") Then
                                Dim pc = CloseOf(t, p)
                                Dim order = Slice(t, p + 1, pc)
                                t.RemoveRange(c + 1, pc - c)
                                order.Insert(0, New Tok(TokKind.Blank, " "))
                                t.InsertRange(c, order)
                            End If
                    End Select
                End If
            End If
            i += 1
        End While
    End Sub

    ''' <summary>
    ''' CAST(expr AS type) and CONVERT(type, expr[, style]) for SQLite: text, integer and real casts,
    ''' round() for DECIMAL(p,s), and tsql_convert for dates and styled text.
    ''' </summary>
    Private Function ConvertTokens(expr As List(Of Tok), typeToks As List(Of Tok), style As List(Of Tok)) As List(Of Tok)
        typeToks = Trimmed(typeToks)
        Dim typeName = If(typeToks.Count > 0, typeToks(0).Bare.ToUpperInvariant(), "")
        Dim nums As New List(Of String)
        For Each x In typeToks
            If x.Kind = TokKind.Num Then nums.Add(x.Text)
        Next
        Dim r As New List(Of Tok)
        Dim hasStyle = style IsNot Nothing AndAlso Trimmed(style).Count > 0
        Select Case typeName
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME", "XML", "UNIQUEIDENTIFIER"
                ' tsql_convert writes whole floats without ".0" and dates in the style's pattern
                If nums.Count > 0 Then r.AddRange(Made("substr(", True))
                r.AddRange(Made("tsql_convert('text', ", True))
                r.AddRange(expr)
                If hasStyle Then
                    r.AddRange(Made(", "))
                    r.AddRange(style)
                End If
                r.AddRange(Made(")"))
                If nums.Count > 0 Then r.AddRange(Made(", 1, " & nums(0) & ")"))
            Case "INT", "BIGINT", "SMALLINT", "TINYINT", "INTEGER"
                r.AddRange(Made("CAST("))
                r.AddRange(expr)
                ' SQLite's CAST to INTEGER reads only the leading digits of text like '12abc' and
                ' turns other text into 0. SQL Server raises a conversion error for both.
                r.AddRange(Made(" AS INTEGER)"))
            Case "BIT"
                r.AddRange(Made("(CAST("))
                r.AddRange(expr)
                ' SQLite reads the text 'true' as REAL 0, so this gives 0. SQL Server's CAST to
                ' BIT turns 'TRUE' into 1.
                r.AddRange(Made(" AS REAL) <> 0)"))
            Case "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY"
                Dim scale = If(typeName.EndsWith("MONEY"), "4", If(nums.Count > 1, nums(1), "0"))
                r.AddRange(Made("round(CAST("))
                r.AddRange(expr)
                ' The result is a binary floating-point REAL rounded to the scale. SQL Server
                ' gives an exact decimal, so sums of these values can differ in the last digits.
                r.AddRange(Made(" AS REAL), " & scale & ")"))
            Case "FLOAT", "REAL"
                r.AddRange(Made("CAST("))
                r.AddRange(expr)
                r.AddRange(Made(" AS REAL)"))
            Case "DATE", "DATETIME", "DATETIME2", "SMALLDATETIME", "TIME"
                Dim kind = If(typeName = "DATE" OrElse typeName = "TIME", typeName.ToLowerInvariant(), "datetime")
                r.AddRange(Made("tsql_convert('" & kind & "', "))
                r.AddRange(expr)
                If hasStyle Then
                    r.AddRange(Made(", "))
                    r.AddRange(style)
                End If
                r.AddRange(Made(")"))
            Case Else
                r.AddRange(Made("CAST("))
                r.AddRange(expr)
                r.AddRange(Made(" AS "))
                r.AddRange(typeToks)
                r.AddRange(Made(")"))
        End Select
        Return r
    End Function

    ' ---------------------------------------------------------------- SELECT: TOP and [alias] = expr

    Private Sub FixSelects(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            If t(i).IsWord("SELECT") Then
                Dim j = NextSig(t, i)
                If IsWordAt(t, j, "DISTINCT", "ALL") Then j = NextSig(t, j)
                If IsWordAt(t, j, "TOP") Then MoveTop(t, j)
                FixAliases(t, i)
            End If
            i += 1
        End While
    End Sub

    ''' <summary>SELECT TOP n ... becomes SELECT ... LIMIT n at the end of that SELECT (TOP n PERCENT is dropped).</summary>
    Private Sub MoveTop(t As List(Of Tok), top As Integer)
        Dim k = NextSig(t, top)
        If k < 0 Then Return
        Dim last = If(t(k).IsSym("("), CloseOf(t, k), k)
        Dim limit = Slice(t, k, last + 1)
        Dim percent = False
        Dim m = NextSig(t, last)
        If IsWordAt(t, m, "PERCENT") Then
            percent = True
            last = m
            m = NextSig(t, m)
        End If
        ' WITH TIES is removed together with TOP, so LIMIT n stops at exactly n rows. SQL Server
        ' also returns the rows that tie with the last one on the ORDER BY.
        If IsWordAt(t, m, "WITH") AndAlso IsWordAt(t, NextSig(t, m), "TIES") Then last = NextSig(t, m)
        t.RemoveRange(top, last - top + 1)
        ' No LIMIT is added for PERCENT, so the query returns every row. SQL Server returns only
        ' that percentage of them.
        If percent Then Return
        ' The end of this SELECT: the ')' that closes its level, or the end of the statement.
        Dim d = 0
        Dim e = top
        While e < t.Count
            If t(e).IsSym("(") Then d += 1
            If t(e).IsSym(")") Then
                If d = 0 Then Exit While
                d -= 1
            End If
            e += 1
        End While
        While e > top AndAlso t(e - 1).Kind = TokKind.Blank
            e -= 1
        End While
        Dim ins = Made(" LIMIT ")
        ins.AddRange(limit)
        t.InsertRange(e, ins)
    End Sub

    ''' <summary>In the select list, [alias] = expr becomes expr AS [alias].</summary>
    Private Sub FixAliases(t As List(Of Tok), sel As Integer)
        Dim items As New List(Of Integer())
        Dim itemStart = sel + 1
        Dim d = 0
        For k = sel + 1 To t.Count
            Dim ends = (k = t.Count)
            If Not ends Then
                Dim x = t(k)
                If x.IsSym("(") Then
                    d += 1
                ElseIf x.IsSym(")") Then
                    If d = 0 Then ends = True Else d -= 1
                End If
                If d = 0 AndAlso (x.IsSym(",") OrElse x.IsSym(";") OrElse x.IsWord("FROM", "INTO", "WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT", "LIMIT", "WINDOW")) Then ends = True
            End If
            If ends Then
                items.Add({itemStart, k})
                If k = t.Count OrElse Not t(k).IsSym(",") Then Exit For
                itemStart = k + 1
            End If
        Next
        For n = items.Count - 1 To 0 Step -1
            Dim a = items(n)(0), b = items(n)(1)
            Dim f = NextSig(t, a - 1)
            If f >= 0 AndAlso f < b AndAlso t(f).IsWord("DISTINCT", "ALL") Then f = NextSig(t, f)
            If f < 0 OrElse f >= b Then Continue For
            If Not (t(f).Kind = TokKind.Name OrElse (t(f).Kind = TokKind.Word AndAlso Not Keywords.Contains(t(f).Text))) Then Continue For
            Dim eq = NextSig(t, f)
            If eq < 0 OrElse eq >= b OrElse Not t(eq).IsSym("=") Then Continue For
            Dim aliasTok = t(f)
            Dim expr = Trimmed(Slice(t, eq + 1, b))
            Dim e = b
            While e > eq AndAlso t(e - 1).Kind = TokKind.Blank
                e -= 1
            End While
            Dim repl As New List(Of Tok)(expr)
            repl.AddRange(Made(" AS "))
            repl.Add(aliasTok)
            t.RemoveRange(f, e - f)
            t.InsertRange(f, repl)
        Next
    End Sub

    ' ---------------------------------------------------------------- + between strings

    ''' <summary>
    ''' In each run of operands and arithmetic operators (split at commas, comparisons and keywords), a +
    ''' becomes || when an operand is clearly text: a string literal, a text function, or a group that
    ''' is text. Returns whether the range [a, b) is one text expression.
    ''' </summary>
    Private Function PlusToConcat(t As List(Of Tok), a As Integer, b As Integer) As Boolean
        Dim pluses As New List(Of Integer)
        Dim hasText = False
        Dim operands = 0
        Dim segments = 0
        Dim lastText = False
        Dim k = a
        While k <= b
            Dim breaker = (k >= b)
            If Not breaker Then
                Dim x = t(k)
                Select Case x.Kind
                    Case TokKind.Blank
                    Case TokKind.Str
                        hasText = True
                        operands += 1
                    Case TokKind.Num, TokKind.Var, TokKind.Name
                        operands += 1
                    Case TokKind.Word
                        Dim o = NextSig(t, k)
                        If Keywords.Contains(x.Text) Then
                            breaker = True
                        ElseIf o >= 0 AndAlso o < b AndAlso t(o).IsSym("(") Then
                            Dim c = CloseOf(t, o)
                            PlusToConcat(t, o + 1, c)
                            If x.IsText OrElse TextFunctions.Contains(x.Text) Then hasText = True
                            operands += 1
                            k = c
                        Else
                            operands += 1
                        End If
                    Case TokKind.Sym
                        If x.IsSym("(") Then
                            Dim c = CloseOf(t, k)
                            If PlusToConcat(t, k + 1, c) Then hasText = True
                            operands += 1
                            k = c
                        ElseIf x.IsSym("+") Then
                            pluses.Add(k)
                        ElseIf Not (x.IsSym("-") OrElse x.IsSym("*") OrElse x.IsSym("/") OrElse x.IsSym("%") OrElse x.IsSym(".")) Then
                            breaker = True
                        End If
                End Select
            End If
            If breaker Then
                If hasText Then
                    For Each p In pluses
                        t(p).Text = "||"
                    Next
                End If
                lastText = hasText AndAlso (pluses.Count > 0 OrElse operands = 1)
                If operands > 0 OrElse pluses.Count > 0 Then segments += 1
                pluses.Clear()
                hasText = False
                operands = 0
                If k < b Then segments += 1
            End If
            k += 1
        End While
        Return segments = 1 AndAlso lastText
    End Function

    ' ---------------------------------------------------------------- DDL

    ''' <summary>
    ''' CREATE TABLE: IDENTITY primary key to INTEGER PRIMARY KEY AUTOINCREMENT, SQL Server types to
    ''' SQLite ones (text COLLATE NOCASE), defaults translated, CLUSTERED / WITH (...) / ON [PRIMARY] /
    ''' TEXTIMAGE_ON dropped.
    ''' </summary>
    Private Function TranslateCreateTable(t As List(Of Tok), tableWord As Integer) As String
        Dim o = tableWord
        While o < t.Count AndAlso Not t(o).IsSym("(")
            o += 1
        End While
        If o >= t.Count Then
            TranslateExpr(t)
            Return Render(t)
        End If
        Dim c = CloseOf(t, o)
        Dim items = SplitArgs(t, o, c)

        ' The IDENTITY column and the table's PRIMARY KEY columns.
        Dim identityCol As String = Nothing
        Dim inlinePk As String = Nothing
        Dim tablePk As New List(Of String)
        For Each it In items
            Dim f = NextSig(t, it(0) - 1)
            If f < 0 OrElse f >= it(1) Then Continue For
            Dim k = f
            If t(k).IsWord("CONSTRAINT") Then k = NextSig(t, NextSig(t, k))
            If IsWordAt(t, k, "PRIMARY") Then
                Dim g = k
                While g < it(1) AndAlso Not t(g).IsSym("(")
                    g += 1
                End While
                If g < it(1) Then
                    For Each col In SplitArgs(t, g, CloseOf(t, g))
                        Dim n = NextSig(t, col(0) - 1)
                        If n >= 0 AndAlso n < col(1) Then tablePk.Add(t(n).Bare)
                    Next
                End If
            ElseIf Not t(f).IsWord("UNIQUE", "FOREIGN", "CHECK", "INDEX") Then
                For j = f To it(1) - 1
                    If t(j).IsWord("IDENTITY") Then identityCol = t(f).Bare
                    If t(j).IsWord("PRIMARY") Then inlinePk = t(f).Bare
                Next
            End If
        Next
        Dim autoPk = identityCol IsNot Nothing AndAlso (identityCol.Equals(inlinePk, StringComparison.OrdinalIgnoreCase) OrElse
                     (tablePk.Count = 1 AndAlso identityCol.Equals(tablePk(0), StringComparison.OrdinalIgnoreCase)))

        Dim parts As New List(Of String)
        For Each it In items
            Dim item = Slice(t, it(0), it(1))
            Dim f = NextSig(item, -1)
            If f < 0 Then Continue For
            Dim lead = Render(Slice(item, 0, f))
            Dim k = f
            If item(k).IsWord("CONSTRAINT") Then k = NextSig(item, NextSig(item, k))
            If IsWordAt(item, k, "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") Then
                If item(k).IsWord("INDEX") Then Continue For
                If item(k).IsWord("PRIMARY") AndAlso autoPk Then Continue For
                parts.Add(lead & TableConstraint(Trimmed(item)))
            Else
                parts.Add(lead & ColumnDefinition(Trimmed(item), autoPk AndAlso item(f).Bare.Equals(identityCol, StringComparison.OrdinalIgnoreCase)))
            End If
        Next
        ' Everything after the column list (ON [PRIMARY], TEXTIMAGE_ON [PRIMARY], WITH (...)) is dropped.
        Return Render(Slice(t, 0, o)) & "(" & String.Join(",", parts) & vbLf & ")"
    End Function

    Private Function MapType(name As String) As String
        Select Case name.ToUpperInvariant()
            ' Lengths such as NVARCHAR(50) are dropped, and SQLite stores longer values as they
            ' are. SQL Server rejects such values with a truncation error.
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME", "XML", "UNIQUEIDENTIFIER" : Return "TEXT"
            Case "INT", "BIGINT", "SMALLINT", "TINYINT", "BIT", "INTEGER" : Return "INTEGER"
            Case "FLOAT", "REAL", "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY" : Return "REAL"
            Case "DATE" : Return "DATE"
            Case "DATETIME", "DATETIME2", "SMALLDATETIME", "DATETIMEOFFSET" : Return "DATETIME"
            Case "TIME" : Return "TIME"
            Case "VARBINARY", "BINARY", "IMAGE", "ROWVERSION", "TIMESTAMP" : Return "BLOB"
        End Select
        Return name
    End Function

    Private Function ColumnDefinition(item As List(Of Tok), autoPk As Boolean) As String
        Dim name = item(0).Text
        Dim ty = NextSig(item, 0)
        If ty < 0 Then Return name
        If item(ty).IsWord("AS") Then
            ' computed column: name AS (expr) [PERSISTED]
            Dim rest = Slice(item, ty, item.Count)
            rest.RemoveAll(Function(x) x.IsWord("PERSISTED"))
            TranslateExpr(rest)
            Return name & " " & Render(rest)
        End If
        Dim sqlType = MapType(item(ty).Bare)
        Dim isText = (sqlType = "TEXT")
        Dim k = NextSig(item, ty)
        If IsSymAt(item, k, "(") Then k = NextSig(item, CloseOf(item, k))
        Dim sb As New StringBuilder(name & " " & If(autoPk, "INTEGER PRIMARY KEY AUTOINCREMENT", sqlType))
        ' SQLite's NOCASE folds only ASCII letters, so 'É' and 'é' still differ. A
        ' case-insensitive SQL Server collation treats them as equal.
        If isText Then sb.Append(" COLLATE NOCASE")
        Dim pk = False
        While k >= 0
            Dim x = item(k)
            Dim nx = NextSig(item, k)
            If x.IsWord("IDENTITY") Then
                ' IDENTITY(seed, increment) is skipped, so AUTOINCREMENT numbers from 1 in steps
                ' of 1. SQL Server starts at the seed and adds the increment.
                If IsSymAt(item, nx, "(") Then nx = NextSig(item, CloseOf(item, nx))
            ElseIf x.IsWord("PRIMARY") Then
                pk = True
                If IsWordAt(item, nx, "KEY") Then nx = NextSig(item, nx)
                If IsWordAt(item, nx, "CLUSTERED", "NONCLUSTERED") Then nx = NextSig(item, nx)
                If IsWordAt(item, nx, "ASC", "DESC") Then nx = NextSig(item, nx)
            ElseIf x.IsWord("COLLATE", "CONSTRAINT") Then
                nx = NextSig(item, nx)
            ElseIf x.IsWord("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL", "SPARSE", "FILESTREAM") Then
            ElseIf x.IsWord("NOT") AndAlso IsWordAt(item, nx, "FOR") Then
                nx = NextSig(item, NextSig(item, nx))
            ElseIf x.IsWord("DEFAULT") AndAlso nx >= 0 Then
                Dim e = nx
                If IsSymAt(item, e, "-") OrElse IsSymAt(item, e, "+") Then e = NextSig(item, e)
                If IsSymAt(item, e, "(") Then
                    e = CloseOf(item, e)
                ElseIf IsSymAt(item, NextSig(item, e), "(") Then
                    e = CloseOf(item, NextSig(item, e))
                End If
                sb.Append(" DEFAULT " & DefaultValue(Slice(item, nx, e + 1), sqlType))
                nx = NextSig(item, e)
            ElseIf x.IsWord("CHECK") AndAlso IsSymAt(item, nx, "(") Then
                Dim e = CloseOf(item, nx)
                Dim expr = Slice(item, nx, e + 1)
                TranslateExpr(expr)
                sb.Append(" CHECK " & Render(expr))
                nx = NextSig(item, e)
            Else
                sb.Append(" " & x.Text)
            End If
            k = nx
        End While
        If pk AndAlso Not autoPk Then sb.Append(" PRIMARY KEY")
        Return sb.ToString()
    End Function

    ''' <summary>DEFAULT values: getdate() becomes the local date (DATE columns) or date and time; the rest is translated and put in parentheses.</summary>
    Private Function DefaultValue(expr As List(Of Tok), sqlType As String) As String
        Dim words = Render(expr).Replace(" ", "").Trim("("c, ")"c).ToUpperInvariant()
        If words = "GETDATE" OrElse words = "SYSDATETIME" OrElse words = "CURRENT_TIMESTAMP" Then
            Return If(sqlType = "DATE", "(date('now','localtime'))", "(datetime('now','localtime'))")
        End If
        TranslateExpr(expr)
        Dim s = Render(expr)
        If expr.Count = 1 OrElse s.StartsWith("(") Then Return s
        Return "(" & s & ")"
    End Function

    Private Function TableConstraint(item As List(Of Tok)) As String
        Dim r As New List(Of Tok)
        Dim k = 0
        While k < item.Count
            Dim x = item(k)
            If x.IsWord("CLUSTERED", "NONCLUSTERED") Then
            ElseIf x.IsWord("WITH") AndAlso IsSymAt(item, NextSig(item, k), "(") Then
                k = CloseOf(item, NextSig(item, k))
            ElseIf x.IsWord("ON") AndAlso Not IsWordAt(item, NextSig(item, k), "DELETE", "UPDATE") Then
                k = NextSig(item, k)
                If k < 0 Then Exit While
            ElseIf x.IsWord("NOT") AndAlso IsWordAt(item, NextSig(item, k), "FOR") Then
                k = NextSig(item, NextSig(item, NextSig(item, k)))
                If k < 0 Then Exit While
            ElseIf x.IsWord("CHECK") AndAlso IsSymAt(item, NextSig(item, k), "(") Then
                Dim e = CloseOf(item, NextSig(item, k))
                Dim expr = Slice(item, k, e + 1)
                TranslateExpr(expr)
                r.AddRange(expr)
                k = e
            Else
                r.Add(x)
            End If
            k += 1
        End While
        Return Render(Trimmed(r))
    End Function

    ''' <summary>CREATE [UNIQUE] [NON]CLUSTERED INDEX ix ON t (cols) [INCLUDE (...)] [WHERE ...] [WITH (...)] [ON [PRIMARY]].</summary>
    Private Function TranslateCreateIndex(t As List(Of Tok), f As Integer) As String
        t.RemoveAll(Function(x) x.IsWord("CLUSTERED", "NONCLUSTERED"))
        Dim o = f
        While o < t.Count AndAlso Not t(o).IsSym("(")
            o += 1
        End While
        If o >= t.Count Then Return Render(t)
        Dim c = CloseOf(t, o)
        Dim r = Slice(t, 0, c + 1)
        Dim k = NextSig(t, c)
        While k >= 0
            If t(k).IsWord("INCLUDE", "WITH") AndAlso IsSymAt(t, NextSig(t, k), "(") Then
                k = NextSig(t, CloseOf(t, NextSig(t, k)))
            ElseIf t(k).IsWord("ON") Then
                k = NextSig(t, NextSig(t, k))
            ElseIf t(k).IsWord("WHERE") Then
                Dim e = k
                While e < t.Count AndAlso Not (t(e).IsWord("WITH", "ON") AndAlso e > k)
                    e += 1
                End While
                Dim cond = Slice(t, k, e)
                TranslateExpr(cond)
                r.Add(New Tok(TokKind.Blank, " "))
                r.AddRange(Trimmed(cond))
                k = If(e < t.Count, e, -1)
            Else
                k = NextSig(t, k)
            End If
        End While
        Return Render(r)
    End Function

    ''' <summary>CREATE VIEW v AS select (CREATE OR ALTER / ALTER VIEW drop the old view first).</summary>
    Private Function TranslateCreateView(t As List(Of Tok), f As Integer) As String
        Dim replace = t(f).IsWord("ALTER") OrElse IsWordAt(t, NextSig(t, f), "OR")
        Dim v = f
        While Not t(v).IsWord("VIEW")
            v += 1
        End While
        Dim nameAt = NextSig(t, v)
        Dim a = nameAt
        While a >= 0 AndAlso Not t(a).IsWord("AS")
            a = NextSig(t, a)
        End While
        If nameAt < 0 OrElse a < 0 Then Return Render(t)
        ' the name and an optional column list; WITH SCHEMABINDING and the like are dropped
        Dim head = Slice(t, nameAt, a)
        Dim w = head.FindIndex(Function(x) x.IsWord("WITH"))
        If w >= 0 Then head = Slice(head, 0, w)
        Dim body = Slice(t, a + 1, t.Count)
        TranslateExpr(body)
        Dim s = Render(Slice(t, 0, f)) & "CREATE VIEW " & Render(Trimmed(head)) & " AS" & Render(body)
        If replace Then s = "DROP VIEW IF EXISTS " & t(nameAt).Text & ";" & vbLf & s
        Return s
    End Function

    ''' <summary>
    ''' CREATE TRIGGER name ON table AFTER|FOR INSERT, UPDATE, DELETE AS statements. SQL Server runs them
    ''' once per statement with the changed rows in inserted and deleted; SQLite runs a trigger once per
    ''' row, so each event gets its own trigger, where inserted is the NEW row and deleted the OLD one,
    ''' each a one-row subquery (an empty one where the event has no such row).
    ''' </summary>
    Private Function TranslateCreateTrigger(t As List(Of Tok), f As Integer, columnsOf As Func(Of String, List(Of String))) As String
        Dim nameAt = NextSig(t, NextSig(t, f))
        Dim tableAt = NextSig(t, NextSig(t, nameAt))
        Dim a = tableAt
        Dim events As New List(Of String)
        While Not t(a).IsWord("AS")
            If t(a).IsWord("INSERT", "UPDATE", "DELETE") Then events.Add(t(a).Text.ToUpperInvariant())
            a = NextSig(t, a)
        End While
        Dim columns = columnsOf(t(tableAt).Bare)
        Dim body = Render(Slice(t, a + 1, t.Count))
        Dim triggers As New List(Of String)
        For Each ev In events
            Dim b = Tokenize(body)
            For i = b.Count - 1 To 0 Step -1
                If b(i).IsWord("inserted", "deleted") Then
                    Dim row = If(b(i).IsWord("inserted"), If(ev = "DELETE", "", "NEW"), If(ev = "INSERT", "", "OLD"))
                    Dim values = columns.Select(Function(c) If(row = "", "NULL", row & ".[" & c & "]") & " AS [" & c & "]")
                    b.RemoveAt(i)
                    b.InsertRange(i, Made("(SELECT " & String.Join(", ", values) & If(row = "", " WHERE 0", "") & ")"))
                End If
            Next
            Dim statements = SplitStatements(b).Select(Function(s) TranslateStatement(s)).Where(Function(s) s.Trim() <> "")
            triggers.Add("CREATE TRIGGER [" & t(nameAt).Bare & "_" & ev & "] AFTER " & ev & " ON " & t(tableAt).Text &
                         " FOR EACH ROW BEGIN " & String.Join("; ", statements) & "; END")
        Next
        Return String.Join(";" & vbLf, triggers)
    End Function

    ''' <summary>
    ''' IF [NOT] EXISTS (...) / IF OBJECT_ID(...) IS [NOT] NULL guarding one statement: CREATE gets
    ''' IF NOT EXISTS, DROP gets IF EXISTS; INSERT / UPDATE / DELETE get the EXISTS test as a condition.
    ''' </summary>
    Private Function TranslateIf(t As List(Of Tok), f As Integer) As String
        Dim k = NextSig(t, f)
        Dim negate = False
        If IsWordAt(t, k, "NOT") Then
            negate = True
            k = NextSig(t, k)
        End If
        Dim cond As List(Of Tok) = Nothing
        Dim ifMissing As Boolean
        Dim restAt As Integer
        If IsWordAt(t, k, "EXISTS") AndAlso IsSymAt(t, NextSig(t, k), "(") Then
            Dim c = CloseOf(t, NextSig(t, k))
            cond = Slice(t, k, c + 1)
            If negate Then cond.InsertRange(0, Made("NOT "))
            ifMissing = negate
            restAt = c + 1
        ElseIf IsWordAt(t, k, "OBJECT_ID") AndAlso IsSymAt(t, NextSig(t, k), "(") Then
            Dim m = NextSig(t, CloseOf(t, NextSig(t, k)))
            If Not IsWordAt(t, m, "IS") Then Return Render(t)
            m = NextSig(t, m)
            ifMissing = Not IsWordAt(t, m, "NOT")
            If Not ifMissing Then m = NextSig(t, m)
            If Not IsWordAt(t, m, "NULL") Then Return Render(t)
            restAt = m + 1
        Else
            Return Render(t)
        End If

        Dim rest = Trimmed(Slice(t, restAt, t.Count))
        If rest.Count > 1 AndAlso rest(0).IsWord("BEGIN") AndAlso rest(rest.Count - 1).IsWord("END") Then rest = Trimmed(Slice(rest, 1, rest.Count - 1))
        If rest.Count = 0 Then Return ""
        Dim s As String
        If rest(0).IsWord("CREATE") Then
            s = TranslateStatement(rest)
            If ifMissing Then s = Regex.Replace(s, "^(\s*CREATE\s+(?:UNIQUE\s+)?(?:TABLE|VIEW|INDEX))\s+(?!IF\b)", "$1 IF NOT EXISTS ", RegexOptions.IgnoreCase)
            Return s
        End If
        If rest(0).IsWord("DROP") Then
            s = TranslateStatement(rest)
            If Not ifMissing Then s = Regex.Replace(s, "^(\s*DROP\s+(?:TABLE|VIEW|INDEX))\s+(?!IF\b)", "$1 IF EXISTS ", RegexOptions.IgnoreCase)
            Return s
        End If
        If cond IsNot Nothing AndAlso rest(0).IsWord("INSERT") Then
            Dim v = rest.FindIndex(Function(x) x.IsWord("VALUES"))
            Dim sel = rest.FindIndex(Function(x) x.IsWord("SELECT"))
            If v >= 0 AndAlso IsSymAt(rest, NextSig(rest, v), "(") AndAlso NextSig(rest, CloseOf(rest, NextSig(rest, v))) < 0 Then
                ' INSERT ... VALUES (row) -> INSERT ... SELECT row WHERE cond
                Dim g = NextSig(rest, v)
                Dim gc = CloseOf(rest, g)
                rest.RemoveAt(gc)
                rest.RemoveAt(g)
                rest(v) = New Tok(TokKind.Word, "SELECT")
                rest.AddRange(Made(" WHERE "))
                rest.AddRange(cond)
            ElseIf sel >= 0 Then
                rest.InsertRange(sel, Made("SELECT * FROM ("))
                rest.AddRange(Made(") WHERE "))
                rest.AddRange(cond)
            End If
        ElseIf cond IsNot Nothing AndAlso rest(0).IsWord("UPDATE", "DELETE") Then
            Dim d = 0, w = -1
            For j = 0 To rest.Count - 1
                If rest(j).IsSym("(") Then d += 1
                If rest(j).IsSym(")") Then d -= 1
                If d = 0 AndAlso rest(j).IsWord("WHERE") Then w = j
            Next
            If w >= 0 Then
                rest.InsertRange(w + 1, Made(" ("))
                rest.AddRange(Made(") AND "))
            Else
                rest.AddRange(Made(" WHERE "))
            End If
            rest.AddRange(cond)
        End If
        Return TranslateStatement(rest)
    End Function

    ' ---------------------------------------------------------------- functions registered on the connection

    ''' <summary>Registers on an open connection the functions the translated SQL calls.</summary>
    Public Sub RegisterFunctions(conn As Microsoft.Data.Sqlite.SqliteConnection)
        conn.CreateFunction(Of Object, Object, Object)("tsql_format", Function(v, f) FormatValue(v, f, Nothing))
        conn.CreateFunction(Of Object, Object, Object, Object)("tsql_format", Function(v, f, c) FormatValue(v, f, c))
        conn.CreateFunction(Of Object)("tsql_concat", Function(args As Object()) ConcatValues(args))
        conn.CreateFunction(Of Object, Object, Object)("tsql_parsename", Function(v, n) ParseName(v, n))
        conn.CreateFunction(Of Object, Object)("tsql_len", Function(v) If(IsNull(v), Nothing, CObj(CLng(AsText(v).TrimEnd(" "c).Length))))
        conn.CreateFunction(Of Object, Object, Object)("tsql_left", Function(v, n) LeftRight(v, n, True))
        conn.CreateFunction(Of Object, Object, Object)("tsql_right", Function(v, n) LeftRight(v, n, False))
        conn.CreateFunction(Of Object, Object, Object)("tsql_charindex", Function(f, v) CharIndex(f, v, Nothing))
        conn.CreateFunction(Of Object, Object, Object, Object)("tsql_charindex", Function(f, v, s) CharIndex(f, v, s))
        conn.CreateFunction(Of Object, Object, Object, Object, Object)("tsql_stuff", Function(v, s, n, r) Stuff(v, s, n, r))
        conn.CreateFunction(Of Object, Object)("tsql_year", Function(v) DatePart(v, "y"))
        conn.CreateFunction(Of Object, Object)("tsql_month", Function(v) DatePart(v, "m"))
        conn.CreateFunction(Of Object, Object)("tsql_day", Function(v) DatePart(v, "d"))
        conn.CreateFunction(Of Object, Object, Object, Object)("tsql_dateadd", Function(p, n, v) DateAdd(p, n, v))
        conn.CreateFunction(Of Object, Object, Object, Object)("tsql_datediff", Function(p, a, b) DateDiff(p, a, b))
        conn.CreateFunction(Of Object, Object, Object)("tsql_convert", Function(ty, v) ConvertValue(ty, v, Nothing))
        conn.CreateFunction(Of Object, Object, Object, Object)("tsql_convert", Function(ty, v, s) ConvertValue(ty, v, s))
    End Sub

    Private ReadOnly DateFormats As String() = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd"}

    ' CONVERT styles the date conversions know.
    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {101, "MM/dd/yyyy"}, {3, "dd/MM/yy"}, {103, "dd/MM/yyyy"}, {4, "dd.MM.yy"}, {104, "dd.MM.yyyy"},
        {5, "dd-MM-yy"}, {105, "dd-MM-yyyy"}, {8, "HH:mm:ss"}, {108, "HH:mm:ss"}, {10, "MM-dd-yy"}, {110, "MM-dd-yyyy"},
        {11, "yy/MM/dd"}, {111, "yyyy/MM/dd"}, {12, "yyMMdd"}, {112, "yyyyMMdd"}, {20, "yyyy-MM-dd HH:mm:ss"},
        {120, "yyyy-MM-dd HH:mm:ss"}, {21, "yyyy-MM-dd HH:mm:ss.fff"}, {121, "yyyy-MM-dd HH:mm:ss.fff"}, {23, "yyyy-MM-dd"},
        {106, "dd MMM yyyy"}, {126, "yyyy-MM-ddTHH:mm:ss.fff"}}

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>A value as SQL Server would show it in text: whole floats without ".0".</summary>
    Private Function AsText(v As Object) As String
        If TypeOf v Is Double Then
            Dim d = CDbl(v)
            ' Whole doubles keep all their digits here, so 1234567.0 gives '1234567'. SQL Server's
            ' default float-to-text conversion keeps six significant digits and gives
            ' '1.23457e+006'.
            If d = Math.Floor(d) AndAlso Math.Abs(d) < 1.0E+15 Then Return d.ToString("0", Inv)
            Return d.ToString(Inv)
        End If
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    Private Function ToDate(v As Object) As Date?
        If TypeOf v Is String Then
            Dim d As Date
            If Date.TryParseExact(CStr(v).Trim(), DateFormats, Inv, DateTimeStyles.None, d) Then Return d
        End If
        Return Nothing
    End Function

    ''' <summary>Dates are stored as 'yyyy-MM-dd', with ' HH:mm:ss' only when there is a time.</summary>
    Private Function DateText(d As Date) As String
        Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), Inv)
    End Function

    ''' <summary>FORMAT(value, .NET format[, culture]): dates (stored as text) and numbers; NULL when it cannot format.</summary>
    Private Function FormatValue(v As Object, fmt As Object, culture As Object) As Object
        If IsNull(v) OrElse IsNull(fmt) Then Return Nothing
        Try
            Dim ci = If(IsNull(culture), Inv, CultureInfo.GetCultureInfo(CStr(culture)))
            Dim f = CStr(fmt)
            If TypeOf v Is Long Then Return CLng(v).ToString(f, ci)
            If TypeOf v Is Double Then Return CDbl(v).ToString(f, ci)
            Dim d = ToDate(v)
            If d.HasValue Then Return d.Value.ToString(f, ci)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>CONCAT: NULL counts as ''.</summary>
    Private Function ConcatValues(args As Object()) As Object
        Dim sb As New StringBuilder
        For Each a In args
            If Not IsNull(a) Then sb.Append(AsText(a))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>PARSENAME(s, n): part n counted from the right of a name of at most four dot-separated parts.</summary>
    Private Function ParseName(v As Object, n As Object) As Object
        If IsNull(v) OrElse IsNull(n) Then Return Nothing
        Dim parts = AsText(v).Split("."c)
        Dim k = CInt(n)
        If parts.Length > 4 OrElse k < 1 OrElse k > parts.Length Then Return Nothing
        Dim p = parts(parts.Length - k)
        Return If(p = "", Nothing, p)
    End Function

    Private Function LeftRight(v As Object, n As Object, left As Boolean) As Object
        ' A negative length gives NULL here. SQL Server's LEFT and RIGHT raise an invalid length
        ' error instead.
        If IsNull(v) OrElse IsNull(n) OrElse CLng(n) < 0 Then Return Nothing
        Dim s = AsText(v)
        Dim k = CInt(Math.Min(CLng(n), s.Length))
        Return If(left, s.Substring(0, k), s.Substring(s.Length - k))
    End Function

    ''' <summary>CHARINDEX(find, s[, start]): 1-based, case-insensitive like the default collation, 0 when absent.</summary>
    Private Function CharIndex(find As Object, v As Object, start As Object) As Object
        If IsNull(find) OrElse IsNull(v) Then Return Nothing
        Dim f = AsText(find), s = AsText(v)
        Dim st = If(IsNull(start), 1, Math.Max(1, CInt(start)))
        If f = "" OrElse st > s.Length Then Return 0L
        ' Matching always ignores case here. SQL Server's CHARINDEX follows the collation of its
        ' input, so it is case-sensitive under a case-sensitive collation.
        Return CLng(s.IndexOf(f, st - 1, StringComparison.OrdinalIgnoreCase) + 1)
    End Function

    Private Function Stuff(v As Object, start As Object, len As Object, repl As Object) As Object
        If IsNull(v) OrElse IsNull(start) OrElse IsNull(len) Then Return Nothing
        Dim s = AsText(v)
        Dim st = CInt(start), n = CInt(len)
        If st < 1 OrElse st > s.Length OrElse n < 0 Then Return Nothing
        n = Math.Min(n, s.Length - st + 1)
        Return s.Remove(st - 1, n).Insert(st - 1, If(IsNull(repl), "", AsText(repl)))
    End Function

    Private Function DatePart(v As Object, part As String) As Object
        Dim d = ToDate(v)
        ' Only text in one of the DateFormats patterns is read as a date, and any other text or
        ' any number gives NULL. SQL Server raises a conversion error for unreadable text and
        ' reads numbers as days after 1900-01-01, so YEAR(0) is 1900.
        If Not d.HasValue Then Return Nothing
        Return CLng(If(part = "y", d.Value.Year, If(part = "m", d.Value.Month, d.Value.Day)))
    End Function

    Private Function PartName(p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "week", "wk", "ww" : Return "week"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
        End Select
        ' Parts not listed, such as millisecond, microsecond and nanosecond, fall to day here. SQL
        ' Server adds or counts those units.
        Return "day"   ' day, dd, d, dayofyear, dy, y, weekday, dw
    End Function

    Private Function DateAdd(p As Object, n As Object, v As Object) As Object
        Dim d = ToDate(v)
        If IsNull(n) OrElse Not d.HasValue Then Return Nothing
        Dim k = CInt(n)
        Dim r As Date
        Select Case PartName(p)
            Case "year" : r = d.Value.AddYears(k)
            Case "quarter" : r = d.Value.AddMonths(3 * k)
            Case "month" : r = d.Value.AddMonths(k)
            Case "week" : r = d.Value.AddDays(7 * k)
            Case "hour" : r = d.Value.AddHours(k)
            Case "minute" : r = d.Value.AddMinutes(k)
            Case "second" : r = d.Value.AddSeconds(k)
            Case Else : r = d.Value.AddDays(k)
        End Select
        Return DateText(r)
    End Function

    ''' <summary>DATEDIFF counts boundaries crossed, as SQL Server does (weeks start on Sunday).</summary>
    Private Function DateDiff(p As Object, a As Object, b As Object) As Object
        Dim x = ToDate(a), y = ToDate(b)
        If Not x.HasValue OrElse Not y.HasValue Then Return Nothing
        Dim d1 = x.Value, d2 = y.Value
        Select Case PartName(p)
            Case "year" : Return CLng(d2.Year - d1.Year)
            Case "quarter" : Return CLng((d2.Year * 4 + (d2.Month - 1) \ 3) - (d1.Year * 4 + (d1.Month - 1) \ 3))
            Case "month" : Return CLng((d2.Year * 12 + d2.Month) - (d1.Year * 12 + d1.Month))
            Case "week"
                Dim sunday As New Date(1900, 1, 7)
                Return CLng(Math.Floor((d2.Date - sunday).TotalDays / 7) - Math.Floor((d1.Date - sunday).TotalDays / 7))
            Case "hour" : Return CLng(Math.Floor((d2 - d1.Date).TotalHours) - Math.Floor((d1 - d1.Date).TotalHours))
            Case "minute" : Return CLng(Math.Floor((d2 - d1.Date).TotalMinutes) - Math.Floor((d1 - d1.Date).TotalMinutes))
            Case "second" : Return CLng(Math.Floor((d2 - d1.Date).TotalSeconds) - Math.Floor((d1 - d1.Date).TotalSeconds))
        End Select
        Return CLng((d2.Date - d1.Date).TotalDays)
    End Function

    ''' <summary>
    ''' tsql_convert(kind, value[, style]): kind 'date', 'datetime' or 'time' parses the value (with
    ''' the style's pattern when given); kind 'text' writes a date in the style's pattern, other
    ''' values as SQL Server shows them.
    ''' </summary>
    Private Function ConvertValue(kind As Object, v As Object, style As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim fmt As String = Nothing
        If Not IsNull(style) Then Styles.TryGetValue(CInt(style), fmt)
        Dim d = ToDate(v)
        If CStr(kind) = "text" Then
            If d.HasValue AndAlso fmt IsNot Nothing Then Return d.Value.ToString(fmt, Inv)
            ' With no style, or a style not in Styles, a date keeps its stored 'yyyy-MM-dd
            ' HH:mm:ss' form. SQL Server writes a datetime in the 'mon dd yyyy hh:miAM' form by
            ' default and raises an error for a style number it does not know.
            Return AsText(v)
        End If
        If Not d.HasValue AndAlso fmt IsNot Nothing AndAlso TypeOf v Is String Then
            Dim x As Date
            If Date.TryParseExact(CStr(v).Trim(), fmt, Inv, DateTimeStyles.None, x) Then d = x
        End If
        If Not d.HasValue Then Throw New Exception("Conversion failed when converting date and/or time from character string.")
        Select Case CStr(kind)
            Case "date" : Return d.Value.ToString("yyyy-MM-dd", Inv)
            Case "time" : Return d.Value.ToString("HH:mm:ss", Inv)
        End Select
        Return DateText(d.Value)
    End Function
End Module
