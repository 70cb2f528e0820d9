' Stand-in for SQL Server LocalDB: one client connection speaking TDS 7.4 (sign-in, SQL batches, sp_executesql, transactions).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Microsoft.Data.Sqlite

Partial Public Class TdsSession
    ''' <summary>
    ''' Serves one TCP client. Run reads whole messages, dispatches on the packet type to pre-login,
    ''' LOGIN7, batch, RPC, transaction-manager or attention handling, and Send splits each reply
    ''' into packets. The session holds one SQLite connection for the current database and at most
    ''' one SQLite transaction; the request handlers share both, and Run releases them when it ends.
    ''' Unlike SQL Server, it offers no encryption and no MARS.
    ''' </summary>
    Private Shared lastSpid As Integer = 50

    Private client As TcpClient
    Private stream As NetworkStream
    Private spid As Integer
    Private Const PacketSize As Integer = 4096
    Private closing As Boolean = False

    Private loginDatabase As String = ""
    Private loginAttachFile As String = ""

    ''' <summary>Current database: its name, its SQLite file (Nothing for master) and the open connection.</summary>
    Private dbName As String = "master"
    Private dbFile As String = Nothing
    Private conn As SqliteConnection
    Private tran As SqliteTransaction
    Private tranDescriptor As Long = 0

    Sub New(c As TcpClient)
        client = c
        stream = c.GetStream()
        spid = Interlocked.Increment(lastSpid)
    End Sub

    Public Sub Run()
        Try
            Do Until closing
                Dim type As Byte, status As Byte
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                If (status And &H8) <> 0 Then ResetSession()
                Select Case type
                    Case &H12 : SendPrelogin()
                    Case &H10 : OnLogin7(data)
                    Case &H11 : FinishLogin()
                    Case &H1 : OnBatch(data)
                    Case &H3 : OnRpc(data)
                    Case &HE : OnTransactionRequest(data)
                    Case &H6
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w.ToArray())
                    Case Else
                        Console.WriteLine("sqlserver: unknown packet type " & type)
                        Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.WriteLine("sqlserver: session ended: " & ex.Message)
        Finally
            Try
                If tran IsNot Nothing Then tran.Dispose()
                If conn IsNot Nothing Then conn.Dispose()
            Catch
            End Try
            client.Close()
        End Try
    End Sub

