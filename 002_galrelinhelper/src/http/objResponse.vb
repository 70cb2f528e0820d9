Imports System.IO
Imports System.Text
Imports galrelin.helper.common
Imports galrelin.helper.log
Imports galrelin.helper.Objects
Imports Newtonsoft.Json

Namespace http
Public Class objResponse
    ''' <summary>
    ''' LoadUserObject uses this to decrypt the stored user file, and SaveUserObject uses it to
    ''' encrypt it.
    ''' </summary>
    Private _my3Des As __3Des
    Public Property status As Boolean = False
    Public Property title As String = "Error"
    Public Property message As String = "Server Response Error"
    Public Property source As String = ""

    ''' <summary>
    ''' The constructor repeats the property initializers, so a new instance starts as a failed
    ''' response until server fields overwrite it. This includes an instance built by JSON
    ''' deserialization.
    ''' </summary>
    Public Sub New()
        _my3Des = New __3Des("YOUR_3DES_KEY")
        status = False
        title = "Error"
        message = "Server Response Error"
        source = ""
    End Sub

    Public Function getUserObject(json As String) As User
        ' The input must be Base64 of UTF-8 JSON. Text that is not valid Base64 throws
        ' FormatException here, outside the Try below.
        Dim js As String = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(json))
        Dim user As New User
        Try
            user = JsonConvert.DeserializeObject(Of User)(js)

        Catch e As JsonSerializationException
            log.log.WriteError(e.ToString)


        End Try

        ' After a JsonSerializationException, the empty User created above is returned.
        Return user
    End Function

    ''' <summary>
    ''' This reverses SaveUserObject: it reads GlobalConfig.dat, 3DES-decrypts it, then
    ''' Base64-decodes and parses it in getUserObject.
    ''' </summary>
    Public Function LoadUserObject() As User
        Dim user As New User()
        Try
            If Not Directory.Exists(common.Common.user_path_id) Then
                Directory.CreateDirectory(common.Common.user_path_id)
            End If

            Dim fileReader As String

            fileReader = My.Computer.FileSystem.ReadAllText(common.Common.user_path_id & "\GlobalConfig.dat")

            Dim data = _my3Des.Decrypt(fileReader)

            user = getUserObject(data)
        Catch e As IOException
            ' A missing file (FileNotFoundException is an IOException), bad Base64 or a failed
            ' decryption is logged, and the caller gets the empty User.
            log.log.WriteError(e.ToString())
        Catch e As FormatException
            log.log.WriteError(e.ToString())
        Catch e As System.Security.Cryptography.CryptographicException
            log.log.WriteError(e.ToString())

        End Try


        Return user
    End Function

    Public Function SaveUserObject(user As User) As Boolean
        Dim flag As Boolean = True
        ' sync is set before the Try, so the caller's User keeps the new timestamp even when the
        ' write fails.
        user.sync = CStr(Date.Now)

        ' The steps run User.ToString, UTF-8, Base64, then 3DES, the exact inverse of
        ' LoadUserObject's steps.
        Dim json = System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(user.ToString))
        Try
            If Not Directory.Exists(common.Common.user_path_id) Then
                Directory.CreateDirectory(common.Common.user_path_id)
            End If

            Dim data = _my3Des.Encrypt(json.ToString)

            ' Passing False overwrites the file instead of appending, so each save replaces the
            ' previous contents.
            My.Computer.FileSystem.WriteAllText(common.Common.user_path_id & "\GlobalConfig.dat", data, False)

        Catch e As IOException
            log.log.WriteError(e.ToString())
            ' Only an IOException yields False. Other exceptions are not caught here.
            flag = False
        End Try

        Return flag

    End Function


End Class
End Namespace
