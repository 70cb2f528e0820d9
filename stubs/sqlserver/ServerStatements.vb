' Stand-in for SQL Server LocalDB: databases as SQLite files and the server-level statements (CREATE/DROP/BACKUP/RESTORE DATABASE, USE, SET, SERVERPROPERTY).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Partial Public Class TdsSession
    ''' <summary>Database name -> SQLite file, learned from AttachDBFileName, CREATE DATABASE and RESTORE.</summary>
    Private Shared ReadOnly Databases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private Const NamePattern As String = "(\[(?:[^\]]|\]\])+\]|""[^""]+""|[\w@#$]+)"
    Private Const TextPattern As String = "N?'((?:[^']|'')*)'"
    Private Const ServerPropertyPattern As String = "^SELECT\s+SERVERPROPERTY\s*\(\s*N?'(\w+)'\s*\)(?:\s+(?:AS\s+)?" & NamePattern & ")?$"

    ''' <summary>Client paths are Windows-style (backslashes, under MONO_IOMAP); here they use '/'.</summary>
    Private Shared Function ServerPath(p As String) As String
        Return p.Replace("\"c, "/"c)
    End Function

    ''' <summary>
    ''' The name-to-file map lives only in this process's memory, so a restart forgets every
    ''' database until it is attached, created or restored again, unlike SQL Server, which keeps its
    ''' catalog in master.
    ''' </summary>
    Private Shared Sub SetDatabaseFile(name As String, file As String)
        SyncLock Databases
            Databases(name) = file
        End SyncLock
    End Sub

    Private Shared Function DatabaseFile(name As String) As String
        SyncLock Databases
            Dim f As String = Nothing
            If Databases.TryGetValue(name, f) Then Return f
        End SyncLock
        Return Nothing
    End Function

    Private Function ExistingDatabaseFile(name As String) As String
        Dim f = If(name.Equals(dbName, StringComparison.OrdinalIgnoreCase) AndAlso dbFile IsNot Nothing, dbFile, DatabaseFile(name))
        If f Is Nothing Then Throw New Exception("Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Return f
    End Function

    Private Shared Function Unquote(name As String) As String
        If name.StartsWith("[") Then Return name.Substring(1, name.Length - 2).Replace("]]", "]")
        If name.StartsWith("""") Then Return name.Substring(1, name.Length - 2)
        Return name
    End Function

    ''' <summary>Start and length of each statement, split at ';' outside quotes, brackets and comments.</summary>
    Private Shared Function SplitStatements(sql As String) As List(Of KeyValuePair(Of Integer, Integer))
        Dim list As New List(Of KeyValuePair(Of Integer, Integer))
        Dim start = 0
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            If c = "'"c OrElse c = """"c OrElse c = "["c Then
                Dim close = If(c = "["c, "]"c, c)
                i += 1
                While i < sql.Length
                    If sql(i) = close Then
                        If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                            i += 1
                        Else
                            Exit While
                        End If
                    End If
                    i += 1
                End While
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, sql.Length, e + 1)
            ElseIf c = ";"c Then
                list.Add(New KeyValuePair(Of Integer, Integer)(start, i + 1 - start))
                start = i + 1
            End If
            i += 1
        End While
        If start < sql.Length Then list.Add(New KeyValuePair(Of Integer, Integer)(start, sql.Length - start))
        Return list
    End Function

    ''' <summary>The statement without leading blanks and comments and without the trailing ';'.</summary>
    Private Shared Function StatementText(text As String) As String
        Dim s = Regex.Replace(text, "^(\s+|--[^\n]*\n?|/\*.*?\*/)*", "", RegexOptions.Singleline)
        Return s.TrimEnd(" "c, ";"c, ChrW(9), ChrW(10), ChrW(13))
    End Function

    Private Shared Function IsServerStatement(text As String) As Boolean
        Return Regex.IsMatch(StatementText(text), "^((CREATE|ALTER|DROP|RESTORE)\s+DATABASE\b|BACKUP\s+(DATABASE|LOG)\b|USE\s|SET\s+[A-Z_])", RegexOptions.IgnoreCase) OrElse
               Regex.IsMatch(StatementText(text), ServerPropertyPattern, RegexOptions.IgnoreCase)
    End Function

    Private Sub RunServerStatement(text As String, w As TdsWriter, done As Integer)
        Dim s = StatementText(text)
        Dim m As Match
        Const opts = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        m = Regex.Match(s, "^CREATE\s+DATABASE\s+" & NamePattern, opts)
        If m.Success Then
            Dim name = Unquote(m.Groups(1).Value)
            Dim fm = Regex.Match(s, "FILENAME\s*=\s*" & TextPattern, opts)
            ' SQL Server accepts CREATE DATABASE with only a name and picks default files itself;
            ' here a FILENAME clause is required.
            If Not fm.Success Then Throw New Exception("CREATE DATABASE needs ON PRIMARY (NAME = ..., FILENAME = '...mdf') here.")
            Dim clientFile = fm.Groups(1).Value.Replace("''", "'")
            Dim file = ServerPath(clientFile)
            Dim known = DatabaseFile(name)
            If known IsNot Nothing AndAlso IO.File.Exists(known) Then Throw New Exception("Database '" & name & "' already exists. Choose a different database name.")
            If IO.File.Exists(file) Then Throw New Exception("Cannot create file '" & clientFile & "' because it already exists. Change the file path or the file name, and retry the operation.")
            Using c As New SqliteConnection(ConnectionString(file))
                c.Open()
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "VACUUM"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            SetDatabaseFile(name, file)
            Return
        End If

        ' ALTER DATABASE is accepted and does nothing here, whereas SQL Server applies the change.
        If Regex.IsMatch(s, "^ALTER\s+DATABASE\b", opts) Then Return

        m = Regex.Match(s, "^DROP\s+DATABASE\s+(IF\s+EXISTS\s+)?" & NamePattern, opts)
        If m.Success Then
            Dim name = Unquote(m.Groups(2).Value)
            Dim file = DatabaseFile(name)
            If file Is Nothing OrElse Not IO.File.Exists(file) Then
                If m.Groups(1).Success Then Return
                Throw New Exception("Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
            End If
            IO.File.Delete(file)
            SyncLock Databases
                Databases.Remove(name)
            End SyncLock
            Return
        End If

        ' BACKUP LOG copies the whole database just as BACKUP DATABASE does, and an existing
        ' target file is replaced; SQL Server writes only the log and by default appends to an
        ' existing backup file.
        m = Regex.Match(s, "^BACKUP\s+(?:DATABASE|LOG)\s+" & NamePattern & "\s+TO\s+DISK\s*=\s*" & TextPattern, opts)
        If m.Success Then
            Dim source = ExistingDatabaseFile(Unquote(m.Groups(1).Value))
            Dim target = ServerPath(m.Groups(2).Value.Replace("''", "'"))
            If IO.File.Exists(target) Then IO.File.Delete(target)
            CopyDatabase(source, target)
            Return
        End If

        m = Regex.Match(s, "^RESTORE\s+DATABASE\s+" & NamePattern & "\s+FROM\s+DISK\s*=\s*" & TextPattern, opts)
        If m.Success Then
            Dim name = Unquote(m.Groups(1).Value)
            Dim clientSource = m.Groups(2).Value.Replace("''", "'")
            Dim source = ServerPath(clientSource)
            If Not IO.File.Exists(source) Then Throw New Exception("Cannot open backup device '" & clientSource & "'. Operating system error 2(The system cannot find the file specified.).")
            Dim target As String = Nothing
            For Each mv As Match In Regex.Matches(s, "MOVE\s+" & TextPattern & "\s+TO\s+" & TextPattern, opts)
                Dim t = mv.Groups(2).Value.Replace("''", "'")
                If t.EndsWith(".mdf", StringComparison.OrdinalIgnoreCase) Then target = ServerPath(t)
            Next
            If target Is Nothing Then target = ExistingDatabaseFile(name)
            Try
                CopyDatabase(source, target)
            Catch ex As SqliteException When ex.SqliteErrorCode = 26
                Throw New Exception("The media family on device '" & clientSource & "' is incorrectly formed. SQL Server cannot process this media family.")
            End Try
            SetDatabaseFile(name, target)
            Return
        End If

        m = Regex.Match(s, "^USE\s+" & NamePattern, opts)
        If m.Success Then
            Dim name = Unquote(m.Groups(1).Value)
            Dim old = dbName
            If name.Equals("master", StringComparison.OrdinalIgnoreCase) Then
                UseDatabase("master", Nothing)
            Else
                UseDatabase(name, ExistingDatabaseFile(name))
            End If
            w.EnvString(1, dbName, old)
            Return
        End If

        m = Regex.Match(s, ServerPropertyPattern, opts)
        If m.Success Then
            Dim value As Object = DBNull.Value
            ' Only ProductVersion has a value; every other property name gives NULL here, while
            ' SQL Server returns values for many of them.
            If m.Groups(1).Value.Equals("ProductVersion", StringComparison.OrdinalIgnoreCase) Then value = "15.0.2000.5"
            WriteSingleValue(If(m.Groups(2).Success, Unquote(m.Groups(2).Value), ""), value, w, done)
            Return
        End If

        ' SET NOCOUNT, SET ANSI_NULLS, SET IDENTITY_INSERT ... : nothing to do.
    End Sub

    ''' <summary>Copies a whole SQLite database (BACKUP and RESTORE) with SQLite's online backup.</summary>
    Private Shared Sub CopyDatabase(source As String, target As String)
        Using src As New SqliteConnection(ConnectionString(source, True)), dst As New SqliteConnection(ConnectionString(target))
            src.Open()
            Using check = src.CreateCommand()
                check.CommandText = "SELECT count(*) FROM sqlite_master"
                check.ExecuteScalar()
            End Using
            dst.Open()
            src.BackupDatabase(dst)
        End Using
    End Sub
End Class