#Region "Packets"
    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>Reads packets up to the one marked end-of-message; returns the joined bodies.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim hdr = ReadExact(8)
            If hdr Is Nothing Then Return Nothing
            If first Then
                type = hdr(0)
                status = hdr(1)
                first = False
            End If
            Dim len = hdr(2) * 256 + hdr(3)
            If len > 8 Then
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>Sends a reply (packet type 4) split into packets of PacketSize.</summary>
    Private Sub Send(data As Byte())
        Dim pos = 0
        Dim id = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = (pos + n >= data.Length)
            Dim pkt(n + 7) As Byte
            pkt(0) = 4
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And 255)
            pkt(4) = CByte((spid >> 8) And 255)
            pkt(5) = CByte(spid And 255)
            pkt(6) = CByte(id And 255)
            Array.Copy(data, pos, pkt, 8, n)
            stream.Write(pkt, 0, pkt.Length)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ''' <summary>Offset of the data after ALL_HEADERS (0 when the message has none).</summary>
    Private Shared Function SkipHeaders(d As Byte()) As Integer
        If d.Length < 4 Then Return 0
        Dim total = BitConverter.ToUInt32(d, 0)
        If total >= 4 AndAlso total <= d.Length Then Return CInt(total)
        Return 0
    End Function
#End Region

#Region "Sign-in"
    Private Sub SendPrelogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID (empty), MARS (off), terminator
        Dim w As New TdsWriter
        Dim opts = {New Integer() {0, 26, 6}, New Integer() {1, 32, 1}, New Integer() {2, 33, 1}, New Integer() {3, 34, 0}, New Integer() {4, 34, 1}}
        For Each o In opts
            w.U8(o(0))
            w.U8(o(1) >> 8) : w.U8(o(1) And 255)
            w.U8(o(2) >> 8) : w.U8(o(2) And 255)
        Next
        w.U8(&HFF)
        w.Bytes({&HF, &H0, &H7, &HD0, &H0, &H0})
        w.U8(2)
        w.U8(0)
        w.U8(0)
        Send(w.ToArray())
    End Sub

    Private Shared Function LoginString(d As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(d, at)
        Dim len = BitConverter.ToUInt16(d, at + 2)
        If len = 0 OrElse off + len * 2 > d.Length Then Return ""
        Return Encoding.Unicode.GetString(d, off, len * 2)
    End Function

    Private Sub OnLogin7(d As Byte())
        loginDatabase = LoginString(d, 68)
        loginAttachFile = LoginString(d, 82)
        Dim sspiOff As Integer = BitConverter.ToUInt16(d, 78)
        Dim sspiLen As Integer = BitConverter.ToUInt16(d, 80)
        If sspiLen = &HFFFF AndAlso d.Length >= 94 Then sspiLen = BitConverter.ToInt32(d, 90)
        If sspiLen > 0 Then
            Dim token(sspiLen - 1) As Byte
            Array.Copy(d, sspiOff, token, 0, sspiLen)
            ' The SPNEGO/NTLM exchange only sends a challenge. The client's answering message
            ' (packet type 0x11) goes straight to FinishLogin without being checked, whereas SQL
            ' Server validates it.
            Dim reply = NtlmChallenge(token)
            Dim w As New TdsWriter
            w.U8(&HED)
            w.U16(reply.Length)
            w.Bytes(reply)
            Send(w.ToArray())
        Else
            FinishLogin()
        End If
    End Sub

    ''' <summary>SPNEGO NegTokenResp (accept-incomplete, NTLMSSP) holding an NTLM CHALLENGE for the client's NEGOTIATE.</summary>
    Private Shared Function NtlmChallenge(token As Byte()) As Byte()
        Dim clientFlags As UInteger = &HE2088237UI
        Dim sig = Encoding.ASCII.GetBytes("NTLMSSP" & ChrW(0))
        For i As Integer = 0 To token.Length - 16
            Dim found = True
            For j As Integer = 0 To 7
                If token(i + j) <> sig(j) Then found = False : Exit For
            Next
            If found Then
                clientFlags = BitConverter.ToUInt32(token, i + 12)
                Exit For
            End If
        Next
        Dim flags As UInteger = (clientFlags And &HE2888235UI) Or &H810000UI Or &H205UI

        Dim targetName = Encoding.Unicode.GetBytes("GALRELIN")
        Dim info As New TdsWriter
        For Each av In {New Object() {2, "GALRELIN"}, New Object() {1, "LOCALHOST"}, New Object() {4, "galrelin"}, New Object() {3, "localhost"}}
            Dim v = Encoding.Unicode.GetBytes(CStr(av(1)))
            info.U16(CInt(av(0)))
            info.U16(v.Length)
            info.Bytes(v)
        Next
        info.U16(7)
        info.U16(8)
        info.I64(DateTime.UtcNow.ToFileTimeUtc())
        info.U16(0)
        info.U16(0)
        Dim infoBytes = info.ToArray()

        Dim challenge(7) As Byte
        Random.Shared.NextBytes(challenge)
        Dim m As New TdsWriter
        m.Bytes(sig)
        m.U32(2)
        m.U16(targetName.Length) : m.U16(targetName.Length) : m.U32(56)
        m.U32(flags)
        m.Bytes(challenge)
        m.Bytes(New Byte(7) {})
        m.U16(infoBytes.Length) : m.U16(infoBytes.Length) : m.U32(CUInt(56 + targetName.Length))
        m.Bytes({&H6, &H1, &HB1, &H1D, &H0, &H0, &H0, &HF})
        m.Bytes(targetName)
        m.Bytes(infoBytes)

        Dim inner As New List(Of Byte)
        inner.AddRange(New Byte() {&HA0, &H3, &HA, &H1, &H1})
        inner.AddRange(New Byte() {&HA1, &HC, &H6, &HA, &H2B, &H6, &H1, &H4, &H1, &H82, &H37, &H2, &H2, &HA})
        inner.AddRange(Der(&HA2, Der(&H4, m.ToArray())))
        Return Der(&HA1, Der(&H30, inner.ToArray()))
    End Function

    Private Shared Function Der(tag As Byte, content As Byte()) As Byte()
        Dim b As New List(Of Byte) From {tag}
        If content.Length < 128 Then
            b.Add(CByte(content.Length))
        ElseIf content.Length < 256 Then
            b.Add(&H81) : b.Add(CByte(content.Length))
        Else
            b.Add(&H82) : b.Add(CByte(content.Length >> 8)) : b.Add(CByte(content.Length And 255))
        End If
        b.AddRange(content)
        Return b.ToArray()
    End Function

    ''' <summary>Accepts the sign-in (nothing is checked) and opens the database the LOGIN7 named.</summary>
    Private Sub FinishLogin()
        Dim w As New TdsWriter
        Try
            Dim name = loginDatabase
            Dim file As String = Nothing
            If loginAttachFile <> "" Then
                file = ServerPath(loginAttachFile)
                If Not IO.File.Exists(file) Then Throw New LoginException(15350, "An attempt to attach an auto-named database for file " & loginAttachFile & " failed. A database with the same name exists, or specified file cannot be opened, or it is located on UNC share.")
                If name = "" Then name = Path.GetFileNameWithoutExtension(file)
                SetDatabaseFile(name, file)
            ElseIf name <> "" AndAlso Not name.Equals("master", StringComparison.OrdinalIgnoreCase) Then
                file = DatabaseFile(name)
                If file Is Nothing OrElse Not IO.File.Exists(file) Then Throw New LoginException(911, "Cannot open database """ & name & """ requested by the login. The login failed.")
            End If
            If name = "" Then name = "master"
            UseDatabase(name, file)
        Catch ex As Exception
            Console.WriteLine("sqlserver: login failed: " & ex.Message)
            w.ErrorToken(If(TypeOf ex Is LoginException, CType(ex, LoginException).Number, 18456), 14, ex.Message)
            w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
            Send(w.ToArray())
            closing = True
            Return
        End Try
        w.LoginAck()
        w.EnvString(1, dbName, "master")
        w.EnvCollation()
        ' The packet size is always 4096, ignoring any size the client asks for in LOGIN7, which
        ' SQL Server would honour within its limits.
        w.EnvString(4, PacketSize.ToString(), PacketSize.ToString())
        w.Done(&HFD, 0, 0, 0)
        Send(w.ToArray())
    End Sub

    ''' <summary>Switches the session to a database: file Nothing means master (an in-memory SQLite).</summary>
    Private Sub UseDatabase(name As String, file As String)
        Dim c As New SqliteConnection(ConnectionString(If(file, ":memory:")))
        c.Open()
        TSqlTranslator.RegisterFunctions(c)
        If tran IsNot Nothing Then
            Try
                tran.Dispose()
            Catch
            End Try
            tran = Nothing
        End If
        If conn IsNot Nothing Then conn.Dispose()
        conn = c
        dbName = name
        dbFile = file
    End Sub

    Private Shared Function ConnectionString(file As String, Optional readOnlyMode As Boolean = False) As String
        Return New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False, .DefaultTimeout = 30,
            .Mode = If(readOnlyMode, SqliteOpenMode.ReadOnly, SqliteOpenMode.ReadWriteCreate)}.ToString()
    End Function

    ''' <summary>A pooled connection being reused: an open transaction is rolled back.</summary>
    Private Sub ResetSession()
        ' Only the open transaction is undone. The current database and other session state stay
        ' as they are, whereas SQL Server's connection reset also returns them to their sign-in
        ' state.
        If tran IsNot Nothing Then
            Try
                tran.Rollback()
            Catch
            End Try
            tran.Dispose()
            tran = Nothing
        End If
    End Sub
#End Region

#Region "Requests"
    Private Sub OnBatch(d As Byte())
        Dim start = SkipHeaders(d)
        Dim sql = Encoding.Unicode.GetString(d, start, d.Length - start)
        Dim w As New TdsWriter
        RunBatch(sql, Nothing, w, &HFD)
        w.FinishBatch()
        Send(w.ToArray())
    End Sub

    ''' <summary>RPC requests: sp_executesql (ProcID 10 or by name) with typed parameters.</summary>
    Private Sub OnRpc(d As Byte())
        Dim r As New TdsReader(d, SkipHeaders(d))
        Dim w As New TdsWriter
        Do Until r.AtEnd
            Dim nameLen = r.U16()
            Dim procName As String
            If nameLen = &HFFFF Then
                procName = "#" & r.U16()
            Else
                procName = r.UStr(nameLen)
            End If
            r.U16()
            Dim params As New List(Of KeyValuePair(Of String, Object))
            Dim failure As String = Nothing
            Try
                Do Until r.AtEnd OrElse r.Data(r.Pos) = &HFF
                    Dim pname = r.BVarChar()
                    r.U8()
                    params.Add(New KeyValuePair(Of String, Object)(pname, ReadParameterValue(r)))
                Loop
            Catch ex As Exception
                failure = ex.Message
                r.Pos = r.Data.Length
            End Try
            Dim hadError = False
            If failure IsNot Nothing Then
                Console.WriteLine("sqlserver: error: " & failure)
                w.ErrorToken(50000, 16, failure)
                hadError = True
            ElseIf procName = "#10" OrElse procName.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim sql = If(params.Count > 0, Convert.ToString(params(0).Value), "")
                hadError = Not RunBatch(sql, params.Skip(2).ToList(), w, &HFF)
            Else
                ' Only sp_executesql is run. Any other procedure, including system RPCs that SQL
                ' Server offers such as sp_prepexec, gets error 2812.
                w.ErrorToken(2812, 16, "Could not find stored procedure '" & procName & "'.")
                hadError = True
            End If
            If Not r.AtEnd Then r.U8()
            ' The return status is always 0 and no RETURNVALUE tokens are sent, so output
            ' parameters never receive values, unlike SQL Server.
            w.ReturnStatus(0)
            w.Done(&HFE, If(r.AtEnd, 0, TdsWriter.DONE_MORE) Or If(hadError, TdsWriter.DONE_ERROR, 0), 0, 0)
        Loop
        Send(w.ToArray())
    End Sub

    ''' <summary>Transaction manager requests: 5 begin, 7 commit, 8 rollback (each with its ENVCHANGE).</summary>
    Private Sub OnTransactionRequest(d As Byte())
        Dim r As New TdsReader(d, SkipHeaders(d))
        Dim w As New TdsWriter
        Try
            Dim request = r.U16()
            Select Case request
                Case 5
                    BeginTran(w)
                Case 7, 8
                    r.BVarChar()
                    Dim flags = If(r.AtEnd, 0, r.U8())
                    Dim old = tranDescriptor
                    If tran IsNot Nothing Then
                        Dim t = tran
                        tran = Nothing
                        Try
                            If request = 7 Then t.Commit() Else t.Rollback()
                        Finally
                            t.Dispose()
                        End Try
                    End If
                    w.EnvTransaction(If(request = 7, 9, 10), old)
                    If (flags And 1) <> 0 Then BeginTran(w)
            End Select
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Console.WriteLine("sqlserver: error: " & ex.Message)
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
        End Try
        Send(w.ToArray())
    End Sub

    Private Sub BeginTran(w As TdsWriter)
        If tran Is Nothing Then tran = conn.BeginTransaction()
        tranDescriptor = (CLng(spid) << 32) + (tranDescriptor And &HFFFFFFFFL) + 1
        w.EnvTransaction(8, tranDescriptor)
    End Sub
#End Region
End Class

''' <summary>A refused sign-in with its SQL Server error number (not one the client retries).</summary>
Public Class LoginException
    Inherits Exception
    Public Number As Integer

    Sub New(n As Integer, message As String)
        MyBase.New(message)
        Number = n
    End Sub
End Class
