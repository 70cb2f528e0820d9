' Stand-in for the vendor's web service (a sign-in and fee service, not rebuilt): an HttpListener on
' 127.0.0.1 answering the calls the program's BaseClient posts to BaseApplicationURL & "/api/".
' Usage: vendorapi <port> <data folder>. Users, contact requests and account images are kept in the folder.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.Json.Nodes

''' <summary>
''' Runs a small JSON web service. Main listens on loopback and queues each request to a pool
''' thread, where Serve reads the body, takes its "data" member and routes by path to one handler.
''' Handlers run under one shared lock, so different requests' reads and rewrites of users.json in
''' the data folder do not interleave. Every reply is the object Answer builds, and any exception
''' thrown while parsing or handling becomes a failed Answer carrying the exception text. SignIn
''' creates accounts with their firms on first use, and SetFee later flips those firms' expiry flag.
''' </summary>
Module Program
    Private dataFolder As String
    Private ReadOnly lock As New Object

    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 14380)
        dataFolder = If(args.Length > 1, args(1), Path.Combine(Path.GetTempPath(), "vendorapi"))
        Directory.CreateDirectory(Path.Combine(dataFolder, "images"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("vendorapi stand-in listening on 127.0.0.1:" & port)
        Do
            Dim context = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(context))
        Loop
    End Sub

    Private Sub Serve(context As HttpListenerContext)
        Dim reply As JsonObject
        Try
            Dim body = New StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd()
            ' An empty body leaves data as Nothing. SignIn then reports missing credentials, while
            ' Contact, AccountImage and SetFee throw on it and the Catch below turns that into an
            ' error reply.
            Dim data As JsonNode = If(body.Length > 0, JsonNode.Parse(body)("data"), Nothing)
            SyncLock lock
                ' Trailing slashes are trimmed and case is ignored, so "/API/User/Login/" also
                ' reaches SignIn.
                Select Case context.Request.Url.AbsolutePath.TrimEnd("/"c).ToLowerInvariant()
                    Case "/api/user/login" : reply = SignIn(data)
                    Case "/api/user/contact" : reply = Contact(data)
                    Case "/api/firm/account-image" : reply = AccountImage(data)
                    Case "/api/test/fee" : reply = SetFee(data)
                    Case Else
                        context.Response.StatusCode = 404
                        reply = Answer(False, "Not found", "")
                End Select
            End SyncLock
        Catch ex As Exception
            ' The status code stays at its default here, so a caller sees the failure only through
            ' status false in the body.
            reply = Answer(False, ex.Message, "")
        End Try
        Dim bytes = Encoding.UTF8.GetBytes(reply.ToJsonString())
        context.Response.ContentType = "application/json"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Answer(status As Boolean, message As String, source As String) As JsonObject
        Return New JsonObject From {{"status", status}, {"title", If(status, "OK", "Error")}, {"message", message}, {"source", source}}
    End Function

    Private Function UsersFile() As String
        Return Path.Combine(dataFolder, "users.json")
    End Function

    Private Function LoadUsers() As JsonObject
        ' No file yet means no users. A damaged file makes Parse throw, and the request fails
        ' through Serve's Catch.
        If File.Exists(UsersFile()) Then Return JsonNode.Parse(File.ReadAllText(UsersFile())).AsObject()
        Return New JsonObject
    End Function

    Private Sub SaveUsers(users As JsonObject)
        File.WriteAllText(UsersFile(), users.ToJsonString())
    End Sub

    ''' <summary>
    ''' Any login with a name and a password is accepted (a plain sign-in stand-in). A new login gets
    ''' an account with one market firm and one general firm; their fee is unpaid (expiry set).
    ''' </summary>
    Private Function SignIn(data As JsonNode) As JsonObject
        Dim username = CStr(data?("username"))
        ' The password only has to be non-blank. It is neither stored nor compared, so any
        ' password signs in to an existing name.
        If String.IsNullOrWhiteSpace(username) OrElse String.IsNullOrWhiteSpace(CStr(data?("password"))) Then
            Return Answer(False, "لاگ ان اور پاس ورڈ درج کریں", "")
        End If
        ' Trimming and lowercasing make " Ali " and "ali" the same account.
        username = username.Trim().ToLowerInvariant()
        Dim users = LoadUsers()
        If users(username) Is Nothing Then
            ' cid is one more than the current user count. For example, the third new user gets
            ' cid 3, firm ids 31 and 32, and ref "ref-3".
            Dim cid = users.Count + 1
            users(username) = New JsonObject From {
                {"cid", cid.ToString()}, {"username", username}, {"fullname", username}, {"phone", ""},
                {"subscription", ""}, {"aid", ""}, {"city", ""}, {"district", ""}, {"province", ""}, {"country", ""},
                {"sync", ""}, {"ref_number", "ref-" & cid}, {"last_seen", ""}, {"_contact", ""},
                {"firms", New JsonArray(Firm(cid * 10 + 1, username, "fvmarket"), Firm(cid * 10 + 2, username, "default"))}}
            SaveUsers(users)
        End If
        Dim json = users(username).ToJsonString()
        ' The source is the stored user JSON, including its firms and any expiry set by SetFee,
        ' encoded as UTF-8 bytes and then Base64.
        Return Answer(True, "OK", Convert.ToBase64String(Encoding.UTF8.GetBytes(json)))
    End Function

    Private Function Firm(id As Integer, username As String, type As String) As JsonObject
        Return New JsonObject From {
            {"id", id}, {"firm", username & " " & type}, {"tag", ""}, {"address", ""}, {"tm", ""}, {"category", ""},
            {"type", type}, {"contact", ""}, {"expiry", True}, {"image", ""}, {"popup", ""}, {"city", ""},
            {"district", ""}, {"province", ""}, {"location", ""}, {"drate", 0}, {"featured", 0},
            {"files", New JsonArray()}, {"payments", New JsonArray()}}
    End Function

    Private Function Contact(data As JsonNode) As JsonObject
        File.AppendAllText(Path.Combine(dataFolder, "contacts.log"), data.ToJsonString() & Environment.NewLine)
        Return Answer(True, "درخواست موصول ہو گئی", "")
    End Function

    Private Function AccountImage(data As JsonNode) As JsonObject
        ' The file name is number_firm.jpg, so a later upload for the same pair replaces the
        ' earlier image.
        Dim name = CStr(data("number")) & "_" & CStr(data("firm")) & ".jpg"
        File.WriteAllBytes(Path.Combine(dataFolder, "images", name), Convert.FromBase64String(CStr(data("image"))))
        Return Answer(True, "OK", New JsonObject From {{"file", name}}.ToJsonString())
    End Function

    ''' <summary>Marks a firm's fee paid or unpaid: only the tests call this.</summary>
    Private Function SetFee(data As JsonNode) As JsonObject
        Dim users = LoadUsers()
        For Each user In users
            ' Every user's firms are scanned and each firm with a matching id is changed. An
            ' unknown id changes nothing, but the file is still rewritten and OK is returned.
            For Each f In user.Value("firms").AsArray()
                If CInt(f("id")) = CInt(data("firm")) Then f("expiry") = CBool(data("expiry"))
            Next
        Next
        SaveUsers(users)
        Return Answer(True, "OK", "")
    End Function
End Module
