' Stand-in for SQL Server LocalDB: runs statements on SQLite and answers with TDS result sets, row counts and errors.
Imports System.Globalization
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Partial Public Class TdsSession
    ''' <summary>
    ''' Carries out requests for the session. RunBatch splits the SQL, passes server-level
    ''' statements to RunServerStatement, and sends the runs between them through TSqlTranslator to
    ''' SQLite. RunSqlite turns every SQLite result set into COLMETADATA and ROW tokens via
    ''' WriteResultSet, with ChooseKind picking each column's TDS type from its declared type, its
    ''' values and its name. ReadParameterValue decodes RPC parameters into values SQLite can bind.
    ''' Unlike SQL Server, column types are inferred from SQLite's loose typing rather than taken
    ''' from a schema, so the same query can report different types when its values differ.
    ''' </summary>
    Private Enum ColKind
        Int4
        Int8
        Float
        Text
        TextMax
        DateTime
        Binary
    End Enum

    Private Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}

    ''' <summary>
    ''' Runs one batch: server-level statements are handled here, the rest goes through TSqlTranslator
    ''' to SQLite. done is &amp;HFD (DONE) for a batch or &amp;HFF (DONEINPROC) inside sp_executesql.
    ''' The first error stops the batch; it returns False then.
    ''' </summary>
    Private Function RunBatch(sql As String, params As List(Of KeyValuePair(Of String, Object)), w As TdsWriter, done As Integer) As Boolean
        Try
            Dim start = 0
            For Each piece In SplitStatements(sql)
                Dim text = sql.Substring(piece.Key, piece.Value)
                If IsServerStatement(text) Then
                    If piece.Key > start Then RunSqlite(sql.Substring(start, piece.Key - start), params, w, done)
                    RunServerStatement(text, w, done)
                    start = piece.Key + piece.Value
                End If
            Next
            If start < sql.Length AndAlso sql.Substring(start).Trim(" "c, ";"c, ChrW(9), ChrW(10), ChrW(13)) <> "" Then
                RunSqlite(sql.Substring(start), params, w, done)
            End If
            Return True
        Catch ex As Exception
            ' "SQLite Error 1: 'no such table: x'." becomes "no such table: x"
            Dim msg = Regex.Replace(ex.Message, "^SQLite Error \d+: '(.*?)'\.(\s.*)?$", "$1", RegexOptions.Singleline)
            Dim shortSql = Regex.Replace(sql, "\s+", " ")
            If shortSql.Length > 200 Then shortSql = shortSql.Substring(0, 200) & "..."
            Console.WriteLine("sqlserver: error: " & msg.Replace(vbLf, " ") & " | " & shortSql)
            ' Every failure, whatever its cause, goes out as error 50000 at severity 16 with the
            ' SQLite message. SQL Server would instead send the specific error number, such as 208
            ' for a missing table, with its own wording.
            w.ErrorToken(50000, 16, msg)
            w.Done(done, TdsWriter.DONE_ERROR Or TdsWriter.DONE_MORE, 0, 0)
            Return False
        End Try
    End Function

    Private Sub RunSqlite(text As String, params As List(Of KeyValuePair(Of String, Object)), w As TdsWriter, done As Integer)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = TSqlTranslator.Translate(text, AddressOf ColumnsOf)
            cmd.Transaction = tran
            If params IsNot Nothing Then
                For Each p In params
                    If p.Key <> "" AndAlso Not cmd.Parameters.Contains(p.Key) Then cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
            End If
            Using r = cmd.ExecuteReader()
                Dim lastCount = -1
                Do
                    ReportCount(r.RecordsAffected, lastCount, w, done)
                    If r.FieldCount > 0 Then
                        Dim n = r.FieldCount
                        Dim names(n - 1) As String
                        Dim decl(n - 1) As String
                        For i As Integer = 0 To n - 1
                            names(i) = r.GetName(i)
                            decl(i) = r.GetDataTypeName(i)
                        Next
                        Dim rows As New List(Of Object())
                        While r.Read()
                            Dim vals(n - 1) As Object
                            r.GetValues(vals)
                            rows.Add(vals)
                        End While
                        WriteResultSet(names, decl, rows, w, done)
                    End If
                Loop While r.NextResult()
                ReportCount(r.RecordsAffected, lastCount, w, done)
            End Using
        End Using
    End Sub

    ''' <summary>A table's column names, in order.</summary>
    Private Function ColumnsOf(table As String) As List(Of String)
        Dim names As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM pragma_table_info($table)"
            cmd.Parameters.AddWithValue("$table", table)
            cmd.Transaction = tran
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add(r.GetString(0))
                End While
            End Using
        End Using
        Return names
    End Function

    ''' <summary>A DONE with the rows changed since the last report (INSERT/UPDATE/DELETE counts).</summary>
    Private Shared Sub ReportCount(count As Integer, ByRef lastCount As Integer, w As TdsWriter, done As Integer)
        If count >= 0 AndAlso count <> lastCount Then
            w.Done(done, TdsWriter.DONE_MORE Or TdsWriter.DONE_COUNT, 0, count - Math.Max(lastCount, 0))
            lastCount = count
        End If
    End Sub

    ''' <summary>
    ''' COLMETADATA, ROWs and a DONE. A column's type comes from its declared type, then from its
    ''' values, then (no values) from its name: amounts are float, the rest nvarchar.
    ''' </summary>
    Private Sub WriteResultSet(names As String(), decl As String(), rows As List(Of Object()), w As TdsWriter, done As Integer)
        Dim n = names.Length
        Dim kinds(n - 1) As ColKind
        For i As Integer = 0 To n - 1
            kinds(i) = ChooseKind(names(i), decl(i), rows, i)
        Next

        w.U8(&H81)
        w.U16(n)
        For i As Integer = 0 To n - 1
            w.U32(0)
            w.U16(&H9)
            Select Case kinds(i)
                Case ColKind.Int4 : w.U8(&H26) : w.U8(4)
                Case ColKind.Int8 : w.U8(&H26) : w.U8(8)
                Case ColKind.Float : w.U8(&H6D) : w.U8(8)
                Case ColKind.DateTime : w.U8(&H6F) : w.U8(8)
                Case ColKind.Text : w.U8(&HE7) : w.U16(8000) : w.Bytes(w.Collation)
                Case ColKind.TextMax : w.U8(&HE7) : w.U16(&HFFFF) : w.Bytes(w.Collation)
                Case ColKind.Binary : w.U8(&HA5) : w.U16(&HFFFF)
            End Select
            w.BVarChar(names(i))
        Next

        For Each row In rows
            w.U8(&HD1)
            For i As Integer = 0 To n - 1
                Dim v = row(i)
                Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
                Select Case kinds(i)
                    Case ColKind.Int4
                        If isNull Then w.U8(0) Else w.U8(4) : w.I32(CInt(v))
                    Case ColKind.Int8
                        If isNull Then w.U8(0) Else w.U8(8) : w.I64(CLng(v))
                    Case ColKind.Float
                        If isNull Then w.U8(0) Else w.U8(8) : w.F64(Convert.ToDouble(v, CultureInfo.InvariantCulture))
                    Case ColKind.DateTime
                        If isNull Then
                            w.U8(0)
                        Else
                            Dim dt = ParseDate(v).Value
                            Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                            w.U8(8)
                            w.I32(CInt((dt.Date - New Date(1900, 1, 1)).TotalDays))
                            w.U32(CUInt(Math.Min(ticks, 25919999L)))
                        End If
                    Case ColKind.Text
                        If isNull Then
                            w.U16(&HFFFF)
                        Else
                            Dim b = Encoding.Unicode.GetBytes(AsText(v))
                            w.U16(b.Length)
                            w.Bytes(b)
                        End If
                    Case ColKind.TextMax, ColKind.Binary
                        If isNull Then
                            w.U64(&HFFFFFFFFFFFFFFFFUL)
                        Else
                            Dim b = If(kinds(i) = ColKind.Binary, CType(v, Byte()), Encoding.Unicode.GetBytes(AsText(v)))
                            w.U64(CULng(b.Length))
                            If b.Length > 0 Then
                                w.U32(CUInt(b.Length))
                                w.Bytes(b)
                            End If
                            w.U32(0)
                        End If
                End Select
            Next
        Next
        w.Done(done, TdsWriter.DONE_MORE Or TdsWriter.DONE_COUNT, &HC1, rows.Count)
    End Sub

    Private Shared Function ChooseKind(name As String, decl As String, rows As List(Of Object()), i As Integer) As ColKind
        Dim anyValue = False, allLong = True, allNumber = True, allBytes = True, allDates = True, allSmallInt = True
        Dim longest = 0
        For Each row In rows
            Dim v = row(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            anyValue = True
            If TypeOf v Is Long Then
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then allSmallInt = False
            Else
                allLong = False
            End If
            If Not (TypeOf v Is Long OrElse TypeOf v Is Double) Then allNumber = False
            If Not TypeOf v Is Byte() Then allBytes = False
            If Not ParseDate(v).HasValue Then allDates = False
            If TypeOf v Is String Then longest = Math.Max(longest, CStr(v).Length)
        Next
        Dim textKind = If(longest > 4000, ColKind.TextMax, ColKind.Text)
        Dim intKind = If(allSmallInt, ColKind.Int4, ColKind.Int8)

        Dim d = If(decl, "").ToUpperInvariant()
        If d.Contains("DATE") OrElse d.Contains("TIME") Then
            Return If(allDates, ColKind.DateTime, textKind)
        ElseIf d.Contains("INT") OrElse d = "BIT" Then
            If d.Contains("BIGINT") Then intKind = ColKind.Int8
            Return If(allLong, intKind, If(allNumber, ColKind.Float, textKind))
        ElseIf d.Contains("REAL") OrElse d.Contains("FLOA") OrElse d.Contains("DOUB") OrElse d.Contains("DEC") OrElse d.Contains("NUMERIC") OrElse d.Contains("MONEY") Then
            ' Decimal, numeric and money columns are sent as float, unlike SQL Server, which keeps
            ' them exact in their own TDS types.
            Return If(allNumber, ColKind.Float, textKind)
        ElseIf d.Contains("CHAR") OrElse d.Contains("TEXT") OrElse d.Contains("CLOB") OrElse d.Contains("UNIQUEIDENTIFIER") Then
            Return textKind
        End If
        ' No declared type (an expression, or BLOB for a NULL): judge by the values.
        If Not anyValue Then
            If Regex.IsMatch(name, "debit|credit|balance|amount|qty|rate", RegexOptions.IgnoreCase) Then Return ColKind.Float
            Return ColKind.Text
        End If
        If allLong Then Return intKind
        If allNumber Then Return ColKind.Float
        If allBytes Then Return ColKind.Binary
        Return textKind
    End Function

    Private Shared Function ParseDate(v As Object) As Date?
        If TypeOf v Is String Then
            Dim dt As Date
            If Date.TryParseExact(CStr(v), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, dt) AndAlso dt.Year >= 1753 Then Return dt
        End If
        Return Nothing
    End Function

    Private Shared Function AsText(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A result set of one nvarchar column and one row (used for server-level SELECTs).</summary>
    Private Sub WriteSingleValue(name As String, value As Object, w As TdsWriter, done As Integer)
        WriteResultSet({name}, {"NVARCHAR"}, New List(Of Object()) From {New Object() {value}}, w, done)
    End Sub

    ''' <summary>
    ''' Reads one RPC parameter (TYPE_INFO and value) and returns what SQLite binds: Long, Double,
    ''' String, Byte() or DBNull. Dates become 'yyyy-MM-dd' text, or 'yyyy-MM-dd HH:mm:ss' when the
    ''' time is not midnight.
    ''' </summary>
    Private Shared Function ReadParameterValue(r As TdsReader) As Object
        Dim t = r.U8()
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30, &H32 : Return CLng(r.U8())
            Case &H34 : Return CLng(r.I16())
            Case &H38 : Return CLng(r.I32())
            Case &H7F : Return r.I64()
            Case &H3B : Return CDbl(r.F32())
            Case &H3E : Return r.F64()
            Case &H3C : Return Money(r, 8)
            Case &H7A : Return Money(r, 4)
            Case &H3D : Return DateText(OldDateTime(r, 8))
            Case &H3A : Return DateText(OldDateTime(r, 4))
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F
                r.U8()
                Dim len = r.U8()
                If len = 0 Then Return DBNull.Value
                Select Case t
                    Case &H24 : Return New Guid(r.Bytes(16)).ToString().ToUpperInvariant()
                    Case &H26
                        Select Case len
                            Case 1 : Return CLng(r.U8())
                            Case 2 : Return CLng(r.I16())
                            Case 4 : Return CLng(r.I32())
                            Case Else : Return r.I64()
                        End Select
                    Case &H68 : Return CLng(If(r.U8() <> 0, 1, 0))
                    Case &H6D : Return If(len = 4, CDbl(r.F32()), r.F64())
                    Case &H6E : Return Money(r, len)
                    Case Else : Return DateText(OldDateTime(r, len))
                End Select
            Case &H6A, &H6C
                r.U8()
                r.U8()
                Dim scale = r.U8()
                Dim len = r.U8()
                If len = 0 Then Return DBNull.Value
                Dim sign = r.U8()
                Dim mag = r.Bytes(len - 1)
                Dim unsigned(mag.Length) As Byte
                Array.Copy(mag, unsigned, mag.Length)
                ' Decimal and numeric parameters, like money above, become Double here, so digits
                ' beyond Double precision are lost, whereas SQL Server keeps the exact value.
                Dim v = CDbl(New BigInteger(unsigned)) / Math.Pow(10, scale)
                Return If(sign = 1, v, -v)
            Case &H28
                Dim len = r.U8()
                If len = 0 Then Return DBNull.Value
                Return DateText(New Date(1, 1, 1).AddDays(r.UN(3)))
            Case &H29, &H2A, &H2B
                Dim scale = r.U8()
                Dim len = r.U8()
                If len = 0 Then Return DBNull.Value
                Dim timeLen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim time = r.UN(timeLen) * CLng(Math.Pow(10, 7 - scale))
                If t = &H29 Then Return New TimeSpan(time).ToString("hh\:mm\:ss")
                Dim dt = New Date(1, 1, 1).AddDays(r.UN(3)).AddTicks(time)
                If t = &H2B Then dt = dt.AddMinutes(r.I16())
                Return DateText(dt)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim maxLen = r.U16()
                Dim isChar = (t = &HE7 OrElse t = &HEF OrElse t = &HA7 OrElse t = &HAF)
                If isChar Then r.Bytes(5)
                Dim b As Byte()
                If maxLen = &HFFFF Then
                    b = r.Plp()
                Else
                    Dim len = r.U16()
                    b = If(len = &HFFFF, Nothing, r.Bytes(len))
                End If
                If b Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(b)
                If isChar Then Return Encoding.Latin1.GetString(b)
                Return b
            Case &H63, &H23, &H22
                r.I32()
                If t <> &H22 Then r.Bytes(5)
                Dim len = r.I32()
                If len = -1 Then Return DBNull.Value
                Dim b = r.Bytes(len)
                If t = &H63 Then Return Encoding.Unicode.GetString(b)
                If t = &H23 Then Return Encoding.Latin1.GetString(b)
                Return b
            Case Else
                ' Types not handled above, such as table-valued parameters, xml or sql_variant,
                ' are refused, although SQL Server accepts them.
                Throw New Exception("Parameter type 0x" & t.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Shared Function Money(r As TdsReader, len As Integer) As Double
        If len = 4 Then Return r.I32() / 10000.0
        Dim hi = CLng(r.I32())
        Dim lo = CLng(r.U32())
        Return ((hi << 32) Or lo) / 10000.0
    End Function

    Private Shared Function OldDateTime(r As TdsReader, len As Integer) As Date
        If len = 4 Then Return New Date(1900, 1, 1).AddDays(r.U16()).AddMinutes(r.U16())
        Dim days = r.I32()
        Dim ticks300 = r.U32()
        Return New Date(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks300 / 0.3))
    End Function

    Private Shared Function DateText(dt As Date) As String
        If dt.TimeOfDay = TimeSpan.Zero Then Return dt.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Return dt.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function
End Class
